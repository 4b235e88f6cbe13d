' Puts the MDI parent's search grid into modify mode: the row the user picks in GridData is copied
' into the editable controls of the active child form. Active_ModifyMode pairs each control inside
' the child's panels with a grid column by comparing the control's Tag with the column header
' text, and fills text boxes, rich text boxes, combos and date pickers from the active row. For
' the barcode master form it first calls Active_ModifyMode_4BarcodeReg, which loads every dataset
' row sharing the selected product into the form's own grid, and then fills the controls the same
' way. Both read shared form state set elsewhere: Obj_ActvFormName_, ActiveFrmName, Mstr_DS,
' ActvFrms_TblNm_ and the active row kept in Grid_ActvRw. A grid click or the Enter key starts the
' load, and the other handlers keep the row counter, tooltips, search box and child-form menu
' items in step.
Imports System.Runtime
Imports System.Security
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports Microsoft.Office.Interop

Partial Public Class FrmMDINew
    Inherits DevComponents.DotNetBar.Office2007Form

#Region " Common Field & Property Declarations... "

#End Region

#Region " Private Sub Active_ModifyMode_4BarcodeReg() "

    ''' <summary>
    ''' Loads the barcode rows of the product selected in GridData into the first FlexCell grid
    ''' found in the active form's panels, and locks the product name and barcode boxes. Returns
    ''' True on success, and False when the active form is not the barcode master, when no active
    ''' form is set, or after an exception has been shown to the user.
    ''' </summary>
    Private Function Active_ModifyMode_4BarcodeReg() As Boolean
        Dim ErrDesc_ As String

        Dim CTRL_FLD As System.Windows.Forms.Control
        Dim Obj_OverAllCtrl As System.Windows.Forms.Control
        Dim GridName As String

        ' The form-name check ignores case and surrounding spaces; any other form leaves at once,
        ' and Exit Function then returns False.
        If LCase(Trim(ActiveFrmName)) = "frmbarcodemaster" Then
            Grid_ActvRw = GridData.ActiveCell.Row
            Dim j As Integer
            ' Each value is also written 22 columns to the right of its own column (its loaded copy,
            ' clear of columns 2 to 23). The rightmost write is RP at column 23 plus 22, which is
            ' column 45, so the grid needs at least 46 columns.
            j = 22

            ' Row 0 is the header row, so an active header cell is treated as the first data row.
            If Grid_ActvRw = 0 Then Grid_ActvRw = 1
            Try
                ' Return 0 converts to False; the cursor has not been changed yet, so nothing
                ' needs restoring.
                If Obj_ActvFormName_ Is Nothing Then Return 0
                Cursor = Cursors.WaitCursor

                Dim CntQty As Integer
                Dim col As Integer = 0
                Dim CC As Short = 0
                Dim rw As Integer = 0

                CntQty = 0
                ' Only controls placed directly inside top-level panels are scanned; controls on
                ' the form itself, or nested deeper, are not touched.
                For Each CTRL_FLD In Obj_ActvFormName_.Controls
                    If TypeOf CTRL_FLD Is Panel Then
                        For Each Obj_OverAllCtrl In CTRL_FLD.Controls
                            If TypeOf Obj_OverAllCtrl Is TextBox Then
                                Dim Obj_CurTxtBox As TextBox = Obj_OverAllCtrl
                                ' Names are compared in lower case, so the designer casing of
                                ' these two boxes does not matter; other text boxes reached before
                                ' the grid are enabled for editing.
                                If LCase(Obj_CurTxtBox.Name) = "txtprodname" Or LCase(Obj_CurTxtBox.Name) = "txtbarcode" Then
                                    Obj_CurTxtBox.Enabled = False
                                Else
                                    Obj_CurTxtBox.Enabled = True
                                End If
                            ElseIf TypeOf Obj_OverAllCtrl Is FlexCell.Grid Then
                                Dim Grd As FlexCell.Grid = Obj_OverAllCtrl
                                Dim dtr As DataRow

                                ' Rows = 2 leaves the header plus one empty data row, discarding
                                ' rows from any earlier load before filling.
                                Grd.Rows = 2

                                ' The product id comes from column 5 of the selected search row
                                ' and is quoted into a DataTable filter expression; this first
                                ' pass only counts the matching rows.
                                For Each dtr In Mstr_DS.Tables(ActvFrms_TblNm_).Select("ProdId='" & GridData.Cell(Grid_ActvRw, 5).Text & "'")
                                    '-- for counting no of rows to add for grid--
                                    CntQty = CntQty + 1
                                Next

                                ' The second pass over the same filter fills grid row rw + 1 for
                                ' each match. Column 1 is set to 0 and columns 2 to 23 take the
                                ' fields in the fixed order below, so that order must match the
                                ' grid's column layout.
                                For Each dtr In Mstr_DS.Tables(ActvFrms_TblNm_).Select("ProdId='" & GridData.Cell(Grid_ActvRw, 5).Text & "'")
                                    GridName = LCase(Trim(Grd.Cell(0, col).Text))
                                    CC = 1
                                    Grd.Cell(rw + 1, CC).Text = 0
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("ProdId")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("ProductName")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("PRate")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("MRP")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("DP")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BType")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BarcodeType")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BCode")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BarCode")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("Remarks")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("ActiveStatus")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("AStatus")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("IsExpired")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("MfgDate")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("ExpDate")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BID")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("DP1")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BatchNo")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("BV")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("CV")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("PV")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)
                                    CC = CC + 1
                                    Grd.Cell(rw + 1, CC).Text = dtr.Item("RP")
                                    Grd.Cell(rw + 1, CC + j).Text = Trim(Grd.Cell(rw + 1, CC).Text)

                                    ' One grid row is added after each filled row, so while the
                                    ' loop runs there is always a spare blank row below the last
                                    ' filled one.
                                    rw = rw + 1
                                    Grd.Rows = Grd.Rows + 1
                                Next

                                ' When both passes matched the same rows, rw equals CntQty and the
                                ' spare row is dropped. Example: three matches grow Rows from 2 to
                                ' 5, and this brings it back to 4, the header plus three rows;
                                ' with no match Rows goes from 2 to 1, the header only.
                                If rw >= CntQty Then
                                    Grd.Rows = Grd.Rows - 1
                                End If
                                ' Only the first grid found is filled. The jump leaves both loops,
                                ' so panel controls after that grid, and all later panels, keep
                                ' their previous Enabled state.
                                GoTo Done_Loops
                            End If
                        Next
                    End If
                Next
Done_Loops:
                Me.Cursor = Cursors.Default
                Return True
            Catch ex As Exception
                ErrDesc_ = ex.Message
                MsgBox("AcvMdyMd4BrcdRg: " & ErrDesc_)
                Me.Cursor = Cursors.Default
                ' Exit Function returns False here, which makes Active_ModifyMode stop before
                ' filling any control.
                Exit Function
            End Try
        Else
            Exit Function
        End If
    End Function

#End Region

#Region " Private Function - Active_ModifyMode(·)"

    ''' <summary>
    ''' Copies the active row of GridData into the active form's controls so the record can be
    ''' edited, keeping IsModify_ActiveForm True while it does. Passing True for
    ''' Default_SetPnlVisFls skips focusing the display field and lets the child's AccessibleName
    ''' hide the search panel. Returns False only when the barcode load fails or there is no usable
    ''' row, otherwise True.
    ''' </summary>
    Public Function Active_ModifyMode(Optional ByVal Default_SetPnlVisFls As Boolean = False) As Boolean
        Dim CTRL_FLD As System.Windows.Forms.Control
        Dim Obj_OverAllCtrl As System.Windows.Forms.Control
        Dim ErrDesc_ As String

        Grid_ActvRw = GridData.ActiveCell.Row
        If Grid_ActvRw = 0 Then Grid_ActvRw = 1
        Try
            If LCase(Trim(ActiveFrmName)) = "frmbarcodemaster" Then
                If Active_ModifyMode_4BarcodeReg() = True Then
                Else
                    Return 0
                End If
            Else

                ' And binds tighter than Or, so this leaves when no form is active, or when column
                ' 1 holds no non-zero number and the active column's cell is blank.
                If Obj_ActvFormName_ Is Nothing Or Val(GridData.Cell(Grid_ActvRw, 1).Text) = 0 And Trim(GridData.Cell(Grid_ActvRw, Grid_ActvClm).Text) = "" Then Return 0
            End If
            Cursor = Cursors.WaitCursor
            Dim k As Integer
            k = 0
            For Each CTRL_FLD In Obj_ActvFormName_.Controls
                ' The flag stays True through the whole load and is reset after End Try, whether
                ' the load succeeds, fails or stops on an "all" cell.
                IsModify_ActiveForm = True
                If TypeOf CTRL_FLD Is Windows.Forms.Panel Then
                    For Each Obj_OverAllCtrl In CTRL_FLD.Controls
                        ' With only the header and one data row, row 1 is used whatever the active
                        ' row is.
                        If GridData.Rows = 2 Then Grid_ActvRw = 1
                        If IsDBNull(LCase(GridData.Cell(Grid_ActvRw, k).Text)) Then GridData.Cell(Grid_ActvRw, k).Text = ""
                        If TypeOf Obj_OverAllCtrl Is System.Windows.Forms.Button Then
                            For k = 1 To GridData.Cols - 1
                                ' A Save button is relabelled Modify, since the form now edits an
                                ' existing record, except when LoadCmb is "TRN".
                                If Obj_OverAllCtrl.Text = "&Save " And UCase(Trim(LoadCmb)) <> "TRN" Then Obj_OverAllCtrl.Text = "&Modify"
                            Next

                        ElseIf TypeOf Obj_OverAllCtrl Is System.Windows.Forms.TextBox Or TypeOf Obj_OverAllCtrl Is System.Windows.Forms.RichTextBox Then
                            For k = 1 To GridData.Cols - 1
                                ' A cell reading "all" anywhere in the row aborts the whole load
                                ' through Exit Try: later controls, the form focus and the panel
                                ' step are skipped, but the flag and cursor are still reset and
                                ' True is returned.
                                If LCase(Trim(GridData.Cell(Grid_ActvRw, k).Text)) = "all" Then Exit Try
                                ' A control is bound to a column when its Tag equals that column's
                                ' header text in row 0, compared without case; controls whose Tag
                                ' matches no header keep their contents.
                                If LCase(Obj_OverAllCtrl.Tag) = LCase(GridData.Cell(0, k).Text) Then
                                    If UCase(Trim(LoadCmb)) = "TRN" Then
                                        ' In TRN mode one pair of fields keeps its current text:
                                        ' the party name and code boxes when GrpId_TempActive is
                                        ' 5, otherwise the supplier name and code boxes.
                                        If (GrpId_TempActive = 5 And (Obj_OverAllCtrl.Name.ToLower() = "txtpartyname" Or Obj_OverAllCtrl.Name.ToLower() = "txtpartycode")) Then
                                        ElseIf (GrpId_TempActive <> 5 And (Obj_OverAllCtrl.Name.ToLower() = "txtsuppliername" Or Obj_OverAllCtrl.Name.ToLower() = "txtsuppcode")) Then
                                        Else
                                            Obj_OverAllCtrl.Text = GridData.Cell(Grid_ActvRw, k).Text
                                        End If
                                    Else
                                        Obj_OverAllCtrl.Text = GridData.Cell(Grid_ActvRw, k).Text
                                    End If
                                    ' AccessibleDescription keeps a copy of the text the box holds
                                    ' after this step, including the kept text of the fields
                                    ' skipped in TRN mode.
                                    Obj_OverAllCtrl.AccessibleDescription = Obj_OverAllCtrl.Text
                                    If TypeOf Obj_OverAllCtrl Is System.Windows.Forms.RichTextBox Then
                                        Dim Obj_CurRichTextBox As RichTextBox = Obj_OverAllCtrl
                                        ' The cell text is assigned as RTF markup, so it must be
                                        ' valid RTF; otherwise RichTextBox raises an
                                        ' ArgumentException and the load ends in the Catch below.
                                        Obj_CurRichTextBox.Rtf = Obj_OverAllCtrl.Text
                                    End If
                                End If
                                ' The control whose Tag names the form's display field gets its
                                ' text selected and the focus, so typing replaces it; a call with
                                ' Default_SetPnlVisFls True leaves the focus alone.
                                If Obj_OverAllCtrl.Tag = ActvFrms_DisFld_ And Not Default_SetPnlVisFls Then
                                    Dim Obj_CurTxtBox As TextBox = Obj_OverAllCtrl
                                    Obj_CurTxtBox.SelectAll()
                                    Obj_CurTxtBox.Focus()
                                End If
                            Next

                        ElseIf TypeOf Obj_OverAllCtrl Is System.Windows.Forms.ComboBox Then
                            For k = 1 To GridData.Cols - 1
                                If LCase(Obj_OverAllCtrl.Tag) = LCase(GridData.Cell(0, k).Text) Then
                                    Obj_OverAllCtrl.Text = GridData.Cell(Grid_ActvRw, k).Text
                                    ' The exact type name is checked, so controls derived from
                                    ' ComboBox get their Text set but skip the value selection
                                    ' below.
                                    If Obj_OverAllCtrl.GetType.Name = "ComboBox" Then
                                        Dim CurentObj_UpdCmb As ComboBox = Obj_OverAllCtrl
                                        If IsNothing(LCase(GridData.Cell(Grid_ActvRw, k).Text)) Then GridData.Cell(Grid_ActvRw, k).Text = ""
                                        ' Text is set first, then SelectedValue is set from the
                                        ' same cell so a bound combo selects by value. The
                                        ' description records the text that is then displayed.
                                        ' Mono compares the key without converting it to the value
                                        ' column's type: the cell's text is converted first.
                                        Dim Key_ As Object = GridData.Cell(Grid_ActvRw, k).Text
                                        ' For a combo that has items and a ValueMember, the
                                        ' descriptor of that member is looked up on the first
                                        ' item, ignoring case; with a DataTable source the item is
                                        ' a DataRowView and the descriptor is the column.
                                        Dim KeyProp_ = If(CurentObj_UpdCmb.Items.Count > 0 And CurentObj_UpdCmb.ValueMember <> "", ComponentModel.TypeDescriptor.GetProperties(CurentObj_UpdCmb.Items(0)).Find(CurentObj_UpdCmb.ValueMember, True), Nothing)
                                        ' Only numeric text is converted: with an Integer value
                                        ' column the cell "7" becomes the Integer 7, and
                                        ' non-numeric text is passed unchanged. Numeric text the
                                        ' target type cannot parse, such as "2.5" for an Integer
                                        ' column, makes ChangeType throw into the Catch.
                                        If KeyProp_ IsNot Nothing AndAlso KeyProp_.PropertyType IsNot GetType(String) AndAlso IsNumeric(Key_) Then Key_ = Convert.ChangeType(Key_, KeyProp_.PropertyType)
                                        CurentObj_UpdCmb.SelectedValue = Key_
                                        Obj_OverAllCtrl.AccessibleDescription = CurentObj_UpdCmb.Text
                                    End If
                                End If
                            Next

                        ElseIf TypeOf Obj_OverAllCtrl Is System.Windows.Forms.DateTimePicker Then
                            Dim CurDTPicker As DateTimePicker
                            For k = 1 To GridData.Cols - 1
                                If LCase(Obj_OverAllCtrl.Tag) = LCase(GridData.Cell(0, k).Text) Then
                                    CurDTPicker = Obj_OverAllCtrl
                                    ' A blank cell keeps the picker's current date. Other text is
                                    ' converted to a date with the current culture; text that is
                                    ' not a date, or a date outside the picker's MinDate to
                                    ' MaxDate range, throws into the Catch.
                                    If Not Trim(GridData.Cell(Grid_ActvRw, k).Text) = "" Then CurDTPicker.Value = GridData.Cell(Grid_ActvRw, k).Text
                                    Obj_OverAllCtrl.AccessibleDescription = Obj_OverAllCtrl.Text
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            ' Focus returns to the child form once every panel has been filled.
            Obj_ActvFormName_.Focus()

            If Default_SetPnlVisFls Then
                Dim ColWidths_Visble_ As String()
                ' The active MDI child's AccessibleName is read as a semicolon-separated list
                ' whose fifth field, index 4, controls the search panel. Example: "80;120;200;Y;N"
                ' splits into five parts, and the trailing "N" hides PnlSearching.
                ColWidths_Visble_ = _
                Me.ActiveMdiChild.AccessibleName.Split(";")

                ' Fewer than five fields, or any value other than N, leaves the panel as it is;
                ' this step never makes the panel visible.
                If ColWidths_Visble_.Length > 4 Then
                    If UCase(Trim(ColWidths_Visble_(4))) = "N" Then
                        PnlSearching.Visible = False
                    End If
                End If
            End If

        Catch ex As Exception
            ErrDesc_ = ex.Message
            ' Errors are shown in a message box with a prefix naming the routine, not raised to
            ' the caller.
            MsgBox("AcvMdyMd: " & ErrDesc_)
        End Try
        IsModify_ActiveForm = False
        Cursor = Cursors.Default
        ' 1 converts to True, which is also what the caller gets after an "all" cell or after an
        ' error shown above.
        Return 1
    End Function
#End Region

#Region " Grid Events"

    Private Sub GridData_CellChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridData.CellChange

    End Sub

    Private Sub GridData_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.Click
        ' A grid holding only its header row has no record to load, so the focus moves to the
        ' search type box instead.
        If GridData.Rows = 1 And GridData.Cell(1, 2).Text = "" Then
            CmbSearchType.Focus()
            Exit Sub
        End If
        ' 0 converts to False for Default_SetPnlVisFls, so the display field gets the focus and
        ' the search panel is not hidden.
        Active_ModifyMode(0)
    End Sub

    Private Sub GridData_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridData.KeyDown
        ' Key code 13 is Enter, which gives the keyboard the same load as a click.
        If e.KeyCode = 13 Then Active_ModifyMode(0)
    End Sub

    Private Sub PnlSearching_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlSearching.Paint
        ' Load_GridProperty runs on every repaint of the search panel, not just once.
        Load_GridProperty()
    End Sub
#End Region

    Private Sub StateMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateMasterToolStripMenuItem.Click
        ' Each of these menu items shows a form's default instance as a child of this MDI window.
        FrmStateMaster.MdiParent = Me

        FrmStateMaster.Show()
    End Sub

    Private Sub CategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryMasterToolStripMenuItem.Click
        FrmBankMaster.MdiParent = Me
        FrmBankMaster.Show()
    End Sub

    Private Sub SubCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubCategoryMasterToolStripMenuItem.Click
        FrmCompBankersMaster.MdiParent = Me
        FrmCompBankersMaster.Show()
    End Sub

    Private Sub ProductMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductMasterToolStripMenuItem.Click
        FrmTransportMaster.MdiParent = Me
        FrmTransportMaster.Show()
    End Sub

#Region " Public Function - Load_GridProperty() & SetGrid_Prop() "
    Private Sub GridData_MouseHover(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GridData.MouseHover
        Grid_ActvRw = GridData.ActiveCell.Row
        ' The tooltip shows the active row's text in column GridActv_DataClm_, not the text of the
        ' row under the pointer.
        ToolTip1.SetToolTip(GridData, GridData.Cell(Grid_ActvRw, GridActv_DataClm_).Text)
    End Sub

    Private Sub GridData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GridData.RowColChange
        Grid_ActvRw = GridData.ActiveCell.Row
        Grid_ActvClm = GridData.ActiveCell.Col
        ' This check reads the label's old text before it is replaced; Val takes the leading
        ' number, so "3 of 10" gives 3.
        If Val(LblTRecords.Text) < 0 Then
            LblTRecords.Text = 0
        Else
            ' Rows - 1 leaves out the header row: active row 3 in a grid of 11 rows reads "3 of
            ' 10".
            LblTRecords.Text = Grid_ActvRw & " of " & GridData.Rows - 1
        End If
        ToolTip1.SetToolTip(GridData, GridData.Cell(Grid_ActvRw, GridActv_DataClm_).Text)
    End Sub
#End Region

    Private Sub CmbSearchType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSearchType.SelectedIndexChanged
        ToolTip1.SetToolTip(CmbSearchType, CmbSearchType.Text)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Application.Exit closes every open form, child forms included, and ends the message
        ' loop.
        Application.Exit()
    End Sub

    Private Sub TxtSearchValue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchValue.GotFocus
        ' Selecting everything on focus lets a new search value replace the old one as soon as the
        ' user types.
        TxtSearchValue.SelectAll()
    End Sub

    Private Sub TxtSearchValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSearchValue.KeyPress
        ' Typed quote, equals, minus, semicolon, percent and backslash characters are swallowed:
        ' marking the key handled stops the character from being inserted into the search text.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then
            e.Handled = True
        End If
    End Sub
    Private Sub NewPartyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPartyToolStripMenuItem.Click
        FrmPartyMaster.MdiParent = Me
        FrmPartyMaster.Show()
    End Sub
End Class
