-- Views of the POS database. The bill and inward saves insert one row per line with the header
-- repeated (TrnBillData, TrnEditBillData, M_InwardData); the main views give one row per document
-- (its first line's identity as BillId / AId) with the header totals under the names the readers use,
-- the detail views one row per line (BillId: the line's identity).

CREATE VIEW TrnBillMain AS
SELECT BillId, FSessId, SessId, UserSBillNo, UserBillNo, SBillNo, BillNo, RefNo, BillDate, CType, SoldBy, BillBy,
    FType, FCode, PartyName, SupplierId, ChDDNo, ChDate, ChAmt, BankCode, BankName, FormNo,
    TotalTaxAmount AS TaxAmount, TotalSTaxAmount AS STaxAmount, TotalDiscount AS Discount, TotalKitBvValue,
    TotalBvValue AS BVValue, TotalCVValue AS CVValue, TotalPVValue AS PVValue, TotalRPValue AS RPValue,
    NetPayable, TotalAmount AS Amount, RndOff, CardAmount, PayMode, BvTransfer, Remarks, DispatchStatus, LR, LRDate,
    TransporterName, DispatchTo, FreightType, FreightAmt, Series, Scratch, RefId, RefName, JType, Unit, BillTo,
    PSessId, BillFor, DcNo, IsReceive, IsCredit, BillType, TotalDiscountAmt AS DiscountAmt, VDiscountAmt,
    ReceiverID, ReceiverName, ReceiverMNo, ReceiverIDProof, TotalFPoint, TotalQty, CommssnAmt, CashReward,
    RecvAmount, ReturnToCustAmt, UserId, UserName, Version, CashDiscPer, CashDiscAmount, PayPrefix, DelvPlace,
    PaymentDtl, UId, IDType, STNFormNo, InTransit, CourierId, CourierName, TotalCGSTAmount AS CGSTAmount,
    TotalIGSTAmount AS IGSTAmount, InvoiceType, IsGSTR, WalletType, OrderNo, OrderDate, OrderType, CashBackEarned,
    CashBackUsed, CouponDiscAmt, EPPAmt, FPVoucherAmt, VoucherAmt, ActiveStatus, RecTimeStamp,
    '' AS BranchName, '' AS DocketNo, 0 AS GrNo, '' AS LocName, '' AS PinCode, CAST(NULL AS datetime) AS StkRecvDate
FROM TrnBillData
WHERE BillId IN (SELECT MIN(BillId) FROM TrnBillData GROUP BY SoldBy, FSessId, BillNo)
GO

CREATE VIEW TrnBillDetails AS
SELECT BillId, FSessId, BillNo, UserBillNo, BillDate, SoldBy, FCode, FormNo, BillFor, Series, ProductId, ProductName,
    BatchNo, Barcode, Qty, MRP, DP, DP1, Rate, BV, BVValue, CV, CVValue, PV, PVValue, RP, RPValue, IsKitBV, TaxType,
    Tax, TaxAmount, DiscountPer, Discount, NetAmount, ItemType, VDiscount, VDiscountValue, FPoint, FPointValue,
    ProdCommssn, ProdCommssnAmt, OfferUID, IsKit, ProdType, CommRecvdPer, CommRecvdAmt, IsCommssnAsTDisc,
    CommssnOn, HSNCode, UOM, CGST, CGSTAmount, IGST, IGSTAmount, OrdQty, RemQty, '' AS OrdStatus
FROM TrnBillData
GO

CREATE VIEW TrnEditBillMain AS
SELECT BillId, IDType, FSessId, SessId, UserSBillNo, UserBillNo, SBillNo, BillNo, RefNo, BillDate, CType, SoldBy,
    BillBy, FType, FCode, PartyName, SupplierId, ChDDNo, ChDate, ChAmt, BankCode, BankName, FormNo,
    TotalTaxAmount AS TaxAmount, TotalSTaxAmount AS STaxAmount, TotalDiscount AS Discount,
    TotalBvValue AS BVValue, TotalCVValue AS CVValue, TotalPVValue AS PVValue, TotalRPValue AS RPValue,
    NetPayable, TotalAmount AS Amount, RndOff, CardAmount, PayMode, BvTransfer, Remarks, BillFor, DcNo, IsReceive,
    BillType, TotalDiscountAmt AS DiscountAmt, TotalQty, CommssnAmt, RecvAmount, ReturnToCustAmt, UserId,
    UserName, Version, CashDiscPer, CashDiscAmount, PayPrefix, DelvPlace, PaymentDtl, UId,
    TotalCGSTAmount AS CGSTAmount, TotalIGSTAmount AS IGSTAmount, InvoiceType, IsGSTR, WalletType, VoucherAmt,
    CouponDiscAmt, EPPAmt, CashBackEarned, CashBackUsed, BillToAdrs, ShipToAdrs, CourierId, CourierName,
    STNFormNo, InTransit, ActiveStatus, RecTimeStamp
FROM TrnEditBillData
WHERE BillId IN (SELECT MIN(BillId) FROM TrnEditBillData GROUP BY SoldBy, FSessId, BillNo)
GO

CREATE VIEW TrnEditBillDetails AS
SELECT BillId, FSessId, BillNo, UserBillNo, BillDate, SoldBy, FCode, FormNo, ProductId, ProductName, BatchNo,
    Barcode, Qty, MRP, DP, DP1, Rate, BV, BVValue, CV, CVValue, PV, PVValue, RP, RPValue, IsKitBV, TaxType, Tax,
    TaxAmount, DiscountPer, Discount, NetAmount, OfferUID, IsKit, ProdType, HSNCode, UOM, CGST, CGSTAmount, IGST,
    IGSTAmount
FROM TrnEditBillData
GO

CREATE VIEW M_InwardMain AS
SELECT AId, FSessId, InwardBy, InwardByName, GrNo, InwardNo, SupplierCode, SupplierName, OrderDate, DeliveryDate,
    RecvDate, RefNo, TotalAmount AS TotalAmt, TotalTradeDiscount, TotalLotDiscount, TotalCashDiscount, TotalQty,
    TotalFreeQty, TotalDiscount, TotalTaxAmt, TotalEAmt, RndOff, NetPayable, Remarks, ActiveStatus, InwardFor,
    InwardForName, Status, UserId, UserName, Version, CashDiscPer, TotalOrdQty, TotalShortQty, TotalDemQty,
    TotalExpQty, TotalRemQty, TotalShortAmt, TotalDemAmt, TotalExpAmt, TotalDedcAmt, OrderNo, OrderBy, CourierId,
    CourierName, TransId, TransName, LrNo, LRDate, FreightAmt, OtherCharges, TaxBase,
    TotalCGSTAmount AS CGSTAmount, TotalIGSTAmount AS IGSTAmount, InvoiceType, UId, RecTimeStamp
FROM M_InwardData
WHERE AId IN (SELECT MIN(AId) FROM M_InwardData GROUP BY InwardBy, FSessId, InwardNo)
GO

CREATE VIEW M_InwardDetail AS
SELECT AId, FSessId, InwardNo, InwardNo AS BillNo, InwardBy, GrNo, RecvDate, SupplierCode, ProdCode, ProdName,
    BatchNo, Barcode, Qty, FreeQty, PRate, PRate AS SaleRate, MRP, DP, TradeDiscount, TradeAmount, LotDiscount,
    Amount, Amount AS NetAmount, Tax, TaxAmt, TaxAmt AS TaxAmount, AValue, AValueAmt, DiscountAmt, TotalAmt,
    PStatus, TaxType, BType, MfgDate, ExpDate, IsKit, ProdType, HSNCode, UOM, CGST, CGSTAmount, IGST, IGSTAmount,
    BV, CV, PV, RP, OrdQty, ShortQty, DemQty, ExpQty, RemQty, ShortAmt, DemAmt, ExpAmt, TtlDedcAmt
FROM M_InwardData
GO

-- Stock of each party by product and batch, from the stock movements.
CREATE VIEW V#CurrentStockDetailNotForStockist AS
SELECT FCode AS PartyCode, ProdId, BatchCode, SUM(Qty) AS Qty, SUM(Qty) AS TotalQty
FROM Im_CurrentStock
GROUP BY FCode, ProdId, BatchCode
GO

-- Wallet balances from the vouchers: credited to CrTo, debited from DrTo; the wallet type is in
-- AccTransKey and the PV wallet is the one whose AccParentKey is 'P'.
CREATE VIEW V#PartyWiseWalletBalance AS
SELECT PartyCode, WalletType, SUM(Amount) AS Balance
FROM (SELECT CrTo AS PartyCode, AccTransKey AS WalletType, Amount FROM TrnVoucher
      WHERE ActiveStatus='Y' AND IsNull(AccParentKey,'')<>'P'
      UNION ALL
      SELECT DrTo, AccTransKey, -Amount FROM TrnVoucher WHERE ActiveStatus='Y' AND IsNull(AccParentKey,'')<>'P') AS a
GROUP BY PartyCode, WalletType
GO

CREATE VIEW V#PartyWisePVWalletBalance AS
SELECT PartyCode, SUM(Amount) AS Balance
FROM (SELECT CrTo AS PartyCode, Amount FROM TrnVoucher WHERE ActiveStatus='Y' AND AccParentKey='P'
      UNION ALL
      SELECT DrTo, -Amount FROM TrnVoucher WHERE ActiveStatus='Y' AND AccParentKey='P') AS a
GROUP BY PartyCode
GO

-- Parties with their state and group, as the invoices and the party lists print them.
CREATE VIEW V#PartyDetail AS
SELECT a.PartyCode, a.PartyName, a.GroupId, IsNull(c.GroupName,'') AS GroupName, a.Address1, a.Address2, a.Tehsil,
    IsNull(d.CityName,a.CityName) AS CityName, a.PinCode, a.StateCode, IsNull(b.StateName,'') AS StateName, a.PhoneNo, a.MobileNo,
    a.ContactPerson, a.E_MailAdd AS EMailAdd, a.GSTIN, a.GSTINPartyCode, a.GSTRegDate, a.GSTRegType AS RegType,
    a.PANNo, a.NewFld1, a.OnWebSite, a.Remarks,
    Case When a.ActiveStatus='Y' Then 'Active' Else 'Deactive' End AS Status,
    IsNull(a.Address1,'') + ', ' + IsNull(d.CityName,IsNull(a.CityName,'')) + ' - ' + IsNull(a.PinCode,'') AS FullAddress
FROM M_LedgerMaster AS a LEFT JOIN M_StateDivMaster AS b ON a.StateCode=b.StateCode
    LEFT JOIN M_GroupMaster AS c ON a.GroupId=c.GroupId LEFT JOIN M_CityStateMaster AS d ON a.CityCode=d.CityCode
GO

-- Transporters: the parties of group 21.
CREATE VIEW V#TransportDetail AS
SELECT * FROM V#PartyDetail WHERE GroupId=21
GO

-- The members the bill forms bill: they take them from MstDist (ModuleFun's member lookups).
CREATE VIEW V#MemberDetail AS
SELECT FormNo, IDNo, MemName AS MemFirstName, '' AS MemLastName, CAST(StateId AS int) AS StateCode, MobileNo AS Mobl,
    KitId, ActiveStatus, IsNull(Address1,'') + ', ' + IsNull(City,'') AS FullAddress
FROM MstDist
GO

CREATE VIEW V#CustomerDetail AS
SELECT CustID, CustCode, CustName, ContactNo, CustStateCode, CustAddress AS FullAddress
FROM M_CustomerMaster
GO

-- Pick lists: the dispatch lines, one pick list per dispatch bill.
CREATE VIEW V#PrintPickList AS
SELECT BillId AS AId, FSessId, BillNo AS PLNo, DispatchDate AS PLDate, OrderNo, OrderDate, SoldBy, FormNo,
    ProductId, ProductName, BatchNo, Qty AS OrdQty, DispatchQty AS DispQty, Rate, NetAmount
FROM TrnProductDispatchDetail
GO

-- Bill lines to be dispatched, with who they are for and whether they went out; the other columns
-- are those FrmViewProductRequestDetail's grid shows (the dispatched quantity and courier from the
-- dispatch lines).
CREATE VIEW V#ViewProductRequestDetail AS
SELECT a.BillNo, a.BillDate, a.SoldBy, a.FCode AS IDNo, a.PartyName, a.UserBillNo, a.ProductId, a.ProductName, a.Qty, a.Rate, a.NetAmount,
    a.ChDDNo, a.BillType AS EntryType, IsNull(a.IDType,'P') AS IDType,
    Case IsNull(a.IDType,'P') When 'D' Then 'Distributor' When 'C' Then 'Customer' Else 'Party' End AS DispFor,
    IsNull(a.DispatchStatus,'N') AS DispatchStatus,
    Case When a.DispatchStatus='Y' Then 'Dispatched' Else 'Not Dispatched' End AS IsDispatch,
    a.OrderNo, a.OrderDate, a.FormNo, a.FCode, a.PartyName AS MemberName, a.Qty AS ReqQty,
    IsNull(d.DispatchQty,0) AS DispatchQty, a.Qty-IsNull(d.DispatchQty,0) AS RemainingQty, a.PV, a.PVValue AS TotalPV,
    a.ChDate, a.ChAmt, a.BankName, '' AS BranchName, a.Tax, a.TaxAmount AS TaxAmt, a.Qty*a.Rate AS Amount,
    IsNull(d.CourierName,a.CourierName) AS CourierName, d.DocketNo, d.DocketDate
FROM TrnBillData AS a
LEFT JOIN (SELECT BillNo, ProductId, SUM(DispatchQty) AS DispatchQty, MAX(CourierName) AS CourierName, MAX(DocketNo) AS DocketNo,
    MAX(DocketDate) AS DocketDate FROM TrnProductDispatchDetail GROUP BY BillNo, ProductId) AS d ON d.BillNo=a.BillNo AND d.ProductId=a.ProductId
GO
