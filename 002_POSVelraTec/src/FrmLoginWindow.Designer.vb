<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLoginWindow
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoginWindow))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.LblDownload = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.LblMsg = New System.Windows.Forms.Label
        Me.BtnLogin = New System.Windows.Forms.Button
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox
        Me.TxtUserName = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblCompName = New System.Windows.Forms.Label
        Me.TmrMoveMsg = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowUpdateMsg = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlBorder.BackgroundImage = CType(resources.GetObject("PnlBorder.BackgroundImage"), System.Drawing.Image)
        Me.PnlBorder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.LblDownload)
        Me.PnlBorder.Controls.Add(Me.lblVersion)
        Me.PnlBorder.Controls.Add(Me.LblMsg)
        Me.PnlBorder.Controls.Add(Me.BtnLogin)
        Me.PnlBorder.Controls.Add(Me.TxtPassword)
        Me.PnlBorder.Controls.Add(Me.TxtUserName)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.LblCompName)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(940, 596)
        Me.PnlBorder.TabIndex = 0
        '
        'LblDownload
        '
        Me.LblDownload.BackColor = System.Drawing.Color.Transparent
        Me.LblDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDownload.ForeColor = System.Drawing.Color.Silver
        Me.LblDownload.Image = CType(resources.GetObject("LblDownload.Image"), System.Drawing.Image)
        Me.LblDownload.Location = New System.Drawing.Point(266, 93)
        Me.LblDownload.Name = "LblDownload"
        Me.LblDownload.Size = New System.Drawing.Size(48, 43)
        Me.LblDownload.TabIndex = 5667
        Me.ToolTip1.SetToolTip(Me.LblDownload, "Click to download New Version.")
        Me.LblDownload.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblVersion.Location = New System.Drawing.Point(375, 530)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(88, 12)
        Me.lblVersion.TabIndex = 5665
        Me.lblVersion.Tag = "Version No.: "
        Me.lblVersion.Text = "Version No.: 0.1"
        '
        'LblMsg
        '
        Me.LblMsg.BackColor = System.Drawing.Color.Transparent
        Me.LblMsg.Font = New System.Drawing.Font("Rockwell", 19.0!, System.Drawing.FontStyle.Bold)
        Me.LblMsg.ForeColor = System.Drawing.Color.Black
        Me.LblMsg.Location = New System.Drawing.Point(120, 37)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(363, 28)
        Me.LblMsg.TabIndex = 5664
        Me.LblMsg.Text = "!! Please Update Software !!"
        Me.LblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblMsg.Visible = False
        '
        'BtnLogin
        '
        Me.BtnLogin.BackColor = System.Drawing.Color.Transparent
        Me.BtnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnLogin.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Int32), CType(CType(64, Byte), Int32), CType(CType(64, Byte), Int32))
        Me.BtnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLogin.Location = New System.Drawing.Point(186, 428)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.Size = New System.Drawing.Size(195, 47)
        Me.BtnLogin.TabIndex = 5
        Me.BtnLogin.UseVisualStyleBackColor = False
        '
        'TxtPassword
        '
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 16.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(114, 353)
        Me.TxtPassword.MaxLength = 40
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(340, 26)
        Me.TxtPassword.TabIndex = 2
        Me.TxtPassword.Tag = "Password"
        Me.TxtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtUserName
        '
        Me.TxtUserName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtUserName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUserName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUserName.EnterColor = System.Drawing.Color.Empty
        Me.TxtUserName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUserName.Font = New System.Drawing.Font("Verdana", 16.0!)
        Me.TxtUserName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUserName.Location = New System.Drawing.Point(114, 293)
        Me.TxtUserName.MaxLength = 40
        Me.TxtUserName.MyText = Nothing
        Me.TxtUserName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.SecurityCode = Nothing
        Me.TxtUserName.Size = New System.Drawing.Size(339, 26)
        Me.TxtUserName.TabIndex = 1
        Me.TxtUserName.Tag = "User Name"
        Me.TxtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 24)
        Me.Label2.TabIndex = 5661
        Me.Label2.Text = "  Login Window"
        Me.Label2.Visible = False
        '
        'LblCompName
        '
        Me.LblCompName.AutoSize = True
        Me.LblCompName.BackColor = System.Drawing.Color.Transparent
        Me.LblCompName.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompName.ForeColor = System.Drawing.Color.Green
        Me.LblCompName.Location = New System.Drawing.Point(56, 530)
        Me.LblCompName.Name = "LblCompName"
        Me.LblCompName.Size = New System.Drawing.Size(0, 12)
        Me.LblCompName.TabIndex = 5660
        '
        'FrmLoginWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 596)
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FrmLoginWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login Window"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents LblCompName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TmrMoveMsg As System.Windows.Forms.Timer
    Friend WithEvents TxtUserName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnLogin As System.Windows.Forms.Button
    Friend WithEvents LblMsg As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents TmrShowUpdateMsg As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblDownload As System.Windows.Forms.Label
End Class
