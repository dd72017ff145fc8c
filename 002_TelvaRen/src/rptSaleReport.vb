' Typed wrapper over a Crystal Reports definition. ReportClass loads the layout named by
' ResourceName, and the read-only properties give positional shortcuts to its five sections and
' three parameter fields. CachedrptSaleReport creates instances of this class for the report
' cache.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class rptSaleReport
    Inherits ReportClass

    ''' <summary>
    ''' The setter discards assignments, so the resource name always stays "rptSaleReport.rpt".
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptSaleReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Fields "
    ''' <summary>
    ''' These accessors are hidden from designer serialization and from the property grid. Each
    ''' section is read purely by position, Section1 at index 0 through Section5 at index 4. If the
    ''' layout in the .rpt gains, loses or reorders sections, each name returns a different section,
    ''' and an index past the end fails when read.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section1() As Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property
    ''' <summary>
    ''' Parameters are also read by index: PartyName is field 0, PartyAdd is field 1 and Info is
    ''' field 2. These names hold only while the parameter order in the .rpt matches. If that order
    ''' changes, a value set through one accessor lands on another parameter.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_PartyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_PartyAdd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_Info() As CrystalDecisions.Shared.IParameterField
        Get
            ' Reading this property needs at least three parameter fields in the definition; with
            ' fewer, the collection index is out of range.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
#End Region

End Class
