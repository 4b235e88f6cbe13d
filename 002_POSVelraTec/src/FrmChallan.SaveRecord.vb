' Saves a delivery challan entered on this form and runs the form's keyboard flow. Save_Record
' takes a new challan number from Generate_MaxChallanNo and builds one SQL batch from the grid
' rows. The batch holds a detail row and two stock movements for each grid line, then one header
' row, and is sent through MyWs.FireQuery. If the save fails, the same ChallanNo is deleted from
' all three tables. Clear resets the panel, takes the next number and reapplies Set_ChallanType,
' which switches between a typed customer name and a party chosen from a group. TxtPartyCode is
' the value the save and the checks depend on.
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmChallan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While the entry panel is shown, Enter is swallowed here and Escape asks before hiding
        ' the panel and closing. Otherwise only Escape is acted on, with its own confirmation.
        If PnlBorder.Visible = True Then
            If e.KeyCode = Keys.Enter Then '13
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then '27
                If MsgBox("Are you sure? ", vbOKCancel) = vbOK Then
                    PnlBorder.Visible = False
                    Me.Close()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then '27
                If MsgBox("Closing Window! Are you sure? ", vbOKCancel) = vbOK Then
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub dtpBillDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so keyboard entry moves on to the next control.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared SrNo and ChallanNo that Save_Record and the three inserts use. On any
    ''' exception it shows the message and falls off the end, returning Nothing, which Save_Record
    ''' treats as a signal to abort.
    ''' </summary>
    Private Function Generate_MaxChallanNo() As String
        Dim dtpx As New DataTable
        Dim ds As New DataSet

        Try
            ' Asks GenerateMaxCode for the next SCNo in TrnChallanMain, passing the ChallanBy
            ' column with SoldBy and the FSessId column with its value. The empty trailing
            ' arguments are unused filter slots.
            SrNo = GenerateMaxCode("TrnChallanMain", "SCNo", 1, "ChallanBy", Trim(SoldBy), True, "FSessId", Val(FSessId), "", "", "", "", "", "")
            ' The number is built as Prfx_Challan, "/", SoldBy, "/", then Disp_FYPrefix joined
            ' directly to Add_Zero_Before_MaxSNo(SrNo), with no separator between those two.
            ChallanNo = Prfx_Challan & "/" & Trim(SoldBy) & "/" & Trim(Disp_FYPrefix) & (Add_Zero_Before_MaxSNo(SrNo))
            Return SrNo
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function SqlStr(ByVal Value As String) As String
        ' Doubles every single quote so a value can sit inside the '...' literals of the batch,
        ' for example a'b becomes a''b.
        Return Replace(Value, "'", "''")
    End Function

    Private Sub Save_Record()
        Dim PartyNm As String
        Dim Comm As String
        ' Challan type "C" means a walk-in customer: FType is fixed to "Z" and the name comes from
        ' the text box. Any other type reads the name from the party combo and takes FType from
        ' the selected group's Prefix in M_GroupMaster.
        Dim uType As String = Trim(UCase(CmbChallanFor.SelectedValue))
        If uType = "C" Then
            FType = "Z"
            PartyNm = Trim(UCase(TxtPartyName.Text))
        Else
            PartyNm = Trim(UCase(cmbParty.Text))
            FType = Get_FastSingleData("M_GroupMaster", "GroupId=" & Val(CmbGroup.SelectedValue) & "", "", "Prefix", "-1")
        End If

        ' The number is generated before the party check, so SrNo and ChallanNo are refreshed even
        ' when the save stops there.
        If Generate_MaxChallanNo() Is Nothing Then Exit Sub
        If TxtPartyCode.Text = "" Then
            MsgBox("Please Select Party")
            cmbParty.Focus()
            Exit Sub
        End If
        Comm = ""
        Try
            ' Row 0 is skipped. The loop stops at the first row whose product name is blank and
            ' whose quantity is zero or less, so lines after a gap are not saved.
            For rw = 1 To GridData.Rows - 1     '------- First Rows of Grid value are null.
                If Trim(GridData.Cell(rw, ClmNoProdNm_).Text) = "" And GridData.Cell(rw, ClmNoQty_).DoubleValue <= 0 Then Exit For
                ' Grid columns map as follows: 2 to ProdId, 3 to BatchNo, 4 to ProductName, 7 to
                ' Qty, 6 to Rate, 8 to Tax, 9 to Amount, 10 to TaxAmount, 5 to MRP, 14 to IsKit
                ' and 15 to ProdType. Status is fixed to 'C'.
                Comm = Comm & ";Insert Into TrnChallanDetail(SCNo,ChallanNo,ChallanBy,FType,ChallanDate,ProdId,BatchNo,ProductName,"
                Comm = Comm & "Qty,Rate,Tax,Amount,TaxAmount,Status,MRP,FSessId,ChallanTo,Version,UserId,IsKit,ProdType)Values("
                Comm = Comm & " '" & Val(SrNo) & "','" & ChallanNo & "','" & Trim(SoldBy) & "'"
                Comm = Comm & ", '" & Trim(FType) & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
                Comm = Comm & ", '" & SqlStr(UCase(GridData.Cell(rw, 2).Text)) & "','" & SqlStr(UCase(GridData.Cell(rw, 3).Text)) & "'"
                Comm = Comm & ", '" & SqlStr(UCase(GridData.Cell(rw, 4).Text)) & "' "
                Comm = Comm & ", '" & GridData.Cell(rw, 7).DoubleValue & "','" & GridData.Cell(rw, 6).DoubleValue & "'"
                Comm = Comm & ", '" & GridData.Cell(rw, 8).DoubleValue & "'"
                Comm = Comm & ", '" & GridData.Cell(rw, 9).DoubleValue & "'"
                Comm = Comm & ", '" & GridData.Cell(rw, 10).DoubleValue & "'"
                Comm = Comm & ",'C'"
                Comm = Comm & ", '" & GridData.Cell(rw, 5).DoubleValue & "'"
                Comm = Comm & ", '" & Val(FSessId) & "'"
                Comm = Comm & ", '" & SqlStr(Trim(TxtPartyCode.Text)) & "'"
                Comm = Comm & ", '" & Trim("v25.01.001") & "'"
                Comm = Comm & ", '" & Val(UserId) & "','" & SqlStr(Trim(GridData.Cell(rw, 14).Text)) & "','" & SqlStr(Trim(GridData.Cell(rw, 15).Text)) & "')"

                ' The first stock row is an "I" movement with SoldBy as SupplierCode, the party as
                ' FCode, and the quantity as entered. Column 1 of the grid feeds BarCode.
                Comm = Comm & ";Insert Into Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,BarCode,Qty,SType,BType,EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)Values("
                Comm = Comm & "'" & Val(FSessId) & "' "
                Comm = Comm & ",'" & Trim(SoldBy) & "' "
                Comm = Comm & ", '" & ChallanNo & "'"
                Comm = Comm & ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
                Comm = Comm & ",'" & SqlStr(TxtPartyCode.Text) & "'"
                Comm = Comm & ",'" & SqlStr(UCase(Trim(GridData.Cell(rw, 2).Text))) & "'"
                Comm = Comm & ",'" & SqlStr(UCase(GridData.Cell(rw, 3).Text)) & "'"
                Comm = Comm & ",'" & SqlStr(UCase(GridData.Cell(rw, 1).Text)) & "'"
                Comm = Comm & ",'" & GridData.Cell(rw, 7).DoubleValue & "'"
                Comm = Comm & ", '" & UCase("I") & "'"
                Comm = Comm & ", '" & UCase("CH") & "'"
                Comm = Comm & ", '" & UCase(SoldBy) & "'"
                Comm = Comm & ", '" & SqlStr(UCase(Strings.Left(TxtPartyCode.Text, 50))) & "'"
                Comm = Comm & ", '" & Val(UserId) & "'"
                Comm = Comm & ", '" & Trim("v25.01.001") & "'"
                Comm = Comm & ",'" & SqlStr(txtRemarks.Text) & "'"
                Comm = Comm & ",'Y'"
                Comm = Comm & ",'CH','" & SqlStr(Trim(GridData.Cell(rw, 15).Text)) & "')"

                ' The second stock row mirrors the first, with SupplierCode and FCode swapped and
                ' SType "O". It carries the negated quantity, so a line of 5 writes +5 and -5, and
                ' together the pair nets to zero.
                Comm = Comm & ";Insert Into Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,BarCode,Qty,SType,BType,EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)Values("
                Comm = Comm & "'" & Val(FSessId) & "' "
                Comm = Comm & ",'" & SqlStr(TxtPartyCode.Text) & "' "
                Comm = Comm & ", '" & ChallanNo & "'"
                Comm = Comm & ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
                Comm = Comm & ",'" & SoldBy & "'"
                Comm = Comm & ",'" & SqlStr(UCase(Trim(GridData.Cell(rw, 2).Text))) & "'"
                Comm = Comm & ",'" & SqlStr(UCase(GridData.Cell(rw, 3).Text)) & "'"
                Comm = Comm & ",'" & SqlStr(UCase(GridData.Cell(rw, 1).Text)) & "'"
                Comm = Comm & ",'" & -(GridData.Cell(rw, 7).DoubleValue) & "'"
                Comm = Comm & ", '" & UCase("O") & "'"
                Comm = Comm & ", '" & UCase("CH") & "'"
                Comm = Comm & ", '" & UCase(SoldBy) & "'"
                Comm = Comm & ", '" & SqlStr(UCase(Strings.Left(TxtPartyCode.Text, 50))) & "'"
                Comm = Comm & ", '" & Val(UserId) & "'"
                Comm = Comm & ", '" & Trim("v25.01.001") & "'"
                Comm = Comm & ",'" & SqlStr(txtRemarks.Text) & "'"
                Comm = Comm & ",'Y'"
                Comm = Comm & ",'CH','" & SqlStr(UCase(Trim(GridData.Cell(rw, 15).Text))) & "')"
            Next
            ' The header is appended after all line rows. It stores ChallanFor as uType, the
            ' totals as typed into their text boxes, and TotalQty through Val, so non-numeric text
            ' becomes 0.
            Comm = Comm & "; Insert Into TrnChallanMain(ChallanNo,ScNo,ChallanBy,FType,ChallanDate,RefNo,ChallanTo,RndOff,TotalAmount,TaxAmount,NetPayable,ActiveStatus,Remarks,FSessId,PartyName,TotalQty,ChallanFor,UserID,UserName,Version,Status,PartyAdd,ContactNo)values("
            Comm = Comm & " '" & ChallanNo & "' " & ",'" & SrNo & "','" & SoldBy & "'"
            Comm = Comm & ",'" & FType & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
            Comm = Comm & ",'" & SqlStr(txtRefNo.Text) & "'"
            Comm = Comm & ", '" & SqlStr(TxtPartyCode.Text) & "'"
            Comm = Comm & ",'" & SqlStr(txtRndOff.Text) & "'"
            Comm = Comm & ",'" & SqlStr(txtTotalAmt.Text) & "','" & SqlStr(txtTax.Text) & "'"
            Comm = Comm & ",'" & SqlStr(TxtNetPayable.Text) & "'"
            Comm = Comm & ",'Y'"
            Comm = Comm & ",'" & SqlStr(Trim(txtRemarks.Text)) & "'"
            Comm = Comm & ", '" & Val(FSessId) & "'"
            Comm = Comm & ", '" & SqlStr(Trim(PartyNm)) & "'"
            Comm = Comm & ", '" & Val(TxtTotalQty.Text) & "'"
            Comm = Comm & ", '" & Trim(uType) & "'"
            Comm = Comm & ", '" & Val(UserId) & "'"
            Comm = Comm & ", '" & Trim(LoginUserNm) & "'"
            Comm = Comm & ", '" & Trim("v25.01.001") & "'"
            Comm = Comm & ",'C','" & SqlStr(Trim(TxtAddress.Text)) & "','" & SqlStr(Trim(TxtContactNo.Text)) & "')"

            ' The whole batch goes through Add_SqlTransaction and then a single FireQuery call,
            ' with no separate call per row.
            Comm = Add_SqlTransaction(Comm)

            MyWs.FireQuery(Comm, DsnName, UserName, Passw)
            MsgBox("Challan has been generated Successfully & Challan No.: " & ChallanNo, MsgBoxStyle.Information, "Ganerated!!!")
            If MsgBox("Do you want to Print Challan?", MsgBoxStyle.YesNo, "Print Challan!!!") = MsgBoxResult.Yes Then
                ' Printing has its own Try, so a print failure only reports the error and never
                ' reaches the outer Catch that deletes the saved challan.
                Try
                    Call Print_Challan(ChallanNo, 0)
                Catch exx As Exception
                    MsgBox(exx.Message)
                    MsgBox("Error in Print Preview!!!", MsgBoxStyle.Critical, "Not Print!!!")

                End Try
            End If
            ' Advances SrNo and ChallanNo for the next entry once this challan is stored.
            Generate_MaxChallanNo()

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Cleanup removes anything stored under this ChallanNo and FSessId from the header,
            ' detail and stock tables. Stock rows are matched on RefNo, which the inserts set to
            ' ChallanNo.
            Comm = "Delete From TrnChallanMain Where ChallanNo='" & ChallanNo & "' And FSessId='" & Val(FSessId) & "'"
            Comm = Comm & " ;Delete From TrnChallanDetail Where ChallanNo='" & ChallanNo & "' And FSessId='" & Val(FSessId) & "'"
            Comm = Comm & " ;Delete From Im_CurrentStock Where RefNo='" & ChallanNo & "' And FSessId='" & Val(FSessId) & "'"

            MyWs.FireQuery(Comm, DsnName, UserName, Passw)
            MsgBox("Challan Not Saved.", MsgBoxStyle.Critical, "Not Generated!!!")
            Clear()
        End Try
        ' Runs on both paths, so after a failure the form is cleared a second time.
        Clear()
    End Sub

    Private Sub Clear()
        ' Only text boxes placed directly on PnlBorder are emptied. Combos and controls nested
        ' inside other containers keep their values.
        For Each ctrl As Control In PnlBorder.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
        Next
        Clear_GridRows(GridData, 1, False)

        ' Resets to the customer type before Set_ChallanType runs, so the name text box is shown
        ' again after each clear.
        CmbChallanFor.SelectedValue = "C"
        dtpBillDate.Value = Format(ServerDate, "dd-MMM-yyyy")

        Generate_MaxChallanNo()
        Set_ChallanType()
        CmbChallanFor.Focus()
    End Sub

    Private Sub cmbParty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.LostFocus
        ' Party fields are copied only when MyFlag is 1. The address and contact number are read
        ' after Get_PartyDetail has run for the chosen code.
        If MyFlag = 1 Then
            TxtPartyCode.Text = cmbParty.SelectedValue
            If cmbParty.Enabled = True And Trim(TxtPartyCode.Text) <> "" Then
                Call Get_PartyDetail(Trim(TxtPartyCode.Text))
                TxtAddress.Text = Get_PartyDetail_FullAdd
                TxtContactNo.Text = Get_PartyDetail_MobNo
            End If
        End If
    End Sub

    Private Sub cmbParty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.SelectedIndexChanged
        If MyFlag = 1 Then
            TxtPartyCode.Text = cmbParty.SelectedValue
        End If
    End Sub

    Private Sub cmbParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbParty.KeyDown
        If e.KeyCode = Keys.Enter Then '13
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtSCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPartyCode.KeyDown
        ' Any key pressed in the party code box sends focus to the grid, so the code is filled
        ' only from the combo or the name box.
        GridData.Focus()
    End Sub

    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroup.KeyDown
        If e.KeyCode = Keys.Enter Then '13
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub CmbGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.LostFocus
        ' Runs LoadParty every time focus leaves the group combo, even if the group did not
        ' change.
        LoadParty()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled and the wait cursor stays on until validation and Save_Record
        ' return. Save_Record handles its own exceptions, so the button is always re-enabled.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Check_IsValidateForSave() = True Then
            Save_Record()
        End If
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)
        Dim rws As Int16
        rws = 1
        ' After a row is deleted, the index steps back so the row that moved up is checked. For
        ' example, if rows 2 and 3 both match, row 2 is deleted, the index returns to 2, and the
        ' former row 3 is removed next.
        Do While rws < GridData.Rows
            If Trim(GridData.Cell(rws, ClmNoOffer_).IntegerValue) = OfferUId_ Then
                GridData.Row(rws).Delete()
                rws = rws - 1
            End If
            rws = rws + 1
        Loop
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        Clear()
    End Sub

    Private Sub CmbChallanFor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbChallanFor.KeyDown
        If e.KeyCode = Keys.Enter Then '13
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub CmbChallanFor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbChallanFor.LostFocus
        Set_ChallanType()
    End Sub

    Private Sub Set_ChallanType()
        ' "C" hides the party combo and disables the group, because a customer name is typed
        ' instead. Any other value restores the group and party selection.
        If CmbChallanFor.SelectedValue = "C" Then
            CmbGroup.Enabled = False
            cmbParty.Visible = False
            TxtPartyName.Visible = True
            LblParty.Text = "Enter Name"
        Else
            LblParty.Text = "Select Party"
            CmbGroup.Enabled = True
            cmbParty.Visible = True
            TxtPartyName.Visible = False
        End If
    End Sub

    Private Function Check_IsValidateForSave() As Boolean
        ' An empty party code is rejected with a message that matches the challan type. A net
        ' payable that Val reads as zero or less is also rejected; for example, "0.00" or "abc"
        ' both give 0.
        If TxtPartyCode.Text = "" Then
            If CmbChallanFor.SelectedValue = "C" Then
                MsgBox("Please Enter Customer Name.", MsgBoxStyle.Critical, "..Blank!!")
            Else
                MsgBox("Please Select Party.", MsgBoxStyle.Critical, "..Blank!!")
            End If
            Return False
        ElseIf Val(TxtNetPayable.Text) <= 0 Then
            MsgBox("Please Check Challan Amount.", MsgBoxStyle.Critical, "Zero Amount!!")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub TxtPartyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPartyName.TextChanged
        If CmbChallanFor.SelectedValue = "C" Then
            ' For customer challans the typed name doubles as the party code, which lets the
            ' empty-code checks pass once a name is entered.
            TxtPartyCode.Text = TxtPartyName.Text
        End If
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Rows = 1 means only the fixed row 0 exists, so a data row is added before focus
            ' moves to cell (1,1).
            If GridData.Rows = 1 Then
                GridData.Rows += 1
            End If
            GridData.Cell(1, 1).SetFocus()
        End If
    End Sub

    Private Sub GridData_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridData.KeyPress
        If cl = 3 Then
            e.KeyChar = ""
        End If
    End Sub
End Class
