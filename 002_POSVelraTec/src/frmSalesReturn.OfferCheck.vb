' Checks whether the product and batch on one row of the sales-return grid DtInward belong to an
' active offer in ChildProductRegistration, and whether that offer applies now. If it does, the
' row is handed to the offer grid of ObjOffer. ChkOffer_New runs a chain of lookups through
' MyWs.RetrData: the offer child rows for the parent product and batch, the parent requirements of
' the offer, a count of its non-saleable children, and the offer master with its date and region
' rules. Results travel both in its Boolean value and in form-level fields such as Offer_UID_,
' OfferUniqueID, MultiOffrFreeQtyTm, Is_MultiOfferProd and BillQty. DtInward_LeaveRow also records
' the row index that Label22_Click writes into.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form
#Region "Global Variables"
    '-------------- Offer(s) --------------
    '-------------------------------------
    '------------------ Offer(s) -----------------
    '---------------------------------------------
#End Region

#Region " Permanent Offers Condition Checking Using Sender "
    ''' <summary>
    ''' Returns True only when an offer is found, the multi or saleable condition holds, and the
    ''' date and region rules pass; any Return False along the way overrides an earlier True. The
    ''' parent product is taken from the form field PProdId and the batch from the trimmed BatchNo.
    ''' On an exception a message box is shown and the default False is returned.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        Dim DsMain As New DataSet
        '------------------------ Offer(s) -------------------------------
        Dim DtOfferPrd As New DataTable
        Dim CompInitQty As Double = 0
        '------- Completed Offer(s)
        Dim CntCompl_OfferPrds As Integer = 0
        Dim OfferType As String = ""
        Dim MaxParent As Integer = 0
        Dim OfferPrdId As Integer = 0
        Dim BillProdQty As Integer = 0
        Dim OfferPrdId2 As Integer = 0
        Dim UidVal As Integer = 0
        Dim CntCompl_OfferPrds_Sallable As Integer = 0
        '------------------------------------------------------------------
        Try
            ' When row Rw already holds a product name, a new last row is added; DtInward_LeaveRow
            ' removes it again if the user leaves it empty.
            If DtInward.Cell(Rw, ClmNoProdNm_).Text <> "" Then
                DtInward.Rows = DtInward.Rows + 1
            End If
            ' Pairs each active child registration with its parent product (a) and sub-product
            ' (c), and requires all three ActiveStatus values to be equal and 'Y'. Quotes in the
            ' ids are doubled so they stay inside the SQL string literals.
            Dim CmpQry As String = "SELECT b.*,a.ProdId,a.ProductName,b.TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME"
            CmpQry = CmpQry + " FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId]"
            CmpQry = CmpQry + " And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus"
            CmpQry = CmpQry + " And b.ActiveStatus='Y' AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "'"
            CmpQry = CmpQry + " And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            Call MyWs.RetrData(DsMain, "LoadOffer", CmpQry, DsnName, UserName, Passw)
            If DsMain.Tables("LoadOffer").Rows.Count > 0 Then
                Dim OfferMainProdId As String = DsMain.Tables("LoadOffer").Rows(0)("ProdId")
                Dim OfferSubProdId As String = DsMain.Tables("LoadOffer").Rows(0)("SubProdId")
                ' These values come from the first matching row; when there are several rows, the
                ' loop below refines them.
                OfferMaxProdQty = DsMain.Tables("LoadOffer").Rows(0)("TotalSubQty")
                OfferPrdId = DsMain.Tables("LoadOffer").Rows(0)("UId")
                OfferType = DsMain.Tables("LoadOffer").Rows(0)("ParentType")
                MaxParent = DsMain.Tables("LoadOffer").Rows(0)("MaxParent")

                '--------------------------------------------------------
                Offer_UID_ = OfferPrdId
                ' IsFlexibleOffer is only set to True here, when some row is flagged 'Y'; this
                ' method never resets it to False.
                For RowNo As Integer = 0 To DsMain.Tables("LoadOffer").Rows.Count - 1
                    If DsMain.Tables("LoadOffer").Rows(RowNo)("IsFlexible") = "Y" Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next

                If DsMain.Tables("LoadOffer").Rows.Count > 1 Then

                    ' The query already fixes a.ProdId to PProdId, so this filter keeps every row.
                    ' Rows of type 'M' give the primary id and MaxParent, and other types give
                    ' OfferPrdId2. OfferType ends as the type of the last row visited.
                    For Each fq2 As DataRow In DsMain.Tables("LoadOffer").Select("ProdId='" & OfferMainProdId & "' ")
                        DtOfferPrd.ImportRow(fq2)

                        If Trim(UCase(fq2("ParentType"))) = "M" Then
                            OfferType = Trim(UCase(fq2("ParentType")))
                            OfferPrdId = fq2("UId")
                            MaxParent = fq2("MaxParent")
                        Else
                            OfferPrdId2 = fq2("UId")
                            OfferType = Trim(UCase(fq2("ParentType")))
                        End If
                    Next
                Else
                    ' With a single row, the same UId serves as both OfferPrdId and OfferPrdId2.
                    OfferPrdId2 = DsMain.Tables("LoadOffer").Rows(0)("UId")
                End If

                '-------------------- Verifying OfferPrdId Is > 0 -------------------------
                If Val(OfferPrdId) > 0 Then
                    ' The offer id is written into the row's offer column. The loop below counts
                    ' only grid rows whose offer column equals OfferPrdId, so this row takes part
                    ' in the count.
                    DtInward.Cell(Rw, ClmNoOffer_).Text = Val(OfferPrdId)
                    UidVal = Val(OfferPrdId)
                Else
                    DtInward.Cell(Rw, ClmNoOffer_).Text = Val(OfferPrdId2)
                End If
                '--------------------------------------------------


                '----------------- Retrieving Child Products/Forming Offer --------------
                CmpQry = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(OfferPrdId) & "'"
                If DsMain.Tables.Contains("LoadMultiOfferPrds") = True Then
                    DsMain.Tables("LoadMultiOfferPrds").Clear()
                End If
                ' Loads each parent requirement (parent product and minimum quantity) of offer
                ' OfferPrdId.
                Call MyWs.RetrData(DsMain, "LoadMultiOfferPrds", CmpQry, DsnName, UserName, Passw)
                Dim DrMulti() As DataRow
                DrMulti = DsMain.Tables("LoadMultiOfferPrds").Select("UId='" & Val(OfferPrdId) & "'")
                For Each gd2 As DataRow In DrMulti
                    ' Scans grid rows 1 to Rows-1, including any row appended above.
                    For RowNo As Integer = 1 To DtInward.Rows - 1
                        ' A grid row qualifies when it holds this parent product with at least
                        ' ParentProdQty units.
                        If Val(DtInward.Cell(RowNo, ClmNoQty_).Text) >= gd2("ParentProdQty") And Trim(DtInward.Cell(RowNo, ClmNoProdId_).Text) = Trim(gd2("ParentProdId")) Then
                            If Val(OfferPrdId) = DtInward.Cell(RowNo, ClmNoOffer_).DoubleValue Then
                                '--------------------
                                CompInitQty = (Val(DtInward.Cell(RowNo, ClmNoQty_).Text) / gd2("ParentProdQty"))
                                ' Flooring gives the number of whole parent sets in the row. For
                                ' example, quantity 7 with ParentProdQty 3 gives 2.33, floored to
                                ' 2. Only values above 1 count as completed, so quantity 5 (one
                                ' set) is not counted.
                                CompInitQty = Math.Floor(CompInitQty)
                                If Val(CompInitQty) > 1 Then
                                    CntCompl_OfferPrds += 1
                                    ' MultiOffrFreeQtyTm keeps the smallest set count across
                                    ' completed parents. The first completed parent overwrites it
                                    ' after the comparison, so set counts of 4 and then 2 leave it
                                    ' at 4 and then 2.
                                    If Val(MultiOffrFreeQtyTm) > Val(CompInitQty) Then
                                        MultiOffrFreeQtyTm = Val(CompInitQty)
                                    End If
                                    If CntCompl_OfferPrds = 1 Then
                                        MultiOffrFreeQtyTm = Val(CompInitQty)
                                    End If
                                End If
                                '-----------------
                                BillProdQty += 1
                            End If
                            ' The saleable count rises for every qualifying row of an 'S' parent,
                            ' whether or not that row's offer column matches.
                            If Trim(UCase(gd2("ParentType"))) = "S" Then
                                '----------- For Offer Sold-By Attribute (Sells) -------------
                                CntCompl_OfferPrds_Sallable += 1
                                '------------------------------------
                            End If
                        End If
                    Next
                Next
                ' Cleared on each call and set to True only when the bill covers every parent of a
                ' multi offer.
                Is_MultiOfferProd = False
                '----------------- Multi Offer Condition -----------------
                If Trim(UCase(OfferType)) = "M" Then
                    ' A multi offer needs BillProdQty equal to MaxParent; for example, MaxParent 2
                    ' needs two qualifying tagged rows. If each of those rows also holds at least
                    ' two sets, Call_MultiOffrFreeQtyTm is raised. Otherwise the secondary offer
                    ' OfferPrdId2 is used when one exists.
                    If Val(BillProdQty) = Val(MaxParent) Then
                        If Val(CntCompl_OfferPrds) = Val(MaxParent) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    ElseIf Val(OfferPrdId2) > 0 Then
                        UidVal = Val(OfferPrdId2)
                        ChkOffer_New = True
                    Else
                        ChkOffer_New = False
                    End If
                ElseIf Val(OfferPrdId2) > 0 And Val(CntCompl_OfferPrds_Sallable) > 0 Then
                    UidVal = Val(OfferPrdId2)
                    ChkOffer_New = True
                End If

                '---------------- Check Set Complete Offer Or Not.....  
                Dim ChkOfferWin_ As String = "Y"

                '------------------------------------ Method 2 -----------------------------------
                ' Modified on 01-02-2011 for Non-Saleable Offer Issue when All Products Are Non-Saleable in One Offer. 
                CmpQry = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds,"
                ' The case expression gives 'N' when every active child of the offer is
                ' non-saleable. Subquery b lists only offers with at least one non-saleable child,
                ' and the master must have MngStock 'I'. Other offers return no row, so
                ' ChkOfferWin_ keeps its default 'Y'.
                CmpQry = CmpQry + "Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin"
                CmpQry = CmpQry + " FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration"
                CmpQry = CmpQry + " Where ActiveStatus='Y' Group By UId) as a,"
                CmpQry = CmpQry + " (Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration"
                CmpQry = CmpQry + " Where IsSallable='N' And ActiveStatus='Y' Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,"
                CmpQry = CmpQry + "M_NewOfferMaster as b WHERE a.UID=b.UID And b.ActiveStatus='Y'"
                CmpQry = CmpQry + " And b.MngStock='I' And b.UID='" & Val(UidVal) & "'"
                If DsMain.Tables.Contains("ChkNonSllbl") = True Then
                    DsMain.Tables("ChkNonSllbl").Clear()
                End If
                Call MyWs.RetrData(DsMain, "ChkNonSllbl", CmpQry, DsnName, UserName, Passw)
                If DsMain.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    ChkOfferWin_ = DsMain.Tables("ChkNonSllbl").Rows(0)("OpenOfferWin")
                End If
                If Trim(UCase(ChkOfferWin_)) = "N" Then
                    Return False
                End If
                '--------------------------------------------------------------------------------

                '----------------------------------------------------------------------------------
                Dim OfferId As Object = ""
                Dim MngStock As Object = ""
                Dim OfferFor As Object = ""
                Dim _CodeDtl As String = ""
                Dim i As Object = 0
                Dim FromDate, EndDate As Date
                Dim _ChkOfferFor As Short = 0
                Dim _CodeArr() As String
                '----------------------------------------------------------------------
                CmpQry = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(UidVal) & "'"
                '----------- Loading Latest Data -----------
                If DsMain.Tables.Contains("LoadOfferMain") = True Then
                    DsMain.Tables("LoadOfferMain").Clear()
                End If
                Call MyWs.RetrData(DsMain, "LoadOfferMain", CmpQry, DsnName, UserName, Passw)
                ' An offer without an active master row is rejected.
                If DsMain.Tables("LoadOfferMain").Rows.Count = 0 Then
                    Return False
                End If
                OfferId = DsMain.Tables("LoadOfferMain").Rows(0)("OfferId")
                MngStock = DsMain.Tables("LoadOfferMain").Rows(0)("MngStock")
                OfferFor = DsMain.Tables("LoadOfferMain").Rows(0)("OfferFor")
                _CodeDtl = DsMain.Tables("LoadOfferMain").Rows(0)("CodeDtl")
                FromDate = DsMain.Tables("LoadOfferMain").Rows(0)("FromDate")
                EndDate = DsMain.Tables("LoadOfferMain").Rows(0)("ToDate")
                '1) Check Offer Is Of Date Wise Or Any Specific Region Wise....             

                If Val(OfferId) = 1 Then
                    ' Strings in yyyy-MM-dd form compare in the same order as the dates and ignore
                    ' the time of day, with both ends inclusive. Only OfferId 1 has this date
                    ' window; other values skip it.
                    If (Format(ServerDate, "yyyy-MM-dd") >= Format(FromDate, "yyyy-MM-dd")) And (Format(ServerDate, "yyyy-MM-dd") <= Format(EndDate, "yyyy-MM-dd")) Then
                        '2) Check Attribute SoldBy Condition True....
                    Else
                        Return False
                    End If
                End If

                ' CodeDtl is a comma-separated list. 'S', 'C' and 'G' compare numerically through
                ' Val, so ' 12' matches 12 and non-numeric entries read as 0. 'P' compares SoldBy
                ' as trimmed text. For example, CodeDtl '3,7,12' with SoldByStateCode 7 matches at
                ' the second entry.
                If Trim(UCase(OfferFor)) = "S" Then
                    _CodeArr = _CodeDtl.Split(",")
                    For i = 0 To _CodeArr.Length - 1
                        If Val(SoldByStateCode) = Val(_CodeArr(i)) Then
                            _ChkOfferFor = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "C" Then
                    _CodeArr = _CodeDtl.Split(",")
                    For i = 0 To _CodeArr.Length - 1
                        If Val(SoldBy_CityCode) = Val(_CodeArr(i)) Then
                            _ChkOfferFor = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "P" Then
                    _CodeArr = _CodeDtl.Split(",")
                    For i = 0 To _CodeArr.Length - 1
                        If Trim(SoldBy) = Trim(_CodeArr(i)) Then
                            _ChkOfferFor = 1
                            Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "G" Then
                    _CodeArr = _CodeDtl.Split(",")
                    For i = 0 To _CodeArr.Length - 1
                        If Val(LoginGroupId) = Val(_CodeArr(i)) Then
                            _ChkOfferFor = 1
                            Exit For
                        End If
                    Next
                End If

                ' 'A' needs no match. Any other OfferFor value, including one not handled above,
                ' is rejected unless a code matched.
                If Trim(UCase(OfferFor)) <> "A" And Val(_ChkOfferFor) <> 1 Then
                    Return False
                End If

                ' Redraw is suspended while the cells of offer-grid row 1 are written, then
                ' restored. BillQty keeps the row's quantity as a number.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = DtInward.Cell(Rw, ClmNoProdId_).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = ""
                ObjOffer.GridDataDT.Cell(1, 4).Text = DtInward.Cell(Rw, ClmNoProdNm_).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = DtInward.Cell(Rw, ClmNoQty_).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = DtInward.Cell(Rw, ClmNoMRP_).Text
                BillQty = DtInward.Cell(Rw, ClmNoQty_).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True

                ' OfferUniqueID takes UidVal, which may be the secondary id, while Offer_UID_
                ' stays the primary OfferPrdId.
                OfferGroupId = LoginGroupId
                OfferProdId = DtInward.Cell(Rw, ClmNoProdId_).Text
                OfferUniqueID = Val(UidVal)
                Offer_UID_ = OfferPrdId
                ' Exit Function returns whatever ChkOffer_New was set to in the multi-offer block.
                ' So a row can reach this point, fill the offer grid and still give False.
                Exit Function
            End If '--------------- For Qty Wise --------------------------
            ' Reached only when no child registration matches the product and batch.
            Return False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
#End Region

    Private Sub DtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles DtInward.LeaveRow
        ' The row being left is stored in the form-level rw, which Label22_Click later writes
        ' into.
        rw = e.Row
        With DtInward
            ' When the row being left is the grid's last row and has no product in column 4, it is
            ' removed. This undoes the extra row that ChkOffer_New adds.
            If .Cell(rw, 4).Text = "" AndAlso rw = .Rows - 1 Then
                .Rows = .Rows - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Row rw gets the display text of the item with value "1002" in the grid's ComboBox(2). Both
    ''' the product-name and product-id cells receive this same text.
    ''' </summary>
    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        '--------------- SubProdId.
        DtInward.Cell(rw, ClmNoProdNm_).Text = DtInward.ComboBox(2).GetItemText(DtInward.ComboBox(2).GetItemValue("1002"))
        DtInward.Cell(rw, ClmNoProdId_).Text = DtInward.ComboBox(2).GetItemText(DtInward.ComboBox(2).GetItemValue("1002"))
    End Sub
End Class
