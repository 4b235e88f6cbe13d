Imports System.Data.SqlClient

''' <summary>
''' The flexible-offer picker. A bill or challan creates it, fills row 1 of GridDataDT with the
''' product the offer is on (ProdId, batch, name, qty and rate in columns 2-6) and the module's
''' Offer globals, and shows it. The offer's free products are listed under that row; the user
''' spreads the offer's free quantity over them in column 1, and Ok adds the picked ones to the grid
''' of the form that opened the picker, named by ObjChallan, ObjSalesReturn, ObjBilling,
''' ObjGeneralBill, ObjFrmNewRepurchBilling or ObjDiscountBill, which that form sets before it shows the picker.
''' </summary>
Partial Public Class FrmOffer
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>How many free items the offer gives for the billed quantity.</summary>
    Dim FreeQtyAllowed As Integer

    ''' <summary>
    ''' The grid is laid out here, not at Load, because the bill writes row 1 between New and Show.
    ''' A bill makes a new picker for each new line and names itself after it, whether or not the
    ''' picker is shown, so a form named for an earlier picker is let go here.
    ''' </summary>
    Public Sub New()
        Forget_Bills()
        InitializeComponent()
        Dim Hdr() As String = {"S.No.", "Free Qty", "Prod. Id", "Batch No.", "Product Name", "Qty", "Rate"}
        Dim Wdth() As Integer = {40, 70, 80, 90, 230, 55, 60}
        For C As Integer = 0 To GridDataDT.Cols - 1
            GridDataDT.Cell(0, C).Text = Hdr(C)
            GridDataDT.Column(C).Width = Wdth(C)
            GridDataDT.Column(C).Locked = (C <> 1)
        Next
        GridDataDT.Column(1).Mask = FlexCell.Grid.MaskEnum.Digit
        GridDataDT.Cell(1, 1).Locked = True
    End Sub

    Private Sub FrmOffer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        PnlBorder.Tag = " Enter - Next Free Product." & vbCrLf & " F5 - Clear Free Qty." & vbCrLf & " Alt+O - Add Free Product(s) To Bill."
        Load_FreeProducts()
    End Sub

    ''' <summary>
    ''' Lists the free products of offer OfferUniqueID on product PProdId (those the offer may
    ''' sell: a stock-managed offer's non-sellable items are left out) from row 2 on, and works out
    ''' the free quantity as the bill's GetOfferQty does: a multi-product offer gives its quantity
    ''' once, or MultiOffrFreeQtyTm times; any other gives it for each full ParentProdQty billed.
    ''' </summary>
    Private Sub Load_FreeProducts()
        Dim Ds As New DataSet, Sets As Double = 0, Rw As Integer = 1
        Try
            Sql = "SELECT DISTINCT a.SubProdId,a.SubBatchNo,b.ProductName,b.MRP,a.SubProdQty,a.ParentProdQty FROM ChildProductRegistration AS a " & _
                  "INNER JOIN M_ProductMaster AS b ON a.SubProdId=b.ProdId INNER JOIN M_NewOfferMaster AS d ON a.UId=d.UId " & _
                  "WHERE a.UId=@UId AND a.ParentProdId=@ParentProdId AND a.ActiveStatus='Y' AND d.ActiveStatus='Y' AND NOT (d.MngStock='I' AND a.IsSallable='N') ORDER BY b.ProductName"
            Dim Cmd As New SqlCommand(Sql, Cnn)
            Cmd.Parameters.AddWithValue("@UId", OfferUniqueID)
            Cmd.Parameters.AddWithValue("@ParentProdId", Trim(PProdId))
            If Cnn.State <> ConnectionState.Open Then Cnn.Open()
            Dim Adp As New SqlDataAdapter(Cmd)
            Adp.Fill(Ds, "FreeProd")
            GridDataDT.Rows = 2 + Ds.Tables("FreeProd").Rows.Count
            For Each Dr As DataRow In Ds.Tables("FreeProd").Rows
                Rw = Rw + 1
                GridDataDT.Cell(Rw, 1).Text = "0"
                GridDataDT.Cell(Rw, 2).Text = Dr("SubProdId")
                GridDataDT.Cell(Rw, 3).Text = Dr("SubBatchNo")
                GridDataDT.Cell(Rw, 4).Text = Dr("ProductName")
                GridDataDT.Cell(Rw, 5).Text = Dr("SubProdQty")
                GridDataDT.Cell(Rw, 6).Text = Dr("MRP")
            Next
            If Is_MultiOfferProd = True Then
                Sets = IIf(Call_MultiOffrFreeQtyTm, MultiOffrFreeQtyTm, 1)
            ElseIf Rw > 1 AndAlso Val(Ds.Tables("FreeProd").Rows(0)("ParentProdQty")) > 0 Then
                Sets = Math.Floor(BillQty / Val(Ds.Tables("FreeProd").Rows(0)("ParentProdQty")))
            End If
            FreeQtyAllowed = Sets * OfferMaxProdQty
        Catch ex As Exception
            MsgBox("LdFrPrd: " & ex.Message)
        End Try
        Show_PickedQty()
    End Sub

    Private Function Get_PickedQty() As Integer
        For R As Integer = 2 To GridDataDT.Rows - 1
            Get_PickedQty = Get_PickedQty + Val(GridDataDT.Cell(R, 1).Text)
        Next
    End Function

    Private Sub Show_PickedQty()
        LblFreeQty.Text = "Free Qty Allowed: " & FreeQtyAllowed & "     Picked: " & Get_PickedQty()
    End Sub

    Private Sub GridDataDT_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles GridDataDT.CellChange
        Show_PickedQty()
    End Sub

    Private Sub GridDataDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridDataDT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If GridDataDT.ActiveCell.Row < GridDataDT.Rows - 1 Then
                GridDataDT.Cell(GridDataDT.ActiveCell.Row + 1, 1).SetFocus()
            Else
                BtnSave.Focus()
            End If
        End If
    End Sub

    Private Sub FrmOffer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F5 Then
            For R As Integer = 2 To GridDataDT.Rows - 1
                GridDataDT.Cell(R, 1).Text = "0"
            Next
            Show_PickedQty()
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim Picked As Integer = Get_PickedQty()
        If Picked <= 0 Then
            MsgBox("Please Enter Free Qty.", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
        ElseIf Picked > FreeQtyAllowed Then
            MsgBox("Free Qty can not be more than " & FreeQtyAllowed & ".", MsgBoxStyle.Exclamation, Msg_Wrn_Captn)
        Else
            Add_PickedProducts()
            Me.Close()
            Exit Sub
        End If
        GridDataDT.Focus()
        GridDataDT.Cell(2, 1).SetFocus()
    End Sub

    ''' <summary>
    ''' Adds each picked product as a free line (red, locked, no rate or amount) at the end of the
    ''' calling form's grid, in that form's own columns and tagged with the offer's UID as the lines
    ''' of its Load_OfferSubProd are, so that deleting the offer line removes them too.
    ''' </summary>
    Private Sub Add_PickedProducts()
        Dim Grd As FlexCell.Grid, ClmId, ClmNm, ClmBatch, ClmBatch2, ClmMRP, ClmQty, ClmOffer As Integer
        If ObjChallan IsNot Nothing Then
            Grd = ObjChallan.GridData : ClmId = 2 : ClmNm = 4 : ClmBatch = 3 : ClmBatch2 = 1 : ClmMRP = 5 : ClmQty = 7 : ClmOffer = 13
        ElseIf ObjSalesReturn IsNot Nothing Then
            Grd = ObjSalesReturn.DtInward : ClmId = 4 : ClmNm = 2 : ClmBatch = 3 : ClmBatch2 = 1 : ClmMRP = 5 : ClmQty = 7 : ClmOffer = 23
        ElseIf ObjBilling IsNot Nothing Then
            Grd = ObjBilling.GridData : ClmId = 1 : ClmNm = 2 : ClmBatch = 6 : ClmBatch2 = 7 : ClmMRP = 3 : ClmQty = FrmPartyBill.ClmNo_Qty : ClmOffer = FlexGridClmNo.OfferUId
        ElseIf ObjGeneralBill IsNot Nothing Then
            Grd = ObjGeneralBill.GridData : ClmId = 1 : ClmNm = 2 : ClmBatch = 6 : ClmBatch2 = 7 : ClmMRP = 3 : ClmQty = FrmCustomerBill.ClmNo_Qty : ClmOffer = FrmCustomerBill.ClmNo_OfferUID
        ElseIf ObjFrmNewRepurchBilling IsNot Nothing Then
            Grd = ObjFrmNewRepurchBilling.GridData : ClmId = 1 : ClmNm = 2 : ClmBatch = 6 : ClmBatch2 = 7 : ClmMRP = 3 : ClmQty = FrmRepurchaseBill.ClmNo_Qty : ClmOffer = FrmRepurchaseBill.ClmNo_OfferUID
        ElseIf ObjDiscountBill IsNot Nothing Then
            Grd = ObjDiscountBill.GridData : ClmId = 1 : ClmNm = 2 : ClmBatch = 6 : ClmBatch2 = 7 : ClmMRP = 3 : ClmQty = 13 : ClmOffer = 32
        Else
            Exit Sub
        End If
        For R As Integer = 2 To GridDataDT.Rows - 1
            If Val(GridDataDT.Cell(R, 1).Text) > 0 Then
                ' The bill leaves a blank last line for the offer's products, as its own
                ' Load_OfferSubProd expects; a filled last line gets one added after it.
                Dim Rw As Integer = Grd.Rows - 1
                If Trim(Grd.Cell(Rw, ClmId).Text) <> "" Then Grd.Rows = Grd.Rows + 1 : Rw = Rw + 1
                For Cl As Integer = 0 To Grd.Cols - 1
                    Grd.Cell(Rw, Cl).ForeColor = Color.White
                    Grd.Cell(Rw, Cl).BackColor = Color.Red
                    Grd.Cell(Rw, Cl).Locked = True
                Next
                Grd.Cell(Rw, ClmId).Text = GridDataDT.Cell(R, 2).Text
                Grd.Cell(Rw, ClmBatch).Text = GridDataDT.Cell(R, 3).Text
                Grd.Cell(Rw, ClmBatch2).Text = GridDataDT.Cell(R, 3).Text
                Grd.Cell(Rw, ClmNm).Text = GridDataDT.Cell(R, 4).Text
                Grd.Cell(Rw, ClmMRP).Text = GridDataDT.Cell(R, 6).Text
                Grd.Cell(Rw, ClmQty).Text = Val(GridDataDT.Cell(R, 1).Text)
                Grd.Cell(Rw, ClmOffer).Text = OfferUniqueID
                Grd.Rows = Grd.Rows + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' The calling form's object names only the form that opened this picker, so it is let go when
    ''' the picker closes, picked or not.
    ''' </summary>
    Private Sub FrmOffer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Forget_Bills()
    End Sub

    Private Shared Sub Forget_Bills()
        ObjChallan = Nothing : ObjSalesReturn = Nothing : ObjBilling = Nothing : ObjGeneralBill = Nothing : ObjFrmNewRepurchBilling = Nothing : ObjDiscountBill = Nothing
    End Sub

End Class
