Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PrintLableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Addr7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddr7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property City7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property State7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PinCode7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPinCode7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistrictColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property District7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrict7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CourierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Courier7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCourier7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNo7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactNo7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNo7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNo7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillNo7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDate7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BillDate7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Remarks7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemarks7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NarrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Narration7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNarration7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Val7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVal7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Str7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStr7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dt7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDt7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GrpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Grp7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWidDist7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWidDist7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StrrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Strr7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStrr7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PrintLableRow
            Get
                Return CType(Me.Rows(index),PrintLableRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPrintLableRow(ByVal row As PrintLableRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
