Imports System.Reflection

' Reports, first half: Product Detail, Bill Report, Generic Bill Report, Stock Report, Bill Receive
' Report, Tax Detail, Order Request Report, Party Sales Return, Sale Return and Party Wise Account
' Statement. Each opens frmViewer; the test reads the report it was given.
Public Class ReportTests1
    ''' <summary>
    ''' Day is the date every record made in the constructor carries. EmptyDay is a date the tests
    ''' expect to list none of them, for the empty-period checks.
    ''' </summary>
    Private Shared ReadOnly Day As Date = #6/14/2024#, EmptyDay As Date = #6/2/2024#
    ''' <summary>
    ''' Prefix written into Remarks or RefNo of each record the constructor makes, so the record can
    ''' be found again and is not made twice.
    ''' </summary>
    Private Const Mark As String = "RPT1"
    ''' <summary>
    ''' Shared rather than per instance, because xUnit makes a new instance of the class for each
    ''' test.
    ''' </summary>
    Private Shared Ready As Boolean

    ' Bills, an order, two returns, stock and a voucher as the transaction forms save them, on Day.
    ' Each is made once (found again by its Mark in Remarks/RefNo), numbered as those forms number.
    Public Sub New()
        ' The lock and Ready let the first instance build the data while others wait and then
        ' return at once. The per-record checks inside Bill, SalesReturn and the order step also
        ' keep a rerun on the same database from adding copies.
        SyncLock GetType(ReportTests1)
            If Ready Then Return
            ' Each line holds product id, name, quantity, rate, tax percent and tax amount. B1,
            ' depot1 to PUC1: 2×280 + 96 = 656, plus tax 28 + 12 = 40, net 696. B2, puc1 to member
            ' 1001: 3×160 + 24 = 504. B3, WR to DEPOT1: 10×250 + 125 = 2625.
            Bill(Mark & "B1", "CNF", "depot1", "PUC1", "Jaipur PUC", "P", 0, {({"HC10001", "ALOE VERA JUICE", 2, 280, 5, 28}), ({"HC10003", "HERBAL TEA", 1, 96, 12.5, 12})})
            Bill(Mark & "B2", "PUC", "puc1", "1001", "Test Member", "M", 1001, {({"HC10002", "AMLA POWDER", 3, 160, 5, 24})})
            Bill(Mark & "B3", "WC", "WR", "DEPOT1", "Jaipur C&F Depot", "D", 0, {({"HC10001", "ALOE VERA JUICE", 10, 250, 5, 125})})
            ' The order is made only if none carries Mark in RefNo. Its number is puc1's highest
            ' order number plus one, starting at 10001.
            If Db.Scalar("Select Count(*) from TrnOrderMain where RefNo=@p0", Mark) = 0 Then
                Dim no = CInt(Db.Scalar("Select Case When Max(OrderNo) Is Null then 10001 else Max(OrderNo)+1 end from TrnOrderMain where OrderBy='puc1'"))
                ' Four at 160 is 640, plus tax 32, giving the 672 total of the main row that the
                ' order report spells out.
                Db.Exec("Insert into TrnOrderDetail(OrderNo,OrderBy,ProductCode,ProductName,Qty,Rate,Tax,Amount,TaxAmount,CardStatus,TaxType) Values(@p0,'puc1','HC10002','AMLA POWDER',4,160,5,640,32,'N','V')", no)
                Db.Exec("Insert into TrnOrderMain(GroupId,PGroupId,OrderNo,SOrderNo,OrderBy,OrderTo,OrderDate,ChDate,RefNo,ChNo,ChAmt,BankName,TotalAmount,OType) Values(2,1,@p0,@p1,'puc1','depot1',@p2,@p2,@p3,0,0,'',672,'O')", no, "EZORD/puc1/" & no, Day, Mark)
            End If
            ' One return left pending (P) and one accepted (C), both from puc1 to depot1.
            SalesReturn(Mark & "P", "P", "HC10003", 1, 96, 12.5, 12)
            SalesReturn(Mark & "C", "C", "HC10001", 2, 280, 5, 28)
            Ready = True
        End SyncLock
    End Sub

    Private Shared Sub Bill(ByVal mk As String, ByVal pfx As String, ByVal soldBy As String, ByVal fcode As String, ByVal party As String, ByVal ftype As String, ByVal formNo As Integer, ByVal lines As Object()())
        ' A bill already carrying this mark in Remarks ends the call; the same Remarks value is
        ' what BillNo searches.
        If Db.Scalar("Select Count(*) from TrnBillMain where Remarks=@p0", mk) > 0 Then Return
        ' The serial counts per seller: a seller's first bill is 1, each later one the highest so
        ' far plus one.
        Dim n = CInt(Db.Scalar("Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end from TrnBillMain where SoldBy=@p0", soldBy))
        ' The bill number joins prefix, seller and serial, e.g. CNF, depot1 and 7 give
        ' "CNF/depot1/7". amt and tax collect the line totals without and with tax.
        Dim no = pfx & "/" & soldBy & "/" & n, amt = 0.0, tax = 0.0
        For Each l In lines
            ' Each detail row's net amount is quantity times rate plus tax amount, e.g. 2×280 + 28
            ' = 588 for B1's first line. Every line uses batch B001.
            Db.Exec("Insert into TrnBillDetails(BillNo,SBillNo,BillDate,SupplierId,SoldBy,FType,FCode,FormNo,ProductId,ProductName,BatchNo,Qty,Rate,Bv,Pv,PvValue,BvValue,IsKitBv,TaxType,Tax,TaxAmount,Discount,NetAmount,Series,BillFor) " &
                    "Values(@p0,@p1,@p2,0,@p3,@p4,@p5,@p6,@p7,@p8,'B001',@p9,@p10,0,0,0,0,'N','V',@p11,@p12,0,@p13,'','')",
                    no, n, Day, soldBy, ftype, fcode, formNo, l(0), l(1), l(2), l(3), l(4), l(5), l(2) * l(3) + l(5))
            ' Only depot1's bills write stock rows. The first has the buyer as FCode with the
            ' quantity as given and SType O, and is the kind the stock report test sums for puc1.
            ' The second has the buyer as supplier, DEPOT1 as FCode, the quantity negated and
            ' SType I.
            If soldBy = "depot1" Then
                Db.Exec("Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,SType,Remarks,ActiveStatus) Values(@p0,@p1,@p2,@p3,@p4,'B001',@p5,'O','Billing','Y')", soldBy, no, Day, fcode, l(0), l(2))
                Db.Exec("Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,SType,Remarks,ActiveStatus) Values(@p0,@p1,@p2,@p3,@p4,'B001',@p5,'I','Billing','Y')", fcode, no, Day, soldBy.ToUpper(), l(0), -l(2))
            End If
            ' amt holds quantity times rate and tax the tax amounts, so the main row gets Amount
            ' amt and NetPayable amt + tax.
            amt += l(2) * l(3) : tax += l(5)
        Next
        Db.Exec("Insert into TrnBillMain(BillNo,SBillNo,BillDate,Ctype,SoldBy,FCode,PartyName,FType,SupplierId,ChDDNo,ChAmt,BankName,FormNo,CardAmount,TaxAmount,Discount,DiscountAmt,KitBvValue,BvValue,PvValue,NetPayable,Amount,PayMode,SessId,BvTransfer,ActiveStatus,RndOff,BillTo,Remarks) " &
                "Values(@p0,@p1,@p2,'S',@p3,@p4,@p5,@p6,0,0,0,'',@p7,0,@p8,0,0,0,0,0,@p9,@p10,'Cash',1,'N','Y',0,'B',@p11)",
                no, n, Day, soldBy, fcode, party, ftype, formNo, tax, amt + tax, amt, mk)
        If soldBy = "depot1" Then
            ' The voucher number is the highest so far plus one, worked out inside the insert. The
            ' voucher debits the buyer with the net payable and keeps the bill number in RefNo.
            Db.Exec("Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo) Values((Select Case When Max(VoucherNo) is Null then 1 else Max(VoucherNo)+1 end from TrnVoucher),@p0,'depot1',@p1,'depot1',@p2,'Billing',@p3)", Day, fcode, amt + tax, no)
        End If
    End Sub

    ' A return of puc1 to depot1: status P as Sales Return saves it, C once Sales Return Receive accepted it.
    Private Shared Sub SalesReturn(ByVal mk As String, ByVal status As String, ByVal prod As String, ByVal qty As Integer, ByVal rate As Double, ByVal tax As Double, ByVal taxAmt As Double)
        ' Skips a return already made with this mark, found by RefNo.
        If Db.Scalar("Select Count(*) from TrnSalesReturnMain where RefNo=@p0", mk) > 0 Then Return
        ' puc1's return serials start at 1001 and rise by one.
        Dim sr = CInt(Db.Scalar("Select Case When Max(SrNo) Is Null then 1001 else Max(SrNo)+1 end from TrnSalesReturnMain where ReturnBy='puc1'"))
        ' An accepted return (C) records the whole quantity as accepted and none remaining, and a
        ' pending one (P) the reverse. The product id also fills ProductName.
        Db.Exec("Insert Into TrnSalesReturnDetail(SrNo,ReturnBy,FType,ReturnDate,ProdId,BatchNo,ProductName,ReturnQty,Rate,Tax,Amount,TaxAmount,Status,AcceptQty,RemainingQty) Values(@p0,'puc1','P',@p1,@p2,'B001',@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)",
                sr, Day, prod, qty, rate, tax, qty * rate, taxAmt, status, If(status = "C", qty, 0), If(status = "C", 0, qty))
        ' Return number "RBCGR/puc1/" plus serial. The C return totals 2×280 = 560, plus 28 tax,
        ' net 588. The P return totals 96 + 12 = 108.
        Db.Exec("Insert Into TrnSalesReturnMain(SReturnNo,SrNo,ReturnBy,Ftype,ReturnDate,RefNo,ReturnTo,RndOff,TotalAmount,TaxAmount,NetPayable,ActiveStatus,Status,RecTimeStamp) Values(@p0,@p1,'puc1','P',@p2,@p3,'depot1',0,@p4,@p5,@p6,'Y',@p7,@p2)",
                "RBCGR/puc1/" & sr, sr, Day, mk, qty * rate, taxAmt, qty * rate + taxAmt, status)
    End Sub

    ''' <summary>
    ''' mk is the part after Mark, so BillNo("B2") finds the bill whose Remarks is "RPT1B2".
    ''' </summary>
    Private Shared Function BillNo(ByVal mk As String) As String
        Return CStr(Db.Scalar("Select BillNo from TrnBillMain where Remarks=@p0", Mark & mk))
    End Function

    Private Shared Function ViewerCount() As Integer
        ' Counts only visible viewers, so a test can tell whether Show opened a report.
        Return Application.OpenForms.OfType(Of TelvaRen.frmViewer)().Count(Function(v) v.Visible)
    End Function

    ' The company's own products (Company 'S') of the starting data, with their category.
    <Fact>
    Public Sub ProductDetail()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuProductDetail")
                Dim f = Child(Of TelvaRen.frmProductDetail)()
                Pick(f, "cmbCategory", "Health Care")
                ' Leaving the category box loads its products.
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Member(f, "cmbCategory"), {EventArgs.Empty})
                Pick(f, "cmbProduct", "Show All")
                Click(f, "cmdShow")
                Dim t = Rows(Shown())
                ' Names are sorted before joining, so the order of report rows does not matter.
                Assert.Equal("Neem Soap,Tulsi Drops", String.Join(",", t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProductName"))).OrderBy(Function(n) n)))
                Assert.Equal("Health Care", CStr(t.Rows(0)("CatName")))
                Assert.Equal(32D, CDec(t.Select("ProductName='Neem Soap'")(0)("DP")))
            End Sub)
    End Sub

    ' puc1's own bills (frmBillPrint), with and without tax; depot1's bills by party type (frmDepoBillPrint).
    <Fact>
    Public Sub BillReport()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuBillPrint")
                Dim f = Child(Of TelvaRen.frmBillPrint)()
                Period(f, Day, Day)
                Click(f, "rbWithTax")
                Pick(f, "cmbBillNo", BillNo("B2"))
                Click(f, "cmdShow")
                Dim r = Shown()
                Assert.IsType(Of TelvaRen.RptNewBillFormat)(r)
                Assert.Equal(1, Rows(r).Rows.Count)
                Assert.Equal("HC10002", CStr(Rows(r).Rows(0)("ProductId")))
                ' 504 is B2's 3×160 plus 24 tax.
                Assert.Equal(504D, CDec(Rows(r).Rows(0)("NetPayable")))
                Assert.Equal("14 Jun 24", CStr(Rows(r).Rows(0)("BillDate")))
                Assert.Equal("Test Member", Param(r, "DName"))
                Assert.Equal("Jaipur PUC", Param(r, "PartyName"))
                Click(f, "rbWithoutTax")
                Pick(f, "cmbBillNo", BillNo("B2"))
                Click(f, "cmdShow")
                Assert.IsType(Of TelvaRen.BillReportWithoutTax)(Shown())
                Assert.Equal(BillNo("B2"), CStr(Rows(Shown()).Rows(0)("BillNo")))
                ' A period without bills lists none, and Show opens no bill.
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuBillPrint")
                f = Child(Of TelvaRen.frmBillPrint)()
                Period(f, EmptyDay, EmptyDay)
                Click(f, "rbWithTax")
                ' No bill falls on EmptyDay, so the combo lists nothing, and Show must open no
                ' viewer and raise no message.
                Assert.Equal(0, CType(Member(f, "cmbBillNo"), ComboBox).Items.Count)
                Click(f, "cmdShow")
                Assert.Equal(0, ViewerCount())
                Assert.Equal("", TakeMessages())

                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuBillPrint")
                Dim d = Child(Of TelvaRen.frmDepoBillPrint)()
                Period(d, Day, Day)
                Click(d, "rbPuc")
                Pick(d, "cmbBillNo", BillNo("B1"))
                Click(d, "cmdShow")
                r = Shown()
                Assert.Equal(2, Rows(r).Rows.Count)
                ' 696 is B1's net payable. IDNo carries B1's FCode and AmtInWords spells out the
                ' total.
                Assert.Equal(696D, CDec(Rows(r).Rows(0)("NetPayable")))
                Assert.Equal("Jaipur PUC", Param(r, "DName"))
                Assert.Equal("PUC1", Param(r, "IDNo"))
                Assert.Contains("Six Hundred Ninety Six", CStr(Param(r, "AmtInWords")))
                ' Unlike puc1's form, depot1's form reports the missing bill number.
                Period(d, EmptyDay, EmptyDay)
                Click(d, "rbPuc")
                Click(d, "cmdShow")
                Assert.Equal("Please Select Any BillNo. First.", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub GenericBillReport()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuSmallBill")
                Dim f = Child(Of TelvaRen.frmSmallBillPrint)()
                Period(f, Day, Day)
                Pick(f, "cmbBillNo", BillNo("B2"))
                Click(f, "cmdShow")
                Dim r = Shown()
                Assert.IsType(Of TelvaRen.rptSmallBill)(r)
                Assert.Equal(3D, CDec(Rows(r).Rows(0)("Qty")))
                Assert.Equal("Test Member", Param(r, "DName"))
                ' A period without bills: the bill still listed from before prints nothing.
                Period(f, EmptyDay, EmptyDay)
                ' Viewer counts before and after Show prove no report opened for the empty period.
                Dim n = ViewerCount()
                Click(f, "cmdShow")
                Assert.Equal(n, ViewerCount())
                Assert.Equal("", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub StockReport()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuStockReport")
                Dim f = Child(Of TelvaRen.frmStockDetail)()
                Pick(f, "cmbCategory", "Show All")
                Pick(f, "cmbProduct", "Show All")
                Click(f, "cmdShow")
                Dim t = Rows(Shown())
                Dim aloe = t.Select("ProdId='HC10001' and BatchCode='B001'")
                Assert.Equal(1, aloe.Length)
                For Each row As DataRow In t.Rows
                    ' Each report row must equal puc1's stock rows summed for that product and
                    ' batch.
                    Assert.Equal(CDec(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where FCode='puc1' and ProdId=@p0 and BatchCode=@p1", row("ProdId"), row("BatchCode"))), CDec(row("Qty")))
                Next
                ' At least the 2 units of HC10001 that bill B1 moved to PUC1.
                Assert.True(CDec(aloe(0)("Qty")) >= 2)
            End Sub)
    End Sub

    ' depot1 receives the company's bill (WRBillrptforDepo), puc1 depot1's bill (WRReportForPUC).
    <Fact>
    Public Sub BillReceiveReport()
        Run(Sub()
                ' Each entry is user, bill mark, expected net payable and expected party. 2625 is
                ' B3's 10×250 + 125, and 696 is B1's total.
                For Each u In {({"depot1", "B3", "2625", "Jaipur C&F Depot"}), ({"puc1", "B1", "696", "Jaipur PUC"})}
                    Fresh()
                    Login(u(0), "PASS1")
                    Menu("mnuBillRecvReport")
                    Dim f = Child(Of TelvaRen.frmBillRecv)()
                    Period(f, Day, Day)
                    Pick(f, "cmbBillNo", BillNo(u(1)))
                    Click(f, "cmdShow")
                    Dim r = Shown()
                    Assert.IsType(If(u(0) = "depot1", GetType(TelvaRen.WRBillrptforDepo), GetType(TelvaRen.WRReportForPUC)), r)
                    Assert.Equal(CDec(u(2)), CDec(Rows(r).Rows(0)("NetPayable")))
                    Assert.Equal(u(3), Param(r, "PartyName"))
                    Period(f, EmptyDay, EmptyDay)
                    ' Unlike the bill print forms, this one keeps one bill number listed after the
                    ' period moves to EmptyDay.
                    Assert.Equal(1, CType(Member(f, "cmbBillNo"), ComboBox).Items.Count)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub TaxDetail()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuTaxDetail")
                Dim f = Child(Of TelvaRen.frmTaxReport)()
                Pick(f, "cmbCategory", "Health Care")
                Pick(f, "cmbProduct", "Show All")
                Pick(f, "cmbTaxPercent", "Show All")
                Click(f, "cmdShow")
                Dim r = Shown()
                ' The expected count is taken from a join over active state-1 tax rows of
                ' category-1 products.
                Assert.Equal(CInt(Db.Scalar("Select Count(*) from M_TaxMaster as a,M_ProductMaster as c where a.ProdCode=c.ProdId and c.CatId=1 and a.StateCode=1 and a.ActiveStatus='Y'")), Rows(r).Rows.Count)
                Assert.Equal(12.5D, CDec(Rows(r).Select("ProdCode='HC10003'")(0)("VatTax")))
                Assert.Equal("Rajasthan", Param(r, "StateName"))
            End Sub)
    End Sub

    <Fact>
    Public Sub OrderRequestReport()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuOrderRequest")
                Dim f = Child(Of TelvaRen.frmOrderRequestReport)()
                Period(f, Day, Day)
                Pick(f, "cmbParty", "puc1-Jaipur PUC")
                ' The order number depends on puc1's earlier orders, so it is looked up by Mark.
                Dim order = CStr(Db.Scalar("Select SOrderNo from TrnOrderMain where RefNo=@p0", Mark))
                Pick(f, "cmbOrderNo", order)
                Click(f, "cmdShow")
                Dim r = Shown()
                Assert.Equal(1, Rows(r).Rows.Count)
                Assert.Equal(4D, CDec(Rows(r).Rows(0)("Qty")))
                Assert.Equal("14 Jun 24", CStr(Rows(r).Rows(0)("OrderDate")))
                Assert.Equal(order, Param(r, "OrderNo"))
                ' 672 is the order total, 640 plus 32 tax.
                Assert.Contains("Six Hundred Seventy Two", CStr(Param(r, "AmtInWords")))
                Assert.Equal("Jaipur PUC", Param(r, "PartyName"))
                Period(f, EmptyDay, EmptyDay)
                ' Clearing the party and picking it again reloads the order list for EmptyDay,
                ' where there is none, so Show has no order number.
                Pick(f, "cmbParty", "")
                Pick(f, "cmbParty", "puc1-Jaipur PUC")
                Click(f, "cmdShow")
                Assert.Equal("Please Select Party Name and Order No.", TakeMessages())
            End Sub)
    End Sub

    ' depot1 sees puc1's pending return (request) and its accepted one (receive).
    <Fact>
    Public Sub PartySalesReturn()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuReturnRequest")
                Dim f = Child(Of TelvaRen.frmSaleReturnRequest)()
                ' Each entry is the option to click, the mark suffix of the return and the product
                ' expected on it.
                For Each m In {({"rbRequest", "P", "HC10003"}), ({"rbReceive", "C", "HC10001"})}
                    Period(f, Day, Day)
                    Click(f, m(0))
                    Pick(f, "cmbParty", "puc1-Jaipur PUC")
                    Dim no = CStr(Db.Scalar("Select SReturnNo from TrnSalesReturnMain where RefNo=@p0", Mark & m(1)))
                    Pick(f, "cmbReturnNo", no)
                    Click(f, "cmdShow")
                    Dim r = Shown()
                    Assert.IsType(If(m(1) = "P", GetType(TelvaRen.rptSaleReturnRequest), GetType(TelvaRen.rptSaleReturnReceive)), r)
                    Assert.Equal(m(2), CStr(Rows(r).Rows(0)("ProdId")))
                    Assert.Equal("14 Jun 24", CStr(Rows(r).Rows(0)("ReturnDate")))
                    Assert.Equal(no, Param(r, "GRNo"))
                    Assert.Equal("Jaipur PUC", Param(r, "PartyName"))
                Next
                ' After the loop the report on screen is the receive one, whose accepted quantity
                ' is the C return's 2 units.
                Assert.Equal(2D, CDec(Rows(Shown()).Rows(0)("AcceptQty")))
                Period(f, EmptyDay, EmptyDay)
                Pick(f, "cmbParty", "")
                Pick(f, "cmbParty", "puc1-Jaipur PUC")
                Click(f, "cmdShow")
                Assert.Equal("Please Select Party Name and Return No.", TakeMessages())
            End Sub)
    End Sub

    ' The hidden Sale Return item: puc1's own accepted return.
    <Fact>
    Public Sub SaleReturn()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuReturn")
                Dim f = Child(Of TelvaRen.frmReturnRequest)()
                Period(f, Day, Day)
                Dim no = CStr(Db.Scalar("Select SReturnNo from TrnSalesReturnMain where RefNo=@p0", Mark & "C"))
                Pick(f, "cmbReturnNo", no)
                Click(f, "cmdShow")
                Dim r = Shown()
                Assert.Equal(2D, CDec(Rows(r).Rows(0)("ReturnQty")))
                ' 560 is 2×280, the amount without tax.
                Assert.Equal(560D, CDec(Rows(r).Rows(0)("Amount")))
                Assert.Equal(no, Param(r, "GRNo"))
                Period(f, EmptyDay, EmptyDay)
                Click(f, "cmdShow")
                Assert.Equal("Please Select Return No.", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub PartyWiseAccountStatement()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuAccountDisplay")
                Dim f = Child(Of TelvaRen.frmAccountDisplay)()
                Pick(f, "cmbPName", "puc1-Jaipur PUC")
                Click(f, "cmdShow")
                Dim r = Shown()
                Dim t = Rows(r)
                ' One report row per voucher that has puc1 on either side.
                Assert.Equal(CInt(Db.Scalar("Select Count(*) from TrnVoucher where DrTo='puc1' or CrTo='puc1'")), t.Rows.Count)
                ' B1's row is found by its bill number, and its debit is B1's 696 on Day.
                Dim mine = t.Select("VoucherNo='" & BillNo("B1") & "'")
                Assert.Equal(696D, CDec(mine(0)("DrAmount")))
                Assert.Equal(Day, CDate(mine(0)("VoucherDate")))
                Assert.Equal("Account Statement Of Party : puc1-Jaipur PUC.", Param(r, "RptHeading"))
            End Sub)
    End Sub
End Class
