' Defines the typed data set rptDs and two typed tables for report data. CardDetailDataTable holds
' bill, form and payment columns, and SaleReportDsDataTable holds TIN, bill, party and per-slab
' amount columns. Each table builds its columns once in InitClass and keeps references to them in
' private fields. InitVars re-binds those fields by column name after a clone or deserialization.
' Rows are created through NewRow, which the NewRowFromBuilder override turns into typed rows, and
' base row-change callbacks are re-raised as typed events. GetTypedTableSchema gives XML
' serialization a schema and adds the data set schema to the caller's set only when no matching
' schema is already there.
Option Strict Off
Option Explicit On

Partial Public Class rptDs
    Inherits Global.System.Data.DataSet

    Partial Public Class CardDetailDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Returns the cached column reference set by InitClass or InitVars. It is the same
        ''' DataColumn object held in Columns, so callers can index rows with it without a lookup by
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NetPayableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetPayable
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CardAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CashAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashAmount
            End Get
        End Property

        ''' <summary>
        ''' Just reports Rows.Count, deleted rows still in the collection included. Browsable(False)
        ''' keeps it out of designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. The cast holds because NewRowFromBuilder creates every row of
        ''' this table as a CardDetailRow, and an index outside 0 to Count-1 fails inside
        ''' Rows(index).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As CardDetailRow
            Get
                Return CType(Me.Rows(index), CardDetailRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised by the OnRow* overrides below, each after the base
        ''' handler has run, so listeners to the untyped DataTable events see a change first.
        ''' </summary>
        Public Event CardDetailRowChanging As CardDetailRowChangeEventHandler

        Public Event CardDetailRowChanged As CardDetailRowChangeEventHandler

        Public Event CardDetailRowDeleting As CardDetailRowChangeEventHandler

        Public Event CardDetailRowDeleted As CardDetailRowChangeEventHandler

        ''' <summary>
        ''' Attaches a row made by NewCardDetailRow. DataRowCollection.Add rejects a row that
        ''' belongs to another table or is already attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddCardDetailRow(ByVal row As CardDetailRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and attaches a row in one call. Parameter order must stay in step with the column
        ''' order in InitClass, because the values go in by position.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddCardDetailRow(ByVal BillDate As Date, ByVal BillNo As String, ByVal FormNo As Long, ByVal Amount As Double, ByVal TaxAmount As Double, ByVal NetPayable As Double, ByVal CardAmount As Double, ByVal CashAmount As Double) As CardDetailRow
            Dim rowCardDetailRow As CardDetailRow = CType(Me.NewRow, CardDetailRow)
            ' Position i of this array lands in column i. For example, AddCardDetailRow(d, "B7",
            ' 12, 100, 5, 105, 60, 45) puts 60 in CardAmount and 45 in CashAmount; reordering
            ' columns without reordering this array would shift every value.
            Dim columnValuesArray() As Object = New Object() {BillDate, BillNo, FormNo, Amount, TaxAmount, NetPayable, CardAmount, CashAmount}
            rowCardDetailRow.ItemArray = columnValuesArray
            ' Adding raises the Changing and Changed callbacks with an Add action, which the
            ' overrides below forward as typed events.
            Me.Rows.Add(rowCardDetailRow)
            Return rowCardDetailRow
        End Function

        ''' <summary>
        ''' Enumerates Rows directly, so For Each over the table yields the rows themselves, typed
        ''' as CardDetailRow by NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base clone copies the schema into a fresh instance from CreateInstance. InitVars
        ''' then points the cached column fields at the columns the clone actually holds, so its
        ''' column properties do not refer to this table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CardDetailDataTable = CType(MyBase.Clone, CardDetailDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base class calls this whenever it needs a new empty table. That keeps clones of the
        ''' typed class, which the CType in Clone relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CardDetailDataTable
        End Function

        ''' <summary>
        ''' Binds each field by the exact column name used in InitClass. If a name is not found,
        ''' DataColumnCollection's string indexer returns Nothing, so renaming a column in one place
        ''' but not the other leaves that property Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnBillDate = Me.Columns("BillDate")
            Me.columnBillNo = Me.Columns("BillNo")
            Me.columnFormNo = Me.Columns("FormNo")
            Me.columnAmount = Me.Columns("Amount")
            Me.columnTaxAmount = Me.Columns("TaxAmount")
            Me.columnNetPayable = Me.Columns("NetPayable")
            Me.columnCardAmount = Me.Columns("CardAmount")
            Me.columnCashAmount = Me.Columns("CashAmount")
        End Sub

        ''' <summary>
        ''' Creates the schema: column types are fixed here, and the Add order sets the ItemArray
        ''' positions that AddCardDetailRow depends on. MappingType.Element writes each value as a
        ''' child element in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnBillDate = New Global.System.Data.DataColumn("BillDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBillDate)
            Me.columnBillNo = New Global.System.Data.DataColumn("BillNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBillNo)
            Me.columnFormNo = New Global.System.Data.DataColumn("FormNo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFormNo)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAmount)
            Me.columnTaxAmount = New Global.System.Data.DataColumn("TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTaxAmount)
            Me.columnNetPayable = New Global.System.Data.DataColumn("NetPayable", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNetPayable)
            Me.columnCardAmount = New Global.System.Data.DataColumn("CardAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCardAmount)
            Me.columnCashAmount = New Global.System.Data.DataColumn("CashAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCashAmount)
        End Sub

        ''' <summary>
        ''' Returns a detached row with the table's schema. It is not part of Rows until passed to
        ''' AddCardDetailRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewCardDetailRow() As CardDetailRow
            Return CType(Me.NewRow, CardDetailRow)
        End Function

        ''' <summary>
        ''' Hook that DataTable.NewRow uses to build rows. Returning CardDetailRow here is what
        ''' makes the row casts in this class succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CardDetailRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class the concrete row type, which it uses when it allocates typed row
        ''' arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CardDetailRow)
        End Function

        ''' <summary>
        ''' Calls the base first so untyped handlers run, then re-raises the same row and action as
        ''' a typed event. The cast of e.Row relies on NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CardDetailRowChanged(Me, New CardDetailRowChangeEvent(CType(e.Row, CardDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before a change is committed. As with Changed, the base event goes out before the
        ''' typed one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CardDetailRowChanging(Me, New CardDetailRowChangeEvent(CType(e.Row, CardDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after deletion. The row passed on is in the Deleted state, so reading its current
        ''' values from a handler is not possible.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CardDetailRowDeleted(Me, New CardDetailRowChangeEvent(CType(e.Row, CardDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before deletion, while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CardDetailRowDeleting(Me, New CardDetailRowChangeEvent(CType(e.Row, CardDetailRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, instead of marking it Deleted
        ''' as DataRow.Delete does, so no pending deletion is kept for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveCardDetailRow(ByVal row As CardDetailRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Supplies the XML schema type for the table, for use by an XmlSchemaProviderAttribute
        ''' that names this method. The type is a sequence of any content from the XML Schema
        ''' namespace and then the diffgram namespace. It carries two fixed attributes naming the
        ''' data set namespace and the table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As rptDs = New rptDs
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded maxOccurs, so any number of schema
            ' elements, including none, may come first.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs is left at its default of 1, so exactly one diffgram element is required
            ' after the schema items. Lax means it is validated only where a declaration is known.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CardDetailDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The full data set schema. The rest of the method avoids putting a second copy into
            ' xs when this method is called for more than one table or more than once.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas with the same target namespace are candidates. When none exist, control
            ' skips straight to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Serializes this data set's schema once, and each candidate is compared
                    ' against these bytes.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        ' Reuses one buffer for every candidate, so it is emptied before each
                        ' write. Otherwise bytes from the previous candidate would remain.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap precheck. Candidates of a different size are
                        ' passed over without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Reads byte pairs in step until s1 is exhausted or a pair differs.
                            ' Both streams start at 0 and have the same length, so they advance
                            ' together.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 counts as a match. In that case the set
                            ' already holds this schema, and the method returns without adding it.
                            If (s1.Position = s1.Length) Then
                                ' An early return from inside Try still runs the Finally block, so
                                ' both streams are closed on this path too.
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Closes both buffers on every exit: normal completion, early return, or an
                    ' exception from Write.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when no candidate matched or the namespace was absent. The data set schema
            ' is added so that the type's fixed namespace attribute can be resolved.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class SaleReportDsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column references, filled by InitClass or InitVars. Field names mirror column
        ''' names that are not valid identifiers; for example, column "12.5%NetAmount" is held in
        ''' column_12_5_NetAmount, as InitVars shows.
        ''' </summary>
        Private columnTinNo As Global.System.Data.DataColumn

        Private columnBillNo As Global.System.Data.DataColumn

        Private columnBillDate As Global.System.Data.DataColumn

        Private columnPartyName As Global.System.Data.DataColumn

        Private columnPartyCode As Global.System.Data.DataColumn

        Private column_0_NetAmount As Global.System.Data.DataColumn

        Private column_4_NetAmount As Global.System.Data.DataColumn

        Private column_4_TaxAmount As Global.System.Data.DataColumn

        Private column_12_5_NetAmount As Global.System.Data.DataColumn

        Private column_12_5_TaxAmount As Global.System.Data.DataColumn

        ''' <summary>
        ''' Default constructor: names the table and builds its columns. BeginInit and EndInit
        ''' bracket InitClass so the column additions are handled as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "SaleReportDs"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ' data set's value. Otherwise they are left to be inherited from whatever data set
            ' this table joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, since they are not compared
            ' with the data set.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Deserialization constructor: the base restores the columns from the stream. InitVars
        ''' must follow, or every column property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TinNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTinNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BillNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BillDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBillDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PartyCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyCode
            End Get
        End Property

        ''' <summary>
        ''' Property names begin with an underscore because the column names begin with a digit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property _0_NetAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_0_NetAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property _4_NetAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4_NetAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property _4_TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_4_TaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property _12_5_NetAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_12_5_NetAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property _12_5_TaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_12_5_TaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. The cast relies on NewRowFromBuilder creating SaleReportDsRow instances,
        ''' and an index out of range fails in Rows(index).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As SaleReportDsRow
            Get
                Return CType(Me.Rows(index), SaleReportDsRow)
            End Get
        End Property

        Public Event SaleReportDsRowChanging As SaleReportDsRowChangeEventHandler

        Public Event SaleReportDsRowChanged As SaleReportDsRowChangeEventHandler

        Public Event SaleReportDsRowDeleting As SaleReportDsRowChangeEventHandler

        Public Event SaleReportDsRowDeleted As SaleReportDsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddSaleReportDsRow(ByVal row As SaleReportDsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by position, so this parameter order must match the column order in
        ''' InitClass. For example, the ninth argument lands in "12.5%NetAmount".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddSaleReportDsRow(ByVal TinNo As String, ByVal BillNo As String, ByVal BillDate As Date, ByVal PartyName As String, ByVal PartyCode As String, ByVal _0_NetAmount As Double, ByVal _4_NetAmount As Double, ByVal _4_TaxAmount As Double, ByVal _12_5_NetAmount As Double, ByVal _12_5_TaxAmount As Double) As SaleReportDsRow
            Dim rowSaleReportDsRow As SaleReportDsRow = CType(Me.NewRow, SaleReportDsRow)
            Dim columnValuesArray() As Object = New Object() {TinNo, BillNo, BillDate, PartyName, PartyCode, _0_NetAmount, _4_NetAmount, _4_TaxAmount, _12_5_NetAmount, _12_5_TaxAmount}
            rowSaleReportDsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSaleReportDsRow)
            Return rowSaleReportDsRow
        End Function

        ''' <summary>
        ''' Enumerates Rows directly, yielding the SaleReportDsRow objects themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Re-binds the cached fields to the clone's own columns after the base copy, as in
        ''' CardDetailDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SaleReportDsDataTable = CType(MyBase.Clone, SaleReportDsDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SaleReportDsDataTable
        End Function

        ''' <summary>
        ''' Binds fields by exact column name, including the % and . characters. A name that differs
        ''' from InitClass leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnTinNo = Me.Columns("TinNo")
            Me.columnBillNo = Me.Columns("BillNo")
            Me.columnBillDate = Me.Columns("BillDate")
            Me.columnPartyName = Me.Columns("PartyName")
            Me.columnPartyCode = Me.Columns("PartyCode")
            Me.column_0_NetAmount = Me.Columns("0%NetAmount")
            Me.column_4_NetAmount = Me.Columns("4%NetAmount")
            Me.column_4_TaxAmount = Me.Columns("4%TaxAmount")
            Me.column_12_5_NetAmount = Me.Columns("12.5%NetAmount")
            Me.column_12_5_TaxAmount = Me.Columns("12.5%TaxAmount")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' TinNo alone uses MappingType.Attribute, so in XML it is written as an attribute of
            ' the row element while every other column is a child element.
            Me.columnTinNo = New Global.System.Data.DataColumn("TinNo", GetType(String), Nothing, Global.System.Data.MappingType.Attribute)
            Me.Columns.Add(Me.columnTinNo)
            Me.columnBillNo = New Global.System.Data.DataColumn("BillNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBillNo)
            Me.columnBillDate = New Global.System.Data.DataColumn("BillDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBillDate)
            Me.columnPartyName = New Global.System.Data.DataColumn("PartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPartyName)
            Me.columnPartyCode = New Global.System.Data.DataColumn("PartyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPartyCode)
            Me.column_0_NetAmount = New Global.System.Data.DataColumn("0%NetAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_0_NetAmount)
            Me.column_4_NetAmount = New Global.System.Data.DataColumn("4%NetAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_4_NetAmount)
            Me.column_4_TaxAmount = New Global.System.Data.DataColumn("4%TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_4_TaxAmount)
            Me.column_12_5_NetAmount = New Global.System.Data.DataColumn("12.5%NetAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_12_5_NetAmount)
            Me.column_12_5_TaxAmount = New Global.System.Data.DataColumn("12.5%TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_12_5_TaxAmount)
            ' Gives the TinNo attribute an explicit XML namespace. Without it, the attribute would
            ' be written unqualified.
            Me.columnTinNo.Namespace = "http://tempuri.org/rptDs.xsd"
        End Sub

        ''' <summary>
        ''' Returns a detached row. Attach it with AddSaleReportDsRow(row).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewSaleReportDsRow() As SaleReportDsRow
            Return CType(Me.NewRow, SaleReportDsRow)
        End Function

        ''' <summary>
        ''' Hook behind NewRow, which makes the SaleReportDsRow casts in this class valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SaleReportDsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SaleReportDsRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed event receives the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SaleReportDsRowChanged(Me, New SaleReportDsRowChangeEvent(CType(e.Row, SaleReportDsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SaleReportDsRowChanging(Me, New SaleReportDsRowChangeEvent(CType(e.Row, SaleReportDsRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SaleReportDsRowDeleted(Me, New SaleReportDsRowChangeEvent(CType(e.Row, SaleReportDsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row is still readable, before it is marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SaleReportDsRowDeleting(Me, New SaleReportDsRowChangeEvent(CType(e.Row, SaleReportDsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from Rows outright, so no Deleted row is left behind to be reported as a
        ''' pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveSaleReportDsRow(ByVal row As SaleReportDsRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

End Class
