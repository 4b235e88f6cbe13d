Partial Class FrmDiscountBill
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
