Imports System.Data.SqlClient
Imports POS_VelraTec.ReportClass
Imports POS_VelraTec._IxraFen_WebReference
Imports System.Math
Imports System.Net.NetworkCredential
Imports System.Security.Cryptography
Imports System.Reflection
Partial Module ModuleFun

    ''' <summary>
    ''' Clears text from row 1 and column 1 onward, so header row 0 and column 0 keep their
    ''' contents. With Clear_OnlyActiveRow False every data row is blanked and the grid is cut back
    ''' to the header plus one empty row. With True only the row holding the active cell is blanked.
    ''' Focus then goes to column SetFocusClmNo of row 1 or of the active row.
    ''' </summary>
    Public Sub Clear_GridRows(ByVal GridName As FlexCell.Grid, ByVal SetFocusClmNo As Integer, ByVal Clear_OnlyActiveRow As Boolean)
        Dim R As Integer
        Dim C As Integer
        Try
            If Clear_OnlyActiveRow = False Then
                For R = 1 To (GridName.Rows - 1)
                    For C = 1 To (GridName.Cols - 1)
                        GridName.Cell(R, C).Text = ""
                    Next C
                Next R
                ' Rows = 2 keeps row 0 and a single empty entry row, so cell (1, SetFocusClmNo)
                ' below exists to take the focus.
                GridName.Rows = 2
                GridName.Cell(1, SetFocusClmNo).SetFocus()
            Else
                For C = 1 To (GridName.Cols - 1)
                    GridName.Cell(GridName.ActiveCell.Row, C).Text = ""
                Next
                GridName.Cell(GridName.ActiveCell.Row, SetFocusClmNo).SetFocus()
            End If
        Catch ex As Exception
            ' The appended tag marks this routine in the message box. The error is not rethrown,
            ' so the caller carries on.
            MsgBox(ex.Message & "ClrGdRwsinmdl")
        End Try
    End Sub

    ''' <summary>
    ''' Binds a FlexCell grid combo to the rows RetrData puts in table TblNm of a fresh DataSet,
    ''' showing DisFld and returning ValFld. The AddNewRw row is appended after the fetched rows
    ''' with only RwFldName set. The ZeroRecordMsg placeholder is added only when the table is still
    ''' empty at that point, which cannot happen once AddNewRw has added its row. For example, zero
    ''' rows fetched with AddNewRw True gives one row with the RwString text and no placeholder.
    ''' </summary>
    Public Sub Fill_ConditionalGridCombo(ByVal Query As String, ByVal DisFld As String, ByVal ValFld As String, ByVal TblNm As String, ByRef GridCombo As FlexCell.ComboBox, Optional ByVal AddNewRw As Boolean = False, Optional ByVal RwFldName As String = "", Optional ByVal RwString As String = "", Optional ByVal ZeroRecordMsg As String = "")
        Dim dr As DataRow
        Dim MyQry As String
        Dim MyDs As New DataSet
        Try
            MyQry = Query
            MyWs.RetrData(MyDs, TblNm, MyQry, DsnName, UserName, Passw)
            With GridCombo
                If AddNewRw = True Then
                    dr = MyDs.Tables(TblNm).NewRow
                    dr(RwFldName) = RwString
                    MyDs.Tables(TblNm).Rows.Add(dr)
                End If
                ' An empty ZeroRecordMsg turns the placeholder off. Otherwise an empty result gets
                ' one row whose value is 0 and whose text is the message, so the combo never binds
                ' to zero rows.
                If ZeroRecordMsg = "" Then
                ElseIf MyDs.Tables(TblNm).Rows.Count = 0 Then
                    dr = MyDs.Tables(TblNm).NewRow
                    dr(ValFld) = 0
                    dr(DisFld) = ZeroRecordMsg
                    MyDs.Tables(TblNm).Rows.Add(dr)
                End If
                .DataSource = MyDs.Tables(TblNm)
                .DisplayMember = DisFld
                .ValueMember = ValFld
            End With
        Catch ex As Exception
            MsgBox(ex.Message & " FlCndnlGrdCmb")
        End Try
    End Sub

    ''' <summary>
    ''' Same binding as Fill_ConditionalGridCombo, for a standard ComboBox with an optional
    ''' connection. Any of Cnn_DSNNm, Cnn_UsrNm or Cnn_Pwd left empty falls back to the global
    ''' DsnName, UserName or Passw one by one, so a caller may override just the DSN. The
    ''' placeholder value here is the string "00" instead of 0. If the failure comes before the
    ''' DataSource line, the combo keeps its earlier binding.
    ''' </summary>
    Public Function Fill_ConditionalCombo(ByVal Query As String, ByVal DisFld As String, ByVal ValFld As String, ByVal TblNm As String, ByVal DisCombo As ComboBox, Optional ByVal AddNewRw As Boolean = False, Optional ByVal RwFldName As String = "", Optional ByVal RwString As String = "", Optional ByVal NoRecordFoundMsg As String = "", Optional ByVal Cnn_DSNNm As String = "", Optional ByVal Cnn_UsrNm As String = "", Optional ByVal Cnn_Pwd As String = "") As String
        Dim MyQry As String
        Dim MyDs As New DataSet
        Dim MyDt As New DataTable
        Dim dr As DataRow

        MyQry = Query
        Try
            If Cnn_DSNNm = "" Then
                Cnn_DSNNm = DsnName
            End If
            If Cnn_UsrNm = "" Then
                Cnn_UsrNm = UserName
            End If
            If Cnn_Pwd = "" Then
                Cnn_Pwd = Passw
            End If
            If MyDs.Tables.Contains(TblNm) = True Then
                MyDs.Tables(TblNm).Clear()
            End If
            MyWs.RetrData(MyDs, TblNm, MyQry, Cnn_DSNNm, Cnn_UsrNm, Cnn_Pwd)
            With DisCombo
                If AddNewRw = True Then
                    dr = MyDs.Tables(TblNm).NewRow
                    dr(RwFldName) = RwString
                    MyDs.Tables(TblNm).Rows.Add(dr)
                Else
                End If
                If NoRecordFoundMsg = "" Then
                ElseIf MyDs.Tables(TblNm).Rows.Count = 0 Then
                    dr = MyDs.Tables(TblNm).NewRow
                    dr(ValFld) = "00"
                    dr(DisFld) = NoRecordFoundMsg
                    MyDs.Tables(TblNm).Rows.Add(dr)
                End If
                .DataSource = MyDs.Tables(TblNm)
                .DisplayMember = DisFld
                .ValueMember = ValFld
            End With
        Catch ex As Exception
            MsgBox(ex.Message & " FlCndnlcmb")
        End Try
    End Function

    ''' <summary>
    ''' Lists the search types for one form. By default it reads the active rows of
    ''' M_SearchTypeMaster whose ShowOn text contains FormName anywhere, sorted by SearchType, with
    ''' quotes in FormName doubled for the SQL literal. A non-empty Query replaces that select but
    ''' must still return SearchType and ColumnName columns, since those are bound as display and
    ''' value. The ColumnName value is what Fill_MethodCombo later reads through SelectedValue.
    ''' </summary>
    Public Sub Fill_SearchTypeCombo(ByVal DisCombo As ComboBox, ByVal FormName As String, ByVal DSNNm As String, ByVal UserNm As String, ByVal Password As String, Optional ByVal Query As String = "")
        Dim MyDs As New DataSet
        Dim MyQry As String
        Try
            If Query = "" Then
                MyQry = "Select * From M_SearchTypeMaster Where ActiveStatus='Y' And ShowOn Like '%" & Replace(FormName, "'", "''") & "%' Order By SearchType"
            Else
                MyQry = Query
            End If
            MyWs.RetrData(MyDs, "LoadSearchingFld", MyQry, DSNNm, UserNm, Password)
            With DisCombo
                .DataSource = MyDs.Tables("LoadSearchingFld")
                .DisplayMember = "SearchType"
                .ValueMember = "ColumnName"
            End With

        Catch ex As Exception
            MsgBox(ex.Message & " - SrchTypCmb")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every row of the query result into the grid: grid row n takes result row n-1 and grid
    ''' column c+1 takes result column c, so row 0 and column 0 stay as they are. Rows is set to
    ''' result count + 1, and an empty result leaves only row 0. Then each grid row is colored BClr
    ''' and FClr where column DeletedColumn reads exactly "Deleted", and white and black otherwise.
    ''' </summary>
    Public Function LoadGrid(ByVal Qry As String, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid, ByVal BClr As Color, ByVal FClr As Color, ByVal DName As String, ByVal UName As String, ByVal Pw As String, Optional ByVal DeletedColumn As Integer = 0)
        Dim RwNo As Integer
        Dim ClmNo As Integer
        Dim G_RwNo As Integer
        Dim G_ClmNo As Integer
        Dim MyRow As DataRow
        Dim MyQry As String
        Dim MyDs As New DataSet
        Try
            MyQry = Qry
            MyWs.RetrData(MyDs, "State", MyQry, DName, UName, Pw)
            If MyDs.Tables("State").Rows.Count > 0 Then
                G_RwNo = 1
                ' The outer loop ends after one pass. The inner For Each already writes every row,
                ' leaving G_RwNo at count + 1, which is always at least the count. For example, 3
                ' result rows fill grid rows 1 to 3, G_RwNo becomes 4, and 4 >= 3 exits.
                For RwNo = 0 To (MyDs.Tables("State").Rows.Count - 1)
                    For Each MyRow In MyDs.Tables("State").Rows
                        For ClmNo = 0 To MyDs.Tables("State").Columns.Count - 1
                            GrdName.Rows = MyDs.Tables("State").Rows.Count + 1
                            With GrdName
                                .Cell(G_RwNo, ClmNo + 1).Text = Convert.ToString(MyRow(ClmNo))
                            End With
                            If ClmNo = (MyDs.Tables("State").Columns.Count - 1) Then
                                Exit For
                            End If
                        Next ClmNo
                        G_RwNo = G_RwNo + 1
                    Next MyRow
                    If G_RwNo >= MyDs.Tables("State").Rows.Count Then
                        Exit For
                    End If
                Next RwNo
            Else
                GrdName.Rows = 1
            End If
            ' Colors are set on every data row each time, so a row shown as deleted by an earlier
            ' load turns back to white and black when its DeletedColumn text no longer reads
            ' "Deleted".
            For RwNo = 1 To GrdName.Rows - 1
                If GrdName.Cell(RwNo, DeletedColumn).Text = "Deleted" Then
                    For ClmNo = 1 To GrdName.Cols - 1
                        GrdName.Cell(RwNo, ClmNo).BackColor = BClr
                        GrdName.Cell(RwNo, ClmNo).ForeColor = FClr
                    Next
                Else
                    For ClmNo = 1 To GrdName.Cols - 1
                        GrdName.Cell(RwNo, ClmNo).BackColor = Color.White
                        GrdName.Cell(RwNo, ClmNo).ForeColor = Color.Black
                    Next
                End If
            Next RwNo
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the next code for column Fld of TblName. The SQL gives Max(Fld)+1, or Start when no
    ''' row matches and Max is Null. For example, a highest code of 1057 gives 1058, and no matching
    ''' rows gives 1001 with the default Start. Only CValue1 to CValue3 are quoted with doubled
    ''' quotes; Fld, TblName, the condition column names and SeperateWhr_Condition_ go into the SQL
    ''' as written. On any failure a message is shown and 0 is returned.
    ''' </summary>
    Public Function GenerateMaxCode(ByVal TblName As String, ByVal Fld As String, Optional ByVal Start As Integer = 1001, Optional ByVal Condition1 As String = "", Optional ByVal CValue1 As String = "", Optional ByVal UseSecondCon As Boolean = False, Optional ByVal Condition2 As String = "", Optional ByVal CValue2 As String = "", Optional ByVal Condition3 As String = "", Optional ByVal CValue3 As String = "", Optional ByVal Cnn_DSNNm As String = "", Optional ByVal Cnn_UsrNm As String = "", Optional ByVal Cnn_Pwd As String = "", Optional ByVal SeperateWhr_Condition_ As String = "") As Long
        Dim MaxCode As Long
        Dim MyDs As New DataSet
        Dim MyDt As New DataTable
        Dim MyQry As String
        ' Filter choice: a non-empty Condition3 gives three equality tests, and Condition2 is used
        ' whatever UseSecondCon says. Otherwise UseSecondCon gives two tests, an empty Condition1
        ' gives no Where, and anything else gives one test.
        If Condition3 = "" Then
            If UseSecondCon = True Then
                MyQry = "Select Case When Max(" & Fld & ") Is Null then " & Start & "  else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & " where " & Condition1 & "='" & Replace(CValue1, "'", "''") & "' And " & Condition2 & "='" & Replace(CValue2, "'", "''") & "'"
            ElseIf Condition1 = "" Then
                MyQry = "Select Case When Max(" & Fld & ") Is Null then " & Start & "  else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & ""
            Else
                MyQry = "Select Case When Max(" & Fld & ") Is Null then " & Start & "  else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & " where " & Condition1 & "='" & Replace(CValue1, "'", "''") & "'"
            End If
        Else
            MyQry = "Select Case When Max(" & Fld & ") Is Null then " & Start & "  else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & " where " & Condition1 & "='" & Replace(CValue1, "'", "''") & "' And " & Condition2 & "='" & Replace(CValue2, "'", "''") & "' And " & Condition3 & "='" & Replace(CValue3, "'", "''") & "'"
        End If
        ' A non-blank SeperateWhr_Condition_ replaces whichever filter was built above with its
        ' own trimmed Where text.
        If Trim(SeperateWhr_Condition_) <> "" Then
            MyQry = "Select Case When Max(" & Fld & ") Is Null then " & Start & "  else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & " where " & Trim(SeperateWhr_Condition_)
        End If
        Try
            If Cnn_DSNNm = "" Then
                Cnn_DSNNm = DsnName
            End If
            If Cnn_UsrNm = "" Then
                Cnn_UsrNm = UserName
            End If
            If Cnn_Pwd = "" Then
                Cnn_Pwd = Passw
            End If
            MyWs.RetrData(MyDs, TblName, MyQry, Cnn_DSNNm, Cnn_UsrNm, Cnn_Pwd)
            ' The Case expression always yields exactly one row, so Rows(0) exists whenever the
            ' query ran, and its value is converted to Long.
            MaxCode = MyDs.Tables(TblName).Rows(0).Item(Fld)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return MaxCode
    End Function

    ''' <summary>
    ''' Marks the current user logged in or out in Tbl_UserMstr. True sets LoginStatus 'Y' and
    ''' LastLogInTime; False sets 'N' and LastLogOutTime. The time written is ServerDateNTime as
    ''' day, short month name, four-digit year and a 12-hour clock with an AM/PM marker, and the row
    ''' is chosen by the global UserId.
    ''' </summary>
    Public Sub Update_LogIn_OutTime(ByVal IsLoginTime As Boolean)
        Dim MyQry As String
        Dim LoginUpdatClmNm As String
        Dim LoginStatusUPdFlag As String
        Try
            If IsLoginTime = True Then
                LoginUpdatClmNm = "LastLogInTime"
                LoginStatusUPdFlag = "Y"
            Else
                LoginUpdatClmNm = "LastLogOutTime"
                LoginStatusUPdFlag = "N"
            End If

            MyQry = "Update " & Trim(Tbl_UserMstr) & " Set LoginStatus='" & LoginStatusUPdFlag & "'," & LoginUpdatClmNm & "='" & Format(ServerDateNTime, "dd-MMM-yyyy hh:mm:sstt") & "' Where UserId=" & UserId & ""
            MyWs.FireQuery(MyQry, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Upserts one row through a direct SqlConnection: Qry fills Dt, and the first row is edited if
    ''' any came back, otherwise a new row is built and added. Fld and FldValue are ;-separated
    ''' lists paired by position, so "Name;City" with "A;B" sets Name to A and City to B; FldValue
    ''' needs at least as many items as Fld. KeyFld is written only on an existing row. Adp, MyRow
    ''' and Cmd are passed ByVal and reassigned here, so the caller's variables still refer to their
    ''' own objects afterwards.
    ''' </summary>
    Public Function Save_Data_Cnn(ByVal Qry As String, ByVal Fld As String, ByVal FldValue As String, ByVal Cnn As SqlConnection, ByVal Adp As SqlDataAdapter, ByVal Dt As DataTable, ByVal MyRow As DataRow, ByVal Cmd As SqlCommandBuilder, ByVal KeyFld As String, ByVal KeyFldValue As String, Optional ByVal RCount As Integer = 0)
        Dim FldArry() As String
        Dim FldValArry() As String
        Dim I As Integer
        Dim U As Integer
        Dim R As Integer
        ' With RCount > 0 the same write is repeated RCount times. Once the first pass has added a
        ' row, Dt holds one row, so every later pass takes Rows(0), updates it and sets KeyFld.
        If (RCount > 0) Then
            With Dt
                Dt.Clear()
                Adp = New SqlDataAdapter(Qry, Cnn)
                Adp.Fill(Dt)
                For R = 1 To RCount
                    If Dt.Rows.Count > 0 Then
                        MyRow = Dt.Rows(0)
                    Else
                        MyRow = Dt.NewRow
                    End If
                    FldArry = Split(Fld, ";")
                    FldValArry = Split(FldValue, ";")
                    For I = 0 To UBound(FldArry)
                        MyRow.Item(FldArry(I)) = FldValArry(I)
                    Next I
                    If Dt.Rows.Count > 0 Then
                        MyRow(KeyFld) = KeyFldValue
                    Else
                        Dt.Rows.Add(MyRow)
                    End If
                    ' SqlCommandBuilder builds the Insert and Update statements from the adapter's
                    ' select, which needs Qry to read a single table and return its primary key or
                    ' a unique column.
                    Cmd = New SqlCommandBuilder(Adp)
                    Adp.InsertCommand = Cmd.GetInsertCommand
                    Adp.UpdateCommand = Cmd.GetUpdateCommand
                    Adp.Update(Dt)
                Next R
            End With
        Else
            With Dt
                Dt.Clear()
                Adp = New SqlDataAdapter(Qry, Cnn)
                Adp.Fill(Dt)
                If Dt.Rows.Count > 0 Then
                    MyRow = Dt.Rows(0)
                Else
                    MyRow = Dt.NewRow
                End If
                FldArry = Split(Fld, ";")
                FldValArry = Split(FldValue, ";")
                For U = 0 To UBound(FldArry)
                    MyRow.Item(FldArry(U)) = FldValArry(U)
                Next U
                If Dt.Rows.Count > 0 Then
                    MyRow(KeyFld) = KeyFldValue
                Else
                    Dt.Rows.Add(MyRow)
                End If
                Cmd = New SqlCommandBuilder(Adp)
                Adp.InsertCommand = Cmd.GetInsertCommand
                Adp.UpdateCommand = Cmd.GetUpdateCommand
                Adp.Update(Dt)
            End With
        End If
    End Function

    ''' <summary>
    ''' Same upsert as Save_Data_Cnn, but RetrData loads table TblName of the caller's MyDs and
    ''' MyWs.SaveData writes it back with the global connection values. SaveData reports trouble
    ''' through MyMsg: a non-empty message is shown and False is returned at once, skipping any
    ''' remaining RCount passes. True means every pass came back with an empty message.
    ''' </summary>
    Public Function Save_Data_WebSrvc(ByVal Qry As String, ByVal Fld As String, ByVal FldValue As String, ByVal MyDs As DataSet, ByVal TblName As String, ByVal MyRw As DataRow, ByVal KeyFld As String, ByVal KeyFldValue As String, Optional ByVal RCount As Integer = 0) As Boolean
        Dim FldArry() As String
        Dim FldValArry() As String
        Dim IRCount As Integer
        Dim UBnd As Integer
        Dim MyMsg As String
        Dim MyQry As String = Qry
        MyWs.RetrData(MyDs, TblName, MyQry, DsnName, UserName, Passw)

        If (RCount > 0) Then
            With MyDs
                For IRCount = 1 To RCount
                    ' A new row is built only while the table is empty. After the first pass adds
                    ' it, later passes edit Rows(0).
                    If .Tables(TblName).Rows.Count = 0 Then
                        MyRw = .Tables(TblName).NewRow
                    Else
                        MyRw = MyDs.Tables(TblName).Rows(0)
                    End If

                    FldArry = Split(Fld, ";")
                    FldValArry = Split(FldValue, ";")
                    For UBnd = 0 To UBound(FldArry)
                        MyRw(FldArry(UBnd)) = FldValArry(UBnd)
                    Next UBnd
                    If .Tables(TblName).Rows.Count = 0 Then
                        .Tables(TblName).Rows.Add(MyRw)
                    Else
                        MyRw(KeyFld) = KeyFldValue
                    End If
                    MyWs.SaveData(MyDs, TblName, MyQry, DsnName, UserName, Passw, MyMsg)
                    If MyMsg <> "" Then
                        MsgBox(MyMsg)
                        Return False
                    End If
                Next IRCount
            End With
        Else
            With MyDs
                If .Tables(TblName).Rows.Count = 0 Then
                    MyRw = .Tables(TblName).NewRow
                Else
                    MyRw = MyDs.Tables(TblName).Rows(0)
                End If

                FldArry = Split(Fld, ";")
                FldValArry = Split(FldValue, ";")
                For UBnd = 0 To UBound(FldArry)
                    MyRw(FldArry(UBnd)) = FldValArry(UBnd)
                Next UBnd
                If .Tables(TblName).Rows.Count = 0 Then
                    .Tables(TblName).Rows.Add(MyRw)
                Else
                    MyRw(KeyFld) = KeyFldValue
                End If
                MyWs.SaveData(MyDs, TblName, MyQry, DsnName, UserName, Passw, MyMsg)
                If MyMsg <> "" Then
                    MsgBox(MyMsg)
                    Return False
                End If
            End With
        End If

        Return True
    End Function

    ''' <summary>
    ''' Only FlagValue 1 does anything. The search type chosen in SearchTypeCombo is looked up by
    ''' ColumnName, and its MethodId text is put unquoted inside In(...), so a list such as 1,3
    ''' selects both methods. A search type with no row uses 0. The methods found are bound with
    ''' Method shown and MethodValue as the value.
    ''' </summary>
    Public Function Fill_MethodCombo(ByVal SearchTypeCombo As ComboBox, ByVal MethodCombo As ComboBox, ByVal DSNNm As String, ByVal UserNm As String, ByVal Password As String, ByVal FlagValue As Integer)
        Dim MyQry As String
        Dim MyDs As New DataSet
        Try
            If FlagValue = 1 Then
                MyQry = "Select * From " & Trim(Tbl_SearchTypeMstr) & " Where ColumnName='" & Replace(Convert.ToString(SearchTypeCombo.SelectedValue), "'", "''") & "'"
                MyWs.RetrData(MyDs, "LoadData", MyQry, DSNNm, UserNm, Password)
                Dim FldVal As String
                If (MyDs.Tables("LoadData").Rows.Count > 0) Then
                    FldVal = MyDs.Tables("LoadData").Rows(0).Item("MethodId")
                Else
                    FldVal = "0"
                End If
                MyQry = "Select * From M_SearchMethodMaster Where MId in(" & FldVal & ")"
                MyWs.RetrData(MyDs, "LoadMethod", MyQry, DSNNm, UserNm, Password)
                With MethodCombo
                    .DataSource = MyDs.Tables("LoadMethod")
                    .DisplayMember = "Method"
                    .ValueMember = "MethodValue"
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " - FlMtdCmb")
        End Try
    End Function

    ''' <summary>
    ''' Returns TreeFlag from the first active row of M_MemTreeFlag, or 0 when none is active;
    ''' either value is converted to the String return type.
    ''' </summary>
    Public Function Get_MemTreeFlag() As String
        Dim MyQry As String
        Dim MyDs As New DataSet
        MyQry = "Select * From M_MemTreeFlag Where ActiveStatus='Y'"
        MyWs.RetrData(MyDs, "LoadTreeFlag", MyQry, DsnName, UserName, Passw)

        If MyDs.Tables("LoadTreeFlag").Rows.Count > 0 Then
            Return MyDs.Tables("LoadTreeFlag").Rows(0).Item("TreeFlag")
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads the first M_CompanyMaster row into the company globals, copying CompName into
    ''' CompanyName_ and upper-casing CompTitle into _MenuTitle. With no row the globals keep their
    ''' current values. The two calls after it run whether or not a row was found.
    ''' </summary>
    Public Function Get_CompanyDetail()
        Dim MyQry As String
        Dim MyDs As New DataSet
        MyQry = "Select * From M_CompanyMaster"
        MyWs.RetrData(MyDs, "M_CompanyMaster", MyQry, DsnName, UserName, Passw)

        If MyDs.Tables("M_CompanyMaster").Rows.Count > 0 Then
            CompName = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompName")
            CompanyName_ = CompName
            CompAdd = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompAdd")
            CompPrefix = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompPrefix")
            CompTinNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompTinNo")
            CompStateCode = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompState")
            CompWebSite_ = MyDs.Tables("M_CompanyMaster").Rows(0).Item("WebSite")
            CompSTaxNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompSTaxNo")
            CompPANNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompPANNO")
            CompCSTNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompCSTNo")
            CompRegOffAdd = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompRegOffAdd")
            CompTerm = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompTerm")
            _MenuTitle = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompTitle")
            _MenuTitle = UCase(_MenuTitle)

            TSMSSenderID = MyDs.Tables("M_CompanyMaster").Rows(0).Item("TSMSSenderID")
            TSMSUserNm = MyDs.Tables("M_CompanyMaster").Rows(0).Item("TSMSUserNm")
            TSMSPwd = MyDs.Tables("M_CompanyMaster").Rows(0).Item("TSMSPwd")
            TSMSUrl = MyDs.Tables("M_CompanyMaster").Rows(0).Item("TSMSUrl")
            CompWebSite1_ = MyDs.Tables("M_CompanyMaster").Rows(0).Item("WebSite1")
            CompJurisdiction = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompJurisdiction")
            CompHelpLineNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompHelpLineNo")
        End If

        'For Update Sesson Detail Table
        Call Get_FiscalYearDetail()

        ' The If True wrapper means Get_MaxSessionDetail always runs, right after
        ' Get_FiscalYearDetail.
        If True Then
            Call Get_MaxSessionDetail()
        End If

    End Function

End Module
