Imports System.Reflection

' Transaction > Distributor Billing (FrmMasterBilling) and Transaction > Challan (frmChallan), as depot1
' (the role with stock) bills member 1001.
Public Class MasterBillingTests
    ''' <summary>
    ''' Without a key, the protected OnLeave is invoked by reflection, so the control's Leave
    ''' handling runs as if focus had moved away.
    ''' </summary>
    Private Shared Sub Type(ByVal f As Form, ByVal name As String, ByVal text As String, Optional ByVal k As Keys = Keys.None)
        Dim c = CType(Member(f, name), Control)
        c.Text = text
        If k <> Keys.None Then Key(c, k) Else c.GetType().GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Tick(ByVal f As Form, ByVal name As String)
        ' Setting Checked runs the form's check-change handling, as a click would.
        CType(Member(f, name), CheckBox).Checked = True
        Idle(50)
    End Sub

    ' A grid line: the product code, Enter, the batch the form lists, Enter, then the quantity in qtyCol, Enter.
    Private Shared Sub Line(ByVal f As Form, ByVal prod As String, ByVal qtyCol As Integer, ByVal qty As String)
        ' Always works on row 1. The Enter after the product code takes the batch the form lists.
        ' Quantity is column 8 in Distributor Billing and 7 in Challan.
        Dim g = CType(Member(f, "dtInward"), FlexCell.Grid)
        g.Focus()
        EnterCell(g, 1, 1, prod)
        Key(g, Keys.Enter)
        EnterCell(g, 1, qtyCol, qty)
    End Sub

    Private Shared Sub Said(ByVal expected As String)
        Dim m = TakeMessages()
        ' Requires an exact match, and the failure text shows every message taken.
        Assert.True(m = expected, "messages: " & m)
    End Sub

    ' Gives member 1001 (its ID is its form number) at least that much voucher (V) or Veldato Money (E) balance.
    Private Shared Sub TopUp(ByVal atype As String, ByVal amount As Double)
        ' The balance is the sum of all rows of that type, and only the shortfall is inserted. A
        ' balance of 30 with amount 100 adds 70, while a balance of 100 or more adds nothing, so
        ' the balance never drops.
        Dim bal = CDbl(Db.Scalar("Select IsNull(Sum(Amount),0) from M_CouponSalesDetail where FormNo=1001 and AType=@p0", atype))
        If bal < amount Then Db.Exec("Insert into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,FType,Remarks,RecTimeStamp,AType) values(1,1001,@p0,'TEST',GetDate(),'depot1','M','Test balance',GetDate(),@p1)", amount - bal, atype)
    End Sub

    Private Shared Function Stock(ByVal fcode As String, ByVal prod As String) As Integer
        ' IsNull turns a missing stock into 0 instead of a NULL that CInt would reject.
        Return CInt(Db.Scalar("Select IsNull(Sum(Qty),0) from Im_CurrentStock where FCode=@p0 and ProdId=@p1", fcode, prod))
    End Function

    ' Opens Distributor Billing, ticks the payment modes, picks category Distributor and enters the member's Id (and password).
    Private Shared Function OpenBilling(ByVal id As String, ByVal pass As String, ByVal ParamArray modes() As String) As Form
        Fresh()
        Login("depot1", "PASS1")
        Menu("MnuDistributorBilling")
        Dim f = Child(Of TelvaRen.FrmMasterBilling)()
        ' The payment modes are ticked before the member is entered.
        For Each m In modes
            Tick(f, m)
        Next
        Dim cat = CType(Member(f, "cmbCategory"), ComboBox)
        ' Index 1 is the Distributor category.
        cat.SelectedIndex = 1
        Key(cat, Keys.Enter)
        Type(f, "txtPartyName", id, Keys.Enter)
        ' The password box is filled only when a password is given; an empty pass skips it.
        If pass <> "" Then Type(f, "TxtPassword", pass, Keys.Enter)
        Return f
    End Function

    <Fact>
    Public Sub DistributorBillPaidByVoucherCouponAndVeldatoMoney()
        TopUp("V", 100)
        TopUp("E", 200)
        ' The delete leaves a single package-1 rule for all products (ProdId '0'), with coupon
        ' value 20 and minimum bill 200, which the 480 bill passes.
        Db.Exec("Delete from M_MaxDiscount where PackageId=1 and ProdId='0'")
        Db.Exec("Insert into M_MaxDiscount(ProdId,PackageId,MaxDiscount,VValue,MinAmt) values('0',1,100000000,20,200)")
        Dim stockBefore = Stock("depot1", "HC10002")
        ' Read after the top-up, this is the Veldato Money balance the form must show.
        Dim emoney = CDbl(Db.Scalar("Select Sum(Amount) from M_CouponSalesDetail where FormNo=1001 and AType='E'"))
        Run(Sub()
                Dim f = OpenBilling("1001", "pass1", "ChkByPVoucher", "ChkByCDiscount", "ChkByEMoney")
                Assert.Equal("1001", Member(f, "txtPartyCode").Text)
                ' 3 of HC10002 at 160 each, tax included, makes 480.
                Line(f, "HC10002", 8, "3")
                Assert.Equal("480", Member(f, "txtPayable").Text)
                Tick(f, "ChKBxProdVoucher")
                Type(f, "txtCrLimit", "100")
                Tick(f, "ChKBxCouponDisc")
                Type(f, "TxtNoOfCoupons", "1")
                Tick(f, "ChkBxEMoney")
                Assert.Equal(emoney, CDbl(Member(f, "TxtAvailEMoney").Text))
                ' Traced net pay: 480 less the 100 voucher, 20 for the one coupon and 200 Veldato
                ' Money leaves 160.
                Type(f, "TxtEnterEMoney", "200")
                Said("")
                Assert.Equal("160", Member(f, "TxtNetPay").Text)
                ' The print question is answered Yes, which is why the bill report is shown
                ' afterwards.
                Answer = "Yes"
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Idle(300)
                Dim msgs = TakeMessages()
                ' Captures the run of non-space characters after "BillNo is: ".
                Dim billNo = System.Text.RegularExpressions.Regex.Match(msgs, "BillNo is: (\S+)").Groups(1).Value
                ' The whole message sequence must match, including "RecordSaved" without a space.
                Assert.Equal("Are you sure you want to Save this Bill | RecordSaved and BillNo is: " & billNo & " | Are you sure, you want to print bill.", msgs)
                Assert.IsType(Of TelvaRen.RptNewBillFormat)(Shown())
                ' Reads one expression from the saved bill row, such as Amount+TaxAmount.
                Dim main = Function(col As String) Db.Scalar("Select " & col & " from TrnBillMain where BillNo=@p0", billNo)
                Assert.Equal("1001", main("FCode").ToString())
                ' Each ticked mode leaves its letter: voucher V, coupon D, Veldato Money E.
                Assert.Equal("V,D,E", main("BillType"))
                ' The 480.0 makes this a Double array. The five values are gross, net, voucher
                ' amount (DiscountAmt), coupon value (CardAmount) and Veldato Money (Discount).
                Assert.Equal({480.0, 160, 100, 20, 200}, {CDbl(main("Amount+TaxAmount")), CDbl(main("NetPayable")), CDbl(main("DiscountAmt")), CDbl(main("CardAmount")), CDbl(main("Discount"))})
                Assert.Equal(3, CInt(Db.Scalar("Select Sum(Qty) from TrnBillDetails where BillNo=@p0 and ProductId='HC10002'", billNo)))
                Assert.Equal(stockBefore - 3, Stock("depot1", "HC10002"))
                ' The member's stock gains the 3 units under the bill number.
                Assert.Equal(3, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode='1001'", billNo)))
                ' The bill takes back the 100 voucher plus the 200 Veldato Money, -300 in all. The
                ' coupon leaves no row here.
                Assert.Equal(-300, CDbl(Db.Scalar("Select Sum(Amount) from M_CouponSalesDetail where RefNo=@p0", billNo)))
                ' The member is debited 320, which is the 100 + 20 + 200 paid by the three modes,
                ' or 480 less the 160 net.
                Assert.Equal(320, CDbl(Db.Scalar("Select Amount from TrnVoucher where RefNo=@p0 and DrTo='1001'", billNo)))
                ' The SMS log must mention the new bill.
                Assert.Contains(billNo, IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "../../stubs/WebService/sms/messages.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub DistributorBillingRefusesMissingIdOverStockAndSmallBill()
        ' Every bill in the table is counted, since none of these refusals may add one.
        Dim bills = CInt(Db.Scalar("Select Count(*) from TrnBillMain"))
        Run(Sub()
                ' An unknown member, then Save with no member; a wrong password; more than the stock holds.
                Dim f = OpenBilling("nobody", "")
                Said("Id No. Not Exist!!!")
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Said("Are you sure you want to Save this Bill | Please Enter Id No First.")
                ' A wrong password, with Veldato Money ticked.
                OpenBilling("1001", "wrong", "ChkByEMoney")
                Said("Invalid Password, Please Try Again!")
                f = OpenBilling("1001", "")
                Line(f, "HC10002", 8, "999999")
                Said("Stock Not available plz adjust Qty")
            End Sub)
        ' A bill under the minimum bill amount.
        Db.Exec("Update M_BillCondition set MaxAmount=100000")
        Try
            Run(Sub()
                    Dim f = OpenBilling("1001", "")
                    Line(f, "HC10002", 8, "1")
                    CType(Member(f, "cmbSave"), Button).PerformClick()
                    Said("Are you sure you want to Save this Bill | Please Billing At least 100000 Rs.")
                End Sub)
        Finally
            ' Set back to 0 even if the check fails, so later bills are not held to the raised
            ' minimum.
            Db.Exec("Update M_BillCondition set MaxAmount=0")
        End Try
        Assert.Equal(bills, CInt(Db.Scalar("Select Count(*) from TrnBillMain")))
    End Sub

    <Fact>
    Public Sub ChallanIssuesGoodsToMember()
        Dim stockBefore = Stock("depot1", "HC10003")
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuChallan")
                Dim f = Child(Of TelvaRen.frmChallan)()
                ' No key is given for the reference, so its Leave handling runs instead.
                Type(f, "txtRefNo", "REF-7")
                ' Enter on the member code fills in the member's name.
                Type(f, "txtSCode", "1001", Keys.Enter)
                Assert.Equal("Test Member", Member(f, "txtName").Text)
                ' The tax rate another form left behind does not change the price: DP 96 without its 12.5% VAT.
                Program("modObj").GetField("ProdTax").SetValue(Nothing, 0.0)
                ' Picking the batch lands on the quantity cell and its check runs at once on the empty cell.
                Line(f, "HC10003", 7, "4")
                Said("Return Quantity must be greater then 0")
                ' 96 / 1.125 = 85.33, shown in the rate column 6.
                Assert.Equal("85.33", CType(Member(f, "dtInward"), FlexCell.Grid).Cell(1, 6).Text)
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Dim msgs = TakeMessages()
                ' Challan numbers are "Challan/depot1/" followed by digits.
                Dim no = System.Text.RegularExpressions.Regex.Match(msgs, "Challan/depot1/\d+").Value
                ' There is no space between "is" and the number.
                Assert.Equal("Goods Return No. is" & no, msgs)
                Assert.Equal("1001|REF-7", Db.Scalar("Select ReturnTo+'|'+RefNo from TrnChallanMain where SReturnNo=@p0", no))
                Assert.Equal(4, CInt(Db.Scalar("Select Sum(ReturnQty) from TrnChallanDetail where ChallanNo=@p0 and ProdId='HC10003'", no)))
                ' The member's stock gains the 4 units under the challan number.
                Assert.Equal(4, CInt(Db.Scalar("Select Sum(Qty) from Im_CurrentStock where RefNo=@p0 and FCode='1001'", no)))
                ' The next challan in the same form prices its first line at its own tax: DP 280 without 5% VAT.
                Type(f, "txtSCode", "1001", Keys.Enter)
                Line(f, "HC10001", 7, "1")
                Said("Return Quantity must be greater then 0")
                ' 280 / 1.05 = 266.67.
                Assert.Equal("266.67", CType(Member(f, "dtInward"), FlexCell.Grid).Cell(1, 6).Text)
                CType(Member(f, "cmbSave"), Button).PerformClick()
                Assert.StartsWith("Goods Return No. isChallan/depot1/", TakeMessages())
            End Sub)
        ' Only the first challan was for HC10003, so depot1's stock of it fell by 4.
        Assert.Equal(stockBefore - 4, Stock("depot1", "HC10003"))
        ' An offer product: its offer window opens on each challan, also after an earlier one was closed.
        Db.Exec("Delete from ChildProductRegistration where SubProdId='HC10003'")
        ' HC10003 becomes the free item with HC10001, 1 given for 2 bought. The delete before it
        ' prevents a second registration.
        Db.Exec("Insert into ChildProductRegistration(ParentProdId,ParentBatchNo,SubProdId,SubBatchNo,OfferId,ProductOfferId,ParentProdQty,SubProdQty,IsCardIssue,IsDiscount,TaxApplied,BvApplied,Scheme,ActiveStatus) values('HC10001','B001','HC10003','B001',1,1,2,1,'N','N','N','N','Offer Scheme:Buy 2 Get 1','Y')")
        Try
            Run(Sub()
                    ' Two rounds, each closing the offer window with cmdExit, prove that it opens
                    ' again.
                    For Each n In {1, 2}
                        Menu("mnuChallan")
                        Dim f = Child(Of TelvaRen.frmChallan)()
                        Type(f, "txtSCode", "1001", Keys.Enter)
                        Line(f, "HC10001", 7, "2")
                        TakeMessages()
                        ' The offer form is held in the ObjOffer field of modObj, read by name.
                        Dim offer = CType(Member(Program("modObj"), "ObjOffer"), Form)
                        Assert.True(offer.Visible, "offer window " & n)
                        Click(offer, "cmdExit")
                    Next
                End Sub)
        Finally
            ' Removes the offer whatever the outcome.
            Db.Exec("Delete from ChildProductRegistration where SubProdId='HC10003'")
        End Try
    End Sub

    <Fact>
    Public Sub ChallanRefusesUnknownIdAndOverStock()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuChallan")
                Dim f = Child(Of TelvaRen.frmChallan)()
                Type(f, "txtSCode", "nobody", Keys.Enter)
                Said("Id No. Not Exist!!!")
                Type(f, "txtSCode", "1001", Keys.Enter)
                Line(f, "HC10003", 7, "999999")
                ' The empty-cell check fires on landing, then the stock check once 999999 is
                ' entered.
                Said("Return Quantity must be greater then 0 | Stock Not Available Plz Adjust Quantity")
            End Sub)
    End Sub
End Class
