Imports System.Data.SqlClient

Partial Public Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Puts the parent product of the entry line into GrdParentProd: the row of the same product
    ''' (or the blank row) is overwritten, otherwise a row is added. A new row takes the offer's
    ''' parent type and maximum parents from the first row. The entry line is then cleared.
    ''' </summary>
    Private Sub Add_ParentProduct()
        Dim Rw As Integer
        If Trim(txtProdId.Text) = "" Then
            MsgBox("Please Enter Product Code!!!", MsgBoxStyle.Critical, "Blank!!!")
            txtProdId.Focus()
            Exit Sub
        End If
        For Rw = 1 To GrdParentProd.Rows - 1
            If Trim(GrdParentProd.Cell(Rw, 1).Text) = Trim(txtProdId.Text) Or Trim(GrdParentProd.Cell(Rw, 1).Text) = "" Then Exit For
        Next
        If Rw > GrdParentProd.Rows - 1 Then
            GrdParentProd.Rows += 1
            GrdParentProd.Cell(Rw, 8).Text = GrdParentProd.Cell(1, 8).Text
            GrdParentProd.Cell(Rw, 9).Text = GrdParentProd.Cell(1, 9).Text
        End If
        GrdParentProd.Cell(Rw, 1).Text = Trim(txtProdId.Text)
        GrdParentProd.Cell(Rw, 2).Text = Trim(txtProductName.Text)
        GrdParentProd.Cell(Rw, 3).Text = Trim(cmbBatch.Text)
        GrdParentProd.Cell(Rw, 4).Text = Val(txtMrp.Text)
        GrdParentProd.Cell(Rw, 5).Text = Val(txtDp.Text)
        GrdParentProd.Cell(Rw, 6).Text = Val(txtBv.Text)
        GrdParentProd.Cell(Rw, 7).Text = Val(txtQty.Text)
        GrdParentProd.Cell(Rw, 10).Text = Val(TxtTotalFreeQty.Text)
        Clear_ProdDtl()
        txtProdId.Focus()
    End Sub

    ''' <summary>
    ''' Saves the offer being modified (UID in TxtUID) in one transaction: type, dates, stock
    ''' handling and "offer for" codes on every M_NewOfferMaster row of the UID; each parent row of
    ''' GrdParentProd there; and each product row of dtInward, for every parent, in
    ''' ChildProductRegistration. Saved rows are updated; new ones are copied from the offer's saved
    ''' parent row, so the columns the form does not show keep their values. Rows of the parents and
    ''' products no longer in the grids (deleted there with Ctrl + Del) are deleted.
    ''' </summary>
    Private Sub Save_Record()
        Dim Trn As SqlTransaction = Nothing
        Dim P As Integer, C As Integer
        Dim UID As Integer = Val(TxtUID.Text)
        Dim OfferID As Object = cmbOfferType.SelectedValue, FromDt As Date = dtpOfferFrom.Value.Date, ToDt As Date = dtpOfferTo.Value.Date
        Dim Prod As String, Batch As String, PQty As Double, SQL_Ch As String
        Dim Kept As New ArrayList From {"@UID", UID}, PIn As String = "''", CIn As String = "''"
        Try
            Gen_OfferStr()
            If Cnn.State = ConnectionState.Closed Or Cnn.State = ConnectionState.Broken Then Cnn.Open()
            Trn = Cnn.BeginTransaction()
            Run_OfferCmd("UPDATE M_NewOfferMaster SET OfferID=@OfferID,FromDate=@FromDate,ToDate=@ToDate,MngStock=@MngStock,OfferFor=@OfferFor,CodeDtl=@CodeDtl WHERE UID=@UID", Trn, _
                         "@OfferID", OfferID, "@FromDate", FromDt, "@ToDate", ToDt, "@MngStock", CmbMngStock.SelectedValue & "", "@OfferFor", CmbOfferFor.SelectedValue & "", "@CodeDtl", Get_SelectedRecordsCode(), "@UID", UID)
            For P = 1 To GrdParentProd.Rows - 1
                Prod = Trim(GrdParentProd.Cell(P, 1).Text)
                If Prod = "" Then Continue For
                PIn &= ",@P" & P : Kept.AddRange({"@P" & P, Prod})
                Batch = Trim(GrdParentProd.Cell(P, 3).Text)
                PQty = GrdParentProd.Cell(P, 7).DoubleValue
                If Run_OfferCmd("UPDATE M_NewOfferMaster SET ParentBatchNo=@Batch,ParentProdQty=@PQty WHERE UID=@UID AND ParentProdID=@Prod", Trn, "@Batch", Batch, "@PQty", PQty, "@UID", UID, "@Prod", Prod) = 0 Then
                    Run_OfferCmd("INSERT INTO M_NewOfferMaster(UID,OfferID,ProductOfferID,ParentProdID,ParentBatchNo,ParentProdQty,MaxParent,ParentType,FromDate,ToDate,ActiveStatus,MngStock,OfferFor,CodeDtl) " & _
                                 "SELECT TOP 1 UID,OfferID,ProductOfferID,@Prod,@Batch,@PQty,MaxParent,ParentType,FromDate,ToDate,ActiveStatus,MngStock,OfferFor,CodeDtl FROM M_NewOfferMaster WHERE UID=@UID", Trn, _
                                 "@Prod", Prod, "@Batch", Batch, "@PQty", PQty, "@UID", UID)
                End If
                For C = 1 To dtInward.Rows - 1
                    If Trim(dtInward.Cell(C, 1).Text) = "" Then Continue For
                    SQL_Ch = "UPDATE ChildProductRegistration SET OfferId=@OfferID,FromDate=@FromDate,ToDate=@ToDate,ParentBatchNo=@Batch,ParentProdQty=@PQty,SubBatchNo=@SBatch,Company=@Company,DP=@DP,BvApplied=@BvApplied," & _
                             "TaxApplied=@TaxApplied,IsCardIssue=@IsCardIssue,SubProdQty=@SQty,IsFlexible=@IsFlexible,TotalQty=@TotalQty,SCHEME=@Scheme,DiscPer=@DiscPer,IsSallable=@IsSallable,SubBarcode=@SBarcode,TotalSubQty=@TotalSubQty " & _
                             "WHERE UId=@UID AND ParentProdId=@Prod AND SubProdId=@SProd"
                    ' Nothing updated: a new product of the offer, copied from its parent's offer row.
                    If Run_Child(SQL_Ch, Trn, C, UID, Prod, Batch, PQty, OfferID, FromDt, ToDt) = 0 Then
                        SQL_Ch = "INSERT INTO ChildProductRegistration(UId,OfferId,ProductOfferId,ParentProdId,ParentType,MaxParent,ActiveStatus,IsDiscount,ProdType,FromDate,ToDate,ParentBatchNo,ParentProdQty,SubProdId,SubBatchNo," & _
                                 "Company,DP,BvApplied,TaxApplied,IsCardIssue,SubProdQty,IsFlexible,TotalQty,SCHEME,DiscPer,IsSallable,SubBarcode,TotalSubQty) " & _
                                 "SELECT TOP 1 a.UID,a.OfferID,a.ProductOfferID,a.ParentProdID,a.ParentType,a.MaxParent,a.ActiveStatus,b.IsDiscount,b.ProductType,@FromDate,@ToDate,@Batch,@PQty,@SProd,@SBatch," & _
                                 "@Company,@DP,@BvApplied,@TaxApplied,@IsCardIssue,@SQty,@IsFlexible,@TotalQty,@Scheme,@DiscPer,@IsSallable,@SBarcode,@TotalSubQty " & _
                                 "FROM M_NewOfferMaster a,M_ProductMaster b WHERE a.UID=@UID AND a.ParentProdID=@Prod AND b.ProdId=@SProd"
                        Run_Child(SQL_Ch, Trn, C, UID, Prod, Batch, PQty, OfferID, FromDt, ToDt)
                    End If
                Next
            Next
            For C = 1 To dtInward.Rows - 1
                CIn &= ",@C" & C : Kept.AddRange({"@C" & C, Trim(dtInward.Cell(C, 1).Text)})
            Next
            Run_OfferCmd("DELETE FROM M_NewOfferMaster WHERE UID=@UID AND ParentProdID NOT IN (" & PIn & ")", Trn, Kept.ToArray())
            Run_OfferCmd("DELETE FROM ChildProductRegistration WHERE UId=@UID AND (ParentProdId NOT IN (" & PIn & ") OR SubProdId NOT IN (" & CIn & "))", Trn, Kept.ToArray())
            Trn.Commit()
            MsgBox("Offer Modified Successfully.", MsgBoxStyle.Information, "Modified!!!")
            Get_OfferDetail()
        Catch ex As Exception
            If Not Trn Is Nothing Then Trn.Rollback()
            MsgBox(ex.Message & vbCrLf & "Offer Not Modified.", MsgBoxStyle.Critical, "Error!!!")
        End Try
    End Sub

    ''' <summary>
    ''' Runs one offer-child statement for dtInward row C under parent Prod, with the row's values as
    ''' parameters; "Main Product" is stored as Company "M", a free product as "F".
    ''' </summary>
    Private Function Run_Child(ByVal Sql_ As String, ByVal Trn As SqlTransaction, ByVal C As Integer, ByVal UID As Integer, ByVal Prod As String, ByVal Batch As String, ByVal PQty As Double, ByVal OfferID As Object, ByVal FromDt As Date, ByVal ToDt As Date) As Integer
        Return Run_OfferCmd(Sql_, Trn, "@OfferID", OfferID, "@FromDate", FromDt, "@ToDate", ToDt, "@Batch", Batch, "@PQty", PQty, _
                            "@SBatch", Trim(dtInward.Cell(C, 2).Text), "@Company", IIf(Trim(dtInward.Cell(C, 5).Text) = "Main Product", "M", "F"), "@DP", dtInward.Cell(C, 6).DoubleValue, _
                            "@BvApplied", Trim(dtInward.Cell(C, 7).Text), "@TaxApplied", Trim(dtInward.Cell(C, 8).Text), "@IsCardIssue", Trim(dtInward.Cell(C, 9).Text), "@SQty", dtInward.Cell(C, 10).DoubleValue, _
                            "@IsFlexible", Trim(dtInward.Cell(C, 11).Text), "@TotalQty", dtInward.Cell(C, 12).DoubleValue, "@Scheme", Trim(dtInward.Cell(C, 13).Text), "@DiscPer", dtInward.Cell(C, 14).DoubleValue, _
                            "@IsSallable", Trim(dtInward.Cell(C, 15).Text), "@SBarcode", Trim(dtInward.Cell(C, 16).Text), "@TotalSubQty", Val(TxtTotalFreeQty.Text), _
                            "@UID", UID, "@Prod", Prod, "@SProd", Trim(dtInward.Cell(C, 1).Text))
    End Function

    Private Function Run_OfferCmd(ByVal Sql_ As String, ByVal Trn As SqlTransaction, ByVal ParamArray NmVal() As Object) As Integer
        Dim Cmd As New SqlCommand(Sql_, Cnn, Trn)
        For I As Integer = 0 To UBound(NmVal) Step 2
            Cmd.Parameters.AddWithValue(NmVal(I), NmVal(I + 1))
        Next
        Return Cmd.ExecuteNonQuery()
    End Function

End Class
