Imports System.IO

Partial Public Class FrmBarcodeMaster
    Inherits DevComponents.DotNetBar.Office2007Form

    ' The product upload's CSV columns, in the order Upload_ProductData reads the grid (1 to 16).
    Private ReadOnly UploadClms() As String = {"ProdId", "ProductName", "MRP", "PurchaseRate", "DP", "BV", "CV", "PV", "Company", "BatchNo", _
                                               "ExpDate", "RecvDate", "ProductType", "TaxType", "RackNo", "Conversion"}

    ''' <summary>
    ''' The blank barcode table (Mstr_DS) and the blank upload table (Temp_Ds) the grid is bound to.
    ''' </summary>
    Private Sub FrmBarcodeMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TblNm_Blank = "TempBarcodeMaster"
        TblNmP_Blank = "TempUploadProduct"
        TblNm_Blank_Qry = "Select ProdId,BatchNo From TempBarcodeMaster Where 1=0"
        If Not Mstr_DS.Tables.Contains(TblNm_Blank) Then Mstr_DS.Tables.Add(TblNm_Blank)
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
        If ChkUploadProduct.Checked = True Then Upload_ProductData()
        BtnSave.Enabled = True
        Me.Cursor = Cursors.Default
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
