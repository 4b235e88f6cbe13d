' Decides whether the product on a challan grid row qualifies for an offer and, if it does, fills
' the offer detail grid and the form's offer fields. ChkOffer_New reads child-product
' registrations for PProdId and the batch, then picks a scheme UId: the multi-offer ("M") UId when
' one exists, otherwise the single-offer UId. It then counts grid rows that meet each parent
' quantity, and rejects the offer on sallable count, inactive master, date window or sold-by
' scope. The LeaveRow handler removes a trailing grid row that has no product name.
Imports System.Math
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Rw is the grid row being checked. The result is True only when the scheme branch below set
    ''' it and no later check returned False. When the branch leaves it unset, the function still
    ''' fills the offer grid and fields and returns False.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        Dim ds As New DataSet, r, MultiTyp As Integer
        Dim SchmTyp, str As String, SchemeId, schmeUID, Offeruid, MatchCnt As Integer, MultiFreeQty As Double
        Dim ValidOffer, OpnOffrWin, OfrProdId, OfrSubProdId As String
        Dim tblOffr As New DataTable
        MultiFreeQty = 0
        MultiTyp = 0
        SchmTyp = ""
        SchemeId = 0
        schmeUID = 0
        MatchCnt = 0
        Offeruid = 0
        Dim SelOfferUID As Integer = 0
        Dim STypCnt As Integer = 0

        Dim OfferId, MngStock, OfferFor, v As Object
        Dim FromDate, ToDate As Date
        Dim strArr() As String
        Dim CntSoldBy As Short
        Try
            ' A row is appended on every call, before any check and whatever the result.
            GridData.Rows = GridData.Rows + 1


            ' Filters on the class value PProdId rather than the ProductCode argument. Single
            ' quotes are doubled so the values stay inside their SQL literals.
            str = "SELECT b.*,a.ProdId,a.ProductName,b.TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus And b.ActiveStatus='Y' AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "' And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            MyWs.RetrData(ds, "LoadOffer", str, DsnName, UserName, Passw)
            If ds.Tables("LoadOffer").Rows.Count > 0 Then
                ' The first row seeds every value, so with a single registration no later
                ' assignment changes them except Offeruid.
                OfrProdId = ds.Tables("LoadOffer").Rows(0).Item("ProdId")
                OfrSubProdId = ds.Tables("LoadOffer").Rows(0).Item("SubProdId")
                OfferMaxProdQty = ds.Tables("LoadOffer").Rows(0).Item("TotalSubQty")
                schmeUID = ds.Tables("LoadOffer").Rows(0).Item("UId")
                SchmTyp = ds.Tables("LoadOffer").Rows(0).Item("ParentType")
                SchemeId = ds.Tables("LoadOffer").Rows(0).Item("MaxParent")


                For r = 0 To ds.Tables("LoadOffer").Rows.Count - 1
                    ' This only ever sets IsFlexibleOffer to True, so a True left from an earlier
                    ' product is kept when no row is flexible.
                    If ds.Tables("LoadOffer").Rows(r).Item("IsFlexible") = "Y" Then IsFlexibleOffer = True : Exit For
                Next

                'Work for multi offer
                If ds.Tables("LoadOffer").Rows.Count > 1 Then
                    ' Row order decides the result: the last "M" row sets schmeUID and SchemeId,
                    ' the last other row sets Offeruid, and SchmTyp ends as the last row's type.
                    ' For rows typed M then S, SchmTyp is "S" and the multi-offer branch is
                    ' skipped.
                    Dim dr() As DataRow = ds.Tables("LoadOffer").Select("ProdId='" & OfrProdId & "' ")
                    For Each ofrRow As DataRow In dr
                        tblOffr.ImportRow(ofrRow)
                        If Trim(UCase(ofrRow.Item("ParentType"))) = "M" Then


                            SchmTyp = Trim(UCase(ofrRow.Item("ParentType")))
                            schmeUID = ofrRow.Item("UId")
                            SchemeId = ofrRow.Item("MaxParent")



                        Else
                            Offeruid = ofrRow.Item("UId")
                            SchmTyp = Trim(UCase(ofrRow.Item("ParentType")))

                        End If
                    Next

                Else

                    ' Here schmeUID already holds this same UId from the first-row reads, so the
                    ' check below writes it to the grid.
                    Offeruid = ds.Tables("LoadOffer").Rows(0).Item("UId")

                End If

                'Work for Replace offer id only in case of Multi Offer
                If Val(schmeUID) > 0 Then
                    ' Row Rw gets the scheme UId in its offer column, which is the value the match
                    ' loop compares, so Rw can count toward MatchCnt.
                    Me.GridData.Cell(Rw, ClmNoOffer_).Text = Val(schmeUID)
                    SelOfferUID = Val(schmeUID)
                Else
                    Me.GridData.Cell(Rw, ClmNoOffer_).Text = Val(Offeruid)
                End If


                'Code for multioffer

                str = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(schmeUID) & "'"
                If ds.Tables.Contains("LoadMultiOfferPrds") Then
                    ds.Tables("LoadMultiOfferPrds").Clear()
                End If
                MyWs.RetrData(ds, "LoadMultiOfferPrds", str, DsnName, UserName, Passw)
                Dim dr1() As DataRow = ds.Tables("LoadMultiOfferPrds").Select("UId='" & Val(schmeUID) & "'")
                For Each multiRow As DataRow In dr1
                    ' A grid row matches when its quantity reaches ParentProdQty and its product
                    ' id equals the parent product.
                    For k = 1 To GridData.Rows - 1
                        If Val(GridData.Cell(k, ClmNoQty_).Text) >= multiRow.Item("ParentProdQty") And (Trim(GridData.Cell(k, ClmNoProdId_).Text) = Trim(multiRow.Item("ParentProdId"))) Then
                            If Val(schmeUID) = GridData.Cell(k, ClmNoOffer_).DoubleValue Then
                                ' Quantity 7 with ParentProdQty 3 gives 2.33, floored to 2, which
                                ' is above 1, so MultiTyp rises. Quantity 5 floors to 1 and only
                                ' MatchCnt rises.
                                MultiFreeQty = Val(GridData.Cell(k, ClmNoQty_).Text) / (multiRow.Item("ParentProdQty"))
                                MultiFreeQty = Floor(MultiFreeQty)
                                If Val(MultiFreeQty) > 1 Then
                                    MultiTyp = MultiTyp + 1
                                    ' MultiOffrFreeQtyTm keeps the smallest floored ratio. The
                                    ' first qualifying row overwrites it after this test, so any
                                    ' value left from a previous call is discarded.
                                    If Val(MultiOffrFreeQtyTm) > Val(MultiFreeQty) Then
                                        MultiOffrFreeQtyTm = Val(MultiFreeQty)
                                    End If
                                    If MultiTyp = 1 Then
                                        MultiOffrFreeQtyTm = Val(MultiFreeQty)
                                    End If
                                End If

                                MatchCnt = MatchCnt + 1

                            End If
                            ' S-type parents are counted on quantity and product alone, without
                            ' the offer-column test.
                            If Trim(UCase(multiRow.Item("ParentType"))) = "S" Then
                                STypCnt = STypCnt + 1
                            End If
                        End If
                    Next
                Next

                ' Reset on each call. Call_MultiOffrFreeQtyTm is only ever set here, never
                ' cleared.
                Is_MultiOfferProd = False


                If Trim(UCase(SchmTyp)) = "M" Then
                    ' Every parent must match: with MaxParent 2, two matching grid rows make it a
                    ' multi-offer. If both also had ratios above 1, the free-quantity flag is set.
                    If Val(MatchCnt) = Val(SchemeId) Then
                        If Val(MultiTyp) = Val(SchemeId) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    Else
                        ' If the multi-offer is incomplete, it falls back to the single-offer UId
                        ' when one was read.
                        If Val(Offeruid) > 0 Then
                            SelOfferUID = Val(Offeruid)
                            ChkOffer_New = True
                        Else
                            ChkOffer_New = False
                        End If
                    End If


                Else
                    ' Needs both a single-offer UId and at least one qualifying S-type parent row.
                    ' Otherwise the result stays False.
                    If Val(Offeruid) > 0 And Val(STypCnt) > 0 Then
                        SelOfferUID = Val(Offeruid)
                        ChkOffer_New = True
                    End If
                End If


                OpnOffrWin = "Y"
                ' OpenOfferWin is 'N' when every registration of the UId is non-sallable, and only
                ' offers with MngStock 'I' are returned. With no row returned, OpnOffrWin stays
                ' "Y" and checking continues.
                str = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds,Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, (Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where IsSallable='N' Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,M_NewOfferMaster as b WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(SelOfferUID) & "'"
                If ds.Tables.Contains("ChkNonSllbl") Then
                    ds.Tables("ChkNonSllbl").Clear()
                End If
                MyWs.RetrData(ds, "ChkNonSllbl", str, DsnName, UserName, Passw)
                If ds.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    OpnOffrWin = ds.Tables("ChkNonSllbl").Rows(0).Item("OpenOfferWin")
                End If
                If Trim(UCase(OpnOffrWin)) = "N" Then
                    Return False
                End If

                OfferId = ""
                MngStock = ""
                OfferFor = ""
                ValidOffer = ""
                v = 0
                CntSoldBy = 0
                ' An inactive or missing offer master ends the check with False.
                str = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(SelOfferUID) & "'"
                If ds.Tables.Contains("LoadOfferMain") Then
                    ds.Tables("LoadOfferMain").Clear()
                End If
                MyWs.RetrData(ds, "LoadOfferMain", str, DsnName, UserName, Passw)
                If ds.Tables("LoadOfferMain").Rows.Count = 0 Then
                    Return False
                End If
                OfferId = ds.Tables("LoadOfferMain").Rows(0).Item("OfferId")
                MngStock = ds.Tables("LoadOfferMain").Rows(0).Item("MngStock")
                OfferFor = ds.Tables("LoadOfferMain").Rows(0).Item("OfferFor")
                ValidOffer = ds.Tables("LoadOfferMain").Rows(0).Item("CodeDtl")
                FromDate = ds.Tables("LoadOfferMain").Rows(0).Item("FromDate")
                ToDate = ds.Tables("LoadOfferMain").Rows(0).Item("ToDate")

                'CALCULATE OFFER VALIDITY
                If Val(OfferId) = 1 Then
                    ' The date window applies only when OfferId is 1. The yyyy-MM-dd strings
                    ' compare in date order, and both ends are inclusive.
                    If Format(ServerDate, "yyyy-MM-dd") >= Format(FromDate, "yyyy-MM-dd") And Format(ServerDate, "yyyy-MM-dd") <= Format(ToDate, "yyyy-MM-dd") Then
                    Else
                        Return False
                    End If
                End If

                ' CodeDtl is a comma list of codes for the scope in OfferFor. For S, a list "4,7"
                ' matches when SoldByStateCode is 7, and Val also makes " 07" equal 7.
                If Trim(UCase(OfferFor)) = "S" Then
                    strArr = ValidOffer.Split(",")
                    For v = 0 To strArr.Length - 1
                        If Val(SoldByStateCode) = Val(strArr(v)) Then
                            CntSoldBy = 1
                            Exit For
                        End If
                    Next


                ElseIf Trim(UCase(OfferFor)) = "C" Then
                    strArr = ValidOffer.Split(",")
                    For v = 0 To strArr.Length - 1
                        If Val(SoldBy_CityCode) = Val(strArr(v)) Then
                            CntSoldBy = 1
                            Exit For
                        End If
                    Next

                ElseIf Trim(UCase(OfferFor)) = "P" Then
                    strArr = ValidOffer.Split(",")
                    For v = 0 To strArr.Length - 1
                        ' P compares SoldBy as trimmed text, not as a number.
                        If Trim(SoldBy) = Trim(strArr(v)) Then
                            CntSoldBy = 1
                            Exit For
                        End If
                    Next


                ElseIf Trim(UCase(OfferFor)) = "G" Then
                    strArr = ValidOffer.Split(",")
                    For v = 0 To strArr.Length - 1
                        If Val(LoginGroupId) = Val(strArr(v)) Then
                            CntSoldBy = 1
                            Exit For
                        End If
                    Next


                End If
                ' "A" skips the scope test. Any other OfferFor value, including codes not handled
                ' above, needs a match.
                If Trim(UCase(OfferFor)) <> "A" And Val(CntSoldBy) <> 1 Then
                    Return False
                End If
                ' Redraw is suspended while the cells are written and restored afterwards, so the
                ' grid is repainted once.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = Me.GridData.Cell(Rw, ClmNoProdId_).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = ""
                ObjOffer.GridDataDT.Cell(1, 4).Text = Me.GridData.Cell(Rw, ClmNoProdNm_).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = Me.GridData.Cell(Rw, ClmNoQty_).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = Me.GridData.Cell(Rw, ClmNoMRP_).Text
                ' BillQty takes the row quantity as a number, separately from the text copied into
                ' column 5.
                BillQty = Me.GridData.Cell(Rw, ClmNoQty_).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True

                ' These fields carry the checked product, group and UId out of the function.
                ' Offer_UID_ keeps the scheme UId even when SelOfferUID fell back to the
                ' single-offer UId.
                OfferGroupId = LoginGroupId
                OfferProdId = Me.GridData.Cell(Rw, ClmNoProdId_).Text
                OfferUniqueID = Val(SelOfferUID)
                Offer_UID_ = schmeUID
            Else
                ' No active registration for this product and batch means no offer.
                Return False

            End If

        Catch ex As Exception
            ' After an exception the function returns whatever result was already assigned, False
            ' if none was.
            MsgBox(ex.Message)
        End Try
    End Function


    Private Sub DtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles GridData.LeaveRow
        ' rw is not declared in this handler, so it is a member shared with the rest of the class.
        rw = e.Row
        ' Only the last row, when blank and not the sole row, is removed on leaving it.
        If Me.GridData.Cell(rw, ClmNoProdNm_).Text = "" And Me.GridData.Rows > 1 And rw = Me.GridData.Rows - 1 Then
            Me.GridData.Rows = Me.GridData.Rows - 1
        End If

    End Sub


End Class
