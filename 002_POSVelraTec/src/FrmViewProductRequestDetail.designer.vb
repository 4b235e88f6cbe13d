<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmViewProductRequestDetail
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmViewProductRequestDetail))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LblImg = New System.Windows.Forms.Label
        Me.LblNoRecordFound = New System.Windows.Forms.Label
        Me.GridData = New FlexCell.Grid
        Me.PnlSearch = New System.Windows.Forms.Panel
        Me.CmbDispatch = New System.Windows.Forms.ComboBox
        Me.lbl = New System.Windows.Forms.Label
        Me.CmbEntryType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbDispStatus = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblToDate = New System.Windows.Forms.Label
        Me.DTPTo = New System.Windows.Forms.DateTimePicker
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker
        Me.LblSessnName = New System.Windows.Forms.Label
        Me.CmbSearchType = New System.Windows.Forms.ComboBox
        Me.TxtIdNo = New NewTexBoxControl.BISPLTextBox
        Me.LblSessn = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnExport = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.LblSeletedDistName = New System.Windows.Forms.Label
        Me.LblSelectedRcrdNo = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TmrShowPrompt = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.PnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.LblImg)
        Me.PnlBorder.Controls.Add(Me.LblNoRecordFound)
        Me.PnlBorder.Controls.Add(Me.GridData)
        Me.PnlBorder.Controls.Add(Me.PnlSearch)
        Me.PnlBorder.Controls.Add(Me.LblSeletedDistName)
        Me.PnlBorder.Controls.Add(Me.LblSelectedRcrdNo)
        Me.PnlBorder.Controls.Add(Me.lblHeader)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(1025, 622)
        Me.PnlBorder.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(-1, 600)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 22)
        Me.Label11.TabIndex = 5748
        Me.Label11.Text = "Distributor Name :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(802, 600)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 22)
        Me.Label14.TabIndex = 5742
        Me.Label14.Text = "Total Records :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImg
        '
        Me.LblImg.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblImg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblImg.ForeColor = System.Drawing.Color.DimGray
        Me.LblImg.Image = CType(resources.GetObject("LblImg.Image"), System.Drawing.Image)
        Me.LblImg.Location = New System.Drawing.Point(91, 529)
        Me.LblImg.Name = "LblImg"
        Me.LblImg.Size = New System.Drawing.Size(29, 28)
        Me.LblImg.TabIndex = 54580
        Me.LblImg.Visible = False
        '
        'LblNoRecordFound
        '
        Me.LblNoRecordFound.AutoSize = True
        Me.LblNoRecordFound.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblNoRecordFound.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNoRecordFound.ForeColor = System.Drawing.Color.DimGray
        Me.LblNoRecordFound.Location = New System.Drawing.Point(43, 557)
        Me.LblNoRecordFound.Name = "LblNoRecordFound"
        Me.LblNoRecordFound.Size = New System.Drawing.Size(119, 14)
        Me.LblNoRecordFound.TabIndex = 54579
        Me.LblNoRecordFound.Text = "No Record Found"
        Me.LblNoRecordFound.Visible = False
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
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 5
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DefaultRowHeight = CType(20, Short)
        Me.GridData.DisplayRowNumber = True
        Me.GridData.FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.HighLightWithRaised
        Me.GridData.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Location = New System.Drawing.Point(-2, 91)
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 12
        Me.GridData.Size = New System.Drawing.Size(1025, 508)
        Me.GridData.TabIndex = 5747
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'PnlSearch
        '
        Me.PnlSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlSearch.Controls.Add(Me.CmbDispatch)
        Me.PnlSearch.Controls.Add(Me.lbl)
        Me.PnlSearch.Controls.Add(Me.CmbEntryType)
        Me.PnlSearch.Controls.Add(Me.Label2)
        Me.PnlSearch.Controls.Add(Me.CmbDispStatus)
        Me.PnlSearch.Controls.Add(Me.Label1)
        Me.PnlSearch.Controls.Add(Me.LblToDate)
        Me.PnlSearch.Controls.Add(Me.DTPTo)
        Me.PnlSearch.Controls.Add(Me.DTPFrom)
        Me.PnlSearch.Controls.Add(Me.LblSessnName)
        Me.PnlSearch.Controls.Add(Me.CmbSearchType)
        Me.PnlSearch.Controls.Add(Me.TxtIdNo)
        Me.PnlSearch.Controls.Add(Me.LblSessn)
        Me.PnlSearch.Controls.Add(Me.Label6)
        Me.PnlSearch.Controls.Add(Me.BtnPrint)
        Me.PnlSearch.Controls.Add(Me.BtnExport)
        Me.PnlSearch.Controls.Add(Me.BtnCancel)
        Me.PnlSearch.Controls.Add(Me.BtnSearch)
        Me.PnlSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlSearch.Location = New System.Drawing.Point(-2, 28)
        Me.PnlSearch.Name = "PnlSearch"
        Me.PnlSearch.Size = New System.Drawing.Size(1052, 62)
        Me.PnlSearch.TabIndex = 0
        '
        'CmbDispatch
        '
        Me.CmbDispatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDispatch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDispatch.FormattingEnabled = True
        Me.CmbDispatch.Location = New System.Drawing.Point(507, 26)
        Me.CmbDispatch.Name = "CmbDispatch"
        Me.CmbDispatch.Size = New System.Drawing.Size(115, 21)
        Me.CmbDispatch.TabIndex = 7
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(505, 9)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(97, 13)
        Me.lbl.TabIndex = 54597
        Me.lbl.Text = "Dispatch For :"
        '
        'CmbEntryType
        '
        Me.CmbEntryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEntryType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEntryType.FormattingEnabled = True
        Me.CmbEntryType.Location = New System.Drawing.Point(506, 56)
        Me.CmbEntryType.Name = "CmbEntryType"
        Me.CmbEntryType.Size = New System.Drawing.Size(96, 21)
        Me.CmbEntryType.TabIndex = 6
        Me.CmbEntryType.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(505, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 54587
        Me.Label2.Text = "Entry Type :"
        Me.Label2.Visible = False
        '
        'CmbDispStatus
        '
        Me.CmbDispStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDispStatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDispStatus.FormattingEnabled = True
        Me.CmbDispStatus.Location = New System.Drawing.Point(371, 26)
        Me.CmbDispStatus.Name = "CmbDispStatus"
        Me.CmbDispStatus.Size = New System.Drawing.Size(131, 21)
        Me.CmbDispStatus.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(368, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 54585
        Me.Label1.Text = "Dispatch Status :"
        '
        'LblToDate
        '
        Me.LblToDate.AutoSize = True
        Me.LblToDate.BackColor = System.Drawing.Color.Transparent
        Me.LblToDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToDate.Location = New System.Drawing.Point(256, 8)
        Me.LblToDate.Name = "LblToDate"
        Me.LblToDate.Size = New System.Drawing.Size(65, 13)
        Me.LblToDate.TabIndex = 54583
        Me.LblToDate.Text = "To Date :"
        '
        'DTPTo
        '
        Me.DTPTo.CustomFormat = "dd-MMM-yyyy"
        Me.DTPTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTo.Location = New System.Drawing.Point(254, 26)
        Me.DTPTo.Name = "DTPTo"
        Me.DTPTo.Size = New System.Drawing.Size(113, 21)
        Me.DTPTo.TabIndex = 3
        '
        'DTPFrom
        '
        Me.DTPFrom.CustomFormat = "dd-MMM-yyyy"
        Me.DTPFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFrom.Location = New System.Drawing.Point(138, 26)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(113, 21)
        Me.DTPFrom.TabIndex = 2
        '
        'LblSessnName
        '
        Me.LblSessnName.AutoSize = True
        Me.LblSessnName.BackColor = System.Drawing.Color.Transparent
        Me.LblSessnName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSessnName.ForeColor = System.Drawing.Color.Maroon
        Me.LblSessnName.Location = New System.Drawing.Point(153, 49)
        Me.LblSessnName.Name = "LblSessnName"
        Me.LblSessnName.Size = New System.Drawing.Size(0, 13)
        Me.LblSessnName.TabIndex = 54582
        '
        'CmbSearchType
        '
        Me.CmbSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSearchType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSearchType.FormattingEnabled = True
        Me.CmbSearchType.Location = New System.Drawing.Point(13, 26)
        Me.CmbSearchType.Name = "CmbSearchType"
        Me.CmbSearchType.Size = New System.Drawing.Size(121, 21)
        Me.CmbSearchType.TabIndex = 1
        '
        'TxtIdNo
        '
        Me.TxtIdNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtIdNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtIdNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtIdNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtIdNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIdNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Location = New System.Drawing.Point(138, 26)
        Me.TxtIdNo.MaxLength = 250
        Me.TxtIdNo.MyText = Nothing
        Me.TxtIdNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Name = "TxtIdNo"
        Me.TxtIdNo.SecurityCode = Nothing
        Me.TxtIdNo.Size = New System.Drawing.Size(229, 22)
        Me.TxtIdNo.TabIndex = 2
        Me.TxtIdNo.Tag = "Remarks"
        Me.TxtIdNo.Visible = False
        '
        'LblSessn
        '
        Me.LblSessn.AutoSize = True
        Me.LblSessn.BackColor = System.Drawing.Color.Transparent
        Me.LblSessn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSessn.Location = New System.Drawing.Point(136, 8)
        Me.LblSessn.Name = "LblSessn"
        Me.LblSessn.Size = New System.Drawing.Size(76, 13)
        Me.LblSessn.TabIndex = 54581
        Me.LblSessn.Text = "Select Kit :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 54580
        Me.Label6.Text = "Select Search By :"
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(928, 6)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(85, 23)
        Me.BtnPrint.TabIndex = 10
        Me.BtnPrint.Text = "  &Print"
        Me.BtnPrint.UseVisualStyleBackColor = False
        Me.BtnPrint.Visible = False
        '
        'BtnExport
        '
        Me.BtnExport.BackColor = System.Drawing.Color.Transparent
        Me.BtnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExport.Image = CType(resources.GetObject("BtnExport.Image"), System.Drawing.Image)
        Me.BtnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExport.Location = New System.Drawing.Point(713, 25)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(130, 23)
        Me.BtnExport.TabIndex = 12
        Me.BtnExport.Text = " Export to Ex&cel"
        Me.BtnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.Transparent
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(847, 24)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(74, 23)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnSearch
        '
        Me.BtnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.Location = New System.Drawing.Point(632, 25)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(78, 23)
        Me.BtnSearch.TabIndex = 10
        Me.BtnSearch.Text = "&Search"
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'LblSeletedDistName
        '
        Me.LblSeletedDistName.AutoSize = True
        Me.LblSeletedDistName.BackColor = System.Drawing.Color.Transparent
        Me.LblSeletedDistName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSeletedDistName.ForeColor = System.Drawing.Color.Sienna
        Me.LblSeletedDistName.Location = New System.Drawing.Point(151, 605)
        Me.LblSeletedDistName.Name = "LblSeletedDistName"
        Me.LblSeletedDistName.Size = New System.Drawing.Size(11, 13)
        Me.LblSeletedDistName.TabIndex = 5749
        Me.LblSeletedDistName.Text = " "
        Me.LblSeletedDistName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSelectedRcrdNo
        '
        Me.LblSelectedRcrdNo.AutoSize = True
        Me.LblSelectedRcrdNo.BackColor = System.Drawing.Color.Transparent
        Me.LblSelectedRcrdNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSelectedRcrdNo.ForeColor = System.Drawing.Color.Black
        Me.LblSelectedRcrdNo.Location = New System.Drawing.Point(912, 605)
        Me.LblSelectedRcrdNo.Name = "LblSelectedRcrdNo"
        Me.LblSelectedRcrdNo.Size = New System.Drawing.Size(19, 13)
        Me.LblSelectedRcrdNo.TabIndex = 5746
        Me.LblSelectedRcrdNo.Text = " 0"
        Me.LblSelectedRcrdNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblHeader.Location = New System.Drawing.Point(-3, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1053, 27)
        Me.lblHeader.TabIndex = 5737
        Me.lblHeader.Text = "Order Dispatch - Report"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmViewProductRequestDetail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1025, 622)
        Me.Controls.Add(Me.PnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "FrmViewProductRequestDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Dispatch - Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlSearch.ResumeLayout(False)
        Me.PnlSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents LblSelectedRcrdNo As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents PnlSearch As System.Windows.Forms.Panel
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents LblSeletedDistName As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblImg As System.Windows.Forms.Label
    Friend WithEvents LblNoRecordFound As System.Windows.Forms.Label
    Friend WithEvents TmrShowPrompt As System.Windows.Forms.Timer
    Friend WithEvents LblToDate As System.Windows.Forms.Label
    Friend WithEvents DTPTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblSessnName As System.Windows.Forms.Label
    Friend WithEvents CmbSearchType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblSessn As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbDispStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbEntryType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbDispatch As System.Windows.Forms.ComboBox
    Friend WithEvents lbl As System.Windows.Forms.Label
End Class
