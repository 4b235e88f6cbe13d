' Reads a party's wallet balances and prints POS bills and GST invoices as Crystal reports, along
' with small helpers for closing MDI children, logging errors and checking GSTIN length. Balance
' reads send batched SQL through MyWs.RetrData. When the party is the logged-in seller (SoldBy),
' they also write the balances onto FrmMDINew's labels. The print paths ask Get_InvoiceType which
' report class and dataset table name to use, then call Get_TaxDetail before reading the shared
' tax strings (TaxPer_Str, CGSTAmt_Str and the others). Print_DSReport then receives the dataset
' plus two semicolon lists of field names and values that must match position for position. The
' module-wide Sql variable is overwritten by each builder.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Module ModuleFun

    'Function to Get Party Wallet Balance.
    'Provide Party Code for which you want the Wallet Balance.
    Public Function Get_PartyWalletBalance(ByVal PartyCode As String, Optional ByVal WalletType_A_All_E_VelraTec_N_NonVelraTec As String = "A") As Double
        FrmMDINew.Cursor = Cursors.WaitCursor
        Dim EWalletBal As Object, NEWalletBal As Double
        Dim TWalletBal As Double
        ' A blank party code skips the query and leaves the balance at 0, but the label block
        ' below still runs if SoldBy is also blank.
        If Trim(PartyCode) = "" Then
            TWalletBal = 0
        Else
            Sql = ""
            EWalletBal = 0 : NEWalletBal = 0

            Dim Ds As New DataSet, Tbl As String = "GetBal"
            If Ds.Tables.Contains(Tbl) = True Then Ds.Tables(Tbl).Clear()

            ' The outer SUM has no GROUP BY, so exactly one row comes back even for a party with
            ' no wallet rows, which makes Rows(0) below always present. The LEFT JOINs turn a
            ' missing E or N wallet into NULL, which ISNULL makes 0. Example: an E balance of 150
            ' and an N balance of 50 give Balance 200, EWalletBalance 150, NEWalletBalance 50.
            Sql = "SELECT IsNull(SUM(Balance),0)Balance,IsNull(SUM(EWalletBalance),0)EWalletBalance,IsNull(SUM(NEWalletBalance),0)NEWalletBalance" & _
                " FROM (SELECT PartyCode,SUM(Balance)Balance FROM V#PartyWiseWalletBalance GROUP BY PartyCode)a" & _
                " LEFT JOIN (SELECT PartyCode,SUM(Balance)EWalletBalance FROM V#PartyWiseWalletBalance WHERE WalletType='E' GROUP BY PartyCode)b ON a.PartyCode=b.PartyCode" & _
                " LEFT JOIN (SELECT PartyCode,SUM(Balance)NEWalletBalance FROM V#PartyWiseWalletBalance WHERE WalletType='N' GROUP BY PartyCode)c ON a.PartyCode=c.PartyCode" & _
                " WHERE a.PartyCode='" & Replace(Trim(PartyCode), "'", "''") & "'"
            ' The second and third statements concern the logged-in seller, not PartyCode. Their
            ' results arrive as the dataset's second and third tables and are read by index
            ' further down.
            Sql += " ;SELECT TOP 1 UserBillNo +' | '+FCode+' - '+PartyName LastBillDtl FROM TrnBillMain WHERE SoldBy='" & Trim(SoldBy) & "' ORDER BY RecTimeStamp DESC" 'Last Gen.Bill No.
            Sql += " ;SELECT ISNULL(SUM(Balance),0)PVWalletBalance FROM V#PartyWisePVWalletBalance WHERE PartyCode='" & Trim(SoldBy) & "'" 'PV Wallet Balance of the Logged In Party

            MyWs.RetrData(Ds, Tbl, Sql, DsnName, UserName, Passw)

            TWalletBal = Ds.Tables(Tbl).Rows(0)("Balance")
            EWalletBal = Ds.Tables(Tbl).Rows(0)("EWalletBalance")
            NEWalletBal = Ds.Tables(Tbl).Rows(0)("NEWalletBalance")

            ' "E" returns only the E sum and "N" only the N sum; "A" or any other value keeps the
            ' combined total. With the example figures, "E" returns 150.
            If WalletType_A_All_E_VelraTec_N_NonVelraTec = "E" Then
                TWalletBal = Val(EWalletBal)
            ElseIf WalletType_A_All_E_VelraTec_N_NonVelraTec = "N" Then
                TWalletBal = Val(NEWalletBal)
            End If

            ' The labels are cleared first, so a seller with no bill yet shows a blank rather than
            ' a stale value from an earlier call.
            FrmMDINew.LblLastGenBillDtl.Text = ""
            If Ds.Tables(1).Rows.Count > 0 Then FrmMDINew.LblLastGenBillDtl.Text = Ds.Tables(1).Rows(0)("LastBillDtl")

            FrmMDINew.LblPVWalletBalance.Text = ""
            If Ds.Tables(2).Rows.Count > 0 Then FrmMDINew.LblPVWalletBalance.Text = Ds.Tables(2).Rows(0)("PVWalletBalance")
        End If

        ' The labels change only when the queried party is the logged-in seller, but the balance
        ' is returned either way. A value below the threshold turns red; a value equal to or above
        ' it turns green.
        If Trim(SoldBy) = Trim(PartyCode) Then
            FrmMDINew.LblWalletBalance.Text = Val(TWalletBal)
            If Val(TWalletBal) < Val(_PrtWalletBal_AmtLimit_ForRedClr) Then FrmMDINew.LblWalletBalance.ForeColor = Color.Red _
            Else FrmMDINew.LblWalletBalance.ForeColor = Color.MediumSeaGreen

            FrmMDINew.LblEWalletBalance.Text = Val(EWalletBal) : FrmMDINew.LblNEWalletBalance.Text = Val(NEWalletBal)
            If Val(EWalletBal) < Val(_PrtWalletBal_AmtLimit_ForRedClr) Then FrmMDINew.LblEWalletBalance.ForeColor = Color.Red _
            Else FrmMDINew.LblEWalletBalance.ForeColor = Color.MediumSeaGreen

            If Val(NEWalletBal) < Val(_PrtWalletBal_AmtLimit_ForRedClr) Then FrmMDINew.LblNEWalletBalance.ForeColor = Color.Red _
            Else FrmMDINew.LblNEWalletBalance.ForeColor = Color.MediumSeaGreen

            ' The PV balance is read back from the label text set above, and blank text counts as
            ' 0.
            If Val(FrmMDINew.LblPVWalletBalance.Text) < Val(_PrtWalletBal_AmtLimit_ForRedClr) Then FrmMDINew.LblPVWalletBalance.ForeColor = Color.Red _
            Else FrmMDINew.LblPVWalletBalance.ForeColor = Color.MediumSeaGreen
        End If

        FrmMDINew.Cursor = Cursors.Default
        Return TWalletBal
    End Function

    'Function to Get Party PV Wallet Balance.
    'Provide Party Code for which you want the PV Wallet Balance.
    Public Function Get_PartyPVWalletBalance(ByVal PartyCode As String, Optional ByVal WalletType_A_All_E_VelraTec_N_NonVelraTec As String = "A") As Double
        FrmMDINew.Cursor = Cursors.WaitCursor
        Dim PVWalletBal As Double
        If Trim(PartyCode) = "" Then
            PVWalletBal = 0
        Else
            Sql = ""

            Dim Ds As New DataSet, Tbl As String = "GetBal"
            If Ds.Tables.Contains(Tbl) = True Then Ds.Tables(Tbl).Clear()

            ' ISNULL(SUM(...)) without GROUP BY yields one row, so an unknown party returns 0.
            Sql = "SELECT ISNULL(SUM(Balance),0)Balance FROM V#PartyWisePVWalletBalance WHERE PartyCode='" & Replace(Trim(PartyCode), "'", "''") & "'"
            MyWs.RetrData(Ds, Tbl, Sql, DsnName, UserName, Passw)

            If Ds.Tables(Tbl).Rows.Count > 0 Then PVWalletBal = Ds.Tables(Tbl).Rows(0)("Balance")
        End If

        FrmMDINew.Cursor = Cursors.Default
        Return PVWalletBal
    End Function

    ''' <summary>
    ''' Runs Query on the shared Cnn, opening it when it is closed or broken and leaving it open
    ''' afterwards. Mode "F" executes a non-query and "R" fills table TblName of MyDs_; any other
    ''' mode does nothing. Errors are shown in a message box and not rethrown, so the caller carries
    ''' on.
    ''' </summary>
    Public Sub Fill_DS_WithoutTimeout(ByVal Query As String, Optional ByVal Is_Fire_RetriveQry As String = "R", Optional ByVal MyDs_ As DataSet = Nothing, Optional ByVal TblName As String = "")
        Try
            Dim cmd1 As New SqlCommand()
            If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then
                Cnn.Open()
            End If
            cmd1 = New SqlCommand(Query, Cnn)
            cmd1.CommandTimeout = Qry_TimeoutPeriod
            If Is_Fire_RetriveQry = "F" Then
                cmd1.ExecuteNonQuery()
            ElseIf Is_Fire_RetriveQry = "R" Then
                Dim DAdp As New SqlDataAdapter()
                DAdp = New SqlDataAdapter(cmd1)
                DAdp.Fill(MyDs_, TblName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub Print_POS_Bill(ByVal BillNo_ As String, Optional ByVal PrintFSessId As Integer = 0, Optional ByVal Print_EditableBill As Boolean = False)
        Cursor.Current = Cursors.WaitCursor

        ' A zero or negative session id falls back to the current FSessId.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)

        Dim MyDS As New DataSet, InvKey As String = "", InvoiceFld As String = ""
        Dim P As Object = New Object

        ' DocHeadKey is both the dataset table name and the key passed to Print_DSReport. The "V"
        ' and "S" branches replace it.
        Dim DocHeadKey As String = "POS_VATFormat"
        Dim AddFld As String = ""
        Dim AddTaxFld As String = "b.Tax+b.CGST+b.IGST as Tax,"
        Dim TRNTblName As String = "TrnBillMain", DETTblName As String = "TrnBillDetails" 'For Bill NoWise

        ' Editable bills are read from the edit tables; the rest of the query is the same.
        If Print_EditableBill = True Then
            TRNTblName = "TrnEditBillMain" : DETTblName = "TrnEditBillDetails"
        End If

        Dim InvoiceType As String = Get_InvoiceType(BillNo_, Print_EditableBill)
        ' Invoice type "V" selects the tax-invoice report with four extra fields, "S" selects the
        ' bill-of-supply report, and anything else selects the plain RptPOSBill.
        If Trim(UCase(InvoiceType)) = "V" Then
            Dim SoldByPartyCode As String = ""
            SoldByPartyCode = Get_SingleValue("SELECT SoldBy FROM " & TRNTblName & " WHERE BillNo='" & Replace(BillNo_, "'", "''") & "'", "TrnBillMain", "SoldBy", False)

            P = New RptPOSBill_GST_TI()
            DocHeadKey = "POS_GSTInvoice"
            ' The CGST and IGST totals are exposed under the column names DP and TotalAmt.
            AddFld = ",a.CGSTAmount as DP,a.IGSTAmount as TotalAmt"
            InvoiceFld = ";GSTINPartyCode;CGSTAmt_Str;SGSTAmt_Str;IGSTAmt_Str"
            ' InvKey starts with ";" so it appends to InvVal, and its items must stay in the same
            ' order as InvoiceFld; the GST amounts follow once Get_TaxDetail has filled them for this bill.
            InvKey = ";" & Trim(SoldByPartyCode)
        ElseIf Trim(UCase(InvoiceType)) = "S" Then
            P = New RptPOSBill_GST_BOS()
            DocHeadKey = "POS_GSTBOS"
        Else
            P = New RptPOSBill
        End If

        Dim BillType As String = Get_BillType(Trim(BillNo_), Print_EditableBill)
        ' Only bill types R, D, W and G print; any other type returns without printing.
        If Trim(UCase(BillType)) = "R" Or Trim(UCase(BillType)) = "D" Or Trim(UCase(BillType)) = "W" Or Trim(UCase(BillType)) = "G" Then
            Sql = ""
            ' The label in Fld4 and the total column both follow BvTransfer ('P' means PV,
            ' otherwise BV). Line BV is (MRP-DP)*Qty; for example, MRP 120, DP 100 and Qty 3 give
            ' 60.
            Sql = "SELECT CASE WHEN a.BvTransfer='P' THEN 'Total P.V.:' ELSE 'Total B.V.:' END Fld4,a.BillNo,a.BillDate,a.FCode as IDNo,a.PartyName as MemName,0 as MobNo,'' as MemAdd,"
            Sql = Sql & "b.ProductId,b.ProductName,b.Qty,b.MRP,b.Rate,(b.MRP-b.DP)*b.Qty as BV,"
            Sql = Sql & AddTaxFld & "b.TaxAmount,b.NetAmount,CASE WHEN a.BvTransfer='P' THEN a.PVValue ELSE a.BVValue END as TotalBV,a.TotalQty,"
            Sql = Sql & "a.VoucherAmt as CV,a.CouponDiscAmt as CVValue,a.EPPAmt as TotalCV,"
            ' SmallLogo starts as an empty image column and is filled by Fill_SmallLogo_in_DataRow
            ' after retrieval.
            Sql += "a.TaxAmount,a.RndOff,a.NetPayable,Cast('' as Image) as SmallLogo" & AddFld
            ' For the two listed seller codes the state text is the company jurisdiction;
            ' otherwise it is the seller's state name, or blank when V#PartyDetail has no match.
            Sql += ",CASE WHEN (a.SoldBy='WR' OR a.SoldBy='WRR23') THEN '" & Trim(CompJurisdiction) & "' ELSE IsNull(c.StateName,'') END as Fld2"
            Sql += ",'" & SoldBy_POSBillHeader & "' as Fld1" 'For Invoice Header Text
            Sql += " FROM " & TRNTblName & " as a"
            Sql += " LEFT JOIN " & DETTblName & " as b ON a.BillNo=b.BillNo"
            ' Being a LEFT JOIN, this numbered subquery over kit or 'P' lines of the same bill
            ' removes no detail lines.
            Sql = Sql & " LEFT JOIN (Select Row_Number() Over(Order By BillId) as SNo,BillId,FSessId,BillNo From " & DETTblName & _
                    " Where (IsKit='Y' OR ProdType='P') AND BillNo" & _
                    " In ('" & Replace(Trim(BillNo_), "'", "''") & "')) as S ON b.BillId=S.BillId And b.BillNo=S.BillNo And a.FSessId=S.FSessId "
            Sql += "LEFT JOIN V#PartyDetail c ON a.SoldBy=c.PartyCode "
            Sql += " WHERE a.BillNo='" & Replace(Trim(BillNo_), "'", "''") & "'"

            MyWs.RetrData(MyDS, DocHeadKey, Sql, DsnName, UserName, Passw)
            Fill_SmallLogo_in_DataRow(MyDS, DocHeadKey, False)

            Dim IDNo As String = "", MemName As String = "", MemAdd As String = "", MobNo As String = "", SoldByState As String = ""
            ' The bill must exist, because the member details are taken from the first row of the
            ' result.
            IDNo = MyDS.Tables(DocHeadKey).Rows(0)("IDNo") : MemName = MyDS.Tables(DocHeadKey).Rows(0)("MemName")
            MemAdd = MyDS.Tables(DocHeadKey).Rows(0)("MemAdd") : MobNo = MyDS.Tables(DocHeadKey).Rows(0)("MobNo")

            '======Fill Tax Percentage & Tax Amount & Bill Amount
            Get_TaxDetail(Trim(BillNo_), False, False, Print_EditableBill)
            If Trim(UCase(InvoiceType)) = "V" Then InvKey = InvKey & ";" & CGSTAmt_Str & ";" & SGSTAmt_Str & ";" & IGSTAmt_Str
            ' A head-office seller prints the company jurisdiction instead of its own state.
            SoldByState = SoldBy_StateName : If SoldByIsHO = True Then SoldByState = CompJurisdiction

            ' Names and values pair by position. There are 13 base pairs, and type "V" adds four
            ' more (GSTINPartyCode and the three GST amounts), so inserting or reordering an item
            ' on one side only shifts every later field.
            Dim InvFld As String = "CompName;SoldAdd;TinNo;SoldPartyCIN;SoldPartyState;IDNo;MemName;MemAdd;MobNo;" & _
                                   "TaxPer_Str;TaxAmt_Str;Amount_Str;TotalAmt_Str" & InvoiceFld
            Dim InvVal As String = CompName & ";" & SoldBy_FullAdd & ";" & SoldBy_GSTIN & ";" & SoldBy_CINNo & ";" & SoldByState & ";" & IDNo & ";" & MemName & ";" & MemAdd & ";" & _
                                    MobNo & ";" & _
                                    TaxPer_Str & ";" & TaxAmt_Str & ";" & Amount_Str & ";" & TotalAmt_Str & InvKey
            Print_DSReport(MyDS, DocHeadKey, P, InvFld, InvVal, DsnName, UserName, Passw)
        End If
    End Sub

    ''' <summary>
    ''' Each pass closes the child at index i and then steps i back, so the loop keeps closing index
    ''' 0. The For bound is fixed at the starting count, so the exit comes from the empty-children
    ''' check. Example: with three children, index 0 is closed three times and the fourth pass
    ''' exits.
    ''' </summary>
    Public Sub Close_AllChild_Form(ByRef MDIFormName As Form)
        Dim i As Short
        For i = 0 To MDIFormName.MdiChildren.Length - 1
            If MDIFormName.MdiChildren.Length > 0 Then
                MDIFormName.MdiChildren(i).Close()
            Else
                Exit Sub
            End If
            i = i - 1
        Next
    End Sub

    ''' <summary>
    ''' Appends a block to Err_File.txt in the application's startup folder, holding a timestamp,
    ''' the bill-kind label and the message. Codes other than P, D and C leave the label empty.
    ''' </summary>
    Public Function Create_TextFile_N_WriteError(ByVal Error_Msg As String, ByVal BillType_P_D_C As String)
        'We Can call above sub from any Form, where we need to display error Msg popup also with the creation of error_file
        'EXAMPLE of Calling from Other Form
        'Create_TextFile_N_WriteError(ex.Message, "P") : MsgBox(ex.Message)
        Dim BillType_Str As String = ""
        If BillType_P_D_C = "P" Then
            BillType_Str = "PARTY "
        ElseIf BillType_P_D_C = "D" Then
            BillType_Str = "DISTRIBUTOR "
        ElseIf BillType_P_D_C = "C" Then
            BillType_Str = "CUSTOMER "
        End If
        Dim fname As String = "Err_File.txt"
        Dim sPath As String = System.IO.Path.Combine(Application.StartupPath, fname)
        ' The FileStream from File.Create is disposed at once so the writer below can open the
        ' file.
        If System.IO.File.Exists(sPath) = False Then
            'Create a file to write to.
            System.IO.File.Create(sPath).Dispose()
        End If
        ' Append mode keeps all earlier error blocks.
        Dim sw1 As New System.IO.StreamWriter(sPath, True)
        sw1.Write(vbCrLf & "---### START ###---" & vbCrLf & "===========================================================" & vbCrLf & _
                  "ERROR IN " & BillType_Str & "BILL ON DATED " & Format(Now, "dd-MMM-yyyy hh:mm:sstt") & ":" & vbCrLf & _
                  "===========================================================" & vbCrLf & Error_Msg & _
                  vbCrLf & "----### END ###----" & vbCrLf)
        sw1.Close()
    End Function

    ''' <summary>
    ''' Only emptiness and a minimum length of _MaxLen_GSTIN are checked; longer strings and any
    ''' characters pass. Each failure shows a message box before returning False.
    ''' </summary>
    Public Function IsValid_GSTIN(ByVal GSTIN_ As String) As Boolean
        If Len(GSTIN_) = 0 Then MsgBox("Please Enter GSTIN", MsgBoxStyle.Critical, "Blank!!!") : Return False
        If Len(GSTIN_) < _MaxLen_GSTIN Then MsgBox("Invalid Goods and Service Taxpayer Identification Number (GSTIN).", MsgBoxStyle.Critical, "Invalid!!!") : Return False
        Return True
    End Function

    Public Function Get_InvoiceType(ByVal InvoiceNo As String, Optional ByVal Print_EditableBill As Boolean = False) As String
        Dim TblName As String = "TrnBillMain"
        If Print_EditableBill = True Then TblName = "TrnEditBillMain"
        ' Reads InvoiceType from the main or edit bill table, depending on Print_EditableBill.
        Return Get_SingleValue("SELECT InvoiceType FROM " & TblName & " WHERE BillNo='" & Replace(InvoiceNo, "'", "''") & "'", "GetData", "InvoiceType", False)
    End Function

    Public Function Print_GST_Invoice(ByVal InvoiceNo As String, Optional ByVal Print_EditableBill As Boolean = False) As Boolean
        Cursor.Current = Cursors.WaitCursor
        Dim MyDs As New DataSet, P As Object
        Dim ReportTextObj As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim PayMode_Fld As String, PayMode_Val As String, InvFld As String, InvVal As String
        Dim Qry As String = "", Chk_TotalGST As String = "", OriginalText As String = "Original Copy"
        Dim InvoiceType As String = Get_InvoiceType(InvoiceNo, Print_EditableBill)
        Dim LayOut As String

        ' Only invoice types "V" and "S" choose a report class and layout.
        If Trim(UCase(InvoiceType)) = "V" Then
            P = New Rpt_GSTTaxInvoice
            LayOut = "GSTInvoice"
        ElseIf Trim(UCase(InvoiceType)) = "S" Then
            P = New Rpt_GSTBillofSupply
            LayOut = "GSTBOS"
        End If
        Qry = Gen_GST_Invoice_Qry(InvoiceNo, InvoiceType, Print_EditableBill)

        If MyDs.Tables.Contains(LayOut) = True Then MyDs.Tables(LayOut).Clear()
        MyWs.RetrData(MyDs, LayOut, Qry, DsnName, UserName, Passw)

        ' An empty result shows a message and returns False before any report object is touched.
        If MyDs.Tables(LayOut).Rows.Count = 0 Then MsgBox("Bill Not Found!!!", MsgBoxStyle.Critical, "Not Found!!!") : Return False

        ' The text object in report section 1 is relabelled "Total B.V." on both layouts.
        ReportTextObj = P.ReportDefinition.Sections(1).ReportObjects("RptTxtTotalBV")
        ReportTextObj.Text = "Total B.V."

        ' Only tax invoices append the six tax field pairs. For "S", InvFld and InvVal are never
        ' assigned and add nothing to the concatenations below.
        If Trim(UCase(InvoiceType)) = "V" Then
            Get_TaxDetail(Trim(InvoiceNo), False, False, Print_EditableBill)
            InvFld = ";TaxPer_Str;CGSTAmt_Str;SGSTAmt_Str;IGSTAmt_Str;Amount_Str;TotalAmt_Str"
            InvVal = ";" & TaxPer_Str & ";" & CGSTAmt_Str & ";" & SGSTAmt_Str & ";" & IGSTAmt_Str & ";" & _
                       Amount_Str & ";" & TotalAmt_Str
        End If

        ' CompInfo and CompInfo2 get empty values from the leading ";;", and PayMode_Str gets the
        ' pay-mode text for this bill.
        PayMode_Fld = "CompInfo;CompInfo2;PayMode_Str" & InvFld
        PayMode_Val = ";;" & Get_PayMode_String(Trim(InvoiceNo), Print_EditableBill) & InvVal

        Print_DSReport(MyDs, LayOut, P, PayMode_Fld, PayMode_Val, DsnName, UserName, Passw)
        Cursor.Current = Cursors.Default
        Return True
    End Function

End Module
