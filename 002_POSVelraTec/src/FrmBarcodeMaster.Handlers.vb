Imports System.IO

Partial Public Class FrmBarcodeMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ' The product upload's CSV columns, in the order Upload_ProductData reads the grid (1 to 16).
    Private ReadOnly UploadClms() As String = {"ProdId", "ProductName", "MRP", "PurchaseRate", "DP", "BV", "CV", "PV", "Company", "BatchNo", _
                                               "ExpDate", "RecvDate", "ProductType", "TaxType", "RackNo", "Conversion"}
    ' The barcode grid's columns, in the order the MDI's search writes a product's rows (1 to 23);
    ' each is followed, 22 columns to the right, by its loaded value (Org...).
    Private ReadOnly BarcodeClms() As String = {"Zero", "ProdId", "ProductName", "PRate", "MRP", "DP", "BType", "BarcodeType", "BCode", "Barcode", "Remarks", _
                                                "ActiveStatus", "AStatus", "IsExpired", "MfgDate", "ExpDate", "BID", "DP1", "BatchNo", "BV", "CV", "PV", "RP"}

    ''' <summary>
    ''' The blank barcode table (Mstr_DS) and the blank upload table (Temp_Ds) the grid is bound to;
    ''' the Tag names the MDI's search table (the barcodes) and its ProdId/ProductName fields.
    ''' </summary>
    Private Sub FrmBarcodeMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Tag = "LOADCMB;" & Tbl_BarcodeMstr & ";" & "ProdId,ProductName;Y"
        TblNm_Blank = "TempBarcodeMaster"
        TblNmP_Blank = "TempUploadProduct"
        TblNm_Blank_Qry = "Select ProdId,BatchNo From TempBarcodeMaster Where 1=0"
        If Not Mstr_DS.Tables.Contains(TblNm_Blank) Then
            Dim B As DataTable = Mstr_DS.Tables.Add(TblNm_Blank)
            For Each C As String In BarcodeClms
                B.Columns.Add(C, GetType(String))
            Next
            For C As Integer = B.Columns.Count - GrdClm_Org To B.Columns.Count - 1
                B.Columns.Add("Org" & BarcodeClms(C), GetType(String))
            Next
        End If
        If Temp_Ds.Tables.Contains(TblNmP_Blank) Then Temp_Ds.Tables.Remove(TblNmP_Blank)
        Dim T As DataTable = Temp_Ds.Tables.Add(TblNmP_Blank)
        For Each C As String In UploadClms
            T.Columns.Add(C, GetType(String))
        Next
        Reset_Form(True)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while saving so a second click cannot start another save.
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If ChkUploadProduct.Checked = True Then Upload_ProductData() Else Save_BarcodeData()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A new batch/barcode of the loaded product: a row like the last one, with no batch, barcode or
    ''' BID of its own yet (Save gives it the next ones).
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        GridData.Rows = GridData.Rows + 1
        Dim Rw As Integer = GridData.Rows - 1
        GridData.Cell(Rw, 1).Text = 0
        For C As Integer = 2 To GrdClm_RP
            If Rw > 1 And C <> GrdClm_BCode And C <> GrdClm_Barcode And C <> GrdClm_BID And C <> GrdClm_BatchNo Then GridData.Cell(Rw, C).Text = GridData.Cell(Rw - 1, C).Text
        Next
        GridData.Cell(Rw, GrdClm_BatchNo).SetFocus()
    End Sub

    ''' <summary>
    ''' A CSV file (a header line, then one product a line) read into the upload grid.
    ''' </summary>
    Private Sub LLBImpCSV_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBImpCSV.LinkClicked
        Dim Dlg As New OpenFileDialog
        Dlg.Filter = "CSV Files (*.csv)|*.csv"
        If Dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim T As DataTable = Temp_Ds.Tables(TblNmP_Blank)
        T.Rows.Clear()
        Dim Lines() As String = File.ReadAllLines(Dlg.FileName)
        For L As Integer = 1 To Lines.Length - 1
            If Trim(Lines(L)) <> "" Then
                Dim Vals() As String = Lines(L).Split(","c)
                Dim Rw As DataRow = T.NewRow()
                For C As Integer = 0 To Math.Min(Vals.Length, T.Columns.Count) - 1
                    Rw(C) = Trim(Vals(C))
                Next
                T.Rows.Add(Rw)
            End If
        Next
        GridData.DataSource = T
        Call Load_GridProperties()
    End Sub

    ''' <summary>
    ''' The upload grid written to a CSV file: the header line, then its rows.
    ''' </summary>
    Private Sub LLBExpCSV_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBExpCSV.LinkClicked
        Dim Dlg As New SaveFileDialog
        Dlg.Filter = "CSV Files (*.csv)|*.csv"
        If Dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Sb As New System.Text.StringBuilder
        Sb.AppendLine(Join(UploadClms, ","))
        For R As Integer = 1 To GridData.Rows - 1
            Dim Vals As New List(Of String)
            For C As Integer = 1 To UploadClms.Length
                Vals.Add(If(C < GridData.Cols, Trim(GridData.Cell(R, C).Text), ""))
            Next
            Sb.AppendLine(String.Join(",", Vals.ToArray()))
        Next
        File.WriteAllText(Dlg.FileName, Sb.ToString())
    End Sub

End Class
