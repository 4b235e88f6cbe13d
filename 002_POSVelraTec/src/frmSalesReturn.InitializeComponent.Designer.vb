Partial Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesReturn))
        Me.components = New System.ComponentModel.Container()
        Me.CmbOrder = New System.Windows.Forms.ComboBox()
        Me.TxtTotalBV = New NewTexBoxControl.BISPLTextBox()
        Me.DtInward = New FlexCell.Grid()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.cmbParty = New System.Windows.Forms.ComboBox()
        Me.CmbPaymode = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtChqNo = New NewTexBoxControl.BISPLTextBox()
        Me.LblchqNo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPChqDate = New System.Windows.Forms.DateTimePicker()
        Me.LblAllowIDLikeTxt = New System.Windows.Forms.Label()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.txtRefNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.txtReturnTo = New NewTexBoxControl.BISPLTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTax = New NewTexBoxControl.BISPLTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox()
        Me.pnlAmount = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox()
        Me.txtRemarks = New NewTexBoxControl.BISPLTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.RbModify = New System.Windows.Forms.RadioButton()
        Me.RbNew = New System.Windows.Forms.RadioButton()
        Me.TxtInvNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtTotalQty = New NewTexBoxControl.BISPLTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbReason = New System.Windows.Forms.ComboBox()
        Me.CmbPartyType = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtIDNo = New NewTexBoxControl.BISPLTextBox()
        Me.LblIDNo = New System.Windows.Forms.Label()
        Me.TxtName = New NewTexBoxControl.BISPLTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtPartyStateCode = New NewTexBoxControl.BISPLTextBox()
        Me.TxtFormNo = New NewTexBoxControl.BISPLTextBox()
        Me.TxtTotalRP = New NewTexBoxControl.BISPLTextBox()
        Me.LblTotalRP = New System.Windows.Forms.Label()
        Me.LblTotalBV = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlControls.SuspendLayout()
        Me.pnlAmount.SuspendLayout()
        Me.SuspendLayout()
        Me.Controls.Add(Me.DtInward)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.pnlAmount)
        '
        'CmbOrder
        '
        Me.CmbOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbOrder.FormattingEnabled = True
        Me.CmbOrder.Location = New System.Drawing.Point(160, 6)
        Me.CmbOrder.Name = "CmbOrder"
        Me.CmbOrder.Size = New System.Drawing.Size(150, 21)
        Me.CmbOrder.TabIndex = 20000
        '
        'TxtTotalBV
        '
        Me.TxtTotalBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalBV.Enabled = False
        Me.TxtTotalBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalBV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.Location = New System.Drawing.Point(120, 23)
        Me.TxtTotalBV.MaxLength = 12
        Me.TxtTotalBV.MyText = Nothing
        Me.TxtTotalBV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalBV.Name = "TxtTotalBV"
        Me.TxtTotalBV.SecurityCode = Nothing
        Me.TxtTotalBV.Size = New System.Drawing.Size(100, 22)
        Me.TxtTotalBV.TabIndex = 20001
        '
        'DtInward
        '
        Me.DtInward.BackColorBkg = System.Drawing.Color.White
        Me.DtInward.CheckedImage = CType(resources.GetObject("DtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.DtInward.Cols = 1
        Me.DtInward.DefaultFont = New System.Drawing.Font("Verdana", 8.25!)
        Me.DtInward.DefaultRowHeight = CType(20, Short)
        Me.DtInward.DisplayRowNumber = True
        Me.DtInward.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.DtInward.Location = New System.Drawing.Point(2, 122)
        Me.DtInward.Name = "DtInward"
        Me.DtInward.Rows = 1
        Me.DtInward.Size = New System.Drawing.Size(1012, 330)
        Me.DtInward.TabIndex = 20002
        Me.DtInward.UncheckedImage = CType(resources.GetObject("DtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(85, 585)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 24)
        Me.BtnCancel.TabIndex = 20003
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(8, 585)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 24)
        Me.BtnSave.TabIndex = 20004
        Me.BtnSave.Text = "&Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'cmbParty
        '
        Me.cmbParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbParty.FormattingEnabled = True
        Me.cmbParty.Location = New System.Drawing.Point(524, 35)
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(130, 21)
        Me.cmbParty.TabIndex = 20005
        '
        'CmbPaymode
        '
        Me.CmbPaymode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPaymode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPaymode.FormattingEnabled = True
        Me.CmbPaymode.Location = New System.Drawing.Point(760, 87)
        Me.CmbPaymode.Name = "CmbPaymode"
        Me.CmbPaymode.Size = New System.Drawing.Size(120, 21)
        Me.CmbPaymode.TabIndex = 20006
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(670, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 12)
        Me.Label4.TabIndex = 20007
        Me.Label4.Text = "Pay Mode:"
        '
        'TxtChqNo
        '
        Me.TxtChqNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtChqNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtChqNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtChqNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtChqNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtChqNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtChqNo.Location = New System.Drawing.Point(8, 75)
        Me.TxtChqNo.MaxLength = 20
        Me.TxtChqNo.MyText = Nothing
        Me.TxtChqNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtChqNo.Name = "TxtChqNo"
        Me.TxtChqNo.SecurityCode = Nothing
        Me.TxtChqNo.Size = New System.Drawing.Size(120, 22)
        Me.TxtChqNo.TabIndex = 20008
        '
        'LblchqNo
        '
        Me.LblchqNo.AutoSize = True
        Me.LblchqNo.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblchqNo.Location = New System.Drawing.Point(8, 60)
        Me.LblchqNo.Name = "LblchqNo"
        Me.LblchqNo.Size = New System.Drawing.Size(60, 12)
        Me.LblchqNo.TabIndex = 20009
        Me.LblchqNo.Text = "Chq. No.:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(140, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.TabIndex = 20010
        Me.Label5.Text = "Chq. Date:"
        '
        'DTPChqDate
        '
        Me.DTPChqDate.CustomFormat = "dd-MMM-yyyy"
        Me.DTPChqDate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.DTPChqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChqDate.Location = New System.Drawing.Point(140, 75)
        Me.DTPChqDate.Name = "DTPChqDate"
        Me.DTPChqDate.Size = New System.Drawing.Size(120, 21)
        Me.DTPChqDate.TabIndex = 20011
        '
        'LblAllowIDLikeTxt
        '
        Me.LblAllowIDLikeTxt.AutoSize = True
        Me.LblAllowIDLikeTxt.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAllowIDLikeTxt.Location = New System.Drawing.Point(330, 10)
        Me.LblAllowIDLikeTxt.Name = "LblAllowIDLikeTxt"
        Me.LblAllowIDLikeTxt.Size = New System.Drawing.Size(60, 12)
        Me.LblAllowIDLikeTxt.TabIndex = 20012
        Me.LblAllowIDLikeTxt.Text = "ID"
        Me.LblAllowIDLikeTxt.Visible = False
        '
        'pnlControls
        '
        Me.pnlControls.Controls.Add(Me.CmbOrder)
        Me.pnlControls.Controls.Add(Me.cmbParty)
        Me.pnlControls.Controls.Add(Me.CmbPaymode)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.LblAllowIDLikeTxt)
        Me.pnlControls.Controls.Add(Me.txtRefNo)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.dtpBillDate)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtPartyCode)
        Me.pnlControls.Controls.Add(Me.txtReturnTo)
        Me.pnlControls.Controls.Add(Me.txtRemarks)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Controls.Add(Me.RbModify)
        Me.pnlControls.Controls.Add(Me.RbNew)
        Me.pnlControls.Controls.Add(Me.TxtInvNo)
        Me.pnlControls.Controls.Add(Me.Label32)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.CmbReason)
        Me.pnlControls.Controls.Add(Me.CmbPartyType)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.TxtIDNo)
        Me.pnlControls.Controls.Add(Me.LblIDNo)
        Me.pnlControls.Controls.Add(Me.TxtName)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.TxtPartyStateCode)
        Me.pnlControls.Controls.Add(Me.TxtFormNo)
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(1016, 118)
        Me.pnlControls.TabIndex = 20013
        '
        'txtRefNo
        '
        Me.txtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.txtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtRefNo.Location = New System.Drawing.Point(100, 35)
        Me.txtRefNo.MaxLength = 30
        Me.txtRefNo.MyText = Nothing
        Me.txtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.SecurityCode = Nothing
        Me.txtRefNo.Size = New System.Drawing.Size(200, 22)
        Me.txtRefNo.TabIndex = 20014
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.TabIndex = 20015
        Me.Label1.Text = "Ref. No.:"
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(100, 61)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(130, 21)
        Me.dtpBillDate.TabIndex = 20016
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 20017
        Me.Label6.Text = "Return Date:"
        '
        'txtPartyCode
        '
        Me.txtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Location = New System.Drawing.Point(880, 6)
        Me.txtPartyCode.MaxLength = 100
        Me.txtPartyCode.MyText = Nothing
        Me.txtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Name = "txtPartyCode"
        Me.txtPartyCode.SecurityCode = Nothing
        Me.txtPartyCode.Size = New System.Drawing.Size(45, 22)
        Me.txtPartyCode.TabIndex = 20018
        Me.txtPartyCode.Visible = False
        '
        'txtReturnTo
        '
        Me.txtReturnTo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtReturnTo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtReturnTo.EnterColor = System.Drawing.Color.Empty
        Me.txtReturnTo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtReturnTo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtReturnTo.LeaveColor = System.Drawing.Color.Empty
        Me.txtReturnTo.Location = New System.Drawing.Point(930, 30)
        Me.txtReturnTo.MaxLength = 100
        Me.txtReturnTo.MyText = Nothing
        Me.txtReturnTo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.SecurityCode = Nothing
        Me.txtReturnTo.Size = New System.Drawing.Size(45, 22)
        Me.txtReturnTo.TabIndex = 20019
        Me.txtReturnTo.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(344, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 12)
        Me.Label11.TabIndex = 20020
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotalAmt.Enabled = False
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(344, 23)
        Me.txtTotalAmt.MaxLength = 12
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(100, 22)
        Me.txtTotalAmt.TabIndex = 20021
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(456, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 12)
        Me.Label12.TabIndex = 20022
        Me.Label12.Text = "Tax"
        '
        'txtTax
        '
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTax.Enabled = False
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(456, 23)
        Me.txtTax.MaxLength = 12
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(100, 22)
        Me.txtTax.TabIndex = 20023
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(680, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 12)
        Me.Label13.TabIndex = 20024
        Me.Label13.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPayable.Enabled = False
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(680, 23)
        Me.txtPayable.MaxLength = 12
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(120, 22)
        Me.txtPayable.TabIndex = 20025
        '
        'pnlAmount
        '
        Me.pnlAmount.Controls.Add(Me.TxtTotalBV)
        Me.pnlAmount.Controls.Add(Me.TxtChqNo)
        Me.pnlAmount.Controls.Add(Me.LblchqNo)
        Me.pnlAmount.Controls.Add(Me.Label5)
        Me.pnlAmount.Controls.Add(Me.DTPChqDate)
        Me.pnlAmount.Controls.Add(Me.Label11)
        Me.pnlAmount.Controls.Add(Me.txtTotalAmt)
        Me.pnlAmount.Controls.Add(Me.Label12)
        Me.pnlAmount.Controls.Add(Me.txtTax)
        Me.pnlAmount.Controls.Add(Me.Label13)
        Me.pnlAmount.Controls.Add(Me.txtPayable)
        Me.pnlAmount.Controls.Add(Me.Label2)
        Me.pnlAmount.Controls.Add(Me.txtRndOff)
        Me.pnlAmount.Controls.Add(Me.TxtTotalQty)
        Me.pnlAmount.Controls.Add(Me.TxtTotalRP)
        Me.pnlAmount.Controls.Add(Me.LblTotalRP)
        Me.pnlAmount.Controls.Add(Me.LblTotalBV)
        Me.pnlAmount.Controls.Add(Me.Label8)
        Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAmount.Location = New System.Drawing.Point(0, 456)
        Me.pnlAmount.Name = "pnlAmount"
        Me.pnlAmount.Size = New System.Drawing.Size(1016, 120)
        Me.pnlAmount.TabIndex = 20026
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(568, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 12)
        Me.Label2.TabIndex = 20027
        Me.Label2.Text = "Rnd Off"
        '
        'txtRndOff
        '
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRndOff.Enabled = False
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(568, 23)
        Me.txtRndOff.MaxLength = 12
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(100, 22)
        Me.txtRndOff.TabIndex = 20028
        '
        'txtRemarks
        '
        Me.txtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.txtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(760, 61)
        Me.txtRemarks.MaxLength = 200
        Me.txtRemarks.MyText = Nothing
        Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.SecurityCode = Nothing
        Me.txtRemarks.Size = New System.Drawing.Size(200, 22)
        Me.txtRemarks.TabIndex = 20029
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(670, 65)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 12)
        Me.Label22.TabIndex = 20030
        Me.Label22.Text = "Remarks:"
        '
        'RbModify
        '
        Me.RbModify.AutoSize = True
        Me.RbModify.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbModify.Location = New System.Drawing.Point(80, 8)
        Me.RbModify.Name = "RbModify"
        Me.RbModify.Size = New System.Drawing.Size(90, 17)
        Me.RbModify.TabIndex = 20031
        Me.RbModify.Text = "Modify"
        Me.RbModify.UseVisualStyleBackColor = True
        '
        'RbNew
        '
        Me.RbNew.AutoSize = True
        Me.RbNew.Checked = True
        Me.RbNew.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbNew.Location = New System.Drawing.Point(10, 8)
        Me.RbNew.Name = "RbNew"
        Me.RbNew.Size = New System.Drawing.Size(90, 17)
        Me.RbNew.TabIndex = 20032
        Me.RbNew.Text = "New"
        Me.RbNew.UseVisualStyleBackColor = True
        '
        'TxtInvNo
        '
        Me.TxtInvNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtInvNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtInvNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtInvNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtInvNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtInvNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtInvNo.Location = New System.Drawing.Point(100, 87)
        Me.TxtInvNo.MaxLength = 30
        Me.TxtInvNo.MyText = Nothing
        Me.TxtInvNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtInvNo.Name = "TxtInvNo"
        Me.TxtInvNo.SecurityCode = Nothing
        Me.TxtInvNo.Size = New System.Drawing.Size(200, 22)
        Me.TxtInvNo.TabIndex = 20033
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 91)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 12)
        Me.Label32.TabIndex = 20034
        Me.Label32.Text = "Invoice No.:"
        '
        'TxtTotalQty
        '
        Me.TxtTotalQty.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.TxtTotalQty.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalQty.Enabled = False
        Me.TxtTotalQty.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalQty.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.Location = New System.Drawing.Point(8, 23)
        Me.TxtTotalQty.MaxLength = 100
        Me.TxtTotalQty.MyText = Nothing
        Me.TxtTotalQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalQty.Name = "TxtTotalQty"
        Me.TxtTotalQty.SecurityCode = Nothing
        Me.TxtTotalQty.Size = New System.Drawing.Size(100, 22)
        Me.TxtTotalQty.TabIndex = 20035
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(670, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 12)
        Me.Label9.TabIndex = 20036
        Me.Label9.Text = "Reason:"
        '
        'CmbReason
        '
        Me.CmbReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReason.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbReason.FormattingEnabled = True
        Me.CmbReason.Location = New System.Drawing.Point(760, 35)
        Me.CmbReason.Name = "CmbReason"
        Me.CmbReason.Size = New System.Drawing.Size(200, 21)
        Me.CmbReason.TabIndex = 20037
        '
        'CmbPartyType
        '
        Me.CmbPartyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPartyType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbPartyType.FormattingEnabled = True
        Me.CmbPartyType.Location = New System.Drawing.Point(420, 35)
        Me.CmbPartyType.Name = "CmbPartyType"
        Me.CmbPartyType.Size = New System.Drawing.Size(100, 21)
        Me.CmbPartyType.TabIndex = 20038
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(330, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 12)
        Me.Label7.TabIndex = 20039
        Me.Label7.Text = "Party Type:"
        '
        'TxtIDNo
        '
        Me.TxtIDNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtIDNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtIDNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtIDNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtIDNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIDNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIDNo.Location = New System.Drawing.Point(420, 61)
        Me.TxtIDNo.MaxLength = 20
        Me.TxtIDNo.MyText = Nothing
        Me.TxtIDNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIDNo.Name = "TxtIDNo"
        Me.TxtIDNo.SecurityCode = Nothing
        Me.TxtIDNo.Size = New System.Drawing.Size(200, 22)
        Me.TxtIDNo.TabIndex = 20040
        '
        'LblIDNo
        '
        Me.LblIDNo.AutoSize = True
        Me.LblIDNo.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIDNo.Location = New System.Drawing.Point(330, 65)
        Me.LblIDNo.Name = "LblIDNo"
        Me.LblIDNo.Size = New System.Drawing.Size(60, 12)
        Me.LblIDNo.TabIndex = 20041
        Me.LblIDNo.Text = "ID No.:"
        '
        'TxtName
        '
        Me.TxtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtName.EnterColor = System.Drawing.Color.Empty
        Me.TxtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtName.Location = New System.Drawing.Point(420, 87)
        Me.TxtName.MaxLength = 100
        Me.TxtName.MyText = Nothing
        Me.TxtName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtName.Name = "TxtName"
        Me.TxtName.SecurityCode = Nothing
        Me.TxtName.Size = New System.Drawing.Size(200, 22)
        Me.TxtName.TabIndex = 20042
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 12)
        Me.Label3.TabIndex = 20043
        Me.Label3.Text = "Name:"
        '
        'TxtPartyStateCode
        '
        Me.TxtPartyStateCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtPartyStateCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPartyStateCode.EnterColor = System.Drawing.Color.Empty
        Me.TxtPartyStateCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtPartyStateCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPartyStateCode.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPartyStateCode.Location = New System.Drawing.Point(930, 6)
        Me.TxtPartyStateCode.MaxLength = 100
        Me.TxtPartyStateCode.MyText = Nothing
        Me.TxtPartyStateCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPartyStateCode.Name = "TxtPartyStateCode"
        Me.TxtPartyStateCode.SecurityCode = Nothing
        Me.TxtPartyStateCode.Size = New System.Drawing.Size(45, 22)
        Me.TxtPartyStateCode.TabIndex = 20044
        Me.TxtPartyStateCode.Visible = False
        '
        'TxtFormNo
        '
        Me.TxtFormNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.TxtFormNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtFormNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtFormNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtFormNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtFormNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtFormNo.Location = New System.Drawing.Point(880, 30)
        Me.TxtFormNo.MaxLength = 100
        Me.TxtFormNo.MyText = Nothing
        Me.TxtFormNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtFormNo.Name = "TxtFormNo"
        Me.TxtFormNo.SecurityCode = Nothing
        Me.TxtFormNo.Size = New System.Drawing.Size(45, 22)
        Me.TxtFormNo.TabIndex = 20045
        Me.TxtFormNo.Visible = False
        '
        'TxtTotalRP
        '
        Me.TxtTotalRP.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FloatingPoint
        Me.TxtTotalRP.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalRP.Enabled = False
        Me.TxtTotalRP.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.no
        Me.TxtTotalRP.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalRP.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.Location = New System.Drawing.Point(232, 23)
        Me.TxtTotalRP.MaxLength = 12
        Me.TxtTotalRP.MyText = Nothing
        Me.TxtTotalRP.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtTotalRP.Name = "TxtTotalRP"
        Me.TxtTotalRP.SecurityCode = Nothing
        Me.TxtTotalRP.Size = New System.Drawing.Size(100, 22)
        Me.TxtTotalRP.TabIndex = 20046
        '
        'LblTotalRP
        '
        Me.LblTotalRP.AutoSize = True
        Me.LblTotalRP.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRP.Location = New System.Drawing.Point(232, 8)
        Me.LblTotalRP.Name = "LblTotalRP"
        Me.LblTotalRP.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalRP.TabIndex = 20047
        Me.LblTotalRP.Text = "Total R.P."
        '
        'LblTotalBV
        '
        Me.LblTotalBV.AutoSize = True
        Me.LblTotalBV.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalBV.Location = New System.Drawing.Point(120, 8)
        Me.LblTotalBV.Name = "LblTotalBV"
        Me.LblTotalBV.Size = New System.Drawing.Size(60, 12)
        Me.LblTotalBV.TabIndex = 20048
        Me.LblTotalBV.Text = "Total B.V."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.TabIndex = 20049
        Me.Label8.Text = "Total Qty"
        '
        'frmSalesReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 619)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmSalesReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Return"
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlAmount.ResumeLayout(False)
        Me.pnlAmount.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
