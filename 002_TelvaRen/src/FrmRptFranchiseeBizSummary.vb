''' <summary>
''' Shows one closing's payout summary for the current party (SoldCode). On load the form sets its
''' background images and fills CmbSessn with closed sessions. BtnShow runs Print_Report, which
''' builds a query from CmbSessn.SelectedValue and SoldCode, loads the rows into a DataSet and hands
''' them to RptPartyIncentiveSummary in a new frmViewer. Fill_SessnCombo must run before
''' Print_Report, so that SelectedValue holds a SessID.
''' </summary>
Public Class FrmRptFranchiseeBizSummary
    ''' <summary>
    ''' Reports > Payout Detail Report > Payout Summary Report: the payout summary of one closing
    ''' for this party (SoldCode), from V#PayoutSummary, shown in RptPartyIncentiveSummary as
    ''' FrmPayoutIncentiveSummary prints all closings.
    ''' </summary>
    Private Sub FrmRptFranchiseeBizSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CtrImg must run first, because BackImage reads ctr(2) and ctr(3), which CtrImg assigns.
        Call CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        Fill_SessnCombo()
    End Sub
    Private Sub CtrImg()
        path()
        ctr(2) = PnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Each of ctr(2) and ctr(3) gets its own image, loaded separately from imgpath with
    ''' Image.FromFile.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub FrmRptFranchiseeBizSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window!! Are You Sure?..", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then Me.Close()
        End If
    End Sub
    Private Sub CmbSessn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSessn.KeyDown
        ' Enter acts as Tab and moves focus from the combo to the next control, so the user can
        ' reach BtnShow from the keyboard.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' The closed sessions, newest first, listed as FrmPayoutStatment lists them.
    ''' </summary>
    Private Sub Fill_SessnCombo()
        Dim SelStr As String
        ' Only sessions with an EndDate, that is closed ones, are listed. Each label joins the
        ' SessID in braces with the start and end dates in style 106, with spaces turned into
        ' hyphens.
        SelStr = "Select SessID,'Closing - {'+Cast(SessID As Varchar)+'} >> '+Replace(Convert(Varchar,StartDate,106),' ','-')+' >> '+Replace(Convert(Varchar,EndDate,106),' ','-') As SessnName From M_SessnMaster Where EndDate Is Not Null Order By SessID Desc"
        ' Print_Report later reads CmbSessn.SelectedValue as the SessID of the chosen closing.
        Fill_ConditionalCombo(SelStr, "SessnName", "SessID", "M_SessnMaster", CmbSessn, False, "", "", "-- No Session Found --")
    End Sub

    Private Sub Print_Report()
        Dim ds As New DataSet
        Dim myreport As New RptPartyIncentiveSummary
        Dim RptHeading, Sql As String
        Try
            ' The heading reuses the combo's display text, so it names the closing with its dates.
            RptHeading = "Payout Summary Report of " & CmbSessn.Text & "."
            ' SoldCode has its single quotes doubled before it goes into the string, and the
            ' session goes in as a number through Val.
            Sql = "SELECT SessId,ClosingName,PartyCode,PartyName,NetIncentive From V#PayoutSummary " & _
                  "WHERE PartyCode='" & Replace(SoldCode, "'", "''") & "' And SessId=" & Val(CmbSessn.SelectedValue) & " Order By SessId"
            MyWs.RetrData(ds, "PayoutSummary", Sql, DsnName, UserName, Passw)
            ' With no rows the report is not built, and focus returns to the combo so another
            ' closing can be picked.
            If ds.Tables("PayoutSummary").Rows.Count = 0 Then
                MsgBox("No Record Found!!!", MsgBoxStyle.Exclamation, "Sorry!")
                CmbSessn.Focus()
                Exit Sub
            End If
            ' The parameters are set by name, so each name must match a parameter defined in the
            ' report file.
            With myreport
                .SetDataSource(ds.Tables("PayoutSummary"))
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("RptHeading", RptHeading)
            End With
            ' The viewer is shown modeless, so Print_Report returns as soon as it opens.
            Dim Rptfrm As New frmViewer(myreport)
            Rptfrm.Show()
        Catch myerror As Exception
            MsgBox(myerror.Message)
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Print_Report catches exceptions inside its Try block, so the button and cursor are
        ' restored after a failed query too.
        BtnShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Print_Report()
        BtnShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tooltip repeats the whole closing label, so text too long for the combo's width can
    ''' still be read.
    ''' </summary>
    Private Sub CmbSessn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSessn.MouseHover
        ToolTip1.SetToolTip(CmbSessn, CmbSessn.Text)
    End Sub
End Class
