' Typed access to the layout embedded as rptPurchaseReport_Old.rpt, which ReportClass loads by the
' name returned from ResourceName. Five sections are exposed at indexes 0 to 4, and three
' parameters at indexes 0 to 2, all by position. CachedrptPurchaseReport_Old creates instances of
' this class for its report source.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class rptPurchaseReport_Old
    Inherits ReportClass

    ''' <summary>
    ''' Writes to ResourceName are ignored, so this class is tied to one embedded file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptPurchaseReport_Old.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) and Hidden keep these accessors off the property grid and out of serialized
    ''' designer code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            ' Section lookups are positional: SectionN reads index N-1 of the report definition.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PartyName() As IParameterField
        Get
            ' Parameter lookups start at index 0, so these accessors depend on the order of
            ' parameters in the .rpt.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PartyAdd() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Info() As IParameterField
        Get
            ' This class exposes only three parameters, indexes 0 to 2. rptPurchaseReport reads
            ' these same three positions and adds tax parameters at indexes 3 to 5.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property


End Class
