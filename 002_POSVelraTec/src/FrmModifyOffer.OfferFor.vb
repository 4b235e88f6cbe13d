' Edits the offer screen of a form that builds, shows and saves product offers held in FlexCell
' grids: GrdParentProd lists the products a customer must buy, dtInward lists the free or
' discounted products, and GrdOfferFor lists the states, cities, parties or groups the offer
' applies to. The CmbOfferFor prefix chosen by the user drives Load_OfferFor, which fills
' GrdOfferFor from the matching master table. ChkALL ticks or clears its column.
' Get_SelectedRecordsCode turns the ticked rows into a comma-joined code list. Gen_OfferStr joins
' both product grids into one description text, and cell events keep dependent dtInward cells
' locked or filled as values change.
Partial Public Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Save Offer/Offer Parent Product Details"

    '----------GATHER PARENT AND CHILDS PRODUCT INFO FROM GRID AND FOUND IN DESCRIPTION FIELD OF GRID
    Private Sub Gen_OfferStr()
        Dim Offer As String = ""
        Dim ChildFree As String = ""
        Dim Str As String

        Dim ro As Integer
        Dim rw As Integer = 1
        ro = GrdParentProd.Rows - 1
        For rw = rw To ro
            If Trim(GrdParentProd.Cell(rw, 1).Text) <> "" Or Trim(GrdParentProd.Cell(rw, 7).Text) <> "" Then
                ' Each kept row adds "code-quantity" from columns 1 and 7, so rows P1 qty 2 and P2
                ' qty 1 give "P1-2,P2-1,".
                Offer = Offer & Trim(GrdParentProd.Cell(rw, 1).Text) & "-" & GrdParentProd.Cell(rw, 7).DoubleValue
                If (Trim(Offer) <> "") Then
                    Offer = Offer & ","c
                End If
            End If
        Next
        Offer = Offer.Substring(0, Len(Offer) - 1)
        Dim ro1 As Integer
        Dim rw1 As Integer = 1
        ro1 = dtInward.Rows - 1
        For rw1 = rw1 To ro1
            If Trim(dtInward.Cell(rw1, 1).Text) <> "" Or Trim(dtInward.Cell(rw1, 4).Text) <> "" Or Trim(dtInward.Cell(rw1, 10).Text) <> "" Then
                ' Column 4 only decides whether the row counts; the entry itself is the code from
                ' column 1 and the quantity from column 10.
                ChildFree = ChildFree & Trim(dtInward.Cell(rw1, 1).Text) & "-" & dtInward.Cell(rw1, 10).DoubleValue
                If (Trim(ChildFree) <> "") Then
                    ChildFree = ChildFree & ","c
                End If
            End If
        Next
        Dim ro2 As Integer
        Dim rw2 As Integer = 1
        ro2 = dtInward.Rows - 1
        For rw2 = rw2 To ro2
            ' A second pass is needed because the full ChildFree list must exist before any row
            ' gets the text. After the first qualifying row removes the trailing comma, EndsWith
            ' is false for the rest.
            If Trim(dtInward.Cell(rw2, 1).Text) <> "" Or Trim(dtInward.Cell(rw2, 4).Text) <> "" Or Trim(dtInward.Cell(rw2, 10).Text) <> "" Then
                If ChildFree.EndsWith(",") Then
                    ChildFree = ChildFree.Substring(0, Len(ChildFree) - 1)
                End If
                ' With the figures above and one free row C1 qty 1 this gives "*Your Offer is
                ' P1-2,P2-1 Pe C1-1 Free*". The same text is written to column 13 of every
                ' non-empty free-product row.
                Str = "*Your Offer is " & Offer & " Pe " & ChildFree & " Free*"
                dtInward.Cell(rw2, 13).Text = Str

            End If
        Next
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled and the wait cursor stays on until Save_Record returns, so a
        ' second click cannot start a second save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Save_Record()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    Sub Clear_ProdDtl()
        Dim CT As Control
        For Each CT In pnlControls.Controls
            If TypeOf (CT) Is TextBox Then
                ' Only text boxes with TabIndex 1 to 17 on pnlControls are reset, so other inputs
                ' on the panel keep their values. AccessibleDescription is cleared with the text
                ' because it holds a value tied to the entry.
                If (CT.TabIndex >= 1 And CT.TabIndex <= 17) Then
                    CT.Text = ""
                    CT.AccessibleDescription = ""
                End If
            End If
        Next
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        BtnAdd.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Add_ParentProduct()
        BtnAdd.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        BtnReset.Enabled = False
        Clear_ProdDtl()
        BtnReset.Enabled = True
    End Sub
    '---------Not Change Cell Type In Free Product GRID
    Private Sub dtInward_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtInward.KeyPress
        ' Setting KeyChar to Chr(0) drops the keystroke, so these columns cannot be typed into.
        If cl = 2 Or cl = 5 Or cl = 7 Or cl = 8 Or cl = 9 Or cl = 11 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub dtInward_CellChanging(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangingEventArgs) Handles dtInward.CellChanging
        If cl = 10 Then
            ' Column 12 follows the numeric value of column 10. Val turns blank or non-numeric
            ' text into 0.
            dtInward.Cell(dtInward.ActiveCell.Row, 12).Text = Val(dtInward.Cell(dtInward.ActiveCell.Row, cl).Text)
        ElseIf cl = 11 Then
            ' "N" in column 11 locks column 12. Any other value leaves it editable.
            If dtInward.Cell(dtInward.ActiveCell.Row, 11).Text = "N" Then
                dtInward.Cell(dtInward.ActiveCell.Row, 12).Locked = True
            Else
                dtInward.Cell(dtInward.ActiveCell.Row, 12).Locked = False
            End If
        ElseIf cl = 5 Then
            ' Column 6 can be edited only when column 5 reads "Free Product".
            If dtInward.Cell(dtInward.ActiveCell.Row, 5).Text = "Free Product" Then
                dtInward.Cell(dtInward.ActiveCell.Row, 6).Locked = False
            Else
                dtInward.Cell(dtInward.ActiveCell.Row, 6).Locked = True
            End If
        End If
    End Sub
#End Region

    Private Sub cmbOfferType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOfferType.SelectedIndexChanged, cmbOfferType.Leave
        Set_OfferTypeStatus()
    End Sub
    Private Sub Set_OfferTypeStatus()
        ' Runs only when MyFlag is 1. Offer type value 2 greys out the date range, and any other
        ' value enables it.
        If MyFlag = 1 Then
            If (cmbOfferType.SelectedValue = 2) Then
                dtpOfferFrom.Enabled = False
                dtpOfferTo.Enabled = False
                LblFrom.Enabled = False
                LblTo.Enabled = False
            Else
                dtpOfferFrom.Enabled = True
                dtpOfferTo.Enabled = True
                LblFrom.Enabled = True
                LblTo.Enabled = True
            End If
        End If
    End Sub

    Private Sub Load_OfferGridProperty()
        With GrdOfferFor
            .Cols = 4
            ' Keeps at least the header row and one data row, so the Cell(1, 1) focus call in
            ' CmbOfferFor_KeyDown has a row to reach.
            If .Rows < 2 Then .Rows = 2
            .Cell(0, 0).Text = "S.No."
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Code"
            .Cell(0, 3).Text = "Name"

            '----------Set Columns Width
            .Column(0).Width = 40
            .Column(1).Width = 40
            ' Width 0 hides the code column, but Get_SelectedRecordsCode still reads it.
            .Column(2).Width = 0
            .Column(3).Width = 160

            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox

            '-----------Set Lock property
            .Column(2).Locked = True
            .Column(3).Locked = True
        End With
    End Sub

    Private Sub CmbOfferFor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbOfferFor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Prefix "A" needs no list, so Enter moves to the next control. Otherwise focus goes
            ' to the first checkbox in the list.
            If Trim(UCase(CmbOfferFor.SelectedValue)) = "A" Then
                SendKeys.Send("{Tab}")
            Else
                GrdOfferFor.Focus()
                GrdOfferFor.Cell(1, 1).SetFocus()
            End If
        End If
    End Sub


    Private Sub Fill_OfferForCombo()
        Dim Tmp_DT As New DataTable
        Dim Temp_Ds As New DataSet
        ' Only rows with IsFor='O' load here. Their Prefix values (A, S, C, P, G) are what
        ' Load_OfferFor tests.
        Dim Str As String = "Select * From M_OfferType Where ActiveStatus='Y' And IsFor='O'"
        Try
            MyWs.RetrData(Temp_Ds, "Offer", Str, DsnName, UserName, Passw)
            If Temp_Ds.Tables("Offer").Rows.Count > 0 Then
                Me.CmbOfferFor.DataSource = Temp_Ds.Tables("Offer")
                Me.CmbOfferFor.DisplayMember = "OfferType"
                Me.CmbOfferFor.ValueMember = "Prefix"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_ManageStockCombo()
        Dim Tmp_DT As New DataTable
        Dim Temp_Ds As New DataSet
        ' Same lookup as Fill_OfferForCombo, filtered to IsFor='M'. The "I" prefix checked in
        ' CmbMngStock_LostFocus comes from this list.
        Dim Str As String = "Select * From M_OfferType Where ActiveStatus='Y' And IsFor='M'"
        Try
            MyWs.RetrData(Temp_Ds, "Offer", Str, DsnName, UserName, Passw)
            If Temp_Ds.Tables("Offer").Rows.Count > 0 Then
                Me.CmbMngStock.DataSource = Temp_Ds.Tables("Offer")
                Me.CmbMngStock.DisplayMember = "OfferType"
                Me.CmbMngStock.ValueMember = "Prefix"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Load_OfferFor()
        Me.GrdOfferFor.Visible = False
        Dim Str As Object = ""
        Dim Str1 As Object = ""
        Dim Str2 As String = ""
        Dim ds As New DataSet
        ChkALL.Checked = False
        Try
            If Trim(UCase(CmbOfferFor.SelectedValue)) = "A" Then
                Exit Sub
            ElseIf CmbOfferFor.Items.Count = 0 Then
                Exit Sub
            ElseIf Trim(UCase(CmbOfferFor.SelectedValue)) = "S" Then
                Str = "Select 0 as 'Select',StateCode as Code,StateName as Name From M_StateDivMaster Where ActiveStatus='Y' And StateCode>0 Order By StateName"
            ElseIf Trim(UCase(CmbOfferFor.SelectedValue)) = "C" Then
                Str = "Select 0 as 'Select',CityCode as Code,CityName as Name From M_CityStateMaster Where ActiveStatus='Y' Order By CityName"
            ElseIf Trim(UCase(CmbOfferFor.SelectedValue)) = "P" Then
                Str = "Select 0 as 'Select',PartyCode as Code,PartyName + ' - ' + PartyCode as Name From M_LedgerMaster Where ActiveStatus='Y' AND GroupId In (Select GroupId From M_GroupMaster Where ActiveStatus='Y' And InvLogin='Y')"
            ElseIf Trim(UCase(CmbOfferFor.SelectedValue)) = "G" Then
                Str = "Select 0 as 'Select',GroupId,GroupName From M_GroupMaster Where ActiveStatus='Y' And InvLogin='Y'"
            End If
            If Str = "" Then Exit Sub
            If ds.Tables.Contains("LoadOffer") = True Then
                ds.Tables("LoadOffer").Clear()
            End If
            MyWs.RetrData(ds, "LoadOffer", Str, DsnName, UserName, Passw)

            If ds.Tables("LoadOffer").Rows.Count = 0 Then
                ' An empty result binds the shared blank table, so the grid still shows its column
                ' layout.
                Me.GrdOfferFor.DataSource = Mstr_DS.Tables("Tbl_BlankTbl")
            Else
                Me.GrdOfferFor.DataSource = ds.Tables("LoadOffer")
                ChkALL.Checked = True
            End If
            Me.LblTotalRcrd.Text = "Total Record(s): " & GrdOfferFor.Rows - 2
            Load_OfferGridProperty()
            ChkALL.Checked = False
            ' Locking the final row's checkbox stops ChkALL-independent ticking of that row.
            GrdOfferFor.Cell(GrdOfferFor.Rows - 1, 1).Locked = True
            Me.GrdOfferFor.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ChkALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkALL.CheckedChanged
        ' Cells take 1 when ChkALL is checked and 0 otherwise, matching the "1" test in
        ' Get_SelectedRecordsCode.
        Dim flg As Short = 0
        If ChkALL.Checked = True Then
            flg = 1
        End If
        Dim i As Short
        For i = 1 To GrdOfferFor.Rows - 1
            GrdOfferFor.Cell(i, 1).Text = flg
        Next
    End Sub

    Private Sub GrdOfferFor_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOfferFor.VisibleChanged
        ' ChkALL is shown only while there is a list to tick.
        ChkALL.Visible = GrdOfferFor.Visible
    End Sub

    Private Sub CmbOfferFor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOfferFor.LostFocus
        If Trim(UCase(CmbOfferFor.SelectedValue)) = "A" Then
            Me.GrdOfferFor.Visible = False
        Else
            ' The list is queried again every time the combo loses focus, so earlier ticks are
            ' discarded.
            Load_OfferFor()
            Me.GrdOfferFor.Visible = True
        End If
    End Sub

    Private Sub CmbOfferFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOfferFor.SelectedIndexChanged
        ' Only visibility changes here. The list itself is reloaded when the combo loses focus.
        If (MyFlag >= 1) Then
            If Trim(UCase(CmbOfferFor.SelectedValue)) = "A" Then
                Me.GrdOfferFor.Visible = False
            Else
                Me.GrdOfferFor.Visible = True
            End If
        End If
    End Sub
    Private Sub cmbBatch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBatch.GotFocus
        ' cmbBatch and GrdOfferFor overlap, so whichever one has focus is brought to the front.
        Me.cmbBatch.BringToFront()
    End Sub

    Private Sub GrdOfferFor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOfferFor.GotFocus
        Me.GrdOfferFor.BringToFront()
    End Sub

    Private Sub cmbBatch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBatch.LostFocus
        Me.GrdOfferFor.BringToFront()
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        Dim Str1 As Object = ""
        Dim Str2 As String = ""
        Dim rw As Short
        ' Uses the same join as Get_SelectedRecordsCode and shows the result in a message box.
        For rw = 1 To GrdOfferFor.Rows - 1
            If GrdOfferFor.Cell(rw, 1).Text = "1" Then
                Str2 = GrdOfferFor.Cell(rw, 2).Text
                If Str1 = "" Then
                    Str1 = Str2

                Else
                    Str1 = Str1 & "," & Str2

                End If
            End If

        Next
        MsgBox(Str1)
    End Sub

    Private Function Get_SelectedRecordsCode() As String
        Dim Sel As Object = ""
        Dim Str As String = ""
        Dim rw As Short
        ' If the rows with codes 3 and 7 are ticked, the result is "3,7". If none are ticked, it
        ' is an empty string.
        For rw = 1 To GrdOfferFor.Rows - 1
            If GrdOfferFor.Cell(rw, 1).Text = "1" Then
                Str = GrdOfferFor.Cell(rw, 2).Text
                If Sel = "" Then
                    Sel = Str
                Else
                    Sel = Sel & "," & Str
                End If
            End If
        Next
        Get_SelectedRecordsCode = Sel
    End Function

    Private Sub CmbMngStock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbMngStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub GrdOfferFor_CellChanging(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangingEventArgs) Handles GrdOfferFor.CellChanging
        Dim r As Short = GrdOfferFor.ActiveCell.Row
        ' The tooltip shows the name in column 3 of the active row, since the grid column may be
        ' too narrow to show it fully.
        ToolTip1.SetToolTip(GrdOfferFor, GrdOfferFor.Cell(r, 3).Text)
    End Sub

    Private Sub GrdOfferFor_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GrdOfferFor.RowColChange
        Dim r As Short = GrdOfferFor.ActiveCell.Row
        ToolTip1.SetToolTip(GrdOfferFor, GrdOfferFor.Cell(r, 3).Text)
    End Sub


    Private Sub CmbMngStock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMngStock.LostFocus
        ' Column 15 of dtInward is shown only for the stock option with prefix "I". Width 0 hides
        ' it otherwise.
        If Trim(UCase(CmbMngStock.SelectedValue)) = "I" Then
            dtInward.Column(15).Width = 50
        Else
            dtInward.Column(15).Width = 0
        End If
    End Sub

    Private Sub FrmModifyOffer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            txtProdId.Focus()
        End If
    End Sub

    Private Function CheckDuplicate() As Boolean
        Dim str As String = Trim(dtInward.Cell(rw, 1).Text)
        ' Passes the product code, column 1, the grid and a message. When a match is found, the
        ' row is cleared and True is returned. Otherwise the function returns the default False.
        If Check_GridDuplicate_Record(Trim(str), 1, dtInward, "Product Already Exists!!!") = True Then
            Clear_GridRows(dtInward, 0, True)
            CheckDuplicate = True
            Exit Function
        End If

    End Function

End Class
