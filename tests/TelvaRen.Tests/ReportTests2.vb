Imports CrystalDecisions.CrystalReports.Engine

' Reports (second half): Account Statement, Party Wise Card Sale and Card Sale Statements, Sale and
' Purchase Registers, Challan Print, Kit Wise Card Detail, Payout Statement, ID Wise Payment Detail.
' Each test gets the rows the transaction jobs save (January 2021, session 90), made here as those
' jobs write them, and removes them afterwards.
Public Class ReportTests2
    Implements IDisposable

    ''' <summary>
    ''' D1 and D2 span January 2021, the same range as session 90 and every seeded row, while E1 and
    ''' E2 are a February 2020 range with no seeded rows, used to check that each report comes back
    ''' empty.
    ''' </summary>
    Private Shared ReadOnly D1 As New Date(2021, 1, 1), D2 As New Date(2021, 1, 31), E1 As New Date(2020, 2, 1), E2 As New Date(2020, 2, 28)

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test starts
    ''' from these rows alone; calling Dispose first clears rows left by a run that stopped before
    ''' cleanup, so the inserts below don't meet rows already there.
    ''' </summary>
    Public Sub New()
        Dispose()
        ' The Payout Statement test picks this session by SessId 90, and its combo text shows
        ' these two dates.
        Db.Exec("Insert Into M_SessnMaster(SessId,StartDate,EndDate) Values(90,@p0,@p1)", D1, D2)
        ' Billing: depot1 bills puc1 (a 5%, a 12.5% and a 0% line), and its voucher.
        Bill("RT2/D/1", 10, "depot1", "puc1", "Jaipur PUC", "P", 0, 912, 52, 964, 0, 0)
        ' The three lines add up to the bill: 2×280=560 with 28 tax at 5%, 2×96=192 with 24 tax at
        ' 12.5%, 1×160=160 with no tax, giving 912 amount, 52 tax and 964 net.
        Line("RT2/D/1", 10, "depot1", "puc1", "HC10001", "ALOE VERA JUICE", 2, 280, 5, 28, 560)
        Line("RT2/D/1", 10, "depot1", "puc1", "HC10003", "HERBAL TEA", 2, 96, 12.5, 24, 192)
        Line("RT2/D/1", 10, "depot1", "puc1", "HC10002", "AMLA POWDER", 1, 160, 0, 0, 160)
        ' Debits puc1 and credits depot1 for the bill's 964, so puc1's Account Statement shows it
        ' as a debit.
        Voucher(9001, 10, "puc1", "depot1", 964, "Billing", "RT2/D/1", Nothing, Nothing)
        ' Distributor Billing: puc1 bills member 1001 (its ID is its form number) partly by coupon.
        Bill("RT2/P/1", 12, "puc1", "1001", "Test Member", "M", 1001, 500, 25, 525, 200, 20)
        ' Card amounts 200 and 100 make the cash part net minus card: 525-200=325 and 315-100=215,
        ' as the card sale tests expect; the PV values 20 and 10 add up to the TotalPV of 30 in
        ' the Payout Statement.
        Bill("RT2/P/2", 15, "puc1", "1001", "Test Member", "M", 1001, 300, 15, 315, 100, 10)
        ' Only the first member bill gets a coupon voucher. Its AccDocType and AccRemark come back
        ' in the ID Wise Payment Detail as Type CD and ID 1001.
        Voucher(9002, 12, "1001", "puc1", 200, "Coupon Discount", "RT2/P/1", "CD", "1001")
        ' Veldato Money Encashment by puc1 for 1001; a payout incentive to depot1.
        Voucher(9003, 20, "1001", "puc1", 150, "Encashment", "RT2/E/1", "EE", "1001")
        ' Neither side of this voucher is puc1, so puc1's Account Statement leaves it out. Its
        ' RefNo still starts with RT2/, so Dispose removes it.
        Voucher(9004, 25, "WR", "depot1", 1000, "Payout Incentive", "RT2/Y/1", "P", Nothing)
        ' Challan: puc1 issues goods to member 1001.
        Db.Exec("Insert Into TrnChallanMain(SReturnNo,SrNo,ReturnBy,Ftype,ReturnDate,RefNo,ReturnTo,RndOff,TotalAmount,TaxAmount,NetPayable,ActiveStatus,Remarks,Status) Values('Challan/puc1/9101',9101,'puc1','P',@p0,'R1','1001',0,560,28,588,'Y','Challan','C')", New Date(2021, 1, 14))
        ' The detail row is tied to its header by ChallanNo matching the header's SReturnNo, which
        ' is also how Dispose finds it.
        Db.Exec("Insert Into TrnChallanDetail(SRNo,ChallanNo,ReturnBy,FType,ReturnDate,ProdId,BatchNo,ProductName,ReturnQty,Rate,Tax,Amount,TaxAmount,Status) Values(9101,'Challan/puc1/9101','puc1','P',@p0,'HC10001','B001','ALOE VERA JUICE',2,280,5,560,28,'C')", New Date(2021, 1, 14))
        ' E-pins of kit 91 billed to puc1: two unused, one used.
        Db.Exec("Insert Into M_KitUnitMaster(UnitId,KitName,ActiveStatus) Values(91,'RT2 Kit','Y')")
        ' Each pair is a form number and its ActiveStatus; 91003 has "Y" and is the used pin, so
        ' the kit tests expect only 91001 and 91002. Its scratch number is "SC" plus the form
        ' number, for example SC91001.
        For Each p In {({91001, "N"}), ({91002, "N"}), ({91003, "Y"})}
            Db.Exec("Insert Into M_FormGeneration(FormNo,ProdId,FCode,SoldBy,ChallanNo,LastModified,ActiveStatus,GeneratedBy,Remarks,Uploaded,UnitId,ScratchNo) Values(@p0,'HC10001','puc1','depot1','RT2/D/1','Y',@p1,'Y','Bill Issued Topuc1','',91,@p2)", p(0), p(1), "SC" & CStr(p(0)))
        Next
        ' An unused e-pin of a second kit, 92.
        Db.Exec("Insert Into M_KitUnitMaster(UnitId,KitName,ActiveStatus) Values(92,'RT2 Kit B','Y')")
        ' This unused pin must not appear when kit 91 is picked. The Kit Wise Card Detail test
        ' keeps only rows starting with "91," so this row and any other kits in the database don't
        ' affect it.
        Db.Exec("Insert Into M_FormGeneration(FormNo,ProdId,FCode,SoldBy,ChallanNo,LastModified,ActiveStatus,GeneratedBy,Remarks,Uploaded,UnitId,ScratchNo) Values(92001,'HC10001','puc1','depot1','RT2/D/1','Y','N','Y','Bill Issued Topuc1','',92,'SC92001')")
    End Sub

    ''' <summary>
    ''' Deletes only the rows this class creates: session 90, anything whose bill number or voucher
    ''' RefNo starts with RT2/, the one challan, and kits 91 and 92 with their pins. It is safe to
    ''' run on an empty database, which the constructor relies on.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Exec("Delete From M_SessnMaster Where SessId=90;Delete From TrnBillMain Where BillNo Like 'RT2/%';Delete From TrnBillDetails Where BillNo Like 'RT2/%';Delete From TrnVoucher Where RefNo Like 'RT2/%'")
        Db.Exec("Delete From TrnChallanMain Where SReturnNo='Challan/puc1/9101';Delete From TrnChallanDetail Where ChallanNo='Challan/puc1/9101';Delete From M_KitUnitMaster Where UnitId In(91,92);Delete From M_FormGeneration Where UnitId In(91,92)")
    End Sub

    Private Shared Sub Bill(no As String, day As Integer, soldBy As String, fcode As String, name As String, ftype As String, formNo As Integer, amount As Double, tax As Double, net As Double, card As Double, pv As Double)
        Db.Exec("Insert Into TrnBillMain(BillNo,SBillNo,BillDate,Ctype,SoldBy,FCode,PartyName,FType,SupplierId,FormNo,CardAmount,TaxAmount,Discount,KitBvValue,BvValue,PvValue,NetPayable,Amount,PayMode,SessId,BvTransfer,ActiveStatus,RndOff,BillTo) Values(@p0,1,@p1,'S',@p2,@p3,@p4,@p5,0,@p6,@p7,@p8,0,0,@p9,@p9,@p10,@p11,@p12,90,'N','Y',0,'B')",
                no, New Date(2021, 1, day), soldBy, fcode, name, ftype, formNo, card, tax, pv, net, amount, If(card > 0, "Voucher", "Cash"))
    End Sub

    ''' <summary>
    ''' Writes one bill line, always with FType 'P', batch B001 and VAT as the tax type. net is the
    ''' line amount before tax (qty×rate, for example 560 for 2×280), and the caller works out
    ''' taxAmt.
    ''' </summary>
    Private Shared Sub Line(no As String, day As Integer, soldBy As String, fcode As String, prod As String, pname As String, qty As Integer, rate As Double, tax As Double, taxAmt As Double, net As Double)
        Db.Exec("Insert Into TrnBillDetails(BillNo,SBillNo,BillDate,SupplierId,SoldBy,FType,FCode,FormNo,ProductId,ProductName,BatchNo,Qty,Rate,Bv,Pv,PvValue,BvValue,IsKitBv,TaxType,Tax,TaxAmount,Discount,NetAmount,Series,BillFor) Values(@p0,1,@p1,0,@p2,'P',@p3,0,@p4,@p5,'B001',@p6,@p7,0,0,0,0,'N','VAT',@p8,@p9,0,@p10,'','')",
                no, New Date(2021, 1, day), soldBy, fcode, prod, pname, qty, rate, tax, taxAmt, net)
    End Sub

    ''' <summary>
    ''' DepoCode is always depot1. A Nothing docType or remark is stored as DBNull; CObj makes both
    ''' If operands Object, so a string or DBNull can be passed.
    ''' </summary>
    Private Shared Sub Voucher(no As Integer, day As Integer, drTo As String, crTo As String, amount As Double, narr As String, refNo As String, docType As String, remark As String)
        Db.Exec("Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,AccDocType,AccRemark) Values(@p0,@p1,'depot1',@p2,@p3,@p4,@p5,@p6,@p7,@p8)",
                no, New Date(2021, 1, day), drTo, crTo, amount, narr, refNo, If(docType, CObj(DBNull.Value)), If(remark, CObj(DBNull.Value)))
    End Sub

    ' Clicks the button and returns the report of the viewer it opened.
    Private Shared Function Show(f As Form, Optional button As String = "cmdShow") As ReportDocument
        ' The viewers are counted before the click, so the check below proves the click opened a
        ' new viewer and not one left over from an earlier call.
        Dim n = Application.OpenForms.OfType(Of TelvaRen.frmViewer)().Count()
        CType(Member(f, button), Button).PerformClick()
        Idle(100)
        Assert.Equal(n + 1, Application.OpenForms.OfType(Of TelvaRen.frmViewer)().Count())
        Assert.True(Child(Of TelvaRen.frmViewer)().Visible)
        Return CType(Shown(), ReportDocument)
    End Function

    ' The rows' values of these columns, joined: "a,b;c,d".
    Private Shared Function Cols(r As ReportDocument, ParamArray names() As String) As String
        ' Keeps the table's row order: for example, the Account Statement's first row gives
        ' "10-01-2021,RT2/D/1,puc1,depot1,964,0", and rows are joined with semicolons.
        Return String.Join(";", Rows(r).Rows.Cast(Of DataRow)().Select(Function(x) String.Join(",", names.Select(Function(c) Fmt(x(c))))))
    End Function

    Private Shared Function Fmt(v As Object) As String
        ' Dates are written as dd-MM-yyyy, for example 10-01-2021.
        If TypeOf v Is Date Then Return CDate(v).ToString("dd-MM-yyyy")
        ' "0.##" with the invariant culture drops trailing zeros and always uses a dot: 964.00
        ' gives "964" and 12.5 gives "12.5".
        If TypeOf v Is Decimal OrElse TypeOf v Is Double Then Return CDbl(v).ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        ' DBNull and Nothing become an empty string through Convert.ToString.
        Return Convert.ToString(v)
    End Function

    Private Shared Sub Hidden(item As String)
        ' Items the designer hides: their handler, as the click would run it.
        Dim m = CType(Member(Main(), item), MenuItem)
        ' Fails if the designer ever makes the item visible, since the test then reaches it
        ' through its handler here.
        Assert.False(m.Visible)
        m.PerformClick()
        Idle(100)
    End Sub

    <Fact>
    Public Sub AccountStatementShowsOwnVouchers()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuAccountStateMent")
                Dim f = Child(Of TelvaRen.frmPartyAccontStatement)()
                Period(f, D1, D2)
                Dim r = Show(f)
                ' VoucherNo here carries each voucher's RefNo. 9001 puts puc1 on the debit side,
                ' so 964 is a debit; 9002 and 9003 credit puc1, so 200 and 150 are credits.
                Assert.Equal("10-01-2021,RT2/D/1,puc1,depot1,964,0;12-01-2021,RT2/P/1,1001,puc1,0,200;20-01-2021,RT2/E/1,1001,puc1,0,150",
                             Cols(r, "VoucherDate", "VoucherNo", "DrTo", "CrTo", "DrAmount", "CrAmount"))
                Assert.Equal("2 Market Road", Param(r, 1))
                Assert.Equal("puc1-Jaipur PUC", Param(r, 2))
                Assert.Equal("Account Statement From 01-Jan-2021 To 31-Jan-2021", Param(r, 5))
                ' The same open form is reused with the empty range, so its filter must follow the
                ' new dates.
                Period(f, E1, E2)
                Assert.Empty(Rows(Show(f)).Rows)
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub PartyWiseCardSaleStatementShowsTheChildPartysCardBills()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Hidden("mnuCardDetail")
                Dim f = Child(Of TelvaRen.frmDepoCardTransactionDetail)()
                Period(f, D1, D2)
                ' A plain click is used because no report type is picked yet: the form answers
                ' with a message and not a viewer.
                CType(Member(f, "cmdShow"), Button).PerformClick()
                Assert.Equal("Plz Select Report Type,Detail or Summary", TakeMessages())
                CType(Member(f, "rbPuc"), RadioButton).PerformClick()
                Dim party = CType(Member(f, "cmbPName"), ComboBox)
                ' Picking by value "puc1" must show the code-and-name text checked below.
                party.SelectedValue = "puc1"
                Assert.Equal("puc1-Jaipur PUC", party.Text)
                CType(Member(f, "rbSummary"), RadioButton).PerformClick()
                Dim r = Show(f)
                ' CashAmount is NetPayable minus CardAmount for each of puc1's two member bills.
                Assert.Equal("12-01-2021,1001,500,25,525,200,325;15-01-2021,1001,300,15,315,100,215", Cols(r, "BillDate", "FormNo", "Amount", "TaxAmount", "NetPayable", "CardAmount", "CashAmount"))
                Assert.Equal("depot1- Jaipur C&F Depot", Param(r, 0))
                Assert.Equal("Jaipur PUC", Param(r, 3))
                CType(Member(f, "rbDetail"), RadioButton).PerformClick()
                Assert.Equal("RT2/P/1,200;RT2/P/2,100", Cols(Show(f), "BillNo", "CardAmount"))
                CType(Member(f, "rbParty"), RadioButton).PerformClick()
                r = Show(f)
                ' One summary row for puc1: GroupId holds 2, matching its two card bills, and the
                ' card amounts add up, 200+100=300.
                Assert.Equal("puc1,Jaipur PUC,2,300", Cols(r, "PartyCode", "PartyName", "GroupId", "CardAmount"))
                Assert.Equal("Party Wise Summary Card Sale Detail From 01-Jan-2021 To 31-Jan-2021", Param(r, 2))
                Period(f, E1, E2)
                Assert.Empty(Rows(Show(f)).Rows)
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub CardSaleStatementShowsOwnCardBills()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Hidden("mnuCardSale")
                Dim f = Child(Of TelvaRen.frmCardTransactionDetail)()
                Period(f, D1, D2)
                ' As in the depot's statement, Show without a report type gives only a message.
                CType(Member(f, "cmdShow"), Button).PerformClick()
                Assert.Equal("Please Select Report Type,Detail Or Summary", TakeMessages())
                CType(Member(f, "rbSummary"), RadioButton).PerformClick()
                Dim r = Show(f)
                ' The same 525/200/325 and 315/100/215 split, seen from puc1's own login.
                Assert.Equal("12-01-2021,525,200,325;15-01-2021,315,100,215", Cols(r, "BillDate", "NetPayable", "CardAmount", "CashAmount"))
                Assert.Equal("puc1- Jaipur PUC", Param(r, 0))
                CType(Member(f, "rbDetail"), RadioButton).PerformClick()
                r = Show(f)
                Assert.Equal("RT2/P/1,12-01-2021,200;RT2/P/2,15-01-2021,100", Cols(r, "BillNo", "BillDate", "CardAmount"))
                Assert.Equal("Bill Wise Card Sale Detail From 01-Jan-2021 To 31-Jan-2021", Param(r, 2))
                Period(f, E1, E2)
                Assert.Empty(Rows(Show(f)).Rows)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaleRegisterShowsBillsByTaxRate()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuSaleRegister")
                Dim f = Child(Of TelvaRen.frmPartySalesReport)()
                Period(f, D1, D2)
                Dim r = Show(f)
                ' Each line lands by rate: the 12.5% line (192, 24) and the 0% line (160) in their
                ' own columns, the 5% line (560, 28) in the Other columns, and the 4% columns stay
                ' 0 because no line has that rate.
                Assert.Equal("RT2/D/1,10-01-2021,Jaipur PUC-puc1,8100000002,0,0,192,24,160,560,28",
                             Cols(r, "BillNo", "BillDate", "PartyName", "TinNo", "4%NetAmount", "4%TaxAmount", "12.5%NetAmount", "12.5%TaxAmount", "0%NetAmount", "OtherNetAmount", "OtherTaxAmount"))
                Assert.Equal("Jaipur C&F Depot-depot1", Param(r, 0))
                Period(f, E1, E2)
                Assert.Empty(Rows(Show(f)).Rows)
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseRegisterShowsBillsReceived()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuPurchaseRegister")
                Dim f = Child(Of TelvaRen.frmPartyPurchaseReport)()
                ' With this choice the TinNo column comes back as "Within State".
                CType(Member(f, "CmbTaxType"), ComboBox).SelectedValue = "W"
                Period(f, D1, D2)
                Dim r = Show(f)
                ' Rates from M_TaxMaster for the state: 12.5 first, then 5.
                Assert.Equal("RT2/D/1,10-01-2021,puc1,192,24,560,28,160,0,0,Within State",
                             Cols(r, "BillNo", "BillDate", "PartyName", "4%NetAmount", "4%TaxAmount", "12.5%NetAmount", "12.5%TaxAmount", "0%NetAmount", "OtherNetAmount", "OtherTaxAmount", "TinNo"))
                ' The headings follow the rate order of the comment above, so the columns named 4%
                ' carry the 12.5% line (192, 24) and those named 12.5% carry the 5% line (560,
                ' 28).
                Assert.Equal("V.A.T.(12.5%)", Param(r, "Tax1"))
                Assert.Equal("V.A.T.(5%)", Param(r, "Tax2"))
                Period(f, E1, E2)
                Assert.Empty(Rows(Show(f)).Rows)
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub ChallanPrintShowsTheChallanAndItsMember()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuChallanPrint")
                Dim f = Child(Of TelvaRen.rptChallan)()
                Period(f, D1, D2)
                Dim challan = CType(Member(f, "cmbChallanNo"), ComboBox)
                ' Setting the period fills the combo with the challans in range; 9101 is the only
                ' one, so it is selected.
                Assert.Equal("Challan/puc1/9101", challan.Text)
                Dim r = Show(f)
                Assert.Equal("Challan/puc1/9101,1001,HC10001,2,280,560,588", Cols(r, "SReturnNo", "ReturnTo", "ProdId", "ReturnQty", "Rate", "Amount", "NetPayable"))
                Assert.Equal("1001-Test Member", Param(r, "PartyName"))
                Assert.Equal("10 Park Street, Jaipur", Param(r, "PartyAdd"))
                Assert.Equal("Jaipur PUC", Param(r, "CompName"))
                Period(f, E1, E2)
                ' Outside the range the combo is empty, so no Show is tried.
                Assert.Equal(0, challan.Items.Count)
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub KitWiseCardDetailShowsUnusedPins()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                ' This menu item opens the viewer directly, without a criteria form, so the
                ' viewers are counted around the menu call itself.
                Dim n = Application.OpenForms.OfType(Of TelvaRen.frmViewer)().Count()
                Menu("MnuCardDetailRpt")
                Assert.Equal(n + 1, Application.OpenForms.OfType(Of TelvaRen.frmViewer)().Count())
                Dim r = CType(Shown(), ReportDocument)
                ' Keeps only kit 91's rows; used pin 91003 is absent, so only the two unused pins
                ' remain.
                Assert.Equal("91,RT2 Kit,91001,SC91001;91,RT2 Kit,91002,SC91002", String.Join(";", Cols(r, "KitId", "KitName", "CardNo", "ScratchNo").Split(";"c).Where(Function(x) x.StartsWith("91,"))))
                Assert.Equal("Jaipur PUC", Param(r, 0))
                Assert.Equal("Kit Wise E-Pin Detail - Report.", Param(r, 2))
            End Sub)
    End Sub

    ' The Kit Wise Pin Detail window lists the kits and prints the unused pins of the kit picked.
    <Fact>
    Public Sub KitWisePinDetailShowsThePickedKitsPins()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                ' The form is built directly and not through a menu, so the party code it reads
                ' from modCon's shared FCode field is set here through reflection.
                Program("modCon").GetField("FCode").SetValue(Nothing, "puc1")
                Dim f As New TelvaRen.RptFrmCardDetailReport()
                f.Show()
                ' Selecting kit 91 must leave out 91003 (used) and 92001 (another kit).
                CType(Member(f, "CmbKit"), ComboBox).SelectedValue = 91
                Assert.Equal("91001;91002", String.Join(";", Rows(Show(f)).Rows.Cast(Of DataRow)().Select(Function(x) CStr(x("CardNo")))))
            End Sub)
    End Sub

    <Fact>
    Public Sub PayoutStatementShowsTheSessionsIncentive()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("MnuPayoutStatement")
                Dim f = Child(Of TelvaRen.FrmPayoutStatment)()
                Dim sessn = CType(Member(f, "CmbSessn"), ComboBox)
                sessn.SelectedValue = 90
                ' The combo text shows the session number and its start and end dates from the
                ' session row.
                Assert.Equal("Closing - {90} >> 01-Jan-2021 >> 31-Jan-2021", sessn.Text)
                Assert.Equal("depot1 - Jaipur C&F Depot", CType(Member(f, "CmbParty"), ComboBox).Text)
                Dim r = Show(f)
                ' Contains, not Equal, because the session can hold other rows; this row gives
                ' depot1's incentive of 1000 with puc1 below it, and TotalPV 30 is 20+10 from
                ' puc1's member bills.
                Assert.Contains("depot1,puc1,1000,30", Cols(r, "PartyCode", "DwnPartyCode", "NetIncentive", "TotalPV").Split(";"c))
                Assert.Equal("01-Jan-2021 To 31-Jan-2021", Param(r, "FullSessionName"))
                Assert.Equal("VelraTec Retail Ltd", Param(r, "CompName"))
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub IdWisePaymentDetailShowsExportsAndPrints()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("MnuIdWisePaySummry")
                Dim f = Child(Of TelvaRen.FrmRptIdWisePaySummary)()
                Period(f, D1, D2, "DTPFrom", "DTPTo")
                CType(Member(f, "BtnShow"), Button).PerformClick()
                Assert.Equal("Please Enter ID No.", TakeMessages())
                Member(f, "TxtIDNo").Text = "1001"
                CType(Member(f, "BtnShow"), Button).PerformClick()
                Assert.Equal("", TakeMessages())
                Dim g = CType(Member(f, "GrdData"), FlexCell.Grid)
                Dim cell = Function(rw As Integer, c As Integer) g.Cell(rw, c).Text
                ' Rows 1 and 2 hold the two vouchers and row 3 the total, so the count of 4
                ' includes one more row before them.
                Assert.Equal(4, g.Rows)
                Assert.Equal("puc1|Jaipur PUC|RT2/P/1|12-Jan-2021|200|Coupon Discount|CD", String.Join("|", Enumerable.Range(1, 7).Select(Function(c) cell(1, c))))
                Assert.Equal("RT2/E/1|20-Jan-2021|150|EE", String.Join("|", {3, 4, 5, 7}.Select(Function(c) cell(2, c))))
                ' 200+150=350; the billing and payout vouchers don't belong to ID 1001, so they
                ' are left out.
                Assert.Equal("Total : 350", cell(3, 4) & cell(3, 5))
                ' Export: the save dialog gets a file name.
                Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "rt2-idwise.xls")
                ' The file is deleted first so the check below can only pass on a file written by
                ' this export; File.Delete does nothing when the file is missing.
                IO.File.Delete(file)
                ' Armed before the click because the save dialog blocks the click until it closes;
                ' the timer answers it from inside the dialog's message loop.
                SaveAs(file)
                CType(Member(f, "BtnExport"), Button).PerformClick()
                Assert.Equal("Export Successfully.", TakeMessages())
                Assert.Contains("RT2/E/1", IO.File.ReadAllText(file))
                Dim r = Show(f, "BtnPrint")
                ' The printed report has the same two vouchers as the grid, with dates as DateTime
                ' values and the ID and type for each.
                Assert.Equal("RT2/P/1,12-01-2021,200,1001,CD;RT2/E/1,20-01-2021,150,1001,EE", Cols(r, "RefNo", "RptDate", "Amount", "IDNo", "Type"))
                Assert.Equal("Payment Detail Report of ID No. [1001] From 01-Jan-2021 to  31-Jan-2021.", Param(r, "RptHeading"))
                Period(f, E1, E2, "DTPFrom", "DTPTo")
                CType(Member(f, "BtnShow"), Button).PerformClick()
                ' With no rows in range the form shows a message; this check does not look at the
                ' grid.
                Assert.Equal("No Record Found!!!", TakeMessages())
            End Sub)
    End Sub

    ' Answers the next file dialog with this name and its Save button.
    Private Shared Sub SaveAs(file As String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps running while the modal dialog
        ' pumps messages.
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Finds the visible form whose type name is DialogForm. ToList
                               ' takes a snapshot because the click below closes the form and
                               ' changes OpenForms during the loop.
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible).ToList()
                                   ' Stopped first so a later tick can't answer a second dialog or
                                   ' the same one twice.
                                   t.Stop()
                                   ' The dialog's "owner" member holds the file name box and the
                                   ' Save button that are driven next.
                                   Dim dlg = Member(d, "owner")
                                   CType(Member(dlg, "fileNameComboBox"), ComboBox).Text = file
                                   CType(Member(dlg, "openSaveButton"), Button).PerformClick()
                               Next
                           End Sub
        t.Start()
    End Sub
End Class
