Partial Public Class DSMaster
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MasterDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnName = MyBase.Columns("Name")
            Me.columnRemarks = MyBase.Columns("Remarks")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnPassDesc = MyBase.Columns("PassDesc")
            Me.columnGrpName = MyBase.Columns("GrpName")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnParentParty = MyBase.Columns("ParentParty")
            Me.columnPartyName = MyBase.Columns("PartyName")
            Me.columnState = MyBase.Columns("State")
            Me.columnCity = MyBase.Columns("City")
            Me.columnTehsil = MyBase.Columns("Tehsil")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columnMobileNo = MyBase.Columns("MobileNo")
            Me.columnFaxNo = MyBase.Columns("FaxNo")
            Me.columnPanNo = MyBase.Columns("PanNo")
            Me.columnTinNo = MyBase.Columns("TinNo")
            Me.columnCSTNo = MyBase.Columns("CSTNo")
            Me.columnSTaxNo = MyBase.Columns("STaxNo")
            Me.columnEmailAdd = MyBase.Columns("EmailAdd")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnbankAccNo = MyBase.Columns("bankAccNo")
            Me.columnContactPerson = MyBase.Columns("ContactPerson")
            Me.columnOnWeb = MyBase.Columns("OnWeb")
            Me.columnAccNo = MyBase.Columns("AccNo")
            Me.columnIFSCCode = MyBase.Columns("IFSCCode")
            Me.columnClm1 = MyBase.Columns("Clm1")
            Me.columnClm2 = MyBase.Columns("Clm2")
            Me.columnClm3 = MyBase.Columns("Clm3")
            Me.columnClm4 = MyBase.Columns("Clm4")
            Me.columnClm5 = MyBase.Columns("Clm5")
            Me.columnClm6 = MyBase.Columns("Clm6")
            Me.columnClm7 = MyBase.Columns("Clm7")
            Me.columnClm8 = MyBase.Columns("Clm8")
            Me.columnClm9 = MyBase.Columns("Clm9")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnRemarks = New Global.System.Data.DataColumn("Remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarks)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnPassDesc = New Global.System.Data.DataColumn("PassDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassDesc)
            Me.columnGrpName = New Global.System.Data.DataColumn("GrpName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrpName)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnParentParty = New Global.System.Data.DataColumn("ParentParty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentParty)
            Me.columnPartyName = New Global.System.Data.DataColumn("PartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyName)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnTehsil = New Global.System.Data.DataColumn("Tehsil", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTehsil)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnPhoneNo = New Global.System.Data.DataColumn("PhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNo)
            Me.columnMobileNo = New Global.System.Data.DataColumn("MobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileNo)
            Me.columnFaxNo = New Global.System.Data.DataColumn("FaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaxNo)
            Me.columnPanNo = New Global.System.Data.DataColumn("PanNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPanNo)
            Me.columnTinNo = New Global.System.Data.DataColumn("TinNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTinNo)
            Me.columnCSTNo = New Global.System.Data.DataColumn("CSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTNo)
            Me.columnSTaxNo = New Global.System.Data.DataColumn("STaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTaxNo)
            Me.columnEmailAdd = New Global.System.Data.DataColumn("EmailAdd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailAdd)
            Me.columnBankName = New Global.System.Data.DataColumn("BankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnbankAccNo = New Global.System.Data.DataColumn("bankAccNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbankAccNo)
            Me.columnContactPerson = New Global.System.Data.DataColumn("ContactPerson", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPerson)
            Me.columnOnWeb = New Global.System.Data.DataColumn("OnWeb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnWeb)
            Me.columnAccNo = New Global.System.Data.DataColumn("AccNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccNo)
            Me.columnIFSCCode = New Global.System.Data.DataColumn("IFSCCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIFSCCode)
            Me.columnClm1 = New Global.System.Data.DataColumn("Clm1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm1)
            Me.columnClm2 = New Global.System.Data.DataColumn("Clm2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm2)
            Me.columnClm3 = New Global.System.Data.DataColumn("Clm3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm3)
            Me.columnClm4 = New Global.System.Data.DataColumn("Clm4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm4)
            Me.columnClm5 = New Global.System.Data.DataColumn("Clm5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm5)
            Me.columnClm6 = New Global.System.Data.DataColumn("Clm6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm6)
            Me.columnClm7 = New Global.System.Data.DataColumn("Clm7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm7)
            Me.columnClm8 = New Global.System.Data.DataColumn("Clm8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm8)
            Me.columnClm9 = New Global.System.Data.DataColumn("Clm9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClm9)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMasterRow() As MasterRow
            Return CType(Me.NewRow,MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MasterRowChanged(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MasterRowChanging(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MasterRowDeleted(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MasterRowDeleting(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMasterRow(ByVal row As MasterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DSMaster = New DSMaster()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MasterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub MasterDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs)
            If (e.Column.ColumnName = Me.RemarksColumn.ColumnName) Then
            End If
        End Sub
        
        Private Sub MasterDataTable_MasterRowChanging(ByVal sender As System.Object, ByVal e As MasterRowChangeEvent)
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PrintLableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSNo As Global.System.Data.DataColumn
        
        Private columnSNo1 As Global.System.Data.DataColumn
        
        Private columnSNo2 As Global.System.Data.DataColumn
        
        Private columnSNo3 As Global.System.Data.DataColumn
        
        Private columnSNo4 As Global.System.Data.DataColumn
        
        Private columnSNo5 As Global.System.Data.DataColumn
        
        Private columnSNo6 As Global.System.Data.DataColumn
        
        Private columnSNo7 As Global.System.Data.DataColumn
        
        Private columnIDNo As Global.System.Data.DataColumn
        
        Private columnIDNo1 As Global.System.Data.DataColumn
        
        Private columnIDNo2 As Global.System.Data.DataColumn
        
        Private columnIDNo3 As Global.System.Data.DataColumn
        
        Private columnIDNo4 As Global.System.Data.DataColumn
        
        Private columnIDNo5 As Global.System.Data.DataColumn
        
        Private columnIDNo6 As Global.System.Data.DataColumn
        
        Private columnIDNo7 As Global.System.Data.DataColumn
        
        Private columnMemName As Global.System.Data.DataColumn
        
        Private columnMemName1 As Global.System.Data.DataColumn
        
        Private columnMemName2 As Global.System.Data.DataColumn
        
        Private columnMemName3 As Global.System.Data.DataColumn
        
        Private columnMemName4 As Global.System.Data.DataColumn
        
        Private columnMemName5 As Global.System.Data.DataColumn
        
        Private columnMemName6 As Global.System.Data.DataColumn
        
        Private columnMemName7 As Global.System.Data.DataColumn
        
        Private columnAdd As Global.System.Data.DataColumn
        
        Private columnAdd1 As Global.System.Data.DataColumn
        
        Private columnAdd2 As Global.System.Data.DataColumn
        
        Private columnAdd3 As Global.System.Data.DataColumn
        
        Private columnAdd4 As Global.System.Data.DataColumn
        
        Private columnAdd5 As Global.System.Data.DataColumn
        
        Private columnAdd6 As Global.System.Data.DataColumn
        
        Private columnAdd7 As Global.System.Data.DataColumn
        
        Private columnAddr As Global.System.Data.DataColumn
        
        Private columnAddr1 As Global.System.Data.DataColumn
        
        Private columnAddr2 As Global.System.Data.DataColumn
        
        Private columnAddr3 As Global.System.Data.DataColumn
        
        Private columnAddr4 As Global.System.Data.DataColumn
        
        Private columnAddr5 As Global.System.Data.DataColumn
        
        Private columnAddr6 As Global.System.Data.DataColumn
        
        Private columnAddr7 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnCity1 As Global.System.Data.DataColumn
        
        Private columnCity2 As Global.System.Data.DataColumn
        
        Private columnCity3 As Global.System.Data.DataColumn
        
        Private columnCity4 As Global.System.Data.DataColumn
        
        Private columnCity5 As Global.System.Data.DataColumn
        
        Private columnCity6 As Global.System.Data.DataColumn
        
        Private columnCity7 As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnState1 As Global.System.Data.DataColumn
        
        Private columnState2 As Global.System.Data.DataColumn
        
        Private columnState3 As Global.System.Data.DataColumn
        
        Private columnState4 As Global.System.Data.DataColumn
        
        Private columnState5 As Global.System.Data.DataColumn
        
        Private columnState6 As Global.System.Data.DataColumn
        
        Private columnState7 As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnPinCode1 As Global.System.Data.DataColumn
        
        Private columnPinCode2 As Global.System.Data.DataColumn
        
        Private columnPinCode3 As Global.System.Data.DataColumn
        
        Private columnPinCode4 As Global.System.Data.DataColumn
        
        Private columnPinCode5 As Global.System.Data.DataColumn
        
        Private columnPinCode6 As Global.System.Data.DataColumn
        
        Private columnPinCode7 As Global.System.Data.DataColumn
        
        Private columnDistrict As Global.System.Data.DataColumn
        
        Private columnDistrict1 As Global.System.Data.DataColumn
        
        Private columnDistrict2 As Global.System.Data.DataColumn
        
        Private columnDistrict3 As Global.System.Data.DataColumn
        
        Private columnDistrict4 As Global.System.Data.DataColumn
        
        Private columnDistrict5 As Global.System.Data.DataColumn
        
        Private columnDistrict6 As Global.System.Data.DataColumn
        
        Private columnDistrict7 As Global.System.Data.DataColumn
        
        Private columnCourier As Global.System.Data.DataColumn
        
        Private columnCourier1 As Global.System.Data.DataColumn
        
        Private columnCourier2 As Global.System.Data.DataColumn
        
        Private columnCourier3 As Global.System.Data.DataColumn
        
        Private columnCourier4 As Global.System.Data.DataColumn
        
        Private columnCourier5 As Global.System.Data.DataColumn
        
        Private columnCourier6 As Global.System.Data.DataColumn
        
        Private columnCourier7 As Global.System.Data.DataColumn
        
        Private columnContactNo As Global.System.Data.DataColumn
        
        Private columnContactNo1 As Global.System.Data.DataColumn
        
        Private columnContactNo2 As Global.System.Data.DataColumn
        
        Private columnContactNo3 As Global.System.Data.DataColumn
        
        Private columnContactNo4 As Global.System.Data.DataColumn
        
        Private columnContactNo5 As Global.System.Data.DataColumn
        
        Private columnContactNo6 As Global.System.Data.DataColumn
        
        Private columnContactNo7 As Global.System.Data.DataColumn
        
        Private columnOrderNo As Global.System.Data.DataColumn
        
        Private columnOrderNo1 As Global.System.Data.DataColumn
        
        Private columnOrderNo2 As Global.System.Data.DataColumn
        
        Private columnOrderNo3 As Global.System.Data.DataColumn
        
        Private columnOrderNo4 As Global.System.Data.DataColumn
        
        Private columnOrderNo5 As Global.System.Data.DataColumn
        
        Private columnOrderNo6 As Global.System.Data.DataColumn
        
        Private columnOrderNo7 As Global.System.Data.DataColumn
        
        Private columnBillNo As Global.System.Data.DataColumn
        
        Private columnBillNo1 As Global.System.Data.DataColumn
        
        Private columnBillNo2 As Global.System.Data.DataColumn
        
        Private columnBillNo3 As Global.System.Data.DataColumn
        
        Private columnBillNo4 As Global.System.Data.DataColumn
        
        Private columnBillNo5 As Global.System.Data.DataColumn
        
        Private columnBillNo6 As Global.System.Data.DataColumn
        
        Private columnBillNo7 As Global.System.Data.DataColumn
        
        Private columnOrderDate As Global.System.Data.DataColumn
        
        Private columnOrderDate1 As Global.System.Data.DataColumn
        
        Private columnOrderDate2 As Global.System.Data.DataColumn
        
        Private columnOrderDate3 As Global.System.Data.DataColumn
        
        Private columnOrderDate4 As Global.System.Data.DataColumn
        
        Private columnOrderDate5 As Global.System.Data.DataColumn
        
        Private columnOrderDate6 As Global.System.Data.DataColumn
        
        Private columnOrderDate7 As Global.System.Data.DataColumn
        
        Private columnBillDate As Global.System.Data.DataColumn
        
        Private columnBillDate1 As Global.System.Data.DataColumn
        
        Private columnBillDate2 As Global.System.Data.DataColumn
        
        Private columnBillDate3 As Global.System.Data.DataColumn
        
        Private columnBillDate4 As Global.System.Data.DataColumn
        
        Private columnBillDate5 As Global.System.Data.DataColumn
        
        Private columnBillDate6 As Global.System.Data.DataColumn
        
        Private columnBillDate7 As Global.System.Data.DataColumn
        
        Private columnRemarks As Global.System.Data.DataColumn
        
        Private columnRemarks1 As Global.System.Data.DataColumn
        
        Private columnRemarks2 As Global.System.Data.DataColumn
        
        Private columnRemarks3 As Global.System.Data.DataColumn
        
        Private columnRemarks4 As Global.System.Data.DataColumn
        
        Private columnRemarks5 As Global.System.Data.DataColumn
        
        Private columnRemarks6 As Global.System.Data.DataColumn
        
        Private columnRemarks7 As Global.System.Data.DataColumn
        
        Private columnNarration As Global.System.Data.DataColumn
        
        Private columnNarration1 As Global.System.Data.DataColumn
        
        Private columnNarration2 As Global.System.Data.DataColumn
        
        Private columnNarration3 As Global.System.Data.DataColumn
        
        Private columnNarration4 As Global.System.Data.DataColumn
        
        Private columnNarration5 As Global.System.Data.DataColumn
        
        Private columnNarration6 As Global.System.Data.DataColumn
        
        Private columnNarration7 As Global.System.Data.DataColumn
        
        Private columnVal As Global.System.Data.DataColumn
        
        Private columnVal1 As Global.System.Data.DataColumn
        
        Private columnVal2 As Global.System.Data.DataColumn
        
        Private columnVal3 As Global.System.Data.DataColumn
        
        Private columnVal4 As Global.System.Data.DataColumn
        
        Private columnVal5 As Global.System.Data.DataColumn
        
        Private columnVal6 As Global.System.Data.DataColumn
        
        Private columnVal7 As Global.System.Data.DataColumn
        
        Private columnStr As Global.System.Data.DataColumn
        
        Private columnStr1 As Global.System.Data.DataColumn
        
        Private columnStr2 As Global.System.Data.DataColumn
        
        Private columnStr3 As Global.System.Data.DataColumn
        
        Private columnStr4 As Global.System.Data.DataColumn
        
        Private columnStr5 As Global.System.Data.DataColumn
        
        Private columnStr6 As Global.System.Data.DataColumn
        
        Private columnStr7 As Global.System.Data.DataColumn
        
        Private columnDt As Global.System.Data.DataColumn
        
        Private columnDt1 As Global.System.Data.DataColumn
        
        Private columnDt2 As Global.System.Data.DataColumn
        
        Private columnDt3 As Global.System.Data.DataColumn
        
        Private columnDt4 As Global.System.Data.DataColumn
        
        Private columnDt5 As Global.System.Data.DataColumn
        
        Private columnDt6 As Global.System.Data.DataColumn
        
        Private columnDt7 As Global.System.Data.DataColumn
        
        Private columnGrp As Global.System.Data.DataColumn
        
        Private columnGrp1 As Global.System.Data.DataColumn
        
        Private columnGrp2 As Global.System.Data.DataColumn
        
        Private columnGrp3 As Global.System.Data.DataColumn
        
        Private columnGrp4 As Global.System.Data.DataColumn
        
        Private columnGrp5 As Global.System.Data.DataColumn
        
        Private columnGrp6 As Global.System.Data.DataColumn
        
        Private columnGrp7 As Global.System.Data.DataColumn
        
        Private columnSerNo As Global.System.Data.DataColumn
        
        Private columnStateWidDist As Global.System.Data.DataColumn
        
        Private columnStateWidDist1 As Global.System.Data.DataColumn
        
        Private columnStateWidDist2 As Global.System.Data.DataColumn
        
        Private columnStateWidDist3 As Global.System.Data.DataColumn
        
        Private columnStateWidDist4 As Global.System.Data.DataColumn
        
        Private columnStateWidDist5 As Global.System.Data.DataColumn
        
        Private columnStateWidDist6 As Global.System.Data.DataColumn
        
        Private columnStateWidDist7 As Global.System.Data.DataColumn
        
        Private columnStrr As Global.System.Data.DataColumn
        
        Private columnStrr1 As Global.System.Data.DataColumn
        
        Private columnStrr2 As Global.System.Data.DataColumn
        
        Private columnStrr3 As Global.System.Data.DataColumn
        
        Private columnStrr4 As Global.System.Data.DataColumn
        
        Private columnStrr5 As Global.System.Data.DataColumn
        
        Private columnStrr6 As Global.System.Data.DataColumn
        
        Private columnStrr7 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PrintLable"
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
        Public ReadOnly Property SNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNo7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNo7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNo7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNo7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemName7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemName7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Add4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd4
            End Get
        End Property
        
        Public Event PrintLableRowChanging As PrintLableRowChangeEventHandler
        
        Public Event PrintLableRowChanged As PrintLableRowChangeEventHandler
        
        Public Event PrintLableRowDeleting As PrintLableRowChangeEventHandler
        
        Public Event PrintLableRowDeleted As PrintLableRowChangeEventHandler
        
    End Class
    
End Class
