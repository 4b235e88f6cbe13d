''' <summary>
''' Column numbers of FrmPartyBill's GridData for the lines an offer adds (Load_OfferSubProd).
''' They are the same columns FrmEditablePartyBill fills by number, and OfferUId is
''' FrmPartyBill.ClmNo_OfferUID.
''' </summary>
Public Enum FlexGridClmNo
    SubProdId = 1
    SubProdName = 2
    SubProdMRP = 3
    SubProdBatchNo = 6
    SubProdBarcode = 7
    SubProdAvl = 9
    SubPVQty = 10
    StockFree = 11
    StockReplace = 12
    SubProdBV = 15
    SubProdCV = 16
    SubProdPV = 17
    SubProdFPnt = 18
    SubProdRP = 19
    SubProdVDisc = 20
    SubProdAmt = 23
    SubDiscAmt = 24
    OfferUId = 31
End Enum
