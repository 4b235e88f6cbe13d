<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTaxMaster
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
        Me.CmbProduct = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtVatTax = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCSTTax = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtSTax = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtWithCForm = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtAValue = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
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
        Me.PnlBorder.Controls.Add(Me.CmbProduct)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.CmbState)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtVatTax)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.TxtCSTTax)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.TxtSTax)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.TxtWithCForm)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.TxtAValue)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.Label9)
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
        Me.Label1.Text = "Product:"
        '
        'CmbProduct
        '
        Me.CmbProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProduct.Location = New System.Drawing.Point(180, 30)
        Me.CmbProduct.Name = "CmbProduct"
        Me.CmbProduct.Size = New System.Drawing.Size(360, 21)
        Me.CmbProduct.TabIndex = 0
        Me.CmbProduct.Tag = "ProdId"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "State:"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Location = New System.Drawing.Point(180, 62)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(250, 21)
        Me.CmbState.TabIndex = 1
        Me.CmbState.Tag = "StateCode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "VAT/GST (%):"
        '
        'TxtVatTax
        '
        Me.TxtVatTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtVatTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtVatTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtVatTax.Location = New System.Drawing.Point(180, 94)
        Me.TxtVatTax.MaxLength = 6
        Me.TxtVatTax.Name = "TxtVatTax"
        Me.TxtVatTax.Size = New System.Drawing.Size(100, 22)
        Me.TxtVatTax.TabIndex = 2
        Me.TxtVatTax.Tag = "VatTax"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "CST (%):"
        '
        'TxtCSTTax
        '
        Me.TxtCSTTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtCSTTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCSTTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCSTTax.Location = New System.Drawing.Point(180, 126)
        Me.TxtCSTTax.MaxLength = 6
        Me.TxtCSTTax.Name = "TxtCSTTax"
        Me.TxtCSTTax.Size = New System.Drawing.Size(100, 22)
        Me.TxtCSTTax.TabIndex = 3
        Me.TxtCSTTax.Tag = "CstTax"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "S.Tax (%):"
        '
        'TxtSTax
        '
        Me.TxtSTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtSTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtSTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtSTax.Location = New System.Drawing.Point(180, 158)
        Me.TxtSTax.MaxLength = 6
        Me.TxtSTax.Name = "TxtSTax"
        Me.TxtSTax.Size = New System.Drawing.Size(100, 22)
        Me.TxtSTax.TabIndex = 4
        Me.TxtSTax.Tag = "STax"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "With C-Form (%):"
        '
        'TxtWithCForm
        '
        Me.TxtWithCForm.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtWithCForm.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtWithCForm.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtWithCForm.Location = New System.Drawing.Point(180, 190)
        Me.TxtWithCForm.MaxLength = 6
        Me.TxtWithCForm.Name = "TxtWithCForm"
        Me.TxtWithCForm.Size = New System.Drawing.Size(100, 22)
        Me.TxtWithCForm.TabIndex = 5
        Me.TxtWithCForm.Tag = "WithCForm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "A.Value:"
        '
        'TxtAValue
        '
        Me.TxtAValue.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtAValue.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAValue.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAValue.Location = New System.Drawing.Point(180, 222)
        Me.TxtAValue.MaxLength = 10
        Me.TxtAValue.Name = "TxtAValue"
        Me.TxtAValue.Size = New System.Drawing.Size(100, 22)
        Me.TxtAValue.TabIndex = 6
        Me.TxtAValue.Tag = "AValue"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRemarks.Location = New System.Drawing.Point(180, 254)
        Me.TxtRemarks.MaxLength = 500
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.Size = New System.Drawing.Size(360, 22)
        Me.TxtRemarks.TabIndex = 7
        Me.TxtRemarks.Tag = "Remarks"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 289)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Status:"
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.Location = New System.Drawing.Point(180, 286)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(100, 21)
        Me.CmbStatus.TabIndex = 8
        Me.CmbStatus.Tag = "ActiveStatus"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(180, 326)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(260, 326)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmTaxMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmTaxMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Master"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtVatTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCSTTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtWithCForm As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtAValue As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
