' Stands in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms). It renders no
' layout: it shows the report's name and parameter values as text and its data-source rows in a
' read-only grid.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly mText As New TextBox
        Private ReadOnly mGrid As New DataGridView
        Private mSource As Object

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean

        Public Sub New()
            mGrid.Dock = DockStyle.Fill
            mGrid.ReadOnly = True
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToDeleteRows = False
            ' A logo column holding no picture is left blank instead of raising an error dialog.
            AddHandler mGrid.DataError, Sub(s, e) e.ThrowException = False
            mText.Dock = DockStyle.Top
            mText.Multiline = True
            mText.ReadOnly = True
            mText.ScrollBars = ScrollBars.Vertical
            Controls.Add(mGrid)
            Controls.Add(mText)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value
                Dim lines As New List(Of String)
                Dim rpt As ReportDocument = TryCast(value, ReportDocument)
                mGrid.DataSource = Nothing
                If rpt IsNot Nothing Then
                    Dim rc As ReportClass = TryCast(rpt, ReportClass)
                    lines.Add("Report: " & If(rc IsNot Nothing AndAlso rc.ResourceName IsNot Nothing, rc.ResourceName, rpt.GetType().Name))
                    Dim ps As List(Of ParameterFieldDefinition) = rpt.Parameters()
                    For i As Integer = 0 To ps.Count - 1
                        lines.Add(If(ps(i).Name <> "", ps(i).Name, "Parameter " & i) & ": " & Convert.ToString(ps(i).Value))
                    Next
                    If rpt.Tables.Count > 0 Then mGrid.DataSource = rpt.Tables(0)
                End If
                mText.Lines = lines.ToArray()
                mText.Height = (Math.Min(lines.Count, 12) + 1) * mText.Font.Height + 8
            End Set
        End Property
    End Class

End Namespace
