Imports NewTexBoxControl
Imports POS_VelraTec.ControlID
Partial Module ModuleFun
    ''' <summary>
    ''' Loads the shared lookup tables in three batches, each sent as one SQL string. The results go
    ''' into a fresh DataSet, each table is named by its position, and the tables are merged into
    ''' Mstr_DS or Combo_DS. The product, barcode, tax and party masters are then loaded one at a
    ''' time through Create_MasterTables. Returns True only after every step has run.
    ''' </summary>
    Public Function Load_MasterTables() As Boolean
' A retry from the catch block jumps back here, so every query is rebuilt and every table that
' already loaded is cleared and filled again.
Reload_:
        ' Each plain master table returns all its columns plus AStatus. 'Y' gives 'Active', and
        ' any other value, including NULL, gives 'Deactive', because a NULL comparison is never
        ' true in CASE.
        Dim PrefixSql As String = "Select *,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From "

        Try
            Progress_Meter(5)

            'Bulk Data No Need Because it's small master but no matter.
            Sql = "Select IsNull(b.KitName,'')KitName,a.*,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From M_MaxDiscount a INNER JOIN M_KitUnitMaster b ON a.PackageId=b.KitId "
            ' Statements are joined with only a trailing space, so each SELECT becomes its own
            ' result set in order. This query returns only active ledgers that are themselves the
            ' parent of at least one active ledger.
            Sql = Sql & "SELECT PartyCode,PartyName FROM M_LedgerMaster WHERE ActiveStatus='Y' AND PartyCode IN(SELECT DISTINCT ParentPartyCode FROM M_LedgerMaster WHERE ActiveStatus='Y') ORDER BY PartyName "
            Sql = Sql & PrefixSql & "M_GSTRegTypeMaster "
            ' Fixed lists such as this one use DisFld for the text shown and ValFld for the stored
            ' code.
            Sql = Sql & "Select 'TAX INVOICE' as DisFld,'V' as ValFld UNION ALL Select 'BILL OF SUPPLY' as DisFld, 'S' as ValFld "
            Sql = Sql & PrefixSql & "M_TaxBaseMaster "
            Display_Loader(0)

            Progress_Meter(12)
            Sql = Sql & PrefixSql & "M_PayModeMaster "
            Display_Loader(0)

            Progress_Meter(18)
            Sql = Sql & "Select 'Party' as DisFld,'P' as ValFld UNION ALL Select 'Distributor' as DisFld,'D' as ValFld UNION ALL Select 'Customer' as DisFld,'C' as ValFld "
            Progress_Meter(33)

            Sql = Sql & "Select 'G' as ValFld,'General' as DisFld,'Y' as ActiveStatus UNION ALL Select 'D' ,'Damage','Y' UNION ALL Select 'B','Breakage','Y' UNION ALL Select 'E','Expired','Y' "
            Display_Loader(2)

            Progress_Meter(37)
            Sql = Sql & "Select 'Own' as Dis,'W' as Val,'Y' as ActiveStatus UNION ALL Select 'Other Company' as Dis,'O' as Val,'Y' as ActiveStatus "
            Display_Loader(2)

            Progress_Meter(40)
            ' Name and type come back joined in one column, so "Code" with type "N" arrives as
            ' "Code;N".
            Sql = Sql & "Select SearchType,ColumnName + ';' + ClmType as ColumnName,ActiveStatus,ClmType,MethodId,ShowOn,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From " & Trim(Tbl_SearchTypeMstr) & " "
            Display_Loader(3)

            Progress_Meter(44)
            ' Top 0 returns no rows, only the single [Search Value] column, so the table holds a
            ' schema and no data.
            Sql = Sql & "Select Top 0 '' as [Search Value] "
            Display_Loader(4)

            ' Fiscal sessions are ordered newest first by FSessId, so row 0 is the highest session
            ' id.
            Sql = Sql & "SELECT FSessId,FrmDate,ToDate,FSeries,BillSeries FROM M_FiscalMaster ORDER BY FSessId DESC "

            Dim BDS As New DataSet
            BDS.Clear()
            ' Result set 0 is not renamed below and keeps the table name passed to this fill.
            Fill_DS_WithoutTimeout(Sql, "R", BDS, Tbl_MaxDiscount)

            'Now Copy From BDS To Mstr_DS.
            If Mstr_DS.Tables.Contains(Tbl_MaxDiscount) = True Then Mstr_DS.Tables(Tbl_MaxDiscount).Clear()
            If Mstr_DS.Tables.Contains(Tbl_ParentPartyMstr) = True Then Mstr_DS.Tables(Tbl_ParentPartyMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_GSTRegTypeMstr) = True Then Mstr_DS.Tables(Tbl_GSTRegTypeMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_InvoiceType) = True Then Mstr_DS.Tables(Tbl_InvoiceType).Clear()
            If Mstr_DS.Tables.Contains(Tbl_TaxBaseMstr) = True Then Mstr_DS.Tables(Tbl_TaxBaseMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_PayModeMstr) = True Then Mstr_DS.Tables(Tbl_PayModeMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_ReturnPartyType) = True Then Mstr_DS.Tables(Tbl_ReturnPartyType).Clear()
            If Mstr_DS.Tables.Contains(Tbl_ReturnType) = True Then Mstr_DS.Tables(Tbl_ReturnType).Clear()
            If Mstr_DS.Tables.Contains(Tbl_BarcodeType) = True Then Mstr_DS.Tables(Tbl_BarcodeType).Clear()
            If Mstr_DS.Tables.Contains(Tbl_SearchTypeMstr) = True Then Mstr_DS.Tables(Tbl_SearchTypeMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_BlankTbl) = True Then Mstr_DS.Tables(Tbl_BlankTbl).Clear()
            If Mstr_DS.Tables.Contains(Tbl_FiscalMaster) = True Then Mstr_DS.Tables(Tbl_FiscalMaster).Clear()
            ' The renames depend on the order in which the SELECTs were appended. Twelve
            ' statements give indexes 0 to 11, and inserting or removing one statement shifts
            ' every later name.
            BDS.Tables(1).TableName = Tbl_ParentPartyMstr
            BDS.Tables(2).TableName = Tbl_GSTRegTypeMstr
            BDS.Tables(3).TableName = Tbl_InvoiceType
            BDS.Tables(4).TableName = Tbl_TaxBaseMstr
            BDS.Tables(5).TableName = Tbl_PayModeMstr
            BDS.Tables(6).TableName = Tbl_ReturnPartyType
            BDS.Tables(7).TableName = Tbl_ReturnType
            BDS.Tables(8).TableName = Tbl_BarcodeType
            BDS.Tables(9).TableName = Tbl_SearchTypeMstr
            BDS.Tables(10).TableName = Tbl_BlankTbl
            BDS.Tables(11).TableName = Tbl_FiscalMaster
            ' The tables are merged from a copy of BDS; Mstr_DS ends up with every table renamed
            ' above.
            Mstr_DS.Merge(BDS.Copy)

            Sql = ""
            ' The bill-type list depends on Grp_Allow_BillType: "A" gives Product and Kit, "P"
            ' gives Product only, "K" gives Kit only. Any other value leaves Sql empty.
            If Trim(UCase(Grp_Allow_BillType)) = "A" Then
                Sql = "SELECT 'Product Bill' as DisFld,'N' as ValFld UNION ALL SELECT 'Kit Bill' as DisFld,'K' as ValFld "
            ElseIf Trim(UCase(Grp_Allow_BillType)) = "P" Then
                Sql = "SELECT 'Product Bill' as DisFld,'N' as ValFld "
            ElseIf Trim(UCase(Grp_Allow_BillType)) = "K" Then
                Sql = "SELECT 'Kit Bill' as DisFld,'K' as ValFld "
            End If
            ' This block always runs, so PV Bill is always offered. UNION ALL is added only when a
            ' row came before it, so "P" yields two rows and an unknown value yields PV Bill
            ' alone.
            If True Then
                If Sql <> "" Then Sql = Sql & "UNION ALL "
                Sql = Sql & "SELECT 'PV Bill' as DisFld,'P' as ValFld "
            End If

            ' This SELECT follows the bill-type union with no UNION, so it starts the second
            ' result set, named Tbl_TaxTypeSummary below.
            Sql = Sql & "SELECT 'SGST' as DisFld,'CS' as ValFld UNION ALL SELECT 'IGST' as DisFld,'I' as ValFld UNION ALL SELECT 'EXEMPTED' as DisFld,'E' as ValFld "
            Display_Loader(0)

            Sql = Sql & "Select 'Y' as ActiveStatus,'Active' as AStatus UNION ALL Select 'N' as ActiveStatus,'Deactive' as AStatus "
            Display_Loader(0)

            Progress_Meter(23)
            Sql = Sql & "Select 'Y' as ActiveStatus,'Yes' as AStatus UNION ALL Select 'N' as ActiveStatus,'No' as AStatus "
            Display_Loader(1)

            Progress_Meter(30)
            Sql = Sql & "Select 'N' as ValFld,'-- NONE --' as DisFld "
            Display_Loader(1)

            ' Only active entries of M_StatusMaster are listed, with the status text shown and its
            ' prefix as the value.
            Progress_Meter(34) : Sql = Sql & "SELECT Status as DisFld,Prefix as ValFld FROM M_StatusMaster WHERE ActiveStatus='Y' "
            Sql = Sql & "Select 'Pending' as DisFld,'P' as ValFld UNION All SELECT 'OK' as DisFld,'O' as ValFld "
            Display_Loader(5)

            Progress_Meter(58)
            Sql = Sql & "Select 'Supplier' as DisFld ,'S' as ValFld UNION All Select 'Party' as DisFld ,'P' as ValFld "
            Display_Loader(5)

            Progress_Meter(59)
            ' The second batch uses a new DataSet, so its eight result sets are numbered 0 to 7
            ' and index 0 takes the name Tbl_BillType.
            BDS = New DataSet : BDS.Clear()
            Fill_DS_WithoutTimeout(Sql, "R", BDS, Tbl_BillType)

            If Combo_DS.Tables.Contains(Tbl_BillType) = True Then Combo_DS.Tables(Tbl_BillType).Clear()
            If Combo_DS.Tables.Contains(Tbl_TaxTypeSummary) = True Then Combo_DS.Tables(Tbl_TaxTypeSummary).Clear()
            If Combo_DS.Tables.Contains(Tbl_ActiveStatus) = True Then Combo_DS.Tables(Tbl_ActiveStatus).Clear()
            If Combo_DS.Tables.Contains(Tbl_YesNo) = True Then Combo_DS.Tables(Tbl_YesNo).Clear()
            If Combo_DS.Tables.Contains(Tbl_None) = True Then Combo_DS.Tables(Tbl_None).Clear()
            If Combo_DS.Tables.Contains(Tbl_Status) = True Then Combo_DS.Tables(Tbl_Status).Clear()
            If Combo_DS.Tables.Contains(Tbl_DelvStatus) = True Then Combo_DS.Tables(Tbl_DelvStatus).Clear()
            If Combo_DS.Tables.Contains(Tbl_Type) = True Then Combo_DS.Tables(Tbl_Type).Clear()
            BDS.Tables(1).TableName = Tbl_TaxTypeSummary
            BDS.Tables(2).TableName = Tbl_ActiveStatus
            BDS.Tables(3).TableName = Tbl_YesNo
            BDS.Tables(4).TableName = Tbl_None
            BDS.Tables(5).TableName = Tbl_Status
            BDS.Tables(6).TableName = Tbl_DelvStatus
            BDS.Tables(7).TableName = Tbl_Type
            Combo_DS.Merge(BDS.Copy)

            ' Sql is reset here rather than appended to, so the third batch begins with the state
            ' master as result set 0.
            Sql = PrefixSql & "M_StateDivMaster "
            Display_Loader(4)

            Progress_Meter(61)
            Sql = Sql & PrefixSql & "M_CityStateMaster "
            Display_Loader(5)

            Progress_Meter(65)
            Sql = Sql & PrefixSql & "M_CourierMaster "
            Display_Loader(5)

            Progress_Meter(56)
            Sql = Sql & PrefixSql & "M_CatMaster "
            Display_Loader(0)

            Progress_Meter(70)
            Sql = Sql & PrefixSql & "M_SubCatMaster "
            Display_Loader(1)
            Sql = Sql & PrefixSql & "Inv_M_UserMaster "
            Display_Loader(2)

            Progress_Meter(71)
            Sql = Sql & PrefixSql & "M_GroupMaster "
            Display_Loader(5)

            Progress_Meter(72)
            Sql = Sql & PrefixSql & "M_BankMaster "
            Display_Loader(2)
            Sql = Sql & PrefixSql & "M_OfferType "
            Display_Loader(2)

            ' With the LEFT JOIN, a company banker whose BankCode has no bank row is kept, with an
            ' empty BankName.
            Sql = Sql & "Select a.AId,a.CBCode,a.BankCode,IsNull(b.BankName,'') as BankName,a.BranchName,a.AcNo,a.IFSCCode,a.Remarks,a.UserId,a.LastModified,a.ActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From M_CompBankersMaster as a LEFT JOIN M_BankMaster As b ON a.BankCode=b.BankCode "
            Display_Loader(3)

            Sql = Sql & PrefixSql & "M_TaxCatMaster "
            Display_Loader(4)

            ' FullTaxType joins the tax type and its category rate into text such as "name
            ' (rate%)". A type with no matching category gets rate 0 from IsNull.
            Sql = Sql & "Select a.TaxType + ' (' + Cast(IsNull(b.TaxValue,0)as Varchar) + '%)' as FullTaxType,IsNull(b.TaxValue,0) as TaxValue,a.*,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From M_TaxTypeMaster as a LEFT JOIN M_TaxCatMaster as b ON a.Prefix=b.TaxPrefix "
            Display_Loader(5)

            BDS = New DataSet
            BDS.Clear()
            Fill_DS_WithoutTimeout(Sql, "R", BDS, Tbl_StateMstr)

            'Now Copy From BDS To Mstr_DS.
            If Mstr_DS.Tables.Contains(Tbl_StateMstr) = True Then Mstr_DS.Tables(Tbl_StateMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_CityMstr) = True Then Mstr_DS.Tables(Tbl_CityMstr).Clear()
            ' The courier table is named by a literal string rather than a Tbl_ constant; the
            ' clear and the rename must use the same text.
            If Mstr_DS.Tables.Contains("M_CourierMaster") = True Then Mstr_DS.Tables("M_CourierMaster").Clear()
            If Mstr_DS.Tables.Contains(Tbl_CatMstr) = True Then Mstr_DS.Tables(Tbl_CatMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_SubCatMstr) = True Then Mstr_DS.Tables(Tbl_SubCatMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_UserMstr) = True Then Mstr_DS.Tables(Tbl_UserMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_GroupMstr) = True Then Mstr_DS.Tables(Tbl_GroupMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_BankMstr) = True Then Mstr_DS.Tables(Tbl_BankMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_OfferType) = True Then Mstr_DS.Tables(Tbl_OfferType).Clear()
            If Mstr_DS.Tables.Contains(Tbl_CBankersMstr) = True Then Mstr_DS.Tables(Tbl_CBankersMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_TaxCatMstr) = True Then Mstr_DS.Tables(Tbl_TaxCatMstr).Clear()
            If Mstr_DS.Tables.Contains(Tbl_TaxTypeMstr) = True Then Mstr_DS.Tables(Tbl_TaxTypeMstr).Clear()
            BDS.Tables(1).TableName = Tbl_CityMstr
            BDS.Tables(2).TableName = "M_CourierMaster"
            BDS.Tables(3).TableName = Tbl_CatMstr
            BDS.Tables(4).TableName = Tbl_SubCatMstr
            BDS.Tables(5).TableName = Tbl_UserMstr
            BDS.Tables(6).TableName = Tbl_GroupMstr
            BDS.Tables(7).TableName = Tbl_BankMstr
            BDS.Tables(8).TableName = Tbl_OfferType
            BDS.Tables(9).TableName = Tbl_CBankersMstr
            BDS.Tables(10).TableName = Tbl_TaxCatMstr
            BDS.Tables(11).TableName = Tbl_TaxTypeMstr
            Mstr_DS.Merge(BDS.Copy)

            If True Then
                Sql = PrefixSql & Tbl_KitMstr
                ' The kit master is loaded by itself, and unlike the later Create_MasterTables
                ' calls it passes the connection name, user and password.
                Create_MasterTables(Sql, Tbl_KitMstr, DsnName, UserName, Passw, Nothing)
                Sql = ""
            End If
            ' Products with ItemType 'N' are left out unless the login group is in
            ' _LoadNonEW_ProductOnlyFor_Groups; for those groups both conditions become empty and
            ' every product loads.
            Dim AddNewWhereCondition As String = " WHERE a.ItemType<>'N'"
            Dim AddNewWhereCondition2 As String = " WHERE b.ItemType<>'N'"
            If _LoadNonEW_ProductOnlyFor_Groups.Contains(LoginGroupId) = True Then
                AddNewWhereCondition = ""
                AddNewWhereCondition2 = ""
            End If

            Sql = "Select a.HSNCode,a.UOM,a.ActiveStatus,a.BatchNo,a.KitId,a.PinIssue,a.IsVProd,a.GenerateBy,a.BrandCode,a.CatId,a.SubCatId,a.ProductType,a.UserProdId,a.ProductCode,a.ProdId,a.ProductName,a.ProductDesc,a.Prefix,a.ItemType,a.BuyingTax,a.Weight,a.PurchaseRate,a.MRP,a.DP,a.DP1,a.OtherStateDP,a.Exp,a.Costing,a.BV,a.CV,a.PV,a.RP,a.FundPoint,a.IsDiscount,a.Discount,a.DiscInRs,a.VDiscount,a.ProdCommssn,a.GRate,a.GMCharge,a.GMType,a.IsCardIssue,a.Remarks,a.ActiveStatus,a.IsImage,a.ImagePath,a.OnWebSite,a.TaxType,a.Company,a.PurchaseFrom,a.PurchaseStore,a.Imported,a.IMEINo,a.BNo,a.PType,a.BId,a.BarcodeType,a.BCode,a.Barcode,a.IsExpired,a.MfgDate,a.ExpDate,a.OpStockQty,a.RecTimeStamp,a.UserId,a.LastModified,a.Val1,a.Val2,a.OrderDesc,a.SpclOffer,a.HotSell,a.IsForPC,a.IsFlexible,a.SubQty,a.CalcKitRate,a.FlexiQty,a.MsgText,a.MsgStatus,IsNull(b.ProdCode,'') as ProdCode,IsNull(b.StateCode,0)as StateCode,IsNull(b.VatTax,0)as VatTax,IsNull(b.CstTax,0)as CstTax,IsNull(b.WithCForm,0)as WithCForm,IsNull(b.STax,0)as STax,IsNull(b.AValue,0)as AValue,IsNull(b.ActiveStatus,'N')as TActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,Replace(ProductName,'','') as Fixed_ProdName "
            ' The tax join is limited to the company's state, Val(CompStateCode), in the ON
            ' clause. A product with no tax row there is still kept, with zero rates and
            ' TActiveStatus 'N'.
            Sql = Sql & "FROM M_ProductMaster as a LEFT JOIN M_TaxMaster as b ON a.ProdId=b.ProdCode And b.StateCode=" & Val(CompStateCode) & AddNewWhereCondition
            Create_MasterTables(Sql, Tbl_ProdMstr, "", "", "", Nothing)
            Sql = ""
            Display_Loader(3)

            Progress_Meter(76)
            ' Dates are converted on the server with style 106 and their spaces replaced by
            ' dashes, so they arrive as dd-Mon-yyyy text instead of date values.
            Sql = "Select a.AId,a.GenerateBy,a.GenerateDate,a.SupplierCode,a.ProdId,IsNull(b.ProductName,'-- NIL --') as ProductName,a.BatchNo,a.BType,a.BarcodeType,a.BCode,a.Barcode,a.PRate,a.MRP,a.DP,a.DP1,a.Remarks,a.ActiveStatus,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,a.IsExpired,REPLACE(Convert(Varchar,a.MfgDate,106),' ','-')as MfgDate,REPLACE(Convert(Varchar,a.ExpDate,106),' ','-')as ExpDate,a.BId,a.Val1 as BV,a.Val2 as PV,a.CV,a.RP "
            ' When the ItemType filter is on, it tests b after a LEFT JOIN. A barcode with no
            ' product row has a NULL ItemType, and NULL<>'N' is not true, so such a barcode is
            ' dropped as well. The '-- NIL --' name only appears when the filter is off.
            Sql = Sql & "FROM " & Trim(Tbl_BarcodeMstr) & " as a LEFT JOIN " & Trim(Tbl_ProdMstr) & " as b ON a.ProdId=b.ProdId" & AddNewWhereCondition2
            Create_MasterTables(Sql, Tbl_BarcodeMstr, "", "", "", Nothing)
            Sql = ""
            Display_Loader(0)

            Progress_Meter(105)
            ' This query is not limited to one state. A product gets one row per state it has tax
            ' rows in, and a product with none gets one row with StateCode 0 and Status 'Not
            ' Registered'.
            Sql = "Select 0 as Zero,IsNull(b.GenerateBy,'')as GenerateBy,a.CatId,a.ProdId,a.ProductName,IsNull(b.StateCode,0)as StateCode,IsNull(c.StateName,'-- No State Found --')as StateName,IsNull(b.VatTax,0)as VatTax,IsNull(b.CstTax,0)as CstTax,IsNull(b.WithCForm,0)as WithCForm,IsNull(b.STax,0)as STax,IsNull(b.AValue,0)as AValue,IsNull(b.ActiveStatus,'N')as ActiveStatus,IsNull(b.UserId,0)as UserId,IsNull(b.LastModified,'')as LastModified,Case When b.ProdCode Is Null Then 'Not Registered' Else 'Registered' End As [Status],b.Remarks,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus,b.ProdCode From M_ProductMaster as a LEFT JOIN M_TaxMaster as b ON a.ProdId=b.ProdCode LEFT JOIN M_StateDivMaster as c ON b.StateCode=c.StateCode"
            Create_MasterTables(Sql, Tbl_TaxMstr, "", "", "", Nothing)
            Sql = ""
            Display_Loader(0)

            Progress_Meter(79)
            ' The comma join to M_GroupMaster with a.GroupID=c.GroupID keeps only ledgers whose
            ' group exists. ParentPartyName is empty when there is no parent.
            Sql = "Select IsNull(p.PartyName,'')ParentPartyName,a.*,a.PartyCode as ToPartyCode,a.PartyName as ToPartyName,c.Prefix as GrpPrefix,IsNull(b.StateName,'')as StateName,Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From M_GroupMaster as c,M_LedgerMaster as a LEFT JOIN M_StateDivMaster as b ON a.StateCode=b.StateCode LEFT JOIN M_LedgerMaster as p ON a.ParentPartyCode=p.PartyCode WHERE a.GroupID=c.GroupID"
            Create_MasterTables(Sql, Tbl_PartyMstr, "", "", "", Nothing)
            Sql = ""
            Display_Loader(1)

            Progress_Meter(95)

            Progress_Meter(110)
            Load_MasterTables = True
        Catch ex As Exception
            Dim ExpStr As String = ex.Message
            ' Only the XML-document error is replaced by connection advice. Any other message is
            ' shown as it is, still under the same title with Yes/No buttons.
            If LCase(ExpStr).Contains("there is an error in xml document") Then
                ExpStr = "1. Weak internet connection." & vbNewLine & "------------------------------------------------" & vbNewLine & "2. Server was unable to process request." & vbNewLine & "Please re-login application again."
                ExpStr = ExpStr & vbNewLine & "Do you want reconnect?"
            End If

            If MessageBox.Show(ExpStr, "Weak internet connection!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' There is no retry limit; the load restarts for as long as the user answers Yes.
                GoTo Reload_
            Else
                ' On No, the progress bar and label are hidden and the main window title is
                ' restored from its Tag before returning False.
                FrmMDINew.PBarLoading.Visible = False
                FrmMDINew.LblProgress.Visible = False
                FrmMDINew.Text = FrmMDINew.Tag
                Load_MasterTables = False
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one row matches. With no Big_Cond, the value is upper-cased and
    ''' its quotes doubled, so "o'neil" becomes 'O''NEIL'; whether lower-case data matches depends
    ''' on the column's collation.
    ''' </summary>
    Public Function Check_DuplicateRecord(ByVal TblName As String, ByVal FldName As String, ByVal FldVale As String, Optional ByVal Big_Cond As String = "") As Boolean
        Dim dstemp As New DataSet, str As String
        If Big_Cond = "" Then
            str = "Select * From " & TblName & " Where " & FldName & "='" & Replace(UCase(FldVale), "'", "''") & "'"
        Else
            ' Big_Cond is used as given after " Where ", so it must be a bare condition without
            ' the keyword.
            Big_Cond = " Where " & Big_Cond
            str = "Select * From " & TblName & Big_Cond
        End If
        MyWs.RetrData(dstemp, TblName, str, DsnName, UserName, Passw)
        If dstemp.Tables(TblName).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies the matching rows into a history table immediately. Each row gets the source columns,
    ''' then UserId, the server's GetDate() and, if given, the reason. The history table's columns
    ''' must follow that order.
    ''' </summary>
    Public Sub Insert_IntoTemp(ByVal TempTableName As String, ByVal TableName As String, ByVal WhereCond As String, Optional ByVal Reason As String = "")
        Dim ReasonStr As String = ""
        If Reason <> "" Then
            ' With no reason, no extra column is added, so the target table must then have one
            ' column fewer.
            ReasonStr = ",'" & Replace(Reason, "'", "''") & "' "
        End If
        'And also add deleted date.
        Dim str As String
        str = "INSERT INTO " & TempTableName & " SELECT *," & UserId & ",Getdate()" & ReasonStr & " FROM " & TableName & " WHERE " & WhereCond & ""
        MyWs.FireQuery(str, DsnName, UserName, Passw)
    End Sub
    Public Sub Save_DataHistory(ByVal Description As String, ByVal FormName As String)
        ' Sql is the module-wide query variable, so any query a caller was building in it is lost
        ' here.
        Sql = ""
        ' The history row is written at once with the login user, the form name, SoldBy and a
        ' fixed version string, all with quotes doubled.
        Sql = "Insert Into M_UserDataHistory(UserId,UserName,Description,OnForm,PartyCode,Version)Values('" & UserId & "','" & Replace(LoginUserNm, "'", "''") & "','" & Replace(Description, "'", "''") & "','" & Replace(FormName, "'", "''") & "','" & Replace(SoldBy, "'", "''") & "','v25.01.001')"
        MyWs.FireQuery(Sql, DsnName, UserName, Passw)
    End Sub
    ''' <summary>
    ''' Builds the same kind of history insert as Insert_IntoTemp but returns it as text so the
    ''' caller can run it together with other statements. Mode "N" appends UserId and GetDate(), "B"
    ''' puts SpcfcFormat_ClmValue_Str before the source columns, and "A" puts it after them. Any
    ''' other mode returns Nothing.
    ''' </summary>
    Public Function Get_TempData_Qry(ByVal TempTableName As String, ByVal TableName As String, ByVal WhereCond As String, Optional ByVal Reason As String = "", Optional ByVal Is_SpcfcFormat_B_Bfr_A_Aftr_AllClms As String = "N", Optional ByVal SpcfcFormat_ClmValue_Str As String = "") As String
        Dim ReasonStr As String = ""
        If Reason <> "" Then
            ReasonStr = ",'" & Replace(Reason, "'", "''") & "' "
        End If

        'And also add deleted date.
        Dim str As String
        If Is_SpcfcFormat_B_Bfr_A_Aftr_AllClms = "N" Then
            str = "INSERT INTO " & TempTableName & " SELECT *," & UserId & ",GetDate()" & ReasonStr & " FROM " & TableName & " WHERE " & WhereCond & ""
        ElseIf Is_SpcfcFormat_B_Bfr_A_Aftr_AllClms = "B" Then 'Above Means Compulsory UserId,Date field is in the 'Temp Table.
            ' In "B" and "A" modes the reason is not used, so any extra values must already be in
            ' SpcfcFormat_ClmValue_Str.
            str = "INSERT INTO " & TempTableName & " SELECT " & SpcfcFormat_ClmValue_Str & ",* FROM " & TableName & " WHERE " & WhereCond & ""
        ElseIf Is_SpcfcFormat_B_Bfr_A_Aftr_AllClms = "A" Then
            str = "INSERT INTO " & TempTableName & " SELECT *," & SpcfcFormat_ClmValue_Str & " FROM " & TableName & " WHERE " & WhereCond & ""
        End If
        Get_TempData_Qry = str
    End Function
    Public Function Get_DataHistory_Qry(ByVal Description As String, ByVal FormName As String) As String
        Dim str As String
        ' The leading " ;" lets this text be appended directly to another statement in the same
        ' batch.
        str = " ;Insert Into M_UserDataHistory(UserId,UserName,Description,OnForm,PartyCode,Version)Values('" & UserId & "','" & Replace(LoginUserNm, "'", "''") & "','" & Replace(Description, "'", "''") & "','" & Replace(FormName, "'", "''") & "','" & Replace(SoldBy, "'", "''") & "','v25.01.001')"
        ' An empty description returns "", so nothing is appended and no history row is written.
        If Description = "" Then
            str = ""
        End If
        Get_DataHistory_Qry = str
    End Function

    ''' <summary>
    ''' Copies two columns of a Mstr_DS table into Temp_Ds under the name plus "Tmp", so
    ''' "M_CatMaster" goes to "M_CatMasterTmp".
    ''' </summary>
    Public Sub Load_SearchingData(ByVal TblName As String, ByVal DisFld As String, ByVal ValFld As String)
        Dim TmpTblNm As String
        TmpTblNm = TblName & "Tmp"
        Dim dt As New DataTable
        If Temp_Ds.Tables.Contains(TmpTblNm) = True Then
            Temp_Ds.Tables(TmpTblNm).Clear()
        Else
            ' Columns are created only when the table is first made. Later calls only clear rows,
            ' so they must pass the same field names as the first call.
            Temp_Ds.Tables.Add(TmpTblNm)
            Temp_Ds.Tables(TmpTblNm).Columns.Add(ValFld)
            Temp_Ds.Tables(TmpTblNm).Columns.Add(DisFld)
        End If

        Dim row As DataRow
        Dim NewRow As DataRow
        ' An empty source leaves the copy empty; a source table missing from Mstr_DS throws here.
        If Mstr_DS.Tables(TblName).Rows.Count > 0 Then
            For Each row In Mstr_DS.Tables(TblName).Rows
                NewRow = Temp_Ds.Tables(TmpTblNm).NewRow
                NewRow(DisFld) = row.Item(DisFld)
                NewRow(ValFld) = row.Item(ValFld)
                Temp_Ds.Tables(TmpTblNm).Rows.Add(NewRow)
            Next
        End If
    End Sub
    Public Sub CP_Tbl_OneToAnother_DS(ByVal CPFromDS As DataSet, ByVal CPToDS As DataSet, ByVal OneTblNm As String, ByVal AnotherTblNm As String)
        ' An existing target keeps its own columns and gets the source rows through ImportRow,
        ' which fills only columns present in both.
        If CPToDS.Tables.Contains(AnotherTblNm) = True Then
            CPToDS.Tables(AnotherTblNm).Clear()
            For Each CPRow As DataRow In CPFromDS.Tables(OneTblNm).Rows
                CPToDS.Tables(AnotherTblNm).ImportRow(CPRow)
            Next
        Else
            ' A new target is a full copy of the source, schema and rows, renamed to AnotherTblNm
            ' before it is added.
            Dim dtClone = CPFromDS.Tables(OneTblNm).Copy() : dtClone.TableName = AnotherTblNm
            CPToDS.Tables.Add(dtClone)
        End If
    End Sub

End Module
