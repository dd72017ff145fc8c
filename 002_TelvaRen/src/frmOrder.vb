''' <summary>
''' Runs an order-entry screen where each grid row is one product line that is priced, taxed and
''' checked against the seller's stock before the order is saved through the MyWs data service.
''' Pressing Enter in the product-code column runs CheckDuplicate and then GetProductName, which
''' calls CheckStock and LoadTax before it fills in the name and a discounted rate. Pressing Enter
''' in the quantity column rechecks stock, recomputes every row with CalculateAmount, totals them
''' with Display, and may open the scheme form through ChkOffer. The fields rw and cl hold the
''' active grid cell and are read by most methods, and ProdTax, set by LoadTax, feeds the rate
''' worked out in GetProductName. Saving writes one TrnOrderDetail row per product and then a
''' TrnOrderMain row under a number from GenerateOrderNo.
''' </summary>
Public Class frmOrder

    ''' <summary>
    ''' Active grid row and column, kept current by dtInward_RowColChange and dtInward_GotFocus.
    ''' SaveRecord also uses rw as its loop counter, so after a save rw no longer points at the row
    ''' the user was on.
    ''' </summary>
    Dim rw, cl As Integer
    Dim TaxType As String
    Dim OrderNo As Integer
    ''' <summary>
    ''' Grand totals of the net-payable and tax-amount columns, recomputed from scratch by each call
    ''' to Display.
    ''' </summary>
    Dim Tot, TotTax As Double
    ''' <summary>
    ''' Last stock figure read by CheckStock or worked out by StockUpdate for the current product.
    ''' </summary>
    Dim CurrentStock As Integer
    Dim FreeProduct As String
    Dim PQty, Qty As Integer
    Dim IsDiscount As String
    ''' <summary>
    ''' Flat amount taken off the rate by GetProductName, set only when GetExtraDiscount returns
    ''' True.
    ''' </summary>
    Dim ExtraDiscount As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Private Members "
    ''' <summary>
    ''' Fills the shared modCon.ctr array with the five controls that BackImage paints, so it must
    ''' run before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Order Form"
        modCon.ctr(0) = lblHeader
        modCon.ctr(1) = pnlControls
        modCon.ctr(2) = pnlBorder
        modCon.ctr(3) = Me
        modCon.ctr(4) = pnlAmount
    End Sub
    ''' <summary>
    ''' Loads the image file once for each of the five entries in ctr and sets it as that control's
    ''' background. The entries are late-bound through Object, so any entry that is not filled fails
    ''' at run time.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(0).BackgroundImage = Image.FromFile(imgpath)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub LoadGridProperty()
        With dtInward
            ' Column 0 is the row-header column and columns 1 to 11 hold the line data. Two rows
            ' give the caption row 0 plus one blank entry row.
            .Cols = 12
            .Rows = 2
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Product Name"
            .Cell(0, 3).Text = "Qty"
            .Cell(0, 4).Text = "Rate"
            .Cell(0, 5).Text = "VAT/CST(%)"
            .Cell(0, 6).Text = "Amount"
            .Cell(0, 7).Text = "Tax Amount"
            .Cell(0, 8).Text = "Net Payable"
            .Cell(0, 9).Text = "Status"
            .Column(3).Mask = CType(6, FlexCell.Grid.MaskEnum)
            .Cell(0, 10).Text = "Scheme Status"
            .Cell(0, 11).Text = "Tax Type"
            ' Columns 9 and 10 are hidden by zero width but still hold values, and SaveRecord
            ' reads column 10 as CardStatus.
            .Column(9).Width = 0
            .Column(10).Width = 0
        End With
    End Sub

    ''' <summary>
    ''' The three total boxes are filled only by Display, so the user cannot type into them.
    ''' </summary>
    Private Sub DisableText()
        txtOrdAmt.Enabled = False
        txtOrdAmt.BackColor = Color.WhiteSmoke
        txtTaxAmt.Enabled = False
        txtTaxAmt.BackColor = Color.WhiteSmoke
        txtPayable.Enabled = False
        txtPayable.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets frmOrder_KeyDown see Escape before the focused control does.
        Me.KeyPreview = True
        path()
        CtrImg()
        Me.BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        dtpBillDate.Enabled = False
        txtOrderBy.ReadOnly = True
        txtOrderTo.ReadOnly = True
        dtpBillDate.Value = Format(Now.Date, "dd-MMM-yyyy")
        ' The order is always placed by SoldCode on SoldTo, and both boxes are read-only, so every
        ' stock, tax and order-number query runs for this fixed pair.
        txtOrderBy.Text = SoldCode
        txtOrderTo.Text = SoldTo
        DisableText()
    End Sub

    ''' <summary>
    ''' Returns True only when the product code in column 1 matches a row in the cached
    ''' M_ProductMaster table and both the stock and tax checks pass. If CheckStock fails, focus
    ''' goes back to the start of the row. If LoadTax fails, nothing is filled in.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim PDets As New DataTable
        Dim CDets As New DataTable
        Dim DsProducts, dsProductsDisc As New DataSet
        Dim SalesPrice, CardDiscount, ProdDiscount As Double
        Dim rs As DataRow
        If CheckStock(UCase(dtInward.Cell(rw, 1).Text)) = True Then
            If LoadTax() = True Then
                Dim TempTable As New DataTable
                TempTable = GroupDs.Tables("M_ProductMaster").Clone()
                Dim Rows() As DataRow
                ' With more than one matching row, the last row's name, rate and IsDiscount flag
                ' are the ones kept.
                Rows = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & dtInward.Cell(rw, 1).Text & "' ")
                Dim i As Integer
                For i = 0 To Rows.Length - 1
                    rs = Rows(i)
                    GetProductName = True
                    dtInward.Cell(rw, 2).Text = rs("ProductName")
                    dtInward.Cell(rw, 4).Text = rs("DP")
                    SalesPrice = rs("DP")
                    IsDiscount = rs("IsDiscount")
                Next
                ' Name, rate, tax and the three computed columns are locked, so only the code and
                ' quantity columns stay editable.
                With dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 4).Locked = True
                    .Cell(rw, 5).Locked = True
                    .Cell(rw, 6).Locked = True
                    .Cell(rw, 7).Locked = True
                    .Cell(rw, 8).Locked = True
                End With
                Dim sSql As String
                ' Reads the group's commission percentage, which is used as the card discount
                ' below.
                sSql = "Select Commission from M_PartyDiscount where GroupId='" & LId & "'"
                Dim CaDisc As Double = MyWs.GetData(sSql, DsnName, UserName, Passw)
                ' Worked example with DP 100. Group 1 pays half, so the rate is 50 and no tax is
                ' backed out. For group 2 or higher with IsDiscount "Y", commission 10 and ProdTax
                ' 5, 100 becomes 90, and then 90 / 105 * 100 gives 85.71.
                If LId = 1 Then
                    ProdDiscount = (SalesPrice) / 2
                    SalesPrice = SalesPrice - ProdDiscount
                ElseIf LId >= 2 Then
                    If IsDiscount = "Y" Then
                        ProdDiscount = (SalesPrice * CaDisc / 100)
                        SalesPrice = SalesPrice - ProdDiscount
                    End If
                    ' The flat extra discount is taken off after the percentage discount and
                    ' before the tax is backed out.
                    If GetExtraDiscount(UCase(dtInward.Cell(rw, 1).Text)) = True Then
                        SalesPrice = SalesPrice - ExtraDiscount
                    End If
                    ' Treats the discounted price as tax-inclusive and removes the tax at the rate
                    ' LoadTax just stored in ProdTax. This is why LoadTax has to run before this
                    ' point.
                    SalesPrice = SalesPrice / (100 + ProdTax) * 100

                End If
                dtInward.Cell(rw, 4).Text = Format(SalesPrice, ".00")
                dtInward.Cell(rw, 2).SetFocus()
            Else ' If LoadTax() = True
            End If ' If LoadTax() = True
        Else ' If CheckStock(UCase(dtInward.Cell(rw, 1).Text)) = True
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If ' If CheckStock(UCase(dtInward.Cell(rw, 1).Text)) = True
    End Function

    ''' <summary>
    ''' Only the three listed product codes receive an extra discount. For those, the amount is
    ''' looked up for the current group and product and stored in the Integer field ExtraDiscount.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        If (UCase(ProdId) = "IN143" Or UCase(ProdId) = "IN144" Or UCase(ProdId) = "IN145") Then
            Dim str As String = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & LId & "' and ProdId='" & ProdId & "'"
            ExtraDiscount = MyWs.GetData(str, DsnName, UserName, Passw)
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub dtInward_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Column 1 is product-code entry and column 3 is quantity entry. Enter in any other
            ' column does nothing here.
            If cl = 1 Then
                If CheckDuplicate() = False Then
                    GetProductName()
                End If
            ElseIf cl = 3 Then
                ' An empty quantity stops processing and moves focus back to the name column of
                ' the same row.
                If dtInward.Cell(rw, 3).Text = "" Then
                    MsgBox("please enter Quantity", MsgBoxStyle.Information, "Order Form")
                    dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                    Exit Sub
                End If
                ''----------------------Check Stock Sufficient For Order or not---------------------------------
                Call CheckStock(dtInward.Cell(rw, 1).Text)
                ' Sums stock over all batches for this seller and product, unlike CheckStock,
                ' which groups by batch.
                Dim sqlstr As String = "Select Sum(Qty) from Im_CurrentStock where FCode='" & Replace(SoldTo, "'", "''") & "' and ProdId='" & Replace(UCase(dtInward.Cell(rw, 1).Text), "'", "''") & "'"
                Dim Stock As Integer = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
                Qty = dtInward.Cell(rw, 3).IntegerValue
                ' Worked example: with a total stock of 8, a quantity of 10 is refused with "less
                ' Then or equal to 8". A quantity of 8 is accepted, and StockUpdate then sees 0
                ' left and shows its warning.
                If dtInward.Cell(rw, 3).IntegerValue > Stock Then
                    MsgBox("You Can Order " & dtInward.Cell(rw, 2).Text & " less Then or equal to " & Stock, MsgBoxStyle.Information, "Order")
                    dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                    Exit Sub
                Else
                    ' StockUpdate changes only its own in-memory copy and saves nothing. It warns
                    ' when the order would bring the product's total stock to zero or below.
                    StockUpdate(dtInward.Cell(rw, 1).Text, dtInward.Cell(rw, 3).IntegerValue)
                End If

                ' Recomputes every row and then the totals, so earlier lines stay consistent with
                ' the rate and tax of this one.
                CalculateAmount()
                Display()
                ' A new scheme form is created before ChkOffer because ChkOffer writes the current
                ' line into that form's grid.
                ObjSchemeOrder = New frmrSchemeOrder
                FreeProduct = dtInward.Cell(rw, 1).Text
                PQty = dtInward.Cell(rw, 3).IntegerValue
                ' ChkOffer also appends a grid row, so the rw + 1 row that gets focus when there
                ' is no scheme already exists.
                If ChkOffer(dtInward.Cell(rw, 1).Text) = True Then
                    ObjSchemeOrder.IsMdiContainer = True
                    ObjSchemeOrder.StartPosition = FormStartPosition.CenterScreen
                    ObjSchemeOrder.Show()
                    ObjSchemeOrder.dtInward.Cell(2, 1).SetFocus()
                Else
                    dtInward.Cell(rw + 1, 0).SetFocus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the product has child products registered in ChildProductRegistration. On
    ''' every call it adds one row to this grid, which gives the next entry row.
    ''' </summary>
    Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet, Pid, SubProd, sqlstr As String
        dtInward.Rows = dtInward.Rows + 1
        '----------------------Check Scheme---------------------
        sqlstr = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME " & "FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE " & "a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'"
        MyWs.RetrData(Ds, "M_ProductMaster", sqlstr, DsnName, UserName, Passw)
        Dim ProductName As String
        Try
        Catch ex As Exception
        End Try
        ' Only the first matching scheme row is read. Its ids go into local variables, and the
        ' line data is passed on through the scheme form's grid and the shared ProdId, BillQty and
        ' OfferProdId.
        If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            Pid = Ds.Tables("M_ProductMaster").Rows(0)("ProdId")
            SubProd = Ds.Tables("M_ProductMaster").Rows(0)("SubProdId")
            ChkOffer = True
            ' Redraw is turned off while the five cells are written so the scheme grid repaints
            ' once afterwards.
            ObjSchemeOrder.dtInward.AutoRedraw = False
            ObjSchemeOrder.dtInward.Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
            ObjSchemeOrder.dtInward.Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
            ObjSchemeOrder.dtInward.Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
            ObjSchemeOrder.dtInward.Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
            ' The scheme form's fifth column receives the net payable amount from column 8, not
            ' the tax rate.
            ObjSchemeOrder.dtInward.Cell(1, 5).Text = dtInward.Cell(rw, 8).Text
            ProdId = dtInward.Cell(rw, 1).Text '-------Prodid----For Scheme...'
            BillQty = dtInward.Cell(rw, 3).IntegerValue
            ObjSchemeOrder.dtInward.AutoRedraw = True
            OfferProdId = dtInward.Cell(rw, 1).Text
        Else
            ChkOffer = False
        End If
    End Function

    Private Sub dtInward_RowColChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtInward.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col
        ' Focus that lands on the corner header cell is moved to the first product-code cell.
        ' Otherwise the tracked cell gets focus again.
        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a tax rate is set for the current row. Group 1 always gets a zero
    ''' rate. For other groups a rate is found only when the product has a row in the cached
    ''' M_TaxMaster table, and with no such row the result stays False and GetProductName stops.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim dt, DtTax As New DataTable
        Dim DtSet, ds As New DataSet
        Dim StateCode, PartyStateCode As Integer
        Dim DtTaxDetail As New DataTable
        DtTaxDetail = GroupDs.Tables("M_LedgerMaster").Clone()
        Dim Rows() As DataRow
        ' Finds the ledger rows of the ordering party. When there are several, the last row's
        ' StateCode is used. When there are none, PartyStateCode stays 0 and is compared as 0.
        Rows = GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & txtOrderBy.Text & "'")
        Dim i As Integer
        For i = 0 To Rows.Length - 1
            DtTaxDetail.ImportRow(Rows(i))
            PartyStateCode = Rows(i)("StateCode")
        Next
        ' This tests the whole ledger table, not the matching rows, so a party with no ledger row
        ' still reaches the state comparison.
        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
            If LId = 1 Then
                ' Group 1 is booked as a stock transfer at 0 percent, and ProdTax is left
                ' unchanged because GetProductName does not back tax out for this group.
                dtInward.Cell(rw, 5).Text = 0
                LoadTax = True
                TaxType = "Stock Transfer"
                dtInward.Cell(rw, 11).Text = TaxType
                LoadTax = True
            ' Party and seller in different states get the CST rate, and the same state gets VAT.
            ' This branch does not run when LId is 1, so the stock-transfer values set above
            ' stay.
            ElseIf PartyStateCode <> SoldStateCode Then
                Dim DtSaleTax As New DataTable
                DtSaleTax = GroupDs.Tables("M_TaxMaster").Clone()
                Dim Rows1() As DataRow
                Rows1 = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & dtInward.Cell(rw, 1).Text & "'")
                Dim Tax As DataRow
                ' With several tax rows for the product, the last row's CST rate wins.
                For Each Tax In Rows1
                    ProdTax = Tax("CstTax")
                    dtInward.Cell(rw, 5).Text = ProdTax
                    TaxType = "CST"
                    dtInward.Cell(rw, 11).Text = TaxType
                    LoadTax = True
                Next
                TaxType = "CST"
            ElseIf PartyStateCode = SoldStateCode Then
                Dim DtSaleTax As New DataTable
                DtSaleTax = GroupDs.Tables("M_TaxMaster").Clone()
                Dim Rows1() As DataRow
                Rows1 = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & dtInward.Cell(rw, 1).Text & "'")
                Dim Tax As DataRow
                ' Same as the CST branch, but the VatTax column is read.
                For Each Tax In Rows1
                    ProdTax = Tax("VatTax")
                    dtInward.Cell(rw, 5).Text = ProdTax
                    TaxType = "VAT"
                    dtInward.Cell(rw, 11).Text = TaxType
                    LoadTax = True
                Next
                TaxType = "VAT"
            End If
        End If
    End Function

    Private Sub frmOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The confirmation text depends on whether the controls panel is showing. In both cases
        ' Escape closes the form only after OK, and Enter does nothing.
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then

            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    Me.Close()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            ElseIf e.KeyCode = Keys.Enter Then
            End If
        End If

    End Sub
    Private Sub frmOrder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
    ''' <summary>
    ''' Numbers orders separately for each OrderBy party. The first order gets 10001, and later ones
    ''' get the highest existing number plus 1. The number is also stored in the OrderNo field for
    ''' SaveRecord, and an empty string is returned after a retrieval error.
    ''' </summary>
    Private Function GenerateOrderNo() As String
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet, sqlstr As String
        sqlstr = "Select Case When Max(OrderNo) Is Null then 10001 else Max(OrderNo)+1 end as OrderNo from TrnOrderMain " & "where OrderBy='" & Replace(txtOrderBy.Text, "'", "''") & "'"
        Try
            MyWs.RetrData(Ds, "TrnOrderMain", sqlstr, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
        OrderNo = Ds.Tables("TrnOrderMain").Rows(0)("OrderNo")
        GenerateOrderNo = OrderNo
    End Function
    Private Sub SaveRecord()
        Dim Row, i As Integer
        Dim ds As New DataSet
        Dim sqlstr As String
        Dim rw1, Mrw As DataRow
        Dim SaveMsg As String
        ' An empty payable box means Display has not run since the last Clear, so there is nothing
        ' priced to save.
        If txtPayable.Text = "" Then
            MsgBox("Please enter a product before saving", MsgBoxStyle.Information, "Order Form")
            Exit Sub
        End If
        If GenerateOrderNo() = "" Then Exit Sub
        ' The grid's last row is treated as the blank entry row. For example, with products in
        ' rows 1 to 3, blank row 4 (Rows = 5) and the cursor on row 4, Row is 5 and the loop saves
        ' rows 1 to 3.
        If dtInward.Cell(rw, 1).Text = "" Then
            Row = dtInward.Rows
        Else
            Row = dtInward.Rows + 1
        End If
        ds.Reset()
        For rw = 1 To Row - 2
            ' Each query returns an empty table that only supplies the TrnOrderDetail schema. A
            ' new row is added to it and saved on its own, so every product line costs one
            ' retrieve and one save.
            sqlstr = "Select * from TrnOrderDetail where OrderNo='" & OrderNo & "' and OrderBy='" & Replace(txtOrderBy.Text, "'", "''") & "' and ProductCode='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'"
            ds = New DataSet
            MyWs.RetrData(ds, "TrnOrderDetail", sqlstr, DsnName, UserName, Passw)
            rw1 = ds.Tables("TrnOrderDetail").NewRow
            With rw1
                .Item("OrderNo") = OrderNo
                .Item("OrderBy") = Trim(txtOrderBy.Text)
                .Item("ProductCode") = UCase(dtInward.Cell(rw, 1).Text)
                .Item("ProductName") = UCase(dtInward.Cell(rw, 2).Text)
                .Item("Qty") = dtInward.Cell(rw, 3).IntegerValue
                .Item("Rate") = dtInward.Cell(rw, 4).DoubleValue
                .Item("Tax") = dtInward.Cell(rw, 5).DoubleValue
                .Item("Amount") = dtInward.Cell(rw, 6).DoubleValue
                .Item("TaxAmount") = dtInward.Cell(rw, 7).DoubleValue
                .Item("CardStatus") = dtInward.Cell(rw, 10).Text
                .Item("TaxType") = dtInward.Cell(rw, 11).Text
            End With
            rw1("OrderNo") = OrderNo
            ds.Tables("TrnOrderDetail").Rows.Add(rw1)
            MyWs.SaveData(ds, "TrnOrderDetail", sqlstr, DsnName, UserName, Passw, SaveMsg)
        Next
        ' Master Data 
        sqlstr = "Select * from TrnOrderMain where OrderNo=" & OrderNo & " and OrderBy='" & Replace(txtOrderBy.Text, "'", "''") & "'"
        ds.Reset()
        ds = New DataSet
        MyWs.RetrData(ds, "TrnOrderMain", sqlstr, DsnName, UserName, Passw)
        Mrw = ds.Tables("TrnOrderMain").NewRow
        With Mrw
            .Item("GroupId") = LId
            .Item("PGroupId") = LPId
            .Item("OrderNo") = OrderNo
            ' The display order number joins a fixed prefix, the party code and the number. For
            ' example, party P1 with order 10001 gives EZORD/P1/10001, the same text that the
            ' message below shows.
            .Item("SOrderNo") = "EZORD/" & txtOrderBy.Text & "/" & OrderNo
            .Item("OrderBy") = txtOrderBy.Text
            .Item("OrderTo") = txtOrderTo.Text
            .Item("OrderDate") = Format(dtpBillDate.Value, "dd-MMM-yyyy")
            .Item("RefNo") = txtRefNo.Text
            .Item("ChNo") = Val(txtChNo.Text)
            .Item("ChDate") = Format(dtpChDate.Value, "dd-MMM-yyyy")
            .Item("ChAmt") = Val(txtChAmt.Text)
            .Item("BankName") = cmbBank.Text
            .Item("TotalAmount") = CDbl(txtPayable.Text)
            .Item("OType") = "O"
        End With
        ' The new master row is added only when no TrnOrderMain row already exists for this number
        ' and party. Otherwise the filled row stays detached and SaveData receives the retrieved
        ' rows unchanged.
        If ds.Tables("TrnOrderMain").Rows.Count = 0 Then
            Mrw("OrderNo") = OrderNo
            ds.Tables("TrnOrderMain").Rows.Add(Mrw)
        Else
            Mrw("OrderNo") = OrderNo
        End If
        MyWs.SaveData(ds, "TrnOrderMain", sqlstr, DsnName, UserName, Passw, SaveMsg)
        MsgBox("Order Generated:-Order No.EZORD/" & txtOrderBy.Text & "/" & OrderNo, MsgBoxStyle.Information, "ORDER CREATION")
        ' After saving, the grid and the entry boxes are reset, so the next save is blocked until
        ' a new line is priced.
        GridClear(2, 6, dtInward)
        Clear()
    End Sub

#End Region

    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        ' The button stays disabled while SaveRecord runs so that a second click cannot start
        ' another save with the same order number.
        cmbSave.Enabled = False
        Cursor = Cursors.WaitCursor
        SaveRecord()
        cmbSave.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the reference, cheque and total boxes. An empty payable box is what SaveRecord checks
    ''' to refuse a save.
    ''' </summary>
    Private Sub Clear()
        txtRefNo.Text = ""
        txtChNo.Text = ""
        txtChAmt.Text = ""
        txtOrdAmt.Text = ""
        txtTaxAmt.Text = ""
        txtPayable.Text = ""
    End Sub

    ''' <summary>
    ''' Adds up the amount, tax and net columns over every data row, using the formatted text that
    ''' CalculateAmount wrote. The totals therefore use two-decimal values.
    ''' </summary>
    Sub Display()
        Tot = 0
        TotTax = 0
        Dim Res As Double = 0
        Dim i As Integer
        For i = 1 To dtInward.Rows - 1
            Tot += dtInward.Cell(i, 8).DoubleValue
            TotTax += dtInward.Cell(i, 7).DoubleValue 'TaxAmount
            Res += dtInward.Cell(i, 6).DoubleValue
        Next
        txtOrdAmt.Text = Format(Res, ".00")
        txtTaxAmt.Text = Format(TotTax, ".00")
        txtPayable.Text = Format(Tot, ".00")
    End Sub

    ''' <summary>
    ''' Worked example: quantity 3 at rate 85.71 with 5 percent tax gives amount 257.13, tax 12.8565
    ''' shown as 12.86, and net 269.9865 shown as 269.99. The net uses the unrounded tax.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim i As Integer
        Dim Amount, TAmt, Tot As Double

        For i = 1 To dtInward.Rows - 1
            Amount = dtInward.Cell(i, 3).DoubleValue * dtInward.Cell(i, 4).DoubleValue
            dtInward.Cell(i, 6).Text = Format(Amount, ".00")
            TAmt = Amount * dtInward.Cell(i, 5).DoubleValue / 100
            dtInward.Cell(i, 7).Text = Format(TAmt, ".00")
            Tot = Amount + TAmt
            dtInward.Cell(i, 8).Text = Format(Tot, ".00")
        Next
    End Sub

    Private Sub dtpChDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpChDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtChAmt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the bank box moves on to the first product-code cell, continuing keyboard entry
    ''' from the header fields into the grid.
    ''' </summary>
    Private Sub cmbBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtInward.Cell(1, 1).SetFocus()
        End If
    End Sub

    Private Sub dtInward_LeaveRow(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' Leaving a row without a product code drops that row.
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the first batch row found for this seller and product has positive stock,
    ''' and then enables the grid. Zero or negative stock shows a message, disables the grid and
    ''' returns False. When no stock rows exist at all, it returns the default False without a
    ''' message.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet, sqlstr As String
        ' Grouping by batch gives one row per batch, and only the first row's sum is tested.
        sqlstr = "Select ProdId,Sum(Qty) as 'CurrentStock' from Im_CurrentStock where FCode='" & Replace(SoldTo, "'", "''") & "' and ProdId='" & Replace(ProductCode, "'", "''") & "'  Group By ProdId,BatchCode"
        MyWs.RetrData(Ds, "IM_CurrentStock", sqlstr, DsnName, UserName, Passw)
        If Ds.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = Ds.Tables("Im_CurrentStock").Rows(0)("CurrentStock")
            If CurrentStock = 0 Or CurrentStock < 0 Then
                MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                GridDisable(2, 14, 8, dtInward)
                CheckStock = False
                dtInward.Cell(rw, 1).SetFocus()
                Exit Function
            Else
                CheckStock = True
                GridEnable(2, 15, dtInward)
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Subtracts the ordered quantity from the product's total stock across all batches. For
    ''' example, 10 in stock with 10 ordered leaves 0, which shows the warning and disables the
    ''' grid.
    ''' </summary>
    Private Function StockUpdate(ByVal ProductCode As String, ByVal Qty As Integer)
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet, sqlstr As String, dr As DataRow
        sqlstr = "Select ProdId,Sum(Qty) as 'CurrentStock' from Im_CurrentStock where FCode='" & Replace(SoldTo, "'", "''") & "' and ProdId='" & Replace(ProductCode, "'", "''") & "'  Group By ProdId"
        MyWs.RetrData(Ds, "IM_CurrentStock", sqlstr, DsnName, UserName, Passw)
        If Ds.Tables("Im_CurrentStock").Rows.Count > 0 Then
            dr = Ds.Tables("Im_CurrentStock").Rows(0)
            dr("CurrentStock") = (dr("CurrentStock") - Qty)
            Ds.Tables("Im_CurrentStock").Rows(0)("CurrentStock") = dr("CurrentStock")
            CurrentStock = Ds.Tables("Im_CurrentStock").Rows(0)("CurrentStock")
            If CurrentStock = 0 Or CurrentStock < 0 Then
                MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                GridDisable(2, 14, 8, dtInward)
                dtInward.Cell(rw, 1).SetFocus()
                Exit Function
            Else
                GridEnable(2, 15, dtInward)
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Returns True when the code in the current row already appears in a row above it. It then
    ''' clears the code, name and quantity cells and moves focus to column 0 of the row. Otherwise
    ''' it returns the default False.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim Prod = ""
        Dim Mprod As String
        If cl = 1 Then
            Prod = UCase(dtInward.Cell(rw, 1).Text)
            If Prod <> "" Then
                ' Only rows above the current one are compared, so an identical code in a lower
                ' row is not detected here.
                For i As Integer = 1 To rw - 1
                    If UCase(dtInward.Cell(i, 1).Text) = Prod Then
                        MsgBox("Product '" & dtInward.Cell(rw, 1).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        dtInward.Cell(rw, 1).Text = ""
                        dtInward.Cell(rw, 2).Text = ""
                        dtInward.Cell(rw, 3).Text = ""
                        dtInward.Focus()
                        dtInward.Cell(rw, cl - 1).SetFocus()
                        Exit Function
                    End If
                Next
                For i As Integer = dtInward.Rows + 1 To dtInward.Rows - 1
                    If UCase(dtInward.Cell(i, 2).Text) = Prod And UCase(dtInward.Cell(i, 2).Text) = Mprod Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' With Batch No. '" & dtInward.Cell(rw, 3).Text & "' exists already.", MsgBoxStyle.Critical)
                        Return True
                    End If
                Next
            End If
        End If
    End Function
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

End Class
