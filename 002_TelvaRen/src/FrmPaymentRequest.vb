''' <summary>
''' Collects a party's payment request (pay mode, bank details, amount and narration) and inserts it
''' as one row into TrnPartyPaymentRequest. On load, the pay-mode combo is filled with modes 1, 3
''' and 5. Leaving the combo enables or blanks the bank fields to match the chosen mode. BtnSave
''' validates the input, then Save_Record takes the next request number through modCon.MaxCode and
''' runs an INSERT through MyWs.FireQuery. Escape asks before closing, and F5 clears the inputs.
''' </summary>
Public Class FrmPaymentRequest
    Dim MyCnn As New SqlClient.SqlConnection
    Dim MemFormNo As Integer

    Private Sub FrmPaymentRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtrImg()
        Me.BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        Call Clear()
        Call Fill_PaymodeCombo()
    End Sub
    Private Sub CtrImg()
        ' BackImage reads only ctr(2), so the background image goes on PnlBorder, not on the form
        ' itself.
        ctr(2) = PnlBorder
        ctr(3) = Me
    End Sub
    Public Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(2).BackgroundImage = Drawing.Image.FromFile(imgpath)
    End Function

    Private Sub FrmPaymentRequest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Are you sure!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Call Clear()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The wait label, disabled button and wait cursor are set before validation and restored
        ' at the end whatever branch runs.
        LblWait.Visible = True
        BtnSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Only the exact texts "" and "0" are rejected here, so "0.00" passes on to Save_Record.
        If TxtAmount.Text = "" Or TxtAmount.Text = "0" Then
            MsgBox("Zero Amount Request Can't be Saved.", MsgBoxStyle.Critical, "Please Check!!!")
            TxtAmount.SelectAll()
            TxtAmount.Focus()
        ElseIf CmbPaymode.Items.Count = 0 Then
            MsgBox("Please Select Paymode First.", MsgBoxStyle.Critical, "Please Select!!!")
            CmbPaymode.Focus()
        ElseIf Trim(CmbPaymode.SelectedValue) = 3 And Trim(TxtAcNo.Text) = "" Then
            MsgBox("Please Enter Account First.", MsgBoxStyle.Critical, "Please Enter!!!")
            TxtAcNo.SelectAll()
            TxtAcNo.Focus()
        Else
            Call Save_Record()
        End If
        Me.Cursor = Cursors.Arrow
        BtnSave.Enabled = True
        LblWait.Visible = False

    End Sub

    Private Sub Clear()
        TxtBankName.Text = ""
        TxtAcNo.Text = ""
        TxtAmount.Text = ""
        TxtNarration.Text = ""
        CmbPaymode.Focus()
    End Sub

    Private Sub Save_Record()
        Dim Narration As String
        Dim ReqNo As Integer
        Dim Inserted As Boolean = False
        Dim sql_string As String = ""
        FType = "M"
        Narration = "TorbeRo Encashment."
        Try
            Call modCon.MaxCode("TrnPartyPaymentRequest", "ReqNo")
            ' ReqNo is read from Code right after MaxCode runs, so these two steps must stay in
            ' this order.
            ReqNo = Code
            sql_string = "Insert Into TrnPartyPaymentRequest(ReqNo,ReqDate,PartyCode,PId,PayMode,BankCode,BankName,AccNo,Amount,Narration)Values"
            ' Quotes in free text are doubled so they stay inside the SQL string literals. The
            ' date is written as day, abbreviated month and four-digit year.
            sql_string = sql_string & "(" & ReqNo & ",'" & Format(ServerDate, "dd-MMM-yyyy") & "','" & SoldCode & "'," & Trim(CmbPaymode.SelectedValue) & ",'" & Replace(Trim(CmbPaymode.Text), "'", "''") & "',"
            ' Parsing uses the invariant culture, so "1,250.50" gives 1250.50. Text that cannot be
            ' parsed throws before any insert and ends in the Catch block with Inserted still
            ' False.
            Dim Amount As Decimal = Decimal.Parse(Trim(TxtAmount.Text), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture)
            ' BankCode is always written as 0. The bank is recorded only by the name typed in
            ' TxtBankName.
            sql_string = sql_string & 0 & ",'" & Replace(Trim(TxtBankName.Text), "'", "''") & "','" & Replace(Trim(TxtAcNo.Text), "'", "''") & "'," & Amount.ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & Replace(Trim(TxtNarration.Text), "'", "''") & "')"
            MyWs.FireQuery(sql_string, DsnName, UserName, Passw)
            Inserted = True
            MsgBox("Record Saved Successfully!.", MsgBoxStyle.Information, "Saved!!!")
            Call Clear()

        Catch ex As Exception
            MsgBox(ex.Message)
            ' Removes the row this save wrote under this ReqNo, only if its insert went through.
            If Inserted Then
                sql_string = "Delete From TrnPartyPaymentRequest Where ReqNo='" & ReqNo & "'"
                MyWs.FireQuery(sql_string, DsnName, UserName, Passw)
            End If
        End Try

    End Sub

    Private Sub CmbPaymode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPaymode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus away from the combo, which raises its Leave event and runs
            ' Set_PayModeStatus.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub Fill_PaymodeCombo()
        Dim ds As New DataSet
        Try
            ' Only PIds 1, 3 and 5 are loaded, which are the values that Set_PayModeStatus and the
            ' save check handle.
            Dim fill_str As String = "Select PId,PayMode From M_PaymodeMaster Where PId In(1,3,5)"
            Call modCon.Fill_ConditionalCombo(fill_str, "PayMode", "PId", "M_PaymodeMaster", CmbPaymode, False, "", "", "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmbPaymode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPaymode.Leave
        Call Set_PayModeStatus()
    End Sub

    Private Sub Set_PayModeStatus()
        If CmbPaymode.SelectedValue Is Nothing Then
            Exit Sub
        End If
        ' Modes 1 and 5 lock the bank fields, blank the bank name and set the account to "0"
        ' before focus moves to the amount.
        If CmbPaymode.SelectedValue = 1 Or CmbPaymode.SelectedValue = 5 Then
            TxtBankName.Enabled = False
            TxtAcNo.Enabled = False
            TxtBankName.Text = ""
            TxtAcNo.Text = 0
            TxtAmount.Focus()
        ElseIf CmbPaymode.SelectedValue = 3 Then
            TxtBankName.Enabled = True
            TxtAcNo.Enabled = True
            TxtBankName.Focus()
        End If
    End Sub

End Class
