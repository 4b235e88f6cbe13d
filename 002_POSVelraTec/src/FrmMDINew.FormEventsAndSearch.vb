' Main MDI window of the program: it sets up the session at load, handles global keys, and runs
' the shared search panel for the active child form. Check_OpenForm reads the topmost open form's
' Tag, expected as "LOADCMB;Table;ValueField,DisplayField", into ActvFrms_TblNm_, ActvFrms_ValFld_
' and ActvFrms_DisFld_. Search_Data needs those fields set first; it builds a filter and binds the
' result to GridData. Load_GridProperty then shows only the display column and records it in
' Grid_ActvShwngClm, which the F3 key uses to place focus. The Ctrl+P, W, E and D keys pass
' Top_Record and a save path to Generate_Report.
#Region "Imports"
Imports System.Data.SqlClient
#End Region

Partial Public Class FrmMDINew
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Main Event Fired "
    ''' <summary>
    ''' Process.Kill runs right after Application.Exit, so the process ends even if other forms,
    ''' threads or message loops would keep it alive.
    ''' </summary>
    Private Sub FrmMDINew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Application.Exit()
        System.Diagnostics.Process.GetCurrentProcess().Kill()
    End Sub

    Private Sub FrmMDINew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TmrAutoLogOut.Start()
        TmrCheckForm.Start()
        ' First() throws InvalidOperationException if the form has no MdiClient, so this form must
        ' be an MDI container before it loads.
        AddHandler Me.Controls.OfType(Of MdiClient)().First().ControlRemoved, AddressOf MdiClient_ControlRemoved
        PBarLoading.Width = Me.Width
        Me.Tag = Me.Text
        MDI_Width = Me.Width
        MDI_Height = Me.Height
        ' LblVersion.Tag holds the label's prefix, and the assembly version is appended to it.
        LblVersion.Text = LblVersion.Tag & Trim(My.Application.Info.Version.ToString)
        ToolStrip_ToolBar.Visible = False
        TmrCurrentTime.Start()
        With PnlSearching
            .Visible = False
        End With
        LblCompName.Text = Trim(CompName)
        ' Both panels are placed at fixed offsets from PnlSearching's position, so moving the
        ' search panel in the designer moves them too.
        PnlPleaseWt.Location = New Point(PnlSearching.Location.X - 156, PnlSearching.Location.Y + 550)
        PnlPrintRpt.Location = New Point(PnlSearching.Location.X - 195, PnlSearching.Location.Y + 1)
        DevComponents.DotNetBar.StyleManager.Style = StyleType
        Dim MDblAlertFlg As Boolean = False
        Get_PartyWalletBalance(SoldBy, "A")
        Get_DSNInfo()
        Get_ServerDate()
        Load_ConfigurationInfo()
        ' Load_MasterTables decides the branch. True stops the relogin-message timer, hides its
        ' label and builds the menus. False only starts TmrShwReLgnMsg.
        MDblAlertFlg = Load_MasterTables()
        If MDblAlertFlg = True Then
            TmrShwReLgnMsg.Stop()
            LblReloginSw.Visible = False
            MasteRMenus()
        Else
            TmrShwReLgnMsg.Start()
        End If
        GridData.DataSource = Mstr_DS.Tables("Inv_M_UserMaster")
        Me.CmbSearchType.Focus()
        ' The user-defined code is shown when present. Otherwise the caption and user label fall
        ' back to SoldBy, so a blank code with SoldBy "B1" shows "(B1)".
        Dim PMainCode As String = SoldBy_UserDefnCode
        If Trim(SoldBy_UserDefnCode) = "" Then PMainCode = SoldBy
        If SoldByIsHO = True Then
            Me.Text = Me.Text & " - " & _MenuTitle & " ... " & SoldBy_Name
        Else
            Me.Text = Me.Text & " - " & _MenuTitle & " ...[" & UCase(LoginGroupNm) & "] - " & SoldBy_Name & " - (" & PMainCode & ")"
        End If
        LblUserName.Text = LoginUserNm & " - (" & PMainCode & ")"
        If IsStockiestLogin = True And IsShow_DataStockiestWise = True Then
            LblWelcome.Text = UCase(LblWelcome.Tag & " " & "STORE:")
            LblCompName.Text = SoldBy_Name
            LblUNCption.Text = "STORE:"
        Else
            LblWelcome.Text = UCase(LblWelcome.Tag)
        End If
        Dim YYCode, XXCode As Short
        XXCode = Me.Width : YYCode = Me.Height
        Get_CompanyDetail()
        PnlHeader.BackColor = Color.FromArgb(194, 217, 247)
        Minimum_StockValue_Alert(Trim(SoldBy))
    End Sub

    Private Sub FrmMDINew_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BackColorChanged
        Set_GridColorTheme(GridData, Me.BackColor)
    End Sub

    Private Sub FrmMDINew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' VB compares e.KeyCode with Keys.Escape first and then the result with True. Escape steps
        ' down one level per press: clear the suppress flag, hide the search panel, close the
        ' active child, and only then ask whether to exit. Under Mono a hidden panel keeps the focus
        ' and Focus still returns True for it, so only a visible search panel is tried.
        If e.KeyCode = Keys.Escape = True Then
            If NotClose_ActiveFrm = True Then
                NotClose_ActiveFrm = False
            ElseIf PnlSearching.Visible AndAlso PnlSearching.Focus = True Then
                PnlSearching.Visible = False
            ElseIf ActiveFrmName <> Me.Name And ActiveFrmName <> "" Then
                If UCase(Trim(LoadCmb)) <> "TRN" Then
                    Obj_ActvFormName_.Close()
                End If
            ElseIf PnlSearching.Visible = True Then
                PnlSearching.Visible = False
            ElseIf MsgBox("Are You Sure!!! you want to exit application.", MsgBoxStyle.YesNo, "Exit Application!!!") = MsgBoxResult.Yes Then
                Application.Exit()
                System.Diagnostics.Process.GetCurrentProcess().Kill()
            End If
        End If
        ' F2 moves focus into the print panel and selects the top-records box, so typing replaces
        ' the old count.
        If e.KeyCode = Keys.F2 Then
            PnlPrintRpt.Focus()
            TxtTopRcrds.SelectAll()
            TxtTopRcrds.Focus()
        End If
        ' OpenForms counts every open form, not only MDI children. With two or fewer open, F3, the
        ' top-record update and the report shortcuts below are all skipped.
        If Val(My.Application.OpenForms.Count) <= 2 Then Exit Sub
        ' A disabled search-type combo means F3 goes to row 1 of the grid in the column
        ' Load_GridProperty last showed. The listed child forms never get the panel.
        If e.KeyCode = Keys.F3 And CmbSearchType.Enabled = False Then
            If IsNothing(Me.ActiveMdiChild) Then Exit Sub
            If LCase(Me.ActiveMdiChild.Name) = "frmdispatchproduct" Then
                PnlSearching.Visible = False
            ElseIf LCase(Me.ActiveMdiChild.Name) = "frmviewproductrequestdetail" Then
                PnlSearching.Visible = False
            ElseIf LCase(Me.ActiveMdiChild.Name) = LCase("FrmCustomerBill") Or LCase(Me.ActiveMdiChild.Name) = LCase("FrmRepurchaseBill") Then
                PnlSearching.Visible = False
            Else
                PnlSearching.Visible = True
                GridData.Focus()
                GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If IsNothing(Me.ActiveMdiChild) Then Exit Sub
            If LCase(Me.ActiveMdiChild.Name) = "frmdispatchproduct" Then
                PnlSearching.Visible = False
            ElseIf LCase(Me.ActiveMdiChild.Name) = "frmviewproductrequestdetail" Then
                PnlSearching.Visible = False
            ElseIf LCase(Me.ActiveMdiChild.Name) = LCase("FrmGroupWiseProdDiscount") Then
                PnlSearching.Visible = False
            ElseIf LCase(Me.ActiveMdiChild.Name) = LCase("FrmChangePassword") Then
                If SoldByIsHO = True Then
                    PnlSearching.Visible = True
                Else
                    PnlSearching.Visible = False
                End If
            Else
                PnlSearching.Visible = True
                Clear_Grid()
                CmbSearchType.Focus()
            End If
        End If
        ' Top_Record is rebuilt on every key that gets this far. A box holding "25" gives " TOP
        ' 25", while 0 or non-numeric text gives an empty string, meaning no limit.
        If Val(TxtTopRcrds.Text) = 0 Then
            Top_Record = ""
        Else
            Top_Record = " TOP " & Val(TxtTopRcrds.Text)
        End If
        If e.KeyCode = Keys.P And e.Modifiers = Keys.Control Then
            Generate_Report(0, "", "", "")
        ElseIf e.Modifiers = Keys.Control And e.KeyCode = Keys.W Or e.Modifiers = Keys.Control And e.KeyCode = Keys.E Or e.Modifiers = Keys.Control And e.KeyCode = Keys.D Then
            If SaveFileDilog.ShowDialog = DialogResult.OK Then
                SaveFilePath = SaveFileDilog.FileName
                ' Only the file extension is removed. For example, "C:\Reports\Sales.xlsx"
                ' gives "C:\Reports\Sales", and Generate_Report receives that base path.
                SaveFilePath = System.IO.Path.ChangeExtension(SaveFilePath, Nothing)
                ' W, E and D map to report modes 1, 2 and 3, and Ctrl+P uses mode 0 with no file
                ' path.
                If e.Modifiers = Keys.Control And e.KeyCode = Keys.W Then
                    Generate_Report(1, SaveFilePath, "", "")
                ElseIf e.Modifiers = Keys.Control And e.KeyCode = Keys.E Then
                    Generate_Report(2, SaveFilePath, "", "")
                ElseIf e.Modifiers = Keys.Control And e.KeyCode = Keys.D Then
                    Generate_Report(3, SaveFilePath, "", "")
                End If
            End If
        End If

    End Sub

    Private Sub FrmMDINew_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        Get_ActiveFormDtl(False, Nothing)
    End Sub
    Private Sub FrmMDINew_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub
#End Region

#Region "Other Local Functions & Event"

    Private Sub TmrCurrentTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrCurrentTime.Tick
        ' The format gives day, short month name, four-digit year and a 12-hour time with AM or PM
        ' placed straight after the seconds.
        LblCDateNTime.Text = Format(Date.Now, "dd-MMM-yyyy hh:mm:sstt")
    End Sub

    Private Sub MenuStrip_Menu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip_Menu.LostFocus

    End Sub

    Private Sub PnlSearching_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlSearching.LostFocus

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        PnlSearching.Visible = False
    End Sub

    ''' <summary>
    ''' The fields listed below are blanked first, so any failure or a lone open form leaves them
    ''' empty. Search_Data then finds no table and does nothing.
    ''' </summary>
    Private Sub Check_OpenForm()
        Dim ActvFrmCount As Integer = 0
        Dim GetArryElmnts() As String
        Dim ValueOfToStr As String = ""
        ActvFrms_TblNm_ = "" : Dim StrSetField As String = "" : Dim StrSrchField As String = ""
        Dim GetArryFld() As String : Dim BothFldVal As String = ""
        Dim ToStrVal As String = ""
        LblCrntActvTblNm.Text = ""
        ActvFrms_DisFld_ = "" : ActvFrms_ValFld_ = ""
        Try
            ActvFrmCount = My.Application.OpenForms.Count - 1
            ActiveFrmName = My.Application.OpenForms.Item(ActvFrmCount).Name
            ' CountIsCall_ resets only when the topmost form differs from the one seen last time,
            ' so the search combo reloads once per newly topmost form.
            If OpenFormName_ <> ActiveFrmName Then CountIsCall_ = 0
            ' The loop starts at index 1 and overwrites on each pass, so afterwards ActiveFrmName,
            ' Obj_ActvFormName_, ToStrVal and OpenFormName_ all describe the last open form.
            For I As Integer = 1 To My.Application.OpenForms.Count - 1
                ActiveFrmName = My.Application.OpenForms.Item(I).Name
                Obj_ActvFormName_ = My.Application.OpenForms.Item(I)
                ToStrVal = My.Application.OpenForms.Item(I).Tag
                OpenFormName_ = ActiveFrmName
            Next
            If ActvFrmCount > 0 Then
                ' A Tag of "LoadCmb;Tbl_X;Id,Name" gives table Tbl_X, value field Id and display
                ' field Name. A Tag with fewer parts or no comma fails here and lands in the
                ' Catch.
                GetArryElmnts = ToStrVal.Split(";")
                ValueOfToStr = GetArryElmnts(0)
                ActvFrms_TblNm_ = GetArryElmnts(1) : StrSetField = GetArryElmnts(2)
                GetArryFld = StrSetField.Split(",")
                ActvFrms_ValFld_ = GetArryFld(0)
                ActvFrms_DisFld_ = GetArryFld(1)
            End If
            ' The prefix test trims the text and ignores case. Setting CountIsCall_ to 1 stops
            ' later calls for the same form from reloading the combo and clearing the grid again.
            If ToStrVal <> "" And UCase(Trim(ValueOfToStr)) = "LOADCMB" And CountIsCall_ = 0 Then
                Obj_Cls.Combo_SearchType(Mstr_DS, CmbSearchType, ActiveFrmName, False)
                Clear_Grid()
                LblCrntActvTblNm.Text = "" : CountIsCall_ = 1
            End If
        Catch Exp As Exception
            ' On any failure the TmrCheckForm timer is stopped before the error is shown with the
            ' ChkOpnFrm prefix.
            TmrCheckForm.Stop()
            MsgBox("ChkOpnFrm: " & Exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binding the blank table and resetting the counter leaves the grid showing no rows of the
    ''' previous search.
    ''' </summary>
    Private Sub Clear_Grid()
        GridData.DataSource = Mstr_DS.Tables("Tbl_BlankTbl") : LblTRecords.Text = "0 of 0"
    End Sub

#End Region

#Region "Menu Events"
    Private Sub UserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserToolStripMenuItem.Click
        FrmUserMaster.MdiParent = Me : FrmUserMaster.Show()
    End Sub
    Private Sub PermissionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermissionToolStripMenuItem.Click
        FrmUserPermissionMaster.MdiParent = Me : FrmUserPermissionMaster.Show()
    End Sub
#End Region

#Region "Fill Data On Grid as per Search"

    Private Sub CmbSearchType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSearchType.KeyDown
        ' Enter is turned into Tab, so focus moves on to the next control in tab order.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub
    Private Sub BtnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGo.Click
        Search_Data()
    End Sub
    Private Sub Search_Data(Optional ByVal Print_Report As Boolean = False, Optional ByVal Load_TransCombo As Boolean = False)
        Try
            If ActvFrms_TblNm_ <> "" Then
                Dim User_Condn_ As String = "" : Dim SearchCriteria As String = "" : Dim GetSearchValue As String = ""
                ' Rows whose value field is '0' are hidden, except on the barcode master, where
                ' the test is >= '0'.
                Dim GetRecords_ As String = ">'0'"
                If Trim(LCase(ActiveFrmName)) = "frmbarcodemaster" Then GetRecords_ = ">='0'"

                ' The selected value has the form "Column;Type". A type of "n" means an exact
                ' numeric match, and any other type means a text contains-match.
                SearchCriteria = Trim(CmbSearchType.SelectedValue)
                GetSearchValue = Trim(Me.TxtSearchValue.Text)
                If SearchCriteria <> "" And SearchCriteria > "-1" Then
                    If Trim(LCase(ActiveFrmName)) = "frmsuppliermaster" Then User_Condn_ = "GroupId=5"
                    If Trim(LCase(ActiveFrmName)) = "frmpartymaster" Then User_Condn_ = Grp_NotSupplrTranport
                    If Trim(LCase(ActiveFrmName)) = "frmtransportmaster" Then User_Condn_ = "GroupId=21"
                    If LCase(Me.ActiveMdiChild.Name) = LCase("FrmUserMaster") Or LCase(Me.ActiveMdiChild.Name) = LCase("FrmChangePassword") Then
                        ' This is a single-line If. A branch seller is limited to its own branch,
                        ' and a head-office user without admin rights only to its own UserId. An
                        ' admin gets no user filter.
                        If SoldByIsHO = False Then User_Condn_ = "BranchCode='" & SoldBy & "'" Else If It_HasAdminRights = False Then User_Condn_ = "UserId=" & Val(UserId) & ""
                    End If
                    If Trim(User_Condn_) <> "" Then User_Condn_ = User_Condn_ & " And "
                    Dim SplitStr_() As String = SearchCriteria.Split(";")
                    If Trim(LCase(SplitStr_(1))) = "n" Then
                        If Trim(GetSearchValue) = "" Then
                            ' A numeric search always uses >='0' on the value field, whatever
                            ' GetRecords_ holds. Val turns non-numeric text into 0, so "12" gives
                            ' "UserId ='12' And UserId>='0'".
                            User_Condn_ = User_Condn_ & ActvFrms_ValFld_ & GetRecords_
                        Else
                            User_Condn_ = User_Condn_ & Trim(SplitStr_(0)) & " ='" & Val(GetSearchValue) & "' And " & ActvFrms_ValFld_ & ">='0'"
                        End If
                    Else
                        ' Single quotes are doubled. For example, "ab'c" on "UserName;s" gives
                        ' "UserName Like '%ab''c%' And UserId>'0'", after any form-specific filter
                        ' and " And ".
                        User_Condn_ = User_Condn_ & Trim(SplitStr_(0)) & " Like '%" & Replace(Trim(GetSearchValue), "'", "''") & "%' And " & ActvFrms_ValFld_ & GetRecords_
                    End If
                    ' Printing clears Top_Record so the report is not limited to a row count. It
                    ' then returns before the grid or counter is touched.
                    If Print_Report = True Then
                        PnlPleaseWt.Visible = True
                        LblPrintRpt.BorderStyle = BorderStyle.Fixed3D
                        Me.Cursor = Cursors.WaitCursor
                        Top_Record = ""
                        Generate_Report(0, "", User_Condn_, "")
                        PnlPleaseWt.Visible = False
                        LblPrintRpt.BorderStyle = BorderStyle.None
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    LblTRecords.Text = 0
                    If Load_TransCombo = True Then
                        Dim SplitStr1_() As String = SearchCriteria.Split(";")
                        GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, ActvFrms_TblNm_, User_Condn_, ActvFrms_DisFld_, False, "")
                    Else
                        GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, ActvFrms_TblNm_, User_Condn_, ActvFrms_DisFld_, False, "")
                    End If
                    ' GridData.Rows includes the header row, hence the minus one. Five data rows
                    ' show "1 of 5", and none show "0 of 0".
                    LblTRecords.Text = GridData.Rows - 1
                    If Val(LblTRecords.Text) < 0 Then LblTRecords.Text = 0
                    LblTRecords.Text = If(Val(LblTRecords.Text) > 0, "1 of " & LblTRecords.Text, "0 of 0")
                End If
                ' This also runs when no search type is chosen, so the column layout is reapplied
                ' to whatever the grid holds.
                Load_GridProperty()
            End If
        Catch Exc As Exception
            Dim XXMsg As String = Exc.Message
            ' Two known exception texts get friendlier messages. Any other error is shown raw with
            ' the SrchDt prefix.
            If LCase(XXMsg) = "datatable must be set prior to using dataview." Then
                MsgBox("Data Element Not Found!!!", MsgBoxStyle.Critical, "Element!!!")
            ElseIf LCase(XXMsg).Contains("cannot find column") Then
                MsgBox("Data Entity Not Found!!!", MsgBoxStyle.Critical, "Entity!!!")
            Else
                MsgBox("SrchDt: " & XXMsg)
            End If
        End Try
    End Sub

    Public Sub Load_GridProperty()
        ' The grid is cut to three columns, and only the one whose header text equals
        ' ActvFrms_DisFld_ is shown 277 wide. If the display field is empty, a blank header
        ' matches but stays hidden. GridActv_DataClm_ stays 0 when nothing matches.
        GridData.Cols = 3
        GridActv_DataClm_ = 0
        For I As Integer = 0 To GridData.Cols - 1
            If ActvFrms_DisFld_ = GridData.Cell(0, I).Text Then
                GridActv_DataClm_ = I
                If ActvFrms_DisFld_ <> "" Then
                    GridData.Column(I).Width = 277 : Grid_ActvShwngClm = I
                Else
                    GridData.Column(I).Width = 0
                End If
                GridData.Column(I).Alignment = 10
            Else
                GridData.Column(I).Width = 0
            End If
        Next
        GridData.Locked = True
    End Sub

#End Region

End Class
