Imports NewTexBoxControl
Partial Class FrmMDINew
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMDINew))
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.LblPVWalletBalance = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblLastGenBillDtl = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlWalletBal = New System.Windows.Forms.Panel()
        Me.PnlLineWalletBal = New System.Windows.Forms.Panel()
        Me.LblWalletBalance = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblNEWalletBalance = New System.Windows.Forms.Label()
        Me.LblEWalletBalance = New System.Windows.Forms.Label()
        Me.LblWBText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblExportPer = New System.Windows.Forms.Label()
        Me.LblExportingMsg = New System.Windows.Forms.Label()
        Me.PBarExportPer = New System.Windows.Forms.ProgressBar()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblReloginSw = New System.Windows.Forms.Label()
        Me.LblHdr = New System.Windows.Forms.Label()
        Me.LblCDateNTime = New System.Windows.Forms.Label()
        Me.LblUserName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblUNCption = New System.Windows.Forms.Label()
        Me.LblCompName = New System.Windows.Forms.Label()
        Me.LblWelcome = New System.Windows.Forms.Label()
        Me.TmrCurrentTime = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip_Menu = New System.Windows.Forms.MenuStrip()
        Me.UserMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PermissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StateMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProductMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TaxCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubCategoryMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProductMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TaxMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarcodeRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSupplierVendorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewPartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.WelcomeLetterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip_ToolBar = New System.Windows.Forms.ToolStrip()
        Me.TBtnProductMst = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TBtnCompName = New System.Windows.Forms.ToolStripLabel()
        Me.TBtnBatchMst = New System.Windows.Forms.ToolStripButton()
        Me.BtnJngSmmy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TBtnPI = New System.Windows.Forms.ToolStripButton()
        Me.LblCurrntSssn = New System.Windows.Forms.ToolStripLabel()
        Me.TBtnSaleBill = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TBtnExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.LblShowSsnNo = New System.Windows.Forms.ToolStripLabel()
        Me.PnlSearching = New System.Windows.Forms.Panel()
        Me.LblClose = New System.Windows.Forms.Label()
        Me.LblSearch = New System.Windows.Forms.Label()
        Me.LblPrintRpt = New System.Windows.Forms.Label()
        Me.PnlSearchHdr = New System.Windows.Forms.Panel()
        Me.LblGrdHedr = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.LblCrntActvTblNm = New System.Windows.Forms.Label()
        Me.LblTRecords = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GridData = New FlexCell.Grid()
        Me.TxtSearchValue = New NewTexBoxControl.BISPLTextBox()
        Me.LblSearchValue = New System.Windows.Forms.Label()
        Me.CmbSearchType = New System.Windows.Forms.ComboBox()
        Me.LblSearchType = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TmrCheckForm = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShwReLgnMsg = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblPrint = New System.Windows.Forms.Label()
        Me.LblPDF = New System.Windows.Forms.Label()
        Me.LblWord = New System.Windows.Forms.Label()
        Me.LblExcel = New System.Windows.Forms.Label()
        Me.TxtTopRcrds = New NewTexBoxControl.BISPLTextBox()
        Me.LblHelp = New System.Windows.Forms.Label()
        Me.BtnPrintPreview = New System.Windows.Forms.Button()
        Me.BtnDirectPrint = New System.Windows.Forms.Button()
        Me.LblActOp = New System.Windows.Forms.Label()
        Me.LblActvFrmName = New System.Windows.Forms.Label()
        Me.LblPleaseWait = New System.Windows.Forms.Label()
        Me.PnlPleaseWt = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PnlPrintRpt = New System.Windows.Forms.Panel()
        Me.SaveFileDilog = New System.Windows.Forms.SaveFileDialog()
        Me.PnlPrint = New System.Windows.Forms.Panel()
        Me.PnlPrintHdr = New System.Windows.Forms.Panel()
        Me.LblCls = New System.Windows.Forms.Label()
        Me.LblArrow = New System.Windows.Forms.Label()
        Me.LblPrntHdr = New System.Windows.Forms.Label()
        Me.TmrPrntPnl = New System.Windows.Forms.Timer(Me.components)
        Me.PBarLoading = New System.Windows.Forms.ProgressBar()
        Me.LblProgress = New System.Windows.Forms.Label()
        Me.TmrAutoLogOut = New System.Windows.Forms.Timer(Me.components)
        Me.PnlHeader.SuspendLayout()
        Me.PnlWalletBal.SuspendLayout()
        Me.MenuStrip_Menu.SuspendLayout()
        Me.ToolStrip_ToolBar.SuspendLayout()
        Me.PnlSearching.SuspendLayout()
        Me.PnlSearchHdr.SuspendLayout()
        Me.PnlPleaseWt.SuspendLayout()
        Me.PnlPrintRpt.SuspendLayout()
        Me.PnlPrint.SuspendLayout()
        Me.PnlPrintHdr.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlHeader
        '
        Me.PnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHeader.Controls.Add(Me.LblPVWalletBalance)
        Me.PnlHeader.Controls.Add(Me.Label3)
        Me.PnlHeader.Controls.Add(Me.LblLastGenBillDtl)
        Me.PnlHeader.Controls.Add(Me.Label2)
        Me.PnlHeader.Controls.Add(Me.PnlWalletBal)
        Me.PnlHeader.Controls.Add(Me.LblExportPer)
        Me.PnlHeader.Controls.Add(Me.LblExportingMsg)
        Me.PnlHeader.Controls.Add(Me.PBarExportPer)
        Me.PnlHeader.Controls.Add(Me.LblVersion)
        Me.PnlHeader.Controls.Add(Me.LblReloginSw)
        Me.PnlHeader.Controls.Add(Me.LblHdr)
        Me.PnlHeader.Controls.Add(Me.LblCDateNTime)
        Me.PnlHeader.Controls.Add(Me.LblUserName)
        Me.PnlHeader.Controls.Add(Me.Label4)
        Me.PnlHeader.Controls.Add(Me.LblUNCption)
        Me.PnlHeader.Controls.Add(Me.LblCompName)
        Me.PnlHeader.Controls.Add(Me.LblWelcome)
        resources.ApplyResources(Me.PnlHeader, "PnlHeader")
        Me.PnlHeader.Name = "PnlHeader"
        '
        'LblPVWalletBalance
        '
        Me.LblPVWalletBalance.BackColor = System.Drawing.Color.Transparent
        Me.LblPVWalletBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblPVWalletBalance, "LblPVWalletBalance")
        Me.LblPVWalletBalance.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.LblPVWalletBalance.Name = "LblPVWalletBalance"
        Me.LblPVWalletBalance.Tag = "PV Wallet Balance: "
        Me.ToolTip1.SetToolTip(Me.LblPVWalletBalance, resources.GetString("LblPVWalletBalance.ToolTip"))
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = "PV Wallet Balance:"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'LblLastGenBillDtl
        '
        Me.LblLastGenBillDtl.BackColor = System.Drawing.Color.Transparent
        Me.LblLastGenBillDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblLastGenBillDtl, "LblLastGenBillDtl")
        Me.LblLastGenBillDtl.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblLastGenBillDtl.Name = "LblLastGenBillDtl"
        Me.LblLastGenBillDtl.Tag = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'PnlWalletBal
        '
        Me.PnlWalletBal.BackColor = System.Drawing.Color.Transparent
        Me.PnlWalletBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlWalletBal.Controls.Add(Me.PnlLineWalletBal)
        Me.PnlWalletBal.Controls.Add(Me.LblWalletBalance)
        Me.PnlWalletBal.Controls.Add(Me.Label5)
        Me.PnlWalletBal.Controls.Add(Me.LblNEWalletBalance)
        Me.PnlWalletBal.Controls.Add(Me.LblEWalletBalance)
        Me.PnlWalletBal.Controls.Add(Me.LblWBText)
        Me.PnlWalletBal.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.PnlWalletBal, "PnlWalletBal")
        Me.PnlWalletBal.Name = "PnlWalletBal"
        '
        'PnlLineWalletBal
        '
        Me.PnlLineWalletBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PnlLineWalletBal, "PnlLineWalletBal")
        Me.PnlLineWalletBal.Name = "PnlLineWalletBal"
        '
        'LblWalletBalance
        '
        Me.LblWalletBalance.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblWalletBalance, "LblWalletBalance")
        Me.LblWalletBalance.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.LblWalletBalance.Name = "LblWalletBalance"
        Me.LblWalletBalance.Tag = "Wallet Balance: "
        Me.ToolTip1.SetToolTip(Me.LblWalletBalance, resources.GetString("LblWalletBalance.ToolTip"))
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkBlue
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'LblNEWalletBalance
        '
        Me.LblNEWalletBalance.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblNEWalletBalance, "LblNEWalletBalance")
        Me.LblNEWalletBalance.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.LblNEWalletBalance.Name = "LblNEWalletBalance"
        Me.LblNEWalletBalance.Tag = "Wallet Balance: "
        Me.ToolTip1.SetToolTip(Me.LblNEWalletBalance, resources.GetString("LblNEWalletBalance.ToolTip"))
        '
        'LblEWalletBalance
        '
        Me.LblEWalletBalance.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblEWalletBalance, "LblEWalletBalance")
        Me.LblEWalletBalance.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.LblEWalletBalance.Name = "LblEWalletBalance"
        Me.LblEWalletBalance.Tag = "Wallet Balance: "
        Me.ToolTip1.SetToolTip(Me.LblEWalletBalance, resources.GetString("LblEWalletBalance.ToolTip"))
        '
        'LblWBText
        '
        Me.LblWBText.BackColor = System.Drawing.Color.Transparent
        Me.LblWBText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblWBText, "LblWBText")
        Me.LblWBText.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblWBText.Name = "LblWBText"
        Me.LblWBText.Tag = "Wallet Balance:"
        Me.ToolTip1.SetToolTip(Me.LblWBText, resources.GetString("LblWBText.ToolTip"))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'LblExportPer
        '
        resources.ApplyResources(Me.LblExportPer, "LblExportPer")
        Me.LblExportPer.BackColor = System.Drawing.Color.Transparent
        Me.LblExportPer.Name = "LblExportPer"
        Me.LblExportPer.Tag = "Exporting:"
        '
        'LblExportingMsg
        '
        resources.ApplyResources(Me.LblExportingMsg, "LblExportingMsg")
        Me.LblExportingMsg.BackColor = System.Drawing.Color.Transparent
        Me.LblExportingMsg.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblExportingMsg.Name = "LblExportingMsg"
        Me.LblExportingMsg.Tag = ""
        '
        'PBarExportPer
        '
        resources.ApplyResources(Me.PBarExportPer, "PBarExportPer")
        Me.PBarExportPer.Name = "PBarExportPer"
        '
        'LblVersion
        '
        resources.ApplyResources(Me.LblVersion, "LblVersion")
        Me.LblVersion.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Tag = "Version: "
        '
        'LblReloginSw
        '
        resources.ApplyResources(Me.LblReloginSw, "LblReloginSw")
        Me.LblReloginSw.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblReloginSw.Name = "LblReloginSw"
        '
        'LblHdr
        '
        resources.ApplyResources(Me.LblHdr, "LblHdr")
        Me.LblHdr.ForeColor = System.Drawing.Color.Gray
        Me.LblHdr.Name = "LblHdr"
        '
        'LblCDateNTime
        '
        resources.ApplyResources(Me.LblCDateNTime, "LblCDateNTime")
        Me.LblCDateNTime.Name = "LblCDateNTime"
        '
        'LblUserName
        '
        resources.ApplyResources(Me.LblUserName, "LblUserName")
        Me.LblUserName.Name = "LblUserName"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'LblUNCption
        '
        resources.ApplyResources(Me.LblUNCption, "LblUNCption")
        Me.LblUNCption.Name = "LblUNCption"
        '
        'LblCompName
        '
        resources.ApplyResources(Me.LblCompName, "LblCompName")
        Me.LblCompName.Name = "LblCompName"
        Me.LblCompName.Tag = "Old Name: Sample Tech Services Co. Ltd. Springfield"
        '
        'LblWelcome
        '
        resources.ApplyResources(Me.LblWelcome, "LblWelcome")
        Me.LblWelcome.Name = "LblWelcome"
        Me.LblWelcome.Tag = "Welcome To"
        '
        'MenuStrip_Menu
        '
        resources.ApplyResources(Me.MenuStrip_Menu, "MenuStrip_Menu")
        Me.MenuStrip_Menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserMasterToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem8, Me.RegistrationToolStripMenuItem, Me.UtilityToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip_Menu.MdiWindowListItem = Me.UtilityToolStripMenuItem
        Me.MenuStrip_Menu.Name = "MenuStrip_Menu"
        Me.MenuStrip_Menu.TabStop = True
        '
        'UserMasterToolStripMenuItem
        '
        Me.UserMasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserToolStripMenuItem, Me.ToolStripMenuItem1, Me.PermissionToolStripMenuItem})
        Me.UserMasterToolStripMenuItem.Name = "UserMasterToolStripMenuItem"
        resources.ApplyResources(Me.UserMasterToolStripMenuItem, "UserMasterToolStripMenuItem")
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        resources.ApplyResources(Me.UserToolStripMenuItem, "UserToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'PermissionToolStripMenuItem
        '
        Me.PermissionToolStripMenuItem.Name = "PermissionToolStripMenuItem"
        resources.ApplyResources(Me.PermissionToolStripMenuItem, "PermissionToolStripMenuItem")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StateMasterToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem5, Me.CategoryMasterToolStripMenuItem, Me.SubCategoryMasterToolStripMenuItem, Me.ToolStripMenuItem6, Me.ProductMasterToolStripMenuItem, Me.ToolStripMenuItem11, Me.TaxCategoryMasterToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'StateMasterToolStripMenuItem
        '
        Me.StateMasterToolStripMenuItem.Name = "StateMasterToolStripMenuItem"
        resources.ApplyResources(Me.StateMasterToolStripMenuItem, "StateMasterToolStripMenuItem")
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        resources.ApplyResources(Me.ToolStripMenuItem7, "ToolStripMenuItem7")
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        '
        'CategoryMasterToolStripMenuItem
        '
        Me.CategoryMasterToolStripMenuItem.Name = "CategoryMasterToolStripMenuItem"
        resources.ApplyResources(Me.CategoryMasterToolStripMenuItem, "CategoryMasterToolStripMenuItem")
        '
        'SubCategoryMasterToolStripMenuItem
        '
        Me.SubCategoryMasterToolStripMenuItem.Name = "SubCategoryMasterToolStripMenuItem"
        resources.ApplyResources(Me.SubCategoryMasterToolStripMenuItem, "SubCategoryMasterToolStripMenuItem")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        '
        'ProductMasterToolStripMenuItem
        '
        Me.ProductMasterToolStripMenuItem.Name = "ProductMasterToolStripMenuItem"
        resources.ApplyResources(Me.ProductMasterToolStripMenuItem, "ProductMasterToolStripMenuItem")
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        resources.ApplyResources(Me.ToolStripMenuItem11, "ToolStripMenuItem11")
        '
        'TaxCategoryMasterToolStripMenuItem
        '
        Me.TaxCategoryMasterToolStripMenuItem.Name = "TaxCategoryMasterToolStripMenuItem"
        resources.ApplyResources(Me.TaxCategoryMasterToolStripMenuItem, "TaxCategoryMasterToolStripMenuItem")
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SToolStripMenuItem, Me.SubCategoryMasterToolStripMenuItem1, Me.ToolStripMenuItem9, Me.ProductMasterToolStripMenuItem1, Me.ToolStripMenuItem10, Me.TaxMasterToolStripMenuItem, Me.BarcodeRegistrationToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        resources.ApplyResources(Me.ToolStripMenuItem8, "ToolStripMenuItem8")
        '
        'SToolStripMenuItem
        '
        Me.SToolStripMenuItem.Name = "SToolStripMenuItem"
        resources.ApplyResources(Me.SToolStripMenuItem, "SToolStripMenuItem")
        '
        'SubCategoryMasterToolStripMenuItem1
        '
        Me.SubCategoryMasterToolStripMenuItem1.Name = "SubCategoryMasterToolStripMenuItem1"
        resources.ApplyResources(Me.SubCategoryMasterToolStripMenuItem1, "SubCategoryMasterToolStripMenuItem1")
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        resources.ApplyResources(Me.ToolStripMenuItem9, "ToolStripMenuItem9")
        '
        'ProductMasterToolStripMenuItem1
        '
        Me.ProductMasterToolStripMenuItem1.Name = "ProductMasterToolStripMenuItem1"
        resources.ApplyResources(Me.ProductMasterToolStripMenuItem1, "ProductMasterToolStripMenuItem1")
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        resources.ApplyResources(Me.ToolStripMenuItem10, "ToolStripMenuItem10")
        '
        'TaxMasterToolStripMenuItem
        '
        Me.TaxMasterToolStripMenuItem.Name = "TaxMasterToolStripMenuItem"
        resources.ApplyResources(Me.TaxMasterToolStripMenuItem, "TaxMasterToolStripMenuItem")
        '
        'BarcodeRegistrationToolStripMenuItem
        '
        Me.BarcodeRegistrationToolStripMenuItem.Name = "BarcodeRegistrationToolStripMenuItem"
        resources.ApplyResources(Me.BarcodeRegistrationToolStripMenuItem, "BarcodeRegistrationToolStripMenuItem")
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSupplierVendorToolStripMenuItem, Me.ToolStripMenuItem2, Me.NewPartyToolStripMenuItem})
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        resources.ApplyResources(Me.RegistrationToolStripMenuItem, "RegistrationToolStripMenuItem")
        '
        'NewSupplierVendorToolStripMenuItem
        '
        Me.NewSupplierVendorToolStripMenuItem.Name = "NewSupplierVendorToolStripMenuItem"
        resources.ApplyResources(Me.NewSupplierVendorToolStripMenuItem, "NewSupplierVendorToolStripMenuItem")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'NewPartyToolStripMenuItem
        '
        Me.NewPartyToolStripMenuItem.Name = "NewPartyToolStripMenuItem"
        resources.ApplyResources(Me.NewPartyToolStripMenuItem, "NewPartyToolStripMenuItem")
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcToolStripMenuItem, Me.ToolStripMenuItem3, Me.WelcomeLetterToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        resources.ApplyResources(Me.UtilityToolStripMenuItem, "UtilityToolStripMenuItem")
        '
        'CalcToolStripMenuItem
        '
        Me.CalcToolStripMenuItem.Name = "CalcToolStripMenuItem"
        resources.ApplyResources(Me.CalcToolStripMenuItem, "CalcToolStripMenuItem")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'WelcomeLetterToolStripMenuItem
        '
        Me.WelcomeLetterToolStripMenuItem.Name = "WelcomeLetterToolStripMenuItem"
        resources.ApplyResources(Me.WelcomeLetterToolStripMenuItem, "WelcomeLetterToolStripMenuItem")
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        resources.ApplyResources(Me.ReportsToolStripMenuItem, "ReportsToolStripMenuItem")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'ToolStrip_ToolBar
        '
        Me.ToolStrip_ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBtnProductMst, Me.ToolStripSeparator1, Me.TBtnCompName, Me.TBtnBatchMst, Me.BtnJngSmmy, Me.ToolStripSeparator2, Me.TBtnPI, Me.LblCurrntSssn, Me.TBtnSaleBill, Me.ToolStripSeparator3, Me.TBtnExit, Me.ToolStripSeparator4, Me.LblShowSsnNo})
        resources.ApplyResources(Me.ToolStrip_ToolBar, "ToolStrip_ToolBar")
        Me.ToolStrip_ToolBar.Name = "ToolStrip_ToolBar"
        '
        'TBtnProductMst
        '
        Me.TBtnProductMst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TBtnProductMst, "TBtnProductMst")
        Me.TBtnProductMst.Name = "TBtnProductMst"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'TBtnCompName
        '
        Me.TBtnCompName.Name = "TBtnCompName"
        resources.ApplyResources(Me.TBtnCompName, "TBtnCompName")
        '
        'TBtnBatchMst
        '
        Me.TBtnBatchMst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TBtnBatchMst, "TBtnBatchMst")
        Me.TBtnBatchMst.Name = "TBtnBatchMst"
        '
        'BtnJngSmmy
        '
        Me.BtnJngSmmy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.BtnJngSmmy, "BtnJngSmmy")
        Me.BtnJngSmmy.Name = "BtnJngSmmy"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'TBtnPI
        '
        Me.TBtnPI.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TBtnPI, "TBtnPI")
        Me.TBtnPI.Name = "TBtnPI"
        '
        'LblCurrntSssn
        '
        resources.ApplyResources(Me.LblCurrntSssn, "LblCurrntSssn")
        Me.LblCurrntSssn.Name = "LblCurrntSssn"
        '
        'TBtnSaleBill
        '
        Me.TBtnSaleBill.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TBtnSaleBill, "TBtnSaleBill")
        Me.TBtnSaleBill.Name = "TBtnSaleBill"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'TBtnExit
        '
        Me.TBtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TBtnExit, "TBtnExit")
        Me.TBtnExit.Name = "TBtnExit"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'LblShowSsnNo
        '
        resources.ApplyResources(Me.LblShowSsnNo, "LblShowSsnNo")
        Me.LblShowSsnNo.Name = "LblShowSsnNo"
        '
        'PnlSearching
        '
        Me.PnlSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlSearching.Controls.Add(Me.LblClose)
        Me.PnlSearching.Controls.Add(Me.LblSearch)
        Me.PnlSearching.Controls.Add(Me.LblPrintRpt)
        Me.PnlSearching.Controls.Add(Me.PnlSearchHdr)
        Me.PnlSearching.Controls.Add(Me.Label7)
        Me.PnlSearching.Controls.Add(Me.BtnGo)
        Me.PnlSearching.Controls.Add(Me.LblCrntActvTblNm)
        Me.PnlSearching.Controls.Add(Me.LblTRecords)
        Me.PnlSearching.Controls.Add(Me.Label6)
        Me.PnlSearching.Controls.Add(Me.GridData)
        Me.PnlSearching.Controls.Add(Me.TxtSearchValue)
        Me.PnlSearching.Controls.Add(Me.LblSearchValue)
        Me.PnlSearching.Controls.Add(Me.CmbSearchType)
        Me.PnlSearching.Controls.Add(Me.LblSearchType)
        Me.PnlSearching.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.PnlSearching, "PnlSearching")
        Me.PnlSearching.Name = "PnlSearching"
        '
        'LblClose
        '
        resources.ApplyResources(Me.LblClose, "LblClose")
        Me.LblClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblClose.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LblClose.Name = "LblClose"
        Me.ToolTip1.SetToolTip(Me.LblClose, resources.GetString("LblClose.ToolTip"))
        '
        'LblSearch
        '
        resources.ApplyResources(Me.LblSearch, "LblSearch")
        Me.LblSearch.Name = "LblSearch"
        Me.ToolTip1.SetToolTip(Me.LblSearch, resources.GetString("LblSearch.ToolTip"))
        '
        'LblPrintRpt
        '
        resources.ApplyResources(Me.LblPrintRpt, "LblPrintRpt")
        Me.LblPrintRpt.Name = "LblPrintRpt"
        Me.ToolTip1.SetToolTip(Me.LblPrintRpt, resources.GetString("LblPrintRpt.ToolTip"))
        '
        'PnlSearchHdr
        '
        resources.ApplyResources(Me.PnlSearchHdr, "PnlSearchHdr")
        Me.PnlSearchHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlSearchHdr.Controls.Add(Me.LblGrdHedr)
        Me.PnlSearchHdr.Name = "PnlSearchHdr"
        '
        'LblGrdHedr
        '
        resources.ApplyResources(Me.LblGrdHedr, "LblGrdHedr")
        Me.LblGrdHedr.BackColor = System.Drawing.Color.Transparent
        Me.LblGrdHedr.ForeColor = System.Drawing.Color.Silver
        Me.LblGrdHedr.Name = "LblGrdHedr"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'BtnGo
        '
        resources.ApplyResources(Me.BtnGo, "BtnGo")
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.UseVisualStyleBackColor = True
        '
        'LblCrntActvTblNm
        '
        resources.ApplyResources(Me.LblCrntActvTblNm, "LblCrntActvTblNm")
        Me.LblCrntActvTblNm.Name = "LblCrntActvTblNm"
        '
        'LblTRecords
        '
        resources.ApplyResources(Me.LblTRecords, "LblTRecords")
        Me.LblTRecords.Name = "LblTRecords"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'GridData
        '
        Me.GridData.AllowUserSort = True
        Me.GridData.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorActiveCellSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorFixedSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.BorderStyle = FlexCell.Grid.BorderStyleEnum.None
        Me.GridData.CellBorderColorFixed = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.CheckedImage = CType(resources.GetObject("GridData.CheckedImage"), System.Drawing.Bitmap)
        Me.GridData.Cols = 3
        Me.GridData.DefaultFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridData.DefaultRowHeight = CType(20, Short)
        Me.GridData.DisplayRowNumber = True
        resources.ApplyResources(Me.GridData, "GridData")
        Me.GridData.GridColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridData.Name = "GridData"
        Me.GridData.Rows = 1
        Me.GridData.UncheckedImage = CType(resources.GetObject("GridData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TxtSearchValue
        '
        Me.TxtSearchValue.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtSearchValue.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtSearchValue.EnterColor = System.Drawing.Color.Empty
        Me.TxtSearchValue.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        resources.ApplyResources(Me.TxtSearchValue, "TxtSearchValue")
        Me.TxtSearchValue.LeaveColor = System.Drawing.Color.Empty
        Me.TxtSearchValue.MyText = Nothing
        Me.TxtSearchValue.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtSearchValue.Name = "TxtSearchValue"
        Me.TxtSearchValue.SecurityCode = Nothing
        '
        'LblSearchValue
        '
        resources.ApplyResources(Me.LblSearchValue, "LblSearchValue")
        Me.LblSearchValue.Name = "LblSearchValue"
        '
        'CmbSearchType
        '
        Me.CmbSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbSearchType, "CmbSearchType")
        Me.CmbSearchType.FormattingEnabled = True
        Me.CmbSearchType.Name = "CmbSearchType"
        '
        'LblSearchType
        '
        resources.ApplyResources(Me.LblSearchType, "LblSearchType")
        Me.LblSearchType.Name = "LblSearchType"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Name = "Label9"
        '
        'LblPrint
        '
        resources.ApplyResources(Me.LblPrint, "LblPrint")
        Me.LblPrint.Name = "LblPrint"
        Me.ToolTip1.SetToolTip(Me.LblPrint, resources.GetString("LblPrint.ToolTip"))
        '
        'LblPDF
        '
        resources.ApplyResources(Me.LblPDF, "LblPDF")
        Me.LblPDF.Name = "LblPDF"
        Me.ToolTip1.SetToolTip(Me.LblPDF, resources.GetString("LblPDF.ToolTip"))
        '
        'LblWord
        '
        resources.ApplyResources(Me.LblWord, "LblWord")
        Me.LblWord.Name = "LblWord"
        Me.ToolTip1.SetToolTip(Me.LblWord, resources.GetString("LblWord.ToolTip"))
        '
        'LblExcel
        '
        resources.ApplyResources(Me.LblExcel, "LblExcel")
        Me.LblExcel.Name = "LblExcel"
        Me.ToolTip1.SetToolTip(Me.LblExcel, resources.GetString("LblExcel.ToolTip"))
        '
        'TxtTopRcrds
        '
        Me.TxtTopRcrds.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTopRcrds.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTopRcrds.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTopRcrds.EnterColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTopRcrds.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        resources.ApplyResources(Me.TxtTopRcrds, "TxtTopRcrds")
        Me.TxtTopRcrds.LeaveColor = System.Drawing.SystemColors.Info
        Me.TxtTopRcrds.MyText = Nothing
        Me.TxtTopRcrds.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTopRcrds.Name = "TxtTopRcrds"
        Me.TxtTopRcrds.SecurityCode = Nothing
        Me.ToolTip1.SetToolTip(Me.TxtTopRcrds, resources.GetString("TxtTopRcrds.ToolTip"))
        '
        'LblHelp
        '
        resources.ApplyResources(Me.LblHelp, "LblHelp")
        Me.LblHelp.Name = "LblHelp"
        Me.ToolTip1.SetToolTip(Me.LblHelp, resources.GetString("LblHelp.ToolTip"))
        '
        'BtnPrintPreview
        '
        resources.ApplyResources(Me.BtnPrintPreview, "BtnPrintPreview")
        Me.BtnPrintPreview.Name = "BtnPrintPreview"
        Me.ToolTip1.SetToolTip(Me.BtnPrintPreview, resources.GetString("BtnPrintPreview.ToolTip"))
        Me.BtnPrintPreview.UseVisualStyleBackColor = True
        '
        'BtnDirectPrint
        '
        resources.ApplyResources(Me.BtnDirectPrint, "BtnDirectPrint")
        Me.BtnDirectPrint.Name = "BtnDirectPrint"
        Me.ToolTip1.SetToolTip(Me.BtnDirectPrint, resources.GetString("BtnDirectPrint.ToolTip"))
        Me.BtnDirectPrint.UseVisualStyleBackColor = True
        '
        'LblActOp
        '
        Me.LblActOp.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        resources.ApplyResources(Me.LblActOp, "LblActOp")
        Me.LblActOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblActOp.Name = "LblActOp"
        '
        'LblActvFrmName
        '
        Me.LblActvFrmName.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        resources.ApplyResources(Me.LblActvFrmName, "LblActvFrmName")
        Me.LblActvFrmName.ForeColor = System.Drawing.Color.Gray
        Me.LblActvFrmName.Name = "LblActvFrmName"
        Me.LblActvFrmName.Tag = "WEL-COME"
        '
        'LblPleaseWait
        '
        resources.ApplyResources(Me.LblPleaseWait, "LblPleaseWait")
        Me.LblPleaseWait.ForeColor = System.Drawing.Color.Black
        Me.LblPleaseWait.Name = "LblPleaseWait"
        '
        'PnlPleaseWt
        '
        Me.PnlPleaseWt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPleaseWt.Controls.Add(Me.Label8)
        Me.PnlPleaseWt.Controls.Add(Me.LblPleaseWait)
        resources.ApplyResources(Me.PnlPleaseWt, "PnlPleaseWt")
        Me.PnlPleaseWt.Name = "PnlPleaseWt"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'PnlPrintRpt
        '
        Me.PnlPrintRpt.Controls.Add(Me.LblHelp)
        Me.PnlPrintRpt.Controls.Add(Me.TxtTopRcrds)
        Me.PnlPrintRpt.Controls.Add(Me.LblPrint)
        Me.PnlPrintRpt.Controls.Add(Me.LblPDF)
        Me.PnlPrintRpt.Controls.Add(Me.LblWord)
        Me.PnlPrintRpt.Controls.Add(Me.LblExcel)
        resources.ApplyResources(Me.PnlPrintRpt, "PnlPrintRpt")
        Me.PnlPrintRpt.Name = "PnlPrintRpt"
        '
        'PnlPrint
        '
        Me.PnlPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPrint.Controls.Add(Me.PnlPrintHdr)
        Me.PnlPrint.Controls.Add(Me.BtnPrintPreview)
        Me.PnlPrint.Controls.Add(Me.BtnDirectPrint)
        resources.ApplyResources(Me.PnlPrint, "PnlPrint")
        Me.PnlPrint.Name = "PnlPrint"
        '
        'PnlPrintHdr
        '
        resources.ApplyResources(Me.PnlPrintHdr, "PnlPrintHdr")
        Me.PnlPrintHdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPrintHdr.Controls.Add(Me.LblCls)
        Me.PnlPrintHdr.Controls.Add(Me.LblArrow)
        Me.PnlPrintHdr.Controls.Add(Me.LblPrntHdr)
        Me.PnlPrintHdr.Name = "PnlPrintHdr"
        '
        'LblCls
        '
        Me.LblCls.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblCls, "LblCls")
        Me.LblCls.ForeColor = System.Drawing.Color.Silver
        Me.LblCls.Name = "LblCls"
        '
        'LblArrow
        '
        Me.LblArrow.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblArrow, "LblArrow")
        Me.LblArrow.ForeColor = System.Drawing.Color.Silver
        Me.LblArrow.Name = "LblArrow"
        '
        'LblPrntHdr
        '
        resources.ApplyResources(Me.LblPrntHdr, "LblPrntHdr")
        Me.LblPrntHdr.BackColor = System.Drawing.Color.Transparent
        Me.LblPrntHdr.ForeColor = System.Drawing.Color.Silver
        Me.LblPrntHdr.Name = "LblPrntHdr"
        '
        'PBarLoading
        '
        resources.ApplyResources(Me.PBarLoading, "PBarLoading")
        Me.PBarLoading.Name = "PBarLoading"
        '
        'LblProgress
        '
        resources.ApplyResources(Me.LblProgress, "LblProgress")
        Me.LblProgress.BackColor = System.Drawing.Color.Transparent
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.Tag = "Process Completed"
        '
        'TmrAutoLogOut
        '
        Me.TmrAutoLogOut.Interval = 1000
        '
        'FrmMDINew
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.ToolStrip_ToolBar)
        Me.Controls.Add(Me.LblActvFrmName)
        Me.Controls.Add(Me.LblActOp)
        Me.Controls.Add(Me.PnlPrint)
        Me.Controls.Add(Me.PnlPleaseWt)
        Me.Controls.Add(Me.PnlPrintRpt)
        Me.Controls.Add(Me.PnlSearching)
        Me.Controls.Add(Me.MenuStrip_Menu)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.PBarLoading)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip_Menu
        Me.Name = "FrmMDINew"
        Me.Tag = "POS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlHeader.ResumeLayout(False)
        Me.PnlHeader.PerformLayout()
        Me.PnlWalletBal.ResumeLayout(False)
        Me.MenuStrip_Menu.ResumeLayout(False)
        Me.MenuStrip_Menu.PerformLayout()
        Me.ToolStrip_ToolBar.ResumeLayout(False)
        Me.ToolStrip_ToolBar.PerformLayout()
        Me.PnlSearching.ResumeLayout(False)
        Me.PnlSearching.PerformLayout()
        Me.PnlSearchHdr.ResumeLayout(False)
        Me.PnlSearchHdr.PerformLayout()
        Me.PnlPleaseWt.ResumeLayout(False)
        Me.PnlPleaseWt.PerformLayout()
        Me.PnlPrintRpt.ResumeLayout(False)
        Me.PnlPrintRpt.PerformLayout()
        Me.PnlPrint.ResumeLayout(False)
        Me.PnlPrintHdr.ResumeLayout(False)
        Me.PnlPrintHdr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
