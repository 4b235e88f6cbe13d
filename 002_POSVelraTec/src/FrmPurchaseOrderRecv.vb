' Lists pending purchase orders for the current session and loads the product lines of a selected
' order for receiving. On load it formats both grids, fills GridData through Load_Order, and fills
' the tax, invoice, transport and courier combos. Load_Order builds a WHERE clause from the party,
' supplier and date filters and writes one summary row per order. Load_OrderDetail reads the
' active GridData row and binds that order's lines to GridDetail only when its Sel. cell is "1".
' Flag_ is 0 while details load and 1 afterwards, and Reset_Form checks it before forcing the GST
' combo.
Partial Public Class FrmPurchaseOrderRecv
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub FrmPurchaseOrderRecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.AccessibleDescription = Me.Name & ":" & Me.Text
        ' Tag is a semicolon-delimited string: "TRN", the table name, then the value and display
        ' fields joined by a comma.
        Me.Tag = "TRN;" & Sv_TblNm & ";" & Sv_ValFld & "," & Sv_DisFld
        ' AccessibleName holds a lookup spec in the form table;condition;display field;number.
        ' Single quotes are doubled so typed text such as ab'c becomes ab''c and stays inside the
        ' SQL literal.
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & (Val(ModuleFun.GrpId_Supplr).ToString) & "' And PartyName Like '%" & Replace(Trim(TxtSupplierName.Text), "'", "''") & "%';PartyName;" & (0)
        StyleManager.Style = StyleType

        GridData.Width = ModuleFun.MDI_Width - 25
        GridDetail.Width = ModuleFun.MDI_Width - 25
        ' KeyPreview lets the form-level KeyPress and KeyDown handlers see keys before the focused
        ' control does, so their rules apply in every field.
        Me.KeyPreview = True

        Dim TmpLocid As String = ""
        If SoldByIsHO = True Then
            TmpLocid = ""
        Else
            TmpLocid = SoldByPartyCond
        End If
        ' ChkAllParty starts unchecked. Load_Order checks it again if the party name is empty, and
        ' formatting has to run before Load_Order writes cells.
        ChkAllParty.Checked = False
        Load_GridProperties(True)

        Call Load_Order()

        LblTotalBV.Text = "Total B.V."

        ' Only tax types whose Prefix starts with G are listed. The combo is disabled a few lines
        ' below.
        ModuleFun.Fill_FastConditionalCombo("M_TaxTypeMaster", "Prefix Like'G%'", CmbGST, "FullTaxType", "FullTaxType", "TaxValue", False, "ALL", "-- No Type Found --", False, False, True, False)

        Obj_Cls.Combo_InvoiceType(CmbInvoiceType, Me, "", False, False)

        CmbGST.Enabled = False
        TxtTaxPer.Enabled = False

        Obj_Cls.Combo_TaxTypeSummary(CmbTaxType, Me, False, False)

        ModuleFun.Fill_FastConditionalCombo("M_TaxBaseMaster", "IsFor='P'", CmbTaxBase, "", "TaxBase", "Prefix", False, "ALL", "-- No Base Found --", False, False, True, False)

        ModuleFun.Fill_FastConditionalCombo("M_LedgerMaster", "GroupId=" & (Val(ModuleFun.Grp_Tranport).ToString) & "", CmbTransport, "", "PartyName", "PartyCode", False, "ALL", "-- No Party Found --", False, False, True, False)

        ModuleFun.Sql = "Select CourierId,CourierName From M_CourierMaster Where ActiveStatus='Y'"
        ModuleFun.Fill_ConditionalCombo(ModuleFun.Sql, "CourierName", "CourierId", "CRT", CmbCourier, False, "ALL", "", "-- No Courier Found --", "", "", "")

        ' Setting the box true and then false raises CheckedChanged at least once, whatever its
        ' designer state, and leaves the date filter off.
        ChkDateWs.Checked = True
        ChkDateWs.Checked = False

        ' Flag_ is set last, so the GST adjustment in Reset_Form applies only once loading has
        ' finished.
        Flag_ = 1
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmPurchaseOrderRecv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Because KeyPreview is on, these characters are blocked in every control. They carry
        ' meaning in the SQL text and the semicolon-delimited specs built here, and they include
        ' the minus sign.
        If e.KeyChar = "'" Or e.KeyChar = "=" Or e.KeyChar = "-" Or _
        e.KeyChar = ";" Or e.KeyChar = "%" Or e.KeyChar = "\" Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmPurchaseOrderRecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is not marked handled, so the focused control still receives it after the Tab
            ' is queued.
            SendKeys.Send("{Tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            Dim Msg As MsgBoxResult = MsgBox("Are you sure, do you want to close window!", MsgBoxStyle.YesNo, "Sure!!!")
            If Msg = MsgBoxResult.Yes Then
                Me.Close()
            Else
                ' Choosing No keeps the form open and returns to the supplier box with its text
                ' selected, ready to retype.
                TxtSupplierName.SelectAll()
                TxtSupplierName.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Call Reset_Form()
        End If
    End Sub

    Private Sub Reset_Form(Optional ByVal Reset_TB_TT_TP As String = "DF")
        ' The default "DF" does a full reset. Any other code does a partial reset that keeps the
        ' filters and amounts.
        If Trim(UCase(Reset_TB_TT_TP)) = "DF" Then
            Dim Ctrl As Control
            ' Only TextBoxes placed directly in PnlAmount are zeroed; controls inside nested
            ' containers are not visited.
            For Each Ctrl In PnlAmount.Controls
                If TypeOf Ctrl Is TextBox Then
                    Ctrl.Text = "0"
                End If
            Next
            TxtLRNo.Text = ""
            TxtRemarks.Text = ""
            TxtTaxPer.Text = (0).ToString
            TxtRefNo.Text = ""
            CmbGST.SelectedValue = "0"
            DTPFrom.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
            DTPTo.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
            DTPLRDate.Value = Format(ModuleFun.ServerDate, "dd-MMM-yyyy")
            PnlImg.Visible = False
            ChkBxAll.Checked = True
            ChkAllParty.Checked = False
            TxtPartyName.Text = Trim(SoldBy_Name)
            TxtPartyCode.Text = Trim(SoldBy)
            ' Setting Rows to 1 drops every data row, and setting it to 2 adds back one empty row
            ' under the header.
            GridData.Rows = 1
            GridData.Rows = 2
            GridDetail.DataSource = Mstr_DS.Tables("Tbl_BlankTbl")

        Else
            ' GrRw is the summary row last opened by Load_OrderDetail. Its Sel. cell is reset to 0
            ' so that order appears unticked. Row 0 is the header, hence the guard.
            If GrRw > 0 Then
                GridData.Cell(GrRw, 1).Text = (0).ToString
            End If

            ' Traced by code: "TB" lands in the empty middle branch and changes nothing. "TT"
            ' reaches the last branch and clears tax percent and GST. "TP" matches no branch. Any
            ' other code resets the tax base to "P".
            If Trim(UCase(Reset_TB_TT_TP)) <> "TB" And Trim(UCase(Reset_TB_TT_TP)) <> "TT" And Trim(UCase(Reset_TB_TT_TP)) <> "TP" Then
                CmbTaxBase.SelectedValue = "P"

            ElseIf Trim(UCase(Reset_TB_TT_TP)) <> "TT" And Trim(UCase(Reset_TB_TT_TP)) <> "TP" Then

            ElseIf Trim(UCase(Reset_TB_TT_TP)) <> "TP" Then
                TxtTaxPer.Text = (0).ToString
                CmbGST.SelectedValue = "0"
            End If
            GridDetail.DataSource = Mstr_DS.Tables("Tbl_BlankTbl")
        End If

        ' For tax type E, GST is forced to 0 and locked, but only outside a detail load.
        If Flag_ = 1 Then
            If Trim(UCase(CmbTaxType.SelectedValue)) = "E" Then
                CmbGST.SelectedValue = "0"
                CmbGST.Enabled = False
            End If
        End If
        ' The label's Tag holds the prefix text; Load_Order appends "0 of N" to it.
        LblTRecords.Text = LblTRecords.Tag
    End Sub

    ''' <summary>
    ''' Passing False reformats only GridDetail, which Load_OrderDetail does after binding new data.
    ''' </summary>
    Private Sub Load_GridProperties(Optional ByVal Load_Summary_Grid As Boolean = True)
        Dim Sv_HdrTxt_Smry As String, Sv_DisFld_Smry As String, Sv_AlgnmntFlds_Smry As String
        Dim Sv_WidthFld_Smry As String, Sv_FormatFlds_Smry As String, Sv_DecFlds_Smry As String
        If Load_Summary_Grid = True Then
            ' Each spec is semicolon-delimited with one entry per column, and every list here has
            ' 11 entries. Column 1 is the Sel. column, whose text is 0 or 1.
            Sv_HdrTxt_Smry = "Sel.;OrderNo;OrderDate;Code;SupplierName;Delv.To;Name;Ord.Qty;Recvd.Qty;Rem.Qty;Amount"
            Sv_WidthFld_Smry = "30;150;80;50;120;80;120;80;80;80;90"
            Sv_AlgnmntFlds_Smry = "CKB;;;;;;;;;;"
            Sv_FormatFlds_Smry = "N;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y"
            Sv_DecFlds_Smry = ";;;;;;;;;;"
            ModuleFun.Set_GridFormatting(GridData, Sv_HdrTxt_Smry, Sv_AlgnmntFlds_Smry, Sv_WidthFld_Smry, Sv_FormatFlds_Smry, Sv_DecFlds_Smry, False, 2, False, "", "", "")
        End If

        Dim Sv_HdrTxt_Dtl As String, Sv_DisFld_Dtl As String, Sv_AlgnmntFlds_Dtl As String
        Dim Sv_WidthFld_Dtl As String, Sv_FormatFlds_Dtl As String, Sv_DecFlds_Dtl As String

        ' These 46 headers line up by position with the 46 columns selected in Load_OrderDetail.
        ' Adding a column means changing the query and all five lists together.
        Sv_HdrTxt_Dtl = "Sel.;ProdId;Product Name;" & Trim("Batch No") & ";" & "New Batch;" & "Barcode;" & Trim("Mfg.Date") & ";" & Trim("Exp.Date") & ";MRP;DP;" & Trim("Pur.Rate") & ";" & Trim("B.V.") & ";" & Trim("C.V.") & ";" & Trim("P.V.") & ";" & Trim("R.P.") & ";Qty;" & Trim("Recv.Qty") & ";" & Trim("Short Qty") & ";" & Trim("Dem.Qty") & ";" & Trim("Exp.Qty") & ";" & "Net Qty;Rem.Qty;" & "T.Disc(%);LotDisc.;" & Trim("Tax Base") & ";Tax Type;" & Trim("Amount") & ";" & Trim("SGST(%)") & ";TDiscAmt;" & Trim("SGST Amount") & ";" & Trim("Total Amount") & ";" & "Abat.(%);Abat.Value;" & "BType;IsKit;" & Trim("Prod Type") & ";" & Trim("Short Amt") & ";" & Trim("Demag Amt") & ";" & Trim("Exp.Amt") & ";" & Trim("Total Deduc.") & ";" & Trim("HSN Code") & ";" & Trim("UOM") & ";" & Trim("CGST(%)") & ";" & Trim("CGST Amount") & ";" & Trim("IGST(%)") & ";" & Trim("IGST Amount")
        ' Width 0 is given to C.V., R.P., LotDisc., Tax Base, Abat.(%), Abat.Value and BType.
        Sv_WidthFld_Dtl = "30;80;120;80;80;80;80;80;70;70;70;70;0;70;0;70;70;70;70;70;70;70;70;0;0;60;80;80;80;80;90;0;0;0;50;50;80;80;80;80;80;80;70;90;70;90"
        Sv_AlgnmntFlds_Dtl = "CKB;;;CMB;;;CLR;CLR;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
        Sv_FormatFlds_Dtl = "N;Y;Y;N;N;Y;N;N;N;N;N;N;N;N;N;Y;N;N;N;N;Y;Y;N;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y;Y"
        Sv_DecFlds_Dtl = ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
        ModuleFun.Set_GridFormatting(GridDetail, Sv_HdrTxt_Dtl, Sv_AlgnmntFlds_Dtl, Sv_WidthFld_Dtl, Sv_FormatFlds_Dtl, Sv_DecFlds_Dtl, False, 2, False, "", "", "")
    End Sub

    Private Sub Load_Order()
        Dim i As Integer, Rw As Integer
        Dim StrFilter As String = "", DT As New DataSet
        Dim SqlStr As Object = ""
        Dim PartyCond As String = ""
        ' The reset is overwritten on each row, so afterwards it holds the last written order's
        ' state code (the oldest, given the descending sort), or 0 when no orders match.
        SupplierStateCode = 0
        If Me.TxtPartyName.Text = "" Then ChkAllParty.Checked = True
        If Me.TxtSupplierName.Text = "" Then ChkBxAll.Checked = True
        ' An empty party name falls back to the selling party's name and code before the filter is
        ' built.
        If UCase(Me.TxtPartyName.Text) = "" Then
            Me.TxtPartyName.Text = Trim(SoldBy_Name)
            Me.TxtPartyCode.Text = Trim(SoldBy)
        End If
        ' The party filter is dropped only when the name is "ALL" and SoldByIsHO is true.
        ' Otherwise results are limited to TxtPartyCode.
        If Not (Me.TxtPartyName.Text = "ALL" And SoldByIsHO = True) Then
            PartyCond = PartyCond & " AND a.PartyCode='" & Replace(Me.TxtPartyCode.Text, "'", "''") & "'"
        End If
        ' The supplier filter uses TxtSuppCode, which TxtSupplierName_LostFocus clears whenever
        ' the name is emptied.
        If Not (Me.TxtSupplierName.Text = "ALL" Or Me.TxtSupplierName.Text = "") Then
            PartyCond = PartyCond & " AND SuppCode='" & Replace(Me.TxtSuppCode.Text, "'", "''") & "'"
        End If
        ' Both ends of the range are inclusive and passed as dd-MMM-yyyy text.
        If ChkDateWs.Checked = True Then
            PartyCond = PartyCond & " AND OrderDate>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' AND OrderDate<='" & Format(DTPTo.Value, "dd-MMM-yyyy") & "' "
        End If
        ' The LEFT JOIN keeps orders whose supplier has no ledger row, and their StateCode becomes
        ' 0. Only active, pending ('P') orders of the current FSessId are returned.
        SqlStr = "Select a.*,IsNull(b.StateCode,0) as StateCode " & _
                 "From TrnPurchaseOrderMain as a " & _
                 "LEFT JOIN M_LedgerMaster as b " & _
                 "ON a.SuppCode=b.PartyCode " & _
                 "WHERE a.ActiveStatus='Y' AND a.Status='P' And a.FSessId='" & Val(FSessId) & "' " & PartyCond & _
                 " Order By OrderDate Desc"

        If DT.Tables.Contains("TrnOrderMain") Then DT.Tables("TrnOrderMain").Clear()
        ModuleFun.MyWs.RetrData(DT, "TrnOrderMain", SqlStr, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)

        If DT.Tables("TrnOrderMain").Rows.Count > 0 Then
            Rw = 1
            For i = 0 To DT.Tables("TrnOrderMain").Rows.Count - 1
                ' Rows is the header plus one per order, so Rw runs from 1 to the count.
                GridData.Rows = DT.Tables("TrnOrderMain").Rows.Count + 1
                GridData.Cell(Rw, 1).Text = (0).ToString
                GridData.Cell(Rw, 2).Text = DT.Tables("TrnOrderMain").Rows(i)("OrderNo")
                GridData.Cell(Rw, 3).Text = Format(DT.Tables("TrnOrderMain").Rows(i)("OrderDate"), "dd-MMM-yyyy")
                GridData.Cell(Rw, 4).Text = DT.Tables("TrnOrderMain").Rows(i)("SuppCode")
                SupplierStateCode = DT.Tables("TrnOrderMain").Rows(i)("StateCode")
                GridData.Cell(Rw, 5).Text = DT.Tables("TrnOrderMain").Rows(i)("SuppName")
                GridData.Cell(Rw, 6).Text = DT.Tables("TrnOrderMain").Rows(i)("PartyCode")
                GridData.Cell(Rw, 7).Text = DT.Tables("TrnOrderMain").Rows(i)("PartyName")
                GridData.Cell(Rw, 8).Text = DT.Tables("TrnOrderMain").Rows(i)("TotalOrdQty")
                GridData.Cell(Rw, 9).Text = DT.Tables("TrnOrderMain").Rows(i)("TotalDispQty")
                GridData.Cell(Rw, 10).Text = DT.Tables("TrnOrderMain").Rows(i)("TotalRemQty")
                GridData.Cell(Rw, 11).Text = DT.Tables("TrnOrderMain").Rows(i)("TotalAmount")
                ' Columns 2 and onward are locked, leaving only the Sel. cell editable.
                For j As Integer = 2 To GridData.Cols - 1
                    GridData.Cell(Rw, j).Locked = True

                Next
                Rw += 1
                If Rw = GridData.Rows Then Exit For
            Next
            ' For example, 5 orders give Rows = 6, and the label ends in "0 of 5".
            LblTRecords.Text = LblTRecords.Tag & "0 of " & GridData.Rows - 1
        Else
            Call Clear_GridRows(GridData, 1, False)
        End If
    End Sub

    Private Sub Load_OrderDetail()
        ' Flag_ stays 0 until the end, so a Reset_Form call during binding skips its GST
        ' adjustment.
        Flag_ = 0
        IsCalled_Already = False
        Dim i As Integer, Rw As Integer
        Dim StrFilter As String = "", DT As New DataSet
        Dim SqlStr As String = "", PartyCond As String = ""

        ' GrRw is saved so Reset_Form can later untick this same summary row.
        GrRw = GridData.ActiveCell.Row
        ' A default tax type guarantees a non-null value to embed in the query below.
        If CmbTaxType.SelectedValue Is Nothing Then CmbTaxType.SelectedIndex = 0
        If GridData.Cell(GrRw, 1).Text = "1" Then
            ' Columns the user fills in come back as blanks or '0'. Qty is the remaining quantity
            ' when it is positive: ordered 10 with 4 remaining gives 4, and 0 remaining gives 10.
            SqlStr = "Select 0 as Zero,a.ProdId,a.ProductName,'' as BatchNo,'' as New_BatchNo,'' as Barcode,Replace(Convert(Varchar,a.MfgDate,106),' ','-')  as Mfg_Date,"
            SqlStr = SqlStr & " Replace(Convert(Varchar,a.ExpDate,106),' ','-')  as ExpDate,a.MRP,a.DP,a.PRate,'0' as BV,'0' as CV,'0' as PV,'0' as RP,Case When a.RemQty>0 Then a.RemQty Else a.Qty End As Qty,'0' as Recv_Qty,'0' as Short_Qty,'0' as Dem_Qty,'0' as Exp_Qty,'0' as Net_Qty,'0' as Rem_Qty,'0' as TDisc,'0' as Lot_Disc,"
            ' The current tax base and tax type selections are copied into every line as
            ' constants.
            SqlStr = SqlStr & " '" & Trim(UCase(CmbTaxBase.SelectedValue)) & "' as Tax_Base,'" & Trim(UCase(CmbTaxType.SelectedValue)) & "' as Tax_Type,'0' as Amount,'0' as Tax_Per,'0' as TDiscAmt,'0' as Tax_Amount,'0' as Total_Amount,'0' as Abat_Per,"
            SqlStr = SqlStr & " '0' as Abat_Value,'E' as BType,'N' as IsKit,'P' as Prod_Type,'0' as ShortAmt,'0' as DemageAmt,'0' as ExpAmt,'0' as TotalDeduction,'' as HSNCode,'' as UOM,'0' as CGST,'0' as CGSTAmt,'0' as IGST,'0' as IGSTAmt"
            ' Detail and header rows must match on order number, party, OrderBy, session and
            ' status, with the header pending.
            SqlStr = SqlStr & " From TrnPurchaseOrderDetail as a,TrnPurchaseOrderMain as b Where a.OrderNo=b.OrderNo And a.PartyCode=b.PartyCode And a.OrderBy=b.OrderBy And a.FSessId=b.FSessId And a.Status=b.Status And b.Status='P' "
            ' The order is identified by the summary grid's OrderNo (cell 2) and delivery party
            ' code (cell 6).
            SqlStr = SqlStr & " And b.FSessId='" & Val(FSessId) & "' And b.OrderNo='" & Replace(GridData.Cell(GrRw, 2).Text, "'", "''") & "' And b.PartyCode='" & Replace(GridData.Cell(GrRw, 6).Text, "'", "''") & "' "
            If DT.Tables.Contains("TrnOrderDetail") Then DT.Tables("TrnOrderDetail").Clear()
            MyWs.RetrData(DT, "TrnOrderDetail", SqlStr, DsnName, UserName, Passw)
            GridDetail.DataSource = DT.Tables("TrnOrderDetail")
            Load_GridProperties(False)
            ' The last detail row, the trailing blank row of a bound grid, is locked against ticking.
            GridDetail.Rows = GridDetail.Rows + 1
            GridDetail.Cell(GridDetail.Rows - 1, 1).Locked = True
            If FrmMDINew.PnlSearching.Visible = True Then FrmMDINew.PnlSearching.Visible = False
            GridDetail.Focus()
            GridDetail.Cell(1, cl - 1).SetFocus()
        Else
            ' An unticked row shows the blank table instead of details.
            GridDetail.DataSource = Mstr_DS.Tables("Tbl_BlankTbl")
        End If
        Flag_ = 1
    End Sub

    Private Sub TxtSupplierName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSupplierName.KeyDown
        If (e.KeyCode = Keys.Down) Then
            ' Down arrow moves into the MDI form's lookup grid when it has rows. Otherwise focus
            ' stays on the supplier box.
            If FrmMDINew.GridData.Rows > 1 Then
                FrmMDINew.GridData.Focus()
                FrmMDINew.GridData.Cell(1, Grid_ActvShwngClm).SetFocus()
            Else
                sender.Focus()
            End If
        End If
    End Sub

    Private Sub TxtSupplierName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSupplierName.LostFocus
        ' An empty name clears the supplier code. Otherwise the party details are fetched by code,
        ' and Val turns the returned state code into "0" when it is not numeric.
        If Me.TxtSupplierName.Text = "" Then Me.TxtSuppCode.Text = "" Else Get_PartyDetail(Me.TxtSuppCode.Text) : Me.TxtSuppStateCode.Text = Val(Get_PartyDetail_StateCode).ToString
        ' Once a supplier code is known, the lookup spec is rebuilt with a trailing ";N" instead
        ' of the ";Y" used while typing.
        If Not (Me.TxtSuppCode.Text = "") Then Me.AccessibleName = "M_LedgerMaster;GroupId='" & (Val(ModuleFun.GrpId_Supplr).ToString) & "' And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & (0) & ";N"
        If Not (Me.TxtSuppCode.Text = "") Then FrmMDINew.Active_ModifyMode(True)
    End Sub

    Private Sub TxtSupplierName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSupplierName.TextChanged
        GrpId_TempActive = GrpId_Supplr
        ' Each keystroke rebuilds the lookup spec from the typed text and asks the MDI form to
        ' refresh its active-form details.
        Me.AccessibleName = "M_LedgerMaster;GroupId='" & (Val(GrpId_TempActive).ToString) & "' And PartyName Like '%" & Replace(Trim(sender.Text), "'", "''") & "%';PartyName;" & (GrpId_TempActive) & ";Y"
        FrmMDINew.Get_ActiveFormDtl(True, Nothing)
    End Sub
End Class
