' Lists pending, confirmed party orders sent to the current seller (SoldBy) in GridData, and when
' an order row is ticked, loads that order's pending lines into GridDetail so batches and dispatch
' quantities can be entered. The form's Load handler must call LoadGridProperty first, because
' LoadOrder and LoadOrderDetail write into the columns and column indexes it sets up. The shared
' fields rw and cl hold the active GridDetail row and column. The cell and key handlers set them,
' and LoadBatch, GetProductDetail and Load_Tax read them. Ticking a detail line unlocks it and
' loads its batch list. Picking a batch applies tax. Entering a dispatch quantity checks it
' against the ordered quantity and the stock, marks the line partial or complete, and calls
' CalculateAmount.
Imports System.Data.SqlClient
Partial Public Class FrmStockiestOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Joins TrnPartyOrderMain to M_LedgerMaster on OrderBy = PartyCode, keeps only orders with
    ''' OrderTo equal to SoldBy, Status 'P' and IsConfirm 'Y', and writes one order per grid row,
    ''' starting at row 1 because row 0 holds the headers.
    ''' </summary>
    Private Sub LoadOrder()
        Dim ds As New DataSet
        ' Single quotes in SoldBy are doubled so the value stays one SQL literal; for example A'B
        ' becomes 'A''B'.
        Dim Qry As String = "Select a.*,b.PartyName,b.StateCode From TrnPartyOrderMain as a,M_LedgerMaster as b Where a.OrderTo='" & Replace(Trim(SoldBy), "'", "''") & "' and a.Status='P' and a.OrderBy=b.PartyCode And a.IsConfirm='Y'"
        MyWs.RetrData(ds, "TrnOrderMain", Qry, DsnName, UserName, Passw)
        If ds.Tables("TrnOrderMain").Rows.Count > 0 Then
            Dim RwCnt As Integer = 1
            Dim RowIdx As Integer
            For RowIdx = 0 To ds.Tables("TrnOrderMain").Rows.Count - 1
                ' Sets the same value on every pass, namely the order count plus the header row;
                ' for 3 orders the grid gets 4 rows and the data fills rows 1 to 3.
                GridData.Rows = ds.Tables("TrnOrderMain").Rows.Count + 1
                ' The Select checkbox starts unticked; LoadOrderDetail only fetches lines for a
                ' row whose column 1 reads "1".
                GridData.Cell(RwCnt, 1).Text = "0"
                GridData.Cell(RwCnt, 2).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("OrderNo")
                GridData.Cell(RwCnt, 3).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("OrderBy")
                ' PartyStateCode is overwritten on every pass, so after the loop it holds the last
                ' listed order's state code. LoadOrderDetail replaces it with the selected order's
                ' party state before Load_Tax compares it with SoldByStateCode.
                PartyStateCode = ds.Tables("TrnOrderMain").Rows(RowIdx)("StateCode")
                GridData.Cell(RwCnt, 4).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("PartyName")
                GridData.Cell(RwCnt, 5).Text = Format(ds.Tables("TrnOrderMain").Rows(RowIdx)("OrderDate"), "dd-MMM-yyyy")
                GridData.Cell(RwCnt, 6).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("TotalAmount")
                GridData.Cell(RwCnt, 7).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("ChNo")
                GridData.Cell(RwCnt, 8).Text = Format(ds.Tables("TrnOrderMain").Rows(RowIdx)("ChDate"), "dd-MMM-yyyy")
                GridData.Cell(RwCnt, 9).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("ChAmt")
                GridData.Cell(RwCnt, 10).Text = ds.Tables("TrnOrderMain").Rows(RowIdx)("BankName")
                GridData.Cell(RwCnt, 11).Text = Format(ds.Tables("TrnOrderMain").Rows(RowIdx)("OrderDate"), "dd-MMM-yyyy")

                ' FSessId goes into the hidden column 12 (width 0); Val turns non-numeric text
                ' into 0.
                GridData.Cell(RwCnt, GrdClm_FSessId).Text = Val(ds.Tables("TrnOrderMain").Rows(RowIdx)("FSessId"))
                Dim SOrdNo As String = ds.Tables("TrnOrderMain").Rows(RowIdx)("SOrderNo")
                ' Columns 2 to 10 are read-only, which leaves the checkbox in column 1 and the
                ' hidden columns 11 and 12 outside this loop.
                For ClmIdx As Integer = 2 To 10
                    GridData.Cell(RwCnt, ClmIdx).Locked = True
                Next
                RwCnt += 1
                ' RwCnt reaches GridData.Rows (count + 1) only after the last order is written, so
                ' this exit happens on the final pass.
                If RwCnt = GridData.Rows Then
                    Exit For
                End If
            Next
        Else
            ' With no orders, the grid drops to just the header row and then gets back one blank
            ' data row, the same two-row shape LoadGridProperty starts with.
            GridData.Rows = 1
            GridData.Rows = 2
        End If
    End Sub


    ''' <summary>
    ''' KeyPreview lets the form see key presses before its controls. LoadGridProperty runs before
    ''' LoadOrder so that GridData already has 13 columns and GrdClm_FSessId is set to 12 when the
    ''' rows are filled.
    ''' </summary>
    Private Sub FrmStockiestOrderRecv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        GridData.Width = MDI_Width - 10
        LoadGridProperty()
        LoadOrder()
        DisableText()
        Fill_FastConditionalCombo("M_CourierMaster", "", CmbCourier, "CourierName", "CourierName", "CourierId", False, "ALL", "-- No Courier Found --", False, False, True, False)

        LblTotalBV.Text = "Total B.V."
        LblTotalRP.Text = "Total R.P."

        ' These widths replace the GridData width set at the top of the handler, so the grid ends
        ' at MDI_Width - 15.
        GridData.Width = MDI_Width - 15
        GridDetail.Width = MDI_Width - 15
        pnlControls.Width = MDI_Width - 5
    End Sub

    ''' <summary>
    ''' Uses GrRw, the selected GridData row. It first checks that the order is still pending for
    ''' this seller, then keeps its GroupId in OGid and the party's state code, then loads the
    ''' pending detail lines. OrdQty is RemQty when that is non-zero and Qty otherwise; for example
    ''' Qty 10 with RemQty 4 gives 4, and Qty 10 with RemQty 0 gives 10.
    ''' </summary>
    Private Sub LoadOrderDetail()
        Dim dsOrderDetil As New DataSet
        Dim Qry As String
        ' Only a ticked order row loads details; an unticked one falls to the Else branch, which
        ' clears GridDetail to one blank row.
        If GridData.Cell(GrRw, 1).Text = "1" Then
            GridDetail.Rows = 1
            GridDetail.Rows = 2
            Qry = "Select * From TrnPartyOrderMain Where OrderNo='" & Replace(GridData.Cell(GrRw, 2).Text, "'", "''") & "' And Status='P' and OrderTo='" & Replace(SoldBy, "'", "''") & "'"
            MyWs.RetrData(dsOrderDetil, "TrnOrderMain", Qry, DsnName, UserName, Passw)
            If dsOrderDetil.Tables("TrnOrderMain").Rows.Count > 0 Then
                OGid = dsOrderDetil.Tables("TrnOrderMain").Rows(0)("GroupId")
                ' Replaces the state code LoadOrder left behind with the selected party's own
                ' state, which Load_Tax compares with SoldByStateCode.
                PartyStateCode = MyWs.GetData("Select StateCode From M_LedgerMaster Where PartyCode='" & Replace(GridData.Cell(GrRw, 3).Text, "'", "''") & "'", DsnName, UserName, Passw)
                ' The header query's table is cleared and a new DataSet is used, so the detail
                ' query fills its own table.
                dsOrderDetil.Reset()
                dsOrderDetil = New DataSet
                Qry = "Select *,Case When RemQty=0 Then Qty Else RemQty End as OrdQty  From TrnPartyOrderDetail Where OrderNo='" & Replace(GridData.Cell(GrRw, 2).Text, "'", "''") & "' And OrderBy='" & Replace(GridData.Cell(GrRw, 3).Text, "'", "''") & "' And Status='P'"
                MyWs.RetrData(dsOrderDetil, "TrnOrderDetail", Qry, DsnName, UserName, Passw)
                If dsOrderDetil.Tables("TrnOrderDetail").Rows.Count > 0 Then
                    GridDetail.Rows = dsOrderDetil.Tables("TrnOrderDetail").Rows.Count + 1
                    Dim RwCnt As Integer = 1
                    Dim RowIdx As Integer
                    For RowIdx = 0 To dsOrderDetil.Tables("TrnOrderDetail").Rows.Count - 1
                        ' Each line starts unticked, with a blank, locked batch cell;
                        ' GridDetail_CellChange unlocks the batch cell when the line is ticked.
                        GridDetail.Cell(RwCnt, 1).Text = "0"
                        GridDetail.Cell(RwCnt, 2).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("ProductCode")
                        GridDetail.Cell(RwCnt, 3).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("ProductName")
                        GridDetail.Cell(RwCnt, 4).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("OrdQty")
                        GridDetail.Cell(RwCnt, 5).Text = ""
                        GridDetail.Cell(RwCnt, 6).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("Rate")
                        GridDetail.Cell(RwCnt, 9).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("Tax")
                        GridDetail.Cell(RwCnt, 17).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("TaxType")
                        GridDetail.Cell(RwCnt, 18).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("CardStatus")
                        GridDetail.Cell(RwCnt, 19).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("OrderNo")
                        GridDetail.Cell(RwCnt, 20).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("OrderBy")
                        GridDetail.Cell(RwCnt, 21).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("MRP")
                        GridDetail.Cell(RwCnt, 22).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("DP")
                        GridDetail.Cell(RwCnt, 23).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("DiscPer")
                        GridDetail.Cell(RwCnt, 25).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("IsKit")
                        GridDetail.Cell(RwCnt, 26).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("ProdType")
                        ' The hidden R.P. and R.P.Value columns start at 0 on every loaded line.
                        GridDetail.Cell(RwCnt, 27).Text = 0
                        GridDetail.Cell(RwCnt, 28).Text = 0
                        ' Stores the parent GridData row number on each line, tying the line back
                        ' to its order row.
                        GridDetail.Cell(RwCnt, GridActvRw_ClmNo).Text = Val(GrRw)
                        GridDetail.Cell(RwCnt, ClmNoOfferUId_).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("OfferUId")
                        ' The order's tax is copied into both the visible Tax(%) column 9 and the
                        ' hidden VAT column; Load_Tax may later overwrite both for same-state
                        ' sales.
                        GridDetail.Cell(RwCnt, GrdClm_VATPer).Text = dsOrderDetil.Tables("TrnOrderDetail").Rows(RowIdx)("Tax")

                        GridDetail.Cell(RwCnt, 5).Locked = True
                        RwCnt += 1
                    Next
                End If

            End If
        Else
            GridDetail.Rows = 1
            GridDetail.Rows = 2
        End If
        ' Runs after either branch and locks whole columns 2, 3, 4, 6, 7 and 9 through 31, so only
        ' the checkbox, the batch column 5 and the dispatch quantity column 8 are left to the
        ' per-cell locks.
        With GridDetail
            .Column(2).Locked = True
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(6).Locked = True
            .Column(7).Locked = True
            For clm As Integer = 9 To .Cols - 1
                .Column(clm).Locked = True
            Next
        End With
    End Sub


    ''' <summary>
    ''' Defines both grids. GridData has 13 columns (0 to 12) and GridDetail has 32 (0 to 31). A
    ''' width of 0 hides a column while its cell text can still be read and written. Column 0 of
    ''' each grid is never given a header here.
    ''' </summary>
    Private Sub LoadGridProperty()
        GridData.Cols = 13
        GridData.Rows = 2
        ' The FSessId index is the last column of GridData (Cols - 1 = 12).
        GrdClm_FSessId = 12
        With GridData
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Order No."
            .Cell(0, 3).Text = "Party Code"
            .Cell(0, 4).Text = "Party Name"
            .Cell(0, 5).Text = "Order Date"
            .Cell(0, 6).Text = "Order Amt"
            .Cell(0, 7).Text = "Ch/DD No"
            .Cell(0, 8).Text = "Ch/DD Date"
            .Cell(0, 9).Text = "Ch/DD Amt"
            .Cell(0, 10).Text = "Bank Name"
            .Cell(0, 11).Text = "Order Date"

            ' The checkbox cell text reads "1" when ticked and "0" when not, which LoadOrderDetail
            ' and the detail handlers test.
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox
            .Cell(0, GrdClm_FSessId).Text = "FSessId"
            .Column(GrdClm_FSessId).Width = 0
            .Column(1).Width = 40
            .Column(2).Width = 150
            .Column(3).Width = 90
            .Column(4).Width = 175
            .Column(5).Width = 80
            .Column(6).Width = 80
            .Column(7).Width = 80
            .Column(8).Width = 80
            .Column(9).Width = 80
            .Column(10).Width = 120
            .Column(11).Width = 0

        End With

        GridDetail.Cols = 32
        GridDetail.Rows = 2
        ' The VAT column is the last column of GridDetail, index 31.
        GrdClm_VATPer = 31
        With GridDetail
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Prod.Code"
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Ord.Qty"
            .Cell(0, 5).Text = "Available Batch"
            .Cell(0, 6).Text = "Rate"
            .Cell(0, 7).Text = "B.V."
            .Cell(0, 8).Text = "Disp.Qty"
            .Cell(0, 9).Text = "Tax(%)"
            .Cell(0, 10).Text = "Amount"
            .Cell(0, 11).Text = "B.V.Value"
            .Cell(0, 12).Text = "Kit B.V.Value"
            .Cell(0, 13).Text = "Tax Amount"
            .Cell(0, 14).Text = "Net Payable"
            .Cell(0, 15).Text = "Card Issue"
            .Cell(0, 16).Text = "Status"
            .Cell(0, 17).Text = "TaxType"
            .Cell(0, 18).Text = "Scheme Status"
            .Cell(0, 19).Text = "Order No."
            .Cell(0, 20).Text = "Order By"
            .Cell(0, 21).Text = "MRP"
            .Cell(0, 22).Text = "DP"
            .Cell(0, 23).Text = "Disc(%)"
            .Cell(0, 24).Text = "Disc.Amt."
            .Column(23).Width = 60
            .Column(24).Width = 80

            .Cell(0, 25).Text = "Is_Kit"
            .Cell(0, 26).Text = "Prod.Type"
            .Column(25).Width = 0
            .Column(26).Width = 0
            .Cell(0, GrdClm_VATPer).Text = "VAT(%)"

            .Column(GrdClm_VATPer).Width = 0
            .Cell(0, 27).Text = "R.P."
            .Cell(0, 28).Text = "R.P.Value"
            ' GridActvRw_ClmNo and ClmNoOfferUId_ have to be below 32 for these header and width
            ' calls to reach an existing column.
            .Cell(0, GridActvRw_ClmNo).Text = "ParentGridClmNo"
            .Column(27).Width = 0
            .Column(28).Width = 0
            .Column(GridActvRw_ClmNo).Width = 0
            .Cell(0, ClmNoOfferUId_).Text = "OfferUId"
            .Column(ClmNoOfferUId_).Width = 0

            ' Column 1 is the tick box, column 8 (dispatch quantity) accepts only real numbers,
            ' and column 5 shows a batch drop-down filled by LoadBatch.
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox
            .Column(8).Mask = FlexCell.Grid.MaskEnum.RealNumber
            .Column(5).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Column(1).Width = 50
            .Column(2).Width = 70
            .Column(3).Width = 220
            .Column(4).Width = 60
            .Column(5).Width = 110
            .Column(6).Width = 70
            .Column(7).Width = 0
            .Column(8).Width = 60
            .Column(9).Width = 60
            .Column(10).Width = 90
            .Column(11).Width = 0
            .Column(12).Width = 0
            .Column(13).Width = 80
            .Column(14).Width = 90
            .Column(15).Width = 0
            .Column(16).Width = 0
            .Column(17).Width = 0
            .Column(18).Width = 0
            .Column(19).Width = 0
            .Column(20).Width = 0
            .Column(21).Width = 0
            .Column(22).Width = 0
        End With

    End Sub

    ''' <summary>
    ''' Returns focus to the last active detail cell; an active cell of (0,0), meaning none was
    ''' chosen, sends focus to the first data cell (1,1).
    ''' </summary>
    Private Sub FrmStockiestOrderRecv_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        rw = GridDetail.ActiveCell.Row
        cl = GridDetail.ActiveCell.Col
        If rw = 0 And cl = 0 Then
            GridDetail.Cell(1, 1).SetFocus()
        Else
            GridDetail.Cell(rw, cl).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps rw and cl current so the methods that read them act on the row the user is on.
    ''' </summary>
    Private Sub GridDetail_RowColChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridDetail.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Acts according to the edited column: 1 ticks or unticks a line, 5 changes the batch, 6 moves
    ''' to quantity, and 8 validates the dispatch quantity. A row of 0 is raised to 1 so the header
    ''' row is never treated as data.
    ''' </summary>
    Private Sub GridDetail_CellChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridDetail.CellChange
        rw = GridDetail.ActiveCell.Row
        cl = GridDetail.ActiveCell.Col
        If rw = 0 Then
            rw = 1
        End If
        Dim strpath As String = ""

        If cl = 1 Then
            If GridDetail.Cell(rw, 1).Text = "1" Then
                ' Ticking unlocks only the batch and dispatch quantity cells of this row, because
                ' the column locks from LoadOrderDetail still cover the rest.
                GridDetail.Cell(rw, 5).Locked = False
                GridDetail.Cell(rw, 8).Locked = False
            Else
                ' Unticking clears the batch, zeroes the quantity, the amount columns 10 to 14 and
                ' the discount amount, relocks the row and calls Display.
                GridDetail.Cell(rw, 5).Text = ""
                GridDetail.Cell(rw, 8).Text = "0"
                GridDetail.Cell(rw, 10).Text = "0"
                GridDetail.Cell(rw, 11).Text = "0"
                GridDetail.Cell(rw, 12).Text = "0"
                GridDetail.Cell(rw, 13).Text = "0"
                GridDetail.Cell(rw, 14).Text = "0"
                GridDetail.Cell(rw, 24).Text = "0"
                GridDetail.Cell(rw, 5).Locked = True
                GridDetail.Cell(rw, 8).Locked = True
                Display()
            End If
        ElseIf cl = 5 Then
            ' A new batch only reloads the batch list for a ticked row that has a product;
            ' otherwise the batch is blanked. Load_Tax runs in both cases.
            If GridDetail.Cell(rw, 3).Text <> "" And GridDetail.Cell(rw, 1).Text = "1" Then
                LoadBatch(GridDetail.ComboBox(5))
            ElseIf rw > 0 Then
                GridDetail.Cell(rw, 5).Text = ""
            End If
            Load_Tax()
        ElseIf cl = 6 Then
            GridDetail.Cell(rw, 8).SetFocus()
        ElseIf cl = 8 Then
            ' A dispatch quantity above the ordered quantity is cut back to the ordered amount;
            ' for example ordered 5 and typed 8 gives 5, and the amounts are recalculated before
            ' leaving.
            If GridDetail.Cell(rw, 8).IntegerValue > GridDetail.Cell(rw, 4).IntegerValue Then
                MsgBox("Plz Check Ordered Qty", MsgBoxStyle.Information, "Order Receive")
                GridDetail.Cell(rw, 8).Text = GridDetail.Cell(rw, 4).IntegerValue
                GridDetail.Cell(rw, 7).SetFocus()
                CalculateAmount()
                Exit Sub
            End If
            GridDetail.Cell(rw, 5).Locked = True
            ' When CheckStock fails, the quantity is reset to 0 and focus returns to the batch
            ' cell.
            If CheckStock(GridDetail.Cell(rw, 2).Text) = True Then
            Else
                GridDetail.Cell(rw, 8).Text = "0"
                strpath = "Stock Not Available."
                MsgBox(strpath, MsgBoxStyle.Information)
                Display()
                GridDetail.Focus()
                GridDetail.Cell(rw, 5).SetFocus()
            End If
            If GridDetail.Cell(rw, 5).Text = "" Then
                MsgBox("Please Select Batch No.", MsgBoxStyle.Information, "Order Receive")
                GridDetail.Focus()
                GridDetail.Cell(rw, 4).SetFocus()
            Else
                CalculateAmount()
            End If
            If GridDetail.Cell(rw, 8).IntegerValue > GridDetail.Cell(rw, 4).IntegerValue Then
                MsgBox("Plz Check Ordered Qty", MsgBoxStyle.Information, "Order Receive")
                GridDetail.Cell(rw, 8).Text = GridDetail.Cell(rw, 4).IntegerValue
                GridDetail.Cell(rw, 7).SetFocus()
                CalculateAmount()
                Exit Sub
            End If
            ' Marks the line "P" when less than ordered has been dispatched and "C" otherwise; for
            ' example ordered 10 with 6 dispatched gives P, and with 10 gives C.
            If GridDetail.Cell(rw, 8).IntegerValue < GridDetail.Cell(rw, 4).IntegerValue Then
                GridDetail.Cell(rw, 16).Text = "P"
            Else
                GridDetail.Cell(rw, 16).Text = "C"
            End If

        End If

        ' Ticking a line also fills its batch list, moves focus to the batch cell and, through
        ' GetProductDetail, sets its B.V. and card-issue values.
        If cl = 1 Then
            If GridDetail.Cell(rw, 1).Text = "0" Then
            ElseIf GridDetail.Cell(rw, 1).Text = "1" Then
                LoadBatch(GridDetail.ComboBox(5))
                GridDetail.Cell(rw, 5).SetFocus()
                GetProductDetail()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the column 5 drop-down with the BatchNo values of active M_BarcodeMaster rows for the
    ''' product code in row rw, so rw must already point at the line being edited.
    ''' </summary>
    Private Sub LoadBatch(ByVal cmb As FlexCell.ComboBox)
        Dim Dt As New DataTable
        Dim dtProduct As New DataTable
        Dim ds As New DataSet
        GridDetail.ComboBox(5).Locked = False
        Fill_GridCombo_Without_Combo_DS("M_BarcodeMaster", "ActiveStatus='Y' AND ProdID='" & Replace(GridDetail.Cell(rw, 2).Text, "'", "''") & "' ", GridDetail, 5, "BatchNo", "BatchNo", "BatchNo", False, "", "")
    End Sub

    ''' <summary>
    ''' Looks up the row's product in the cached M_ProductMaster table. For each match it sets B.V.
    ''' to "0" and, when the scheme status is "Y" or blank, copies IsCardIssue into column 15. With
    ''' no match the row is left unchanged.
    ''' </summary>
    Private Sub GetProductDetail()
        Dim dwR As DataRow
        For Each dwR In Mstr_DS.Tables("M_ProductMaster").Select("ProdId='" & GridDetail.Cell(rw, 2).Text & "'")
            GridDetail.Cell(rw, 7).Text = "0"

            If GridDetail.Cell(rw, 18).Text = "Y" Or GridDetail.Cell(rw, 18).Text = "" Then
                GridDetail.Cell(rw, 15).Text = dwR.Item("IsCardIssue")
            End If

        Next
    End Sub

    ''' <summary>
    ''' Looks up the product's tax for the seller's state in the cached M_TaxMaster. Only when the
    ''' party's state equals the seller's state does it write VATTax into columns 9 and 31 and set
    ''' TaxType to "V". The states are compared with Val, so "07" and "7" count as equal. In any
    ''' other case the row keeps the tax values loaded from the order.
    ''' </summary>
    Private Sub Load_Tax()
        Const VATBAL As Char = "V"
        Dim drProductTax() As DataRow = Mstr_DS.Tables("M_TaxMaster").Select("ProdID='" & GridDetail.Cell(rw, 2).Text & "' AND StateCode='" & SoldByStateCode & "'")
        If drProductTax.Length > 0 Then
            If Val(PartyStateCode) = Val(SoldByStateCode) Then
                GridDetail.Cell(rw, GrdClm_VATPer).Text = drProductTax(0)("VATTax")
                GridDetail.Cell(rw, 9).Text = drProductTax(0)("VATTax")
                GridDetail.Cell(rw, 17).Text = VATBAL
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the column before the change is applied, so the handlers that follow use it.
    ''' </summary>
    Private Sub GridDetail_CellChanging(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.CellChangingEventArgs) Handles GridDetail.CellChanging
        cl = GridDetail.ActiveCell.Col
    End Sub

    ''' <summary>
    ''' Handles only the Enter key. In the batch column a blank batch takes the first drop-down item
    ''' when there is one; if the batch is still blank, the user is told and focus goes back to the
    ''' ordered quantity.
    ''' </summary>
    Private Sub GridDetail_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Qry As String
            If cl = 5 Then
                If Trim(GridDetail.Cell(rw, 5).Text) = "" Then
                    If GridDetail.ComboBox(5).Items.Count > 0 Then
                        GridDetail.Cell(rw, 5).Text = GridDetail.ComboBox(5).GetItemText(0)
                    End If
                End If
                If GridDetail.Cell(rw, 5).Text = "" Then
                    MsgBox("Please Select Batch No.", MsgBoxStyle.Information, "Order Receive")
                    GridDetail.Focus()
                    GridDetail.Cell(rw, 4).SetFocus()
                    Exit Sub
                End If
                GridDetail.Cell(rw, 7).SetFocus()
            ElseIf cl = 8 Then
                ' A blank quantity becomes 0, which the check below then rejects together with any
                ' negative value, so only a quantity above zero goes on.
                If GridDetail.Cell(rw, 8).Text = "" Then
                    GridDetail.Cell(rw, 8).Text = 0
                End If
                If GridDetail.Cell(rw, 8).DoubleValue <= 0 Then
                    MsgBox("Quantity must be greater then or equal to 0.", MsgBoxStyle.Exclamation, "Zero Qty!!!")
                    GridDetail.Focus()
                    GridDetail.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If

                ' A missing batch shows a message but does not stop; the stock check below still
                ' runs.
                If GridDetail.Cell(rw, 5).Text = "" Then
                    MsgBox("Please Select Batch No.", MsgBoxStyle.Information, "Order Receive")
                    GridDetail.Focus()
                    GridDetail.Cell(rw, 4).SetFocus()
                End If


                If CheckStock(GridDetail.Cell(rw, 2).Text) = True Then
                    Dim Stk As String
                    ' Sums the current stock for this seller, product and batch, with the product
                    ' and batch codes upper-cased before they go into the query.
                    Qry = "Select Sum(Qty) from Im_CurrentStock where FCode='" & Replace(SoldBy, "'", "''") & "' and ProdId='" & Replace(UCase(GridDetail.Cell(rw, 2).Text), "'", "''") & "' and BatchCode='" & Replace(UCase(GridDetail.Cell(rw, 5).Text), "'", "''") & "'"
                    Stk = MyWs.GetData(Qry, DsnName, UserName, Passw)
                    Qty = (GridDetail.Cell(rw, 3).IntegerValue)
                    ' A dispatch above the batch's stock is rejected before any amount is
                    ' calculated; for example stock 12 with 15 entered shows the message and
                    ' leaves.
                    If GridDetail.Cell(rw, 8).IntegerValue > Stk Then
                        MsgBox("Stock Not available", MsgBoxStyle.Information, "Order Receive")
                        GridDetail.Focus()
                        GridDetail.Cell(rw, 7).SetFocus()
                        Exit Sub
                    End If
                    CalculateAmount()
                    If GridDetail.Cell(rw, 8).IntegerValue > GridDetail.Cell(rw, 4).IntegerValue Then
                        MsgBox("Plz Check Ordered Qty", MsgBoxStyle.Information, "Order Receive")
                        GridDetail.Cell(rw, 7).SetFocus()
                        CalculateAmount()
                        Exit Sub
                    End If
                    If GridDetail.Cell(rw, 8).IntegerValue < GridDetail.Cell(rw, 4).IntegerValue Then
                        GridDetail.Cell(rw, 16).Text = "P"
                    Else
                        GridDetail.Cell(rw, 16).Text = "C"
                    End If

                    ' Focus moves to the next row's header column, if any, after a valid dispatch line.
                    If rw + 1 < GridDetail.Rows Then
                        GridDetail.Cell(rw + 1, 0).SetFocus()
                    End If

                Else
                    MsgBox("Stock Not Available", MsgBoxStyle.Information)
                    GridDetail.Focus()
                    GridDetail.Cell(rw, 4).SetFocus()
                End If
            End If
        End If

    End Sub


End Class
