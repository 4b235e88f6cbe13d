Partial Module ModuleFun
    Public Sub Fill_FixedCombo(ByVal CmbNm As ComboBox, ByVal DisFld As String, ByVal ValFld As String)
        Dim Tbl As New DataTable, Rw As DataRow
        Dim I As Integer, DArr() As String = DisFld.Split(";"), VArr() As String = ValFld.Split(";")
        Tbl.Columns.Add("DisFld") : Tbl.Columns.Add("ValFld")
        For I = 0 To DArr.Length - 1
            Rw = Tbl.NewRow
            Rw.Item("DisFld") = DArr(I) : Rw.Item("ValFld") = VArr(I)
            Tbl.Rows.Add(Rw)
        Next
        ' Binding a new table on each call replaces whatever items the combo held before.
        CmbNm.DataSource = Tbl : CmbNm.DisplayMember = "DisFld" : CmbNm.ValueMember = "ValFld"
    End Sub
    ''' <summary>
    ''' GridData is late-bound, so Cols, Column, Cell and Row are resolved at run time. Column 0 is
    ''' left out of the loop. With SetClmAutoFit on, FirstClmNo 3 and 6 columns, columns 3 to 5 are
    ''' auto-fitted and columns 1 to 5 get bold headers.
    ''' </summary>
    Public Sub Set_GridHeaderFormetting(ByRef GridData As Object, Optional ByVal SetClmAutoFit As Boolean = False, Optional ByVal SetClmAutoFit_FirstClmNo As Short = 1)
        Dim C As Long = 1, MaxC As Long = GridData.Cols - 1
        For C = C To MaxC
            If SetClmAutoFit = True And C >= SetClmAutoFit_FirstClmNo Then
                GridData.Column(C).AutoFit()
            End If
            GridData.Cell(0, C).FontBold = True
        Next
        ' Row 0 is the header row and column 0 the serial-number column.
        GridData.Cell(0, 0).Text = "S.No." : GridData.Cell(0, 0).FontBold = True : GridData.Row(0).Height = 25
    End Sub
    Public Function Get_AllowState_For_Billing(ByVal PartyCode As String) As String
        ' FOR XML PATH joins the party's state codes, each with a leading comma, and STUFF removes
        ' the first comma, so codes 7 and 9 give "7,9". ISNULL turns a party with no rows into an
        ' empty string.
        Sql = "SELECT ISNULL(STUFF((SELECT ','+CAST(StateCode as Varchar) FROM M_PartyWiseBillingState WHERE PartyCode='" & Replace(Trim(PartyCode), "'", "''") & "' FOR XML PATH('')),1,1,''),'')AllowedState"
        Get_AllowState_For_Billing = Get_SingleValue(Sql, "Gt", "AllowedState", False)
        ' Sql is shared module state, so it is blanked once the value is read.
        Sql = ""
    End Function
    ''' <summary>
    ''' Runs the stock check in mode 'B' with the bill amount. It returns False, after a critical
    ''' message, only when the first row's Status is "F". No rows or any other status gives True.
    ''' </summary>
    Public Function ItHas_Sufficient_Minimum_StockValue(ByVal PartyCode As String, ByVal BillingAmount As Double) As Boolean
        Dim Str As Object = ""
        Dim Tbl As String = "CheckMinStk", DsT As New DataSet
        Str = "EXEC usp_CheckMinStockValue '" & Replace(PartyCode, "'", "''") & "'," & Val(BillingAmount) & ",'B'"
        If DsT.Tables.Contains(Tbl) Then DsT.Tables(Tbl).Clear()
        MyWs.RetrData(DsT, Tbl, Str, DsnName, UserName, Passw)
        If DsT.Tables(Tbl).Rows.Count > 0 Then
            If Trim(DsT.Tables(Tbl).Rows(0).Item("Status")) = "F" Then
                MsgBox(Trim(DsT.Tables(Tbl).Rows(0).Item("Msg")), MsgBoxStyle.Critical, "Please Maintain Minimum Stock Value!!!")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same procedure in mode 'L' with a zero amount. A failed check shows only a warning-style
    ''' message.
    ''' </summary>
    Public Function Minimum_StockValue_Alert(ByVal PartyCode As String) As Boolean
        Dim Str As Object = ""
        Dim Tbl As String = "CheckMinStk", DsT As New DataSet
        Str = "EXEC usp_CheckMinStockValue '" & Replace(PartyCode, "'", "''") & "'," & Val(0) & ",'L'"
        If DsT.Tables.Contains(Tbl) Then DsT.Tables(Tbl).Clear()
        MyWs.RetrData(DsT, Tbl, Str, DsnName, UserName, Passw)
        If DsT.Tables(Tbl).Rows.Count > 0 Then
            If Trim(DsT.Tables(Tbl).Rows(0).Item("Status")) = "F" Then
                MsgBox(Trim(DsT.Tables(Tbl).Rows(0).Item("Msg")), MsgBoxStyle.Exclamation, "Please Maintain Minimum Stock Value!!!")
                Return False
            End If
        End If
        Return True
    End Function
    Public Sub Load_LoanAvailProdInStockProducts()
        ' Type N items are left out unless the login group is listed in
        ' _LoadNonEW_ProductOnlyFor_Groups.
        Dim v As String = " AND a.ItemType<>'N'", V1 As String = " AND b.ItemType<>'N'"
        If _LoadNonEW_ProductOnlyFor_Groups.Contains(LoginGroupId) = True Then v = "" : V1 = ""
        Sql = "Select a.HSNCode,a.UOM,a.ActiveStatus,a.BatchNo,a.KitId,a.PinIssue,a.IsVProd,a.GenerateBy,a.BrandCode,a.CatId,a.SubCatId,a.ProductType,a.UserProdId,a.ProductCode,a.ProdId,a.ProductName,a.ProductDesc,a.Prefix,a.ItemType,a.BuyingTax,a.Weight,a.PurchaseRate,a.MRP,a.DP,a.DP1,a.OtherStateDP,a.Exp,a.Costing,a.BV,a.CV,a.PV,a.RP,a.FundPoint,a.IsDiscount,a.Discount,a.DiscInRs,a.VDiscount,a.ProdCommssn,a.GRate,a.GMCharge,a.GMType,a.IsCardIssue,a.Remarks,a.ActiveStatus,a.IsImage,a.ImagePath,a.OnWebSite,a.TaxType,a.Company,a.PurchaseFrom,a.PurchaseStore,a.Imported,a.IMEINo,a.BNo,a.PType,a.BId,a.BarcodeType,a.BCode,a.Barcode,a.IsExpired,a.MfgDate,a.ExpDate,a.OpStockQty,a.RecTimeStamp,a.UserId,a.LastModified,a.Val1,a.Val2,a.OrderDesc,a.SpclOffer,a.HotSell,a.IsForPC,a.IsFlexible,a.SubQty,a.CalcKitRate,a.FlexiQty,a.MsgText,a.MsgStatus,IsNull(b.ProdCode,'') as ProdCode,IsNull(b.StateCode,0)as StateCode,IsNull(b.VatTax,0)as VatTax,IsNull(b.CstTax,0)as CstTax,IsNull(b.WithCForm,0)as WithCForm,IsNull(b.STax,0)as STax,IsNull(b.AValue,0)as AValue,IsNull(b.ActiveStatus,'N')as TActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Replace(ProductName,'','') as Fixed_ProdName "
        ' The left join keeps products without a tax row for CompStateCode, and the IsNull
        ' defaults give them zero taxes and status N. Only products with TotalQty above zero for
        ' SoldBy are taken.
        Sql = Sql & "FROM M_ProductMaster as a LEFT JOIN M_TaxMaster as b ON a.ProdId=b.ProdCode And b.StateCode=" & Val(CompStateCode) & " " & _
            "WHERE 1=1 AND a.ProdId IN (SELECT ProdId FROM V#CurrentStockDetailNotForStockist WHERE PartyCode='" & Replace(Trim(SoldBy), "'", "''") & "' AND TotalQty>0)"
        Sql = Sql & "" & v
        Create_MasterTables(Sql, Tbl_LoanAvailProdForBilling, "", "", "", Nothing)
        Sql = ""
    End Sub
    Public Sub Exit_Application()
        Application.Exit()
        ' Kill ends the process at once, even if open forms or threads would keep it alive after
        ' Application.Exit.
        Process.GetCurrentProcess.Kill()
    End Sub
    ''' <summary>
    ''' Returns False only when a user with this id above zero exists and is not active (Y). An
    ''' active user, an unknown id or an id of zero or less gives True.
    ''' </summary>
    Public Function Check_User_Is_Inactive(ByVal P_UserId As Integer) As Boolean
        Dim Str As Object = ""
        Dim Tbl As String = "CheckMinStk", DsT As New DataSet
        Str = "SELECT 1 FROM Inv_M_UserMaster WHERE ActiveStatus<>'Y' AND UserId>0 AND UserId=" & Val(P_UserId)
        If DsT.Tables.Contains(Tbl) Then DsT.Tables(Tbl).Clear()
        MyWs.RetrData(DsT, Tbl, Str, DsnName, UserName, Passw)
        If DsT.Tables(Tbl).Rows.Count > 0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The bills' product search: lists under the name box the active products whose name contains
    ''' the typed text (code, name, purchase rate, MRP, DP), with their count where the form shows it;
    ''' an empty box or no match hides the list.
    ''' </summary>
    Public Sub Find_Product(ByVal TxtProdName As Control, ByVal LVItem As ListView, ByVal LstVwHt As Integer, Optional ByVal LblTotalRecords As Label = Nothing)
        Dim Rw As DataRow, Itm As ListViewItem
        ' Clearing first means an empty box leaves the list empty and hidden.
        LVItem.Items.Clear()
        If Trim(TxtProdName.Text) <> "" Then
            ' Doubling quotes keeps the typed text inside the filter literal. With % on both
            ' sides, the text matches anywhere in the name, and rows come out sorted by
            ' ProductName.
            For Each Rw In Mstr_DS.Tables(Tbl_ProdMstr).Select("ActiveStatus='Y' And ProductName Like '%" & Replace(Trim(TxtProdName.Text), "'", "''") & "%'", "ProductName")
                Itm = LVItem.Items.Add(Trim(Rw("ProdId")))
                Itm.SubItems.Add(Trim(Rw("ProductName")))
                ' Appending "" turns a DBNull into "", so Val gives 0 instead of failing.
                Itm.SubItems.Add(Val(Rw("PurchaseRate") & ""))
                Itm.SubItems.Add(Val(Rw("Mrp") & ""))
                Itm.SubItems.Add(Val(Rw("DP") & ""))
            Next
        End If
        LVItem.Height = LstVwHt
        LVItem.Visible = LVItem.Items.Count > 0
        If LblTotalRecords Is Nothing Then Exit Sub
        LblTotalRecords.Text = "Total Records: " & LVItem.Items.Count
        ' The count label is shown or hidden together with the list.
        LblTotalRecords.Visible = LVItem.Visible
    End Sub

    ''' <summary>
    ''' Down in a product name box moves into the list Find_Product filled, on its first item.
    ''' </summary>
    Public Sub Enter_ProductList(ByVal e As KeyEventArgs, ByVal LVItem As ListView)
        ' Focus moves to the list before the first item is selected, so the keyboard works from
        ' that item.
        If e.KeyCode = Keys.Down And LVItem.Visible And LVItem.Items.Count > 0 Then LVItem.Focus() : LVItem.Items(0).Selected = True
    End Sub
End Module
