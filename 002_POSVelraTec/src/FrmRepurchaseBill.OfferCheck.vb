' Holds an offer check for a bill grid row, a caption helper and a row-removal helper for the
' FrmRepurchaseBill form. ChkOffer_New returns False as its first step for every input, so it
' never changes GridData, the offer grid or the form's offer fields. Set_Contorl_Captions only
' writes fixed text to six total labels. Clear_OfferProduct deletes GridData rows by the value in
' the ClmNo_OfferUID column. With Option Strict Off, Val results, grid text and numbers mix in
' comparisons without explicit conversion.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' ProductCode, BatchNo and Rw are accepted, but no statement that reads them is reached,
    ''' because of the guard that follows.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        ' The condition is the constant True, so this branch runs on every call. The result is set
        ' to False before Exit Function, so no query, grid write or assignment to form-level offer
        ' fields happens.
        If True Then
            ChkOffer_New = False
            Exit Function
        End If

        Dim OfferCode As String
        Dim OfferSubProdId As String
        Dim MltSub_Or_Mlt As String
        Dim UId As Integer
        Dim DsOffer As New DataSet
        Dim DtOffer As New DataTable
        Dim FOH As Double = 0
        Dim SqlStr As String
        Dim MaxPar As Integer
        Dim OfferId As Object
        Dim MngStock As Object
        Dim UnUsedBQty As Integer
        Dim KMPCnt As Integer = 0
        Dim TKMPC As Integer = 0
        Dim CKMPC As Integer
        Dim OfferFor As Object
        Dim CodeDtl As String
        Dim Str1() As String
        Dim Lp As Integer
        Dim LnqCd As Object
        Dim LnqCdDtl As Short
        Dim FromDate, ToDate As Date
        Dim ApplyUId As Integer = 0


        Try
            Dim ChkNonSllbl As String
            GridData.Rows = GridData.Rows + 1

            '***************************************************** Check Multi Subproduct or Multi ***************************************            
            SqlStr = "SELECT b.*,a.ProdId,a.ProductName,TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus And b.ActiveStatus='Y' AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "' And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            MyWs.RetrData(DsOffer, "LoadOffer", SqlStr, DsnName, UserName, Passw)
            If DsOffer.Tables("LoadOffer").Rows.Count > 0 Then
                OfferCode = DsOffer.Tables("LoadOffer").Rows(0).Item("ProdId")
                OfferSubProdId = DsOffer.Tables("LoadOffer").Rows(0).Item("SubProdId")
                OfferMaxProdQty = DsOffer.Tables("LoadOffer").Rows(0).Item("TotalSubQty")

                UId = DsOffer.Tables("LoadOffer").Rows(0).Item("UId")
                '*************** Mlt Subproduct, Simple, Or Multioffer ********************************
                MltSub_Or_Mlt = DsOffer.Tables("LoadOffer").Rows(0).Item("ParentType")
                MaxPar = DsOffer.Tables("LoadOffer").Rows(0).Item("MaxParent")

                Offer_UID_ = UId
                For Lp = 0 To DsOffer.Tables("LoadOffer").Rows.Count - 1
                    If DsOffer.Tables("LoadOffer").Rows(Lp).Item("IsFlexible") = "Y" Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next
                '********** This Code Written For M Products ******************************************
                If DsOffer.Tables("LoadOffer").Rows.Count > 1 Then
                    Dim ar As DataRow() = DsOffer.Tables("LoadOffer").[Select]("ProdId='" + OfferCode + "' ")
                    For Each dRow As DataRow In ar
                        DtOffer.ImportRow(dRow)
                        If Trim(UCase(dRow("ParentType"))) = "M" Then
                            MltSub_Or_Mlt = Trim(UCase(dRow("ParentType")))
                            UId = dRow("UId")
                            MaxPar = dRow("MaxParent")
                        Else
                            UnUsedBQty = dRow("UId")
                            MltSub_Or_Mlt = Trim(UCase(dRow("ParentType")))
                        End If
                    Next
                Else
                    UnUsedBQty = DsOffer.Tables("LoadOffer").Rows(0).Item("UId")
                End If
                '*********************** If Multy offer and Simple Both offer available for 1 Products
                If Val(UId) > 0 Then
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(UId)
                    ApplyUId = Val(UId)
                Else
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(UnUsedBQty)
                End If


                '*********************** Check Offer are Child Products Open for Multi OfferProductsSwitch Code
                SqlStr = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(UId) & "'"
                If DsOffer.Tables.Contains("LoadMultiOfferPrds") = True Then
                    DsOffer.Tables("LoadMultiOfferPrds").Clear()
                End If
                MyWs.RetrData(DsOffer, "LoadMultiOfferPrds", SqlStr, DsnName, UserName, Passw)
                Dim arx As DataRow() = DsOffer.Tables("LoadMultiOfferPrds").[Select]("UId='" & Val(UId) & "'")
                For Each drw As DataRow In arx
                    '*********************** Check Offer are Child Products Open for ***********************************************
                    For Rw_Lp = 1 To GridData.Rows - 1
                        If Val(GridData.Cell(Rw_Lp, ClmNo_Qty).Text) >= drw("ParentProdQty") And Trim(GridData.Cell(Rw_Lp, ClmNo_ProdId).Text) = Trim(drw("ParentProdId")) Then
                            If Val(UId) = GridData.Cell(Rw_Lp, ClmNo_OfferUID).DoubleValue Then
                                FOH = Val(GridData.Cell(Rw_Lp, ClmNo_Qty).Text) / drw("ParentProdQty")
                                FOH = Floor(FOH)
                                If Val(FOH) > 1 Then
                                    CKMPC = CKMPC + 1
                                    If Val(MultiOffrFreeQtyTm) > Val(FOH) Then
                                        MultiOffrFreeQtyTm = Val(FOH)
                                    End If
                                    If CKMPC = 1 Then
                                        MultiOffrFreeQtyTm = Val(FOH)
                                    End If
                                End If
                                KMPCnt = KMPCnt + 1
                            End If
                            If Trim(UCase(drw("ParentType"))) = "S" Then
                                TKMPC = TKMPC + 1
                            End If
                        End If
                    Next
                Next
                '******* Validate Child Products and Open Offer Only ****************************
                Is_MultiOfferProd = False
                If Trim(UCase(MltSub_Or_Mlt)) = "M" Then
                    If Val(KMPCnt) = Val(MaxPar) Then
                        If Val(CKMPC) = Val(MaxPar) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    Else
                        If Val(UnUsedBQty) > 0 Then
                            ApplyUId = Val(UnUsedBQty)
                            ChkOffer_New = True
                        Else
                            ChkOffer_New = False
                        End If
                    End If
                Else
                    If Val(UnUsedBQty) > 0 And Val(TKMPC) > 0 Then
                        ApplyUId = Val(UnUsedBQty)
                        ChkOffer_New = True
                    End If
                End If

                ChkNonSllbl = "Y"
                SqlStr = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds,Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, (Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where IsSallable='N' Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,M_NewOfferMaster as b WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(ApplyUId) & "'"
                If DsOffer.Tables.Contains("ChkNonSllbl") = True Then
                    DsOffer.Tables("ChkNonSllbl").Clear()
                End If
                MyWs.RetrData(DsOffer, "ChkNonSllbl", SqlStr, DsnName, UserName, Passw)
                If DsOffer.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    ChkNonSllbl = DsOffer.Tables("ChkNonSllbl").Rows(0).Item("OpenOfferWin")
                End If


                If Trim(UCase(ChkNonSllbl)) = "N" Then
                    ChkOffer_New = False
                    Exit Function
                End If


                OfferId = ""
                MngStock = ""
                OfferFor = ""
                CodeDtl = ""
                LnqCd = 0
                LnqCdDtl = 0
                SqlStr = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(ApplyUId) & "'"
                If DsOffer.Tables.Contains("LoadOfferMain") = True Then
                    DsOffer.Tables("LoadOfferMain").Clear()
                End If
                MyWs.RetrData(DsOffer, "LoadOfferMain", SqlStr, DsnName, UserName, Passw)
                If DsOffer.Tables("LoadOfferMain").Rows.Count = 0 Then
                    ChkOffer_New = False
                    Exit Function
                End If
                OfferId = DsOffer.Tables("LoadOfferMain").Rows(0).Item("OfferId")
                MngStock = DsOffer.Tables("LoadOfferMain").Rows(0).Item("MngStock")
                OfferFor = DsOffer.Tables("LoadOfferMain").Rows(0).Item("OfferFor")
                CodeDtl = DsOffer.Tables("LoadOfferMain").Rows(0).Item("CodeDtl")
                FromDate = DsOffer.Tables("LoadOfferMain").Rows(0).Item("FromDate")
                ToDate = DsOffer.Tables("LoadOfferMain").Rows(0).Item("ToDate")
                If Val(OfferId) = 1 Then
                    '' If Date Then Offer Apply
                    If (Format(ServerDate, "yyyy-MM-dd") >= Format(FromDate, "yyyy-MM-dd")) And (Format(ServerDate, "yyyy-MM-dd") <= Format(ToDate, "yyyy-MM-dd")) Then
                    Else
                        ChkOffer_New = False
                        Exit Function
                    End If
                End If
                If Trim(UCase(OfferFor)) = "S" Then
                    Str1 = CodeDtl.Split(",")
                    For LnqCd = 0 To Str1.Length - 1
                        If Val(SoldByStateCode) = Val(Str1(LnqCd)) Then LnqCdDtl = 1 : Exit For
                    Next
                ElseIf Trim(UCase(OfferFor)) = "C" Then
                    Str1 = CodeDtl.Split(",")
                    For LnqCd = 0 To Str1.Length - 1
                        If Val(SoldBy_CityCode) = Val(Str1(LnqCd)) Then LnqCdDtl = 1 : Exit For
                    Next
                ElseIf Trim(UCase(OfferFor)) = "P" Then
                    Str1 = CodeDtl.Split(",")
                    For LnqCd = 0 To Str1.Length - 1
                        If Trim(SoldBy) = Trim(Str1(LnqCd)) Then LnqCdDtl = 1 : Exit For
                    Next
                ElseIf Trim(UCase(OfferFor)) = "G" Then
                    Str1 = CodeDtl.Split(",")
                    For LnqCd = 0 To Str1.Length - 1
                        If Val(LoginGroupId) = Val(Str1(LnqCd)) Then LnqCdDtl = 1 : Exit For
                    Next
                End If
                If Trim(UCase(OfferFor)) <> "A" And Val(LnqCdDtl) <> 1 Then
                    ChkOffer_New = False
                    Exit Function
                End If
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = GridData.Cell(Rw, ClmNo_ProdId).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = GridData.Cell(Rw, ClmNo_BatchNo).Text
                ObjOffer.GridDataDT.Cell(1, 4).Text = GridData.Cell(Rw, 2).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = GridData.Cell(Rw, ClmNo_Qty).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = GridData.Cell(Rw, 3).Text
                BillQty = GridData.Cell(Rw, ClmNo_Qty).DoubleValue()
                ObjOffer.GridDataDT.AutoRedraw = True
                OfferGroupId = 6
                OfferProdId = Val(GridData.Cell(Rw, ClmNo_ProdId).Text)
                OfferUniqueID = Val(ApplyUId)
                Offer_UID_ = UId
            Else
                ChkOffer_New = False
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Each caption is "Total " plus a short suffix, so LblTotalBV shows "Total B.V." and
    ''' LblTotalFPoint shows "Total FPoint". Calling it again gives the same text, because each
    ''' caption is replaced rather than appended to.
    ''' </summary>
    Private Sub Set_Contorl_Captions()
        Dim PrvTxt As String = "Total "
        LblTotalBV.Text = PrvTxt & "B.V."
        LblTotalCV.Text = PrvTxt & "C.V."
        LblTotalPV.Text = PrvTxt & "P.V."
        LblTotalRP.Text = PrvTxt & "R.P."
        LblTotalVDisc.Text = PrvTxt & "VDisc."
        LblTotalFPoint.Text = PrvTxt & "FPoint"
    End Sub
    ''' <summary>
    ''' Removes every GridData row whose ClmNo_OfferUID cell equals OfferUId_. The scan starts at
    ''' row 1, so row 0 is never checked or deleted. If no row matches, the grid is left as it is.
    ''' </summary>
    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)
        Dim Rw_Lp As Short
        Rw_Lp = 1
        ' GridData.Rows is read again on each pass, so the bound shrinks as rows are deleted and
        ' the loop stops at the current last row.
        Do While Rw_Lp <= GridData.Rows - 1
            ' With Option Strict Off, the trimmed text of IntegerValue is compared to the Integer
            ' parameter numerically, so a cell holding 7 matches OfferUId_ = 7.
            If Trim(GridData.Cell(Rw_Lp, ClmNo_OfferUID).IntegerValue) = OfferUId_ Then
                GridData.Row(Rw_Lp).Delete()
                ' After a delete, the rows below move up one place, so stepping back here and
                ' forward on the next line re-checks the same index. Example: rows 1 to 4 hold
                ' UIDs 7, 7, 3, 7 and OfferUId_ is 7. Row 1 is deleted twice in a row, the second
                ' time holding the old row 2. Then 3 stays at row 1, and the old row 4, now at row
                ' 2, is deleted, leaving Rows at 2.
                Rw_Lp = Rw_Lp - 1
            End If
            Rw_Lp = Rw_Lp + 1
        Loop
    End Sub

End Class
