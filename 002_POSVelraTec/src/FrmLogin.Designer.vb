<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.PnlBottom = New System.Windows.Forms.Panel
        Me.LblTmr = New System.Windows.Forms.Label
        Me.LblLoadData = New System.Windows.Forms.Label
        Me.LblCmpName = New System.Windows.Forms.Label
        Me.Lbl05 = New System.Windows.Forms.Label
        Me.Lbl04 = New System.Windows.Forms.Label
        Me.Lbl03 = New System.Windows.Forms.Label
        Me.Lbl02 = New System.Windows.Forms.Label
        Me.Lbl01 = New System.Windows.Forms.Label
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox
        Me.TxtUserName = New NewTexBoxControl.BISPLTextBox
        Me.LblVal = New System.Windows.Forms.Label
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnLogin = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrShowUpdateMsg = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.PnlBottom)
        Me.PnlBorder.Controls.Add(Me.TxtPassword)
        Me.PnlBorder.Controls.Add(Me.TxtUserName)
        Me.PnlBorder.Controls.Add(Me.LblVal)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Controls.Add(Me.BtnLogin)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(671, 398)
        Me.PnlBorder.TabIndex = 1
        '
        'PnlBottom
        '
        Me.PnlBottom.BackColor = System.Drawing.Color.Transparent
        Me.PnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBottom.Controls.Add(Me.LblTmr)
        Me.PnlBottom.Controls.Add(Me.LblLoadData)
        Me.PnlBottom.Controls.Add(Me.LblCmpName)
        Me.PnlBottom.Controls.Add(Me.Lbl05)
        Me.PnlBottom.Controls.Add(Me.Lbl04)
        Me.PnlBottom.Controls.Add(Me.Lbl03)
        Me.PnlBottom.Controls.Add(Me.Lbl02)
        Me.PnlBottom.Controls.Add(Me.Lbl01)
        Me.PnlBottom.Location = New System.Drawing.Point(-1, 298)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(671, 100)
        Me.PnlBottom.TabIndex = 21
        '
        'LblTmr
        '
        Me.LblTmr.AutoSize = True
        Me.LblTmr.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTmr.Location = New System.Drawing.Point(3, 81)
        Me.LblTmr.Name = "LblTmr"
        Me.LblTmr.Size = New System.Drawing.Size(17, 12)
        Me.LblTmr.TabIndex = 28
        Me.LblTmr.Text = "00"
        '
        'LblLoadData
        '
        Me.LblLoadData.AutoSize = True
        Me.LblLoadData.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLoadData.Location = New System.Drawing.Point(232, 11)
        Me.LblLoadData.Name = "LblLoadData"
        Me.LblLoadData.Size = New System.Drawing.Size(162, 12)
        Me.LblLoadData.TabIndex = 22
        Me.LblLoadData.Text = "Starting RIMS... Loading Data..."
        '
        'LblCmpName
        '
        Me.LblCmpName.AutoSize = True
        Me.LblCmpName.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCmpName.ForeColor = System.Drawing.Color.Indigo
        Me.LblCmpName.Location = New System.Drawing.Point(235, 83)
        Me.LblCmpName.Name = "LblCmpName"
        Me.LblCmpName.Size = New System.Drawing.Size(161, 10)
        Me.LblCmpName.TabIndex = 22
        Me.LblCmpName.Text = "Online Inventory Management System"
        '
        'Lbl05
        '
        Me.Lbl05.Image = CType(resources.GetObject("Lbl05.Image"), System.Drawing.Image)
        Me.Lbl05.Location = New System.Drawing.Point(346, 34)
        Me.Lbl05.Name = "Lbl05"
        Me.Lbl05.Size = New System.Drawing.Size(18, 19)
        Me.Lbl05.TabIndex = 27
        '
        'Lbl04
        '
        Me.Lbl04.Image = CType(resources.GetObject("Lbl04.Image"), System.Drawing.Image)
        Me.Lbl04.Location = New System.Drawing.Point(326, 34)
        Me.Lbl04.Name = "Lbl04"
        Me.Lbl04.Size = New System.Drawing.Size(18, 19)
        Me.Lbl04.TabIndex = 26
        '
        'Lbl03
        '
        Me.Lbl03.Image = CType(resources.GetObject("Lbl03.Image"), System.Drawing.Image)
        Me.Lbl03.Location = New System.Drawing.Point(306, 34)
        Me.Lbl03.Name = "Lbl03"
        Me.Lbl03.Size = New System.Drawing.Size(18, 19)
        Me.Lbl03.TabIndex = 25
        '
        'Lbl02
        '
        Me.Lbl02.Image = CType(resources.GetObject("Lbl02.Image"), System.Drawing.Image)
        Me.Lbl02.Location = New System.Drawing.Point(286, 34)
        Me.Lbl02.Name = "Lbl02"
        Me.Lbl02.Size = New System.Drawing.Size(18, 19)
        Me.Lbl02.TabIndex = 24
        '
        'Lbl01
        '
        Me.Lbl01.Image = CType(resources.GetObject("Lbl01.Image"), System.Drawing.Image)
        Me.Lbl01.Location = New System.Drawing.Point(266, 34)
        Me.Lbl01.Name = "Lbl01"
        Me.Lbl01.Size = New System.Drawing.Size(18, 19)
        Me.Lbl01.TabIndex = 23
        '
        'TxtPassword
        '
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(142, 63)
        Me.TxtPassword.MaxLength = 40
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(161, 22)
        Me.TxtPassword.TabIndex = 20
        Me.TxtPassword.Tag = "Password"
        '
        'TxtUserName
        '
        Me.TxtUserName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtUserName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtUserName.EnterColor = System.Drawing.Color.Empty
        Me.TxtUserName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtUserName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtUserName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtUserName.Location = New System.Drawing.Point(142, 34)
        Me.TxtUserName.MaxLength = 40
        Me.TxtUserName.MyText = Nothing
        Me.TxtUserName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.SecurityCode = Nothing
        Me.TxtUserName.Size = New System.Drawing.Size(161, 22)
        Me.TxtUserName.TabIndex = 19
        Me.TxtUserName.Tag = "User Name"
        '
        'LblVal
        '
        Me.LblVal.AutoSize = True
        Me.LblVal.Location = New System.Drawing.Point(61, 38)
        Me.LblVal.Name = "LblVal"
        Me.LblVal.Size = New System.Drawing.Size(75, 13)
        Me.LblVal.TabIndex = 18
        Me.LblVal.Text = "User Name:"
        '
        'BtnCancel
        '
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(379, 61)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(70, 24)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "  &Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = True
        Me.BtnCancel.Visible = False
        '
        'BtnLogin
        '
        Me.BtnLogin.Image = CType(resources.GetObject("BtnLogin.Image"), System.Drawing.Image)
        Me.BtnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLogin.Location = New System.Drawing.Point(309, 61)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.Size = New System.Drawing.Size(67, 24)
        Me.BtnLogin.TabIndex = 13
        Me.BtnLogin.Text = "&Login"
        Me.BtnLogin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLogin.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(70, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Password:"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'FrmLogin
        '
        Me.AccessibleDescription = ""
        Me.AccessibleName = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 398)
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "LOADCMB"
        Me.Text = "Login Window"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlBottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnLogin As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents LblVal As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TxtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtUserName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents Lbl05 As System.Windows.Forms.Label
    Friend WithEvents Lbl04 As System.Windows.Forms.Label
    Friend WithEvents Lbl03 As System.Windows.Forms.Label
    Friend WithEvents Lbl02 As System.Windows.Forms.Label
    Friend WithEvents Lbl01 As System.Windows.Forms.Label
    Friend WithEvents LblCmpName As System.Windows.Forms.Label
    Friend WithEvents TmrShowUpdateMsg As System.Windows.Forms.Timer
    Friend WithEvents LblLoadData As System.Windows.Forms.Label
    Friend WithEvents LblTmr As System.Windows.Forms.Label
End Class
