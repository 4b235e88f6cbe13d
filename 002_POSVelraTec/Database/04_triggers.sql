-- Stock postings. The stock checks read Im_CurrentStock (one row per movement: + in, - out, by party
-- FCode, product and batch), which the challan writes itself; bills, goods inward and the opening
-- stock of a new product reach it here, in the same statement as their own insert.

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

CREATE TRIGGER TrnEditBillData_Stock ON TrnEditBillData AFTER INSERT AS
BEGIN
    INSERT INTO Im_CurrentStock(FSessId,SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Barcode,Qty,SType,BType,
        EntryBy,StockFor,UserId,Version,Remarks,ActiveStatus,BillType,ProdType)
    SELECT FSessId,FCode,BillNo,BillDate,SoldBy,ProductId,BatchNo,Barcode,-Qty,'O','EB',
        SoldBy,FCode,UserId,Version,'','Y',BillType,ProdType
    FROM inserted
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
