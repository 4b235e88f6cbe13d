<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTaxCategoryMaster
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
        Me.TxtCode = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtPrefix = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtName = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTaxValue = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbStatus = New System.Windows.Forms.ComboBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.TxtCode)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.TxtPrefix)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtName)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.TxtTaxValue)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.CmbStatus)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnCancel)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tax Id:"
        '
        'TxtCode
        '
        Me.TxtCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCode.Enabled = False
        Me.TxtCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCode.Location = New System.Drawing.Point(180, 30)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(100, 22)
        Me.TxtCode.TabIndex = 0
        Me.TxtCode.Tag = "TxId"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Tax Prefix:"
        '
        'TxtPrefix
        '
        Me.TxtPrefix.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPrefix.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPrefix.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPrefix.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPrefix.Location = New System.Drawing.Point(180, 62)
        Me.TxtPrefix.MaxLength = 20
        Me.TxtPrefix.Name = "TxtPrefix"
        Me.TxtPrefix.Size = New System.Drawing.Size(100, 22)
        Me.TxtPrefix.TabIndex = 1
        Me.TxtPrefix.Tag = "TaxPrefix"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Tax Type:"
        '
        'TxtName
        '
        Me.TxtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtName.Location = New System.Drawing.Point(180, 94)
        Me.TxtName.MaxLength = 20
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(360, 22)
        Me.TxtName.TabIndex = 2
        Me.TxtName.Tag = "TaxType"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Tax Value (%):"
        '
        'TxtTaxValue
        '
        Me.TxtTaxValue.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTaxValue.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTaxValue.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTaxValue.Location = New System.Drawing.Point(180, 126)
        Me.TxtTaxValue.MaxLength = 6
        Me.TxtTaxValue.Name = "TxtTaxValue"
        Me.TxtTaxValue.Size = New System.Drawing.Size(100, 22)
        Me.TxtTaxValue.TabIndex = 3
        Me.TxtTaxValue.Tag = "TaxValue"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Description:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRemarks.Location = New System.Drawing.Point(180, 158)
        Me.TxtRemarks.MaxLength = 500
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.Size = New System.Drawing.Size(360, 22)
        Me.TxtRemarks.TabIndex = 4
        Me.TxtRemarks.Tag = "Description"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Status:"
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.Location = New System.Drawing.Point(180, 190)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(100, 21)
        Me.CmbStatus.TabIndex = 5
        Me.CmbStatus.Tag = "ActiveStatus"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(180, 230)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(260, 230)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 7
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmTaxCategoryMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmTaxCategoryMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Category Master"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPrefix As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxValue As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
