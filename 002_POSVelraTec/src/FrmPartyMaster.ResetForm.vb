Partial Public Class FrmPartyMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Back to a new party: Save caption, every text box on PnlBorder emptied and the group combo
    ''' on its first item.
    ''' </summary>
    Public Sub Reset_Form()
        Dim ctl As Control
        BtnSave.Text = "&Save "
        For Each ctl In PnlBorder.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = "" : ctl.AccessibleDescription = ""
        Next
        CmbGroup.SelectedIndex = 0
    End Sub

End Class
