' Strongly typed access to the layout embedded as RptPartyIncentiveSummary.rpt. ResourceName tells
' ReportClass which embedded layout to load, and the read-only properties then reach into that
' loaded definition by position: seven sections and three parameter fields. Because every accessor
' uses an ordinal, each one stays correct only while the .rpt keeps its sections and parameters in
' the same order.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class RptPartyIncentiveSummary
    Inherits ReportClass

    ''' <summary>
    ''' The setter discards assignments, so this class always loads the same embedded layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptPartyIncentiveSummary.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) hides these accessors from the property grid, and Hidden stops the designer
    ''' from writing them into serialized code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            ' Index 0 is the first section in the layout's order; the number in an accessor's name
            ' does not give its index.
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
    Public ReadOnly Property Section6() As Section
        Get
            ' Names and positions differ here: Section6 is the third section (index 2) and
            ' Section7 is the fifth (index 4), while Section3 is the fourth (index 3). Look
            ' sections up by index, not by the number in the name.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompName() As IParameterField
        Get
            ' Parameters are also taken by position, so Parameter_CompName returns whatever
            ' parameter is first in the layout. If the .rpt adds or reorders parameters, these
            ' getters return a different field than their names suggest.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompAdd() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RptHeading() As IParameterField
        Get
            ' The last of three parameter accessors, at index 2; a layout with fewer than three
            ' parameters has no field at this position.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class
