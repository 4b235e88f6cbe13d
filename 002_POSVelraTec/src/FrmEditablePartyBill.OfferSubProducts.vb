' Handles the bill form's card combo, tooltips and total-label captions, and loads the child
' products of an offer into GridData as highlighted rows. Load_OfferSubProd reads the active child
' products for Offer_UID_ and PProdId and writes each one into the grid's last row. It passes each
' row to GetSubProductDetail and appends a new row after each success. On the first failed row it
' calls Clear_OfferProduct to delete the rows tagged with that offer UID, then
' Display_InvoiceAmount, and leaves IsChildStockAvailable False for callers.
Imports System.Data.OleDb
Imports System.Resources
Imports System.Drawing.Font
Imports System.Drawing.FontStyle
Imports System.Drawing.FontFamily
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar


Partial Public Class FrmEditablePartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub CmbCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        ' The card caption is updated only while Flag is 1.
        If Flag = 1 Then
            ' "CC" sets the Cr. Card tag and "DB" sets the Dr. Card tag. Any other value keeps the
            ' old Tag but still rewrites AccessibleName and Text, so a selected value of " cc "
            ' gives "By Card (CC)".
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            Else
                If Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                    ChkBxDrCrCard.Tag = "Dr. Card"
                End If
            End If
            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" & Trim(UCase(CmbCard.SelectedValue)) & ")"

        End If

    End Sub

    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        If Flag = 1 Then
            ' The tooltip repeats the combo's current text, so text too long for the box can still
            ' be read.
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub

    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ' The caption is read late-bound from sender, so this works for whatever control raised
        ' the hover.
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub

    ''' <summary>
    ''' Every caption shares the "Total " prefix, giving for example "Total B.V.".
    ''' </summary>
    Private Sub Set_Contorl_Captions()
        Dim Total As String
        Total = "Total "
        LblTotalBV.Text = Total & "B.V."
        LblTotalCV.Text = Total & "C.V."
        LblTotalPV.Text = Total & "P.V."
        LblTotalRP.Text = Total & "R.P."
        LblTotalVDisc.Text = Total & "VDisc."
        LblTotalFPoint.Text = Total & "FPoint"
    End Sub

    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)
        Dim I As Short
        ' The loop walks upward from the last row so a deletion never shifts a row still to be
        ' visited; row 0 is never examined. If no row matches, nothing is removed.
        For I = GridData.Rows - 1 To 1 Step -1
            If Trim(GridData.Cell(I, ClmNo_OfferUID).IntegerValue) = OfferUId_ Then
                GridData.Row(I).Delete()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Needs Offer_UID_ and PProdId set, and the grid's last row free for the first child product.
    ''' </summary>
    Private Sub Load_OfferSubProd()
        Dim Col As Integer
        Dim MRow As Integer = 0
        Dim DsOffDetail As New DataSet
        Dim RowsCount As Integer = 0
        ' Starts True on each call and turns False at the first child row that fails.
        IsChildStockAvailable = True
        Dim BatchString As String
        BatchString = ""
        RowsCount = 0
        ' Selects only active child rows for this offer UID and parent product, joined to the
        ' product master for name, MRP, HSN and UOM; quotes in the parent id are doubled.
        Sql = "Select DISTINCT a.TransNo,a.SubProdId,a.SubBatchNo,a.SubBarcode,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue," & _
                                "a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1," & _
                                "a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName," & _
                                 "b.MRP,b.DP as ProdDp,b.HSNCode,b.UOM FROM ChildProductRegistration as a,M_ProductMaster as b " & _
                              "WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"
        If DsOffDetail.Tables.Contains("OfferDetail") Then DsOffDetail.Tables("OfferDetail").Clear()
        MyWs.RetrData(DsOffDetail, "OfferDetail", Sql, DsnName, UserName, Passw)
        For MRow = 0 To DsOffDetail.Tables("OfferDetail").Rows.Count - 1
            ' Always fills the current last row. With 5 grid rows and 3 child products, rows 4, 5
            ' and 6 are filled and the grid ends with 8 rows.
            RowsCount = GridData.Rows - 1
            For Col = 0 To GridData.Cols - 1
                ' White on red marks these rows as offer sub-products.
                GridData.Cell(RowsCount, Col).ForeColor = Color.White
                GridData.Cell(RowsCount, Col).BackColor = Color.Red
            Next

            GridData.Cell(RowsCount, FlexGridClmNo.SubProdId).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("SubProdID")
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdName).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("ProductName")
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdMRP).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("MRP")
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdBatchNo).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("SubBatchNo")
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdBarcode).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("SubBarcode")
            ' Stock and point cells start at zero before the detail lookup runs.
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdAvl).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubPVQty).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.StockFree).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.StockReplace).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdBV).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdCV).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdPV).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdFPnt).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdRP).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdVDisc).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubProdAmt).Text = "0"
            GridData.Cell(RowsCount, FlexGridClmNo.SubDiscAmt).Text = "0"

            ' The key passed on to GetSubProductDetail ends up as the trimmed batch number read
            ' back from the grid.
            BatchString = Trim(GridData.Cell(RowsCount, FlexGridClmNo.SubProdBarcode).Text)
            If 1 = 1 Then BatchString = Trim(GridData.Cell(RowsCount, FlexGridClmNo.SubProdBatchNo).Text)
            GridData.Cell(RowsCount, ClmNo_HSNCode).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("HSNCode")
            GridData.Cell(RowsCount, ClmNo_UOM).Text = DsOffDetail.Tables("OfferDetail").Rows(MRow)("UOM")
            If Not GetSubProductDetail(RowsCount, Trim(GridData.Cell(RowsCount, FlexGridClmNo.SubProdId).Text), Trim(BatchString)) Then
                ' Tagging the failed row with the offer UID lets Clear_OfferProduct find it along
                ' with the earlier rows of the same offer.
                GridData.Cell(RowsCount, FlexGridClmNo.OfferUId).Text = Offer_UID_
                IsChildStockAvailable = False
            End If
            ' One child line without stock, or whose detail lookup fails, removes the whole offer,
            ' including the lines loaded before it. The UID comes from column 31 of the current row,
            ' then the totals are recalculated.
            If IsChildStockAvailable = False Then
                Clear_OfferProduct(GridData.Cell(RowsCount, FlexGridClmNo.OfferUId).Text)
                Display_InvoiceAmount()
                Exit Sub
            End If
            ' Adds the row the next child product, or later entry, will use.
            GridData.Rows += 1
        Next
    End Sub


End Class
