''' <summary>
''' Lists parties from M_LedgerMaster in a combo box and, on Show, builds a party account statement
''' report from TrnVoucher. On load, CtrImg fills the shared ctr array before BackImage reads it,
''' then LoadPartyName binds the combo. PrintReport takes the selected party code from the combo,
''' queries its vouchers and ledger row, and passes party and seller details to the report by
''' parameter index before opening it in frmViewer. The background images loaded at startup are
''' disposed when the form is disposed.
''' </summary>
Public Class frmAccountDisplay

#Region "                "
    Private Function LoadPartyName()
        Dim DsPName As New DataSet
        Dim Qry As String
        ' With LId 1, only parties whose RequestTo is SoldCode are listed; with LId 4, parties
        ' whose ParentPartyCode is SoldCode are also listed. Single quotes are doubled so that a
        ' quote in the code stays inside the SQL literal.
        If LId = 1 Then
            Qry = "Select PartyCode + '-'+ PartyName as PartyName,PartyCode from M_LedgerMaster where RequestTo='" & Replace(SoldCode, "'", "''") & "'"
        ElseIf LId = 4 Then
            Qry = "Select PartyCode + '-'+ PartyName as PartyName,PartyCode from M_LedgerMaster where RequestTo='" & Replace(SoldCode, "'", "''") & "' or ParentPartyCode='" & Replace(SoldCode, "'", "''") & "'"
        End If
        MyWs.RetrData(DsPName, "M_LedgerMaster", Qry, DsnName, UserName, Passw)
        ' The combo shows "code-name" text, but SelectedValue holds the bare PartyCode that
        ' PrintReport filters on.
        cmbPName.DataSource = DsPName.Tables("M_LedgerMaster")
        cmbPName.DisplayMember = "PartyName"
        cmbPName.ValueMember = "PartyCode"
    End Function
#End Region

    Private Sub frmAccountDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Call path()
        Call CtrImg()
        Call BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        Call LoadPartyName()
    End Sub
    Private Sub CtrImg()
        Me.lblHeader.Text = "Party Wise Account Statement"
        ctr(1) = Me.pnlControls
        ctr(2) = Me.pnlBorder
        ctr(3) = Me
    End Sub
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ' Each control gets its own Image read from the file, so the Disposed handler disposes
        ' each one separately.
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function
    Private Sub frmAccountDisplay_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        For Each c As Control In New Control() {pnlControls, pnlBorder, Me}
            If c.BackgroundImage IsNot Nothing Then c.BackgroundImage.Dispose()
        Next
    End Sub
    Private Sub cmbPType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub PrintReport()
        Call Get_Company()
        Dim rptAD As rptDetailAccountDisplay
        Dim Qry As String
        Dim ObjDs As New DataSet
        Dim DsAD As New DataSet
        Dim JVDataSet As New DataSet
        ' Every voucher that debits the party becomes a row with Debit = Amount and Credit = 0,
        ' and every voucher that credits it becomes a row with Debit = 0 and Credit = Amount. For
        ' example, a 500 voucher with DrTo set to the party gives DrAmount 500 and CrAmount 0. A
        ' voucher whose DrTo and CrTo are both the party appears once on each side.
        Qry = "Select VoucherDate,VoucherNo,Narration,DrTo,CrTo,Debit as DrAmount ,Credit as CrAmount from (Select VoucherDate,RefNo as VoucherNo,Narration,DrTo,CrTo,Amount as Debit,0 as Credit from TrnVoucher where DrTo='" & Replace(CStr(cmbPName.SelectedValue), "'", "''") & "' Union All Select VoucherDate,RefNo as VoucherNo,Narration,DrTo,CrTo,0 as Debit,Amount as Credit from TrnVoucher where CrTo='" & Replace(CStr(cmbPName.SelectedValue), "'", "''") & "' ) as a Order By VoucherDate"
        MyWs.RetrData(DsAD, "TrnVoucher", Qry, DsnName, UserName, Passw)
        Dim priName As String = cmbPName.Text
        Qry = ""
        Qry = "Select * from M_LedgerMaster where PartyCode='" & Replace(CStr(cmbPName.SelectedValue), "'", "''") & "'"
        MyWs.RetrData(ObjDs, "M_LedgerMaster", Qry, DsnName, UserName, Passw)
        Dim pryAdd As String
        ' The address comes from the first matching ledger row, so the selected party code must
        ' exist in M_LedgerMaster.
        PartyAdd = ObjDs.Tables("M_LedgerMaster").Rows(0)("Address1")
        Dim Soldby As String
        Soldby = SoldCode & "-" & SoldName
        Dim SoldAdd As String
        SoldAdd = modObj.SoldAdd
        Dim PCLimit As Double
        PCLimit = Get_PartyCreditLimit(Trim(cmbPName.SelectedValue))
        Dim rghSign As String
        rghSign = "Account Statement Of Party : " & cmbPName.Text & "."

        rptAD = New rptDetailAccountDisplay
        rptAD.SetDataSource(DsAD.Tables("TrnVoucher"))
        With rptAD
            ' The parameters are set by position, so indexes 0 to 6 must stay in the order that
            ' rptDetailAccountDisplay declares them.
            .SetParameterValue(0, priName)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, Soldby)
            .SetParameterValue(3, SoldAdd)
            .SetParameterValue(4, CreditLimit)
            .SetParameterValue(5, rghSign)
            .SetParameterValue(6, PCLimit)
        End With
        Dim frmv As New frmViewer(rptAD)
        frmv.Show()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' SelectedIndex is -1 when no party is chosen, and then no report is built. The Finally
        ' block restores the button and cursor even if PrintReport throws.
        If cmbPName.SelectedIndex >= 0 Then
            cmdShow.Enabled = False
            Cursor = Cursors.WaitCursor
            Try
                Call PrintReport()
            Finally
                cmdShow.Enabled = True
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub pnlControls_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlControls.Paint

    End Sub

    Private Sub cmbPName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPName.SelectedIndexChanged


    End Sub

    Private Sub cmbPName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter moves focus to the next control, the same as pressing Tab.
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
