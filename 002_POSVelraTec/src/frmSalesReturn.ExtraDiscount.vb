Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Looks up the extra discount of the offer group for a product and keeps it in the
    ''' ExtraDiscount field, which the caller reads. When no row matches, the field is left as it was
    ''' and False is returned.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim DsrExtraDis As New System.Data.DataSet()
        Dim SqlExtraDis As String
        SqlExtraDis = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & OfferGroupId & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(DsrExtraDis, "M_ExtraDiscount", SqlExtraDis, DsnName, UserName, Passw)
        If DsrExtraDis.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ExtraDiscount = DsrExtraDis.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function

End Class
