' Handles the card-type and tooltip events, sets the total label captions and loads an offer's
' sub-products into GridData. Load_OfferSubProd reads the active child products of PProdId for the
' offer Offer_UID_, joined with their master data. Each one is written into the grid's last row
' and then checked by GetSubProductDetail. If any one fails, Clear_OfferProduct removes the
' offer's rows and the invoice amount is recomputed.
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web.Services

Partial Public Class FrmPartyBill
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Global Declaration"


#End Region

#Region "Form Control Events"

    Private Sub CmbCard_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCard.LostFocus
        ' Acts only while Flag is 1. The value is trimmed and upper-cased, so " cc" gives Tag "Cr.
        ' Card" and Text "By Card (CC)". Values other than CC or DB leave Tag unchanged but still
        ' update AccessibleName and Text.
        If Flag = 1 Then
            'By Card 
            If Trim(UCase(CmbCard.SelectedValue)) = "CC" Then
                ChkBxDrCrCard.Tag = "Cr. Card"
            ElseIf Trim(UCase(CmbCard.SelectedValue)) = "DB" Then
                ChkBxDrCrCard.Tag = "Dr. Card"
            End If

            ChkBxDrCrCard.AccessibleName = Trim(UCase(CmbCard.SelectedValue))
            ChkBxDrCrCard.Text = "By Card (" & Trim(UCase(CmbCard.SelectedValue)) & ")"
        End If
    End Sub

    Private Sub CmbCard_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCard.SelectedIndexChanged
        ' The tooltip follows the combo's displayed text, only while Flag is 1.
        If Flag = 1 Then
            ToolTip1.SetToolTip(sender, sender.Text)
        End If
    End Sub

    Private Sub ChkBxBank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxBank.MouseHover
        ToolTip1.SetToolTip(sender, sender.text)
    End Sub


#End Region

#Region "Main Function"

    Private Sub Set_Contorl_Captions()
        ' All six captions share the "Total " prefix, so LblTotalBV reads "Total B.V.".
        Dim totalTxt As String = "Total "
        LblTotalBV.Text = totalTxt & "B.V."
        LblTotalCV.Text = totalTxt & "C.V."
        LblTotalPV.Text = totalTxt & "P.V."
        LblTotalRP.Text = totalTxt & "R.P."
        LblTotalVDisc.Text = totalTxt & "VDisc."
        LblTotalFPoint.Text = totalTxt & "FPoint"
    End Sub

    ''' <summary>
    ''' Deletes every grid row from row 1 onward whose OfferUId cell equals OfferUId_; row 0 is
    ''' never checked.
    ''' </summary>
    Private Sub Clear_OfferProduct(ByVal OfferUId_ As Integer)

        'Remove All Records Which Have Same Offer Uid
        Dim J As Short = 1
        Do While J < GridData.Rows
            If Trim(GridData.Cell(J, FlexGridClmNo.OfferUId).IntegerValue) = OfferUId_ Then
                ' Deleting shifts the following rows up, so J is stepped back to recheck the same
                ' index. If rows 1 and 2 both match, row 1 is deleted, J becomes 0 and then 1, and
                ' the old row 2 is caught.
                GridData.Row(J).Delete()
                J = J - 1
            End If
            J = J + 1
        Loop
    End Sub

    Private Sub Load_OfferSubProd()
        Dim I, J As Integer
        Dim RowNo As Integer = 0
        Dim Ds1 As New DataSet
        Dim k As Integer = 0
        ' Starts True and is set False by the first sub-product whose GetSubProductDetail call
        ' fails.
        IsChildStockAvailable = True

        Dim SBatchNo As String = ""
        Sql = "Select DISTINCT a.TransNo,a.SubProdId,a.SubBatchNo,a.SubBarcode,a.OfferId,a.ProductOfferId,a.SubProdQty,a.DP,a.FromDate,a.ToDate,a.IsCardIssue,a.Scheme,a.TaxApplied,a.BvApplied,a.IsDiscount,a.Remarks,a.Company,a.ActiveStatus,a.UID,a.ParentType,a.MaxParent,a.DP1,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.ProdType,a.IsSallable,b.ProductName,b.MRP,b.DP as ProdDp,b.HSNCode,b.UOM FROM ChildProductRegistration as a,M_ProductMaster as b WHERE a.SubProdID=b.ProdID AND a.UID='" & Offer_UID_ & "' AND a.ActiveStatus='Y' AND ParentProdID='" & Replace(PProdId, "'", "''") & "'"

        If Ds1.Tables.Contains("OfferDetail") Then
            Ds1.Tables("OfferDetail").Clear()
        End If
        MyWs.RetrData(Ds1, "OfferDetail", Sql, DsnName, UserName, Passw)

        For I = 0 To Ds1.Tables("OfferDetail").Rows.Count - 1
            ' Each sub-product is written into the grid's current last row, which is painted white
            ' on red.
            k = GridData.Rows - 1
            For J = 0 To GridData.Cols - 1
                GridData.Cell(k, J).ForeColor = Color.White
                GridData.Cell(k, J).BackColor = Color.Red
            Next

            GridData.Cell(k, FlexGridClmNo.SubProdId).Text = Ds1.Tables("OfferDetail").Rows(I).Item("SubProdID")
            GridData.Cell(k, FlexGridClmNo.SubProdName).Text = Ds1.Tables("OfferDetail").Rows(I).Item("ProductName")

            GridData.Cell(k, FlexGridClmNo.SubProdMRP).Text = Ds1.Tables("OfferDetail").Rows(I).Item("MRP")
            GridData.Cell(k, FlexGridClmNo.SubProdBatchNo).Text = Ds1.Tables("OfferDetail").Rows(I).Item("SubBatchNo")
            GridData.Cell(k, FlexGridClmNo.SubProdBarcode).Text = Ds1.Tables("OfferDetail").Rows(I).Item("SubBarcode")
            'Avaibility 
            GridData.Cell(k, FlexGridClmNo.SubProdAvl).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubPVQty).Text = "0"
            GridData.Cell(k, FlexGridClmNo.StockFree).Text = "0"
            GridData.Cell(k, FlexGridClmNo.StockReplace).Text = "0"

            'Price Detail
            GridData.Cell(k, FlexGridClmNo.SubProdBV).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdCV).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdPV).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdFPnt).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdRP).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdVDisc).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubProdAmt).Text = "0"
            GridData.Cell(k, FlexGridClmNo.SubDiscAmt).Text = "0"

            SBatchNo = Trim(GridData.Cell(k, FlexGridClmNo.SubProdBarcode).Text)
            ' The sub-product is identified by its barcode unless Offer_IdentifyBy_Sbarcode is
            ' True, in which case the batch number is passed instead.
            If Offer_IdentifyBy_Sbarcode = True Then
                SBatchNo = Trim(GridData.Cell(k, FlexGridClmNo.SubProdBatchNo).Text)
            End If

            GridData.Cell(k, ClmNo_HSNCode).Text = Ds1.Tables("OfferDetail").Rows(I).Item("HSNCode")
            GridData.Cell(k, ClmNo_UOM).Text = Ds1.Tables("OfferDetail").Rows(I).Item("UOM")

            If Not GetSubProductDetail(k, Trim(GridData.Cell(k, FlexGridClmNo.SubProdId).Text), Trim(SBatchNo)) Then
                ' The offer UID is stored in the row only on failure, so the cleanup below can
                ' find it.
                GridData.Cell(k, FlexGridClmNo.OfferUId).Text = Offer_UID_
                IsChildStockAvailable = False
            End If

            If IsChildStockAvailable = False Then
                'Remove All Records Of That Product
                Clear_OfferProduct(GridData.Cell(k, FlexGridClmNo.OfferUId).Text)
                Display_InvoiceAmount()
                Exit Sub
            End If
            ' Appending a row makes the next sub-product land below this one.
            GridData.Rows += 1
        Next I
    End Sub

#End Region

End Class
