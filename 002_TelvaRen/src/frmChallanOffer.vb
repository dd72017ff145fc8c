Partial Public Class frmchallanOffer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Variable Decleration"
    ''' <summary>
    ''' rw and cl hold the grid cell most recently entered, as set by dtInward_RowColChange; every
    ''' lookup below reads from and writes to row rw.
    ''' </summary>
    Dim rw, cl As Integer
    ''' <summary>
    ''' Holds the parts of a "batch/product" entry split on "/": index 0 is the batch number and
    ''' index 1 is the product code.
    ''' </summary>
    Dim SecondryValue() As String
    Dim ProductOfferId As Integer
    ''' <summary>
    ''' TaxApplied and BvApplied, like DiscountApplied and OfferCardIssue, are flags read from
    ''' ChildProductRegistration, and only the value "Y" switches the matching step on.
    ''' </summary>
    Dim TaxApplied, BvApplied As String
    Dim PartyDiscount, Discount As Double
    Dim Mrp, Dp, Bv, KitBv As Double
    Dim SubProdId As String
    ''' <summary>
    ''' DistPrice is the price written to column 7. It starts from the product's DP and is reduced
    ''' by the party discount, the tax back-out and the group-1 halving.
    ''' </summary>
    Dim DistPrice As Double
    Dim CardIssue As String
    Dim OfferCardIssue As Char
    ''' <summary>
    ''' OfferTax is the tax percentage that LoadTax finds. The discount step divides by 100 +
    ''' OfferTax, so it must be loaded before that step runs.
    ''' </summary>
    Dim Tot, TotTax, OfferTax As Double
    ''' <summary>
    ''' CurrentStock is set by CheckStock and later compared against the free quantity in
    ''' GetOfferQty.
    ''' </summary>
    Dim PurchaseQty, SaleQty, CurrentStock As Integer
    Dim DiscountApplied As String
    Dim BatchNo As String
#End Region

    ''' <summary>
    ''' The order matters: CtrImg fills ctr before BackImage reads it, and the grid headers exist
    ''' before LoadOffer fills the offer list.
    ''' </summary>
    Private Sub frmOffer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridProperty()
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadOffer()
    End Sub
    ''' <summary>
    ''' Row 0 of each grid is the header row. Column 8 (Tax) gets width 0, so LoadTax can store the
    ''' rate there without showing it.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 9
        dtInward.Rows = 3

        dtInward.Cell(0, 1).Text = "BarCode"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "Qty"
        dtInward.Cell(0, 6).Text = "MRP"
        dtInward.Cell(0, 7).Text = "DP"
        dtInward.Cell(0, 8).Text = "Tax"

        dtInward.Column(5).Width = 90
        dtInward.Column(8).Width = 0
        dtOfferInfo.Cell(0, 1).Text = "Available Free Products"
        dtOfferInfo.Column(1).Width = 200
        dtOfferInfo.Cell(0, 2).Text = "Batch No"
        dtOfferInfo.Column(3).Width = 130
        dtOfferInfo.Cell(0, 3).Text = "Offer"

    End Sub
    ''' <summary>
    ''' Puts the panel and the form itself into ctr(1) and ctr(3). BackImage also reads ctr(2),
    ''' which this method leaves as it is.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Offer Product"
        ctr(1) = pnlControls
        ctr(3) = Me
    End Sub

    ''' <summary>
    ''' Loads the same image file once for each of the three controls in ctr. Image.FromFile throws
    ''' if the file cannot be opened, and nothing is returned.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal in the query text, so
    ''' O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' For "B12/P100", column 2 gets "P100" and column 3 gets "B12". Callers test for "/" first,
    ''' because text without a slash splits into one element and index 1 would not exist. Empty text
    ''' only shows a prompt.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
        Else
            SecondryValue = Value.Split("/")
            dtInward.Cell(rw, 2).Text = SecondryValue(1)
            dtInward.Cell(rw, 3).Text = SecondryValue(0)
        End If
    End Function
    ''' <summary>
    ''' Keeps rw and cl in step with the grid's current cell, so the helpers that take no row
    ''' argument act on the row the user is editing.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Enter in column 1 resolves the typed code. With a slash, the product part becomes SubProdId
    ''' and the code goes through GetOfferQty and GetProductName. Without one, the whole text is the
    ''' product code and GetProductNameWithout supplies the batch. Either path first requires
    ''' CheckFreeProduct to confirm the code is registered as free with the parent ProdId.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        Dim ProdCode As String
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    Split(dtInward.Cell(rw, 1).Text)
                    SubProdId = dtInward.Cell(rw, 2).Text
                Else
                    SubProdId = dtInward.Cell(rw, 1).Text
                End If
                ''if Code is not Coming on purchase Screen Don't Enter This Product
                If CheckFreeProduct() = True Then
                    If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                        ' The split runs again here so that columns 2 and 3 are refilled before
                        ' the lookups that read them.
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
            If cl = 0 Then
                dtInward.Rows = dtInward.Rows + 1
            End If
            If cl = 7 Then
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Cell(rw + 1, 0).SetFocus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sums Qty in Im_CurrentStock for the sold party, the product and the batch in column 3. A
    ''' result of zero or less shows a message, disables the grid, returns focus to column 1 and
    ''' returns False. Otherwise it recomputes the free quantity through GetOfferQty, re-enables the
    ''' grid and returns True.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dtCurrentStock As New DataTable
        Dim rs As Boolean
        Dim strQry As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        strQry = "Select Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & SqlText(ProductCode) & "' and BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' Group By ProdId,BatchCode"
        CurrentStock = MyWs.GetData(strQry, DsnName, UserName, Passw)

        If CurrentStock < 0 Or CurrentStock = 0 Then
            MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
            GridDisable(2, 14, 8, dtInward)
            rs = False
            dtInward.Cell(rw, 1).SetFocus()
        Else
            rs = True
            GetOfferQty()
            GridEnable(2, 15, dtInward)

        End If
        Return rs

    End Function

    ''' <summary>
    ''' Scales the billed quantity by the registered ratio. For example, BillQty 6, ParentProdQty 2
    ''' and SubProdQty 1 give OfferQty 3. If that exceeds CurrentStock, as left by the last
    ''' CheckStock, column 5 is not written and focus goes back to column 1. If no registration row
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub GetOfferQty()
        Dim ds As New DataSet
        Dim strSQLQuery As String
        Dim da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        strSQLQuery = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & ProdId & "' and SubprodId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'"

        MyWs.RetrData(ds, "ChildProductRegistration", strSQLQuery, DsnName, UserName, Passw)

        If ds.Tables("ChildProductRegistration").Rows.Count > 0 Then
            ParentProdQty = ds.Tables("ChildProductRegistration").Rows(0).Item("ParentProdQty")
            SubProdQty = ds.Tables("ChildProductRegistration").Rows(0).Item("SubProdQty")

            SubProductCode = dtInward.Cell(rw, 1).Text
            OfferQty = BillQty / ParentProdQty * SubProdQty
            If OfferQty > CurrentStock Then
                MsgBox("Stock Not Available", MsgBoxStyle.OKOnly)
                Me.dtInward.Focus()
                dtInward.Cell(rw, 1).SetFocus()
                Exit Sub
            Else
                dtInward.Cell(rw, 5).Text = OfferQty

            End If
        End If
    End Sub
    ''' <summary>
    ''' Locals Discount and PartyDiscount hide the fields of the same name, so the discount worked
    ''' out here stays inside this method. The stock check comes first; on failure focus returns to
    ''' column 0, but the group-1 halving at the end still runs.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim Discount, PartyDiscount As Double
        Dim dt As New DataTable
        Dim dtgrpt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim StrPartyDis As String
        Dim strSQLQuery As String

        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            strSQLQuery = "Select * from ChildProductRegistration where SubProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' "
            MyWs.RetrData(ds, "ChildProductRegistration", strSQLQuery, DsnName, UserName, Passw)
            ' Rows(0) relies on CheckFreeProduct having already found a registration row for this
            ' sub-product.
            ProductOfferId = ds.Tables("ChildProductRegistration").Rows(0).Item("ProductOfferId")
            TaxApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("TaxApplied")
            BvApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("BvApplied")
            OfferCardIssue = ds.Tables("ChildProductRegistration").Rows(0).Item("IsCardIssue")
            DiscountApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("IsDiscount")
            If TaxApplied = "Y" Then
                LoadTax()
            End If

            ' The product and batch come from the split parts, not from the grid cells. Only the
            ' first returned row is used.
            strSQLQuery = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                  " and a.ProdId='" & SqlText(SecondryValue(1)) & "' and b.BatchNo='" & SqlText(SecondryValue(0)) & "' " & _
                  " "

            MyWs.RetrData(ds, "M_ProductMaster", strSQLQuery, DsnName, UserName, Passw)

            If ds.Tables("M_ProductMaster").Rows.Count = 0 Then

                MsgBox("Please Create Batch First", MsgBoxStyle.OKOnly)
                GetProductName = False
                Exit Function
            Else
                GetProductName = True
                BatchNo = ds.Tables("M_ProductMaster").Rows(0).Item("BatchNo")
                dtInward.Cell(rw, 4).Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                CardIssue = ds.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                Mrp = ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
                Dp = ds.Tables("M_ProductMaster").Rows(0).Item("DP")
                '**************For BV Calculation*****************************
                If BvApplied = "Y" Then
                    Bv = ds.Tables("M_ProductMaster").Rows(0).Item("BV")
                Else
                    Bv = 0
                End If
                '************For Kit Bv Calculation*******************
                If OfferCardIssue = "Y" Then
                    KitBv = ds.Tables("M_ProductMaster").Rows(0).Item("BV")
                Else
                    KitBv = 0
                End If
                ' Locks code, batch and name so a resolved row cannot be edited into a different
                ' product.
                With Me.dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True

                End With
                ' Takes the party commission off and then backs the tax out. For example,
                ' DistPrice 100, Commission 10 and OfferTax 5 give 100 − 10 = 90, then 90 / 105 ×
                ' 100 = 85.71.
                If DiscountApplied = "Y" Then
                    StrPartyDis = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                    MyWs.RetrData(ds, "M_PartyDiscount", StrPartyDis, DsnName, UserName, Passw)
                    PartyDiscount = ds.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    Discount = DistPrice * PartyDiscount / 100
                    DistPrice = DistPrice - Discount
                    DistPrice = (DistPrice / (100 + OfferTax)) * 100
                End If

                cmdSave.Focus()

            End If
        Else
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If
        ' Group 1 halves the price after any discount, so 85.71 becomes 42.86.
        If OfferGroupId = 1 Then
            Discount = DistPrice / 2
            DistPrice = DistPrice - Discount

        End If
    End Function
    ''' <summary>
    ''' Handles a code typed without a batch. ProductOfferId 2 reads the product master alone, while
    ''' 1 also joins the batch master so a batch number can be taken from the first row. It returns
    ''' False, after a message, when no product row comes back.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim dt As New DataTable
        Dim dtgrpt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim StrPartyDis As String
        Dim strSQLQuery As String
        strSQLQuery = "Select * from ChildProductRegistration where SubProdId='" & SqlText(dtInward.Cell(rw, 1).Text) & "'"
        MyWs.RetrData(ds, "ChildProductRegistration", strSQLQuery, DsnName, UserName, Passw)
        ProductOfferId = ds.Tables("ChildProductRegistration").Rows(0).Item("ProductOfferId")
        TaxApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("TaxApplied")
        BvApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("BvApplied")
        OfferCardIssue = ds.Tables("ChildProductRegistration").Rows(0).Item("isCardIssue")
        DiscountApplied = ds.Tables("ChildProductRegistration").Rows(0).Item("IsDiscount")
        If ProductOfferId = 2 Then
            strSQLQuery = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Bv,a.IsCardIssue from M_ProductMaster as a where a.ProdId='" & SqlText(dtInward.Cell(rw, 1).Text) & "' "
        ElseIf ProductOfferId = 1 Then
            strSQLQuery = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                        " and a.ProdId='" & SqlText(dtInward.Cell(rw, 1).Text) & "' "
        End If
        MyWs.RetrData(ds, "M_ProductMaster", strSQLQuery, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count = 0 Then
            MsgBox("Please Create Batch First", MsgBoxStyle.OKOnly)
            GetProductNameWithout = False
            Exit Function
        Else
            GetProductNameWithout = True
        End If
        ' Tax is loaded before prices are read, so OfferTax is ready for the discount step.
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            If TaxApplied = "Y" Then
                LoadTax()
            End If
            Mrp = ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
            Bv = ds.Tables("M_ProductMaster").Rows(0).Item("Bv")
            ' The starting price is the product's DP; the later steps adjust DistPrice from this
            ' value.
            DistPrice = ds.Tables("M_ProductMaster").Rows(0).Item("DP")

            '**************For BV Calculation*****************************
            If BvApplied = "Y" Then
                Bv = ds.Tables("M_ProductMaster").Rows(0).Item("Bv")
            Else
                Bv = 0
            End If
            '************For Kit Bv Calculation*******************
            If OfferCardIssue = "Y" Then
                KitBv = ds.Tables("M_ProductMaster").Rows(0).Item("Bv")
            Else
                KitBv = 0
            End If
            ' Builds the "batch/product" form from the first batch row, then splits it to fill
            ' columns 2 and 3. With batch "B7" and product "P100", column 1 becomes "B7/P100",
            ' column 2 becomes "P100" and column 3 becomes "B7". Only after that does CheckStock
            ' see a batch in column 3.
            If ProductOfferId = 1 Then
                dtInward.Cell(rw, 1).Text = ds.Tables("M_ProductMaster").Rows(0).Item("BatchNo") & "/" & dtInward.Cell(rw, 1).Text
                Split(dtInward.Cell(rw, 1).Text)
                ' When stock is found, the row is filled and locked through the DP column, and
                ' focus moves to the next row's first column.
                If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
                    GetOfferQty()
                    dtInward.Cell(rw, 3).Text = ds.Tables("M_ProductMaster").Rows(0).Item("BatchNo")

                    dtInward.Cell(rw, 4).Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                    dtInward.Cell(rw, 2).Locked = True
                    dtInward.Cell(rw, 3).Locked = True
                    dtInward.Cell(rw, 4).Locked = True
                    dtInward.Cell(rw, 5).Locked = True
                    dtInward.Cell(rw, 6).Locked = True
                    dtInward.Cell(rw, 7).Locked = True

                    dtInward.Focus()
                    dtInward.Cell(rw + 1, 0).SetFocus()
                Else
                    ' "B001/" is five characters, so Mid from position 6 returns whatever followed
                    ' it. For "B7/P100", column 1 becomes "B001/B7/P100" and column 2 becomes
                    ' "B7/P100".
                    dtInward.Cell(rw, 1).Text = "B001" & "/" & dtInward.Cell(rw, 1).Text
                    dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 6)
                    dtInward.Cell(rw, 3).Text = "B1001"

                End If

            End If
        Else

            If CheckStock(dtInward.Cell(rw, 2).Text) = True Then

                dtInward.Cell(rw, 4).Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                With Me.dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True
                    .Cell(rw, 5).Locked = True

                End With
                If DiscountApplied = "Y" Then
                    StrPartyDis = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & OfferGroupId & "'"
                    MyWs.RetrData(ds, "M_PartyDiscount", StrPartyDis, DsnName, UserName, Passw)
                    PartyDiscount = ds.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    Discount = DistPrice * PartyDiscount / 100
                    DistPrice = DistPrice - Discount
                    DistPrice = (DistPrice / (100 + OfferTax)) * 100
                End If
            Else
                dtInward.Focus()
                dtInward.Cell(rw + 1, 0).SetFocus()
            End If

            Me.dtInward.Focus()
            dtInward.Cell(rw + 1, 0).SetFocus()

        End If
        ' Same group-1 halving as in GetProductName, applied after any discount.
        If OfferGroupId = 1 Then
            Discount = DistPrice / 2
            DistPrice = DistPrice - Discount

        End If

        ' The ".00" format always gives two decimals with no forced leading zero, so 42.857 shows
        ' as "42.86" and 0.5 as ".50".
        dtInward.Cell(rw, 6).Text = Format(Mrp, ".00")
        dtInward.Cell(rw, 7).Text = Format(DistPrice, ".00")

    End Function
    ''' <summary>
    ''' Checks that SubProdId is registered as a free item under the parent ProdId. On failure it
    ''' names both the typed text and the parent in the message.
    ''' </summary>
    Private Function CheckFreeProduct() As Boolean
        Dim da As SqlClient.SqlDataAdapter
        Dim strQuery As String
        da = New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim ds As New DataSet
        strQuery = "Select * from ChildProductRegistration where ParentProdId='" & ProdId & "' and SubProdId='" & SqlText(SubProdId) & "' "
        MyWs.RetrData(ds, "ChildProductRegistration", strQuery, DsnName, UserName, Passw)
        If ds.Tables("ChildProductRegistration").Rows.Count > 0 Then
            Return True
        Else
            MsgBox("Item " & dtInward.Cell(rw, 1).Text & " Not Free with Item " & ProdId & "")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Works from tables already held in GroupDs instead of querying. StrStateCode ends as the
    ''' state of the last party row matching SoldCode, and stays 0 if none matches.
    ''' </summary>
    Private Sub LoadTax()
        Dim dt As New DataTable
        Dim dtgrpt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim strQuery As String
        Dim strTaxproduct As String
        Dim ds As New DataSet
        Dim dtParty As New DataTable
        Dim dtTax As New DataTable
        Dim StrStateCode As Integer
        Dim i As Integer

        dtParty = GroupDs.Tables("M_LedgerMaster").Clone

        Dim PartyRow As DataRow
        For Each PartyRow In GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & SoldCode & "'")
            dtParty.ImportRow(PartyRow)
            StrStateCode = PartyRow("StateCode")
        Next
        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
            ' For group 1 the rate starts at 0, but a matching tax row below still replaces it.
            If OfferGroupId = 1 Then
                OfferTax = 0
            End If
            ' A party in another state takes the CST rate, or the WithCForm rate when the billing
            ' form's C-form option is checked. The same state takes VatTax. If several rows match,
            ' the last one wins.
            If Not StrStateCode = SoldStateCode Then
                Try

                    dtTax = GroupDs.Tables("M_TaxMaster").Clone
                    Dim row As DataRow
                    ' If no row matches, OfferTax keeps its previous value, and that value is what
                    ' goes into column 8.
                    For Each row In GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SqlText(dtInward.Cell(rw, 2).Text) & "' and StateCode='" & SoldStateCode & "'")
                        If ObjBilling.rbWithCForm.Checked = True Then
                            OfferTax = row("WithCForm")
                        Else
                            OfferTax = row("CstTax")
                        End If

                    Next
                    dtInward.Cell(rw, 8).Text = OfferTax

                Catch ex As Exception
                    MsgBox("Cst Tax Not Available", MsgBoxStyle.Information, "Billing")
                End Try
            ElseIf StrStateCode = SoldStateCode Then
                Try

                    dtTax = GroupDs.Tables("M_TaxMaster").Clone

                    Dim rr As DataRow
                    For Each rr In GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SqlText(dtInward.Cell(rw, 2).Text) & "'and StateCode='" & SoldStateCode & "'")
                        OfferTax = rr("VatTax")

                    Next
                    dtInward.Cell(rw, 8).Text = OfferTax
                Catch ex As Exception
                    MsgBox("Vat Tax Not Available", MsgBoxStyle.Information, "Billing")
                End Try
            Else
                MsgBox("Product Tax Not Registered", MsgBoxStyle.OKOnly)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies offer rows 2 through the second-to-last into the challan grid. Writing starts at the
    ''' challan's current last row, and the grid grows by one row before each copy. The columns are
    ''' remapped: MRP 6→5, DP 7→6, Qty 5→7. Column 12 is marked "S", and copied rows are shown red
    ''' on white.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' For example, with a challan of 5 rows and this grid at 4, the single pass writes row 4,
        ' the challan grows to 6 rows and BillRw becomes 5.
        Dim ChallanRw As Integer = ObjChallan.dtInward.Rows - 1
        For i = 2 To dtInward.Rows - 2

            ObjChallan.dtInward.Rows = ObjChallan.dtInward.Rows + 1
            BillRw = ObjChallan.dtInward.Rows - 1

            BillCl = 1
            ObjChallan.dtInward.Cell(ChallanRw, 2).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 3).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 4).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 5).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 6).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 7).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 9).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 10).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 11).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 12).Locked = True
            ObjChallan.dtInward.Cell(ChallanRw, 1).Text = dtInward.Cell(i, 1).Text
            ObjChallan.dtInward.Cell(ChallanRw, 2).Text = dtInward.Cell(i, 2).Text
            ObjChallan.dtInward.Cell(ChallanRw, 3).Text = dtInward.Cell(i, 3).Text
            ObjChallan.dtInward.Cell(ChallanRw, 4).Text = dtInward.Cell(i, 4).Text
            ObjChallan.dtInward.Cell(ChallanRw, 5).Text = dtInward.Cell(i, 6).Text
            ObjChallan.dtInward.Cell(ChallanRw, 6).Text = dtInward.Cell(i, 7).Text
            ObjChallan.dtInward.Cell(ChallanRw, 7).Text = dtInward.Cell(i, 5).Text
            ObjChallan.dtInward.Cell(ChallanRw, 12).Text = "S"
            For k = 1 To ObjChallan.dtInward.Cols - 1
                ObjChallan.dtInward.Cell(ChallanRw, k).BackColor = Color.Red
                ObjChallan.dtInward.Cell(ChallanRw, k).ForeColor = Color.White
            Next
            ChallanRw = ChallanRw + 1
        Next
        ' Totals are recalculated on the challan before it is shown, then this form is cleared and
        ' the shared offer form instance is closed.
        ObjChallan.CalculateAmount()
        Display()
        ObjChallan.Show()
        Clear()
        ObjChallanOffer.Close()
        ObjChallan.dtInward.Focus()
        ObjChallan.dtInward.Focus()

        ObjChallan.dtInward.Cell(BillRw + 2, 1).SetFocus()
    End Sub
    ''' <summary>
    ''' Blanks columns 1 onward of row rw, the row last selected; the outer loop repeats that once
    ''' for each grid row.
    ''' </summary>
    Private Sub Clear()
        Dim i, j As Integer
        For i = 0 To dtInward.Rows - 1
            For j = 1 To dtInward.Cols - 1
                dtInward.Cell(rw, j).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Resets this form's running totals and BV fields, sums column 11 from row 1 onward into Tot,
    ''' then asks the challan form to refresh its own display.
    ''' </summary>
    Public Sub Display()
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        Dim k As Integer
        For k = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(k, 11).DoubleValue
        Next
        ObjChallan.Display()
    End Sub
    ''' <summary>
    ''' Multiplies columns 6 and 7 of the billing grid at row rw, for example 2 × 50 = 100, and
    ''' writes the result to both column 9 and column 11 of the challan grid at the same row.
    ''' </summary>
    Private Sub CalculateAmount()
        Dim Amt, TaxAmt As Double

        Amt = ObjBilling.dtInward.Cell(rw, 6).DoubleValue * ObjBilling.dtInward.Cell(rw, 7).DoubleValue

        ObjChallan.dtInward.Cell(rw, 9).Text = Amt
        Dim TotAmount As Double
        Dim TotRowAmount As Double
        TotRowAmount = Amt
        ObjChallan.dtInward.Cell(rw, 11).Text = TotRowAmount

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts only while pnlControls is visible. Enter is swallowed here, and Escape closes the form
    ''' after the user confirms.
    ''' </summary>
    Private Sub frmOffer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    Try
                        Me.Close()

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists every sub-product registered for OfferProdId. M_ProductMaster is joined twice, once as
    ''' a for the parent and once as c for the sub-product's name. The grid gets one row per result
    ''' plus the header, so no results leave only the header.
    ''' </summary>
    Private Sub LoadOffer()
        Dim i As Integer
        Dim QueryStr As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        QueryStr = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & OfferProdId & "'"
        MyWs.RetrData(ds, "M_ProductMaster", QueryStr, DsnName, UserName, Passw)

        dtOfferInfo.Rows = ds.Tables("M_ProductMaster").Rows.Count + 1
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            For i = 1 To ObjChallanOffer.dtOfferInfo.Rows - 1
                ' The loop bound comes from the shared ObjChallanOffer grid, which has the same
                ' row count when this form is that instance. Column 1 shows
                ' "SubProdId-ProductName".
                dtOfferInfo.Cell(i, 1).Text = ds.Tables("M_ProductMaster").Rows(i - 1).Item("SubProdId") & "-" & ds.Tables("M_ProductMaster").Rows(i - 1).Item("Product Name")
                dtOfferInfo.Cell(i, 2).Text = ds.Tables("M_ProductMaster").Rows(i - 1).Item("Batch No")
                ' Mid from position 14 drops the first 13 characters of Scheme.
                dtOfferInfo.Cell(i, 3).Text = Mid(ds.Tables("M_ProductMaster").Rows(i - 1).Item("Scheme"), 14)

            Next
        End If
        ' Makes the offer list read-only once it is filled.
        GridDisable(2, 4, 8, dtOfferInfo)

    End Sub

    ''' <summary>
    ''' Looks up the column 1 text as a barcode; the result lands in a dataset table named
    ''' "M_BatchMaster". On a match, columns 1 to 3 are overwritten with the product id, batch
    ''' number and barcode. With no match it returns False and leaves the grid unchanged.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim ds As New DataSet
        Dim QueryStr As String

        QueryStr = "Select * from M_BarCodeMaster where BarCode='" & SqlText(dtInward.Cell(rw, 1).Text) & "'"
        MyWs.RetrData(ds, "M_BatchMaster", QueryStr, DsnName, UserName, Passw)

        If ds.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = ds.Tables("M_BatchMaster").Rows(0).Item("ProdId")
            dtInward.Cell(rw, 2).Text = ds.Tables("M_BatchMaster").Rows(0).Item("BatchNo")
            dtInward.Cell(rw, 3).Text = ds.Tables("M_BatchMaster").Rows(0).Item("BarCode")

        Else
            GetBarCode = False

        End If
    End Function

End Class
