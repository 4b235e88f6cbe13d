-- Tables of the POS database (T-SQL as SQL Server holds it). Run in file-name order with the other
-- files of this folder; batches end with GO.

-- Start-up: version, company, fiscal year, sessions, configuration

CREATE TABLE M_NewHOVersionInfo (
    VersionNo varchar(50)
)
GO

CREATE TABLE M_CompanyMaster (
    CompAdd varchar(250), CompCSTNo varchar(50), CompHelpLineNo varchar(50), CompJurisdiction varchar(250),
    CompName varchar(100), CompPANNo varchar(50), CompPrefix varchar(20), CompRegOffAdd varchar(250),
    CompState int, CompSTaxNo varchar(50), CompTerm varchar(250), CompTinNo varchar(50),
    CompTitle varchar(100), TSMSPwd varchar(100), TSMSSenderID varchar(20), TSMSUrl varchar(250),
    TSMSUserNm varchar(100), WebSite varchar(250), WebSite1 varchar(250)
)
GO

CREATE TABLE M_FiscalMaster (
    FSessId int NOT NULL PRIMARY KEY, BillSeries varchar(20), FrmDate datetime, FSeries varchar(20),
    StartBillNoFrom int, StartPIFrom int, StartPOFrom int, ToDate datetime
)
GO

CREATE TABLE M_SessnMaster (
    SessId int
)
GO

CREATE TABLE Inv_M_ConfigMaster (
    BillPrefix varchar(20), CashBackDiscRatio numeric(18,2), CashBackEarnOnCatId varchar(100),
    CashBackEarnRatio numeric(18,2), ChallanPrefix varchar(20), EPPDiscOnCatId varchar(100),
    EPPDiscRation numeric(18,2), IsSendSMS char(1), MinBillAmtForEPP numeric(18,2),
    MinBillAmtForEWProduct numeric(18,2), MinOrderAmt numeric(18,2), MotherDepotCode varchar(30),
    OnlyCashAllowOnCatId varchar(100), PIPrefix varchar(20), POrderPrefix varchar(20), POrderStartFrm int,
    PReturnPrefix varchar(20), PReturnStartFrm int, SingleVoucherValue numeric(18,2), SOrderPrefix varchar(20),
    SOrderStartFrm int, SReturnPrefix varchar(20), SReturnStartFrm int, VoucherDiscRation numeric(18,2)
)
GO

CREATE TABLE M_MemTreeFlag (
    ActiveStatus char(1) DEFAULT 'Y', TreeFlag varchar(20)
)
GO

-- Users, the database menu and the search panel

CREATE TABLE Inv_M_UserMaster (
    UId int IDENTITY(1,1), UserId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y',
    BranchCode varchar(30), GroupId int, IsAdmin char(1) DEFAULT 'N', LastLogOutTime datetime,
    LoginStatus char(1) DEFAULT 'N', Passw varchar(100), Remarks varchar(500) DEFAULT '', UserName varchar(100)
)
GO

CREATE TABLE Inv_M_MenuMaster (
    MenuId int NOT NULL PRIMARY KEY, MenuName varchar(100), FormName varchar(100), MenuGroup varchar(100),
    SeqNo int DEFAULT 0, ActiveStatus char(1) DEFAULT 'Y'
)
GO

CREATE TABLE Inv_M_UserPermissionMaster (
    AId int IDENTITY(1,1) PRIMARY KEY, UserId int, MenuId int, ActiveStatus char(1) DEFAULT 'Y'
)
GO

CREATE TABLE M_UserDataHistory (
    UserId int, UserName varchar(100), Description varchar(500), OnForm varchar(100), PartyCode varchar(30),
    Version varchar(20)
)
GO

CREATE TABLE Inv_M_SearchTypeMaster (
    ActiveStatus char(1) DEFAULT 'Y', ClmType varchar(20), ColumnName varchar(100), MethodId int,
    SearchType varchar(50), ShowOn varchar(500)
)
GO

CREATE TABLE M_SearchTypeMaster (
    ActiveStatus char(1) DEFAULT 'Y', SearchType varchar(50), ShowOn varchar(500), ColumnName varchar(100)
)
GO

CREATE TABLE M_SearchMethodMaster (
    Mid int
)
GO

-- States, cities, groups and parties

CREATE TABLE M_StateDivMaster (
    StateCode int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', Remarks varchar(500) DEFAULT '',
    StateName varchar(100), WebStateId int
)
GO

CREATE TABLE M_CityStateMaster (
    CityCode int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', CityName varchar(100),
    PinCode varchar(50), Remarks varchar(500) DEFAULT '', StateCode int
)
GO

CREATE TABLE M_GroupMaster (
    GroupId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', AllowSTN char(1), BillStartFrm int,
    BillToChildPartyOnly char(1), ChallanStartFrm int, CommissionToParent numeric(18,2), GLevel int,
    GroupName varchar(100), InvLogin char(1), MngStkKitWs char(1), PIStartFrm int, Prefix varchar(20)
)
GO

CREATE TABLE M_LedgerMaster (
    PartyCode varchar(30) NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y',
    Address1 varchar(250) DEFAULT '', Address2 varchar(250) DEFAULT '', AllowBillType varchar(20) DEFAULT '',
    AllowSTN char(1) DEFAULT 'N', CityCode int DEFAULT 0, CityName varchar(100) DEFAULT '',
    CSTNo varchar(50) DEFAULT '', E_MailAdd varchar(250) DEFAULT '', GroupId int,
    GSTIN varchar(100) DEFAULT '', GSTINPartyCode varchar(30) DEFAULT '', GSTRegType varchar(20) DEFAULT '',
    MobileNo varchar(50) DEFAULT '', NewFld1 varchar(100) DEFAULT '', PANNo varchar(50) DEFAULT '',
    ParentPartyCode varchar(30) DEFAULT '', PartyFormNo varchar(50) DEFAULT '',
    PartyIdNo varchar(50) DEFAULT '', PartyName varchar(100), PartyOwnFormNo varchar(50) DEFAULT '',
    PartyOwnIdNo varchar(50) DEFAULT '', PCode int, PGroupID int DEFAULT 0, PhoneNo varchar(50) DEFAULT '',
    PinCode varchar(50) DEFAULT '', POSBillHeader varchar(250) DEFAULT '', StateCode int DEFAULT 0,
    TinNo varchar(50) DEFAULT '', UserPartyCode varchar(30) DEFAULT '', ContactPerson varchar(100) DEFAULT '',
    Tehsil varchar(100) DEFAULT '', GSTRegDate datetime, OnWebSite char(1) DEFAULT 'N',
    Remarks varchar(500) DEFAULT '', MinStockValue numeric(18,2) DEFAULT 0,
    FaxNo varchar(50) DEFAULT '', STaxNo varchar(50) DEFAULT '', BankCode varchar(30) DEFAULT '', BankAcNo varchar(50) DEFAULT ''
)
GO

CREATE TABLE M_GSTRegTypeMaster (
    Prefix varchar(20) NOT NULL PRIMARY KEY, RegType varchar(50), ActiveStatus char(1) DEFAULT 'Y'
)
GO

CREATE TABLE M_StatusMaster (
    ActiveStatus char(1) DEFAULT 'Y', Prefix varchar(20), Status varchar(20)
)
GO

CREATE TABLE M_PartyWiseBillingState (
    PartyCode varchar(30), StateCode int
)
GO

CREATE TABLE M_PartyWisePaymodeRights (
    PartyCode varchar(30), Voucher numeric(18,2)
)
GO

CREATE TABLE M_PartyDiscount (
    Commission numeric(18,2), GroupId int
)
GO

CREATE TABLE M_PartyProductCommssion (
    ActiveStatus char(1), CommssnAmt numeric(18,2), CommssnOn char(1), CommssnPer numeric(18,2), GroupId int,
    ProdId varchar(20)
)
GO

-- Banks, pay modes, couriers

CREATE TABLE M_BankMaster (
    BankCode int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', BankName varchar(100),
    Remarks varchar(500) DEFAULT ''
)
GO

CREATE TABLE M_CompBankersMaster (
    AId int IDENTITY(1,1), CBCode int NOT NULL PRIMARY KEY, AcNo varchar(50), ActiveStatus char(1) DEFAULT 'Y',
    BankCode int, BranchName varchar(100), IFSCCode varchar(50), LastModified varchar(max) DEFAULT '',
    Remarks varchar(500) DEFAULT '', UserId int
)
GO

CREATE TABLE M_PayModeMaster (
    PId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', IsForPayReq char(1), PayMode varchar(250),
    Prefix varchar(20)
)
GO

CREATE TABLE M_CourierMaster (
    CourierId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', CourierName varchar(100),
    Remarks varchar(500) DEFAULT ''
)
GO

-- Products, batches and tax; the Temp* tables keep the old row (base columns in order, then who and when)

CREATE TABLE M_CatMaster (
    CatId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', CatDescription varchar(500),
    CatName varchar(100)
)
GO

CREATE TABLE M_SubCatMaster (
    SubCatId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', CatId int, Description varchar(500),
    SubCatName varchar(100)
)
GO

CREATE TABLE M_KitUnitMaster (
    KitId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', KitName varchar(100)
)
GO

CREATE TABLE M_ProductMaster (
    ProdId varchar(20) NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', Barcode varchar(30),
    BarcodeType varchar(20), BatchNo varchar(50), BCode int, BId int, BNo varchar(50),
    BrandCode varchar(30) DEFAULT '', BuyingTax numeric(18,2) DEFAULT 0, BV numeric(18,2), CalcKitRate char(1),
    CatId int, Company varchar(100) DEFAULT '', Costing numeric(18,2) DEFAULT 0, CV numeric(18,2),
    DiscInRs numeric(18,2), Discount numeric(18,2), DP numeric(18,2), DP1 numeric(18,2),
    Exp numeric(18,2) DEFAULT 0, ExpDate datetime, FlexiQty numeric(18,2) DEFAULT 0, FundPoint numeric(18,2),
    GenerateBy varchar(20), GMCharge numeric(18,2) DEFAULT 0, GMType varchar(20) DEFAULT '',
    GRate numeric(18,2) DEFAULT 0, HotSell char(1), HSNCode varchar(30), ImagePath varchar(100) DEFAULT '',
    IMEINo varchar(50), Imported char(1) DEFAULT 'N', IsCardIssue char(1), IsDiscount char(1),
    IsExpired char(1), IsFlexible char(1), IsForPC char(1), IsImage char(1) DEFAULT 'N', IsVProd char(1),
    ItemType char(1), KitId int, LastModified varchar(max) DEFAULT '', MfgDate datetime, MRP numeric(18,2),
    MsgStatus char(1), MsgText varchar(500), OnWebSite char(1), OpStockQty numeric(18,2),
    OrderDesc varchar(250) DEFAULT '', OtherStateDP numeric(18,2), PinIssue char(1),
    Prefix varchar(20) DEFAULT '', ProdCommssn numeric(18,2), ProdImg image, ProductCode int,
    ProductDesc varchar(250), ProductName varchar(100), ProductType varchar(20), PType varchar(20) DEFAULT '',
    PurchaseFrom varchar(100), PurchaseRate numeric(18,2), PurchaseStore varchar(100), PV numeric(18,2),
    RecTimeStamp datetime DEFAULT GETDATE(), Remarks varchar(500) DEFAULT '', RP numeric(18,2),
    SpclOffer char(1), SubCatId int, SubQty numeric(18,2) DEFAULT 0, TaxType varchar(20), UOM varchar(20),
    UserId int, UserProdId varchar(20), Val1 numeric(18,2) DEFAULT 0, Val2 numeric(18,2) DEFAULT 0,
    VDiscount numeric(18,2), Weight numeric(18,2) DEFAULT 0
)
GO

CREATE TABLE TempProductMaster (
    ProdId varchar(20), ActiveStatus char(1), Barcode varchar(30), BarcodeType varchar(20),
    BatchNo varchar(50), BCode int, BId int, BNo varchar(50), BrandCode varchar(30), BuyingTax numeric(18,2),
    BV numeric(18,2), CalcKitRate char(1), CatId int, Company varchar(100), Costing numeric(18,2),
    CV numeric(18,2), DiscInRs numeric(18,2), Discount numeric(18,2), DP numeric(18,2), DP1 numeric(18,2),
    Exp numeric(18,2), ExpDate datetime, FlexiQty numeric(18,2), FundPoint numeric(18,2),
    GenerateBy varchar(20), GMCharge numeric(18,2), GMType varchar(20), GRate numeric(18,2), HotSell char(1),
    HSNCode varchar(30), ImagePath varchar(100), IMEINo varchar(50), Imported char(1), IsCardIssue char(1),
    IsDiscount char(1), IsExpired char(1), IsFlexible char(1), IsForPC char(1), IsImage char(1),
    IsVProd char(1), ItemType char(1), KitId int, LastModified varchar(max), MfgDate datetime,
    MRP numeric(18,2), MsgStatus char(1), MsgText varchar(500), OnWebSite char(1), OpStockQty numeric(18,2),
    OrderDesc varchar(250), OtherStateDP numeric(18,2), PinIssue char(1), Prefix varchar(20),
    ProdCommssn numeric(18,2), ProdImg image, ProductCode int, ProductDesc varchar(250),
    ProductName varchar(100), ProductType varchar(20), PType varchar(20), PurchaseFrom varchar(100),
    PurchaseRate numeric(18,2), PurchaseStore varchar(100), PV numeric(18,2), RecTimeStamp datetime,
    Remarks varchar(500), RP numeric(18,2), SpclOffer char(1), SubCatId int, SubQty numeric(18,2),
    TaxType varchar(20), UOM varchar(20), UserId int, UserProdId varchar(20), Val1 numeric(18,2),
    Val2 numeric(18,2), VDiscount numeric(18,2), Weight numeric(18,2), ModifiedBy int, ModifiedOn datetime
)
GO

CREATE TABLE M_TaxMaster (
    ProdCode varchar(30) NOT NULL, StateCode int NOT NULL, ActiveStatus char(1) DEFAULT 'Y',
    AValue numeric(18,2), CSTTax numeric(18,2), GenerateBy varchar(20), LastModified varchar(max) DEFAULT '',
    ProdName varchar(100), Remarks varchar(500) DEFAULT '', STax numeric(18,2), UserId int,
    VatTax numeric(18,2), WithCForm numeric(18,2), PRIMARY KEY (ProdCode, StateCode)
)
GO

CREATE TABLE TempTaxMaster (
    ProdCode varchar(30), StateCode int, ActiveStatus char(1), AValue numeric(18,2), CSTTax numeric(18,2),
    GenerateBy varchar(20), LastModified varchar(max), ProdName varchar(100), Remarks varchar(500),
    STax numeric(18,2), UserId int, VatTax numeric(18,2), WithCForm numeric(18,2), ModifiedBy int,
    ModifiedOn datetime
)
GO

CREATE TABLE M_BarcodeMaster (
    AId int IDENTITY(1,1), BId int DEFAULT 0, GenerateBy varchar(20), GenerateDate datetime, SupplierCode varchar(30),
    ProdId varchar(20), BatchNo varchar(50), BType varchar(20) DEFAULT '', BarcodeType varchar(20) DEFAULT '', BCode int DEFAULT 0,
    Barcode varchar(30), IsExpired char(1), MfgDate datetime, ExpDate datetime, PRate numeric(18,2),
    MRP numeric(18,2), DP numeric(18,2), Remarks varchar(500) DEFAULT '', ActiveStatus char(1) DEFAULT 'Y',
    UserId int, LastModified varchar(max) DEFAULT '', DP1 numeric(18,2) DEFAULT 0, Val1 numeric(18,2) DEFAULT 0,
    Val2 numeric(18,2) DEFAULT 0, CV numeric(18,2) DEFAULT 0, RP numeric(18,2) DEFAULT 0
)
GO

CREATE TABLE TempBarcodeMaster (
    AId int, BId int, GenerateBy varchar(20), GenerateDate datetime, SupplierCode varchar(30),
    ProdId varchar(20), BatchNo varchar(50), BType varchar(20), BarcodeType varchar(20), BCode int,
    Barcode varchar(30), IsExpired char(1), MfgDate datetime, ExpDate datetime, PRate numeric(18,2),
    MRP numeric(18,2), DP numeric(18,2), Remarks varchar(500), ActiveStatus char(1), UserId int,
    LastModified varchar(max), DP1 numeric(18,2), Val1 numeric(18,2), Val2 numeric(18,2), CV numeric(18,2),
    RP numeric(18,2), ModifiedBy int, ModifiedOn datetime
)
GO

CREATE TABLE M_BatchMaster (
    BatchNo varchar(50), ProdId varchar(20)
)
GO

CREATE TABLE M_TaxBaseMaster (
    ActiveStatus char(1) DEFAULT 'Y', IsFor char(1), Prefix varchar(20), TaxBase varchar(100)
)
GO

CREATE TABLE M_TaxCatMaster (
    TxId int NOT NULL PRIMARY KEY, ActiveStatus char(1) DEFAULT 'Y', Description varchar(500),
    TaxPrefix varchar(20), TaxType varchar(20), TaxValue numeric(18,2)
)
GO

CREATE TABLE M_TaxTypeMaster (
    ActiveStatus char(1) DEFAULT 'Y', Prefix varchar(20), TaxType varchar(20)
)
GO

CREATE TABLE M_ExtraDiscount (
    ExtraDiscount numeric(18,2), GroupId int, ProdId varchar(20)
)
GO

CREATE TABLE M_MaxDiscount (
    ActiveStatus char(1) DEFAULT 'Y', MaxDiscount numeric(18,2), MinAmt numeric(18,2), PackageId int,
    ProdId varchar(20), Remarks varchar(500) DEFAULT '', VValue numeric(18,2)
)
GO

-- Offers

CREATE TABLE M_NewOfferMaster (
    ActiveStatus char(1), CodeDtl varchar(100), FromDate datetime, MaxParent int, MngStock varchar(10),
    OfferFor varchar(20), OfferId int, ParentBatchNo varchar(50), ParentProdId varchar(20), ParentProdQty int,
    ParentType varchar(20), ProductOfferId int, ToDate datetime, UId int
)
GO

CREATE TABLE ChildProductRegistration (
    ActiveStatus char(1), BvApplied char(1), Company varchar(100), DiscPer numeric(18,2), DP numeric(18,2),
    DP1 numeric(18,2), FromDate datetime, IsCardIssue char(1), IsDiscount char(1), IsFlexible char(1),
    IsSallable char(1), MaxParent int, OfferId int, ParentBatchNo varchar(50), ParentProdId varchar(20),
    ParentProdQty int, ParentType varchar(20), ProdType varchar(20), ProductOfferId int, Remarks varchar(500),
    Scheme varchar(100), SubBarcode varchar(30), SubBatchNo varchar(50), SubProdId varchar(20), SubProdQty int,
    TaxApplied char(1), ToDate datetime, TotalQty numeric(18,2), TotalSubQty int, TransNo int, UId int
)
GO

CREATE TABLE M_OfferType (
    ActiveStatus char(1) DEFAULT 'Y', IsFor char(1), OfferId int, OfferType varchar(20), Prefix varchar(20)
)
GO

CREATE TABLE M_OfferProductType (
    OPId int NOT NULL PRIMARY KEY, OfferProductType varchar(50), ActiveStatus char(1) DEFAULT 'Y'
)
GO

-- Members, customers, coupons and pins

CREATE TABLE M_MemberMaster (
    FormNo int NOT NULL PRIMARY KEY, ActiveStatus char(1), Address1 varchar(250), City varchar(100),
    District varchar(100), IDNo varchar(50), IsPinPoint char(1), MemFirstName varchar(100),
    MemLastName varchar(100), Mobl varchar(50), PANNo varchar(50), Passw varchar(100), PinCode varchar(50),
    ShippingAddress varchar(250), StateCode int, KitId int DEFAULT 0, SponsorFormNo int DEFAULT 0
)
GO

CREATE TABLE MstDist (
    IDNo varchar(50), FormNo int, ActiveStatus char(1), MemName varchar(100), Passwd varchar(100),
    StateId varchar(20), Address1 varchar(250), City varchar(100), MobileNo varchar(50), KitId int DEFAULT 0
)
GO

CREATE TABLE MstState (
    StateId varchar(20), StateName varchar(100)
)
GO

CREATE TABLE M_CustomerMaster (
    CustID int NOT NULL PRIMARY KEY, CustCode varchar(30), CustName varchar(100), RegBy varchar(20),
    RegBillNo varchar(50), NewCustID varchar(20), SponserID varchar(20), SponserName varchar(100),
    ContactNo varchar(50), UserId int, CustAddress varchar(250), CustStateCode int,
    CustTIN varchar(100) DEFAULT '', IsJoin char(1) DEFAULT 'N'
)
GO

CREATE TABLE M_CouponSalesDetail (
    FSessId int, SessId int, FormNo int, Amount numeric(18,2), RefNo varchar(50), BillDate datetime,
    FCode varchar(30), FType varchar(20), Remarks varchar(500), AType varchar(20), UserId int, DSessId int,
    EntryType varchar(20), EType varchar(20)
)
GO

CREATE TABLE M_FormGeneration (
    ActiveStatus char(1), ChallanNo varchar(50), FCode varchar(30), FormNo int, GeneratedBy char(1),
    InvProdId varchar(20), IsIssued char(1), LastModified varchar(max), ProdId varchar(20),
    Remarks varchar(500), SoldBy varchar(20)
)
GO

CREATE TABLE TrnFormGeneration (
    FCode varchar(30), FormNo int, InvoiceNo varchar(50), RecTimeStamp datetime, Remarks varchar(500),
    SoldBy varchar(20)
)
GO

-- Stock: Im_CurrentStock holds one row per movement (+ in, - out); 04_triggers.sql posts bills, inwards and opening stock to it

CREATE TABLE Im_CurrentStock (
    FSessId int, SupplierCode varchar(30), RefNo varchar(50), StockDate datetime, FCode varchar(30),
    ProdId varchar(20), BatchCode varchar(30), Barcode varchar(30), Qty numeric(18,2), SType varchar(20),
    BType varchar(20), EntryBy varchar(20), StockFor varchar(50), UserId int, Version varchar(20),
    Remarks varchar(500), ActiveStatus char(1), BillType varchar(20), ProdType varchar(20)
)
GO

CREATE TABLE TrnStockJV (
    FSessId int, JNo int, JVNo varchar(50), StockDate datetime, SoldBy varchar(20), FCode varchar(30),
    PartyName varchar(100), RefNo varchar(50), ProdId varchar(20), ProductName varchar(100),
    BatchNo varchar(50), Barcode varchar(30), Qty numeric(18,2), JType varchar(20), Remarks varchar(500),
    UserId int, UserName varchar(100), Version varchar(20), ProdType varchar(20)
)
GO

-- Bills: the saves insert one row per bill line, header repeated; TrnBillMain/TrnBillDetails and
-- TrnEditBillMain/TrnEditBillDetails are views over them (02_views.sql)

CREATE TABLE TrnBillData (
    BillId int IDENTITY(1,1) PRIMARY KEY, FSessId int, SessId int, UserSBillNo int, UserBillNo varchar(50),
    SBillNo int, BillNo varchar(50), RefNo varchar(50), BillDate datetime, CType varchar(20),
    SoldBy varchar(20), BillBy varchar(20), FType varchar(20), FCode varchar(30), PartyName varchar(100),
    SupplierId varchar(20), ChDDNo varchar(50), ChDate datetime, ChAmt numeric(18,2), BankCode int,
    BankName varchar(100), FormNo int, TotalTaxAmount numeric(18,2), TotalSTaxAmount numeric(18,2),
    TotalDiscount numeric(18,2), TotalKitBvValue numeric(18,2), TotalBvValue numeric(18,2),
    TotalCVValue numeric(18,2), TotalPVValue numeric(18,2), TotalRPValue numeric(18,2),
    NetPayable numeric(18,2), TotalAmount numeric(18,2), RndOff numeric(18,2), CardAmount numeric(18,2),
    PayMode varchar(250), BvTransfer char(1), Remarks varchar(500), DispatchStatus char(1), LR varchar(50),
    LRDate datetime, TransporterName varchar(100), DispatchTo varchar(100), FreightType varchar(20),
    FreightAmt numeric(18,2), Series varchar(20), Scratch varchar(100), RefId varchar(20),
    RefName varchar(100), JType varchar(20), Unit numeric(18,2), BillTo varchar(100), PSessId int,
    BillFor varchar(20), DcNo varchar(50), IsReceive char(1), IsCredit char(1), BillType varchar(20),
    TotalDiscountAmt numeric(18,2), VDiscountAmt numeric(18,2), ReceiverID varchar(20),
    ReceiverName varchar(100), ReceiverMNo varchar(50), ReceiverIDProof varchar(100),
    TotalFPoint numeric(18,2), TotalQty numeric(18,2), CommssnAmt numeric(18,2), CashReward numeric(18,2),
    RecvAmount numeric(18,2), ReturnToCustAmt numeric(18,2), UserId int, UserName varchar(100),
    Version varchar(20), CashDiscPer numeric(18,2), CashDiscAmount numeric(18,2), PayPrefix varchar(20),
    DelvPlace varchar(100), PaymentDtl varchar(500), UId varchar(50), ProductId varchar(20),
    ProductName varchar(100), BatchNo varchar(50), Barcode varchar(30), Qty numeric(18,2), MRP numeric(18,2),
    DP numeric(18,2), Rate numeric(18,2), BV numeric(18,2), BVValue numeric(18,2), CV numeric(18,2),
    CVValue numeric(18,2), PV numeric(18,2), PVValue numeric(18,2), RP numeric(18,2), RPValue numeric(18,2),
    IsKitBV char(1), TaxType varchar(20), Tax numeric(18,2), TaxAmount numeric(18,2),
    DiscountPer numeric(18,2), Discount numeric(18,2), NetAmount numeric(18,2), DSeries varchar(20),
    DImported char(1), IMEINo varchar(50), BNo varchar(50), ItemType char(1), VDiscount numeric(18,2),
    VDiscountValue numeric(18,2), FPoint numeric(18,2), FPointValue numeric(18,2), ProdCommssn numeric(18,2),
    ProdCommssnAmt numeric(18,2), OfferUID int, IsKit char(1), ProdType varchar(20),
    CommRecvdPer numeric(18,2), CommRecvdAmt numeric(18,2), HSNCode varchar(30), UOM varchar(20),
    CGST numeric(18,2), CGSTAmount numeric(18,2), IGST numeric(18,2), IGSTAmount numeric(18,2),
    TotalCGSTAmount numeric(18,2), TotalIGSTAmount numeric(18,2), InvoiceType varchar(20), IsGSTR char(1),
    IDType varchar(20), DiscountAmt numeric(18,2), DP1 numeric(18,2), STNFormNo varchar(50), InTransit char(1),
    IsCommssnAsTDisc char(1), CommssnOn char(1), CourierId int, CourierName varchar(100),
    WalletType varchar(20), OrderNo varchar(50), OrderDate datetime, OrdQty numeric(18,2),
    RemQty numeric(18,2), OrderType varchar(20) DEFAULT '', CashBackEarned numeric(18,2), CashBackUsed numeric(18,2),
    CouponDiscAmt numeric(18,2), EPPAmt numeric(18,2), FPVoucherAmt numeric(18,2), VoucherAmt numeric(18,2),
    ActiveStatus char(1) DEFAULT 'Y', RecTimeStamp datetime DEFAULT GETDATE()
)
GO

CREATE TABLE TrnEditBillData (
    BillId int IDENTITY(1,1) PRIMARY KEY, IDType varchar(20), FSessId int, SessId int, UserSBillNo int,
    UserBillNo varchar(50), SBillNo int, BillNo varchar(50), RefNo varchar(50), BillDate datetime,
    CType varchar(20), SoldBy varchar(20), BillBy varchar(20), FType varchar(20), FCode varchar(30),
    PartyName varchar(100), SupplierId varchar(20), ChDDNo varchar(50), ChDate datetime, ChAmt numeric(18,2),
    BankCode int, BankName varchar(100), FormNo int, TotalTaxAmount numeric(18,2),
    TotalSTaxAmount numeric(18,2), TotalDiscount numeric(18,2), TotalKitBvValue numeric(18,2),
    TotalBvValue numeric(18,2), TotalCVValue numeric(18,2), TotalPVValue numeric(18,2),
    TotalRPValue numeric(18,2), NetPayable numeric(18,2), TotalAmount numeric(18,2), RndOff numeric(18,2),
    CardAmount numeric(18,2), PayMode varchar(250), BvTransfer char(1), Remarks varchar(500),
    DispatchStatus char(1), LR varchar(50), LRDate datetime, TransporterName varchar(100),
    DispatchTo varchar(100), FreightType varchar(20), FreightAmt numeric(18,2), Series varchar(20),
    Scratch varchar(100), RefId varchar(20), RefName varchar(100), JType varchar(20), Unit numeric(18,2),
    BillTo varchar(100), PSessId int, BillFor varchar(20), DcNo varchar(50), IsReceive char(1),
    IsCredit char(1), BillType varchar(20), TotalDiscountAmt numeric(18,2), VDiscountAmt numeric(18,2),
    ReceiverID varchar(20), ReceiverName varchar(100), ReceiverMNo varchar(50), ReceiverIDProof varchar(100),
    TotalFPoint numeric(18,2), TotalQty numeric(18,2), CommssnAmt numeric(18,2), CashReward numeric(18,2),
    RecvAmount numeric(18,2), ReturnToCustAmt numeric(18,2), UserId int, UserName varchar(100),
    Version varchar(20), CashDiscPer numeric(18,2), CashDiscAmount numeric(18,2), PayPrefix varchar(20),
    DelvPlace varchar(100), PaymentDtl varchar(500), UId varchar(50), ProductId varchar(20),
    ProductName varchar(100), BatchNo varchar(50), Barcode varchar(30), Qty numeric(18,2), MRP numeric(18,2),
    DP numeric(18,2), Rate numeric(18,2), BV numeric(18,2), BVValue numeric(18,2), CV numeric(18,2),
    CVValue numeric(18,2), PV numeric(18,2), PVValue numeric(18,2), RP numeric(18,2), RPValue numeric(18,2),
    IsKitBV char(1), TaxType varchar(20), Tax numeric(18,2), TaxAmount numeric(18,2),
    DiscountPer numeric(18,2), Discount numeric(18,2), NetAmount numeric(18,2), DSeries varchar(20),
    DImported char(1), IMEINo varchar(50), BNo varchar(50), ItemType char(1), VDiscount numeric(18,2),
    VDiscountValue numeric(18,2), FPoint numeric(18,2), FPointValue numeric(18,2), ProdCommssn numeric(18,2),
    ProdCommssnAmt numeric(18,2), DP1 numeric(18,2), OfferUID int, IsKit char(1), ProdType varchar(20),
    CommRecvdPer numeric(18,2), CommRecvdAmt numeric(18,2), IsCommssnAsTDisc char(1), CommssnOn char(1),
    VoucherAmt numeric(18,2), CouponDiscAmt numeric(18,2), EPPAmt numeric(18,2), HSNCode varchar(30),
    UOM varchar(20), CGST numeric(18,2), CGSTAmount numeric(18,2), IGST numeric(18,2),
    IGSTAmount numeric(18,2), TotalCGSTAmount numeric(18,2), TotalIGSTAmount numeric(18,2),
    InvoiceType varchar(20), CashBackEarned numeric(18,2), CashBackUsed numeric(18,2), WalletType varchar(20),
    IsGSTR char(1), BillToAdrs varchar(100), ShipToAdrs varchar(100), CourierId int, CourierName varchar(100),
    InTransit char(1), STNFormNo varchar(50), ActiveStatus char(1) DEFAULT 'Y',
    RecTimeStamp datetime DEFAULT GETDATE()
)
GO

CREATE TABLE TrnPayModeDetail (
    AId int IDENTITY(1,1), FSessId int, SBillNo varchar(500), BillNo varchar(500), SoldBy varchar(20),
    PayPrefix varchar(20), PayMode varchar(250), ChqDDNo varchar(50), ChqDDDate datetime, BankCode int,
    BankName varchar(100), Amount numeric(18,2), BillAmt numeric(18,2), Narration varchar(500), UserId int,
    UserName varchar(100), Version varchar(20), BillType varchar(20), AcNo varchar(50), IFSCode varchar(50),
    CardNo varchar(50), ActiveStatus char(1) DEFAULT 'Y', BillDate datetime DEFAULT GETDATE()
)
GO

CREATE TABLE TrnEditPayModeDetail (
    FSessId int, SBillNo int, BillNo varchar(50), SoldBy varchar(20), PayPrefix varchar(20),
    PayMode varchar(250), ChqDDNo varchar(50), ChqDDDate datetime, BankCode int, BankName varchar(100),
    Amount numeric(18,2), BillAmt numeric(18,2), Narration varchar(500), UserId int, UserName varchar(100),
    Version varchar(20), BillType varchar(20), AcNo varchar(50), IFSCode varchar(50), CardNo varchar(50),
    ActiveStatus char(1) DEFAULT 'Y'
)
GO

CREATE TABLE DeletedBillMain (
    ActiveStatus char(1), Amount numeric(18,2), BankName varchar(100), BillDate datetime, BillFor varchar(20),
    BillId int, BillNo varchar(50), BillType varchar(20), BVValue numeric(18,2), CardAmount numeric(18,2),
    CashDiscAmount numeric(18,2), CashDiscPer numeric(18,2), CashReward numeric(18,2), ChAmt numeric(18,2),
    ChDate datetime, ChDDNo varchar(50), CommssnAmt numeric(18,2), CourierName varchar(100),
    DelvPlace varchar(100), Discount numeric(18,2), DiscountAmt numeric(18,2), DispatchTo varchar(100),
    DocketNo varchar(50), FCode varchar(30), FormNo int, FreightAmt numeric(18,2), FreightType varchar(20),
    FSessId int, FType varchar(20), IsReceive char(1), LocName varchar(100), LR varchar(50), LRDate datetime,
    NetPayable numeric(18,2), OrderDate datetime, OrderNo varchar(50), OrderType varchar(20),
    PartyName varchar(100), PaymentDtl varchar(500), PayMode varchar(250), PinCode varchar(50),
    ReceiverMNo varchar(50), RefId varchar(20), RefName varchar(100), Remarks varchar(500),
    RndOff numeric(18,2), RPValue numeric(18,2), Series varchar(20), SoldBy varchar(20),
    STaxAmount numeric(18,2), STNFormNo varchar(50), TaxAmount numeric(18,2), TotalQty numeric(18,2),
    TransporterName varchar(100), UserBillNo varchar(50), UserName varchar(100)
)
GO

CREATE TABLE DeletedBillDetails (
    BatchNo varchar(50), BillDate datetime, BillFor varchar(20), BillId int, BillNo varchar(50),
    BV numeric(18,2), BVValue numeric(18,2), Discount numeric(18,2), DiscountPer numeric(18,2),
    FCode varchar(30), FormNo int, FSessId int, IsKit char(1), MRP numeric(18,2), NetAmount numeric(18,2),
    OrdQty numeric(18,2), ProdType varchar(20), ProductId varchar(20), ProductName varchar(100),
    Qty numeric(18,2), Rate numeric(18,2), RemQty numeric(18,2), RPValue numeric(18,2), SoldBy varchar(20),
    Tax numeric(18,2), TaxAmount numeric(18,2), TaxType varchar(20)
)
GO

-- Challans, goods inward (M_InwardMain/M_InwardDetail are views over M_InwardData), orders, dispatches, returns

CREATE TABLE TrnChallanMain (
    ChallanNo varchar(50), SCNo int, ChallanBy varchar(20), FType varchar(20), ChallanDate datetime,
    RefNo varchar(50), ChallanTo varchar(100), RndOff numeric(18,2), TotalAmount numeric(18,2),
    TaxAmount numeric(18,2), NetPayable numeric(18,2), ActiveStatus char(1), Remarks varchar(500), FSessId int,
    PartyName varchar(100), TotalQty numeric(18,2), ChallanFor varchar(20), UserId int, UserName varchar(100),
    Version varchar(20), Status varchar(20), PartyAdd varchar(250), ContactNo varchar(50)
)
GO

CREATE TABLE TrnChallanDetail (
    SCNo int, ChallanNo varchar(50), ChallanBy varchar(20), FType varchar(20), ChallanDate datetime,
    ProdId varchar(20), BatchNo varchar(50), ProductName varchar(100), Qty numeric(18,2), Rate numeric(18,2),
    Tax numeric(18,2), Amount numeric(18,2), TaxAmount numeric(18,2), Status varchar(20), MRP numeric(18,2),
    FSessId int, ChallanTo varchar(100), Version varchar(20), UserId int, IsKit char(1), ProdType varchar(20)
)
GO

CREATE TABLE M_InwardData (
    AId int IDENTITY(1,1) PRIMARY KEY, FSessId int, InwardBy varchar(20), InwardByName varchar(100), GrNo int,
    InwardNo varchar(50), SupplierCode varchar(30), SupplierName varchar(100), OrderDate datetime,
    DeliveryDate datetime, RecvDate datetime, RefNo varchar(50), ProdCode varchar(30), ProdName varchar(100),
    BatchNo varchar(50), Barcode varchar(30), Qty numeric(18,2), FreeQty numeric(18,2), PRate numeric(18,2),
    MRP numeric(18,2), DP numeric(18,2), TradeDiscount numeric(18,2), TradeAmount numeric(18,2),
    LotDiscount numeric(18,2), Amount numeric(18,2), Tax numeric(18,2), TaxAmt numeric(18,2),
    AValue numeric(18,2), AValueAmt numeric(18,2), DiscountAmt numeric(18,2), TotalAmt numeric(18,2),
    PStatus char(1), TotalAmount numeric(18,2), TotalTradeDiscount numeric(18,2),
    TotalLotDiscount numeric(18,2), TotalCashDiscount numeric(18,2), TotalQty numeric(18,2),
    TotalFreeQty numeric(18,2), TotalDiscount numeric(18,2), TotalTaxAmt numeric(18,2),
    TotalEAmt numeric(18,2), RndOff numeric(18,2), NetPayable numeric(18,2), Remarks varchar(500),
    ActiveStatus char(1), InwardFor varchar(20), InwardForName varchar(100), Status varchar(20), UserId int,
    UserName varchar(100), Version varchar(20), CashDiscPer numeric(18,2), OrdQty numeric(18,2),
    ShortQty numeric(18,2), DemQty numeric(18,2), ExpQty numeric(18,2), RemQty numeric(18,2),
    ShortAmt numeric(18,2), DemAmt numeric(18,2), ExpAmt numeric(18,2), TtlDedcAmt numeric(18,2),
    TotalOrdQty numeric(18,2), TotalShortQty numeric(18,2), TotalDemQty numeric(18,2),
    TotalExpQty numeric(18,2), TotalRemQty numeric(18,2), TotalShortAmt numeric(18,2),
    TotalDemAmt numeric(18,2), TotalExpAmt numeric(18,2), TotalDedcAmt numeric(18,2), OrderNo varchar(50),
    OrderBy varchar(20), CourierId int, CourierName varchar(100), TransId varchar(20), TransName varchar(100),
    LrNo varchar(50), LRDate datetime, FreightAmt numeric(18,2), OtherCharges numeric(18,2),
    TaxBase varchar(100), TaxType varchar(20), BType varchar(20), MfgDate datetime, ExpDate datetime,
    UId varchar(50), IsKit char(1), ProdType varchar(20), HSNCode varchar(30), UOM varchar(20),
    CGST numeric(18,2), CGSTAmount numeric(18,2), IGST numeric(18,2), IGSTAmount numeric(18,2),
    TotalCGSTAmount numeric(18,2), TotalIGSTAmount numeric(18,2), InvoiceType varchar(20), BV numeric(18,2),
    CV numeric(18,2), PV numeric(18,2), RP numeric(18,2), RecTimeStamp datetime DEFAULT GETDATE()
)
GO

CREATE TABLE TrnPurchaseOrderMain (
    ActiveStatus char(1), BankName varchar(100), ChqAmt numeric(18,2), ChqDate datetime, ChqNo varchar(50),
    FSessId int, OrderBy varchar(20), OrderDate datetime, OrderNo varchar(50), PartyCode varchar(30),
    PartyName varchar(100), PayMode varchar(250), RefNo varchar(50), Status varchar(20), SuppCode varchar(30),
    SuppName varchar(100), TotalAmount numeric(18,2), TotalDispQty numeric(18,2), TotalOrdQty numeric(18,2),
    TotalRemQty numeric(18,2)
)
GO

CREATE TABLE TrnPurchaseOrderDetail (
    Amount numeric(18,2), DP numeric(18,2), ExpDate datetime, FSessId int, MfgDate datetime, MRP numeric(18,2),
    OrderBy varchar(20), OrderNo varchar(50), PartyCode varchar(30), PRate numeric(18,2), ProdId varchar(20),
    ProductName varchar(100), Qty numeric(18,2), RemQty numeric(18,2), Status varchar(20)
)
GO

CREATE TABLE TrnPartyOrderMain (
    BankName varchar(100), BillDate datetime, BillNo varchar(50), ChAmt numeric(18,2), ChDate datetime,
    ChNo varchar(50), FSessId int, GroupId int, IsConfirm char(1), OrderBy varchar(20), OrderDate datetime,
    OrderNo varchar(50), OrderTo varchar(100), PartyName varchar(100), StateCode int, Status varchar(20),
    TotalAmount numeric(18,2), SOrderNo varchar(50)
)
GO

CREATE TABLE TrnPartyOrderDetail (
    CardStatus varchar(20), DiscPer numeric(18,2), DP numeric(18,2), IsKit char(1), MRP numeric(18,2),
    OfferUID int, OrderBy varchar(20), OrderNo varchar(50), ProdType varchar(20), ProductCode varchar(20),
    ProductName varchar(100), Qty numeric(18,2), Rate numeric(18,2), RemQty numeric(18,2), Status varchar(20),
    Tax numeric(18,2), TaxType varchar(20)
)
GO

CREATE TABLE TrnOrder (
    MemFirstName varchar(100), MemLastName varchar(100), OrderNo varchar(50), StateCode int
)
GO

CREATE TABLE TrnProductDispatchDetail (
    BankName varchar(100), BatchNo varchar(50), BillId int, BillNo varchar(50), BillType varchar(20),
    BV numeric(18,2), CourierName varchar(100), Discount numeric(18,2), DiscountPer numeric(18,2),
    DispatchDate datetime, DispatchQty numeric(18,2), DocketDate datetime, DocketNo varchar(50),
    EntryType varchar(20), FormNo int, FSessId int, IsKit char(1), LocName varchar(100), MRP numeric(18,2),
    NetAmount numeric(18,2), OrderDate datetime, OrderNo varchar(50), PinCode varchar(50),
    ProdType varchar(20), ProductId varchar(20), ProductName varchar(100), Qty numeric(18,2),
    Rate numeric(18,2), RemainingQty numeric(18,2), Remarks varchar(500), RPValue numeric(18,2),
    SoldBy varchar(20), Tax numeric(18,2), TaxAmount numeric(18,2), TaxType varchar(20),
    UserBillNo varchar(50), BillDate datetime, FCode varchar(30), BVValue numeric(18,2)
)
GO

CREATE TABLE DeletedProductDispatchDetail (
    BatchNo varchar(50), BillId int, BillNo varchar(50), BillType varchar(20), BV numeric(18,2),
    CourierName varchar(100), Discount numeric(18,2), DiscountPer numeric(18,2), DispatchQty numeric(18,2),
    DocketDate datetime, DocketNo varchar(50), FCode varchar(30), FormNo int, FSessId int, IsKit char(1),
    LocName varchar(100), MRP numeric(18,2), NetAmount numeric(18,2), OrderDate datetime, OrderNo varchar(50),
    PinCode varchar(50), ProdType varchar(20), ProductId varchar(20), ProductName varchar(100),
    Qty numeric(18,2), Rate numeric(18,2), RemainingQty numeric(18,2), Remarks varchar(500),
    RPValue numeric(18,2), SoldBy varchar(20), TaxAmount numeric(18,2), TaxType varchar(20),
    UserBillNo varchar(50), BankName varchar(100), BillDate datetime, BVValue numeric(18,2), Tax numeric(18,2)
)
GO

CREATE TABLE TrnSalesReturnMain (
    EntryBy varchar(20), FSessId int, OrderDate datetime, OrderNo varchar(50), Remarks varchar(500),
    ReturnBy varchar(20), ReturnByName varchar(100), ReturnDate datetime, RType varchar(20),
    SReturnNo varchar(50), SRNo int, Reason varchar(100)
)
GO

CREATE TABLE TrnSalesReturnDetail (
    Amount numeric(18,2), BV numeric(18,2), BVValue numeric(18,2), FSessId int, IsKit char(1),
    ProdId varchar(20), ProdType varchar(20), ProductName varchar(100), Rate numeric(18,2),
    ReturnQty numeric(18,2), RPValue numeric(18,2), SReturnNo varchar(50), SRId int, Tax numeric(18,2),
    TaxAmount numeric(18,2), TaxType varchar(20)
)
GO

-- Wallet

CREATE TABLE TrnVoucher (
    FSessId int, VoucherNo int, VoucherDate datetime, DepoCode varchar(30), DrTo varchar(30), CrTo varchar(30),
    Amount numeric(18,2), Narration varchar(500), RefNo varchar(50), BType varchar(20), AccDocNo varchar(50),
    AccDocType varchar(50), AccDocDate datetime, AccRemark varchar(100), AccParentKey varchar(100),
    ActiveStatus char(1), UserId int, UserName varchar(100), MACAdrs varchar(100), Version varchar(20),
    WalletAmount numeric(18,2), DrToNarration varchar(500), AccTransKey varchar(10)
)
GO

CREATE TABLE TrnPartyPaymentRequest (
    FSessId int, PSessId int, ReqNo int, ReqDate datetime, PartyCode varchar(30), PayPrefix varchar(20),
    PayMode varchar(250), BankCode int, BankName varchar(100), RefNo varchar(50), RefDate datetime,
    Amount numeric(18,2), Narration varchar(500), Status varchar(20), WalletType varchar(20), UserId int,
    UserName varchar(100), MACAdrs varchar(100), Version varchar(20), ApproveByUserId int, ApproveBy varchar(100),
    ApproveDate datetime, ApproveNarration varchar(500), ApproveMACAdrs varchar(100), ApproveRTS datetime, AccType varchar(10)
)
GO
