Option Strict Off
Option Explicit On

Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PrintLableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAdd5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAdd5Null()
            Me(Me.tablePrintLable.Add5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAdd6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAdd6Null()
            Me(Me.tablePrintLable.Add6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAdd7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Add7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAdd7Null()
            Me(Me.tablePrintLable.Add7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddrNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.AddrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddrNull()
            Me(Me.tablePrintLable.AddrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr1Null()
            Me(Me.tablePrintLable.Addr1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr2Null()
            Me(Me.tablePrintLable.Addr2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr3Null()
            Me(Me.tablePrintLable.Addr3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr4Null()
            Me(Me.tablePrintLable.Addr4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr5Null()
            Me(Me.tablePrintLable.Addr5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr6Null()
            Me(Me.tablePrintLable.Addr6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddr7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Addr7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddr7Null()
            Me(Me.tablePrintLable.Addr7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCityNull()
            Me(Me.tablePrintLable.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity1Null()
            Me(Me.tablePrintLable.City1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity2Null()
            Me(Me.tablePrintLable.City2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity3Null()
            Me(Me.tablePrintLable.City3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity4Null()
            Me(Me.tablePrintLable.City4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity5Null()
            Me(Me.tablePrintLable.City5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity6Null()
            Me(Me.tablePrintLable.City6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCity7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.City7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCity7Null()
            Me(Me.tablePrintLable.City7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.StateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateNull()
            Me(Me.tablePrintLable.StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState1Null()
            Me(Me.tablePrintLable.State1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState2Null()
            Me(Me.tablePrintLable.State2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState3Null()
            Me(Me.tablePrintLable.State3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState4Null()
            Me(Me.tablePrintLable.State4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState5Null()
            Me(Me.tablePrintLable.State5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState6Null()
            Me(Me.tablePrintLable.State6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsState7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.State7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetState7Null()
            Me(Me.tablePrintLable.State7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCodeNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCodeNull()
            Me(Me.tablePrintLable.PinCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode1Null()
            Me(Me.tablePrintLable.PinCode1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode2Null()
            Me(Me.tablePrintLable.PinCode2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode3Null()
            Me(Me.tablePrintLable.PinCode3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode4Null()
            Me(Me.tablePrintLable.PinCode4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode5Null()
            Me(Me.tablePrintLable.PinCode5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode6Null()
            Me(Me.tablePrintLable.PinCode6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPinCode7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.PinCode7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPinCode7Null()
            Me(Me.tablePrintLable.PinCode7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrictNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.DistrictColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrictNull()
            Me(Me.tablePrintLable.DistrictColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict1Null()
            Me(Me.tablePrintLable.District1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict2Null()
            Me(Me.tablePrintLable.District2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict3Null()
            Me(Me.tablePrintLable.District3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict4Null()
            Me(Me.tablePrintLable.District4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict5Null()
            Me(Me.tablePrintLable.District5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict6Null()
            Me(Me.tablePrintLable.District6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistrict7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.District7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistrict7Null()
            Me(Me.tablePrintLable.District7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourierNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.CourierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourierNull()
            Me(Me.tablePrintLable.CourierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier1Null()
            Me(Me.tablePrintLable.Courier1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier2Null()
            Me(Me.tablePrintLable.Courier2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier3Null()
            Me(Me.tablePrintLable.Courier3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier4Null()
            Me(Me.tablePrintLable.Courier4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier5Null()
            Me(Me.tablePrintLable.Courier5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier6Null()
            Me(Me.tablePrintLable.Courier6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCourier7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.Courier7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCourier7Null()
            Me(Me.tablePrintLable.Courier7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNoNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNoNull()
            Me(Me.tablePrintLable.ContactNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo1Null()
            Me(Me.tablePrintLable.ContactNo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo2Null()
            Me(Me.tablePrintLable.ContactNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo3Null()
            Me(Me.tablePrintLable.ContactNo3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo4Null()
            Me(Me.tablePrintLable.ContactNo4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo5Null()
            Me(Me.tablePrintLable.ContactNo5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo6Null()
            Me(Me.tablePrintLable.ContactNo6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactNo7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.ContactNo7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactNo7Null()
            Me(Me.tablePrintLable.ContactNo7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNoNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNoNull()
            Me(Me.tablePrintLable.OrderNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo1Null()
            Me(Me.tablePrintLable.OrderNo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo2Null()
            Me(Me.tablePrintLable.OrderNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo3Null()
            Me(Me.tablePrintLable.OrderNo3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo4Null()
            Me(Me.tablePrintLable.OrderNo4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo5Null()
            Me(Me.tablePrintLable.OrderNo5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo6Null()
            Me(Me.tablePrintLable.OrderNo6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderNo7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderNo7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderNo7Null()
            Me(Me.tablePrintLable.OrderNo7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNoNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNoNull()
            Me(Me.tablePrintLable.BillNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo1Null()
            Me(Me.tablePrintLable.BillNo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo2Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo2Null()
            Me(Me.tablePrintLable.BillNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo3Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo3Null()
            Me(Me.tablePrintLable.BillNo3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo4Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo4Null()
            Me(Me.tablePrintLable.BillNo4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo5Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo5Null()
            Me(Me.tablePrintLable.BillNo5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo6Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo6Null()
            Me(Me.tablePrintLable.BillNo6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBillNo7Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.BillNo7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBillNo7Null()
            Me(Me.tablePrintLable.BillNo7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOrderDateNull()
            Me(Me.tablePrintLable.OrderDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOrderDate1Null() As Boolean
            Return Me.IsNull(Me.tablePrintLable.OrderDate1Column)
        End Function
        
    End Class
    
End Class
