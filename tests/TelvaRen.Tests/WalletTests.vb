Imports System.Reflection

' Wallet and payout jobs (Veldato Money Encashment, Wallet Summary, Payout Incentive Summary,
' Payment Request) and the three report forms (Encashment Detail, Payout Summary, Bill Wise
' Payment Summary), as users of role 1 (depot1) and role 2 (puc1).
Public Class WalletTests
    ''' <summary>
    ''' IsNull turns the sum over no rows into 0 instead of NULL, so CDbl on the result does not
    ''' fail on DBNull.
    ''' </summary>
    Private Const SumOf As String = "Select IsNull(Sum(Amount),0) From "

    ' Calls a form's own (private) event handler, as the control's event would.
    Private Shared Sub Raise(ByVal f As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        ' The form itself is passed as sender, with EventArgs.Empty when no args are given. Unlike
        ' Member, the handler name must match case exactly.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, New Object() {f, If(e, EventArgs.Empty)})
    End Sub


    ' Cashes out amount of 1001's e-money through Veldato Money Encashment.
    Private Shared Function Encash(ByVal amount As Integer) As Form
        ' TopUp runs first so a positive amount up to 500 finds enough e-money; zero or negative
        ' amounts add nothing.
        TopUp(amount)
        Menu("MenuEncashment")
        Dim f = Child(Of TelvaRen.FrmAdjustWallet)()
        Member(f, "TxtIdNo").Text = "1001"
        Member(f, "TxtPassword").Text = "pass1"
        ' The member and password are checked by the Enter key in the password box, before the
        ' amount is filled in.
        Raise(f, "TxtPassword_KeyDown", New KeyEventArgs(Keys.Enter))
        Member(f, "TxtAmount").Text = CStr(amount)
        Click(f, "BtnSave")
        Return f
    End Function

    ' Tops 1001's e-money up by 500 when it is below amount; answers the balance.
    Private Shared Function TopUp(ByVal amount As Integer) As Double
        ' Member 1001's e-money balance is the sum of its AType 'E' rows; encashments add negative
        ' rows, as the encashment test checks.
        If CDbl(Db.Scalar(SumOf & "M_CouponSalesDetail Where AType='E' And FormNo=1001")) < amount Then
            ' @p0 fills both BillDate and RecTimeStamp.
            Db.Exec("Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,RecTimeStamp,AType) Values(1,1001,500,'TOPUP',@p0,'depot1','M','Opening E-money',@p0,'E')", Date.Today)
        End If
        Return CDbl(Db.Scalar(SumOf & "M_CouponSalesDetail Where AType='E' And FormNo=1001"))
    End Function

    ' A bill of party to 1001 paid partly by Veldato Money (100), product voucher (50) and coupon
    ' discount (30), in the TrnBillMain columns Distributor Billing writes; dated today.
    Private Shared Function Bill(ByVal party As String) As String
        Dim no = "WT/" & party & "/90001"
        ' Deleting the bill and every voucher referring to it makes reruns replace the bill
        ' instead of doubling it. This also removes the 'V,D,E' voucher the wallet summary test
        ' adds.
        Db.Exec("Delete From TrnBillMain Where BillNo=@p0", no)
        Db.Exec("Delete From TrnVoucher Where RefNo=@p0", no)
        ' Amount 560 plus TaxAmount 28 gives the 588 the wallet summary counts as sale. Taking off
        ' the wallet parts 100+50+30 leaves the NetPayable of 408 that the payment summary
        ' expects.
        Db.Exec("Insert Into TrnBillMain(BillNo,SBillNo,BillDate,Ctype,SoldBy,FCode,PartyName,FType,SupplierId,ChDDNo,ChDate,ChAmt,BankName,FormNo,CardAmount,TaxAmount,Discount,DiscountAmt,KitBvValue,BvValue,PvValue,NetPayable,Amount,BillType,PayMode,SessId,BvTransfer,ActiveStatus,RndOff,BillTo) " &
                "Values(@p0,90001,@p1,'S',@p2,'1001','Test Member','M',0,0,@p1,0,'',1001,30,28,100,50,0,20,20,408,560,'V,D,E','Voucher,Coupon Discount,Veldato Money',1,'N','Y',0,'M')", no, Date.Today, party)
        Return no
    End Function

    ' A closed session 0 (Jan-Mar 2024) and a payout incentive of 750 credited to depot1 and puc1 in it.
    Private Shared Sub Payout()
        ' Session 0 is created only once; its dates produce the "01-Jan-2024 >> 31-Mar-2024" text
        ' the payout tests expect.
        If CInt(Db.Scalar("Select Count(*) From M_SessnMaster Where SessId=0")) = 0 Then
            Db.Exec("Insert Into M_SessnMaster(SessId,StartDate,EndDate) Values(0,@p0,@p1)", #1/1/2024#, #3/31/2024#)
        End If
        For Each p In {"depot1", "puc1"}
            ' The RefNo 'WT-P' guard gives each party a single 750 payout, however many tests call
            ' Payout.
            If CInt(Db.Scalar("Select Count(*) From TrnVoucher Where RefNo='WT-P' And CrTo=@p0", p)) = 0 Then
                ' VoucherNo is the table's maximum plus one, with IsNull giving 1 on an empty
                ' table. AccDocType 'P' is what the wallet summary's payout figure sums, and 15
                ' Feb 2024 falls inside session 0.
                Db.Exec("Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,AccDocType,AccRemark) " &
                        "Select IsNull(Max(VoucherNo),0)+1,@p1,'depot1','WR',@p0,750,'Payout Incentive','WT-P','P','' From TrnVoucher", p, #2/15/2024#)
            End If
        Next
    End Sub

    <Fact>
    Public Sub EncashmentCashesOutEMoney()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                TakeMessages()
                Dim before = TopUp(100)
                Encash(100)
                Assert.Equal("Record Saved Successfully!.", TakeMessages())
                ' The newest 'EE' voucher credited to depot1 is this encashment, and its number,
                ' as text, is the RefNo of the detail rows.
                Dim vch = CInt(Db.Scalar("Select Max(VoucherNo) From TrnVoucher Where AccDocType='EE' And CrTo='depot1'"))
                ' The detail row stores the encashed 100 as −100. AvailBal keeps the balance
                ' before it, and the voucher debits 1001 with +100.
                Assert.Equal(-100D, CDec(Db.Scalar("Select Amount From TrnEncashmentDetail Where RefNo=@p0 And IdNo='1001' And FCode='depot1'", CStr(vch))))
                Assert.Equal(before, CDbl(Db.Scalar("Select AvailBal From TrnEncashmentDetail Where RefNo=@p0", CStr(vch))))
                Assert.Equal(-100D, CDec(Db.Scalar("Select Amount From M_CouponSalesDetail Where RefNo=@p0 And AType='E' And FormNo=1001", CStr(vch))))
                Assert.Equal(100D, CDec(Db.Scalar("Select Amount From TrnVoucher Where VoucherNo=@p0 And DrTo='1001'", vch)))
                Assert.Equal(before - 100, CDbl(Db.Scalar(SumOf & "M_CouponSalesDetail Where AType='E' And FormNo=1001")))
                ' A negative amount is refused, so it cannot credit the wallet.
                Encash(-50)
                ' A negative amount shows both refusals, and the balance stays as it was.
                Assert.Equal("Cash Amount Can't be greater than Available Balance. | Zero Amount OR Balance Encashment Can't be Saved.", TakeMessages())
                Assert.Equal(before - 100, CDbl(Db.Scalar(SumOf & "M_CouponSalesDetail Where AType='E' And FormNo=1001")))
                ' The member's password is matched as typed, so the same letters in capitals are refused.
                Dim w = Child(Of TelvaRen.FrmAdjustWallet)()
                ' Child takes the newest FrmAdjustWallet, the one the last Encash opened.
                Member(w, "TxtIdNo").Text = "1001"
                Member(w, "TxtPassword").Text = "PASS1"
                Raise(w, "TxtPassword_KeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal("Invalid Password, Please Try Again!", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub WalletSummaryShowsBalancesAndPrintsPayments()
        ' The bill and the payout are prepared on the test thread before the UI work starts.
        Dim no = Bill("depot1")
        Payout()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                TakeMessages()
                Menu("MnuWalletSummary")
                Dim f = Child(Of TelvaRen.FrmWalletSummary)()
                Assert.Equal("", TakeMessages())
                ' The credit limit shown is 10,000,000.
                Assert.Equal(10000000, CDbl(Member(f, "txtCrLimit").Text))
                ' The sale covers every depot1 bill, so with the test bill it is at least 588.
                Dim sale = CDbl(Db.Scalar("Select IsNull(Sum(Amount+TaxAmount),0) From TrnBillMain Where SoldBy='depot1'"))
                Dim credit = CDbl(Db.Scalar(SumOf & "TrnVoucher Where CrTo='depot1'"))
                Assert.True(sale >= 588)
                Assert.Equal(sale, CDbl(Member(f, "TxtTotalSale").Text))
                Assert.Equal(credit, CDbl(Member(f, "txtBal").Text))
                ' The available balance is limit plus credits minus sales, compared to 2 decimal
                ' places.
                Assert.Equal(10000000 + credit - sale, CDbl(Member(f, "txtAvalBal").Text), 2)
                Assert.Equal(CDbl(Db.Scalar(SumOf & "TrnVoucher Where CrTo='depot1' And AccDocType='P'")), CDbl(Member(f, "TxtPayoutIncentive").Text))
                Assert.True(CDbl(Member(f, "TxtPayoutIncentive").Text) >= 750)
                ' Each triple is a print label, the report column for that wallet mode, and the
                ' test bill's amount in that mode.
                For Each l In {({"LblPrintEM", "VeldatoMoney", "100"}), ({"LblPrintPV", "ProductVoucher", "50"}), ({"LblPrintCD", "CouponDiscount", "30"})}
                    Raise(f, l(0) & "_Click")
                    Idle(100)
                    Dim t = Rows(Shown())
                    ' Every printed row has a positive amount in that mode's column and belongs to
                    ' depot1.
                    Assert.True(t.Rows.Cast(Of DataRow).All(Function(r) CDbl(r(l(1))) > 0 AndAlso CStr(r("PartyCode")) = "depot1"), l(0))
                    Assert.Equal(CDbl(l(2)), t.Select("BillNo='" & no & "'").Select(Function(r) CDbl(r(l(1)))).Single())
                    Assert.Equal("Bill Wise Payment Summary Report.", Param(Shown(), "RptHeading"))
                Next
                Assert.Equal("", TakeMessages())
                ' The bill's one voucher for three wallet modes counts each mode's own amount.
                Dim bal = Function(w As Form) {"TxtBalEMoney", "TxtBalPVoucher", "TxtBalCDisc"}.Select(Function(b) CDbl(Member(w, b).Text)).ToArray()
                Dim before = bal(f)
                ' One voucher of 180 (100+50+30) for the bill covers all three modes at once.
                Db.Exec("Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,AccDocType,AccRemark) " &
                        "Select Max(VoucherNo)+1,@p0,'depot1','1001','depot1',180,'Billing Through Voucher,Coupon Discount And Veldato Money',@p1,'V,D,E','1001' From TrnVoucher", Date.Today, no)
                ' Reopening the menu gives a new form with balances reloaded.
                Menu("MnuWalletSummary")
                Dim after = bal(Child(Of TelvaRen.FrmWalletSummary)())
                ' Each balance rises only by its own mode's amount, not by the whole 180.
                Assert.Equal({before(0) + 100, before(1) + 50, before(2) + 30}, after)
            End Sub)
    End Sub

    <Fact>
    Public Sub PayoutIncentiveSummaryListsClosings()
        Payout()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                TakeMessages()
                Menu("MnuPayInctiveSmmry")
                Dim f = Child(Of TelvaRen.FrmPayoutIncentiveSummary)()
                Dim g = Member(f, "GridData")
                Dim n = CInt(Db.Scalar("Select Count(*) From V#PayoutSummary Where PartyCode='depot1'"))
                ' Rows 1 to n hold the closings and row n+1 the total, so with row 0 the grid
                ' holds n+2 rows.
                Assert.Equal(n + 2, CInt(g.Rows))
                ' Column 1 holds the SessId, and session 0 must appear exactly once.
                Dim r0 = Enumerable.Range(1, n).Single(Function(r) CStr(g.Cell(r, 1).Text) = "0")
                Assert.StartsWith(" Closing - {0} >> 01-Jan-2024 >> 31-Mar-2024", CStr(g.Cell(r0, 2).Text))
                Assert.Equal(CDbl(Db.Scalar("Select NetIncentive From V#PayoutSummary Where PartyCode='depot1' And SessId=0")), CDbl(g.Cell(r0, 3).Text))
                Assert.Equal("Total : ", CStr(g.Cell(n + 1, 2).Text))
                Assert.Equal(CDbl(Db.Scalar("Select Sum(NetIncentive) From V#PayoutSummary Where PartyCode='depot1'")), CDbl(g.Cell(n + 1, 3).Text))
                Click(f, "BtnPrint")
                Dim t = Rows(Shown())
                ' The printed report has the n closings without the total row.
                Assert.Equal(n, t.Rows.Count)
                Assert.True(t.Rows.Cast(Of DataRow).All(Function(r) CStr(r("PartyCode")) = "depot1"))
                Assert.Equal("Party Payout Incentive Summary Report.", Param(Shown(), "RptHeading"))
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub PaymentRequestSaved()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                TakeMessages()
                Menu("MnuPayRequest")
                Dim f = Child(Of TelvaRen.FrmPaymentRequest)()
                Dim cmb = CType(Member(f, "CmbPaymode"), ComboBox)
                Assert.Equal(3, cmb.Items.Count)
                ' Value 3 is NEFT/RTGS, as the saved row shows. Setting the value moves no focus,
                ' so the Leave handler is raised by hand.
                cmb.SelectedValue = 3
                Raise(f, "CmbPaymode_Leave")
                Member(f, "TxtBankName").Text = "State Bank"
                Member(f, "TxtAcNo").Text = "1234567890"
                ' The group separator is accepted, and the amount is saved as 1250.50.
                Member(f, "TxtAmount").Text = "1,250.50"
                Member(f, "TxtNarration").Text = "Payout"
                Click(f, "BtnSave")
                Assert.Equal("Record Saved Successfully!.", TakeMessages())
                Dim req = CInt(Db.Scalar("Select Max(ReqNo) From TrnPartyPaymentRequest"))
                Assert.Equal("depot1|3|NEFT/RTGS|State Bank|1234567890|1250.50|Payout",
                             CStr(Db.Scalar("Select PartyCode+'|'+Cast(PId As Varchar)+'|'+PayMode+'|'+BankName+'|'+AccNo+'|'+Cast(Amount As Varchar)+'|'+Narration From TrnPartyPaymentRequest Where ReqNo=@p0", req)))
                ' A successful save empties the amount box.
                Assert.Equal("", Member(f, "TxtAmount").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EncashmentReportShowsEncashments()
        For Each p In {"depot1", "puc1"}
            Run(Sub()
                    Fresh()
                    Login(p, "PASS1")
                    TakeMessages()
                    ' Every party encashes from the same member, 1001.
                    Encash(20)
                    Assert.Equal("Record Saved Successfully!.", TakeMessages())
                    Dim vch = CStr(Db.Scalar("Select Max(VoucherNo) From TrnVoucher Where AccDocType='EE' And CrTo=@p0", p))
                    Menu("MnuEncashmentRpt")
                    ' Without changes the report covers today to today, as its heading shows.
                    Click(Child(Of TelvaRen.FmRptEncashmentDetail)(), "BtnShow")
                    Dim t = Rows(Shown())
                    ' The report shows the encashment as a positive 20, while the detail table
                    ' stores −20.
                    Assert.Equal(20D, CDec(t.Select("RefNo='" & vch & "'").Single()("Amount")))
                    ' The report has one row for each of the party's encashment detail rows dated
                    ' today.
                    Assert.Equal(CInt(Db.Scalar("Select Count(*) From TrnEncashmentDetail Where FCode=@p0 And BillDate=@p1", p, Date.Today)), t.Rows.Count)
                    Assert.Equal("Veldato Money Encashment Detail Report From " & Format(Date.Today, "dd-MMM-yyyy") & " to " & Format(Date.Today, "dd-MMM-yyyy") & ".", Param(Shown(), "RptHeading"))
                    Assert.Equal("", TakeMessages())
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub PayoutSummaryReportShowsTheClosing()
        Payout()
        For Each p In {"depot1", "puc1"}
            Run(Sub()
                    Fresh()
                    Login(p, "PASS1")
                    TakeMessages()
                    Menu("MnuPayoutSummary")
                    Dim f = Child(Of TelvaRen.FrmRptFranchiseeBizSummary)()
                    ' Value 0 picks the session Payout created, which holds exactly one payout row
                    ' per party.
                    CType(Member(f, "CmbSessn"), ComboBox).SelectedValue = 0
                    Click(f, "BtnShow")
                    Dim r = Rows(Shown()).Rows.Cast(Of DataRow).Single()
                    Assert.Equal(p, CStr(r("PartyCode")))
                    Assert.Equal(CDbl(Db.Scalar("Select NetIncentive From V#PayoutSummary Where PartyCode=@p0 And SessId=0", p)), CDbl(r("NetIncentive")))
                    Assert.Equal("Payout Summary Report of Closing - {0} >> 01-Jan-2024 >> 31-Mar-2024.", Param(Shown(), "RptHeading"))
                    Assert.Equal("", TakeMessages())
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub PaymentSummaryReportShowsVeldatoMoneyBill()
        For Each p In {"depot1", "puc1"}
            ' Each party's bill is written before its Run.
            Dim no = Bill(p)
            Run(Sub()
                    Fresh()
                    Login(p, "PASS1")
                    TakeMessages()
                    Menu("MnuPaySummary")
                    Click(Child(Of TelvaRen.FrmPaymentSummary)(), "BtnShow")
                    Dim t = Rows(Shown())
                    Assert.True(t.Rows.Cast(Of DataRow).All(Function(x) CStr(x("PartyCode")) = p))
                    Dim r = t.Select("BillNo='" & no & "'").Single()
                    ' These are the bill's three wallet parts, its NetPayable of 588 − 180 = 408,
                    ' and the member.
                    Assert.Equal("100|50|30|408|1001", String.Join("|", CDec(r("VeldatoMoney")), CDec(r("ProductVoucher")), CDec(r("CouponDiscount")), CDec(r("NetPayable")), r("IdNo")))
                    Assert.Equal("Bill Wise Payment Summary Report From " & Format(Date.Today, "dd-MMM-yyyy") & " to " & Format(Date.Today, "dd-MMM-yyyy") & ".", Param(Shown(), "RptHeading"))
                    Assert.Equal("", TakeMessages())
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub FormsRefuseWrongInput()
        Payout()
        Run(Sub()
                Fresh()
                ' epc1 got no payout from Payout, which credits only depot1 and puc1, so session 0
                ' has no record for it.
                Login("epc1", "PASS1")
                TakeMessages()
                ' A zero encashment.
                Encash(0)
                Assert.Equal("Zero Amount OR Balance Encashment Can't be Saved.", TakeMessages())
                ' A payment request without amount, and by NEFT without account.
                Menu("MnuPayRequest")
                Dim f = Child(Of TelvaRen.FrmPaymentRequest)()
                ' The form is saved as opened, with no amount entered.
                Click(f, "BtnSave")
                Assert.Equal("Zero Amount Request Can't be Saved.", TakeMessages())
                CType(Member(f, "CmbPaymode"), ComboBox).SelectedValue = 3
                Raise(f, "CmbPaymode_Leave")
                Member(f, "TxtAcNo").Text = ""
                Member(f, "TxtAmount").Text = "100"
                Click(f, "BtnSave")
                Assert.Equal("Please Enter Account First.", TakeMessages())
                ' The two dated reports: From after To, then a period without rows.
                For Each m In {"MnuEncashmentRpt", "MnuPaySummary"}
                    Menu(m)
                    Dim r As Form = If(m = "MnuPaySummary", CType(Child(Of TelvaRen.FrmPaymentSummary)(), Form), Child(Of TelvaRen.FmRptEncashmentDetail)())
                    ' From is moved past the To date of today.
                    CType(Member(r, "DTPFrom"), DateTimePicker).Value = Date.Today.AddDays(1)
                    Click(r, "BtnShow")
                    Assert.Equal("'To Date' Must be Greater than Or Equal to 'From Date'", TakeMessages())
                    ' January 2001 is a period expected to hold no rows.
                    CType(Member(r, "DTPFrom"), DateTimePicker).Value = #1/1/2001#
                    CType(Member(r, "DTPTo"), DateTimePicker).Value = #1/31/2001#
                    Click(r, "BtnShow")
                    Assert.Equal("No Record Found!!!", TakeMessages())
                Next
                ' A closing in which this party earned nothing.
                Menu("MnuPayoutSummary")
                Dim s = Child(Of TelvaRen.FrmRptFranchiseeBizSummary)()
                CType(Member(s, "CmbSessn"), ComboBox).SelectedValue = 0
                Click(s, "BtnShow")
                Assert.Equal("No Record Found!!!", TakeMessages())
            End Sub)
    End Sub
End Class
