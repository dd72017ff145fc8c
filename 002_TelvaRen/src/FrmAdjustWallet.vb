Imports System.Data.SqlClient

''' <summary>
''' A member is looked up by Id No and password, the summed "E" balance is shown, and an entered
''' amount is recorded against it. Save stays disabled until a lookup succeeds and is turned off
''' again by any edit to Id No or by a clear.
''' </summary>
Public Class FrmAdjustWallet
    Inherits System.Windows.Forms.Form
    Dim MyCnn As New SqlConnection
    ''' <summary>
    ''' Set from the FormNo column when Get_MemberName finds the Id No. Get_MemberBalance, all three
    ''' inserts in Save_Record and the cleanup deletes use it as the member key, so a lookup must
    ''' run before saving.
    ''' </summary>
    Private MemFormNo As Integer

    Private Sub FrmAdjustWallet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ctr slots must be filled first, because BackImage reads ctr(2) to find the panel it
        ' paints.
        Call CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)

        ' The form starts empty with save off; only a successful Enter in the password box can
        ' turn save on.
        Clear()
        BtnSave.Enabled = False
    End Sub
    Private Sub FrmAdjustWallet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The panel is detached from its image before the image is disposed, so it never paints a
        ' disposed bitmap.
        Dim img As Image = PnlBorder.BackgroundImage
        PnlBorder.BackgroundImage = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub
    Private Sub CtrImg()
        ctr(2) = PnlBorder
        ctr(3) = Me
    End Sub
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ' The file image is copied into a new Bitmap, so the Using block can dispose the original
        ' and release the file; the panel keeps only the copy.
        Using img As Image = Image.FromFile(imgpath)
            ctr(2).BackgroundImage = New Bitmap(img)
        End Using
    End Function

    Private Sub FrmAdjustWallet_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim yn As Boolean
        ' Escape closes the form only after a Yes answer; a No leaves the form as it is.
        If e.KeyCode = Keys.Escape Then
            yn = MsgBox("Are you sure!", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes
            If yn = True Then Me.Close()
        End If

        If e.KeyCode = Keys.F5 Then       'press F5 clear statement and goto textbox IdNo
            Clear()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Every validation failure jumps to L1, which restores the cursor, the save button and the
        ' wait label.
        LblWait.Visible = True
        BtnSave.Enabled = False
        Cursor = Cursors.WaitCursor

        ' OrElse stops at the first true test, so IsNumeric runs before each "= 0" test converts
        ' the text to a number. For example, "abc" stops at IsNumeric instead of failing the
        ' conversion.
        If TxtAmount.Text = "" OrElse Not IsNumeric(TxtAmount.Text) OrElse TxtAmount.Text = 0 OrElse TxtAvailBal.Text = "" OrElse Not IsNumeric(TxtAvailBal.Text) OrElse TxtAvailBal.Text = 0 Then
            MsgBox("Zero Amount OR Balance Encashment Can't be Saved.", MsgBoxStyle.Critical, "Please Check!!!")
            TxtIdNo.SelectAll()
            TxtIdNo.Focus()
            GoTo L1
        End If

        If TxtIdNo.Text = "" Then
            MsgBox("Please Enter Id No First.", MsgBoxStyle.Critical, "Please Enter!!!")
            TxtIdNo.SelectAll()
            TxtIdNo.Focus()
            GoTo L1
        End If

        If TxtPassword.Text = "" Then
            MsgBox("Please Enter Password First.", MsgBoxStyle.Critical, "Please Enter!!!")
            TxtPassword.SelectAll()
            TxtPassword.Focus()
            GoTo L1
        End If

        If TxtIBCName.Text = "" Then
            MsgBox("IBC Name Not Found!!!", MsgBoxStyle.Critical, "Please Enter!!!")
            TxtIdNo.SelectAll()
            TxtIdNo.Focus()
            GoTo L1
        End If

        ' This point is reached only when the amount, balance, Id No, password and member name all
        ' passed.
        Call Save_Record()
L1:
        Cursor = Cursors.Arrow
        ' After a successful save, Clear has emptied the name, so save stays off until the next
        ' lookup.
        BtnSave.Enabled = (TxtIBCName.Text <> "")
        LblWait.Visible = False
    End Sub
    Private Sub TxtIdNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIdNo.KeyDown
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub TxtIdNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdNo.TextChanged
        ' Changing Id No discards the earlier lookup, so save needs a fresh Enter in the password
        ' box.
        BtnSave.Enabled = False
    End Sub

    Private Sub TxtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TxtIdNo.Text = "" Then
                MsgBox("Please Enter Id No First.", MsgBoxStyle.Critical, "Please Enter!!!")
                BtnSave.Enabled = False
                TxtIdNo.Focus()
                Exit Sub
            End If
            If TxtPassword.Text = "" Then
                MsgBox("Please Enter Password First.", MsgBoxStyle.Critical, "Please Enter!!!")
                BtnSave.Enabled = False
                TxtPassword.Focus()
                Exit Sub
            End If

            ' Save is enabled only when both the member lookup and the balance lookup return True.
            If Get_MemberName(Trim(TxtIdNo.Text)) = True Then
                BtnSave.Enabled = True
            Else
                BtnSave.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fetches the member row from MstDist, with single quotes in IdNo doubled. If the stored
    ''' password equals the trimmed entry, it loads the member name and hands FormNo to
    ''' Get_MemberBalance, whose result it returns. MemFormNo is set even when the password does not
    ''' match.
    ''' </summary>
    Public Function Get_MemberName(ByVal IdNo As String) As Boolean
        Dim Dt As New DataTable, da As New SqlDataAdapter, ds As New DataSet, MyQry As String
        Try
            MyQry = "Select Passwd,IDNo,FormNo,MemName From MstDist Where IdNo='" & Replace(IdNo, "'", "''") & "'"

            MyWs.RetrData(ds, "M_MemberMaster", MyQry, WebDsnName, WebUserName, WebPassw)
            If ds.Tables("M_MemberMaster").Rows.Count = 0 Then
                MsgBox("Id No. Not Exist!!!", MsgBoxStyle.Information, "Search Member Information")
                Call Clear()
                Return False
            Else
                Dim Passwd As String
                ' A null Passwd or FormNo makes these assignments throw, and the Catch below then
                ' clears the form.
                Passwd = ds.Tables("M_MemberMaster").Rows(0)("Passwd")
                MemFormNo = ds.Tables("M_MemberMaster").Rows(0)("FormNo")

                If Passwd = Trim(TxtPassword.Text) Then
                    ' The balance fields are zeroed before the balance lookup, so no values from
                    ' an earlier member remain.
                    TxtAvailBal.Text = 0
                    TxtAmount.Text = 0
                    TxtIBCName.Text = ds.Tables("M_MemberMaster").Rows(0)("MemName")
                    Return Get_MemberBalance(MemFormNo, "E")

                ElseIf TxtIdNo.Text = "" Then
                    MsgBox("Please Enter Id No First.", MsgBoxStyle.Critical, "Please Enter!!!")
                    Call Clear()
                    TxtIdNo.Focus()
                    Return False
                Else
                    MsgBox("Invalid Password, Please Try Again!", MsgBoxStyle.Critical, "Please Check!!!")
                    TxtIBCName.Text = ""
                    TxtAmount.Text = 0
                    TxtAvailBal.Text = 0
                    TxtRemainBal.Text = 0
                    TxtPassword.Text = ""
                    TxtPassword.Focus()
                    Return False
                End If

            End If
        Catch ex As Exception
            ' Any failure, including one in the remote data call, shows the error, clears the form
            ' and returns False.
            MsgBox(ex.Message)
            MsgBox("Plz Enter IdNo", MsgBoxStyle.Information, "Distributor Billing")
            Call Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The IdNo parameter actually receives the FormNo number. Amounts are summed per AType and
    ''' FormNo using DsnName credentials, not the Web ones. For example, rows of 500 and -200 give
    ''' 300 in both the available and remaining boxes, and the function returns True.
    ''' </summary>
    Private Function Get_MemberBalance(ByVal IdNo As String, ByVal AType As String) As Boolean
        Dim DTbl As New DataTable, DA As SqlDataAdapter, DS As New DataSet, MyQry As String

        MyQry = "Select Sum(Amount) as Amount From M_CouponSalesDetail Where AType='" & AType & "' And FormNo='" & IdNo & "'"
        MyWs.RetrData(DS, "M_CouponSalesDetail", MyQry, DsnName, UserName, Passw)
        If DS.Tables("M_CouponSalesDetail").Rows.Count > 0 Then
            ' SUM over no matching rows still returns one row holding NULL, so a member with no
            ' entries takes this branch and reaches the zero check below.
            If IsDBNull(DS.Tables("M_CouponSalesDetail").Rows(0)("Amount")) = True Then
                TxtAvailBal.Text = 0
                TxtRemainBal.Text = TxtAvailBal.Text
            Else
                TxtAvailBal.Text = DS.Tables("M_CouponSalesDetail").Rows(0)("Amount")
                BtnSave.Enabled = True
                TxtRemainBal.Text = TxtAvailBal.Text
                Return True
            End If
        End If

        ' Reached only when there is no usable sum. It resets the password, name and amounts and
        ' puts focus on the password box.
        If TxtAvailBal.Text = 0 Then
            MsgBox("Veldato Money Balance Not Available.", MsgBoxStyle.Information, "Distributor Billing")
            TxtPassword.Text = ""
            TxtIBCName.Text = ""
            TxtAmount.Text = 0
            TxtAvailBal.Text = 0
            TxtRemainBal.Text = 0
            BtnSave.Enabled = False
            TxtPassword.Focus()
            Return False
        Else
        End If
    End Function
    Private Sub Clear()
        ' Resets every input to its empty or zero state, turns save off and returns focus to Id
        ' No.
        TxtIdNo.Text = ""
        TxtPassword.Text = ""
        TxtIBCName.Text = ""
        TxtAvailBal.Text = 0
        TxtAmount.Text = 0
        TxtRemainBal.Text = 0
        BtnSave.Enabled = False
        TxtIdNo.SelectAll()
        TxtIdNo.Focus()
    End Sub

    Private Sub TxtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged
        Call Check_Amount()
    End Sub

    Private Sub TxtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.Leave
        Call Check_Amount()
    End Sub
    ''' <summary>
    ''' Recomputes remaining balance as available minus amount on every edit and when the box is
    ''' left. For example, available 300 and amount 120 give 180. An amount of 350 or -5 shows the
    ''' warning, sets the amount back to 0 and the remaining balance back to 300.
    ''' </summary>
    Private Sub Check_Amount()
        Dim TotAmount, Bal, RemainBal As Double
        TotAmount = 0 : Bal = 0 : RemainBal = 0
        Try
            If TxtAmount.Text = "" Then
                ' Setting the text here raises TextChanged, which runs this method again with "0"
                ' before the current call continues.
                TxtAmount.Text = 0
                TxtAmount.SelectAll()
            End If

            If TxtRemainBal.Text = "" Then
                TxtRemainBal.Text = 0
            End If

            If TxtAmount.Text = "" Then
                TotAmount = 0
            Else
                ' Text that is not numeric fails this conversion, and the Catch at the end shows
                ' the error.
                TotAmount = TxtAmount.Text
            End If

            If TxtAvailBal.Text = "" Then
                Bal = 0
            Else
                Bal = TxtAvailBal.Text
            End If

            If TxtRemainBal.Text = "" Then
                TxtRemainBal.Text = 0
            Else
                RemainBal = Bal - TotAmount
                TxtRemainBal.Text = RemainBal
            End If

            If TotAmount > Bal Or TotAmount < 0 Then
                MsgBox("Cash Amount Can't be greater than Available Balance.", MsgBoxStyle.Exclamation, "Please Check!!!")
                ' Resetting the amount also raises TextChanged, so the nested call recomputes the
                ' remaining balance from 0.
                TxtAmount.Text = 0
                TxtRemainBal.Text = TxtAvailBal.Text
                TxtAmount.SelectAll()
                TxtAmount.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the next voucher number from MaxCode through Code and uses it as RefNo in all three
    ''' inserts. The encashment and coupon rows store the amount negated; the voucher row stores it
    ''' positive.
    ''' </summary>
    Private Sub Save_Record()
        Dim SqlStr As String = ""
        FType = "M"
        Dim Remarks As String = "VeldatoMoney Encashment."
        Dim VchNo As Integer

        Try
            Call MaxCode("TrnVoucher", "VoucherNo")
            VchNo = Code

            ' The unary minus turns the amount text into a negative number. For example, "120"
            ' becomes -120.
            SqlStr = "Insert Into TrnEncashmentDetail(SessId,IdNo,FormNo,MemName,AvailBal,Amount,RemainBal,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)Values(" & _
            MaxSessId & ",'" & Replace(Trim(TxtIdNo.Text), "'", "''") & "'," & MemFormNo & ",'" & Replace(Trim(TxtIBCName.Text), "'", "''") & "'," & _
            Trim(TxtAvailBal.Text) & "," & -TxtAmount.Text & "," & Trim(TxtRemainBal.Text) & ",'" & _
            VchNo & "','" & Format(ServerDate, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','" & Remarks & "','" & Format(Date.Now, "dd-MMM-yyyy") & "','EE')"

            MyWs.FireQuery(SqlStr, DsnName, UserName, Passw)

            ' This AType 'E' row is one that Get_MemberBalance sums. With a balance of 300,
            ' encashing 120 makes the next lookup show 180.
            SqlStr = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)Values(" & _
            MaxSessId & "," & MemFormNo & "," & -TxtAmount.Text & ",'" & VchNo & "','" & Format(ServerDate, "dd-MMM-yyyy") & "','" & _
            SoldCode & "','" & FType & "','" & Remarks & "','" & Format(Date.Now, "dd-MMM-yyyy") & "','E')"

            MyWs.FireQuery(SqlStr, DsnName, UserName, Passw)

            ' The voucher debits the member's FormNo and credits SoldCode for the positive amount,
            ' and keeps the raw Id No in AccRemark.
            SqlStr = "Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,AccDocType,AccRemark)Values(" & _
            VchNo & ",'" & Format(ServerDate, "dd-MMM-yyyy") & "','" & _
            DepoCode & "','" & MemFormNo & "','" & SoldCode & "'," & CDbl(TxtAmount.Text) & ",'" & Remarks & "','" & VchNo & "','EE','" & Replace(TxtIdNo.Text, "'", "''") & "')"

            MyWs.FireQuery(SqlStr, DsnName, UserName, Passw)

            MsgBox("Record Saved Successfully!.", 64 + 0, "Saved!!!")
            ' Clear empties the name field, so the save button stays disabled afterwards.
            Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On any failure, a single batch deletes the rows matching this voucher, session,
            ' member and SoldCode from all three tables. This removes whichever inserts had
            ' already been applied.
            SqlStr = "Delete From TrnEncashmentDetail Where RefNo='" & VchNo & "' and SessId=" & MaxSessId & " and FormNo=" & MemFormNo & " and FCode='" & SoldCode & "'"
            SqlStr = SqlStr & " ;Delete From M_CouponSalesDetail Where RefNo='" & VchNo & "' and SessId=" & MaxSessId & " and FormNo=" & MemFormNo & " and FCode='" & SoldCode & "'"
            SqlStr = SqlStr & " ;Delete From TrnVoucher Where VoucherNo='" & VchNo & "' and DrTo='" & MemFormNo & "' and CrTo='" & SoldCode & "'"
            MyWs.FireQuery(SqlStr, DsnName, UserName, Passw)
        End Try
    End Sub

End Class
