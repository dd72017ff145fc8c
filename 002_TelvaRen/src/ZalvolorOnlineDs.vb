' Defines part of a typed DataSet in which a table builds its own columns and creates its own
' strongly typed rows. PayoutStatementDataTable adds 31 columns in a fixed order and hands out
' every new row as a PayoutStatementRow. It re-raises the base row events as typed events, and it
' builds an XML schema type that also places the dataset schema into a shared schema set.
' BillRptTableRow caches its owning BillRptTableDataTable when it is built. It exposes each column
' as a property that converts the stored value on read and writes through the row indexer. Option
' Strict Off lets the CType calls below use Visual Basic's runtime conversions on the Object
' values a row stores.
Option Strict Off
Option Explicit On

Partial Public Class ZalvolorOnlineDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PayoutStatementDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Adds the payout columns one after another, so their ordinals follow this order. On a
        ''' table with no columns yet, SessId is ordinal 0, TotalKitSale ordinal 4 and
        ''' TotalDownBusiness ordinal 30. Code that reads rows by index depends on this order, so a
        ''' new column is best appended at the end. Each column is kept in a field as well as in
        ''' Columns, so a rename or removal has to touch both.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Each column is built with Nothing as its expression, so it holds stored values, not
            ' computed ones. MappingType.Element makes it a child element, not an attribute, when
            ' the table is written as XML. SessId is Short, so only values from -32768 to 32767
            ' fit.
            Me.columnSessId = New Global.System.Data.DataColumn("SessId", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSessId)
            Me.columnDwnPartyCode = New Global.System.Data.DataColumn("DwnPartyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnPartyCode)
            Me.columnDwnPartyName = New Global.System.Data.DataColumn("DwnPartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnPartyName)
            Me.columnProductId = New Global.System.Data.DataColumn("ProductId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductId)
            ' The money and point figures are Double columns, so sums of them carry binary
            ' rounding error; for example, 0.1 + 0.2 gives 0.30000000000000004. Reports that
            ' compare or print totals need explicit rounding.
            Me.columnTotalKitSale = New Global.System.Data.DataColumn("TotalKitSale", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalKitSale)
            Me.columnKitCommission = New Global.System.Data.DataColumn("KitCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKitCommission)
            Me.columnKitBusiness = New Global.System.Data.DataColumn("KitBusiness", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKitBusiness)
            Me.columnTotalDwnKitSale = New Global.System.Data.DataColumn("TotalDwnKitSale", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDwnKitSale)
            Me.columnDwnKitCommission = New Global.System.Data.DataColumn("DwnKitCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnKitCommission)
            Me.columnDwnKitBusiness = New Global.System.Data.DataColumn("DwnKitBusiness", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnKitBusiness)
            Me.columnTotalPV = New Global.System.Data.DataColumn("TotalPV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPV)
            Me.columnTotalPVCommission = New Global.System.Data.DataColumn("TotalPVCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPVCommission)
            Me.columnPVPer = New Global.System.Data.DataColumn("PVPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPVPer)
            Me.columnSelfStatus = New Global.System.Data.DataColumn("SelfStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfStatus)
            Me.columnDwnLnStatus = New Global.System.Data.DataColumn("DwnLnStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnLnStatus)
            Me.columnTotalDwnPVCommission = New Global.System.Data.DataColumn("TotalDwnPVCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDwnPVCommission)
            Me.columnDwnPVPer = New Global.System.Data.DataColumn("DwnPVPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnPVPer)
            ' FirmLogo and Firm1Logo hold Byte arrays, so a whole binary image travels with each
            ' row, and it is written as base64 text when the table is saved as XML.
            Me.columnFirmLogo = New Global.System.Data.DataColumn("FirmLogo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirmLogo)
            Me.columnFirm1Logo = New Global.System.Data.DataColumn("Firm1Logo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirm1Logo)
            Me.columnDwnTotalKitBusiness = New Global.System.Data.DataColumn("DwnTotalKitBusiness", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwnTotalKitBusiness)
            Me.columnSelfBusinessKit = New Global.System.Data.DataColumn("SelfBusinessKit", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelfBusinessKit)
            Me.columnCommssnOnPV = New Global.System.Data.DataColumn("CommssnOnPV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommssnOnPV)
            Me.columnCommssnOnKitSale = New Global.System.Data.DataColumn("CommssnOnKitSale", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommssnOnKitSale)
            Me.columnTotalIncBySelf = New Global.System.Data.DataColumn("TotalIncBySelf", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIncBySelf)
            Me.columnGrandTotal = New Global.System.Data.DataColumn("GrandTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrandTotal)
            Me.columnWelfareSct = New Global.System.Data.DataColumn("WelfareSct", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWelfareSct)
            Me.columnCPD = New Global.System.Data.DataColumn("CPD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPD)
            Me.columnNetIncentive = New Global.System.Data.DataColumn("NetIncentive", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetIncentive)
            Me.columnTotalDwnPV = New Global.System.Data.DataColumn("TotalDwnPV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDwnPV)
            Me.columnDownPVPer = New Global.System.Data.DataColumn("DownPVPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDownPVPer)
            Me.columnTotalDownBusiness = New Global.System.Data.DataColumn("TotalDownBusiness", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDownBusiness)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPayoutStatementRow() As PayoutStatementRow
            ' DataTable.NewRow calls the NewRowFromBuilder override below, which is why this cast
            ' succeeds. The returned row is detached until it is added to Rows.
            Return CType(Me.NewRow,PayoutStatementRow)
        End Function
        
        ''' <summary>
        ''' Rows that the table creates for itself come from here, so they are PayoutStatementRow
        ''' instances. The casts in the event overrides below rely on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PayoutStatementRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the DataTable base class the row type, which it uses when it builds arrays of
        ''' rows, such as the result of Select.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PayoutStatementRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so handlers on the untyped RowChanged event run before
            ' the typed PayoutStatementRowChanged event. Without the call, the untyped event and
            ' anything bound to it would stop firing.
            MyBase.OnRowChanged(e)
            RaiseEvent PayoutStatementRowChanged(Me, New PayoutStatementRowChangeEvent(CType(e.Row,PayoutStatementRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PayoutStatementRowChanging(Me, New PayoutStatementRowChangeEvent(CType(e.Row,PayoutStatementRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' By the time this runs, the row is in the Deleted state, so handlers can read its
            ' values only through DataRowVersion.Original; reading its current values throws.
            RaiseEvent PayoutStatementRowDeleted(Me, New PayoutStatementRowChangeEvent(CType(e.Row,PayoutStatementRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' This is raised before the row is marked Deleted, so it is the last point at which
            ' handlers can still read the row's current values.
            RaiseEvent PayoutStatementRowDeleting(Me, New PayoutStatementRowChangeEvent(CType(e.Row,PayoutStatementRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted.
        ''' No deletion is left for a data adapter to send, so a caller that needs one must call
        ''' Delete on the row instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePayoutStatementRow(ByVal row As PayoutStatementRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the XML schema type that describes this table on its own. The type names the
        ''' dataset namespace and the table class, and it leaves the content open to schema and
        ''' diffgram elements. It also puts the dataset schema into xs so the type can be resolved,
        ''' and it skips the add when a schema whose bytes compare equal is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh ZalvolorOnlineDs is created only to read its Namespace and its serializable
            ' schema. Rows held by other dataset instances play no part here.
            Dim ds As ZalvolorOnlineDs = New ZalvolorOnlineDs()
            ' The first wildcard admits elements from the XML Schema namespace, so an inline
            ' schema may come before the data; MinOccurs 0 makes it optional.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded MaxOccurs, so any number
            ' of these elements may appear.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates an element where a schema for it is known and skips it
            ' otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 makes one diffgram element required, and the rows travel inside it;
            ' MaxOccurs stays at its default of 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed namespace and tableTypeName attributes let a consumer of the schema
            ' identify the dataset namespace and the table class this type stands for.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PayoutStatementDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' GetSchemaSerializable returns the schema of the whole dataset, not just this table,
            ' so that schema is what gets matched against xs or added to it.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas in the same target namespace are candidates; if xs has none there, the
            ' comparison is skipped and the schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written to s1 once, and each candidate is written to
                    ' s2 in turn, so the test compares serialized bytes rather than object
                    ' identity.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) empties s2 before each candidate is written, so leftover
                        ' bytes from a longer earlier candidate cannot spill into the next
                        ' comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules a candidate out without reading any bytes; for
                        ' example, lengths of 2048 and 2050 move straight on to the next schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance one byte per test, and the loop stops at the
                            ' first unequal pair or when s1 runs out. The body is empty because
                            ' the condition does all the work.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When s1 has been read to its end, the candidate counts as already
                            ' present and the type is returned without adding dsSchema. The
                            ' Finally block still closes both streams on this early return.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Nothing checks guard the Close calls. Both streams are created before
                    ' the Try, so they are set whenever this block runs.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs has no schema in that namespace or none of its schemas matched, so
            ' dsSchema is added. If schemas already existed in that namespace, xs then holds more
            ' than one for it.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BillRptTableRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Only code in the same assembly can build these rows directly; the DataTable supplies the
        ''' builder when it creates a row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cast once and cached, and every property below reaches its
            ' column through this field. The cast throws InvalidCastException if the row does not
            ' belong to a BillRptTableDataTable.
            Me.tableBillRptTable = CType(Me.Table,BillRptTableDataTable)
        End Sub
        
        ''' <summary>
        ''' Each property looks up its column by the column object, not by name, so renaming a
        ''' column does not break it as long as the table field still refers to that column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo() As String
            Get
                Try 
                    ' The row indexer returns Object, and CType converts it with Visual Basic's
                    ' runtime rules. A DBNull value cannot be converted to String, which is what
                    ' raises InvalidCastException here.
                    Return CType(Me(Me.tableBillRptTable.BillNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The cast failure is rethrown as StrongTypingException with the original as
                    ' its inner exception. Callers that may meet an empty cell should test the
                    ' column with IsNull on the row before reading.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing goes through the DataRow indexer, which converts the value to the
                ' column's DataType and raises the table's column change events. A value it cannot
                ' convert makes the indexer throw.
                Me(Me.tableBillRptTable.BillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate() As Date
            Get
                Try 
                    ' The runtime conversion to Date also accepts a stored string in a
                    ' recognizable date format; a DBNull value still fails with
                    ' InvalidCastException.
                    Return CType(Me(Me.tableBillRptTable.BillDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoldBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.SoldByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldBy' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.SoldByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormNo() As Long
            Get
                Try 
                    ' The conversion to Long rounds a fractional value half to even, so a stored
                    ' 2.5 reads as 2 and 3.5 reads as 4; a numeric string such as "12" converts as
                    ' well.
                    Return CType(Me(Me.tableBillRptTable.FormNoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.FormNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductId() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.ProductIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductId' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.ProductIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.ProductNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductName' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.ProductNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BatchNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BatchNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BatchNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BatchNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Long
            Get
                Try 
                    ' Qty uses the same Long conversion, so a stored 7.5 would read back as 8.
                    Return CType(Me(Me.tableBillRptTable.QtyColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As Double
            Get
                Try 
                    ' Rate, like the other Double properties, never reads an empty cell as 0; a
                    ' DBNull raises StrongTypingException instead.
                    Return CType(Me(Me.tableBillRptTable.RateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BVValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BVValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BVValue' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BVValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TaxPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxPer' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TaxPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TaxAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAmount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetAmount() As Double
            Get
                Try 
                    ' TaxPer, TaxAmount, NetAmount and TotalTax are stored separately, and this
                    ' row computes none of them from Rate or Qty. Whatever fills the table has to
                    ' keep them consistent.
                    Return CType(Me(Me.tableBillRptTable.NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetAmount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalTax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TotalTaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTax' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDiscount() As Double
            Get
                Return CType(Me(Me.tableBillRptTable.TotalDiscountColumn),Double)
            End Get
            Set
                Me(Me.tableBillRptTable.TotalDiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetPayable() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.NetPayableColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetPayable' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.NetPayableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BV() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BV' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetBV() As Double
            Get
                Try 
                    ' BV, BVValue and NetBV are independent columns that the row never derives
                    ' from one another, so each one must be set when the row is filled.
                    Return CType(Me(Me.tableBillRptTable.NetBVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetBV' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.NetBVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Series() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.SeriesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Series' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.SeriesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MRP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.MRPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MRP' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.MRPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RndOff() As Double
            Get
                Try 
                    ' RndOff is stored, not computed; the row does nothing to tie it to NetPayable
                    ' or Amount.
                    Return CType(Me(Me.tableBillRptTable.RndOffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RndOff' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.RndOffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillFor() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BillForColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillFor' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BillForColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.DiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiscountAmt() As Double
            Get
                Try 
                    ' Discount and DiscountAmt are held apart, so nothing here works out the
                    ' amount from the rate or the reverse.
                    Return CType(Me(Me.tableBillRptTable.DiscountAmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscountAmt' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.DiscountAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CardAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.CardAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardAmount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.CardAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirmLogo() As Byte()
            Get
                Try 
                    ' CType to a Byte array is a plain array cast. DBNull and any other non-array
                    ' value both fail with InvalidCastException, and both are reported with the
                    ' DBNull message below.
                    Return CType(Me(Me.tableBillRptTable.FirmLogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirmLogo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.FirmLogoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
