' Handles product entry on the editable party bill: a product search list driven by the name box,
' checks on required fields, and adding or updating one product line in GridData. Typing in
' TxtProdName runs Find_Product, and pressing Enter in LVItem copies the chosen code into
' TxtProdCode and calls Get_ProductDetail. Add_Product reads the entry boxes, checks stock, works
' out commission, discount and the tax-exclusive unit amount, and writes every value into a grid
' row. It then may start offer handling and refreshes the invoice totals. The row index i,
' TaxType_, IsKit_, ProdType_ and the offer variables live outside these methods and are shared
' with them.
Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region " LVItem_KeyDown "

    ''' <summary>
    ''' Up leaves the list only from the first row, so pressing Up on a lower row is left to the
    ''' ListView's own selection movement.
    ''' </summary>
    Private Sub LVItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVItem.KeyDown

        If e.KeyCode = Keys.Up Then
            If LVItem.Items.Count > 0 AndAlso LVItem.Items(0).Selected = True Then
                TxtProdName.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If LVItem.Items.Count > 0 Then
                ' Selects the first row when nothing is selected, so the SelectedItems(0) read
                ' below always has an item.
                If LVItem.SelectedItems.Count = 0 Then
                    LVItem.Items(0).Selected = True
                End If
                ' The product code must be in TxtProdCode before Get_ProductDetail runs, and the
                ' list is cleared and hidden only after that call.
                TxtProdCode.Text = LVItem.SelectedItems.Item(0).SubItems(0).Text
                Get_ProductDetail(False, True)
                LVItem.Items.Clear()
                LVItem.Visible = False
                LblTotalRecords.Visible = False
            End If
        End If

        If e.KeyCode = Keys.Delete Then
            LVItem.Visible = False
            LblTotalRecords.Visible = False
            TxtProdName.Focus()
        End If

        ' Backspace selects all of the name text instead of deleting, so the next keystroke
        ' replaces the whole search term.
        If e.KeyCode = Keys.Back Then 'Backspace
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Find_Product runs again on every text change, including changes made by code such as
    ''' clearing the fields.
    ''' </summary>
    Private Sub TxtProdName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProdName.TextChanged
        Find_Product()
    End Sub

    ''' <summary>
    ''' Returns False and focuses the first blank required field, checked in the order of
    ''' PnlBorder.Controls, and only then checks the party fields.
    ''' </summary>
    Private Function Check_IsValidate() As Boolean
        Dim ctrl As Control
        Dim ControlName As String

        ' ControlName and Msg are parallel lists: entry k of Arr is the control whose blank text
        ' shows message k of Arr1, so a new field must be added at the same position in both.
        ControlName = TxtProdName.Name & ";" & TxtQty.Name & ";" & TxtAmt.Name & ";" & TxtBarcode.Name
        Dim Msg As String
        Msg = "Enter Product Name;Enter Qty;Check Product Amount;Enter Barcode"
        Dim Arr() As String = ControlName.Split(";")
        Dim Arr1() As String = Msg.Split(";")

        ' The pay-mode panel is hidden even when the validation fails.
        If PnlPayMode.Visible = True Then PnlPayMode.Visible = False

        ' A blank, zero or non-numeric quantity becomes 1 before the loop, so TxtQty never fails
        ' the blank check.
        If Val(TxtQty.Text) = 0 Then TxtQty.Text = 1

        For Each ctrl In PnlBorder.Controls

            For i = 0 To UBound(Arr)

                ' ComboBoxes are skipped even if their name matches one of the listed names.
                If TypeOf ctrl Is ComboBox Then
                    Continue For
                End If

                If ctrl.Text = "" And ctrl.Name = Arr(i) Then
                    MsgBox("Please " & Arr1(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                    ctrl.Focus()
                    Return False
                End If

            Next

        Next ctrl

        ' Either party box being blank fails the check.
        If TxtPartyName.Text = "" Or TxtPartyCode.Text = "" Then
            MsgBox("Please Select Party First.", MsgBoxStyle.Critical, "...Blank Record")
            TxtPartyName.Focus()
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Adds a new grid line or overwrites the matching one. When ResetControl is True, the entry
    ''' fields are cleared afterwards. Nothing happens if the code or name is blank, or if the
    ''' quantity or MRP is negative.
    ''' </summary>
    Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)

        ' IsFlexibleOffer is reset here and read after ChkOffer_New, so a value left from an
        ' earlier add cannot decide this line's offer path.
        IsFlexibleOffer = False

        Dim r, GridRowCount As Short

        Dim Tax, CGST, IGST As Double
        Dim TaxAmt, CGSTAmt, IGSTAmt As Double

        Dim TotDisc, CommssnAmt, DiscAmt, CommssnPer As Double
        Dim TotBV, TotCV, TotPV As Double
        Dim TotRP, DiscPer As Double
        Dim TotGros, PreDiscAmt, ProdNetAmt, AddOnNoRoundOff As Double
        Dim PrevTotDisc, PrevCommssnAmt As Double
        Dim TotQty, TotNetAmt, TotFPoint As Double
        Dim PreNetCommssnAmt, TotNetCommssnAmt As Double
        Dim NetDP, VarDisc, TmpValue As Double

        ' i is not local: it is the shared row index that the offer code below reads as the added
        ' row.
        TotDisc = 0 : r = 0 : i = 0
        TotBV = 0 : TotCV = 0 : TotPV = 0
        TotRP = 0 : TotQty = 0 : DiscPer = 0
        TotGros = 0 : PreDiscAmt = 0 : ProdNetAmt = 0 : TotNetAmt = 0
        PreNetCommssnAmt = 0 : TotFPoint = 0 : PrevTotDisc = 0 : PrevCommssnAmt = 0
        CommssnPer = 0 : TotNetCommssnAmt = 0 : TmpValue = 0
        NetDP = 0 : CommssnAmt = 0 : VarDisc = 0 : DiscAmt = 0
        AddOnNoRoundOff = 0

        Tax = 0 : CGST = 0 : IGST = 0 : TaxAmt = 0 : CGSTAmt = 0 : IGSTAmt = 0 : TaxType_ = ""

        If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0 Then

        Else

            PnlAddress.Visible = False

            ' Index of the last grid row, used later to decide whether that row is still empty and
            ' can be reused.
            GridRowCount = GridData.Rows - 1

            Tax = Val(TxtTaxPer.Text)

            '-----------------
            TotBV = Val(TxtBV.Text)
            TotCV = Val(TxtCV.Text)
            TotPV = Val(TxtPV.Text)
            TotRP = Val(TxtRP.Text)
            DiscPer = Val(TxtDiscPer.Text)
            NetDP = Val(TxtDP.Text)
            TotQty = Val(TxtQty.Text)
            VarDisc = Val(TxtVDiscount.Text)
            CommssnPer = Val(TxtCommssn.Text)
            CommssnAmt = Val(TxtCommssnAmt.Text)
            TotFPoint = Val(TxtFPoint.Text)
            TaxType_ = Trim(UCase(TxtTaxType.Text))

            CGST = Val(TxtCGSTPer.Text)
            CGSTAmt = Val(TxtCGSTAmt.Text)
            IGST = Val(TxtIGSTPer.Text)
            IGSTAmt = Val(TxtIGSTAmt.Text)

            ' The guard above already rejects a negative quantity, so this only turns a zero
            ' quantity into 1.
            If TotQty <= 0 Then TotQty = 1

            '-------Check Same Product & Barcode & Not Same Combo Entry 
            '---------(Combo ka ik aur do ya do se zada Entry ho tab koi new row me add ho ga) 
            For i = 1 To GridData.Rows - 1

                ' A row matches on product code plus the barcode in column 7, and only if column
                ' 32 is not "C". When several rows match, the last one wins. Since the loop starts
                ' at 1, r stays 0 when no row matches.
                If Trim(TxtProdCode.Text) = Trim(GridData.Cell(i, ClmNo_ProdId).Text) And _
                           Trim(TxtBarcode.Text) = Trim(GridData.Cell(i, 7).Text) And _
                           Not (Trim(UCase(GridData.Cell(i, 32).Text)) = "C") Then
                    i = i
                    r = i
                End If

            Next

            '--------------------------------------

            Dim tmpBarcode As String
            tmpBarcode = Trim(TxtBarcode.Text)
            If True = True Then tmpBarcode = Trim(CmbBatchNo.Text)

            ' If stock is short, the quantity is set to 0 and focused, and the grid is left
            ' untouched.
            If Check_CurrentStock(Val(TotQty), Trim(TxtProdCode.Text), Trim(tmpBarcode), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then
                TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus()
                Exit Sub
            End If


            ' The card stock check applies only to bill type "K".
            If Trim(UCase(CmbBillType.SelectedValue)) = "K" Then
                If Check_CardStock(Trim(TxtProdCode.Text), Val(TotQty)) = False Then
                    TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus()
                    Exit Sub
                End If
            End If

            '-------------------Get Discount( exclusive GST )---------------

            PreNetCommssnAmt = Val(NetDP)

            '----- check Commssn( CmmssnAsTDisc ) , Add to Product ------------

            If (Val(CommssnPer) > 0 And True = True) Then

                ' Example: NetDP 100, CommssnPer 10, qty 3 gives 10 per unit, CommssnAmt 30 and a
                ' net unit price of 90. With no percent, the net stays NetDP and CommssnAmt keeps
                ' the box value.
                PreNetCommssnAmt = Math.Round(Val(NetDP) * Val(CommssnPer) / 100, 2)
                CommssnAmt = Math.Round(Val(PreNetCommssnAmt) * Val(TotQty), 2)
                PreNetCommssnAmt = Val(NetDP) - Val(PreNetCommssnAmt)

            End If

            ProdNetAmt = PreNetCommssnAmt

            '----------------------------------------------------------------------

            If Val(ProdNetAmt) > 0 Then

                Dim StrDiscDtl As String = ""
                Dim tmpDiscAmt As Double = 0
                Dim Arr() As String

                'Calculate Pending Promotion Comsn => This is Comsn Amt
                StrDiscDtl = Calc_ProdCommssnAsTDisc_OR_TDisc("P", Trim(TxtProdCode.Text), Val(TxtPartyGroupId.Text), Val(ProdNetAmt), Val(DiscPer), Trim(IsKit_))
                ' The result must have at least four ";"-separated fields, read by position as
                ' listed below.
                Arr = StrDiscDtl.Split(";")

                '0->DiscPer
                '1->TDiscAmt
                '2->Discount is commssnable or not (1/0)
                '3->Promotion on percent disc "D" or commssn "P"

                '-------Set TDisc
                DiscPer = Arr(0)
                ' DiscAmt is still a per-unit amount here; it becomes the line total after the tax
                ' step.
                DiscAmt = Arr(1)
                TxtCmmssnAsTDisc.Text = Arr(2)
                TxtCommssnOn.Text = Arr(3)

                'check for null value
                TxtDiscPer.Text = Val(DiscPer)
                TxtDiscAmt.Text = Val(DiscAmt)
            End If

            ' The discount is taken off only when it does not exceed the net amount, so the unit
            ' amount never goes negative.
            If Val(ProdNetAmt) >= Val(DiscAmt) Then
                ProdNetAmt = Math.Round(Val(ProdNetAmt) - Val(DiscAmt), 2)        'Final Calculated Net DP
            End If

            '--------------------------------------------------------------------

            If Trim(TxtCommssnOn.Text) = "A" Or Trim(TxtCommssnOn.Text) = "P" Then     'On DP with tax
                ' Removes tax from a tax-inclusive price by dividing by 1 plus the combined rate.
                ' Example: 90 with CGST 9 and IGST 9 gives 90*100/118 = 76.27. All three rates are
                ' summed whatever the bill type.
                ProdNetAmt = Math.Round(Val(ProdNetAmt) * 100 / (100 + (Val(Tax) + Val(CGST) + Val(IGST))), 2)
                ProdNetAmt = ProdNetAmt
            Else                                '4 ==> IS TYPE TAX EXCLUSIVE
                ' This branch starts from PreNetCommssnAmt, so the discount taken off above does
                ' not lower the unit amount, and the value stays unrounded until just before the
                ' grid is filled.
                TmpValue = Val(PreNetCommssnAmt) * 100 / (100 + (Val(Tax) + Val(CGST) + Val(IGST)))
                ProdNetAmt = TmpValue
            End If

            '----------------------------------------------------

            DiscAmt = Math.Round(Val(DiscAmt) * Val(TotQty), 2)  'pure disc rakha ja rha h
            ' Each tax is rate times unit amount, then times qty, rounded once. Example: 76.27 at
            ' 9% with qty 2 gives 13.73. DiscAmt has just become the line total.
            TaxAmt = Val(ProdNetAmt) * Val(Tax) / 100 : TaxAmt = Math.Round(Val(TaxAmt) * Val(TotQty), 2)
            CGSTAmt = Val(ProdNetAmt) * Val(CGST) / 100 : CGSTAmt = Math.Round(Val(CGSTAmt) * Val(TotQty), 2)
            IGSTAmt = Val(ProdNetAmt) * Val(IGST) / 100 : IGSTAmt = Math.Round(Val(IGSTAmt) * Val(TotQty), 2)
            PreDiscAmt = Math.Round(Val(ProdNetAmt) * Val(TotQty), 2)
            AddOnNoRoundOff = Val(PreDiscAmt)
            ' The line net is the tax-exclusive line amount plus all three tax amounts.
            TotNetAmt = Math.Round(Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt) + Val(AddOnNoRoundOff), 2)

            '--------- Fill Data in GridData 

            If r = 0 Then                                           'for new row add
                ' The last row is reused while its name column is blank; a row is added only when
                ' it is filled.
                If GridData.Cell(GridRowCount, 2).Text <> "" Then
                    GridData.Rows += 1
                End If
                i = GridData.Rows - 1

            Else                                                    'for old exist row edit
                ' Editing overwrites the existing row with the new quantity instead of adding to
                ' it.
                i = r
            End If

            'Set Prod Amt After Deduct TDisc
            ProdNetAmt = Math.Round(ProdNetAmt, 2)

            ' Columns 3 to 36 use fixed indexes and the rest use ClmNo_ constants, so both must
            ' stay in step with the grid layout.
            GridData.Cell(i, ClmNo_ProdId).Text = Trim(TxtProdCode.Text)           'fProdCode
            GridData.Cell(i, 2).Text = Trim(TxtProdName.Text)           'fProdName
            GridData.Cell(i, 3).Text = Val(TxtMRP.Text)                 'fpMRP
            GridData.Cell(i, 4).Text = Val(TxtDP.Text)                  'fpDP
            GridData.Cell(i, 5).Text = Val(ProdNetAmt)                  'ftAmt


            If True = True Then
                ' The batch column always takes CmbBatchNo, the same value used for the stock
                ' check.
                GridData.Cell(i, ClmNo_BatchNo).Text = Trim(CmbBatchNo.Text)
            Else
                GridData.Cell(i, ClmNo_BatchNo).Text = Trim(TxtBarcode.Text)        'fBarcode
            End If

            GridData.Cell(i, 7).Text = Trim(TxtBarcode.Text)            'fBarcode

            GridData.Cell(i, 8).Text = Val(TotBV)                       'fBV
            GridData.Cell(i, 9).Text = Val(TotCV)                       'fCV
            GridData.Cell(i, 10).Text = Val(TotPV)                      'fPV
            GridData.Cell(i, 11).Text = Val(TotRP)                      'fRP
            GridData.Cell(i, 12).Text = Val(TotFPoint)                  'fPoint

            GridData.Cell(i, ClmNo_Qty).Text = Val(TotQty)              'fQty
            ' The line totals for BV, CV, PV, RP, points and variable discount are the unit value
            ' times the quantity.
            GridData.Cell(i, 14).Text = Val(TotBV) * Val(TotQty)        'fTBV
            GridData.Cell(i, 15).Text = Val(TotCV) * Val(TotQty)        'fTCV
            GridData.Cell(i, 16).Text = Val(TotPV) * Val(TotQty)        'fTPV
            GridData.Cell(i, 17).Text = Val(TotRP) * Val(TotQty)        'fTRP
            GridData.Cell(i, 18).Text = Val(TotFPoint) * Val(TotQty)    'fTPoint
            GridData.Cell(i, 19).Text = Val(VarDisc)                    'fpVarDisc
            GridData.Cell(i, 20).Text = Val(VarDisc) * Val(TotQty)      'fTVarDisc
            GridData.Cell(i, 21).Text = Val(DiscPer)                    'fDiscPer  
            GridData.Cell(i, 22).Text = Val(DiscAmt)                    'ftdiscamt 
            GridData.Cell(i, 23).Text = Val(CommssnPer)                 'fCommssnPer
            GridData.Cell(i, 24).Text = Val(CommssnAmt)                 'ftCommssnAmt
            GridData.Cell(i, 25).Text = Val(PreDiscAmt)

            GridData.Cell(i, 26).Text = Val(AddOnNoRoundOff)

            GridData.Cell(i, 27).Text = Trim(TaxType_)

            GridData.Cell(i, 30).Text = Val(TotNetAmt)
            GridData.Cell(i, ClmNo_IsKit).Text = Trim(IsKit_)
            GridData.Cell(i, ClmNo_ProdTye).Text = Trim(ProdType_)

            GridData.Cell(i, 35).Text = Trim(UCase(TxtCmmssnAsTDisc.Text))        'set Commssn is commssnable or not (1/0)
            GridData.Cell(i, 36).Text = Trim(UCase(TxtCommssnOn.Text))            'set if Commssn Promotion on D or P
            GridData.Cell(i, ClmNo_HSNCode).Text = Trim(TxtHSNCode.Text)
            GridData.Cell(i, ClmNo_UOM).Text = Trim(TxtUOM.Text)

            ' A "CS" tax type keeps Tax and CGST and zeroes IGST. Any other type keeps IGST and
            ' zeroes Tax and CGST. Column 30 was worked out from all three amounts.
            If Trim(UCase(TxtTaxType.Text)) = Trim(UCase("CS")) Then
                '-------For CS Bill
                GridData.Cell(i, 28).Text = Val(Tax)                '-TAx(New)%
                GridData.Cell(i, 29).Text = Val(TaxAmt)             '-Tax Amt(new)
                GridData.Cell(i, ClmNo_CGST).Text = Val(CGST)
                GridData.Cell(i, ClmNo_CGSTAmt).Text = Val(CGSTAmt)
                GridData.Cell(i, ClmNo_IGST).Text = 0
                GridData.Cell(i, ClmNo_IGSTAmt).Text = 0
            Else
                '-------For IS Bill                 
                GridData.Cell(i, ClmNo_IGST).Text = Val(IGST)
                GridData.Cell(i, ClmNo_IGSTAmt).Text = Val(IGSTAmt)
                GridData.Cell(i, 28).Text = 0
                GridData.Cell(i, 29).Text = 0
                GridData.Cell(i, ClmNo_CGST).Text = 0
                GridData.Cell(i, ClmNo_CGSTAmt).Text = 0
            End If

            ' The total tax column sums all three amounts, including any that were shown as 0 just
            ' above.
            GridData.Cell(i, ClmNo_TotalTaxAmt).Text = Val(TaxAmt) + Val(CGSTAmt) + Val(IGSTAmt)

            '---------------------------


            If ResetControl = True Then

                ' Clearing happens only after the row is written, which is why the offer code
                ' below reads its values back from the grid.
                Clear_ProdDtl()

            End If

            '------------Get Offer or Value based offer(combo units discount) for this party / bill

            OfferBuyerStateCode = 0
            OfferCalc_IGST = False

            OfferInvoiceType = Trim(UCase(CmbInvoiceType.SelectedValue))
            ' The offer check runs only for a newly added row; editing an existing row skips it.
            If r = 0 Then

                '--------Set Global var for FrmOffer
                ObjOffer = New FrmOffer
                Dim OfferBatchNo As String = GridData.Cell(i, ClmNo_BatchNo).Text
                PProdId = GridData.Cell(i, ClmNo_ProdId).Text
                ' CInt rounds a fractional quantity to a whole number for the offer check.
                PQty = CInt(GridData.Cell(i, ClmNo_Qty).DoubleValue)
                OfferPartyCode = TxtPartyCode.Text
                '---------------------------------------

                If ChkOffer_New(PProdId, OfferBatchNo, i) = True Then   '1 =>combo purchase only

                If True = True Then

                    OfferFlagForm = 1

                    ' A flexible offer opens FrmOffer as an MDI child with its first cell focused;
                    ' otherwise the offer sub-products are loaded directly.
                    If IsFlexibleOffer = True Then

                        OfferBuyerStateCode = Val(TxtPartyStateCode.Text)
                        OfferCalc_IGST = True

                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.MdiParent = FrmMDINew
                        ObjOffer.Show()
                        ObjOffer.GridDataDT.Cell(1, 1).SetFocus()

                    Else

                        Call Load_OfferSubProd()

                    End If

                    ' Focus moves to the row below the one just added.
                    GridData.Cell(i + 1, 0).SetFocus()

                End If

                Else
                    'Cancel Here Bcz we not Add double entry in Offer Prod
                    '--------------------------------------------------------

                End If

            End If
            ' Totals are refreshed after every add or edit that got past the stock checks.
            Display_InvoiceAmount()
        End If

    End Sub

#Region " GridData_DoubleClick ( Edit Particular Product ) "

    ''' <summary>
    ''' A double-click hands the current grid row to Edit_ProductQty.
    ''' </summary>
    Private Sub GridData_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.DoubleClick

        Edit_ProductQty()

    End Sub

#End Region



End Class
