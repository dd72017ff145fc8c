Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("rptDs"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class rptDs
    Inherits Global.System.Data.DataSet

    Private tableTaxDs As TaxDsDataTable

    Private tableOrderDs As OrderDsDataTable

    Private tableReturnDs As ReturnDsDataTable

    Private tableWRBill As WRBillDataTable

    Private tableAccountDs As AccountDsDataTable

    Private tableCardDetail As CardDetailDataTable

    Private tableSaleReportDs As SaleReportDsDataTable

    Private tablePartyWiseCardDetail As PartyWiseCardDetailDataTable

    Private tableBillRptTable As BillRptTableDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TaxDs")) Is Nothing) Then
                MyBase.Tables.Add(New TaxDsDataTable(ds.Tables("TaxDs")))
            End If
            If (Not (ds.Tables("OrderDs")) Is Nothing) Then
                MyBase.Tables.Add(New OrderDsDataTable(ds.Tables("OrderDs")))
            End If
            If (Not (ds.Tables("ReturnDs")) Is Nothing) Then
                MyBase.Tables.Add(New ReturnDsDataTable(ds.Tables("ReturnDs")))
            End If
            If (Not (ds.Tables("WRBill")) Is Nothing) Then
                MyBase.Tables.Add(New WRBillDataTable(ds.Tables("WRBill")))
            End If
            If (Not (ds.Tables("AccountDs")) Is Nothing) Then
                MyBase.Tables.Add(New AccountDsDataTable(ds.Tables("AccountDs")))
            End If
            If (Not (ds.Tables("CardDetail")) Is Nothing) Then
                MyBase.Tables.Add(New CardDetailDataTable(ds.Tables("CardDetail")))
            End If
            If (Not (ds.Tables("SaleReportDs")) Is Nothing) Then
                MyBase.Tables.Add(New SaleReportDsDataTable(ds.Tables("SaleReportDs")))
            End If
            If (Not (ds.Tables("PartyWiseCardDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PartyWiseCardDetailDataTable(ds.Tables("PartyWiseCardDetail")))
            End If
            If (Not (ds.Tables("BillRptTable")) Is Nothing) Then
                MyBase.Tables.Add(New BillRptTableDataTable(ds.Tables("BillRptTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TaxDs() As TaxDsDataTable
        Get
            Return Me.tableTaxDs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OrderDs() As OrderDsDataTable
        Get
            Return Me.tableOrderDs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ReturnDs() As ReturnDsDataTable
        Get
            Return Me.tableReturnDs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property WRBill() As WRBillDataTable
        Get
            Return Me.tableWRBill
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AccountDs() As AccountDsDataTable
        Get
            Return Me.tableAccountDs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property CardDetail() As CardDetailDataTable
        Get
            Return Me.tableCardDetail
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SaleReportDs() As SaleReportDsDataTable
        Get
            Return Me.tableSaleReportDs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PartyWiseCardDetail() As PartyWiseCardDetailDataTable
        Get
            Return Me.tablePartyWiseCardDetail
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BillRptTable() As BillRptTableDataTable
        Get
            Return Me.tableBillRptTable
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As rptDs = CType(MyBase.Clone, rptDs)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TaxDs")) Is Nothing) Then
                MyBase.Tables.Add(New TaxDsDataTable(ds.Tables("TaxDs")))
            End If
            If (Not (ds.Tables("OrderDs")) Is Nothing) Then
                MyBase.Tables.Add(New OrderDsDataTable(ds.Tables("OrderDs")))
            End If
            If (Not (ds.Tables("ReturnDs")) Is Nothing) Then
                MyBase.Tables.Add(New ReturnDsDataTable(ds.Tables("ReturnDs")))
            End If
            If (Not (ds.Tables("WRBill")) Is Nothing) Then
                MyBase.Tables.Add(New WRBillDataTable(ds.Tables("WRBill")))
            End If
            If (Not (ds.Tables("AccountDs")) Is Nothing) Then
                MyBase.Tables.Add(New AccountDsDataTable(ds.Tables("AccountDs")))
            End If
            If (Not (ds.Tables("CardDetail")) Is Nothing) Then
                MyBase.Tables.Add(New CardDetailDataTable(ds.Tables("CardDetail")))
            End If
            If (Not (ds.Tables("SaleReportDs")) Is Nothing) Then
                MyBase.Tables.Add(New SaleReportDsDataTable(ds.Tables("SaleReportDs")))
            End If
            If (Not (ds.Tables("PartyWiseCardDetail")) Is Nothing) Then
                MyBase.Tables.Add(New PartyWiseCardDetailDataTable(ds.Tables("PartyWiseCardDetail")))
            End If
            If (Not (ds.Tables("BillRptTable")) Is Nothing) Then
                MyBase.Tables.Add(New BillRptTableDataTable(ds.Tables("BillRptTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTaxDs = CType(MyBase.Tables("TaxDs"), TaxDsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTaxDs) Is Nothing) Then
                Me.tableTaxDs.InitVars()
            End If
        End If
        Me.tableOrderDs = CType(MyBase.Tables("OrderDs"), OrderDsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableOrderDs) Is Nothing) Then
                Me.tableOrderDs.InitVars()
            End If
        End If
        Me.tableReturnDs = CType(MyBase.Tables("ReturnDs"), ReturnDsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReturnDs) Is Nothing) Then
                Me.tableReturnDs.InitVars()
            End If
        End If
        Me.tableWRBill = CType(MyBase.Tables("WRBill"), WRBillDataTable)
        If (initTable = True) Then
            If (Not (Me.tableWRBill) Is Nothing) Then
                Me.tableWRBill.InitVars()
            End If
        End If
        Me.tableAccountDs = CType(MyBase.Tables("AccountDs"), AccountDsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAccountDs) Is Nothing) Then
                Me.tableAccountDs.InitVars()
            End If
        End If
        Me.tableCardDetail = CType(MyBase.Tables("CardDetail"), CardDetailDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCardDetail) Is Nothing) Then
                Me.tableCardDetail.InitVars()
            End If
        End If
        Me.tableSaleReportDs = CType(MyBase.Tables("SaleReportDs"), SaleReportDsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSaleReportDs) Is Nothing) Then
                Me.tableSaleReportDs.InitVars()
            End If
        End If
        Me.tablePartyWiseCardDetail = CType(MyBase.Tables("PartyWiseCardDetail"), PartyWiseCardDetailDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePartyWiseCardDetail) Is Nothing) Then
                Me.tablePartyWiseCardDetail.InitVars()
            End If
        End If
        Me.tableBillRptTable = CType(MyBase.Tables("BillRptTable"), BillRptTableDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBillRptTable) Is Nothing) Then
                Me.tableBillRptTable.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "rptDs"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/rptDs.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTaxDs = New TaxDsDataTable()
        MyBase.Tables.Add(Me.tableTaxDs)
        Me.tableOrderDs = New OrderDsDataTable()
        MyBase.Tables.Add(Me.tableOrderDs)
        Me.tableReturnDs = New ReturnDsDataTable()
        MyBase.Tables.Add(Me.tableReturnDs)
        Me.tableWRBill = New WRBillDataTable()
        MyBase.Tables.Add(Me.tableWRBill)
        Me.tableAccountDs = New AccountDsDataTable()
        MyBase.Tables.Add(Me.tableAccountDs)
        Me.tableCardDetail = New CardDetailDataTable()
        MyBase.Tables.Add(Me.tableCardDetail)
        Me.tableSaleReportDs = New SaleReportDsDataTable()
        MyBase.Tables.Add(Me.tableSaleReportDs)
        Me.tablePartyWiseCardDetail = New PartyWiseCardDetailDataTable()
        MyBase.Tables.Add(Me.tablePartyWiseCardDetail)
        Me.tableBillRptTable = New BillRptTableDataTable()
        MyBase.Tables.Add(Me.tableBillRptTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTaxDs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeOrderDs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeReturnDs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeWRBill() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAccountDs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeCardDetail() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeSaleReportDs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePartyWiseCardDetail() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeBillRptTable() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As rptDs = New rptDs()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class TaxDsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProdCode As Global.System.Data.DataColumn

        Private columnProdName As Global.System.Data.DataColumn

        Private columnVatTax As Global.System.Data.DataColumn

        Private columnCstTax As Global.System.Data.DataColumn

        Private columnWithCForm As Global.System.Data.DataColumn

        Private columnCatName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TaxDs"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProdCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProdCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProdNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProdName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VatTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVatTax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CstTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCstTax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WithCFormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithCForm
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CatNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TaxDsRow
            Get
                Return CType(Me.Rows(index), TaxDsRow)
            End Get
        End Property

        Public Event TaxDsRowChanging As TaxDsRowChangeEventHandler

        Public Event TaxDsRowChanged As TaxDsRowChangeEventHandler

        Public Event TaxDsRowDeleting As TaxDsRowChangeEventHandler

        Public Event TaxDsRowDeleted As TaxDsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTaxDsRow(ByVal row As TaxDsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTaxDsRow(ByVal ProdCode As String, ByVal ProdName As String, ByVal VatTax As Double, ByVal CstTax As Double, ByVal WithCForm As Double, ByVal CatName As String) As TaxDsRow
            Dim rowTaxDsRow As TaxDsRow = CType(Me.NewRow, TaxDsRow)
            Dim columnValuesArray() As Object = New Object() {ProdCode, ProdName, VatTax, CstTax, WithCForm, CatName}
            rowTaxDsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTaxDsRow)
            Return rowTaxDsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TaxDsDataTable = CType(MyBase.Clone, TaxDsDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TaxDsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnProdCode = MyBase.Columns("ProdCode")
            Me.columnProdName = MyBase.Columns("ProdName")
            Me.columnVatTax = MyBase.Columns("VatTax")
            Me.columnCstTax = MyBase.Columns("CstTax")
            Me.columnWithCForm = MyBase.Columns("WithCForm")
            Me.columnCatName = MyBase.Columns("CatName")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnProdCode = New Global.System.Data.DataColumn("ProdCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdCode)
            Me.columnProdName = New Global.System.Data.DataColumn("ProdName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdName)
            Me.columnVatTax = New Global.System.Data.DataColumn("VatTax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVatTax)
            Me.columnCstTax = New Global.System.Data.DataColumn("CstTax", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCstTax)
            Me.columnWithCForm = New Global.System.Data.DataColumn("WithCForm", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithCForm)
            Me.columnCatName = New Global.System.Data.DataColumn("CatName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatName)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTaxDsRow() As TaxDsRow
            Return CType(Me.NewRow, TaxDsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TaxDsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TaxDsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TaxDsRowChangedEvent) Is Nothing) Then
                RaiseEvent TaxDsRowChanged(Me, New TaxDsRowChangeEvent(CType(e.Row, TaxDsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TaxDsRowChangingEvent) Is Nothing) Then
                RaiseEvent TaxDsRowChanging(Me, New TaxDsRowChangeEvent(CType(e.Row, TaxDsRow), e.Action))
            End If
        End Sub

    End Class
End Class
