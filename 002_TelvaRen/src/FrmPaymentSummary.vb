Public Class FrmPaymentSummary
    ''' <summary>
    ''' Reports > Bill Wise Payment Summary Report: this party's bills (SoldCode) with what each
    ''' was paid by Veldato Money, product voucher and coupon discount, from V_BillPaymentSummary.
    ''' FrmWalletSummary also calls Print_Report on the module's instance, which may never have
    ''' been shown, so Print_Report reads no control.
    ''' </summary>
    Private Sub FrmPaymentSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub FrmPaymentSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window!! Are You Sure?..", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then Me.Close()
        End If
    End Sub
    Private Sub DTP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown, DTPTo.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Where is a complete " Where ..." clause over V_BillPaymentSummary. Type 1 is this form's
    ''' period; Type 2 is FrmWalletSummary's one payment column (e.g. " Where VeldatoMoney>0 And
    ''' PartyCode='...'"), all dates.
    ''' </summary>
    Public Sub Print_Report(ByVal Where As String, ByVal Type As Integer)
        Dim MyDs As New DataSet
        Dim MyRpt As New RptIdWisePaySummary
        Dim RptTitle As String
        Try
            Dim MySql As String = "Select BillNo,BillDate,PartyCode,PartyName,IdNo,MemName,NetPayable,VeldatoMoney,ProductVoucher,CouponDiscount From V_BillPaymentSummary" & Where & " Order By BillDate,BillNo"
            If Type = 1 Then
                RptTitle = "Bill Wise Payment Summary Report From " & Format(DTPFrom.Value, "dd-MMM-yyyy") & " to " & Format(DTPTo.Value, "dd-MMM-yyyy") & "."
            Else
                RptTitle = "Bill Wise Payment Summary Report."
            End If
            MyWs.RetrData(MyDs, "PaymentSummary", MySql, DsnName, UserName, Passw)
            If MyDs.Tables("PaymentSummary").Rows.Count = 0 Then
                MsgBox("No Record Found!!!", MsgBoxStyle.Exclamation, "Sorry!")
                Exit Sub
            End If
            With MyRpt
                .SetDataSource(MyDs.Tables("PaymentSummary"))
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
        If DTPFrom.Value.Date > DTPTo.Value.Date Then
            MsgBox("'To Date' Must be Greater than Or Equal to 'From Date'")
            DTPTo.Focus()
            Exit Sub
        End If
        BtnShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Print_Report(" Where PartyCode='" & Replace(SoldCode, "'", "''") & "' And BillDate>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' And BillDate<='" & Format(DTPTo.Value, "dd-MMM-yyyy") & "'", 1)
        BtnShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
