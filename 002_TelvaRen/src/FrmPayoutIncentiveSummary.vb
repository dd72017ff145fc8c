' Shows the selected party's payout incentive closings in a grid with a bold total row, and prints
' the same data as a Crystal report. On load, the background image is set first, then the grid
' headers are laid out, then the grid is filled. F5 refills the grid, and Escape closes the form
' after a confirmation. Both the grid and the report query the same view, filtered by SoldCode,
' into a table named "M_Ledgermaster".
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class FrmPayoutIncentiveSummary
    Inherits System.Windows.Forms.Form
    Private MyCnn As New SqlClient.SqlConnection
    Private MemFormNo As Integer
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region


    Private Sub FrmPayoutIncentiveSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CtrImg()
        ' BackImage only touches Ctr(2), so CtrImg must run first to put PnlBorder in that slot.
        Call BackImage(Me, AppPath & "FormBg.Jpg", Ctr)
        Load_GridProperties()
        Call Show_DataOnGrid()

    End Sub
    Private Sub CtrImg()
        Ctr(2) = PnlBorder
        Ctr(3) = Me


    End Sub
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef Ctr As Object)

        Ctr(2).BackgroundImage = Image.FromFile(imgpath)

    End Function
    Private Sub FrmPayoutIncentiveSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Answering No leaves the form open and skips the F5 check below.
            If MsgBox("Are you sure!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Call Show_DataOnGrid()

        End If
    End Sub
    Private Sub Load_GridProperties()


        With GridData
            ' Row 0 is the header, so two rows give one blank data row for the fill to start on.
            .Cols = 4
            .Rows = 2
            .Cell(0, 0).Text = "S.No."
            .Cell(0, 1).Text = "Closing Id"
            .Cell(0, 2).Text = "Closing"
            .Cell(0, 3).Text = "Net Incentive  "
            ' A zero width hides the closing id column while keeping its value in the cells.
            .Column(1).Width = 0
            .Column(2).Width = 380
            .Column(3).Width = 145
            .Column(1).Alignment = FlexCell.Grid.AlignmentEnum.CenterCenter
            .Column(3).Alignment = FlexCell.Grid.AlignmentEnum.RightCenter
            .Locked = True
        End With
    End Sub
    Private Sub Show_DataOnGrid()
        Dim I As Integer
        Dim ds As New DataSet
        Dim J As Integer = 1
        With GridData

            Dim Sql, criStr As String
            Dim K As Integer
            Dim Tot As Double
            Try
                Sql = "SELECT SessId,ClosingName,NetIncentive From V#PayoutSummary " & _
                        "WHERE PartyCode='" & Replace(SoldCode, "'", "''") & "' Order By SessId"
                MyWs.RetrData(ds, "M_Ledgermaster", Sql, DsnName, UserName, Passw)
                ' Resetting to header plus one blank row clears earlier results, so repeated F5
                ' presses don't append duplicates.
                .Rows = 2
                If ds.Tables("M_Ledgermaster").Rows.Count > 0 Then
                    ' Each record fills row J and then adds a row, so a blank row always trails
                    ' the data. For 3 records, rows 1 to 3 are filled, Rows becomes 5 and J ends
                    ' at 4.
                    For I = 0 To ds.Tables("M_Ledgermaster").Rows.Count - 1
                        .Cell(J, 1).Text = ds.Tables("M_Ledgermaster").Rows(I).Item("SessId")
                        .Cell(J, 2).Text = " " & ds.Tables("M_Ledgermaster").Rows(I).Item("ClosingName")
                        .Cell(J, 3).Text = ds.Tables("M_Ledgermaster").Rows(I).Item("NetIncentive")
                        J = J + 1
                        .Rows = .Rows + 1
                    Next
                    If GridData.Rows > 0 Then
                        ' The sum also reads the trailing blank row, where Val("") adds 0. Tot is
                        ' local, so each refresh starts from zero.
                        For K = 1 To GridData.Rows - 1
                            Tot = Tot + Val(GridData.Cell(K, 3).Text)
                        Next
                        ' The total goes into that spare blank row J rather than a newly added
                        ' row.
                        GridData.Cell(J, 3).Text = Tot
                        GridData.Cell(J, 2).Text = "Total : "
                        GridData.Cell(J, 2).BackColor = Color.Gainsboro
                        GridData.Cell(J, 3).BackColor = Color.Gainsboro
                        GridData.Cell(J, 2).Font = New Font("Verdana", 8.5, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
                        GridData.Cell(J, 3).Font = New Font("Verdana", 8.5, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))

                    End If
                End If
            Catch myerror As Exception
                MsgBox(myerror.Message)
            End Try

        End With
    End Sub
    Private Sub Print_Report()

        Dim ds As New DataSet
        Dim Sql, RptHeading, criStr As String
        Dim myreport As New RptPartyIncentiveSummary
        Dim Rptfrm As frmViewer


        Try
            RptHeading = "Party Payout Incentive Summary Report."

            ' Unlike the grid query, this one also selects PartyCode and PartyName for the report
            ' layout.
            Sql = "SELECT SessId,ClosingName,PartyCode,PartyName,NetIncentive From V#PayoutSummary " & _
                         "WHERE PartyCode='" & Replace(SoldCode, "'", "''") & "' Order By SessId"

            MyWs.RetrData(ds, "M_Ledgermaster", Sql, DsnName, UserName, Passw)

            With myreport

                .SetDataSource(ds.Tables("M_Ledgermaster"))
                ' Parameter names must match those defined in RptPartyIncentiveSummary, or
                ' SetParameterValue throws and the message box shows the error.
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("RptHeading", RptHeading)


            End With

            Rptfrm = New frmViewer(myreport)
            Rptfrm.Show()
        Catch myerror As Exception
            MsgBox(myerror.Message)
        End Try

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Print_Report catches its own exceptions, so the button is always re-enabled and the
        ' cursor restored afterward.
        BtnPrint.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Print_Report()
        BtnPrint.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Unlike Escape, this closes without asking for confirmation.
        Me.Close()
    End Sub
End Class
