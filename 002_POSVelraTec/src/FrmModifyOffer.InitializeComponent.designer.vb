Partial Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmModifyOffer))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblTotalRcrd = New System.Windows.Forms.Label
        Me.ChkALL = New System.Windows.Forms.CheckBox
        Me.GrdOfferFor = New FlexCell.Grid
        Me.CmbOfferFor = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CmbMngStock = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTotalFreeQty = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnReset = New System.Windows.Forms.Button
        Me.TxtUID = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GrpParentProds = New System.Windows.Forms.GroupBox
        Me.GrdParentProd = New FlexCell.Grid
        Me.grpOffer = New System.Windows.Forms.GroupBox
        Me.dtInward = New FlexCell.Grid
        Me.txtQty = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtBv = New NewTexBoxControl.BISPLTextBox
        Me.LblBV = New System.Windows.Forms.Label
        Me.txtDp = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMrp = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbBatch = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtProductName = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProdId = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpOfferTo = New System.Windows.Forms.DateTimePicker
        Me.LblTo = New System.Windows.Forms.Label
        Me.dtpOfferFrom = New System.Windows.Forms.DateTimePicker
        Me.LblFrom = New System.Windows.Forms.Label
        Me.cmbProductType = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbOfferType = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TmBlink1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmBlink = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.GrpParentProds.SuspendLayout()
        Me.grpOffer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BackColor = System.Drawing.Color.Transparent
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.TxtUID)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(768, 612)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.LblTotalRcrd)
        Me.pnlControls.Controls.Add(Me.ChkALL)
        Me.pnlControls.Controls.Add(Me.GrdOfferFor)
        Me.pnlControls.Controls.Add(Me.CmbOfferFor)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.CmbMngStock)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.TxtTotalFreeQty)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.BtnClear)
        Me.pnlControls.Controls.Add(Me.BtnAdd)
        Me.pnlControls.Controls.Add(Me.BtnCancel)
        Me.pnlControls.Controls.Add(Me.BtnSave)
        Me.pnlControls.Controls.Add(Me.BtnReset)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.GrpParentProds)
        Me.pnlControls.Controls.Add(Me.grpOffer)
        Me.pnlControls.Controls.Add(Me.txtQty)
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtBv)
        Me.pnlControls.Controls.Add(Me.LblBV)
        Me.pnlControls.Controls.Add(Me.txtDp)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtMrp)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.cmbBatch)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.txtProductName)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.txtProdId)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.dtpOfferTo)
        Me.pnlControls.Controls.Add(Me.LblTo)
        Me.pnlControls.Controls.Add(Me.dtpOfferFrom)
        Me.pnlControls.Controls.Add(Me.LblFrom)
        Me.pnlControls.Controls.Add(Me.cmbProductType)
        Me.pnlControls.Controls.Add(Me.Label23)
        Me.pnlControls.Controls.Add(Me.cmbOfferType)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(-1, -1)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(764, 611)
        Me.pnlControls.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(488, 2)
        Me.Label11.TabIndex = 274
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(129, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(177, 12)
        Me.Label10.TabIndex = 273
        Me.Label10.Tag = ""
        Me.Label10.Text = "Press F6 to Jump on Product Code."
        '
        'LblTotalRcrd
        '
        Me.LblTotalRcrd.AutoSize = True
        Me.LblTotalRcrd.BackColor = System.Drawing.Color.Transparent
        Me.LblTotalRcrd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRcrd.Location = New System.Drawing.Point(581, 40)
        Me.LblTotalRcrd.Name = "LblTotalRcrd"
        Me.LblTotalRcrd.Size = New System.Drawing.Size(81, 12)
        Me.LblTotalRcrd.TabIndex = 272
        Me.LblTotalRcrd.Tag = "Total Record: 0"
        Me.LblTotalRcrd.Text = "Total Record: 0"
        '
        'ChkALL
        '
        Me.ChkALL.AutoSize = True
        Me.ChkALL.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkALL.Location = New System.Drawing.Point(437, 66)
        Me.ChkALL.Name = "ChkALL"
        Me.ChkALL.Size = New System.Drawing.Size(44, 16)
        Me.ChkALL.TabIndex = 271
        Me.ChkALL.Text = "ALL"
        Me.ChkALL.UseVisualStyleBackColor = True
        Me.ChkALL.Visible = False
        '
        'GrdOfferFor
        '
        Me.GrdOfferFor.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GrdOfferFor.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        Me.GrdOfferFor.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.GrdOfferFor.CellBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.CheckedImage = CType(resources.GetObject("GrdOfferFor.CheckedImage"), System.Drawing.Bitmap)
        Me.GrdOfferFor.Cols = 2
        Me.GrdOfferFor.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdOfferFor.DisplayRowNumber = True
        Me.GrdOfferFor.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdOfferFor.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdOfferFor.Location = New System.Drawing.Point(487, 56)
        Me.GrdOfferFor.Name = "GrdOfferFor"
        Me.GrdOfferFor.NullText = "0"
        Me.GrdOfferFor.Rows = 2
        Me.GrdOfferFor.Size = New System.Drawing.Size(259, 159)
        Me.GrdOfferFor.TabIndex = 8
        Me.GrdOfferFor.UncheckedImage = CType(resources.GetObject("GrdOfferFor.UncheckedImage"), System.Drawing.Bitmap)
        Me.GrdOfferFor.Visible = False
        '
        'CmbOfferFor
        '
        Me.CmbOfferFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOfferFor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbOfferFor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOfferFor.Location = New System.Drawing.Point(308, 62)
        Me.CmbOfferFor.Name = "CmbOfferFor"
        Me.CmbOfferFor.Size = New System.Drawing.Size(123, 21)
        Me.CmbOfferFor.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(252, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 12)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "Offer For"
        '
        'CmbMngStock
        '
        Me.CmbMngStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMngStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbMngStock.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMngStock.Location = New System.Drawing.Point(130, 62)
        Me.CmbMngStock.Name = "CmbMngStock"
        Me.CmbMngStock.Size = New System.Drawing.Size(118, 21)
        Me.CmbMngStock.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 12)
        Me.Label5.TabIndex = 265
        Me.Label5.Text = "Manage Stock"
        '
        'TxtTotalFreeQty
        '
        Me.TxtTotalFreeQty.BackColor = System.Drawing.Color.Ivory
        Me.TxtTotalFreeQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTotalFreeQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtTotalFreeQty.Enabled = False
        Me.TxtTotalFreeQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalFreeQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtTotalFreeQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalFreeQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalFreeQty.Location = New System.Drawing.Point(382, 184)
        Me.TxtTotalFreeQty.MyText = Nothing
        Me.TxtTotalFreeQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalFreeQty.Name = "TxtTotalFreeQty"
        Me.TxtTotalFreeQty.SecurityCode = Nothing
        Me.TxtTotalFreeQty.Size = New System.Drawing.Size(104, 22)
        Me.TxtTotalFreeQty.TabIndex = 263
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(301, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 12)
        Me.Label8.TabIndex = 264
        Me.Label8.Tag = "B.V."
        Me.Label8.Text = "Total Free Qty"
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.Black
        Me.BtnClear.Image = CType(resources.GetObject("BtnClear.Image"), System.Drawing.Image)
        Me.BtnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClear.Location = New System.Drawing.Point(236, 183)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(60, 24)
        Me.BtnClear.TabIndex = 19
        Me.BtnClear.Text = "C&lear"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Image = CType(resources.GetObject("BtnAdd.Image"), System.Drawing.Image)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(183, 183)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(52, 24)
        Me.BtnAdd.TabIndex = 18
        Me.BtnAdd.Text = "  &ADD"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(83, 566)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(71, 24)
        Me.BtnCancel.TabIndex = 261
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(16, 566)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(66, 24)
        Me.BtnSave.TabIndex = 260
        Me.BtnSave.Text = "&Modify"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnReset
        '
        Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReset.Location = New System.Drawing.Point(155, 566)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(52, 24)
        Me.BtnReset.TabIndex = 262
        Me.BtnReset.Text = "&Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'TxtUID
        '
        Me.TxtUID.BackColor = System.Drawing.Color.Ivory
        Me.TxtUID.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUID.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtUID.Enabled = False
        Me.TxtUID.EnterColor = System.Drawing.Color.Empty
        Me.TxtUID.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtUID.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUID.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUID.Location = New System.Drawing.Point(682, 4)
        Me.TxtUID.MyText = Nothing
        Me.TxtUID.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUID.Name = "TxtUID"
        Me.TxtUID.SecurityCode = Nothing
        Me.TxtUID.Size = New System.Drawing.Size(80, 22)
        Me.TxtUID.TabIndex = 259
        Me.TxtUID.Tag = "UId"
        Me.TxtUID.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(642, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "UID:"
        Me.Label1.Visible = False
        '
        'GrpParentProds
        '
        Me.GrpParentProds.Controls.Add(Me.Label12)
        Me.GrpParentProds.Controls.Add(Me.GrdParentProd)
        Me.GrpParentProds.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpParentProds.ForeColor = System.Drawing.Color.DimGray
        Me.GrpParentProds.Location = New System.Drawing.Point(15, 223)
        Me.GrpParentProds.Name = "GrpParentProds"
        Me.GrpParentProds.Size = New System.Drawing.Size(731, 118)
        Me.GrpParentProds.TabIndex = 257
        Me.GrpParentProds.TabStop = False
        Me.GrpParentProds.Text = " Parent Product Detail"
        '
        'GrdParentProd
        '
        Me.GrdParentProd.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.GrdParentProd.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        Me.GrdParentProd.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.GrdParentProd.CellBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.CheckedImage = CType(resources.GetObject("GrdParentProd.CheckedImage"), System.Drawing.Bitmap)
        Me.GrdParentProd.Cols = 8
        Me.GrdParentProd.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdParentProd.DisplayRowNumber = True
        Me.GrdParentProd.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdParentProd.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GrdParentProd.Location = New System.Drawing.Point(9, 20)
        Me.GrdParentProd.Name = "GrdParentProd"
        Me.GrdParentProd.NullText = "0"
        Me.GrdParentProd.Rows = 5
        Me.GrdParentProd.Size = New System.Drawing.Size(714, 93)
        Me.GrdParentProd.TabIndex = 7
        Me.GrdParentProd.UncheckedImage = CType(resources.GetObject("GrdParentProd.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grpOffer
        '
        Me.grpOffer.Controls.Add(Me.dtInward)
        Me.grpOffer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOffer.ForeColor = System.Drawing.Color.DimGray
        Me.grpOffer.Location = New System.Drawing.Point(16, 352)
        Me.grpOffer.Name = "grpOffer"
        Me.grpOffer.Size = New System.Drawing.Size(730, 207)
        Me.grpOffer.TabIndex = 253
        Me.grpOffer.TabStop = False
        Me.grpOffer.Text = " Free Product Detail"
        '
        'dtInward
        '
        Me.dtInward.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.BackColorFixed = System.Drawing.Color.LightSteelBlue
        Me.dtInward.BackColorFixedSel = System.Drawing.Color.LightSteelBlue
        Me.dtInward.BorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CellBorderColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 8
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dtInward.Location = New System.Drawing.Point(8, 23)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(714, 176)
        Me.dtInward.TabIndex = 12
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.Ivory
        Me.txtQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.txtQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtQty.EnterColor = System.Drawing.Color.Empty
        Me.txtQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtQty.LeaveColor = System.Drawing.Color.Empty
        Me.txtQty.Location = New System.Drawing.Point(130, 184)
        Me.txtQty.MyText = Nothing
        Me.txtQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtQty.Name = "txtQty"
        Me.txtQty.SecurityCode = Nothing
        Me.txtQty.Size = New System.Drawing.Size(51, 22)
        Me.txtQty.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(25, 187)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 16)
        Me.Label13.TabIndex = 252
        Me.Label13.Text = "Quantity"
        '
        'txtBv
        '
        Me.txtBv.BackColor = System.Drawing.Color.Ivory
        Me.txtBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtBv.Enabled = False
        Me.txtBv.EnterColor = System.Drawing.Color.Empty
        Me.txtBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.txtBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtBv.Location = New System.Drawing.Point(382, 157)
        Me.txtBv.MyText = Nothing
        Me.txtBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBv.Name = "txtBv"
        Me.txtBv.SecurityCode = Nothing
        Me.txtBv.Size = New System.Drawing.Size(104, 22)
        Me.txtBv.TabIndex = 14
        '
        'LblBV
        '
        Me.LblBV.AutoSize = True
        Me.LblBV.BackColor = System.Drawing.Color.Transparent
        Me.LblBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBV.Location = New System.Drawing.Point(301, 160)
        Me.LblBV.Name = "LblBV"
        Me.LblBV.Size = New System.Drawing.Size(25, 12)
        Me.LblBV.TabIndex = 247
        Me.LblBV.Tag = "B.V."
        Me.LblBV.Text = "B.V."
        '
        'txtDp
        '
        Me.txtDp.BackColor = System.Drawing.Color.Ivory
        Me.txtDp.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtDp.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtDp.Enabled = False
        Me.txtDp.EnterColor = System.Drawing.Color.Empty
        Me.txtDp.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.txtDp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtDp.LeaveColor = System.Drawing.Color.Empty
        Me.txtDp.Location = New System.Drawing.Point(130, 157)
        Me.txtDp.MyText = Nothing
        Me.txtDp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtDp.Name = "txtDp"
        Me.txtDp.SecurityCode = Nothing
        Me.txtDp.Size = New System.Drawing.Size(165, 22)
        Me.txtDp.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 246
        Me.Label6.Text = "D.P."
        '
        'txtMrp
        '
        Me.txtMrp.BackColor = System.Drawing.Color.Ivory
        Me.txtMrp.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtMrp.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtMrp.Enabled = False
        Me.txtMrp.EnterColor = System.Drawing.Color.Empty
        Me.txtMrp.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.txtMrp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtMrp.LeaveColor = System.Drawing.Color.Empty
        Me.txtMrp.Location = New System.Drawing.Point(382, 129)
        Me.txtMrp.MyText = Nothing
        Me.txtMrp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtMrp.Name = "txtMrp"
        Me.txtMrp.SecurityCode = Nothing
        Me.txtMrp.Size = New System.Drawing.Size(104, 22)
        Me.txtMrp.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(301, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 12)
        Me.Label7.TabIndex = 245
        Me.Label7.Text = "MRP"
        '
        'cmbBatch
        '
        Me.cmbBatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBatch.Location = New System.Drawing.Point(382, 102)
        Me.cmbBatch.Name = "cmbBatch"
        Me.cmbBatch.Size = New System.Drawing.Size(104, 21)
        Me.cmbBatch.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(301, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 12)
        Me.Label4.TabIndex = 244
        Me.Label4.Text = "Select Batch"
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.Ivory
        Me.txtProductName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtProductName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtProductName.Enabled = False
        Me.txtProductName.EnterColor = System.Drawing.Color.Empty
        Me.txtProductName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.txtProductName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtProductName.LeaveColor = System.Drawing.Color.Empty
        Me.txtProductName.Location = New System.Drawing.Point(130, 129)
        Me.txtProductName.MyText = Nothing
        Me.txtProductName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.SecurityCode = Nothing
        Me.txtProductName.Size = New System.Drawing.Size(165, 22)
        Me.txtProductName.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 16)
        Me.Label3.TabIndex = 241
        Me.Label3.Text = "Product Name"
        '
        'txtProdId
        '
        Me.txtProdId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdId.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtProdId.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtProdId.EnterColor = System.Drawing.Color.Empty
        Me.txtProdId.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtProdId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtProdId.LeaveColor = System.Drawing.Color.Empty
        Me.txtProdId.Location = New System.Drawing.Point(130, 102)
        Me.txtProdId.MyText = Nothing
        Me.txtProdId.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProdId.Name = "txtProdId"
        Me.txtProdId.SecurityCode = Nothing
        Me.txtProdId.Size = New System.Drawing.Size(165, 22)
        Me.txtProdId.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 239
        Me.Label2.Text = "Enter Product Code"
        '
        'dtpOfferTo
        '
        Me.dtpOfferTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpOfferTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOfferTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOfferTo.Location = New System.Drawing.Point(443, 34)
        Me.dtpOfferTo.Name = "dtpOfferTo"
        Me.dtpOfferTo.Size = New System.Drawing.Size(104, 21)
        Me.dtpOfferTo.TabIndex = 3
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.BackColor = System.Drawing.Color.Transparent
        Me.LblTo.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTo.Location = New System.Drawing.Point(420, 38)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(17, 12)
        Me.LblTo.TabIndex = 237
        Me.LblTo.Text = "To"
        '
        'dtpOfferFrom
        '
        Me.dtpOfferFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpOfferFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOfferFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOfferFrom.Location = New System.Drawing.Point(308, 34)
        Me.dtpOfferFrom.Name = "dtpOfferFrom"
        Me.dtpOfferFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpOfferFrom.TabIndex = 2
        '
        'LblFrom
        '
        Me.LblFrom.AutoSize = True
        Me.LblFrom.BackColor = System.Drawing.Color.Transparent
        Me.LblFrom.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFrom.Location = New System.Drawing.Point(254, 40)
        Me.LblFrom.Name = "LblFrom"
        Me.LblFrom.Size = New System.Drawing.Size(30, 12)
        Me.LblFrom.TabIndex = 235
        Me.LblFrom.Text = "From"
        '
        'cmbProductType
        '
        Me.cmbProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProductType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbProductType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProductType.Location = New System.Drawing.Point(601, 94)
        Me.cmbProductType.Name = "cmbProductType"
        Me.cmbProductType.Size = New System.Drawing.Size(160, 21)
        Me.cmbProductType.TabIndex = 231
        Me.cmbProductType.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(599, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 16)
        Me.Label23.TabIndex = 234
        Me.Label23.Text = "Product Type"
        Me.Label23.Visible = False
        '
        'cmbOfferType
        '
        Me.cmbOfferType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOfferType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbOfferType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOfferType.Location = New System.Drawing.Point(130, 35)
        Me.cmbOfferType.Name = "cmbOfferType"
        Me.cmbOfferType.Size = New System.Drawing.Size(118, 21)
        Me.cmbOfferType.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(25, 38)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 16)
        Me.Label22.TabIndex = 233
        Me.Label22.Text = "Select Offer Type"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(274, -3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 12)
        Me.Label12.TabIndex = 275
        Me.Label12.Tag = ""
        Me.Label12.Text = "Press Ctrl + Del to Delete Row"
        '
        'FrmModifyOffer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(768, 612)
        Me.Controls.Add(Me.pnlBorder)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "FrmModifyOffer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modify Offer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.GrpParentProds.ResumeLayout(False)
        Me.GrpParentProds.PerformLayout()
        Me.grpOffer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
