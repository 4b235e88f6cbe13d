' Drives the item grid of a challan form: it builds the columns, and Enter in the code column
' looks the code up in the barcode master, rejects a repeated product and batch, checks stock,
' then fills the name, MRP and a group-adjusted rate. Enter in the quantity column checks the
' quantity against the stock figure left by the last stock check, recalculates line amounts and
' footer totals, and then tests the line for an offer. The handlers share state through form-level
' fields: rw and cl are set when the active cell changes, and CurrentStock, ProdTax, GroupId and
' SearchProduct are written by one step and read by a later one. F2 deletes the current row, and
' form load builds the grid, fills the group and challan-type combos, clears the form and
' generates the next challan number.
Imports System.Data
Imports System.Data.SqlClient
Imports FlexCell
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form
#Region " Fields "
    'Grid Column no.

#End Region

#Region " Code For Make Grid Properties "
    ''' <summary>
    ''' Builds a 16-column grid with a header row and one data row. Batch, MRP, tax %, tax amount,
    ''' total, scheme, offer, kit and type columns get width 0, so they still hold values for the
    ''' calculations and lookups but are not shown.
    ''' </summary>
    Private Sub LoadGridProperty()
        With GridData

            .Cols = 16
            .Rows = 2

            ' These numbers must match the literal column indexes used elsewhere in this file,
            ' such as 2 and 3 in CheckDuplicate and GetBarCode and 6 to 11 in CalculateAmount.
            ' Changing one without the others makes lookups read the wrong cells.
            ClmNoProdId_ = 2
            ClmNoBatchNo_ = 3
            ClmNoMRP_ = 5
            ClmNoQty_ = 7
            ClmNoOffer_ = 13
            ClmNoProdNm_ = 4

            .Cell(0, 1).Text = "BarCode"
            .Cell(0, ClmNoProdId_).Text = "Product Code"
            .Cell(0, ClmNoBatchNo_).Text = "Batch No."
            .Cell(0, ClmNoProdNm_).Text = "Product Name"
            .Cell(0, ClmNoMRP_).Text = "MRP"
            .Cell(0, 6).Text = "Rate"
            .Cell(0, ClmNoQty_).Text = "Qty"
            .Cell(0, 8).Text = "Vat/Cst(%)"
            .Cell(0, 9).Text = "Amount"
            .Cell(0, 10).Text = "Tax Amount"
            .Cell(0, 11).Text = "Total Amount"
            .Cell(0, 12).Text = "Scheme"
            .Cell(0, ClmNoOffer_).Text = "OfferUID"
            .Cell(0, 14).Text = "Is_Kit"
            .Cell(0, 15).Text = "Prod.Type"

            .Column(3).Width = 0
            .Column(14).Width = 0
            .Column(15).Width = 0

            With GridData
                .Column(1).Mask = CType(4, Grid.MaskEnum)
                .Column(1).Width = 90
                .Column(2).Width = 90
                .Column(4).Width = 170
                .Column(5).Width = 0
                .Column(8).Width = 0
                .Column(10).Width = 0
                .Column(11).Width = 0
                .Column(12).Width = 0
                .Column(13).Width = 0

                ' Product code, name and rate can only be filled by the lookup code. The KeyDown
                ' handler checks Locked and does nothing for a locked code or batch cell.
                .Column(2).Locked = True
                .Column(4).Locked = True
                .Column(6).Locked = True

            End With
        End With
    End Sub
#End Region

#Region " Split BarCode "

    ''' <summary>
    ''' Splits an "A/B" value on the slash: the part before the slash goes to batch column 3 and the
    ''' part after it to product column 2 of the current row, so "123/P45" gives batch "123" and
    ''' product "P45". Empty input shows a message and leaves the grid untouched. Input without a
    ''' slash yields a single element, so reading index 1 throws.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
            Exit Function
        End If
        SecondryValue = Value.Split("/")
        GridData.Cell(rw, 2).Text = SecondryValue(1)
        GridData.Cell(rw, 3).Text = SecondryValue(0)

    End Function
#End Region

#Region " Check Duplicate Product Code "

    ''' <summary>
    ''' Acts only when the current column is 1. It compares the row's trimmed, upper-cased product
    ''' code and batch with every row above it, so "ab12" matches "AB12". On a match it warns,
    ''' blanks columns 1 to 10 of the row, puts focus on column cl-1 and returns True. Otherwise it
    ''' returns False, including when the code or the batch is empty.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim Cntr As Integer, ProdCode As String, BatchNo As String

        If cl = 1 Then
            ProdCode = UCase(Trim(GridData.Cell(rw, 2).Text))
            BatchNo = UCase(Trim(GridData.Cell(rw, 3).Text))

            If ProdCode <> "" And BatchNo <> "" Then
                For Cntr = 1 To rw - 1
                    If UCase(GridData.Cell(Cntr, 2).Text) = ProdCode And UCase(GridData.Cell(Cntr, 3).Text) = BatchNo Then
                        MsgBox("Product '" & GridData.Cell(rw, 2).Text & "' with '" & GridData.Cell(rw, 3).Text & "' Batch No. exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        With GridData
                            .Cell(rw, 1).Text = ""
                            .Cell(rw, 2).Text = ""
                            .Cell(rw, 3).Text = ""
                            .Cell(rw, 4).Text = ""
                            .Cell(rw, 5).Text = ""
                            .Cell(rw, 6).Text = ""
                            .Cell(rw, 7).Text = ""
                            .Cell(rw, 8).Text = ""
                            .Cell(rw, 9).Text = ""
                            .Cell(rw, 10).Text = ""
                        End With
                        GridData.Focus()
                        GridData.Cell(rw, cl - 1).SetFocus()
                        Exit Function
                    End If
                Next
                For Cntr = GridData.Rows + 1 To GridData.Rows - 1
                    If UCase(GridData.Cell(Cntr, 2).Text) = ProdCode Then
                        MsgBox("Product '" & GridData.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function
#End Region

#Region " Handles CellChange "
    ''' <summary>
    ''' Fires on any cell edit but recalculates only when the current column is Qty (7). This keeps
    ''' line amounts and footer totals in step with quantity edits.
    ''' </summary>
    Private Sub GridData_CellChange(ByVal Sender As Object, ByVal e As Grid.CellChangeEventArgs) Handles GridData.CellChange
        If cl = 7 Then
            CalculateAmount()
            Display()
        End If
    End Sub

#End Region

#Region " Grid Row Column Change "
    ''' <summary>
    ''' Stores the new active cell in cl and rw, which every other handler here reads as the current
    ''' position. Entering column 3 copies the combo's selected value into the cell and sends F4 to
    ''' open its list.
    ''' </summary>
    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        cl = e.Col : rw = e.Row : GridData.Cell(rw, cl).SetFocus()
        If cl = 3 Then
            GridData.Cell(rw, 3).Text = GridData.ComboBox(3).GetItemValue(GridData.ComboBox(3).SelectedIndex)
            SendKeys.Send("{F4}")
        End If
    End Sub
#End Region

#Region " Load Tax for Tax Calculation "

    ''' <summary>
    ''' For group 1 it writes 0 to the row's tax column and sets TaxType to "Challan" without any
    ''' query. For other groups it reads VatTax for the product and company state into ProdTax, sets
    ''' TaxType to "VAT" and writes the value to column 8. If no tax row exists it shows a message,
    ''' focuses column 0, returns False and leaves column 8 unchanged.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim TaxMaster As New DataTable
        Dim FillTaxAmt As New DataTable
        Dim sSql As String
        Dim FillTaxAmtDS As New DataSet
        Dim TaxMasterDS As New DataSet
        If GroupId = 1 Then
            GridData.Cell(rw, 8).Text = 0
            LoadTax = True
            TaxType = "Challan"
        Else
            TaxMasterDS.Reset()
            sSql = "Select a.ProdCode,a.ProdName,a.VatTax from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & Val(CompStateCode) & "' and  b.ProdId='" & Replace(GridData.Cell(rw, 2).Text, "'", "''") & "'"
            MyWs.RetrData(TaxMasterDS, "M_TaxMaster", sSql, DsnName, UserName, Passw)
            If TaxMasterDS.Tables("M_TaxMaster").Rows.Count > 0 Then
                ProdTax = TaxMasterDS.Tables("M_TaxMaster").Rows(0)("VatTax")
                TaxType = "VAT"
                LoadTax = True
            Else
                MsgBox("Product Tax Not Registered")
                LoadTax = False
                GridData.Focus()
                GridData.Cell(rw, 0).SetFocus()
            End If
        End If
        If GroupId <> 1 And LoadTax Then GridData.Cell(rw, 8).Text = ProdTax
        Exit Function
    End Function
#End Region

#Region " Load Party "

    ''' <summary>
    ''' SmCon is placed between the ActiveStatus test and "and GroupId", so it must be empty or a
    ''' complete "and ..." fragment to keep the SQL valid. MyFlag becomes 1 only after a successful
    ''' fill. Retry after an error calls LoadParty again, and Cancel leaves the combo and MyFlag as
    ''' they were.
    ''' </summary>
    Private Sub LoadParty()
        Dim sSql As String
        Dim FillPartyDS As New DataSet
        Dim SmCon As String
        If SoldByIsHO = True Then
            SmCon = ""
        Else
            SmCon = SoldByPartyCond
        End If
        sSql = "Select PartyName as PartyName,PartyCode from M_LedgerMaster " & _
                "Where ActiveStatus='Y' " & SmCon & " and GroupId='" & _
                CmbGroup.SelectedValue & "'"
        Try
            Fill_ConditionalCombo(sSql, "PartyName", "PartyCode", "LoadEType", cmbParty, False, "", "", "-- No Party Found --", DsnName, UserName, Passw)
            MyFlag = 1
        Catch ex As Exception
            If MsgBox(ex.Message, MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then LoadParty()
        End Try
    End Sub
#End Region

#Region " Get Product Name according to Item code "
    ''' <summary>
    ''' Treats the text in column 1 as either a barcode or a product id and takes the first matching
    ''' row, overwriting columns 1 to 3 with its barcode, product id and batch. Quotes are doubled
    ''' so one inside the input cannot end the SQL string. The table name passed to RetrData
    ''' ("M_BatchMaster") is the name read back below.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim FillProductDS As New DataSet
        Dim sSql As String
        sSql = "Select * from M_BarCodeMaster Where BarCode='" & Replace(GridData.Cell(rw, 1).Text, "'", "''") & "' OR ProdId='" & Replace(GridData.Cell(rw, 1).Text, "'", "''") & "'"
        MyWs.RetrData(FillProductDS, "M_BatchMaster", sSql, DsnName, UserName, Passw)
        If FillProductDS.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            GridData.Cell(rw, 1).Text = FillProductDS.Tables("M_BatchMaster").Rows(0)("BarCode")
            GridData.Cell(rw, 2).Text = FillProductDS.Tables("M_BatchMaster").Rows(0)("ProdId")
            GridData.Cell(rw, 3).Text = FillProductDS.Tables("M_BatchMaster").Rows(0)("BatchNo")
        Else
            GetBarCode = False
        End If
    End Function

#End Region

#Region "Check Stock"

    ''' <summary>
    ''' Sums Qty for the seller (SoldBy), product and batch, and leaves the sum in CurrentStock,
    ''' which the quantity check in KeyDown compares against later. Returns True only when the sum
    ''' is nonzero. When there is no row or the sum is zero, CurrentStock becomes 0, a message is
    ''' shown, column 0 takes focus and the result is False.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String, ByVal BatchCode_ As String) As Boolean
        Dim ChkStock As New DataTable
        Dim sSql As String
        Dim ChkStockDS As New DataSet
        sSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock " & _
        "From Im_CurrentStock Where FCode='" & SoldBy & "' " & _
        "And ProdId='" & Replace(ProductCode, "'", "''") & "' and BatchCode='" & Replace(BatchCode_, "'", "''") & "' Group By ProdId,BatchCode"

        MyWs.RetrData(ChkStockDS, "Im_CurrentStock", sSql, DsnName, UserName, Passw)

        If ChkStockDS.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = ChkStockDS.Tables("Im_CurrentStock").Rows(0)("CurrentStock")
            If CurrentStock = 0 Then
                'Null Statement
            Else
                CheckStock = True
            End If
        Else
            CurrentStock = 0
        End If
        ' Both the no-row case and the zero-sum case arrive here.
        If CurrentStock = 0 Then
            MsgBox("Please Check Stock of Product " & ProductCode & ".", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Plz Check!!!")
            GridData.Focus()
            GridData.Cell(rw, 0).SetFocus()
            CheckStock = False
            Exit Function

        End If


    End Function
#End Region

#Region "Grid Key Down Event"
    ''' <summary>
    ''' Each Enter block tests cl on its own, so only the block for columns 1, 3 or 7 does the
    ''' lookup work. Every other column, and a locked quantity cell, falls through to ChkNullPrd. F2
    ''' is handled separately at the end.
    ''' </summary>
    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The column 1 path: a blank code shows a message and refreshes totals; a known code
            ' goes through the duplicate check and the product and stock lookup, ending on rate
            ' column 6. An unknown code shows a message, calls Clear_GridRows and refreshes
            ' totals.
            If cl = 1 Then
                If GridData.Cell(GridData.ActiveCell.Row, cl).Locked = True Then Exit Sub
                If GridData.Cell(rw, 1).Text = "" Then
                    MsgBox("Please Enter Code!!!", MsgBoxStyle.Exclamation, "Blank")
                    CalculateAmount()
                    Display()
                    GridData.Focus()
                    GridData.Cell(rw, 0).SetFocus()
                    Exit Sub
                End If
                If GetBarCode() Then
                    If CheckDuplicate() = False Then
                        SearchProduct = GridData.Cell(rw, 2).Text
                        SearchBatch = GridData.Cell(rw, 3).Text
                        If SearchProduct <> "" Then
                            If GetProductName() = True Then GridData.Cell(rw, 6).SetFocus() : Exit Sub
                        End If
                    End If
                Else
                    MsgBox("Incorrect Code.", MsgBoxStyle.Exclamation, "Incorrect!!!")
                    Clear_GridRows(GridData, 0, True)
                    CalculateAmount()
                    Display()
                    Exit Sub
                End If
            End If

        End If
        If e.KeyCode = Keys.Enter Then
            If cl = 3 Then
                If GridData.Cell(GridData.ActiveCell.Row, cl).Locked = True Then Exit Sub
                SearchProduct = GridData.Cell(rw, 2).Text
                ' GetProductName takes the batch from column 3 directly, not from SearchBatch.
                SearchBatch = GridData.Cell(rw, 1).Text
                If CheckDuplicate() = False Then
                    If GetProductName() = True Then GridData.Cell(rw, 6).SetFocus() : Exit Sub
                End If

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If cl = 7 Then
                ' A locked quantity cell skips validation and jumps to ChkNullPrd, which may add a
                ' row and then moves to the next row.
                If GridData.Cell(GridData.ActiveCell.Row, cl).Locked = True Then GoTo ChkNullPrd
                ' A zero or negative quantity is rejected before any amount is computed, and focus
                ' goes back to the rate column.
                If GridData.Cell(rw, 7).DoubleValue = 0 Or GridData.Cell(rw, 7).DoubleValue < 0 Then
                    MsgBox("Quantity must be greater than 0")
                    GridData.Focus()
                    GridData.Cell(rw, 6).SetFocus()
                    Exit Sub
                Else
                    CalculateAmount()
                    Display()
                End If

                ' CurrentStock is the sum from the last CheckStock call, made when this row's
                ' product was looked up. For example, stock 5 and Qty 6 resets Qty to 0 and
                ' recalculates the totals.
                If GridData.Cell(rw, 7).DoubleValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    GridData.Cell(rw, 7).Text = 0 : CalculateAmount() : Display() : GridData.Focus()
                    GridData.Cell(rw, 6).SetFocus()
                    Exit Sub
                End If

                ' Places the product, batch, quantity, seller and this form in shared fields for
                ' the offer form, then asks ChkOffer_New whether an offer applies to the row. If
                ' one does, the row's rate and amounts are zeroed and OfferFlagForm is set to 5. A
                ' flexible offer opens FrmOffer as an MDI child; otherwise Load_OfferSubProd runs,
                ' totals are refreshed and one row is appended.
                If True Then
                    ObjOffer = New FrmOffer
                    ObjChallan = Me
                    PProdId = GridData.Cell(rw, ClmNoProdId_).Text
                    Dim PBatchNo As String = GridData.Cell(rw, ClmNoBatchNo_).Text
                    PQty = GridData.Cell(rw, ClmNoQty_).DoubleValue
                    OfferPartyCode = SoldBy
                    If ChkOffer_New(PProdId, PBatchNo, rw) = True Then
                        GridData.Cell(rw, 6).Text = "0"
                        GridData.Cell(rw, 9).Text = "0"
                        GridData.Cell(rw, 10).Text = "0"
                        GridData.Cell(rw, 11).Text = "0"
                        OfferFlagForm = 5
                        If IsFlexibleOffer = True Then
                            ObjOffer.StartPosition = FormStartPosition.CenterScreen
                            ObjOffer.MdiParent = FrmMDINew
                            ObjOffer.Show()
                            ObjOffer.GridDataDT.Focus()
                            ObjOffer.GridDataDT.Cell(1, 1).SetFocus()
                        Else
                            Load_OfferSubProd()
                            Display()
                            GridData.Rows = GridData.Rows + 1
                        End If
                        GridData.Cell(rw + 1, 0).SetFocus()
                    Else
                        GridData.Cell(rw + 1, 0).SetFocus()
                    End If
                End If
            Else
' Reached on Enter in any column other than 7, after the column 1 or 3 block did not exit, or by
' the jump from a locked quantity cell. A row is appended only when the active cell is locked, and
' focus always moves to column 0 of the next row.
ChkNullPrd:
                If GridData.Cell(GridData.ActiveCell.Row, cl).Locked = True Then
                    GridData.Rows = GridData.Rows + 1
                End If

                GridData.Cell(rw + 1, 0).SetFocus()

            End If


        End If

        ' After confirmation it deletes the current row and appends an empty one, so the row count
        ' stays the same. It then recalculates totals and sets rw to the last row. For row 1,
        ' focus returns to row 1 column 1 before rw moves.
        If e.KeyCode = Keys.F2 Then
            If MsgBox("Are you Sure You want to Delete this Item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If rw = 1 Then
                    GridData.Row(rw).Delete()
                    GridData.Rows = GridData.Rows + 1
                    GridData.Focus()
                    GridData.Cell(GridData.Rows - 1, 1).SetFocus()
                    CalculateAmount()
                    Display()
                    GridData.Focus()
                    GridData.Cell(rw, 1).SetFocus()
                    rw = GridData.Rows - 1
                Else
                    GridData.Row(rw).Delete()
                    GridData.Rows = GridData.Rows + 1
                    GridData.Focus()
                    GridData.Cell(GridData.Rows - 1, 1).SetFocus()
                    rw = GridData.Rows - 1
                    CalculateAmount()
                    Display()
                End If
            End If
        End If

    End Sub
#End Region

#Region " Fill Batch "
    Private Function FillBatch(ByVal ProductCode As String) As Boolean

    End Function

#End Region

#Region " Calculate Amount "
    ''' <summary>
    ''' For each data row: Amount (9) = Rate (6) × Qty (7); Tax (10) = Amount × tax % (8) / 100,
    ''' rounded to two decimals through Format; Total (11) = Amount + Tax. For example, rate 40, qty
    ''' 3 and 5% give 120, 6.00 and 126.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Rt As Double, Am As Double, TaxAmt As Double, TotAmt As Double, Cntr As Integer
        For Cntr = 1 To GridData.Rows - 1
            Am = GridData.Cell(Cntr, 6).DoubleValue * GridData.Cell(Cntr, 7).DoubleValue
            GridData.Cell(Cntr, 9).Text = Am
            TaxAmt = Format(CDbl(Am * GridData.Cell(Cntr, 8).DoubleValue / 100), ".00")
            GridData.Cell(Cntr, 10).Text = TaxAmt
            TotAmt = Am + TaxAmt
            GridData.Cell(Cntr, 11).Text = TotAmt
        Next
    End Sub
#End Region

#Region " Display Value "

    ''' <summary>
    ''' Resets the form-level totals, then sums Qty, Amount and Tax over every data row. Hidden
    ''' offer rows count the same as visible ones.
    ''' </summary>
    Public Sub Display()
        Tot = 0 : TotTax = 0 : Bv = 0 : KitBv = 0
        Dim Cnt As Integer, TotalQty As Double = 0
        'Calculate Total Amount and Total Tax Amount
        For Cnt = 1 To GridData.Rows - 1
            TotalQty += GridData.Cell(Cnt, 7).DoubleValue
            Tot = Tot + GridData.Cell(Cnt, 9).DoubleValue
            TotTax = TotTax + GridData.Cell(Cnt, 10).DoubleValue
        Next
        Dim T As Double = Tot + TotTax
        Dim t1 As Double = Math.Floor(T)
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        ' When the fraction of Amount+Tax is under 0.05 it is rounded down, so 126.03 gives -0.03.
        ' Otherwise CInt rounds to the nearest whole number: 126.40 gives "-.40" and 126.60 gives
        ' ".40". An exact .5 rounds to even.
        If (T - t1) < 0.05 Then
            txtRndOff.Text = Math.Round(t1 - T, 2)
        Else
            txtRndOff.Text = Format(CInt(T) - T, "#####.00")
        End If

        TxtTotalQty.Text = Val(TotalQty)
        ' Math.Round to zero decimals also rounds .5 to even, so net payable always agrees with
        ' the round-off shown above.
        TxtNetPayable.Text = Math.Round(Tot + TotTax, 0)

    End Sub

#End Region

#Region " Get Product Name "

    ''' <summary>
    ''' Runs the stock check for SearchProduct and the batch in column 3. Only when stock is nonzero
    ''' does it load the active product and batch, fill name (4) and MRP (5), set the kit flag and
    ''' type, lock the display columns and compute the rate. It returns True once the product row is
    ''' found and False when stock or the product is missing. An exception is shown with " GtPrdN"
    ''' appended.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim Commission As Double, Dis As String, CmsnAmt As Double, Rt As Double

        IsKit_ = "N" : ProdType_ = "P"

        Try
            Dim ChkStockBool As Boolean = CheckStock(SearchProduct, GridData.Cell(rw, 3).Text)
            If ChkStockBool = True Then
                Dim QryDt As New DataTable
                Dim FillProductDS As New DataSet
                Dim ChkStockDS As New DataSet
                Dim sSql As String
                Dim Qry As String
                sSql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,a.IsDiscount,ProductType as ProdType from M_ProductMaster as a,M_BarcodeMaster as b Where a.ProdId=b.ProdId and a.ProdId='" & Replace(SearchProduct, "'", "''") & "' and b.BatchNo='" & Replace(GridData.Cell(rw, 3).Text, "'", "''") & "' and a.ActiveStatus=b.ActiveStatus and a.ActiveStatus='Y' "
                MyWs.RetrData(FillProductDS, "M_ProductMaster", sSql, DsnName, UserName, Passw)
                If FillProductDS.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First.", MsgBoxStyle.Exclamation, "Blank")
                    GridData.Cell(rw, 0).SetFocus()
                    GetProductName = False
                    Exit Function
                Else
                    GetProductName = True
                End If
                CardIssue = FillProductDS.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
                If FillProductDS.Tables("M_ProductMaster").Rows.Count > 0 Then
                    GridData.Cell(rw, 4).Text = FillProductDS.Tables("M_ProductMaster").Rows(0)("ProductName")
                    GridData.Cell(rw, 5).Text = FillProductDS.Tables("M_ProductMaster").Rows(0)("MRP")
                    Rt = FillProductDS.Tables("M_ProductMaster").Rows(0)("DP")
                    Dis = FillProductDS.Tables("M_ProductMaster").Rows(0)("IsDiscount")
                    IsKit_ = CardIssue
                    ProdType_ = FillProductDS.Tables("M_ProductMaster").Rows(0)("ProdType")
                    ' A product whose IsCardIssue is "Y" is treated as a kit and its type is
                    ' forced to "K", whatever ProductType holds.
                    If Trim(UCase(IsKit_)) = "Y" Then ProdType_ = "K"
                End If

                With GridData
                    .Column(2).Locked = True
                    .Column(4).Locked = True
                    .Column(5).Locked = True
                    .Column(6).Locked = True
                    .Column(8).Locked = True
                    .Column(9).Locked = True
                    .Column(10).Locked = True
                    .Column(11).Locked = True
                End With
                ' The commission % for the selected group is 0 when the group has no discount row.
                ' Clearing an existing "CalcCmmssn" table first stops rows from an earlier fill in
                ' the same dataset from being read.
                Qry = "Select GroupId,Commission From M_PartyDiscount where GroupId='" & CmbGroup.SelectedValue & "'"
                Commission = 0
                If FillProductDS.Tables.Contains("CalcCmmssn") Then
                    FillProductDS.Tables("CalcCmmssn").Clear()
                End If
                MyWs.RetrData(FillProductDS, "CalcCmmssn", Qry, DsnName, UserName, Passw)
                If FillProductDS.Tables("CalcCmmssn").Rows.Count > 0 Then
                    Commission = FillProductDS.Tables("CalcCmmssn").Rows(0)("Commission")
                End If
                GroupId = CmbGroup.SelectedValue
                GridData.Cell(rw, 14).Text = Trim(UCase(IsKit_))
                GridData.Cell(rw, 15).Text = Trim(UCase(ProdType_))


                ' Derives the rate from DP by group. Group 1 subtracts the commission. Groups 2,
                ' 3, 4 and 8 subtract it only when IsDiscount is "Y" and then remove tax, while
                ' groups 6, 9 and 20 only remove tax. For example, DP 100, 10% commission, "Y" and
                ' ProdTax 5 gives 90, then 85.71. ProdTax is whatever LoadTax last stored.
                If GroupId = 1 Then
                    CmsnAmt = Rt * Commission / 100
                    Rt = Rt - CmsnAmt
                ElseIf GroupId = 6 Then
                    Rt = Rt / (100 + ProdTax) * 100
                ElseIf GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8 Then
                    If Dis = "Y" Then
                        CmsnAmt = Rt * Commission / 100
                        Rt = Rt - CmsnAmt
                    End If
                    Rt = Rt / (100 + ProdTax) * 100
                End If
                If GroupId = 9 Or GroupId = 20 Then
                    Rt = Rt / (100 + ProdTax) * 100
                End If

                ' The rate is written as two-decimal text before and after focus passes through
                ' the quantity cell, and focus finally rests on rate column 6.
                GridData.Cell(rw, 6).Text = Format(Rt, ".00")
                GridData.Cell(rw, 7).SetFocus()
                GridData.Cell(rw, 6).Text = Format(Rt, ".00")
                GridData.Cell(rw, 6).SetFocus()

            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message & " GtPrdN")
        End Try
    End Function

#End Region

#Region " Form Load "

    ''' <summary>
    ''' KeyPreview lets the form see keys before its controls. The grid is built and sized to the
    ''' MDI width less 10, and the bill date is set from the server date. Head office gets every
    ''' active group except 5 and 6; other sellers get only their login group. The challan-for combo
    ''' offers CUSTOMER (C) and PARTY (P) from a constant query, and then Clear and
    ''' Generate_MaxChallanNo run in that order.
    ''' </summary>
    Private Sub FrmChallan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Str As String
        Me.KeyPreview = True
        LoadGridProperty()
        GridData.Width = MDI_Width - 10

        TxtPartyCode.ReadOnly = True

        dtpBillDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        If SoldByIsHO = True Then
            Str = "Select GroupName,GroupId From M_GroupMaster Where GroupId Not In(5,6) And ActiveStatus='Y' Order By GroupID"
        Else
            Str = "Select GroupName,GroupId From M_GroupMaster Where GroupId Not In(5,6) AND GROUPID='" & LoginGroupId & "' And ActiveStatus='Y' Order By GroupID"
        End If
        Fill_ConditionalCombo(Str, "GroupName", "GroupID", "GroupMaster", CmbGroup, False, "GroupName", "ALL", "", "", "", "")
        Fill_ConditionalCombo("Select 'CUSTOMER' as DisFld,'C' as ValFld UNION ALL Select 'PARTY' as DisFld,'P' as ValFld", "DisFld", "ValFld", "LoadInvoiceType", CmbChallanFor, False, "", "", "-- No Type Found --", "", "", "")
        Clear()
        Generate_MaxChallanNo()

    End Sub
#End Region

End Class
