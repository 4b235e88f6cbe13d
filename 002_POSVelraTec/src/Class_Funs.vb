''' <summary>
''' Fills the combo boxes of the fixed choices (ModuleFun.Obj_Cls). Each Combo_ method binds the
''' combo it is given to its own copy of the list, so two combos on one form do not move together,
''' with DisFld shown and ValFld as SelectedValue. The lists come from the tables Load_MasterTables
''' keeps in Combo_DS/Mstr_DS, or are written here as FrmTest.Combo_ItemType writes them.
''' Add_Shw_All adds an "ALL" item (value "A", or 0 for a numeric value column).
''' </summary>
Public Class Class_Funs

    Private Sub Bind_Combo(ByVal CmbNm As ComboBox, ByVal Tbl As DataTable, ByVal DisFld As String, ByVal ValFld As String, ByVal Add_Shw_All As Boolean)
        Tbl = Tbl.Copy
        If Add_Shw_All = True Then
            Dim Rw As DataRow = Tbl.NewRow
            Rw(ValFld) = IIf(Tbl.Columns(ValFld).DataType Is GetType(String), "A", 0)
            Rw(DisFld) = "ALL"
            Tbl.Rows.Add(Rw)
        End If
        CmbNm.DataSource = Tbl
        CmbNm.DisplayMember = DisFld
        CmbNm.ValueMember = ValFld
    End Sub

    ''' <summary>Yes/No; the value is Y or N.</summary>
    Public Sub Combo_YesNo(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Bind_Combo(CmbNm, Combo_DS.Tables(Tbl_YesNo), "AStatus", "ActiveStatus", Add_Shw_All)
    End Sub

    ''' <summary>Active/Deactive; the value is Y or N.</summary>
    Public Sub Combo_ActiveDeactive(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Bind_Combo(CmbNm, Combo_DS.Tables(Tbl_ActiveStatus), "AStatus", "ActiveStatus", Add_Shw_All)
    End Sub

    ''' <summary>The single "-- NONE --" item, value N.</summary>
    Public Sub Combo_None(ByVal CmbNm As ComboBox, ByRef FormName As Form)
        Bind_Combo(CmbNm, Combo_DS.Tables(Tbl_None), "DisFld", "ValFld", False)
    End Sub

    ''' <summary>Non VelraTec (N) and VelraTec (E) products.</summary>
    Public Sub Combo_ItemType(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Dim Tbl As New DataTable
        Tbl.Columns.Add("ValFld", GetType(String))
        Tbl.Columns.Add("DisFld", GetType(String))
        Tbl.Rows.Add("N", "Non VelraTec")
        Tbl.Rows.Add("E", "VelraTec")
        Bind_Combo(CmbNm, Tbl, "DisFld", "ValFld", Add_Shw_All)
    End Sub

    ''' <summary>The wallets a party holds: Non VelraTec (N), VelraTec (E) and PV Wallet (P).</summary>
    Public Sub Combo_PartyWalletType(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Dim Tbl As New DataTable
        Tbl.Columns.Add("ValFld", GetType(String))
        Tbl.Columns.Add("DisFld", GetType(String))
        Tbl.Rows.Add("N", "Non VelraTec")
        Tbl.Rows.Add("E", "VelraTec")
        Tbl.Rows.Add("P", "PV Wallet")
        Bind_Combo(CmbNm, Tbl, "DisFld", "ValFld", Add_Shw_All)
    End Sub

    ''' <summary>
    ''' The bill types the login's group may use (Tbl_BillType: N product, K kit, P PV bill). The
    ''' PV bill is a repurchase bill's choice and is left out unless Add_PVBill is True.
    ''' </summary>
    Public Sub Combo_BillType(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False, Optional ByVal Add_PVBill As Boolean = False)
        Dim Cond As String = ""
        If Add_PVBill = False Then Cond = "ValFld<>'P'"
        Bind_Combo(CmbNm, New DataView(Combo_DS.Tables(Tbl_BillType), Cond, "", DataViewRowState.CurrentRows).ToTable, "DisFld", "ValFld", Add_Shw_All)
    End Sub

    ''' <summary>
    ''' SGST (CS), IGST (I) and EXEMPTED (E) from Tbl_TaxTypeSummary; only EXEMPTED when
    ''' Only_Exempted is True (a bill of supply carries no tax).
    ''' </summary>
    Public Sub Combo_TaxTypeSummary(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False, Optional ByVal Only_Exempted As Boolean = False)
        Dim Cond As String = ""
        If Only_Exempted = True Then Cond = "ValFld='" & _Txt_TaxType_Prfx_Exempted & "'"
        Bind_Combo(CmbNm, New DataView(Combo_DS.Tables(Tbl_TaxTypeSummary), Cond, "", DataViewRowState.CurrentRows).ToTable, "DisFld", "ValFld", Add_Shw_All)
    End Sub

    ''' <summary>
    ''' TAX INVOICE (V) and BILL OF SUPPLY (S) from Tbl_InvoiceType, filtered by Cond when it is
    ''' given. Select_SoldByInvoiceType selects the login party's own invoice type.
    ''' </summary>
    Public Sub Combo_InvoiceType(ByVal CmbNm As ComboBox, ByRef FormName As Form, ByVal Cond As String, Optional ByVal Add_Shw_All As Boolean = False, Optional ByVal Select_SoldByInvoiceType As Boolean = False)
        Bind_Combo(CmbNm, New DataView(Mstr_DS.Tables(Tbl_InvoiceType), Cond, "", DataViewRowState.CurrentRows).ToTable, "DisFld", "ValFld", Add_Shw_All)
        If Select_SoldByInvoiceType = True Then CmbNm.SelectedValue = Trim(UCase(SoldBy_Allow_InvoiceType))
    End Sub

    ''' <summary>The fiscal years of M_FiscalMaster, newest first; the value is FSessId.</summary>
    Public Sub Combo_FiscalYear(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Bind_Combo(CmbNm, Mstr_DS.Tables(Tbl_FiscalMaster), Clm_FiscalMstr_Dis, Clm_FiscalMstr_Val, Add_Shw_All)
    End Sub

    ''' <summary>The active GST registration types; the value is their Prefix.</summary>
    Public Sub Combo_GSTRegType(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Bind_Combo(CmbNm, New DataView(Mstr_DS.Tables(Tbl_GSTRegTypeMstr), "ActiveStatus='Y'", Clm_GSTRegTypeMstr_Dis, DataViewRowState.CurrentRows).ToTable, Clm_GSTRegTypeMstr_Dis, Clm_GSTRegTypeMstr_Val, Add_Shw_All)
    End Sub

    ''' <summary>
    ''' The active search types of Inv_M_SearchTypeMaster shown on the form FormName (its ShowOn
    ''' names the forms), as Fill_SearchTypeCombo reads them; the value is "Column;Type".
    ''' </summary>
    Public Sub Combo_SearchType(ByVal Ds As DataSet, ByVal CmbNm As ComboBox, ByVal FormName As String, Optional ByVal Add_Shw_All As Boolean = False)
        Dim Cond As String = "ActiveStatus='Y' And ShowOn Like '%" & Replace(FormName, "'", "''") & "%'"
        Bind_Combo(CmbNm, New DataView(Ds.Tables(Tbl_SearchTypeMstr), Cond, "SearchType", DataViewRowState.CurrentRows).ToTable, "SearchType", "ColumnName", Add_Shw_All)
    End Sub

End Class
