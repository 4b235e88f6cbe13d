' Decides whether the bill grid row just entered qualifies for a product offer and, if so, hands
' that row's details to the offer form, ObjOffer. As written, ChkOffer_New returns False at its
' first statement on every call. The steps after that read offer rows through MyWs.RetrData into
' one DataSet. They pick an offer UId, count matching rows already in GridData, and then filter
' the offer by the non-sellable rule, the date range and the OfferFor list. Results pass to the
' rest of the form through shared fields such as OfferMaxProdQty, IsFlexibleOffer,
' Is_MultiOfferProd, OfferUniqueID and Offer_UID_, not only through the return value.
' CmbCard_KeyDown turns Enter into Tab.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

#Region "Class: FrmEditablePartyBill"
Partial Public Class FrmEditablePartyBill
    Inherits Office2007Form

#Region "Declarations: Fields & Structures"
#Region "Fields"
#End Region
#End Region
#Region "Check Offer"
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        ' This guard returns False before any other statement, so callers get False and none of
        ' the fields below are set.
        If True Then
            Return False
        End If

        Dim ds As New DataSet
        Dim Dtm As New DataTable
        Dim CmdText As String
        Dim Qty As Double = 0
        Dim ItmCounter As Integer = 0
        Dim InitId_ProdRefBill As Integer = 0
        Dim CntChk As Integer = 0
        Dim CntChk201 As Integer = 0 'Used To Chk Prods And Its Counters 
        Dim CndChk201 As Integer = 0 'Used To Chk Prods And Its Condtions... Diff From CntChk201 by only its Condition Like M,S etc
        Dim UIdForVisibility As Integer = 0
        Try
            ' A row is added to GridData before the lookup, so the later scan of rows 1 to
            ' GridData.Rows - 1 also reaches the row that was previously last.
            GridData.Rows = GridData.Rows + 1
            ' Single quotes in the product code and batch are doubled so that each value fits
            ' inside its SQL string literal. The three-way join keeps only child registrations
            ' whose parent and child products share the 'Y' active status.
            CmdText = "SELECT b.*,a.ProdId,a.ProductName,b.TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus And b.ActiveStatus='Y' AND a.[ProdId]='" & Trim(ProductCode).Replace("'", "''") & "' And b.ParentBatchNo='" & Trim(BatchNo).Replace("'", "''") & "'"
            If ds.Tables.Contains("LoadOffer") Then ds.Tables("LoadOffer").Clear()
            MyWs.RetrData(ds, "LoadOffer", CmdText, DsnName, UserName, Passw)
            If ds.Tables("LoadOffer").Rows.Count > 0 Then
                Dim ParentProdId As String = ds.Tables("LoadOffer").Rows(0)("ProdId")
                Dim ChildProdId As String = ds.Tables("LoadOffer").Rows(0)("SubProdId")
                OfferMaxProdQty = ds.Tables("LoadOffer").Rows(0)("TotalSubQty")
                Dim ChkConditionType As String = ""
                Dim ChkConditionTypeVal As Integer = 0
                Dim UId_ As Integer = 0
                ' Row 0 sets the first UId, condition type and MaxParent. The multi-row branch
                ' below may replace them.
                UIdForVisibility = ds.Tables("LoadOffer").Rows(0)("UId")
                ChkConditionType = ds.Tables("LoadOffer").Rows(0)("ParentType")
                ChkConditionTypeVal = ds.Tables("LoadOffer").Rows(0)("MaxParent")
                Dim cntr As Integer
                ' IsFlexibleOffer becomes True if any row has IsFlexible = 'Y'. Nothing here sets
                ' it back to False, so an earlier True carries over.
                For cntr = 0 To ds.Tables("LoadOffer").Rows.Count - 1
                    If (ds.Tables("LoadOffer").Rows(cntr)("IsFlexible") = "Y") Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next
                Dim dr As DataRow
                If ds.Tables("LoadOffer").Rows.Count > 1 Then
                    ' Each row of this parent is copied into Dtm. A row of type M sets the
                    ' visibility UId and MaxParent, and any other row sets UId_. ChkConditionType
                    ' keeps the type of the last row visited.
                    For Each dr In ds.Tables("LoadOffer").Select("ProdId='" & ParentProdId & "'")
                        Dtm.ImportRow(dr)
                        If Trim(UCase(dr("ParentType"))) = "M" Then
                            ChkConditionType = Trim(UCase(dr("ParentType")))
                            UIdForVisibility = dr("UId")
                            ChkConditionTypeVal = dr("MaxParent")
                        Else
                            UId_ = dr("UId")
                            ChkConditionType = Trim(UCase(dr("ParentType")))
                        End If
                    Next
                Else
                    UId_ = ds.Tables("LoadOffer").Rows(0)("UId")
                End If
                ' The visibility UId takes priority for the row's OfferUID cell. UId_ is used only
                ' when that value is zero or less.
                If Val(UIdForVisibility) > 0 Then
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(UIdForVisibility)
                    InitId_ProdRefBill = Val(UIdForVisibility)
                Else
                    GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(UId_)
                End If

                ' This query fetches the distinct parent products and their required quantities
                ' for the chosen offer UId. It drives the grid scan below.
                CmdText = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(UIdForVisibility) & "'"
                If ds.Tables.Contains("LoadMultiOfferPrds") Then ds.Tables("LoadMultiOfferPrds").Clear()
                MyWs.RetrData(ds, "LoadMultiOfferPrds", CmdText, DsnName, UserName, Passw)
                For Each dr In ds.Tables("LoadMultiOfferPrds").Select("UId='" & Val(UIdForVisibility) & "'")
                    For CntChk = 1 To GridData.Rows - 1
                        ' A grid row counts only if it holds this parent product and its quantity
                        ' reaches ParentProdQty.
                        If Val(GridData.Cell(CntChk, ClmNo_Qty).Text) >= dr("ParentProdQty") And Trim(GridData.Cell(CntChk, ClmNo_ProdId).Text) = Trim(dr("ParentProdId")) Then
                            If Val(UIdForVisibility) = GridData.Cell(CntChk, ClmNo_OfferUID).DoubleValue Then
                                ' This is how many whole offer units the row covers. For example,
                                ' quantity 7 with ParentProdQty 3 gives 2.33, floored to 2. A
                                ' result of exactly 1 still raises CntChk201 but not ItmCounter.
                                Qty = Val(GridData.Cell(CntChk, ClmNo_Qty).Text) / dr("ParentProdQty")
                                Qty = Math.Floor(Qty)
                                If Val(Qty) > 1 Then
                                    ItmCounter = ItmCounter + 1
                                    ' MultiOffrFreeQtyTm keeps the smallest unit count among rows
                                    ' with more than one unit. The first such row sets the
                                    ' starting value.
                                    If Val(MultiOffrFreeQtyTm) > Val(Qty) Then
                                        MultiOffrFreeQtyTm = Val(Qty)
                                    End If
                                    If ItmCounter = 1 Then
                                        MultiOffrFreeQtyTm = Val(Qty)
                                    End If
                                End If
                                CntChk201 = CntChk201 + 1
                            End If
                            ' S-type matches are counted whether or not the row's OfferUID cell
                            ' equals the offer UId.
                            If Trim(UCase(dr("ParentType"))) = "S" Then
                                CndChk201 = CndChk201 + 1
                            End If
                        End If
                    Next
                Next
                Is_MultiOfferProd = False
                ' For an M offer, all MaxParent parents must be present in matching rows. If every
                ' one also covers more than one unit, Call_MultiOffrFreeQtyTm is set. Otherwise
                ' the result falls back to UId_ when it is positive.
                If Trim(UCase(ChkConditionType)) = "M" Then
                    If Val(CntChk201) = Val(ChkConditionTypeVal) Then
                        If Val(ItmCounter) = Val(ChkConditionTypeVal) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    Else
                        If Val(UId_) > 0 Then
                            InitId_ProdRefBill = Val(UId_)
                            ChkOffer_New = True
                        Else
                            ChkOffer_New = False
                        End If
                    End If
                Else
                    ' A non-M offer succeeds only with a positive UId_ and at least one S-type
                    ' match. Otherwise the return value keeps its default of False.
                    If Val(UId_) > 0 And Val(CndChk201) > 0 Then
                        InitId_ProdRefBill = Val(UId_)
                        ChkOffer_New = True
                    End If
                End If
                Dim UOpnOfferWin As String = "Y"
                ' For an offer with MngStock = 'I', this compares the UId's total registration
                ' rows with its IsSallable = 'N' rows. OpenOfferWin is 'N' when every row is
                ' non-sellable. A UId with no non-sellable rows returns no row, so UOpnOfferWin
                ' stays "Y".
                CmdText = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds," & _
                                 "Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin " & _
                                  "FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, " & _
                                  "(Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where IsSallable='N' " & _
                                  "Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,M_NewOfferMaster as b " & _
                                 "WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(InitId_ProdRefBill) & "'"
                If ds.Tables.Contains("ChkNonSllbl") Then ds.Tables("ChkNonSllbl").Clear()
                MyWs.RetrData(ds, "ChkNonSllbl", CmdText, DsnName, UserName, Passw)
                If ds.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    UOpnOfferWin = ds.Tables("ChkNonSllbl").Rows(0)("OpenOfferWin")
                End If
                If Trim(UCase(UOpnOfferWin)) = "N" Then
                    ChkOffer_New = False
                    Exit Function
                End If
                Dim OfferID As Object = ""
                Dim ChkMngStck As Object = ""
                Dim ChkOfferFor As Object = ""
                Dim ChkCodeDtl As String = ""
                Dim cntr_2 As Object = 0
                Dim CntrOfferNoID As Short = 0
                Dim OfferDateFrom As Date
                Dim OfferDateTo As Date
                CmdText = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(InitId_ProdRefBill) & "'"
                If ds.Tables.Contains("LoadOfferMain") Then ds.Tables("LoadOfferMain").Clear()
                MyWs.RetrData(ds, "LoadOfferMain", CmdText, DsnName, UserName, Passw)
                ' With no active master row for the offer UId, the check ends with False.
                If ds.Tables("LoadOfferMain").Rows.Count = 0 Then
                    ChkOffer_New = False
                    Exit Function
                End If
                OfferID = ds.Tables("LoadOfferMain").Rows(0)("OfferId")
                ChkMngStck = ds.Tables("LoadOfferMain").Rows(0)("MngStock")
                ChkOfferFor = ds.Tables("LoadOfferMain").Rows(0)("OfferFor")
                ChkCodeDtl = ds.Tables("LoadOfferMain").Rows(0)("CodeDtl")
                OfferDateFrom = ds.Tables("LoadOfferMain").Rows(0)("FromDate")
                OfferDateTo = ds.Tables("LoadOfferMain").Rows(0)("ToDate")
                ' The date range is enforced only when OfferId equals 1. Both sides are formatted
                ' as zero-padded yyyy-MM-dd strings, so string order matches date order and the
                ' time of day is ignored.
                If Val(OfferID) = 1 Then
                    If Format(ServerDate, "yyyy-MM-dd") >= Format(OfferDateFrom, "yyyy-MM-dd") And Format(ServerDate, "yyyy-MM-dd") <= Format(OfferDateTo, "yyyy-MM-dd") Then

                    Else
                        ChkOffer_New = False
                        Exit Function
                    End If
                End If
                ' CodeDtl is a comma-separated list. OfferFor selects what it is matched against:
                ' the state code for S, the city code for C, the SoldBy text for P, and the login
                ' group for G. S, C and G compare numeric Val values, while P compares trimmed
                ' text.
                If Trim(UCase(ChkOfferFor)) = "S" Then
                    Dim VSplit() As String = ChkCodeDtl.Split(",")
                    For cntr_2 = 0 To VSplit.Length - 1
                        If Val(SoldByStateCode) = Val(VSplit(cntr_2)) Then
                            CntrOfferNoID = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(ChkOfferFor)) = "C" Then
                    Dim VSplit() As String = ChkCodeDtl.Split(",")
                    For cntr_2 = 0 To VSplit.Length - 1
                        If Val(SoldBy_CityCode) = Val(VSplit(cntr_2)) Then
                            CntrOfferNoID = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(ChkOfferFor)) = "P" Then
                    Dim VSplit() As String = ChkCodeDtl.Split(",")
                    For cntr_2 = 0 To VSplit.Length - 1
                        If Trim(SoldBy) = Trim(VSplit(cntr_2)) Then
                            CntrOfferNoID = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(ChkOfferFor)) = "G" Then
                    Dim VSplit() As String = ChkCodeDtl.Split(",")
                    For cntr_2 = 0 To VSplit.Length - 1
                        If Val(LoginGroupId) = Val(VSplit(cntr_2)) Then
                            CntrOfferNoID = 1
                            Exit For
                        End If
                    Next
                End If
                ' An A offer needs no list match. Any other letter, including one not handled
                ' above, fails unless a list entry matched.
                If Not Trim(UCase(ChkOfferFor)) = "A" And Val(CntrOfferNoID) <> 1 Then
                    ChkOffer_New = False
                    Exit Function
                End If


                ' The offer form's grid row 1 receives the bill row's product, batch, columns 2
                ' and 3, and quantity. Redraw is switched off while the cells are written.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = GridData.Cell(Rw, ClmNo_ProdId).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = GridData.Cell(Rw, ClmNo_BatchNo).Text
                ObjOffer.GridDataDT.Cell(1, 4).Text = GridData.Cell(Rw, 2).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = GridData.Cell(Rw, ClmNo_Qty).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = GridData.Cell(Rw, 3).Text
                BillQty = GridData.Cell(Rw, ClmNo_Qty).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True
                ' These shared fields give the offer form the group, product, offer UId and
                ' visibility UId it works with. The return value is still the one set in the
                ' condition checks above.
                OfferGroupId = LoginGroupId
                OfferProdId = GridData.Cell(Rw, ClmNo_ProdId).Text
                OfferUniqueID = Val(InitId_ProdRefBill)
                Offer_UID_ = UIdForVisibility
            Else
                ChkOffer_New = False
            End If
        Catch ex As Exception
            ' After an error is shown, the function returns whatever ChkOffer_New held at that
            ' moment, False if it was never assigned.
            MsgBox(ex.Message)
        End Try

    End Function
#End Region
    Private Sub CmbCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCard.KeyDown
        ' Enter is sent on as Tab, so pressing Enter in the card box moves focus to the next
        ' control in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
#End Region
