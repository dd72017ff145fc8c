''' <summary>
''' Lets the user pick a free scheme product to go with a parent product and adds it as an extra
''' line to the order grid on objOrder. On load it lists the parent's registered child products in
''' dtOfferInfo. Pressing Enter in the first column of dtInward checks that the code is registered
''' as free with ProdId, then fills the row from product, stock, tax and discount lookups. Nearly
''' every step works on the row and column held in rw and cl, and it shares its results through
''' form-level fields such as DistPrice, ProdTax, OfferCardIssue and TaxType. Save copies those
''' values into the last row of objOrder.dtInward and closes the form.
''' </summary>
Public Class frmrSchemeOrder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Summed stock for the current row's product and batch, set by CheckStock; GetOfferQty
    ''' compares the computed free quantity against it.
    ''' </summary>
    Dim CurrentStock As Integer
    ''' <summary>
    ''' Row and column of the active dtInward cell, kept current by dtInward_RowColChange and used
    ''' by almost every method as the row being worked on.
    ''' </summary>
    Dim rw, cl As Integer
    ''' <summary>
    ''' Parts of a "batch/product" barcode after Split: index 0 is the batch number, index 1 the
    ''' product id.
    ''' </summary>
    Dim SecondryValue() As String
    Dim ProductOfferId As Integer
    Dim TaxApplied, BvApplied As String
    ''' <summary>
    ''' Bv and KitBv are mutually exclusive per product: each is loaded from the product's BV only
    ''' when its own Y flag is set, otherwise zeroed.
    ''' </summary>
    Dim PartyDiscount, Discount, Mrp, Dp, Bv, KitBv As Double
    Dim SubProdId As String
    ''' <summary>
    ''' Price carried to the order line; it starts as the product's DP and may be reduced by party
    ''' discount, tax stripping and the OfferGroupId = 1 halving.
    ''' </summary>
    Dim DistPrice As Double
    Dim CardIssue As String
    ''' <summary>
    ''' Child registration's card flag; cmdSave writes it into the order row, and CalculateAmount
    ''' uses it to pick which column receives BV.
    ''' </summary>
    Dim OfferCardIssue As Char
    ''' <summary>
    ''' Sums over dtInward rebuilt from zero by Display on every call.
    ''' </summary>
    Dim Tot, TotTax As Double
    Dim DiscountApplied As String
    Dim PurchaseQty, SaleQty As Integer
    Dim TaxType As String

    ''' <summary>
    ''' Sets up both grids: dtInward has five data columns after the fixed column 0, and its three
    ''' rows give one header row plus entry rows.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 6
        dtInward.Rows = 3
        dtInward.Cell(0, 1).Text = "BarCode"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "Qty"
        dtInward.Column(5).Width = 90


        dtOfferInfo.Cell(0, 1).Text = "Available Free Products"
        dtOfferInfo.Column(1).Width = 200
        dtOfferInfo.Cell(0, 2).Text = "Batch No"
        ' Widens column 3 (Offer), which holds the scheme text trimmed in LoadOffer.
        dtOfferInfo.Column(3).Width = 130
        dtOfferInfo.Cell(0, 3).Text = "Offer"

    End Sub
    ''' <summary>
    ''' Fills the shared ctr array that BackImage reads, so it has to run before BackImage in the
    ''' Load handler.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Offer Product"
        ctr(1) = pnlControls
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the same image file separately for each of the three ctr entries and uses them as
    ''' background images; the frm argument is not read.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function
    ''' <summary>
    ''' Order matters here: the grids must be shaped before LoadOffer writes into dtOfferInfo, and
    ''' ctr must be filled before BackImage uses it.
    ''' </summary>
    Private Sub frmrSchemeOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridProperty()
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadOffer()
    End Sub
    ''' <summary>
    ''' Lists every child product registered under OfferProdId, one per dtOfferInfo row below the
    ''' header.
    ''' </summary>
    Private Sub LoadOffer()
        Dim i As Integer

        Dim dtOffer As New DataTable
        Dim dsOffer As New DataSet
        Dim SQ As String
        Dim da As SqlClient.SqlDataAdapter

        SQ = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & OfferProdId & "'"
        MyWs.RetrData(dsOffer, "M_ProductMaster", SQ, DsnName, UserName, Passw)
        ' One extra row for the header, so zero results leave only the header row.
        dtOfferInfo.Rows = dsOffer.Tables("M_ProductMaster").Rows.Count + 1
        If dsOffer.Tables("M_ProductMaster").Rows.Count > 0 Then
            ' Result row i - 1 goes into grid row i because grid row 0 is the header.
            For i = 1 To ObjSchemeOrder.dtOfferInfo.Rows - 1
                dtOfferInfo.Cell(i, 1).Text = dsOffer.Tables("M_ProductMaster").Rows(i - 1).Item("SubProdId") & "-" & dsOffer.Tables("M_ProductMaster").Rows(i - 1).Item("Product Name")
                dtOfferInfo.Cell(i, 2).Text = dsOffer.Tables("M_ProductMaster").Rows(i - 1).Item("Batch No")
                ' Mid with start 14 drops the first 13 characters of the SCHEME text and shows the
                ' rest.
                dtOfferInfo.Cell(i, 3).Text = Mid(dsOffer.Tables("M_ProductMaster").Rows(i - 1).Item("Scheme"), 14)
            Next
        End If
        GridDisable(2, 4, 0, dtOfferInfo)
    End Sub
    ''' <summary>
    ''' Sums Qty across Im_CurrentStock for the sold location, product and the batch in column 3 of
    ''' the current row. With no matching rows nothing is shown and the function returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dtCheckStock As DataTable = New DataTable
        Dim dsCheckStock As DataSet = New DataSet
        Dim SQ As String
        Dim da As SqlClient.SqlDataAdapter

        SQ = "Select ProdID,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & QuoteText(ProductCode) & "' and BatchCode='" & QuoteText(dtInward.Cell(rw, 3).Text) & "' Group By ProdId,BatchCode"
        MyWs.RetrData(dsCheckStock, "IM_CurrentStock", SQ, DsnName, UserName, Passw)
        If dsCheckStock.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = dsCheckStock.Tables("Im_CurrentStock").Rows(0).Item("CurrentStock")
            ' A total of zero or less counts as no stock, so a summed value of 0 is rejected just
            ' like a negative balance.
            If CurrentStock < 0 Or CurrentStock = 0 Then
                MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                GridDisable(2, 14, 8, dtInward)
                CheckStock = False
                dtInward.Cell(rw, 1).SetFocus()
            Else
                CheckStock = True
                ' When stock is present, the free quantity is computed right away so it can be
                ' checked against the CurrentStock value just loaded.
                GetOfferQty()
                GridEnable(2, 15, dtInward)
            End If
        End If
    End Function
    ''' <summary>
    ''' Handles a barcode typed as "batch/product". It requires stock first, then reads the child
    ''' registration flags (tax, BV, card, discount) and the product and batch row, and sets Mrp,
    ''' Dp, Bv, KitBv and DistPrice. It returns True only once the product row is found.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim dtProdName, dtTaxName As DataTable
        Dim dsProdName As DataSet
        Dim SQ, SQ1 As String
        Dim da, da1 As SqlClient.SqlDataAdapter
        dtProdName = New DataTable
        dtTaxName = New DataTable
        dsProdName = New DataSet
        Dim i As Integer
        Dim PartyComm, distr, partydisc As Double

        If CheckStock(dtInward.Cell(rw, 2).Text) Then
            SQ = "Select * from ChildProductRegistration where SubProdId='" & QuoteText(dtInward.Cell(rw, 2).Text) & "'"
            MyWs.RetrData(dsProdName, "ChildProductRegistration", SQ, DsnName, UserName, Passw)
            ' Assumes the product has a ChildProductRegistration row; the flags read here drive
            ' every later branch.
            ProductOfferId = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("ProductOfferId")
            TaxApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("TaxApplied")
            BvApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("BvApplied")
            OfferCardIssue = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("IsCardIssue")
            DiscountApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("IsDiscount")
            ' LoadTax sets ProdTax and TaxType; when tax is not applied, ProdTax keeps whatever
            ' value it already had.
            If TaxApplied = "Y" Then
                LoadTax()
            End If
            ' The product id and batch come from SecondryValue, so Split must have run on the
            ' barcode before this call.
            SQ = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & QuoteText(SecondryValue(1)) & "' and b.BatchNo='" & QuoteText(SecondryValue(0)) & "'  "
            MyWs.RetrData(dsProdName, "M_ProductMaster", SQ, DsnName, UserName, Passw)
            If dsProdName.Tables("M_ProductMaster").Rows.Count = 0 Then
                MsgBox("Please Create Batch First")
                GetProductName = False
                Exit Function
            Else
                GetProductName = True
                dtInward.Cell(rw, 4).Text = dsProdName.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                CardIssue = dsProdName.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                Mrp = dsProdName.Tables("M_ProductMaster").Rows(0).Item("MRP")
                Dp = dsProdName.Tables("M_ProductMaster").Rows(0).Item("DP")
                DistPrice = Dp
                If BvApplied = "Y" Then
                    Bv = dsProdName.Tables("M_ProductMaster").Rows(0).Item("BV")
                Else
                    Bv = 0
                End If
                If OfferCardIssue = "Y" Then
                    KitBv = dsProdName.Tables("M_ProductMaster").Rows(0).Item("BV")
                Else
                    KitBv = 0
                End If

                With dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True
                End With


                ' Removes the party commission and then the tax from DP. Example: DP 200,
                ' Commission 10 gives 180; with ProdTax 12.5, 180 / 112.5 * 100 = 160.
                If DiscountApplied = "Y" Then
                    SQ = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                    MyWs.RetrData(dsProdName, "M_PartyDiscount", SQ, DsnName, UserName, Passw)
                    partydisc = dsProdName.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    distr = DistPrice * partydisc / 100
                    DistPrice = DistPrice - distr
                    DistPrice = DistPrice / (100 + ProdTax) * 100
                End If
                cmdSave.Focus()
            End If
        Else
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If

        ' Runs after both branches, even when the stock check failed, and halves whatever
        ' DistPrice holds. Example: 160 becomes 80.
        If OfferGroupId = 1 Then
            distr = DistPrice / 2
            DistPrice = DistPrice - distr
        End If
    End Function
    ''' <summary>
    ''' Picks the tax rate for the product in SubProdId from the party's state and the sold state.
    ''' Group 1 is a zero-rate stock transfer; a different state uses CST or the C-form rate; the
    ''' same state uses VAT or the C-form rate. The C-form option on objBilling decides between
    ''' them.
    ''' </summary>
    Private Sub LoadTax()
        Dim SQ, SQ1 As String
        Dim dtSch As DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim dtst As DataTable
        Dim da1 As SqlClient.SqlDataAdapter
        Dim j As Integer
        dtSch = New DataTable
        dtst = New DataTable
        Dim ds As DataSet = New DataSet
        SQ = " Select a.PartyCode,a.PartyName,b.CityCode,b.CityName,c.DistrictCode,c.DistrictName,d.StateCode,d.StateName"
        SQ = SQ & " from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d"
        SQ = SQ & " where b.DistrictCode=c.DistrictCode And c.StateCode = d.StateCode "
        SQ = SQ & " And a.CityCode=b.CityCode and a.PartyCode='" & PartyCode & "' "
        MyWs.RetrData(ds, "M_LedgerMaster", SQ, DsnName, UserName, Passw)
        ' This check comes before any row of the ledger query is read, so group 1 skips the state
        ' comparison altogether.
        If OfferGroupId = 1 Then
            ProdTax = 0
            TaxType = "Stock Transfer"
        ElseIf ds.Tables("M_LedgerMaster").Rows(0).Item("StateCode") <> SoldStateCode Then '(if Party and Sold State is not same )
            SQ1 = "Select a.ProdCode,a.ProdName,a.CStTax,a.WithCForm from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and b.ProdId='" & QuoteText(SubProdId) & "'"
            MyWs.RetrData(ds, "M_TaxMaster", SQ1, DsnName, UserName, Passw)
            If objBilling.rbWithCForm.Checked = True Then
                ProdTax = ds.Tables("M_TaxMaster").Rows(0).Item("WithCForm")
                TaxType = "CForm"
            Else
                ProdTax = ds.Tables("M_TaxMaster").Rows(0).Item("CstTax")
                TaxType = "CST"
            End If
        ElseIf ds.Tables("M_LedgerMaster").Rows(0).Item("StateCode") = SoldStateCode Then
            SQ1 = "Select a.ProdCode,a.ProdName,a.VatTax,a.WithCForm from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and  b.ProdId='" & QuoteText(SubProdId) & "'"
            MyWs.RetrData(ds, "M_TaxMaster", SQ1, DsnName, UserName, Passw)
            ' When no tax row exists, only a message is shown, and ProdTax and TaxType keep their
            ' earlier values.
            If ds.Tables("M_TaxMaster").Rows.Count > 0 Then
                If objBilling.rbWithCForm.Checked = True Then
                    ProdTax = ds.Tables("M_TaxMaster").Rows(0).Item("WithCForm")
                    TaxType = "CForm"
                Else
                    ProdTax = ds.Tables("M_TaxMaster").Rows(0).Item("VatTax")
                    TaxType = "VAT"
                End If
            Else
                MsgBox("Product Tax Not Registered")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks text columns 1 onward of the current row rw; the outer loop only repeats that same
    ''' row.
    ''' </summary>
    Private Sub Clear()
        For i As Integer = 0 To dtInward.Rows - 1
            For j As Integer = 1 To dtInward.Cols - 1
                dtInward.Cell(rw, j).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Recomputes Tot and TotTax from columns 6 and 7 of every data row, resets Bv and KitBv, then
    ''' refreshes objOrder's display.
    ''' </summary>
    Sub Display()
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For i As Integer = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 6).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 7).DoubleValue
        Next
        objOrder.Display()
    End Sub
    ''' <summary>
    ''' Works on row rw of objOrder's grid. Amount is column 6 times column 8, tax is Amount times
    ''' column 11 percent, and the total goes in column 14. Example: 2 × 50 = 100, at 5% gives 5, so
    ''' the total is 105.
    ''' </summary>
    Private Sub CalculateAmount()
        Dim Amount, TaxAmt, Total As Double
        Dim Bvc As Double
        Amount = objOrder.dtInward.Cell(rw, 6).DoubleValue * objOrder.dtInward.Cell(rw, 8).DoubleValue
        objOrder.dtInward.Cell(rw, 12).Text = Amount

        ' The BV product (columns 8 × 7) goes into Bvc only when BV applies; otherwise it lands in
        ' KitBv and Bvc stays 0 for the columns below.
        If BvApplied = "Y" Then
            Bvc = objOrder.dtInward.Cell(rw, 8).IntegerValue * objOrder.dtInward.Cell(rw, 7).IntegerValue
        Else
            KitBv = objOrder.dtInward.Cell(rw, 8).IntegerValue * objOrder.dtInward.Cell(rw, 7).IntegerValue
        End If

        TaxAmt = Amount * objOrder.dtInward.Cell(rw, 11).DoubleValue / 100
        objOrder.dtInward.Cell(rw, 13).Text = TaxAmt
        Total = Amount + TaxAmt
        objOrder.dtInward.Cell(rw, 14).Text = Total

        ' Card-issue products get their BV in column 10 and 0 in column 9; all others the reverse.
        If OfferCardIssue = "Y" Then
            objOrder.dtInward.Cell(rw, 10).Text = Bvc
            objOrder.dtInward.Cell(rw, 9).Text = 0
        Else
            objOrder.dtInward.Cell(rw, 9).Text = Bvc
            objOrder.dtInward.Cell(rw, 10).Text = 0
        End If

    End Sub
    ''' <summary>
    ''' Fills the last row of objOrder.dtInward from the current entry row and the computed price,
    ''' tax and flags, marks it in red and white, and adds a fresh row. It then has objOrder
    ''' recalculate and redisplay before this form closes.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i, j As Integer
        BillRw = objOrder.dtInward.Rows - 1
        BillCl = 1
        objOrder.dtInward.Cell(BillRw, 2).Locked = True
        objOrder.dtInward.Cell(BillRw, 3).Locked = True
        objOrder.dtInward.Cell(BillRw, 4).Locked = True
        objOrder.dtInward.Cell(BillRw, 5).Locked = True
        objOrder.dtInward.Cell(BillRw, 6).Locked = True
        objOrder.dtInward.Cell(BillRw, 7).Locked = True
        objOrder.dtInward.Cell(BillRw, 8).Locked = True
        ' Column 2 holds the product code, column 4 the name and column 5 the free quantity filled
        ' by GetOfferQty.
        objOrder.dtInward.Cell(BillRw, 1).Text = dtInward.Cell(rw, 2).Text
        objOrder.dtInward.Cell(BillRw, 2).Text = dtInward.Cell(rw, 4).Text
        objOrder.dtInward.Cell(BillRw, 3).Text = dtInward.Cell(rw, 5).Text
        objOrder.dtInward.Cell(BillRw, 4).Text = DistPrice
        objOrder.dtInward.Cell(BillRw, 5).Text = ProdTax
        ' "S" marks the row as a scheme line in objOrder's grid.
        objOrder.dtInward.Cell(BillRw, 9).Text = "S" ''NEW ADD COLUMN
        objOrder.dtInward.Cell(BillRw, 10).Text = OfferCardIssue ''NEW ADD COLUMN
        objOrder.dtInward.Cell(BillRw, 11).Text = TaxType

        For j = 1 To objOrder.dtInward.Cols - 1
            objOrder.dtInward.Cell(BillRw, j).BackColor = Color.Red
            objOrder.dtInward.Cell(BillRw, j).ForeColor = Color.White
        Next

        ' The new row is added after the scheme row is written, so BillRw still points at the
        ' scheme row, and focus later moves to BillRw + 2.
        objOrder.dtInward.Rows = objOrder.dtInward.Rows + 1
        objOrder.CalculateAmount()
        objOrder.Display()
        objOrder.Show()
        Clear()
        ObjSchemeOrder.Close()
        objOrder.dtInward.Focus()
        objOrder.dtInward.Cell(BillRw + 2, 1).SetFocus()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Acts only on Enter in column 1. A code containing "/" is treated as "batch/product" and
    ''' split into columns 2 and 3, while a plain code is passed on to GetProductNameWithout, which
    ''' builds the batch prefix itself.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    ' The split has to run first so column 2 holds the product id that goes into
                    ' SubProdId for the free-product check.
                    Split(dtInward.Cell(rw, 1).Text)
                    SubProdId = dtInward.Cell(rw, 2).Text
                Else
                    SubProdId = dtInward.Cell(rw, 1).Text
                End If

                ' Nothing is looked up unless the code is registered as a free child of ProdId.
                If CheckFreeProduct() Then

                    If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                        Split(dtInward.Cell(rw, 1).Text)
                        GetOfferQty()
                        GetProductName()
                    Else
                        GetProductNameWithout()
                    End If
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles a plain product code. The child registration decides whether the product is
    ''' batch-tracked: ProductOfferId 1 takes a batch from M_BatchMaster, and 2 uses a fixed batch.
    ''' The code is rewritten into "batch/product" form before the stock check. It returns True once
    ''' the product row is found, even when stock is short.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim dtProdName, dtTaxName As DataTable
        Dim dsProdName As DataSet
        Dim SQ, SQ1 As String
        Dim da, da1 As SqlClient.SqlDataAdapter
        dtProdName = New DataTable
        dtTaxName = New DataTable
        dsProdName = New DataSet
        Dim PartyComm As Double

        SQ = "Select * from ChildProductRegistration where SubProdId='" & QuoteText(dtInward.Cell(rw, 1).Text) & "'"
        MyWs.RetrData(dsProdName, "ChildProductRegistration", SQ, DsnName, UserName, Passw)
        ProductOfferId = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("ProductOfferId")
        TaxApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("TaxApplied")
        BvApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("BvApplied")
        OfferCardIssue = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("isCardIssue")
        DiscountApplied = dsProdName.Tables("ChildProductRegistration").Rows(0).Item("IsDiscount")
        ' Only 1 and 2 set SQ; any other value runs the query with SQ still empty.
        If ProductOfferId = 2 Then
            SQ = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv,a.IsCardIssue from M_ProductMaster as a where a.ProdId='" & QuoteText(dtInward.Cell(rw, 1).Text) & "' "
        ElseIf ProductOfferId = 1 Then
            SQ = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId  and a.ProdId='" & QuoteText(dtInward.Cell(rw, 1).Text) & "' "
        End If
        MyWs.RetrData(dsProdName, "M_ProductMaster", SQ, DsnName, UserName, Passw)
        If dsProdName.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First")
            GetProductNameWithout = False
            Exit Function
        Else
            GetProductNameWithout = True
            If dsProdName.Tables("M_ProductMaster").Rows.Count > 0 Then

                If TaxApplied = "Y" Then
                    LoadTax()
                End If

                Mrp = dsProdName.Tables("M_ProductMaster").Rows(0).Item("MRP")
                Bv = dsProdName.Tables("M_ProductMaster").Rows(0).Item("Bv")
                DistPrice = dsProdName.Tables("M_ProductMaster").Rows(0).Item("DP")

                If BvApplied = "Y" Then
                    Bv = dsProdName.Tables("M_ProductMaster").Rows(0).Item("Bv")
                Else
                    Bv = 0
                End If

                If OfferCardIssue = "Y" Then
                    KitBv = dsProdName.Tables("M_ProductMaster").Rows(0).Item("Bv")
                Else
                    KitBv = 0
                End If

                If ProductOfferId = 1 Then
                    ' Takes the first batch returned and rewrites the cell as "batch/product",
                    ' then Split fills columns 2 and 3 from it.
                    dtInward.Cell(rw, 1).Text = dsProdName.Tables("M_ProductMaster").Rows(0).Item("BatchNo") & "/" & dtInward.Cell(rw, 1).Text
                    Split(dtInward.Cell(rw, 1).Text)
                Else
                    ' Non-batch products get the fixed prefix "B001/". Mid from position 6 skips
                    ' those five characters to recover the product code; for example "B001/P10"
                    ' gives "P10".
                    dtInward.Cell(rw, 1).Text = "B001" & "/" & dtInward.Cell(rw, 1).Text
                    dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 6)
                    dtInward.Cell(rw, 3).Text = "B1001"
                End If
                ' Stock is checked only after column 2 and 3 are filled, because CheckStock reads
                ' the batch from column 3.
                If CheckStock(dtInward.Cell(rw, 2).Text) Then
                    dtInward.Cell(rw, 4).Text = dsProdName.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                    With dtInward
                        .Cell(rw, 2).Locked = True
                        .Cell(rw, 3).Locked = True
                        .Cell(rw, 4).Locked = True
                        .Cell(rw, 5).Locked = True
                    End With
                    cmdSave.Focus()

                    ' The same commission and tax stripping as in GetProductName, but it keeps its
                    ' results in the form fields PartyDiscount and Discount.
                    If DiscountApplied = "Y" Then
                        SQ = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                        MyWs.RetrData(dsProdName, "M_PartyDiscount", SQ, DsnName, UserName, Passw)
                        PartyDiscount = dsProdName.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                        Discount = DistPrice * PartyDiscount / 100
                        DistPrice = DistPrice - Discount
                        DistPrice = DistPrice / (100 + ProdTax) * 100
                    End If
                Else
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                End If
            End If
        End If

        ' As in GetProductName, the halving for group 1 runs whatever happened above.
        If OfferGroupId = 1 Then
            Discount = DistPrice / 2
            DistPrice = DistPrice - Discount
        End If
    End Function
    ''' <summary>
    ''' Splits "batch/product" on "/": for example "B001/P10" puts "P10" in column 2 and "B001" in
    ''' column 3. Within this class it hides the Visual Basic Split function, so the bare Split
    ''' calls above land here.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
            Exit Function
        Else
            SecondryValue = Value.Split("/")
            dtInward.Cell(rw, 2).Text = SecondryValue(1) 'Product Id

            dtInward.Cell(rw, 3).Text = SecondryValue(0) 'BAtch no
        End If
    End Function
    ''' <summary>
    ''' Free quantity = billed quantity ÷ parent quantity × child quantity. Example: BillQty 10,
    ''' ParentProdQty 5, SubProdQty 1 gives 2. It is written to column 5 only when it does not
    ''' exceed CurrentStock.
    ''' </summary>
    Private Sub GetOfferQty()
        Dim SQ As String
        Dim da9 As SqlClient.SqlDataAdapter
        Dim dt9 As New DataTable
        Dim ds9 As New DataSet
        ' Assumes a registration row exists for ProdId and the product in column 2;
        ' CheckFreeProduct tests for this on the Enter path.
        SQ = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & ProdId & "' and SubprodId='" & QuoteText(dtInward.Cell(rw, 2).Text) & "'"
        MyWs.RetrData(ds9, "ChildProductRegistration", SQ, DsnName, UserName, Passw)
        ParentProdQty = ds9.Tables("ChildProductRegistration").Rows(0).Item("ParentProdQty")
        SubProdQty = ds9.Tables("ChildProductRegistration").Rows(0).Item("SubProdQty")
        SubProductCode = dtInward.Cell(rw, 2).Text
        OfferQty = BillQty / ParentProdQty * SubProdQty
        If OfferQty > CurrentStock Then
            MsgBox("Stock Not Available")
            dtInward.Focus()
            dtInward.Cell(rw, 1).SetFocus()
        Else
            dtInward.Cell(rw, 5).Text = OfferQty
        End If
    End Sub
    ''' <summary>
    ''' True when ChildProductRegistration has a row pairing ProdId with SubProdId; otherwise it
    ''' shows the code that is not free with that item.
    ''' </summary>
    Private Function CheckFreeProduct() As Boolean
        Dim SQl As String
        Dim dtFree As DataTable
        Dim dsFree As DataSet
        Dim da As New SqlClient.SqlDataAdapter
        dtFree = New DataTable
        dsFree = New DataSet
        SQl = "Select * from ChildProductRegistration where ParentProdId='" & ProdId & "' and SubProdId='" & QuoteText(SubProdId) & "' "
        MyWs.RetrData(dsFree, "ChildProductRegistration", SQl, DsnName, UserName, Passw)
        If dsFree.Tables("ChildProductRegistration").Rows.Count > 0 Then
            Return True
        Else
            MsgBox("Item" & dtInward.Cell(rw, 1).Text & " Not Free with Item " & ProdId & "")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Records the active cell so the Enter handler and the lookups know which row and column to
    ''' use.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    Private Sub dtInward_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.Load

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function QuoteText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
