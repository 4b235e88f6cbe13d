Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRepurchaseBill))
        '
        'TxtPurRate
        '
        Me.TxtPurRate.SecurityCode = Nothing
        Me.TxtPurRate.Size = New System.Drawing.Size(ClmNo_HSNCode, 22)
        Me.TxtPurRate.TabIndex = 27
        Me.TxtPurRate.Tag = "PRate"
        Me.TxtPurRate.Visible = False
        '
        'GridData
        '
        Me.GridData.AllowUserSort = True
        Me.GridData.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GridData.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        Me.GridData.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BorderStyle = FlexCell.Grid.BorderStyleEnum.Flat
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 1
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DefaultRowHeight = 20
        Me.GridData.DisplayRowNumber = True
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Location = New System.Drawing.Point(2, 250)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 1
        Me.GridData.SelectionMode = FlexCell.Grid.SelectionModeEnum.ByRow
        Me.GridData.Size = New System.Drawing.Size(738, 216)
        Me.GridData.TabIndex = 125
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(ClmNo_ProdTye, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Location = New System.Drawing.Point(124, 104)
        Me.TxtRemarks.MaxLength = 1000
        Me.TxtRemarks.MyText = Nothing
        Me.TxtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.SecurityCode = Nothing
        Me.TxtRemarks.Size = New System.Drawing.Size(414, 22)
        Me.TxtRemarks.TabIndex = 19
        Me.TxtRemarks.Tag = "Remarks.."
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(588, 246)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 25)
        Me.Label30.TabIndex = 5812
        Me.Label30.Text = "Amt after Less Disc:"
        Me.Label30.Visible = False
        '
        'TxtDiscLessAmt
        '
        Me.TxtDiscLessAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscLessAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscLessAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscLessAmt.Enabled = False
        Me.TxtDiscLessAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscLessAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtDiscLessAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscLessAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscLessAmt.Location = New System.Drawing.Point(742, 201)
        Me.TxtDiscLessAmt.MaxLength = 1000
        Me.TxtDiscLessAmt.MyText = Nothing
        Me.TxtDiscLessAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscLessAmt.Name = "TxtDiscLessAmt"
        Me.TxtDiscLessAmt.SecurityCode = Nothing
        Me.TxtDiscLessAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtDiscLessAmt.TabIndex = ClmNo_UOM
        Me.TxtDiscLessAmt.Tag = "Barcode"
        Me.TxtDiscLessAmt.Visible = False
        '
        'PnlAmtSmmryBrdr
        '
        Me.PnlAmtSmmryBrdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.TxtCashDiscAmt)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.Label28)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.TxtCashDiscPer)
        Me.PnlAmtSmmryBrdr.Controls.Add(Me.Label33)
        Me.PnlAmtSmmryBrdr.Location = New System.Drawing.Point(-3, 478)
        Me.PnlAmtSmmryBrdr.Name = "PnlAmtSmmryBrdr"
        Me.PnlAmtSmmryBrdr.Size = New System.Drawing.Size(857, 122)
        Me.PnlAmtSmmryBrdr.TabIndex = 5816
        '
        'TxtCashDiscAmt
        '
        Me.TxtCashDiscAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCashDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCashDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Location = New System.Drawing.Point(457, 93)
        Me.TxtCashDiscAmt.MaxLength = 1000
        Me.TxtCashDiscAmt.MyText = Nothing
        Me.TxtCashDiscAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Name = "TxtCashDiscAmt"
        Me.TxtCashDiscAmt.SecurityCode = Nothing
        Me.TxtCashDiscAmt.Size = New System.Drawing.Size(83, 22)
        Me.TxtCashDiscAmt.TabIndex = 65
        Me.TxtCashDiscAmt.Tag = "Barcode"
        Me.TxtCashDiscAmt.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(461, 78)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 12)
        Me.Label28.TabIndex = 5808
        Me.Label28.Text = "Cash Disc.(-)"
        Me.Label28.Visible = False
        '
        'TxtCashDiscPer
        '
        Me.TxtCashDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCashDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Location = New System.Drawing.Point(400, 93)
        Me.TxtCashDiscPer.MaxLength = 5
        Me.TxtCashDiscPer.MyText = "Discount"
        Me.TxtCashDiscPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Name = "TxtCashDiscPer"
        Me.TxtCashDiscPer.SecurityCode = Nothing
        Me.TxtCashDiscPer.Size = New System.Drawing.Size(59, 22)
        Me.TxtCashDiscPer.TabIndex = 63
        Me.TxtCashDiscPer.Tag = "CashDiscPer"
        Me.TxtCashDiscPer.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(409, 78)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 12)
        Me.Label33.TabIndex = 5823
        Me.Label33.Text = "Disc. (%)"
        Me.Label33.Visible = False
        '
        'PnlHdr
        '
        Me.PnlHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHdr.Location = New System.Drawing.Point(-4, -12)
        Me.PnlHdr.Name = "PnlHdr"
        Me.PnlHdr.Size = New System.Drawing.Size(858, 253)
        Me.PnlHdr.TabIndex = 50
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(747, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 12)
        Me.Label24.TabIndex = 5764
        Me.Label24.Text = "Avail. Barcode:"
        Me.Label24.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(673, 154)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 5760
        Me.Label25.Text = "Pur.Rate:"
        Me.Label25.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'FrmRepurchaseBill
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 688)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmRepurchaseBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Distributor Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlPayMode.ResumeLayout(False)
        Me.PnlPayMode.PerformLayout()
        Me.PnlPrint.ResumeLayout(False)
        Me.PnlPrint.PerformLayout()
        Me.PnlProdVoucher.ResumeLayout(False)
        Me.PnlProdVoucher.PerformLayout()
        Me.PnlAmtSmmryBrdr.ResumeLayout(False)
        Me.PnlAmtSmmryBrdr.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
