Partial Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents CmbMngStock As System.Windows.Forms.ComboBox
    Friend WithEvents CmbOfferFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GrdOfferFor As FlexCell.Grid
    Friend WithEvents ChkALL As System.Windows.Forms.CheckBox
    Friend WithEvents LblTotalRcrd As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
