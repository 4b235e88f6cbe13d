Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Sets up the 43 bill columns of GridData (header row plus one blank line). The numbers match
    ''' the ClmNo_ constants; a width of 0 keeps a column's value out of view.
    ''' </summary>
    Private Sub Load_GridProperties()
        Dim Hdr_Name As String = "ProdId;Product Name;MRP;DP;Rate;Batch No;Barcode;B.V.;C.V.;P.V.;R.P.;FPoint;Qty;Total B.V.;Total C.V.;Total P.V.;Total R.P.;Total FPoint;" & _
                                 "VDisc.;Total VDisc.;Disc(%);Disc Amt;Commssn(%);Commssn Amt;Net Amount;Taxable Amt;Tax Type;SGST(%);SGST Amt;Total Amount;Offer UID;Offer Row;" & _
                                 "IsKit;Prod Type;IsCommssnAsTDisc;CommssnOn;HSN Code;UOM;CGST(%);CGST Amt;IGST(%);IGST Amt;Total Tax Amt"
        Dim Wdth_Name As String = "70;180;60;60;60;80;90;50;0;50;0;0;50;60;0;60;0;0;0;0;55;60;0;0;80;0;40;50;60;90;0;0;0;0;0;0;70;40;50;60;50;60;70"
        Set_GridFormatting(GridData, Hdr_Name, "", Wdth_Name, "", "", True, 2, False, "", "", "")
    End Sub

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
                If Clear_PartyDtl = False And (Con.Name = "TxtRefNo" Or Con.Name = "TxtPartyCode" Or Con.Name = "TxtPartyName" Or Con.Name = "TxtPartyStateCode" Or Con.Name = "TxtPartyGroupId" Or Con.Name = "TxtMobileNo" Or Con.Name = "TxtSType") Then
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
                                      TxtCmmssnAsTDisc, TxtCommssnOn, TxtHSNCode, TxtUOM}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
        Obj_Cls.Combo_None(CmbBatchNo, Me)
    End Sub

End Class
