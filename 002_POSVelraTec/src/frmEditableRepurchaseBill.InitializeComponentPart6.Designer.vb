Partial Class FrmEditableRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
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
        'PnlAddress
        '
        Me.PnlAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAddress.Controls.Add(Me.TxtShipToAdrs)
        Me.PnlAddress.Controls.Add(Me.LnkLblHideAdrs)
        Me.PnlAddress.Controls.Add(Me.TxtBillToAdrs)
        Me.PnlAddress.Controls.Add(Me.Label88)
        Me.PnlAddress.Controls.Add(Me.Label89)
        Me.PnlAddress.Controls.Add(Me.Label90)
        Me.PnlAddress.Location = New System.Drawing.Point(8, 125)
        Me.PnlAddress.Name = "PnlAddress"
        Me.PnlAddress.Size = New System.Drawing.Size(877, 134)
        Me.PnlAddress.TabIndex = 15208
        Me.PnlAddress.Visible = False
        '
        'TxtShipToAdrs
        '
        Me.TxtShipToAdrs.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtShipToAdrs.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtShipToAdrs.EnterColor = System.Drawing.Color.Empty
        Me.TxtShipToAdrs.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtShipToAdrs.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.TxtShipToAdrs.LeaveColor = System.Drawing.Color.Empty
        Me.TxtShipToAdrs.Location = New System.Drawing.Point(81, 77)
        Me.TxtShipToAdrs.MaxLength = 1000
        Me.TxtShipToAdrs.Multiline = True
        Me.TxtShipToAdrs.MyText = Nothing
        Me.TxtShipToAdrs.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtShipToAdrs.Name = "TxtShipToAdrs"
        Me.TxtShipToAdrs.SecurityCode = Nothing
        Me.TxtShipToAdrs.Size = New System.Drawing.Size(779, 52)
        Me.TxtShipToAdrs.TabIndex = 15209
        Me.TxtShipToAdrs.Tag = "Ship To Address"
        '
        'LnkLblHideAdrs
        '
        Me.LnkLblHideAdrs.AutoSize = True
        Me.LnkLblHideAdrs.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLblHideAdrs.Location = New System.Drawing.Point(832, 3)
        Me.LnkLblHideAdrs.Name = "LnkLblHideAdrs"
        Me.LnkLblHideAdrs.Size = New System.Drawing.Size(28, 12)
        Me.LnkLblHideAdrs.TabIndex = 15211
        Me.LnkLblHideAdrs.TabStop = True
        Me.LnkLblHideAdrs.Text = "Hide"
        '
        'TxtBillToAdrs
        '
        Me.TxtBillToAdrs.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtBillToAdrs.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBillToAdrs.EnterColor = System.Drawing.Color.Empty
        Me.TxtBillToAdrs.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtBillToAdrs.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.TxtBillToAdrs.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBillToAdrs.Location = New System.Drawing.Point(81, 24)
        Me.TxtBillToAdrs.MaxLength = 1500
        Me.TxtBillToAdrs.Multiline = True
        Me.TxtBillToAdrs.MyText = Nothing
        Me.TxtBillToAdrs.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBillToAdrs.Name = "TxtBillToAdrs"
        Me.TxtBillToAdrs.SecurityCode = Nothing
        Me.TxtBillToAdrs.Size = New System.Drawing.Size(779, 52)
        Me.TxtBillToAdrs.TabIndex = 15208
        Me.TxtBillToAdrs.Tag = "Bill To Address"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Verdana", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label88.Location = New System.Drawing.Point(11, 87)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(64, 26)
        Me.Label88.TabIndex = 15210
        Me.Label88.Text = "Ship To " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Verdana", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label89.Location = New System.Drawing.Point(11, ClmNo_ProdTye)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 26)
        Me.Label89.TabIndex = 15209
        Me.Label89.Text = "Bill To " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address:"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label90.ForeColor = System.Drawing.Color.Maroon
        Me.Label90.Location = New System.Drawing.Point(2, 1)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(155, 20)
        Me.Label90.TabIndex = 15208
        Me.Label90.Text = "Enter Address :"
        '
        'FrmEditableRepurchaseBill
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 688)
        Me.Controls.Add(Me.PnlAddress)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmEditableRepurchaseBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Generate (Editable) Distributor Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlProdVoucher.ResumeLayout(False)
        Me.PnlProdVoucher.PerformLayout()
        Me.PnlPayMode.ResumeLayout(False)
        Me.PnlPayMode.PerformLayout()
        Me.PnlPrint.ResumeLayout(False)
        Me.PnlPrint.PerformLayout()
        Me.PnlAmtSmmryBrdr.ResumeLayout(False)
        Me.PnlAmtSmmryBrdr.PerformLayout()
        Me.PnlAddress.ResumeLayout(False)
        Me.PnlAddress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
