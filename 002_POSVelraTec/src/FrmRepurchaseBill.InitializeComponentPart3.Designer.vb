Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager()
        '
        'LblSGSTAmt
        '
        Me.LblSGSTAmt.AutoSize = True
        Me.LblSGSTAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGSTAmt.Location = New System.Drawing.Point(485, 516)
        Me.LblSGSTAmt.Name = "LblSGSTAmt"
        Me.LblSGSTAmt.Size = New System.Drawing.Size(73, 12)
        Me.LblSGSTAmt.TabIndex = 15195
        Me.LblSGSTAmt.Text = "SGST Amt(+)"
        '
        'TxtTotalTaxAmt
        '
        Me.TxtTotalTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalTaxAmt.Enabled = False
        Me.TxtTotalTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalTaxAmt.Location = New System.Drawing.Point(482, 531)
        Me.TxtTotalTaxAmt.MaxLength = 1000
        Me.TxtTotalTaxAmt.MyText = Nothing
        Me.TxtTotalTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalTaxAmt.Name = "TxtTotalTaxAmt"
        Me.TxtTotalTaxAmt.SecurityCode = Nothing
        Me.TxtTotalTaxAmt.Size = New System.Drawing.Size(82, 22)
        Me.TxtTotalTaxAmt.TabIndex = 15194
        Me.TxtTotalTaxAmt.Tag = "Barcode"
        '
        'LVItem
        '
        Me.LVItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ClmHdrProdCode, Me.ClmHdrProdName, Me.ClmHdrPRate, Me.ClmHdrMRP, Me.ClmHdrDP})
        Me.LVItem.BackColor = System.Drawing.SystemColors.Info
        Me.LVItem.FullRowSelect = True
        Me.LVItem.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVItem.Location = New System.Drawing.Point(303, 169)
        Me.LVItem.Name = "LVItem"
        Me.LVItem.Size = New System.Drawing.Size(444, 1)
        Me.LVItem.TabIndex = 5821
        Me.LVItem.UseCompatibleStateImageBehavior = False
        Me.LVItem.View = System.Windows.Forms.View.Details
        '
        'TxtCGSTAmt
        '
        Me.TxtCGSTAmt.BackColor = System.Drawing.Color.White
        Me.TxtCGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCGSTAmt.Enabled = False
        Me.TxtCGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCGSTAmt.Location = New System.Drawing.Point(171, 215)
        Me.TxtCGSTAmt.MaxLength = 1000
        Me.TxtCGSTAmt.MyText = Nothing
        Me.TxtCGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTAmt.Name = "TxtCGSTAmt"
        Me.TxtCGSTAmt.SecurityCode = Nothing
        Me.TxtCGSTAmt.Size = New System.Drawing.Size(81, 22)
        Me.TxtCGSTAmt.TabIndex = 15196
        Me.TxtCGSTAmt.Tag = "Barcode"
        Me.TxtCGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCGSTPer
        '
        Me.TxtCGSTPer.BackColor = System.Drawing.Color.White
        Me.TxtCGSTPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCGSTPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCGSTPer.Enabled = False
        Me.TxtCGSTPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCGSTPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCGSTPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCGSTPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCGSTPer.Location = New System.Drawing.Point(125, 215)
        Me.TxtCGSTPer.MaxLength = 1000
        Me.TxtCGSTPer.MyText = Nothing
        Me.TxtCGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCGSTPer.Name = "TxtCGSTPer"
        Me.TxtCGSTPer.SecurityCode = Nothing
        Me.TxtCGSTPer.Size = New System.Drawing.Size(46, 22)
        Me.TxtCGSTPer.TabIndex = 15195
        Me.TxtCGSTPer.Tag = "Barcode"
        Me.TxtCGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblCGST
        '
        Me.LblCGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblCGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblCGST.Location = New System.Drawing.Point(124, 201)
        Me.LblCGST.Name = "LblCGST"
        Me.LblCGST.Size = New System.Drawing.Size(129, 38)
        Me.LblCGST.TabIndex = 15201
        Me.LblCGST.Text = "CGST"
        Me.LblCGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTtlTaxAmt
        '
        Me.TxtTtlTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTtlTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTtlTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTtlTaxAmt.Enabled = False
        Me.TxtTtlTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTtlTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTtlTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTtlTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTtlTaxAmt.Location = New System.Drawing.Point(516, 215)
        Me.TxtTtlTaxAmt.MaxLength = 1000
        Me.TxtTtlTaxAmt.MyText = Nothing
        Me.TxtTtlTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTtlTaxAmt.Name = "TxtTtlTaxAmt"
        Me.TxtTtlTaxAmt.SecurityCode = Nothing
        Me.TxtTtlTaxAmt.Size = New System.Drawing.Size(79, 22)
        Me.TxtTtlTaxAmt.TabIndex = 15198
        Me.TxtTtlTaxAmt.Tag = "Barcode"
        Me.TxtTtlTaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotalAmt
        '
        Me.TxtTotalAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmt.Enabled = False
        Me.TxtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmt.Location = New System.Drawing.Point(594, 215)
        Me.TxtTotalAmt.MaxLength = 1000
        Me.TxtTotalAmt.MyText = Nothing
        Me.TxtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalAmt.Name = "TxtTotalAmt"
        Me.TxtTotalAmt.SecurityCode = Nothing
        Me.TxtTotalAmt.Size = New System.Drawing.Size(103, 22)
        Me.TxtTotalAmt.TabIndex = 15199
        Me.TxtTotalAmt.Tag = "Barcode"
        Me.TxtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTotalTaxAmt
        '
        Me.LblTotalTaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblTotalTaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalTaxAmt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalTaxAmt.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblTotalTaxAmt.Location = New System.Drawing.Point(515, 201)
        Me.LblTotalTaxAmt.Name = "LblTotalTaxAmt"
        Me.LblTotalTaxAmt.Size = New System.Drawing.Size(183, 38)
        Me.LblTotalTaxAmt.TabIndex = 15203
        Me.LblTotalTaxAmt.Text = "TAX AMOUNT     TOTAL AMOUNT"
        Me.LblTotalTaxAmt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtIGSTAmt
        '
        Me.TxtIGSTAmt.BackColor = System.Drawing.Color.White
        Me.TxtIGSTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIGSTAmt.Enabled = False
        Me.TxtIGSTAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIGSTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTAmt.Location = New System.Drawing.Point(432, 215)
        Me.TxtIGSTAmt.MaxLength = 1000
        Me.TxtIGSTAmt.MyText = Nothing
        Me.TxtIGSTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTAmt.Name = "TxtIGSTAmt"
        Me.TxtIGSTAmt.SecurityCode = Nothing
        Me.TxtIGSTAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtIGSTAmt.TabIndex = 15194
        Me.TxtIGSTAmt.Tag = "Barcode"
        Me.TxtIGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIGSTPer
        '
        Me.TxtIGSTPer.BackColor = System.Drawing.Color.White
        Me.TxtIGSTPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtIGSTPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIGSTPer.Enabled = False
        Me.TxtIGSTPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIGSTPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIGSTPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtIGSTPer.Location = New System.Drawing.Point(383, 215)
        Me.TxtIGSTPer.MaxLength = 1000
        Me.TxtIGSTPer.MyText = Nothing
        Me.TxtIGSTPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIGSTPer.Name = "TxtIGSTPer"
        Me.TxtIGSTPer.SecurityCode = Nothing
        Me.TxtIGSTPer.Size = New System.Drawing.Size(49, 22)
        Me.TxtIGSTPer.TabIndex = 15192
        Me.TxtIGSTPer.Tag = "Barcode"
        Me.TxtIGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblIGST
        '
        Me.LblIGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblIGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblIGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblIGST.Location = New System.Drawing.Point(382, 201)
        Me.LblIGST.Name = "LblIGST"
        Me.LblIGST.Size = New System.Drawing.Size(134, 38)
        Me.LblIGST.TabIndex = 15202
        Me.LblIGST.Text = "IGST"
        Me.LblIGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTaxAmt
        '
        Me.TxtTaxAmt.BackColor = System.Drawing.Color.White
        Me.TxtTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxAmt.Enabled = False
        Me.TxtTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxAmt.Location = New System.Drawing.Point(299, 215)
        Me.TxtTaxAmt.MaxLength = 1000
        Me.TxtTaxAmt.MyText = Nothing
        Me.TxtTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxAmt.Name = "TxtTaxAmt"
        Me.TxtTaxAmt.SecurityCode = Nothing
        Me.TxtTaxAmt.Size = New System.Drawing.Size(84, 22)
        Me.TxtTaxAmt.TabIndex = 15193
        Me.TxtTaxAmt.Tag = "Barcode"
        Me.TxtTaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTaxPer
        '
        Me.TxtTaxPer.BackColor = System.Drawing.Color.White
        Me.TxtTaxPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxPer.Enabled = False
        Me.TxtTaxPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTaxPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTaxPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTaxPer.Location = New System.Drawing.Point(252, 215)
        Me.TxtTaxPer.MaxLength = 1000
        Me.TxtTaxPer.MyText = Nothing
        Me.TxtTaxPer.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTaxPer.Name = "TxtTaxPer"
        Me.TxtTaxPer.SecurityCode = Nothing
        Me.TxtTaxPer.Size = New System.Drawing.Size(47, 22)
        Me.TxtTaxPer.TabIndex = 15197
        Me.TxtTaxPer.Tag = "Barcode"
        Me.TxtTaxPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblSGST
        '
        Me.LblSGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LblSGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSGST.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSGST.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblSGST.Location = New System.Drawing.Point(251, 201)
        Me.LblSGST.Name = "LblSGST"
        Me.LblSGST.Size = New System.Drawing.Size(132, 38)
        Me.LblSGST.TabIndex = 15200
        Me.LblSGST.Text = "SGST/UGST"
        Me.LblSGST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtUOM
        '
        Me.TxtUOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtUOM.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUOM.Enabled = False
        Me.TxtUOM.EnterColor = System.Drawing.Color.Empty
        Me.TxtUOM.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUOM.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUOM.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtUOM.Location = New System.Drawing.Point(805, 105)
        Me.TxtUOM.MaxLength = 100
        Me.TxtUOM.MyText = Nothing
        Me.TxtUOM.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUOM.Name = "TxtUOM"
        Me.TxtUOM.SecurityCode = Nothing
        Me.TxtUOM.Size = New System.Drawing.Size(70, 22)
        Me.TxtUOM.TabIndex = 15204
        Me.TxtUOM.Tag = "UOM"
        Me.TxtUOM.Visible = False
        '
        'TxtHSNCode
        '
        Me.TxtHSNCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtHSNCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtHSNCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtHSNCode.Enabled = False
        Me.TxtHSNCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtHSNCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtHSNCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtHSNCode.Location = New System.Drawing.Point(805, 88)
        Me.TxtHSNCode.MaxLength = 100
        Me.TxtHSNCode.MyText = Nothing
        Me.TxtHSNCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtHSNCode.Name = "TxtHSNCode"
        Me.TxtHSNCode.SecurityCode = Nothing
        Me.TxtHSNCode.Size = New System.Drawing.Size(70, 22)
        Me.TxtHSNCode.TabIndex = 5945
        Me.TxtHSNCode.Tag = "HSNCode"
        Me.TxtHSNCode.Visible = False
        '
        'TxtTotalVProdAmt
        '
        Me.TxtTotalVProdAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalVProdAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalVProdAmt.Enabled = False
        Me.TxtTotalVProdAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalVProdAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalVProdAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalVProdAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalVProdAmt.Location = New System.Drawing.Point(585, 572)
        Me.TxtTotalVProdAmt.MaxLength = 15
        Me.TxtTotalVProdAmt.MyText = Nothing
        Me.TxtTotalVProdAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalVProdAmt.Name = "TxtTotalVProdAmt"
        Me.TxtTotalVProdAmt.SecurityCode = Nothing
        Me.TxtTotalVProdAmt.Size = New System.Drawing.Size(90, 22)
        Me.TxtTotalVProdAmt.TabIndex = 20017
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(585, 556)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(60, 12)
        Me.Label87.TabIndex = 20018
        Me.Label87.Text = "Total V.Prod Amt"
        '
        'ChkBxUseCash
        '
        Me.ChkBxUseCash.AutoSize = True
        Me.ChkBxUseCash.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxUseCash.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxUseCash.Location = New System.Drawing.Point(665, 66)
        Me.ChkBxUseCash.Name = "ChkBxUseCash"
        Me.ChkBxUseCash.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxUseCash.TabIndex = 20019
        Me.ChkBxUseCash.Text = "USE CASH"
        Me.ChkBxUseCash.UseVisualStyleBackColor = True
        '
        'LblTotalRecords
        '
        Me.LblTotalRecords.AutoSize = True
        Me.LblTotalRecords.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecords.Location = New System.Drawing.Point(740, 262)
        Me.LblTotalRecords.Name = "LblTotalRecords"
        Me.LblTotalRecords.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalRecords.TabIndex = 20005
        Me.LblTotalRecords.Text = "Total Records: 0"
        Me.LblTotalRecords.Visible = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Black
        Me.Label86.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(265, 596)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(118, 2)
        Me.Label86.TabIndex = 20021
        '
        'LblRetToCust
        '
        Me.LblRetToCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetToCust.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetToCust.ForeColor = System.Drawing.Color.Red
        Me.LblRetToCust.Location = New System.Drawing.Point(265, 572)
        Me.LblRetToCust.Name = "LblRetToCust"
        Me.LblRetToCust.Size = New System.Drawing.Size(118, 24)
        Me.LblRetToCust.TabIndex = 5960
        Me.LblRetToCust.Text = "0.00"
        Me.LblRetToCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label85.Location = New System.Drawing.Point(140, 553)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(60, 12)
        Me.Label85.TabIndex = 20023
        Me.Label85.Text = "CASH TENDERED"
        '
        'TxtRecvAmt
        '
        Me.TxtRecvAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRecvAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRecvAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtRecvAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRecvAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Location = New System.Drawing.Point(140, 572)
        Me.TxtRecvAmt.MaxLength = 15
        Me.TxtRecvAmt.MyText = Nothing
        Me.TxtRecvAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRecvAmt.Name = "TxtRecvAmt"
        Me.TxtRecvAmt.SecurityCode = Nothing
        Me.TxtRecvAmt.Size = New System.Drawing.Size(120, 24)
        Me.TxtRecvAmt.TabIndex = 20010
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Black
        Me.Label84.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(140, 596)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(120, 2)
        Me.Label84.TabIndex = 20025
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Red
        Me.Label82.Location = New System.Drawing.Point(265, 553)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(60, 12)
        Me.Label82.TabIndex = 20026
        Me.Label82.Text = "CHANGE"
        '
        'PnlPrint
        '
        Me.PnlPrint.Controls.Add(Me.BtnClose)
        Me.PnlPrint.Controls.Add(Me.BtnPrint)
        Me.PnlPrint.Controls.Add(Me.Label83)
        Me.PnlPrint.Controls.Add(Me.RbPOSBill)
        Me.PnlPrint.Controls.Add(Me.RbA4Bill)
        Me.PnlPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPrint.Location = New System.Drawing.Point(-1, 455)
        Me.PnlPrint.Name = "PnlPrint"
        Me.PnlPrint.Size = New System.Drawing.Size(297, 89)
        Me.PnlPrint.TabIndex = 15100
        Me.PnlPrint.Visible = False
        '
        'TxtProdName
        '
        Me.TxtProdName.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProdName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtProdName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtProdName.Enabled = False
        Me.TxtProdName.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtProdName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdName.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtProdName.Location = New System.Drawing.Point(303, 149)
        Me.TxtProdName.MaxLength = 100
        Me.TxtProdName.MyText = Nothing
        Me.TxtProdName.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtProdName.Name = "TxtProdName"
        Me.TxtProdName.SecurityCode = Nothing
        Me.TxtProdName.Size = New System.Drawing.Size(236, 22)
        Me.TxtProdName.TabIndex = 25
        Me.TxtProdName.Tag = "ProductName"
        '
        'LblMsgMinBill
        '
        Me.LblMsgMinBill.AutoSize = True
        Me.LblMsgMinBill.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMsgMinBill.ForeColor = System.Drawing.Color.Red
        Me.LblMsgMinBill.Location = New System.Drawing.Point(620, 494)
        Me.LblMsgMinBill.Name = "LblMsgMinBill"
        Me.LblMsgMinBill.Size = New System.Drawing.Size(60, 12)
        Me.LblMsgMinBill.TabIndex = 20029
        Me.LblMsgMinBill.Text = "Minimum bill amount not reached"
        Me.LblMsgMinBill.Visible = False
        '
        'ChkBxUseEPP
        '
        Me.ChkBxUseEPP.AutoSize = True
        Me.ChkBxUseEPP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxUseEPP.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxUseEPP.Location = New System.Drawing.Point(765, 49)
        Me.ChkBxUseEPP.Name = "ChkBxUseEPP"
        Me.ChkBxUseEPP.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxUseEPP.TabIndex = 20030
        Me.ChkBxUseEPP.Text = "USE E.P.P."
        Me.ChkBxUseEPP.UseVisualStyleBackColor = True
        '
        'CmbBatchNo
        '
        Me.CmbBatchNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBatchNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbBatchNo.FormattingEnabled = True
        Me.CmbBatchNo.Location = New System.Drawing.Point(615, 149)
        Me.CmbBatchNo.Name = "CmbBatchNo"
        Me.CmbBatchNo.Size = New System.Drawing.Size(140, 21)
        Me.CmbBatchNo.TabIndex = 26
        Me.CmbBatchNo.Tag = "ChallanFor"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(546, 154)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(60, 12)
        Me.Label81.TabIndex = 20019
        Me.Label81.Text = "Batch No.:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(560, 109)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(60, 12)
        Me.Label66.TabIndex = 20033
        Me.Label66.Text = "Password:"
        '
        'TxtPassword
        '
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(640, 104)
        Me.TxtPassword.MaxLength = 20
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(114, 22)
        Me.TxtPassword.TabIndex = 20034
        '
        'PnlProdVoucher
        '
        Me.PnlProdVoucher.Controls.Add(Me.LblMaxDiscount)
        Me.PnlProdVoucher.Controls.Add(Me.Label49)
        Me.PnlProdVoucher.Controls.Add(Me.lblBillAmt)
        Me.PnlProdVoucher.Controls.Add(Me.Label51)
        Me.PnlProdVoucher.Controls.Add(Me.lblVValue)
        Me.PnlProdVoucher.Controls.Add(Me.Label61)
        Me.PnlProdVoucher.Controls.Add(Me.lblDisc)
        Me.PnlProdVoucher.Controls.Add(Me.Label62)
        Me.PnlProdVoucher.Controls.Add(Me.Label63)
        Me.PnlProdVoucher.Controls.Add(Me.lblAvalBal)
        Me.PnlProdVoucher.BackColor = System.Drawing.Color.Transparent
        Me.PnlProdVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlProdVoucher.Location = New System.Drawing.Point(800, 9)
        Me.PnlProdVoucher.Name = "PnlProdVoucher"
        Me.PnlProdVoucher.Size = New System.Drawing.Size(218, 127)
        Me.PnlProdVoucher.TabIndex = 15093
        Me.PnlProdVoucher.Visible = False
        '
        'LblAllowIdHeading
        '
        Me.LblAllowIdHeading.AutoSize = True
        Me.LblAllowIdHeading.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAllowIdHeading.ForeColor = System.Drawing.Color.Firebrick
        Me.LblAllowIdHeading.Location = New System.Drawing.Point(765, 70)
        Me.LblAllowIdHeading.Name = "LblAllowIdHeading"
        Me.LblAllowIdHeading.Size = New System.Drawing.Size(60, 12)
        Me.LblAllowIdHeading.TabIndex = 20036
        Me.LblAllowIdHeading.Text = "ID ALLOWED"
        Me.LblAllowIdHeading.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(560, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 12)
        Me.Label7.TabIndex = 20037
        Me.Label7.Text = "Mobile No.:"
        '
        'TxtMobileNo
        '
        Me.TxtMobileNo.AccessibleDescription = ""
        Me.TxtMobileNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMobileNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMobileNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtMobileNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtMobileNo.Enabled = False
        Me.TxtMobileNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtMobileNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtMobileNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMobileNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtMobileNo.Location = New System.Drawing.Point(640, 81)
        Me.TxtMobileNo.MaxLength = 100
        Me.TxtMobileNo.MyText = Nothing
        Me.TxtMobileNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMobileNo.Name = "TxtMobileNo"
        Me.TxtMobileNo.SecurityCode = Nothing
        Me.TxtMobileNo.Size = New System.Drawing.Size(114, 22)
        Me.TxtMobileNo.TabIndex = 5947
        Me.TxtMobileNo.Tag = "MobileNo"
        '
        'ChkBxSMS
        '
        Me.ChkBxSMS.AutoSize = True
        Me.ChkBxSMS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxSMS.ForeColor = System.Drawing.Color.Firebrick
        Me.ChkBxSMS.Location = New System.Drawing.Point(560, 49)
        Me.ChkBxSMS.Name = "ChkBxSMS"
        Me.ChkBxSMS.Size = New System.Drawing.Size(90, 17)
        Me.ChkBxSMS.TabIndex = 10
        Me.ChkBxSMS.Text = "SEND SMS"
        Me.ChkBxSMS.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(804, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 10)
        Me.Label42.TabIndex = 5944
        Me.Label42.Text = "CmmssnOn"
        Me.Label42.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label42, "Commission On Amount/Per(%)")
        '
        'TxtCommssnOn
        '
        Me.TxtCommssnOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtCommssnOn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCommssnOn.Enabled = False
        Me.TxtCommssnOn.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtCommssnOn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnOn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnOn.Location = New System.Drawing.Point(810, 72)
        Me.TxtCommssnOn.MyText = Nothing
        Me.TxtCommssnOn.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCommssnOn.Name = "TxtCommssnOn"
        Me.TxtCommssnOn.SecurityCode = Nothing
        Me.TxtCommssnOn.Size = New System.Drawing.Size(31, 22)
        Me.TxtCommssnOn.TabIndex = 5943
        Me.TxtCommssnOn.Tag = "ProdId"
        Me.TxtCommssnOn.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(551, 109)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(79, 10)
        Me.Label41.TabIndex = 5934
        Me.Label41.Text = "CmmssnAsTDisc"
        Me.Label41.Visible = False
        Me.ToolTip1.SetToolTip(Me.Label41, "R.P.")
        '
        'TxtCmmssnAsTDisc
        '
        Me.TxtCmmssnAsTDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCmmssnAsTDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtCmmssnAsTDisc.Enabled = False
        Me.TxtCmmssnAsTDisc.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtCmmssnAsTDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCmmssnAsTDisc.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCmmssnAsTDisc.Location = New System.Drawing.Point(556, 114)
        Me.TxtCmmssnAsTDisc.MyText = Nothing
        Me.TxtCmmssnAsTDisc.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtCmmssnAsTDisc.Name = "TxtCmmssnAsTDisc"
        Me.TxtCmmssnAsTDisc.SecurityCode = Nothing
        Me.TxtCmmssnAsTDisc.Size = New System.Drawing.Size(31, 22)
        Me.TxtCmmssnAsTDisc.TabIndex = 5933
        Me.TxtCmmssnAsTDisc.Tag = "ProdId"
        Me.TxtCmmssnAsTDisc.Visible = False
        Me.ToolTip1.SetToolTip(Me.TxtCmmssnAsTDisc, "Is Treate Commission as Trade Discount")
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(313, 648)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 12)
        Me.Label44.TabIndex = 5848
        Me.Label44.Text = "Total Commssn."
        Me.Label44.Visible = False
        '
        'ClmHdrProdCode
        '
        Me.ClmHdrProdCode.Text = "Prod Code"
        Me.ClmHdrProdCode.Width = 0
        '
        'ClmHdrProdName
        '
        Me.ClmHdrProdName.Text = "Product Name"
        Me.ClmHdrProdName.Width = 420
        '
        'ClmHdrPRate
        '
        Me.ClmHdrPRate.Text = "P.Rate"
        Me.ClmHdrPRate.Width = 0
        '
        'ClmHdrMRP
        '
        Me.ClmHdrMRP.Text = "MRP"
        Me.ClmHdrMRP.Width = 0
        '
        'ClmHdrDP
        '
        Me.ClmHdrDP.Text = "DP"
        Me.ClmHdrDP.Width = 0
        '
        'LblMaxDiscount
        '
        Me.LblMaxDiscount.AutoSize = True
        Me.LblMaxDiscount.BackColor = System.Drawing.Color.Transparent
        Me.LblMaxDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMaxDiscount.Location = New System.Drawing.Point(128, 8)
        Me.LblMaxDiscount.Name = "LblMaxDiscount"
        Me.LblMaxDiscount.Size = New System.Drawing.Size(15, 13)
        Me.LblMaxDiscount.TabIndex = 15083
        Me.LblMaxDiscount.Text = "0"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(16, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(93, 13)
        Me.Label49.TabIndex = 15082
        Me.Label49.Text = "Max Discount"
        '
        'lblBillAmt
        '
        Me.lblBillAmt.AutoSize = True
        Me.lblBillAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblBillAmt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillAmt.Location = New System.Drawing.Point(128, 80)
        Me.lblBillAmt.Name = "lblBillAmt"
        Me.lblBillAmt.Size = New System.Drawing.Size(15, 13)
        Me.lblBillAmt.TabIndex = 15081
        Me.lblBillAmt.Text = "0"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(16, 80)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(83, 13)
        Me.Label51.TabIndex = 15080
        Me.Label51.Text = "Min.Bill Amt"
        '
        'lblVValue
        '
        Me.lblVValue.AutoSize = True
        Me.lblVValue.BackColor = System.Drawing.Color.Transparent
        Me.lblVValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVValue.Location = New System.Drawing.Point(128, 56)
        Me.lblVValue.Name = "lblVValue"
        Me.lblVValue.Size = New System.Drawing.Size(15, 13)
        Me.lblVValue.TabIndex = 15079
        Me.lblVValue.Text = "0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(16, 56)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 13)
        Me.Label61.TabIndex = 15078
        Me.Label61.Text = "Voucher Value"
        '
        'lblDisc
        '
        Me.lblDisc.AutoSize = True
        Me.lblDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblDisc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.Location = New System.Drawing.Point(128, 32)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(15, 13)
        Me.lblDisc.TabIndex = 15075
        Me.lblDisc.Text = "0"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(16, 32)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 13)
        Me.Label62.TabIndex = 15074
        Me.Label62.Text = "Total Discount"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(16, 104)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(96, 13)
        Me.Label63.TabIndex = 15076
        Me.Label63.Text = "Aval.Discount"
        '
        'lblAvalBal
        '
        Me.lblAvalBal.AutoSize = True
        Me.lblAvalBal.BackColor = System.Drawing.Color.Transparent
        Me.lblAvalBal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvalBal.Location = New System.Drawing.Point(128, 104)
        Me.lblAvalBal.Name = "lblAvalBal"
        Me.lblAvalBal.Size = New System.Drawing.Size(15, 13)
        Me.lblAvalBal.TabIndex = 15077
        Me.lblAvalBal.Text = "0"
        Me.lblAvalBal.Visible = False
        '
        'BtnClose
        '
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.Location = New System.Drawing.Point(73, 57)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(60, 22)
        Me.BtnClose.TabIndex = 15106
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(18, 57)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(53, 22)
        Me.BtnPrint.TabIndex = 15105
        Me.BtnPrint.Text = "&Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Verdana", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label83.Location = New System.Drawing.Point(-2, -1)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(301, 22)
        Me.Label83.TabIndex = 15100
        Me.Label83.Text = " Select Bill Format:"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RbPOSBill
        '
        Me.RbPOSBill.AutoSize = True
        Me.RbPOSBill.Font = New System.Drawing.Font("Verdana", 7.75!)
        Me.RbPOSBill.Location = New System.Drawing.Point(147, 32)
        Me.RbPOSBill.Name = "RbPOSBill"
        Me.RbPOSBill.Size = New System.Drawing.Size(114, 17)
        Me.RbPOSBill.TabIndex = 15101
        Me.RbPOSBill.Text = "POS Bill Format"
        Me.RbPOSBill.UseVisualStyleBackColor = True
        '
        'RbA4Bill
        '
        Me.RbA4Bill.AutoSize = True
        Me.RbA4Bill.Checked = True
        Me.RbA4Bill.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbA4Bill.Location = New System.Drawing.Point(17, 31)
        Me.RbA4Bill.Name = "RbA4Bill"
        Me.RbA4Bill.Size = New System.Drawing.Size(117, 17)
        Me.RbA4Bill.TabIndex = 15100
        Me.RbA4Bill.TabStop = True
        Me.RbA4Bill.Text = "A4 Bill Format"
        Me.RbA4Bill.UseVisualStyleBackColor = True
    End Sub

End Class
