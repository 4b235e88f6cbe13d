' Keeps the MDI parent's side panels in step with whichever child form is active, and opens master
' forms and report output from menu and label clicks. Get_ActiveFormDtl reads the active child's
' Tag as a semicolon list that sets the print panel, the search controls and the key fields. For
' "TRN" forms it also reads the child's AccessibleName to fill GridData from a dataset. The print
' and export labels turn TxtTopRcrds into a TOP clause and pass an output type to Generate_Report.
' The search labels hand off to Search_Data.
Option Strict Off
Option Explicit On
Partial Public Class FrmMDINew
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' When DataSet_ is supplied, it replaces Mstr_DS as the source for the grid. Every outcome,
    ''' including an early exit or an error, leaves the shared fields and labels in a known state.
    ''' </summary>
    Sub Get_ActiveFormDtl(Optional ByVal Load_TransCombo As Boolean = False, Optional ByRef DataSet_ As DataSet = Nothing)
        Dim i As Integer = 0, MDIName_ As String, FldTp As String, Chk_ActvForm As String, ctl As Control
        Dim ActvForms() As String, KeyFld As String, KeyFlds() As String, Arr() As String
        ' Resets the shared fields first, so an early Exit Sub leaves them blank instead of
        ' holding the previous child's values.
        LoadCmb = ""
        ActvFrms_TblNm_ = ""
        KeyFld = ""
        MDIName_ = ""
        FldTp = ""
        Temp_CommonHelp_ = ""
        Chk_ActvForm = ""
        LblCrntActvTblNm.Text = ""
        Rpt_ParaString = ""
        ActvFrms_DisFld_ = ""
        ActvFrms_ValFld_ = ""
        LblActvFrmName.Text = ""
        TxtTopRcrds.Text = ""
        Try

            Dim Opn_Form As Integer
            ' OpenForms includes this parent, so the count drops by one. For example, the parent
            ' plus one child gives 1.
            Opn_Form = My.Application.OpenForms.Count - 1
            If Val(Opn_Form) > 0 Then
                ' No active child means no table or print context. The label was cleared above, so
                ' it always falls back to its Tag text here.
                If IsNothing(Me.ActiveMdiChild) = True Then
                    PnlPrintRpt.Visible = False
                    PnlPrint.Visible = False
                    If LblActvFrmName.Text = "" Then
                        LblActvFrmName.Text = LblActvFrmName.Tag
                    End If
                    ActiveFrmName = ""
                    Exit Sub
                End If
                ' The report viewer only shows its caption and skips all grid and search setup.
                If LCase(Me.ActiveMdiChild.Name) = "frmreportviewer" Then
                    LblActvFrmName.Text = Me.ActiveMdiChild.Text
                    If PnlSearching.Visible = True Then PnlSearching.Visible = False
                    PnlPrintRpt.Visible = False
                    PnlPrint.Visible = False
                    Exit Sub
                ElseIf LCase(Me.ActiveMdiChild.Name) = LCase("FrmProductMaster") Or LCase(Me.ActiveMdiChild.Name) = "frmorder" _
                    Or LCase(Me.ActiveMdiChild.Name) = "frmdispatchproduct" Or LCase(Me.ActiveMdiChild.Name) = "frmviewproductrequestdetail" _
                    Or LCase(Me.ActiveMdiChild.Name) = "frmoffer" _
                    Or LCase(Me.ActiveMdiChild.Name) = "frmstockiestorderrecv" _
                    Or LCase(Me.ActiveMdiChild.Name) = "frmdispatchproductagainstpl" _
                    Or LCase(Me.ActiveMdiChild.Name) = "frmpurchaseorderrecv" Then
                    ' These named transaction screens hide both the report and search panels, and
                    ' every other child shows the report panel. The Tag's fourth part can still
                    ' override this below.
                    PnlPrintRpt.Visible = False
                    PnlSearching.Visible = False
                Else
                    PnlPrintRpt.Visible = True
                End If
            End If
            If Val(Opn_Form) > 0 Then
                ActiveFrmName = Me.ActiveMdiChild.Name
                LblActvFrmName.Text = Me.ActiveMdiChild.Text
                Chk_ActvForm = Me.ActiveMdiChild.Tag
                ' Obj_ActvFormName_ is kept as a shared field and is reused further down to force
                ' the window state.
                Obj_ActvFormName_ = My.Application.OpenForms.Item(Me.ActiveMdiChild.Name) 'object for currently open form
                With Obj_ActvFormName_
                    ' Only top-level controls are scanned. The first Panel named "pnlborder"
                    ' supplies extra help text from its Tag and the report parameter string from
                    ' its AccessibleDescription.
                    For Each ctl In .Controls
                        If TypeOf ctl Is Panel Then
                            If LCase(ctl.Name) = "pnlborder" Then
                                Temp_CommonHelp_ = "HELP...? - " & Trim(Me.ActiveMdiChild.Text) & vbCrLf & CommonHelp_ & vbCrLf & ctl.Tag
                                If (Temp_CommonHelp_ = "") Then
                                    Temp_CommonHelp_ = CommonHelp_
                                End If
                                ToolTip1.SetToolTip(LblHelp, Temp_CommonHelp_)
                                Rpt_ParaString = ctl.AccessibleDescription
                                Exit For
                            End If
                        End If
                    Next
                End With
                ' A child with no Tag stops here before Clear_Grid, so the grid keeps its earlier
                ' contents.
                If Chk_ActvForm Is Nothing Then
                    Exit Sub
                End If
                Clear_Grid()
                LblCrntActvTblNm.Text = ""
                GrpId_TempActive = -1
                ' Tag example: "TRN;tbl_order;ord_id,ord_desc;Y" gives LoadCmb "TRN", table
                ' tbl_order, value field ord_id, display field ord_desc, and a visible print
                ' panel. Fewer than three parts, or a key part with no comma, throws and lands in
                ' the Catch.
                ActvForms = Chk_ActvForm.Split(";"c)
                LoadCmb = ActvForms(0)
                ActvFrms_TblNm_ = ActvForms(1) 'ActiveTable
                KeyFld = ActvForms(2) ' KeyFld = [frmgrp_id,frmgrp_desc]
                KeyFlds = KeyFld.Split(","c)
                ActvFrms_ValFld_ = KeyFlds(0)
                ActvFrms_DisFld_ = KeyFlds(1)
                ' The print panel shows only when the fourth part is exactly "Y". This overrides
                ' the choice made from the form name above.
                If ActvForms.Length > 3 Then
                    If ActvForms(3) = "Y" Then
                        PnlPrintRpt.Visible = True
                    Else
                        PnlPrintRpt.Visible = False
                    End If
                Else
                    PnlPrintRpt.Visible = False
                End If
                ' Applies only to TRN forms while CountIsCall_ is zero. Example AccessibleName
                ' "tbl_order;ord_id;ord_desc;5;Y" sets display field ord_desc, GrpId_TempActive 5,
                ' and shows the search panel.
                If Chk_ActvForm <> "" And UCase(Trim(LoadCmb)) = "TRN" And CountIsCall_ = 0 Then
                    Chk_ActvForm = Me.ActiveMdiChild.AccessibleName 'TableName;ActivemnuFld;DispFld;GrpCmbId or TableName;ActivemnuFld;DispFld
                    Arr = Chk_ActvForm.Split(";"c)
                    ActvFrms_DisFld_ = Arr(2)
                    ' With Option Strict Off the text part is converted implicitly, so a
                    ' non-numeric group id throws.
                    If Arr.Length > 3 Then GrpId_TempActive = Arr(3)

                    ' With four or fewer parts, the search panel keeps whatever visibility it was
                    ' given earlier.
                    If Arr.Length > 4 Then
                        If Arr(4) = "Y" Then
                            PnlSearching.Visible = True
                        Else
                            PnlSearching.Visible = False
                        End If
                    End If
                    ' If the named table is absent from the chosen dataset, the grid's data source
                    ' stays unchanged, but Load_GridProperty still runs.
                    If DataSet_ Is Nothing Then
                        If Mstr_DS.Tables.Contains(Arr(0)) Then
                            GridData.DataSource = Load_FastData_OnGrid(Mstr_DS, Arr(0), Arr(1), Arr(2), False, "<appendurl>www.aldelin.in/shoppingmart.zip</appendurl>")
                        End If
                    Else
                        If DataSet_.Tables.Contains(Arr(0)) Then
                            GridData.DataSource = Load_FastData_OnGrid(DataSet_, Arr(0), Arr(1), Arr(2), False, "<appendurl>www.aldelin.in/shoppingmart.zip</appendurl>")
                        End If
                    End If
                    Load_GridProperty()
                End If
                ' Free-text search is disabled for TRN forms and enabled for all others.
                Dim blnEnab As Boolean
                If UCase(Trim(LoadCmb)) = "TRN" Then
                    blnEnab = False
                Else
                    blnEnab = True
                End If
                LblSearchType.Enabled = blnEnab
                LblSearchValue.Enabled = blnEnab
                CmbSearchType.Enabled = blnEnab
                TxtSearchValue.Enabled = blnEnab
                ' Refills the search type list for the active form from Mstr_DS.
                Obj_Cls.Combo_SearchType(Mstr_DS, CmbSearchType, ActiveFrmName, False)
                If Obj_ActvFormName_ IsNot Nothing Then
                    ' Any child left normal or minimized is maximized every time this runs.
                    If (Obj_ActvFormName_.WindowState = FormWindowState.Normal Or Obj_ActvFormName_.WindowState = FormWindowState.Minimized) Then
                        Obj_ActvFormName_.WindowState = FormWindowState.Maximized
                    End If
                End If
            Else
                ActiveFrmName = ""
                PnlPrintRpt.Visible = False
            End If
            ' Rows minus one is taken as the record count. For example, 11 rows shows "1 of 10"
            ' and 1 row shows "0 of 0".
            LblTRecords.Text = GridData.Rows - 1
            Dim Total As Short = 1
            If Val(LblTRecords.Text) <= 0 Then
                Total = 0
            End If
            LblTRecords.Text = Total & " of " & GridData.Rows - 1 'For Setting total no of records in grid
        Catch ex As Exception
            ' Stops TmrCheckForm before the message box, so that timer's Tick no longer fires
            ' until it is restarted elsewhere.
            TmrCheckForm.Stop()
            MsgBox("ChkOpnFrm: " & ex.Message)
        End Try
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' Each menu handler sets MdiParent on the form's default instance and shows it, so a
        ' repeat click reuses that instance while it is still open.
        FrmCityMaster.MdiParent = Me
        FrmCityMaster.Show()
    End Sub

    Private Sub NewSupplierVendorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSupplierVendorToolStripMenuItem.Click
        FrmSupplierMaster.MdiParent = Me
        FrmSupplierMaster.Show()
    End Sub
    'The form in the MDI container with the selected Menu Item
    Private Sub LblActvFrmName_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblActOp.MouseHover, LblActvFrmName.MouseHover
        ' Both labels get the same tooltip, made of the operation text followed by the form
        ' caption.
        ToolTip1.SetToolTip(LblActvFrmName, Trim(LblActOp.Text) & " " & Trim(LblActvFrmName.Text))
        ToolTip1.SetToolTip(LblActOp, Trim(LblActOp.Text) & " " & Trim(LblActvFrmName.Text))
    End Sub

    Private Sub SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        FrmCategoryMaster.MdiParent = Me
        FrmCategoryMaster.Show()
    End Sub

    Private Sub SubCategoryMasterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubCategoryMasterToolStripMenuItem1.Click
        FrmSubCategoryMaster.MdiParent = Me
        FrmSubCategoryMaster.Show()
    End Sub

    Private Sub ProductMasterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductMasterToolStripMenuItem1.Click
        FrmProductMaster.MdiParent = Me
        FrmProductMaster.Show()
    End Sub

    Private Sub TaxMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxMasterToolStripMenuItem.Click
        FrmTaxMaster.MdiParent = Me
        FrmTaxMaster.Show()
    End Sub

    Private Sub TaxCategoryMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxCategoryMasterToolStripMenuItem.Click
        FrmTaxCategoryMaster.MdiParent = Me
        FrmTaxCategoryMaster.Show()
    End Sub

    Private Sub BarcodeRegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarcodeRegistrationToolStripMenuItem.Click
        FrmBarcodeMaster.MdiParent = Me
        FrmBarcodeMaster.Show()
    End Sub
    ''' <summary>
    ''' One handler serves four labels, and the sender's name selects the output type: print 0, Word
    ''' 1, Excel 2, PDF 3.
    ''' </summary>
    Private Sub LblPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint.Click, LblPDF.Click, LblWord.Click, LblExcel.Click
        ' A zero or non-numeric value means no limit, giving an empty string. For example, "50"
        ' gives " TOP 50", and the leading space lets it be inserted after a keyword.
        If Val(TxtTopRcrds.Text) = 0 Then
            Top_Record = ""
        Else
            Top_Record = " TOP " & Val(TxtTopRcrds.Text)
        End If

        ' Only the file exports ask for a path, and cancelling the dialog aborts without
        ' generating anything.
        If LCase(sender.Name) <> "lblprint" Then
            If SaveFileDilog.ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFilePath = SaveFileDilog.FileName
                ' Drops the extension, e.g. "C:\out\list.xlsx" becomes
                ' "C:\out\list".
                SaveFilePath = System.IO.Path.ChangeExtension(SaveFilePath, Nothing)
            Else
                Exit Sub
            End If
        End If
        If LCase(sender.Name) = "lblprint" Then
            Generate_Report(0, "", "", "")
        ElseIf LCase(sender.Name) = "lblword" Then
            Generate_Report(1, SaveFilePath, "", "")
        ElseIf LCase(sender.Name) = "lblexcel" Then
            Generate_Report(2, SaveFilePath, "", "")
        ElseIf LCase(sender.Name) = "lblpdf" Then
            Generate_Report(3, SaveFilePath, "", "")
        End If
    End Sub

    Private Sub TxtNoOfRecrds_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTopRcrds.TextChanged
        ' Text that Char.IsNumber rejects blanks the box, so the Val calls in LblPrint_Click read
        ' it as zero.
        If Char.IsNumber(TxtTopRcrds.Text) = False Then
            TxtTopRcrds.Text = ""
        End If
    End Sub
    Private Sub LblPrintRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrintRpt.Click
        ' Calls the same Search_Data routine as LblSearch, but with True as the first flag.
        Search_Data(True, False)
    End Sub
    Private Sub LblSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSearch.Click
        ' The wait panel, cursor and pressed border are set before the synchronous search and
        ' reset after it returns.
        PnlPleaseWt.Visible = True
        sender.BorderStyle = BorderStyle.Fixed3D
        Me.Cursor = Cursors.WaitCursor
        Call Search_Data(False, False)
        PnlPleaseWt.Visible = False
        sender.BorderStyle = BorderStyle.None
        Me.Cursor = Cursors.Default
    End Sub


End Class
