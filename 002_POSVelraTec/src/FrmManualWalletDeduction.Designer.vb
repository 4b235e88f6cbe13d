<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class FrmManualWalletDeduction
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManualWalletDeduction))
    Me.PnlBorder = New System.Windows.Forms.Panel
    Me.LblWalletType = New System.Windows.Forms.Label
    Me.CmbWalletType = New System.Windows.Forms.ComboBox
    Me.BtnReset = New System.Windows.Forms.Button
    Me.Label4 = New System.Windows.Forms.Label
    Me.TxtAvailBal = New NewTexBoxControl.BISPLTextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.CmbGroup = New System.Windows.Forms.ComboBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.TxtPartyCode = New NewTexBoxControl.BISPLTextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.TxtPartyName = New NewTexBoxControl.BISPLTextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.TxtAmount = New NewTexBoxControl.BISPLTextBox
    Me.BtnCancel = New System.Windows.Forms.Button
    Me.BtnSave = New System.Windows.Forms.Button
    Me.Label3 = New System.Windows.Forms.Label
    Me.TxtNarration = New NewTexBoxControl.BISPLTextBox
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.PnlBorder.SuspendLayout()
    Me.SuspendLayout()
    '
    'PnlBorder
    '
    Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PnlBorder.Controls.Add(Me.LblWalletType)
    Me.PnlBorder.Controls.Add(Me.CmbWalletType)
    Me.PnlBorder.Controls.Add(Me.BtnReset)
    Me.PnlBorder.Controls.Add(Me.Label4)
    Me.PnlBorder.Controls.Add(Me.TxtAvailBal)
    Me.PnlBorder.Controls.Add(Me.Label1)
    Me.PnlBorder.Controls.Add(Me.CmbGroup)
    Me.PnlBorder.Controls.Add(Me.Label9)
    Me.PnlBorder.Controls.Add(Me.TxtPartyCode)
    Me.PnlBorder.Controls.Add(Me.Label2)
    Me.PnlBorder.Controls.Add(Me.TxtPartyName)
    Me.PnlBorder.Controls.Add(Me.Label8)
    Me.PnlBorder.Controls.Add(Me.TxtAmount)
    Me.PnlBorder.Controls.Add(Me.BtnCancel)
    Me.PnlBorder.Controls.Add(Me.BtnSave)
    Me.PnlBorder.Controls.Add(Me.Label3)
    Me.PnlBorder.Controls.Add(Me.TxtNarration)
    Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
    Me.PnlBorder.Name = "PnlBorder"
    Me.PnlBorder.Size = New System.Drawing.Size(575, 219)
    Me.PnlBorder.TabIndex = 1
    '
    'LblWalletType
    '
    Me.LblWalletType.AutoSize = True
    Me.LblWalletType.Location = New System.Drawing.Point(32, 76)
    Me.LblWalletType.Name = "LblWalletType"
    Me.LblWalletType.Size = New System.Drawing.Size(79, 13)
    Me.LblWalletType.TabIndex = 146570
    Me.LblWalletType.Text = "Wallet Type:"
    '
    'CmbWalletType
    '
    Me.CmbWalletType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CmbWalletType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmbWalletType.FormattingEnabled = True
    Me.CmbWalletType.Location = New System.Drawing.Point(153, 72)
    Me.CmbWalletType.Name = "CmbWalletType"
    Me.CmbWalletType.Size = New System.Drawing.Size(159, 21)
    Me.CmbWalletType.TabIndex = 4
    Me.CmbWalletType.Tag = "PayMode"
    '
    'BtnReset
    '
    Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnReset.Location = New System.Drawing.Point(221, 153)
    Me.BtnReset.Name = "BtnReset"
    Me.BtnReset.Size = New System.Drawing.Size(56, 24)
    Me.BtnReset.TabIndex = 146568
    Me.BtnReset.Text = "&Reset"
    Me.ToolTip1.SetToolTip(Me.BtnReset, "Reset For New Record - (Alt+R)")
    Me.BtnReset.UseVisualStyleBackColor = True
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(320, 76)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(65, 13)
    Me.Label4.TabIndex = 146567
    Me.Label4.Text = "Avail. Bal."
    Me.ToolTip1.SetToolTip(Me.Label4, "Available Balance")
    '
    'TxtAvailBal
    '
    Me.TxtAvailBal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TxtAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
    Me.TxtAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
    Me.TxtAvailBal.Enabled = False
    Me.TxtAvailBal.EnterColor = System.Drawing.Color.Empty
    Me.TxtAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtAvailBal.LeaveColor = System.Drawing.Color.Empty
    Me.TxtAvailBal.Location = New System.Drawing.Point(391, 72)
    Me.TxtAvailBal.MaxLength = 12
    Me.TxtAvailBal.MyText = Nothing
    Me.TxtAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtAvailBal.Name = "TxtAvailBal"
    Me.TxtAvailBal.SecurityCode = Nothing
    Me.TxtAvailBal.Size = New System.Drawing.Size(122, 22)
    Me.TxtAvailBal.TabIndex = 5
    Me.TxtAvailBal.Tag = "Amount"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Label1.Location = New System.Drawing.Point(32, 24)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(86, 13)
    Me.Label1.TabIndex = 146565
    Me.Label1.Text = "Select Group:"
    '
    'CmbGroup
    '
    Me.CmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CmbGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmbGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmbGroup.FormattingEnabled = True
    Me.CmbGroup.Location = New System.Drawing.Point(154, 20)
    Me.CmbGroup.Name = "CmbGroup"
    Me.CmbGroup.Size = New System.Drawing.Size(158, 21)
    Me.CmbGroup.TabIndex = 1
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(316, 24)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(76, 13)
    Me.Label9.TabIndex = 5782
    Me.Label9.Text = "Party Code:"
    '
    'TxtPartyCode
    '
    Me.TxtPartyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
    Me.TxtPartyCode.Enabled = False
    Me.TxtPartyCode.EnterColor = System.Drawing.Color.Empty
    Me.TxtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtPartyCode.LeaveColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.TxtPartyCode.Location = New System.Drawing.Point(396, 20)
    Me.TxtPartyCode.MyText = Nothing
    Me.TxtPartyCode.MyTextBoxColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.TxtPartyCode.Name = "TxtPartyCode"
    Me.TxtPartyCode.SecurityCode = Nothing
    Me.TxtPartyCode.Size = New System.Drawing.Size(117, 22)
    Me.TxtPartyCode.TabIndex = 5781
    Me.TxtPartyCode.Tag = "PartyCode"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(32, 49)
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
    Me.TxtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtPartyName.LeaveColor = System.Drawing.Color.Empty
    Me.TxtPartyName.Location = New System.Drawing.Point(153, 45)
    Me.TxtPartyName.MaxLength = 100
    Me.TxtPartyName.MyText = Nothing
    Me.TxtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtPartyName.Name = "TxtPartyName"
    Me.TxtPartyName.SecurityCode = Nothing
    Me.TxtPartyName.Size = New System.Drawing.Size(360, 22)
    Me.TxtPartyName.TabIndex = 3
    Me.TxtPartyName.Tag = "PartyName"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(32, 101)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(90, 13)
    Me.Label8.TabIndex = 21
    Me.Label8.Text = "Enter Amount:"
    '
    'TxtAmount
    '
    Me.TxtAmount.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
    Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
    Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
    Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtAmount.LeaveColor = System.Drawing.Color.Empty
    Me.TxtAmount.Location = New System.Drawing.Point(153, 97)
    Me.TxtAmount.MaxLength = 12
    Me.TxtAmount.MyText = Nothing
    Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtAmount.Name = "TxtAmount"
    Me.TxtAmount.SecurityCode = Nothing
    Me.TxtAmount.Size = New System.Drawing.Size(185, 22)
    Me.TxtAmount.TabIndex = 7
    Me.TxtAmount.Tag = "Amount"
    '
    'BtnCancel
    '
    Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
    Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnCancel.Location = New System.Drawing.Point(279, 153)
    Me.BtnCancel.Name = "BtnCancel"
    Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
    Me.BtnCancel.TabIndex = 13
    Me.BtnCancel.Text = "  &Cancel"
    Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnCancel.UseVisualStyleBackColor = True
    '
    'BtnSave
    '
    Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
    Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnSave.Location = New System.Drawing.Point(152, 153)
    Me.BtnSave.Name = "BtnSave"
    Me.BtnSave.Size = New System.Drawing.Size(67, 24)
    Me.BtnSave.TabIndex = 11
    Me.BtnSave.Text = "&Save "
    Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnSave.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(32, 127)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(65, 13)
    Me.Label3.TabIndex = 8
    Me.Label3.Text = "Narration:"
    '
    'TxtNarration
    '
    Me.TxtNarration.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
    Me.TxtNarration.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
    Me.TxtNarration.EnterColor = System.Drawing.Color.Empty
    Me.TxtNarration.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
    Me.TxtNarration.Font = New System.Drawing.Font("Verdana", 9.0!)
    Me.TxtNarration.LeaveColor = System.Drawing.Color.Empty
    Me.TxtNarration.Location = New System.Drawing.Point(153, 123)
    Me.TxtNarration.MaxLength = 1000
    Me.TxtNarration.MyText = Nothing
    Me.TxtNarration.MyTextBoxColor = System.Drawing.Color.Empty
    Me.TxtNarration.Name = "TxtNarration"
    Me.TxtNarration.SecurityCode = Nothing
    Me.TxtNarration.Size = New System.Drawing.Size(360, 22)
    Me.TxtNarration.TabIndex = 9
    Me.TxtNarration.Tag = "Narrationn"
    '
    'FrmManualWalletDeduction
    '
    Me.AccessibleDescription = ""
    Me.AccessibleName = ""
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(575, 219)
    Me.Controls.Add(Me.PnlBorder)
    Me.DoubleBuffered = True
    Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.KeyPreview = True
    Me.Name = "FrmManualWalletDeduction"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Tag = "LOADCMB"
    Me.Text = "Manual Wallet Deduction"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.PnlBorder.ResumeLayout(False)
    Me.PnlBorder.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents PnlBorder As System.Windows.Forms.Panel
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TxtNarration As NewTexBoxControl.BISPLTextBox
  Friend WithEvents BtnSave As System.Windows.Forms.Button
  Friend WithEvents BtnCancel As System.Windows.Forms.Button
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TxtPartyName As NewTexBoxControl.BISPLTextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents TxtPartyCode As NewTexBoxControl.BISPLTextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents TxtAvailBal As NewTexBoxControl.BISPLTextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CmbGroup As System.Windows.Forms.ComboBox
  Friend WithEvents BtnReset As System.Windows.Forms.Button
  Friend WithEvents LblWalletType As System.Windows.Forms.Label
  Friend WithEvents CmbWalletType As System.Windows.Forms.ComboBox
End Class
