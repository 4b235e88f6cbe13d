Imports NTCNamespace
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.Data.SqlTypes
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.text

Partial Module ModuleFun

    ''' <summary>
    ''' Filters table TblNm of Mstr_DS with the DataView row-filter expression Cond, not SQL.
    ''' ToTable then copies the matching rows into a detached table, so the row added below goes
    ''' only into that copy and never into the cached master table. The outer DataView sorts the
    ''' copy again by SortBy. DisFld and ValFld must both be columns of TblNm.
    ''' </summary>
    Public Sub Fill_Short_FastConditionalCombo(ByVal TblNm As String, ByVal Cond As String, ByVal CmbNm As ComboBox, ByVal SortBy As String, ByVal DisFld As String, ByVal ValFld As String, ByVal AddRw As Boolean, Optional ByVal RwStr As String = "", Optional ByVal NoRwStr As String = "")
        '       *******Add BlankRow In ComboBox*******
        Dim tDv As New DataView(New DataView(Mstr_DS.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows).ToTable(), "", SortBy, DataViewRowState.CurrentRows)
        ' When at least one row matches, AddRw adds one extra row that carries only the display
        ' text RwStr. Its value column is not set, so that column keeps whatever a new row gets by
        ' default. Where the extra row appears in the list follows the SortBy order.
        If tDv.Count > 0 Then
            If AddRw = True Then
                Dim dr As DataRowView = tDv.AddNew()
                dr(DisFld) = RwStr
                ' EndEdit commits the pending new row into the copied table. Until then it is only
                ' an edit in progress on the view.
                dr.EndEdit()
            End If
        Else
            ' When nothing matches, a single placeholder row is added, with value "-1" and text
            ' NoRwStr. The combo therefore never binds to an empty list, and a caller can
            ' recognise the "nothing to pick" case by the value -1.
            Dim dr As DataRowView = tDv.AddNew()
            dr(ValFld) = "-1"
            dr(DisFld) = NoRwStr
            dr.EndEdit()
        End If
        ' The combo's items are the DataRowView rows of the sorted copy. DisplayMember and
        ' ValueMember name columns of that copy.
        CmbNm.DataSource = tDv
        CmbNm.DisplayMember = DisFld
        CmbNm.ValueMember = ValFld
    End Sub

    ''' <summary>
    ''' Gives a blinking look to a prompt control. Each call picks one of two fore colours from
    ''' whether the current clock second is even or odd. With ChangeMsgSize it also picks one of two
    ''' bold Verdana sizes, 9 pt or 9.4 pt. Calls made within the same second look the same, and the
    ''' look flips when the second changes. UseDefaultClr replaces both passed colours with DimGray
    ''' and Black. No return type is declared, so the same control comes back typed as Object.
    ''' </summary>
    Public Function Show_N_Hide_Prompt(ByRef CntName As Control, ByVal ForeClr1 As Color, ByVal ForeClr2 As Color, Optional ByVal ChangeMsgSize As Boolean = False, Optional ByVal UseDefaultClr As Boolean = False)
        If UseDefaultClr = True Then
            ForeClr1 = Color.DimGray
            ForeClr2 = Color.Black
        End If
        ' Example: at 10:15:42 the second 42 is even, so the control gets ForeClr1 and 9 pt; at
        ' 10:15:43 it gets ForeClr2 and 9.4 pt. A new Font object is created on every call that
        ' changes the size.
        If TimeOfDay.Second Mod 2 = 0 Then
            If ChangeMsgSize = True Then
                CntName.Font = New Font("Verdana", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            End If
            CntName.ForeColor = ForeClr1
        ElseIf TimeOfDay.Second Mod 2 = 1 Then
            If ChangeMsgSize = True Then
                CntName.Font = New Font("Verdana", 9.4, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            End If
            CntName.ForeColor = ForeClr2
        End If
        Return CntName
    End Function

    ''' <summary>
    ''' Returns the named field values of the first matching row, joined by commas. It looks first
    ''' in the cached Mstr_DS table and queries the database only when the cache has no match. Cond
    ''' serves as both a DataView filter and a SQL WHERE body, so it must be valid in both.
    ''' DB_FldName is both the SQL select list and the list of column names read back.
    ''' </summary>
    Public Function Get_FastSingleData(ByVal TblNm As String, ByVal Cond As String, ByVal SortBy As String, ByVal DB_FldName As String, Optional ByVal NoRwStr As String = "") As String
        Dim DtView As DataView

        ' Starts from "" so that either branch can append to it. The function-name variable is the
        ' accumulator for the result.
        Get_FastSingleData = ""
        DtView = New DataView(Mstr_DS.Tables(TblNm), _
            Cond, SortBy, DataViewRowState.CurrentRows)

        If DtView.Count > 0 Then
            ' Column names are used exactly as split on ",". For example, "CatName,CatId" reads
            ' the columns CatName and CatId and might return "Grocery,5". A space after a comma
            ' would become part of the column name. Only row 0 is read, so with several matches
            ' the first row in SortBy order wins.
            Dim FieldsName() As String = DB_FldName.Split(",")
            For I As Integer = 0 To FieldsName.Length - 1
                If I > 0 Then Get_FastSingleData += ","
                Get_FastSingleData &= DtView(0)(FieldsName(I))
            Next
        Else
            ' On a cache miss, a plain SELECT is built over the same table name, with Cond as the
            ' WHERE body. SortBy plays no part here, so with several rows the first row the server
            ' returns is used.
            Sql = "Select " & DB_FldName & " From " & TblNm & " Where " & Cond

            ' The shared scratch table is emptied first, so that rows left from an earlier lookup
            ' cannot be read back as this lookup's result.
            If Temp_Ds.Tables.Contains("Get_MemDtll") = True Then Temp_Ds.Tables("Get_MemDtll").Clear()
            MyWs.RetrData(Temp_Ds, "Get_MemDtll", _
                Sql, DsnName, UserName, Passw)
            If Temp_Ds.Tables("Get_MemDtll").Rows.Count > 0 Then
                Dim FieldsName() As String = DB_FldName.Split(",")
                For I As Integer = 0 To FieldsName.Length - 1
                    If I > 0 Then Get_FastSingleData += ","
                    Get_FastSingleData &= Temp_Ds.Tables("Get_MemDtll").Rows(0)(FieldsName(I))
                Next
            End If
        End If
        ' Covers both cases: no match in the cache or the database, and a match whose fields all
        ' came out empty. Either way the caller gets NoRwStr, which defaults to "".
        If Get_FastSingleData = "" Then Get_FastSingleData = NoRwStr
    End Function

    ''' <summary>
    ''' Prints a three-column Rpt_3Clms report. It sets two heading texts from ClmHead, builds the
    ''' title parameters and hands Query to Print_Report with export code 0 and no file name.
    ''' ClmHead needs at least two ";" parts, such as "Category;Notes"; with only one part, index 1
    ''' does not exist and the call throws.
    ''' </summary>
    Public Sub Print_3Cols_Report_Old(ByVal Query As String, ByVal ClmHead As String, ByVal ReportHeading As String, ByVal Rpt_Info As String)
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_3Clms

        Dim ClmHeadStr() As String = ClmHead.Split(";")
        CType(RptObj.ReportDefinition.Sections(2).ReportObjects("TxtName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmHeadStr(0)
        ' A blank or whitespace-only second heading falls back to the text "Remarks".
        If Trim(ClmHeadStr(1)) = "" Then
            CType(RptObj.ReportDefinition.Sections(1).ReportObjects("TxtRemarks"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Remarks"
        Else
            CType(RptObj.ReportDefinition.Sections(1).ReportObjects("TxtRemarks"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Trim(ClmHeadStr(1))
        End If

        ' Parameter names and their values are two ";" lists kept in the same order, so CompName,
        ' CompAdd, the heading and Rpt_Info line up by position. Reordering one list without the
        ' other puts values under the wrong names.
        Dim ParaName As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & ReportHeading & ";" & Rpt_Info
        Dim RptQuery As String = Query
        ReportDs.Clear()
        ' Tbl_CatMstr is passed as the table name whatever Query selects.
        Print_Report(RptQuery, ReportDs, Tbl_CatMstr, RptObj, ParaName, RptTitle, DsnName, UserName, Passw, 0, "", False)
    End Sub

    ''' <summary>
    ''' Prints a fixed category report: each sub category under its category as the group, with
    ''' description and status. The headings and title text are fixed here.
    ''' </summary>
    Public Sub Grp4ColsReport()
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_1Grp4Clms
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Name"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Sub Category Name"
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("PassDesc"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Description"
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("GrpName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Category Name: "
        Dim ParaName As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = "Sample Company Private Limited;12 Example Road Sampletown;Category Report;All Category Report -123524 - Test Report"
        ' The Left Join keeps sub categories whose CatId matches no category row; those rows get a
        ' null group name. Any ActiveStatus other than 'Y', including null, shows as 'Deactive'.
        Dim RptQuery As String = "Select a.CatName As GrpName,b.SubCatName As Name,b.Description As Remarks,Case When b.ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status From M_SubCatMaster As b " _
                                 & " Left Join M_CatMaster As a On a.CatId=b.CatId"
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, Tbl_CatMstr, RptObj, ParaName, RptTitle, DsnName, UserName, Passw, 0, "", False)
    End Sub
    '----------------RPT-------------

    Public Sub Rpt5ColsBranch()
        ' Follows the same pattern for bank branches grouped by bank name. Only the group heading
        ' of Rpt_1Grp5Clms is overridden, so the other headings keep the report's own text. The
        ' Left Join keeps branches whose BankCode matches no bank.
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_1Grp5Clms
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("GrpName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Bank Name "
        Dim ParaName As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = "Sample Company Private Limited;12 Example Road Sampletown;Category Report;All Category Report -123524 - Test Report"
        Dim RptQuery As String = "Select b.BankName As GrpName,a.BranchName As Name,a.AcNo As AccNo,a.IFSCCode,a.Remarks,Case When a.Activestatus='Y' Then 'Active' Else'Deactive' End As Status From M_CompBankersMaster As a" _
                                & " Left Join M_BankMaster as b On a.BankCode=b.BankCode"
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, Tbl_CatMstr, RptObj, ParaName, RptTitle, DsnName, UserName, Passw, 0, "", False)
    End Sub

    ''' <summary>
    ''' Runs a fixed category query. When rows come back, it binds them to Rpt_Tst, sets CompName
    ''' and exports the result to an Excel file at a fixed path, then opens the report in a viewer.
    ''' </summary>
    Public Sub TestExport_Report()
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_Tst
        Dim fullPath = "G:\Software's\2005\New_Inventory_Soft\RIMS\RIMS\bin\Debug\CatRpt.rpt"
        Dim RptCls As New CrystalDecisions.CrystalReports.Engine.ReportClass
        RptCls.FileName = fullPath
        RptCls.Load()
        RptCls.Dispose()
        ' Union All keeps duplicates, so every category appears five times; for example, 3
        ' categories give 15 rows.
        Dim RptQuery As String = "Select CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,CatDescription As Remarks From M_CatMaster Union All Select CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,CatDescription As Remarks From M_CatMaster Union All Select CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,CatDescription As Remarks From M_CatMaster Union All Select CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,CatDescription As Remarks From M_CatMaster union All Select CatName As Name, Case When ActiveStatus='Y' Then 'Active' Else 'Deactive' End As Status,CatDescription As Remarks From M_CatMaster"
        MyWs.RetrData(ReportDs, "d", RptQuery, DsnName, UserName, Passw)
        ' Binding, the parameter and the export happen only when rows came back. The viewer below
        ' opens either way.
        If ReportDs.Tables("d").Rows.Count > 0 Then
            RptObj.SetDataSource(ReportDs.Tables("d"))
            RptObj.SetParameterValue("CompName", "Sample Company Pvt.Ltd. Sampletown")
            RptObj.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Excel, "D:\ABC123.xls")
        End If
        ' The viewer is shown modeless, so this method carries on and returns while the viewer
        ' stays open.
        Dim frmrpt1 As New FrmReportViewer(RptObj)
        frmrpt1.Show()

        ReportDs.Clear()
    End Sub

    ''' <summary>
    ''' Prints a three-column report with parameters. It appends an optional WHERE to Query, sets
    ''' two headings from ClmHeadingStr, and passes RptName as the data table name, along with the
    ''' export code and file path, through to Print_Report. The default export code 0 is outside the
    ''' 1 to 3 listed below.
    ''' </summary>
    Public Sub Print_3Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        'ExportTo1Wrd2Excl3PDF ---(1=In Word; 2=In Excell;3=In PDF)
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_3Clms

        Dim RptQuery As String, RptTopic As String
        RptTopic = RptHeader
        Dim CondStr As String, TopStr As String
        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If
        ' Condition is only the WHERE body, so Query must end where a WHERE can follow. Example:
        ' Query "Select CatName As Name From M_CatMaster" and Condition " ActiveStatus='Y' "
        ' become "Select CatName As Name From M_CatMaster WHERE ActiveStatus='Y'".
        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If
        ' Needs at least two ";" parts. Part 0 goes to TxtName in Sections(2) and part 1 to
        ' TxtRemarks in Sections(1); any further parts are ignored. Unlike Print_3Cols_Report_Old,
        ' a blank second part stays blank.
        Dim ClmStr() As String = ClmHeadingStr.Split(";")
        CType(RptObj.ReportDefinition.Sections(2).ReportObjects("TxtName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(0)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("TxtRemarks"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(1)
        Dim RptParam As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & RptTopic & ";" & Rpt_Info
        RptQuery = Query & CondStr
        ReportDs.Clear()
        ' Val turns the Short export code into a number before it is passed on, and the file path
        ' is trimmed.
        Print_Report(RptQuery, ReportDs, RptName, RptObj, RptParam, RptTitle, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub


    ''' <summary>
    ''' Follows the same flow as Print_3Cols_Report, for Rpt_1Grp4Clms. ClmHeadingStr needs four
    ''' parts, in the order Name, PassDesc, Remarks and then the group heading, all in Sections(1).
    ''' </summary>
    Public Sub Print_1Grp4Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_1Grp4Clms

        Dim RptQuery As String, RptTopic As String
        RptTopic = RptHeader
        Dim CondStr As String, TopStr As String
        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If
        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If
        Dim ClmStr() As String = ClmHeadingStr.Split(";")
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Name"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(0)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("PassDesc"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(1)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Remarks"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(2)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("GrpName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(3)
        Dim RptParam As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & RptTopic & ";" & Rpt_Info
        RptQuery = Query & CondStr
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, RptName, RptObj, RptParam, RptTitle, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub

    ''' <summary>
    ''' Follows the same flow for Rpt_1Grp5Clms, with five parts: the column headings Clm1 to Clm4,
    ''' then the group heading Grp1 last. Example: "Branch;Account;IFSC;Remarks;Bank".
    ''' </summary>
    Public Sub Print_1Grp5Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_1Grp5Clms

        Dim RptQuery As String, RptTopic As String
        RptTopic = RptHeader
        Dim CondStr As String, TopStr As String
        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If
        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If
        Dim ClmStr() As String = ClmHeadingStr.Split(";")
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(0)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(1)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm3"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(2)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm4"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(3)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Grp1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(4)
        Dim RptParam As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & RptTopic & ";" & Rpt_Info
        RptQuery = Query & CondStr
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, RptName, RptObj, RptParam, RptTitle, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub

    ''' <summary>
    ''' Rpt_1Grp7Clms takes eight parts: seven column headings, then the group heading. With fewer
    ''' parts, the first missing index throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub Print_1Grp7Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_1Grp7Clms

        Dim RptQuery As String, RptTopic As String
        RptTopic = RptHeader
        Dim CondStr As String, TopStr As String
        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If
        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If
        Dim ClmStr() As String = ClmHeadingStr.Split(";")
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(0)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(1)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm3"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(2)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm4"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(3)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm5"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(4)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm6"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(5)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm7"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(6)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Grp1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(7)
        Dim RptParam As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & RptTopic & ";" & Rpt_Info
        RptQuery = Query & CondStr
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, RptName, RptObj, RptParam, RptTitle, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub

    ''' <summary>
    ''' Rpt_9Clms has no group heading; the first nine parts map in order to Clm1 to Clm9.
    ''' </summary>
    Public Sub Print_9Cols_Report(ByVal Query As String, ByVal RptHeader As String, ByVal ClmHeadingStr As String, ByVal RptName As String, ByVal Condition As String, ByVal Rpt_Info As String, Optional ByVal TopRcrd As Integer = 0, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        Dim ReportDs As New DataSet
        Dim RptObj As New Rpt_9Clms

        Dim RptQuery As String, RptTopic As String
        RptTopic = RptHeader
        Dim CondStr As String, TopStr As String
        If Val(TopRcrd) = 0 Then
            TopStr = ""
        Else
            TopStr = " TOP " & Val(TopRcrd)
        End If
        If Trim(Condition) = "" Then
            CondStr = ""
        Else
            CondStr = " WHERE " & Trim(Condition)
        End If
        Dim ClmStr() As String = ClmHeadingStr.Split(";")
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(0)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(1)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm3"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(2)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm4"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(3)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm5"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(4)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm6"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(5)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm7"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(6)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm8"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(7)
        CType(RptObj.ReportDefinition.Sections(1).ReportObjects("Clm9"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ClmStr(8)
        Dim RptParam As String = "CompName;CompAdd;ReportName;Info"
        Dim RptTitle As String = CompName & ";" & CompAdd & ";" & RptTopic & ";" & Rpt_Info
        RptQuery = Query & CondStr
        ReportDs.Clear()
        Print_Report(RptQuery, ReportDs, RptName, RptObj, RptParam, RptTitle, DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), False)
    End Sub
End Module
