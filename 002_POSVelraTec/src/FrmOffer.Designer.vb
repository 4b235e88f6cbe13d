<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOffer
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.LblFreeQty = New System.Windows.Forms.Label
        Me.GridDataDT = New FlexCell.Grid
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.LblFreeQty)
        Me.PnlBorder.Controls.Add(Me.GridDataDT)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.TabIndex = 0
        '
        'LblFreeQty
        '
        Me.LblFreeQty.AutoSize = True
        Me.LblFreeQty.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblFreeQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblFreeQty.Location = New System.Drawing.Point(10, 10)
        Me.LblFreeQty.Name = "LblFreeQty"
        '
        'GridDataDT
        '
        Me.GridDataDT.Cols = 7
        Me.GridDataDT.DisplayRowNumber = True
        Me.GridDataDT.Location = New System.Drawing.Point(10, 35)
        Me.GridDataDT.Name = "GridDataDT"
        Me.GridDataDT.Rows = 2
        Me.GridDataDT.Size = New System.Drawing.Size(640, 240)
        Me.GridDataDT.TabIndex = 0
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(500, 285)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "&Ok"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(576, 285)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmOffer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 320)
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOffer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flexible Offer - Choose Free Product(s)"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents LblFreeQty As System.Windows.Forms.Label
    Friend WithEvents GridDataDT As FlexCell.Grid
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
