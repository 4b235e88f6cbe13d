Partial Public Class FrmBarcodeMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GridData As FlexCell.Grid
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtProdName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnEditBatch As System.Windows.Forms.Button
    Friend WithEvents LLBImpCSV As System.Windows.Forms.LinkLabel
    Friend WithEvents LLBExpCSV As System.Windows.Forms.LinkLabel
    Friend WithEvents ChkUploadBatch As System.Windows.Forms.CheckBox
    Friend WithEvents ChkUploadProduct As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Grid column read as the opening batch number when products are uploaded.
    ''' </summary>
    Const GrdClm_4CSVFile_OpStock As Integer = 10
    Dim TblNm_Blank As String
    ''' <summary>
    ''' Query handed to MyWs.RetrData in Check_DupliCate_UploadBatchNo; only the column layout of
    ''' its result is kept there.
    ''' </summary>
    Dim TblNm_Blank_Qry
    Dim TblNmP_Blank As String
    ''' <summary>
    ''' Rows that Check_DupliCate_UploadBatchNo scans for repeated product and batch pairs.
    ''' </summary>
    Dim TempDataTable As DataTable
    Const GrdClm_BV As Integer = 20
    Const GrdClm_CV As Integer = 21
    Const GrdClm_PV As Integer = 22
    Const GrdClm_RP As Integer = 23
    Const GrdClm_BCode As Integer = 9
    Const GrdClm_Barcode As Integer = 10
    Const GrdClm_BID As Integer = 17
    Const GrdClm_BatchNo As Integer = 19
    ' A loaded cell's value is kept this many columns to its right.
    Const GrdClm_Org As Integer = 22

    ''' <summary>
    ''' Turns every grid row with a product ID into one SELECT of literal values and joins them with
    ''' UNION ALL. The whole text is sent as one quoted argument to USP_SaveMultiProduct, so a
    ''' single call saves all rows, and the reply text is shown to the user.
    ''' </summary>
    Private Sub Upload_ProductData()
        Dim VdName As String
        Dim VdOpBatchNo As Object, VdCompID As Object
        Dim VdBV As Double
        Dim Sno As Integer
        Dim VdProdNm As Object
        Dim VdSP As Double
        Dim VdOpBatchDate As Date
        Dim VdRecvDate As Object, VdTaxConfg As Object
        Dim VdExpDate_Imp As Date
        Dim VdExpDate As Object
        Dim VdCP As Double, ConversionVal As Double
        Dim VdProdID As Object = ""
        VdProdNm = ""
        VdCompID = ""
        VdOpBatchNo = ""
        VdExpDate = ""
        VdRecvDate = ""
        VdTaxConfg = ""
        Dim VdRp As Double, VdCV As Double, VdPV As Double
        Dim Val_Str As String
        Dim VdType As Object
        Dim UId As Integer
        Dim VdRackNo As Object = ""
        Val_Str = ""
        VdRp = 0
        VdCP = 0
        VdSP = 0
        VdBV = 0
        VdCV = 0
        VdType = 0
        VdPV = 0
        Sno = 0
        UId = 1
        Try
            If Check_DupliCate_UploadProduct() = True Then
                ' Starts at row 1 because row 0 of the grid holds the column headers.
                For SI As Integer = 1 To GridData.Rows - 1
                    VdProdID = Trim(GridData.Cell(SI, 1).Text)
                    If VdProdID <> "" Then
                        VdProdNm = Trim(GridData.Cell(SI, 2).Text)
                        VdRp = Val(Trim(GridData.Cell(SI, 3).Text))
                        VdCP = Val(Trim(GridData.Cell(SI, 4).Text))
                        VdSP = Val(Trim(GridData.Cell(SI, 5).Text))
                        VdBV = Val(Trim(GridData.Cell(SI, 6).Text))
                        VdCV = Val(Trim(GridData.Cell(SI, 7).Text))
                        VdPV = Val(Trim(GridData.Cell(SI, 8).Text))
                        VdCompID = Trim(GridData.Cell(SI, 9).Text)
                        VdOpBatchNo = Trim(GridData.Cell(SI, GrdClm_4CSVFile_OpStock).Text)
                        VdExpDate = Trim(GridData.Cell(SI, 11).Text)
                        VdRecvDate = Trim(GridData.Cell(SI, 12).Text)
                        VdType = Trim(GridData.Cell(SI, 13).Text)
                        VdTaxConfg = Trim(GridData.Cell(SI, 14).Text)
                        VdRackNo = Trim(GridData.Cell(SI, 15).Text)
                        ConversionVal = Val(GridData.Cell(SI, 16).Text)
                        ' A blank date becomes 01-Jan-1900 so CDate never sees an empty string.
                        ' Text that is not a date makes CDate throw, which ends the whole upload
                        ' in the Catch below.
                        If Trim(VdExpDate) = "" Then
                            VdExpDate_Imp = CDate("01-Jan-1900")
                        Else
                            VdExpDate_Imp = CDate(VdExpDate)
                        End If

                        If Trim(VdRecvDate) = "" Then
                            VdOpBatchDate = CDate("01-Jan-1900")
                        Else
                            VdOpBatchDate = CDate(VdRecvDate)
                        End If

                        ' VdProdID is already known to be non-blank here, so every row that
                        ' reaches this test is appended.
                        If (Trim(VdProdID) <> "") Or (Trim(VdOpBatchNo) <> "") Or (Trim(VdCP) <> "") Or (Trim(VdSP) <> "") Then
                            If Val_Str <> "" Then
                                Val_Str = Val_Str & " UNION ALL "
                            End If
                            ' Text values are wrapped in doubled quotes and numbers are written
                            ' bare, except ConversionVal, which is quoted. Dates go out as
                            ' dd-MMM-yyyy and UserId is the last column. Two rows give "SELECT ...
                            ' UNION ALL SELECT ...".
                            Val_Str = Val_Str & "SELECT ''" & SqlText(VdProdID) & "'',''" & SqlText(VdProdNm) & "''," & Trim(VdRp) & "," & Trim(VdCP) & "," & Trim(VdSP) & "," & Trim(VdBV) & "," & Trim(VdCV) & "," & Trim(VdPV) & ",''" & SqlText(VdCompID) & "'',''" & SqlText(VdOpBatchNo) & "'',''" & Format(VdExpDate_Imp, "dd-MMM-yyyy") & "'',''" & Format(VdOpBatchDate, "dd-MMM-yyyy") & "''," & Val(VdType) & ",''" & SqlText(VdTaxConfg) & "'',''" & SqlText(VdRackNo) & "'',''" & Val(ConversionVal) & "'',''" & SqlText(UserId) & "''"
                            ' Counts the appended rows; when it stays 0, nothing is sent to the
                            ' server.
                            Sno += 1
                        End If

                    End If
                Next

                If Sno > 0 Then
                    Val_Str = "EXEC USP_SaveMultiProduct '" & Val_Str & "'"
                    ' When the reply is empty, VdName is never assigned, and the message box below
                    ' shows no text.
                    Dim TmpMsg As String = MyWs.GetData(Val_Str, DsnName, UserName, Passw)
                    If TmpMsg <> "" Then
                        ' Any reply that lacks the success phrase is shown as a list of products
                        ' that already exist.
                        If TmpMsg.Contains("All Product(s) Uploaded") Then
                            VdName = TmpMsg
                        Else
                            VdName = "Product(Barcode) Already Exists : " & vbNewLine & TmpMsg
                        End If
                    End If
                    MsgBox(VdName, MsgBoxStyle.Information, "Uploaded!!!")
                    ' Puts the blank master table back on the grid before the form is reset after
                    ' an upload.
                    GridData.DataSource = Mstr_DS.Tables(TblNm_Blank)
                    Call Reset_Form(True)
                Else
                    MsgBox("No Detail Found.", MsgBoxStyle.Exclamation, "Blank!!!")
                    ' Focus moves only when the grid has more than the header row and one data
                    ' row.
                    If GridData.Rows > 2 Then GridData.Cell(1, 1).SetFocus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a bad date, a bad grid value or a server error, is reported as
            ' an invalid file.
            MsgBox("Invalid File Selected." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error!!!")
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote to four because the value lands inside a quoted literal that is
    ''' itself nested in the outer EXEC string literal; for example O'Neil becomes O''''Neil here,
    ''' O''Neil after the outer literal is read, and O'Neil once the inner SELECT runs.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return Replace(Trim(CStr(Value)), "'", "''''")
    End Function

    ''' <summary>
    ''' Switches the form between product upload mode and normal entry. Checking the box unchecks
    ''' the batch option and binds the grid to the blank product table. It also enables the CSV
    ''' links and disables the manual entry controls. Unchecking it reverses these steps.
    ''' </summary>
    Private Sub ChkUploadProduct_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkUploadProduct.CheckedChanged
        Dim EnDis As Boolean = True
        Dim TempD As New DataTable
        FrmMDINew.LblSearch.Visible = False
        FrmMDINew.LblPrintRpt.Visible = False
        If ChkUploadProduct.Checked = True Then
            ChkUploadProduct.ForeColor = Color.Blue
            ChkUploadBatch.Checked = False
            BtnSave.Text = "&Upload"
            EnDis = False
            ' Load_GridProperties runs only after the product table is bound, so the grid layout
            ' is set up for that table.
            GridData.DataSource = Temp_Ds.Tables(TblNmP_Blank)
            Call Load_GridProperties()
        Else
            ChkUploadProduct.ForeColor = Color.Black
            BtnSave.Text = "&Save "
            GridData.DataSource = Mstr_DS.Tables(TblNm_Blank)
        End If
        LLBImpCSV.Enabled = ChkUploadProduct.Checked
        LLBExpCSV.Enabled = ChkUploadProduct.Checked
        BtnAdd.Enabled = EnDis
        BtnClear.Enabled = EnDis
        BtnEditBatch.Enabled = EnDis
        TxtProdName.Enabled = EnDis
    End Sub

    ''' <summary>
    ''' Fetches the target column layout into table CheckBulkBatch and empties it. It then copies
    ''' each first occurrence of a ProdId|BatchNo pair from TempDataTable into it and collects the
    ''' later repeats. For example, rows (P1,B1),(P1,B1),(P2,B1) keep P1/B1 and P2/B1, and the
    ''' message lists P1(B1). The function returns True when upload should go on.
    ''' </summary>
    Private Function Check_DupliCate_UploadBatchNo() As Boolean
        Dim TempD As New DataTable
        Dim TempDr As DataRow
        Dim D2 As New DataTable
        Dim StrTbl As String
        Dim D1 As New DataSet
        Dim Msg As String
        StrTbl = "CheckBulkBatch"
        TempD.Columns.Add("ID", GetType(String))
        TempD.Columns.Add("Name", GetType(String))

        If D1.Tables.Contains(StrTbl) Then
            D1.Tables(StrTbl).Clear()
        End If
        Call MyWs.RetrData(D1, StrTbl, TblNm_Blank_Qry, DsnName, UserName, Passw)
        ' The fetched rows are dropped so the table serves only as an empty template for
        ' ImportRow.
        D1.Tables(StrTbl).Rows.Clear()
        Dim Hstb As New Hashtable
        Dim HKey As String
        Msg = " List : " & vbNewLine
        For Each TempDr In TempDataTable.Rows
            HKey = TempDr("ProdId").ToString() & "|" & TempDr("BatchNo").ToString()
            If Hstb.Contains(HKey) = True Then
                TempD.Rows.Add(TempDr("ProdId").ToString(), TempDr("BatchNo").ToString())
                Msg = Msg & TempDr("ProdId").ToString() & "(" & TempDr("BatchNo").ToString() & ")" & vbNewLine
            Else
                ' A row whose ProdId and BatchNo are both blank is never added to the hashtable,
                ' so blank rows are neither kept nor reported as duplicates.
                If (TempDr("ProdId").ToString() <> "") Or (TempDr("BatchNo").ToString() <> "") Then
                    Hstb.Add(HKey, String.Empty)
                    D1.Tables(StrTbl).ImportRow(TempDr)
                End If
            End If
        Next
        If TempD.Rows.Count > 0 Then
            ' On Yes, the grid shows only the deduplicated rows, which an upload will then use. It
            ' is bound to the empty D2 first and then to the filtered table.
            If MessageBox.Show("Found Duplicate Batch No. with same Product Code. Do you want to Upload remaining Batch(s) ?" & vbNewLine & Msg, "Duplicate!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                GridData.DataSource = D2
                GridData.DataSource = D1.Tables(StrTbl)
                Call Load_GridProperties()
                Check_DupliCate_UploadBatchNo = True
                Exit Function
            Else
                Check_DupliCate_UploadBatchNo = False
                Exit Function
            End If
        Else
            ' With no duplicates, the result is True only if at least one non-blank row survived.
            If D1.Tables(StrTbl).Rows.Count > 0 Then
                Check_DupliCate_UploadBatchNo = True
            Else
                Check_DupliCate_UploadBatchNo = False
                Exit Function
            End If
        End If
    End Function
End Class
