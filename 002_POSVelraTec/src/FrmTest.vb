' Runs a set of UI and data checks from label, button and combo events. The checks list the
' children of PnlBorder with their tab indices, test a substring, and fill a grid and two combo
' boxes from a fixed table of codes and labels. The last check exports a state list from the
' database to an Excel file through Office interop. The load handler binds both combos before it
' sets flag to 1, so the selection-change message box stays silent during the first binding.
Imports System.Data.SqlClient

Public Class FrmTest
    ''' <summary>
    ''' Stays 0 until FrmTest_Load has bound both combos; ComboBox2_SelectedIndexChanged checks it
    ''' so that events raised during binding are ignored.
    ''' </summary>
    Private flag As String = 0
    Private Sub Label1_Click(sender As Object, e As System.EventArgs) Handles Label1.Click
        Call For_Checking_ControlCallingSeq()
    End Sub
    ''' <summary>
    ''' Lists the direct children of PnlBorder in the order the Controls collection holds them, next
    ''' to each TabIndex, so that order can be compared with the tab order.
    ''' </summary>
    Private Sub For_Checking_ControlCallingSeq()
        Dim str As String = ""
        Dim cnt As Integer = 1
        For Each oCtl As Control In Me.PnlBorder.Controls
            str = str & ": " & oCtl.Name & ", TabIndx: " & oCtl.TabIndex & ", "
        Next
        MsgBox(str)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The search needs commas on both sides, so "11" and "111" don't match, and neither would
        ' a first or last item; here ",11,1,111," contains ",1,", so Yes is shown.
        Dim _Str As String = "256,18,161,11,1,111,147,121"
        If _Str.Contains(",1,") = True Then
            MsgBox("Yes")
        Else
            MsgBox("No")
        End If

    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        Call Create_N_Load_ItemType_Table()
    End Sub

    ''' <summary>
    ''' Holds the same three rows Combo_ItemType builds with Add_Shw_All True, shown in
    ''' DataGridView1 for inspection.
    ''' </summary>
    Private Sub Create_N_Load_ItemType_Table()
        Dim dttable As New DataTable
        dttable.Columns.Add("ValFld", GetType(String))
        dttable.Columns.Add("DisFld", GetType(String))
        dttable.Rows.Add("N", "Non VelraTec")
        dttable.Rows.Add("E", "VelraTec")
        dttable.Rows.Add("A", "ALL")

        DataGridView1.DataSource = dttable
    End Sub

    ''' <summary>
    ''' ValFld holds the one-letter code and DisFld the text shown; the "A" (ALL) row is added only
    ''' when Add_Shw_All is True.
    ''' </summary>
    Private Sub Combo_ItemType(ByVal CmbNm As ComboBox, ByRef FormName As Form, Optional ByVal Add_Shw_All As Boolean = False)
        Dim dttable As New DataTable
        dttable.Columns.Add("ValFld", GetType(String))
        dttable.Columns.Add("DisFld", GetType(String))
        dttable.Rows.Add("N", "Non VelraTec")
        dttable.Rows.Add("E", "VelraTec")
        If Add_Shw_All = True Then
            dttable.Rows.Add("A", "ALL")
        End If
        ' Assigning DataSource selects the first row and can raise SelectedIndexChanged, which is
        ' why flag guards the handler.
        CmbNm.DataSource = dttable
        CmbNm.DisplayMember = "DisFld"
        CmbNm.ValueMember = "ValFld"
    End Sub

    Private Sub FrmTest_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ComboBox1 gets only N and E; ComboBox2 also gets the ALL row.
        Call Combo_ItemType(ComboBox1, Me, False)
        Call Combo_ItemType(ComboBox2, Me, True)
        flag = 1
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If flag = 1 Then
            ' Shows the ValFld code, e.g. "E" when VelraTec is picked.
            MsgBox(ComboBox2.SelectedValue)
        End If
    End Sub

    Private Sub BtnExportDStoExcel_Click(sender As Object, e As EventArgs) Handles BtnExportDStoExcel.Click
        Dim Da As SqlDataAdapter
        Dim DsState As New DataSet
        MyConnnection()
        Dim str As String
        ' The bracketed aliases become the DataSet column names and so become the Excel header
        ' row.
        str = "SELECT StateCode[St.Code],StateName[State Name] FROM M_StateDivMaster ORDER BY StateName"
        Da = New SqlDataAdapter
        Da = New SqlDataAdapter(str, Cnn)
        Try
            ' Finally closes Cnn whether or not Fill throws.
            Da.Fill(DsState, "a")
        Finally
            Cnn.Close()
        End Try
        Dim sErrMsg As String = String.Empty
        ' A False return means sErrMsg holds the reason.
        If Not ExportToExcel("E:\DT_to_Excel.xls", DsState, "Export_From_Dt_to_Excel", sErrMsg) Then
            MsgBox("Sorry... " & sErrMsg)
        End If


    End Sub

    ''' <summary>
    ''' Creates a workbook and saves it to a_sFilename before writing any data, so the later Save
    ''' writes to that path. It writes only the first table: row 1 holds the bold column names, and
    ''' sheet row i+1 holds table row i-1, so 2 columns by 3 rows fill A1:B4. It returns True only
    ''' if every step through Save succeeds.
    ''' </summary>
    Public Function ExportToExcel(ByVal a_sFilename As String, ByVal a_sData As DataSet, ByVal a_sFileTitle As String, ByRef a_sErrorMessage As String) As Boolean
        ' Cleared first so that a successful call never returns an old message.
        a_sErrorMessage = String.Empty
        Dim blnFlag As Boolean = False
        Dim DS As DataSet = Nothing
        Try
            DS = a_sData
            Dim excelApp As Microsoft.Office.Interop.Excel.Application = Nothing
            Dim excelBooks As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim excelSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
            Dim excelRange As Microsoft.Office.Interop.Excel.Range = Nothing
            Try
                excelApp = New Microsoft.Office.Interop.Excel.Application()
                ' With alerts off, Excel shows no prompts during SaveAs and Close.
                excelApp.AlertBeforeOverwriting = False
                excelApp.DisplayAlerts = False
                excelBooks = excelApp.Workbooks.Add(Type.Missing)
                excelBooks.SaveAs(a_sFilename, 56, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value)
                excelSheet = CType(excelApp.ActiveWorkbook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

                For i As Integer = 0 To DS.Tables(0).Columns.Count - 1
                    excelSheet.Cells(1, i + 1) = DS.Tables(0).Columns(i).ToString()
                    excelSheet.Cells(1, i + 1).Font.Bold = True
                Next

                ' i is the 1-based data offset below the header; Rows(i - 1) maps it back to the
                ' 0-based table index.
                For i As Integer = 1 To DS.Tables(0).Rows.Count
                    For j As Integer = 0 To DS.Tables(0).Columns.Count - 1
                        ' Every value is written as text, so a DBNull value gives an empty cell.
                        excelSheet.Cells(i + 1, j + 1) = DS.Tables(0).Rows(i - 1)(j).ToString()
                    Next
                Next
                excelSheet.Columns.AutoFit()

                If (String.IsNullOrEmpty(a_sFileTitle)) Then
                    excelApp.Caption = "untitled"
                Else
                    excelApp.Caption = a_sFileTitle
                End If
                excelBooks.Save()

                blnFlag = True
            Catch ex As System.Runtime.InteropServices.COMException
                ' Two COM error codes get their own messages; any other code is appended to the
                ' exception text.
                If ex.ErrorCode = -2147221164 Then
                    a_sErrorMessage = "Error in export: Please install Microsoft Office (Excel) to use the Export to Excel feature."
                ElseIf ex.ErrorCode = -2146827284 Then
                    a_sErrorMessage = "Error in export: Excel allows only 65,536 maximum rows in a sheet."
                Else
                    a_sErrorMessage = "Error in export: " + ex.Message + Environment.NewLine + " Error: " & ex.ErrorCode
                End If
            Catch ex As Exception
                a_sErrorMessage = "Error in export: " + ex.Message
            Finally
                ' The cleanup has its own Try so that a failure while closing can't replace the
                ' export result; COM objects are released after Quit.
                Try
                    If (Not (excelBooks Is Nothing)) Then
                        excelBooks.Close(Nothing, Nothing, Nothing)
                    End If
                    excelApp.Workbooks.Close()
                    excelApp.Quit()

                    If (Not (excelRange Is Nothing)) Then
                        Runtime.InteropServices.Marshal.ReleaseComObject(excelRange)
                    End If
                    If (Not (excelSheet Is Nothing)) Then
                        Runtime.InteropServices.Marshal.ReleaseComObject(excelSheet)
                    End If
                    If (Not (excelBooks Is Nothing)) Then
                        Runtime.InteropServices.Marshal.ReleaseComObject(excelBooks)
                    End If
                    If (Not (excelApp Is Nothing)) Then
                        Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
                    End If
                Catch ex As Exception
                End Try
                excelSheet = Nothing
                excelBooks = Nothing
                excelApp = Nothing
                ' Collect followed by WaitForPendingFinalizers lets the released COM wrappers
                ' finalize, so the Excel instance can shut down.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End Try
        Catch ex As Exception
            ' Catches anything that escapes the inner block, including its Finally.
            a_sErrorMessage = "Error in export: " + ex.Message
        End Try
        Return blnFlag
    End Function

End Class
