''' <summary>
''' Builds and shows a party account statement for a chosen date range. Clicking Show runs
''' PrintReport, which queries vouchers where the party is debited or credited and loads the party's
''' ledger row. It then hands the voucher table and seven positional parameters to
''' rptDetailAccountDisplay, displayed in a frmViewer. On load, both date pickers are set to today,
''' and the form and two panels receive one background image through the ctr array that CtrImg
''' fills.
''' </summary>
Public Class frmPartyAccontStatement

    Private Sub PrintReport()

        Dim Ds As New DataSet
        Dim CSt, tSql, sSql, ShDate As String
        Dim Ds1 As DataSet
        Dim Ds2 As DataSet
        Dim CrLmt As Integer
        Dim rptTitle As String
        Dim PartyLimit As Double
        Get_Company()
        Dim bo As String = Nothing
        Ds2 = New DataSet
        Ds1 = New DataSet
        PartyLimit = 0.0

        Dim Rept As rptDetailAccountDisplay
        ' The union turns each voucher amount into a signed column: with the party in DrTo, an
        ' amount of 500 gives DrAmount 500 and CrAmount 0; with it in CrTo, the reverse. A voucher
        ' naming the party on both sides appears twice.
        sSql = "Select VoucherDate,VoucherNo,Narration,DrTo,CrTo,Debit as DrAmount ,Credit as CrAmount from"
        sSql = sSql & " (Select VoucherDate,RefNo as VoucherNo,Narration,DrTo,CrTo,Amount as Debit,0 as Credit from TrnVoucher"
        sSql = sSql & " where DrTo='" & Replace(SoldCode, "'", "''") & "'"
        ' Both date bounds are inclusive, and dates are sent as dd-MMM-yyyy text.
        sSql = sSql & " and VoucherDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "'"
        sSql = sSql & " and VoucherDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'"
        sSql = sSql & " Union All"
        sSql = sSql & " Select VoucherDate,RefNo as VoucherNo,Narration,DrTo,CrTo,0 as Debit,Amount as Credit from TrnVoucher"
        sSql = sSql & " where CrTo='" & Replace(SoldCode, "'", "''") & "'"
        sSql = sSql & " and VoucherDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "'"
        sSql = sSql & " and VoucherDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' ) as a"
        sSql = sSql & " Order By VoucherDate"

        MyWs.RetrData(Ds1, "TrnVoucher", sSql, DsnName, UserName, Passw)
        tSql = ""
        tSql = "Select * from M_LedgerMaster where PartyCode='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.RetrData(Ds, "M_LedgerMaster", tSql, DsnName, UserName, Passw)
        ' Rows(0) assumes the party has a ledger row; an empty result raises an error here.
        PartyAdd = Ds.Tables("M_LedgerMaster").Rows(0)("Address1")

        rptTitle = "Account Statement " & "From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")


        CrLmt = Ds.Tables("M_LedgerMaster").Rows(0)("CreditLimit")
        CSt = SoldCode & "-" & SoldName
        ShDate = SoldAdd
        PartyLimit = Get_PartyCreditLimit(SoldCode)
        Rept = New rptDetailAccountDisplay
        Rept.SetDataSource(Ds1.Tables("TrnVoucher"))

        With Rept
            ' Parameters are set by index, so their order must match the report's parameter list;
            ' index 0 receives Nothing.
            .SetParameterValue(0, bo)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, CSt)
            .SetParameterValue(3, ShDate)
            .SetParameterValue(4, CrLmt)
            .SetParameterValue(5, rptTitle)
            .SetParameterValue(6, PartyLimit)
            Dim frm As frmViewer
            frm = New frmViewer(Rept)
            frm.Show()
        End With

    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Disabling the button blocks a second click while the report is being built.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The Finally block re-enables the button even if the report throws.
        Try
            PrintReport()
        Finally
            cmdShow.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CtrImg()
        lblHeader.Text = "Account Statement"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub

    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ' All three controls share one Image instance, so disposing the form's background on close
        ' releases it for all of them.
        Dim img As Image = Image.FromFile(imgpath)
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
    End Function

    Private Sub frmPartyAccontStatement_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.BackgroundImage IsNot Nothing Then
            Me.BackgroundImage.Dispose()
        End If
    End Sub

    Private Sub frmPartyAccontStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Formatting to text and converting back drops the time part of Now.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        path()
        CtrImg()
        ' CtrImg must run first because BackImage reads slots 1 to 3 of ctr.
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown, dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, like Tab.
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
