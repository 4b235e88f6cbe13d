-- Stored procedures the program calls.

-- The seller's stock value (quantity x DP) must stay at or above the minimum set on its ledger row
-- (MinStockValue, 0 = none): 'B' checks it after a bill of @BillingAmount, 'L' at login.
-- Answers one row: Status 'F' with the message Msg when it does not, else 'T'.
CREATE PROCEDURE usp_CheckMinStockValue @PartyCode varchar(30), @BillingAmount numeric(18,2), @CheckFor char(1)
AS
BEGIN
    DECLARE @MinValue numeric(18,2)
    DECLARE @StockValue numeric(18,2)
    SELECT @MinValue = IsNull(MinStockValue,0) FROM M_LedgerMaster WHERE PartyCode=@PartyCode
    SELECT @StockValue = IsNull(SUM(a.Qty * b.DP),0) FROM Im_CurrentStock AS a, M_ProductMaster AS b
        WHERE a.ProdId=b.ProdId AND a.FCode=@PartyCode
    IF IsNull(@MinValue,0) > 0 AND @StockValue - @BillingAmount < @MinValue
        SELECT 'F' AS Status, 'Stock value of ' + @PartyCode + ' would be ' + Cast(@StockValue - @BillingAmount as Varchar)
            + ', the minimum is ' + Cast(@MinValue as Varchar) + '.' AS Msg
    ELSE
        SELECT 'T' AS Status, '' AS Msg
END
GO

-- Registers a customer billed at DP as a member under the selling party's member (@SponsorFormNo).
-- Answers 'message;flag': flag Y when the message is to be sent to the customer by SMS.
CREATE PROCEDURE Customer_Joining @SponsorFormNo int, @Name varchar(100), @Address varchar(250), @StateCode int,
    @MobileNo varchar(50), @EMail varchar(250), @SoldBy varchar(30)
AS
BEGIN
    DECLARE @FormNo int
    DECLARE @IDNo varchar(50)
    SELECT @FormNo = FormNo FROM M_MemberMaster WHERE Mobl=@MobileNo
    IF @FormNo IS NOT NULL
        SELECT 'Mobile No. ' + @MobileNo + ' is already registered.;N'
    ELSE
    BEGIN
        SELECT @FormNo = IsNull(MAX(FormNo),0) + 1 FROM M_MemberMaster
        SET @IDNo = Cast(@FormNo as Varchar)
        INSERT INTO M_MemberMaster(FormNo,IDNo,MemFirstName,MemLastName,Address1,City,District,StateCode,PinCode,Mobl,
            PANNo,Passw,ShippingAddress,IsPinPoint,KitId,SponsorFormNo,ActiveStatus)
        VALUES(@FormNo,@IDNo,@Name,'',@Address,'','',@StateCode,'',@MobileNo,'','','','N',0,@SponsorFormNo,'Y')
        SELECT 'Dear ' + @Name + ', welcome! Your ID No. is ' + @IDNo + '.;Y'
    END
END
GO

-- Sets the PV of a product and of all its batches. Answers 'message;T', or 'message;F'.
CREATE PROCEDURE Update_ProductBatchPV @ProdId varchar(20), @PV numeric(18,2), @UserId int
AS
BEGIN
    DECLARE @Cnt int
    SELECT @Cnt = COUNT(*) FROM M_ProductMaster WHERE ProdId=@ProdId
    IF @Cnt = 0
        SELECT 'Product ' + @ProdId + ' Not Found.;F'
    ELSE
    BEGIN
        UPDATE M_ProductMaster SET PV=@PV, UserId=@UserId WHERE ProdId=@ProdId
        UPDATE M_BarcodeMaster SET Val2=@PV, UserId=@UserId WHERE ProdId=@ProdId
        SELECT 'PV Updated Against All Batches of ' + @ProdId + '.;T'
    END
END
GO

-- Saves the products of a CSV upload. @Products is a SELECT ... UNION ALL SELECT ... of rows
-- (ProdId, name, MRP, cost price, DP, BV, CV, PV, company, opening batch, its expiry and receipt dates,
-- type, tax, rack, conversion, user). Products whose code exists are left out and listed in the
-- answer; else the answer is 'All Product(s) Uploaded'. New products get their opening batch.
CREATE PROCEDURE USP_SaveMultiProduct @Products varchar(max)
AS
BEGIN
    DECLARE @Rows varchar(max)
    DECLARE @Sql varchar(max)
    SET @Rows = ' FROM (' + @Products + ') AS u (ProdId,ProductName,MRP,PurchaseRate,DP,BV,CV,PV,Company,BatchNo,'
        + 'ExpDate,RecvDate,ProductType,TaxType,RackNo,Conversion,UserId)'
    SET @Sql = 'SELECT IsNull(STUFF((SELECT '','' + u.ProdId' + @Rows
        + ' WHERE u.ProdId IN (SELECT ProdId FROM M_ProductMaster) FOR XML PATH('''')),1,1,''''),'
        + '''All Product(s) Uploaded'') AS Msg'
    EXEC (@Sql)
    SET @Sql = 'INSERT INTO M_BarcodeMaster(GenerateBy,GenerateDate,ProdId,BatchNo,Barcode,PRate,MRP,DP,MfgDate,ExpDate,'
        + 'IsExpired,Val1,Val2,CV,Remarks,ActiveStatus,UserId)'
        + ' SELECT ''UPLOAD'',GETDATE(),u.ProdId,u.BatchNo,u.ProdId,Cast(u.PurchaseRate as numeric(18,2)),'
        + 'Cast(u.MRP as numeric(18,2)),Cast(u.DP as numeric(18,2)),Cast(u.RecvDate as datetime),'
        + 'Cast(u.ExpDate as datetime),''N'',Cast(u.BV as numeric(18,2)),Cast(u.PV as numeric(18,2)),'
        + 'Cast(u.CV as numeric(18,2)),''Uploaded From CSV.'',''Y'',Cast(u.UserId as int)' + @Rows
        + ' WHERE u.BatchNo<>'''' AND u.ProdId NOT IN (SELECT ProdId FROM M_ProductMaster)'
    EXEC (@Sql)
    SET @Sql = 'INSERT INTO M_ProductMaster(ProdId,ProductName,MRP,PurchaseRate,DP,BV,CV,PV,Company,BatchNo,ExpDate,'
        + 'MfgDate,ProductType,TaxType,UserId,ActiveStatus)'
        + ' SELECT u.ProdId,u.ProductName,Cast(u.MRP as numeric(18,2)),Cast(u.PurchaseRate as numeric(18,2)),'
        + 'Cast(u.DP as numeric(18,2)),Cast(u.BV as numeric(18,2)),Cast(u.CV as numeric(18,2)),'
        + 'Cast(u.PV as numeric(18,2)),u.Company,u.BatchNo,Cast(u.ExpDate as datetime),Cast(u.RecvDate as datetime),'
        + 'Cast(u.ProductType as varchar(20)),u.TaxType,Cast(u.UserId as int),''Y''' + @Rows
        + ' WHERE u.ProdId NOT IN (SELECT ProdId FROM M_ProductMaster)'
    EXEC (@Sql)
END
GO
