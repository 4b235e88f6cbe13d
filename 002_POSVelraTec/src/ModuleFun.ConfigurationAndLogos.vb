Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Partial Module ModuleFun
    'General variable for setup DSN

    Public Sub Fill_GridSearch_Combo(ByVal GridNm As FlexCell.Grid, ByVal GridTag As String, ByVal CmbNm As ComboBox, ByVal IsShow As String, Optional ByVal SrchdCols As String = "")
        ' Builds the search-field list for a grid as a two-column table bound to CmbNm, where
        ' DisFld is a column's header text from row 0. Without SrchdCols, flag i of the
        ' ;-separated IsShow and entry i of GridTag both go with grid column i+1. Such a column is
        ' listed only when its width is above 0 and its flag is "Y", and its value is the GridTag
        ' entry. With SrchdCols, flag i picks column i+1 and the value packs the column's header,
        ' cell type and mask.
        Dim Rown As DataRow
        Dim Tbl As DataTable = New DataTable
        Dim ShowArr() As String
        Dim ValArr() As String
        Dim SrchdColsArr() As String
        Dim FldType As Object = ""
        Dim FldMask = ""
        Dim i, j As Integer

        'Code to fill Searching fields to control value 
        Tbl.Columns.Add("DisFld")
        Tbl.Columns.Add("ValFld")
        ShowArr = IsShow.Split(";")
        ValArr = GridTag.Split(";")

        CmbNm.Items.Clear()

        If SrchdCols = "" Then
            For i = 1 To GridNm.Cols - 1
                If GridNm.Column(i + 1).Width > 0 Then
                    If ShowArr(i) = "Y" Then
                        Rown = Tbl.NewRow()
                        Rown("DisFld") = GridNm.Cell(0, i + 1).Text
                        Rown("ValFld") = ValArr(i)
                        Tbl.Rows.Add(Rown)
                    End If
                End If
            Next
        Else
            SrchdColsArr = SrchdCols.Split(";")
            ' The loop stops at whichever ends first, the grid's data columns or the flags, so a
            ' short SrchdCols list just leaves the later columns out.
            For i = 0 To Math.Min(GridNm.Cols - 2, SrchdColsArr.Length - 1)
                If SrchdColsArr(i) = "Y" Then
                    Rown = Tbl.NewRow()
                    ' Cell type maps to TXT for a text box, CLR for a calendar and CMB for
                    ' anything else. The mask maps to DGT, NUM, UPR or NON.
                    If GridNm.Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.TextBox Then
                        FldType = "TXT"
                    ElseIf GridNm.Column(i + 1).CellType = FlexCell.Grid.CellTypeEnum.Calendar Then
                        FldType = "CLR"
                    Else
                        FldType = "CMB"
                    End If

                    If GridNm.Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Digital Then
                        FldMask = "DGT"
                    ElseIf GridNm.Column(i + 1).Mask = FlexCell.Grid.MaskEnum.Numeric Then
                        FldMask = "NUM"
                    ElseIf GridNm.Column(i + 1).Mask = FlexCell.Grid.MaskEnum.UpperCase Then
                        FldMask = "UPR"
                    Else
                        FldMask = "NON"
                    End If
                    Rown("DisFld") = GridNm.Cell(0, i + 1).Text
                    ' For example, an upper-case text box column headed Name gives the value
                    ' Name;TXT;UPR;Name: four ;-separated parts with the header at both ends.
                    Rown("ValFld") = GridNm.Cell(0, i + 1).Text & ";" & FldType & ";" & FldMask & ";" & GridNm.Cell(0, i + 1).Text
                    Tbl.Rows.Add(Rown)
                End If
            Next
        End If

        CmbNm.DataSource = Tbl
        CmbNm.DisplayMember = "DisFld"
        CmbNm.ValueMember = "ValFld"
    End Sub

    ''' <summary>
    ''' Sets the five loader labels on FrmLogin. Val 0 shows all, 1 hides all, and 2 to 5 show the
    ''' first Val - 1 labels, so Val 3 shows Lbl01 and Lbl02. Any other Val leaves every flag at its
    ''' Boolean default of False, hiding all five.
    ''' </summary>
    Public Sub Display_Loader(ByVal Val As Integer)
        Dim Dpt, Dp, Cty, St, Ar As Boolean
        If Val = 0 Then
            Dpt = True
            Dp = True
            Cty = True
            St = True
            Ar = True
        ElseIf Val = 1 Then
            Dpt = False
            Dp = False
            Cty = False
            St = False
            Ar = False
        ElseIf Val = 2 Then
            Dpt = True
            Dp = False
            Cty = False
            St = False
            Ar = False
        ElseIf Val = 3 Then
            Dpt = True
            Dp = True
            Cty = False
            St = False
            Ar = False
        ElseIf Val = 4 Then
            Dpt = True
            Dp = True
            Cty = True
            St = False
            Ar = False
        ElseIf Val = 5 Then
            Dpt = True
            Dp = True
            Cty = True
            St = True
            Ar = False
        End If
        FrmLogin.Lbl01.Visible = Dpt
        FrmLogin.Lbl02.Visible = Dp
        FrmLogin.Lbl03.Visible = Cty
        FrmLogin.Lbl04.Visible = St
        FrmLogin.Lbl05.Visible = Ar

    End Sub

    ''' <summary>
    ''' Looks for srchDirectory in the startup folder and in each folder above it, adding \.. once
    ''' per pass, with one pass per path segment. Every hit overwrites the result, so the
    ''' farthest-up match wins, and it is returned with its \.. parts, such as
    ''' startup\..\..\Reports. No match returns an empty string.
    ''' </summary>
    Public Function FindPath(ByVal srchDirectory As String) As String
        'This is use to find Path to go for specified folder
        FindPath = ""
        Dim path As String = Application.StartupPath.ToString()
        Dim n As Int32 = path.ToString.Split("\").Length - 1
        Dim i As Int16
        For i = 0 To n
            If System.IO.Directory.Exists(path & "\" & srchDirectory) Then
                FindPath = path & "\" & srchDirectory
            End If
            path &= "\.."
        Next
    End Function

    ''' <summary>
    ''' Loads Reports\PendingPinActiveDeactive.rpt from the folder FindPath finds, binds Ds, passes
    ''' CompName and the title Rpt as the CmpName and Title parameters, and shows it in a
    ''' FrmReportViewer. Before loading, it checks that Ds has a non-empty tblGeneral table and
    ''' stops with a message otherwise.
    ''' </summary>
    Public Sub Show_Report_UsingPath()
        'Set my report here
        Dim CryRpt As Object = New Object
        Dim Title = ""
        Dim Path = ""
        Dim RptNm As String
        Dim MyViewer As FrmReportViewer
        Dim Ds As DataSet = New DataSet

        Path = FindPath("Reports") & "\"
        CryRpt = New ReportDocument

        Title = "Rpt"
        RptNm = "PendingPinActiveDeactive"
        Dim RptPath = Path & RptNm & ".rpt"
        If Ds.Tables("tblGeneral") Is Nothing OrElse Ds.Tables("tblGeneral").Rows.Count = 0 Then
            MsgBox("Not Record Found !")
            Exit Sub
        End If

        CryRpt.Load(RptPath)
        CryRpt.SetDataSource(Ds)
        CryRpt.SetParameterValue("CmpName", CompName)
        CryRpt.SetParameterValue("Title", Title)
        MyViewer = New FrmReportViewer(CryRpt)
        MyViewer.Show()
    End Sub

    ''' <summary>
    ''' Loads the login group's name, prefix and start numbers from M_GroupMaster into globals. The
    ''' document prefixes, start numbers, amounts, ratios and category id lists come from the first
    ''' Inv_M_ConfigMaster row. Both queries fill the same DataSet under different table names.
    ''' LoginGroupId goes through Val, so a non-numeric id becomes 0.
    ''' </summary>
    Public Sub Load_ConfigurationInfo()
        Dim Ds As New DataSet
        Dim Sql = ""
        Dim tst = 0

        Dim Tbl01 As String = "GroupDtl"
        Dim Tbl02 As String = "ConfiDtl"

        'Clearing global variables
        RepurchBill_MinBillAmt_ForEPP = 0
        _EPPDiscOnCatIds = ""
        _OnlyCashAllowOnCatIds = ""
        _CashBackEarnOnCatIds = ""
        _CashBackEarnRatio = 0
        _CashBackDiscRatio = 0

        Try
            Sql = "Select * From M_GroupMaster Where GroupID='" & Val(LoginGroupId) & "'"
            MyWs.RetrData(Ds, Tbl01, Sql, DsnName, UserName, Passw)

            If Ds.Tables(Tbl01).Rows.Count > 0 Then
                LoginGroupNm = Ds.Tables(Tbl01).Rows(0).Item(Clm_GroupMstr_Dis)
                LoginGroupPrefix = Ds.Tables(Tbl01).Rows(0).Item("Prefix")
                Initial_PINo = Ds.Tables(Tbl01).Rows(0).Item("PIStartFrm")
                Initial_ChallanNo = Ds.Tables(Tbl01).Rows(0).Item("ChallanStartFrm")
                Initial_BillNo = Ds.Tables(Tbl01).Rows(0).Item("BillStartFrm")
            End If
            Sql = "Select * From Inv_M_ConfigMaster"
            MyWs.RetrData(Ds, Tbl02, Sql, DsnName, UserName, Passw)

            If Ds.Tables(Tbl02).Rows.Count > 0 Then
                Prfx_PI = Ds.Tables(Tbl02).Rows(0).Item("PIPrefix")
                Prfx_Challan = Ds.Tables(Tbl02).Rows(0).Item("ChallanPrefix")
                Prfx_Bill = Ds.Tables(Tbl02).Rows(0).Item("BillPrefix")
                Prfx_POrder = Ds.Tables(Tbl02).Rows(0).Item("POrderPrefix")
                Prfx_SOrder = Ds.Tables(Tbl02).Rows(0).Item("SOrderPrefix")
                Prfx_PReturn = Ds.Tables(Tbl02).Rows(0).Item("PReturnPrefix")
                Prfx_SReturn = Ds.Tables(Tbl02).Rows(0).Item("SReturnPrefix")

                Initial_POrdNo = Ds.Tables(Tbl02).Rows(0).Item("POrderStartFrm")
                Initial_SOrdNo = Ds.Tables(Tbl02).Rows(0).Item("SOrderStartFrm")
                Initial_PRetNo = Ds.Tables(Tbl02).Rows(0).Item("PReturnStartFrm")
                Initial_SRetNo = Ds.Tables(Tbl02).Rows(0).Item("SReturnStartFrm")

                MinOrderAmt_ = Ds.Tables(Tbl02).Rows(0).Item("MinOrderAmt")
                Voucher_SingleVValue_ = Ds.Tables(Tbl02).Rows(0).Item("SingleVoucherValue")

                MotherDepotCode = Ds.Tables(Tbl02).Rows(0).Item("MotherDepotCode")
                SendSMS = Ds.Tables(Tbl02).Rows(0).Item("IsSendSMS")

                RepurchBill_MinBillAmt_ForEPP = Ds.Tables(Tbl02).Rows(0).Item("MinBillAmtForEPP")

                RepurchBill_MinBillAmt_ForVelraTecProduct = Ds.Tables(Tbl02).Rows(0).Item("MinBillAmtForEWProduct")

                _EPPDiscOnCatIds = Ds.Tables(Tbl02).Rows(0).Item("EPPDiscOnCatId")
                _OnlyCashAllowOnCatIds = Ds.Tables(Tbl02).Rows(0).Item("OnlyCashAllowOnCatId")

                RepurchBill_EPP_DiscRatioIn_Percntg = Ds.Tables(Tbl02).Rows(0).Item("EPPDiscRation")
                RepurchBill_Voucher_DiscRatioIn_Per = Ds.Tables(Tbl02).Rows(0).Item("VoucherDiscRation")

                _CashBackEarnOnCatIds = Ds.Tables(Tbl02).Rows(0).Item("CashBackEarnOnCatId")
                _CashBackEarnRatio = Ds.Tables(Tbl02).Rows(0).Item("CashBackEarnRatio")
                _CashBackDiscRatio = Ds.Tables(Tbl02).Rows(0).Item("CashBackDiscRatio")
            End If

            ' Blank prefixes fall back to fixed two-letter defaults. Prfx_Bill, Initial_PINo,
            ' Initial_ChallanNo and Initial_BillNo get no default here, and Initial_JVNo is only
            ' defaulted in this routine, not loaded.
            If Trim(Prfx_PI) = "" Then Prfx_PI = "PI"
            If Trim(Prfx_Challan) = "" Then Prfx_Challan = "CH"
            If Trim(Prfx_POrder) = "" Then Prfx_POrder = "PO"
            If Trim(Prfx_SOrder) = "" Then Prfx_SOrder = "SO"
            If Trim(Prfx_PReturn) = "" Then Prfx_PReturn = "PR"
            If Trim(Prfx_SReturn) = "" Then Prfx_SReturn = "SR"

            ' Val reads a non-numeric or empty value as 0, so such a start number becomes 1 as
            ' well.
            If Val(Initial_POrdNo) <= 0 Then Initial_POrdNo = 1
            If Val(Initial_SOrdNo) <= 0 Then Initial_SOrdNo = 1
            If Val(Initial_PRetNo) <= 0 Then Initial_PRetNo = 1
            If Val(Initial_SRetNo) <= 0 Then Initial_SRetNo = 1
            If Val(Initial_JVNo) <= 0 Then Initial_JVNo = 1

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the database menu on FrmMDINew: every active row of Inv_M_MenuMaster becomes an item
    ''' under the top item its MenuGroup names (the menu strip's item of that text, or a new one
    ''' put before Exit), in SeqNo order. An admin gets every row, any other user only the rows
    ''' his Inv_M_UserPermissionMaster entries allow. An item opens the form named in FormName.
    ''' </summary>
    Public Sub MasteRMenus()
        Dim Ds As New DataSet, MnuSql As String, GrpItem As ToolStripMenuItem, MnuItem As ToolStripMenuItem
        Try
            ' @IsAdmin 'Y' makes the Or true for every row; otherwise a menu needs an active
            ' permission row for @UserId. Only the table names are joined into the text.
            MnuSql = "SELECT a.MenuId,a.MenuName,a.FormName,a.MenuGroup FROM " & Tbl_MenuMstr & " as a WHERE a.ActiveStatus='Y' " & _
                     "AND (@IsAdmin='Y' OR a.MenuId IN(SELECT b.MenuId FROM " & Tbl_UserPermMstr & " as b WHERE b.UserId=@UserId AND b.ActiveStatus='Y')) ORDER BY a.SeqNo,a.MenuId"
            Dim Cmd As New SqlCommand(MnuSql, Cnn)
            Cmd.Parameters.AddWithValue("@IsAdmin", IIf(It_HasAdminRights, "Y", "N"))
            Cmd.Parameters.AddWithValue("@UserId", UserId)
            ' The shared Cnn is opened only when it is closed or broken, and it is not closed
            ' here.
            If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
            Dim DAdp As New SqlDataAdapter(Cmd)
            DAdp.Fill(Ds, Tbl_MenuMstr)
            With FrmMDINew.MenuStrip_Menu
                For Each Rw As DataRow In Ds.Tables(Tbl_MenuMstr).Rows
                    GrpItem = Nothing
                    For Each TopItem As ToolStripItem In .Items
                        ' Top items are matched on text with & removed, trimmed and lower-cased,
                        ' so a top item shown as &Reports matches a MenuGroup of reports.
                        If TypeOf TopItem Is ToolStripMenuItem AndAlso LCase(Trim(Replace(TopItem.Text, "&", ""))) = LCase(Trim(Rw("MenuGroup"))) Then GrpItem = TopItem : Exit For
                    Next
                    If GrpItem Is Nothing Then
                        GrpItem = New ToolStripMenuItem(Trim(Rw("MenuGroup")))
                        ' Each new group is inserted just before the Exit item, so it lands after
                        ' all groups added earlier and Exit stays after them.
                        .Items.Insert(.Items.IndexOf(FrmMDINew.ExitToolStripMenuItem), GrpItem)
                    End If
                    MnuItem = New ToolStripMenuItem(Trim(Rw("MenuName")))
                    ' MenuId in the Name keeps each database item's Name distinct. The form name
                    ' travels in Tag for DBMenuItem_Click.
                    MnuItem.Name = "DBMenu" & Rw("MenuId")
                    MnuItem.Tag = Trim(Rw("FormName"))
                    AddHandler MnuItem.Click, AddressOf DBMenuItem_Click
                    GrpItem.DropDownItems.Add(MnuItem)
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message & " - MstrMnu")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the form named in the menu item's Tag as a child of FrmMDINew, created by name through
    ''' ObjectFinder. While Allow_OpenTransForm_Multiple is False an open one is brought forward
    ''' instead.
    ''' </summary>
    Private Sub DBMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim FormName_ As String = sender.Tag
        If Allow_OpenTransForm_Multiple = False Then
            For Each ChildFrm As Form In FrmMDINew.MdiChildren
                ' The Tag is compared case-insensitively with each child's class name, so it must
                ' hold the form's type name for an open form to be found.
                If LCase(ChildFrm.GetType.Name) = LCase(FormName_) Then
                    ChildFrm.Activate()
                    Exit Sub
                End If
            Next
        End If
        Dim ObjFrm As Form = ObjectFinder.CreateForm(FormName_)
        ' When ObjectFinder returns Nothing, a critical message is shown and nothing opens.
        If ObjFrm Is Nothing Then
            MsgBox("Form Not Found: " & FormName_, MsgBoxStyle.Critical, Msg_Err_Captn)
            Exit Sub
        End If
        ObjFrm.MdiParent = FrmMDINew
        ObjFrm.Show()
    End Sub

    ''' <summary>
    ''' Keeps only the characters 0 to 9 of the trimmed text, in order, as a string. A-12 3b gives
    ''' 123, and text without digits gives an empty string.
    ''' </summary>
    Public Function Get_NumValue_FromString(ByVal String_ As String)
        Dim Chr As String
        Dim I, K As Int16
        Dim Bk = ""

        Dim St As String = Trim(String_)
        K = Len(St)
        For I = 1 To K
            Chr = Mid(St, I, 1)
            For J As Int16 = Asc("0") To Asc("9")
                If Asc(Chr) = J Then
                    Bk = Bk + Chr
                End If
            Next
        Next
        Return Bk
    End Function

    ''' <summary>
    ''' Maps a report code, in any letter case, to a new report object: PI to RptPurchaseInvoice_GST
    ''' and CHN to rptChallanPrint. Any other code returns Nothing.
    ''' </summary>
    Public Function Report_Name(ByVal RptNm As String)
        Dim FrmNm As Object
        If UCase(RptNm) = "PI" Then
            FrmNm = New RptPurchaseInvoice_GST
        ElseIf UCase(RptNm) = "CHN" Then
            FrmNm = New rptChallanPrint
        End If
        Return FrmNm
    End Function

    ''' <summary>
    ''' Sets AppPath to the startup folder with a trailing backslash. The logo routines call it
    ''' before building their file paths.
    ''' </summary>
    Public Sub path()
        AppPath = Application.StartupPath
        AppPath = AppPath + "\"
    End Sub

    ''' <summary>
    ''' An empty path returns False without touching the file system. Otherwise the result is
    ''' FileInfo.Exists, which is False for a missing file or a directory.
    ''' </summary>
    Public Function Check_File(ByVal strFileNameWithPath As String) As Boolean
        Dim Chk As Boolean = False
        If strFileNameWithPath = "" Then Exit Function
        Dim Fi As IO.FileInfo = New IO.FileInfo(strFileNameWithPath)
        If Fi.Exists Then Chk = True Else Chk = False
        Fi = Nothing
        Return Chk
    End Function

    ''' <summary>
    ''' Reads the whole file into a byte array. Using closes the reader and stream even when reading
    ''' throws. Convert.ToInt32 throws OverflowException for a length above Int32.MaxValue.
    ''' </summary>
    Public Function GetImageData(ByVal fileName As String) As Byte()
        Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Using br As New BinaryReader(fs)
                Dim imgData() As Byte = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
                Return imgData
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Puts the bytes of Firmlogo.jpg from the startup folder into the FirmLogo column of table
    ''' tblName. With AllFill False, only the first row that is not Deleted gets them; with True,
    ''' every such row does. An empty table does nothing, and a missing file only shows a message.
    ''' </summary>
    Public Sub Fill_Logo_in_DataRow(ByRef Ds As DataSet, ByVal tblName As String, Optional ByVal AllFill As Boolean = False)
        path()
        Dim FlPath As String = AppPath & "\Firmlogo.jpg"
        Dim Fill As Boolean = False

        If Ds.Tables(tblName).Rows.Count > 0 Then
            If Check_File(FlPath) Then
                For Each DRow As DataRow In Ds.Tables(tblName).Rows
                    If DRow.RowState <> DataRowState.Deleted Then
                        DRow.Item("FirmLogo") = GetImageData(FlPath)
                        Fill = True
                    End If
                    ' Fill stays False across Deleted rows, so the loop exits only after a row has
                    ' actually been filled.
                    If AllFill = False And Fill = True Then Exit Sub
                Next

            Else

                MsgBox("Company/Firm Logo not found," & vbNewLine & " In Location: " & Trim(AppPath), MsgBoxStyle.Critical, "Logo not found!!!")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same steps as Fill_Logo_in_DataRow, for Smalllogo.png and the Smalllogo column.
    ''' </summary>
    Public Sub Fill_SmallLogo_in_DataRow(ByRef Ds As DataSet, ByVal tblName As String, Optional ByVal AllFill As Boolean = False)
        path()
        Dim FlPath As String = AppPath & "\Smalllogo.png"
        Dim Fill As Boolean = False

        If Ds.Tables(tblName).Rows.Count > 0 Then
            If Check_File(FlPath) Then
                For Each DRow As DataRow In Ds.Tables(tblName).Rows
                    If DRow.RowState <> DataRowState.Deleted Then
                        DRow.Item("Smalllogo") = GetImageData(FlPath)
                        Fill = True
                    End If
                    If AllFill = False And Fill = True Then Exit Sub
                Next

            Else

                MsgBox("Small Logo not found," & vbNewLine & " In Location: " & Trim(AppPath), MsgBoxStyle.Critical, "Logo not found!!!")

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same steps as Fill_Logo_in_DataRow, for Firm1logo.jpg and the Firm1Logo column, with a
    ''' shorter message when the file is missing.
    ''' </summary>
    Public Sub Fill_Second_Logo_in_DataRow(ByRef Ds As DataSet, ByVal tblName As String, Optional ByVal AllFill As Boolean = False)
        path()
        Dim FlPath As String = AppPath & "\Firm1logo.jpg"
        Dim Fill As Boolean = False
        Dim i As Integer
        If Ds.Tables(tblName).Rows.Count > 0 Then
            If Check_File(FlPath) Then

                For Each DRow As DataRow In Ds.Tables(tblName).Rows
                    If DRow.RowState <> DataRowState.Deleted Then
                        DRow.Item("Firm1Logo") = GetImageData(FlPath)
                        Fill = True
                    End If
                    If AllFill = False And Fill = True Then Exit Sub
                Next

            Else
                MsgBox("Invalid File ... ")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks up a member in MstDist joined to MstState through the web connection values. It
    ''' matches IdNo exactly, or with SearchBy_MobileNo matches a MobileNo ending in the input. Rows
    ''' are ordered by FormNo and only the first is read. It returns the name, or with
    ''' Show_OtherDtl_NACDSMKAP a ;-joined string of thirteen fields: name, address, city, district,
    ''' state, mobile, the Clm_KitMstr_Val column, active status, the Clm_StateMstr_Val column,
    ''' FormNo, IsPinPoint, Passw and IDNo.
    ''' </summary>
    Public Function Get_MemberName(ByVal IdNo As String, Optional ByVal Show_OtherDtl_NACDSMKAP As Boolean = False, Optional ByVal SearchBy_MobileNo As Boolean = False, Optional ByVal NoRecordFound_Msg As String = "Id Not Found!!!") As String
        Dim Msg As String = ""
        Dim Ds As New DataSet
        Dim Sql, Br As String
        Dim MobCln As String
        Dim RetStr As String = ""
        Sql = ""
        Br = " "
        NoRecordFound_Msg = NoRecordFound_Msg
        Dim Crt As String = "IdNo='" & Replace(Trim(IdNo), "'", "''") & "'"
        MobCln = "Mobl"
        ' The If True lines fix the mobile column as MobileNo and the query as the MstDist one,
        ' where District and IsPinPoint come back as the constants '' and 'N'.
        If True Then MobCln = "MobileNo"
        ' The pattern %input matches any number ending with the trimmed input, so 98765 finds
        ' every mobile number with those last five digits, and the first by FormNo is used.
        If SearchBy_MobileNo Then Crt = MobCln & " Like '%" & Replace(Trim(IdNo), "'", "''") & "'"
        If True Then
            Sql = "Select IDNo,FormNo,a.MemName,IsNull(Address1,'') as Address,IsNull(City,'') as City,'' as District,IsNull(b.StateName,'') as State,IsNull(" & MobCln & ",0) as MobileNo,IsNull(KitId,0) as KitId,IsNull(a.ActiveStatus,0) as ActiveStatus,a.StateID as StateCode,'N' as IsPinPoint,a.Passwd as Passw From MstDist as a LEFT JOIN MstState as b ON a.StateId=b.StateId Where " & Crt
        Else
            Sql = "Select IDNo,FormNo,IsNull(MemFirstName,'') + ' ' + IsNull(MemLastName,'') as MemName,IsNull(Address1,'') as Address,IsNull(City,'') as City,IsNull(District,'') as District,IsNull(b.StateName,'') as State,IsNull(" & MobCln & ",0) as MobileNo,IsNull(KitId,0) as KitId,IsNull(a.IsPinPoint,0) as IsPinPoint,IsNull(a.ActiveStatus,0) as ActiveStatus,a.StateCode,a.Passw From M_MemberMaster as a LEFT JOIN M_StateDivMaster as b ON a.StateCode=b.StateCode Where " & Crt
        End If
        Sql = Sql & Br & " Order By FormNo"

        MyWs.RetrData(Ds, "MemDtl", Sql, WebDsnName, WebUserName, WebPassw)
        If Ds.Tables("MemDtl").Rows.Count > 0 Then
            If IsDBNull(Ds.Tables("MemDtl").Rows(0).Item("MemName")) Then
                RetStr = ""
            Else
                RetStr = Ds.Tables("MemDtl").Rows(0).Item("MemName")
                If Show_OtherDtl_NACDSMKAP Then
                    ' Semicolons inside the name and address are replaced by spaces, so a caller
                    ' splitting on ; still finds each field at its fixed position.
                    Msg = Replace(Ds.Tables("MemDtl").Rows(0).Item("MemName"), ";", " ") & ";" & Replace(Ds.Tables("MemDtl").Rows(0).Item("Address"), ";", " ") & ";" & Ds.Tables("MemDtl").Rows(0).Item("City") & ";" & Ds.Tables("MemDtl").Rows(0).Item("District") & _
                    ";" & Ds.Tables("MemDtl").Rows(0).Item("State") & ";" & Ds.Tables("MemDtl").Rows(0).Item("MobileNo") & ";" & Ds.Tables("MemDtl").Rows(0).Item(Clm_KitMstr_Val) & _
                    ";" & Ds.Tables("MemDtl").Rows(0).Item("ActiveStatus") & ";" & Ds.Tables("MemDtl").Rows(0).Item(Clm_StateMstr_Val) & _
                    ";" & Ds.Tables("MemDtl").Rows(0).Item("FormNo") & ";" & Ds.Tables("MemDtl").Rows(0).Item("IsPinPoint") & _
                    ";" & Ds.Tables("MemDtl").Rows(0).Item("Passw") & ";" & Ds.Tables("MemDtl").Rows(0).Item("IDNo")
                End If
            End If
        End If

        If Trim(Msg) <> "" Then RetStr = Msg
        ' A blank result, from no row or a Null name, shows NoRecordFound_Msg unless that message
        ' is blank. Passing an empty message keeps the lookup silent.
        If Trim(RetStr) = "" And Trim(NoRecordFound_Msg) <> "" Then
            MsgBox(NoRecordFound_Msg, MsgBoxStyle.Information, "Not Found!!!")
        End If

        Return RetStr
    End Function

End Module
