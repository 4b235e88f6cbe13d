' Turns a selected receipt on this form into a purchase invoice by writing one M_InwardData row
' for each ticked line of GridDetail. Header facts come from row GrRw of GridData: the order
' number, the supplier, the party the goods are for and the delivery date. Form-wide totals and
' transport details come from the text boxes and combos, and per-line quantities, rates, taxes and
' deductions come from GridDetail. Save_Record checks each ticked line and builds one SELECT per
' line. It joins them with UNION ALL under a single INSERT column list and sends the whole
' statement in one call. On success the form is reset; an exception is reported and the entered
' data is left in place.
Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Validation happens line by line while the statement is built, so a failing check leaves
    ''' through Exit Sub before FireQuery is reached and nothing is written.
    ''' </summary>
    Private Sub Save_Record()
        Sql = ""

        ' mTbl is the table that receives the rows; mMGTbl is only read, to derive the next GrNo.
        Dim mTbl As String = "M_InwardData"

        Dim mBType As String
        Dim mBV, mCV As Double
        Dim mExpDate As Date
        Dim mSupplierCode, mSupplierName As String
        Dim mInvDate, mDeliveryDate As Date
        Dim mInwardNo As String
        Dim mPV, mRP As Double

        Dim mMainInvQry As String
        Dim mInwardFor, mInwardForNm As String
        Dim mTaxType As String

        Dim mMGTbl As String = "M_InwardMain"

        mBV = 0
        mCV = 0
        mPV = 0
        mRP = 0

        mMainInvQry = ""

        mSupplierCode = ""
        mSupplierName = ""
        mInwardFor = ""
        mInwardForNm = ""

        ' Row GrRw of GridData supplies the header: columns 6 and 7 give the party the goods are
        ' for, 4 and 5 the supplier, 3 the delivery date and 2 the order number that is written to
        ' OrderNo.
        mInwardFor = Trim(GridData.Cell(GrRw, 6).Text)
        mInwardForNm = Trim(GridData.Cell(GrRw, 7).Text)

        mSupplierCode = Trim(GridData.Cell(GrRw, 4).Text)
        mSupplierName = Trim(GridData.Cell(GrRw, 5).Text)

        ' CDate runs before the Try, so a blank or non-date cell throws out of this method instead
        ' of reaching the Catch below.
        mDeliveryDate = CDate(GridData.Cell(GrRw, 3).Text)

        mInwardNo = Trim(GridData.Cell(GrRw, 2).Text)


        Try

            Dim mHSNCode, mUOM As String
            Dim mCGSTPer, mCGSTValue, mIGSTPer, mIGSTValue As String
            mHSNCode = "" : mUOM = ""
            mCGSTPer = "0" : mCGSTValue = "0"
            mIGSTPer = "0" : mIGSTValue = "0"


            ' Lot discount is held at zero at both line and total level. mTotalDisc adds trade and
            ' cash discount, so 50 trade and 20 cash give "70", which is written to TotalDiscount
            ' on every row.
            Dim mTotalLotDisc As String = 0
            Dim mTotalDisc As String = Val(TxtTradeDisc.Text) + Val(TxtCashDiscAmt.Text)

            ' Row 0 is the grid header, so lines run from 1 to Rows-1, and only rows whose column
            ' 1 reads "1" are saved.
            For I As Short = 1 To GridDetail.Rows - 1
                If GridDetail.Cell(I, 1).Text = "1" Then

                    Dim mLotDisc, mDiscAmt As String
                    Dim mTradeDiscAmt, mTradeDiscPer As String
                    Dim mBarcode, mQty, mFreeQty As String
                    Dim mBatchNo, mProdName, mProdCode, mRate As String
                    Dim mMRP, mDP, mAmount, mTax, mTaxAmt, mTotalAmt As String
                    Dim mAValue, mAValueAmt As String
                    Dim mPStatus As String
                    Dim mActStatus As String
                    Dim mOrdQty, mShortQty, mDemQty, mExpQty, mRemQty As Double
                    Dim mShortAmt, mDemAmt, mExpAmt, mDedcAmt As Double
                    mFreeQty = 0 : mLotDisc = 0
                    mAValue = 0 : mAValueAmt = 0
                    mActStatus = "N"
                    mPStatus = "P"

                    ' The received quantity (column 17), the batch and the barcode are checked
                    ' before anything else is read. The first missing value focuses its cell and
                    ' abandons the whole save, including any lines already built.
                    mQty = Trim(GridDetail.Cell(I, 17).DoubleValue)

                    mProdName = Trim(GridDetail.Cell(I, 3).Text)
                    mBatchNo = Trim(GridDetail.Cell(I, 5).Text)
                    mBarcode = Trim(GridDetail.Cell(I, 6).Text)

                    If Val(mQty) <= 0 Then
                        MsgBox("Please Enter Receive Qty For Product: " & vbCrLf & """" & Trim(mProdName) & """" & ".", MsgBoxStyle.Exclamation, "Req.Receive Qty!!!")
                        GridDetail.Cell(I, 17).SetFocus()
                        Exit Sub
                    ElseIf Trim(mBatchNo) = "" Then
                        MsgBox("Please Enter Batch No First.", MsgBoxStyle.Exclamation, "Batch Not Found!!!")
                        GridDetail.Cell(I, 5).SetFocus()
                        Exit Sub
                    ElseIf Trim(mBarcode) = "" Then
                        MsgBox("Please Enter Barcode First.", MsgBoxStyle.Exclamation, "Barcode Not Found!!!")
                        GridDetail.Cell(I, 6).SetFocus()
                        Exit Sub
                    End If

                    mProdCode = Trim(GridDetail.Cell(I, 2).Text)
                    mRate = Trim(GridDetail.Cell(I, 11).DoubleValue)
                    mMRP = Trim(GridDetail.Cell(I, 9).DoubleValue)
                    mDP = Trim(GridDetail.Cell(I, 10).DoubleValue)
                    mTradeDiscPer = Trim(GridDetail.Cell(I, 23).DoubleValue)
                    mTradeDiscAmt = Trim(GridDetail.Cell(I, 29).DoubleValue)
                    mAmount = Trim(GridDetail.Cell(I, 27).DoubleValue)
                    mTax = Trim(GridDetail.Cell(I, 28).DoubleValue)
                    mTaxAmt = Trim(GridDetail.Cell(I, 30).DoubleValue)
                    mTotalAmt = Trim(GridDetail.Cell(I, 31).DoubleValue)

                    ' mLotDisc is fixed at 0, so DiscountAmt equals the line's trade discount
                    ' amount; 12.5 in column 29 gives 12.5.
                    mDiscAmt = Val(mTradeDiscAmt) + Val(mLotDisc)

                    mBType = Trim(GridDetail.Cell(I, 34).Text)
                    mTaxType = Trim(GridDetail.Cell(I, 26).Text)

                    ' Column 7 is written to MfgDate and column 8 to ExpDate. Both must hold valid
                    ' dates, or CDate throws into the Catch.
                    mInvDate = CDate(Trim(GridDetail.Cell(I, 7).Text))

                    mExpDate = CDate(Trim(GridDetail.Cell(I, 8).Text))


                    ' Columns 16, 18, 19, 20 and 22 hold the ordered, short, damaged, expired and
                    ' remaining quantities, and columns 37 to 40 hold their amounts. Each is
                    ' stored per line, while the matching text boxes supply the order-level
                    ' totals.
                    mOrdQty = Val(GridDetail.Cell(I, 16).DoubleValue)
                    mShortQty = Val(GridDetail.Cell(I, 18).DoubleValue)
                    mDemQty = Val(GridDetail.Cell(I, 19).DoubleValue)
                    mExpQty = Val(GridDetail.Cell(I, 20).DoubleValue)
                    mRemQty = Val(GridDetail.Cell(I, 22).DoubleValue)

                    mShortAmt = Val(GridDetail.Cell(I, 37).DoubleValue)
                    mDemAmt = Val(GridDetail.Cell(I, 38).DoubleValue)
                    mExpAmt = Val(GridDetail.Cell(I, 39).DoubleValue)
                    mDedcAmt = Val(GridDetail.Cell(I, 40).DoubleValue)

                    ' These overwrite the "N" and "P" defaults set earlier. By position in the
                    ' column list, upper-cased column 35 goes to IsKit and column 36 to ProdType.
                    mActStatus = Trim(UCase(GridDetail.Cell(I, 35).Text))
                    mPStatus = Trim(UCase(GridDetail.Cell(I, 36).Text))

                    mHSNCode = Trim(GridDetail.Cell(I, ClmNo_HSNCode).Text)
                    mUOM = Trim(GridDetail.Cell(I, ClmNo_UOM).Text)

                    mCGSTPer = Trim(GridDetail.Cell(I, ClmNo_CGST).DoubleValue)
                    mCGSTValue = Trim(GridDetail.Cell(I, ClmNo_CGSTAmt).DoubleValue)

                    mIGSTPer = Trim(GridDetail.Cell(I, ClmNo_IGST).DoubleValue)
                    mIGSTValue = Trim(GridDetail.Cell(I, ClmNo_IGSTAmt).DoubleValue)

                    ' BV, CV, PV and RP are parsed with Val straight from the cell text, so text
                    ' with no leading number becomes 0.
                    mBV = Val(GridDetail.Cell(I, 12).Text)
                    mCV = Val(GridDetail.Cell(I, 13).Text)
                    mPV = Val(GridDetail.Cell(I, 14).Text)
                    mRP = Val(GridDetail.Cell(I, 15).Text)

                    ' Each ticked line adds one SELECT. UNION ALL keeps identical lines instead of
                    ' merging them, so two equal rows both insert.
                    If Not (mMainInvQry = "") Then mMainInvQry += " UNION ALL "

                    ' GrNo is Max(GrNo)+1 from M_InwardMain for this FSessId and InwardBy, or 1
                    ' when none exists; since this statement writes only M_InwardData, every line
                    ' gets the same number. InwardNo joins Prfx_PI, "/GST/", SoldBy, "/",
                    ' Disp_FYPrefix and that number with no separator before the number. With a
                    ' maximum of 41, the number part is 42.
                    mMainInvQry += "SELECT " & Val(FSessId) & _
                           ",'" & Replace(Trim(SoldBy), "'", "''") & _
                           "','" & Replace(Trim(SoldBy_Name), "'", "''") & _
                           "',(Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End From " & mMGTbl & " " & _
                           "Where FSessId='" & Val(FSessId) & "' And InwardBy='" & Replace(Trim(SoldBy), "'", "''") & "')," & _
                           "(Select " & _
                           "'" & Trim(Prfx_PI) & "/' + " & _
                           "'" & Trim("GST") & "/' + " & _
                           "'" & Replace(Trim(SoldBy), "'", "''") & "/" & Trim(Disp_FYPrefix) & "'+ " & _
                           "Cast((Select Case When Max(GrNo) Is Null Then 1 Else Max(GrNo)+1 End " & _
                           "From " & mMGTbl & " Where FSessId='" & Val(FSessId) & "' And InwardBy='" & Replace(Trim(SoldBy), "'", "''") & "') as Varchar))," & _
                           "'" & Replace(Trim(mSupplierCode), "'", "''") & _
                           "','" & Replace(Trim(mSupplierName), "'", "''") & _
                           "','" & Format(mDeliveryDate, "dd-MMM-yyyy") & _
                           "','" & Format(Get_ServerDate, "dd-MMM-yyyy") & _
                           "','" & Format(Get_ServerDate, "dd-MMM-yyyy") & _
                           "','" & Replace(Trim(TxtRefNo.Text), "'", "''") & _
                           "','" & Replace(Trim(mProdCode), "'", "''") & _
                           "','" & Replace(Trim(mProdName), "'", "''") & _
                           "','" & Replace(Trim(mBatchNo), "'", "''") & _
                           "','" & Replace(Trim(mBarcode), "'", "''") & _
                           "','" & Val(mQty) & _
                           "','" & Val(mFreeQty) & _
                           "','" & Val(mRate) & _
                           "','" & Val(mMRP) & _
                           "','" & Val(mDP) & _
                           "','" & Val(mTradeDiscPer) & _
                           "','" & Val(mTradeDiscAmt) & _
                           "','" & Val(mLotDisc) & _
                           "','" & Val(mAmount) & _
                           "','" & Val(mTax) & _
                           "','" & Val(mTaxAmt) & _
                           "','" & Val(mAValue) & _
                           "','" & Val(mAValueAmt) & _
                           "','" & Val(mDiscAmt) & _
                           "','" & Val(mTotalAmt) & _
                           "','P','" & Val(TxtAmount.Text) & _
                           "','" & Val(TxtTradeDisc.Text) & _
                           "','" & Val(mTotalLotDisc) & _
                           "','" & Val(TxtCashDiscAmt.Text) & _
                           "','" & Val(TxtRecvQty.Text) & _
                           "','" & Val(0) & _
                           "','" & Val(mTotalDisc) & _
                           "','" & Val(TxtTaxAmt.Text) & _
                           "','" & Val(0) & _
                           "','" & Val(TxtRndOff.Text) & _
                           "','" & Val(TxtNetPayable.Text) & "',"
                    ' Each chunk continues the same SELECT, and values match columns purely by
                    ' position. The literals 'Y' and 'P' fill ActiveStatus and Status, and
                    ' TxtCashDiscPer ends up in CashDiscPer.
                    mMainInvQry += "'" & Replace(Trim(TxtRemarks.Text), "'", "''") & _
                           "','Y','" & Replace(Trim(mInwardFor), "'", "''") & _
                           "','" & Replace(Trim(mInwardForNm), "'", "''") & _
                           "','P','" & Val(UserId) & _
                           "','" & Replace(Trim(LoginUserNm), "'", "''") & _
                           "','" & Trim("v25.01.001") & _
                           "','" & Val(TxtCashDiscPer.Text) & "',"
                    ' Per-line quantities and deduction amounts come next. They are followed by
                    ' the order totals from the text boxes, which repeat unchanged on every
                    ' inserted row.
                    mMainInvQry += "'" & Val(mOrdQty) & _
                           "','" & Val(mShortQty) & _
                           "','" & Val(mDemQty) & _
                           "','" & Val(mExpQty) & _
                           "','" & Val(mRemQty) & _
                           "','" & Val(mShortAmt) & _
                           "','" & Val(mDemAmt) & _
                           "','" & Val(mExpAmt) & _
                           "','" & Val(mDedcAmt) & "',"
                    mMainInvQry += "'" & Val(TxtOrdQty.Text) & _
                           "','" & Val(TxtShortQty.Text) & _
                           "','" & Val(TxtDemageQty.Text) & _
                           "','" & Val(TxtExpiredQty.Text) & _
                           "','" & Val(TxtRemQty.Text) & _
                           "','" & Val(TxtShortAmt.Text) & _
                           "','" & Val(TxtDemageAmt.Text) & _
                           "','" & Val(TxtExpiredAmt.Text) & _
                           "','" & Val(TxtTotalDedc.Text) & "',"
                    ' mInwardNo fills OrderNo and mInwardFor fills OrderBy. The courier id goes
                    ' through Val, while the transport id is kept as quoted text.
                    mMainInvQry += "'" & Replace(Trim(mInwardNo), "'", "''") & _
                           "','" & Replace(Trim(mInwardFor), "'", "''") & _
                           "','" & Val(CmbCourier.SelectedValue) & _
                           "','" & Replace(Trim(CmbCourier.Text), "'", "''") & _
                           "','" & Replace(Trim(CmbTransport.SelectedValue), "'", "''") & _
                           "','" & Replace(Trim(CmbTransport.Text), "'", "''") & _
                           "','" & Replace(Trim(TxtLRNo.Text), "'", "''") & _
                           "','" & Format(DTPLRDate.Value, "dd-MMM-yyyy") & "',"
                    ' MAC_Address fills UID. This chunk ends on a closing quote with no trailing
                    ' comma, and the GST chunk that follows continues the row with its own leading
                    ' comma.
                    mMainInvQry += "'" & Val(TxtFreightAmt.Text) & _
                           "','" & Val(TxtOtherCharges.Text) & _
                           "','" & Replace(Trim(UCase(CmbTaxBase.SelectedValue)), "'", "''") & _
                           "','" & Replace(Trim(UCase(mTaxType)), "'", "''") & _
                           "','" & Replace(Trim(UCase(mBType)), "'", "''") & _
                           "','" & Format(mInvDate, "dd-MMM-yyyy") & _
                           "','" & Format(mExpDate, "dd-MMM-yyyy") & _
                           "','" & Replace(Trim(MAC_Address), "'", "''") & _
                           "','" & Replace(Trim(UCase(mActStatus)), "'", "''") & _
                           "','" & Replace(Trim(UCase(mPStatus)), "'", "''") & "'"
                    ' The line's HSN, UOM and GST split come next, followed by the document-level
                    ' CGST and IGST totals and the invoice type. BV, CV, PV and RP come last,
                    ' matching the tail of the column list.
                    mMainInvQry += ",'" & Replace(Trim(mHSNCode), "'", "''") & "','" & Replace(Trim(mUOM), "'", "''") & "','" & Val(mCGSTPer) & "','" & Val(mCGSTValue) & "','" & _
                                    Val(mIGSTPer) & "','" & Val(mIGSTValue) & "','" & Val(TxtCGSTAmt.Text) & "','" & Val(TxtIGSTAmt.Text) & "','" & Replace(Trim(UCase(CmbInvoiceType.SelectedValue)), "'", "''") & "'" & _
                                    ",'" & Val(mBV) & "','" & Val(mCV) & "','" & Val(mPV) & "','" & Val(mRP) & "'"
                End If
            Next

            ' This column list alone fixes the value order for every SELECT joined above, so a new
            ' column needs its value added at the same position in the chunks. If no line is
            ' ticked, mMainInvQry stays empty and the INSERT has no row source.
            Sql = "INSERT INTO " & mTbl & "(FSessId, InwardBy, InwardByName, GrNo, InwardNo, SupplierCode, SupplierName, OrderDate, DeliveryDate, RecvDate, RefNo, ProdCode, ProdName, BatchNo, Barcode," & _
                                                             "Qty, FreeQty, PRate, MRP, DP, TradeDiscount, TradeAmount, LotDiscount, Amount, Tax, TaxAmt, AValue, AValueAmt, DiscountAmt, TotalAmt, PStatus, " & _
                                                             "TotalAmount, TotalTradeDiscount, TotalLotDiscount, TotalCashDiscount, TotalQty, TotalFreeQty, TotalDiscount, TotalTaxAmt, TotalEAmt, RndOff, NetPayable, " & _
                                                             "Remarks, ActiveStatus, InwardFor, InwardForName, Status, UserId, UserName, Version, CashDiscPer, OrdQty,ShortQty,DemQty,ExpQty,RemQty,ShortAmt,DemAmt,ExpAmt,TtlDedcAmt,TotalOrdQty,TotalShortQty,TotalDemQty,TotalExpQty,TotalRemQty,TotalShortAmt,TotalDemAmt,TotalExpAmt,TotalDedcAmt,OrderNo,OrderBy,CourierId,CourierName,TransId,TransName,LRNo,LRDate,FreightAmt,OtherCharges,TaxBase,TaxType,BType,MfgDate,ExpDate,UID,IsKit,ProdType,HSNCode,UOM,CGST,CGSTAmount,IGST,IGSTAmount,TotalCGSTAmount,TotalIGSTAmount,InvoiceType,BV,CV,PV,RP)"
            Sql += mMainInvQry
            ' The combined statement passes through Add_SqlTransaction and is then sent in a
            ' single FireQuery call with the connection settings, so all lines travel together.
            Sql = Add_SqlTransaction(Sql)
            MyWs.FireQuery(Sql, DsnName, UserName, Passw)

            MsgBox("Purchase Invoice Generated Successfully.", MsgBoxStyle.Question, "Generated!!!")
            ' Reset_Form("DF") is reached only when FireQuery returns without throwing.
            Call Reset_Form("DF")
        Catch ex As Exception
            ' The raw exception text is shown first, then a fixed failure message. The form is not
            ' reset, so the entered data stays for another attempt.
            MsgBox(ex.Message)
            MsgBox("Purchase Invoice Not Generated!!!", MsgBoxStyle.Critical, "Not Generated!!!")
        End Try
    End Sub


End Class
