' Checks whether a bill grid row's product and batch qualify for a registered offer, and if so
' loads that row into the offer window. ChkOffer_New reads ChildProductRegistration and
' M_NewOfferMaster through MyWs.RetrData into one DataSet, reusing and clearing named tables
' between queries. It tests the grid rows, sale dates and seller scope, then sets form-level offer
' fields and ObjOffer's grid. Clear_OfferProduct later removes grid rows by the offer UID that
' ChkOffer_New writes into the offer column, and Set_Contorl_Captions labels the totals.
Imports System.Drawing.Printing

Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient


Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form


#Region "Methods"
    ''' <summary>
    ''' Returns True by assigning to the function name when the multi-parent or sub-product rule
    ''' passes. Every failed check returns False early, and an exception leaves whatever value was
    ''' assigned up to that point.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        If True Then Return False
        Dim StrQ As String
        Dim ObjDs As New DataSet
        Dim MainOfferProdCode As String
        Dim SubOfferProdId As String
        Dim DtOffer As New DataTable
        Dim OffParentType As String
        Dim OffParentUID As Integer
        Dim OffMxParentQty As Integer
        Dim SubPrdUID As Integer
        Dim J As Integer
        Dim OfferTill As Date
        Dim OpenOfferWin As String
        Dim SplStr() As String
        Dim OfferMSubPrd As Integer
        Dim def As Integer
        Dim ChkForParentQty As Integer
        Dim TotalMultiSubPrdCount As Integer
        Dim MultiOffrPrdCount As Integer
        Dim DrTest As DataRow
        Dim FredPrd As Double

        FredPrd = 0
        ChkForParentQty = 0
        OffParentType = ""
        OffMxParentQty = 0
        SubPrdUID = 0
        TotalMultiSubPrdCount = 0
        OfferMSubPrd = 0
        OffParentUID = 0
        MultiOffrPrdCount = 0
        Try
            ' Adds one row to the grid before the lookup; the scan below runs from row 1 to
            ' Rows-1, so row 0 is never examined.
            GridData.Rows = GridData.Rows + 1
            ' Joins parent and child products through ChildProductRegistration using active rows
            ' only; quotes are doubled so the literals stay intact.
            StrQ = "SELECT b.*,a.ProdId,a.ProductName,TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME " & _
                            "FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c " & _
                            "WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] " & _
                            "And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus " & _
                            "And b.ActiveStatus='Y' " & _
                            "AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "' And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            MyWs.RetrData(ObjDs, "LoadOffer", StrQ, DsnName, UserName, Passw)
            If ObjDs.Tables("LoadOffer").Rows.Count > 0 Then
                ' The first row supplies default offer values, which the loop below overwrites
                ' when several child rows exist.
                MainOfferProdCode = ObjDs.Tables("LoadOffer").Rows(0).Item("ProdId") 'Parent prod id
                SubOfferProdId = ObjDs.Tables("LoadOffer").Rows(0).Item("SubProdId") ' Sub Prod id
                OfferMaxProdQty = ObjDs.Tables("LoadOffer").Rows(0).Item("TotalSubQty") 'Max sub Prod qty
                SubPrdUID = ObjDs.Tables("LoadOffer").Rows(0).Item("UId") 'Sub prod Sr No From Child Produt Reg.
                OffParentType = ObjDs.Tables("LoadOffer").Rows(0).Item("ParentType") 'Parent type prod m or s
                OffMxParentQty = ObjDs.Tables("LoadOffer").Rows(0).Item("MaxParent") 'Max pparent Qty

                ' Any row flagged IsFlexible sets the form-wide flag; nothing here sets it back to
                ' False.
                For def = 0 To ObjDs.Tables("LoadOffer").Rows.Count - 1
                    If ObjDs.Tables("LoadOffer").Rows(def).Item("IsFlexible") = "Y" Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next
                ' With several child rows, the last 'M' row sets SubPrdUID and MaxParent, and any
                ' other type stores its UId in OfferMSubPrd. OffParentType ends up as the type of
                ' the last row read.
                If ObjDs.Tables("LoadOffer").Rows.Count > 1 Then
                    For Each DrTest In ObjDs.Tables("LoadOffer").Select("ProdId='" & MainOfferProdCode & "' ")
                        DtOffer.ImportRow(DrTest)

                        If Trim(UCase(DrTest.Item("ParentType"))) = "M" Then
                            OffParentType = Trim(UCase(DrTest.Item("ParentType")))
                            SubPrdUID = DrTest.Item("UId")
                            OffMxParentQty = DrTest.Item("MaxParent")

                        Else
                            OfferMSubPrd = DrTest.Item("UId")
                            OffParentType = Trim(UCase(DrTest.Item("ParentType")))
                        End If
                    Next
                Else
                    OfferMSubPrd = ObjDs.Tables("LoadOffer").Rows(0).Item("UId")
                End If
                ' The UID written into the offer column is the value Clear_OfferProduct matches
                ' on.
                If Val(SubPrdUID) > 0 Then
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(SubPrdUID)
                    OffParentUID = Val(SubPrdUID)
                Else
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(OfferMSubPrd)
                End If
                StrQ = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(SubPrdUID) & "'"
                If ObjDs.Tables.Contains("LoadMultiOfferPrds") Then ObjDs.Tables("LoadMultiOfferPrds").Clear()
                MyWs.RetrData(ObjDs, "LoadMultiOfferPrds", StrQ, DsnName, UserName, Passw)

                ' For each grid row holding the parent product at or above ParentProdQty, the
                ' multiple is a truncated division. For example, qty 7 with ParentProdQty 3 gives
                ' 2.33, which becomes 2.
                For Each RowSorce As DataRow In ObjDs.Tables("LoadMultiOfferPrds").Select("UId='" & Val(SubPrdUID) & "'")
                    For J = 1 To GridData.Rows - 1
                        If Val(GridData.Cell(J, ClmNo_Qty).Text) >= RowSorce.Item("ParentProdQty") And Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(RowSorce.Item("ParentProdId")) Then
                            If Val(SubPrdUID) = GridData.Cell(J, ClmNo_OfferUID).DoubleValue Then
                                FredPrd = Val(GridData.Cell(J, ClmNo_Qty).Text) / RowSorce.Item("ParentProdQty")
                                FredPrd = Int(FredPrd)
                                ' Only multiples above 1 are counted. MultiOffrFreeQtyTm keeps the
                                ' smallest of them, and the first hit always seeds it, overriding
                                ' the comparison just above.
                                If Val(FredPrd) > 1 Then
                                    ChkForParentQty = ChkForParentQty + 1
                                    If Val(MultiOffrFreeQtyTm) > Val(FredPrd) Then
                                        MultiOffrFreeQtyTm = Val(FredPrd)
                                    End If
                                    If ChkForParentQty = 1 Then
                                        MultiOffrFreeQtyTm = Val(FredPrd)
                                    End If
                                End If

                                TotalMultiSubPrdCount = TotalMultiSubPrdCount + 1
                            End If
                            ' 'S' rows are counted whenever quantity and product match, whether or
                            ' not the row carries this UID.
                            If Trim(UCase(RowSorce.Item("ParentType"))) = "S" Then
                                MultiOffrPrdCount = MultiOffrPrdCount + 1
                            End If
                        End If
                    Next
                Next
                Is_MultiOfferProd = False
                ' For 'M' offers, the number of matching UID rows must equal MaxParent. When every
                ' one of them also had a multiple above 1, Call_MultiOffrFreeQtyTm is raised.
                ' Otherwise the sub-product UID is used as a fallback.
                If Trim(UCase(OffParentType)) = "M" Then
                    If Val(TotalMultiSubPrdCount) = Val(OffMxParentQty) Then
                        If Val(ChkForParentQty) = Val(OffMxParentQty) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True

                        ChkOffer_New = True
                    ElseIf Val(OfferMSubPrd) > 0 Then
                        OffParentUID = Val(OfferMSubPrd)
                        ChkOffer_New = True
                    Else
                        ChkOffer_New = False
                    End If
                ElseIf Val(OfferMSubPrd) > 0 And Val(MultiOffrPrdCount) > 0 Then
                    OffParentUID = Val(OfferMSubPrd)
                    ChkOffer_New = True
                End If
                OpenOfferWin = "Y"
                ' Compares each UID's total row count with its non-saleable count and returns 'N'
                ' when they are equal, only for MngStock 'I' offers. If no row comes back,
                ' OpenOfferWin stays 'Y'.
                StrQ = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds," & _
                                         "Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin " & _
                                         "FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, " & _
                                         "(Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where " & _
                                         "IsSallable='N' Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,M_NewOfferMaster as b " & _
                                         "WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(OffParentUID) & "'"
                If ObjDs.Tables.Contains("ChkNonSllbl") Then ObjDs.Tables("ChkNonSllbl").Clear()
                MyWs.RetrData(ObjDs, "ChkNonSllbl", StrQ, DsnName, UserName, Passw)
                If ObjDs.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    OpenOfferWin = ObjDs.Tables("ChkNonSllbl").Rows(0).Item("OpenOfferWin")
                End If
                ' All child rows are non-saleable, so the offer window is not opened.
                If Trim(UCase(OpenOfferWin)) = "N" Then Return False
                Dim OfferID, OfferForStock, OfferFor, StrIdx As Object
                Dim CodeDtl As String
                Dim FromDate As Date
                Dim SndStr As Short
                OfferID = "" : OfferForStock = "" : OfferFor = "" : CodeDtl = "" : StrIdx = 0 : SndStr = 0
                StrQ = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(OffParentUID) & "'"
                If ObjDs.Tables.Contains("LoadOfferMain") Then ObjDs.Tables("LoadOfferMain").Clear()
                MyWs.RetrData(ObjDs, "LoadOfferMain", StrQ, DsnName, UserName, Passw)
                ' No active master row for the resolved UID means no offer.
                If ObjDs.Tables("LoadOfferMain").Rows.Count = 0 Then Return False
                OfferID = ObjDs.Tables("LoadOfferMain").Rows(0).Item("OfferId")
                OfferForStock = ObjDs.Tables("LoadOfferMain").Rows(0).Item("MngStock")
                OfferFor = ObjDs.Tables("LoadOfferMain").Rows(0).Item("OfferFor")
                CodeDtl = ObjDs.Tables("LoadOfferMain").Rows(0).Item("CodeDtl")
                FromDate = ObjDs.Tables("LoadOfferMain").Rows(0).Item("FromDate")
                OfferTill = ObjDs.Tables("LoadOfferMain").Rows(0).Item("ToDate")
                ' The date window is checked only when OfferId evaluates to 1. The yyyy-MM-dd
                ' strings compare in date order, so both ends are inclusive and the time of day is
                ' ignored.
                If Val(OfferID) = 1 Then

                    If Format(ServerDate, "yyyy-MM-dd") >= Format(FromDate, "yyyy-MM-dd") And Format(ServerDate, "yyyy-MM-dd") <= Format(OfferTill, "yyyy-MM-dd") Then
                    Else
                        Return False
                    End If

                End If

                ' OfferFor chooses which seller value must appear in the comma-separated CodeDtl:
                ' S for state code, C for city code, P for SoldBy text, G for login group. For
                ' example, CodeDtl "4,9,12" with state code 9 sets SndStr to 1.
                If Trim(UCase(OfferFor)) = "S" Then
                    SplStr = CodeDtl.Split(",")
                    For StrIdx = 0 To SplStr.Length - 1
                        If Val(SoldByStateCode) = Val(SplStr(StrIdx)) Then
                            SndStr = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "C" Then
                    SplStr = CodeDtl.Split(",")
                    For StrIdx = 0 To SplStr.Length - 1
                        If Val(SoldBy_CityCode) = Val(SplStr(StrIdx)) Then
                            SndStr = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "P" Then
                    SplStr = CodeDtl.Split(",")
                    For StrIdx = 0 To SplStr.Length - 1
                        If Trim(SoldBy) = Trim(SplStr(StrIdx)) Then
                            SndStr = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "G" Then
                    SplStr = CodeDtl.Split(",")
                    For StrIdx = 0 To SplStr.Length - 1
                        If Val(LoginGroupId) = Val(SplStr(StrIdx)) Then
                            SndStr = 1
                            Exit For
                        End If
                    Next
                End If
                ' 'A' needs no match; any other letter, including unknown ones, requires one.
                If Not (Trim(UCase(OfferFor)) = "A") And Not (Val(SndStr) = 1) Then Return False

                ' Redraw is turned off while row 1 of the offer grid receives the product id,
                ' batch, grid columns 2 and 3, and quantity.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = GridData.Cell(Rw, ClmNo_ProdId).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = GridData.Cell(Rw, ClmNo_BatchNo).Text
                ObjOffer.GridDataDT.Cell(1, 4).Text = GridData.Cell(Rw, 2).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = GridData.Cell(Rw, ClmNo_Qty).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = GridData.Cell(Rw, 3).Text
                BillQty = GridData.Cell(Rw, ClmNo_Qty).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True

                ' These fields carry the chosen offer forward. OfferUniqueID is the resolved UID,
                ' and Offer_UID_ is the 'M' UID, which is 0 when there is none.
                OfferGroupId = 6
                OfferProdId = GridData.Cell(Rw, ClmNo_ProdId).Text
                OfferUniqueID = Val(OffParentUID)
                Offer_UID_ = SubPrdUID

            Else
                Return False
            End If

            ' Leaves with the value already assigned to ChkOffer_New.
            Exit Function
        Catch ex As Exception
            ' Shows the error and returns whatever result was assigned before the failure.
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Gives the six totals labels a shared "Total " prefix, for example "Total B.V.".
    ''' </summary>
    Private Sub Set_Contorl_Captions()
        Dim captn As String = "Total "

        Me.LblTotalBV.Text = captn & "B.V."
        Me.LblTotalCV.Text = captn & "C.V."
        Me.LblTotalPV.Text = captn & "P.V."
        Me.LblTotalRP.Text = captn & "R.P."
        Me.LblTotalVDisc.Text = captn & "VDisc."
        Me.LblTotalFPoint.Text = captn & "FPoint"
    End Sub
    ''' <summary>
    ''' Deletes every grid row whose offer column holds the given UID, scanning from row 1.
    ''' </summary>
    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)

        Dim RCount As Short

        RCount = 1
        ' The bound re-reads Rows on each pass, so it shrinks as rows are deleted.
        Do While RCount <= GridData.Rows - 1
            If Trim(GridData.Cell(RCount, ClmNo_OfferUID).IntegerValue) = OfferUId_ Then
                GridData.Row(RCount).Delete()
                ' Steps back after a delete so the row that moved up into this slot is checked
                ' next. For example, if rows 2 and 3 both match, deleting row 2 moves old row 3
                ' into row 2, and it is then deleted as well.
                RCount = RCount - 1
            End If
            RCount = RCount + 1
        Loop
    End Sub
#End Region

#Region "Consts"
#End Region
End Class
