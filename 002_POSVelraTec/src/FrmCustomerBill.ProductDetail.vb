' Fills the customer bill's product-entry fields for one item and works out that item's line tax.
' Get_ProductDetail finds the product from a typed barcode or product code in the in-memory master
' tables held in Mstr_DS (barcode, product and tax masters). It then picks a batch row, checks
' stock, and writes prices, points, tax rates and a pre-tax price into the form's text boxes,
' setting the shared fields IsKit_, ProdType_ and TaxType_ along the way. A failed lookup jumps to
' one error block, which shows a message, clears the product detail and puts focus back on the
' entry box. Calculate_ProdWiseTaxAmt later reads the tax type and rates left in those boxes and
' derives the tax and total from the discounted amount.
#Region " Imports "

Imports System.Data.SqlClient

#End Region

Partial Public Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region " Data Members "

#End Region

#Region " Controls "

#End Region

#Region " Get Product Detail "

    ''' <summary>
    ''' When Search_ByBarcode is False, TxtProdCode must already hold the product id. Fill_Batch
    ''' reloads CmbBatchNo through Fill_BatchCombo before the batch row is chosen.
    ''' </summary>
    Private Sub Get_ProductDetail(Optional ByVal Search_ByBarcode As Boolean = True, _
                                  Optional ByVal Fill_Batch As Boolean = True)
        Dim QryCondition As String
        Dim QryBarcode As String
        Dim MstProdCode As String
        Dim MyRow() As DataRow
        Dim ThisMRP As Double = "0"
        Dim Multy_Rate As String = "0"

        Dim ThisProdID As String
        Dim ThisDP As Double
        Dim ThisBV As Double
        Dim ThisCV As Double
        Dim ThisPV As Double
        Dim ThisRP As Double
        Dim ThisCommssn As Double
        Dim ThisNetDP As Double
        Dim ThisTaxExcldDP As Double
        Dim ThisQty As String
        Dim ThisDiscPer As Double
        Dim ThisDiscAmt As Double
        Dim ThisBarcode As String
        Dim ThisIsDiscount As String = "N"
        Dim ThisIsCardIssue As String = "N"
        Dim ThisCalcKitRate As String = "Y"
        Dim ThisMsgStr As String
        Dim ThisTitleStr As String

        Dim StrBatch As String
        Dim StrBatch1 As String
        Dim RowCnt As Double
        Dim ThisExpDate As Date
        Dim ThisMfgDate As Date
        Dim ThisIsExpired As String
        Dim ThisVDiscount As Double
        Dim ThisFundPoint As Double
        Dim ThisTaxPer As Double
        Dim ThisCGSTPer As String
        Dim ThisDefPartyStateCode As String
        Dim ThisPartyStateCode As Double
        Dim RecCnt As Double
        Dim ThisTaxType As String

        ' InvoiceType_ is a form-level field set on every call, so later steps see the invoice
        ' type chosen at the time the product was entered.
        InvoiceType_ = Trim(UCase(CmbInvoiceType.SelectedValue))

        QryCondition = "" : RecCnt = 0 : RowCnt = 0 : ThisTaxPer = 0 : MstProdCode = "" : QryBarcode = ""
        ThisProdID = "" : ThisMsgStr = "" : ThisBarcode = "" : TaxType_ = "" : ThisTaxType = ""
        ThisTitleStr = "Blank!!!"
        ThisBV = 0 : ThisCV = 0 : ThisPV = 0 : ThisRP = 0 : ThisCommssn = 0 : ThisPartyStateCode = 0
        ThisDP = 0 : ThisTaxExcldDP = 0 : ThisNetDP = 0 : ThisDiscPer = 0 : ThisDiscAmt = 0
        ThisFundPoint = 0 : ThisVDiscount = 0 : ThisQty = 0 : ThisDefPartyStateCode = 0 : ThisCGSTPer = 0
        IsKit_ = "N" : ProdType_ = "P" : StrBatch1 = "" : StrBatch = ""

        ' The seller's state code is kept as a fallback; it replaces the party state code when the
        ' party box holds zero or non-numeric text.
        ThisDefPartyStateCode = Val(SoldByStateCode)

        Try
            ThisPartyStateCode = Val(TxtPartyStateCode.Text)
            ' In barcode mode ("B") an empty barcode stops before any lookup, and the message is
            ' shown at Err_Occured.
            If Trim(TxtBarcode.Text) = "" And UCase(TxtSType.Text) = "B" Then
                ThisMsgStr = "Please Enter Barcode."
            Else
                If Search_ByBarcode = True Then
                    ' Single quotes are doubled so the typed text stays a literal inside the
                    ' DataTable.Select filter expression.
                    QryBarcode = "ActiveStatus='Y' And Barcode='" & Replace(Trim(TxtBarcode.Text), "'", "''") & "'"
                    MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(QryBarcode)
                    If UBound(MyRow, 1) = -1 Then
                        ThisMsgStr = "Barcode Not Found!!!"
                        GoTo Err_Occured
                    End If
                    ' RecCnt stays 0 for the whole method, so when a barcode matches several rows
                    ' the first one is used.
                    ThisProdID = MyRow(RecCnt)("ProdId")
                    TxtProdCode.Text = ThisProdID
                End If

                If Fill_Batch = True Then
                    StrBatch = Fill_BatchCombo(TxtProdCode.Text, CmbBatchNo, "E", False)
                    If Search_ByBarcode = True And CmbBatchNo.Items.Count > 0 Then
                        Dim Cnt As Integer = 0
                        ' Each item is selected in turn until the combo text equals the typed
                        ' barcode; if none matches, the last item stays selected.
                        For Cnt = 0 To CmbBatchNo.Items.Count - 1
                            CmbBatchNo.SelectedIndex = Cnt
                            If Trim(TxtBarcode.Text) = Trim(CmbBatchNo.Text) Then
                                CmbBatchNo.Text = Trim(TxtBarcode.Text)
                                Exit For
                            End If
                        Next
                    End If
                End If

                ' This filter matches on both product and selected batch, so prices come from that
                ' batch's barcode row rather than from any row of the product.
                StrBatch1 = "ActiveStatus='Y' And ProdId ='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'" & " AND " & "BatchNo='" & Replace(Trim(CmbBatchNo.Text), "'", "''") & "'"

                QryCondition = "ActiveStatus='Y' And ProdId ='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'"
                ' The tax master is keyed on ProdCode, while the other masters use ProdId; both
                ' filters take the same product code text.
                MstProdCode = "ActiveStatus='Y' And ProdCode ='" & Replace(Trim(TxtProdCode.Text), "'", "''") & "'"

                MyRow = Mstr_DS.Tables("M_ProductMaster").Select(QryCondition)
                If UBound(MyRow, 1) = -1 Then
                    ThisMsgStr = "Product Detail Not Found!!!"
                    GoTo Err_Occured
                End If

                TxtProdCode.Text = MyRow(RecCnt)("ProdId") : TxtProdName.Text = MyRow(RecCnt)("ProductName")
                ThisIsCardIssue = MyRow(RecCnt)("IsCardIssue") : ThisCalcKitRate = MyRow(RecCnt)("CalcKitRate")
                TxtHSNCode.Text = MyRow(RecCnt)("HSNCode") : TxtUOM.Text = MyRow(RecCnt)("UOM")
                ' IsCardIssue 'Y' marks the product as a kit, and ProdType_ is then forced to "K"
                ' whatever ProductType says.
                IsKit_ = Trim(UCase(ThisIsCardIssue))
                ProdType_ = Trim(UCase(MyRow(RecCnt)("ProductType")))

                If Trim(UCase(IsKit_)) = "Y" Then
                    ProdType_ = "K"
                End If

                TaxType_ = Trim(MyRow(RecCnt)("TaxType"))
                ThisBV = MyRow(RecCnt)("BV") : ThisCV = MyRow(RecCnt)("CV") : ThisPV = MyRow(RecCnt)("PV")
                ThisRP = MyRow(RecCnt)("RP") : ThisCommssn = MyRow(RecCnt)("ProdCommssn")
                ThisDiscPer = MyRow(RecCnt)("Discount") : ThisIsDiscount = MyRow(RecCnt)("IsDiscount")
                ThisVDiscount = MyRow(RecCnt)("VDiscount") : ThisFundPoint = MyRow(RecCnt)("FundPoint")

                ' A seller limited to invoice type "S" always gets tax type "E"; an empty tax type
                ' defaults to "CS".
                If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
                    TaxType_ = "E"
                End If
                If TaxType_ = "" Then TaxType_ = "CS"
                TaxType_ = UCase(TaxType_)

                Const StrBatch2 As Boolean = True

                If StrBatch2 = True Then
                    MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(StrBatch1)
                Else
                    MyRow = Mstr_DS.Tables("M_BarcodeMaster").Select(QryCondition)
                End If

                If UBound(MyRow, 1) = -1 Then
                    ' The batch list text returned by Fill_BatchCombo is appended to the not-found
                    ' message.
                    ThisMsgStr = "Batch No./Barcode Not Found!!!" & vbCrLf & StrBatch
                    GoTo Err_Occured
                End If

                Dim ReC As Int16 = 0

                ' In barcode mode every row of the batch is checked, so any expired row aborts the
                ' entry, not only the one matching the barcode. Dates are compared as yyyy-MM-dd
                ' strings, which sort in date order.
                If UCase(TxtSType.Text) = "B" Then
                    For RowCnt = 0 To UBound(MyRow, 1)
                        ThisBarcode = MyRow(RowCnt)("Barcode")
                        ThisIsExpired = MyRow(RowCnt)("IsExpired")
                        ThisMfgDate = MyRow(RowCnt)("MfgDate")
                        ThisExpDate = MyRow(RowCnt)("ExpDate")
                        If UCase(Trim(ThisIsExpired)) = "Y" Then
                            If Format(ThisExpDate, "yyyy-MM-dd") < Format(ServerDate, "yyyy-MM-dd") Then
                                ThisMsgStr = "Batch has been Expired."
                                ThisMsgStr = ThisMsgStr & vbCrLf & " on dated: " & Format(ThisExpDate, "dd-MMM-yyyy")
                                ThisTitleStr = "Expired!!! "
                                GoTo Err_Occured
                            End If
                        End If

                        If Trim(UCase(TxtBarcode.Text)) = Trim(UCase(ThisBarcode)) Then
                            ReC = RowCnt
                        End If
                    Next
                End If
                ' Outside barcode mode, and when no barcode matches, ReC is 0 and the first row
                ' supplies the price.
                TxtBarcode.Text = MyRow(ReC)("Barcode")

                TxtPurRate.Text = MyRow(ReC)("PRate")
                ThisMRP = MyRow(ReC)("MRP")

                TxtMRP.Text = Val(ThisMRP)
                ThisDP = MyRow(ReC)("DP")
                ' Batch-level BV, CV, PV and RP overwrite the values read from the product master.
                ThisBV = MyRow(ReC)("BV")
                ThisCV = MyRow(ReC)("CV") : ThisPV = MyRow(ReC)("PV")
                ThisRP = MyRow(ReC)("RP")

                ' Billing on MRP replaces DP with MRP. A kit whose CalcKitRate is 'N' is priced at
                ' 0, which also zeroes its tax rates further down.
                If CustBill_BillingOnMRP = True Then
                    ThisDP = Val(ThisMRP)
                End If
                If Trim(UCase(ThisIsCardIssue)) = "Y" And Trim(UCase(ThisCalcKitRate)) = "N" Then
                    ThisDP = 0
                End If

                ThisNetDP = Val(ThisDP)
                TxtDP.Text = Val(ThisDP)

                Dim ValStrBatchNoOrBarcode As String = Trim(TxtBarcode.Text)

                ' Stock is checked by barcode, or by batch number when billing is by batch.
                If CustBill_BillingOnBtPr = True Then
                    ValStrBatchNoOrBarcode = Trim(CmbBatchNo.Text)
                End If

                ' A quantity of 1 is checked. On shortage the quantity is set to 0 and the method
                ' returns without clearing the fields or showing a message here.
                If Check_CurrentStock(Val(1), Trim(TxtProdCode.Text), Trim(ValStrBatchNoOrBarcode), Trim(SoldBy), Trim(TxtProdName.Text)) = False Then
                    TxtQty.Text = 0
                    TxtQty.SelectAll()
                    TxtQty.Focus()
                    Exit Sub
                End If

                Multy_Rate = "1"

                MyRow = Mstr_DS.Tables("M_TaxMaster").Select(MstProdCode)
                If UBound(MyRow, 1) = -1 Then
                    ThisMsgStr = "Tax Not Registered!!!"
                    GoTo Err_Occured
                Else
                    If Val(ThisPartyStateCode) = 0 Then
                        ThisPartyStateCode = Val(ThisDefPartyStateCode)
                    End If
                    ' For "CS" the two parts STax and CSTTax go to separate boxes. Otherwise the
                    ' single VATTax rate goes to the IGST box and the tax type becomes "I".
                    If UCase(Trim(CmbTaxType.SelectedValue)) = "CS" Then
                        TaxType_ = "CS"
                        ThisTaxPer = MyRow(RecCnt)("STax")
                        ThisCGSTPer = MyRow(RecCnt)("CSTTax")
                    Else
                        ThisTaxPer = MyRow(RecCnt)("VATTax")
                        TaxType_ = "I"
                    End If
                    ' The "S" seller rule is applied again because the tax-type combo above may
                    ' have reset TaxType_.
                    If Trim(UCase(SoldBy_Allow_InvoiceType)) = "S" Then
                        ThisTaxPer = 0
                        ThisCGSTPer = 0
                        TaxType_ = "E"
                    End If

                    TxtBV.Text = Val(ThisBV)
                    TxtCV.Text = Val(ThisCV) : TxtPV.Text = Val(ThisPV) : TxtRP.Text = Val(ThisRP)

                    If Val(ThisDP) <= 0 Then
                        ThisTaxPer = 0
                        ThisCGSTPer = 0
                    End If

                    If TaxType_ = "CS" Then
                        TxtTaxPer.Text = Val(ThisTaxPer) : TxtCGSTPer.Text = Val(ThisCGSTPer)
                    Else
                        TxtIGSTPer.Text = Val(ThisTaxPer)
                    End If

                    TxtFPoint.Text = Val(ThisFundPoint) : TxtVDiscount.Text = Val(ThisVDiscount)
                    TxtTaxType.Text = Trim(UCase(TaxType_))
                    TxtQty.Text = Val(Multy_Rate)
                    ThisNetDP = ThisDP

                    If 0 And Val(ThisCommssn) > 0 Then
                        ThisNetDP = Math.Round(Val(ThisDP) * Val(ThisCommssn) / 100, 2)
                        TxtCommssnAmt.Text = Math.Round(Val(ThisNetDP), 2)
                        TxtCommssn.Text = Val(ThisCommssn)
                    Else
                        TxtCommssn.Text = 0
                    End If

                    ' The tax-inclusive price is turned back into a pre-tax price. For example, DP
                    ' 118 with rates 9 and 9 gives 118 * 100 / 118 = 100.
                    ThisTaxExcldDP = Val(ThisNetDP) * 100 / (100 + (Val(ThisTaxPer) + Val(ThisCGSTPer)))

                    If 0 And Val(ThisDiscPer) > 0 Then
                        ThisDiscAmt = Val(ThisTaxExcldDP) * Val(ThisDiscPer) / 100
                        TxtDiscAmt.Text = Math.Round(Val(ThisDiscAmt), 2)
                        TxtDiscPer.Text = Val(ThisDiscPer)
                    Else
                        TxtDiscPer.Text = 0
                    End If

                    ' ThisDiscAmt is still 0 unless the discount branch ran, so the value here is
                    ' normally just the rounded pre-tax price.
                    ThisTaxExcldDP = Math.Round(Val(ThisTaxExcldDP) - Val(ThisDiscAmt), 2)
                    TxtTaxExcldDP.Text = Val(ThisTaxExcldDP)

                End If

            End If

' Reached both by GoTo and by falling through; an empty message means success, and focus then
' moves to the quantity box.
Err_Occured:

            If Trim(ThisMsgStr) <> "" Then
                MsgBox(ThisMsgStr, MsgBoxStyle.Critical, ThisTitleStr)
                Clear_ProdDtl()

                If TxtSType.Text = "B" Then
                    TxtBarcode.SelectAll() : TxtBarcode.Focus()
                Else
                    TxtProdName.SelectAll() : TxtProdName.Focus()
                End If
            Else
                TxtQty.SelectAll()
                TxtQty.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            ' Conversion errors, such as a DBNull field read into a String, land here and are
            ' shown as a message without clearing the fields.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region " Calculate_ProdWiseTaxAmt "

    ''' <summary>
    ''' The tax type and rates come from the boxes filled by Get_ProductDetail, so "CS" adds both
    ''' rates and any other type uses the IGST box alone. For example, 200 at 9 plus 9 gives a tax
    ''' of 36.00 and a total of 236.00.
    ''' </summary>
    Private Sub Calculate_ProdWiseTaxAmt()
        ' Worked example: a discounted amount of 100 at a total tax rate of 9 gives a tax of 9.00 and a
        ' total of 109.00.
        Dim ThisTotTaxPer As Double
        If Trim(UCase(TxtTaxType.Text)) = "CS" Then
            ThisTotTaxPer = Val(TxtTaxPer.Text) + Val(TxtCGSTPer.Text)
        Else
            ThisTotTaxPer = Val(TxtIGSTPer.Text)
        End If
        TxtTaxAmt.Text = Math.Round((Val(TxtDiscLessAmt.Text) * ThisTotTaxPer / 100), 2)
        ' The total is built from the rounded tax text, so it always equals the displayed tax plus
        ' the discounted amount.
        TxtTotalAmt.Text = Math.Round((Val(TxtTaxAmt.Text) + Val(TxtDiscLessAmt.Text)), 2)
    End Sub

#End Region

End Class
