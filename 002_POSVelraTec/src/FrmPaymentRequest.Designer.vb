<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaymentRequest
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPaymentRequest))
        Me.PnlBorder = New System.Windows.Forms.Panel()
        Me.LblWalletType = New System.Windows.Forms.Label()
        Me.CmbWalletType = New System.Windows.Forms.ComboBox()
        Me.ChkBxTransferInWalletAc = New System.Windows.Forms.CheckBox()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox()
        Me.LblAddNew = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAmount = New NewTexBoxControl.BISPLTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRefNo = New NewTexBoxControl.BISPLTextBox()
        Me.CmbBank = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbPayMode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNarration = New NewTexBoxControl.BISPLTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkBxTransferInPVWalletAc = New System.Windows.Forms.CheckBox()
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.ChkBxTransferInPVWalletAc)
        Me.PnlBorder.Controls.Add(Me.LblWalletType)
        Me.PnlBorder.Controls.Add(Me.CmbWalletType)
        Me.PnlBorder.Controls.Add(Me.ChkBxTransferInWalletAc)
        Me.PnlBorder.Controls.Add(Me.DTPDate)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.TxtPartyName)
        Me.PnlBorder.Controls.Add(Me.LblAddNew)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtAmount)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtRefNo)
        Me.PnlBorder.Controls.Add(Me.CmbBank)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.CmbPayMode)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtNarration)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(575, 255)
        Me.PnlBorder.TabIndex = 1
        '
        'LblWalletType
        '
        Me.LblWalletType.AutoSize = True
        Me.LblWalletType.Location = New System.Drawing.Point(31, 164)
        Me.LblWalletType.Name = "LblWalletType"
        Me.LblWalletType.Size = New System.Drawing.Size(79, 13)
        Me.LblWalletType.TabIndex = 5786
        Me.LblWalletType.Text = "Wallet Type:"
        '
        'CmbWalletType
        '
        Me.CmbWalletType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWalletType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbWalletType.FormattingEnabled = True
        Me.CmbWalletType.Location = New System.Drawing.Point(153, 161)
        Me.CmbWalletType.Name = "CmbWalletType"
        Me.CmbWalletType.Size = New System.Drawing.Size(185, 21)
        Me.CmbWalletType.TabIndex = 12
        Me.CmbWalletType.Tag = "PayMode"
        '
        'ChkBxTransferInWalletAc
        '
        Me.ChkBxTransferInWalletAc.AutoSize = True
        Me.ChkBxTransferInWalletAc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxTransferInWalletAc.Location = New System.Drawing.Point(348, 137)
        Me.ChkBxTransferInWalletAc.Name = "ChkBxTransferInWalletAc"
        Me.ChkBxTransferInWalletAc.Size = New System.Drawing.Size(172, 17)
        Me.ChkBxTransferInWalletAc.TabIndex = 5784
        Me.ChkBxTransferInWalletAc.Text = "Transfer In Wallet a/c"
        Me.ChkBxTransferInWalletAc.UseVisualStyleBackColor = True
        '
        'DTPDate
        '
        Me.DTPDate.CalendarFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.CustomFormat = "dd -MMM- yyy"
        Me.DTPDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(390, 109)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(123, 21)
        Me.DTPDate.TabIndex = 9
        Me.DTPDate.Tag = "RefDate"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(345, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 5783
        Me.Label10.Text = "Date.:"
        Me.ToolTip1.SetToolTip(Me.Label10, "Referance Date.: (Cheque/DD/Transaction/Dr.Card/Cr.Card/Cash Receipt) Date")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(292, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 5782
        Me.Label9.Text = "Party Code:"
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyCode.Enabled = False
        Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TxtPartyCode.Location = New System.Drawing.Point(368, 57)
        Me.TxtPartyCode.MyText = Nothing
        Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.SecurityCode = Nothing
        Me.TxtPartyCode.Size = New System.Drawing.Size(145, 22)
        Me.TxtPartyCode.TabIndex = 5781
        Me.TxtPartyCode.Tag = "PartyCode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 5780
        Me.Label2.Text = "Enter Party Name:"
        '
        'TxtPartyName
        '
        Me.TxtPartyName.AccessibleDescription = ""
        Me.TxtPartyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPartyName.Location = New System.Drawing.Point(153, 31)
        Me.TxtPartyName.MaxLength = 100
        Me.TxtPartyName.MyText = Nothing
        Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyName.Name = "TxtPartyName"
        Me.TxtPartyName.SecurityCode = Nothing
        Me.TxtPartyName.Size = New System.Drawing.Size(360, 22)
        Me.TxtPartyName.TabIndex = 1
        Me.TxtPartyName.Tag = "PartyName"
        '
        'LblAddNew
        '
        Me.LblAddNew.Image = CType(resources.GetObject("LblAddNew.Image"), System.Drawing.Image)
        Me.LblAddNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblAddNew.Location = New System.Drawing.Point(519, 84)
        Me.LblAddNew.Name = "LblAddNew"
        Me.LblAddNew.Size = New System.Drawing.Size(21, 21)
        Me.LblAddNew.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.LblAddNew, "Create New Bank - (F6)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Enter Amount:"
        '
        'TxtAmount
        '
        Me.TxtAmount.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAmount.Location = New System.Drawing.Point(153, 134)
        Me.TxtAmount.MaxLength = 12
        Me.TxtAmount.MyText = Nothing
        Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.SecurityCode = Nothing
        Me.TxtAmount.Size = New System.Drawing.Size(185, 22)
        Me.TxtAmount.TabIndex = 11
        Me.TxtAmount.Tag = "Amount"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Referance No.:"
        Me.ToolTip1.SetToolTip(Me.Label7, "Referance No.: (Cheque/DD/Transaction/Dr.Card/Cr.Card/Cash Receipt) No.")
        '
        'TxtRefNo
        '
        Me.TxtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Location = New System.Drawing.Point(153, 109)
        Me.TxtRefNo.MaxLength = 1000
        Me.TxtRefNo.MyText = Nothing
        Me.TxtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.SecurityCode = Nothing
        Me.TxtRefNo.Size = New System.Drawing.Size(186, 22)
        Me.TxtRefNo.TabIndex = 7
        Me.TxtRefNo.Tag = "RefNo"
        '
        'CmbBank
        '
        Me.CmbBank.DropDownHeight = 108
        Me.CmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBank.DropDownWidth = 222
        Me.CmbBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbBank.FormattingEnabled = True
        Me.CmbBank.IntegralHeight = False
        Me.CmbBank.ItemHeight = 13
        Me.CmbBank.Location = New System.Drawing.Point(154, 84)
        Me.CmbBank.Name = "CmbBank"
        Me.CmbBank.Size = New System.Drawing.Size(359, 21)
        Me.CmbBank.TabIndex = 5
        Me.CmbBank.Tag = "BankCode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Select Bank:"
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(221, 214)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 29
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(153, 214)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 24)
        Me.BtnSave.TabIndex = 27
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Paymode:"
        '
        'CmbPayMode
        '
        Me.CmbPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPayMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPayMode.FormattingEnabled = True
        Me.CmbPayMode.Location = New System.Drawing.Point(154, 58)
        Me.CmbPayMode.Name = "CmbPayMode"
        Me.CmbPayMode.Size = New System.Drawing.Size(133, 21)
        Me.CmbPayMode.TabIndex = 3
        Me.CmbPayMode.Tag = "PayMode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Narration:"
        '
        'TxtNarration
        '
        Me.TxtNarration.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtNarration.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.TxtNarration.EnterColor = System.Drawing.Color.Empty
        Me.TxtNarration.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.yes
        Me.TxtNarration.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNarration.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNarration.Location = New System.Drawing.Point(153, 186)
        Me.TxtNarration.MaxLength = 1000
        Me.TxtNarration.MyText = Nothing
        Me.TxtNarration.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.SecurityCode = Nothing
        Me.TxtNarration.Size = New System.Drawing.Size(360, 22)
        Me.TxtNarration.TabIndex = 13
        Me.TxtNarration.Tag = "Remarks"
        '
        'ChkBxTransferInPVWalletAc
        '
        Me.ChkBxTransferInPVWalletAc.AutoSize = True
        Me.ChkBxTransferInPVWalletAc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxTransferInPVWalletAc.Location = New System.Drawing.Point(348, 157)
        Me.ChkBxTransferInPVWalletAc.Name = "ChkBxTransferInPVWalletAc"
        Me.ChkBxTransferInPVWalletAc.Size = New System.Drawing.Size(192, 17)
        Me.ChkBxTransferInPVWalletAc.TabIndex = 5787
        Me.ChkBxTransferInPVWalletAc.Text = "Transfer In PV Wallet a/c"
        Me.ChkBxTransferInPVWalletAc.UseVisualStyleBackColor = True
        '
        'FrmPaymentRequest
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 255)
        Me.Controls.Add(Me.PnlBorder)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmPaymentRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Payment Request"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNarration As NewTexBoxControl.BISPLTextBox
    Friend WithEvents CmbPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents LblAddNew As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkBxTransferInWalletAc As System.Windows.Forms.CheckBox
    Friend WithEvents LblWalletType As System.Windows.Forms.Label
    Friend WithEvents CmbWalletType As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBxTransferInPVWalletAc As System.Windows.Forms.CheckBox
End Class
