' Bill, goods-return and commission helpers for the point-of-sale screens. They build SQL text,
' fetch rows through MyWs.RetrData into named DataSet tables, and read connection details and the
' current seller (SoldBy, FSessId) from module-wide state. Card and pin stock is checked with
' Check_CardStock before Get_CardUpdateQry writes the batch that moves those pins, and that batch
' is left in the shared Sql variable. The discount helpers feed each other: Get_ProdCommssnAsTDisc
' returns a "rate;type" pair that Calc_ProdCommssnAsTDisc_OR_TDisc splits and turns into a
' four-part result string.
Imports System
Imports System.io
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing

Imports System.Text
Imports System.Security.Cryptography

Imports System.Net.Dns


Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Imports System.Math
Imports System.Management


Partial Module ModuleFun

    ''' <summary>
    ''' Returns the BillNo of the row with the highest BillId for this UId and seller, or an empty
    ''' string when no row matches or the query fails.
    ''' </summary>
    Public Function Get_LastBillNo(ByVal UId As String, Optional ByVal BillBy_ As String = "", Optional ByVal Print_EditableBill As Boolean = False) As String

        ' A blank seller falls back to the logged-in SoldBy, so callers can omit it for their own
        ' bills.
        If Trim(BillBy_) = "" Then
            BillBy_ = SoldBy
        End If
        Dim LastBillNo As String = "", DsQuery As String, MySet As New DataSet, BillTbl As String
        BillTbl = "TrnBillMain"
        ' Editable bills live in a separate table with the same columns, so only the table name
        ' changes.
        If Print_EditableBill = True Then BillTbl = "TrnEditBillMain"
        Try
            DsQuery = "SELECT TOP 1 BillNo FROM " & BillTbl & " WHERE UId='" & Replace(Trim(UId), "'", "''") & "' And SoldBy='" & Replace(Trim(BillBy_), "'", "''") & "' ORDER BY BillId DESC"
            If MySet.Tables.Contains("GetLastBillNo") Then MySet.Tables("GetLastBillNo").Clear()
            MyWs.RetrData(MySet, "GetLastBillNo", DsQuery, DsnName, UserName, Passw)
            If MySet.Tables("GetLastBillNo").Rows.Count > 0 Then
                LastBillNo = MySet.Tables("GetLastBillNo").Rows(0).Item("BillNo")
            End If
        Catch ex As Exception
            ' The error is shown rather than rethrown, so callers cannot tell a failure from "no
            ' bills yet".
            MsgBox(ex.Message & " gtlstblno!!!")
        End Try
        Return LastBillNo
    End Function

    ''' <summary>
    ''' Opens the goods-return report for one return number within one financial session. If no rows
    ''' match, nothing is shown.
    ''' </summary>
    Public Sub Print_GR(ByVal GRNo_ As String, Optional ByVal PrintFSessId As Integer = 0)
        Dim NewRpt As New DataSet, BillNo As String, Qry As String, CurDt As Date, PartyCode As String
        Dim TmpRpt As New DataSet, RptDs As New DataSet, PartyName As Object, PartyAdd As String, GRNo As String
        Dim ReportObject As New Object

        ' Zero or a negative value means "current session", so the global FSessId is used.
        If Val(PrintFSessId) <= 0 Then
            PrintFSessId = Val(FSessId)
        End If

        ' Joins the bill header, the bill lines and the party ledger, and aliases the columns to
        ' the names the report expects, e.g. NetAmount becomes Amount and Qty becomes
        ' RemainingQty.
        Qry = "Select a.GRNo,a.UserBillNo as BillNo,a.StkRecvDate as ReturnDate,a.FCode,a.SoldBy,a.SoldBy as ReturnBy,c.PartyName,c.Address1,b.Qty as RemainingQty,b.Rate,b.ProductName,b.ProductID as ProdID,b.Tax,b.TaxAmount,b.NetAmount as Amount FROM TrnBillMain as a,TrnBillDetails as b, M_LedgerMaster as c WHERE a.BillNo=b.BillNo And a.FSessId=b.FSessId AND a.SoldBy=c.PartyCode AND a.GRNO='" & Replace(GRNo_, "'", "''") & "' And a.FSessId='" & Val(PrintFSessId) & "'"

        ReportObject = New RPT_GRN
        MyWs.RetrData(RptDs, Tbl_TrnSalesReturnDetail, Qry, DsnName, UserName, Passw)
        PartyName = "" : PartyAdd = ""
        If RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows.Count > 0 Then

            ' The header fields repeat on every line row, so the first row supplies them all.
            GRNo = RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows(0).Item("GRNo")
            PartyCode = RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows(0).Item("SoldBy")
            PartyName = RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows(0).Item(Clm_PartyMstr_Dis)
            PartyAdd = RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows(0).Item("Address1")
            BillNo = RptDs.Tables(Tbl_TrnSalesReturnDetail).Rows(0).Item("BillNo")
            CurDt = ServerDate

            ReportObject.SetDataSource(RptDs.Tables(Tbl_TrnSalesReturnDetail))
            With ReportObject
                .SetParameterValue(Clm_PartyMstr_Dis, PartyName)
                .SetParameterValue("PartyAdd", PartyAdd)
                ' Index 0 refers to the report's first parameter, which receives the company tax
                ' number.
                .SetParameterValue(0, CompTinNo)
                .SetParameterValue("GRNo", GRNo)

                .SetParameterValue("BillPartyName", SoldBy_Name)
                .SetParameterValue("BillPartyAdd", SoldBy_FullAdd)

                ' The report's label parameters are overridden here so the printed captions read
                ' "STR No." and "STR Date".
                .SetParameterValue("LblGRNo", "STR No.")
                .SetParameterValue("LblGRDate", "STR Date")
                .SetParameterValue("BillNo", BillNo)

                Dim NewReportViewer As New FrmReportViewer(ReportObject)
                NewReportViewer.Show()
            End With
        End If

    End Sub

    Private Sub Delete_File()
        Dim FilePath As String = "C:\Users\Owner\Documents\testDelete.txt"
        If System.IO.File.Exists(FilePath) Then
            System.IO.File.Delete(FilePath)
            MsgBox("File Deleted")
        End If

    End Sub

    ''' <summary>
    ''' Looks up the GLevel column of the group master row with this GroupId and passes "0" as the
    ''' last argument of the lookup.
    ''' </summary>
    Public Function Get_GroupLevel(ByVal GroupId As Short) As String
        Return Get_FastSingleData(Tbl_GroupMstr, "GroupId='" & Val(GroupId) & "'", "", "GLevel", "0")
    End Function

    ''' <summary>
    ''' Returns the active group ids as one comma-separated string, filtered either by level or by a
    ''' caller-supplied condition.
    ''' </summary>
    Public Function Get_GroupIdString(ByVal GroupId As Short, Optional ByVal GLevel_ As String = "<", Optional ByVal Use_Specific_Condi_Get_GrpId_String As String = "") As String
        Dim Condi_String As String = ""
        If Use_Specific_Condi_Get_GrpId_String = "" Then
            ' By default the group's own level is compared using GLevel_. For example, a group at
            ' level 2 with "<" adds " And GLevel>=0 And GLevel<2".
            Dim GLevel As Short = Get_FastSingleData(Tbl_GroupMstr, "GroupId='" & Val(GroupId) & "'", "", "GLevel", "0")
            Condi_String = " And GLevel>=0 And GLevel" & GLevel_ & "" & Val(GLevel) & ""
        Else
            Condi_String = Use_Specific_Condi_Get_GrpId_String
        End If
        Sql = "DECLARE @GroupIds VARCHAR(MAX) "
        ' COALESCE joins the ids into one comma list, e.g. 3, 7 and 9 become "3,7,9". The list is
        ' held in VARCHAR(MAX), so it is not cut short. Grp_NotSupplrTranport is
        ' appended right after "And", and the condition string follows it, so a custom condition
        ' must begin with its own " And".
        Sql &= " SELECT @GroupIds = COALESCE(@GroupIds + ',', '') + Cast(GroupId as Varchar(10)) FROM M_GroupMaster Where ActiveStatus='Y' And " & Grp_NotSupplrTranport & Condi_String
        Sql &= " SELECT @GroupIds as GroupIds"
        ' The batch declares a variable, fills it and then selects it, so only the last SELECT
        ' yields the single GroupIds value.
        Return Get_SingleValue(Sql, "GtGrpDtl", "GroupIds", False)
    End Function

    ''' <summary>
    ''' Clears the D, P and M session ids, then sets SessId to the highest SessId found in the
    ''' franchisee session table.
    ''' </summary>
    Private Sub Get_MaxSessionDetail()
        Try
            DSessId = 0 : PSessId = 0 : MSessId = 0
            SessId = Get_MaxSessId("SessId", Tbl_FranchiseeSessnMstr)
        Catch ex As Exception
            MsgBox(ex.Message & " Gtmxssndtl")
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when the product needs no card stock, or when the seller holds enough unissued
    ''' pins for Qty_. Otherwise it shows why and returns False.
    ''' </summary>
    Public Function Check_CardStock(ByVal ProdCode As String, ByVal Qty_ As Integer) As Boolean
        Dim FormNo As Object = 0, KitMasterId As Integer = 0, IsCardIssue, IsPINIssue As Char, QueryString As String
        Dim MySet As New DataSet, ProductTable As String = "ProdDtl", CardTable As String = "PinDtl"
        IsPINIssue = "N"
        IsCardIssue = "N"
        ' Blank products and non-positive quantities are rejected before any query runs.
        If Trim(ProdCode) = "" Then
            MsgBox("Invalid Product.", MsgBoxStyle.Information, "Please Check!!!")
            Return False
        End If

        If Val(Qty_) <= 0 Then
            MsgBox("Qty must be greater than zero.", MsgBoxStyle.Information, "Please Check!!!")
            Return False
        End If
        Try
            QueryString = "Select IsCardIssue,PinIssue,KitId From M_ProductMaster Where ProdId='" & Replace(Trim(ProdCode), "'", "''") & "'"
            If MySet.Tables.Contains(ProductTable) Then MySet.Tables(ProductTable).Clear()
            MyWs.RetrData(MySet, ProductTable, QueryString, DsnName, UserName, Passw)
            ' If the product row is missing, both flags stay "N" and the check passes without
            ' looking at stock.
            If MySet.Tables(ProductTable).Rows.Count > 0 Then
                If Not IsDBNull(MySet.Tables(ProductTable).Rows(0).Item("IsCardIssue")) Then IsCardIssue = MySet.Tables(ProductTable).Rows(0).Item("IsCardIssue")
                If Not IsDBNull(MySet.Tables(ProductTable).Rows(0).Item("PinIssue")) Then IsPINIssue = MySet.Tables(ProductTable).Rows(0).Item("PinIssue")
                KitMasterId = MySet.Tables(ProductTable).Rows(0).Item(Clm_KitMstr_Val)
            End If
            ' Stock is counted only for products that issue both a card and a pin and that point
            ' to a kit.
            If Trim(IsCardIssue) = "Y" And Trim(IsPINIssue) = "Y" And Val(KitMasterId) > 0 Then
                ' Counts the seller's forms for this kit and product that are neither active nor
                ' issued. COUNT always yields one row, even when the count is 0.
                QueryString = "Select Count(FormNo) as FormNo From M_FormGeneration Where FCode='" & Replace(Trim(SoldBy), "'", "''") & "' And ActiveStatus='N' And IsIssued='N' And ProdId='" & Val(KitMasterId) & "' And InvProdId='" & Replace(Trim(ProdCode), "'", "''") & "' Order By FormNo"
                If MySet.Tables.Contains(CardTable) Then MySet.Tables(CardTable).Clear()
                MyWs.RetrData(MySet, CardTable, QueryString, DsnName, UserName, Passw)
                If MySet.Tables(CardTable).Rows.Count > 0 Then
                    FormNo = MySet.Tables(CardTable).Rows(0).Item("FormNo")
                    ' A count of 0 jumps to the "not available" message. Any other count jumps
                    ' past it to the quantity check.
                    If Val(FormNo) = 0 Then
                        GoTo SkipQty_CardCheck
                    Else
                        GoTo SkipQty_CardCheck_348
                    End If
                End If

' This block is also reached by falling through when the count query returns no row at all.
SkipQty_CardCheck:
                MsgBox("Pin/Card Stock Not Available.", MsgBoxStyle.Critical, "Check Stock!!!")
                Return False
SkipQty_CardCheck_348:
                ' For example, 3 free pins and Qty_ 5 shows "Available Pin(s) Stock: 3" and
                ' returns False. With Qty_ 3 the function returns True.
                If Val(FormNo) > 0 And Val(Qty_) > Val(FormNo) Then
                    MsgBox("Available Pin(s) Stock: " & Val(FormNo) & vbCrLf & "Please Adjust Quantity.", MsgBoxStyle.Critical, "Adjust Qty!!!")
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Builds, but does not run, a three-statement batch in the shared Sql variable that moves Qty_
    ''' of the seller's free pins to Pur_PartyCode under BillNo. The caller must execute Sql
    ''' afterwards, and it reads False only if building the text throws.
    ''' </summary>
    Public Function Get_CardUpdateQry(ByVal Pur_PartyCode As String, ByVal BillNo As String, ByVal InvProdId_ As String, ByVal Qty_ As Integer, Optional ByVal IsIssue_To_Distributor As Boolean = True) As Boolean
        Dim UpdateFormGen As String = "N", FormGenRemarks As String = "Pin Transfered To " & Pur_PartyCode & "."
        Try
            ' Issuing to a distributor marks the forms active ("Y"). A plain transfer leaves them
            ' "N", so they stay available to the new holder.
            If IsIssue_To_Distributor = True Then
                UpdateFormGen = "Y" : FormGenRemarks = "Pin Issued To " & Pur_PartyCode & "."
            End If
            Sql = ""
            ' Picks the lowest Qty_ form numbers still inactive for this seller and product. The
            ' new remark goes in front of any old one, e.g. "Pin Issued To X. ~ Pin Transfered To
            ' Y.".
            Sql &= ";Update M_FormGeneration Set GeneratedBy='Y',LastModified='Y',ChallanNo='" & Replace(Trim(BillNo), "'", "''") & "',FCode='" & Replace(Trim(Pur_PartyCode), "'", "''") & "',ActiveStatus='" & Trim(UCase(UpdateFormGen)) & "',Remarks=Case When Remarks='' Then '" & Replace(FormGenRemarks, "'", "''") & "' Else '" & Replace(FormGenRemarks, "'", "''") & " ~ ' + Remarks End Where FormNo In (Select Top " & Qty_ & " FormNo From M_FormGeneration Where FCode='" & Replace(Trim(SoldBy), "'", "''") & "' And InvProdId='" & Replace(Trim(InvProdId_), "'", "''") & "' And ActiveStatus='N' Order By FormNo)"
            ' Deleting this invoice's log rows first means rebuilding the batch for the same bill
            ' replaces the log rather than doubling it. The insert copies every form now carrying
            ' this ChallanNo.
            Sql &= " ;Delete From TrnFormGeneration Where InvoiceNo In('" & Replace(BillNo, "'", "''") & "')"
            Sql &= " ;Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'Pin Issued To ' + FCode as Remarks,GetDate() as RecTimeStamp from M_Formgeneration Where ChallanNo='" & Replace(Trim(BillNo), "'", "''") & "') "
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves the local host name and takes the first address in its address list, held only in a
    ''' local variable.
    ''' </summary>
    Public Sub Get_IPAddress()
        Dim strHostName As String, GetIpAddress As String
        strHostName = System.Net.Dns.GetHostName
        GetIpAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString
    End Sub

    ''' <summary>
    ''' Returns the commission earned on a sale, rounded to 2 decimals, but only when the feature is
    ''' on and the invoice type is "V". For example, 250 at 4 percent gives 10.
    ''' </summary>
    Public Function Calc_RecvdCommssnOnSale(ByVal Amount As Double, Optional ByVal InvoiceType As String = "V") As Double
        If Commssn_RecvdOnSale = True And Trim(UCase(InvoiceType)) = "V" Then
            Return Math.Round((Val(Amount) * Val(Commssn_RecvdOnSalePer)) / 100, 2)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Converts the text to UTF-8 bytes and returns them as Base64, so Decryptdata restores the
    ''' same text.
    ''' </summary>
    Public Function Encryptdata(ByVal Data As String) As String
        Dim encrypted As String = String.Empty
        Dim encrypteddata() As Byte = Nothing
        ReDim encrypteddata(Data.Length)
        encrypteddata = System.Text.Encoding.UTF8.GetBytes(Data)
        encrypted = Convert.ToBase64String(encrypteddata)
        Return encrypted
    End Function

    Public Function Decryptdata(ByVal encryptdata As String) As String
        Dim CharCount As Integer
        Dim DecryptResult As String = ""
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding()
        Dim DecoderInstance As System.Text.Decoder = utf8.GetDecoder()
        Dim decryptedBytes() As Byte = Convert.FromBase64String(encryptdata)
        CharCount = DecoderInstance.GetCharCount(decryptedBytes, 0, decryptedBytes.Length)
        ' VB array bounds are inclusive, so this holds CharCount + 1 chars, and the spare last
        ' slot is cut off when the string is built.
        Dim decrypted(CharCount) As Char
        DecoderInstance.GetChars(decryptedBytes, 0, decryptedBytes.Length, decrypted, 0)
        DecryptResult = New String(decrypted, 0, decrypted.Length - 1)
        Return DecryptResult
    End Function

    ''' <summary>
    ''' Returns "rate;type" for the group's active commission on this product, where type "P" means
    ''' percent and "A" means amount, e.g. "5;P". It returns ";" when no row exists and "" when an
    ''' argument is blank or zero.
    ''' </summary>
    Public Function Get_ProdCommssnAsTDisc(ByVal ProdId As String, ByVal GroupId As Integer, ByVal IsKitProduct As Char) As String
        Dim MySet As New DataSet, TblNm As String = "GetCmmssnAsTDisc", QryStr As String, DisVal As String = ""
        If Val(GroupId) = 0 Or Trim(ProdId) = "" Or Trim(IsKitProduct) = "" Then
            Return DisVal
        End If
        ' The CASE picks the column that matches CommssnOn, and any other code gives a rate of 0.
        QryStr = "SELECT CommssnOn,CASE WHEN CommssnOn='P' THEN CommssnPer When CommssnOn='A' THEN CommssnAmt ELSE 0 End As CmmssnRate FROM M_PartyProductCommssion WHERE ActiveStatus='Y' And GroupId='" & Val(GroupId) & "' And ProdId='" & Replace(Trim(ProdId), "'", "''") & "'"
        If MySet.Tables.Contains(TblNm) Then MySet.Tables(TblNm).Clear()
        MyWs.RetrData(MySet, TblNm, QryStr, DsnName, UserName, Passw)
        If MySet.Tables(TblNm).Rows.Count = 0 Then
            DisVal = ";" : Return DisVal
        End If
        DisVal = MySet.Tables(TblNm).Rows(0).Item("CmmssnRate")
        DisVal &= ";" & MySet.Tables(TblNm).Rows(0).Item("CommssnOn")
        Return DisVal
    End Function

    ''' <summary>
    ''' Returns "DiscPer;DiscAmt;Applied;Type". For a "P" or "R" bill with a commission of "5;P" on
    ''' a sale rate of 200, it returns "5;10;Y;P". With "12;A" it returns the incoming DiscPer, then
    ''' "12;Y;A".
    ''' </summary>
    Public Function Calc_ProdCommssnAsTDisc_OR_TDisc(ByVal BillType_P_Party_R_Repurch As String, ByVal ProdId As String, ByVal GroupId As Integer, ByVal SaleRate_ As Double, ByVal DiscPer_ As Double, ByVal IsKitProduct_ As Char) As String
        Dim IsProceed As Object, IsCommssn As Boolean, CmmssnType As String = "N", CmmssnValue As String, IsDiscApplied As String = "N"
        Dim CmmssnDiscAmt As Double = 0
        ' Missing inputs skip every calculation, so the incoming DiscPer_ is returned with amount
        ' 0 and flags "N;N".
        If Val(GroupId) = 0 Or Trim(ProdId) = "" Or Trim(UCase(BillType_P_Party_R_Repurch)) = "" Then
        Else
            IsProceed = False : IsCommssn = False
            ' Only bill types "P" and "R" proceed, and every other type ends in the Else branch
            ' with "0;0;N;N".
            If Trim(UCase(BillType_P_Party_R_Repurch)) = "P" Then
                IsProceed = True : IsCommssn = True
            ElseIf Trim(UCase(BillType_P_Party_R_Repurch)) = "R" Then
                IsProceed = True : IsCommssn = False '................Retailer Purch Set To Discount (Not Commssn)
            End If

            If IsProceed = True Or (IsCommssn And Val(DiscPer_)) > 0 Then
                If IsProceed = True Then
                    Dim DiscValues() As String, CmmssnDiscValue As Double
                    CmmssnValue = "" : CmmssnDiscValue = 0

                    CmmssnValue = Get_ProdCommssnAsTDisc(Trim(ProdId), Val(GroupId), Trim(IsKitProduct_))
                    ' If there is no commission row or the rate is zero, the label is reached with
                    ' the amount still 0 and Applied still "N". DiscPer_ is left as passed in.
                    If Trim(CmmssnValue) = ";" Or Trim(CmmssnValue) = "" Then GoTo SkipCmmssnAsTDiscCalc
                    DiscValues = CmmssnValue.Split(";")
                    CmmssnDiscValue = DiscValues(0) : CmmssnType = DiscValues(1)
                    If Val(CmmssnDiscValue) = 0 Then
                        GoTo SkipCmmssnAsTDiscCalc
                    End If
                    If Trim(UCase(CmmssnType)) = "A" Then
                        CmmssnDiscAmt = Val(CmmssnDiscValue)
                    ElseIf Trim(UCase(CmmssnType)) = "P" Then
                        ' A percent commission replaces the caller's discount percent, and the
                        ' amount is taken per unit of SaleRate_.
                        DiscPer_ = Val(CmmssnDiscValue)
                        CmmssnDiscAmt = (Val(SaleRate_) * Val(DiscPer_)) / 100
                    End If
                    IsDiscApplied = "Y"
                Else
                    CmmssnDiscAmt = (Val(SaleRate_) * Val(DiscPer_)) / 100
                End If

SkipCmmssnAsTDiscCalc:
            Else
                DiscPer_ = 0 : CmmssnDiscAmt = 0
            End If
        End If
        Return Val(DiscPer_) & ";" & Val(CmmssnDiscAmt) & ";" & Trim(IsDiscApplied) & ";" & Trim(CmmssnType)
    End Function

End Module
