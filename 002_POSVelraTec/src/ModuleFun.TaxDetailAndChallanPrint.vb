' Builds the printable pieces of bills and challans (bill type, tax summary columns, receiver
' lines, party details) and opens Crystal Reports through one shared viewer routine, along with
' FlexCell grid locking helpers and a master-table loader. Each lookup builds a SQL string,
' doubles single quotes in the key, and fills a fresh DataSet table through MyWs.RetrData with the
' module's DSN and credentials. Results go either into return values or into module-level
' variables such as the tax column strings and Get_PartyDetail_* fields, which callers read after
' the call. Print_PickList and Print_Challan fetch their rows, build a semicolon-separated list of
' parameter names and a matching list of values, and hand both to Print_DSReport, which binds them
' to the report and shows FrmReportViewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math

Partial Module ModuleFun


    'Edited On 18-aug-2020
    Public Function Get_BillType(ByVal Bill_No As String, Optional ByVal Print_EditableBill As Boolean = False) As String

        ' Sql is a module-level variable shared by several routines here, so it is blanked before
        ' reuse and again after the query.
        Sql = ""
        Dim ActTrnTbl As String
        Dim Ds As New DataSet
        Dim Get_BillTy As String
        ActTrnTbl = "TrnBillMain"
        ' Editable bills live in a parallel header table, so the flag only changes which table is
        ' read, not the query shape.
        If Print_EditableBill = True Then
            ActTrnTbl = "TrnEditBillMain"
        End If

        ' The bill number is trimmed and each single quote doubled so it stays inside the SQL
        ' string literal, e.g. O'Neil becomes O''Neil.
        Sql = "Select BillType From " & ActTrnTbl & " Where BillNo='" & Replace(Trim(Bill_No), "'", "''") & "'"
        If Ds.Tables.Contains("BillType") = True Then Ds.Tables("BillType").Clear()
        MyWs.RetrData(Ds, "BillType", Sql, DsnName, UserName, Passw)
        ' Only the first matching row's BillType is used.
        If Ds.Tables("BillType").Rows.Count > 0 Then
            Get_BillTy = CType(Ds.Tables("BillType").Rows(0)("BillType"), String)
        End If

        Sql = ""

        Return Get_BillTy

    End Function

    ''' <summary>
    ''' The result is carried in the module-level strings TaxPer_Str, Amount_Str, TaxAmt_Str,
    ''' TotalAmt_Str and the CGST/SGST/IGST strings, which a report reads as parallel columns.
    ''' </summary>
    Public Function Get_TaxDetail(ByVal Bill_No As String, Optional ByVal IsSaleReturn As Boolean = False, _
                                  Optional ByVal IsPurchase As Boolean = False, Optional ByVal Print_EditableBill As Boolean = False) As String

        Dim Ds_Tax As New DataSet
        Dim Tax_Des_TblName As String
        Dim J As Integer
        Dim Tot_Amt_Pub, Tax_Amt_Pub As Double
        Dim Amt, Tot_Amt, Tax_Amt, CGstR, SGSTTR, IGSTTR As Double
        Dim Amt_Str, Tax_Amt_Str As String
        Dim Sql1 As String
        Dim Tax_Tot_Amt, Tax_CGstR, Tax_SGSTTR, Tax_IGSTTR As Double
        Dim Get_TaxIn_Str As String

        'Edited On 26-may-2021
        Dim FNo As String


        Dim Tbl_TaxTrate As String = "LoadTaxDtl"

        'Edited On 20-Jan-2020
        Dim Max_Row_In_Tax_Str As Integer = 0


        Tot_Amt_Pub = 0
        Tax_Amt_Pub = 0
        Tax_Tot_Amt = 0
        Amt = 0
        Tax_Amt = 0
        Tot_Amt = 0
        CGstR = 0
        SGSTTR = 0
        IGSTTR = 0
        Tax_CGstR = 0
        Tax_SGSTTR = 0
        Tax_IGSTTR = 0

        ' Each column string is reset to its header on every call, so a second call does not
        ' append to the previous bill's lines.
        TaxPer_Str = "Tax (%)"
        Amount_Str = "Amount"
        TaxAmt_Str = "Tax Amt."
        TotalAmt_Str = "Total Amt"
        CGSTAmt_Str = "CGST Amt."
        SGSTAmt_Str = "SGST Amt."
        IGSTAmt_Str = "IGST Amt."
        Try

            Get_TaxIn_Str = ""
            FNo = ""
            Amt_Str = "      "
            Tax_Amt_Str = "     "

            FNo = Replace(Trim(Bill_No), "'", "''")
            Tax_Des_TblName = "TrnBillDetails"
            If Print_EditableBill = True Then
                Tax_Des_TblName = "TrnEditBillDetails"
            End If
            ' Purchase takes precedence over the sale-return and editable-bill flags; it reads
            ' M_InwardDetail keyed by InwardNo.
            If IsPurchase = True Then
                Tax_Des_TblName = "M_InwardDetail"
                ' Lines are grouped by the combined rate Tax+CGST+IGST, so a line with Tax 2.5,
                ' CGST 2.5, IGST 0 falls in the 5 group; lines whose combined rate is 0 are left
                ' out entirely.
                Sql1 = "SELECT (Tax+CGST+IGST)Tax,Sum(Amount) as Amount,Sum(TaxAmt+CGSTAmount+IGSTAmount) as TaxAmount," &
                       "Sum(TaxAmt) as SGSTAmount,Sum(CGSTAmount) as CGSTAmount,Sum(IGSTAmount) as IGSTAmount," &
                       "Round(Sum(Amount+TaxAmt+CGSTAmount+IGSTAmount),2) as NetAmount " &
                       "FROM " & Tax_Des_TblName & " WHERE (Tax+CGST+IGST)>0 AND InwardNo='" & FNo & "' GROUP BY (Tax+CGST+IGST)"
            Else
                If IsSaleReturn = False Then
                    ' For sales the Amount column comes from NetAmount, and the TaxAmount column
                    ' is reported as the SGST part.
                    Sql1 = "Select (Tax+CGST+IGST)Tax,Sum(NetAmount) as Amount," &
                       "Sum(TaxAmount+CGSTAmount+IGSTAmount) as TaxAmount," &
                       "Sum(TaxAmount) as SGSTAmount,Sum(CGSTAmount) as CGSTAmount,Sum(IGSTAmount) as IGSTAmount," &
                       "Round(Sum(NetAmount+TaxAmount+CGSTAmount+IGSTAmount),2) as NetAmount " &
                       "From " & Tax_Des_TblName & " Where (Tax+CGST+IGST)>0 AND BillNo='" & FNo & "' Group By (Tax+CGST+IGST)"
                Else
                    ' Sales returns carry a single Tax rate, so the SGST, CGST and IGST columns
                    ' are returned as constant 0 to keep the same column set for the loop below.
                    Sql1 = "Select Tax,Sum(Amount) as Amount,Sum(TaxAmount) as TaxAmount,Round(Sum(Amount+TaxAmount),2) as NetAmount,0 as SGSTAmount,0 as CGSTAmount,0 as IGSTAmount From TrnSalesReturnDetail Where Tax>0 AND SReturnNo='" & FNo & "' Group By Tax"
                End If
            End If


            If Ds_Tax.Tables.Contains(Tbl_TaxTrate) = True Then Ds_Tax.Tables(Tbl_TaxTrate).Clear()
            MyWs.RetrData(Ds_Tax, Tbl_TaxTrate, Sql1, DsnName, UserName, Passw)
            If Ds_Tax.Tables(Tbl_TaxTrate).Rows.Count > 0 Then

                Max_Row_In_Tax_Str = Ds_Tax.Tables(Tbl_TaxTrate).Rows.Count

                ' Each rate group adds one line to every column string, and the running totals
                ' feed a final Total line, so each string ends with header, N rate lines and a
                ' total line; e.g. rates 5 and 12 give TaxPer_Str "Tax (%)", "5 %", "12 %",
                ' "Total:".
                For J = 0 To Ds_Tax.Tables(Tbl_TaxTrate).Rows.Count - 1

                    Amt = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("Amount"), Double)
                    Tax_Amt = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("TaxAmount"), Double)
                    Tot_Amt = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("NetAmount"), Double)
                    CGstR = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("CGSTAmount"), Double)
                    SGSTTR = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("SGSTAmount"), Double)
                    IGSTTR = CType(Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("IGSTAmount"), Double)

                    Tax_CGstR += CGstR
                    Tax_SGSTTR += SGSTTR
                    Tax_IGSTTR += IGSTTR

                    CGSTAmt_Str += vbCrLf & CGstR
                    SGSTAmt_Str += vbCrLf & SGSTTR
                    IGSTAmt_Str += vbCrLf & IGSTTR

                    Tot_Amt_Pub = Tot_Amt_Pub + Amt
                    Tax_Amt_Pub = Tax_Amt_Pub + Tax_Amt
                    Tax_Tot_Amt = Tax_Tot_Amt + Tot_Amt

                    TaxPer_Str = (TaxPer_Str & vbCrLf) & Ds_Tax.Tables(Tbl_TaxTrate).Rows(J)("Tax") & " %"
                    ' Doubles are appended with default string conversion, so amounts show without
                    ' fixed decimals (100.5, not 100.50); only NetAmount is rounded to 2 places in
                    ' SQL.
                    Amount_Str = Amount_Str & vbCrLf & Amt
                    TaxAmt_Str = TaxAmt_Str & vbCrLf & Tax_Amt
                    TotalAmt_Str = TotalAmt_Str & vbCrLf & Tot_Amt
                Next
                TaxPer_Str += vbCrLf & "Total:"
                Amount_Str &= vbCrLf & Tot_Amt_Pub
                TaxAmt_Str &= vbCrLf & Tax_Amt_Pub
                TotalAmt_Str &= vbCrLf & Tax_Tot_Amt

                CGSTAmt_Str &= vbCrLf & Tax_CGstR
                SGSTAmt_Str &= vbCrLf & Tax_SGSTTR
                IGSTAmt_Str &= vbCrLf & Tax_IGSTTR
            End If
        Catch ex As Exception
            ' Any failure in the query or conversions is shown to the user and the column strings
            ' are left as far as they were built.
            MsgBox(ex.Message)
        End Try

    End Function

    'Print_ReceiverDtl
    Public Function Get_ReceiverDetail(ByVal BillNo As String) As String

        Dim Ds_Rcvr As New DataSet
        Dim Tbl_RcvrDtl As String = "RcvrDtl"
        Dim Sql_Rcvr, Get_RcvrDtl As String
        Get_RcvrDtl = ""

        ' Receiver details are always read from TrnBillMain, whatever table holds the bill's
        ' lines.
        Sql_Rcvr = "Select ReceiverID as ReceiverID,ReceiverName as ReceiverName,ReceiverMNo as ReceiverMNo,ReceiverIDProof as ReceiverIDProof From TrnBillMain Where BillNo='" & Replace(Trim(BillNo), "'", "''") & "'"
        If Ds_Rcvr.Tables.Contains(Tbl_RcvrDtl) = True Then Ds_Rcvr.Tables(Tbl_RcvrDtl).Clear()
        MyWs.RetrData(Ds_Rcvr, Tbl_RcvrDtl, Sql_Rcvr, DsnName, UserName, Passw)
        ' With no matching bill the four labels are still returned with empty values, so the
        ' printed block keeps its layout.
        If Ds_Rcvr.Tables(Tbl_RcvrDtl).Rows.Count = 0 Then
            Get_RcvrDtl = "Receiver Id No.: "
            Get_RcvrDtl += vbCrLf & "Receiver Name:  "
            Get_RcvrDtl += vbCrLf & "Mobile No.:     "
            Get_RcvrDtl += vbCrLf & "ID Proof:       "
        Else
            Get_RcvrDtl = "Receiver Id No.: " & Ds_Rcvr.Tables(Tbl_RcvrDtl).Rows(0)("ReceiverID") & vbCrLf
            Get_RcvrDtl = Get_RcvrDtl & "Receiver Name:  " & Ds_Rcvr.Tables(Tbl_RcvrDtl).Rows(0)("ReceiverName") & vbCrLf
            Get_RcvrDtl = Get_RcvrDtl & "Mobile No.:        " & Ds_Rcvr.Tables(Tbl_RcvrDtl).Rows(0)("ReceiverMNo") & vbCrLf
            Get_RcvrDtl = Get_RcvrDtl & "ID Proof:           " & Ds_Rcvr.Tables(Tbl_RcvrDtl).Rows(0)("ReceiverIDProof") & vbCrLf
        End If

        Return Get_RcvrDtl

    End Function

    ''' <summary>
    ''' ReportName is typed Object, so SetDataSource and SetParameterValue are resolved at run time
    ''' on whatever report instance is passed.
    ''' </summary>
    Public Function Print_DSReport(ByRef DSName As DataSet, _
                                   ByVal TblName As String, _
                                   ByVal ReportName As Object, _
                                   ByVal ParaName As String, _
                                   ByVal ParaValue As String, _
                                   ByVal DSNNm As String, _
                                   ByVal UserNm As String, _
                                   ByVal Password As String)

        Dim i As Integer
        ' Names and values are split on ";" and paired by position, so the two lists must have the
        ' same order and count and no value may itself contain a semicolon.
        Dim arrParaName() As String = ParaName.Split(";")
        Dim arrParaValue() As String = ParaValue.Split(";")
        Try
            ' An empty table stops here with the text "No Record Found" and no viewer opens; a
            ' shown report sets the result to True.
            If DSName.Tables(TblName).Rows.Count = 0 Then
                Print_DSReport = "No Record Found"
                Exit Function
            End If
            With ReportName
                .SetDataSource(DSName.Tables(TblName))
                If ParaName <> "" Then
                    For i = 0 To arrParaName.Length - 1
                        .SetParameterValue(arrParaName(i), arrParaValue(i))
                    Next
                End If
            End With
            Dim objForm As New FrmReportViewer(ReportName)
            objForm.Show()
            Print_DSReport = True
        Catch ex As Exception
            MsgBox(ex.Message & " :Prnt-Err")
        End Try
    End Function

    Public Function Load_WEB_MasterTables() As Boolean
        ' Each table gets an AStatus text column that maps ActiveStatus 'Y' to Active and anything
        ' else to Deactive.
        Dim ActiveSql As String = "Select *,Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As AStatus From "
        Try

            ' City and district masters are derived from distinct non-empty values in the member
            ' master, each marked active with a constant 'Y'.
            Sql = "Select Distinct City,'Y' as ActiveStatus From M_MemberMaster Where City<>''"
            Create_MasterTables(Sql, Tbl_WEB_MemberCityMstr, "", "", "", Nothing)
            Sql = ""

            Sql = "Select Distinct District,'Y' as ActiveStatus From M_MemberMaster Where District<>''"
            Create_MasterTables(Sql, Tbl_WEB_MemberDistrictMstr, "", "", "", Nothing)
            Sql = ""

            Sql = ActiveSql & "M_CourierMaster"
            Create_MasterTables(Sql, "M_CourierMaster", "", "", "", Nothing)
            Sql = ""
            ' True is set only after all three tables are built; an exception shows a message and
            ' leaves the default False.
            Load_WEB_MasterTables = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Public Sub Print_PickList(ByVal PLNo_ As String, Optional ByVal PrintFSessId As Integer = 0)
        ' A zero or negative session id falls back to the current FSessId.
        If Val(PrintFSessId) <= 0 Then PrintFSessId = Val(FSessId)
        Dim Heading, Para, Report_File As String
        Dim Ds As New DataSet
        Dim ObjRpt As New Object
        ObjRpt = New Rpt_PickList
        Dim InvoiceTy As String = "PICK LIST"
        Sql = ""

        ' PLNo_ may hold several pick-list numbers joined by "','"; each piece has its quotes
        ' doubled and is rejoined, so "P1','P2" becomes IN('P1','P2'). The aliases rename
        ' pick-list columns to the names the report expects.
        Sql = "SELECT AId as SpillIncome,PLNo as BillNo,PLDate as BillDate,OrderNo as SBillNo,OrderDate as EntryDate,*,OrdQty as Qty,DispQty as DisQty FROM V#PrintPickList " &
              "WHERE FSessId='" & Val(PrintFSessId) & "' AND PLNo IN('" & Join(Array.ConvertAll(Split(Trim(PLNo_), "','"), Function(s As String) Replace(s, "'", "''")), "','") & "')"

        If Ds.Tables.Contains("LoadPickList") = True Then Ds.Tables("LoadPickList").Clear()
        MyWs.RetrData(Ds, "LoadPickList", Sql, DsnName, UserName, Passw)
        If Ds.Tables("LoadPickList").Rows.Count = 0 Then
            MsgBox("No Pick List Found!!!", MsgBoxStyle.Critical, "Sorry!!!")
            Exit Sub
        End If

        ' The five names here are matched by position with the five values in Para.
        Heading = "CompName;CompAdd;InvoiceType;SoldByName;SoldByAdd"
        Para = CompName & ";" & CompAdd & ";" & InvoiceTy & ";" & SoldBy_Name & ";" & SoldBy_FullAdd
        Print_DSReport(Ds, "LoadPickList", ObjRpt, Heading, Para, WebDsnName, WebUserName, WebPassw)
    End Sub

    Public Sub Print_Challan(ByVal ChallanNo As String, Optional ByVal Print_FSessId As Integer = 0)
        Cursor.Current = Cursors.WaitCursor
        ' Unlike the pick list, only a zero session id falls back to the current FSessId.
        If Val(Print_FSessId) = 0 Then Print_FSessId = Val(FSessId)
        Dim Heading, Para As String
        Dim Ds As New DataSet
        Dim ObjRpt As New Object
        ObjRpt = New RptNewChallanFormat
        Dim Party_Code, Party_Name, Party_Add1, Contact_No, Comp_OrgAdd As String

        Party_Add1 = "" : Contact_No = ""
        Comp_OrgAdd = "Regd Office : " & CompanyName_ & ", " & CompRegOffAdd
        ' The LEFT JOIN returns one row per challan detail line, repeating the header fields;
        ' FirmLogo is an empty image column in each row.
        Sql = "Select a.ContactNo,a.PartyAdd,Cast('' as Image) as FirmLogo,a.Status as CStatus," & _
            "a.ChallanNo as InvoiceNo,Replace(Convert(Varchar,a.ChallanDate,106),' ','-') as InvoiceDate,a.ChallanBy ," & _
            "c.PartyName as ChallanByParty,a.ChallanTo,a.PartyName,'' as PartyAdd," & _
            "TotalQty,NetPayable,Case When ChallanFor='C' Then 'CUSTOMER' " & _
            "When ChallanFor='P' Then 'PARTY' Else 'UNKNOWN' End As ChallanFor," & _
            "b.ProdId,b.ProductName,b.BatchNo,b.Qty,b.Rate,b.Amount,a.Remarks " & _
            "From TrnChallanMain as a " & _
            "LEFT JOIN TrnChallanDetail as b ON a.ChallanNo=b.ChallanNo And a.FSessId=b.FSessId " & _
            "LEFT JOIN M_LedgerMaster as c ON a.ChallanBy=c.PartyCode " & _
            "WHERE 1=1 AND a.FSessId='" & Val(Print_FSessId) & "' AND a.ChallanNo='" & Replace(Trim(ChallanNo), "'", "''") & "'"
        If Ds.Tables.Contains("GetChlDtl") = True Then Ds.Tables("GetChlDtl").Clear()
        MyWs.RetrData(Ds, "GetChlDtl", Sql, DsnName, UserName, Passw)
        If Ds.Tables("GetChlDtl").Rows.Count = 0 Then
            ' The wait cursor is reset on both the early exit and the normal end.
            MsgBox("No Challan Found!!!", MsgBoxStyle.Critical, "Sorry!!!") : Cursor.Current = Cursors.Default : Exit Sub
        End If
        Fill_Logo_in_DataRow(Ds, "GetChlDtl", False)
        ' Header values are taken from the first row, which holds the same header data as every
        ' other row for this challan.
        Party_Code = CType(Ds.Tables("GetChlDtl").Rows(0)("ChallanBy"), String)
        Party_Name = CType(Ds.Tables("GetChlDtl").Rows(0)(Clm_PartyMstr_Dis), String)
        Party_Add1 = CType(Ds.Tables("GetChlDtl").Rows(0)("PartyAdd"), String)
        Contact_No = CType(Ds.Tables("GetChlDtl").Rows(0)("ContactNo"), String)

        ' Ten parameter names are paired by position with the ten values in Para; the party
        ' address is trimmed and upper-cased first.
        Heading = "CompName;CompAdd;PartyName;PartyAdd;ChallanBy;CompOfcAdd;CompTINNo;ContactNo;SoldByGroupId;SoldByState"
        Para = CompName & ";" & SoldBy_FullAdd & ";" & Party_Name & ";" & UCase(Trim(Party_Add1)) & ";" & Party_Code & ";" & Comp_OrgAdd & ";" & SoldBy_TINNo & ";" & Trim(Contact_No) & ";" & Trim(LoginGroupId) & ";" & Trim(SoldBy_StateName)
        Print_DSReport(Ds, "GetChlDtl", ObjRpt, Heading, Para, WebDsnName, WebUserName, WebPassw)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Results are returned through the module-level Get_PartyDetail_* variables, and the Boolean
    ''' tells whether a party row was found.
    ''' </summary>
    Public Function Get_PartyDetail(ByVal PartyCode_ As String) As Boolean
        ' All outputs are cleared first, so a blank code or unknown party returns False with every
        ' field empty rather than the last party's data.
        Get_PartyDetail_UserDefCode = "" : Get_PartyDetail_Name = "" : Get_PartyDetail_Add1 = ""
        Get_PartyDetail_Add2 = "" : Get_PartyDetail_FullAdd = "" : Get_PartyDetail_City = "" : Get_PartyDetail_MobNo = "" : Get_PartyDetail_PHNo = ""
        Get_PartyDetail_Pincode = "" : Get_PartyDetail_StateName = "" : Get_PartyDetail_StateCode = 0

        If Trim(PartyCode_) = "" Then Return False
        Dim Ds As New DataSet
        Sql = "Select a.*,IsNull(StateName,'') as StateName From M_LedgerMaster as a" & _
                " LEFT JOIN M_StateDivMaster as b ON a.StateCode=b.StateCode" & _
                " Where PartyCode='" & Replace(Trim(PartyCode_), "'", "''") & "'"
        If Ds.Tables.Contains(Tbl_PartyMstr) = True Then Ds.Tables(Tbl_PartyMstr).Clear()
        MyWs.RetrData(Ds, Tbl_PartyMstr, Sql, DsnName, UserName, Passw)
        If Ds.Tables(Tbl_PartyMstr).Rows.Count = 0 Then Return False

        Get_PartyDetail_Name = Ds.Tables(Tbl_PartyMstr).Rows(0)(Clm_PartyMstr_Dis)
        Get_PartyDetail_UserDefCode = Ds.Tables(Tbl_PartyMstr).Rows(0)("UserPartyCode")
        Get_PartyDetail_Add1 = Ds.Tables(Tbl_PartyMstr).Rows(0)("Address1")
        Get_PartyDetail_Add2 = Ds.Tables(Tbl_PartyMstr).Rows(0)("Address2")
        Get_PartyDetail_City = Ds.Tables(Tbl_PartyMstr).Rows(0)(Clm_CityMstr_Dis)
        Get_PartyDetail_Pincode = Ds.Tables(Tbl_PartyMstr).Rows(0)("PinCode")
        Get_PartyDetail_StateName = Ds.Tables(Tbl_PartyMstr).Rows(0)(Clm_StateMstr_Dis)
        Get_PartyDetail_StateCode = Ds.Tables(Tbl_PartyMstr).Rows(0)(Clm_StateMstr_Val)
        Get_PartyDetail_MobNo = Ds.Tables(Tbl_PartyMstr).Rows(0)("MobileNo")
        Get_PartyDetail_PHNo = Ds.Tables(Tbl_PartyMstr).Rows(0)("PhoneNo")
        ' This line builds SoldBy_CityPinCode from the SoldBy globals, not from the party row just
        ' read.
        SoldBy_CityPinCode = SoldBy_CityName & " - " & SoldBy_PinCode

        ' The state name is appended in brackets only when present, e.g. "A1, City: C - P (S)"
        ' versus "A1, City: C - P".
        If Trim(Get_PartyDetail_StateName) = "" Then
            Get_PartyDetail_FullAdd = Get_PartyDetail_Add1 & ", City: " & Get_PartyDetail_City & " - " & Get_PartyDetail_Pincode
        Else
            Get_PartyDetail_FullAdd = Get_PartyDetail_Add1 & ", City: " & Get_PartyDetail_City & " - " & Get_PartyDetail_Pincode & " (" & Get_PartyDetail_StateName & ")"
        End If

        Get_PartyDetail = True
    End Function

    Public Function GridDisable(ByVal Row As Integer, _
                   ByVal Col As Integer, ByVal Escp As Integer, ByVal GrdName As FlexCell.Grid)
        ' The passed Row and Col values are replaced by the loop, so every data row from 1 and
        ' every column from 2 is locked; row 0 and columns 0 and 1 are not touched.
        For Row = 1 To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = True
                ' Column Escp is unlocked again after being locked, leaving it as the one editable
                ' column in each row.
                If Col = Escp Then
                    GrdName.Cell(Row, Escp).Locked = False
                End If
            Next Col
        Next Row
    End Function

    Public Function GridEnable(ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        ' Unlocks the same range GridDisable locks: rows from 1 and columns from 2.
        For Row = 1 To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = False
            Next Col
        Next Row
    End Function

    Public Function GridClearRow(ByVal Strt As Integer, ByVal Row As Integer, _
                                 ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        ' Clears text from row Strt to the last row, starting at column 1, so column 0 keeps its
        ' contents.
        For Row = Strt To GrdName.Rows - 1
            For Col = 1 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Text = ""
            Next Col
        Next Row
    End Function

    Public Function GridDisableSingleRow(ByVal Strt As Integer, ByVal Row As Integer, _
               ByVal Col As Integer, ByVal GrdName As FlexCell.Grid, ByVal EndRow As Integer)
        ' EndRow is exclusive: rows Strt through EndRow - 1 are locked, from column 2 onward.
        For Row = Strt To EndRow - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = True
            Next Col
        Next Row
    End Function

    Public Function GetMacAddress()
        ' Takes the physical address of the first interface the system lists, stores it in
        ' MAC_Address and also returns it as text.
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        MAC_Address = nics(0).GetPhysicalAddress.ToString
        GetMacAddress = nics(0).GetPhysicalAddress.ToString
    End Function

End Module
