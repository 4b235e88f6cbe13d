Partial Public Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Clears the bill's text boxes on PnlBorder and returns the form to a new bill. With
    ''' Clear_WidOut_IDDtl True the reference, party and form number are kept, so the next bill stays
    ''' on the same distributor. The grid goes back to one blank line only with Clear_GridData.
    ''' </summary>
    Public Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False, Optional ByVal Clear_WidOut_IDDtl As Boolean = False)
        Dim Con As Control

        BtnSave.Text = "&Save "

        For Each Con In PnlBorder.Controls
            If TypeOf Con Is TextBox Then
                If Clear_WidOut_IDDtl = True And (Con.Name = "TxtRefNo" Or Con.Name = "TxtPartyCode" Or Con.Name = "TxtPartyName" Or Con.Name = "TxtPartyStateCode" Or Con.Name = "TxtPartyGroupId" Or Con.Name = "TxtFormNo" Or Con.Name = "TxtSType") Then
                Else
                    Con.Text = ""
                    Con.AccessibleDescription = ""
                End If
            End If
        Next

        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        LblRetToCust.Text = 0
        LblAvailQty.Text = LblAvailQty.Tag

        LVItem.Visible = False
        PnlPayMode.Visible = False

        TxtRefNo.Focus()
        TxtRefNo.SelectAll()

        TxtCashAmt.Text = 0
        ReSet_Paymode()
        TxtSType.Text = "P"

        BtnAdd.Text = BtnAdd.Tag
        BtnAdd.AccessibleDescription = ""

        Get_PartyWalletBalance(Trim(SoldBy), "A")

        ' Grid rows are removed only when the caller asks for it.
        If Clear_GridData = True Then Clear_GridRows(GridData, 3, False)
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line. The barcode and product name boxes keep what
    ''' was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtDP1, TxtQty, TxtAmt, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtBV, TxtCV, TxtPV, TxtRP, TxtFPoint, TxtVDiscount, _
                                      TxtCommssn, TxtCommssnAmt, TxtTaxExcldDP, TxtTaxType, TxtTaxPer, TxtTaxAmt, TxtTotalAmt}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
    End Sub

    ''' <summary>
    ''' The bills' shared product search (ModuleFun.Find_Product).
    ''' </summary>
    Private Sub Find_Product()
        ModuleFun.Find_Product(TxtProdName, LVItem, LstVwHt)
    End Sub

End Class
