Partial Class FrmCustomerBill
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCustomerBill))
        Me.Label45.Location = New System.Drawing.Point(378, 119)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(67, 10)
        Me.Label45.TabIndex = 5850
        Me.Label45.Text = "Cmmssn Amt:"
        Me.ToolTip1.SetToolTip(Me.Label45, "R.P.")
        Me.Label45.Visible = False
        Me.TxtCommssnAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssnAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCommssnAmt.Enabled = False
        Me.TxtCommssnAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssnAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCommssnAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssnAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssnAmt.Location = New System.Drawing.Point(373, 124)
        Me.TxtCommssnAmt.MaxLength = 10
        Me.TxtCommssnAmt.MyText = Nothing
        Me.TxtCommssnAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssnAmt.Name = "TxtCommssnAmt"
        Me.TxtCommssnAmt.SecurityCode = Nothing
        Me.TxtCommssnAmt.Size = New System.Drawing.Size(72, 22)
        Me.TxtCommssnAmt.TabIndex = 5849
        Me.TxtCommssnAmt.Tag = "PR"
        Me.TxtCommssnAmt.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(311, 492)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 12)
        Me.Label44.TabIndex = 5848
        Me.Label44.Text = "Total Commssn."
        '
        'TxtTotalCommssn
        '
        Me.TxtTotalCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalCommssn.Enabled = False
        Me.TxtTotalCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalCommssn.Location = New System.Drawing.Point(311, 507)
        Me.TxtTotalCommssn.MaxLength = 1000
        Me.TxtTotalCommssn.MyText = Nothing
        Me.TxtTotalCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCommssn.Name = "TxtTotalCommssn"
        Me.TxtTotalCommssn.SecurityCode = Nothing
        Me.TxtTotalCommssn.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalCommssn.TabIndex = 5847
        Me.TxtTotalCommssn.Tag = "Barcode"
        '
        'LblTotalRP
        '
        Me.LblTotalRP.AutoSize = True
        Me.LblTotalRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRP.Location = New System.Drawing.Point(159, 492)
        Me.LblTotalRP.Name = "LblTotalRP"
        Me.LblTotalRP.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalRP.TabIndex = 5846
        Me.LblTotalRP.Tag = "R.P."
        Me.LblTotalRP.Text = "Total R.P."
        '
        'TxtTotalRP
        '
        Me.TxtTotalRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalRP.Enabled = False
        Me.TxtTotalRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalRP.Location = New System.Drawing.Point(157, 507)
        Me.TxtTotalRP.MaxLength = 1000
        Me.TxtTotalRP.MyText = Nothing
        Me.TxtTotalRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalRP.Name = "TxtTotalRP"
        Me.TxtTotalRP.SecurityCode = Nothing
        Me.TxtTotalRP.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalRP.TabIndex = 5845
        Me.TxtTotalRP.Tag = "Barcode"
        '
        'LblTotalPV
        '
        Me.LblTotalPV.AutoSize = True
        Me.LblTotalPV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalPV.Location = New System.Drawing.Point(84, 492)
        Me.LblTotalPV.Name = "LblTotalPV"
        Me.LblTotalPV.Size = New System.Drawing.Size(54, 12)
        Me.LblTotalPV.TabIndex = 5844
        Me.LblTotalPV.Text = "Total P.V."
        '
        'TxtTotalPV
        '
        Me.TxtTotalPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalPV.Enabled = False
        Me.TxtTotalPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalPV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalPV.Location = New System.Drawing.Point(82, 507)
        Me.TxtTotalPV.MaxLength = 1000
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalPV.TabIndex = 5843
        Me.TxtTotalPV.Tag = "Barcode"
        '
        'LblTotalCV
        '
        Me.LblTotalCV.AutoSize = True
        Me.LblTotalCV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalCV.Location = New System.Drawing.Point(7, 492)
        Me.LblTotalCV.Name = "LblTotalCV"
        Me.LblTotalCV.Size = New System.Drawing.Size(53, 12)
        Me.LblTotalCV.TabIndex = 5842
        Me.LblTotalCV.Text = "Total C.V."
        '
        'TxtTotalCV
        '
        Me.TxtTotalCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalCV.Enabled = False
        Me.TxtTotalCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalCV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalCV.Location = New System.Drawing.Point(4, 507)
        Me.TxtTotalCV.MaxLength = 1000
        Me.TxtTotalCV.MyText = Nothing
        Me.TxtTotalCV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalCV.Name = "TxtTotalCV"
        Me.TxtTotalCV.SecurityCode = Nothing
        Me.TxtTotalCV.Size = New System.Drawing.Size(79, 22)
        Me.TxtTotalCV.TabIndex = 5841
        Me.TxtTotalCV.Tag = "Barcode"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(335, 119)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 10)
        Me.Label39.TabIndex = 5838
        Me.Label39.Text = "Cmmssn:"
        Me.ToolTip1.SetToolTip(Me.Label39, "R.P.")
        Me.Label39.Visible = False
        '
        'TxtCommssn
        '
        Me.TxtCommssn.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCommssn.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCommssn.Enabled = False
        Me.TxtCommssn.EnterColor = System.Drawing.Color.Empty
        Me.TxtCommssn.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCommssn.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCommssn.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCommssn.Location = New System.Drawing.Point(338, 124)
        Me.TxtCommssn.MaxLength = 10
        Me.TxtCommssn.MyText = Nothing
        Me.TxtCommssn.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCommssn.Name = "TxtCommssn"
        Me.TxtCommssn.SecurityCode = Nothing
        Me.TxtCommssn.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtCommssn.TabIndex = 5837
        Me.TxtCommssn.Tag = "PR"
        Me.TxtCommssn.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(223, 119)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 10)
        Me.Label38.TabIndex = 5836
        Me.Label38.Text = "RP:"
        Me.ToolTip1.SetToolTip(Me.Label38, "R.P.")
        Me.Label38.Visible = False
        '
        'TxtRP
        '
        Me.TxtRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRP.Enabled = False
        Me.TxtRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRP.Location = New System.Drawing.Point(216, 124)
        Me.TxtRP.MaxLength = 10
        Me.TxtRP.MyText = Nothing
        Me.TxtRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRP.Name = "TxtRP"
        Me.TxtRP.SecurityCode = Nothing
        Me.TxtRP.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtRP.TabIndex = 5832
        Me.TxtRP.Tag = "PR"
        Me.TxtRP.Visible = False
        '
        'TxtPV
        '
        Me.TxtPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPV.Enabled = False
        Me.TxtPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPV.Location = New System.Drawing.Point(181, 124)
        Me.TxtPV.MaxLength = 10
        Me.TxtPV.MyText = Nothing
        Me.TxtPV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPV.Name = "TxtPV"
        Me.TxtPV.SecurityCode = Nothing
        Me.TxtPV.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtPV.TabIndex = 5831
        Me.TxtPV.Tag = "PV"
        Me.TxtPV.Visible = False
        '
        'TxtCV
        '
        Me.TxtCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCV.Enabled = False
        Me.TxtCV.EnterColor = System.Drawing.Color.Empty
        Me.TxtCV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtCV.Location = New System.Drawing.Point(146, 124)
        Me.TxtCV.MaxLength = 10
        Me.TxtCV.MyText = Nothing
        Me.TxtCV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtCV.Name = "TxtCV"
        Me.TxtCV.SecurityCode = Nothing
        Me.TxtCV.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtCV.TabIndex = 5830
        Me.TxtCV.Tag = "CV"
        Me.TxtCV.Visible = False
        '
        'TxtBV
        '
        Me.TxtBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBV.Enabled = False
        Me.TxtBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBV.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtBV.Location = New System.Drawing.Point(111, 124)
        Me.TxtBV.MaxLength = 10
        Me.TxtBV.MyText = Nothing
        Me.TxtBV.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBV.Name = "TxtBV"
        Me.TxtBV.SecurityCode = Nothing
        Me.TxtBV.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtBV.TabIndex = 5829
        Me.TxtBV.Tag = "BV"
        Me.TxtBV.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(594, ClmNo_Qty)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 12)
        Me.Label12.TabIndex = 5828
        Me.Label12.Text = "P.StateCode"
        Me.Label12.Visible = False
        '
        'TxtPartyStateCode
        '
        Me.TxtPartyStateCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyStateCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPartyStateCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPartyStateCode.Enabled = False
        Me.TxtPartyStateCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyStateCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPartyStateCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyStateCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyStateCode.Location = New System.Drawing.Point(661, 8)
        Me.TxtPartyStateCode.MaxLength = 1000
        Me.TxtPartyStateCode.MyText = Nothing
        Me.TxtPartyStateCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyStateCode.Name = "TxtPartyStateCode"
        Me.TxtPartyStateCode.SecurityCode = Nothing
        Me.TxtPartyStateCode.Size = New System.Drawing.Size(ClmNo_ProdTye, 22)
        Me.TxtPartyStateCode.TabIndex = 5827
        Me.TxtPartyStateCode.Tag = "StateCode"
        Me.TxtPartyStateCode.Visible = False
        '
        'ChkBxCForm
        '
        Me.ChkBxCForm.AutoSize = True
        Me.ChkBxCForm.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxCForm.Location = New System.Drawing.Point(110, -8)
        Me.ChkBxCForm.Name = "ChkBxCForm"
        Me.ChkBxCForm.Size = New System.Drawing.Size(100, 16)
        Me.ChkBxCForm.TabIndex = 12
        Me.ChkBxCForm.Text = "Against C Form"
        Me.ChkBxCForm.UseVisualStyleBackColor = True
        '
        'TxtPartyGroupId
        '
        Me.TxtPartyGroupId.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyGroupId.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPartyGroupId.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPartyGroupId.Enabled = False
        Me.TxtPartyGroupId.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyGroupId.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPartyGroupId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyGroupId.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyGroupId.Location = New System.Drawing.Point(551, 9)
        Me.TxtPartyGroupId.MaxLength = 1000
        Me.TxtPartyGroupId.MyText = Nothing
        Me.TxtPartyGroupId.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyGroupId.Name = "TxtPartyGroupId"
        Me.TxtPartyGroupId.SecurityCode = Nothing
        Me.TxtPartyGroupId.Size = New System.Drawing.Size(ClmNo_TotalTaxAmt, 22)
        Me.TxtPartyGroupId.TabIndex = 5825
        Me.TxtPartyGroupId.Tag = "GroupId"
        Me.TxtPartyGroupId.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(469, ClmNo_Qty)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 12)
        Me.Label10.TabIndex = 5826
        Me.Label10.Text = "Party GroupId"
        Me.Label10.Visible = False
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Image = CType(resources.GetObject("BtnClear.Image"), System.Drawing.Image)
        Me.BtnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(745, 220)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(60, 24)
        Me.BtnClear.TabIndex = 80
        Me.BtnClear.Text = "C&lear"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BtnClear, "Clear - (Alt+L)")
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(313, 572)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 2)
        Me.Label34.TabIndex = 5824
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(411, 588)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 12)
        Me.Label33.TabIndex = 5823
        Me.Label33.Text = "Disc. (%)"
        Me.Label33.Visible = False
        '
        'TxtCashDiscPer
        '
        Me.TxtCashDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCashDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscPer.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscPer.Location = New System.Drawing.Point(398, 596)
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(53, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 12)
        Me.Label11.TabIndex = 5819
        Me.Label11.Text = "Barcode:"
        '
        'TxtDP
        '
        Me.TxtDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDP.Enabled = False
        Me.TxtDP.EnterColor = System.Drawing.Color.Empty
        Me.TxtDP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtDP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDP.Location = New System.Drawing.Point(561, 182)
        Me.TxtDP.MaxLength = 10
        Me.TxtDP.MyText = Nothing
        Me.TxtDP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDP.Name = "TxtDP"
        Me.TxtDP.SecurityCode = Nothing
        Me.TxtDP.Size = New System.Drawing.Size(52, 22)
        Me.TxtDP.TabIndex = 31
        Me.TxtDP.Tag = "DP"
        '
        'TxtBarcode
        '
        Me.TxtBarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBarcode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBarcode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBarcode.EnterColor = System.Drawing.Color.Empty
        Me.TxtBarcode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtBarcode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBarcode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Location = New System.Drawing.Point(125, 156)
        Me.TxtBarcode.MaxLength = 100
        Me.TxtBarcode.MyText = Nothing
        Me.TxtBarcode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtBarcode.Name = "TxtBarcode"
        Me.TxtBarcode.SecurityCode = Nothing
        Me.TxtBarcode.Size = New System.Drawing.Size(95, 22)
        Me.TxtBarcode.TabIndex = 23
        Me.TxtBarcode.Tag = "ProductName"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(535, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 12)
        Me.Label8.TabIndex = 5759
        Me.Label8.Text = "DP:"
        Me.ToolTip1.SetToolTip(Me.Label8, "Distributor Price")
        '
        'TxtBillNo
        '
        Me.TxtBillNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBillNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBillNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBillNo.Enabled = False
        Me.TxtBillNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtBillNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtBillNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBillNo.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtBillNo.Location = New System.Drawing.Point(776, ClmNo_UOM)
        Me.TxtBillNo.MyText = Nothing
        Me.TxtBillNo.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtBillNo.Name = "TxtBillNo"
        Me.TxtBillNo.SecurityCode = Nothing
        Me.TxtBillNo.Size = New System.Drawing.Size(84, 22)
        Me.TxtBillNo.TabIndex = 12
        Me.TxtBillNo.Tag = "PartyCode"
        Me.TxtBillNo.Visible = False
        '
        'TxtMRP
        '
        Me.TxtMRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtMRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMRP.Enabled = False
        Me.TxtMRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtMRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtMRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtMRP.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtMRP.Location = New System.Drawing.Point(790, 135)
        Me.TxtMRP.MaxLength = 10
        Me.TxtMRP.MyText = Nothing
        Me.TxtMRP.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.SecurityCode = Nothing
        Me.TxtMRP.Size = New System.Drawing.Size(ClmNo_IGST, 22)
        Me.TxtMRP.TabIndex = 29
        Me.TxtMRP.Tag = "MRP"
        Me.TxtMRP.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(758, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 12)
        Me.Label1.TabIndex = 5757
        Me.Label1.Text = "MRP:"
        Me.Label1.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(534, ClmNo_IGSTAmt)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 12)
        Me.Label32.TabIndex = 5818
        Me.Label32.Text = "Bill No.:"
        Me.Label32.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(393, 492)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 5814
        Me.Label31.Text = "Total Qty"
        '
        'TxtTotalQty
        '
        Me.TxtTotalQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTotalQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalQty.Enabled = False
        Me.TxtTotalQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalQty.Location = New System.Drawing.Point(388, 507)
        Me.TxtTotalQty.MaxLength = 1000
        Me.TxtTotalQty.MyText = Nothing
        Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalQty.Name = "TxtTotalQty"
        Me.TxtTotalQty.SecurityCode = Nothing
        Me.TxtTotalQty.Size = New System.Drawing.Size(78, 22)
        Me.TxtTotalQty.TabIndex = 5813
        Me.TxtTotalQty.Tag = "Barcode"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(324, 529)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(105, 16)
        Me.Label29.TabIndex = 5810
        Me.Label29.Text = "NET PAYABLE"
        Me.ToolTip1.SetToolTip(Me.Label29, "Net Payable Amount")
        '
        'TxtNetPayable
        '
        Me.TxtNetPayable.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtNetPayable.Enabled = False
        Me.TxtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Location = New System.Drawing.Point(314, 548)
        Me.TxtNetPayable.MaxLength = 1000
        Me.TxtNetPayable.MyText = Nothing
        Me.TxtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetPayable.Name = "TxtNetPayable"
        Me.TxtNetPayable.SecurityCode = Nothing
        Me.TxtNetPayable.Size = New System.Drawing.Size(83, 22)
        Me.TxtNetPayable.TabIndex = 5809
        Me.TxtNetPayable.Tag = "Barcode"
        Me.TxtNetPayable.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(463, 588)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 12)
        Me.Label28.TabIndex = 5808
        Me.Label28.Text = "Cash Disc.(-)"
        Me.Label28.Visible = False
        '
        'TxtCashDiscAmt
        '
        Me.TxtCashDiscAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCashDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCashDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCashDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCashDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCashDiscAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCashDiscAmt.Location = New System.Drawing.Point(455, 596)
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
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(69, 530)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 12)
        Me.Label27.TabIndex = 5806
        Me.Label27.Text = "Total Amount"
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalAmount.Enabled = False
        Me.TxtTotalAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTotalAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTotalAmount.Location = New System.Drawing.Point(69, 545)
        Me.TxtTotalAmount.MaxLength = 1000
        Me.TxtTotalAmount.MyText = Nothing
        Me.TxtTotalAmount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.SecurityCode = Nothing
        Me.TxtTotalAmount.Size = New System.Drawing.Size(83, 22)
        Me.TxtTotalAmount.TabIndex = 5805
        Me.TxtTotalAmount.Tag = "Barcode"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 530)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 12)
        Me.Label26.TabIndex = 5804
        Me.Label26.Text = "Round Off"
        '
        'TxtRndOff
        '
        Me.TxtRndOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRndOff.Enabled = False
        Me.TxtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.TxtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRndOff.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtRndOff.Location = New System.Drawing.Point(4, 545)
        Me.TxtRndOff.MaxLength = 1000
        Me.TxtRndOff.MyText = Nothing
        Me.TxtRndOff.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtRndOff.Name = "TxtRndOff"
        Me.TxtRndOff.SecurityCode = Nothing
        Me.TxtRndOff.Size = New System.Drawing.Size(66, 22)
        Me.TxtRndOff.TabIndex = 5803
        Me.TxtRndOff.Tag = "Barcode"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(548, 492)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 12)
        Me.Label22.TabIndex = 5800
        Me.Label22.Text = "Trade Disc.(-)"
        '
        'TxtTradeDisc
        '
        Me.TxtTradeDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTradeDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTradeDisc.Enabled = False
        Me.TxtTradeDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtTradeDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTradeDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTradeDisc.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtTradeDisc.Location = New System.Drawing.Point(548, 507)
        Me.TxtTradeDisc.MaxLength = 1000
        Me.TxtTradeDisc.MyText = Nothing
        Me.TxtTradeDisc.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTradeDisc.Name = "TxtTradeDisc"
        Me.TxtTradeDisc.SecurityCode = Nothing
        Me.TxtTradeDisc.Size = New System.Drawing.Size(83, 22)
        Me.TxtTradeDisc.TabIndex = 5799
        Me.TxtTradeDisc.Tag = "Barcode"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(481, 492)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 12)
        Me.Label21.TabIndex = 5798
        Me.Label21.Text = "Amount"
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAmount.Enabled = False
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmount.Location = New System.Drawing.Point(466, 507)
        Me.TxtAmount.MaxLength = 1000
        Me.TxtAmount.MyText = Nothing
        Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.SecurityCode = Nothing
        Me.TxtAmount.Size = New System.Drawing.Size(83, 22)
        Me.TxtAmount.TabIndex = 5797
        Me.TxtAmount.Tag = "Barcode"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(618, 185)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(ClmNo_ProdTye, 12)
        Me.Label16.TabIndex = 5791
        Me.Label16.Text = "Amt.:"
        '
        'TxtAmt
        '
        Me.TxtAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAmt.Enabled = False
        Me.TxtAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtAmt.Location = New System.Drawing.Point(660, 180)
        Me.TxtAmt.MaxLength = 1000
        Me.TxtAmt.MyText = Nothing
        Me.TxtAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.SecurityCode = Nothing
        Me.TxtAmt.Size = New System.Drawing.Size(72, 22)
        Me.TxtAmt.TabIndex = ClmNo_TotalTaxAmt
        Me.TxtAmt.Tag = "Barcode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(369, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 5789
        Me.Label6.Text = "Disc. Amt.:"
        '
        'TxtDiscAmt
        '
        Me.TxtDiscAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscAmt.Enabled = False
        Me.TxtDiscAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtDiscAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscAmt.Location = New System.Drawing.Point(435, 182)
        Me.TxtDiscAmt.MaxLength = 1000
        Me.TxtDiscAmt.MyText = Nothing
        Me.TxtDiscAmt.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscAmt.Name = "TxtDiscAmt"
        Me.TxtDiscAmt.SecurityCode = Nothing
        Me.TxtDiscAmt.Size = New System.Drawing.Size(89, 22)
        Me.TxtDiscAmt.TabIndex = ClmNo_IGST
        Me.TxtDiscAmt.Tag = "Barcode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(224, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 12)
        Me.Label4.TabIndex = 5787
        Me.Label4.Text = "Disc. (%):"
        '
        'TxtDiscPer
        '
        Me.TxtDiscPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtDiscPer.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDiscPer.Enabled = False
        Me.TxtDiscPer.EnterColor = System.Drawing.Color.Empty
        Me.TxtDiscPer.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtDiscPer.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDiscPer.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtDiscPer.Location = New System.Drawing.Point(288, 182)
        Me.TxtDiscPer.MaxLength = 5
        Me.TxtDiscPer.MyText = "Discount"
        Me.TxtDiscPer.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtDiscPer.Name = "TxtDiscPer"
        Me.TxtDiscPer.SecurityCode = Nothing
        Me.TxtDiscPer.Size = New System.Drawing.Size(77, 22)
        Me.TxtDiscPer.TabIndex = ClmNo_CGST
        Me.TxtDiscPer.Tag = "Barcode"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(691, 220)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(52, 24)
        Me.BtnAdd.TabIndex = 51
        Me.BtnAdd.Tag = "  &ADD"
        Me.BtnAdd.Text = "  &ADD"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BtnAdd, "ADD Product- (Alt+A)")
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(12, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 12)
        Me.Label15.TabIndex = 5785
        Me.Label15.Text = "PRODUCT DETAIL"
        '
        'LblPrdDltLine
        '
        Me.LblPrdDltLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrdDltLine.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrdDltLine.Location = New System.Drawing.Point(111, 134)
    End Sub


End Class
