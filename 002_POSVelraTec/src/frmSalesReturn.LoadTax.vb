' Works out the tax rate for one row of the sales return grid and writes it into column 9 of
' DtInward. Parties whose group id is 2 or more go through LoadMemTax, which queries the tax and
' product masters and picks either the STax or the VatTax rate by the product's tax type. Other
' parties outside group 1 are looked up in the cached master dataset. There, comparing the party's
' state with SoldByStateCode chooses between the CstTax and VatTax columns. LoadTax finishes by
' rewriting column 9 as a number, so the cell shows 0 when no rate was found or the lookup was
' skipped.
Imports System.Data.SqlClient
Imports POS_VelraTec.clsMain
Imports POS_VelraTec.ModuleFun
Imports POS_VelraTec.dbFun

Partial Public Class frmSalesReturn
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Returns True only on the cached-master path when a matching tax row exists. Every other path
    ''' leaves the default False, including the LoadMemTax path, whose own result is not used here.
    ''' </summary>
    Private Function LoadTax(ByVal ActvRw_ As Int32) As Boolean
        Dim StateCode, I, K As Int32
        Dim TotDs As New DataSet
        Dim TaxTbl, FltrTbl, CstTbl, SrtTbl As New DataTable
        Dim PurchaseFlag As String = "V"
        Dim VatTax As Double = 0.0
        Dim CstTax As Double = 0.0
        Dim TotDs_ As New DataSet

        ' When OfferFlagForm is 4 no lookup runs and VatTax stays 0, so the final line clears the
        ' rate cell to 0.
        If ModuleFun.OfferFlagForm <> 4 Then
            ModuleFun.Sql = " Select a.PartyCode,a.PartyName,b.CityCode,b.CityName,d.StateCode,d.StateName"
            ModuleFun.Sql = ModuleFun.Sql + " From M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as d"
            ModuleFun.Sql = ModuleFun.Sql + " Where a.StateCode = d.StateCode "
            ' Quotes in the party code are doubled so the value stays a single SQL string literal.
            ModuleFun.Sql = ModuleFun.Sql + " And a.CityCode=b.CityCode and a.PartyCode='" & Replace(ModuleFun.OfferPartyCode, "'", "''") & "' "
            Try
                ModuleFun.MyWs.RetrData(TotDs_, "Tax", ModuleFun.Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
            Catch ex As Exception
                ' A failed query only shows the message; execution continues into the group
                ' checks.
                MsgBox(ex.Message)
            End Try

            If ModuleFun.OfferGroupId <> 1 Then
                ' Group 1 skips every lookup and leaves the rate at 0. Groups 2 and above take the
                ' database path, so only lower ids, for example 0, reach the cached-master path
                ' below.
                If ModuleFun.OfferGroupId = 6 Or ModuleFun.OfferGroupId >= 2 Then
                    LoadMemTax(ActvRw_)
                    ' LoadMemTax writes the rate straight into column 9, so it is read back from
                    ' there; Val gives 0 for an empty or non-numeric cell.
                    VatTax = Val(Me.DtInward.Cell(ActvRw_, 9).Text)
                Else
                    'Trying For Customer '
                    TotDs.Clear()
                    TotDs.Merge(ModuleFun.Mstr_DS.Tables("M_LedgerMaster"))
                    TotDs.Merge(ModuleFun.Mstr_DS.Tables("M_TaxMaster"))
                    TaxTbl = TotDs.Tables("M_LedgerMaster").Clone
                    Dim TblRow As DataRow
                    ' If several ledger rows match, StateCode keeps the last one. If none match,
                    ' it stays 0 and the warning below is shown.
                    Dim PRows() As DataRow = TotDs.Tables("M_LedgerMaster").Select("PartyCode='" & ModuleFun.OfferPartyCode & "'")
                    For I = 0 To PRows.Length - 1
                        TblRow = PRows(I)
                        TaxTbl.ImportRow(TblRow)
                        StateCode = TblRow("StateCode")
                    Next

                    If Val(StateCode) = 0 Then
                        MsgBox("Party State Not Found!!!" & Chr(13) & Chr(10) & "Tax will not calculate.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Please Check!!!")
                    Else
                        If TotDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
                            '************* CST *************
                            If StateCode <> ModuleFun.SoldByStateCode Then
                                Try
                                    CstTbl = TotDs.Tables("M_TaxMaster").Clone
                                    Dim RowCst() As DataRow = TotDs.Tables("M_TaxMaster").Select("ProdCode='" & Trim(Me.DtInward.Cell(ActvRw_, ClmNoProdId_).Text) & "' and StateCode='" & ModuleFun.SoldByStateCode & "'")
                                    ' K starts at 1 as a not-found marker and drops to 0 once any
                                    ' tax row matches. If several rows match, the last row's
                                    ' CstTax wins.
                                    K = 1
                                    For Each RwCst As System.Data.DataRow In RowCst
                                        K = 0
                                        VatTax = RwCst("CstTax")
                                        PurchaseFlag = "C"
                                        Me.DtInward.Cell(ActvRw_, 9).Text = VatTax
                                    Next
                                    If K = 0 Then
                                        PurchaseFlag = "C"
                                        LoadTax = True
                                    Else
                                        PurchaseFlag = "C"
                                        LoadTax = False
                                    End If
                                Catch ex As Exception
                                    ' Any exception in this block, such as a DBNull CstTax that
                                    ' cannot convert to Double, is reported as CST unavailable and
                                    ' leaves the return value False.
                                    MsgBox("Cst Tax Not Available", MsgBoxStyle.Information, "Billing")
                                End Try
                            ElseIf StateCode = ModuleFun.SoldByStateCode Then '************** VAT ******************'
                                Try
                                    CstTbl = TotDs.Tables("M_TaxMaster").Clone()
                                    ' Same filter as the CST branch; the two branches differ only
                                    ' in reading VatTax instead of CstTax.
                                    Dim RowVat() As DataRow = TotDs.Tables("M_TaxMaster").Select("ProdCode='" & Trim(Me.DtInward.Cell(ActvRw_, ClmNoProdId_).Text) & "'and StateCode='" & ModuleFun.SoldByStateCode & "'")
                                    K = 1
                                    For Each RwVat As System.Data.DataRow In RowVat
                                        K = 0
                                        CstTax = 0
                                        VatTax = RwVat("VatTax")

                                        PurchaseFlag = "V"
                                        Me.DtInward.Cell(ActvRw_, 9).Text = VatTax
                                    Next
                                    If K = 0 Then
                                        PurchaseFlag = "V"
                                        LoadTax = True
                                    Else
                                        PurchaseFlag = "V"
                                        LoadTax = False
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                                End Try
                            Else
                                MsgBox("Product Tax Not Registered", MsgBoxStyle.OkOnly)
                                LoadTax = False
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Val turns the rate into a number before it is stored. On paths that found nothing,
        ' VatTax is 0 and overwrites whatever the cell held.
        Me.DtInward.Cell(ActvRw_, 9).Text = Val(VatTax)
    End Function

    ''' <summary>
    ''' Returns True and fills column 9 when the row's product has a tax master entry. Otherwise it
    ''' returns False and leaves the cell unchanged, so LoadTax reads back the earlier value.
    ''' </summary>
    Private Function LoadMemTax(ByVal ActvRw_ As Int32) As Boolean
        Dim VatTax, Atl As Double
        Dim VatDs As New DataSet
        Dim Sql As String
        Dim TaxTyp As String
        Dim Discount As Double
        Dim Det As New DataSet

        ' A null TaxType is treated as 'V'. The join means a product missing from either master
        ' yields no rows.
        Sql = "Select a.ProdCode,a.ProdName,a.VatTax,Case When b.TaxType is Null then 'V' else b.TaxType end as TaxType,a.STax,a.AValue from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId='" & Replace(Trim(DtInward.Cell(ActvRw_, ClmNoProdId_).Text), "'", "''") & "'"
        ' The retrieval is not wrapped in Try, so a failure propagates through LoadTax to its
        ' caller.
        ModuleFun.MyWs.RetrData(VatDs, "M_TaxMaster", Sql, ModuleFun.DsnName, ModuleFun.UserName, ModuleFun.Passw)
        If VatDs.Tables("M_TaxMaster").Rows.Count > 0 Then
            TaxTyp = VatDs.Tables("M_TaxMaster").Rows(0).Item("TaxType")
            Atl = VatDs.Tables("M_TaxMaster").Rows(0).Item("AValue")
            If TaxTyp = "S" Then
                Discount = Val(VatDs.Tables("M_TaxMaster").Rows(0).Item("STax"))
                TaxTyp = "S"
                ' Example: AValue 40 and STax 10 give (100 - 40) * 10 / 100 = 6.
                Atl = 100 - Atl
                Atl = Atl * Discount / 100
                LoadMemTax = True

                ' The grid receives the STax rate itself; the adjusted amount in Atl stays local
                ' to this method.
                Me.DtInward.Cell(ActvRw_, 9).Text = Discount
                VatTax = Atl
            Else
                VatTax = CDbl(VatDs.Tables("M_TaxMaster").Rows(0).Item("VatTax"))
                TaxTyp = "V"
                LoadMemTax = True

                Me.DtInward.Cell(ActvRw_, 9).Text = VatTax
            End If
        Else
            MsgBox("VAT Not Registered", MsgBoxStyle.Information, "Billing")
            Return False
        End If

    End Function

End Class
