' Stands in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). No .rpt layout
' is read or rendered: a report keeps the tables SetDataSource hands it and the values
' SetParameterValue sets, for CrystalReportViewer to show.
Imports System.Data
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private ReadOnly mReportDefinition As New ReportDefinition
        Private ReadOnly mDataDefinition As New DataDefinition
        Private mNamed As Boolean
        Friend ReadOnly Tables As New List(Of DataTable)

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return mReportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return mDataDefinition
            End Get
        End Property

        ''' <summary>Takes a DataTable, or every table of a DataSet.</summary>
        Public Sub SetDataSource(ByVal dataSource As Object)
            Tables.Clear()
            If TypeOf dataSource Is DataSet Then
                For Each t As DataTable In CType(dataSource, DataSet).Tables
                    Tables.Add(t)
                Next
            ElseIf TypeOf dataSource Is DataTable Then
                Tables.Add(CType(dataSource, DataTable))
            ElseIf dataSource IsNot Nothing Then
                Throw New ArgumentException("SetDataSource takes a DataSet or a DataTable.")
            End If
        End Sub

        ''' <summary>Sets the parameter of that name (case ignored); an unknown name is added last.</summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            For Each f As ParameterFieldDefinition In Parameters()
                If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then
                    f.Value = value
                    Return
                End If
            Next
            Dim nf As ParameterFieldDefinition = mDataDefinition.ParameterFields(Parameters.Count)
            nf.Name = name
            nf.Value = value
        End Sub

        ''' <summary>Sets the parameter at that position of the report's parameter list.</summary>
        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            Parameters()
            mDataDefinition.ParameterFields(index).Value = value
        End Sub

        ''' <summary>There is no printer output: this does nothing.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
        End Sub

        ''' <summary>
        ''' The report's parameters in order. Their names come from the wrapper class's Parameter_X
        ''' properties: each returns DataDefinition.ParameterFields(i), so asking each once names
        ''' field i X.
        ''' </summary>
        Friend Function Parameters() As List(Of ParameterFieldDefinition)
            If Not mNamed Then
                mNamed = True
                For Each p As System.Reflection.PropertyInfo In Me.GetType().GetProperties()
                    If p.PropertyType Is GetType(IParameterField) AndAlso p.Name.StartsWith("Parameter_") AndAlso p.GetIndexParameters().Length = 0 Then
                        Dim f As ParameterFieldDefinition = TryCast(p.GetValue(Me, Nothing), ParameterFieldDefinition)
                        If f IsNot Nothing Then f.Name = p.Name.Substring("Parameter_".Length)
                    End If
                Next
            End If
            Return mDataDefinition.ParameterFields.Items
        End Function
    End Class

    ''' <summary>Base of the generated report wrappers, which override ResourceName.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
    End Class

    Public Class ReportDefinition
        Private ReadOnly mSections As New Sections

        Public ReadOnly Property Sections() As Sections
            Get
                Return mSections
            End Get
        End Property
    End Class

    ''' <summary>Answers for any position the wrapper asks for, the same Section each time.</summary>
    Public Class Sections
        Private ReadOnly mItems As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While mItems.Count <= index
                    mItems.Add(New Section)
                End While
                Return mItems(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

    Public Class DataDefinition
        Private ReadOnly mParameterFields As New ParameterFieldDefinitions

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return mParameterFields
            End Get
        End Property
    End Class

    ''' <summary>The parameter list; asking for a position past the end makes the fields up to it.</summary>
    Public Class ParameterFieldDefinitions
        Friend ReadOnly Items As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                While Items.Count <= index
                    Items.Add(New ParameterFieldDefinition)
                End While
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Friend Name As String = ""
        Friend Value As Object
    End Class

End Namespace
