-- Stock postings. The stock checks read Im_CurrentStock (one row per movement: + in, - out, by party
-- FCode, product and batch), which the challan writes itself; bills, goods inward and the opening
-- stock of a new product reach it here, in the same statement as their own insert. Bills paid from a
-- party's wallet post its voucher here too (TrnVoucher, which V#PartyWiseWalletBalance reads).

-- A bill's lines leave the seller's stock.
CREATE TRIGGER TrnBillData_Stock ON TrnBillData AFTER INSERT AS
BEGIN
    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT FSessId,FCode,BillNo,BillDate,SoldBy,ProductId,BatchNo,Barcode,-Qty,'O','B',
        SoldBy,FCode,UserId,Version,'','Y',BillType,ProdType
    FROM inserted
END
GO

-- An edited bill (editable party and repurchase bills: UserBillNo is the bill's number, BillNo the
-- edit's own) replaces the bill: what the bill and its earlier edits still hold out of stock comes
-- back, then the edited lines leave.
CREATE TRIGGER TrnEditBillData_Stock ON TrnEditBillData AFTER INSERT AS
BEGIN
    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT i.FSessId,i.FCode,i.BillNo,i.BillDate,i.SoldBy,s.ProdId,s.BatchCode,s.Barcode,-SUM(s.Qty),'I','EB',
        i.SoldBy,i.FCode,i.UserId,i.Version,'','Y',i.BillType,s.ProdType
    FROM inserted AS i JOIN Im_CurrentStock AS s ON s.FCode=i.SoldBy AND s.FSessId=i.FSessId
        AND ((s.BType='B' AND s.RefNo IN (SELECT BillNo FROM TrnBillData WHERE SoldBy=i.SoldBy AND FSessId=i.FSessId AND UserBillNo=i.UserBillNo))
          OR (s.BType='EB' AND s.RefNo IN (SELECT BillNo FROM TrnEditBillData WHERE SoldBy=i.SoldBy AND FSessId=i.FSessId AND UserBillNo=i.UserBillNo)))
    WHERE i.BillId IN (SELECT MIN(BillId) FROM inserted GROUP BY SoldBy, FSessId, BillNo)
    GROUP BY i.FSessId,i.FCode,i.BillNo,i.BillDate,i.SoldBy,i.UserId,i.Version,i.BillType,s.ProdId,s.BatchCode,s.Barcode,s.ProdType
    HAVING SUM(s.Qty)<>0

    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT FSessId,FCode,BillNo,BillDate,SoldBy,ProductId,BatchNo,Barcode,-Qty,'O','EB',
        SoldBy,FCode,UserId,Version,'','Y',BillType,ProdType
    FROM inserted
END
GO

-- A party bill paid from the party's wallet (its pay-mode row W, which the bill forms insert before
-- the bill's lines) takes that amount from the wallet: a voucher from the buyer (FCode) to WD, as the
-- manual wallet deduction posts it, numbered as the wallet forms number theirs, in the wallet the bill
-- names (WalletType; the stockist order's bill names it only in its lines' ItemType). Members'
-- wallets are the bill forms' own rows.
CREATE TRIGGER TrnBillData_Wallet ON TrnBillData AFTER INSERT AS
BEGIN
    INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,BType,AccDocNo,
        AccDocType,AccDocDate,AccRemark,AccParentKey,ActiveStatus,UserId,UserName,MACAdrs,Version,WalletAmount,
        DrToNarration,AccTransKey)
    SELECT b.FSessId,(SELECT IsNull(Max(VoucherNo),0)+1 FROM TrnVoucher),b.BillDate,b.SoldBy,b.FCode,'WD',p.Amount,
        'Bill '+b.UserBillNo,b.UserBillNo,p.PayPrefix,b.BillNo,'Party Bill',b.BillDate,'',p.PayPrefix,'Y',b.UserId,
        b.UserName,b.UId,b.Version,p.Amount,'Bill '+b.UserBillNo,IsNull(b.WalletType,b.ItemType)
    FROM inserted AS b JOIN TrnPayModeDetail AS p ON p.FSessId=b.FSessId AND p.SoldBy=b.SoldBy AND p.BillNo=b.BillNo
        AND p.PayPrefix='W'
    WHERE b.BillId IN (SELECT MIN(BillId) FROM inserted GROUP BY SoldBy, FSessId, BillNo)
        AND b.FCode IN (SELECT PartyCode FROM M_LedgerMaster)
END
GO

-- An edited party bill replaces the bill's wallet payments: those of the bill and its earlier edits
-- are set inactive, and the edit's own (TrnEditPayModeDetail) are taken as above.
CREATE TRIGGER TrnEditBillData_Wallet ON TrnEditBillData AFTER INSERT AS
BEGIN
    UPDATE TrnVoucher SET ActiveStatus='N'
    WHERE AccDocType IN ('Party Bill','Editable Party Bill') AND EXISTS(SELECT 1 FROM inserted AS i
        WHERE i.SoldBy=TrnVoucher.DepoCode AND i.FSessId=TrnVoucher.FSessId AND i.UserBillNo=TrnVoucher.RefNo)

    INSERT INTO TrnVoucher(FSessId,VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,BType,AccDocNo,
        AccDocType,AccDocDate,AccRemark,AccParentKey,ActiveStatus,UserId,UserName,MACAdrs,Version,WalletAmount,
        DrToNarration,AccTransKey)
    SELECT b.FSessId,(SELECT IsNull(Max(VoucherNo),0)+1 FROM TrnVoucher),b.BillDate,b.SoldBy,b.FCode,'WD',p.Amount,
        'Bill '+b.UserBillNo,b.UserBillNo,p.PayPrefix,b.BillNo,'Editable Party Bill',b.BillDate,'',p.PayPrefix,'Y',
        b.UserId,b.UserName,b.UId,b.Version,p.Amount,'Bill '+b.UserBillNo,IsNull(b.WalletType,b.ItemType)
    FROM inserted AS b JOIN TrnEditPayModeDetail AS p ON p.SoldBy=b.SoldBy AND p.BillNo=b.BillNo AND p.PayPrefix='W'
    WHERE b.BillId IN (SELECT MIN(BillId) FROM inserted GROUP BY SoldBy, FSessId, BillNo)
        AND b.FCode IN (SELECT PartyCode FROM M_LedgerMaster)
END
GO

-- Goods inward (purchase invoice, purchase order receipt) come into the stock of the party it is for.
CREATE TRIGGER M_InwardData_Stock ON M_InwardData AFTER INSERT AS
BEGIN
    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT FSessId,SupplierCode,InwardNo,RecvDate,InwardFor,ProdCode,BatchNo,Barcode,Qty,'I','PI',
        InwardBy,InwardFor,UserId,Version,'','Y','PI',ProdType
    FROM inserted
END
GO

-- A purchase order's receipt (goods inward with the order's OrderNo and OrderBy) leaves the order what
-- remains of it, as the stockist order receive closes its order (P part, C complete): each received line
-- takes the receipt's RemQty and becomes C when nothing remains; the order adds the received Qty to
-- TotalDispQty, takes its lines' remaining quantity and becomes C once none of its lines is still P. The
-- purchase invoice, without an order number, matches no order.
CREATE TRIGGER M_InwardData_Order ON M_InwardData AFTER INSERT AS
BEGIN
    UPDATE TrnPurchaseOrderDetail SET RemQty=(SELECT MIN(i.RemQty) FROM inserted AS i
        WHERE i.OrderNo=TrnPurchaseOrderDetail.OrderNo AND i.OrderBy=TrnPurchaseOrderDetail.OrderBy
            AND i.FSessId=TrnPurchaseOrderDetail.FSessId AND i.ProdCode=TrnPurchaseOrderDetail.ProdId)
    WHERE Status='P' AND EXISTS(SELECT 1 FROM inserted AS i
        WHERE i.OrderNo=TrnPurchaseOrderDetail.OrderNo AND i.OrderBy=TrnPurchaseOrderDetail.OrderBy
            AND i.FSessId=TrnPurchaseOrderDetail.FSessId AND i.ProdCode=TrnPurchaseOrderDetail.ProdId)

    UPDATE TrnPurchaseOrderDetail SET Status='C'
    WHERE Status='P' AND RemQty<=0 AND EXISTS(SELECT 1 FROM inserted AS i
        WHERE i.OrderNo=TrnPurchaseOrderDetail.OrderNo AND i.OrderBy=TrnPurchaseOrderDetail.OrderBy
            AND i.FSessId=TrnPurchaseOrderDetail.FSessId AND i.ProdCode=TrnPurchaseOrderDetail.ProdId)

    UPDATE TrnPurchaseOrderMain SET
        TotalDispQty=IsNull(TotalDispQty,0)+(SELECT SUM(i.Qty) FROM inserted AS i WHERE i.OrderNo=TrnPurchaseOrderMain.OrderNo
            AND i.OrderBy=TrnPurchaseOrderMain.OrderBy AND i.FSessId=TrnPurchaseOrderMain.FSessId),
        TotalRemQty=(SELECT SUM(d.RemQty) FROM TrnPurchaseOrderDetail AS d WHERE d.OrderNo=TrnPurchaseOrderMain.OrderNo
            AND d.OrderBy=TrnPurchaseOrderMain.OrderBy AND d.FSessId=TrnPurchaseOrderMain.FSessId),
        Status=CASE WHEN EXISTS(SELECT 1 FROM TrnPurchaseOrderDetail AS d WHERE d.OrderNo=TrnPurchaseOrderMain.OrderNo
            AND d.OrderBy=TrnPurchaseOrderMain.OrderBy AND d.FSessId=TrnPurchaseOrderMain.FSessId AND d.Status='P')
            THEN 'P' ELSE 'C' END
    WHERE Status='P' AND EXISTS(SELECT 1 FROM inserted AS i WHERE i.OrderNo=TrnPurchaseOrderMain.OrderNo
        AND i.OrderBy=TrnPurchaseOrderMain.OrderBy AND i.FSessId=TrnPurchaseOrderMain.FSessId)
END
GO

-- The opening stock given with a new product.
CREATE TRIGGER TrnStockJV_Stock ON TrnStockJV AFTER INSERT AS
BEGIN
    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT FSessId,SoldBy,JVNo,StockDate,FCode,ProdId,BatchNo,Barcode,Qty,'I','JV',
        SoldBy,FCode,UserId,Version,Remarks,'Y','JV',ProdType
    FROM inserted
END
GO
