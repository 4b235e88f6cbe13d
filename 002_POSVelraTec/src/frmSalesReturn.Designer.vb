Partial Class frmSalesReturn
	Inherits DevComponents.DotNetBar.Office2007Form

	Friend WithEvents CmbOrder As System.Windows.Forms.ComboBox
	Friend WithEvents TxtTotalBV As NewTexBoxControl.BISPLTextBox
	Friend WithEvents DtInward As FlexCell.Grid
	Friend WithEvents BtnCancel As System.Windows.Forms.Button
	Friend WithEvents BtnSave As System.Windows.Forms.Button
	Friend WithEvents cmbParty As System.Windows.Forms.ComboBox
End Class
