Imports System.IO
Imports System.Reflection
Imports FlexCell

' Transaction > Billing (frmBill) and Transaction > General Bill (frmGeneralBill), as depot1 bills.
Public Class BillingTests
    ''' <summary>
    ''' The path climbs two folders up from the test binaries' folder to reach the SMS log.
    ''' </summary>
    Private Shared ReadOnly SmsFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "stubs", "WebService", "sms", "messages.txt")

    ''' <summary>
    ''' Both billing forms keep their bill lines in a FlexCell grid field named dtInward, which
    ''' Member fetches by name.
    ''' </summary>
    Private Shared Function Lines(ByVal f As Form) As Grid
        Return CType(Member(f, "dtInward"), Grid)
    End Function

    ''' <summary>
    ''' Sum is NULL when depot1 has no row for the product, and CInt then throws, so the product
    ''' must already be stocked.
    ''' </summary>
    Private Shared Function Stock(ByVal prod As String) As Integer
        Return CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where FCode='depot1' and ProdId=@p0", prod))
    End Function

    ''' <summary>
    ''' The refusal test compares this count before and after to prove which saves wrote a bill.
    ''' </summary>
    Private Shared Function Bills() As Integer
        Return CInt(Db.Scalar("Select Count(*) from TrnBillMain where SoldBy='depot1'"))
    End Function

    ' Opens Billing as depot1, picks category PUC and the party found by typing "Jaipur".
    Friend Shared Function OpenBill() As TelvaRen.frmBill
        Fresh()
        Login("depot1", "PASS1")
        Menu("mnuBilling")
        ' Drains what login and opening the form produced, so each test's first message check
        ' starts empty.
        TakeMessages()
        Return PickParty(Child(Of TelvaRen.frmBill)())
    End Function

    Private Shared Function PickParty(ByVal f As TelvaRen.frmBill) As TelvaRen.frmBill
        Dim cat = CType(Member(f, "cmbCategory"), Windows.Forms.ComboBox)
        cat.SelectedValue = 2
        ' Enter after the choice lets the form act on the category before the party search.
        Key(cat, Keys.Enter)
        Member(f, "txtPartyName").Text = "Jaipur"
        ' Enter runs the party search and fills lvwParty with the matches. Items(0) below fails if
        ' nothing matched.
        Key(CType(Member(f, "txtPartyName"), Control), Keys.Enter)
        Dim lvw = CType(Member(f, "lvwParty"), ListView)
        lvw.Items(0).Selected = True
        Key(lvw, Keys.Enter)
        Return f
    End Function

    ' Product code in column 1, the batch from the list in column 2, the quantity in column 8.
    Private Shared Sub AddLine(ByVal f As TelvaRen.frmBill, ByVal r As Integer, ByVal prod As String, ByVal qty As String)
        ' The grid gets focus first so its own cell handling sees the entries. Nothing in column 2
        ' keeps whatever batch the form offers.
        Dim g = Lines(f)
        g.Focus()
        EnterCell(g, r, 1, prod)
        EnterCell(g, r, 2, Nothing)
        EnterCell(g, r, 8, qty)
    End Sub

    <Fact>
    Public Sub BillingSavesBillStockVoucherAndSms()
        ' Stock is the sum of signed movement rows, so a sale shows up as a drop in this total
        ' taken before the sale.
        Dim stockBefore = Stock("HC10001")
        ' The SMS log must gain exactly one line for this bill. A missing log counts as zero
        ' lines, so even a first message gives sent + 1.
        Dim sent = If(File.Exists(SmsFile), File.ReadAllLines(SmsFile).Length, 0)
        ' Declared outside the Run block so that the database checks after it can find the saved
        ' bill.
        Dim billNo As String = Nothing
        Run(Sub()
                Dim f = OpenBill()
                Assert.Equal("puc1", Member(f, "txtPartyCode").Text)
                ' puc1 is in depot1's state, so the C-Form option, ticked as the form opens, leaves VAT in force.
                Assert.True(CType(Member(f, "rbWithCForm"), RadioButton).Checked)
                AddLine(f, 1, "HC10001", "5")
                Dim g = Lines(f)
                ' DP 280 less the PUC commission of 10% (252), without its 5% VAT: 240.
                Assert.Equal({"Aloe Vera Juice", "240.00", "5", "1200", "60", "1260"},
                             {g.Cell(1, 4).Text, g.Cell(1, 6).Text, g.Cell(1, 8).Text, g.Cell(1, 12).Text, g.Cell(1, 13).Text, g.Cell(1, 14).Text})
                ' Columns 12 to 14 hold amount, tax and total: 5 x 240 = 1200, 5% of 1200 = 60,
                ' and 1200 + 60 = 1260. With a single line, the payable equals that total.
                Assert.Equal("1260", Member(f, "txtPayable").Text)
                ' No warning may appear while the line is entered.
                Assert.Equal("", TakeMessages())
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Dim msgs = TakeMessages()
                ' Messages come joined by " | ": first the save prompt, then the saved notice.
                Assert.StartsWith("Are you sure you want to Save this Bill | Record Saved and BillNo is: CNF/depot1/", msgs)
                ' Takes the text from "CNF/" up to the next space, so the " | " and anything after
                ' it fall away.
                billNo = msgs.Substring(msgs.IndexOf("CNF/")).Split(" "c)(0)
                ' Reports > Bill Report prints the bill just made.
                Menu("mnuBillPrint")
                Dim d = Child(Of TelvaRen.frmDepoBillPrint)()
                ' The report lists only today's PUC bills, so the new bill is among those the
                ' bill-number box offers.
                Period(d, Date.Today, Date.Today)
                Click(d, "rbPuc")
                Pick(d, "cmbBillNo", billNo)
                Click(d, "cmdShow")
                ' NetPayable of the first row shown must match the 1260 saved.
                Assert.Equal(1260D, CDec(Rows(Shown()).Rows(0)("NetPayable")))
                Assert.Equal("", TakeMessages())
            End Sub)
        Assert.Equal(stockBefore - 5, Stock("HC10001"))
        ' The same sale adds +5 for the buyer puc1 under the bill number, so the goods move from
        ' seller to buyer.
        Assert.Equal(5, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode='puc1'", billNo)))
        ' The fields are joined into one string so one query checks them all. Cast as int drops
        ' the decimals, and Ftype is P for the PUC party.
        Assert.Equal("PUC1 P 1200 60 1260", CStr(Db.Scalar("Select Fcode+' '+Ftype+' '+Cast(Cast(Amount as int) as varchar)+' '+Cast(Cast(TaxAmount as int) as varchar)+' '+Cast(Cast(NetPayable as int) as varchar) from TrnBillMain where BillNo=@p0", billNo)))
        Assert.Equal("HC10001 B001 5 VAT", CStr(Db.Scalar("Select ProductId+' '+BatchNo+' '+Cast(Cast(Qty as int) as varchar)+' '+TaxType from TrnBillDetails where BillNo=@p0", billNo)))
        ' The ledger debits the buyer and credits the seller for the full net payable.
        Assert.Equal(1260, CInt(Db.Scalar("Select Amount from TrnVoucher where RefNo=@p0 and DrTo='puc1' and CrTo='depot1'", billNo)))
        Dim sms = File.ReadAllLines(SmsFile)
        Assert.Equal(sent + 1, sms.Length)
        ' Checks the last log line, which is the one this bill added.
        Assert.Contains("Bill No. " & billNo & " with Amount 1260", sms.Last())
    End Sub

    <Fact>
    Public Sub BillingRefusesQuantityOverStockAndEmptyParty()
        ' Only one save below succeeds (the form that was refused first), so the count must rise
        ' by exactly one.
        Dim count = Bills()
        Run(Sub()
                Dim f = OpenBill()
                AddLine(f, 1, "HC10002", "999999")
                ' The quantity over stock is refused and the cell is emptied, as the next check
                ' confirms.
                Assert.Equal("Stock Not available plz adjust Qty", TakeMessages())
                Assert.Equal("", Lines(f).Cell(1, 8).Text)
                ' Typed keys: the quantity column's numeric mask refuses the letter and keeps the digit.
                Dim g = Lines(f)
                g.Cell(1, 8).SetFocus()
                For Each ch In "x2"
                    ' OnKeyPress is protected, so reflection calls it on the grid to feed the
                    ' typed characters 'x' and then '2', as the keyboard would.
                    g.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyPressEventArgs(ch)})
                Next
                Key(g, Keys.Enter)
                Assert.Equal("2", g.Cell(1, 8).Text)
                ' Discards whatever entering 2 produced before the save checks.
                TakeMessages()
                Member(f, "txtPartyName").Text = ""
                CType(Member(f, "cmbSave"), Button).PerformClick()
                ' With a party chosen but its name cleared, the save prompt is followed by the
                ' name refusal.
                Assert.StartsWith("Are you sure you want to Save this Bill | Please Enter Party Name", TakeMessages())
                ' No party chosen at all: the balance box is empty and the save is refused.
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuBilling")
                TakeMessages()
                Dim b = Child(Of TelvaRen.frmBill)()
                CType(Member(b, "cmbSave"), Button).PerformClick()
                ' Without a party, the balance check refuses first, before any name check.
                Assert.Equal("Are you sure you want to Save this Bill | Please Check Party Available Balance.", TakeMessages())
                ' After the refusal the same form takes the party and the line, and saves.
                AddLine(PickParty(b), 1, "HC10002", "1")
                CType(Member(b, "cmbSave"), Button).PerformClick()
                Assert.StartsWith("Are you sure you want to Save this Bill | Record Saved and BillNo is: CNF/depot1/", TakeMessages())
                ' Stock sold elsewhere after the lines were typed: the short first line refuses the save, though the second is in stock.
                b = OpenBill()
                AddLine(b, 1, "HC10002", "2")
                AddLine(b, 2, "HC10001", "1")
                TakeMessages()
                ' Adds one row of 1 minus the current total, so the sum becomes exactly 1. For
                ' example, with 40 in stock it inserts -39, which leaves the first line's quantity
                ' of 2 short.
                Db.Exec("Insert into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Qty,SType,Remarks,ActiveStatus) Values('sup1','WT-SHORT',@p0,'depot1','HC10002','B001',@p1,'O','','Y')", Date.Today, 1 - Stock("HC10002"))
                ' Finally removes the WT-SHORT row even if the check fails, so later tests see the
                ' real stock again.
                Try
                    CType(Member(b, "cmbSave"), Button).PerformClick()
                    ' Uses Contains because the save prompt comes first in the joined messages.
                    Assert.Contains("Stock Not Available for Product 'HC10002'", TakeMessages())
                Finally
                    Db.Exec("Delete from Im_CurrentStock where RefNo='WT-SHORT'")
                End Try
            End Sub)
        Assert.Equal(count + 1, Bills())
    End Sub

    ' General Bill: its menu item stays disabled, so the test runs the item's handler as its click would.
    Private Shared Function OpenGeneralBill(ByVal customer As String) As TelvaRen.frmGeneralBill
        Fresh()
        Login("depot1", "PASS1")
        TakeMessages()
        Dim item = CType(Member(Main(), "mnuGeneralBill"), MenuItem)
        Assert.False(item.Enabled)
        ' Menu cannot click a disabled item, so reflection calls the main form's private handler
        ' with the item as sender and empty event args.
        Main().GetType().GetMethod("mnuGeneralBill_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main(), {item, EventArgs.Empty})
        Idle(100)
        Dim f = Child(Of TelvaRen.frmGeneralBill)()
        Member(f, "txtPartyName").Text = customer
        ' Enter is pressed only for a real name; the empty-customer test presses Enter itself to
        ' see the refusal.
        If customer <> "" Then Key(CType(Member(f, "txtPartyName"), Control), Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub GeneralBillSavesWalkInBillAndLowersStock()
        Dim stockBefore = Stock("HC10003")
        Dim billNo As String = Nothing
        Run(Sub()
                Dim f = OpenGeneralBill("Walk In Customer")
                Dim code = Member(f, "txtPartyCode").Text
                ' A walk-in name yields a new customer code starting WC, which is checked against
                ' M_CustMaster below.
                Assert.StartsWith("WC", code)
                Dim g = Lines(f)
                ' Batch/product in column 1, the quantity in column 6.
                g.Focus()
                ' General Bill takes batch and product together, as "batch/product".
                EnterCell(g, 1, 1, "B001/HC10003")
                EnterCell(g, 1, 6, "3")
                ' DP 96 x 3 = 288 with 12.5% VAT: 36.
                Assert.Equal({"Herbal Tea", "96", "288", "36", "324"}, {g.Cell(1, 4).Text, g.Cell(1, 5).Text, g.Cell(1, 8).Text, g.Cell(1, 9).Text, g.Cell(1, 10).Text})
                Assert.Equal("", TakeMessages())
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Dim msgs = TakeMessages()
                ' Unlike Billing, no confirm prompt comes first, and the text has no colon after
                ' "is".
                Assert.StartsWith("Record Saved and BillNo is CNF/depot1/", msgs)
                billNo = msgs.Substring(msgs.IndexOf("CNF/")).Split(" "c)(0)
                Assert.Equal(code, CStr(Db.Scalar("Select CustomerCode from M_CustMaster where CustomerName='Walk In Customer'")))
            End Sub)
        Assert.Equal(stockBefore - 3, Stock("HC10003"))
        ' Ftype WC marks the walk-in party, and the amounts match the grid's 288, 36 and 324.
        Assert.Equal("WC 288 36 324", CStr(Db.Scalar("Select Ftype+' '+Cast(Cast(Amount as int) as varchar)+' '+Cast(Cast(TaxAmount as int) as varchar)+' '+Cast(Cast(NetPayable as int) as varchar) from TrnBillMain where BillNo=@p0", billNo)))
        Assert.Equal("HC10003 B001 3", CStr(Db.Scalar("Select ProductId+' '+BatchNo+' '+Cast(Cast(Qty as int) as varchar) from TrnBillDetails where BillNo=@p0", billNo)))
    End Sub

    <Fact>
    Public Sub GeneralBillRefusesEmptyCustomerAndQuantityOverStock()
        ' Neither attempt below may write a bill.
        Dim count = Bills()
        Run(Sub()
                Dim f = OpenGeneralBill("")
                ' Enter on the empty name gives the customer-name refusal. Save then gives the
                ' party-name one, with no confirm prompt before it.
                Key(CType(Member(f, "txtPartyName"), Control), Keys.Enter)
                Assert.Equal("Please Enter Customer Name", TakeMessages())
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Assert.Equal("Please Enter Party Name", TakeMessages())
                f = OpenGeneralBill("Walk In Customer")
                Lines(f).Focus()
                EnterCell(Lines(f), 1, 1, "B001/HC10003")
                EnterCell(Lines(f), 1, 6, "999999")
                ' General Bill words its stock refusal differently from Billing.
                Assert.Equal("Stock Not Available Plz Adjust Quantity", TakeMessages())
            End Sub)
        Assert.Equal(count, Bills())
    End Sub
End Class
