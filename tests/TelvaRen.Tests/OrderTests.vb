Imports System.Reflection

' Orders, returns and stock: Order Creation, Order Receive, Sales Return, Sales Return Receive,
' Material Receipt and Stock Receive.
Public Class OrderTests
    ' Ticks a check-box cell with the space bar.
    Private Shared Sub Tick(ByVal grid As Object, ByVal r As Integer, ByVal c As Integer)
        ' The grid is an Object, so Cell and SetFocus are late-bound. The MethodInfo taken from
        ' Control and invoked on the grid dispatches to the grid's own OnKeyPress override, so one
        ' helper serves any grid type, and the space toggles the tick.
        grid.Cell(r, c).SetFocus()
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New KeyPressEventArgs(" "c)})
    End Sub

    ' The row of a grid whose column c shows text; -1 if none.
    Private Shared Function RowOf(ByVal grid As Object, ByVal c As Integer, ByVal text As String) As Integer
        ' Row 0 is the header, so the scan starts at 1 and the first match wins. If the order sits
        ' in row 1, it returns 1; -1 leaves callers to assert r > 0.
        For r = 1 To grid.Rows - 1
            If grid.Cell(r, c).Text = text Then Return r
        Next
        Return -1
    End Function

    ' The party (puc1 unless given) orders qty of the product from its parent; returns the messages shown.
    Private Shared Function MakeOrder(ByVal qty As String, Optional ByVal party As String = "puc1", Optional ByVal prod As String = "HC10001") As String
        ' No Fresh here: callers reset before calling. The product goes in column 1 and the
        ' quantity in column 3.
        Login(party, "PASS1")
        Menu("mnuOrder")
        Dim f = Child(Of TelvaRen.frmOrder)()
        Dim g = Member(f, "dtInward")
        EnterCell(g, 1, 1, prod)
        EnterCell(g, 1, 3, qty)
        CType(Member(f, "cmbSave"), Button).PerformClick()
        ' Returns the messages so callers can check the order-number text.
        Return TakeMessages()
    End Function

    <Fact>
    Public Sub OrderCreation()
        ' An offer: 1 Herbal Tea free with every 5 Aloe Vera Juice, and puc1 holds the free item.
        Db.Exec("Delete from ChildProductRegistration where SubProdId=@p0", "HC10003")
        Db.Exec("Insert into ChildProductRegistration(ParentProdId,ParentBatchNo,SubProdId,SubBatchNo,OfferId,ProductOfferId,ParentProdQty,SubProdQty,IsCardIssue,IsDiscount,TaxApplied,BvApplied,Scheme,ActiveStatus) values(@p0,'B001',@p1,'B001',1,1,5,1,'N','N','N','N','Offer Scheme:Buy 5 Get 1','Y')", "HC10001", "HC10003")
        ' RefNo ORDTEST marks this stock row for removal in Finally.
        Db.Exec("Insert into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Qty,SType,ActiveStatus) values('depot1','ORDTEST',GetDate(),@p0,@p1,'B001',1,'O','Y')", "puc1", "HC10003")
        Try
            Run(Sub()
                    Fresh()
                    Login("puc1", "PASS1")
                    Menu("mnuOrder")
                    Dim f = Child(Of TelvaRen.frmOrder)()
                    Dim g = Member(f, "dtInward")
                    EnterCell(g, 1, 1, "HC10001")
                    EnterCell(g, 1, 3, "5")
                    ' Reaching 5, the offer threshold, opens the scheme order window.
                    Dim s = Child(Of TelvaRen.frmrSchemeOrder)()
                    Assert.Equal("HC10003-Herbal Tea", Member(s, "dtOfferInfo").Cell(1, 1).Text)
                    ' The free product goes on row 2 of the scheme window's grid.
                    EnterCell(Member(s, "dtInward"), 2, 1, "HC10003")
                    CType(Member(s, "cmdSave"), Button).PerformClick()
                    ' The scheme is saved first, then the order.
                    CType(Member(f, "cmbSave"), Button).PerformClick()
                    Assert.Contains("Order Generated:-Order No.EZORD/puc1/", TakeMessages())
                End Sub)
        Finally
            Db.Exec("Delete from ChildProductRegistration where SubProdId=@p0", "HC10003")
            Db.Exec("Delete from Im_CurrentStock where RefNo=@p0", "ORDTEST")
        End Try
        ' The largest order number of puc1 is taken as the one just made.
        Dim no = CInt(Db.Scalar("Select Max(OrderNo) from TrnOrderMain where OrderBy=@p0", "puc1"))
        Assert.Equal("depot1", CStr(Db.Scalar("Select OrderTo from TrnOrderMain where OrderBy=@p0 and OrderNo=@p1", "puc1", no)))
        Assert.Equal(5, CInt(Db.Scalar("Select Qty from TrnOrderDetail where OrderBy=@p0 and OrderNo=@p1 and ProductCode=@p2", "puc1", no, "HC10001")))
        ' The free line is saved with its 1 unit beside the 5 bought.
        Assert.Equal(1, CInt(Db.Scalar("Select Qty from TrnOrderDetail where OrderBy=@p0 and OrderNo=@p1 and ProductCode=@p2", "puc1", no, "HC10003")))
    End Sub

    ' The parent (depot1 unless given) dispatches the party's new order in full under its bill prefix; returns the bill number.
    Private Shared Function ReceiveOrder(ByVal qty As String, Optional ByVal party As String = "puc1", Optional ByVal parent As String = "depot1", Optional ByVal prod As String = "HC10001", Optional ByVal prefix As String = "CNF") As String
        ' The party creates the order first.
        Assert.Contains("Order Generated:-Order No.EZORD/" & party & "/", MakeOrder(qty, party, prod))
        Dim no = CInt(Db.Scalar("Select Max(OrderNo) from TrnOrderMain where OrderBy=@p0", party))
        Fresh()
        Login(parent, "PASS1")
        Menu("mnuOrderRecv")
        Dim f = Child(Of TelvaRen.frmOrderRecv)()
        Dim gr = Member(f, "dtGR"), g = Member(f, "dtInward")
        ' Orders are listed as "EZORD/party/number" in column 2, and column 1 holds the tick.
        Dim r = RowOf(gr, 2, "EZORD/" & party & "/" & no)
        Assert.True(r > 0, "order listed")
        ' Ticking the order loads its lines into dtInward.
        Tick(gr, r, 1)
        Assert.Equal(prod, g.Cell(1, 2).Text)
        Tick(g, 1, 1)
        EnterCell(g, 1, 5, "B001")
        EnterCell(g, 1, 8, qty)
        CType(Member(f, "cmbSave"), Button).PerformClick()
        ' The prefix names the bill series: CNF for depot1, MPUC for av1 in the calls here.
        Assert.Contains("RecordSaved and BillNo is:" & prefix & "/" & parent & "/", TakeMessages())
        ' Dispatch marks the order D and stores the bill number on it, which is returned.
        Assert.Equal("D", CStr(Db.Scalar("Select OType from TrnOrderMain where OrderBy=@p0 and OrderNo=@p1", party, no)))
        Return CStr(Db.Scalar("Select BillNo from TrnOrderMain where OrderBy=@p0 and OrderNo=@p1", party, no))
    End Function

    <Fact>
    Public Sub OrderReceive()
        Run(Sub()
                Fresh()
                ' Sends the 4 in full.
                Dim bill = ReceiveOrder("4")
                Assert.Equal("puc1", CStr(Db.Scalar("Select FCode from TrnBillMain where BillNo=@p0 and SoldBy=@p1", bill, "depot1")))
                Assert.Equal(4, CInt(Db.Scalar("Select Qty from TrnBillDetails where BillNo=@p0", bill)))
                Assert.Equal(4, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode=@p1", bill, "puc1")))
                ' The bill's stock rows move 4 units: +4 to puc1 and -4 to depot1.
                Assert.Equal(-4, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode=@p1", bill, "depot1")))
                ' Billing charges puc1 252 per unit (240 plus 5% VAT), so 4 x 252 = 1008.
                Assert.Equal(1008, CInt(Db.Scalar("Select Amount from TrnVoucher where RefNo=@p0 and DrTo=@p1", bill, "puc1")))
            End Sub)
        ' An Aarogya Vatika (av1) receives the order of its branch avb1 and bills it as party type R.
        Db.Exec("Insert into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Qty,SType,ActiveStatus) values('depot1','AVTEST',GetDate(),'av1','HC10002','B001',10,'O','Y')")
        Run(Sub()
                Fresh()
                ' av1 sends 2 of HC10002 to avb1. At DP 160 less 10% that is 2 x 144 = 288.
                Dim bill = ReceiveOrder("2", "avb1", "av1", "HC10002", "MPUC")
                ' Party type R marks the branch.
                Assert.Equal("avb1 R", CStr(Db.Scalar("Select FCode+' '+FType from TrnBillMain where BillNo=@p0 and SoldBy=@p1", bill, "av1")))
                Assert.Equal(2, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode=@p1", bill, "avb1")))
                Assert.Equal(-2, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode=@p1", bill, "av1")))
                ' 2 at DP 160 less the branch's 10% commission, tax included.
                Assert.Equal(288, CInt(Db.Scalar("Select Amount from TrnVoucher where RefNo=@p0 and DrTo=@p1 and CrTo=@p2", bill, "avb1", "av1")))
            End Sub)
    End Sub

    ' puc1 returns 2 of HC10001 (batch B001) to depot1; returns the return number.
    Private Shared Function MakeReturn() As String
        ' Receiving an order of 3 gives puc1 stock to return 2 from.
        ReceiveOrder("3")
        Fresh()
        Return EnterReturn("puc1")
    End Function

    ' The party returns 2 of HC10001 (batch B001) to its parent through Sales Return; returns the return number.
    Private Shared Function EnterReturn(ByVal party As String) As String
        Login(party, "PASS1")
        Menu("mnuSalesReturn")
        Dim f = Child(Of TelvaRen.frmSalesReturn)()
        Dim g = Member(f, "dtInward")
        EnterCell(g, 1, 1, "HC10001")
        ' Nothing keeps the batch the form offers.
        EnterCell(g, 1, 3, Nothing)
        EnterCell(g, 1, 7, "2")
        CType(Member(f, "cmbSave"), Button).PerformClick()
        Dim msg = TakeMessages()
        Assert.Contains("Goods Return No. isRBCGR/" & party & "/", msg)
        ' Takes everything from "RBCGR/" to the end, so the return number must close the message.
        Return msg.Substring(msg.IndexOf("RBCGR/"))
    End Function

    <Fact>
    Public Sub SalesReturn()
        Run(Sub()
                Fresh()
                Dim no = MakeReturn()
                ' Status P while the return awaits acceptance.
                Assert.Equal("depot1", CStr(Db.Scalar("Select ReturnTo from TrnSalesReturnMain where SReturnNo=@p0 and Status='P'", no)))
                ' SrNo is the last four characters read as a number, so "…/0012" gives 12.
                Assert.Equal(2, CInt(Db.Scalar("Select ReturnQty from TrnSalesReturnDetail where SrNo=@p0 and ReturnBy=@p1", CInt(no.Substring(no.Length - 4)), "puc1")))
                ' The return takes 2 from puc1's stock at once.
                Assert.Equal(-2, CInt(Db.Scalar("Select Qty from Im_CurrentStock where RefNo=@p0 and FCode=@p1", no, "puc1")))
                ' A Super Stockist (ss1) returns goods it holds, as party type SP.
                Db.Exec("Insert into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Qty,SType,ActiveStatus) values('depot1','SSTEST',GetDate(),'ss1','HC10001','B001',5,'O','Y')")
                Fresh()
                no = EnterReturn("ss1")
                ' FType SP marks the Super Stockist.
                Assert.Equal("depot1 SP", CStr(Db.Scalar("Select ReturnTo+' '+FType from TrnSalesReturnMain where SReturnNo=@p0", no)))
            End Sub)
    End Sub

    <Fact>
    Public Sub SalesReturnReceive()
        Run(Sub()
                Fresh()
                Dim no = MakeReturn()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuGrRecv")
                Dim f = Child(Of TelvaRen.frmSalesReturnRecv)()
                Dim gr = Member(f, "dtGR"), g = Member(f, "dtInward")
                ' Returns are listed by their number in column 2.
                Dim r = RowOf(gr, 2, no)
                Assert.True(r > 0, "return listed")
                Tick(gr, r, 1)
                ' The accepted quantity goes in column 5, the full 2.
                EnterCell(g, 1, 5, "2")
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Assert.Equal("GR Accepted", TakeMessages())
                ' Acceptance moves the status from P to C.
                Assert.Equal("C", CStr(Db.Scalar("Select Status from TrnSalesReturnMain where SReturnNo=@p0", no)))
                ' depot1 regains the 2 units.
                Assert.Equal(2, CInt(Db.Scalar("Select Qty from Im_CurrentStock where RefNo=@p0 and FCode=@p1", no, "depot1")))
                ' puc1 is credited for the return, and only a positive amount is checked.
                Assert.True(CDbl(Db.Scalar("Select Amount from TrnVoucher where RefNo=@p0 and CrTo=@p1", no, "puc1")) > 0)
            End Sub)
    End Sub

    ' depot1 opens Material Receipt (a hidden item: its handler runs) and picks supplier sup1.
    Private Shared Function OpenInward() As Form
        Login("depot1", "PASS1")
        Menu("mnuInward")
        Dim f = Child(Of TelvaRen.frmInward)()
        Dim sup = CType(Member(f, "cmbSupplier"), ComboBox)
        sup.SelectedValue = "sup1"
        ' OnKeyDown with Enter, invoked through Control's MethodInfo, runs the combo's own key
        ' handling.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sup, {New KeyEventArgs(Keys.Enter)})
        Return f
    End Function

    <Fact>
    Public Sub MaterialReceipt()
        Run(Sub()
                Fresh()
                Dim f = OpenInward(), g = Member(f, "dtInward")
                EnterCell(g, 1, 1, "HC10001")
                EnterCell(g, 1, 3, "B001")
                ' Product goes in column 1, batch in column 3, quantity in column 4.
                EnterCell(g, 1, 4, "10")
                Member(f, "txtRemarks").Text = "first lot"
                ' Material Receipt saves with cmdSave rather than cmbSave.
                CType(Member(f, "cmdSave"), Button).PerformClick()
                Dim msg = TakeMessages()
                Assert.Contains("Record Saved And Material Receipt No. is: Retail/MRN/depot1/", msg)
                ' Takes the text from "Retail/MRN/" to the end of the message.
                Dim no = msg.Substring(msg.IndexOf("Retail/MRN/"))
                Assert.Equal("sup1", CStr(Db.Scalar("Select SupplierCode from M_InwardMain where InwardNo=@p0", no)))
                Assert.Equal("first lot", CStr(Db.Scalar("Select Remarks from M_InwardMain where InwardNo=@p0", no)))
                Assert.Equal(10, CInt(Db.Scalar("Select Qty from M_InwardDetail where InwardNo=@p0 and ProdCode=@p1", no, "HC10001")))
                ' The receipt adds 10 to depot1's stock under the receipt number.
                Assert.Equal(10, CInt(Db.Scalar("Select Qty from Im_CurrentStock where RefNo=@p0 and FCode=@p1", no, "depot1")))
            End Sub)
    End Sub

    <Fact>
    Public Sub StockReceive()
        ' A bill to epc1 whose goods are not yet in epc1's stock.
        Dim bill = "CNF/depot1/T" & DateTime.Now.Ticks Mod 1000000000
        ' The bill rows are written directly, with no stock rows for epc1, so the bill waits in
        ' epc1's Stock Receive.
        Db.Exec("Insert into TrnBillMain(BillNo,SBillNo,BillDate,SoldBy,FCode,PartyName,FType,Amount,TaxAmount,NetPayable,ActiveStatus) values(@p0,0,GetDate(),'depot1','epc1','Jaipur EPC','A',100,5,105,'Y')", bill)
        Db.Exec("Insert into TrnBillDetails(BillNo,SoldBy,FCode,ProductId,ProductName,BatchNo,Qty,Rate,Tax,TaxAmount,NetAmount) values(@p0,'depot1','epc1','HC10003','Herbal Tea','B001',2,50,5,5,100)", bill)
        Try
            Run(Sub()
                    Fresh()
                    Login("epc1", "PASS1")
                    Menu("mnuStockReceive")
                    Dim f = Child(Of TelvaRen.frmStockReceive)()
                    Dim gr = Member(f, "dtGR"), g = Member(f, "dtInward")
                    Dim r = RowOf(gr, 2, bill)
                    Assert.True(r > 0, "bill listed")
                    ' Ticking the bill loads its lines, with the product in column 1 and the
                    ' quantity in column 4.
                    Tick(gr, r, 1)
                    Assert.Equal("HC10003", g.Cell(1, 1).Text)
                    Assert.Equal("2", g.Cell(1, 4).Text)
                End Sub)
        Finally
            ' The details are deleted before the main row.
            Db.Exec("Delete from TrnBillDetails where BillNo=@p0", bill)
            Db.Exec("Delete from TrnBillMain where BillNo=@p0", bill)
        End Try
    End Sub

    <Fact>
    Public Sub OrderChecks()
        Run(Sub()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuOrder")
                Dim g = Member(Child(Of TelvaRen.frmOrder)(), "dtInward")
                EnterCell(g, 1, 1, "HC10001")
                ' An empty quantity is refused.
                EnterCell(g, 1, 3, "")
                Assert.Equal("please enter Quantity", TakeMessages())
                EnterCell(g, 1, 3, "999999")
                ' The allowed maximum is part of the message, so only its start is compared.
                Assert.StartsWith("You Can Order Aloe Vera Juice less Then or equal to ", TakeMessages())
                EnterCell(g, 1, 3, "1")
                EnterCell(g, 2, 1, "HC10001")
                ' A product already on the order is refused on a second row.
                Assert.Equal("Product 'HC10001' exists already.", TakeMessages())
                Fresh()
                MakeOrder("5")
                Dim no = CInt(Db.Scalar("Select Max(OrderNo) from TrnOrderMain where OrderBy=@p0", "puc1"))
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuOrderRecv")
                Dim f = Child(Of TelvaRen.frmOrderRecv)()
                Dim gr = Member(f, "dtGR")
                g = Member(f, "dtInward")
                ' RowOf's -1 would fail in Cell, so the order must be listed.
                Tick(gr, RowOf(gr, 2, "EZORD/puc1/" & no), 1)
                Tick(g, 1, 1)
                EnterCell(g, 1, 5, "")
                ' An empty batch is refused.
                Assert.Equal("Please Select Batch No", TakeMessages())
                EnterCell(g, 1, 5, "B001")
                EnterCell(g, 1, 8, "6")
                ' 6 against the 5 ordered is refused.
                Assert.Equal("Plz Check Orderd Qty", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub ReturnChecks()
        Run(Sub()
                Fresh()
                ' The return of 2 made here limits the quantity accepted below.
                Dim no = MakeReturn()
                Fresh()
                Login("puc1", "PASS1")
                Menu("mnuSalesReturn")
                Dim g = Member(Child(Of TelvaRen.frmSalesReturn)(), "dtInward")
                EnterCell(g, 1, 1, "HC10001")
                EnterCell(g, 1, 3, Nothing)
                ' Zero is refused.
                EnterCell(g, 1, 7, "0")
                Assert.Equal("Return Quantity must be greater then 0", TakeMessages())
                EnterCell(g, 1, 7, "999999")
                Assert.Equal("Stock Not Available Plz Adjust Quantity", TakeMessages())
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuGrRecv")
                Dim f = Child(Of TelvaRen.frmSalesReturnRecv)()
                Dim gr = Member(f, "dtGR")
                Tick(gr, RowOf(gr, 2, no), 1)
                ' 3 against the 2 returned is refused.
                EnterCell(Member(f, "dtInward"), 1, 5, "3")
                Assert.Equal("Plz Check Return Qty", TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub InwardChecks()
        Run(Sub()
                Fresh()
                Dim f = OpenInward(), g = Member(f, "dtInward")
                ' An unknown code is refused.
                EnterCell(g, 1, 1, "NOSUCH")
                Assert.Equal("Product Not Available", TakeMessages())
                EnterCell(g, 1, 1, "HC10002")
                EnterCell(g, 1, 3, "")
                Assert.Equal("Please Select Batch No.", TakeMessages())
                EnterCell(g, 1, 3, "B001")
                ' An empty quantity is refused.
                EnterCell(g, 1, 4, "")
                Assert.Equal("Quantity Should be greater then Zero", TakeMessages())
            End Sub)
    End Sub
End Class
