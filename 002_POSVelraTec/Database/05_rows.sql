-- The fixed rows the program needs to start and to reach its jobs. Parties, products, stock and
-- bills are entered through the program.

-- Check_Latest_Version compares this with the program's own version.
INSERT INTO M_NewHOVersionInfo(VersionNo) VALUES('v25.01.001')
GO

-- The company; its SMS gateway is the web stand-in's (Send_Trans_Sms_Code fills <rqmbl> and <rqsms>),
-- and SMS stays off until Inv_M_ConfigMaster.IsSendSMS is 'Y'.
INSERT INTO M_CompanyMaster(CompName,CompTitle,CompAdd,CompRegOffAdd,CompPrefix,CompState,CompTinNo,CompCSTNo,
    CompPANNo,CompSTaxNo,CompHelpLineNo,CompJurisdiction,CompTerm,WebSite,WebSite1,TSMSUrl,TSMSUserNm,TSMSPwd,
    TSMSSenderID)
VALUES('VelraTec','POS VelraTec','Head Office','Head Office','VT',1,'','','','','','Subject to local jurisdiction.',
    'Goods once sold will not be taken back.','http://127.0.0.1:8090/','',
    'http://127.0.0.1:8090/SMS/?user=velra&pwd=velra&sender=VELRAT&mobile=<rqmbl>&msg=<rqsms>','velra','velra',
    'VELRAT')
GO

-- The current fiscal year (April to March); bill numbers carry its BillSeries.
INSERT INTO M_FiscalMaster(FSessId,FrmDate,ToDate,FSeries,BillSeries,StartBillNoFrom,StartPOFrom,StartPIFrom)
VALUES(1,'01-Apr-2026','31-Mar-2027','2026-2027','26-27',1,1,1)
GO

INSERT INTO Inv_M_ConfigMaster(BillPrefix,ChallanPrefix,PIPrefix,POrderPrefix,SOrderPrefix,PReturnPrefix,SReturnPrefix,
    POrderStartFrm,SOrderStartFrm,PReturnStartFrm,SReturnStartFrm,MinOrderAmt,SingleVoucherValue,MotherDepotCode,
    IsSendSMS,MinBillAmtForEPP,MinBillAmtForEWProduct,EPPDiscOnCatId,OnlyCashAllowOnCatId,EPPDiscRation,
    VoucherDiscRation,CashBackEarnOnCatId,CashBackEarnRatio,CashBackDiscRatio)
VALUES('TI','CH','PI','PO','SO','PR','SR',1,1,1,1,0,0,'WR','N',0,0,'','',0,0,'',0,0)
GO

-- The party groups the code names by number (Set_GroupData): GLevel orders the stock-holding ones.
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(0,'Head Office','HO',0,'Y','N','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(1,'Depot','DP',1,'Y','Y','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(2,'Branch','BR',2,'Y','Y','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(3,'Stockist','ST',3,'Y','Y','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(5,'Supplier','SU',-1,'N','N','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(6,'Distributor','M',-1,'N','N','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(7,'Store','SR',4,'Y','Y','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(9,'Others','OT',-1,'N','N','N','N',0,1,1,1,'Y')
INSERT INTO M_GroupMaster(GroupId,GroupName,Prefix,GLevel,InvLogin,AllowSTN,MngStkKitWs,BillToChildPartyOnly,CommissionToParent,BillStartFrm,ChallanStartFrm,PIStartFrm,ActiveStatus) VALUES(21,'Transporter','TR',-1,'N','N','N','N',0,1,1,1,'Y')
GO

-- The head office's state and city, which its party row names.
INSERT INTO M_StateDivMaster(StateCode,StateName,WebStateId,Remarks,ActiveStatus) VALUES(1,'Maharashtra',1,'','Y')
GO
INSERT INTO M_CityStateMaster(CityCode,CityName,StateCode,PinCode,Remarks,ActiveStatus) VALUES(1,'Mumbai',1,'400001','','Y')
GO

-- The head office (SoldBy 'WR') as the selling party its users log in for.
INSERT INTO M_LedgerMaster(PartyCode,PartyName,UserPartyCode,PCode,GroupId,PGroupID,ParentPartyCode,Address1,Address2,
    CityCode,CityName,PinCode,StateCode,PhoneNo,MobileNo,E_MailAdd,TinNo,CSTNo,PANNo,NewFld1,GSTIN,GSTRegType,
    GSTINPartyCode,PartyIdNo,PartyOwnIdNo,PartyFormNo,PartyOwnFormNo,AllowSTN,AllowBillType,POSBillHeader,ActiveStatus)
VALUES('WR','VelraTec Head Office','WR',1,0,0,'','Head Office','',1,'Mumbai','400001',1,'','','','','','','','',
    'R','WR','','','0','0','N','A','VelraTec','Y')
GO

-- The head-office user (password admin123), an administrator.
INSERT INTO Inv_M_UserMaster(UserId,UserName,Passw,GroupID,BranchCode,IsAdmin,LoginStatus,Remarks,ActiveStatus)
VALUES(1,'admin','admin123',0,'WR','Y','N','','Y')
GO

-- The forms only the database menu opens (MasteRMenus): each under the top menu item named by MenuGroup.
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(1,'Repurchase Bill','FrmRepurchaseBill','Billing',1,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(2,'Editable Repurchase Bill','FrmEditableRepurchaseBill','Billing',2,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(3,'Customer Bill','FrmCustomerBill','Billing',3,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(4,'Party Bill','FrmPartyBill','Billing',4,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(5,'Editable Party Bill','FrmEditablePartyBill','Billing',5,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(6,'Discount Bill','FrmDiscountBill','Billing',6,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(7,'Delivery Challan','FrmChallan','Stock',7,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(8,'Sales Return','frmSalesReturn','Stock',8,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(9,'Purchase Invoice','FrmPI','Stock',9,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(10,'Purchase Order Receive','FrmPurchaseOrderRecv','Stock',10,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(11,'Stockist Order Receive','FrmStockiestOrderRecv','Stock',11,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(12,'Product Request Detail','FrmViewProductRequestDetail','Reports',12,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(13,'Payment Request','FrmPaymentRequest','Wallet',13,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(14,'Manual Wallet Deduction','FrmManualWalletDeduction','Wallet',14,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(15,'Modify Offer','FrmModifyOffer','Utility',15,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(16,'Theme','FrmTheme','Utility',16,'Y')
INSERT INTO Inv_M_MenuMaster(MenuId,MenuName,FormName,MenuGroup,SeqNo,ActiveStatus) VALUES(17,'Log Out','FrmExit','Utility',17,'Y')
GO

INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,1,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,2,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,3,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,4,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,5,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,6,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,7,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,8,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,9,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,10,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,11,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,12,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,13,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,14,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,15,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,16,'Y')
INSERT INTO Inv_M_UserPermissionMaster(UserId,MenuId,ActiveStatus) VALUES(1,17,'Y')
GO

-- Search types of the MDI's search panel (Inv_M_SearchTypeMaster: ColumnName of the form's master
-- table, ClmType N for numbers, S for text) and of the product request screen (M_SearchTypeMaster).
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Product Name','ProductName','S',0,'FrmProductMaster,FrmTaxMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Product Code','ProdId','S',0,'FrmProductMaster,FrmTaxMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Party Name','PartyName','S',0,'FrmPartyMaster,FrmSupplierMaster,FrmTransportMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Party Code','PartyCode','S',0,'FrmPartyMaster,FrmSupplierMaster,FrmTransportMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('State Name','StateName','S',0,'FrmStateMaster,FrmTaxMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('City Name','CityName','S',0,'FrmCityMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Bank Name','BankName','S',0,'FrmBankMaster,FrmCompBankersMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Branch Name','BranchName','S',0,'FrmCompBankersMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Category Name','CatName','S',0,'FrmCategoryMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Sub Category Name','SubCatName','S',0,'FrmSubCategoryMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Tax Type','TaxType','S',0,'FrmTaxCategoryMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('User Name','UserName','S',0,'FrmUserMaster,FrmUserPermissionMaster','Y')
GO

INSERT INTO M_SearchTypeMaster(SearchType,ColumnName,ShowOn,ActiveStatus) VALUES('Bill Date','SearchingDate','FrmViewProductRequestDetail','Y')
INSERT INTO M_SearchTypeMaster(SearchType,ColumnName,ShowOn,ActiveStatus) VALUES('Bill No.','BillNo','FrmViewProductRequestDetail','Y')
INSERT INTO M_SearchTypeMaster(SearchType,ColumnName,ShowOn,ActiveStatus) VALUES('ID No.','IDNo','FrmViewProductRequestDetail','Y')
INSERT INTO M_SearchTypeMaster(SearchType,ColumnName,ShowOn,ActiveStatus) VALUES('Dispatch Date','DispatchDate','FrmViewProductRequestDetail','Y')
GO

-- Pay modes (the bills' card list takes CC and DB, the payment request those marked IsForPayReq) and
-- GST registration types (R: regular, taxed invoices).
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(1,'Cash','C','Y','Y')
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(2,'Bank Deposit','BD','Y','Y')
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(3,'Cheque','Q','Y','Y')
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(4,'Demand Draft','D','Y','Y')
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(5,'Credit Card','CC','N','Y')
INSERT INTO M_PayModeMaster(PId,PayMode,Prefix,IsForPayReq,ActiveStatus) VALUES(6,'Debit Card','DB','N','Y')
GO

INSERT INTO M_GSTRegTypeMaster(Prefix,RegType,ActiveStatus) VALUES('R','Regular','Y')
INSERT INTO M_GSTRegTypeMaster(Prefix,RegType,ActiveStatus) VALUES('C','Composition','Y')
INSERT INTO M_GSTRegTypeMaster(Prefix,RegType,ActiveStatus) VALUES('U','Unregistered','Y')
GO

-- barcode master: its search types (the MDI lists M_BarcodeMaster's rows; the list report reads
-- Barcode and BCode as d.Barcode and d.BCode).
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Product Name','ProductName','S',0,'FrmBarcodeMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Barcode','Barcode','S',0,'FrmBarcodeMaster','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Barcode No.','BCode','N',0,'FrmBarcodeMaster','Y')
GO

-- GST tax type: the product master lists the types whose Prefix starts with G, each with
-- the rate of every tax category (FrmTaxCategoryMaster) given the same prefix.
INSERT INTO M_TaxTypeMaster(Prefix,TaxType,ActiveStatus) VALUES('G','GST','Y')
GO

-- modify offer: its search types (the MDI lists the offers' parent rows, M_NewOfferMaster, by UId).
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Product Name','ProductName','S',0,'FrmModifyOffer','Y')
INSERT INTO Inv_M_SearchTypeMaster(SearchType,ColumnName,ClmType,MethodId,ShowOn,ActiveStatus) VALUES('Unique ID No','UId','N',0,'FrmModifyOffer','Y')
GO
