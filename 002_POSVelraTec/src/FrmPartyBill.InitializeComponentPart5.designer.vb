Partial Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPartyBill))
        Label2.Visible = False
        CmbBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbBarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CmbBarcode.FormattingEnabled = True
        CmbBarcode.Location = New System.Drawing.Point(691, 198)
        CmbBarcode.Name = "CmbBarcode"
        CmbBarcode.Size = New System.Drawing.Size(ClmNo_CGST, 21)
        CmbBarcode.TabIndex = ClmNo_IsKit
        CmbBarcode.Tag = "BType"
        CmbBarcode.Visible = False
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.Location = New System.Drawing.Point(74, 174)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(28, 12)
        Label17.TabIndex = 5761
        Label17.Text = "Qty:"
        TxtQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        TxtQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        TxtQty.EnterColor = System.Drawing.Color.Empty
        TxtQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        TxtQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        TxtQty.LeaveColor = System.Drawing.Color.Empty
        TxtQty.Location = New System.Drawing.Point(110, 172)
        TxtQty.MaxLength = 1000
        TxtQty.MyText = Nothing
        TxtQty.MyTextBoxColor = System.Drawing.Color.Empty
        TxtQty.Name = "TxtQty"
        TxtQty.SecurityCode = Nothing
        TxtQty.Size = New System.Drawing.Size(60, 22)
        TxtQty.TabIndex = 35
        TxtQty.Tag = "Barcode"
        '
        'TxtPurRate
        '
        TxtPurRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtPurRate.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        TxtPurRate.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        TxtPurRate.Enabled = False
        TxtPurRate.EnterColor = System.Drawing.Color.Empty
        TxtPurRate.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        TxtPurRate.Font = New System.Drawing.Font("Verdana", 9.0!)
        TxtPurRate.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        TxtPurRate.Location = New System.Drawing.Point(469, 222)
        TxtPurRate.MaxLength = 10
        TxtPurRate.MyText = Nothing
        TxtPurRate.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtPurRate.Name = "TxtPurRate"
        TxtPurRate.SecurityCode = Nothing
        TxtPurRate.Size = New System.Drawing.Size(ClmNo_CGST, 22)
        TxtPurRate.TabIndex = 27
        TxtPurRate.Tag = "PRate"
        TxtPurRate.Visible = False
        '
        'GridData
        '
        GridData.AllowUserSort = True
        GridData.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.BackColorFixed = System.Drawing.Color.LightSteelBlue
        GridData.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        GridData.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        GridData.Cols = 1
        GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!)
        GridData.DefaultRowHeight = CType(20, Short)
        GridData.DisplayRowNumber = True
        GridData.Font = New System.Drawing.Font("Verdana", 8.25!)
        GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        GridData.ImeMode = System.Windows.Forms.ImeMode.NoControl
        GridData.Location = New System.Drawing.Point(2, 242)
        GridData.Name = "GridData"
        GridData.Rows = 1
        GridData.Size = New System.Drawing.Size(728, 209)
        GridData.TabIndex = 125
        GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(25, 91)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(52, 12)
        Label3.TabIndex = 8
        Label3.Text = "Remarks:"
        'TxtRemarks
        '
        TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        TxtRemarks.EnterColor = System.Drawing.Color.Empty
        TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        TxtRemarks.Location = New System.Drawing.Point(111, 86)
        TxtRemarks.MaxLength = 1000
        TxtRemarks.MyText = Nothing
        TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        TxtRemarks.Name = "TxtRemarks"
        TxtRemarks.SecurityCode = Nothing
        TxtRemarks.Size = New System.Drawing.Size(413, 22)
        TxtRemarks.TabIndex = 19
        TxtRemarks.Tag = "Remarks.."
        '
        'Label30
        '
        Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.Location = New System.Drawing.Point(588, 222)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(58, 25)
        Label30.TabIndex = 5812
        Label30.Text = "Amt after Less Disc:"
        Label30.Visible = False
        '
        'TxtDiscLessAmt
        '
        TxtDiscLessAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtDiscLessAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        TxtDiscLessAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        TxtDiscLessAmt.Enabled = False
        TxtDiscLessAmt.EnterColor = System.Drawing.Color.Empty
        TxtDiscLessAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        TxtDiscLessAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        TxtDiscLessAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        TxtDiscLessAmt.Location = New System.Drawing.Point(649, 221)
        TxtDiscLessAmt.MaxLength = 1000
        TxtDiscLessAmt.MyText = Nothing
        TxtDiscLessAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtDiscLessAmt.Name = "TxtDiscLessAmt"
        TxtDiscLessAmt.SecurityCode = Nothing
        TxtDiscLessAmt.Size = New System.Drawing.Size(83, 22)
        TxtDiscLessAmt.TabIndex = ClmNo_CGSTAmt
        TxtDiscLessAmt.Tag = "Barcode"
        TxtDiscLessAmt.Visible = False
        '
        'PnlAmtSmmryBrdr
        '
        PnlAmtSmmryBrdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PnlAmtSmmryBrdr.Location = New System.Drawing.Point(-3, 455)
        PnlAmtSmmryBrdr.Name = "PnlAmtSmmryBrdr"
        PnlAmtSmmryBrdr.Size = New System.Drawing.Size(745, 124)
        PnlAmtSmmryBrdr.TabIndex = 5816
        '
        'PnlHdr
        '
        PnlHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PnlHdr.Location = New System.Drawing.Point(-1, -16)
        PnlHdr.Name = "PnlHdr"
        PnlHdr.Size = New System.Drawing.Size(813, 255)
        PnlHdr.TabIndex = 16
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.Location = New System.Drawing.Point(604, 203)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(81, 12)
        Label24.TabIndex = 5764
        Label24.Text = "Avail. Barcode:"
        Label24.Visible = False
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.Location = New System.Drawing.Point(437, 228)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(53, 12)
        Label25.TabIndex = 5760
        Label25.Text = "Pur.Rate:"
        Label25.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Label19.Location = New System.Drawing.Point(661, 36)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(90, 14)
        Label19.TabIndex = 15203
        Label19.Text = "Party GSTIN"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPartyGSTIN
        '
        LblPartyGSTIN.AutoSize = True
        LblPartyGSTIN.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        LblPartyGSTIN.ForeColor = System.Drawing.Color.Purple
        LblPartyGSTIN.Location = New System.Drawing.Point(661, 54)
        LblPartyGSTIN.Name = "LblPartyGSTIN"
        LblPartyGSTIN.Size = New System.Drawing.Size(0, 14)
        LblPartyGSTIN.TabIndex = 15204
        LblPartyGSTIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmPartyBill
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmPartyBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Generate Party Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlPayMode.ResumeLayout(False)
        Me.PnlPayMode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
