''' <summary>
''' Shows one party's wallet and credit position and lets the user print detail reports from it. On
''' load, the form copies one background image onto itself and two panels through the shared ctr
''' array, then queries MyWs for the party in SoldCode and fills the text boxes with the totals.
''' Because CtrImg fills ctr, it must run before BackImage. The single bitmap is disposed when the
''' form closes. Escape asks for confirmation before closing, and the print labels send a column
''' filter for SoldCode to ObjPaymentSummary.
''' </summary>
Public Class FrmWalletSummary

    Private Sub FrmWalletSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' The file is copied into a new Bitmap and the source is closed at once, so the image file
    ''' stays unlocked. The three controls share this one copy, which is why FormClosed disposes it
    ''' only once.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        Dim img As Image
        Using src As Image = Image.FromFile(imgpath)
            img = New Bitmap(src)
        End Using
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
    End Function

    Private Sub FrmWalletSummary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every control's reference is cleared before disposal, so no control is left painting a
        ' disposed image.
        Dim img As Image = Me.BackgroundImage
        pnlControls.BackgroundImage = Nothing
        pnlBorder.BackgroundImage = Nothing
        Me.BackgroundImage = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub

    Private Sub FrmWalletSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This fires for Escape pressed over any child control only because Load sets KeyPreview.
        If (e.KeyCode = Keys.Escape) Then
            If MsgBox("Are you sure.", MsgBoxStyle.YesNo, "Sure!!!") = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs several aggregate queries for one party through MyWs. Each one wraps Sum in a null
    ''' check, so a party with no matching rows reads as 0 instead of null. Any exception stops
    ''' filling the boxes and is shown with the "GtPBal" tag.
    ''' </summary>
    Private Function GetPartyBalance(ByVal PCode As String)
        Dim PartyDrBalance, PartyCrBalance As Double
        Dim CRLimit, DR As Double
        Dim CR As String
        Dim SQLstr As String
        Dim DsAccDocType As New DataSet
        ' Doubling single quotes keeps the code inside each quoted SQL literal.
        PCode = Replace(PCode, "'", "''")
        Try

            SQLstr = "Select Case When Sum(Amount+TaxAmount) Is Null Then 0 Else Sum(Amount+TaxAmount) End as TotalSale From TrnBillMain Where SoldBy='" & PCode & "'"
            Dim TotalSale As Double = CDbl(MyWs.GetData(SQLstr, DsnName, UserName, Passw))

            SQLstr = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher Where DrTo='" & PCode & "'"
            DR = MyWs.GetData(SQLstr, DsnName, UserName, Passw)                              'GetDebit Balance

            SQLstr = ""
            SQLstr = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher Where CrTo='" & PCode & "'"
            CR = MyWs.GetData(SQLstr, DsnName, UserName, Passw)                           'Get Credit Balance

            SQLstr = ""
            SQLstr = "Select Case When Sum(MaxAmount) is Null then 0 else Sum(MaxAmount) end as CreditLimit From M_PartyWiseBillCondition Where PartyCode='" & PCode & "'"
            CRLimit = CDbl(MyWs.GetData(SQLstr, DsnName, UserName, Passw))                                       'Get CreditLimit

            SQLstr = ""
            SQLstr = "Select Case When Sum(Amount) is Null then 0 else Sum(Amount) end as PayoutIncentive From TrnVoucher Where CrTo='" & PCode & "' And AccDocType='P'"
            Dim PayoutIncentive As Double = CDbl(MyWs.GetData(SQLstr, DsnName, UserName, Passw))

            ' The query returns one row per AccDocType. A null type becomes the text 'Null', which
            ' matches none of the modes tested below.
            SQLstr = "Select Case When AccDocType Is Null Then 'Null' Else AccDocType End as PayMode,Case When Sum(Amount)IS Null then 0 Else Sum(Amount) End as AvailBalance From TrnPaymentDetail Where VoucherDate>='01-Jan-2012' And CrTo='" & PCode & "' Group By AccDocType"
            MyWs.RetrData(DsAccDocType, "GetAvailPayDetail", SQLstr, DsnName, UserName, Passw)

            Dim AType, PayMode As String
            Dim EAvailBalance As Double = 0
            Dim PVAvailBalance As Double = 0
            Dim VAvailBalance As Double = 0
            Dim DAvailBalance As Double = 0
            ' Each recognised mode stores its own balance, and unrecognised modes are skipped. A
            ' mode that has no row keeps its balance at 0.
            If DsAccDocType.Tables("GetAvailPayDetail").Rows.Count > 0 Then
                Dim row As Integer
                For row = 0 To DsAccDocType.Tables("GetAvailPayDetail").Rows.Count - 1
                    PayMode = DsAccDocType.Tables("GetAvailPayDetail").Rows(row).Item("PayMode")
                    AType = UCase(PayMode)

                    If (Trim(AType) = "E") Then
                        EAvailBalance = DsAccDocType.Tables("GetAvailPayDetail").Rows(row).Item("AvailBalance")
                    ElseIf (Trim(AType) = "EE") Then
                        PVAvailBalance = DsAccDocType.Tables("GetAvailPayDetail").Rows(row).Item("AvailBalance")
                    ElseIf (Trim(AType) = "V") Then
                        VAvailBalance = DsAccDocType.Tables("GetAvailPayDetail").Rows(row).Item("AvailBalance")
                    ElseIf (Trim(AType) = "D") Then
                        DAvailBalance = DsAccDocType.Tables("GetAvailPayDetail").Rows(row).Item("AvailBalance")
                    End If
                Next
            End If
            ' Balances under modes "E" and "EE" are added into the one e-money figure.
            Dim TotalEMoney As Double = EAvailBalance + PVAvailBalance

            txtCrLimit.Text = CRLimit
            txtBal.Text = CR
            TxtBalEMoney.Text = TotalEMoney
            TxtBalPVoucher.Text = VAvailBalance
            TxtBalCDisc.Text = DAvailBalance
            Dim TBalance As Double

            ' For example, a credit limit of 5000 and a credit total of 1200 give 6200. Sales of
            ' 4500.456 then leave 1699.544, which the next lines round to 1699.54.
            TBalance = CRLimit + CR
            TxtBalTotalAmt.Text = TBalance
            TxtDrBal.Text = TotalSale

            Dim AvalBal As Double = TBalance - TotalSale
            AvalBal = System.Math.Round(AvalBal, 2)
            TxtTotalSale.Text = TotalSale
            txtAvalBal.Text = System.Math.Round(AvalBal, 2)
            TxtPayoutIncentive.Text = Trim(PayoutIncentive)

        Catch ex As Exception
            MsgBox(ex.Message & " GtPBal")
        End Try
    End Function
    Private Sub Print_CreditDtlReport(ByVal ClmName As String)
        Me.Cursor = Cursors.WaitCursor
        ' ClmName is placed into the filter as a column name without quoting, so only the caller's
        ' fixed names reach it. The resulting filter becomes " Where <column>>0 And
        ' PartyCode='<code>'", and it is passed with 2.
        ObjPaymentSummary.Print_Report(" Where " & ClmName & ">0 And PartyCode='" & Replace(SoldCode, "'", "''") & "'", 2)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LblPrintEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrintEM.Click
        Print_CreditDtlReport("VeldatoMoney")
    End Sub

    Private Sub LblPrintPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrintPV.Click
        Print_CreditDtlReport("ProductVoucher")
    End Sub

    Private Sub LblPrintCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrintCD.Click
        Print_CreditDtlReport("CouponDiscount")
    End Sub

    Private Sub LblPrintPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrintPI.Click

    End Sub
End Class
