' Loads query results into a FlexCell grid and sends them to Crystal Reports, where they are shown
' in a viewer, printed directly or exported to Word, Excel or PDF. Each routine clears the named
' table in a DataSet and refills it, stops early when no rows come back, then works from that one
' table. The grid loader fills the table through Fill_DS_WithoutTimeout and the print routines
' through MyWs.RetrData. When a report is used, the table is bound to the report object and
' semicolon-separated parameter names and values are applied pair by pair. Print_ReportOption
' splits one '@'-separated option string and forwards the pieces to Print_Report.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Module ModuleFun

    Public Function Load_DataOnGrid(ByVal Query As String, ByVal TblName As String, ByVal GridName As FlexCell.Grid, ByVal FldName As String, ByVal FormettingFldName As String, ByVal ResetFormettingFldName As String, ByVal FClr As Color, ByVal ResetFClr As Color, ByVal BClr As Color, ByVal FontsStyle As String, ByVal ResetFontsStyle As String, ByVal DSNNm As String, ByVal UserNm As String, ByVal Password As String, Optional ByVal SearchingFldNm As String = "", Optional ByVal HighLightDeactiveRecord As Boolean = False, Optional ByVal ShowDateWidTime As Boolean = False, Optional ByVal FontName As String = "Tamoha", Optional ByVal FontSize As Double = 7.85, Optional ByVal Show_Report As Boolean = False, Optional ByVal ReportName As Object = Nothing, Optional ByVal ParaName As String = "", Optional ByVal ParaValue As String = "") As Boolean
        Dim K As Integer
        Dim I, J As Integer
        Dim ReturnValue As String
        Dim FldVlu, FmtFldName, ResetFmtFldName As String
        Dim FntStyle As FontStyle
        Dim St As String = ""
        Dim Pos As Integer

        Dim DS As New DataSet


        Try
            FldVlu = FldName
            Dim Flds1() As String = FldVlu.Split(";")
            ' Pos holds the field count only until the column count is set below; the status check
            ' later reuses it for an IndexOf result.
            Pos = Flds1.Length
            FmtFldName = FormettingFldName
            Dim Flds2() As String = FmtFldName.Split(";")
            ResetFmtFldName = ResetFormettingFldName
            Dim Flds3() As String = ResetFmtFldName.Split(";")

            If DS.Tables.Contains(TblName) Then DS.Tables(TblName).Clear()
            ' The DSNNm, UserNm and Password arguments are not passed on; the fill relies on
            ' whatever connection Fill_DS_WithoutTimeout uses.
            Fill_DS_WithoutTimeout(Query, "R", DS, TblName)
            If DS.Tables(TblName).Rows.Count = 0 Then Return False
            With GridName
                .Cols = Pos + 1
                ' Starts with the header row plus one data row, adds a row after each record and
                ' removes the spare one at the end. For 3 records the count goes 2, 5, then 4,
                ' which is the header plus 3 rows.
                .Rows = 2
                .Cell(0, 0).Text = "S.No."
                For K = 0 To DS.Tables(TblName).Rows.Count - 1
                    For I = 0 To Flds1.Length - 1
                        ' Colours are reset before each cell is filled, so the highlights below
                        ' always start from black on transparent.
                        .Cell(K + 1, I + 1).BackColor = Color.Transparent
                        .Cell(K + 1, I + 1).ForeColor = Color.Black

                        FldVlu = FldName
                        Dim Flds() As String = FldVlu.Split(";")
                        ReturnValue = Flds(I)
                        ' The column whose field name equals SearchingFldNm is painted white on
                        ' tan in every row.
                        If SearchingFldNm = ReturnValue Then
                            GridName.Cell(K + 1, I + 1).ForeColor = Color.White
                            GridName.Cell(K + 1, I + 1).BackColor = Color.Tan
                        End If
                        ' Date columns are formatted as day-month name-year, and hh:mm:ss is added
                        ' when ShowDateWidTime is set. A null date shows the text NULL, while a
                        ' null value of any other type shows an empty cell.
                        If DS.Tables(TblName).Columns(ReturnValue).DataType.ToString() = "System.DateTime" Then
                            If IsDBNull(DS.Tables(TblName).Rows(K)(Flds(I))) = True Then
                                .Cell(K + 1, I + 1).Text = "NULL"
                            Else
                                ' The value is converted through its string form with CDate, so
                                ' that string has to parse under the current culture.
                                Dim ExpDate As Date = CDate(DS.Tables(TblName).Rows(K)(Flds(I)).ToString())
                                If ShowDateWidTime = True Then
                                    .Cell(K + 1, I + 1).Text = Format(ExpDate, "dd-MMM-yyyy hh:mm:ss")
                                Else
                                    .Cell(K + 1, I + 1).Text = Format(ExpDate, "dd-MMM-yyyy")
                                End If
                            End If
                        Else
                            If IsDBNull(DS.Tables(TblName).Rows(K)(Flds(I))) = True Then
                                .Cell(K + 1, I + 1).Text = ""
                            Else
                                .Cell(K + 1, I + 1).Text = CType(DS.Tables(TblName).Rows(K)(Flds(I)), String)
                            End If
                        End If

                        ' Status highlighting applies only when 'status' appears after the first
                        ' character of the lowercased field name. For example 'itemstatus' gives
                        ' index 4 and qualifies, while 'status' gives index 0 and does not.
                        If HighLightDeactiveRecord = True Then
                            St = Flds(I)
                            St = St.ToLower
                            Pos = St.ToString.IndexOf("status")
                            If Pos > 0 Then
                                St = .Cell(K + 1, I + 1).Text
                                ' Only the first two letters of the displayed value decide the row
                                ' colour: text starting with 'ac' turns the row's text black, and
                                ' anything else paints the whole row white on red.
                                St = Mid(St, 1, 2)
                                St = St.ToLower
                                For J = 0 To Flds.Length - 1
                                    If LCase(St) = "ac" Then
                                        .Cell(K + 1, J + 1).ForeColor = Color.Black
                                    Else
                                        .Cell(K + 1, J + 1).ForeColor = Color.White
                                        .Cell(K + 1, J + 1).BackColor = Color.Red
                                    End If
                                Next
                            End If
                        End If
                        If Flds(I) = Flds2(I) Then
                            FldVlu = FontsStyle
                            Flds = FldVlu.Split(";")
                            ' An empty style list leaves the cell font untouched, but the fore
                            ' colour below is still set.
                            If FldVlu = "" Then
                            Else
                                If ((Flds(I) = "B") Or (Flds(I) = "b")) Then
                                    FntStyle = FontStyle.Bold
                                ElseIf ((Flds(I) = "U") Or (Flds(I) = "u")) Then
                                    FntStyle = FontStyle.Underline
                                ElseIf ((Flds(I) = "R") Or (Flds(I) = "r")) Then
                                    FntStyle = FontStyle.Regular
                                ElseIf ((Flds(I) = "I") Or (Flds(I) = "i")) Then
                                    FntStyle = FontStyle.Italic
                                ElseIf ((Flds(I) = "S") Or (Flds(I) = "s")) Then
                                    FntStyle = FontStyle.Strikeout
                                ElseIf ((Flds(I) = "BI") Or (Flds(I) = "bi")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Italic
                                ElseIf ((Flds(I) = "BS") Or (Flds(I) = "bs")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Strikeout
                                ElseIf ((Flds(I) = "BU") Or (Flds(I) = "bu")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Underline
                                ElseIf ((Flds(I) = "BUS") Or (Flds(I) = "bus")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                                ElseIf ((Flds(I) = "RU") Or (Flds(I) = "ru")) Then
                                    FntStyle = FontStyle.Underline
                                ElseIf ((Flds(I) = "RS") Or (Flds(I) = "rs")) Then
                                    FntStyle = FontStyle.Strikeout
                                ElseIf ((Flds(I) = "RUS") Or (Flds(I) = "rus")) Then
                                    FntStyle = FontStyle.Underline Or FontStyle.Strikeout
                                Else
                                    FntStyle = FontStyle.Regular
                                End If
                                ' Builds the font from FontName and FontSize in points with
                                ' character set 0.
                                GridName.Cell(K + 1, I + 1).Font = New Font(FontName, FontSize, FntStyle, GraphicsUnit.Point, CType(0, Byte))
                            End If
                            GridName.Cell(K + 1, I + 1).ForeColor = FClr
                        ElseIf Flds(I) = Flds3(I) Then
                            FldVlu = ResetFontsStyle
                            Flds = FldVlu.Split(";")
                            If FldVlu = "" Then
                            Else
                                If ((Flds(I) = "B") Or (Flds(I) = "b")) Then
                                    FntStyle = FontStyle.Bold
                                ElseIf ((Flds(I) = "U") Or (Flds(I) = "u")) Then
                                    FntStyle = FontStyle.Underline
                                ElseIf ((Flds(I) = "R") Or (Flds(I) = "r")) Then
                                    FntStyle = FontStyle.Regular
                                ElseIf ((Flds(I) = "I") Or (Flds(I) = "i")) Then
                                    FntStyle = FontStyle.Italic
                                ElseIf ((Flds(I) = "S") Or (Flds(I) = "s")) Then
                                    FntStyle = FontStyle.Strikeout
                                ElseIf ((Flds(I) = "BI") Or (Flds(I) = "bi")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Italic
                                ElseIf ((Flds(I) = "BS") Or (Flds(I) = "bs")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Strikeout
                                ElseIf ((Flds(I) = "BU") Or (Flds(I) = "bu")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Underline
                                ElseIf ((Flds(I) = "BUS") Or (Flds(I) = "bus")) Then
                                    FntStyle = FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout
                                ElseIf ((Flds(I) = "RU") Or (Flds(I) = "ru")) Then
                                    FntStyle = FontStyle.Underline
                                ElseIf ((Flds(I) = "RS") Or (Flds(I) = "rs")) Then
                                    FntStyle = FontStyle.Strikeout
                                ElseIf ((Flds(I) = "RUS") Or (Flds(I) = "rus")) Then
                                    FntStyle = FontStyle.Underline Or FontStyle.Strikeout
                                Else
                                    FntStyle = FontStyle.Regular
                                End If
                                GridName.Cell(K + 1, I + 1).Font = New Font(FontName, FontSize, FntStyle, GraphicsUnit.Point, CType(0, Byte))
                            End If
                            GridName.Cell(K + 1, I + 1).ForeColor = ResetFClr
                        End If
                    Next
                    GridName.Rows += 1
                Next
                GridName.Rows -= 1
            End With


            ' The same filled table becomes the report's data source. Calls go through Object with
            ' late binding, so ReportName must expose SetDataSource and SetParameterValue at run
            ' time.
            If Show_Report Then
                Dim ParaNMs As String() = ParaName.Split(";")
                Dim ParaVlus As String() = ParaValue.Split(";")

                Dim RptFrm As Object
                RptFrm = ReportName
                RptFrm.SetDataSource(DS.Tables(TblName))
                If ParaName <> "" Then
                    For J = 0 To ParaNMs.Length - 1
                        ' Names and values are paired by position, so ParaValue needs at least as
                        ' many ';' entries as ParaName.
                        RptFrm.SetParameterValue(ParaNMs(J), ParaVlus(J))
                    Next
                End If
                ' Only the local reference is cleared; ReportName still refers to the report that
                ' is passed to the viewer.
                RptFrm = Nothing
                Dim ObjFrmReportViewer As New FrmReportViewer(ReportName)
                ObjFrmReportViewer.Show()
            End If
            Return True
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Function

    'Changed on 22Feb13
    Public Function Print_Report_Old22Feb13(ByVal Query As String, ByRef DSName As DataSet, ByVal TblName As String, ByVal ReportName As Object, ByVal ParaName As String, ByVal ParaValue As String, ByVal DSNNm As String, ByVal UserNm As String, ByVal Password As String, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        ' No return type is declared, so the result is an Object: the text "No Record Found" when
        ' the query returns nothing, True on success, and Nothing after an exception has been
        ' shown.
        Dim ParaNMs As String() = ParaName.Split(";")
        Dim ParaVlus As String() = ParaValue.Split(";")
        Try
            If DSName.Tables.Contains(TblName) Then DSName.Tables(TblName).Clear()
            ' Module-level DsnName and UserName are passed here instead of the DSNNm and UserNm
            ' parameters, while Password is the parameter.
            MyWs.RetrData(DSName, TblName, Query, DsnName, UserName, Password)
            If DSName.Tables(TblName).Rows.Count = 0 Then
                Return "No Record Found"
            End If
            With ReportName
                .SetDataSource(DSName.Tables(TblName))
                If ParaName <> "" Then
                    For I As Integer = 0 To ParaNMs.Length - 1
                        .SetParameterValue(ParaNMs(I), ParaVlus(I))
                    Next
                End If
            End With

            ' Code 0 opens the report in a viewer inside FrmMDINew, and codes 1, 2 and 3 export it
            ' to Word, Excel or PDF. Any other code exports nothing but still shows the success
            ' message, with blank file type text.
            If Val(ExportTo1Wrd2Excl3PDF) = 0 Then
                Dim ObjFrmReportViewer As New FrmReportViewer(ReportName)
                ObjFrmReportViewer.MdiParent = FrmMDINew
                ObjFrmReportViewer.Show()
            Else
                Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass
                Dim AppPath As String
                Dim Msg1, Msg2 As String
                ' The export path casts to ReportClass, so a report object of another type raises
                ' an exception, which the Catch block reports.
                rptDoc = CType(ReportName, ReportClass)
                AppPath = Application.StartupPath()
                Msg1 = ""
                Msg2 = ""
                If Val(ExportTo1Wrd2Excl3PDF) = 1 Then
                    ' A blank path defaults to the startup folder plus the table name. For
                    ' example, TblName 'Sales' with code 3 becomes StartupPath\Sales.PDF.
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".DOC"
                    rptDoc.ExportToDisk(ExportFormatType.WordForWindows, FileNameWithPath)
                    Msg1 = "Word File."
                    Msg2 = "In WORD"
                ElseIf Val(ExportTo1Wrd2Excl3PDF) = 2 Then
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".XLS"
                    rptDoc.ExportToDisk(ExportFormatType.Excel, FileNameWithPath)
                    Msg1 = "Excel File."
                    Msg2 = "In EXCEL"
                ElseIf Val(ExportTo1Wrd2Excl3PDF) = 3 Then
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".PDF"
                    rptDoc.ExportToDisk(ExportFormatType.PortableDocFormat, FileNameWithPath)
                    Msg1 = "PDF File."
                    Msg2 = "In PDF"
                End If
                MsgBox("Report Export Successfully in " & Trim(Msg1) & vbCrLf & "Location: " & FileNameWithPath, MsgBoxStyle.Information, "Export " & Msg2 & "!!!")
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function Print_Report(ByVal Query As String, ByRef DSName As DataSet, ByVal TblName As String, ByVal ReportName As Object, ByVal ParaName As String, ByVal ParaValue As String, ByVal DSNNm As String, ByVal UserNm As String, ByVal Password As String, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "", Optional ByVal PrintType_IsDirectPrint As Boolean = False)
        ' Works like the routine above, with lower-case export extensions and an extra
        ' direct-print choice when ExportTo1Wrd2Excl3PDF is 0. Like that routine, it returns "No
        ' Record Found", True or Nothing.
        Dim ParaNMs As String() = ParaName.Split(";")
        Dim ParaVlus As String() = ParaValue.Split(";")
        Try
            If DSName.Tables.Contains(TblName) Then DSName.Tables(TblName).Clear()
            ' Module-level DsnName and UserName are used here, while Password comes from the
            ' parameter.
            MyWs.RetrData(DSName, TblName, Query, DsnName, UserName, Password)
            If DSName.Tables(TblName).Rows.Count = 0 Then
                Return "No Record Found"
            End If
            With ReportName
                .SetDataSource(DSName.Tables(TblName))
                If ParaName <> "" Then
                    For I As Integer = 0 To ParaNMs.Length - 1
                        .SetParameterValue(ParaNMs(I), ParaVlus(I))
                    Next
                End If
            End With

            If Val(ExportTo1Wrd2Excl3PDF) = 0 Then
                ' Direct printing skips the viewer entirely and prints on the report's current
                ' printer settings.
                If PrintType_IsDirectPrint Then
                    Dim CC As Object = ReportName
                    ' Prints one copy, uncollated; start and end page 0 send every page to the
                    ' printer.
                    CC.PrintToPrinter(1, False, 0, 0)
                Else
                    Dim ObjFrmReportViewer As New FrmReportViewer(ReportName)
                    ObjFrmReportViewer.MdiParent = FrmMDINew
                    ObjFrmReportViewer.Show()
                End If
            Else
                Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass
                Dim AppPath As String
                Dim Msg1, Msg2 As String
                rptDoc = CType(ReportName, ReportClass)
                AppPath = Application.StartupPath()
                Msg1 = ""
                Msg2 = ""
                If Val(ExportTo1Wrd2Excl3PDF) = 1 Then
                    ' A blank path defaults to the startup folder plus the table name, and the
                    ' extension is always appended. For example, 'C:\Out\Bill' with code 1 becomes
                    ' C:\Out\Bill.doc.
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".doc"
                    rptDoc.ExportToDisk(ExportFormatType.WordForWindows, FileNameWithPath)
                    Msg1 = "Word File."
                    Msg2 = "In WORD"
                ElseIf Val(ExportTo1Wrd2Excl3PDF) = 2 Then
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".xls"
                    rptDoc.ExportToDisk(ExportFormatType.Excel, FileNameWithPath)
                    Msg1 = "Excel File."
                    Msg2 = "In EXCEL"
                ElseIf Val(ExportTo1Wrd2Excl3PDF) = 3 Then
                    If Trim(FileNameWithPath) = "" Then FileNameWithPath = AppPath & "\" & TblName
                    FileNameWithPath = FileNameWithPath & ".pdf"
                    rptDoc.ExportToDisk(ExportFormatType.PortableDocFormat, FileNameWithPath)
                    Msg1 = "PDF File."
                    Msg2 = "In PDF"
                End If
                MsgBox("Report Export Successfully in " & Trim(Msg1) & vbCrLf & "Location: " & FileNameWithPath, MsgBoxStyle.Information, "Export " & Msg2 & "!!!")
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Prints a report whose options come as one '@'-separated string, laid out as Print_PI
    ''' returns it: query@table name@parameter names@parameter values@report key (Report_Name).
    ''' </summary>
    Public Sub Print_ReportOption(ByVal Rpt_ParaString As String, ByVal PrintType_IsDirectPrint As Boolean, Optional ByVal ExportTo1Wrd2Excl3PDF As Short = 0, Optional ByVal FileNameWithPath As String = "")
        ' The string must split into at least five parts; fewer parts make the indexing below
        ' throw, and this Sub has no handler of its own.
        Dim RptOptions() As String = Rpt_ParaString.Split("@")
        Dim ReportDs As New DataSet
        ' The report key is resolved through Report_Name, and module-level DsnName, UserName and
        ' Passw supply the connection details. The result of Print_Report is discarded, so an
        ' empty query simply shows nothing.
        Print_Report(RptOptions(0), ReportDs, RptOptions(1), Report_Name(RptOptions(4)), RptOptions(2), RptOptions(3), DsnName, UserName, Passw, Val(ExportTo1Wrd2Excl3PDF), Trim(FileNameWithPath), PrintType_IsDirectPrint)
    End Sub
End Module
