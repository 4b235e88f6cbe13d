' Handles product entry on a discount bill: choosing a product from a search list, checking the
' entry fields, working out line amounts from a tax-inclusive price, writing them into the bill
' grid, and editing or deleting grid rows. Typing a name runs Find_Product, Enter in the list
' loads the chosen code through Get_ProductDetail, and Add_Product then writes a new or matching
' grid row, checks offers and refreshes the invoice totals. ActiveRw and ActiveCls carry the
' grid's active cell between the focus, key and edit handlers. The discount percent and discount
' amount boxes recompute each other and the taxable amount.
Imports System.Data.SqlClient
Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form
#Region "  Declation Of Local Variable. "
#Region "  Stock Variable. "

#End Region


   ''' <summary>
   ''' Up leaves the list only when the first item is selected. Enter loads the selected product, or
   ''' the first one when nothing is selected. Delete hides the list, and Backspace returns to the
   ''' name box with its text selected for retyping.
   ''' </summary>
   Private Sub LVItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVItem.KeyDown
        If e.KeyCode = Keys.Up Then
            If LVItem.Items(0).Selected = True Then
                TxtProdName.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If LVItem.Items.Count > 0 Then
                If LVItem.SelectedItems.Count = 0 Then
                    LVItem.Items(0).Selected = True
                End If
                ' The list's first column holds the product code that Get_ProductDetail loads.
                TxtProdCode.Text = LVItem.SelectedItems(0).SubItems(0).Text
                Get_ProductDetail(False)
                LVItem.Items.Clear()
                LVItem.Visible = False
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            LVItem.Visible = False
            TxtProdName.Focus()
        ElseIf e.KeyCode = Keys.Back Then
            TxtProdName.SelectAll()
            TxtProdName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke in the name box reruns the product search.
    ''' </summary>
    Private Sub TxtProdName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProdName.TextChanged
        Find_Product()
    End Sub


    ''' <summary>
    ''' Str and StrMsg are split into arrays that pair by position, so both must keep the same order
    ''' and count. For example, a blank TxtAmt matches index 2 and shows "Please Check Product
    ''' Amount.". The first blank listed control found in PnlBorder gets focus and the function
    ''' returns False. ComboBoxes are skipped even when their name is listed.
    ''' </summary>
    Private Function Check_IsValidate() As Boolean
        Dim tt As Control, Str As String, Ary_ As String(), StrMsg As String, Ary_Msg As String()
        '*** Check Validation For Panel Item Amount Control. ***
        Str = TxtProdName.Name & ";" & TxtQty.Name & ";" & TxtAmt.Name & ";" & TxtBarcode.Name   'Enter Product Name
        StrMsg = "Enter Product Name;Enter Qty;Check Product Amount;Enter Barcode"
        If PnlPayMode.Visible = True Then
            PnlPayMode.Visible = False
        End If
        Ary_ = Str.Split(";")
        Ary_Msg = StrMsg.Split(";")
        ' Val gives 0 for blank or non-numeric text, so an empty quantity becomes 1 and never
        ' fails the blank check.
        If Val(TxtQty.Text) = 0 Then
            TxtQty.Text = 1
        End If
        For Each tt In PnlBorder.Controls
            For i = 0 To UBound(Ary_)  '****Check Blank Text Box 

                If TypeOf tt Is ComboBox Then
                Else
                    If (tt.Text = "" And tt.Name = Ary_(i)) Then
                        MsgBox("Please " & Ary_Msg(i) & ".", MsgBoxStyle.Critical, "...Blank Record")
                        tt.Focus() : Return False
                    End If
                End If
            Next i
        Next
        Return True
    End Function
#End Region

   ''' <summary>
   ''' Leaves without changes for a blank code or name, or for a negative quantity or MRP. A
   ''' quantity of 0 is treated as 1. When the grid already has a row with the same product id and
   ''' barcode whose column 33 is not "C", that row is overwritten, quantity included, so re-adding
   ''' a product replaces its quantity rather than adding to it.
   ''' </summary>
   Private Sub Add_Product(Optional ByVal ResetControl As Boolean = True)
        Dim Qty As Double, CvP As Double, BvP As Double, PvP As Double, RvP As Double
        Dim TRindx As Int16 = 0, UnitAmt As Double = 0, RowIndex As Int16
        Dim vat As Double, FPoint As Double
        Dim DPrice As Double, Com_Rate As Double = 0, Com_Amt As Double = 0, BakedProdcode As String
        Dim DPrice_Temp As Double = 0, DiscPer As Double = 0, VDisc As Double = 0
        Dim Tax As Double = 0, Tax_1 As Double = 0, UnitDis_Temp As Double = 0
        Dim DPrice1 As Double = 0, TaxableAmt As Double = 0, TotalAmt As Double = 0
        i = 0
        TaxType_ = ""
        If Trim(TxtProdCode.Text) = "" Or Trim(TxtProdName.Text) = "" Or Val(TxtQty.Text) < 0 Or Val(TxtMRP.Text) < 0 Then
            Exit Sub
        End If
        TRindx = GridData.Rows - 1
        DPrice1 = Val(TxtDP1.Text)
        Tax_1 = Val(TxtTaxPer.Text)
        BvP = Val(TxtBV.Text) : CvP = Val(TxtCV.Text) : PvP = Val(TxtPV.Text) : RvP = Val(TxtRP.Text) : DiscPer = Val(TxtDiscPer.Text)
        DPrice = Val(TxtDP.Text)
        Qty = Val(TxtQty.Text) : VDisc = Val(TxtVDiscount.Text) : Com_Rate = Val(TxtCommssn.Text) : Com_Amt = Val(TxtCommssnAmt.Text)
        FPoint = Val(TxtFPoint.Text)
        TaxType_ = Trim(UCase(TxtTaxType.Text))
        If Qty <= 0 Then
            Qty = 1
        End If
        ' Row 0 is never scanned, so a RowIndex of 0 means no match. When several rows match, the
        ' last one wins.
        For i = 1 To GridData.Rows - 1
            If (Trim(TxtProdCode.Text) = Trim(GridData.Cell(i, ClmNo_ProdId).Text)) And Trim(TxtBarcode.Text) = Trim(GridData.Cell(i, 7).Text) And Trim(UCase(GridData.Cell(i, 33).Text)) <> "C" Then
                i = i
                RowIndex = i
            End If
        Next

        ' A failed stock check zeroes the quantity box and exits before the grid is touched.
        If Check_CurrentStock(Val(Qty), Trim(TxtProdCode.Text), Trim(TxtBarcode.Text), Trim(SoldBy)) = False Then
            TxtQty.Text = 0 : TxtQty.SelectAll() : TxtQty.Focus() : Exit Sub
        End If
        DPrice_Temp = Val(DPrice)
        If 0 And (((Val(Com_Rate) > 0))) Then
            DPrice_Temp = System.Math.Round((Val(DPrice) * Val(Com_Rate)) / 100, 2)
            Com_Amt = System.Math.Round(Val(DPrice_Temp) * Val(Qty), 2)
            DPrice_Temp = Val(DPrice) - Val(DPrice_Temp)
        End If
        ' Removes tax from the inclusive price. Example: price 112 and tax 12 give 112*100/112 =
        ' 100 per unit, rounded to 2 places below.
        UnitAmt = Val(DPrice_Temp) * 100 / (100 + Val(Tax_1))
        If 0 And Val(DiscPer) > 0 Then
            UnitDis_Temp = Val(UnitAmt) * Val(DiscPer) / 100
        End If
        UnitAmt = System.Math.Round(Val(UnitAmt) - Val(UnitDis_Temp), 2)
        Tax = Val(UnitAmt) * Val(Tax_1) / 100

        UnitDis_Temp = System.Math.Round(Val(UnitDis_Temp) * Val(Qty), 2)
        Tax = System.Math.Round(Val(Tax) * Val(Qty), 2)
        vat = System.Math.Round(Val(UnitAmt) * Val(Qty), 2)
        TaxableAmt = Val(vat)
        TotalAmt = System.Math.Round(Val(Tax) + Val(TaxableAmt), 2)
        If RowIndex = 0 Then
            ' A new row is added only when the last row's name column is filled, so a blank
            ' trailing row is reused.
            If Not GridData.Cell(TRindx, 2).Text = "" Then GridData.Rows += 1
            i = GridData.Rows - 1
        Else
            i = RowIndex
        End If

        GridData.Cell(i, ClmNo_ProdId).Text = Trim(TxtProdCode.Text)
        PProdId = GridData.Cell(i, ClmNo_ProdId).Text
        GridData.Cell(i, 2).Text = Trim(TxtProdName.Text)
        GridData.Cell(i, 3).Text = Val(TxtMRP.Text)
        GridData.Cell(i, 4).Text = Val(TxtDP.Text)
        GridData.Cell(i, 5).Text = Val(UnitAmt)
        GridData.Cell(i, ClmNo_BatchNo).Text = Trim(TxtBarcode.Text)
        GridData.Cell(i, 7).Text = Trim(TxtBarcode.Text)
        GridData.Cell(i, 8).Text = Val(BvP)
        GridData.Cell(i, 9).Text = Val(CvP)
        GridData.Cell(i, 10).Text = Val(PvP)
        GridData.Cell(i, 11).Text = Val(RvP)
        GridData.Cell(i, 12).Text = Val(FPoint)
        GridData.Cell(i, ClmNo_Qty).Text = Val(Qty)
        ' Columns 14 to 18 and 20 hold the per-unit figures times the quantity. For example, a BV
        ' of 2.5 with Qty 3 stores 7.5.
        GridData.Cell(i, 14).Text = Val(BvP) * Val(Qty)
        GridData.Cell(i, 15).Text = Val(CvP) * Val(Qty)
        GridData.Cell(i, 16).Text = Val(PvP) * Val(Qty)
        GridData.Cell(i, 17).Text = Val(RvP) * Val(Qty)
        GridData.Cell(i, 18).Text = Val(FPoint) * Val(Qty)
        GridData.Cell(i, 19).Text = Val(VDisc)
        GridData.Cell(i, 20).Text = Val(VDisc) * Val(Qty)
        GridData.Cell(i, 21).Text = Val(DiscPer)
        GridData.Cell(i, 22).Text = Val(UnitDis_Temp)
        GridData.Cell(i, 23).Text = Val(Com_Rate)
        GridData.Cell(i, 24).Text = Val(Com_Amt)
        GridData.Cell(i, 25).Text = Val(vat)
        GridData.Cell(i, 26).Text = Val(TaxableAmt)
        GridData.Cell(i, 27).Text = Trim(TaxType_)
        GridData.Cell(i, 28).Text = Val(Tax_1)
        GridData.Cell(i, 29).Text = Val(Tax)
        GridData.Cell(i, 30).Text = Val(TotalAmt)
        GridData.Cell(i, 31).Text = Val(DPrice1)
        GridData.Cell(i, ClmNo_IsKit).Text = Trim(IsKit_)
        GridData.Cell(i, ClmNo_ProdTye).Text = Trim(ProdType_)
        ' When ResetControl is False, the entry fields keep the product just added.
        If ResetControl = True Then
            Clear_ProdDtl()
        End If
        LVItem.Visible = False
        '--------------------Write Offer Product Code Here.
        If RowIndex = 0 Then

            ' Offer checks run only for newly added rows. ObjOffer, ObjDiscountBill, PQty and
            ' OfferPartyCode are set before ChkOffer_New, so the offer form can reach this bill
            ' and the added line.
            ObjOffer = New FrmOffer
            ObjDiscountBill = Me
            BakedProdcode = GridData.Cell(i, ClmNo_BatchNo).Text
            PQty = GridData.Cell(i, ClmNo_Qty).DoubleValue
            OfferPartyCode = TxtPartyCode.Text

            If ChkOffer_New(ModuleFun.PProdId, BakedProdcode, i) = True Then
                If True Then
                    OfferFlagForm = 2
                    ' A flexible offer opens FrmOffer as an MDI child of FrmMDINew. Otherwise
                    ' Load_OfferSubProd runs.
                    If IsFlexibleOffer Then
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.MdiParent = FrmMDINew
                        ObjOffer.Show()
                    Else
                        Load_OfferSubProd()
                    End If
                    ObjOffer.GridDataDT.Cell(1, 1).SetFocus()
                    ' Focus moves to the row after the one just written.
                    GridData.Cell(i + 1, 0).SetFocus()
                End If
            Else
            End If
        End If

        '----------------------------------------
        Display_InvoiceAmount()
    End Sub


    ''' <summary>
    ''' Double-click and F3 both open the active row for editing.
    ''' </summary>
    Private Sub GridData_DoubleClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles GridData.DoubleClick
        Edit_ProductQty()
    End Sub

    ''' <summary>
    ''' Records the active cell for later key and edit handling and shows its code, name and
    ''' quantity as a tooltip.
    ''' </summary>
    Private Sub GridData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridData.GotFocus
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ToolTip1.SetToolTip(sender, "Active Row Status:- " & Chr(13) & Chr(10) & _
                        "     Product Code: " & Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdId).Text)) & Chr(13) & Chr(10) & _
                        "     Product Name: " & Trim(UCase(GridData.Cell(ActiveRw, 2).Text)) & Chr(13) & Chr(10) & _
                        "     Quantity(s): " & Val(GridData.Cell(ActiveRw, ClmNo_Qty).Text))
    End Sub

    ''' <summary>
    ''' Ctrl+Delete asks for confirmation. A row with an offer UID above 0 goes through
    ''' Clear_OfferProduct with that UID. Any other row is deleted directly, and the invoice totals
    ''' are then recalculated.
    ''' </summary>
    Private Sub GridData_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            If MsgBox("Do you want to delete row?", MsgBoxStyle.YesNo, "Delete Row!!!") = MsgBoxResult.Yes Then
                If Trim(GridData.Cell(ActiveRw, ClmNo_OfferUID).IntegerValue) > 0 Then
                    Clear_OfferProduct(GridData.Cell(ActiveRw, ClmNo_OfferUID).Text)
                Else 
                    GridData.Row(GridData.ActiveCell.Row).Delete()
                End If
                Display_InvoiceAmount()
                GridData.Focus()
                GridData.Cell(1, 2).SetFocus()
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            Edit_ProductQty()
        End If
    End Sub

    Private Sub Edit_ProductQty()
        ActiveRw = GridData.ActiveCell.Row
        ActiveCls = GridData.ActiveCell.Col
        ' Rows with a blank barcode column are not editable.
        If Trim(GridData.Cell(ActiveRw, 7).Text) = "" Then Exit Sub
        ' Example: IsKit "N" with type "P" passes the first test and stays editable. IsKit "Y"
        ' with type "P" is blocked, and so is a row with both columns blank.
        If (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "Y" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "P") And (Trim(UCase(GridData.Cell(ActiveRw, ClmNo_IsKit).Text)) = "" Or Trim(UCase(GridData.Cell(ActiveRw, ClmNo_ProdTye).Text)) <> "") Then
            MsgBox("Kit OR Offer Product(s) Can't be Modified.", MsgBoxStyle.Information, "Not Modified!!!")
            BtnAdd.Focus()
            Exit Sub
        End If
        ' The row number is kept in BtnAdd.AccessibleDescription and the button caption changes to
        ' ADD while editing.
        BtnAdd.AccessibleDescription = ActiveRw
        TxtBarcode.Text = Trim(GridData.Cell(ActiveRw, 7).Text)
        BtnAdd.Text = "  A&DD"
        Get_ProductDetail(True)
        ' Set after the product detail load, so the box ends up holding the row's quantity.
        TxtQty.Text = GridData.Cell(ActiveRw, ClmNo_Qty).DoubleValue
        TxtQty.SelectAll() : TxtQty.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form with the flags True and False.
    ''' </summary>
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Reset_Form(True, False)
    End Sub

    ''' <summary>
    ''' Down moves into the MDI parent's grid at row 1 only when that grid has rows beyond row 0.
    ''' Otherwise focus stays on the party box.
    ''' </summary>
    Private Sub TxtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyName.KeyDown
        If e.KeyCode = Keys.Down Then
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtParty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        
    End Sub

    Private Sub TxtDiscPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscPer.TextChanged
        ' Text holding a "." is left alone so a decimal can be typed. A zero is shown as 0 and selected so
        ' the next key replaces it.
        If Not TxtDiscPer.Text.Contains(".") Then
            If Val(TxtDiscPer.Text) = 0 Then TxtDiscPer.Text = 0 : sender.SelectAll()
        End If
        ' A value over 100 is refused and reset to 0. Otherwise the discount amount is rounded to
        ' whole units. For example, an amount of 250 at 7.5% gives 18.75, shown as 19, and leaves
        ' 231. Math.Round rounds halves to even, so 12.5 becomes 12.
        If Val(sender.text) > 100 Then
            MsgBox(sender.mytext & " Can't be Greater than and Equal to 100(%).", MsgBoxStyle.Critical, "Incorrect!!!") : sender.text = 0 : sender.text = 0 : sender.SelectAll() : sender.focus()
        Else
            TxtDiscAmt.Text = System.Math.Round((Val(TxtAmt.Text) * Val(sender.text)) / 100, 0)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub

    ''' <summary>
    ''' Works the percent back from the amount to 3 decimals: 19 of 250 gives 7.6. Setting
    ''' TxtDiscPer.Text fires its TextChanged handler, which recomputes the amount from that
    ''' percent: 250*7.6/100 = 19.
    ''' </summary>
    Private Sub TxtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscAmt.LostFocus
        If Val(sender.Text) > Val(TxtAmt.Text) Then
            MsgBox("Discount Can't be Greater than Amount.", MsgBoxStyle.Critical, "Incorrect!!!") : sender.SelectAll() : sender.focus()
        Else
            TxtDiscPer.Text = System.Math.Round((Val(sender.text) * 100) / Val(TxtAmt.Text), 3)
            TxtDiscLessAmt.Text = Val(TxtAmt.Text) - Val(TxtDiscAmt.Text)
            Calculate_ProdWiseTaxAmt()
        End If
    End Sub


End Class
