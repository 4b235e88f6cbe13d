Partial Public Class FrmPI_Old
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
        If Clear_GridData = True Then
            GridData.Rows = 1
            Display_InvoiceAmount()
        End If
        TxtSupplierName.Focus()
    End Sub

    ''' <summary>
    ''' Empties the detail boxes of the product line. The barcode and product name boxes keep what
    ''' was typed; the callers select or clear them.
    ''' </summary>
    Private Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In New Control() {TxtProdCode, TxtPurRate, TxtMRP, TxtDP, TxtQty, TxtDiscPer, TxtDiscAmt, TxtDiscLessAmt, TxtAmt, TxtTaxPer, TxtTaxAmt, TxtTotalAmt}
            CT.Text = ""
            CT.AccessibleDescription = ""
        Next
    End Sub

    ''' <summary>
    ''' Fills the product line from the barcode typed (or from the product code picked by name):
    ''' name, barcode, purchase rate, MRP and DP from its barcode row, and the VAT % the supplier's
    ''' state has for it. Any failure is shown, the line is cleared and focus goes back to the
    ''' search box.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True)
        Dim MyRow() As DataRow
        Dim Status As String = ""
        Dim Condition As String
        Dim TaxStateCode As Integer
        Try
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                Status = "Please Enter Barcode."
                GoTo StatusCheck
            End If
            ' By barcode the row of that barcode is used; by name the product's first barcode row.
            If Search_ByBarcode = True Then
                Condition = "Barcode='" & Replace(Trim(TxtBarcode.Text), "'", "''") & "'"
            Else
                Condition = "ProdId='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'"
            End If
            MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(Condition)
            If UBound(MyRow) = -1 Then
                Status = "Barcode Not Found!!!"
                GoTo StatusCheck
            End If
            TxtProdCode.Text = MyRow(0)("ProdId")
            TxtBarcode.Text = MyRow(0)("Barcode")
            TxtPurRate.Text = MyRow(0)("PRate")
            TxtMRP.Text = MyRow(0)("MRP")
            TxtDP.Text = MyRow(0)("DP")

            MyRow = Mstr_DS.Tables("M_ProductMaster").Select("ProdId='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'")
            If UBound(MyRow) = -1 Then
                Status = "Product Detail Not Found!!!"
                GoTo StatusCheck
            End If
            TxtProdName.Text = MyRow(0)("ProductName")

            ' Tax % is refreshed only when a supplier code is present.
            If Trim(TxtSuppCode.Text) <> "" Then
                Dim LedgerRow() As DataRow = Mstr_DS.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(TxtSuppCode.Text, "'", "''") & "'")
                If LedgerRow.Length > 0 Then TaxStateCode = Val(LedgerRow(0).Item("StateCode"))
                MyRow = Mstr_DS.Tables("M_TaxMaster").Select("ProdCode='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "' AND StateCode='" & TaxStateCode & "'")
                If UBound(MyRow) = -1 Then
                    Status = "Tax Not Registered!!!"
                Else
                    TxtTaxPer.Text = Val(MyRow(0).Item("VATTax"))
                End If
            End If

StatusCheck:
            If Trim(Status) <> "" Then
                MsgBox(Status, MsgBoxStyle.OkOnly, "Blank!!!")
                Clear_ProdDtl()
                If TxtSType.Text = "B" Then
                    TxtBarcode.SelectAll() : TxtBarcode.Focus()
                Else
                    TxtProdName.SelectAll() : TxtProdName.Focus()
                End If
            Else
                TxtPurRate.Focus() : TxtPurRate.SelectAll()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
