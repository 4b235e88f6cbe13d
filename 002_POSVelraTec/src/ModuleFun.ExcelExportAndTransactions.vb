Partial Module ModuleFun

    ''---Purpose         : This function is used to check and remove the blank rows of grid
    ''---Parameter       : GridName = Grid Name, MaxClmNo = Check Column No
    ''===================================================================================
    Public Sub CheckNRemove_BlankGridRows(ByVal GridName As FlexCell.Grid, ByVal MaxClmNo As Integer)
        Dim RwCntr As Integer, ClmCntr As Integer
        For RwCntr = GridName.Rows - 1 To 1 Step -1
            For ClmCntr = 1 To GridName.Cols - 1
                If GridName.Cell(RwCntr, ClmCntr).Text = "" Then
                    ''---Handling blank rows in case of corrupted database
                    If GridName.Rows <= 2 Then
                    ElseIf ClmCntr = MaxClmNo Then
                        GridName.Row(RwCntr).Delete()
                        Exit For
                    End If
                End If
            Next
        Next
    End Sub


    ''--------------------------------------------------------------------------------
    ''--Purpose               :This Function is Used to returt the DB Singel Value
    ''--Parameter             :Sql = SqlString,TblName = TableName , FldName = FieldName
    ''---------------------------------------------------------------------------------
    Public Function Get_SingleValue(ByVal Sql As String, ByVal TblName As String, ByVal FldName As String, Optional ByVal Use_WebDSN As Boolean = False) As String

        Dim Temp_Ds As DataSet = New DataSet
        If Temp_Ds.Tables.Contains(TblName) Then
            Temp_Ds.Tables(TblName).Clear()
        End If

        If Use_WebDSN = True Then
            MyWs.RetrData(Temp_Ds, TblName, Sql, WebDsnName, WebUserName, WebPassw)
        Else
            MyWs.RetrData(Temp_Ds, TblName, Sql, DsnName, UserName, Passw)
        End If

        If Temp_Ds.Tables(TblName).Rows.Count > 0 Then
            If IsDBNull(Temp_Ds.Tables(TblName).Rows(0).Item(FldName)) = True Then
                Get_SingleValue = ""
            Else
                Get_SingleValue = Temp_Ds.Tables(TblName).Rows(0).Item(FldName)
            End If
        End If

    End Function


    ''--Purpose                :EXPORT TO EXCEL OPTION
    ''--Parameter              :GRD = Grid Name
    Public Function EXPORT_TO_EXCEL_Without_Width_Function(ByVal grd As FlexCell.Grid) As Boolean
        ''** Add reference "Microsoft Excel 12.0 Object Library" from COM tab 

        Dim xlSheet As Microsoft.Office.Interop.Excel._Worksheet
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim i, J As Short
        Dim sfd As New SaveFileDialog
        Dim FilePath As String = ""

        sfd.Filter = "*.xls|*.xls"
        sfd.ShowDialog()
        FilePath = sfd.FileName

        If FilePath = "" Then
            Return False
        End If

        xlApp = New Microsoft.Office.Interop.Excel.Application

        xlApp.Workbooks.Add()


        'Creation of Column-Heading
        For i = 1 To grd.Cols - 1
            xlApp.Cells(1, i) = grd.Cell(0, i).Text
        Next

        'Creation of body from grid
        For i = 1 To grd.Rows - 1
            For j = 1 To grd.Cols - 1
                xlApp.Cells(i + 1, j) = grd.Cell(i, j).Text
            Next
        Next

        'Auto fit of columns
        xlApp.Columns.AutoFit()

        Try
            xlApp.ActiveWorkbook.SaveAs(FilePath, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, , , , , )

            xlApp.Quit()


            xlApp = Nothing

            Beep()
            Return True


        Catch ex As Exception

            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                xlApp = Nothing
            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    ''--Purpose               :EXPORT TO EXCEL OPTION (only columns whose width is greater than 0)
    ''--Parameter             :GRD = Grid Name
    Public Function EXPORT_TO_EXCEL(ByVal grd As FlexCell.Grid, Optional ByRef LblExport_Per As Label = Nothing) As Boolean
        ''** Add reference "Microsoft Excel 12.0 Object Library" from COM tab 
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim i, ClmNo As Short
        Dim RwNo As Integer
        Dim j As Integer
        Dim sfd As New SaveFileDialog
        Dim FilePath As String = ""
        Dim Export_Per As Double = 0
        j = 1
        sfd.Filter = "*.xls|*.xls"
        sfd.ShowDialog()

        FilePath = sfd.FileName

        If FilePath = "" Then
            Return False
        End If

        xlApp = New Microsoft.Office.Interop.Excel.Application

        xlApp.Workbooks.Add()


        'Creation of Column-Heading
        For i = 1 To grd.Cols - 1

            If grd.Column(i).Width > 0 Then
                xlApp.Cells(1, j) = grd.Cell(0, i).Text
                j = j + 1
            End If
        Next

        'Creation of body from grid
        For RwNo = 1 To grd.Rows - 1

            Export_Per = CType(Math.Round(((RwNo + 1) / grd.Rows) * 100, 2).ToString, Double)

            If LblExport_Per Is Nothing Then

                FrmMDINew.LblExportPer.Tag = Math.Round(Export_Per, 2)
                FrmMDINew.PBarExportPer.Value = Math.Round(Export_Per)
                FrmMDINew.LblExportPer.Text = Math.Round(Export_Per, 2).ToString & "%"

            Else
                LblExport_Per.Tag = Math.Round(Export_Per, 2)
                LblExport_Per.Text = Math.Round(Export_Per, 2).ToString & "%"
            End If

            j = 1
            ''---This for loop is used for export all that rows only that column whose width is greator than 0
            For ClmNo = 1 To grd.Cols - 1
                If grd.Column(ClmNo).Width > 0 Then
                    xlApp.Cells(RwNo + 1, j) = grd.Cell(RwNo, ClmNo).Text
                    j = j + 1
                End If
            Next
            If LblExport_Per Is Nothing = False Then
                LblExport_Per.Refresh()
            End If

        Next

        'Auto fit of columns
        xlApp.Columns.AutoFit()

        Try
            xlApp.ActiveWorkbook.SaveAs(FilePath, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, , , , , )

            xlApp.Quit()


            xlApp = Nothing

            Beep()

            FrmMDINew.LblExportPer.Text = CType(100.01, String)
            FrmMDINew.LblExportPer.Tag = 100.01
            FrmMDINew.LblExportPer.Text = CType(100, String)
            Return True

        Catch ex As Exception

            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                xlApp = Nothing
            End If
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)

        End Try
    End Function


    ''---Purpose         : This function is used to replace senstitive charatcers
    ''---Parameter       : StrValue = Enter string value
    ''===================================================================================
    Public Function Replace_SpclCharacters(ByVal StrValue As String) As String
        Dim TextSql As String
        TextSql = StrValue.Replace("'", "")
        TextSql = TextSql.Replace("=", "")
        TextSql = TextSql.Replace("\", "")
        TextSql = TextSql.Replace("%", "")
        TextSql = TextSql.Replace(";", "")
        TextSql = TextSql.Replace("-", "")
        Return TextSql
    End Function


    ''--Purpose                :This function is Used To Create Master Table Based On Where Condition 
    ''--Parameter              :Query=SqlString,Tbl_Name=TableName,DsnName_=DataSourceName_,UserName_=UserName,Passw_=Password 
    Public Sub Create_MasterTables(ByVal Query As String, ByVal Tbl_Name As String, Optional ByVal DsnName_ As String = "", Optional ByVal UserName_ As String = "", Optional ByVal Passw_ As String = "", Optional ByRef DataSet_Nm As DataSet = Nothing)
        Dim Temp_Ds As DataSet = New DataSet
        Temp_Ds.Clear()
        If Mstr_DS.Tables.Contains(Tbl_Name) Then
            Mstr_DS.Tables(Tbl_Name).Clear()
        End If
        If DsnName_ = "" Then
            DsnName_ = DsnName
            If UserName_ = "" Then
                UserName_ = UserName
                If Passw_ = "" Then
                    Passw_ = Passw
                End If
            End If
        End If
        MyWs.RetrData(Temp_Ds, Tbl_Name, Query, DsnName_, UserName_, Passw_)
        If DataSet_Nm Is Nothing = True Then
            Mstr_DS.Merge(Temp_Ds.Copy)
        Else
            DataSet_Nm.Merge(Temp_Ds.Copy)
        End If

        MyWs.Abort()
    End Sub


    ''-------------------------------------------------
    ''-of Fast_M_Treemaster
    ''Purpose             :this function is used to fill the data of Fast_Master Tree table in  combo control by associating the table name GropuName=Condition FirstColumnName = Dispaly member SecondColumnName = Value member
    ''-------------------------------------------------

    ''--Use_ActiveStatusCondi = when need to load condition where ActiveStatus = 'Y' then keep true otherwise false 
    ''--Add_NONE_Value = adds a NONE row; used in Sale_Involve for all transactions, for purchase person only
    Public Sub Fill_FastConditionalCombo(ByVal TblNm As String, ByVal Cond As String, ByVal CmbNm As System.Windows.Forms.ComboBox, ByVal SortBy As String, ByVal DisFld As String, ByVal ValFld As String, ByVal AddRw As Boolean, Optional ByVal RwStr As String = "", Optional ByVal NoRwStr As String = "", Optional ByVal DisFld_WId_ValFld As Boolean = False, Optional ByVal Show_ValFld_BfrDDisFld As Boolean = False, Optional Use_ActiveStatusCondi As Boolean = True, Optional ByVal Add_NONE_Value As Boolean = False) ''---Show_ValFld_BfrDDisFld = show value field before display field

        ''--Add condition for take active master data only
        If Use_ActiveStatusCondi = True Then
            If Trim(Cond) <> "" Then Cond = Cond & " And "
            Cond = Cond & " ActiveStatus='Y' "
        End If

        If NoRwStr = "" Then
            NoRwStr = "-- No Record Found --"
        End If
        If AddRw = False Then
            Cond = Cond & " And " & ValFld & ">='0'"
        Else
            Cond = Cond & " OR " & ValFld & "='-2'"
        End If

        Dim TblDv As DataView, LoRw As DataRowView, NoRw As DataRowView
        TblDv = New DataView(If(Add_NONE_Value, Mstr_DS.Tables(TblNm).Copy(), Mstr_DS.Tables(TblNm)), Cond, SortBy, DataViewRowState.CurrentRows)
        If TblDv.Count > 0 Then
            If AddRw = True Then
                LoRw = TblDv.AddNew()
                LoRw(ValFld) = "-2"
                LoRw(DisFld) = UCase(RwStr)
                TblDv.EndInit()
            End If
        Else
            NoRw = TblDv.AddNew()
            NoRw(ValFld) = "-1"
            NoRw(DisFld) = NoRwStr
            TblDv.EndInit()
        End If

        ''---Used in Sale_Involve for all transactions, for purchase person only
        If Add_NONE_Value = True Then
            Dim NONERw As DataRowView
            NONERw = TblDv.AddNew()
            NONERw(ValFld) = "-3"
            NONERw(DisFld) = "NONE"
            TblDv.EndInit()
        End If

        CmbNm.DataSource = TblDv
        If DisFld_WId_ValFld = True Then
            If Show_ValFld_BfrDDisFld = True Then
                CmbNm.DisplayMember = ValFld & " - " & DisFld
            Else
                CmbNm.DisplayMember = DisFld & " - " & ValFld
            End If
        Else
            CmbNm.DisplayMember = DisFld
        End If
        CmbNm.ValueMember = ValFld
    End Sub


    ''----------------------------------------------------------------
    ''-of fast get_detail_M_Treemaster
    ''Purpose: When call this function then reurn the string to DB field data 
    ''----------------------------------------------------------------
    Public Function Get_FastSingleData_Detail(ByVal TblNm As String, ByVal Cond As String, ByVal SortBy As String, ByVal DB_FldName As String, Optional ByVal NoRwStr As String = "") As String

        Get_FastSingleData_Detail = ""

        Dim TblDv As DataView
        Dim DBFldarr() As String

        Dim Flci As Integer

        TblDv = New DataView(Mstr_DS.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows)
        If TblDv.Count > 0 Then
            DBFldarr = DB_FldName.Split(CChar(",")) ''---Splits DB_FldName into String data

            ''--Splitting DB_FldName data in String and concatenating it with the result
            For Flci = 0 To DBFldarr.Length() - 1
                If Flci > 0 Then
                    Get_FastSingleData_Detail = Get_FastSingleData_Detail & ","
                End If
                Get_FastSingleData_Detail = Get_FastSingleData_Detail & TblDv.Item(0).Item(DBFldarr(Flci))
            Next

            ''--Function Get_FastSingleData_Detail("Name of table","Conditions Where","SortBy","DB_FldName") returns a single value as data selected for where condition in tables set by comma if more than one DB_FldName are given.
        Else
            Sql = "Select " & DB_FldName & " From V#MemberDetail Where " & Cond
            If Temp_Ds.Tables.Contains("Get_MemDtll") Then
                Temp_Ds.Tables("Get_MemDtll").Clear()
            End If

            MyWs.RetrData(Temp_Ds, "Get_MemDtll", Sql, DsnName, UserName, Passw)
            If Temp_Ds.Tables("Get_MemDtll").Rows.Count > 0 Then

                DBFldarr = DB_FldName.Split(CChar(",")) ''---Splits DB_FldName into String data

                ''--Splitting DB_FldName data in String and concatenating it with the result
                For Flci = 0 To DBFldarr.Length() - 1
                    If Flci > 0 Then
                        Get_FastSingleData_Detail = Get_FastSingleData_Detail & ","
                    End If
                    Get_FastSingleData_Detail = Get_FastSingleData_Detail & Temp_Ds.Tables("Get_MemDtll").Rows(0).Item(DBFldarr(Flci))
                Next

            End If
        End If


        If Get_FastSingleData_Detail = "" Then Get_FastSingleData_Detail = NoRwStr

    End Function


    ''--Purpose                :When we call this function then it will load data with specified condition set And Sort on grid
    ''--Parameter              :Ds_Name=Dataset name,TblNm=Table Name,Cond=Conditions for where,IsTemp_Ds=TempDs_Boolean,Optional NoRwStr=NoRowString
    Public Function Load_FastData_OnGrid(ByVal Ds_Name As DataSet, ByVal TblNm As String, ByVal Cond As String, ByVal SortBy As String, ByVal IsTemp_Ds As Boolean, Optional ByVal NoRwStr As String = "")

        ''--NOTE _ In This Purpiose We Required Temp_Ds As Table Name TblNm on That Table Able To Load Data So That Please Do Us This Function On Your Own Responsiblity

        Dim TblDv As DataView, LoRw As DataRowView

        If IsTemp_Ds = True Then
            TblNm = TblNm & "Tmp"
        End If
        TblDv = New DataView(Ds_Name.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows)

        ''--If All Filter Condtion Can't Match To Filter Row Dataview Gives Zero Cant Load Proper. That Times Just use This If And Add New Record And Load.

        If TblDv.Count = 0 Then
            LoRw = TblDv.AddNew()
            TblDv.EndInit()
        End If

        Return TblDv

    End Function

    ''--Purpose                :Returns DB Version From M_NewHOVersionInfo Table Of DB
    ''--Used For Trigger Purpose For Take Backup OF DB While New DB Comes
    Public Function Get_DBVersion()
        Dim DB_Ver As Object
        Dim StrSql As String = "Select VersionNo From M_NewHOVersionInfo"
        DB_Ver = MyWs.GetData(StrSql, DsnName, UserName, Passw)
        DB_Version = CType(DB_Ver, String)
        Get_DBVersion = DB_Ver
    End Function

    ''--Purpose                :Add_SqlTransaction_Half - This Function is To Add Sql Transaction In Query For All Changes To Executed At Once
    Public Function Add_SqlTransaction_Half(ByVal Query As String)
        Add_SqlTransaction_Half = "BEGIN TRANSACTION BEGIN TRY  "
        Add_SqlTransaction_Half = Add_SqlTransaction_Half & Query
        Add_SqlTransaction_Half = Add_SqlTransaction_Half & " COMMIT TRANSACTION END TRY BEGIN CATCH IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION END CATCH "
    End Function

    ''--Purpose                :Add_SqlTransaction - This Function is To Add Sql Transaction In Query For All Changes To Executed At Once

    Public Function Add_SqlTransaction(ByVal Query As String)
        Add_SqlTransaction = "DECLARE @errmsg NVARCHAR(4000)DECLARE @errseverity INT DECLARE @errstate INT"
        Add_SqlTransaction = Add_SqlTransaction & " BEGIN TRANSACTION BEGIN TRY "
        Add_SqlTransaction = Add_SqlTransaction & Query
        Add_SqlTransaction = Add_SqlTransaction & " COMMIT TRANSACTION END TRY BEGIN CATCH IF @@TRANCOUNT > 0 "
        Add_SqlTransaction = Add_SqlTransaction & " SELECT @errmsg = ERROR_MESSAGE(), @errseverity = ERROR_SEVERITY(), @errstate = ERROR_STATE()"
        Add_SqlTransaction = Add_SqlTransaction & " RAISERROR(@errmsg, @errseverity, @errstate)"
        Add_SqlTransaction = Add_SqlTransaction & " ROLLBACK TRANSACTION END CATCH "

    End Function
    ''--Purpose                :Generate Insert_Query Based On TblName,ColName,ColVal(All String Array) Return String Query
    Public Function Generate_Insert_Query(ByVal TblName As String, ByVal ColName() As Object, ByVal ColVal() As Object) As String
        Dim InsrtQuery As String
        Dim Icntr As Integer
        InsrtQuery = ""
        InsrtQuery = "Insert Into " & TblName & "("
        For Icntr = 0 To ColName.Length - 1
            InsrtQuery = InsrtQuery & ColName(Icntr) & ""
            If Icntr <> ColName.Length - 1 Then
                InsrtQuery = InsrtQuery & ","
            End If
        Next
        InsrtQuery = InsrtQuery & ") Values("
        For Icntr = 0 To ColVal.Length - 1
            If IsNumeric(ColVal(Icntr)) And TypeOf ColVal(Icntr) IsNot String And TypeOf ColVal(Icntr) IsNot Boolean Then
                InsrtQuery = InsrtQuery & ColVal(Icntr) & ""
            Else
                InsrtQuery = InsrtQuery & "'" & Replace(ColVal(Icntr) & "", "'", "''") & "'"
            End If
            If Icntr <> ColVal.Length - 1 Then
                InsrtQuery = InsrtQuery & ","
            End If
        Next
        InsrtQuery = InsrtQuery & ")"
        Generate_Insert_Query = InsrtQuery
    End Function

    ''--Purpose                :Create File With Hidden Attrib In Application Path
    ''--Parameter              :FileNameWithPath = Applcicaton Path
    Public Sub Create_File(Optional ByVal FileNameWithPath As String = "")

        Try
            Get_CompanyDetail()

            FileNameWithPath = System.Windows.Forms.Application.StartupPath() & "\Read_Info.txt"

            If System.IO.File.Exists(FileNameWithPath) = False Then
                System.IO.File.Create(FileNameWithPath).Close()
            Else
                System.IO.File.Delete(FileNameWithPath)
                System.IO.File.Create(FileNameWithPath).Close()
            End If
            System.IO.File.SetAttributes(FileNameWithPath, IO.FileAttributes.Hidden)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Public Sub Print_GridData_AsAReport(ByVal GridName As FlexCell.Grid)

        ' Print The Grid
        With GridName.PageSetup
            'You can directly assign values to properties.
            .FirstPageNumber = 1
            .PrintFixedRow = True
            .PrintGridLines = True
            .HeaderMargin = "0.5"
            .RightMargin = "0.5"
            .LeftMargin = "0.5"
            .BottomMargin = "0.5"
            .Landscape = True
            .FooterMargin = "0.5"
            .CenterFooterFont = New Font("Verdana", 7, FontStyle.Regular, GraphicsUnit.Point, 0)

            .CenterFooter = Format(Now, "dd-MMM-yyyy hh:mm:ss tt")
            .CenterHeader = CompName & Chr(10) & CompAdd
            .CenterHeaderFont = New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point, 0)
        End With
        GridName.PrintPreview()
    End Sub


    Public Function Check_GridDuplicate_Record(ByVal SearchingValue As String, ByVal SearchingClmNo As Integer, ByVal GridName As FlexCell.Grid, ByVal DispMsg As String) As Boolean
        '----SearchingValue  = Passing value to searching
        '----SearchingClmNo  = Column Number in which we are finding value
        '----GridName        = Grid to be searching
        '----DispMsg         = MsgBox to be display if any dupicate found
        Dim Scntr As Integer
        Dim RowCnt As Integer
        RowCnt = 1

        For Scntr = 1 To GridName.Rows - 1
            If SearchingValue = GridName.Cell(Scntr, SearchingClmNo).Text Then
                If RowCnt > 1 Then      ''-----For Handling Multiple MsgBox Display If Grid Contains Multiple Recrods
                    MsgBox(DispMsg, MsgBoxStyle.Exclamation)
                    RowCnt += 1
                    Return True
                End If
                RowCnt += 1
            End If
        Next
    End Function

    '''''----------------------------------------------
    '''''c of master combo
    '''''Purpose: combo master control by associating the table name TblNm=Condition FirstColumnName = Dispaly member SecondColumnName = Value member
    '''''----------------------------------------------
    Public Sub Fill_MCombo(ByVal TblNm As String, ByVal Cond As String, ByVal CmbNm As System.Windows.Forms.ComboBox, ByVal SortBy As String, ByVal DisFld As String, ByVal ValFld As String, ByVal AddRw As Boolean, Optional ByVal RwStr As String = "", Optional ByVal NoRwStr As String = "")

        Dim TblDv As DataView, LoRw As DataRowView, NoRw As DataRowView
        TblDv = New DataView(Combo_DS.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows)
        If TblDv.Count > 0 Then
            If AddRw = True Then
                LoRw = TblDv.AddNew()
                LoRw(DisFld) = RwStr
                TblDv.EndInit()
            End If
        Else
            NoRw = TblDv.AddNew()
            NoRw(ValFld) = "-1"
            NoRw(DisFld) = NoRwStr
            TblDv.EndInit()
        End If
        CmbNm.DataSource = TblDv
        CmbNm.DisplayMember = DisFld
        CmbNm.ValueMember = ValFld
    End Sub


    Public Sub Fill_GridCombo_Without_Combo_DS(ByVal TblNm As String, ByVal Cond As String, ByVal GridNm As FlexCell.Grid, ByVal CmbIndex As Integer, ByVal SortBy As String, ByVal DisFld As String, ByVal ValFld As String, ByVal AddRw As Boolean, Optional ByVal RwStr As String = "", Optional ByVal NoRwStr As String = "")
        Try
            Dim TblDv As DataView, LoRw As DataRowView, NoRw As DataRowView

            TblDv = New DataView(Mstr_DS.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows)
            If TblDv.Count > 0 Then
                If AddRw = True Then
                    LoRw = TblDv.AddNew()
                    LoRw(DisFld) = RwStr
                    TblDv.EndInit()
                End If
            Else
                NoRw = TblDv.AddNew()
                NoRw(ValFld) = "-1"
                NoRw(DisFld) = NoRwStr
                TblDv.EndInit()
            End If
            With GridNm.ComboBox(CmbIndex)
                .DataSource = TblDv
                .DisplayMember = DisFld
                .ValueMember = ValFld
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub Fill_GridCombo(ByVal TblNm As String, ByVal Cond As String, ByVal GridNm As FlexCell.Grid, ByVal CmbIndex As Integer, ByVal SortBy As String, ByVal DisFld As String, ByVal ValFld As String, ByVal AddRw As Boolean, Optional ByVal RwStr As String = "", Optional ByVal NoRwStr As String = "")
        Try

            Dim TblDv As DataView, LoRw As DataRowView, NoRw As DataRowView
            TblDv = New DataView(Mstr_DS.Tables(TblNm), Cond, SortBy, DataViewRowState.CurrentRows)
            If TblDv.Count > 0 Then
                If AddRw = True Then
                    LoRw = TblDv.AddNew()
                    LoRw(DisFld) = RwStr
                    TblDv.EndInit()
                End If
            Else
                NoRw = TblDv.AddNew()
                NoRw(ValFld) = "-1"
                NoRw(DisFld) = NoRwStr
                TblDv.EndInit()
            End If
            With GridNm.ComboBox(CmbIndex)
                .DataSource = TblDv
                .DisplayMember = DisFld
                .ValueMember = ValFld
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
