''' <summary>
''' The form lets the user choose a From/To date range and, on Show, opens that seller's encashment
''' rows for the range in a report viewer. On load, the form and its border panel get their
''' backgrounds from one image file through the shared ctr array. CtrImg must fill slots 2 and 3 of
''' that array before BackImage reads them. BtnShow_Click rejects a From date later than the To
''' date, then disables itself and shows a wait cursor while Print_Report runs, and restores both
''' afterwards. Print_Report builds the query and the heading from the same two dates, stops with a
''' message when no rows come back, and otherwise binds the table and three parameters to the
''' report.
''' </summary>
Public Class FmRptEncashmentDetail
    ''' <summary>
    ''' Reports > Encashment Detail Report: the Veldato Money encashments that this party
    ''' (SoldCode) made through FrmAdjustWallet in a From/To period, shown in RptEncashmentDetail.
    ''' </summary>
    Private Sub FmRptEncashmentDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        DTPFrom.Focus()
    End Sub
    Private Sub CtrImg()
        path()
        ctr(2) = PnlBorder
        ctr(3) = Me
    End Sub
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ' Each slot loads the image from disk on its own. A missing or unreadable file throws
        ' here, while the form is loading.
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub FmRptEncashmentDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window!! Are You Sure?..", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then Me.Close()
        End If
    End Sub
    Private Sub DTP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown, DTPTo.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub Print_Report()
        Dim MyDs As New DataSet
        Dim MyRpt As New RptEncashmentDetail
        Dim RptTitle As String
        Try
            ' The amount is saved negative (it leaves the wallet); the report shows it as encashed.
            Dim MySql As String = "Select RefNo,BillDate,IdNo,MemName,AvailBal,-Amount as Amount,RemainBal,Remarks From TrnEncashmentDetail Where FCode='" & Replace(SoldCode, "'", "''") & "' And BillDate>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' And BillDate<='" & Format(DTPTo.Value, "dd-MMM-yyyy") & "' Order By BillDate,RefNo"
            ' The heading uses the same dd-MMM-yyyy text as the query, so the title always matches
            ' the range that was searched. Both bounds in the query are inclusive and carry no
            ' time part.
            RptTitle = "Veldato Money Encashment Detail Report From " & Format(DTPFrom.Value, "dd-MMM-yyyy") & " to " & Format(DTPTo.Value, "dd-MMM-yyyy") & "."
            MyWs.RetrData(MyDs, "EncashmentDetail", MySql, DsnName, UserName, Passw)
            ' An empty result returns early with focus on From, before any report parameters are
            ' set and before the viewer opens.
            If MyDs.Tables("EncashmentDetail").Rows.Count = 0 Then
                MsgBox("No Record Found!!!", MsgBoxStyle.Exclamation, "Sorry!")
                DTPFrom.Focus()
                Exit Sub
            End If
            With MyRpt
                .SetDataSource(MyDs.Tables("EncashmentDetail"))
                ' The report is looked up by parameter name here, so RptEncashmentDetail must
                ' define CompName, CompAdd and RptHeading.
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("RptHeading", RptTitle)
            End With
            Dim frmView As New frmViewer(MyRpt)
            frmView.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Only the date parts are compared, so choosing the same day for both dates passes.
        If DTPFrom.Value.Date > DTPTo.Value.Date Then
            MsgBox("'To Date' Must be Greater than Or Equal to 'From Date'")
            DTPTo.Focus()
            Exit Sub
        End If
        BtnShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Print_Report()
        ' Print_Report returns normally on the no-record path and after showing a caught error, so
        ' the button and cursor are restored in every case.
        BtnShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
