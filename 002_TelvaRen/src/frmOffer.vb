' Lets the user pick free products offered with a parent product, price them, and push the ticked
' rows into the grid of whichever billing form opened it. On load the offer list for OfferProdId
' fills dtOfferInfo, and each offered product code is seeded into column 2 of dtInward. Ticking
' column 1 or pressing Enter there fills the batch combo. Enter on later columns checks the
' product is registered as free, then runs the stock, quantity, tax and price routines, which pass
' values through class fields such as CurrentStock, ProdTax and DistPrice. Save copies ticked rows
' into the grid chosen by OfferFlagForm, recalculates that form and closes this one.
Imports System.Data.SqlClient
Imports FlexCell
Public Class frmOffer
    ''' <summary>
    ''' Row and column of the active dtInward cell, kept current by dtInward_RowColChange. Most
    ''' routines below read and write row rw rather than asking the grid for its active cell.
    ''' </summary>
    Dim rw As Integer
    Dim cl As Integer
    ''' <summary>
    ''' Row and column of the active dtOfferInfo cell, written only by dtOfferInfo_RowColChange.
    ''' </summary>
    Dim Orw As Integer
    Dim Ocl As Integer
    ''' <summary>
    ''' Pieces of a "batch/product" entry after Split: index 0 is the batch number and index 1 is
    ''' the product code. GetProductName reads it, so Split must run first.
    ''' </summary>
    Dim SecondryValue() As String
    ''' <summary>
    ''' Read from ChildProductRegistration. In GetProductNameWithout, value 1 selects the
    ''' product-batch-category query and the full pricing path; other values take the fixed-batch
    ''' path.
    ''' </summary>
    Dim ProductOfferId As Integer
    ''' <summary>
    ''' "Y"/other flags read from the offer registration row; they decide whether tax is loaded and
    ''' whether the CV value is kept or zeroed.
    ''' </summary>
    Dim TaxApplied As String
    Dim BvApplied As String
    ''' <summary>
    ''' Commission percentage from M_PartyDiscount. GetProductName declares a local of the same
    ''' name, so only GetProductNameWithout updates this field.
    ''' </summary>
    Dim PartyDiscount As Double
    Dim Discount As Double
    Dim Mrp As Double
    Dim Dp As Double
    Dim Bv As Double
    Dim KitBv As Double
    ''' <summary>
    ''' Code of the free product being processed, set from column 2 on Enter or click. It is the key
    ''' for the registration and tax queries.
    ''' </summary>
    Dim SubProdId As String
    ''' <summary>
    ''' Price derived from DP through commission, extra discount and tax removal.
    ''' GetProductNameWithout writes it to column 7.
    ''' </summary>
    Dim DistPrice As Double
    Dim CardIssue As String
    ''' <summary>
    ''' Declared as Char, so assigning the database string keeps only its first character;
    ''' comparisons with "Y" rely on that.
    ''' </summary>
    Dim OfferCardIssue As Char
    Dim Tot As Double
    Dim IsDiscount As String
    Dim TotTax As Double
    Dim PurchaseQty As Integer
    Dim SaleQty As Integer
    ''' <summary>
    ''' Stock total set by CheckStock and read by GetOfferQty, so CheckStock must run before
    ''' GetOfferQty for the same row.
    ''' </summary>
    Dim CurrentStock As Integer
    Dim TType As String
    Dim AValue As Double
    Dim AValueAmt As Double
    ''' <summary>
    ''' Fixed amount subtracted from the discounted price. It is only refreshed when
    ''' GetExtraDiscount finds a row.
    ''' </summary>
    Dim ExtraDiscount As Double
    Dim PProdId As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Order matters: the grid layout must exist before LoadOffer writes rows, and BackImage reads
    ''' the ctr slots that CtrImg fills. Save stays disabled until a row is ticked in
    ''' dtInward_Click.
    ''' </summary>
    Private Sub frmOffer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridProperty()
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadOffer()
        cmdSave.Enabled = False
    End Sub
    ''' <summary>
    ''' dtInward has columns 0..10 with headers in row 0. Column 1 is the select checkbox, 3 the
    ''' batch combo fed by FillBatch, 5 quantity, 6 MRP, 7 price, 8 tax rate, 9 tax type and 10 C.V.
    ''' It starts with the header plus two rows.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 11
        dtInward.Rows = 3
        dtInward.Cell(0, 1).Text = "Select"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "Qty"
        dtInward.Cell(0, 6).Text = "MRP"
        dtInward.Cell(0, 7).Text = "DP"
        dtInward.Cell(0, 8).Text = "Tax"
        dtInward.Cell(0, 9).Text = "Tax Type"
        dtInward.Cell(0, 10).Text = "C.V."
        dtInward.Column(5).Width = 90
        dtInward.Column(1).CellType = Grid.CellTypeEnum.CheckBox
        dtInward.Column(3).CellType = Grid.CellTypeEnum.ComboBox


        ' dtOfferInfo shows "code-name", batch and offer text. Column 4 holds the bare product
        ' code that LoadOffer copies into dtInward.
        dtOfferInfo.Cell(0, 1).Text = "Available Free Products"
        dtOfferInfo.Column(1).Width = 200
        dtOfferInfo.Cell(0, 2).Text = "Batch No"
        dtOfferInfo.Column(3).Width = 130
        dtOfferInfo.Cell(0, 3).Text = "Offer"
        dtOfferInfo.Cell(0, 4).Text = "ProdId"
    End Sub

    ''' <summary>
    ''' Fills slots 1 and 3 of the shared ctr array; BackImage also reads slot 2, which is not set
    ''' here.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Offer Product"
        ctr(1) = pnlControls
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the image file once per control slot. Image.FromFile throws if the path is missing,
    ''' and nothing here catches it.
    ''' </summary>
    Public Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function
    ''' <summary>
    ''' Splits a "batch/product" entry at "/". For example, "B7/P100" gives SecondryValue
    ''' {"B7","P100"}, so column 2 gets "P100" and column 3 gets "B7". An empty value only shows a
    ''' message and leaves the cells untouched.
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
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    ''' <summary>
    ''' Enter (key code 13) drives the row workflow. On column 1 it resolves the product code and
    ''' opens the batch list. On other columns it first checks that the product is registered as
    ''' free with the parent; on column 3 it prices the row through GetProductName for
    ''' "batch/product" entries, or GetProductNameWithout otherwise.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = 13 Then
            If cl = 1 Then
                ' InStr returns the position of "/", so any nonzero position counts as True.
                If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    Split(dtInward.Cell(rw, 1).Text)
                    SubProdId = dtInward.Cell(rw, 2).Text
                Else
                    SubProdId = dtInward.Cell(rw, 2).Text
                End If
                FillBatch()
                ' F4 is sent so the batch combo that FillBatch just loaded drops open.
                SendKeys.Send("{F4}")
            Else
                If CheckFreeProduct() Then
                    If cl = 3 Then
                        If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                            Split(dtInward.Cell(rw, 1).Text)
                            GetOfferQty()
                            GetProductName()
                        Else
                            GetProductNameWithout()
                        End If
                    End If

                Else
                    ' Leaving here also skips the column 7 row-append below.
                    Exit Sub
                End If
            End If
            ' Enter on the price column appends a row and moves focus to column 0 of the next row.
            If cl = 7 Then
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Cell(rw + 1, 0).SetFocus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums stock for the product, the batch in column 3 of row rw, and SoldCode, and stores the
    ''' sum in CurrentStock. It returns True only when a row exists and the sum is above zero. A
    ''' fill error is shown and then falls through with an empty table to the "Stock Not Available"
    ''' branch.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim str As String
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        str = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode=@FCode and ProdId=@ProdId and BatchCode=@BatchCode Group By ProdId,BatchCode"
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@FCode", SoldCode)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", ProductCode)
        da.SelectCommand.Parameters.AddWithValue("@BatchCode", dtInward.Cell(rw, 3).Text)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If dt.Rows.Count > 0 Then
            ' CurrentStock is an Integer, so the summed quantity is converted on assignment.
            CurrentStock = dt.Rows(0)("CurrentStock")
            If CurrentStock <= 0 Then
                MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                CheckStock = False
                ' Zero or negative stock clears the row's cells up to column 15 and sends the user
                ' back to column 1.
                GridClearRow(rw, rw, 15, dtInward)
                dtInward.Cell(rw, 1).SetFocus()
            Else
                CheckStock = True
                ' With stock available, cells from column 2 on are re-enabled and focus goes to
                ' the price column.
                GridEnable(2, 15, dtInward)
                dtInward.Cell(rw, 7).SetFocus()
            End If
        Else
            ' No stock row at all blanks only the code columns 1 and 2.
            CheckStock = False
            MsgBox("Stock Not Available")
            dtInward.Cell(rw, 1).Text = ""
            dtInward.Cell(rw, 2).Text = ""
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If
    End Function

    ''' <summary>
    ''' Prices a row entered as "batch/product". It runs the stock check, reads the offer
    ''' registration for the code, loads tax, looks up the product and batch from SecondryValue,
    ''' sets MRP, DP and CV fields, locks columns 2–4, and applies the party commission. It returns
    ''' True once the product/batch row is found, and False otherwise or when stock fails.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim str As String

        If CheckStock(dtInward.Cell(rw, 2).Text) Then

            str = "Select * from ChildProductRegistration Where SubProdId=@SubProdId"
            da = New SqlDataAdapter(str, cnn)
            da.SelectCommand.Parameters.AddWithValue("@SubProdId", dtInward.Cell(rw, 2).Text)
            dt = New DataTable
            Try
                da.Fill(dt)
            Catch ex As Exception
            End Try

            ' Only the first registration row is used.
            ProductOfferId = dt.Rows(0)("ProductOfferId")
            TaxApplied = dt.Rows(0)("TaxApplied")
            BvApplied = dt.Rows(0)("BvApplied")
            OfferCardIssue = dt.Rows(0)("isCardIssue")



            ' LoadTax writes the state-dependent rate into column 8.
            If TaxApplied = "Y" Then
                LoadTax()
            End If

            str = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                    " and a.ProdId=@ProdId and b.BatchNo=@BatchNo  "
            da = New SqlDataAdapter(str, cnn)
            ' These values come from the Split call made just before this routine in
            ' dtInward_KeyDown.
            da.SelectCommand.Parameters.AddWithValue("@ProdId", SecondryValue(1))
            da.SelectCommand.Parameters.AddWithValue("@BatchNo", SecondryValue(0))
            Try
                dt = New DataTable
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            If dt.Rows.Count = 0 Then
                MsgBox("Please Create Batch First")
                GetProductName = False
                Exit Function
            Else
                GetProductName = True
            End If

            If dt.Rows.Count > 0 Then
                dtInward.Cell(rw, 4).Text = dt.Rows(0)("ProductName")
                CardIssue = dt.Rows(0)("IsCardIssue")
                ' Without tax, MRP, DP and CV are zeroed. CV is then set again by the BvApplied
                ' check that follows.
                If TaxApplied = "Y" Then
                    Mrp = dt.Rows(0)("MRP")
                    Dp = dt.Rows(0)("DP")
                Else
                    Mrp = 0
                    Dp = 0
                    Bv = 0
                End If
                If BvApplied = "Y" Then
                    Bv = dt.Rows(0)("BV")
                Else
                    Bv = 0
                End If
                If OfferCardIssue = "Y" Then
                    KitBv = dt.Rows(0)("BV")
                Else
                    KitBv = 0
                End If
            End If
            ' Code, batch and name are locked so a priced row cannot be re-keyed.
            dtInward.Cell(rw, 2).Locked = True
            dtInward.Cell(rw, 3).Locked = True
            dtInward.Cell(rw, 4).Locked = True

            Dim StrGr As String
            Dim AddDisc As Double
            Dim PartyDiscount As Double

            Dim DaPartyDis As SqlDataAdapter
            Dim DtPartyDis As New DataTable

            StrGr = "Select GroupId,Commission from M_PartyDiscount where GroupId=@GroupId"
            DaPartyDis = New SqlDataAdapter(StrGr, cnn)
            DaPartyDis.SelectCommand.Parameters.AddWithValue("@GroupId", CStr(OfferGroupId))
            ' No Try here, so a missing commission row for OfferGroupId makes the Rows(0) read
            ' throw.
            DaPartyDis.Fill(DtPartyDis)
            PartyDiscount = DtPartyDis.Rows(0)("Commission")

            ' Group 1 takes half off: a DistPrice of 200 becomes 100. Other groups take the
            ' commission and then remove tax. For example, 200 at 10% gives 180, and with ProdTax
            ' 5 that becomes 180/105*100 = 171.43. The result is not written to the grid here.
            If OfferGroupId = 1 Then
                AddDisc = DistPrice / 2
                DistPrice = DistPrice - AddDisc
            Else
                AddDisc = DistPrice * PartyDiscount / 100
                DistPrice = DistPrice - AddDisc
                DistPrice = (DistPrice / (100 + ProdTax)) * 100
            End If
            cmdSave.Focus()
        Else
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If
    End Function

    ''' <summary>
    ''' Loads every batch of the product in column 2 of the active row into the column 3 combo,
    ''' using BatchNo for both display and value. When the product has no batches, the combo keeps
    ''' its old list and focus does not move.
    ''' </summary>
    Private Sub FillBatch()
        Dim str As String
        Dim ds As New DataSet
        Dim da As SqlDataAdapter

        str = "Select * from M_BatchMaster where ProdId=@ProdId"
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", dtInward.Cell(dtInward.ActiveCell.Row, 2).Text)
        da.Fill(ds, "Batch")
        If ds.Tables("Batch").Rows.Count > 0 Then
            dtInward.ComboBox(3).DataSource = ds.Tables("Batch")
            dtInward.ComboBox(3).DisplayMember = ("BatchNo")
            dtInward.ComboBox(3).ValueMember = ("BatchNo")
            dtInward.Focus()
            dtInward.Cell(rw, 3).SetFocus()
            SendKeys.Send("{F4}")
        End If
    End Sub

    ''' <summary>
    ''' Prices a row whose column 1 has no "/". It reads the offer registration for SubProdId under
    ''' the parent prodId, chooses a product query by ProductOfferId, sets tax, MRP, CV and the base
    ''' price, and then either prices and locks the row (ProductOfferId 1) or assigns the fixed
    ''' batch (other values). It returns False only when the product query finds nothing.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim str As String
        Dim OfferDp As Double
        Dim OType As String

        ' The SQL derives OfferDp as 0 for registrations whose Company is 'M', and as the
        ' registration's own DP for the others.
        str = "Select *,Case When Company='M' then 0 else DP end as OfferDp,Company as OType from ChildProductRegistration where SubProdId=@SubProdId and ParentProdId=@ProdId"
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@SubProdId", SubProdId)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", prodId)
        dt = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
        End Try

        ' Fill errors above are swallowed, so a missing registration makes this Rows(0) read
        ' throw.
        ProductOfferId = dt.Rows(0)("ProductOfferId")
        TaxApplied = dt.Rows(0)("TaxApplied")
        BvApplied = dt.Rows(0)("BvApplied")
        OfferCardIssue = dt.Rows(0)("isCardIssue")
        OfferDp = dt.Rows(0)("OfferDp")
        OType = dt.Rows(0)("OType")

        ' A ProductOfferId other than 1 or 2 leaves str holding the registration query, which runs
        ' again here with the extra @BatchNo parameter.
        If ProductOfferId = 2 Then
            str = "Select a.ProdId,a.ProductName,a.Mrp,a.DP,a.Cv,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a where a.ProdId=@SubProdId and b.BatchNo=@BatchNo "
        ElseIf ProductOfferId = 1 Then
            str = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Cv,a.IsCardIssue,c.CatId,a.IsDiscount from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId " & _
                   " and a.ProdId=@SubProdId and b.BatchNo=@BatchNo and a.CatId=c.CatId "
        End If
        da.Dispose()
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@SubProdId", SubProdId)
        ' The batch comes from column 3 of the grid's active row, which FillBatch's combo sets.
        da.SelectCommand.Parameters.AddWithValue("@BatchNo", dtInward.Cell(dtInward.ActiveCell.Row, 3).Text)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", prodId)
        Try
            dt = New DataTable
            dt.Clear()
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' An empty product result stops here with False, before any tax or price is set.
        If dt.Rows.Count = 0 Then
            MsgBox("Please Create Batch First")
            GetProductNameWithout = False
            Exit Function
        Else
            GetProductNameWithout = True
        End If

        If dt.Rows.Count > 0 Then
            ' Without tax, the rate is forced to 0 and labelled VAT, so the later tax removal
            ' leaves the price unchanged.
            If TaxApplied = "Y" Then
                LoadTax()
            Else
                ProdTax = 0
                dtInward.Cell(rw, 8).Text = 0
                dtInward.Cell(rw, 9).Text = "VAT"
            End If
            Mrp = dt.Rows(0)("Mrp")
            Bv = dt.Rows(0)("Cv")
            ' The base price is the master DP only when the SQL produced OfferDp 0 for an 'M'
            ' registration. For example, a Company 'M' row uses M_ProductMaster.DP, while another
            ' company's registration with DP 150 uses 150.
            If OfferDp = 0 And OType = "M" Then
                DistPrice = dt.Rows(0)("DP")
            Else
                DistPrice = OfferDp
            End If
            IsDiscount = dt.Rows(0)("IsDiscount")
            If BvApplied = "Y" Then
                Bv = dt.Rows(0)("CV")
            Else
                Bv = 0
            End If

            If OfferCardIssue = "Y" Then
                KitBv = dt.Rows(0)("CV")
            Else
                KitBv = 0
            End If

            ' For ProductOfferId 1, stock must pass before the quantity, name, locks and price are
            ' filled in; otherwise focus returns to column 0.
            If ProductOfferId = 1 Then
                If CheckStock(dtInward.Cell(rw, 2).Text) Then
                    GetOfferQty()
                    dtInward.Cell(rw, 4).Text = dt.Rows(0)("ProductName")
                    dtInward.Cell(rw, 2).Locked = True
                    dtInward.Cell(rw, 3).Locked = True
                    dtInward.Cell(rw, 4).Locked = True
                    dtInward.Cell(rw, 5).Locked = True
                    dtInward.Cell(rw, 6).Locked = True
                    dtInward.Cell(rw, 7).Locked = True


                    Dim StrGr As String

                    Dim DaPartyDis As SqlDataAdapter
                    Dim DtPartyDis As New DataTable

                    StrGr = "Select GroupId,Commission from M_PartyDiscount where GroupId=@GroupId"
                    DaPartyDis = New SqlDataAdapter(StrGr, cnn)
                    DaPartyDis.SelectCommand.Parameters.AddWithValue("@GroupId", CStr(OfferGroupId))
                    DaPartyDis.Fill(DtPartyDis)
                    PartyDiscount = DtPartyDis.Rows(0)("Commission")

                    ' Group 1: commission off, then tax removed when applied. For example, DP 300
                    ' with 20% commission gives 240; with ProdTax 12.5 that becomes 240/112.5*100
                    ' = 213.33. Other groups take the commission only when IsDiscount is "Y", then
                    ' subtract any fixed extra discount, then remove tax.
                    If OfferGroupId = 1 Then
                        Discount = DistPrice * PartyDiscount / 100
                        DistPrice = DistPrice - Discount
                        If TaxApplied = "Y" Then
                            DistPrice = (DistPrice / (100 + ProdTax)) * 100
                        Else
                            DistPrice = DistPrice
                        End If
                    Else
                        If IsDiscount = "Y" Then
                            Discount = DistPrice * PartyDiscount / 100
                            DistPrice = DistPrice - Discount
                            If GetExtraDiscount(dtInward.Cell(rw, 2).Text) Then
                                DistPrice = DistPrice - ExtraDiscount
                            End If
                        Else
                            DistPrice = DistPrice
                        End If
                        If TaxApplied = "Y" Then
                            DistPrice = (DistPrice / (100 + ProdTax)) * 100
                        Else
                            DistPrice = DistPrice
                        End If
                    End If
                    ' The ".00" format gives two decimals with no leading zero below 1, so 213.333
                    ' shows as "213.33" and 0.5 as ".50".
                    dtInward.Cell(rw, 6).Text = Format(Mrp, ".00")
                    dtInward.Cell(rw, 7).Text = Format(DistPrice, ".00")
                    dtInward.Cell(rw, 8).Text = Format(ProdTax, ".00")
                    dtInward.Cell(rw, 10).Text = Format(Bv, "")
                Else
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                End If

            Else
                ' Other offer types get a fixed batch. The text in column 1 is prefixed, so "P100"
                ' becomes "B001/P100", and Mid from position 6 recovers "P100" for column 2.
                ' Column 3 gets "B1001", which CheckStock then uses as the batch.
                dtInward.Cell(rw, 1).Text = "B001/" & dtInward.Cell(rw, 1).Text
                dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 6)
                dtInward.Cell(rw, 3).Text = "B1001"
                If CheckStock(dtInward.Cell(rw, 2).Text) Then
                    GetOfferQty()
                    dtInward.Cell(rw, 4).Text = dt.Rows(0)("ProductName")
                    dtInward.Cell(rw, 2).Locked = True
                    dtInward.Cell(rw, 3).Locked = True
                    dtInward.Cell(rw, 4).Locked = True
                    dtInward.Cell(rw, 5).Locked = True
                    cmdSave.Focus()
                    Dim StrGr As String

                    Dim DaPartyDis As SqlDataAdapter
                    Dim DtPartyDis As New DataTable

                    StrGr = "Select GroupId,Commission from M_PartyDiscount where GroupId=@GroupId"
                    DaPartyDis = New SqlDataAdapter(StrGr, cnn)
                    DaPartyDis.SelectCommand.Parameters.AddWithValue("@GroupId", CStr(OfferGroupId))
                    DaPartyDis.Fill(DtPartyDis)
                    PartyDiscount = DtPartyDis.Rows(0)("Commission")
                    ' Same group rule as in GetProductName, but the result is not written to the
                    ' grid on this path.
                    If OfferGroupId = 1 Then
                        Discount = DistPrice / 2
                        DistPrice = DistPrice - Discount
                    Else
                        Discount = DistPrice * PartyDiscount / 100
                        DistPrice = DistPrice - Discount
                        DistPrice = (DistPrice / (100 + ProdTax)) * 100
                    End If
                Else
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                End If
                ' Focus ends on column 0 even after the success branch moved it to cmdSave.
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
            End If
        End If
    End Function
    ''' <summary>
    ''' Looks up a fixed extra discount for OfferGroupId and the product. It returns True and sets
    ''' ExtraDiscount only when a row exists; otherwise ExtraDiscount keeps whatever value it had
    ''' before.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim ds As New DataSet
        Dim str As String
        Dim da As SqlDataAdapter
        str = "Select ExtraDiscount from M_ExtraDiscount where GroupId=@GroupId and ProdId=@ProdId"
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@GroupId", CStr(OfferGroupId))
        da.SelectCommand.Parameters.AddWithValue("@ProdId", ProdId)
        da.Fill(ds, "M_ExtraDiscount")
        If ds.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ExtraDiscount = ds.Tables("M_ExtraDiscount").Rows(0)("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function

    ''' <summary>
    ''' Scales the free quantity with the billed quantity: OfferQty = BillQty / ParentProdQty *
    ''' SubProdQty. For example, a bill of 6 with ratio 2:1 gives 3. The result is checked against
    ''' CurrentStock from the latest CheckStock and written to column 5 only if stock covers it.
    ''' </summary>
    Private Sub GetOfferQty()
        Dim str As String
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        str = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId=@ParentProdId and SubprodId=@SubProdId"
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ParentProdId", prodId)
        da.SelectCommand.Parameters.AddWithValue("@SubProdId", dtInward.Cell(rw, 2).Text)
        Try
            da.Fill(dt)
        Catch ex As Exception

        End Try
        ' Fill errors above are swallowed, so a missing registration row throws here.
        ParentProdQty = dt.Rows(0)("ParentProdQty")
        SubProdQty = dt.Rows(0)("SubProdQty")
        ' The free product code is also kept in SubProductCode.
        SubProductCode = dtInward.Cell(rw, 2).Text
        OfferQty = (BillQty / ParentProdQty) * SubProdQty
        If OfferQty > CurrentStock Then
            MsgBox("Stock Not Available")
            dtInward.Focus()

            dtInward.Cell(rw, 1).SetFocus()
        Else
            dtInward.Cell(rw, 5).Text = OfferQty
        End If
    End Sub

    ''' <summary>
    ''' Returns True when ChildProductRegistration pairs the parent prodId with SubProdId. Otherwise
    ''' it shows a message, refocuses column 0 and returns False. A fill error is swallowed and
    ''' treated the same as no pairing.
    ''' </summary>
    Private Function CheckFreeProduct() As Boolean
        Dim str As String
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable

        str = "Select * from ChildProductRegistration where ParentProdId=@ParentProdId and SubProdId=@SubProdId "
        da = New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ParentProdId", prodId)
        da.SelectCommand.Parameters.AddWithValue("@SubProdId", SubProdId)
        Try
            da.Fill(dt)
        Catch ex As Exception

        End Try
        If dt.Rows.Count > 0 Then
            Return True
        Else
            ' VB identifiers are case-insensitive, so ProdId here is the same prodId used in the
            ' query.
            MsgBox("Item" & UCase(dtInward.Cell(rw, 1).Text) & " Not Free with Item " & UCase(ProdId) & "")
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads from the cached GroupDs tables rather than the database. It takes the state of the
    ''' party ledger rows for SoldCode. When that state differs from SoldStateCode, it uses the CST
    ''' rate (the WithCForm column if the billing form's C-Form option is checked); otherwise it
    ''' uses VatTax. The rate is written to column 8 only, and ProdTax is not changed here.
    ''' </summary>
    Private Sub LoadTax()
        Dim StateTbl As System.Data.DataTable
        Dim StateTaxTbl As System.Data.DataTable
        Dim TaxTbl As System.Data.DataTable
        Dim ProdCodeTbl As System.Data.DataTable
        Dim ProdDetail As System.Data.DataTable
        Dim LedgerDetail As Data.DataTable
        Dim LedgerRows() As System.Data.DataRow
        Dim MyRow As System.Data.DataRow
        Dim RowsDet() As System.Data.DataRow
        Dim FoundRowsDet() As String
        Dim RowsDetSale() As System.Data.DataRow
        Dim FoundRowsDetSale() As String
        Dim m As Integer
        Dim RowDet As System.Data.DataRow
        Dim RowDetSale As System.Data.DataRow
        Dim ProdNew() As String
        Dim TaxAmt As Double
        Dim MyTax As Double
        Dim TaxType As String
        Dim CstTax As Double
        Dim TaxDs As New DataSet
        Dim StState() As String
        Dim StStateRow As DataRow
        Dim StDetail() As DataRow
        Dim OState As Integer
        Dim VatTax As Double
        Dim FoundRows() As System.Data.DataRow

        StateTaxTbl = New DataTable
        TaxTbl = New DataTable
        StateTbl = New DataTable
        ProdCodeTbl = New DataTable
        LedgerDetail = GroupDs.Tables("M_LedgerMaster").Clone
        FoundRows = GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & SoldCode & "'")

        For Each RowDet In FoundRows
            LedgerDetail.ImportRow(RowDet)
            ' With several matching ledger rows, the last one's state wins. With none, OState
            ' stays 0.
            OState = RowDet("StateCode")
        Next

        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then

            If OfferGroupId = 1 Then
                CstTax = 0
            End If

            If Not OState = SoldStateCode Then
                Try
                    StateTaxTbl = GroupDs.Tables("M_TaxMaster").Clone
                    StDetail = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & dtInward.Cell(rw, 2).Text & "' and StateCode='" & SoldStateCode & "'")

                    ' If several tax rows match, the last one's rate is the one written.
                    For Each StStateRow In StDetail
                        If ObjBilling.rbWithCForm.Checked = True Then
                            CstTax = StStateRow("WithCForm")
                        Else
                            CstTax = StStateRow("CstTax")
                        End If

                    Next
                    dtInward.Cell(rw, 8).Text = CstTax
                Catch ex As Exception
                    MsgBox("Cst Tax Not Available", MsgBoxStyle.Information, "Billing")
                End Try
            ElseIf OState = SoldStateCode Then
                Try
                    StateTaxTbl = GroupDs.Tables("M_TaxMaster").Clone
                    StDetail = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & dtInward.Cell(rw, 2).Text & "'and StateCode='" & SoldStateCode & "'")
                    For Each StStateRow In StDetail

                        CstTax = StStateRow("VatTax")
                    Next
                    dtInward.Cell(rw, 8).Text = CstTax
                Catch ex As Exception
                    MsgBox("Vat Tax Not Available", MsgBoxStyle.Information, "Billing")

                End Try
            Else
                MsgBox("Product Tax Not Registered")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the rate for SubProdId in SoldStateCode into ProdTax and the type label into column 9.
    ''' For type "S" only the share above AValue is taxed: AValue 40 with STax 12 gives
    ''' (100-40)*12/100 = 7.2. Other types use VatTax as it is. It returns False when no tax row
    ''' exists.
    ''' </summary>
    Private Function LoadMemTax() As Boolean
        Dim Ds As New DataSet
        Dim TaxType As String
        Dim Str As String
        Dim MyDs As New DataSet

        Dim da As SqlDataAdapter
        Str = "Select a.ProdCode,a.ProdName,a.VatTax,b.TaxType,a.STax,a.AValue from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and b.ProdId=@ProdId and a.StateCode=@StateCode "
        da = New SqlDataAdapter(Str, cnn)
        ' If(SubProdId, "") passes an empty string when SubProdId is Nothing.
        da.SelectCommand.Parameters.AddWithValue("@ProdId", If(SubProdId, ""))
        da.SelectCommand.Parameters.AddWithValue("@StateCode", CStr(SoldStateCode))
        da.Fill(MyDs, "M_TaxMaster")
        If MyDs.Tables("M_TaxMaster").Rows.Count > 0 Then
            TType = MyDs.Tables("M_TaxMaster").Rows(0)("TaxType")
            AValue = MyDs.Tables("M_TaxMaster").Rows(0)("AValue")
            If TType = "S" Then
                ProdTax = MyDs.Tables("M_TaxMaster").Rows(0)("STax")
                TaxType = "Service Tax"
                AValueAmt = 100 - AValue
                AValueAmt = AValueAmt * ProdTax / 100

                LoadMemTax = True
                dtInward.Cell(rw, 9).Text = TaxType
                ProdTax = AValueAmt
            Else
                ProdTax = MyDs.Tables("M_TaxMaster").Rows(0)("VatTax")
                TaxType = "VAT"
                LoadMemTax = True
                dtInward.Cell(rw, 9).Text = TaxType
            End If
        Else
            MsgBox("VAT Not Registered", MsgBoxStyle.Information, "Billing")
            LoadMemTax = False
        End If
    End Function

    ''' <summary>
    ''' Checks that each ticked row (checkbox text "1") has a quantity, then copies the ticked rows
    ''' into the grid of the form chosen by OfferFlagForm: 1 billing, 2 master billing, 3 general
    ''' bill, 4 challan. Copied rows are coloured red on white to mark them. Each branch then
    ''' recalculates the target form, refreshes totals, shows it, and clears and closes this form.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim j As Integer
        Dim y As Integer
        Dim c As Integer
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer
        Dim p As Integer
        Dim q As Integer
        Dim q1 As Integer

        Dim cx As Integer
        Dim R As Integer

        Dim Flag As Boolean
        ' Index of the last dtInward row.
        Dim MaxRow As Integer = dtInward.Rows - 1
        Dim DistPriceGrid As Double
        Dim Stk As Integer
        Dim AddQty As Integer


        ' The loop stops at Rows-2, so the last row is not checked.
        For q1 = 1 To dtInward.Rows - 2
            If dtInward.Cell(q1, 1).Text = "1" Then
                If dtInward.Cell(q1, 5).Text = "" Then
                    MsgBox("Please Select Qty")
                    dtInward.Focus()
                    dtInward.Cell(q1, 1).SetFocus()
                    Exit Sub
                End If
            End If
        Next

        ' A grid of three rows (MaxRow 2) has no product rows beyond the seeded ones, so Save
        ' refuses. Nothing else happens in that case.
        If MaxRow < 3 Then
            MsgBox("Please Enter Free Product", MsgBoxStyle.Critical)
            dtInward.Focus()
            dtInward.Cell(2, 1).SetFocus()
        Else
            If OfferFlagForm = 1 Then
                ' Writing starts at the target's old last row index. Each copy appends a row
                ' before writing to i. For example, with 5 rows, i is 4, Rows becomes 6, row 4 is
                ' filled and the next copy goes to row 5, so a blank row always remains at the
                ' end.
                i = ObjBilling.dtInward.Rows - 1
                For c = 1 To dtInward.Rows - 2
                    If dtInward.Cell(c, 1).Text = "1" Then
                        ObjBilling.dtInward.Rows = ObjBilling.dtInward.Rows + 1
                        BillRw = ObjBilling.dtInward.Rows - 1
                        BillCl = 1
                        ObjBilling.dtInward.Cell(i, 2).Locked = True
                        ObjBilling.dtInward.Cell(i, 3).Locked = True
                        ObjBilling.dtInward.Cell(i, 4).Locked = True
                        ObjBilling.dtInward.Cell(i, 5).Locked = True
                        ObjBilling.dtInward.Cell(i, 6).Locked = True
                        ObjBilling.dtInward.Cell(i, 7).Locked = True
                        ObjBilling.dtInward.Cell(i, 9).Locked = True
                        ObjBilling.dtInward.Cell(i, 10).Locked = True
                        ObjBilling.dtInward.Cell(i, 11).Locked = True
                        ObjBilling.dtInward.Cell(i, 12).Locked = True
                        ObjBilling.dtInward.Cell(i, 13).Locked = True
                        ObjBilling.dtInward.Cell(i, 14).Locked = True
                        ' Billing layout: 1 code, 2 batch, 3 the select flag, 4 name, 5 MRP, 6
                        ' price, 7 C.V., 8 quantity, 11 tax rate.
                        ObjBilling.dtInward.Cell(i, 1).Text = dtInward.Cell(c, 2).Text
                        ObjBilling.dtInward.Cell(i, 2).Text = dtInward.Cell(c, 3).Text
                        ObjBilling.dtInward.Cell(i, 3).Text = dtInward.Cell(c, 1).Text
                        ObjBilling.dtInward.Cell(i, 4).Text = dtInward.Cell(c, 4).Text
                        ObjBilling.dtInward.Cell(i, 5).Text = dtInward.Cell(c, 6).Text
                        ObjBilling.dtInward.Cell(i, 6).Text = dtInward.Cell(c, 7).Text
                        ObjBilling.dtInward.Cell(i, 7).Text = dtInward.Cell(c, 10).Text
                        ObjBilling.dtInward.Cell(i, 8).Text = dtInward.Cell(c, 5).Text
                        ObjBilling.dtInward.Cell(i, 11).Text = dtInward.Cell(c, 8).Text
                        ' "S" in column 16 marks the row as an offer line on the billing form.
                        ObjBilling.dtInward.Cell(i, 16).Text = "S"
                        For n = 1 To ObjBilling.dtInward.Cols - 1
                            ObjBilling.dtInward.Cell(i, n).BackColor = Color.Red
                            ObjBilling.dtInward.Cell(i, n).ForeColor = Color.White
                        Next
                        i = i + 1
                    End If
                Next
                ' The target recalculates before Display so its totals include the new rows. Focus
                ' is set after this form has closed.
                ObjBilling.CalculateAmount()
                Display()
                ObjBilling.Show()
                Clear()
                ObjOffer.Close()
                ObjBilling.dtInward.Focus()
                ObjBilling.dtInward.Cell(BillRw + 2, 1).SetFocus()
            ElseIf OfferFlagForm = 3 Then
                i = ObjGeneralBill.dtInward.Rows - 1
                For c = 1 To dtInward.Rows - 2
                    If dtInward.Cell(c, 1).Text = "1" Then
                        ObjGeneralBill.dtInward.Rows = ObjGeneralBill.dtInward.Rows + 1
                        BillRw = ObjGeneralBill.dtInward.Rows - 1
                        BillCl = 1
                        ObjGeneralBill.dtInward.Cell(i, 2).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 3).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 4).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 5).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 6).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 7).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 9).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 10).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 11).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 12).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 13).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 14).Locked = True
                        ObjGeneralBill.dtInward.Cell(i, 1).Text = dtInward.Cell(c, 2).Text
                        ObjGeneralBill.dtInward.Cell(i, 2).Text = dtInward.Cell(c, 3).Text
                        ObjGeneralBill.dtInward.Cell(i, 3).Text = dtInward.Cell(c, 3).Text & "/" & dtInward.Cell(c, 2).Text
                        ObjGeneralBill.dtInward.Cell(i, 4).Text = dtInward.Cell(c, 4).Text
                        ObjGeneralBill.dtInward.Cell(i, 5).Text = dtInward.Cell(c, 6).Text
                        ObjGeneralBill.dtInward.Cell(i, 6).Text = dtInward.Cell(c, 7).Text
                        ObjGeneralBill.dtInward.Cell(i, 7).Text = dtInward.Cell(c, 10).Text
                        ObjGeneralBill.dtInward.Cell(i, 8).Text = dtInward.Cell(c, 5).Text
                        ObjGeneralBill.dtInward.Cell(i, 11).Text = dtInward.Cell(c, 8).Text
                        ObjGeneralBill.dtInward.Cell(i, 20).Text = dtInward.Cell(c, 9).Text
                        ObjGeneralBill.dtInward.Cell(i, 16).Text = "S"
                        For n = 1 To ObjGeneralBill.dtInward.Cols - 1
                            ObjGeneralBill.dtInward.Cell(i, n).BackColor = Color.Red
                            ObjGeneralBill.dtInward.Cell(i, n).ForeColor = Color.White
                        Next
                        i = i + 1
                    End If
                Next
                ObjGeneralBill.CalculateAmount()
                Display()
                ObjGeneralBill.Show()
                Clear()
                ObjOffer.Close()
                ObjGeneralBill.dtInward.Focus()
                ObjGeneralBill.dtInward.Cell(BillRw + 2, 1).SetFocus()
            ElseIf OfferFlagForm = 4 Then
                i = ObjChallan.dtInward.Rows - 1
                For c = 1 To dtInward.Rows - 2
                    If dtInward.Cell(c, 1).Text = "1" Then
                        ObjChallan.dtInward.Rows = ObjChallan.dtInward.Rows + 1
                        BillRw = ObjChallan.dtInward.Rows - 1
                        BillCl = 1
                        ObjChallan.dtInward.Cell(i, 2).Locked = True
                        ObjChallan.dtInward.Cell(i, 3).Locked = True
                        ObjChallan.dtInward.Cell(i, 4).Locked = True
                        ObjChallan.dtInward.Cell(i, 5).Locked = True
                        ObjChallan.dtInward.Cell(i, 6).Locked = True
                        ObjChallan.dtInward.Cell(i, 7).Locked = True
                        ObjChallan.dtInward.Cell(i, 9).Locked = True
                        ObjChallan.dtInward.Cell(i, 10).Locked = True
                        ObjChallan.dtInward.Cell(i, 11).Locked = True
                        ObjChallan.dtInward.Cell(i, 12).Locked = True
                        ObjChallan.dtInward.Cell(i, 2).Text = dtInward.Cell(c, 2).Text
                        ObjChallan.dtInward.Cell(i, 3).Text = dtInward.Cell(c, 3).Text
                        ObjChallan.dtInward.Cell(i, 1).Text = dtInward.Cell(c, 3).Text & "/" & dtInward.Cell(c, 2).Text
                        ObjChallan.dtInward.Cell(i, 4).Text = dtInward.Cell(c, 4).Text
                        ObjChallan.dtInward.Cell(i, 5).Text = dtInward.Cell(c, 6).Text
                        ObjChallan.dtInward.Cell(i, 6).Text = dtInward.Cell(c, 7).Text
                        ObjChallan.dtInward.Cell(i, 7).Text = dtInward.Cell(c, 5).Text
                        ObjChallan.dtInward.Cell(i, 8).Text = dtInward.Cell(c, 8).Text
                        ObjChallan.dtInward.Cell(i, 12).Text = "S"
                        For n = 1 To ObjChallan.dtInward.Cols - 1
                            ObjChallan.dtInward.Cell(i, n).BackColor = Color.Red
                            ObjChallan.dtInward.Cell(i, n).ForeColor = Color.White
                        Next
                        i = i + 1
                    End If
                Next
                ObjChallan.CalculateAmount()
                Display()
                ObjChallan.Show()
                Clear()
                ObjOffer.Close()
                ObjChallan.dtInward.Focus()
                ObjChallan.dtInward.Cell(BillRw + 2, 1).SetFocus()
            ElseIf OfferFlagForm = 2 Then
                i = ObjMasterBilling.dtInward.Rows - 1
                For c = 1 To dtInward.Rows - 2
                    If dtInward.Cell(c, 1).Text = "1" Then
                        ObjMasterBilling.dtInward.Rows = ObjMasterBilling.dtInward.Rows + 1
                        BillRw = ObjMasterBilling.dtInward.Rows - 1
                        BillCl = 1
                        ObjMasterBilling.dtInward.Cell(i, 2).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 3).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 4).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 5).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 6).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 7).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 9).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 10).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 11).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 12).Locked = True
                        ObjMasterBilling.dtInward.Cell(i, 1).Text = dtInward.Cell(c, 2).Text
                        ObjMasterBilling.dtInward.Cell(i, 2).Text = dtInward.Cell(c, 3).Text
                        ObjMasterBilling.dtInward.Cell(i, 3).Text = dtInward.Cell(c, 3).Text & "/" & dtInward.Cell(c, 2).Text
                        ObjMasterBilling.dtInward.Cell(i, 4).Text = dtInward.Cell(c, 4).Text
                        ObjMasterBilling.dtInward.Cell(i, 5).Text = dtInward.Cell(c, 6).Text
                        ObjMasterBilling.dtInward.Cell(i, 6).Text = dtInward.Cell(c, 7).Text
                        ObjMasterBilling.dtInward.Cell(i, 7).Text = 0
                        ObjMasterBilling.dtInward.Cell(i, 8).Text = dtInward.Cell(c, 5).Text
                        For n = 1 To ObjMasterBilling.dtInward.Cols - 1
                            ObjMasterBilling.dtInward.Cell(i, n).BackColor = Color.Red
                            ObjMasterBilling.dtInward.Cell(i, n).ForeColor = Color.White

                        Next
                        i = i + 1
                    End If
                Next
                ObjMasterBilling.CalculateAmount()
                Display()
                ObjMasterBilling.Show()
                Clear()
                ObjOffer.Close()
                ObjMasterBilling.dtInward.Focus()
                ObjMasterBilling.dtInward.Cell(BillRw + 2, 1).SetFocus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks the text of columns 1 onward in row rw; column 0 is left alone.
    ''' </summary>
    Private Sub Clear()
        Dim r As Integer
        Dim c As Integer
        For r = 0 To dtInward.Rows - 1
            For c = 1 To dtInward.Cols - 1
                dtInward.Cell(rw, c).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Resets Tot, TotTax, Bv and KitBv, then re-sums them from this form's grid columns 12, 13, 9
    ''' and 10. After that it calls Display on the form selected by OfferFlagForm, so that form
    ''' refreshes its own figures.
    ''' </summary>
    Public Sub Display()
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For R As Integer = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(R, 12).DoubleValue
            TotTax = TotTax + dtInward.Cell(R, 13).DoubleValue
            ' IntegerValue drops any fraction from the column 9 values before they are added.
            Bv = Bv + dtInward.Cell(R, 9).IntegerValue
            KitBv = KitBv + dtInward.Cell(R, 10).DoubleValue
        Next
        If OfferFlagForm = 1 Then
            ObjBilling.Display()
        ElseIf OfferFlagForm = 3 Then
            ObjGeneralBill.Display()
        ElseIf OfferFlagForm = 4 Then
            ObjChallan.Display()
        ElseIf OfferFlagForm = 2 Then
            ObjMasterBilling.Display()
        End If
    End Sub
    ''' <summary>
    ''' Works on row rw of the billing form's grid. Amount = price (col 6) × quantity (col 8); tax =
    ''' amount × rate (col 11)/100; total goes to col 14. For example, 100 × 3 at 5% gives 300, 15
    ''' and 315. The CV goes to column 10 or 9 depending on OfferCardIssue, with 0 in the other.
    ''' </summary>
    Private Sub CalculateAmount()
        Dim Amount As Double = ObjBilling.dtInward.Cell(rw, 6).DoubleValue * ObjBilling.dtInward.Cell(rw, 8).DoubleValue
        ObjBilling.dtInward.Cell(rw, 12).Text = Amount
        ' This local shadows the field; when BvApplied is not "Y" it stays 0 and only the KitBv
        ' field is set.
        Dim Bv As Double
        If BvApplied = "Y" Then
            Bv = ObjBilling.dtInward.Cell(rw, 8).IntegerValue * ObjBilling.dtInward.Cell(rw, 7).IntegerValue
        Else
            KitBv = ObjBilling.dtInward.Cell(rw, 8).IntegerValue * ObjBilling.dtInward.Cell(rw, 7).IntegerValue
        End If
        Dim TotalTax As Double = Amount * ObjBilling.dtInward.Cell(rw, 11).DoubleValue / 100
        ObjBilling.dtInward.Cell(rw, 13).Text = TotalTax
        Dim Total As Double = Amount + TotalTax
        ObjBilling.dtInward.Cell(rw, 14).Text = Total
        If OfferCardIssue = "Y" Then
            ObjBilling.dtInward.Cell(rw, 10).Text = Bv
            ObjBilling.dtInward.Cell(rw, 9).Text = 0
        Else
            ObjBilling.dtInward.Cell(rw, 9).Text = Bv
            ObjBilling.dtInward.Cell(rw, 10).Text = 0
        End If
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Acts only while pnlControls is visible. Enter is ignored here so the grid's own Enter
    ''' handling is not disturbed, and Escape closes the form after confirmation.
    ''' </summary>
    Private Sub frmOffer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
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
    ''' Lists the offers for OfferProdId by joining the parent product, its registrations and each
    ''' sub-product's name. dtOfferInfo gets one row per offer plus the header. Each product code is
    ''' then copied to column 2 of dtInward, and dtInward grows by one row per offer.
    ''' </summary>
    Private Sub LoadOffer()
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim i As Integer
        Dim str, Str1 As String
        Str = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME " & _
        "FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]=@ProdId"

        da = New SqlClient.SqlDataAdapter(Str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", If(OfferProdId, ""))
        Try
            dt.Reset()
            dt = New DataTable
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Zero offers leave dtOfferInfo with only its header row, and the loops below do nothing.
        dtOfferInfo.Rows = dt.Rows.Count + 1
        If dt.Rows.Count > 0 Then
            ' The loop bound is taken from ObjOffer's grid, which matches this grid when ObjOffer
            ' refers to this form.
            For i = 1 To ObjOffer.dtOfferInfo.Rows - 1
                dtOfferInfo.Cell(i, 1).Text = dt.Rows(i - 1)("SubProdId") & "-" & dt.Rows(i - 1)("Product Name")
                dtOfferInfo.Cell(i, 2).Text = dt.Rows(i - 1)("Batch No")
                ' The offer text drops every "*" and then the first 13 characters, so a
                ' 20-character result shows its last 7 characters.
                Str1 = Replace(dt.Rows(i - 1)("Scheme"), "*", "")
                dtOfferInfo.Cell(i, 3).Text = Mid(Str1, 14)
                dtOfferInfo.Cell(i, 4).Text = dt.Rows(i - 1)("SubProdId")
            Next

        End If
        ' dtInward starts with 3 rows, so with 2 offers rows 1 and 2 get codes and Rows ends at 5.
        For i = 1 To dtOfferInfo.Rows - 1
            dtInward.Cell(i, 2).Text = dtOfferInfo.Cell(i, 4).Text
            dtInward.Rows = dtInward.Rows + 1
        Next
    End Sub
    ''' <summary>
    ''' Resolves the barcode in column 1 through the batch, barcode and product masters. On a match
    ''' it rewrites columns 1–3 with the product code, batch and barcode and returns True. Two
    ''' ProdId columns are selected, and ProdId reads the first one.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim str As String
        Dim ds As New DataSet
        str = "Select a.ProdId,b.ProdId,c.ProductName,b.BarCode,a.BatchNo,a.Mrp,a.Dp,a.Bv,c.IsCardIssue,c.IsDiscount from M_BatchMaster as a,M_BarCodeMaster as b,M_ProductMaster as c where a.ProdId=b.ProdId and a.ProdId=c.ProdId " & _
        "and a.BatchNo=b.BatchNo and b.BarCode=@BarCode"
        Dim da As New SqlDataAdapter(str, cnn)
        da.SelectCommand.Parameters.AddWithValue("@BarCode", dtInward.Cell(rw, 1).Text)
        da.Fill(ds, "M_BatchMaster")
        If ds.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = ds.Tables("M_BatchMaster").Rows(0)("ProdId")
            dtInward.Cell(rw, 2).Text = ds.Tables("M_BatchMaster").Rows(0)("BatchNo")
            dtInward.Cell(rw, 3).Text = ds.Tables("M_BatchMaster").Rows(0)("BarCode")
        Else
            GetBarCode = False
        End If
    End Function

    Private Sub dtOfferInfo_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtOfferInfo.RowColChange
        Ocl = e.Col
        Orw = e.Row
    End Sub

    ''' <summary>
    ''' A click on column 1 ticks the row, loads its batches, enables Save and opens the batch list.
    ''' From row 2 down, the rows above must already have a quantity. For row 2 the second check
    ''' reads the header row, whose "Qty" text is never empty, so only row 1 is tested.
    ''' </summary>
    Private Sub dtInward_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles dtInward.Click
        If cl = 1 Then
            If Not (rw < 2) Then
                If dtInward.Cell(dtInward.ActiveCell.Row - 1, 5).Text = "" Or dtInward.Cell(dtInward.ActiveCell.Row - 2, 5).Text = "" Then
                    MsgBox("Please Select Batch")
                    Me.dtInward.Focus()
                    dtInward.Cell(dtInward.ActiveCell.Row - 1, 3).SetFocus()
                    ' On refusal, the next row's checkbox text is set to "0".
                    dtInward.Cell(dtInward.ActiveCell.Row + 1, 1).Text = "0"
                    Exit Sub
                End If
            End If
            dtInward.Cell(dtInward.ActiveCell.Row, 1).Text = "1"
            cl = 1
            If dtInward.Cell(dtInward.ActiveCell.Row, 1).Text = "1" Then
                SubProdId = dtInward.Cell(rw, 2).Text
                FillBatch()
                cmdSave.Enabled = True
                dtInward.Focus()
                dtInward.Cell(dtInward.ActiveCell.Row, 3).SetFocus()
                SendKeys.Send("{F4}")
            End If
        End If
    End Sub
End Class
