' Decides whether a billed product and batch qualifies for a registered offer and, if it does,
' fills the offer form's grid and the form-level offer fields; two smaller subs set the total
' captions and remove grid rows tied to an offer. ChkOffer_New loads offer rows from
' ChildProductRegistration and M_NewOfferMaster through MyWs.RetrData into one local DataSet. It
' then compares the offer's parent requirements with quantities on GridData and filters the offer
' by stock mode, date window and applicability codes. It shares state with the rest of the class
' through fields such as Offer_UID_, IsFlexibleOffer, MultiOffrFreeQtyTm, Call_MultiOffrFreeQtyTm
' and Is_MultiOfferProd. Clear_OfferProduct deletes the grid rows whose OfferUID cell carries a
' given offer id.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions
Imports System.Resources
Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form
#Region "Declare Variables"

#End Region

    ''' <summary>
    ''' Returns the value held in ChkOffer_New when it ends (False unless set at the M/S decision
    ''' below), or False from any early Return; an exception shows a message box and still returns
    ''' whatever had been assigned by then.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        Try
            Dim TtlQty As Double = 0
            Dim DsGetOffer As New DataSet
            Dim ParentType As String
            Dim UId As Integer
            Dim CntCh As Integer = 0
            Dim OfferProdStr As String
            Dim ParentProdID As String = ""
            Dim QueryStr As String
            Dim MaxParent As Integer = 0
            Dim CheckMultiOffer As Integer = 0
            Dim CntCh_Offr As Integer = 0
            Dim LUId As Integer = 0
            Dim DtGetChild As New DataTable
            Dim OpenOfferWin As String = ""
            'Sets to 0 
            TtlQty = 0
            CntCh = 0
            ParentType = ""
            CntCh_Offr = 0
            UId = 0

            ' Grows the grid by one row on every call, before the offer lookup and whether or not
            ' an offer is found.
            GridData.Rows = Val(GridData.Rows) + 1
            Dim CntChForQty As Integer = 0

            'Get data from the ChildProdcuctRegistration 
            QueryStr = "SELECT b.*,a.ProdId,a.ProductName,TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME " & _
                        "FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus And b.ActiveStatus='Y' AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "' " & _
                        "And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            ' The lookup is keyed on the form-level PProdId and the trimmed BatchNo, with single
            ' quotes doubled inside the literals; every matched row must be active ('Y') in both
            ' product master joins.
            MyWs.RetrData(DsGetOffer, "LoadOffer", QueryStr, DsnName, UserName, Passw)
            If DsGetOffer.Tables("LoadOffer").Rows.Count() > 0 Then
                ' The first row seeds all offer values, and the multi-row pass below can override
                ' UId, MaxParent and ParentType.
                ParentProdID = CStr(DsGetOffer.Tables("LoadOffer").Rows(0).Item("ProdId"))
                OfferProdStr = DsGetOffer.Tables("LoadOffer").Rows(0).Item("SubProdId")
                OfferMaxProdQty = (DsGetOffer.Tables("LoadOffer").Rows(0).Item("TotalSubQty"))
                UId = DsGetOffer.Tables("LoadOffer").Rows(0).Item("UId")
                ParentType = DsGetOffer.Tables("LoadOffer").Rows(0).Item("ParentType")
                MaxParent = DsGetOffer.Tables("LoadOffer").Rows(0).Item("MaxParent")
                Offer_UID_ = UId

                For i As Integer = 0 To DsGetOffer.Tables("LoadOffer").Rows.Count - 1
                    ' This loop only ever sets IsFlexibleOffer to True; a True left by an earlier
                    ' call is not cleared here.
                    If DsGetOffer.Tables("LoadOffer").Rows(i).Item("IsFlexible") = "Y" Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next

                If (DsGetOffer.Tables("LoadOffer").Rows.Count() > 1) Then
                    ' The query already limits rows to one parent, so this Select keeps every row.
                    ' Rows typed M supply UId and MaxParent, and any other row supplies LUId.
                    ' ParentType ends as the type of the last row, so rows M(uid 5) then S(uid 7)
                    ' give UId 5, LUId 7 and ParentType "S".
                    Dim MultiChilds As DataRow() = DsGetOffer.Tables("LoadOffer").Select("ProdId='" & ParentProdID & "' ")
                    Dim Dr As DataRow
                    For k As Integer = 0 To MultiChilds.Length - 1 Step 1
                        Dr = MultiChilds(k)
                        DtGetChild.ImportRow(Dr)
                        If Trim(UCase(Dr.Item("ParentType"))) = "M" Then
                            ParentType = Trim(UCase(Dr.Item("ParentType")))
                            UId = Dr.Item("UId")
                            MaxParent = Dr.Item("MaxParent")
                        Else
                            LUId = Dr.Item("UId")
                            ParentType = Trim(UCase(Dr.Item("ParentType")))
                        End If
                    Next

                Else
                    ' With a single row, UId and LUId hold the same id.
                    LUId = DsGetOffer.Tables("LoadOffer").Rows(0).Item("UId")
                End If
                'FOR COMPLETE OFFER
                If (Val(UId) > 0) Then
                    ' Tags the billed row with the offer id so the counting loop below and
                    ' Clear_OfferProduct can find it; LUId is used only when UId is 0.
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(UId)
                    CheckMultiOffer = Val(UId)
                Else
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(LUId)
                End If
                QueryStr = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId " & _
                           "FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND " & _
                               "b.[UId]='" & Val(UId) & "'"
                If DsGetOffer.Tables.Contains("LoadMultiOfferPrds") Then
                    DsGetOffer.Tables("LoadMultiOfferPrds").Clear()
                End If
                MyWs.RetrData(DsGetOffer, "LoadMultiOfferPrds", QueryStr, DsnName, UserName, Passw)
                Dim Drs As DataRow() = DsGetOffer.Tables("LoadMultiOfferPrds").Select("UId='" & Val(UId) & "'")
                Dim DR1 As DataRow
                For m As Integer = 0 To Drs.Length - 1 Step 1
                    DR1 = Drs(m)
                    ' Grid rows start at 1. For each parent requirement, every grid row whose
                    ' product matches and whose quantity reaches ParentProdQty is considered, so a
                    ' product entered on two rows is counted twice.
                    For J As Integer = 1 To GridData.Rows - 1 Step 1
                        If (Val(GridData.Cell(J, ClmNo_Qty).Text) >= DR1.Item("ParentProdQty")) And (Trim(GridData.Cell(J, ClmNo_ProdId).Text) = Trim(DR1.Item("ParentProdId"))) Then
                            If (Val(UId) = GridData.Cell(J, ClmNo_OfferUID).DoubleValue) Then
                                ' Times the requirement is met, floored: quantity 7 with
                                ' ParentProdQty 3 gives 2, while 5 with 3 gives 1 and is counted
                                ' only in CntChForQty, not CntCh.
                                TtlQty = Val(GridData.Cell(J, ClmNo_Qty).Text) / DR1.Item("ParentProdQty")
                                TtlQty = Math.Floor(TtlQty)
                                If (Val(TtlQty) > 1) Then
                                    CntCh += 1
                                    ' Keeps the smallest multiple across parents. The first
                                    ' counted row overwrites whatever value was left from earlier
                                    ' calls, so A with 4/2=2 and B with 3/1=3 leaves 2.
                                    If (Val(MultiOffrFreeQtyTm) > Val(TtlQty)) Then
                                        MultiOffrFreeQtyTm = Val(TtlQty)
                                    End If
                                    If CntCh = 1 Then
                                        MultiOffrFreeQtyTm = Val(TtlQty)
                                    End If
                                End If
                                CntChForQty += 1
                            End If
                            ' Counted for every qualifying grid row of an S requirement, whether
                            ' or not its OfferUID matches.
                            If (Trim(UCase(DR1.Item("ParentType"))) = "S") Then
                                CntCh_Offr += 1
                            End If
                        End If
                    Next

                Next

                Is_MultiOfferProd = False
                ' A combined (M) offer holds only when the number of matching tagged rows equals
                ' MaxParent; Call_MultiOffrFreeQtyTm is raised only if every one of them met its
                ' requirement at least twice. Otherwise the check falls back to the single offer
                ' in LUId.
                If Trim(UCase(ParentType)) = "M" Then
                    If (Val(CntChForQty) = Val(MaxParent)) Then
                        If (Val(CntCh) = Val(MaxParent)) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    Else
                        If Val(LUId) > 0 Then
                            CheckMultiOffer = Val(LUId)
                            ChkOffer_New = True
                        Else
                            ChkOffer_New = False
                        End If

                    End If
                Else
                    ' For other types, the result is True only when a single offer id exists and
                    ' at least one S requirement was met; otherwise the result stays False, yet
                    ' the checks below still run.
                    If Val(LUId) > 0 And Val(CntCh_Offr) > 0 Then
                        CheckMultiOffer = Val(LUId)
                        ChkOffer_New = True
                    End If
                End If


                OpenOfferWin = "Y"
                ' Me will check that the open offer window has nay non sallable products then we will accept that offer
                QueryStr = "Select a.* " & _
                            "FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds,Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin " & _
                            "FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, " & _
                                "(Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where IsSallable='N' Group By UId,IsSallable) as b " & _
                            "WHERE a.UId=b.UId) as a,M_NewOfferMaster as b " & _
                            "WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(CheckMultiOffer) & "'"
                If DsGetOffer.Tables.Contains("ChkNonSllbl") Then DsGetOffer.Tables("ChkNonSllbl").Clear()
                MyWs.RetrData(DsGetOffer, "ChkNonSllbl", QueryStr, DsnName, UserName, Passw)
                If DsGetOffer.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    OpenOfferWin = CStr(DsGetOffer.Tables("ChkNonSllbl").Rows(0).Item("OpenOfferWin"))
                End If
                If Trim(UCase(OpenOfferWin)) = "N" Then
                    Return False
                End If


                'get complete offer detail from offer module
                Dim OfferId As Object = ""
                Dim Mainstock As Object = ""
                Dim OfferFor As Object = ""
                Dim CodeDtlStr As String = ""
                Dim CodeDtl As Object = 0
                Dim IsApp As Short = 0
                QueryStr = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(CheckMultiOffer) & "'"
                If DsGetOffer.Tables.Contains("LoadOfferMain") Then DsGetOffer.Tables("LoadOfferMain").Clear()
                MyWs.RetrData(DsGetOffer, "LoadOfferMain", QueryStr, DsnName, UserName, Passw)
                ' A missing or inactive master row for the chosen offer id rejects the offer.
                If DsGetOffer.Tables("LoadOfferMain").Rows.Count = 0 Then
                    Return False
                Else
                    OfferId = DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("OfferId")
                    Mainstock = DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("MngStock")
                    OfferFor = DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("OfferFor")
                    CodeDtlStr = CStr(DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("CodeDtl"))
                    Dim FDate As Date = DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("FromDate")
                    Dim Tdate As Date = DsGetOffer.Tables("LoadOfferMain").Rows(0).Item("ToDate")
                    If Val(OfferId) = 1 Then
                        ' Dates are compared as yyyy-MM-dd strings, whose text order matches date
                        ' order; both ends are inclusive, and only offers with OfferId 1 are
                        ' date-limited.
                        If (Format(ServerDate, "yyyy-MM-dd") >= Format(FDate, "yyyy-MM-dd")) And (Format(ServerDate, "yyyy-MM-dd") <= Format(Tdate, "yyyy-MM-dd")) = True Then
                        Else
                            Return False
                        End If
                    End If
                    ' CodeDtl is a comma-separated list matched against the seller's state, city,
                    ' SoldBy text or login group, depending on OfferFor. With Val, "4, 12" matches
                    ' a state code of 12.
                    If Trim(UCase(OfferFor)) = "S" Then
                        Dim CodeStr As String() = CodeDtlStr.Split(",")
                        For CodeDtl = 0 To CodeStr.Length - 1
                            If Val(SoldByStateCode) = Val(CodeStr(CodeDtl)) Then
                                IsApp = 1
                                Exit For
                            End If
                        Next
                    ElseIf Trim(UCase(OfferFor)) = "C" Then
                        Dim CodeStr As String() = CodeDtlStr.Split(",")
                        For CodeDtl = 0 To CodeStr.Length - 1
                            If Val(SoldBy_CityCode) = Val(CodeStr(CodeDtl)) Then
                                IsApp = 1
                                Exit For
                            End If
                        Next
                    ElseIf Trim(UCase(OfferFor)) = "P" Then
                        Dim CodeStr As String() = CodeDtlStr.Split(",")
                        For CodeDtl = 0 To CodeStr.Length - 1
                            If Trim(SoldBy) = Trim(CodeStr(CodeDtl)) Then
                                IsApp = 1
                                Exit For
                            End If
                        Next
                    ElseIf Trim(UCase(OfferFor)) = "G" Then
                        Dim CodeStr As String() = CodeDtlStr.Split(",")
                        For CodeDtl = 0 To CodeStr.Length - 1
                            If Val(LoginGroupId) = Val(CodeStr(CodeDtl)) Then
                                IsApp = 1
                                Exit For
                            End If
                        Next
                    End If
                End If
                ' OfferFor "A" applies everywhere; any other value, including an unlisted one,
                ' needs a match in CodeDtl.
                If (Trim(UCase(OfferFor)) <> "A") And (Val(IsApp) <> 1) Then
                    Return False
                End If

                ' Redraw is paused while row 1 of the offer grid receives the billed row's
                ' product, batch, columns 2 and 3 and quantity, then restored so the grid repaints
                ' once.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = GridData.Cell(Rw, ClmNo_ProdId).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = GridData.Cell(Rw, ClmNo_BatchNo).Text
                ObjOffer.GridDataDT.Cell(1, 4).Text = GridData.Cell(Rw, 2).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = GridData.Cell(Rw, ClmNo_Qty).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = GridData.Cell(Rw, 3).Text
                BillQty = GridData.Cell(Rw, ClmNo_Qty).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True
                OfferGroupId = 6
                OfferProdId = Val(GridData.Cell(Rw, ClmNo_ProdId).Text)
                ' OfferUniqueID takes the offer actually checked, which can be LUId, while
                ' Offer_UID_ keeps UId, so the two can differ after a fallback.
                OfferUniqueID = Val(CheckMultiOffer)
                Offer_UID_ = UId
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#Region "Set_Contorl_Captions"
    Private Sub Set_Contorl_Captions()
        ' Each total label gets the same "Total " prefix followed by its measure abbreviation.
        Dim Lab_CapTxt As String = "Total "
        LblTotalBV.Text = Lab_CapTxt & "B.V."
        LblTotalCV.Text = Lab_CapTxt & "C.V."
        LblTotalPV.Text = Lab_CapTxt & "P.V."
        LblTotalRP.Text = Lab_CapTxt & "R.P."
        LblTotalVDisc.Text = Lab_CapTxt & "VDisc."
        LblTotalFPoint.Text = Lab_CapTxt & "FPoint"
    End Sub
#End Region
    ''' <summary>
    ''' Removes every grid row tagged with the given offer id. Rows 1 to 3 with ids 5, 5, 7 and an
    ''' argument of 5 leave only the 7 row.
    ''' </summary>
    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)
        Dim i As Int16 = 1
        Do While i < GridData.Rows
            If Trim(GridData.Cell(i, ClmNo_OfferUID).IntegerValue) = OfferUId_ Then
                GridData.Row(i).Delete()
                ' A deletion shifts the next row up into position i, so the counter steps back to
                ' check that position again rather than skipping a row.
                i = i - 1
            End If
            i = i + 1
        Loop
    End Sub


End Class
