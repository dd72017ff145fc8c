Imports System.Reflection

' Registration menu: Tax, Supplier, Batch, Bar Code, Product and Offer Product Registration.
' All but Tax Registration are hidden menu items; their click handlers open the forms.
Public Class RegistrationTests
    ''' <summary>
    ''' Instance members that aren't public, so the reflection calls below can reach Control's
    ''' protected OnKeyPress, OnLeave and OnClick and a form's private LoadItems, raising the same
    ''' handlers that real input would.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Types text into grid cell (r, c) and presses Enter, as a user does.
    Private Shared Sub Cell(ByVal g As FlexCell.Grid, ByVal r As Integer, ByVal c As Integer, ByVal text As String)
        ' The cell is focused first so the key presses land in row r, column c. Each character
        ' goes through OnKeyPress one at a time, so the grid's key handlers see the text as typed,
        ' and the closing Enter is what makes the grid act on the finished entry.
        g.Cell(r, c).SetFocus()
        For Each ch As Char In text
            GetType(Control).GetMethod("OnKeyPress", Flags).Invoke(g, {New KeyPressEventArgs(ch)})
        Next
        Key(g, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Looks a control up by its field name on the form, so the tests can reach controls the form
    ''' does not expose publicly.
    ''' </summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Return CType(Member(f, name), Control)
    End Function

    ''' <summary>
    ''' Appends the time of day to the millisecond, e.g. "Neem Soap 143005123", so each run
    ''' registers names not already stored. Two names made in the same millisecond still differ when
    ''' their prefixes differ, as in the offer test.
    ''' </summary>
    Private Shared Function Unique(ByVal prefix As String) As String
        Return prefix & " " & DateTime.Now.ToString("HHmmssfff")
    End Function

    ' Registers a product through Product Registration (in-state purchase, first category) and
    ' returns its ProdId.
    Private Shared Function RegisterProduct(ByVal name As String) As String
        Menu("mnuProductRegistration")
        Dim f = Child(Of TelvaRen.frmProductMaster)()
        ' Index 0 of each combo is the in-state purchase and the first category. With MRP 300 and
        ' costing 150 these give the DP 300 and BV 129 that the first test asserts and that
        ' AddBatch repeats.
        CType(Ctl(f, "cmbPurchase"), ComboBox).SelectedIndex = 0
        CType(Ctl(f, "cmbCategory"), ComboBox).SelectedIndex = 0
        Ctl(f, "txtProdName").Text = name
        ' Enter in the name box is what fills txtProdCode, so the code is read only after it and
        ' before Save.
        Key(Ctl(f, "txtProdName"), Keys.Enter)
        Dim code = Ctl(f, "txtProdCode").Text
        Ctl(f, "txtDescription").Text = name & " 1 L"
        Ctl(f, "txtWeight").Text = "1"
        Ctl(f, "txtMrp").Text = "300"
        Ctl(f, "txtCosting").Text = "150"
        CType(Ctl(f, "cmdSave"), Button).PerformClick()
        Idle(100)
        Return code
    End Function

    ' A control losing the focus, as tabbing out of it does.
    Private Shared Sub Leave(ByVal c As Control)
        ' OnLeave raises the control's Leave handlers. On the offer form this is where an entered
        ' product code is checked, as the "No Product Found" case in the last test shows.
        GetType(Control).GetMethod("OnLeave", Flags).Invoke(c, {EventArgs.Empty})
        Idle(50)
    End Sub

    ' A batch of a product from supplier sup1, as Batch Registration saves it.
    Private Shared Sub AddBatch(ByVal prod As String, ByVal batch As String)
        ' The statement inserts the batch row directly instead of going through Batch
        ' Registration. MRP 300, costing 150, DP 300 and BV 129 match the product RegisterProduct
        ' creates. sup1 is the code the grid forms fill in for "Jaipur Supplier", so Bar Code and
        ' Offer registration can pick this batch.
        Db.Exec("Insert Into M_BatchMaster(ProdId,BatchNo,SupplierCode,BatchBy,MfgDate,ExpDate,IsExpired,Mrp,Costing,Tax,Dp,Bv,Remarks,Company,ActiveStatus) " &
                "Values(@p0,@p1,'sup1','depot1','2024-04-01','2026-03-31','N',300,150,0,300,129,'','R','Y')", prod, batch)
    End Sub

    ''' <summary>
    ''' The tax, batch, bar code, billing and offer forms used here all keep their entry grid in a
    ''' field named dtInward, so one lookup serves them all.
    ''' </summary>
    Private Shared Function Grid(ByVal f As Form) As FlexCell.Grid
        Return CType(Member(f, "dtInward"), FlexCell.Grid)
    End Function

    ''' <summary>
    ''' Saves a product through the form and checks its stored DP, BV, category, item type and
    ''' company. It then finds the product again with the form's own search and reloads it from the
    ''' result row.
    ''' </summary>
    <Fact>
    Public Sub ProductRegistrationSavesTheProduct()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                ' Messages raised by the login are taken here, so the comparison after the save
                ' sees only what the save produced.
                TakeMessages()
                Dim name = Unique("Neem Soap")
                Dim code = RegisterProduct(name)
                Assert.Equal("Record Saved", TakeMessages())
                Assert.StartsWith("HC", code)
                ' MRP 300, costing 150, bought in state: DP is the MRP, BV 300 - (21 + 150) = 129.
                Assert.Equal({name, "300", "129", "1", "S", "R"},
                             {CStr(Db.Scalar("Select ProductName from M_ProductMaster where ProdId=@p0", code)),
                              CDec(Db.Scalar("Select DP from M_ProductMaster where ProdId=@p0", code)).ToString("0"),
                              CDec(Db.Scalar("Select Bv from M_ProductMaster where ProdId=@p0", code)).ToString("0"),
                              CStr(Db.Scalar("Select CatId from M_ProductMaster where ProdId=@p0", code)),
                              CStr(Db.Scalar("Select ItemType from M_ProductMaster where ProdId=@p0", code)),
                              CStr(Db.Scalar("Select Company from M_ProductMaster where ProdId=@p0", code))})
                ' The form's search by name lists the new product, without a picture.
                Dim f = Child(Of TelvaRen.frmProductMaster)()
                ' Ctrl+F's own step, which loads the search items (a held Ctrl can't be sent from here).
                f.GetType().GetMethod("LoadItems", Flags).Invoke(f, Nothing)
                Pick(f, "cmbSearchItem", "ProductName")
                Ctl(f, "txtSearch").Text = name
                Key(Ctl(f, "txtSearch"), Keys.Enter)
                Dim found = CType(Member(f, "lvwBispl"), ListView).Items
                Assert.Equal("", TakeMessages())
                Assert.Equal(1, found.Count)
                ' Subitem 5 is where the row reports the picture, and "Not Available" shows the
                ' product was saved without one.
                Assert.Equal({code, "Not Available"}, {found(0).Text, found(0).SubItems(5).Text})
                ' The list shows its eight headers, and Enter on the row loads the product into the form.
                Assert.Equal(8, CType(Member(f, "lvwBispl"), ListView).Columns.Count)
                ' The name box is cleared first, so finding the name in it afterwards proves that
                ' Enter on the row reloaded the product.
                Ctl(f, "txtProdName").Text = ""
                found(0).Selected = True
                ' ChrW(Keys.Enter) is character 13, the key press an Enter produces, sent to the
                ' list's protected OnKeyPress while the row is selected.
                GetType(Control).GetMethod("OnKeyPress", Flags).Invoke(Member(f, "lvwBispl"), {New KeyPressEventArgs(ChrW(Keys.Enter))})
                Assert.Equal({code, name}, {Ctl(f, "txtProdCode").Text, Ctl(f, "txtProdName").Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' Gives a newly registered product its tax in the Tax Registration grid and checks the stored
    ''' tax row. It then logs in again to see the product and its tax in the data loaded at login.
    ''' </summary>
    <Fact>
    Public Sub TaxRegistrationMakesANewProductBillable()
        ' Declared outside the lambdas so the code made in the first Run is still there for the
        ' database check and the second Run.
        Dim code As String = Nothing
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Dim name = Unique("Tulsi Drops")
                code = RegisterProduct(name)
                TakeMessages()
                Menu("mnuTaxRegistration")
                Dim g = Grid(Child(Of TelvaRen.frmTaxRegistration)())
                ' The product goes in as "code - name", and the grid then puts the bare code in
                ' column 2.
                Cell(g, 1, 1, code & " - " & name)
                Assert.Equal(code, g.Cell(1, 2).Text)
                ' Only 5 and 2 are typed, yet the check after this Run reads VatTax 5, CstTax 2,
                ' WithCForm 2 and StateCode 1. So the form fills WithCForm and the state itself.
                Cell(g, 1, 3, "5")
                Cell(g, 1, 4, "2")
                CType(Member(Child(Of TelvaRen.frmTaxRegistration)(), "cmdSave"), Button).PerformClick()
                Assert.Equal("RecordSaved", TakeMessages())
            End Sub)
        ' Each value is read as a decimal and formatted "0", so 5.00 becomes "5" and the four
        ' values join into "5 2 2 1".
        Assert.Equal("5 2 2 1", String.Join(" ", {"VatTax", "CstTax", "WithCForm", "StateCode"}.Select(
                     Function(c) CDec(Db.Scalar("Select " & c & " from M_TaxMaster where ProdCode=@p0", code)).ToString("0"))))
        ' A new login loads the product and its tax for billing.
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                ' GroupDs is read after the second login, so the rows found in it were loaded by
                ' that login.
                Dim ds = CType(Member(Program("modCon"), "GroupDs"), DataSet)
                Assert.Equal(1, ds.Tables("M_ProductMaster").Select("ProdId='" & code & "'").Length)
                ' Only the state-1 row is selected, and Single fails the test if there is none or
                ' more than one.
                Dim tax = ds.Tables("M_TaxMaster").Select("ProdCode='" & code & "' and StateCode='1'")
                Assert.Equal(5D, CDec(tax.Single()("VatTax")))
            End Sub)
    End Sub

    ''' <summary>
    ''' Registers a new supplier through the party form and finds it stored as a party of depot1.
    ''' </summary>
    <Fact>
    Public Sub SupplierRegistrationSavesTheSupplier()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuSupplier")
                TakeMessages()
                Dim f = Child(Of TelvaRen.frmMaster)()
                Dim name = Unique("Ganga Traders")
                Ctl(f, "txtName").Text = name
                Key(Ctl(f, "txtName"), Keys.Enter)
                ' The code number is generated when Enter is pressed in the name box, so it is
                ' read before Save.
                Dim code = Ctl(f, "txtCodeNo").Text
                Assert.StartsWith("depot1S", code)
                Ctl(f, "txtAddress1").Text = "9 Mill Road"
                Ctl(f, "txtMobileNo").Text = "9000000099"
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                ' The form's message runs its text straight into the code with no space.
                Assert.Equal("Record Saved and Code No. is" & code, TakeMessages())
                ' The supplier is stored in M_LedgerMaster under group 5 with RequestTo depot1.
                Assert.Equal(name, CStr(Db.Scalar("Select PartyName from M_LedgerMaster where PartyCode=@p0 and GroupId=5 and RequestTo='depot1'", code)))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchRegistrationSavesTheBatch()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Dim name = Unique("Giloy Juice")
                Dim code = RegisterProduct(name)
                Menu("mnuBatchRegistration")
                TakeMessages()
                Dim f = Child(Of TelvaRen.frmBatchMaster)()
                Dim g = Grid(f)
                ' Typing the supplier's name in column 1 fills its code sup1 into column 2. Typing
                ' the product's name in column 3 fills the product code into column 4, as the next
                ' check shows.
                Cell(g, 1, 1, "Jaipur Supplier")
                Cell(g, 1, 3, name)
                Assert.Equal({"sup1", code}, {g.Cell(1, 2).Text, g.Cell(1, 4).Text})
                Cell(g, 1, 5, "G01")
                Cell(g, 1, 6, "N")
                Cell(g, 1, 9, "300")
                Cell(g, 1, 10, "150")
                Cell(g, 1, 14, "first lot")
                Cell(g, 1, 15, "Y")
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.Equal("Batch Generated", TakeMessages())
                ' ActiveStatus Y is checked because column 15 was given "Y" above.
                Assert.Equal("300", CDec(Db.Scalar("Select Mrp from M_BatchMaster where ProdId=@p0 and BatchNo='G01' and SupplierCode='sup1' and ActiveStatus='Y'", code)).ToString("0"))
                ' The next batch is saved from the single entry row, with no Enter in the status column.
                Cell(g, 1, 1, "Jaipur Supplier")
                Cell(g, 1, 3, name)
                Cell(g, 1, 5, "G02")
                Cell(g, 1, 6, "N")
                Cell(g, 1, 9, "320")
                Cell(g, 1, 10, "160")
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.Equal("Batch Generated", TakeMessages())
                ' This query leaves out ActiveStatus, since column 15 was not entered for the
                ' second batch.
                Assert.Equal("320", CDec(Db.Scalar("Select Mrp from M_BatchMaster where ProdId=@p0 and BatchNo='G02' and SupplierCode='sup1'", code)).ToString("0"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BarCodeGenerationSavesTheBarCode()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Dim name = Unique("Aloe Gel")
                Dim code = RegisterProduct(name)
                ' AddBatch gives the new product batch A01, which column 5 of the bar code grid
                ' then selects.
                AddBatch(code, "A01")
                Menu("mnuBarCode")
                TakeMessages()
                Dim f = Child(Of TelvaRen.frmBarCodeRegistration)()
                Dim g = Grid(f)
                Cell(g, 1, 1, "Jaipur Supplier")
                Cell(g, 1, 3, name)
                Cell(g, 1, 5, "A01")
                Cell(g, 1, 6, "Own")
                ' After type "Own" in column 6, the grid builds the bar code in column 7 as batch
                ' number, a slash and the product code.
                Assert.Equal("A01/" & code, g.Cell(1, 7).Text)
                Cell(g, 1, 8, "shelf 2")
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.Equal("BarCode Generated", TakeMessages())
                Assert.Equal("A01/" & code, CStr(Db.Scalar("Select BarCode from M_BarCodeMaster where ProdId=@p0 and SupplierCode='sup1' and BatchNo='A01' and BarCodeType='Own'", code)))
            End Sub)
    End Sub

    <Fact>
    Public Sub OfferProductRegistrationSavesTheOffer()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                ' Both names can be made in the same millisecond, but their prefixes keep them
                ' distinct.
                Dim name = {Unique("Ashwagandha"), Unique("Mint Balm")}
                Dim parent = RegisterProduct(name(0))
                Dim free = RegisterProduct(name(1))
                AddBatch(parent, "P01")
                AddBatch(free, "F01")
                Menu("mnuOffer")
                TakeMessages()
                Dim f = Child(Of TelvaRen.frmOfferMaster)()
                Dim pt = CType(Ctl(f, "cmbProductType"), ComboBox)
                ' Product type 1 and offer type 2 are stored as ProductOfferId 1 and OfferId 2, as
                ' the query after Save checks.
                pt.SelectedValue = 1
                Key(pt, Keys.Enter)
                CType(Ctl(f, "cmbOfferType"), ComboBox).SelectedValue = 2
                ' The free product is entered first. Enter on its code lists its batches, Enter on
                ' that list takes F01, its only batch, and leaving the box completes the entry.
                ' The parent goes through the same three steps.
                Ctl(f, "txtCprodId").Text = free
                Key(Ctl(f, "txtCprodId"), Keys.Enter)
                Key(Ctl(f, "lvwSubBatchNo"), Keys.Enter)
                Leave(Ctl(f, "txtCprodId"))
                Ctl(f, "txtProdId").Text = parent
                Key(Ctl(f, "txtProdId"), Keys.Enter)
                Key(Ctl(f, "lvwPBatchNo"), Keys.Enter)
                Leave(Ctl(f, "txtProdId"))
                ' The MRP 300 shown comes from the parent's batch P01.
                Assert.Equal({"F01", "P01", "300"}, {Ctl(f, "txtCBatchNo").Text, Ctl(f, "txtBatchNo").Text, Ctl(f, "txtMrp").Text})
                Ctl(f, "txtQty").Text = "2"
                Ctl(f, "txtCQty").Text = "1"
                Key(Ctl(f, "txtQty"), Keys.Enter)
                Ctl(f, "cmbTax").Text = "Y"
                Ctl(f, "cmbBv").Text = "N"
                Ctl(f, "cmbCardIssue").Text = "N"
                Ctl(f, "txtRemarks").Text = "festival"
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.EndsWith("Record Saved", TakeMessages())
                ' Buying 2 of the parent with 1 free is stored as this scheme text.
                Assert.Equal("Your Offer is 2 Pe 1 Free", CStr(Db.Scalar("Select Scheme from ChildProductRegistration where SubProdId=@p0 and ParentProdId=@p1 and SubBatchNo='F01' and ParentBatchNo='P01' and OfferId=2 and ProductOfferId=1", free, parent)))
                ' Billing the product offers the free item, which is priced once its batch is chosen.
                For Each p In {({parent, "P01"}), ({free, "F01"})}
                    ' Each product gets a state-1 tax row and 10 units of stock in its batch, so
                    ' billing can price and sell it.
                    Db.Exec("Insert into M_TaxMaster(ProdCode,ProdName,StateCode,VatTax,CstTax,WithCForm,STax,AValue,ActiveStatus,Company,Remarks) Values(@p0,@p0,1,5,2,2,0,0,'Y','R','')", p(0))
                    Db.Exec("Insert into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdId,BatchCode,Qty,SType,ActiveStatus) Values('sup1','OFFERTEST',GetDate(),'depot1',@p0,@p1,10,'O','Y')", p(0), p(1))
                Next
                Dim b = BillingTests.OpenBill()
                Dim g = Grid(b)
                g.Focus()
                ' The parent in column 1, column 2 left empty and quantity 2 in column 8 meet the
                ' offer. That brings up the offer form held in modObj, whose grid is read next.
                EnterCell(g, 1, 1, parent)
                EnterCell(g, 1, 2, Nothing)
                EnterCell(g, 1, 8, "2")
                Dim og = Grid(CType(Member(Program("modObj"), "ObjOffer"), Form))
                ' Column 2 of the offer grid names the free product before any batch is chosen.
                Assert.Equal(free, og.Cell(1, 2).Text)
                og.Cell(1, 1).SetFocus()
                GetType(Control).GetMethod("OnClick", Flags).Invoke(og, {EventArgs.Empty})
                EnterCell(og, 1, 3, "F01")
                Assert.Equal("", TakeMessages())
                ' Choosing batch F01 shows no message and fills the free quantity 1 in column 5
                ' and the free product's name in column 4.
                Assert.Equal({"1", name(1)}, {og.Cell(1, 5).Text, og.Cell(1, 4).Text})
            End Sub)
    End Sub
    <Fact>
    Public Sub SupplierRegistrationRefusesDuplicateAndEmptyInput()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuSupplier")
                TakeMessages()
                Dim f = Child(Of TelvaRen.frmMaster)()
                ' "Jaipur Supplier" is already a party (the one the grid forms resolve to sup1),
                ' so Enter on it is refused.
                Ctl(f, "txtName").Text = "Jaipur Supplier"
                Key(Ctl(f, "txtName"), Keys.Enter)
                Assert.Equal("Duplicate Party Name is not allowed..", TakeMessages())
                Ctl(f, "txtName").Text = ""
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.Equal("Please Enter Party Name", TakeMessages())
                ' A name alone is refused too; an address is required before Save.
                Ctl(f, "txtName").Text = "Nobody Traders"
                CType(Ctl(f, "cmdSave"), Button).PerformClick()
                Assert.Equal(" Pls Fill Address ", TakeMessages())
                ' None of the refused attempts stored a party under this name.
                Assert.Equal(0, CInt(Db.Scalar("Select Count(*) from M_LedgerMaster where PartyName='Nobody Traders'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub GridFormsRefuseDuplicateProductEmptyBatchAndUnknownProduct()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuTaxRegistration")
                TakeMessages()
                Dim g = Grid(Child(Of TelvaRen.frmTaxRegistration)())
                Cell(g, 1, 1, "HC10001 - Aloe Vera Juice")
                Cell(g, 1, 3, "5")
                Cell(g, 1, 4, "2")
                ' Row 1 already holds HC10001, so the same product in row 2 is refused and the
                ' cell is cleared.
                Cell(g, 2, 1, "HC10001 - Aloe Vera Juice")
                Assert.Equal("Product HC10001 - Aloe Vera Juice exists already.", TakeMessages())
                Assert.Equal("", g.Cell(2, 1).Text)
                Menu("mnuBatchRegistration")
                g = Grid(Child(Of TelvaRen.frmBatchMaster)())
                Cell(g, 1, 1, "Jaipur Supplier")
                ' An empty batch number is refused as soon as Enter is pressed in column 5.
                Cell(g, 1, 5, "")
                Assert.Equal("Please Enter Batch No.", TakeMessages())
                Menu("mnuOffer")
                Dim f = Child(Of TelvaRen.frmOfferMaster)()
                ' A product code matching nothing is checked when the box is left, not when Enter
                ' is pressed.
                Ctl(f, "txtCprodId").Text = "NOSUCH"
                Leave(Ctl(f, "txtCprodId"))
                Assert.Equal("No Product Found", TakeMessages())
            End Sub)
    End Sub
End Class
