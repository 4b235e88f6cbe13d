Imports System.ComponentModel
Partial Class FrmChallan
  Inherits DevComponents.DotNetBar.Office2007Form
  'Required by the Windows Form Designer
  'DO NOT MODIFY THE CODE OF THIS METHOD WITH THE CODE EDITOR.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChallan))
    Me.PnlBorder = New System.Windows.Forms.Panel
    Me.TxtContactNo = New NewTexBoxControl.BISPLTextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.TxtAddress = New NewTexBoxControl.BISPLTextBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label31 = New System.Windows.Forms.Label
    Me.CmbChallanFor = New System.Windows.Forms.ComboBox
    Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox
    Me.Label47 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.BtnCancel = New System.Windows.Forms.Button
    Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
    Me.BtnSave = New System.Windows.Forms.Button
    Me.Label11 = New System.Windows.Forms.Label
    Me.BtnReset = New System.Windows.Forms.Button
    Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
    Me.Label13 = New System.Windows.Forms.Label
    Me.GridData = New FlexCell.Grid
    Me.TxtNetPayable = New NewTexBoxControl.BISPLTextBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.txtTax = New NewTexBoxControl.BISPLTextBox
    Me.txtRemarks = New NewTexBoxControl.BISPLTextBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.CmbGroup = New System.Windows.Forms.ComboBox
    Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.LblParty = New System.Windows.Forms.Label
    Me.cmbParty = New System.Windows.Forms.ComboBox
    Me.pnlAmount = New System.Windows.Forms.Panel
    Me.txtRefNo = New NewTexBoxControl.BISPLTextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.dtpBillDate = New System.Windows.Forms.DateTimePicker
    Me.Label6 = New System.Windows.Forms.Label
    Me.PnlBorder.SuspendLayout()
    Me.SuspendLayout()
    '
    'PnlBorder
    '
    Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PnlBorder.Controls.Add(Me.TxtContactNo)
    Me.PnlBorder.Controls.Add(Me.Label4)
    Me.PnlBorder.Controls.Add(Me.TxtAddress)
    Me.PnlBorder.Controls.Add(Me.Label3)
    Me.PnlBorder.Controls.Add(Me.Label31)
    Me.PnlBorder.Controls.Add(Me.CmbChallanFor)
    Me.PnlBorder.Controls.Add(Me.TxtTotalQty)
    Me.PnlBorder.Controls.Add(Me.Label47)
    Me.PnlBorder.Controls.Add(Me.Label2)
    Me.PnlBorder.Controls.Add(Me.BtnCancel)
    Me.PnlBorder.Controls.Add(Me.txtRndOff)
    Me.PnlBorder.Controls.Add(Me.BtnSave)
    Me.PnlBorder.Controls.Add(Me.Label11)
    Me.PnlBorder.Controls.Add(Me.BtnReset)
    Me.PnlBorder.Controls.Add(Me.txtTotalAmt)
    Me.PnlBorder.Controls.Add(Me.Label13)
    Me.PnlBorder.Controls.Add(Me.GridData)
    Me.PnlBorder.Controls.Add(Me.TxtNetPayable)
    Me.PnlBorder.Controls.Add(Me.Label9)
    Me.PnlBorder.Controls.Add(Me.txtTax)
    Me.PnlBorder.Controls.Add(Me.txtRemarks)
    Me.PnlBorder.Controls.Add(Me.Label12)
    Me.PnlBorder.Controls.Add(Me.TxtPartyName)
    Me.PnlBorder.Controls.Add(Me.Label8)
    Me.PnlBorder.Controls.Add(Me.CmbGroup)
    Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
    Me.PnlBorder.Controls.Add(Me.Label7)
    Me.PnlBorder.Controls.Add(Me.LblParty)
    Me.PnlBorder.Controls.Add(Me.cmbParty)
    Me.PnlBorder.Controls.Add(Me.pnlAmount)
    Me.PnlBorder.Controls.Add(Me.txtRefNo)
    Me.PnlBorder.Controls.Add(Me.Label1)
    Me.PnlBorder.Controls.Add(Me.dtpBillDate)
    Me.PnlBorder.Controls.Add(Me.Label6)
    Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PnlBorder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
    Me.PnlBorder.Name = "PnlBorder"
    Me.PnlBorder.Size = New System.Drawing.Size(739, 589)
    Me.PnlBorder.TabIndex = 1
    '
    'TxtContactNo
    '
    Me.TxtContactNo.BackColor = System.Drawing.Color.White
    Me.TxtContactNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtContactNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtContactNo.EnterColor = System.Drawing.Color.Empty
    Me.TxtContactNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.TxtContactNo.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtContactNo.LeaveColor = System.Drawing.Color.Empty
    Me.TxtContactNo.Location = New System.Drawing.Point(506, 90)
    Me.TxtContactNo.MyText = Nothing
    Me.TxtContactNo.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtContactNo.Name = "TxtContactNo"
    Me.TxtContactNo.SecurityCode = Nothing
    Me.TxtContactNo.Size = New System.Drawing.Size(217, 22)
    Me.TxtContactNo.TabIndex = 18
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(435, 95)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(63, 16)
    Me.Label4.TabIndex = 5857
    Me.Label4.Text = "Contact No."
    '
    'TxtAddress
    '
    Me.TxtAddress.BackColor = System.Drawing.Color.White
    Me.TxtAddress.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtAddress.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtAddress.EnterColor = System.Drawing.Color.Empty
    Me.TxtAddress.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.TxtAddress.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtAddress.LeaveColor = System.Drawing.Color.Empty
    Me.TxtAddress.Location = New System.Drawing.Point(115, 118)
    Me.TxtAddress.MyText = Nothing
    Me.TxtAddress.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtAddress.Name = "TxtAddress"
    Me.TxtAddress.SecurityCode = Nothing
    Me.TxtAddress.Size = New System.Drawing.Size(310, 22)
    Me.TxtAddress.TabIndex = 19
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(35, 123)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(78, 16)
    Me.Label3.TabIndex = 5856
    Me.Label3.Text = "Address"
    '
    'Label31
    '
    Me.Label31.AutoSize = True
    Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.Location = New System.Drawing.Point(2, 503)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(53, 12)
    Me.Label31.TabIndex = 5816
    Me.Label31.Text = "Total Qty"
    '
    'CmbChallanFor
    '
    Me.CmbChallanFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CmbChallanFor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmbChallanFor.FormattingEnabled = True
    Me.CmbChallanFor.Location = New System.Drawing.Point(115, 36)
    Me.CmbChallanFor.Name = "CmbChallanFor"
    Me.CmbChallanFor.Size = New System.Drawing.Size(116, 21)
    Me.CmbChallanFor.TabIndex = 5
    Me.CmbChallanFor.Tag = "ChallanFor"
    '
    'TxtTotalQty
    '
    Me.TxtTotalQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtTotalQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
    Me.TxtTotalQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtTotalQty.Enabled = False
    Me.TxtTotalQty.EnterColor = System.Drawing.Color.Empty
    Me.TxtTotalQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtTotalQty.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtTotalQty.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtTotalQty.Location = New System.Drawing.Point(5, 522)
    Me.TxtTotalQty.MaxLength = 1000
    Me.TxtTotalQty.MyText = Nothing
    Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtTotalQty.Name = "TxtTotalQty"
    Me.TxtTotalQty.SecurityCode = Nothing
    Me.TxtTotalQty.Size = New System.Drawing.Size(84, 22)
    Me.TxtTotalQty.TabIndex = 5815
    Me.TxtTotalQty.Tag = "Barcode"
    '
    'Label47
    '
    Me.Label47.AutoSize = True
    Me.Label47.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label47.Location = New System.Drawing.Point(35, 39)
    Me.Label47.Name = "Label47"
    Me.Label47.Size = New System.Drawing.Size(64, 12)
    Me.Label47.TabIndex = 5855
    Me.Label47.Text = "Challan For:"
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(196, 503)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(61, 16)
    Me.Label2.TabIndex = 280
    Me.Label2.Text = "Rnd. Off"
    '
    'BtnCancel
    '
    Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
    Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnCancel.Location = New System.Drawing.Point(72, 556)
    Me.BtnCancel.Name = "BtnCancel"
    Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
    Me.BtnCancel.TabIndex = 110
    Me.BtnCancel.Text = "  &Cancel"
    Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnCancel.UseVisualStyleBackColor = True
    '
    'txtRndOff
    '
    Me.txtRndOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
    Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.txtRndOff.Enabled = False
    Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
    Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.txtRndOff.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtRndOff.Location = New System.Drawing.Point(199, 522)
    Me.txtRndOff.MyText = Nothing
    Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
    Me.txtRndOff.Name = "txtRndOff"
    Me.txtRndOff.SecurityCode = Nothing
    Me.txtRndOff.Size = New System.Drawing.Size(57, 22)
    Me.txtRndOff.TabIndex = 281
    '
    'BtnSave
    '
    Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
    Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnSave.Location = New System.Drawing.Point(5, 556)
    Me.BtnSave.Name = "BtnSave"
    Me.BtnSave.Size = New System.Drawing.Size(67, 24)
    Me.BtnSave.TabIndex = 100
    Me.BtnSave.Text = "&Save "
    Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnSave.UseVisualStyleBackColor = True
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.Transparent
    Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(85, 503)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(96, 16)
    Me.Label11.TabIndex = 278
    Me.Label11.Text = "Total Amount"
    '
    'BtnReset
    '
    Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnReset.Location = New System.Drawing.Point(142, 556)
    Me.BtnReset.Name = "BtnReset"
    Me.BtnReset.Size = New System.Drawing.Size(52, 24)
    Me.BtnReset.TabIndex = 120
    Me.BtnReset.Text = "&Reset"
    Me.BtnReset.UseVisualStyleBackColor = True
    '
    'txtTotalAmt
    '
    Me.txtTotalAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
    Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.txtTotalAmt.Enabled = False
    Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
    Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.txtTotalAmt.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtTotalAmt.Location = New System.Drawing.Point(88, 522)
    Me.txtTotalAmt.MyText = Nothing
    Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
    Me.txtTotalAmt.Name = "txtTotalAmt"
    Me.txtTotalAmt.SecurityCode = Nothing
    Me.txtTotalAmt.Size = New System.Drawing.Size(112, 22)
    Me.txtTotalAmt.TabIndex = 279
    '
    'Label13
    '
    Me.Label13.BackColor = System.Drawing.Color.Transparent
    Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(267, 503)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(93, 16)
    Me.Label13.TabIndex = 275
    Me.Label13.Text = "Net Payable"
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
    Me.GridData.DefaultRowHeight = CType(20, Short)
    Me.GridData.DisplayRowNumber = True
    Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
    Me.GridData.Location = New System.Drawing.Point(5, 158)
    Me.GridData.Name = "GridData"
    Me.GridData.Rows = 1
    Me.GridData.Size = New System.Drawing.Size(727, 318)
    Me.GridData.TabIndex = 50
    Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
    '
    'TxtNetPayable
    '
    Me.TxtNetPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
    Me.TxtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtNetPayable.Enabled = False
    Me.TxtNetPayable.EnterColor = System.Drawing.Color.Empty
    Me.TxtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.TxtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtNetPayable.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtNetPayable.Location = New System.Drawing.Point(255, 522)
    Me.TxtNetPayable.MyText = Nothing
    Me.TxtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtNetPayable.Name = "TxtNetPayable"
    Me.TxtNetPayable.SecurityCode = Nothing
    Me.TxtNetPayable.Size = New System.Drawing.Size(113, 22)
    Me.TxtNetPayable.TabIndex = 274
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.Color.Transparent
    Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(435, 123)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(50, 16)
    Me.Label9.TabIndex = 1004
    Me.Label9.Text = "Remarks"
    '
    'txtTax
    '
    Me.txtTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
    Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.txtTax.EnterColor = System.Drawing.Color.Empty
    Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.txtTax.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.txtTax.Location = New System.Drawing.Point(367, 522)
    Me.txtTax.MyText = Nothing
    Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
    Me.txtTax.Name = "txtTax"
    Me.txtTax.SecurityCode = Nothing
    Me.txtTax.Size = New System.Drawing.Size(79, 22)
    Me.txtTax.TabIndex = 277
    Me.txtTax.Visible = False
    '
    'txtRemarks
    '
    Me.txtRemarks.BackColor = System.Drawing.Color.White
    Me.txtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.txtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.txtRemarks.EnterColor = System.Drawing.Color.Empty
    Me.txtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
    Me.txtRemarks.Location = New System.Drawing.Point(506, 118)
    Me.txtRemarks.MyText = Nothing
    Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
    Me.txtRemarks.Name = "txtRemarks"
    Me.txtRemarks.SecurityCode = Nothing
    Me.txtRemarks.Size = New System.Drawing.Size(217, 22)
    Me.txtRemarks.TabIndex = 20
    '
    'Label12
    '
    Me.Label12.BackColor = System.Drawing.Color.Transparent
    Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(364, 503)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(68, 16)
    Me.Label12.TabIndex = 276
    Me.Label12.Text = "Total Tax Amount"
    Me.Label12.Visible = False
    '
    'TxtPartyName
    '
    Me.TxtPartyName.BackColor = System.Drawing.Color.White
    Me.TxtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtPartyName.EnterColor = System.Drawing.Color.Empty
    Me.TxtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.TxtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtPartyName.LeaveColor = System.Drawing.Color.Empty
    Me.TxtPartyName.Location = New System.Drawing.Point(115, 90)
    Me.TxtPartyName.MyText = Nothing
    Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtPartyName.Name = "TxtPartyName"
    Me.TxtPartyName.SecurityCode = Nothing
    Me.TxtPartyName.Size = New System.Drawing.Size(310, 22)
    Me.TxtPartyName.TabIndex = 16
    Me.TxtPartyName.Visible = False
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.Color.Transparent
    Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(435, 65)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(68, 16)
    Me.Label8.TabIndex = 1002
    Me.Label8.Text = "Select Group"
    '
    'CmbGroup
    '
    Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CmbGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmbGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmbGroup.Location = New System.Drawing.Point(506, 62)
    Me.CmbGroup.Name = "CmbGroup"
    Me.CmbGroup.Size = New System.Drawing.Size(217, 21)
    Me.CmbGroup.TabIndex = 14
    '
    'TxtPartyCode
    '
    Me.TxtPartyCode.BackColor = System.Drawing.Color.LightSteelBlue
    Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.TxtPartyCode.Enabled = False
    Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
    Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtPartyCode.LeaveColor = System.Drawing.Color.Empty
    Me.TxtPartyCode.Location = New System.Drawing.Point(356, 90)
    Me.TxtPartyCode.MyText = Nothing
    Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtPartyCode.Name = "TxtPartyCode"
    Me.TxtPartyCode.SecurityCode = Nothing
    Me.TxtPartyCode.Size = New System.Drawing.Size(69, 22)
    Me.TxtPartyCode.TabIndex = 18
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(435, 36)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(80, 16)
    Me.Label7.TabIndex = 617
    Me.Label7.Text = "Party Code"
    Me.Label7.Visible = False
    '
    'LblParty
    '
    Me.LblParty.BackColor = System.Drawing.Color.Transparent
    Me.LblParty.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblParty.Location = New System.Drawing.Point(35, 94)
    Me.LblParty.Name = "LblParty"
    Me.LblParty.Size = New System.Drawing.Size(78, 16)
    Me.LblParty.TabIndex = 616
    Me.LblParty.Text = "Select Party"
    '
    'cmbParty
    '
    Me.cmbParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmbParty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbParty.Location = New System.Drawing.Point(115, 90)
    Me.cmbParty.Name = "cmbParty"
    Me.cmbParty.Size = New System.Drawing.Size(240, 21)
    Me.cmbParty.TabIndex = 16
    '
    'pnlAmount
    '
    Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlAmount.Location = New System.Drawing.Point(-1, 496)
    Me.pnlAmount.Name = "pnlAmount"
    Me.pnlAmount.Size = New System.Drawing.Size(739, 55)
    Me.pnlAmount.TabIndex = 613
    '
    'txtRefNo
    '
    Me.txtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.txtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
    Me.txtRefNo.EnterColor = System.Drawing.Color.Empty
    Me.txtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
    Me.txtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.txtRefNo.LeaveColor = System.Drawing.Color.Empty
    Me.txtRefNo.Location = New System.Drawing.Point(115, 63)
    Me.txtRefNo.MyText = Nothing
    Me.txtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
    Me.txtRefNo.Name = "txtRefNo"
    Me.txtRefNo.SecurityCode = Nothing
    Me.txtRefNo.Size = New System.Drawing.Size(116, 22)
    Me.txtRefNo.TabIndex = 10
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(35, 68)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(46, 16)
    Me.Label1.TabIndex = 611
    Me.Label1.Text = "Ref. No."
    '
    'dtpBillDate
    '
    Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
    Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpBillDate.Location = New System.Drawing.Point(308, 63)
    Me.dtpBillDate.Name = "dtpBillDate"
    Me.dtpBillDate.Size = New System.Drawing.Size(117, 21)
    Me.dtpBillDate.TabIndex = 12
    Me.dtpBillDate.Value = New Date(2013, 9, 19, 0, 0, 0, 0)
    '
    'Label6
    '
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(237, 65)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(91, 16)
    Me.Label6.TabIndex = 608
    Me.Label6.Text = "Challan Date"
    '
    'FrmChallan
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(739, 589)
    Me.Controls.Add(Me.PnlBorder)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "FrmChallan"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Generate Challan"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.PnlBorder.ResumeLayout(False)
    Me.PnlBorder.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

End Class
