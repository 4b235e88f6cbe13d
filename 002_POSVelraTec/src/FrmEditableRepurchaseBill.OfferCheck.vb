' Checks whether a product line on the editable repurchase bill grid qualifies for an offer, and
' removes the grid rows tied to an offer. ChkOffer_New reads the child-product offer rows for a
' parent product and batch, then counts the grid rows that meet each parent's quantity. It then
' filters the offer through its master row: stock mode, date window, and the state, city, seller
' or group it targets. Finally it copies the bill row into row 1 of ObjOffer's grid and sets
' form-level offer fields. The steps share form state such as GridData, Offer_UID_,
' MultiOffrFreeQtyTm, Is_MultiOfferProd and IsFlexibleOffer.
Imports System.Data.SqlClient
Imports System.Math
Imports DevComponents.DotNetBar
Partial Public Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Rw is the grid row whose product, batch and quantity are copied to the offer grid. The
    ''' result stays False unless a branch below assigns ChkOffer_New, and later Return False checks
    ''' can still override it.
    ''' </summary>
    Public Function ChkOffer_New(ByVal ProductCode As String, ByVal BatchNo As String, ByVal Rw As Integer) As Boolean
        'Following Function is written for 2020 New Offer Module.
        'Updated on 07 Aug 2020
        Return False
        Dim Ds As New DataSet
        Dim Dt As New DataTable
        Dim ProdActTotal As Double = 0
        Dim SubProdId As String
        Dim OfferProdId As String
        Dim ProdType As String = ""
        Dim QRY As String
        Dim ParenrQty As Integer = 0
        Dim I_Val As Integer = 0
        Dim C_Val As Integer = 0
        Dim H As Integer = 0
        Dim JJ As Integer = 0
        Dim RetQty As Integer = 0
        Dim SchQty As Integer = 0
        Try
            ' Grows the grid by one row before any lookup, so the scans below over rows 1 to
            ' Rows-1 also visit this new row.
            Me.GridData.Rows = Me.GridData.Rows + 1
            ' Joins each child registration to the master rows of its parent and sub product,
            ' keeping only rows active in all three. Single quotes in the product id and trimmed
            ' batch are doubled before they are placed in the SQL text.
            QRY = "SELECT b.*,a.ProdId,a.ProductName,TotalSubQty,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,ChildProductRegistration AS b,M_ProductMaster AS c" & _
" WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] And a.ActiveStatus=b.ActiveStatus And b.ActiveStatus=c.ActiveStatus And b.ActiveStatus='Y' AND a.[ProdId]='" & Replace(PProdId, "'", "''") & "' And b.ParentBatchNo='" & Replace(Trim(BatchNo), "'", "''") & "'"
            MyWs.RetrData(Ds, "LoadOffer", QRY, DsnName, UserName, Passw)
            If Ds.Tables("LoadOffer").Rows.Count > 0 Then
                ' The first returned row supplies the defaults. H, ProdType and ParenrQty are
                ' replaced below when several rows exist and one of them has parent type M.
                OfferProdId = Ds.Tables("LoadOffer").Rows(0)("ProdId")
                SubProdId = Ds.Tables("LoadOffer").Rows(0)("SubProdId")
                OfferMaxProdQty = Ds.Tables("LoadOffer").Rows(0)("TotalSubQty")
                H = Ds.Tables("LoadOffer").Rows(0)("UId")
                ProdType = Ds.Tables("LoadOffer").Rows(0)("ParentType")
                ParenrQty = Ds.Tables("LoadOffer").Rows(0)("MaxParent")
                Offer_UID_ = H
                ' Sets IsFlexibleOffer when any row is flexible. Nothing here resets it to False.
                For I As Integer = 0 To Ds.Tables("LoadOffer").Rows.Count - 1
                    If Ds.Tables("LoadOffer").Rows(I)("IsFlexible") = "Y" Then
                        IsFlexibleOffer = True
                        Exit For
                    End If
                Next
                ' With several rows, the last M row fixes H and ParenrQty and the last non-M row
                ' fixes JJ, so ProdType ends as the type of the final row read. With one row, H
                ' and JJ both hold that row's UId.
                If Ds.Tables("LoadOffer").Rows.Count > 1 Then
                    Dim K_ As DataRow
                    Dim SlctDR As DataRow() = Ds.Tables("LoadOffer").Select("ProdId='" & OfferProdId & "' ")
                    For iR As Integer = 0 To SlctDR.Length - 1
                        K_ = SlctDR(iR)
                        Dt.ImportRow(K_)
                        If Trim(UCase(K_("ParentType"))) = "M" Then
                            ProdType = Trim(UCase(K_("ParentType")))
                            H = K_("UId")
                            ParenrQty = K_("MaxParent")
                        Else
                            JJ = K_("UId")
                            ProdType = Trim(UCase(K_("ParentType")))
                        End If
                    Next
                Else
                    JJ = Ds.Tables("LoadOffer").Rows(0)("UId")
                End If
                ' H is normally the offer UId, and I_Val starts from it. JJ is written to the grid
                ' only when H is zero or negative.
                If Val(H) > 0 Then
                    Me.GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(H)
                    I_Val = Val(H)
                Else
                    Me.GridData.Cell(Rw, ClmNo_OfferUID).Text = Val(JJ)
                End If
                ' Loads the parent products and their required quantities for offer H, so they can
                ' be matched against the bill rows.
                QRY = "SELECT Distinct ParentType,ParentProdId,ParentProdQty,UId FROM ChildProductRegistration AS b WHERE b.ActiveStatus='Y' AND b.[UId]='" & Val(H) & "'"
                If Ds.Tables.Contains("LoadMultiOfferPrds") Then Ds.Tables("LoadMultiOfferPrds").Clear()
                MyWs.RetrData(Ds, "LoadMultiOfferPrds", QRY, DsnName, UserName, Passw)
                Dim KM_ As DataRow
                Dim SlctMDR As DataRow() = Ds.Tables("LoadMultiOfferPrds").Select("UId='" & Val(H) & "'")
                For iR As Integer = 0 To SlctMDR.Length - 1
                    KM_ = SlctMDR(iR)
                    ' A bill row counts for a parent when its quantity is at least ParentProdQty
                    ' and its product id matches. Only rows already tagged with offer H add to
                    ' RetQty and yield a multiple, while S parents add to SchQty whatever the
                    ' row's tag.
                    For J As Integer = 1 To Me.GridData.Rows - 1
                        If Val(Me.GridData.Cell(J, ClmNo_Qty).Text) >= KM_("ParentProdQty") And Trim(Me.GridData.Cell(J, ClmNo_ProdId).Text) = Trim(KM_("ParentProdId")) Then
                            If Val(H) = Me.GridData.Cell(J, ClmNo_OfferUID).DoubleValue Then
                                ' Whole multiples of the parent quantity, for example quantity 7
                                ' with ParentProdQty 3 gives Floor(2.33) = 2. Only multiples above
                                ' 1 raise C_Val, and MultiOffrFreeQtyTm keeps the smallest of
                                ' them. For example, multiples 3 then 2 give 3 on the first match
                                ' (C_Val = 1) and 2 on the second.
                                ProdActTotal = Val(Me.GridData.Cell(J, ClmNo_Qty).Text) / KM_("ParentProdQty")
                                ProdActTotal = Floor(ProdActTotal)
                                If Val(ProdActTotal) > 1 Then
                                    C_Val = C_Val + 1
                                    If Val(MultiOffrFreeQtyTm) > Val(ProdActTotal) Then
                                        MultiOffrFreeQtyTm = Val(ProdActTotal)
                                    End If
                                    If C_Val = 1 Then MultiOffrFreeQtyTm = Val(ProdActTotal)
                                End If
                                RetQty = RetQty + 1
                            End If
                            If Trim(UCase(KM_("ParentType"))) = "S" Then
                                SchQty = SchQty + 1
                            End If
                        End If
                    Next
                Next
                Is_MultiOfferProd = False
                ' For an M offer, matching exactly ParenrQty parent rows makes it a multi-offer.
                ' The free-quantity multiple is applied only if each of those rows also had a
                ' multiple above 1; otherwise the check falls back to offer JJ. A non-M offer
                ' needs JJ and at least one matched S parent.
                If Trim(UCase(ProdType)) = "M" Then
                    If Val(RetQty) = Val(ParenrQty) Then
                        If Val(C_Val) = Val(ParenrQty) Then
                            Call_MultiOffrFreeQtyTm = True
                        End If
                        Is_MultiOfferProd = True
                        ChkOffer_New = True
                    ElseIf Val(JJ) > 0 Then
                        I_Val = Val(JJ)
                        ChkOffer_New = True
                    Else
                        ChkOffer_New = False
                    End If
                Else
                    If Val(JJ) > 0 And Val(SchQty) > 0 Then
                        I_Val = Val(JJ)
                        ChkOffer_New = True
                    End If
                End If

                Dim OpnOff As String = "Y"
                ' For offers with MngStock 'I', OpenOfferWin is N when every child row of the
                ' offer is non-sellable. When no row comes back, OpnOff keeps Y and the check goes
                ' on.
                QRY = "Select a.* FROM (Select a.UId,a.Ttl as TotalProds,b.STtl as TotalNonSallableProds,Case When a.Ttl=b.STtl Then 'N' Else 'Y' End as OpenOfferWin FROM (Select UId,COUNT(*) as Ttl From ChildProductRegistration Group By UId) as a, (Select UId,IsSallable,COUNT(*) as STtl From ChildProductRegistration Where IsSallable='N' Group By UId,IsSallable) as b WHERE a.UId=b.UId) as a,M_NewOfferMaster as b WHERE a.UID=b.UID And b.MngStock='I' And b.UID='" & Val(I_Val) & "'"
                If Ds.Tables.Contains("ChkNonSllbl") Then Ds.Tables("ChkNonSllbl").Clear()
                MyWs.RetrData(Ds, "ChkNonSllbl", QRY, DsnName, UserName, Passw)
                If Ds.Tables("ChkNonSllbl").Rows.Count > 0 Then
                    OpnOff = Ds.Tables("ChkNonSllbl").Rows(0)("OpenOfferWin")
                End If
                If Trim(UCase(OpnOff)) = "N" Then
                    Return False
                End If
                Dim OfferId, MngStock, OfferFor As Object, CodeDtl As String
                OfferId = "" : MngStock = ""
                OfferFor = "" : CodeDtl = ""
                Dim TempX As Object = 0
                Dim TempX2 As Short = 0
                Dim CodeDtlArr() As String
                Dim FDt, TDt As Date
                QRY = "SELECT * FROM M_NewOfferMaster WHERE ActiveStatus='Y' And UId='" & Val(I_Val) & "'"
                If Ds.Tables.Contains("LoadOfferMain") Then Ds.Tables("LoadOfferMain").Clear()
                MyWs.RetrData(Ds, "LoadOfferMain", QRY, DsnName, UserName, Passw)
                ' An offer without an active master row is rejected.
                If Ds.Tables("LoadOfferMain").Rows.Count = 0 Then Return False
                OfferId = Ds.Tables("LoadOfferMain").Rows(0)("OfferId")
                MngStock = Ds.Tables("LoadOfferMain").Rows(0)("MngStock")
                OfferFor = Ds.Tables("LoadOfferMain").Rows(0)("OfferFor")
                CodeDtl = Ds.Tables("LoadOfferMain").Rows(0)("CodeDtl")
                FDt = Ds.Tables("LoadOfferMain").Rows(0)("FromDate")
                TDt = Ds.Tables("LoadOfferMain").Rows(0)("ToDate")
                ' Offer type 1 must fall within FromDate to ToDate, both ends inclusive. The dates
                ' are compared as yyyy-MM-dd strings, which sort the same way as the dates
                ' themselves.
                If Val(OfferId) = 1 Then '1-Regular Offer
                    If Format(ServerDate, "yyyy-MM-dd") >= Format(FDt, "yyyy-MM-dd") And Format(ServerDate, "yyyy-MM-dd") <= Format(TDt, "yyyy-MM-dd") Then
                    Else
                        Return False
                    End If
                End If
                ' CodeDtl is a comma list of the targets. States, cities and groups are compared
                ' numerically through Val, so " 07" matches 7, while sellers are compared as
                ' trimmed text. TempX2 becomes 1 on the first match.
                If Trim(UCase(OfferFor)) = "S" Then
                    CodeDtlArr = CodeDtl.Split(",")
                    For TempX = 0 To CodeDtlArr.Length - 1
                        If Val(SoldByStateCode) = Val(CodeDtlArr(TempX)) Then
                            TempX2 = 1 : Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "C" Then
                    CodeDtlArr = CodeDtl.Split(",")
                    For TempX = 0 To CodeDtlArr.Length - 1
                        If Val(SoldBy_CityCode) = Val(CodeDtlArr(TempX)) Then
                            TempX2 = 1 : Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "P" Then
                    CodeDtlArr = CodeDtl.Split(",")
                    For TempX = 0 To CodeDtlArr.Length - 1
                        If Trim(SoldBy) = Trim(CodeDtlArr(TempX)) Then
                            TempX2 = 1 : Exit For
                        End If
                    Next
                ElseIf Trim(UCase(OfferFor)) = "G" Then
                    CodeDtlArr = CodeDtl.Split(",")
                    For TempX = 0 To CodeDtlArr.Length - 1
                        If Val(LoginGroupId) = Val(CodeDtlArr(TempX)) Then
                            TempX2 = 1 : Exit For
                        End If
                    Next
                End If
                ' OfferFor A accepts everyone. Any other value, including an unrecognised code,
                ' needs a match from the list above.
                If Not (Trim(UCase(OfferFor)) = "A") And Not Val(TempX2) = 1 Then
                    Return False
                End If

                ' Redraw is paused while the product id, batch, grid columns 2 and 3, and the
                ' quantity are written into row 1 of ObjOffer's grid.
                ObjOffer.GridDataDT.AutoRedraw = False
                ObjOffer.GridDataDT.Cell(1, 2).Text = Me.GridData.Cell(Rw, ClmNo_ProdId).Text
                ObjOffer.GridDataDT.Cell(1, 3).Text = Me.GridData.Cell(Rw, ClmNo_BatchNo).Text
                ObjOffer.GridDataDT.Cell(1, 4).Text = Me.GridData.Cell(Rw, 2).Text
                ObjOffer.GridDataDT.Cell(1, 5).Text = Me.GridData.Cell(Rw, ClmNo_Qty).Text
                ObjOffer.GridDataDT.Cell(1, 6).Text = Me.GridData.Cell(Rw, 3).Text
                ' Stores the bill quantity, offer group, product id and the chosen offer UId in
                ' form fields. This step does not itself set the function's result.
                BillQty = Me.GridData.Cell(Rw, ClmNo_Qty).DoubleValue
                ObjOffer.GridDataDT.AutoRedraw = True
                OfferGroupId = 6
                Me.OfferProdId = Val(Me.GridData.Cell(Rw, ClmNo_ProdId).Text)
                OfferUniqueID = Val(I_Val)
                Offer_UID_ = H
            Else
                Return False
            End If
        Catch ex As Exception
            ' An error is only shown in a message box, and the function returns whatever
            ' ChkOffer_New held at that point.
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds each total label's caption by prefixing its short measure name with "Total ".
    ''' </summary>
    Private Sub Set_Contorl_Captions()
        Dim ContTxt As String = "Total "
        LblTotalBV.Text = ContTxt + "B.V."
        LblTotalCV.Text = ContTxt + "C.V."
        LblTotalPV.Text = ContTxt + "P.V."
        LblTotalRP.Text = ContTxt + "R.P."
        LblTotalVDisc.Text = ContTxt + "VDisc."
        LblTotalFPoint.Text = ContTxt + "FPoint"
    End Sub
    ''' <summary>
    ''' Deletes every grid row whose offer UId cell equals OfferUId_. Header row 0 is left alone.
    ''' </summary>
    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)
        Dim I As Short = 1
        Do While I <= GridData.Rows - 1
            If Trim(GridData.Cell(I, ClmNo_OfferUID).IntegerValue) = OfferUId_ Then
                GridData.Row(I).Delete()
                I = I - 1
            End If
            I = I + 1
        Loop
    End Sub
End Class
