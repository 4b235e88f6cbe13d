Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports BISP_ServiceModule
Imports System.Windows.Forms
Imports System.Management
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Net.Mail
Imports System.Drawing
Partial Module ModuleFun

#Region "Connection String"
    Public Function FetchIP() As String
        Try
            ' Asks the remote service for the connection settings. The settings are written into
            ' the shared variables that every MyWs.RetrData call reads. The function returns the
            ' text "True" or "False" through CStr rather than a Boolean.
            Dim MsXml As MSXML.XMLHTTPRequest = New MSXML.XMLHTTPRequestClass
            MsXml = CreateObject("MSXML2.ServerXMLHTTP.6.0") 'using msxml2.ServerXMLhttp.6.0

            Dim strtaskname As String = System.Reflection.Assembly.GetEntryAssembly.GetName().Name
            ' The settings file takes its name from the entry assembly with ".csz" appended and is
            ' looked up under AppPath.
            Dim localFileName As String = strtaskname + ".csz"

            Dim CszPath As String = AppPath + localFileName
            Dim Data_List As String = Nothing
            Dim lst_enc As New StringBuilder
            Const OldFItype As Boolean = True
            If File.Exists(CszPath) Then
                lst_enc.Append(File.ReadAllText(CszPath))
                ' Because OldFItype is True, the file text is decrypted three times to give the
                ' host that the request URL is built on.
                If OldFItype = True Then
                    Data_List = Decryptdata(Decryptdata(Decryptdata(lst_enc.ToString)))
                Else
                    Data_List = Decryptdata(lst_enc.ToString)
                End If
            Else
                ' A missing file shows a message and returns "False" here without closing the
                ' application, unlike the Catch path below.
                MsgBox("File Not Found: " + localFileName)
                Return CStr(False)
            End If

            Dim WebSiteAddress As String = "http://" + Data_List + "/GetInfo/ObviDor25.aspx?"

            ' The third argument False makes the request synchronous, so responseText is complete
            ' as soon as send returns.
            MsXml.open("GET", WebSiteAddress, False)
            Dim Level As String
            ' If send or reading the response throws, a built-in list takes its place. That list
            ' has the same ';'-separated, triple-encrypted form, so the parsing below runs either
            ' way.
            Try
                MsXml.send()
                Level = MsXml.responseText
            Catch ex As Exception
                'work in case of net disconnected as well
                Level = "VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ==;VWxkR05tVldaR2hsV0U1UFdsaGtTbUp1V1hsT1VUMDk=;" + _
                "VmxoT2VWZ3dWbGc9;Vm1sT1QxRklaR3RaYXpsdFRVUmpkMDVzT1VaVFZ6VXk=;VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ==;" +
                "VWxkR05tVldaR2hsV0U1WVdsZEpQUT09;VmxoT2VWZ3dWbGc9;" + _
                "Vm1sT1QxRklaR3RaYXpsdFRVUmpkMDVzT1VaVFZ6VXk=;VFZSQmVFeHFWWHBNYWtVd1RrTTBNMDUzUFQwPQ=="

            End Try

            Dim Str() As String
            ' At least eight fields are needed. With fewer, Str(7) throws, and the outer Catch
            ' ends the program.
            Str = Level.Split(";")
            Dim NewDt_Type As Boolean = True
            ' Fields 0 to 7 fill, in order, the local server, DSN, user and password, then the web
            ' server IP, DSN, user and password. Every later database call depends on this order.
            If NewDt_Type = True Then
                ServerName = Decryptdata(Decryptdata(Decryptdata(Str(0))))
                DsnName = Decryptdata(Decryptdata(Decryptdata(Str(1))))
                UserName = Decryptdata(Decryptdata(Decryptdata(Str(2))))
                Passw = Decryptdata(Decryptdata(Decryptdata(Str(3))))
                WebServerIP = Decryptdata(Decryptdata(Decryptdata(Str(4))))
                WebDsnName = Decryptdata(Decryptdata(Decryptdata(Str(5))))
                WebUserName = Decryptdata(Decryptdata(Decryptdata(Str(6))))
                WebPassw = Decryptdata(Decryptdata(Decryptdata(Str(7))))
            Else
                ServerName = Decryptdata(Str(0))
                DsnName = Decryptdata(Str(1))
                UserName = Decryptdata(Str(2))
                Passw = Decryptdata(Str(3))
                WebServerIP = Decryptdata(Str(4))
                WebDsnName = Decryptdata(Str(5))
                WebUserName = Decryptdata(Str(6))
                WebPassw = Decryptdata(Str(7))
            End If
            ' A ninth field gives the web-service host. With only eight fields, Str(0) is reused,
            ' so the service host equals ServerName. For example, a response of nine fields reads
            ' Str(8), while one of eight reads Str(0).
            If Str.Length > 8 Then
                If OldFItype = True Then
                    WebSiteServerIP = Decryptdata(Decryptdata(Decryptdata(Str(8))))
                Else
                    WebSiteServerIP = Decryptdata(Str(8))
                End If

            ElseIf Str.Length <= 8 Then
                If OldFItype = True Then
                    WebSiteServerIP = Decryptdata(Decryptdata(Decryptdata(Str(0))))
                Else
                    WebSiteServerIP = Decryptdata(Str(0))
                End If
            End If
            ' Trimming and removing CR LF keep a decrypted value that ends in a line break from
            ' splitting the URL.
            MyWs.Url = "http://" + Replace(Trim(WebSiteServerIP), vbCrLf, "") + "/MyWebService/bisplservice.asmx"

            ' MyConnnection runs only after all eight settings and the service URL are assigned.
            MyConnnection()
            Return CStr(True)
        Catch ex As Exception
            ' Because Application.Exit is followed by killing the process, no caller goes on with
            ' the "False" result.
            FetchIP = CStr(False)
            MsgBox(ex.Message)
            MsgBox("Please Run Software Again.", MsgBoxStyle.Information)
            Application.Exit()
            Process.GetCurrentProcess().Kill()
        End Try
    End Function

    Public Function FetchIP_LocalServer() As String
        ' Points both the local and the web settings at one fixed host, database and login. The
        ' service path here is "/Web/" rather than "/MyWebService/". Unlike FetchIP, this function
        ' does not call MyConnnection.
        Try
            Dim IP As String = "192.168.88.234"
            DsnName = "SampleDb" : UserName = "db_user" : Passw = "<DB_PASSWORD>"
            WebServerIP = IP : WebDsnName = DsnName : WebUserName = UserName : WebPassw = Passw 'Old Way To Stored It In Database
            ServerName = IP : WebSiteServerIP = WebServerIP

            MyWs.Url = "http://" + Replace(Trim(WebSiteServerIP), vbCrLf, "") + "/Web/bisplservice.asmx"

            Return CStr(True)
        Catch ex As Exception
            FetchIP_LocalServer = CStr(False)
            MsgBox(ex.Message)
            MsgBox("Please Run Software Again.", MsgBoxStyle.Information)
            Application.Exit()
            Process.GetCurrentProcess().Kill()
        End Try
    End Function
#End Region

    Sub Set_GroupData()
        'WR Sold Defined For WareHouse Report For Billing.
        'ID Equal to -2 - Customer In Customer Master For Billing.
        GrpId_Customer = -2
        ' These numeric group ids are compared against GroupID values from the party master. For
        ' example, Print_SaleReturn tests GrpID_Stockiest (3) to decide whose name and address go
        ' on the bill.
        GrpId_HO = 0 : GrpId_Depot = 1 : GrpId_Branch = 2 : GrpID_Stockiest = 3
        GrpId_Supplr = 5 : GrpId_Distributor = 6 : GrpId_Store = 7
        ' The mother depot shares the head-office id 0, so any test for one also matches the
        ' other.
        GrpId_MotherDepot = GrpId_HO

        ' Grp_Tranport works out to 5 + 16 = 21, which is one of the ids listed in GroupId_NotIn.
        Grp_Tranport = GrpId_Supplr + 16

        GroupId_NotIn = "5,6,9,21"
        Group_STNPrefix = "'D'"
        HOBillPrefix_ = "WR"

        ' This gives the filter text "GroupId Not In(5,6,9,21)", which excludes the supplier,
        ' distributor, 9 and transport groups.
        Grp_NotSupplrTranport = "GroupId Not In(" + GroupId_NotIn + ")"

        ' GroupId_STNIn is built with the extra condition AllowSTN='Y'. Get_CompanyDetail is
        ' called last.
        GroupId_STNIn = Get_GroupIdString(0, "", " And AllowSTN='Y'")
        Get_CompanyDetail()
    End Sub

    Public Function Set_GRD_WD()
        Dim ClmWidth As Int16 = 80
        If False Then GRD_BV = ClmWidth
        If False Then GRD_CV = ClmWidth
        If False Then GRD_PV = ClmWidth
        If False Then GRD_RP = ClmWidth
        If False Then GRD_FPoint = ClmWidth
        If False Then GRD_TDisc = ClmWidth
        If False Then GRD_VDisc = ClmWidth
        If False Then GRD_ProdCmmssn = ClmWidth
    End Function

    Public Function Get_FiscalYearDetail()
        Dim Ds As New DataSet, Str As String
        ' The PO and PI start numbers default to 1 before the query, so they stay 1 when no fiscal
        ' row is found.
        FPOStartFrom = 1 : FPIStartFrom = 1
        Try
            ' The row with the highest FSessId is taken as the current session.
            Str = "SELECT FSessId,FrmDate,ToDate,FSeries,BillSeries,StartBillNoFrom,StartPOFrom,StartPIFrom FROM M_FiscalMaster " + _
                 "WHERE FSessId IN(Select MAX(FSessId) FROM M_FiscalMaster)"
            'Can Apply Like For Current Fiscal Close 
            MyWs.RetrData(Ds, "GetFsclDtl", Str, DsnName, UserName, Passw)
            If Ds.Tables("GetFsclDtl").Rows.Count > 0 Then
                ' The session id and the year prefix are read through the column-name variables
                ' Clm_FiscalMstr_Val and Clm_FiscalMstr_Dis, not through literal names.
                FSessId = CInt(Ds.Tables("GetFsclDtl").Rows(0)(Clm_FiscalMstr_Val)) 'getting current session 
                FYearPrefix = CStr(Ds.Tables("GetFsclDtl").Rows(0)(Clm_FiscalMstr_Dis))
                FBillYearPrefix = CStr(Ds.Tables("GetFsclDtl").Rows(0)("BillSeries"))
                FYearPrefix = Trim(FYearPrefix)
                FBillYearPrefix = Trim(FBillYearPrefix)

                FPOStartFrom = CInt(Ds.Tables("GetFsclDtl").Rows(0)("StartPOFrom"))
                FPIStartFrom = CInt(Ds.Tables("GetFsclDtl").Rows(0)("StartPIFrom"))
            End If

            If True Then
                ' Disp_FYPrefix is the trimmed BillSeries plus "/". For example, BillSeries " A "
                ' gives "A/". With no row, it uses whatever FBillYearPrefix already held.
                Disp_FYPrefix = Trim(FBillYearPrefix) + "/"
            Else
                Disp_FYPrefix = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function Get_ServerDate() As Date
        Dim Ds As New DataSet, Str As String
        Try
            ' Convert style 106 gives "dd mon yyyy" text. Casting it back yields the server date
            ' at midnight, while DtNTimes keeps the full server time.
            Str = "Select Cast(Convert(Varchar,getdate(),106) as DateTime) as Dts,GetDate() as DtNTimes"
            MyWs.RetrData(Ds, "MyDate", Str, DsnName, UserName, Passw)
            If Ds.Tables("MyDate").Rows.Count > 0 Then
                Get_ServerDate = CDate(Ds.Tables("MyDate").Rows(0)("Dts"))
                ServerDate = CDate(Ds.Tables("MyDate").Rows(0)("Dts"))
                ServerDateNTime = CDate(Ds.Tables("MyDate").Rows(0)("DtNTimes"))
            Else
                ' With no row, the local clock stands in for both values.
                Get_ServerDate = CDate(Format(Now, "dd-MMM-yyyy"))
                ServerDateNTime = Now
            End If
            ' Formatting through "dd-MMM-yyyy" and converting back strips any time part, so
            ' ServerDate always holds a midnight value.
            ServerDate = CDate(Format(Get_ServerDate, "dd-MMM-yyyy"))
        Catch ex As Exception
            MsgBox(ex.Message)
            Get_ServerDate = CDate(Format(Now, "dd-MMM-yyyy"))
            ServerDate = Get_ServerDate
            ServerDateNTime = Now
        End Try
    End Function

    Public Function Get_ConfigurationDetail()
        Dim Ds As New DataSet, Str As String
        ' Only the first row's BillPrefix is used. This function has no Try, so a failed call
        ' raises an error to the caller.
        Str = "Select * From Inv_M_ConfigMaster"
        MyWs.RetrData(Ds, "ConfigData", Str, DsnName, UserName, Passw)
        If Ds.Tables("ConfigData").Rows.Count > 0 Then
            BillPrefix = CStr(Ds.Tables("ConfigData").Rows(0)("BillPrefix"))
        Else
            BillPrefix = "HO"
        End If

        ' "/" is appended in every case, so an empty table gives "HO/".
        BillPrefix = Trim(BillPrefix) + "/"
    End Function

    ''' <summary>
    ''' Returns the server's current date and time, or the local Now if no row comes back. The
    ''' result is also stored in ServerDateNTime.
    ''' </summary>
    Public Function Get_ServerDateNTime() As DateTime
        Dim Ds As New DataSet, Str As String
        Str = "Select GetDate() as Dts"
        MyWs.RetrData(Ds, "MyDate", Str, DsnName, UserName, Passw)
        If Ds.Tables("MyDate").Rows.Count > 0 Then
            Get_ServerDateNTime = CDate(Ds.Tables("MyDate").Rows(0)("Dts"))
        Else
            Get_ServerDateNTime = Now
        End If
        ServerDateNTime = Get_ServerDateNTime
    End Function

    Public Sub Set_GridColorFormetting(ByRef GridName As FlexCell.Grid)
        With GridName
            ' This is a fixed palette. Set_GridFormatting applies it only when UseDefaultGridColor
            ' is True, and after all the columns are set.
            .BackColor1 = Color.LemonChiffon
            .BackColor2 = Color.White
            .BackColorActiveCellSel = Color.DarkRed
            .BackColorBkg = Color.Silver
            .BackColorFixed = Color.Tan
            .BackColorFixedSel = Color.Gainsboro
            .BorderColor = Color.Maroon
            .BorderStyle = FlexCell.Grid.BorderStyleEnum.FlatSolid
            .BackColorSel = Color.WhiteSmoke
            .CellBorderColor = Color.Red
            .CellBorderColorFixed = Color.Maroon
            .DefaultFont = New Font("Verdana", 8, FontStyle.Regular)
            .GridColor = Color.Maroon
            .SelectionBorderColor = Color.Maroon
            .FixedRowColStyle = FlexCell.Grid.FixedRowColStyleEnum.Normal
            Dim str As String = .Cell(0, 1).Text
        End With
    End Sub

    Public Sub Set_GridColorTheme(ByRef GridName As FlexCell.Grid, ByVal FixedClr As Color)
        ' Sets every selection, border and line colour to the one given colour. BackColorFixed and
        ' BackColorBkg are left as they were.
        With GridName
            .BackColor1 = FixedClr
            .BackColor2 = FixedClr
            .BackColorActiveCellSel = FixedClr
            .BackColorFixedSel = FixedClr
            .BorderColor = FixedClr
            .BackColorSel = FixedClr
            .CellBorderColor = FixedClr
            .CellBorderColorFixed = FixedClr
            .GridColor = FixedClr
            .SelectionBorderColor = FixedClr
        End With
    End Sub

    Public Sub Set_GridFormatting(ByVal GridName As FlexCell.Grid, ByVal CellText As String, ByVal CellType As String, _
    ByVal CellWidth As String, ByVal ColumnLocked As String, ByVal CellTag As String, Optional ByVal GridLockedStatus As Boolean = False, _
    Optional ByVal DefaultRows As Integer = 2, Optional ByVal UseDefaultGridColor As Boolean = False, Optional ByVal ClmTxtAlignmnt As String = "", _
    Optional ByVal ClmMaxLength As String = "", Optional ByVal SetCharCasingPrprt As String = "")
        ' Each string argument is a ';'-separated list with one entry per column, in the same
        ' order as CellText. Column 0 is the "S.No." column, so list entry i formats grid column i
        ' + 1. For example, CellText "Name;Qty", CellWidth "120;60" and CellType ";TXT" give 3
        ' columns: column 1 Normal and column 2 Textbox.
        Try
            Dim Length As Integer = 0
            Dim str As String = "", Strr() As String

            str = CellText : Strr = str.Split(";")
            Length = Strr.Length
            With GridName
                ' The column count comes from CellText alone. Any list with fewer entries throws
                ' an index error, which the Catch turns into a message, leaving the grid partly
                ' formatted.
                .Cols = Length + 1
                .Rows = DefaultRows
                .Cell(0, 0).Text = "S.No."
                Dim i As Integer
                For i = 0 To Strr.Length - 1
                    ' Each list is split again inside the loop because the single Strr array is
                    ' reused for every list.
                    str = CellText : Strr = str.Split(";")
                    .Cell(0, i + 1).Text = Strr(i)

                    str = CellWidth : Strr = str.Split(";") : .Column(i + 1).Width = Val(Strr(i))

                    str = CellType : Strr = str.Split(";")
                    ' An empty list skips that setting for all columns. An empty entry in a
                    ' non-empty list falls to Normal.
                    If str = "" Then

                    ElseIf (Strr(i) = "BTN") Or (Strr(i) = "btn") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Button
                    ElseIf (Strr(i) = "CLR") Or (Strr(i) = "clr") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.ColorPicker
                    ElseIf (Strr(i) = "CKB") Or (Strr(i) = "ckb") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Checkbox
                    ElseIf (Strr(i) = "CMB") Or (Strr(i) = "cmb") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Combobox
                    ElseIf (Strr(i) = "HYP") Or (Strr(i) = "hyp") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Hyperlink
                    ElseIf (Strr(i) = "TXT") Or (Strr(i) = "txt") Then
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Textbox
                    Else
                        .Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Normal
                    End If

                    str = ColumnLocked : Strr = str.Split(";")
                    ' Once a lock list is given, only "Y" locks a column and every other entry
                    ' unlocks it.
                    If str = "" Then

                    ElseIf Strr(i) = "Y" Then
                        .Column(i + 1).Locked = True
                    Else
                        .Column(i + 1).Locked = False
                    End If

                    str = CellTag
                    If str = "" Then
                    Else
                        Strr = str.Split(";") : .Cell(0, i + 1).Tag = Strr(i)
                    End If

                    str = ClmTxtAlignmnt : Strr = str.Split(";")
                    If str = "" Then
                    Else
                        Strr(i) = Strr(i).ToUpper()
                        If Strr(i) = "C" Then
                            .Column(i + 1).Alignment = FlexCell.Grid.AlignmentEnum.CenterCenter
                        ElseIf Strr(i) = "L" Then
                            .Column(i + 1).Alignment = FlexCell.Grid.AlignmentEnum.LeftCenter
                        ElseIf Strr(i) = "R" Then
                            .Column(i + 1).Alignment = FlexCell.Grid.AlignmentEnum.RightCenter
                        Else
                            .Column(i + 1).Alignment = FlexCell.Grid.AlignmentEnum.General
                        End If
                    End If

                    str = ClmMaxLength : Strr = str.Split(";")
                    If str = "" Then
                    ElseIf Strr(i) = "" Then
                    Else
                        ' The text entry is converted to a number for MaxLength. An empty entry
                        ' leaves that column's length unchanged.
                        .Column(i + 1).MaxLength = Strr(i)
                    End If

                    str = SetCharCasingPrprt : Strr = str.Split(";")
                    If str = "" Then
                    Else
                        Strr(i) = Strr(i).ToUpper()
                        If Strr(i) = "DGT" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Digit
                        ElseIf Strr(i) = "LTR" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Letter
                        ElseIf Strr(i) = "LWR" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Lower
                        ElseIf Strr(i) = "NON" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.None
                        ElseIf Strr(i) = "NUM" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Number
                        ElseIf Strr(i) = "UPR" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Upper
                        ElseIf Strr(i) = "" Then
                            .Column(i + 1).Mask = FlexCell.Grid.MaskEnum.DefaultMask
                        End If
                    End If
                Next
                ' The whole-grid lock is set after the column locks are applied.
                .Locked = GridLockedStatus
            End With
            If UseDefaultGridColor = True Then 'This Should Set Last 
                Set_GridColorFormetting(GridName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function Get_MaxSessId(ByVal FldName As String, ByVal TblName As String) As Integer
        Dim MaxSes As New DataSet, Str As String
        ' FldName and TblName are placed straight into the SQL, and TblName also names the result
        ' table.
        Str = "Select Max(" + FldName + ") as MaxSessId From " + TblName
        MyWs.RetrData(MaxSes, TblName, Str, DsnName, UserName, Passw)
        If MaxSes.Tables(TblName).Rows.Count > 0 Then
            ' MAX over an empty table returns one NULL row, which is reported as 0, the same as
            ' when no row comes back.
            If IsDBNull(MaxSes.Tables(TblName).Rows(0)("MaxSessId")) = True Then
                Return 0
            Else
                Return CInt(MaxSes.Tables(TblName).Rows(0)("MaxSessId"))
            End If
        Else
            Return 0
        End If
    End Function


#Region "Miscallenous Functions"

#End Region

    Public Sub Show_Report_Temp(ByVal TblName As String)
        Dim MyDataSet As New DataSet
        Dim objrpt As New Object
        Try
            ' Works on a copy of Mstr_DS and shows "No Record Found" when the named table has no
            ' rows.
            MyDataSet = Mstr_DS.Copy
            If MyDataSet.Tables(TblName).Rows.Count = 0 Then
                MsgBox("No Record Found")
            Else
                objrpt.SetParameterValue("CompName", CompName)
                Dim FrmRpt As New FrmReportViewer(objrpt)
                FrmRpt.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
