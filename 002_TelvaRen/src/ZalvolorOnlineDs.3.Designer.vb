Option Strict Off
Option Explicit On

Partial Public Class ZalvolorOnlineDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WRBillDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBillNo = New Global.System.Data.DataColumn("BillNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillNo)
            Me.columnBillDate = New Global.System.Data.DataColumn("BillDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillDate)
            Me.columnSoldBy = New Global.System.Data.DataColumn("SoldBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldBy)
            Me.columnFormNo = New Global.System.Data.DataColumn("FormNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormNo)
            Me.columnProductId = New Global.System.Data.DataColumn("ProductId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductId)
            Me.columnProductName = New Global.System.Data.DataColumn("ProductName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductName)
            Me.columnBatchNo = New Global.System.Data.DataColumn("BatchNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchNo)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnRate = New Global.System.Data.DataColumn("Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnBVValue = New Global.System.Data.DataColumn("BVValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBVValue)
            Me.columnTaxAmount = New Global.System.Data.DataColumn("TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAmount)
            Me.columnNetAmount = New Global.System.Data.DataColumn("NetAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetAmount)
            Me.columnTotalTax = New Global.System.Data.DataColumn("TotalTax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTax)
            Me.columnTotalDiscount = New Global.System.Data.DataColumn("TotalDiscount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDiscount)
            Me.columnNetpayable = New Global.System.Data.DataColumn("Netpayable", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetpayable)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnBV = New Global.System.Data.DataColumn("BV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBV)
            Me.columnNetBV = New Global.System.Data.DataColumn("NetBV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetBV)
            Me.columnSeries = New Global.System.Data.DataColumn("Series", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeries)
            Me.columnFCode = New Global.System.Data.DataColumn("FCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCode)
            Me.columnTaxPer = New Global.System.Data.DataColumn("TaxPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxPer)
            Me.columnLRDate = New Global.System.Data.DataColumn("LRDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRDate)
            Me.columnTransporterName = New Global.System.Data.DataColumn("TransporterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporterName)
            Me.columnDispatchTo = New Global.System.Data.DataColumn("DispatchTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDispatchTo)
            Me.columnFreighttype = New Global.System.Data.DataColumn("Freighttype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreighttype)
            Me.columnFreightAmt = New Global.System.Data.DataColumn("FreightAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightAmt)
            Me.columnLRNo = New Global.System.Data.DataColumn("LRNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRNo)
            Me.columnRegDate = New Global.System.Data.DataColumn("RegDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegDate)
            Me.columnRndOff = New Global.System.Data.DataColumn("RndOff", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRndOff)
            Me.columnBillFor = New Global.System.Data.DataColumn("BillFor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillFor)
            Me.columnTaxPer.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewWRBillRow() As WRBillRow
            Return CType(Me.NewRow,WRBillRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WRBillRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WRBillRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WRBillRowChanged(Me, New WRBillRowChangeEvent(CType(e.Row,WRBillRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WRBillRowChanging(Me, New WRBillRowChangeEvent(CType(e.Row,WRBillRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WRBillRowDeleted(Me, New WRBillRowChangeEvent(CType(e.Row,WRBillRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WRBillRowDeleting(Me, New WRBillRowChangeEvent(CType(e.Row,WRBillRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveWRBillRow(ByVal row As WRBillRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ZalvolorOnlineDs = New ZalvolorOnlineDs()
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
            attribute2.FixedValue = "WRBillDataTable"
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PayoutStatementDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSessId As Global.System.Data.DataColumn
        
        Private columnDwnPartyCode As Global.System.Data.DataColumn
        
        Private columnDwnPartyName As Global.System.Data.DataColumn
        
        Private columnProductId As Global.System.Data.DataColumn
        
        Private columnTotalKitSale As Global.System.Data.DataColumn
        
        Private columnKitCommission As Global.System.Data.DataColumn
        
        Private columnKitBusiness As Global.System.Data.DataColumn
        
        Private columnTotalDwnKitSale As Global.System.Data.DataColumn
        
        Private columnDwnKitCommission As Global.System.Data.DataColumn
        
        Private columnDwnKitBusiness As Global.System.Data.DataColumn
        
        Private columnTotalPV As Global.System.Data.DataColumn
        
        Private columnTotalPVCommission As Global.System.Data.DataColumn
        
        Private columnPVPer As Global.System.Data.DataColumn
        
        Private columnSelfStatus As Global.System.Data.DataColumn
        
        Private columnDwnLnStatus As Global.System.Data.DataColumn
        
        Private columnTotalDwnPVCommission As Global.System.Data.DataColumn
        
        Private columnDwnPVPer As Global.System.Data.DataColumn
        
        Private columnFirmLogo As Global.System.Data.DataColumn
        
        Private columnFirm1Logo As Global.System.Data.DataColumn
        
        Private columnDwnTotalKitBusiness As Global.System.Data.DataColumn
        
        Private columnSelfBusinessKit As Global.System.Data.DataColumn
        
        Private columnCommssnOnPV As Global.System.Data.DataColumn
        
        Private columnCommssnOnKitSale As Global.System.Data.DataColumn
        
        Private columnTotalIncBySelf As Global.System.Data.DataColumn
        
        Private columnGrandTotal As Global.System.Data.DataColumn
        
        Private columnWelfareSct As Global.System.Data.DataColumn
        
        Private columnCPD As Global.System.Data.DataColumn
        
        Private columnNetIncentive As Global.System.Data.DataColumn
        
        Private columnTotalDwnPV As Global.System.Data.DataColumn
        
        Private columnDownPVPer As Global.System.Data.DataColumn
        
        Private columnTotalDownBusiness As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PayoutStatement"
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
        Public ReadOnly Property SessIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSessId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnPartyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnPartyCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnPartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnPartyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalKitSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalKitSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KitCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKitCommission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KitBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKitBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDwnKitSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDwnKitSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnKitCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnKitCommission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnKitBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnKitBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalPVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalPVCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPVCommission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PVPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPVPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SelfStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnLnStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnLnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDwnPVCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDwnPVCommission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnPVPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnPVPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirmLogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirmLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Firm1LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirm1Logo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DwnTotalKitBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDwnTotalKitBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SelfBusinessKitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelfBusinessKit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommssnOnPVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommssnOnPV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CommssnOnKitSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommssnOnKitSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalIncBySelfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalIncBySelf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GrandTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrandTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WelfareSctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWelfareSct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CPDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NetIncentiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetIncentive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDwnPVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDwnPV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DownPVPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDownPVPer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalDownBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDownBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PayoutStatementRow
            Get
                Return CType(Me.Rows(index),PayoutStatementRow)
            End Get
        End Property
        
        Public Event PayoutStatementRowChanging As PayoutStatementRowChangeEventHandler
        
        Public Event PayoutStatementRowChanged As PayoutStatementRowChangeEventHandler
        
        Public Event PayoutStatementRowDeleting As PayoutStatementRowChangeEventHandler
        
        Public Event PayoutStatementRowDeleted As PayoutStatementRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPayoutStatementRow(ByVal row As PayoutStatementRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPayoutStatementRow( _
                    ByVal SessId As Short,  _
                    ByVal DwnPartyCode As String,  _
                    ByVal DwnPartyName As String,  _
                    ByVal ProductId As String,  _
                    ByVal TotalKitSale As Double,  _
                    ByVal KitCommission As Double,  _
                    ByVal KitBusiness As Double,  _
                    ByVal TotalDwnKitSale As Double,  _
                    ByVal DwnKitCommission As Double,  _
                    ByVal DwnKitBusiness As Double,  _
                    ByVal TotalPV As Double,  _
                    ByVal TotalPVCommission As Double,  _
                    ByVal PVPer As Double,  _
                    ByVal SelfStatus As String,  _
                    ByVal DwnLnStatus As String,  _
                    ByVal TotalDwnPVCommission As Double,  _
                    ByVal DwnPVPer As Double,  _
                    ByVal FirmLogo() As Byte,  _
                    ByVal Firm1Logo() As Byte,  _
                    ByVal DwnTotalKitBusiness As Double,  _
                    ByVal SelfBusinessKit As Double,  _
                    ByVal CommssnOnPV As Double,  _
                    ByVal CommssnOnKitSale As Double,  _
                    ByVal TotalIncBySelf As Double,  _
                    ByVal GrandTotal As Double,  _
                    ByVal WelfareSct As Double,  _
                    ByVal CPD As Double,  _
                    ByVal NetIncentive As Double,  _
                    ByVal TotalDwnPV As Double,  _
                    ByVal DownPVPer As Double,  _
                    ByVal TotalDownBusiness As Double) As PayoutStatementRow
            Dim rowPayoutStatementRow As PayoutStatementRow = CType(Me.NewRow,PayoutStatementRow)
            Dim columnValuesArray() As Object = New Object() {SessId, DwnPartyCode, DwnPartyName, ProductId, TotalKitSale, KitCommission, KitBusiness, TotalDwnKitSale, DwnKitCommission, DwnKitBusiness, TotalPV, TotalPVCommission, PVPer, SelfStatus, DwnLnStatus, TotalDwnPVCommission, DwnPVPer, FirmLogo, Firm1Logo, DwnTotalKitBusiness, SelfBusinessKit, CommssnOnPV, CommssnOnKitSale, TotalIncBySelf, GrandTotal, WelfareSct, CPD, NetIncentive, TotalDwnPV, DownPVPer, TotalDownBusiness}
            rowPayoutStatementRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPayoutStatementRow)
            Return rowPayoutStatementRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PayoutStatementDataTable = CType(MyBase.Clone,PayoutStatementDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PayoutStatementDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSessId = MyBase.Columns("SessId")
            Me.columnDwnPartyCode = MyBase.Columns("DwnPartyCode")
            Me.columnDwnPartyName = MyBase.Columns("DwnPartyName")
            Me.columnProductId = MyBase.Columns("ProductId")
            Me.columnTotalKitSale = MyBase.Columns("TotalKitSale")
            Me.columnKitCommission = MyBase.Columns("KitCommission")
            Me.columnKitBusiness = MyBase.Columns("KitBusiness")
            Me.columnTotalDwnKitSale = MyBase.Columns("TotalDwnKitSale")
            Me.columnDwnKitCommission = MyBase.Columns("DwnKitCommission")
            Me.columnDwnKitBusiness = MyBase.Columns("DwnKitBusiness")
            Me.columnTotalPV = MyBase.Columns("TotalPV")
            Me.columnTotalPVCommission = MyBase.Columns("TotalPVCommission")
            Me.columnPVPer = MyBase.Columns("PVPer")
            Me.columnSelfStatus = MyBase.Columns("SelfStatus")
            Me.columnDwnLnStatus = MyBase.Columns("DwnLnStatus")
            Me.columnTotalDwnPVCommission = MyBase.Columns("TotalDwnPVCommission")
            Me.columnDwnPVPer = MyBase.Columns("DwnPVPer")
            Me.columnFirmLogo = MyBase.Columns("FirmLogo")
            Me.columnFirm1Logo = MyBase.Columns("Firm1Logo")
            Me.columnDwnTotalKitBusiness = MyBase.Columns("DwnTotalKitBusiness")
            Me.columnSelfBusinessKit = MyBase.Columns("SelfBusinessKit")
            Me.columnCommssnOnPV = MyBase.Columns("CommssnOnPV")
            Me.columnCommssnOnKitSale = MyBase.Columns("CommssnOnKitSale")
            Me.columnTotalIncBySelf = MyBase.Columns("TotalIncBySelf")
            Me.columnGrandTotal = MyBase.Columns("GrandTotal")
            Me.columnWelfareSct = MyBase.Columns("WelfareSct")
            Me.columnCPD = MyBase.Columns("CPD")
            Me.columnNetIncentive = MyBase.Columns("NetIncentive")
            Me.columnTotalDwnPV = MyBase.Columns("TotalDwnPV")
            Me.columnDownPVPer = MyBase.Columns("DownPVPer")
            Me.columnTotalDownBusiness = MyBase.Columns("TotalDownBusiness")
        End Sub
        
    End Class
    
End Class
