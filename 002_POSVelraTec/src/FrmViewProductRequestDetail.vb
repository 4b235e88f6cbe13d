' Shows product request lines joined with their dispatch totals in a FlexCell grid, filtered by a
' chosen search mode plus dispatch-status, entry-type and dispatch-for combos. On load the grid
' columns are laid out, the combos are filled, and the input controls are shown or hidden to suit
' the selected search mode. A search turns the controls into an " And ..." fragment, appends it
' after "Where 1=1" in a query over the request view, and loads the result into the grid. Clicking
' a row's first column prints that bill; export and print work on whatever the grid already holds.
Imports FlexCell.Grid
Imports FlexCell
Public Class FrmViewProductRequestDetail
    Dim Sql As String = ""
    ''' <summary>
    ''' Number of data rows after a load, kept as text for the "row/total" counter. Header row 0 is
    ''' excluded, so a grid with 11 rows stores "10".
    ''' </summary>
    Dim Totalrows As String = ""
    ''' <summary>
    ''' Query field bound to each grid column, in column order. Position 35 is BillNo and position
    ''' 36 is FSessId, which the click handler reads through ActuallBillClmNo_ and ClmNo_FSessId.
    ''' </summary>
    Dim ClmTag As String = ""
    ''' <summary>
    ''' List of empty semicolon-separated entries, one per column. It is passed wherever the grid
    ''' loader wants per-column totals, subtitles or date flags and none are needed.
    ''' </summary>
    Dim TotalFlds As String = ""
    Dim WhereCondition As String
    Dim RptHeading As String
    ''' <summary>
    ''' Set to 1 only at the end of Fill_AllCombos. Until then Set_SearchingStatus changes nothing,
    ''' so events raised while the combos are still filling leave the controls alone.
    ''' </summary>
    Dim Flag As Integer
    ''' <summary>
    ''' Grid column holding the internal bill number, which may differ from the user bill number
    ''' shown in column 1. It is set in Load_GridProperties.
    ''' </summary>
    Dim ActuallBillClmNo_ As Integer
    Const ClmNo_FSessId = 36

#Region "-----------------Function Call-----------------------"
    ''' <summary>
    ''' The order matters here. The columns must exist before any data loads, and Flag must be 1
    ''' before the search type is set. The last explicit Set_SearchingStatus call covers the case
    ''' where index 0 was already selected, because then no SelectedIndexChanged event fires.
    ''' </summary>
    Private Sub Call_FormLoadFuction()
        Load_GridProperties()
        TmrShowPrompt.Start()
        Fill_AllCombos()
        GridData.Width = MDI_Width - 10
        CmbSearchType.SelectedIndex = 0
        DTPFrom.Focus()
        Set_SearchingStatus()
    End Sub

#End Region

    Private Sub Fill_AllCombos()
        Sql = ""
        Fill_SearchTypeCombo(CmbSearchType, Me.Name, WebDsnName, WebUserName, WebPassw, "")

        Sql = "Select 'Show All' as EntryType Union All Select Distinct EntryType From TrnProductDispatchDetail"
        Fill_ConditionalCombo(Sql, "EntryType", "EntryType", "LoadEType", CmbEntryType, False, "", "", "", WebDsnName, WebUserName, WebPassw)

        ' The 'A' / 'Show All' row comes first. Where_Condition treats the value 'A' as "no status
        ' filter".
        Sql = "Select 'A' as ValFld,'Show All' as DisFld UNION ALL Select Distinct DispatchStatus as ValFld,IsDispatch as DisFld From V#ViewProductRequestDetail "
        Fill_ConditionalCombo(Sql, "DisFld", "ValFld", "DispStatus", CmbDispStatus, False, "", "", "-- No Status Found --", WebDsnName, WebUserName, WebPassw)

        ' Here the display text is 'Show All' while the value is 'A'. That is why Where_Condition
        ' tests this combo's Text rather than its SelectedValue.
        Sql = "Select 'A' as ValFld,'Show All' as DisFld UNION ALL Select Distinct IDType as ValFld,DispFor as DisFld From V#ViewProductRequestDetail"
        Fill_ConditionalCombo(Sql, "DisFld", "ValFld", "TrnProductDispatchDetail", CmbDispatch, False, "DisFld", "Show All", "", WebDsnName, WebUserName, WebPassw)
        Flag = 1
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        BtnSearch.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim Validate As Boolean = True
        ' The text box is checked only when it is visible, that is in the non-date modes. The
        ' message reuses the prompt label, for example "Please Enter Bill No. ".
        If TxtIdNo.Visible = True Then
            If TxtIdNo.Text = "" Then
                MsgBox("Please " & LblSessn.Text & " ", MsgBoxStyle.Critical, "Check !!!")
                TxtIdNo.Focus()
                Validate = False
            End If
        End If
        If Validate = True Then
            Call Load_MemberDetail(False)
        End If
        Cursor = Cursors.Default
        BtnSearch.Enabled = True
    End Sub

#Region "Grid Part"


    Private Sub Load_GridProperties()
        ActuallBillClmNo_ = 35
        ' There are 36 headers, matching the 36 entries of Wdth_Name and ClmTag. Columns with
        ' width 0 are hidden but still loaded, such as FSessId at position 36, which the click
        ' handler reads.
        Dim Hdr_Name As String = "Bill No.;BillDate;Order No.;Order Date;FormNo;FCode;ID No.;Distributor Name;ProductId;Product Name;Req.Qty.;" & _
                                 "Dis.Qty.;Rem.Qty.;Rate;P.V.;Total P.V.;NetAmount;DD No.;DD Date;DD/Cash Amt.;Bank;Branch;Order Status;Dispatch Date;" & _
                                 "Modify;Tax Type;Tax(%);Tax Amt;Amount;Courier;CN No.;CN Date;Entry Type;Disp.For;A-Bill No.;FSessId"

        Dim Wdth_Name As String = "100;90;80;0;0;0;90;150;70;160;65;65;60;0;0;0;0;0;0;00;0;0;90;0;0;0;0;0;0;140;80;90;0;0;90;0"

        ' Position 25 is a BTN column, and it lines up with the "Blank" tag, which the query fills
        ' with an empty string.
        Dim Clm_Type As String = ";;;;;;;;;;;;;;;;;;CLR;;;;;;BTN;;;;;;;;;;;"

        Dim Clm_Reqd As String = "Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;;;;;;Y;Y;;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y"
        TotalFlds = ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
        ClmTag = "UserBillNo;BillDate;OrderNo;OrderDate;FormNo;FCode;IdNo;MemberName;ProductId;ProductName;ReqQty;DispatchQty;RemainingQty;Rate;" & _
                 "PV;TotalPV;NetAmount;ChDDNo;ChDate;ChAmt;BankName;BranchName;IsDispatch;LastDispatchDate;Blank;TaxType;Tax;TaxAmt;Amount;CourierName;" & _
                 "DocketNo;DocketDate;EntryType;DispFor;BillNo;FSessId"
        Set_GridFormatting(GridData, Hdr_Name, Clm_Type, Wdth_Name, Clm_Reqd, ClmTag, True, 2, False, "", "", "")
    End Sub
#End Region

    Private Sub Set_SearchingStatus()
        Dim str As String
        If Flag = 1 Then
            str = Trim(CmbSearchType.SelectedValue)
            ' Each mode sets the prompt label and swaps between the text box and the date pickers.
            ' The date mode puts "0" in the hidden text box so BtnSearch has nothing to check.
            If UCase(Trim(CmbSearchType.SelectedValue)) = "SEARCHINGDATE" Then
                LblSessn.Text = "From Date :"
                TxtIdNo.Visible = False
                DTPFrom.Visible = True
                DTPTo.Visible = True
                LblToDate.Visible = True
                LblSessnName.Text = ""
                TxtIdNo.Text = 0
                DTPFrom.Focus()
            ElseIf UCase(Trim(CmbSearchType.SelectedValue)) = "BILLNO" Then
                LblSessn.Text = "Enter Bill No."
                TxtIdNo.Visible = True
                DTPFrom.Visible = False
                DTPTo.Visible = False
                LblToDate.Visible = False
                TxtIdNo.Text = ""
                TxtIdNo.Focus()
            ElseIf UCase(Trim(CmbSearchType.SelectedValue)) = "IDNO" Then
                LblSessn.Text = "Enter ID No. :"
                TxtIdNo.Visible = True
                DTPFrom.Visible = False
                DTPTo.Visible = False
                LblToDate.Visible = False
                LblSessnName.Text = ""
                TxtIdNo.Text = 0
                TxtIdNo.Focus()
            ElseIf Trim(CmbSearchType.SelectedValue) = "ChDDNo" Then
                LblSessn.Text = "Enter DD No. :"
                TxtIdNo.Visible = True
                DTPFrom.Visible = False
                DTPTo.Visible = False
                LblToDate.Visible = False
                LblSessnName.Text = ""
                TxtIdNo.Text = 0
                TxtIdNo.Focus()
            End If
        End If
    End Sub

    Private Sub Where_Condition()
        Dim str As String = Trim(CmbSearchType.SelectedValue)
        ' Each branch yields a fragment starting with " And ", which is appended after "Where 1=1"
        ' in Load_MemberDetail. Dates are formatted as dd-MMM-yyyy text, and the range includes
        ' both ends.
        If UCase(str) = "SEARCHINGDATE" Then
            WhereCondition = " And A.BillDate>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' And A.BillDate<='" & Format(DTPTo.Value, "dd-MMM-yyyy") & "'"
            RptHeading = "Date Wise - Report From " & Format(DTPFrom.Value, "dd-MMM-yyyy") & " To " & Format(DTPTo.Value, "dd-MMM-yyyy") & "."
        ElseIf UCase(Trim(CmbSearchType.SelectedValue)) = "BILLNO" Then
            ' Single quotes in the typed value are doubled so the text stays one SQL string
            ' literal.
            WhereCondition = " And A.BillNo = '" & Replace(TxtIdNo.Text, "'", "''") & "'"
        ElseIf UCase(Trim(CmbSearchType.SelectedValue)) = "IDNO" Then
            WhereCondition = " And A.IDNO ='" & Replace(TxtIdNo.Text, "'", "''") & "'"
        ElseIf Trim(CmbSearchType.SelectedValue) = "ChDDNo" Then
            WhereCondition = " And A.ChDDNo ='" & Replace(TxtIdNo.Text, "'", "''") & "'"
        ElseIf UCase(str) = "DISPATCHDATE" Then
            WhereCondition = " And b.DISPATCHDATE>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' And b.DISPATCHDATE<='" & Format(DTPTo.Value, "dd-MMM-yyyy") & "'"
        End If
        If UCase(Trim(CmbDispStatus.SelectedValue)) = "A" Then
        Else
            WhereCondition = WhereCondition & " And A.DispatchStatus='" & UCase(Trim(CmbDispStatus.SelectedValue)) & "'"
        End If

        ' The entry-type combo uses EntryType as its value, so its "show all" row has the value
        ' "Show All" itself.
        If CmbEntryType.SelectedValue = "Show All" Then
        Else
            WhereCondition = WhereCondition & " And a.EntryType='" & CmbEntryType.SelectedValue & "'"
        End If
        If CmbDispatch.Text = "Show All" Then

        Else
            WhereCondition = WhereCondition & " And a.IDType='" & CmbDispatch.SelectedValue & "'"
        End If


    End Sub

    Private Sub Load_MemberDetail(ByVal PrintReport As Boolean)
        Dim SelGrd As String = ClmTag
        Dim SelSum As String = TotalFlds
        Dim SubTitle As String = TotalFlds
        Dim Totalbagcolno As String = TotalFlds
        Dim datecol As String = TotalFlds
        Where_Condition()
        ' When SoldByIsHO is false, rows are restricted to the current SoldBy. This is applied
        ' after Where_Condition and before the print branch.
        If SoldByIsHO Then
        Else
            WhereCondition = WhereCondition & " AND A.SoldBy ='" & Trim(SoldBy) & "'"
        End If
        Try
            ' With PrintReport True, the grid is printed as it is shown and is not reloaded.
            If PrintReport = True Then
                Print_GridData_AsAReport(GridData)
                Exit Sub
            Else
                ' Subquery B collapses dispatch detail to one row per FSessId, BillNo, UserBillNo,
                ' ProductId and TaxType, keeping the latest date and the summed quantity. TaxType
                ' C maps to CST, S to S.Tax, and anything else to VAT. The left join keeps
                ' undispatched request lines, with null dispatch columns. A bill/product
                ' dispatched under several such groups produces several grid rows.
                Sql = "Select '' as Blank,A.*,IsNull(b.UserBillNo,a.BillNo) as Bill_No, B.DispatchDate As LastDispatchDate,b.TaxType,b.FSessId From V#ViewProductRequestDetail As A  Left Join  " & _
                      "(Select FSessId,BillNo,UserBillNo,CASE WHEN TaxType='C' THEN 'CST' WHEN TaxType='S' THEN 'S.Tax' ELSE 'VAT' END AS TaxType, ProductId, Max(DispatchDate) As DispatchDate, Sum(DispatchQty) As DispatchQty " & _
                      " From TrnProductDispatchDetail Group By FSessId,BillNo,UserBillNo,ProductId,TaxType) As B On A.BillNo = B.BillNo And  A.ProductId = B.ProductId Where 1=1 " & WhereCondition & " Order By A.BillNo "
            End If

            ' Load_DataOnGrid returns False when nothing was loaded. In that case the data rows
            ' are cleared and the no-record labels are shown instead of the counter.
            If Load_DataOnGrid(Sql, "LoadMemberDetail", GridData, SelGrd, datecol, Totalbagcolno, Color.Blue, Color.Brown, Color.Wheat, SelSum, SubTitle, WebDsnName, WebUserName, WebPassw, "", True, False, "Tamoha", 7.85, False, Nothing, "", "") = False Then
                Clear_GridRows(GridData, 2, False)
                LblImg.Visible = True
                LblNoRecordFound.Visible = True
                LblSelectedRcrdNo.Text = ""
            Else
                Totalrows = GridData.Rows - 1
                LblSelectedRcrdNo.Text = " " & 1 & "/" & Totalrows
                LblImg.Visible = False
                LblNoRecordFound.Visible = False
            End If
            Dim i As Short
            ' The first column of every data row is styled as a link, because GridData_Click
            ' prints the bill when that column is clicked.
            For i = 1 To GridData.Rows - 1
                GridData.Cell(i, 1).FontUnderline = True
                GridData.Cell(i, 1).ForeColor = Color.Blue
            Next i
            LblSeletedDistName.Text = " " & GridData.Cell(1, 5).Text & " - " & GridData.Cell(1, 6).Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Escape asks before closing, and answering No returns focus to the search-type combo. Enter
    ''' is turned into Tab so it moves to the next control.
    ''' </summary>
    Private Sub FrmViewProductRequestDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'For assigning Escape Key to form for close and Enter key for Tab Stop
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Are you sure.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                CmbSearchType.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmViewProductRequestDetail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The semicolon, equals and single-quote keys are swallowed at form level.
        If e.KeyChar = ";" Or e.KeyChar = "=" Or e.KeyChar = "'" Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmViewProductRequestDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call_FormLoadFuction()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub


    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        BtnExport.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The grid counts as empty when any of the first four cells of row 1 is blank. That is the
        ' state a failed load leaves behind.
        If GridData.Cell(1, 1).Text = "" Or GridData.Cell(1, 2).Text = "" Or GridData.Cell(1, 3).Text = "" Or GridData.Cell(1, 4).Text = "" Then
            MsgBox("No Record Found to export.", MsgBoxStyle.OkOnly, "Please Check...")
            GridData.Focus()
        Else

            EXPORT_TO_EXCEL(GridData, Nothing)
            MsgBox("File Export Successfully.", MsgBoxStyle.Information, "Data Export")
        End If
        Cursor = Cursors.Default
        BtnExport.Enabled = True
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Load_MemberDetail still rebuilds WhereCondition before it reaches the print branch. Its
        ' query is not run.
        Load_MemberDetail(True)
        Cursor = Cursors.Default
        BtnPrint.Enabled = True
    End Sub

    Private Sub GridData_ButtonClick(ByVal Sender As Object, ByVal e As FlexCell.Grid.ButtonClickEventArgs) Handles GridData.ButtonClick

    End Sub

    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        Dim Row As Integer = GridData.ActiveCell.Row
        Dim Col As Integer = GridData.ActiveCell.Col
        ' The counter shows the active row against Totalrows, for example " 4/10" when row 4 of 10
        ' is selected.
        LblSelectedRcrdNo.Text = " " & Row & "/" & Totalrows
        LblSeletedDistName.Text = " " & GridData.Cell(Row, 5).Text & " - " & GridData.Cell(Row, 7).Text
        GridData.Cell(Row, Col).SetFocus()
    End Sub

#Region "<< Show N Hide Prompt >>"
    Private Sub TmrShowPrompt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrShowPrompt.Tick
        Show_N_Hide_Prompt()
    End Sub
    Private Sub Show_N_Hide_Prompt()
        ' Second Mod 2 is always 0 or 1, so each timer tick takes exactly one branch. The label
        ' alternates between 9 pt dim gray and 9.4 pt black, which makes it pulse once a second.
        If TimeOfDay.Second Mod 2 = 0 Then
            LblNoRecordFound.Font = New Font("Verdana", 9, FontStyle.Bold, GraphicsUnit.Point, 0)
            LblNoRecordFound.ForeColor = Color.DimGray

        ElseIf TimeOfDay.Second Mod 2 = 1 Then
            LblNoRecordFound.Font = New Font("Verdana", 9.4, FontStyle.Bold, GraphicsUnit.Point, 0)
            LblNoRecordFound.ForeColor = Color.Black

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Leaving the combo also refreshes the controls, so the layout still matches the mode when the
    ''' selection changes without raising SelectedIndexChanged.
    ''' </summary>
    Private Sub CmbSearchType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchType.Leave
        Call Set_SearchingStatus()
    End Sub

    Private Sub CmbSearchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchType.SelectedIndexChanged
        Call Set_SearchingStatus()
    End Sub

    Private Sub GridData_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.Click
        Dim SelRow, SelCol As Int16
        SelRow = GridData.ActiveCell.Row
        SelCol = GridData.ActiveCell.Col

        ' Only column 1 (the underlined bill number) reacts. The bill is printed by its internal
        ' number from column 35, not by the shown user bill number. FSessId goes through Val, so
        ' blank or non-numeric text is passed as 0.
        If SelCol = 1 Then
            Dim SelectedBillNo As String = GridData.Cell(SelRow, ActuallBillClmNo_).Text
            If Trim(SelectedBillNo) = "" Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Call Print_Bill(Trim(SelectedBillNo), False, False, Val(GridData.Cell(SelRow, ClmNo_FSessId).Text), False, False)

            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain-text table of a bill's totals per tax rate from the dispatch detail, with
    ''' columns aligned by runs of spaces. A header line is written once before the first rate. If
    ''' the bill has no dispatch rows, only the header is returned. On an error the message is shown
    ''' and Nothing is returned.
    ''' </summary>
    Private Function Get_TaxDetail_SingleString(ByVal Bill_No As String) As String
        Dim DsTaxinfo As New DataSet
        Dim Sql, TableName, str As String
        Dim TaxType As String = "LoadTaxDtl"
        Dim Row As Integer
        Dim StrTaxDetail_Item, FirstDist, NextDist As String
        Dim Counttax As Integer = 0
        Dim BillNo As String
        Try
            StrTaxDetail_Item = ""
            str = ""
            FirstDist = "      "
            NextDist = "     "
            BillNo = Trim(Bill_No)
            TableName = "TrnProductDispatchDetail"

            ' Rows are grouped by tax rate. NetAmount here is the rounded sum of net plus tax,
            ' while Amount is the net sum alone.
            Sql = "Select Tax,Sum(NetAmount) as Amount,Sum(TaxAmount) as TaxAmount,Round(Sum(NetAmount+TaxAmount),0) as NetAmount From " & TableName & " Where BillNo='" & Replace(BillNo, "'", "''") & "' Group By Tax"
            MyWs.RetrData(DsTaxinfo, TaxType, Sql, DsnName, UserName, Passw)
            If DsTaxinfo.Tables(TaxType).Rows.Count > 0 Then
                Counttax = DsTaxinfo.Tables(TaxType).Rows.Count
                For Row = 0 To DsTaxinfo.Tables(TaxType).Rows.Count - 1
                    str = DsTaxinfo.Tables(TaxType).Rows(Row)("Tax")
                    ' The padding depends on how many characters the rate prints as. A 4-character
                    ' rate gets 6 spaces and any other length gets 4. After the first row, the gap
                    ' after the tax amount gets one extra space.
                    If Len(str) = 4 Then
                        FirstDist = "      "
                    Else
                        FirstDist = "    "
                    End If
                    NextDist = FirstDist
                    If Row > 0 Then
                        NextDist = NextDist & " "
                    Else
                        StrTaxDetail_Item = StrTaxDetail_Item & "Tax(%)" & FirstDist
                        ' With a single rate, the header uses fixed spacing for the Amount and Tax
                        ' Amt columns instead of the per-rate padding.
                        If Counttax = 1 Then
                            StrTaxDetail_Item = StrTaxDetail_Item & "Amount   "
                            StrTaxDetail_Item = StrTaxDetail_Item & "Tax Amt   "
                        Else
                            StrTaxDetail_Item = StrTaxDetail_Item & "Amount" & FirstDist
                            StrTaxDetail_Item = StrTaxDetail_Item & "Tax Amt" & NextDist
                        End If


                        StrTaxDetail_Item = StrTaxDetail_Item & "Net Amount" & vbLf
                    End If
                    ' A zero rate is labelled "Non Taxable" instead of "0 %".
                    If DsTaxinfo.Tables(TaxType).Rows(Row)("Tax") = 0 Then
                        StrTaxDetail_Item = StrTaxDetail_Item & "Non Taxable" & FirstDist
                    Else
                        StrTaxDetail_Item = StrTaxDetail_Item & DsTaxinfo.Tables(TaxType).Rows(Row)("Tax") & " %" & FirstDist
                    End If
                    StrTaxDetail_Item = StrTaxDetail_Item & DsTaxinfo.Tables(TaxType).Rows(Row)("Amount") & FirstDist
                    StrTaxDetail_Item = StrTaxDetail_Item & DsTaxinfo.Tables(TaxType).Rows(Row)("TaxAmount") & NextDist
                    StrTaxDetail_Item = StrTaxDetail_Item & DsTaxinfo.Tables(TaxType).Rows(Row)("NetAmount") & vbLf
                Next Row
            Else
                StrTaxDetail_Item = StrTaxDetail_Item & "Tax(%)" & FirstDist
                StrTaxDetail_Item = StrTaxDetail_Item & "Amount" & FirstDist
                StrTaxDetail_Item = StrTaxDetail_Item & "Tax Amt" & NextDist
                StrTaxDetail_Item = StrTaxDetail_Item & "Net Amount" & vbLf
            End If
            Return StrTaxDetail_Item
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Nothing

    End Function

    Private Sub GridData_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles GridData.ChangeUICues

    End Sub
End Class
