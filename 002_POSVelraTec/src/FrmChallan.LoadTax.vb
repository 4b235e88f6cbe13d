' Works out the tax rate for one challan grid row, reading the product code from column 1 and
' writing the rate into column 8. LoadTax chooses a route from the shared ModuleFun offer flag and
' user group. For group 2 and above it hands off to LoadMemTax, which queries tax and product
' masters through the web service for the sold-by state. For other groups except 1, it compares
' the party's state from the cached ledger master with SoldByStateCode and takes CstTax or VatTax
' from the cached tax master. A True result means a rate row was found.
Partial Public Class FrmChallan
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Function LoadTax(ByVal Rw As Integer) As Boolean
        '******************************************************
        'ReWrite Function For Multiple State VAT/CST
        '******************************************************
        Dim ReTaxType As Boolean
        ' VTax carries the rate that is finally written to column 8. It stays 0 on every path that
        ' does not assign it.
        Dim ProdTax, VTax, CTax, AddTax As Double
        Dim DtL, DtT As DataTable
        Dim DtBet, DT_Tax As DataTable
        Dim NewDs, TaxDs As New DataSet
        Dim MstrDs As New DataSet
        Dim tStr As String = ""
        Dim ProdStateCode As Integer
        Dim TaxType As String
        Dim TaxCnt As Integer

        TaxType = "V"
        '**************************************************************
        'Product State And Sold By Party State Match ?
        '**************************************************************
        '*********************************************************************************************************
        'Added Code For Wastage Offer Type During Batch Selection Party/Sale Code Not Matched
        If ModuleFun.OfferFlagForm = 4 Then
            'Skip This portion Code. Party/Sale Not Apply In Wastage Offer
        Else
            DtT = New DataTable
            DtBet = New DataTable
            DT_Tax = New DataTable

            ' Looks up the party's city and state by joining the ledger, city and state masters.
            ' Quotes in the party code are doubled so the code stays inside the SQL literal.
            ModuleFun.Sql = " Select a.PartyCode,a.PartyName,b.CityCode,b.CityName,d.StateCode,d.StateName"
            ModuleFun.Sql &= " From M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as d"
            ModuleFun.Sql &= " Where a.StateCode = d.StateCode "
            ModuleFun.Sql &= " And a.CityCode=b.CityCode and a.PartyCode='" & Replace(ModuleFun.OfferPartyCode, "'", "''") & "' "
            Try
                ModuleFun.MyWs.RetrData(TaxDs, "Tax", ModuleFun.Sql, ModuleFun.DsnName, _
                ModuleFun.UserName, ModuleFun.Passw)
            Catch ex As Exception
                ' A retrieval failure only shows its message, and execution carries on with the
                ' rest of the method.
                MsgBox(ex.Message)
            End Try

            ' Group 1 leaves the row's tax untouched here, apart from the final write of 0 at the
            ' end of the method.
            If ModuleFun.OfferGroupId = 1 Then
                '********************************************************
                'Sales Co-Ordinator
                '********************************************************
                'Asper Change Item Wise Tax Not Calculate in Cmb Selected Index Changed Event
                'Skip This Portion If Group Sales Co-Ordinator.
            Else
                '*****************************************************************************
                'Added Code Condition If Group Changed And Group Other Than Sales Coordinator
                '*****************************************************************************
                If ModuleFun.OfferGroupId = 6 Or ModuleFun.OfferGroupId >= 2 Then
                    ' LoadMemTax has already written the rate into column 8, so reading it back
                    ' keeps the final write consistent. When LoadMemTax fails, VTax stays 0.
                    If LoadMemTax(Rw) Then VTax = Val(GridData.Cell(Rw, 8).Text)
                Else
                    '******************************************************************************
                    MstrDs.Clear()
                    ' Merging copies the cached ledger and tax master tables into a local DataSet,
                    ' which is cleared first so that no rows remain from an earlier call.
                    MstrDs.Merge(ModuleFun.Mstr_DS.Tables("M_LedgerMaster"))
                    MstrDs.Merge(ModuleFun.Mstr_DS.Tables("M_TaxMaster"))

                    DtL = New DataTable
                    ' Clone copies only the schema, so DtL starts empty and receives just the rows
                    ' imported below.
                    DtL = MstrDs.Tables("M_LedgerMaster").Clone
                    Dim DRow As DataRow
                    For Each DRow In MstrDs.Tables("M_LedgerMaster").Select("PartyCode='" & Replace(ModuleFun.OfferPartyCode, "'", "''") & "'")
                        DtL.ImportRow(DRow)
                        ' When several ledger rows match, the state of the last one wins. When
                        ' none match, ProdStateCode stays 0 and the check below stops the
                        ' calculation.
                        ProdStateCode = DRow("StateCode")
                    Next

                    '***************************************************
                    'Added Check
                    '***************************************************
                    If Val(ProdStateCode) = 0 Then
                        MsgBox("Party State Not Found!!!" & vbNewLine & "Tax will not calculate.", MsgBoxStyle.Critical, "Please Check!!!")
                    Else
                        ' This counts rows in the whole ledger table, not in DtL, so it only fails
                        ' when the cached ledger is empty.
                        If MstrDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
                            ' The party's state differs from the sold-by state, so the inter-state
                            ' CST rate is used.
                            If ProdStateCode <> ModuleFun.SoldByStateCode Then
                                '*****************************************************
                                'BillTo State <> SoldBy State Then Take CST
                                '*****************************************************

                                Try
                                    DtT = MstrDs.Tables("M_TaxMaster").Clone
                                    Dim SelRow As DataRow
                                    ' TaxCnt acts as a not-found marker. It starts at 1 and drops
                                    ' to 0 as soon as any tax row matches.
                                    TaxCnt = 1
                                    ' Matches the product's rows for the sold-by state. If more
                                    ' than one row matches, the last row's CstTax is the one kept.
                                    For Each SelRow In MstrDs.Tables("M_TaxMaster").Select("ProdCode='" & Trim(GridData.Cell(Rw, 1).Text) & "' and StateCode='" & ModuleFun.SoldByStateCode & "'")
                                        TaxCnt = 0
                                        VTax = SelRow("CstTax")
                                        TaxType = "C"
                                        GridData.Cell(Rw, 8).Text = VTax
                                    Next
                                    If TaxCnt = 0 Then
                                        '******************
                                        'CST Available
                                        '******************
                                        TaxType = "C"
                                        LoadTax = True

                                    Else
                                        '*********************************
                                        'Not Available Try Default Method
                                        '*********************************
                                        TaxType = "C"
                                        LoadTax = False
                                    End If
                                Catch ex As Exception
                                    ' Any exception here, such as a null CstTax, is reported as
                                    ' CST being unavailable.
                                    MsgBox("Cst Tax Not Available", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Billing")
                                End Try

                            ElseIf ProdStateCode = ModuleFun.SoldByStateCode Then
                                '*****************************************************
                                'BillTo State = SoldBy State Then Take VAT
                                '*****************************************************
                                Try
                                    DtT = MstrDs.Tables("M_TaxMaster").Clone
                                    Dim SelRow As DataRow
                                    TaxCnt = 1
                                    For Each SelRow In MstrDs.Tables("M_TaxMaster").Select("ProdCode='" & Trim(GridData.Cell(Rw, 1).Text) & "'and StateCode='" & ModuleFun.SoldByStateCode & "'")
                                        TaxCnt = 0
                                        AddTax = 0
                                        VTax = SelRow("VatTax")
                                        TaxType = "V"
                                        GridData.Cell(Rw, 8).Text = VTax
                                    Next

                                    If TaxCnt = 0 Then
                                        '**********************
                                        'VAT Available
                                        '**********************
                                        TaxType = "V"
                                        LoadTax = True
                                    Else
                                        '**********************
                                        'Not Available
                                        '**********************
                                        TaxType = "V"
                                        LoadTax = False
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            Else
                                '********************
                                'No Case Define
                                '********************
                                MsgBox("Product Tax Not Registered")
                                LoadTax = False
                            End If

                        Else
                            '****************************************************
                            'If After Comparison or BillTo Is Not Define Then
                            'Skip Tax Calculation In This Case
                            '****************************************************
                        End If
                    End If
                End If

            End If
        End If

        ' Every path ends here, so column 8 always holds the numeric VTax value. That value is 0
        ' whenever no rate was found or the lookups were skipped.
        GridData.Cell(Rw, 8).Text = Val(VTax)
    End Function

    ''' <summary>
    ''' Fetches the product's tax row for the sold-by state together with its tax type. It returns
    ''' True and sets column 8 only when a row exists.
    ''' </summary>
    Private Function LoadMemTax(ByVal Rw As Integer) As Boolean
        '*****************************************
        'Apply VAT or SGST In OutPut Prerequisite
        '*****************************************
        Dim VTax As Double
        Dim Tds As New DataSet, Stax, NetTax As Double
        Dim Where As String
        Dim Tds1 As New DataSet, TaxType As String
        ' CASE turns a null product TaxType into V, so any product without a type is treated as
        ' VAT.
        Where = "Select a.ProdCode,a.ProdName,a.VatTax,Case When b.TaxType is Null then 'V' else b.TaxType end as TaxType,a.STax,a.AValue from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim(GridData.Cell(Rw, 1).Text), "'", "''") & "' and a.StateCode='" & ModuleFun.SoldByStateCode & "' "
        ModuleFun.MyWs.RetrData(Tds, "M_TaxMaster", Where, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
        If Tds.Tables("M_TaxMaster").Rows.Count > 0 Then

            ' Only the first returned row is read, even if the join yields more than one.
            TaxType = Tds.Tables("M_TaxMaster").Rows(0).Item("TaxType")

            ' AValue is read for every row but is only used in the S branch.
            Stax = Tds.Tables("M_TaxMaster").Rows(0).Item("AValue")
            If TaxType = "S" Then
                VTax = Val(Tds.Tables("M_TaxMaster").Rows(0).Item("STax"))
                TaxType = "S"
                ' Works out the share of STax left after removing the AValue percentage. For
                ' example, AValue 40 and STax 5 give (100 - 40) * 5 / 100 = 3.
                Stax = 100 - Stax
                Stax = (Stax * VTax / 100)
                LoadMemTax = True
                ' The grid receives the full STax rate (5 in the example above), not the reduced
                ' share.
                GridData.Cell(Rw, 8).Text = VTax
                VTax = Stax
            Else
                VTax = Tds.Tables("M_TaxMaster").Rows(0).Item("VatTax")
                TaxType = "V"
                LoadMemTax = True
                GridData.Cell(Rw, 8).Text = VTax
            End If
        Else
            ' With no tax row, column 8 is left as it was and the caller's VTax stays 0.
            MsgBox("VAT Not Registered", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Billing")
            LoadMemTax = False
        End If
    End Function

    Private Sub CmbGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroup.SelectedIndexChanged

    End Sub

End Class
