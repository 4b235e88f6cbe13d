<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmUserPermissionMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbUser = New System.Windows.Forms.ComboBox
        Me.GridMenu = New FlexCell.Grid
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.CmbUser)
        Me.PnlBorder.Controls.Add(Me.GridMenu)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "User:"
        '
        'CmbUser
        '
        Me.CmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUser.Location = New System.Drawing.Point(120, 20)
        Me.CmbUser.Name = "CmbUser"
        Me.CmbUser.Size = New System.Drawing.Size(300, 21)
        Me.CmbUser.TabIndex = 0
        Me.CmbUser.Tag = "UserId"
        '
        'GridMenu
        '
        Me.GridMenu.Cols = 5
        Me.GridMenu.DisplayRowNumber = True
        Me.GridMenu.Location = New System.Drawing.Point(40, 55)
        Me.GridMenu.Name = "GridMenu"
        Me.GridMenu.Rows = 1
        Me.GridMenu.Size = New System.Drawing.Size(560, 320)
        Me.GridMenu.TabIndex = 1
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(445, 385)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 2
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(525, 385)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmUserPermissionMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmUserPermissionMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Permission Master"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents GridMenu As FlexCell.Grid
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
