' Typed wrapper for the Crystal Reports layout named by ResourceName, loaded through ReportClass.
' It exposes only five positional section accessors and no parameter accessors, so any report
' inputs must be supplied some other way. CachedrptSummaryAccount creates instances of this class
' for the report cache.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class rptSummaryAccount
    Inherits ReportClass

    ''' <summary>
    ''' Assignments are ignored, so "rptSummaryAccount.rpt" is always the resource loaded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptSummaryAccount.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Fields "

    ''' <summary>
    ''' Hidden from designer serialization and the property grid. Sections are read by position:
    ''' Section1 is index 0 and Section5 is index 4. This holds only while the layout keeps at least
    ''' five sections in the same order; otherwise a name returns another section or its index is
    ''' out of range.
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

#End Region

End Class
