' Holds the process-wide state of the point-of-sale client: table and column names used to build
' SQL, feature switches compiled in as constants, labels and messages, and mutable fields for
' login, location, company, numbering and offer data that the forms share. Get_DSNInfo drives the
' shown logic: once FetchIP returns True it calls MyConnnection, which builds a SQL Server
' connection string from DsnName, UserName, Passw and the private ServerName and opens it into
' Cnn, then calls Set_GroupData and records the entry assembly name. Fields declared with New are
' created when the module is first touched, so those objects already exist before Get_DSNInfo's
' body runs.
Imports System.Data.SqlClient

Imports DevComponents.DotNetBar
Imports BisplSobmSCard.SCard
Imports NewTextBoxControl
Imports System.Math
Imports dynamicMenu.Class_Funs
Imports dynamicMenu.DataFactory
Imports dynamicMenu.Facade
Imports dynamicMenu.DocumentHeader
Imports dynamicMenu.frmDocViewer


Partial Module ModuleFun
#Region "Variable Decaleration"
    ''' <summary>
    ''' Created with New when the module initializes, as are MyCnn, SCard, Cnn, Obj_Cls, the three
    ''' DataSets and the two offer forms; an exception thrown by any of these initializers surfaces
    ''' as a TypeInitializationException on first use of the module and leaves all of its members
    ''' unusable.
    ''' </summary>
    Public MyWs As New _IxraFen_WebReference.Bispl
    ''' <summary>
    ''' Starts as a connection with no connection string; nothing in this module assigns or opens
    ''' it, since MyConnnection fills Cnn instead.
    ''' </summary>
    Public MyCnn As New SqlConnection
    Public DB_Version As String = "0.0"
    ''' <summary>
    ''' Declared with the SCard type but instantiated as SCardClass, so callers reach the object
    ''' only through the members that SCard exposes.
    ''' </summary>
    Public SCard As BisplSobmSCard.SCard = New BisplSobmSCard.SCardClass
    ''' <summary>
    ''' Evaluates to 1800 at module load; unlike the constants further down it is a variable, so it
    ''' can be changed while the program runs.
    ''' </summary>
    Public _AutoLogOutMinutes_InTick As Integer = 30 * 60
    Public SoldBy As String 'To identify User has Login from which Loc
    Public SoldByIsHO As Boolean = False

    Public BillPrefix As String

    Public _ApplicationName As String

#Region "Locat Hold Var"
    ''' <summary>
    ''' Every SoldBy_ field in this group starts as Nothing and none is filled in this module; Trim
    ''' or other String methods called on one before it is assigned throw NullReferenceException,
    ''' although VB's = operator treats Nothing as equal to an empty string.
    ''' </summary>
    Public SoldBy_UserDefnCode As String
    Public SoldBy_Name As String
    Public SoldBy_Add As String
    Public SoldBy_Add2 As String
    Public SoldBy_TINNo As String
    Public SoldBy_CINNo As String
    Public SoldBy_CSTNo As String
    Public SoldBy_PANNo As String
    Public SoldBy_CityName As String
    Public SoldBy_CityCode As String
    Public SoldBy_PinCode As String
    Public SoldBy_CityPinCode As String
    Public SoldBy_StateName As String
    Public SoldBy_FullAdd As String

    Public SoldBy_IDNo As String
    Public SoldBy_FormNo As String
    Public SoldBy_OwnIDNo As String
    Public SoldBy_OwnFormNo As String

    Public SoldBy_RegType As String

    Public SoldBy_Allow_InvoiceType As String

#Region "GST"
    Public SoldBy_GSTIN As String
    Public SoldBy_MailId As String
    Public SoldBy_GSTINPartyCode As String
    Public SoldBy_GSTINPartyName As String
#End Region

    Public SoldBy_POSBillHeader As String
    Public SoldBy_AllowVoucherNCouponDiscPayMode As String

#End Region

    ''' <summary>
    ''' Const values are copied into each place that uses them when that code is compiled, so code
    ''' in another assembly keeps the old value of any Const here until it is rebuilt.
    ''' </summary>
    Public Const Software_Version As String = "v25.01.001"


    Public Const WR_SoldBy As String = "WR"


    ''' <summary>
    ''' In a VB declaration list the single trailing As String applies to every name, so all five
    ''' are Strings that start as Nothing.
    ''' </summary>
    Public Sql, Sql_2, SoldByPartyCond, SoldBy_ParentPartyCode, SoldBy_PGroupID As String
    Public Const Fixed_ProdName As String = ""
    Public Const GRNo_Txt As String = "STR"
    Public MinOrderAmt_ As Double

    ''' <summary>
    ''' DBName and ServerName are Private, so only code inside this module can assign them;
    ''' MyConnnection reads ServerName for the data source but builds the catalog from DsnName,
    ''' never from DBName.
    ''' </summary>
    Private DBName As String
    Private ServerName As String

    ''' <summary>
    ''' The menu tables below spell the same "Inv_" text literally rather than concatenating this
    ''' constant, so changing it alone does not rename them.
    ''' </summary>
    Public Const TblPrfx_Inv As String = "Inv_"


#Region "Set The SingleWidth and Single Height for the all controls"
    Public MDI_Width As Double 'For Document Control Only 
    Public MDI_Height As Double ' For Document Control Only 

#End Region

    ' Master Table Name List
    Public Const Tbl_StateMstr As String = "M_StateDivMaster"
    ''' <summary>
    ''' Each Tbl_ constant holds only a table name with no database or schema part, so a query
    ''' resolves it in the current database of whichever connection runs it, unless it is prefixed
    ''' the way _WebDBName_WidDot allows.
    ''' </summary>
    Public Const Tbl_CityMstr As String = "M_CityStateMaster"
    Public Const Tbl_BankMstr As String = "M_BankMaster"
    Public Const Tbl_CBankersMstr As String = "M_CompBankersMaster"
    Public Const Tbl_CatMstr As String = "M_CatMaster"
    Public Const Tbl_SubCatMstr As String = "M_SubCatMaster"
    Public Const Tbl_ProdMstr As String = "M_ProductMaster"
    Public Const Tbl_LoanAvailProdForBilling As String = "LoanAvailProdForBilling"
    Public Const Tbl_TaxMstr As String = "M_TaxMaster"
    Public Const Tbl_TaxCatMstr As String = "M_TaxCatMaster"
    Public Const Tbl_TaxTypeMstr As String = "M_TaxTypeMaster"
    Public Const Tbl_BarcodeMstr As String = "M_BarcodeMaster"
    Public Const Tbl_PayModeMstr As String = "M_PayModeMaster"
    Public Const Tbl_TaxBaseMstr As String = "M_TaxBaseMaster"
    Public Const Tbl_NewOfferMstr As String = "M_NewOfferMaster"
    Public Const Tbl_KitMstr As String = "M_KitUnitMaster"
    Public Const Tbl_PartyProdComm As String = "M_PartyProductCommssion"
    Public Const Tbl_CourierMstr As String = "M_CourierMaster"
    Public Const Tbl_BatchMstr As String = "M_BatchMaster"
    Public Const Tbl_FranchiseeSessnMstr As String = "M_SessnMaster"

    Public Const Tbl_GSTRegTypeMstr As String = "M_GSTRegTypeMaster"
    Public Const Tbl_MaxDiscount As String = "M_MaxDiscount"
    Public Const Tbl_FiscalMaster As String = "M_FiscalMaster"
    '''''''''
    Public Const Tbl_WEB_MemberMstr As String = "M_MemberMaster"
    Public Const Tbl_WEB_MemberCityMstr As String = "M_MemberCityMaster"
    Public Const Tbl_WEB_MemberDistrictMstr As String = "M_MemberDistrictMaster"
    ''' <summary>
    ''' Holds the same text as Tbl_CourierMstr, but the two are separate constants, so editing one
    ''' leaves the other unchanged.
    ''' </summary>
    Public Const Tbl_WEB_CourierMstr As String = "M_CourierMaster"

    ''' <summary>
    ''' The city and district pairs put the same column name in both _Dis and _Val, while the
    ''' courier pair names two different columns.
    ''' </summary>
    Public Const Clm_WEB_MemberCityMstr_Dis = "City"
    Public Const Clm_WEB_MemberCityMstr_Val = "City"
    Public Const Clm_WEB_MemberDistrictMstr_Dis = "District"
    Public Const Clm_WEB_MemberDistrictMstr_Val = "District"
    Public Const Clm_WEB_CourierMstr_Dis = "CourierName"
    Public Const Clm_WEB_CourierMstr_Val = "CourierId"

    ' Party Related Table Data List
    Public Const Tbl_GroupMstr As String = "M_GroupMaster"
    Public Const Tbl_PartyMstr As String = "M_LedgerMaster"
    Public Const Tbl_OfferType As String = "M_OfferType"
    Public Const Tbl_OfferProductType As String = "M_OfferProductType"

    ' Stock Related Table Data List
    Public Const Tbl_ChildProductRegistration As String = "ChildProductRegistration"
    Public Const Tbl_TrnStockJV As String = "TrnStockJV"
    Public Const Tbl_CurrentStock As String = "Im_CurrentStock"

    ' Sales Return Related Table Data List
    Public Const Tbl_TrnSalesReturnMain As String = "TrnSalesReturnMain"
    Public Const Tbl_TrnSalesReturnDetail As String = "TrnSalesReturnDetail"
    Public Const Tbl_TempSalesReturnMain As String = "TempSalesReturnMain"
    Public Const Tbl_TempSalesReturnDetail As String = "TempSalesReturnDetail"

    'Temp
    Public Const Tbl_TempCurrentStock As String = "TempCurrentStock"

    ' Operational Tbl
    Public Const Tbl_ActiveStatus As String = "Tbl_ActiveStatus"
    Public Const Tbl_YesNo As String = "Tbl_YesNo"
    Public Const Tbl_BlankTbl As String = "Tbl_BlankTbl"
    Public Const Tbl_BarcodeType As String = "Tbl_BarcodeType"
    Public Const Tbl_TaxTypeSummary As String = "Tbl_TaxTypeSummary"
    Public Const Tbl_BillType As String = "Tbl_BillType"
    Public Const Tbl_None As String = "Tbl_None"
    Public Const Tbl_Status As String = "Tbl_Status"
    Public Const Tbl_ReturnType As String = "Tbl_ReturnType"
    Public Const Tbl_ReturnPartyType As String = "Tbl_ReturnPartyType"
    Public Const Tbl_InvoiceType As String = "Tbl_InvoiceType"
    Public Const Tbl_ParentPartyMstr As String = "Tbl_ParentPartyMstr"

    ' All Menu Tbl
    Public Const Tbl_ConfigMstr As String = "Inv_M_ConfigMaster"
    Public Const Tbl_MenuMstr As String = "Inv_M_MenuMaster"
    Public Const Tbl_UserPermMstr As String = "Inv_M_UserPermissionMaster"
    Public Const Tbl_SearchTypeMstr As String = "Inv_M_SearchTypeMaster"
    Public Const Tbl_UserMstr As String = "Inv_M_UserMaster"

#Region "Check Duplicate User and his Form Assigned"
    Public Const Tbl_TempUserMstr As String = "Inv_TempUserMaster"
    Public Const Tbl_TempUserPermMstr As String = "Inv_TempUserPermissionMaster"
#End Region

    Public Const Tbl_TempChildProductRegistration As String = "TempChildProductRegistration"
    Public Const Tbl_TempNewOfferMstr As String = "TempNewOfferMaster"

    ' Clm Master Name List
    Public Const Clm_StateMstr_Dis As String = "StateName"
    ''' <summary>
    ''' Constants ending _Dis and _Val come in pairs per master table; some pairs name one column
    ''' for both, such as BatchNo, and the tax type and pay mode tables add a second _Dis or _Val
    ''' constant for another column.
    ''' </summary>
    Public Const Clm_StateMstr_Val As String = "StateCode"
    Public Const Clm_CityMstr_Dis As String = "CityName"
    Public Const Clm_CityMstr_Val As String = "CityCode"
    Public Const Clm_BankMstr_Dis As String = "BankName"
    Public Const Clm_BankMstr_Val As String = "BankCode"
    Public Const Clm_CBankersMstr_Dis As String = "BranchName"
    Public Const Clm_CBankersMstr_Val As String = "CBCode"
    Public Const Clm_UserMstr_Dis As String = "UserName"
    Public Const Clm_UserMstr_Val As String = "UserId"
    Public Const Clm_CatMstr_Dis As String = "CatName"
    Public Const Clm_CatMstr_Val As String = "CatId"
    Public Const Clm_SubCatMstr_Dis As String = "SubCatName"
    Public Const Clm_SubCatMstr_Val As String = "SubCatId"
    Public Const Clm_ProdMstr_Dis As String = "ProductName"
    Public Const Clm_ProdMstr_Val As String = "ProdId"
    ''' <summary>
    ''' Clm_TaxCatMstr_Dis and Clm_TaxTypeMstr_Dis both hold TaxType but belong to different tables,
    ''' so the column name is repeated rather than shared.
    ''' </summary>
    Public Const Clm_TaxCatMstr_Dis As String = "TaxType"
    Public Const Clm_TaxCatMstr_Val As String = "TaxValue"
    Public Const Clm_TaxTypeMstr_Dis As String = "TaxType"
    Public Const Clm_TaxTypeMstr_Dis_2 As String = "FullTaxType"
    Public Const Clm_TaxTypeMstr_Val As String = "Prefix"
    Public Const Clm_TaxTypeMstr_Val_2 As String = "TaxValue"
    Public Const Clm_BarcodeMstr_Dis As String = "Barcode"
    Public Const Clm_BarcodeMstr_Val As String = "BCode"
    Public Const Clm_PayModeMstr_Dis As String = "Paymode"
    Public Const Clm_PayModeMstr_Val As String = "PId"
    Public Const Clm_PayModeMstr_Val2 As String = "Prefix"
    Public Const Clm_KitMstr_Dis As String = "KitName"
    Public Const Clm_KitMstr_Val As String = "KitId"
    Public Const Clm_CourierMstr_Dis As String = "CourierName"
    Public Const Clm_CourierMstr_Val As String = "CourierId"
    Public Const Clm_BatchMstr_Dis As String = "BatchNo"
    Public Const Clm_BatchMstr_Val As String = "BatchNo"

    Public Const Clm_GSTRegTypeMstr_Dis As String = "RegType"
    Public Const Clm_GSTRegTypeMstr_Val As String = "Prefix"

    Public Const Clm_MaxDiscount_Dis As String = "KitName"
    Public Const Clm_MaxDiscount_Val As String = "PackageId"

    Public Const Clm_FiscalMstr_Dis As String = "FSeries"
    Public Const Clm_FiscalMstr_Val As String = "FSessId"
    Public Const Clm_GroupMstr_Dis As String = "GroupName"
    Public Const Clm_GroupMstr_Val As String = "GroupId"
    Public Const Clm_PartyMstr_Dis As String = "PartyName"
    Public Const Clm_PartyMstr_Val As String = "PartyCode"
    Public Const Clm_PartyMstr_Val2 As String = "PCode"
    Public Const Clm_TaxBaseMstr_Dis As String = "TaxBase"
    Public Const Clm_TaxBaseMstr_Val As String = "Prefix"
    ''' <summary>
    ''' Both hold a bracketed name, which SQL Server reads as a quoted identifier, so the space
    ''' inside is accepted when the text is used as a column name or alias.
    ''' </summary>
    Public Const Tbl_BlankTbl_Dis As String = "[Search Value]"
    Public Const Tbl_BlankTbl_Val As String = "[Search Value]"

    Public Const Tbl_PartyDiscount As String = "M_PartyDiscount"
    Public Const Tbl_ExtraDiscount As String = "M_ExtraDiscount"

    ''' <summary>
    ''' The trailing ".." lets a table name be appended directly as database..table, which leaves
    ''' the schema to the database default. For example, _WebDBName_WidDot &amp; Tbl_WEB_MemberMstr
    ''' gives "Velratec..M_MemberMaster".
    ''' </summary>
    Public Const _WebDBName_WidDot As String = "Velratec.." 'For Testing
    ' Clm Value Name List

    ' These Var values comes from Old dynamic Version
    Public DsnName As String
    ''' <summary>
    ''' MyConnnection reads DsnName, UserName and Passw directly when it builds the connection
    ''' string, so they must already hold the database and login values before that call.
    ''' </summary>
    Public UserName As String
    Public Passw As String

    Public WebServerIP As String

    Public WebDsnName As String
    Public WebUserName As String
    Public WebPassw As String

    Public AppPath As String
    Public FYearPrefix As String
    Public FBillYearPrefix As String
    Public Grp_NotSupplrTranport As String

    Public Grp_Tranport As String

    Public IPAddr_ As String
    Public MAC_Address As String
    Public Disp_FYPrefix As String

    Public LoginPasswd As String

    Public WebSiteServerIP As String

    Public TaxPer_Str As String
    Public Amount_Str As String
    Public TaxAmt_Str As String
    Public SGSTAmt_Str As String
    Public CGSTAmt_Str As String
    Public IGSTAmt_Str As String
    Public TotalAmt_Str As String

    Public ServerDate As Date
    Public ServerDateNTime As DateTime
    Public LoginGroupNm As String
    Public LoginGroupPrefix As String
    Public LoginUserNm As String


    Public ChangedFlds As String
    Public ChangedFldsWidDtl As String
    Public ChangedFlds_2 As String
    Public ChangedFldsWidDtl_2 As String
    Public ChangedFlds_3 As String
    Public ChangedFldsWidDtl_3 As String

    Public UserId As Integer
    Public LoginGroupId As Integer
    Public SoldByStateCode As Integer
    Public SoldByWebStateId As Integer

    Public POR_MsgScnds As Integer

#Region "FixedProd StartFrom"

    Public FPOStartFrom As Integer
    Public FPIStartFrom As Integer

#End Region

#Region "Product Quanlity wise Stock Data from Currentstock and moved into the Tempcurrent Stock for the Sequence wise Transactions"
    Public MenuFlag_StockJV As Integer
    Public MenuFlag_PI As Integer
    Public MenuFlag_CustBill As Integer
#End Region

    ''' <summary>
    ''' All eight names share the trailing As Short, so each is a Short that starts at 0.
    ''' </summary>
    Public GRD_BV, GRD_CV, GRD_PV, GRD_RP, GRD_FPoint, GRD_TDisc, GRD_VDisc, GRD_ProdCmmssn As Short
    Public Fixed_Wd As Short
    Public CompanyName_ As String
    Public CompName As String
    Public CompName2 As String
    Public CompAdd As String

    Public HOBillPrefix_ As String
    Public CompPrefix As String

    Public CompAdd2 As String
    Public CompTinNo As String
    Public CompSTaxNo As String
    Public Cond_Gbl As String
    Public CompWebSite_ As String
    Public CompWebSite1_ As String
    Public CompPANNo As String
    Public CompCSTNo As String
    Public CompRegOffAdd As String
    Public CompTerm As String
    Public TSMSSenderID As String
    Public TSMSUserNm As String
    Public TSMSPwd As String
    Public baseurl As String
    Public CompJurisdiction As String
    Public CompHelpLineNo As String
    Public TSMSUrl As String
    Public NewsMasterFlag As Integer


    Public CompStateCode As Integer
    Public Grid_ActvShwngClm As Integer

    Public MDIWidth As Integer
    Public CurrentSessnJoiningFlag As Integer
    Public GlobProgPer_ As Integer


    Public ActiveFrmName As String

    Public AllowSTN_ As String


    Public Const BCodePrefix As String = "BRC"
    Public Const Group_STNBillType As String = "S"
    ''' <summary>
    ''' Held as the String "-111", not as an Integer, so comparing it with the Integer UserId field
    ''' needs a conversion on one side.
    ''' </summary>
    Public Const RollbackUserId As String = "-111"

    ' Global Variable For Reports

    Public RptHeading As String
    Public RptSubHeading As String
    Public RptClmsString As String
    Public RptName As String

    Public GroupId_NotIn As String
    Public GroupId_STNIn As String
    Public Group_STNPrefix As String

    Public NotClose_ActiveFrm As Boolean

    Public Initial_PINo As Integer
    Public Initial_BillNo As Integer
    Public Initial_ChallanNo As Integer
    Public Initial_PRetNo As Integer
    Public Initial_SRetNo As Integer
    Public Initial_POrdNo As Integer
    Public Initial_SOrdNo As Integer
    Public Initial_JVNo As Integer

    Public Prfx_PI As String
    Public Prfx_Challan As String
    Public Prfx_Bill As String
    Public Prfx_POrder As String
    Public Prfx_SOrder As String
    Public Prfx_PReturn As String
    Public Prfx_SReturn As String

    Public Get_PartyDetail_UserDefCode As String
    Public Get_PartyDetail_Name As String
    Public Get_PartyDetail_Add1 As String
    Public Get_PartyDetail_Add2 As String
    Public Get_PartyDetail_FullAdd As String
    Public Get_PartyDetail_City As String
    Public Get_PartyDetail_Pincode As String
    Public Get_PartyDetail_StateName As String
    Public Get_PartyDetail_StateCode As String
    Public Get_PartyDetail_MobNo As String
    Public Get_PartyDetail_PHNo As String

    Public _EPPDiscOnCatIds As String
    Public _OnlyCashAllowOnCatIds As String
    Public _CashBackEarnOnCatIds As String
    Public _CashBackEarnRatio As String
    Public _CashBackDiscRatio As String

    ''' <summary>
    ''' These ten group ids are Short and all start at 0, so until they are assigned they cannot be
    ''' told apart from each other.
    ''' </summary>
    Public GrpId_TempActive As Short
    Public GrpId_Supplr As Short
    Public GrpId_HO As Short
    Public GrpId_MotherDepot As Short
    Public GrpId_Depot As Short
    Public GrpId_Branch As Short
    Public GrpID_Stockiest As Short
    Public GrpId_Store As Short
    Public GrpId_Distributor As Short
    Public GrpId_Customer As Short
    Public RepurchBill_MinBillAmt_ForEPP As Integer
    Public RepurchBill_MinBillAmt_ForVelraTecProduct As Integer

#Region "Get Data Using This"
    ''' <summary>
    ''' FldName/FldValue and the _2 and _3 pairs are three independent slots; setting one pair
    ''' leaves the other two untouched.
    ''' </summary>
    Public FldName As String
    Public FldValue As String
#End Region

#Region " Get Data Using This (For Old_Dynamic Menu)"
    Public FldName_2 As String
    Public FldValue_2 As String
#End Region

#Region " Get Data Using This (For Old_Dynamic Menu)"
    Public FldName_3 As String
    Public FldValue_3 As String
#End Region


#Region "Report Variable"
    Public _MenuTitle As String

#End Region

    Public ActiveRw As Short
    Public ActiveCls As Short

#Region "Global Messages "
    'New Public Messages_

    Public Const Msg_Wrn_Captn As String = "Warning!!!"
    Public Const Msg_Err_Captn As String = "Error!!!"
    Public Const Msg_Sv_Captn As String = "Saved!!!"
    Public Const Msg_Mdf_Captn As String = "Modified!!!"

    Public Const Msg_Sv_Str As String = "Record Saved Successfully."
    Public Const Msg_Mdf_Str As String = "Record Modified Successfully."

    Public Const Msg_Nt_Sv_Str As String = "Record Not Saved."
    Public Const Msg_Nt_Mdf_Str As String = "Record Not Modified."

    Public Const Msg_Kit_Wd_Pin_Prod_NtAllwd As String = "Kit(Pin) Product Not Allowed,Please Use Kit Bill Option."
    Public Const Msg_GenProd_NtAllwd As String = "General Product Not Allowed,Please Use Product Bill Option."

    Public Const Msg_BatchExpired As String = "Batch has been Expired."

#End Region

    ''' <summary>
    ''' Both fragments carry leading and trailing spaces so they can be concatenated directly, for
    ''' example "SELECT * FROM T" &amp; IsTransfer_WidWhr gives "SELECT * FROM T WHERE
    ''' IsTransfer='Y' ", while the AND form extends a query that already has a WHERE clause.
    ''' </summary>
    Public Const IsTransfer_WidWhr As String = " WHERE IsTransfer='Y' "
    Public Const IsTransfer_WidAND As String = " AND IsTransfer='Y' "

#Region "FormNames"
    ''' <summary>
    ''' These form references start as Nothing; unlike ObjOffer and ObjModifyOffer further down, no
    ''' instance is created here.
    ''' </summary>
    Public ObjBilling As FrmPartyBill
    Public ObjGeneralBill As FrmCustomerBill
    Public ObjFrmNewRepurchBilling As FrmRepurchaseBill
    Public ObjOrder As frmOrder
    Public ObjChallan As FrmChallan
    Public ObjSalesReturn As frmSalesReturn
    Public ObjDiscountBill As FrmDiscountBill
#End Region


#Region "Multi Product Offer Allow in One Bill Globally Declared For Many dts where needed"
    Public Is_MultiOfferProd As Boolean
    Public PQty As Integer
    Public OfferGroupId As Integer
    Public BillQty As Integer
    Public OfferPartyCode As String
    Public PProdId As String
    ''' <summary>
    ''' A compile-time switch, separate from the runtime Is_MultiOfferProd field above, which starts
    ''' False and can change while the program runs.
    ''' </summary>
    Public Const MultiOffer As Boolean = True
    Public Const Offer_IdentifyBy_Sbarcode As Boolean = True 'True = offer sub-product stock is looked up by its batch no.

#End Region

#Region "ModifyOfferUID "
    ''' <summary>
    ''' Int16 is the same type as the Short used by the other small integer fields in this module.
    ''' </summary>
    Public ModifyOfferUID As Int16
#End Region

    Public Const Prefix_PL As String = "PL"


#Region "Alow in Party Registration windows"
    Public Const PrtReg_ShowUserDefineCode As Boolean = False
#End Region

#Region "Alow In Form"
    'Make this True if
    'When New Deployment has been made
    'IF started Numbering(Billno/UserDefined) from Start
    Public Const Gen_UserBillNo_SameAs_BillNo As Boolean = False 'While Invoice is Transfer In Used
    Public Const RepurchBill_AllowTDiscForGrpId_7 As Boolean = True

    Public Const Calc_GroupWiseProdDisc As Boolean = True
    Public Const Calc_GroupWise_ParentProdDisc As Boolean = True

#Region "Webtbls Data Loaded on pos"
    Public Const Load_WebMasterTbls As Boolean = False
#End Region


    Public Const PrtBill_Allow_EditableDP As Boolean = True


    Public Const Allow_OpenTransForm_Multiple As Boolean = False

    Public Const Gen_Sep_BillNo_Serial_For_STN As Boolean = False


#Region "USE_FYPrefix_WidSerialNo Make it True :- For APR Month End of Apr,19"
    Public Const USE_FYPrefix_WidSerialNo As Boolean = True
#End Region

#Region "USE_NoOfZero_BeforeMaxSNo "
    Public Const USE_NoOfZero_BeforeMaxSNo As Integer = 2
#End Region


#Region "Change Implemented Out Send SMS For Custmore "
#Region "Used For Custmore"
    Public Const PrtBill_SendSMS_AllowUserSelection_1SA_2SNA_3NS As Integer = 2  '1=SendingAllow,2=SendingNotAllow~UserCan't Select,3=NotShow
    Public Const RepurchBill_SendSMS_AllowUserSelection_1SA_2SNA_3NS As Integer = 2
    Public Const CustBill_SendSMS_AllowUserSelection_1SA_2SNA_3NS As Integer = 2
#End Region
    Public Const PrtBill_SendSMS As Boolean = False 'No Need To Send sms for Cutsmore'Make it True
    Public Const RepurchBill_SendSMS As Boolean = False 'No Need To Send sms for Cutsmore'Make it True

    Public Const CustBill_SendSMS As Boolean = False 'No Need To Send sms for Cutsmore'Make it True

#End Region

    Public Const PrtBill_LessTaxFromRateOfPartyState As Boolean = False

    Public Const PrtBill_CalcCmmssnAsTDisc As Boolean = True
    Public Const RepurchBill_CalcCmmssnAsTDisc As Boolean = True
    Public Const PrtBill_CalcCmmssn As Boolean = True
    Public Const ApplyCmmssn As Boolean = True
    Public Const RepurchBill_CalcCmmssn As Boolean = False
    Public Const CustBill_CalcCmmssn As Boolean = False
    Public Const PrtBill_CalcTDisc As Boolean = True
    Public Const RepurchBill_CalcTDisc As Boolean = False
    Public Const CustBill_CalcTDisc As Boolean = False
    Public Const PrtBill_STNOnPurRate As Boolean = False
    Public Const PrtBill_BillingOnMRP As Boolean = False
    Public Const RepurchBill_BillingOnMRP As Boolean = False
    Public Const CustBill_BillingOnBtPr As Boolean = True 'True = stock is checked by batch no., not by barcode

    Public Const PrtBill_SmartCardByWallet As Boolean = False
    Public Const RepurchBill_SmartCardByWallet As Boolean = False
    Public Const CustBill_SmartCardByWallet As Boolean = False

#Region "Product Registration"
    Public Const ProdMstr_ShowProdCommssn As Boolean = False
#End Region


    Public Const ProdMstr_CheckDuplicateBarcode As Boolean = True


    Public Const RepurchBill_UseWebStateId As Boolean = True


#Region "Change For All Backword Implemented"
    ''' <summary>
    ''' Every BLL_ switch is Const False, so code guarded by one of them does not run unless the
    ''' constant is changed and the project rebuilt.
    ''' </summary>
    Public Const BLL_BV As Boolean = False
    Public Const BLL_CV As Boolean = False
    Public Const BLL_PV As Boolean = False
    Public Const BLL_RP As Boolean = False
    Public Const BLL_FPoint As Boolean = False
    Public Const BLL_TDisc As Boolean = False
    Public Const BLL_VDisc As Boolean = False
    Public Const BLL_ProdCmmssn As Boolean = False

#End Region

    Public Const CustBill_UseRefId As Boolean = False
    Public Const GetIDHoldrName_FromMemMstr As Boolean = False  'True= ('LedgerMstr At time of Master) 'False=(W.S. Time Entry and Update Content)

    Public Const PartyOrder_LinkedWithProdOnWebSite As Boolean = False
    Public Const SaleRegstr_AddDiscount As Boolean = True
    Public Const UseCompName_Add_AsSoldBy As Boolean = True 'True means we will use companny information insted of location info

    Public Const GetActiveBarcode_PI As Boolean = False


    Public Const Obj_Txt_RP As String = "R.P."
    Public Const Obj_Txt_RPValue As String = "R.P.Value"
    Public Const Obj_Txt_BV As String = "B.V."
    Public Const Obj_Txt_BVValue As String = "B.V.Value"
    Public Const Obj_Txt_CV As String = "C.V."
    Public Const Obj_Txt_CVValue As String = "C.V.Value"

    Public Const Obj_Txt_PV As String = "P.V."
    Public Const Obj_Txt_PVValue As String = "P.V.Value"

    Public Const Obj_Txt_FPoint As String = "FPoint"
    Public Const Obj_Txt_FPointValue As String = "FPointValue"
    Public Const Obj_Txt_VDisc As String = "VDisc."
    Public Const Obj_Txt_VDiscValue As String = "VDisc.Value"

    Public Const Print_ThreeCopy_RetailBill As Boolean = True

    Public Const EntryType_ As String = "I"
    Public Const Print_ShippingAddressOnBill As Boolean = True
    Public Const Print_PermAdd_As_ShippingAdd_If_Blank As Boolean = True
    Public Const UpdateDelvDetail As Integer = 1

    Public Const Rpt_AllowPANNo_In_CustTinPara As Boolean = True

#Region "Report"
    Public Const Rpt_ShowGrpNm_WidName As Boolean = True
#End Region

    Public Const Is_BatchWiseSystem As Boolean = True


#Region "Load Kit and Genral Product in Separate in Eligibility Pl Check it  "
    Public Const Load_Kit_N_Gen_Product_Separate As Boolean = True
#End Region


#Region "Reports"
    Public Const Show_NSProdQty_In_CurrntStkRpt As Boolean = False
#End Region

#Region "Order"
    Public Const PrtOrder_PaymentConfByDefualt As Boolean = True
#End Region


#Region "Available Global"
    ''' <summary>
    ''' 10 * 60 is a constant expression, so the stored value is 600.
    ''' </summary>
    Public Const Qry_TimeoutPeriod As Integer = 10 * 60
#End Region


#Region "Used For AccType "
    Public Const _AccType_Deduction As String = "WD"
#End Region

    Public Const Get_DistData_From_MstDist As Boolean = True
    Public Const NotReq_For_VelraTec As Boolean = True

    Public RepurchBill_EPP_DiscRatioIn_Percntg As Double   '=(RepurchPayMode  Payment IF Already Done)% Disc ---- show
    Public RepurchBill_Voucher_DiscRatioIn_Per As Double              '=(RepurchPayMode -VoucherUpTodaysBillAmt-Payment IF Already Done)% Disc ---- show


#Region "Make Commn Out Else Batch wise Qty will not Be considered"
    'Commn .Make it True
    Public Const FillBatch_OnlyAvailInStock As Boolean = True 'Make it False when All Products EXPlet if EXP date is less than Today 
#End Region
    ''' <summary>
    ''' The "#" falls after the first character, and SQL Server accepts it there in an identifier
    ''' without brackets.
    ''' </summary>
    Public Const FillBatch_ViewForCheckStock As String = "V#CurrentStockDetailNotForStockist"

    Private Const FetchIP_Use_3_Times_Decryption As Boolean = True


#Region "Dont Add Any Code in between"
    Public Const CheckedIt_Payment_TransferInWallet As Boolean = False

#End Region
#Region "User Rights Modified User Rights Form with the change of User Form.Use this in User Rights Form _Add to Chckd"
    Public Const UserRights_ShowGroupName_WidUserName As Boolean = True

#End Region


    Public Const ChngePass_SendSMS As String = "N"


    Public Const Load_More_IsReq As Boolean = True

#Region "Used in FrmStockTrans while Printing To Change Note "
    ''' <summary>
    ''' Contains typographic quote characters around F, so the source encoding must preserve them
    ''' for the printed note to show them.
    ''' </summary>
    Public Const LblStockTransNote As String = "STOCK TRANSFER AGAINST ‘F’ FORM"
#End Region


#Region "Dont Add Any Code in between"
    Public Const GetAuto_IDPrefix As Boolean = False
    Public Const Get_MaxDay_N_MonthSession_ID As Boolean = False ' Make it True Wheneever New Day N Month Session ID will be sent From H.O.
    ' Add Day N Month Sessn ID in Module Fun and if ever required

#Region "Used For AccType "
    Public Const _AccType_Receipt As String = "RT"
    Public Const _AccType_Payment As String = "PT"
#End Region


#Region "Menu Module "
    Public Const _PrtWalletBal_AmtLimit_ForRedClr As Integer = 10000
#End Region


#Region "Party Registration"
    Public Const _PartyReg_IDNo_LinkWith_Mem As Boolean = True
    Public Const _PartyReg_OwnIDNo_LinkWith_Mem As Boolean = True

#End Region


#Region "Change To Justify IF bill is Forward or Reversecharge - if Cal_IGST then Forward Else Reverse Charge"
    Public Const RepurchBill_CalcIGST As Boolean = True
    Public Const CustomerBill_CalcIGST As Boolean = True
#End Region

#End Region

#Region "GST Objects"
    Public Const _IsGST_Tax As Boolean = True

    Public Const _Ration_SGST_N_CGST As Integer = 50

    Public Const _TaxHead_GST As String = "GST"
    Public Const _TaxHead_SGST As String = "SGST"
    Public Const _TaxHead_CGST As String = "CGST"
    Public Const _TaxHead_IGST As String = "IGST"
    Public Const _TaxHead_UTGST As String = "UTGST"

    Public Const _Txt_GSTIN As String = "GSTIN"
    Public Const _Txt_SGST_N_IGST As String = "SGST/IGST"

    Public Const _TaxHead_GST_FullNm As String = "Goods And Service Tax"
    Public Const _TaxHead_SGST_FullNm As String = "State Goods And Service Tax"
    Public Const _TaxHead_CGST_FullNm As String = "Central Goods And Service Tax"
    Public Const _TaxHead_IGST_FullNm As String = "Integrated Goods And Service Tax"
    Public Const _TaxHead_UTGST_FullNm As String = "Union Territory Goods And Service Tax"

    Public Const _Txt_HSNCode_FullNm As String = "Harmonized System of Nomenclature Code"
    Public Const _Txt_UOM_FullNm As String = "Unit Of Measurement"
    Public Const _Txt_GSTIN_FullNm As String = "Goods and Service Taxpayer Identification Number"
    Public Const _Txt_GSTRegType_FullNm As String = "Goods and Service Tax Registration Type"

    Public Const _Txt_HSNCode As String = "HSN Code"
    Public Const _Txt_UOM As String = "UOM"

    Public Const _Txt_Amt As String = " Amt."
    Public Const _Txt_Amount As String = " Amount"

    ''' <summary>
    ''' These match the standard formats: an HSN code has at most 8 digits and a GSTIN is exactly 15
    ''' characters.
    ''' </summary>
    Public Const _MaxLen_HSNCode As Integer = 8
    Public Const _MaxLen_GSTIN As Integer = 15

    Public Const _Txt_TaxAmt_SGST As String = "SGST Amount"
    Public Const _Txt_TaxAmt_CGST As String = "CGST Amount"
    Public Const _Txt_TaxAmt_IGST As String = "IGST Amount"
    Public Const _Txt_TaxAmt_UTGST As String = "UTGST Amount"
    Public Const _Txt_TaxAmt_SGST_FullNm As String = "State Goods And Service Tax Amount"
    Public Const _Txt_TaxAmt_CGST_FullNm As String = "Central Goods And Service Tax Amount"
    Public Const _Txt_TaxAmt_IGST_FullNm As String = "Integrated Goods And Service Tax Amount"
    Public Const _Txt_TaxAmt_UTGST_FullNm As String = "Union Territory Goods And Service Tax Amount"

#Region "Fixed Prefix for Tax Type Master FixEntry for GST"
    Public Const _Txt_TaxType_Prfx_Exempted As String = "E"
    Public Const _Txt_TaxType_Prfx_IntraState As String = "CS"
    Public Const _Txt_TaxType_Prfx_InterState As String = "I"

#End Region

    ''' <summary>
    ''' _Txt_InvoiceType_Prfx_BOS holds "S", the same text as Group_STNBillType; they are separate
    ''' constants that happen to share a value.
    ''' </summary>
    Public Const _Txt_InvoiceType_Prfx_TI As String = "V"
    Public Const _Txt_InvoiceType_Prfx_BOS As String = "S"

    ''' <summary>
    ''' The OfferInvoiceType field below starts as "BOS", which equals _Txt_BillNo_Prfx_BillOfSupply
    ''' and not the one-letter _Txt_InvoiceType_Prfx_BOS.
    ''' </summary>
    Public Const _Txt_BillNo_Prfx_TaxInvoice As String = "TI"
    Public Const _Txt_BillNo_Prfx_BillOfSupply As String = "BOS"
    Public Const _Txt_UserBillNo_Prfx_Sign As String = "."

    Public Const Gen_SepBill_For_BOS As Boolean = True

#End Region

    Public Const RepurchBill_UsedOnlyOneDiscountPayModeAtATime As Boolean = True

#Region "Available Global"
    Public Const _CheckOffer As Boolean = False
    ''' <summary>
    ''' A comma-separated list in one string; placed inside an SQL IN clause it gives IN (0,1,10),
    ''' so any edit has to keep the same comma-separated form.
    ''' </summary>
    Public Const _LoadNonEW_ProductOnlyFor_Groups As String = "0,1,10"
#End Region

    Public Const RepurchBill_AddNewBillType_PVBill As Boolean = True

    ''' <summary>
    ''' Starts as a connection with no connection string; MyConnnection replaces it with a new
    ''' SqlConnection and opens that one, so any code that copied the earlier reference still holds
    ''' the unopened object.
    ''' </summary>
    Public Cnn As New SqlConnection
    Public IsStockiestLogin As Boolean = False
    Public IsDepotLogin As Boolean = False
    Public IsMotherDepotLogin As Boolean = False
    Public IsBranchLogin As Boolean = False
    Public IsShow_DataStockiestWise As Boolean = False
    Public Obj_Cls As New Class_Funs
    ''' <summary>
    ''' Unlike the Tbl_ constants above, these seven table names are variables, so they can be
    ''' reassigned while the program runs.
    ''' </summary>
    Public Tbl_DirectByReq As String = "Tbl_DirectByReq"
    Public Tbl_LoadKitDtl As String = "Tbl_LoadKitDtl"
    Public Tbl_LoadBirthTmDtl As String = "Tbl_LoadBirthTmDtl"
    Public Tbl_LoadMemDtl As String = "Tbl_LoadMemDtl"
    Public Tbl_LoadLanguageDtl As String = "Tbl_LoadLanguageDtl"
    Public Tbl_DelvStatus As String = "Tbl_DelvStatus"
    Public Tbl_Type As String = "Tbl_Type"
    Public IsModify_ActiveForm As Boolean = False
    ''' <summary>
    ''' CInt("1") is converted when the module initializes, giving 1.
    ''' </summary>
    Public FSessId As Integer = CInt("1")
    Public Grp_Allow_BillType As String = "A"
    ''' <summary>
    ''' Typed Object and started as the String "0", so until reassigned these four fields hold text,
    ''' not a number.
    ''' </summary>
    Public PSessId As Object = "0"
    Public MSessId As Object = "0"
    Public SessId As Object = "0"
    Public DSessId As Object = "0"
    Public SendSMS As String = "N"
    ''' <summary>
    ''' Each DataSet is created once and shared by every caller, so a table one form adds stays
    ''' visible to the others until it is removed.
    ''' </summary>
    Public Mstr_DS As New DataSet
    Public Temp_Ds As New DataSet
    Public Combo_DS As New DataSet
    Public StyleType As Byte = 0
    Public Msg_Free_Str As String = ""
    ''' <summary>
    ''' One FrmOffer is created when the module initializes and stays referenced here, so every use
    ''' of ObjOffer reaches that same instance until the field is reassigned.
    ''' </summary>
    Public ObjOffer As New FrmOffer
    Public Call_MultiOffrFreeQtyTm As Boolean = False
    Public MultiOffrFreeQtyTm As Integer = 0
    Public OfferBuyerStateCode As Integer = 0
    Public OfferCalc_IGST As Boolean = False
    Public OfferInvoiceType As String = "BOS"
    ''' <summary>
    ''' Holds an OfferFlagForms value as a plain Integer; its start value 0 matches no member of the
    ''' enum.
    ''' </summary>
    Public OfferFlagForm As Integer = 0
    ''' <summary>
    ''' The values OfferFlagForm takes: which bill or challan form opened the offer.
    ''' </summary>
    Public Enum OfferFlagForms
        ''' <summary>
        ''' The members are 1, 2, 4 and 5, with no member for 3 or 0, so tests on OfferFlagForm
        ''' should compare against the named members rather than a numeric range.
        ''' </summary>
        PartyBill = 1
        PurchaseBill = 2 'Repurchase, discount and customer bills
        NoTax = 4
        Challan = 5
    End Enum
    Public OfferUniqueID As Integer = 0
    Public OfferMaxProdQty As Integer = 0
    Public Voucher_SingleVValue_ As Double = 0
    Public OfferMaster_MngeStck_IsAllowIndividual As String = "N"
    Public ObjModifyOffer As New FrmModifyOffer
    ''' <summary>
    ''' The help lines are joined with vbCrLf, a carriage return plus line feed, so each shortcut
    ''' shows on its own line in any control that honours that break.
    ''' </summary>
    Public CommonHelp_ As String = "--------" & vbCrLf & " Escape - Close window." & vbCrLf & "--------" & vbCrLf & " Alt+S - Save Record." & vbCrLf & " Alt+C - Close window." & vbCrLf & "--------" & vbCrLf & " Ctrl+P - Print Report." & vbCrLf & " Ctrl+W - Export To Word." & vbCrLf & " Ctrl+E - Export To Excel." & vbCrLf & " Ctrl+D - Export To PDF." & vbCrLf & "--------" & vbCrLf & " F2 - Goto Print Panel." & vbCrLf & " F3 - Open Searching Panel." & vbCrLf & " F4 - Show Drop Down List." & vbCrLf & " F5 - Refresh." & vbCrLf & "          ----------------"
    Public Temp_CommonHelp_ As String = ""
    Public Commssn_RecvdOnSale As Boolean = False
    Public Commssn_RecvdOnSalePer As Double = 0
    ''' <summary>
    ''' Typed Object though assigned True, so reading it into a Boolean goes through a late-bound
    ''' conversion; Allow_KitBilling is declared the same way, unlike the Const switches above.
    ''' </summary>
    Public CustBill_BillingOnMRP As Object = True
    Public MNGSeparate_Stock_K_P As Boolean = False
    Public It_HasAdminRights As Boolean = False
    ''' <summary>
    ''' Holds "WR", the same text as WR_SoldBy, but as a variable it can be changed at run time
    ''' without affecting that constant.
    ''' </summary>
    Public MotherDepotCode As String = "WR"
    Public BillToChildPartyOnly As Boolean = False
    Public Allow_KitBilling As Object = True

    ''' <summary>
    ''' Does its work only when FetchIP returns True: it then opens Cnn through MyConnnection, runs
    ''' Set_GroupData and stores the entry assembly's simple name in _ApplicationName. When FetchIP
    ''' returns False the method returns without opening a connection or setting _ApplicationName.
    ''' An exception from Cnn.Open leaves the method at once, so the later two steps are skipped.
    ''' </summary>
    Public Sub Get_DSNInfo()

        If FetchIP() = False Then

        Else

            ' Opening the connection comes first, so Cnn is already open by the time Set_GroupData
            ' runs.
            MyConnnection()
            Set_GroupData()

            ' GetName().Name is the simple assembly name only, without version, culture or file
            ' extension.
            _ApplicationName = System.Reflection.Assembly.GetEntryAssembly().GetName.Name

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds a SQL Server connection string from UserName, Passw, the private ServerName and a
    ''' catalog derived from DsnName, then opens it; every call replaces Cnn with a new connection
    ''' object. Open throws if the server cannot be reached or the login is refused, and the
    ''' exception propagates to the caller.
    ''' </summary>
    Public Sub MyConnnection()
        ' Replace removes every occurrence of "25", not just a trailing one: "Shop25" gives "Shop"
        ' and "A25B25" gives "AB".
        Dim DBNm As String = Replace(DsnName, "25", "")
        ' Each value sits inside single quotes in the key=value list, and the catalog comes from
        ' the local DBNm, not from the module's DBName field.
        Cnn = New SqlConnection("user id='" & UserName & "';data source='" & ServerName & "';persist security info=True;initial catalog='" & DBNm & "';password='" & Passw & "'")
        Cnn.Open()
    End Sub

#End Region

#End Region

End Module
