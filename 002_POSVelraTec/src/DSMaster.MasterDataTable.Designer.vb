Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MasterDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnPassDesc As Global.System.Data.DataColumn
        
        Private columnGrpName As Global.System.Data.DataColumn
        
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnParentParty As Global.System.Data.DataColumn
        
        Private columnPartyName As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnTehsil As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnPhoneNo As Global.System.Data.DataColumn
        
        Private columnMobileNo As Global.System.Data.DataColumn
        
        Private columnFaxNo As Global.System.Data.DataColumn
        
        Private columnPanNo As Global.System.Data.DataColumn
        
        Private columnTinNo As Global.System.Data.DataColumn
        
        Private columnCSTNo As Global.System.Data.DataColumn
        
        Private columnSTaxNo As Global.System.Data.DataColumn
        
        Private columnEmailAdd As Global.System.Data.DataColumn
        
        Private columnBankName As Global.System.Data.DataColumn
        
        Private columnbankAccNo As Global.System.Data.DataColumn
        
        Private columnContactPerson As Global.System.Data.DataColumn
        
        Private columnOnWeb As Global.System.Data.DataColumn
        
        Private columnAccNo As Global.System.Data.DataColumn
        
        Private columnIFSCCode As Global.System.Data.DataColumn
        
        Private columnClm1 As Global.System.Data.DataColumn
        
        Private columnClm2 As Global.System.Data.DataColumn
        
        Private columnClm3 As Global.System.Data.DataColumn
        
        Private columnClm4 As Global.System.Data.DataColumn
        
        Private columnClm5 As Global.System.Data.DataColumn
        
        Private columnClm6 As Global.System.Data.DataColumn
        
        Private columnClm7 As Global.System.Data.DataColumn
        
        Private columnClm8 As Global.System.Data.DataColumn
        
        Private columnClm9 As Global.System.Data.DataColumn
        
        Public Event MasterRowChanging As MasterRowChangeEventHandler
        
        Public Event MasterRowChanged As MasterRowChangeEventHandler
        
        Public Event MasterRowDeleting As MasterRowChangeEventHandler
        
        Public Event MasterRowDeleted As MasterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Master"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PassDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GrpNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrpName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentPartyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentParty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TehsilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTehsil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobileNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobileNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaxNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PanNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPanNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TinNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTinNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STaxNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTaxNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailAddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmailAdd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property bankAccNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbankAccNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPersonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactPerson
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OnWebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnWeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IFSCCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIFSCCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clm9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClm9
            End Get
        End Property
    End Class
    
    Partial Public Class DailyStockDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DailyStock"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OpenStockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpenStock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StockDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStockDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Stock_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStock_Date
            End Get
        End Property
    End Class
    
    Partial Public Class PrintLableDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSNo = MyBase.Columns("SNo")
            Me.columnSNo1 = MyBase.Columns("SNo1")
            Me.columnSNo2 = MyBase.Columns("SNo2")
            Me.columnSNo3 = MyBase.Columns("SNo3")
            Me.columnSNo4 = MyBase.Columns("SNo4")
            Me.columnSNo5 = MyBase.Columns("SNo5")
            Me.columnSNo6 = MyBase.Columns("SNo6")
            Me.columnSNo7 = MyBase.Columns("SNo7")
            Me.columnIDNo = MyBase.Columns("IDNo")
            Me.columnIDNo1 = MyBase.Columns("IDNo1")
            Me.columnIDNo2 = MyBase.Columns("IDNo2")
            Me.columnIDNo3 = MyBase.Columns("IDNo3")
            Me.columnIDNo4 = MyBase.Columns("IDNo4")
            Me.columnIDNo5 = MyBase.Columns("IDNo5")
            Me.columnIDNo6 = MyBase.Columns("IDNo6")
            Me.columnIDNo7 = MyBase.Columns("IDNo7")
            Me.columnMemName = MyBase.Columns("MemName")
            Me.columnMemName1 = MyBase.Columns("MemName1")
            Me.columnMemName2 = MyBase.Columns("MemName2")
            Me.columnMemName3 = MyBase.Columns("MemName3")
            Me.columnMemName4 = MyBase.Columns("MemName4")
            Me.columnMemName5 = MyBase.Columns("MemName5")
            Me.columnMemName6 = MyBase.Columns("MemName6")
            Me.columnMemName7 = MyBase.Columns("MemName7")
            Me.columnAdd = MyBase.Columns("Add")
            Me.columnAdd1 = MyBase.Columns("Add1")
            Me.columnAdd2 = MyBase.Columns("Add2")
            Me.columnAdd3 = MyBase.Columns("Add3")
            Me.columnAdd4 = MyBase.Columns("Add4")
            Me.columnAdd5 = MyBase.Columns("Add5")
            Me.columnAdd6 = MyBase.Columns("Add6")
            Me.columnAdd7 = MyBase.Columns("Add7")
            Me.columnAddr = MyBase.Columns("Addr")
            Me.columnAddr1 = MyBase.Columns("Addr1")
            Me.columnAddr2 = MyBase.Columns("Addr2")
            Me.columnAddr3 = MyBase.Columns("Addr3")
            Me.columnAddr4 = MyBase.Columns("Addr4")
            Me.columnAddr5 = MyBase.Columns("Addr5")
            Me.columnAddr6 = MyBase.Columns("Addr6")
            Me.columnAddr7 = MyBase.Columns("Addr7")
            Me.columnCity = MyBase.Columns("City")
            Me.columnCity1 = MyBase.Columns("City1")
            Me.columnCity2 = MyBase.Columns("City2")
            Me.columnCity3 = MyBase.Columns("City3")
            Me.columnCity4 = MyBase.Columns("City4")
            Me.columnCity5 = MyBase.Columns("City5")
            Me.columnCity6 = MyBase.Columns("City6")
            Me.columnCity7 = MyBase.Columns("City7")
            Me.columnState = MyBase.Columns("State")
            Me.columnState1 = MyBase.Columns("State1")
            Me.columnState2 = MyBase.Columns("State2")
            Me.columnState3 = MyBase.Columns("State3")
            Me.columnState4 = MyBase.Columns("State4")
            Me.columnState5 = MyBase.Columns("State5")
            Me.columnState6 = MyBase.Columns("State6")
            Me.columnState7 = MyBase.Columns("State7")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnPinCode1 = MyBase.Columns("PinCode1")
            Me.columnPinCode2 = MyBase.Columns("PinCode2")
            Me.columnPinCode3 = MyBase.Columns("PinCode3")
            Me.columnPinCode4 = MyBase.Columns("PinCode4")
            Me.columnPinCode5 = MyBase.Columns("PinCode5")
            Me.columnPinCode6 = MyBase.Columns("PinCode6")
            Me.columnPinCode7 = MyBase.Columns("PinCode7")
            Me.columnDistrict = MyBase.Columns("District")
            Me.columnDistrict1 = MyBase.Columns("District1")
            Me.columnDistrict2 = MyBase.Columns("District2")
            Me.columnDistrict3 = MyBase.Columns("District3")
            Me.columnDistrict4 = MyBase.Columns("District4")
            Me.columnDistrict5 = MyBase.Columns("District5")
            Me.columnDistrict6 = MyBase.Columns("District6")
            Me.columnDistrict7 = MyBase.Columns("District7")
            Me.columnCourier = MyBase.Columns("Courier")
            Me.columnCourier1 = MyBase.Columns("Courier1")
            Me.columnCourier2 = MyBase.Columns("Courier2")
            Me.columnCourier3 = MyBase.Columns("Courier3")
            Me.columnCourier4 = MyBase.Columns("Courier4")
            Me.columnCourier5 = MyBase.Columns("Courier5")
            Me.columnCourier6 = MyBase.Columns("Courier6")
            Me.columnCourier7 = MyBase.Columns("Courier7")
            Me.columnContactNo = MyBase.Columns("ContactNo")
            Me.columnContactNo1 = MyBase.Columns("ContactNo1")
            Me.columnContactNo2 = MyBase.Columns("ContactNo2")
            Me.columnContactNo3 = MyBase.Columns("ContactNo3")
            Me.columnContactNo4 = MyBase.Columns("ContactNo4")
            Me.columnContactNo5 = MyBase.Columns("ContactNo5")
            Me.columnContactNo6 = MyBase.Columns("ContactNo6")
            Me.columnContactNo7 = MyBase.Columns("ContactNo7")
            Me.columnOrderNo = MyBase.Columns("OrderNo")
            Me.columnOrderNo1 = MyBase.Columns("OrderNo1")
            Me.columnOrderNo2 = MyBase.Columns("OrderNo2")
            Me.columnOrderNo3 = MyBase.Columns("OrderNo3")
            Me.columnOrderNo4 = MyBase.Columns("OrderNo4")
            Me.columnOrderNo5 = MyBase.Columns("OrderNo5")
            Me.columnOrderNo6 = MyBase.Columns("OrderNo6")
            Me.columnOrderNo7 = MyBase.Columns("OrderNo7")
            Me.columnBillNo = MyBase.Columns("BillNo")
            Me.columnBillNo1 = MyBase.Columns("BillNo1")
            Me.columnBillNo2 = MyBase.Columns("BillNo2")
            Me.columnBillNo3 = MyBase.Columns("BillNo3")
            Me.columnBillNo4 = MyBase.Columns("BillNo4")
            Me.columnBillNo5 = MyBase.Columns("BillNo5")
            Me.columnBillNo6 = MyBase.Columns("BillNo6")
            Me.columnBillNo7 = MyBase.Columns("BillNo7")
            Me.columnOrderDate = MyBase.Columns("OrderDate")
            Me.columnOrderDate1 = MyBase.Columns("OrderDate1")
            Me.columnOrderDate2 = MyBase.Columns("OrderDate2")
            Me.columnOrderDate3 = MyBase.Columns("OrderDate3")
            Me.columnOrderDate4 = MyBase.Columns("OrderDate4")
            Me.columnOrderDate5 = MyBase.Columns("OrderDate5")
            Me.columnOrderDate6 = MyBase.Columns("OrderDate6")
            Me.columnOrderDate7 = MyBase.Columns("OrderDate7")
            Me.columnBillDate = MyBase.Columns("BillDate")
            Me.columnBillDate1 = MyBase.Columns("BillDate1")
            Me.columnBillDate2 = MyBase.Columns("BillDate2")
            Me.columnBillDate3 = MyBase.Columns("BillDate3")
            Me.columnBillDate4 = MyBase.Columns("BillDate4")
            Me.columnBillDate5 = MyBase.Columns("BillDate5")
            Me.columnBillDate6 = MyBase.Columns("BillDate6")
            Me.columnBillDate7 = MyBase.Columns("BillDate7")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnRemarks1 = MyBase.Columns("Remarks1")
            Me.columnRemarks2 = MyBase.Columns("Remarks2")
            Me.columnRemarks3 = MyBase.Columns("Remarks3")
            Me.columnRemarks4 = MyBase.Columns("Remarks4")
            Me.columnRemarks5 = MyBase.Columns("Remarks5")
            Me.columnRemarks6 = MyBase.Columns("Remarks6")
            Me.columnRemarks7 = MyBase.Columns("Remarks7")
            Me.columnNarration = MyBase.Columns("Narration")
            Me.columnNarration1 = MyBase.Columns("Narration1")
            Me.columnNarration2 = MyBase.Columns("Narration2")
            Me.columnNarration3 = MyBase.Columns("Narration3")
            Me.columnNarration4 = MyBase.Columns("Narration4")
            Me.columnNarration5 = MyBase.Columns("Narration5")
            Me.columnNarration6 = MyBase.Columns("Narration6")
            Me.columnNarration7 = MyBase.Columns("Narration7")
            Me.columnVal = MyBase.Columns("Val")
            Me.columnVal1 = MyBase.Columns("Val1")
            Me.columnVal2 = MyBase.Columns("Val2")
            Me.columnVal3 = MyBase.Columns("Val3")
            Me.columnVal4 = MyBase.Columns("Val4")
            Me.columnVal5 = MyBase.Columns("Val5")
            Me.columnVal6 = MyBase.Columns("Val6")
            Me.columnVal7 = MyBase.Columns("Val7")
            Me.columnStr = MyBase.Columns("Str")
            Me.columnStr1 = MyBase.Columns("Str1")
            Me.columnStr2 = MyBase.Columns("Str2")
            Me.columnStr3 = MyBase.Columns("Str3")
            Me.columnStr4 = MyBase.Columns("Str4")
            Me.columnStr5 = MyBase.Columns("Str5")
            Me.columnStr6 = MyBase.Columns("Str6")
            Me.columnStr7 = MyBase.Columns("Str7")
            Me.columnDt = MyBase.Columns("Dt")
            Me.columnDt1 = MyBase.Columns("Dt1")
            Me.columnDt2 = MyBase.Columns("Dt2")
            Me.columnDt3 = MyBase.Columns("Dt3")
            Me.columnDt4 = MyBase.Columns("Dt4")
            Me.columnDt5 = MyBase.Columns("Dt5")
            Me.columnDt6 = MyBase.Columns("Dt6")
            Me.columnDt7 = MyBase.Columns("Dt7")
            Me.columnGrp = MyBase.Columns("Grp")
            Me.columnGrp1 = MyBase.Columns("Grp1")
            Me.columnGrp2 = MyBase.Columns("Grp2")
            Me.columnGrp3 = MyBase.Columns("Grp3")
            Me.columnGrp4 = MyBase.Columns("Grp4")
            Me.columnGrp5 = MyBase.Columns("Grp5")
            Me.columnGrp6 = MyBase.Columns("Grp6")
            Me.columnGrp7 = MyBase.Columns("Grp7")
            Me.columnSerNo = MyBase.Columns("SerNo")
            Me.columnStateWidDist = MyBase.Columns("StateWidDist")
            Me.columnStateWidDist1 = MyBase.Columns("StateWidDist1")
            Me.columnStateWidDist2 = MyBase.Columns("StateWidDist2")
            Me.columnStateWidDist3 = MyBase.Columns("StateWidDist3")
            Me.columnStateWidDist4 = MyBase.Columns("StateWidDist4")
            Me.columnStateWidDist5 = MyBase.Columns("StateWidDist5")
            Me.columnStateWidDist6 = MyBase.Columns("StateWidDist6")
            Me.columnStateWidDist7 = MyBase.Columns("StateWidDist7")
            Me.columnStrr = MyBase.Columns("Strr")
            Me.columnStrr1 = MyBase.Columns("Strr1")
            Me.columnStrr2 = MyBase.Columns("Strr2")
            Me.columnStrr3 = MyBase.Columns("Strr3")
            Me.columnStrr4 = MyBase.Columns("Strr4")
            Me.columnStrr5 = MyBase.Columns("Strr5")
            Me.columnStrr6 = MyBase.Columns("Strr6")
            Me.columnStrr7 = MyBase.Columns("Strr7")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSNo = New Global.System.Data.DataColumn("SNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo)
            Me.columnSNo1 = New Global.System.Data.DataColumn("SNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo1)
            Me.columnSNo2 = New Global.System.Data.DataColumn("SNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo2)
            Me.columnSNo3 = New Global.System.Data.DataColumn("SNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo3)
            Me.columnSNo4 = New Global.System.Data.DataColumn("SNo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo4)
            Me.columnSNo5 = New Global.System.Data.DataColumn("SNo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo5)
            Me.columnSNo6 = New Global.System.Data.DataColumn("SNo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo6)
            Me.columnSNo7 = New Global.System.Data.DataColumn("SNo7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNo7)
            Me.columnIDNo = New Global.System.Data.DataColumn("IDNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo)
            Me.columnIDNo1 = New Global.System.Data.DataColumn("IDNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo1)
            Me.columnIDNo2 = New Global.System.Data.DataColumn("IDNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo2)
            Me.columnIDNo3 = New Global.System.Data.DataColumn("IDNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo3)
            Me.columnIDNo4 = New Global.System.Data.DataColumn("IDNo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo4)
            Me.columnIDNo5 = New Global.System.Data.DataColumn("IDNo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo5)
            Me.columnIDNo6 = New Global.System.Data.DataColumn("IDNo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo6)
            Me.columnIDNo7 = New Global.System.Data.DataColumn("IDNo7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNo7)
            Me.columnMemName = New Global.System.Data.DataColumn("MemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName)
            Me.columnMemName1 = New Global.System.Data.DataColumn("MemName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName1)
            Me.columnMemName2 = New Global.System.Data.DataColumn("MemName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName2)
            Me.columnMemName3 = New Global.System.Data.DataColumn("MemName3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName3)
            Me.columnMemName4 = New Global.System.Data.DataColumn("MemName4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName4)
            Me.columnMemName5 = New Global.System.Data.DataColumn("MemName5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName5)
            Me.columnMemName6 = New Global.System.Data.DataColumn("MemName6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName6)
            Me.columnMemName7 = New Global.System.Data.DataColumn("MemName7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemName7)
            Me.columnAdd = New Global.System.Data.DataColumn("Add", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd)
            Me.columnAdd1 = New Global.System.Data.DataColumn("Add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd1)
            Me.columnAdd2 = New Global.System.Data.DataColumn("Add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd2)
            Me.columnAdd3 = New Global.System.Data.DataColumn("Add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd3)
            Me.columnAdd4 = New Global.System.Data.DataColumn("Add4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd4)
            Me.columnAdd5 = New Global.System.Data.DataColumn("Add5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd5)
            Me.columnAdd6 = New Global.System.Data.DataColumn("Add6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd6)
            Me.columnAdd7 = New Global.System.Data.DataColumn("Add7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd7)
            Me.columnAddr = New Global.System.Data.DataColumn("Addr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr)
            Me.columnAddr1 = New Global.System.Data.DataColumn("Addr1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr1)
            Me.columnAddr2 = New Global.System.Data.DataColumn("Addr2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr2)
            Me.columnAddr3 = New Global.System.Data.DataColumn("Addr3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr3)
            Me.columnAddr4 = New Global.System.Data.DataColumn("Addr4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr4)
            Me.columnAddr5 = New Global.System.Data.DataColumn("Addr5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr5)
            Me.columnAddr6 = New Global.System.Data.DataColumn("Addr6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr6)
            Me.columnAddr7 = New Global.System.Data.DataColumn("Addr7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddr7)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnCity1 = New Global.System.Data.DataColumn("City1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity1)
            Me.columnCity2 = New Global.System.Data.DataColumn("City2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity2)
            Me.columnCity3 = New Global.System.Data.DataColumn("City3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity3)
            Me.columnCity4 = New Global.System.Data.DataColumn("City4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity4)
            Me.columnCity5 = New Global.System.Data.DataColumn("City5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity5)
            Me.columnCity6 = New Global.System.Data.DataColumn("City6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity6)
            Me.columnCity7 = New Global.System.Data.DataColumn("City7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity7)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnState1 = New Global.System.Data.DataColumn("State1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState1)
            Me.columnState2 = New Global.System.Data.DataColumn("State2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState2)
            Me.columnState3 = New Global.System.Data.DataColumn("State3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState3)
            Me.columnState4 = New Global.System.Data.DataColumn("State4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState4)
            Me.columnState5 = New Global.System.Data.DataColumn("State5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState5)
            Me.columnState6 = New Global.System.Data.DataColumn("State6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState6)
            Me.columnState7 = New Global.System.Data.DataColumn("State7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState7)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnPinCode1 = New Global.System.Data.DataColumn("PinCode1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode1)
            Me.columnPinCode2 = New Global.System.Data.DataColumn("PinCode2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode2)
            Me.columnPinCode3 = New Global.System.Data.DataColumn("PinCode3", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode3)
            Me.columnPinCode4 = New Global.System.Data.DataColumn("PinCode4", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode4)
            Me.columnPinCode5 = New Global.System.Data.DataColumn("PinCode5", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode5)
            Me.columnPinCode6 = New Global.System.Data.DataColumn("PinCode6", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode6)
            Me.columnPinCode7 = New Global.System.Data.DataColumn("PinCode7", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode7)
            Me.columnDistrict = New Global.System.Data.DataColumn("District", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict)
            Me.columnDistrict1 = New Global.System.Data.DataColumn("District1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict1)
            Me.columnDistrict2 = New Global.System.Data.DataColumn("District2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict2)
            Me.columnDistrict3 = New Global.System.Data.DataColumn("District3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict3)
            Me.columnDistrict4 = New Global.System.Data.DataColumn("District4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict4)
            Me.columnDistrict5 = New Global.System.Data.DataColumn("District5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict5)
            Me.columnDistrict6 = New Global.System.Data.DataColumn("District6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict6)
            Me.columnDistrict7 = New Global.System.Data.DataColumn("District7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistrict7)
            Me.columnCourier = New Global.System.Data.DataColumn("Courier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier)
            Me.columnCourier1 = New Global.System.Data.DataColumn("Courier1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier1)
            Me.columnCourier2 = New Global.System.Data.DataColumn("Courier2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier2)
            Me.columnCourier3 = New Global.System.Data.DataColumn("Courier3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier3)
            Me.columnCourier4 = New Global.System.Data.DataColumn("Courier4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier4)
            Me.columnCourier5 = New Global.System.Data.DataColumn("Courier5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier5)
            Me.columnCourier6 = New Global.System.Data.DataColumn("Courier6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier6)
            Me.columnCourier7 = New Global.System.Data.DataColumn("Courier7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCourier7)
            Me.columnContactNo = New Global.System.Data.DataColumn("ContactNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo)
            Me.columnContactNo1 = New Global.System.Data.DataColumn("ContactNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo1)
            Me.columnContactNo2 = New Global.System.Data.DataColumn("ContactNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo2)
            Me.columnContactNo3 = New Global.System.Data.DataColumn("ContactNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo3)
            Me.columnContactNo4 = New Global.System.Data.DataColumn("ContactNo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo4)
            Me.columnContactNo5 = New Global.System.Data.DataColumn("ContactNo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo5)
            Me.columnContactNo6 = New Global.System.Data.DataColumn("ContactNo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo6)
            Me.columnContactNo7 = New Global.System.Data.DataColumn("ContactNo7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactNo7)
            Me.columnOrderNo = New Global.System.Data.DataColumn("OrderNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo)
            Me.columnOrderNo1 = New Global.System.Data.DataColumn("OrderNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo1)
            Me.columnOrderNo2 = New Global.System.Data.DataColumn("OrderNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo2)
            Me.columnOrderNo3 = New Global.System.Data.DataColumn("OrderNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo3)
            Me.columnOrderNo4 = New Global.System.Data.DataColumn("OrderNo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo4)
            Me.columnOrderNo5 = New Global.System.Data.DataColumn("OrderNo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo5)
            Me.columnOrderNo6 = New Global.System.Data.DataColumn("OrderNo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo6)
            Me.columnOrderNo7 = New Global.System.Data.DataColumn("OrderNo7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo7)
            Me.columnBillNo = New Global.System.Data.DataColumn("BillNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo)
            Me.columnBillNo1 = New Global.System.Data.DataColumn("BillNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo1)
            Me.columnBillNo2 = New Global.System.Data.DataColumn("BillNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo2)
            Me.columnBillNo3 = New Global.System.Data.DataColumn("BillNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo3)
            Me.columnBillNo4 = New Global.System.Data.DataColumn("BillNo4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo4)
            Me.columnBillNo5 = New Global.System.Data.DataColumn("BillNo5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo5)
            Me.columnBillNo6 = New Global.System.Data.DataColumn("BillNo6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo6)
            Me.columnBillNo7 = New Global.System.Data.DataColumn("BillNo7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo7)
            Me.columnOrderDate = New Global.System.Data.DataColumn("OrderDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate)
            Me.columnOrderDate1 = New Global.System.Data.DataColumn("OrderDate1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate1)
            Me.columnOrderDate2 = New Global.System.Data.DataColumn("OrderDate2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate2)
            Me.columnOrderDate3 = New Global.System.Data.DataColumn("OrderDate3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate3)
            Me.columnOrderDate4 = New Global.System.Data.DataColumn("OrderDate4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate4)
            Me.columnOrderDate5 = New Global.System.Data.DataColumn("OrderDate5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate5)
            Me.columnOrderDate6 = New Global.System.Data.DataColumn("OrderDate6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate6)
            Me.columnOrderDate7 = New Global.System.Data.DataColumn("OrderDate7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate7)
            Me.columnBillDate = New Global.System.Data.DataColumn("BillDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate)
            Me.columnBillDate1 = New Global.System.Data.DataColumn("BillDate1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate1)
            Me.columnBillDate2 = New Global.System.Data.DataColumn("BillDate2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate2)
            Me.columnBillDate3 = New Global.System.Data.DataColumn("BillDate3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate3)
            Me.columnBillDate4 = New Global.System.Data.DataColumn("BillDate4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate4)
            Me.columnBillDate5 = New Global.System.Data.DataColumn("BillDate5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate5)
            Me.columnBillDate6 = New Global.System.Data.DataColumn("BillDate6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate6)
            Me.columnBillDate7 = New Global.System.Data.DataColumn("BillDate7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate7)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnRemarks1 = New Global.System.Data.DataColumn("Remarks1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks1)
            Me.columnRemarks2 = New Global.System.Data.DataColumn("Remarks2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks2)
            Me.columnRemarks3 = New Global.System.Data.DataColumn("Remarks3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks3)
            Me.columnRemarks4 = New Global.System.Data.DataColumn("Remarks4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks4)
            Me.columnRemarks5 = New Global.System.Data.DataColumn("Remarks5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks5)
            Me.columnRemarks6 = New Global.System.Data.DataColumn("Remarks6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks6)
            Me.columnRemarks7 = New Global.System.Data.DataColumn("Remarks7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks7)
            Me.columnNarration = New Global.System.Data.DataColumn("Narration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration)
            Me.columnNarration1 = New Global.System.Data.DataColumn("Narration1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration1)
            Me.columnNarration2 = New Global.System.Data.DataColumn("Narration2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration2)
            Me.columnNarration3 = New Global.System.Data.DataColumn("Narration3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration3)
            Me.columnNarration4 = New Global.System.Data.DataColumn("Narration4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration4)
            Me.columnNarration5 = New Global.System.Data.DataColumn("Narration5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration5)
            Me.columnNarration6 = New Global.System.Data.DataColumn("Narration6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration6)
            Me.columnNarration7 = New Global.System.Data.DataColumn("Narration7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNarration7)
            Me.columnVal = New Global.System.Data.DataColumn("Val", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal)
            Me.columnVal1 = New Global.System.Data.DataColumn("Val1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal1)
            Me.columnVal2 = New Global.System.Data.DataColumn("Val2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal2)
            Me.columnVal3 = New Global.System.Data.DataColumn("Val3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal3)
            Me.columnVal4 = New Global.System.Data.DataColumn("Val4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal4)
            Me.columnVal5 = New Global.System.Data.DataColumn("Val5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal5)
            Me.columnVal6 = New Global.System.Data.DataColumn("Val6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal6)
            Me.columnVal7 = New Global.System.Data.DataColumn("Val7", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVal7)
            Me.columnStr = New Global.System.Data.DataColumn("Str", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr)
            Me.columnStr1 = New Global.System.Data.DataColumn("Str1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr1)
            Me.columnStr2 = New Global.System.Data.DataColumn("Str2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr2)
            Me.columnStr3 = New Global.System.Data.DataColumn("Str3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr3)
            Me.columnStr4 = New Global.System.Data.DataColumn("Str4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr4)
            Me.columnStr5 = New Global.System.Data.DataColumn("Str5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr5)
            Me.columnStr6 = New Global.System.Data.DataColumn("Str6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr6)
            Me.columnStr7 = New Global.System.Data.DataColumn("Str7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStr7)
            Me.columnDt = New Global.System.Data.DataColumn("Dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt)
            Me.columnDt1 = New Global.System.Data.DataColumn("Dt1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt1)
            Me.columnDt2 = New Global.System.Data.DataColumn("Dt2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt2)
            Me.columnDt3 = New Global.System.Data.DataColumn("Dt3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt3)
            Me.columnDt4 = New Global.System.Data.DataColumn("Dt4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt4)
            Me.columnDt5 = New Global.System.Data.DataColumn("Dt5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt5)
            Me.columnDt6 = New Global.System.Data.DataColumn("Dt6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt6)
            Me.columnDt7 = New Global.System.Data.DataColumn("Dt7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDt7)
            Me.columnGrp = New Global.System.Data.DataColumn("Grp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp)
            Me.columnGrp1 = New Global.System.Data.DataColumn("Grp1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp1)
            Me.columnGrp2 = New Global.System.Data.DataColumn("Grp2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp2)
            Me.columnGrp3 = New Global.System.Data.DataColumn("Grp3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp3)
            Me.columnGrp4 = New Global.System.Data.DataColumn("Grp4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp4)
            Me.columnGrp5 = New Global.System.Data.DataColumn("Grp5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp5)
            Me.columnGrp6 = New Global.System.Data.DataColumn("Grp6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp6)
            Me.columnGrp7 = New Global.System.Data.DataColumn("Grp7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp7)
            Me.columnSerNo = New Global.System.Data.DataColumn("SerNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerNo)
            Me.columnStateWidDist = New Global.System.Data.DataColumn("StateWidDist", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist)
            Me.columnStateWidDist1 = New Global.System.Data.DataColumn("StateWidDist1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist1)
            Me.columnStateWidDist2 = New Global.System.Data.DataColumn("StateWidDist2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist2)
            Me.columnStateWidDist3 = New Global.System.Data.DataColumn("StateWidDist3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist3)
            Me.columnStateWidDist4 = New Global.System.Data.DataColumn("StateWidDist4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist4)
            Me.columnStateWidDist5 = New Global.System.Data.DataColumn("StateWidDist5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist5)
            Me.columnStateWidDist6 = New Global.System.Data.DataColumn("StateWidDist6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist6)
            Me.columnStateWidDist7 = New Global.System.Data.DataColumn("StateWidDist7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWidDist7)
            Me.columnStrr = New Global.System.Data.DataColumn("Strr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr)
            Me.columnStrr1 = New Global.System.Data.DataColumn("Strr1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr1)
            Me.columnStrr2 = New Global.System.Data.DataColumn("Strr2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr2)
            Me.columnStrr3 = New Global.System.Data.DataColumn("Strr3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr3)
            Me.columnStrr4 = New Global.System.Data.DataColumn("Strr4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr4)
            Me.columnStrr5 = New Global.System.Data.DataColumn("Strr5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr5)
            Me.columnStrr6 = New Global.System.Data.DataColumn("Strr6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr6)
            Me.columnStrr7 = New Global.System.Data.DataColumn("Strr7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStrr7)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPrintLableRow() As PrintLableRow
            Return CType(Me.NewRow,PrintLableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PrintLableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PrintLableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PrintLableRowChangedEvent) Is Nothing) Then
                RaiseEvent PrintLableRowChanged(Me, New PrintLableRowChangeEvent(CType(e.Row,PrintLableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PrintLableRowChangingEvent) Is Nothing) Then
                RaiseEvent PrintLableRowChanging(Me, New PrintLableRowChangeEvent(CType(e.Row,PrintLableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PrintLableRowDeletedEvent) Is Nothing) Then
                RaiseEvent PrintLableRowDeleted(Me, New PrintLableRowChangeEvent(CType(e.Row,PrintLableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PrintLableRowDeletingEvent) Is Nothing) Then
                RaiseEvent PrintLableRowDeleting(Me, New PrintLableRowChangeEvent(CType(e.Row,PrintLableRow), e.Action))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DailyStockRow
        Inherits Global.System.Data.DataRow
        
        Private tableDailyStock As DailyStockDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDailyStock = CType(Me.Table,DailyStockDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OpenStock() As String
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.OpenStockColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpenStock' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.OpenStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StockDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.StockDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StockDate' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.StockDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Stock_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.Stock_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Stock_Date' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.Stock_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Purchase() As String
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.PurchaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Purchase' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.PurchaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sales() As String
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.SalesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sales' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.SalesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndStock() As String
            Get
                Try 
                    Return CType(Me(Me.tableDailyStock.EndStockColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndStock' in table 'DailyStock' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyStock.EndStockColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOpenStockNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.OpenStockColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOpenStockNull()
            Me(Me.tableDailyStock.OpenStockColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockDateNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.StockDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockDateNull()
            Me(Me.tableDailyStock.StockDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStock_DateNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.Stock_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStock_DateNull()
            Me(Me.tableDailyStock.Stock_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchaseNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.PurchaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseNull()
            Me(Me.tableDailyStock.PurchaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.SalesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesNull()
            Me(Me.tableDailyStock.SalesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndStockNull() As Boolean
            Return Me.IsNull(Me.tableDailyStock.EndStockColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndStockNull()
            Me(Me.tableDailyStock.EndStockColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MasterRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MasterRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As MasterRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As MasterRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PrintLableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PrintLableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PrintLableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PrintLableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
