Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Clears the bill's text boxes on PnlBorder and returns the form to a new bill. With
    ''' Clear_PartyDtl False the reference and the party just picked are kept (as after choosing a
    ''' party); True clears them too. The grid goes back to one blank line only with Clear_GridData.
    ''' </summary>
    Public Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False, Optional ByVal Clear_PartyDtl As Boolean = False)
        Dim Con As Control

        BtnSave.Text = "&Save "

        For Each Con In PnlBorder.Controls
            If TypeOf Con Is TextBox Then
                If Clear_PartyDtl = False And (Con.Name = "TxtRefNo" Or Con.Name = "TxtPartyCode" Or Con.Name = "TxtPartyName" Or Con.Name = "TxtPartyStateCode" Or Con.Name = "TxtPartyGroupId" Or Con.Name = "TxtCustCode" Or Con.Name = "TxtAddress" Or Con.Name = "TxtContactNo" Or Con.Name = "TxtRefName" Or Con.Name = "TxtRefIDNo" Or Con.Name = "TxtSType") Then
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
        LblTotalRecords.Visible = False

        PnlPayMode.Visible = False
        If Clear_PartyDtl = True Then
            TxtRefNo.Focus()
            TxtRefNo.SelectAll()
        End If

        TxtCashAmt.Text = 0
        ReSet_Paymode()
        TxtSType.Text = "P"

        Obj_Cls.Combo_None(CmbBatchNo, Me)

        BtnAdd.Text = BtnAdd.Tag
        BtnAdd.AccessibleDescription = ""

        Get_PartyWalletBalance(Trim(SoldBy), "A")

        ' Grid rows are removed only when the caller asks for it.
        If Clear_GridData = True Then Clear_GridRows(GridData, 3, False)
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line and its batch list. The barcode and product
    ''' name boxes keep what was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtQty, TxtAmt, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtBV, TxtCV, TxtPV, TxtRP, TxtFPoint, TxtVDiscount, _
                                      TxtCommssn, TxtCommssnAmt, TxtTaxExcldDP, TxtTaxType, TxtTaxPer, TxtTaxAmt, TxtCGSTPer, TxtCGSTAmt, TxtIGSTPer, TxtIGSTAmt, TxtTtlTaxAmt, TxtTotalAmt, _
                                      TxtCommssnOn, TxtHSNCode, TxtUOM}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
        Obj_Cls.Combo_None(CmbBatchNo, Me)
    End Sub

End Class
