' Loads a saved offer into an editing form and lets its parent and child product lines be
' re-entered. The Load handler builds both grids and fills the lookup combos, then Get_OfferDetail
' reads the offer's parent rows into GrdParentProd and its child rows into dtInward. Parent
' products are edited through text boxes: FillBatch binds cmbBatch and calls GetProductDetail for
' name, prices and the free-quantity field, while Fill_ParentProd copies a grid row back into
' those boxes. In dtInward, FillComboBatch binds a row's batch dropdown and GetProductInfo fills
' that row's name, MRP and DP. The column-width fields, Modify_UID and the form-level Sql are
' shared state, so Get_Individual_Status must run before the columns are sized and the combos must
' be filled before Get_OfferDetail sets their values.
Partial Public Class FrmModifyOffer
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' The order of the calls matters: the offer-type, manage-stock and offer-for combos are bound
    ''' before Get_OfferDetail runs, so that its SelectedValue assignments can find matching items,
    ''' and Modify_UID is set just before, because both of that method's queries filter on it.
    ''' </summary>
    Private Sub FrmModifyOffer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' The MDI's search (F3) lists the offers' rows of Mstr_DS; the row picked fills TxtUID (Tag UId).
        Create_MasterTables("Select a.UId,IsNull(b.ProductName,'') as ProductName,a.ParentProdId FROM M_NewOfferMaster as a LEFT JOIN M_ProductMaster as b ON a.ParentProdId=b.ProdId", "M_NewOfferMaster")
        ' The Tag names the same table passed to Create_MasterTables and the UId and ProductName
        ' columns of that master query.
        Me.Tag = "LOADCMB;M_NewOfferMaster;UId,ProductName"
        ' With KeyPreview on, the form sees key presses before the focused control does.
        Me.KeyPreview = True
        LoadGridProperty()
        Fill_OfferForCombo()
        Fill_ManageStockCombo()
        Set_OfferTypeStatus()
        Load_OfferType(cmbOfferType)
        LoadOfferProductType(cmbProductType)
        ' Clear_ProdDtl runs before Get_OfferDetail, so the product boxes start empty whether or
        ' not the offer is found.
        Clear_ProdDtl()
        Modify_UID = ModifyOfferUID
        Get_OfferDetail()
        BtnSave.Enabled = True
        LblBV.Text = "B.V."

    End Sub

    ''' <summary>
    ''' Both grids use row 0 as the header and columns from 1. Rows = 2 leaves one blank data row
    ''' until Get_OfferDetail cuts each grid back to its header and appends the loaded rows.
    ''' </summary>
    Private Sub LoadGridProperty()
        With GrdParentProd
            .Cols = 11
            .Rows = 2
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Product Name"
            .Cell(0, 3).Text = "Batch No."
            .Cell(0, 4).Text = "MRP"
            .Cell(0, 5).Text = "DP"
            .Cell(0, 6).Text = "B.V."
            .Cell(0, 7).Text = "Qty"
            .Cell(0, 8).Text = "ParentType"
            .Cell(0, 9).Text = "MaxParent"
            .Cell(0, 10).Text = "Total Free Qty"
            .Column(2).Width = 187
            ' ParentType and MaxParent get zero width, so they are hidden, yet Get_OfferDetail
            ' still fills them for each parent row.
            .Column(8).Width = 0
            .Column(9).Width = 0
            .Column(10).Width = 50
            .Locked = True
        End With

        ' Get_Individual_Status must run here because it sets Clm_Flexible_Width and
        ' Clm_MaxQty_Width, which size columns 11 and 12 below.
        Get_Individual_Status()
        With dtInward
            .Cols = 17
            .Rows = 2
            .Cell(0, 1).Text = "Enter Product Code"
            .Cell(0, 2).Text = "Batch No." 'UPDATE BATCH NO
            ' The batch column starts with no items. FillComboBatch binds it to one product's
            ' batches at a time.
            .Column(2).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "MRP"
            .Cell(0, 5).Text = "Rate Formula By"
            .Column(5).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 6).Text = "DP"
            .Cell(0, 7).Text = "B.V. Applied"
            .Column(7).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 8).Text = "Tax Applied"
            .Column(8).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 9).Text = "Pin Issue"
            .Column(9).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 10).Text = "Qty"
            .Cell(0, 11).Text = "Is Flexible"
            .Column(11).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 12).Text = "Max.Qty"
            .Cell(0, 13).Text = "Remarks"
            .Cell(0, 14).Text = "Disc(%)"
            ' When individual offers are switched off, both widths are 0 and the Is Flexible and
            ' Max.Qty columns are hidden, yet they still receive IsFlexible and TotalQty on load.
            .Column(11).Width = Clm_Flexible_Width
            .Column(12).Width = Clm_MaxQty_Width
            .Cell(0, 15).Text = "Sallable"
            .Column(15).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .ComboBox(15).Items.Add("Y")
            .ComboBox(15).Items.Add("N")
            ' The Sallable column is hidden by zero width but still holds IsSallable from the
            ' child rows.
            .Column(15).Width = 0
            .Cell(0, 16).Text = "Barcode"
            .Column(16).Locked = True
            .Column(16).Width = 80

            .Column(12).Mask = FlexCell.Grid.MaskEnum.Number
            .Column(13).Width = 170
            ' Name and MRP are locked because GetProductInfo writes them from the product master.
            ' Remarks is locked and shows the stored Scheme value.
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(13).Locked = True

            ' These two texts are exactly what Get_OfferDetail writes into column 5: "Main
            ' Product" for Company "M" and "Free Product" otherwise.
            .ComboBox(5).Items.Add("Main Product")
            .ComboBox(5).Items.Add("Free Product")
            .ComboBox(7).Items.Add("Y") 'Add combo for yes
            .ComboBox(7).Items.Add("N")
            .ComboBox(8).Items.Add("Y")
            .ComboBox(8).Items.Add("N")
            .ComboBox(9).Items.Add("Y")
            .ComboBox(9).Items.Add("N")
            .ComboBox(11).Items.Add("Y")
            .ComboBox(11).Items.Add("N")
        End With
    End Sub

    Private Sub Get_Individual_Status()
        ' Reads ActiveStatus of the M_OfferType row with IsFor='M' and Prefix='I'.
        OfferMaster_MngeStck_IsAllowIndividual = Get_FastSingleData("M_OfferType", "IsFor='M' And Prefix='I'", "OfferType", "ActiveStatus", "")
        ' Only an exact "N" hides the columns. Any other result, an empty one included, gives
        ' widths of 70 and 60.
        If OfferMaster_MngeStck_IsAllowIndividual = "N" Then
            Clm_Flexible_Width = 0
            Clm_MaxQty_Width = 0
        Else
            Clm_Flexible_Width = 70
            Clm_MaxQty_Width = 60
        End If
    End Sub

    ''' <summary>
    ''' Binds only active offer types with IsFor='D', highest OfferId first. The combo shows
    ''' OfferType and carries OfferId as its value, which Get_OfferDetail and cmbOfferType_KeyDown
    ''' compare against. With no rows the combo is left unbound and MyFlag is unchanged. Errors
    ''' appear in a message box and are not passed on.
    ''' </summary>
    Private Sub Load_OfferType(ByVal cmb As ComboBox)
        Dim MyTable As New System.Data.DataTable
        Dim myds As New DataSet
        Dim Sql As String
        Sql = "Select * From M_OfferType Where ActiveStatus='Y' And IsFor='D' Order By OfferId Desc"
        Try
            MyWs.RetrData(myds, "Offer", Sql, DsnName, UserName, Passw)
            If myds.Tables("Offer").Rows.Count > 0 Then
                cmb.DataSource = myds.Tables("Offer")
                cmb.DisplayMember = "OfferType"
                cmb.ValueMember = "OfferId"
                MyFlag = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Load_OfferType for the product-type combo: active rows only, with OPId as
    ''' the value. It is left unbound when nothing comes back.
    ''' </summary>
    Private Sub LoadOfferProductType(ByVal cmb As ComboBox)
        Dim MyTable As New System.Data.DataTable
        Dim myds As New DataSet
        Dim Sql As String
        Sql = "Select * from M_OfferProductType Where ActiveStatus='Y'"
        Try
            MyWs.RetrData(myds, "OfferProduct", Sql, DsnName, UserName, Passw)
            If myds.Tables("OfferProduct").Rows.Count > 0 Then
                cmb.DataSource = myds.Tables("OfferProduct")
                cmb.DisplayMember = "OfferProductType"
                cmb.ValueMember = "OPId"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Show_Msg is True only on the Enter path, where a blank code or missing batches give a
    ''' message and return focus to the code box. The Leave path passes False and fails silently.
    ''' The blank check and GetProductDetail read txtProdId rather than ProdId. Every shown caller
    ''' passes txtProdId.Text, so the two agree.
    ''' </summary>
    Private Sub FillBatch(ByVal ProdId As String, ByVal Cmb As ComboBox, Optional ByVal Show_Msg As Boolean = False)
        Dim myds As New DataSet
        Dim Sql As String
        Dim ex As Exception
        If Show_Msg = True Then
            If Trim(txtProdId.Text) = "" Then
                MsgBox("Please Enter Product Code!!!", MsgBoxStyle.Critical, "Blank!!!")
                txtProdId.SelectAll()
                txtProdId.Focus()
                Exit Sub
            End If
        End If


        ' Doubling single quotes keeps a code that contains an apostrophe inside the SQL literal.
        Sql = "Select * From M_BarcodeMaster Where ProdId='" & Replace(ProdId, "'", "''") & "' And ActiveStatus='Y'"
        Try
            MyWs.RetrData(myds, "Batch", Sql, DsnName, UserName, Passw)
            If myds.Tables("Batch").Rows.Count > 0 Then
                ' BatchNo serves as both display and value, so setting cmbBatch.Text later selects
                ' by batch number.
                Cmb.DataSource = myds.Tables("Batch")
                Cmb.DisplayMember = "BatchNo"
                Cmb.ValueMember = "BatchNo"
                ' Product details are loaded only when at least one active batch exists for the
                ' code.
                GetProductDetail(txtProdId.Text)
            Else
                If Show_Msg = True Then
                    MsgBox("Product Not Found!!!", MsgBoxStyle.Critical, "Please check!!!")
                    txtProdId.SelectAll()
                    txtProdId.Focus()
                End If
            End If
        Catch ex
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for the active dtInward row: it binds that row's batch dropdown to the product's
    ''' distinct active batches, fills the row from the product master and opens the list.
    ''' </summary>
    Private Function FillComboBatch(ByVal ProdId As String, ByVal GrdCombo As FlexCell.ComboBox) As Boolean
        Dim myds As New DataSet
        Dim Sql As String

        Sql = "Select Distinct BatchNo From M_BarcodeMaster Where ActiveStatus='Y' And ProdId='" & Replace(ProdId, "'", "''") & "'"
        Try
            MyWs.RetrData(myds, "Batch", Sql, DsnName, UserName, Passw)
            If myds.Tables("Batch").Rows.Count > 0 Then
                GrdCombo.DataSource = myds.Tables("Batch")
                GrdCombo.DisplayMember = "BatchNo"
                GrdCombo.ValueMember = "BatchNo"
                ' The product code is taken from column 1 of the active row, not from ProdId.
                GetProductInfo(dtInward.Cell(dtInward.ActiveCell.Row, 1).Text)
                ' F4 opens the dropdown of the focused combo, so the batch list appears without a
                ' mouse click.
                SendKeys.Send("{F4}")
            Else
                MsgBox("Product Not Found OR Deactive.", MsgBoxStyle.Critical, "Please Check!!!")
                dtInward.Focus()
                ' When nothing is found, focus returns to column 1 of the same row so the code can
                ' be re-entered.
                dtInward.Cell(dtInward.ActiveCell.Row, 1).SetFocus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub Fill_ParentProd(ByVal RwNo As String)
        ' FillBatch runs before the fields are set from the grid, because it rebinds cmbBatch and
        ' lets GetProductDetail overwrite name, MRP, DP and B.V. with master values and reset the
        ' free quantity. The grid row's values, its free quantity too, are written last, so they win.
        txtProdId.Text = GrdParentProd.Cell(RwNo, 1).Text
        FillBatch(txtProdId.Text, cmbBatch, False)
        txtProductName.Text = GrdParentProd.Cell(RwNo, 2).Text
        ' cmbBatch was rebound just above, so this text selects the grid row's batch among the
        ' product's items.
        cmbBatch.Text = GrdParentProd.Cell(RwNo, 3).Text
        txtMrp.Text = GrdParentProd.Cell(RwNo, 4).Text
        txtDp.Text = GrdParentProd.Cell(RwNo, 5).Text
        txtBv.Text = GrdParentProd.Cell(RwNo, 6).Text
        txtQty.Text = GrdParentProd.Cell(RwNo, 7).Text
        TxtTotalFreeQty.Text = GrdParentProd.Cell(RwNo, 10).Text
    End Sub

    ''' <summary>
    ''' Enter runs the lookup with messages, so a blank or unknown code is reported at once.
    ''' </summary>
    Private Sub txtProdId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdId.KeyDown
        If e.KeyCode = Keys.Enter Then
            FillBatch(txtProdId.Text, cmbBatch, True)
        End If
    End Sub

    ''' <summary>
    ''' Leaving an empty code box does nothing. A filled one is looked up without messages, so
    ''' tabbing away raises no extra messages for batches.
    ''' </summary>
    Private Sub txtProdId_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdId.Leave
        If Trim(txtProdId.Text) = "" Then
        Else
            FillBatch(txtProdId.Text, cmbBatch, False)
        End If
    End Sub

    Private Sub Get_OfferDetail()
        Dim Temp, i As Integer
        Dim myds As New DataSet
        Temp = 0
        ' Both queries here assign the form-level Sql. The inner join to M_ProductMaster drops any
        ' offer row whose parent product is missing from the master.
        Sql = "Select Distinct a.ParentProdID,b.ProductName,b.DP,b.MRP,b.BV,a.ParentBatchNo,a.ParentProdQty,a.MaxParent,a.ParentType,a.ProductOfferID,a.OfferID,a.FromDate,a.ToDate,a.ActiveStatus,a.UID,a.MngStock,a.OfferFor,a.CodeDtl FROM M_NewOfferMaster as a,M_ProductMaster as b WHERE a.ParentProdID=b.ProdID AND a.UID='" & Modify_UID & "'"
        MyWs.RetrData(myds, "ParentProdDetail", Sql, DsnName, UserName, Passw)
        ' The grid is cut back to its header, and Temp then follows the new row number, which is i
        ' + 1.
        GrdParentProd.Rows = 1
        If myds.Tables("ParentProdDetail").Rows.Count > 0 Then
            ' Offer-level fields (UID, type, dates, stock and offer-for) are taken from the first
            ' row only. Every row returned shares the same UID.
            TxtUID.Text = myds.Tables("ParentProdDetail").Rows(0).Item("UID")
            cmbOfferType.SelectedValue = myds.Tables("ParentProdDetail").Rows(0).Item("OfferID")
            dtpOfferFrom.Value = myds.Tables("ParentProdDetail").Rows(0).Item("FromDate")
            dtpOfferTo.Value = myds.Tables("ParentProdDetail").Rows(0).Item("ToDate")
            CmbMngStock.SelectedValue = myds.Tables("ParentProdDetail").Rows(0).Item("MngStock")
            CmbOfferFor.SelectedValue = myds.Tables("ParentProdDetail").Rows(0).Item("OfferFor")
            For i = 0 To myds.Tables("ParentProdDetail").Rows.Count - 1
                GrdParentProd.Rows += 1
                Temp = Temp + 1
                GrdParentProd.Cell(Temp, 1).Text = myds.Tables("ParentProdDetail").Rows(i).Item("ParentProdID")
                GrdParentProd.Cell(Temp, 2).Text = myds.Tables("ParentProdDetail").Rows(i).Item("ProductName")
                GrdParentProd.Cell(Temp, 3).Text = myds.Tables("ParentProdDetail").Rows(i).Item("ParentBatchNo")
                GrdParentProd.Cell(Temp, 4).Text = myds.Tables("ParentProdDetail").Rows(i).Item("MRP")
                GrdParentProd.Cell(Temp, 5).Text = myds.Tables("ParentProdDetail").Rows(i).Item("DP")
                GrdParentProd.Cell(Temp, 6).Text = myds.Tables("ParentProdDetail").Rows(i).Item("BV")
                GrdParentProd.Cell(Temp, 7).Text = myds.Tables("ParentProdDetail").Rows(i).Item("ParentProdQty")
                GrdParentProd.Cell(Temp, 8).Text = myds.Tables("ParentProdDetail").Rows(i).Item("ParentType")
                GrdParentProd.Cell(Temp, 9).Text = myds.Tables("ParentProdDetail").Rows(i).Item("MaxParent")
            Next
            ' CodeDtl is listed in GrdOfferFor only when it is non-blank and OfferFor is not "A".
            ' Otherwise the grid is hidden. Both tests are always evaluated, because this is And,
            ' not AndAlso.
            If Trim(myds.Tables("ParentProdDetail").Rows(0).Item("CodeDtl")) <> "" And myds.Tables("ParentProdDetail").Rows(0).Item("OfferFor") <> "A" Then
                Load_OfferFor()
                GrdOfferFor.Visible = True
                ' Each code is split on commas and trimmed, then matched against column 2 of
                ' GrdOfferFor. For example, "C1, C2" gives "C1" and " C2", and trimming makes both
                ' match. A matching row gets "1" in column 1, and a code with no matching row is
                ' ignored.
                Dim Array() As String = Trim(myds.Tables("ParentProdDetail").Rows(0).Item("CodeDtl")).Split(",")
                For j As Integer = 0 To Array.Length - 1
                    ' i is reused here, starting at 1 to skip the header. The outer loop over
                    ' parent rows has already finished.
                    For i = 1 To GrdOfferFor.Rows - 1
                        If Trim(GrdOfferFor.Cell(i, 2).Text) = Trim(Array(j)) Then
                            GrdOfferFor.Cell(i, 1).Text = "1"
                            Exit For
                        End If
                    Next

                Next
            Else
                GrdOfferFor.Visible = False
            End If

            ' The same DataSet is reused under a new table name, so ParentProdDetail stays
            ' readable.
            Sql = "Select Distinct a.SubProdID,b.ProductName,a.DP,b.MRP,a.SubBatchNo,a.SubBarcode,a.SubProdQty,a.IsCardIssue,a.TaxApplied,a.BVApplied,a.IsDiscount,a.Scheme,a.Company,a.IsFlexible,a.TotalQty,a.TotalSubQty,a.DiscPer,a.IsSallable FROM ChildProductRegistration as a,M_ProductMaster as b WHERE a.SubProdID=b.ProdID AND a.UID='" & Modify_UID & "'"
            MyWs.RetrData(myds, "SubProdDetail", Sql, DsnName, UserName, Passw)
            ' The child grid is reset only when parent rows were found. With none, it keeps the
            ' blank row from LoadGridProperty.
            dtInward.Rows = 1
            If myds.Tables("SubProdDetail").Rows.Count > 0 Then
                ' The total free quantity comes from the first child row and is copied into column
                ' 10 of every parent row. Val turns a non-numeric value into 0.
                TxtTotalFreeQty.Text = myds.Tables("SubProdDetail").Rows(0).Item("TotalSubQty")
                For i = 1 To GrdParentProd.Rows - 1
                    GrdParentProd.Cell(i, 10).Text = Val(TxtTotalFreeQty.Text)
                Next
                For i = 0 To myds.Tables("SubProdDetail").Rows.Count - 1
                    dtInward.Rows += 1
                    dtInward.Cell(i + 1, 1).Text = myds.Tables("SubProdDetail").Rows(i).Item("SubProdID")
                    dtInward.Cell(i + 1, 2).Text = myds.Tables("SubProdDetail").Rows(i).Item("SubBatchNo") 'UPDATE BATCH NO
                    dtInward.Cell(i + 1, 3).Text = myds.Tables("SubProdDetail").Rows(i).Item("ProductName")
                    dtInward.Cell(i + 1, 4).Text = myds.Tables("SubProdDetail").Rows(i).Item("MRP")
                    ' Company "M" maps to "Main Product". Any other value, blank included, becomes
                    ' "Free Product".
                    If Trim(myds.Tables("SubProdDetail").Rows(i).Item("Company")) = "M" Then
                        dtInward.Cell(i + 1, 5).Text = Trim("Main Product")
                    Else
                        dtInward.Cell(i + 1, 5).Text = Trim("Free Product")
                    End If
                    dtInward.Cell(i + 1, 6).Text = myds.Tables("SubProdDetail").Rows(i).Item("DP")
                    dtInward.Cell(i + 1, 7).Text = myds.Tables("SubProdDetail").Rows(i).Item("BVApplied")
                    dtInward.Cell(i + 1, 8).Text = myds.Tables("SubProdDetail").Rows(i).Item("TaxApplied")
                    dtInward.Cell(i + 1, 9).Text = myds.Tables("SubProdDetail").Rows(i).Item("IsCardIssue")
                    dtInward.Cell(i + 1, 10).Text = myds.Tables("SubProdDetail").Rows(i).Item("SubProdQty")
                    dtInward.Cell(i + 1, 11).Text = myds.Tables("SubProdDetail").Rows(i).Item("IsFlexible")
                    dtInward.Cell(i + 1, 12).Text = myds.Tables("SubProdDetail").Rows(i).Item("TotalQty")
                    ' The stored Scheme value is shown in the Remarks column.
                    dtInward.Cell(i + 1, 13).Text = myds.Tables("SubProdDetail").Rows(i).Item("Scheme")
                    dtInward.Cell(i + 1, 14).Text = myds.Tables("SubProdDetail").Rows(i).Item("DiscPer")
                    dtInward.Cell(i + 1, 15).Text = myds.Tables("SubProdDetail").Rows(i).Item("IsSallable")
                    dtInward.Cell(i + 1, 16).Text = myds.Tables("SubProdDetail").Rows(i).Item("SubBarcode")
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the parent-product boxes from the active product master row. IsFlexible decides
    ''' whether the total free quantity can be typed: "Y" after trimming and upper-casing enables
    ''' the box in white, and any other value disables it in ivory.
    ''' </summary>
    Private Sub GetProductDetail(ByVal ProdId As String)
        Dim myds As New DataSet
        Dim Sql As String
        Dim ex As Exception
        ' Resetting to 0 first means a product that is not found, or a failed query, still leaves
        ' the free quantity at 0.
        TxtTotalFreeQty.Text = 0
        Sql = "Select * From M_ProductMaster Where ProdId='" & Replace(ProdId, "'", "''") & "' and ActiveStatus='Y'"
        Try
            MyWs.RetrData(myds, "Product", Sql, DsnName, UserName, Passw)
            If myds.Tables("Product").Rows.Count > 0 Then
                txtProductName.Text = myds.Tables("Product").Rows(0).Item("ProductName")
                txtDp.Text = myds.Tables("Product").Rows(0).Item("Dp")
                txtMrp.Text = myds.Tables("Product").Rows(0).Item("Mrp")
                txtBv.Text = myds.Tables("Product").Rows(0).Item("Bv")
                If Trim(UCase(myds.Tables("Product").Rows(0).Item("IsFlexible"))) = "Y" Then
                    TxtTotalFreeQty.Enabled = True
                    TxtTotalFreeQty.BackColor = Color.White
                Else
                    TxtTotalFreeQty.Enabled = False
                    TxtTotalFreeQty.BackColor = Color.Ivory
                End If
            Else
                ' This message appears even on FillBatch's silent path. It is reached when active
                ' batches exist but the product itself is missing or inactive.
                MsgBox("Product Not Found!", MsgBoxStyle.Critical, "Please check!!!")
                txtProdId.SelectAll()
                txtProdId.Focus()
            End If
        Catch ex
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbOfferType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOfferType.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only OfferId 2 disables both date pickers. Any other selection enables them. This
            ' runs only on Enter, so loading an offer does not change the pickers.
            If cmbOfferType.SelectedValue = 2 Then
                dtpOfferFrom.Enabled = False
                dtpOfferTo.Enabled = False
            Else
                dtpOfferFrom.Enabled = True
                dtpOfferTo.Enabled = True
            End If

            ' Sending Tab moves focus to the next control, so Enter works like Tab here, as it
            ' does in cmbBatch_KeyDown.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub cmbBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBatch.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Writes the name into column 3, DP into column 6 and MRP into column 4 of the active dtInward
    ''' row. When the product is missing or inactive nothing is written and no message is shown, so
    ''' the row keeps its earlier values.
    ''' </summary>
    Private Sub GetProductInfo(ByVal ProdId As String)
        Dim myds As New DataSet
        Dim Sql As String
        Sql = "Select * from M_ProductMaster Where ProdId='" & Replace(ProdId, "'", "''") & "' and ActiveStatus='Y'"
        Try
            MyWs.RetrData(myds, "Product", Sql, DsnName, UserName, Passw)
            If myds.Tables("Product").Rows.Count > 0 Then
                dtInward.Cell(dtInward.ActiveCell.Row, 3).Text = myds.Tables("Product").Rows(0).Item("ProductName")
                dtInward.Cell(dtInward.ActiveCell.Row, 6).Text = myds.Tables("Product").Rows(0).Item("Dp")
                dtInward.Cell(dtInward.ActiveCell.Row, 4).Text = myds.Tables("Product").Rows(0).Item("Mrp")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
