''' <summary>
''' Shows the account summary for the party code held in SoldCode. On load, the form marks its
''' panels and itself as image targets in ctr, paints each of them with FormBg.Jpg from AppPath, and
''' then calls GetPartyBalance. GetPartyBalance runs several summing queries through MyWs and fills
''' the read-only boxes with the raw totals and the balances derived from them. CtrImg must fill ctr
''' before BackImage reads it. Pressing Escape anywhere on the form asks for confirmation before
''' closing.
''' </summary>
Public Class FrmWalletSummary_New

    Private Sub FrmWalletSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With KeyPreview on, the form gets key events before the focused control does, so the
        ' Escape handler works whichever box has focus.
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)

        GetPartyBalance(SoldCode)
    End Sub
    Private Sub CtrImg()
        path()
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the file once for each of ctr slots 1 to 3, so each control gets its own Image
    ''' instance; Image.FromFile throws if the file is missing.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub CmbSessn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter moves focus to the next control by sending a Tab keystroke.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmWalletSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Dim MSG As Integer
            MSG = MsgBox("Are you sure.", MsgBoxStyle.YesNo, "Sure!!!")
            If MSG = vbYes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every query finishes before any box is written, so if one query throws, the catch reports it
    ''' and every box keeps its previous text.
    ''' </summary>
    Private Function GetPartyBalance(ByVal PCode As String)
        Try
            Dim Ds As New DataSet
            Dim TableName As String
            Dim EWalletBal As Double, PVoucher As Double, EBal As Double, EEBal As Double, CDisc As Double
            Dim Credit As String
            Dim Debit As Double
            Dim TotalCrLimit As Double, TotalBal As Double
            Dim ssql As String
            Dim PayType As String
            Dim PayoutIncentive As Double
            Dim TSaleAmt As Double

            ' Doubling single quotes keeps the code inside the SQL literal, for example A'1
            ' becomes A''1.
            PCode = Replace(PCode, "'", "''")

            ' The CASE turns the NULL sum of a party with no rows into 0, so the Double assignment
            ' receives a number.
            ssql = "Select Case When Sum(Amount+TaxAmount) Is Null Then 0 Else Sum(Amount+TaxAmount) End as TotalSale From TrnBillMain Where SoldBy='" & PCode & "'"
            TSaleAmt = MyWs.GetData(ssql, DsnName, UserName, Passw)

            ssql = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher Where DrTo='" & PCode & "'"
            Debit = MyWs.GetData(ssql, DsnName, UserName, Passw)

            ssql = ""
            ssql = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher Where CrTo='" & PCode & "'"
            Credit = MyWs.GetData(ssql, DsnName, UserName, Passw)


            ssql = ""
            ssql = "Select Case When Sum(MaxAmount) is Null then 0 else Sum(MaxAmount) end as CreditLimit From M_PartyWiseBillCondition Where PartyCode='" & PCode & "'"
            TotalCrLimit = MyWs.GetData(ssql, DsnName, UserName, Passw)

            ssql = ""
            ssql = "Select Case When Sum(Amount) is Null then 0 else Sum(Amount) end as PayoutIncentive From TrnVoucher Where CrTo='" & PCode & "' And AccDocType='P'"
            PayoutIncentive = MyWs.GetData(ssql, DsnName, UserName, Passw)

            ' Grouping by AccDocType gives one row per mode, so the loop assigns each balance
            ' rather than adding to it; a NULL mode comes back as the text 'Null' so the cell is
            ' never DBNull.
            ssql = "Select Case When AccDocType Is Null Then 'Null' Else AccDocType End as PayMode,Case When Sum(Amount)IS Null then 0 Else Sum(Amount) End as AvailBalance From TrnPaymentDetail Where VoucherDate>='01-Jan-2012' And CrTo='" & PCode & "' Group By AccDocType"
            TableName = "GetAvailPayDetail"
            MyWs.RetrData(Ds, TableName, ssql, DsnName, UserName, Passw)
            If Ds.Tables(TableName).Rows.Count > 0 Then
                For i As Integer = 0 To Ds.Tables(TableName).Rows.Count - 1
                    PayType = Ds.Tables(TableName).Rows(i)("PayMode")
                    PayType = UCase(PayType)
                    ' Only the modes E, EE, V and D are kept; any other mode, including 'NULL', is
                    ' skipped and its balance stays 0.
                    If Trim(PayType) = "E" Then
                        EBal = Ds.Tables(TableName).Rows(i)("AvailBalance")
                    Else
                        If Trim(PayType) = "EE" Then
                            EEBal = Ds.Tables(TableName).Rows(i)("AvailBalance")
                        Else
                            If Trim(PayType) = "V" Then
                                PVoucher = Ds.Tables(TableName).Rows(i)("AvailBalance")
                            Else
                                If Trim(PayType) = "D" Then
                                    CDisc = Ds.Tables(TableName).Rows(i)("AvailBalance")
                                End If

                            End If
                        End If
                    End If
                Next
            End If
            ' The e-money box shows the E and EE balances added together.
            EWalletBal = EBal + EEBal


            txtCrLimit.Text = TotalCrLimit
            txtBal.Text = Credit
            TxtBalEMoney.Text = EWalletBal
            TxtBalPVoucher.Text = PVoucher
            TxtBalCDisc.Text = CDisc

            TotalBal = TotalCrLimit + Credit
            TxtBalTotalAmt.Text = TotalBal

            TxtDrBal.Text = Debit


            Dim aval As Double
            aval = Math.Round((TotalBal - TSaleAmt), 2)
            TxtTotalSale.Text = TSaleAmt
            txtAvalBal.Text = Math.Round(((aval)), 2)
            TxtPayoutIncentive.Text = Trim(PayoutIncentive)

        Catch ex As Exception
            ' The GtPBal suffix marks this message as coming from GetPartyBalance.
            MsgBox(ex.Message & " GtPBal")
        End Try


    End Function

    ''' <summary>
    ''' This and the handlers below are wired with Handles, but their bodies are empty, so these
    ''' events have no effect.
    ''' </summary>
    Private Sub TxtDrBal_TextChanged(sender As Object, e As EventArgs) Handles TxtDrBal.TextChanged

    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

    End Sub

    Private Sub pnlControls_Paint(sender As Object, e As PaintEventArgs) Handles pnlControls.Paint

    End Sub

    Private Sub TxtTotalSale_TextChanged(sender As Object, e As EventArgs) Handles TxtTotalSale.TextChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
