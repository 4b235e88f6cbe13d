Partial Public Class FrmPI
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Back to a new invoice: Save caption, every text box on PnlBorder emptied, today's server date,
    ''' product search by name; with Clear_GridData the invoice lines and their totals too.
    ''' </summary>
    Public Sub Reset_Form(Optional ByVal Clear_GridData As Boolean = False)
        Dim Con As Control
        BtnSave.Text = "&Save "
        For Each Con In PnlBorder.Controls
            If TypeOf Con Is TextBox Then
                Con.Text = ""
                Con.AccessibleDescription = ""
            End If
        Next
        Get_ServerDate()
        DTPDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        TxtSType.Text = "P"
        Obj_Cls.Combo_None(CmbBatchNo, Me)
        If Clear_GridData = True Then
            GridData.Rows = 1
            Display_InvoiceAmount()
        End If
        TxtSupplierName.Focus()
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line and its batch list. The barcode and product
    ''' name boxes keep what was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtQty, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtAmt, TxtTaxPer, TxtTaxAmt, TxtTotalAmt}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
        Obj_Cls.Combo_None(CmbBatchNo, Me)
    End Sub

End Class
