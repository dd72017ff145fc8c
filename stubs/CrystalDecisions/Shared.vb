' Stands in for the Crystal Reports engine's shared types (CrystalDecisions.Shared): only the names
' the program's report wrappers and Cached* classes declare as types.
Namespace CrystalDecisions.Shared

    ''' <summary>What a report's Parameter_X property hands back (a ParameterFieldDefinition).</summary>
    Public Interface IParameterField
    End Interface

    ''' <summary>Argument type of ICachedReport.GetCustomizedCacheKey.</summary>
    Public Class RequestContext
    End Class

    ''' <summary>Named in the Cached* classes' ToolboxBitmap attributes.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>Declared as a variable type in frmBillPrint.</summary>
    Public Interface IReportSource
    End Interface

End Namespace
