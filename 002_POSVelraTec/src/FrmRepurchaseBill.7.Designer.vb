Partial Class FrmRepurchaseBill
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
