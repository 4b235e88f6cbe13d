<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSupplierMaster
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
        Me.TxtName = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtAdd1 = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtAdd2 = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTehsil = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbCity = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPinCode = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtPhNo = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtMobNo = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtEMailAdd = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtCPerson = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CmbGSTRegType = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtGSTIN = New NewTexBoxControl.BISPLTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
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
        Me.PnlBorder.Controls.Add(Me.TxtName)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.TxtAdd1)
        Me.PnlBorder.Controls.Add(Me.Label4)
        Me.PnlBorder.Controls.Add(Me.TxtAdd2)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Controls.Add(Me.TxtTehsil)
        Me.PnlBorder.Controls.Add(Me.Label6)
        Me.PnlBorder.Controls.Add(Me.CmbState)
        Me.PnlBorder.Controls.Add(Me.Label7)
        Me.PnlBorder.Controls.Add(Me.CmbCity)
        Me.PnlBorder.Controls.Add(Me.Label8)
        Me.PnlBorder.Controls.Add(Me.TxtPinCode)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.TxtPhNo)
        Me.PnlBorder.Controls.Add(Me.Label10)
        Me.PnlBorder.Controls.Add(Me.TxtMobNo)
        Me.PnlBorder.Controls.Add(Me.Label11)
        Me.PnlBorder.Controls.Add(Me.TxtEMailAdd)
        Me.PnlBorder.Controls.Add(Me.Label12)
        Me.PnlBorder.Controls.Add(Me.TxtCPerson)
        Me.PnlBorder.Controls.Add(Me.Label13)
        Me.PnlBorder.Controls.Add(Me.CmbGSTRegType)
        Me.PnlBorder.Controls.Add(Me.Label14)
        Me.PnlBorder.Controls.Add(Me.TxtGSTIN)
        Me.PnlBorder.Controls.Add(Me.Label15)
        Me.PnlBorder.Controls.Add(Me.TxtRemarks)
        Me.PnlBorder.Controls.Add(Me.Label16)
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
        Me.Label1.Text = "Code:"
        '
        'TxtCode
        '
        Me.TxtCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCode.Enabled = False
        Me.TxtCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCode.Location = New System.Drawing.Point(180, 30)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(100, 22)
        Me.TxtCode.TabIndex = 0
        Me.TxtCode.Tag = "PartyCode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Supplier Name:"
        '
        'TxtName
        '
        Me.TxtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtName.Location = New System.Drawing.Point(180, 62)
        Me.TxtName.MaxLength = 100
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(360, 22)
        Me.TxtName.TabIndex = 1
        Me.TxtName.Tag = "PartyName"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Address 1:"
        '
        'TxtAdd1
        '
        Me.TxtAdd1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAdd1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAdd1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAdd1.Location = New System.Drawing.Point(180, 94)
        Me.TxtAdd1.MaxLength = 250
        Me.TxtAdd1.Name = "TxtAdd1"
        Me.TxtAdd1.Size = New System.Drawing.Size(360, 22)
        Me.TxtAdd1.TabIndex = 2
        Me.TxtAdd1.Tag = "Address1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Address 2:"
        '
        'TxtAdd2
        '
        Me.TxtAdd2.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtAdd2.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtAdd2.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtAdd2.Location = New System.Drawing.Point(180, 126)
        Me.TxtAdd2.MaxLength = 250
        Me.TxtAdd2.Name = "TxtAdd2"
        Me.TxtAdd2.Size = New System.Drawing.Size(360, 22)
        Me.TxtAdd2.TabIndex = 3
        Me.TxtAdd2.Tag = "Address2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Tehsil:"
        '
        'TxtTehsil
        '
        Me.TxtTehsil.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtTehsil.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTehsil.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtTehsil.Location = New System.Drawing.Point(180, 158)
        Me.TxtTehsil.MaxLength = 100
        Me.TxtTehsil.Name = "TxtTehsil"
        Me.TxtTehsil.Size = New System.Drawing.Size(360, 22)
        Me.TxtTehsil.TabIndex = 4
        Me.TxtTehsil.Tag = "Tehsil"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "State:"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Location = New System.Drawing.Point(180, 190)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(250, 21)
        Me.CmbState.TabIndex = 5
        Me.CmbState.Tag = "StateCode"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "City:"
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Location = New System.Drawing.Point(180, 222)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(250, 21)
        Me.CmbCity.TabIndex = 6
        Me.CmbCity.Tag = "CityCode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Pin Code:"
        '
        'TxtPinCode
        '
        Me.TxtPinCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtPinCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPinCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPinCode.Location = New System.Drawing.Point(180, 254)
        Me.TxtPinCode.MaxLength = 10
        Me.TxtPinCode.Name = "TxtPinCode"
        Me.TxtPinCode.Size = New System.Drawing.Size(100, 22)
        Me.TxtPinCode.TabIndex = 7
        Me.TxtPinCode.Tag = "PinCode"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 289)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Phone No.:"
        '
        'TxtPhNo
        '
        Me.TxtPhNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPhNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPhNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtPhNo.Location = New System.Drawing.Point(180, 286)
        Me.TxtPhNo.MaxLength = 50
        Me.TxtPhNo.Name = "TxtPhNo"
        Me.TxtPhNo.Size = New System.Drawing.Size(200, 22)
        Me.TxtPhNo.TabIndex = 8
        Me.TxtPhNo.Tag = "PhoneNo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 321)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Mobile No.:"
        '
        'TxtMobNo
        '
        Me.TxtMobNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtMobNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtMobNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtMobNo.Location = New System.Drawing.Point(180, 318)
        Me.TxtMobNo.MaxLength = 15
        Me.TxtMobNo.Name = "TxtMobNo"
        Me.TxtMobNo.Size = New System.Drawing.Size(200, 22)
        Me.TxtMobNo.TabIndex = 9
        Me.TxtMobNo.Tag = "MobileNo"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(40, 353)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "E-Mail:"
        '
        'TxtEMailAdd
        '
        Me.TxtEMailAdd.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtEMailAdd.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtEMailAdd.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtEMailAdd.Location = New System.Drawing.Point(180, 350)
        Me.TxtEMailAdd.MaxLength = 250
        Me.TxtEMailAdd.Name = "TxtEMailAdd"
        Me.TxtEMailAdd.Size = New System.Drawing.Size(360, 22)
        Me.TxtEMailAdd.TabIndex = 10
        Me.TxtEMailAdd.Tag = "E_MailAdd"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(40, 385)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Contact Person:"
        '
        'TxtCPerson
        '
        Me.TxtCPerson.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCPerson.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtCPerson.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtCPerson.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtCPerson.Location = New System.Drawing.Point(180, 382)
        Me.TxtCPerson.MaxLength = 100
        Me.TxtCPerson.Name = "TxtCPerson"
        Me.TxtCPerson.Size = New System.Drawing.Size(360, 22)
        Me.TxtCPerson.TabIndex = 11
        Me.TxtCPerson.Tag = "ContactPerson"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(40, 417)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "GST Reg. Type:"
        '
        'CmbGSTRegType
        '
        Me.CmbGSTRegType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGSTRegType.Location = New System.Drawing.Point(180, 414)
        Me.CmbGSTRegType.Name = "CmbGSTRegType"
        Me.CmbGSTRegType.Size = New System.Drawing.Size(250, 21)
        Me.CmbGSTRegType.TabIndex = 12
        Me.CmbGSTRegType.Tag = "GSTRegType"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(40, 449)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "GSTIN:"
        '
        'TxtGSTIN
        '
        Me.TxtGSTIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtGSTIN.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtGSTIN.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtGSTIN.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtGSTIN.Location = New System.Drawing.Point(180, 446)
        Me.TxtGSTIN.MaxLength = 15
        Me.TxtGSTIN.Name = "TxtGSTIN"
        Me.TxtGSTIN.Size = New System.Drawing.Size(200, 22)
        Me.TxtGSTIN.TabIndex = 13
        Me.TxtGSTIN.Tag = "GSTIN"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(40, 481)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Remarks:"
        '
        'TxtRemarks
        '
        Me.TxtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtRemarks.Location = New System.Drawing.Point(180, 478)
        Me.TxtRemarks.MaxLength = 500
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.TxtRemarks.Size = New System.Drawing.Size(360, 22)
        Me.TxtRemarks.TabIndex = 14
        Me.TxtRemarks.Tag = "Remarks"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(40, 513)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Status:"
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.Location = New System.Drawing.Point(180, 510)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(100, 21)
        Me.CmbStatus.TabIndex = 15
        Me.CmbStatus.Tag = "ActiveStatus"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(180, 550)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 16
        Me.BtnSave.Text = "&Save "
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(260, 550)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 17
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'FrmSupplierMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlBorder)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FrmSupplierMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier Master"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd1 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd2 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTehsil As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPinCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPhNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtMobNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtEMailAdd As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtCPerson As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmbGSTRegType As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtGSTIN As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
