Imports System.Data.SqlClient
Imports FlexCell
''' <summary>
''' Lists the undispatched orders addressed to the current party code, lets the user tick one order,
''' pick a batch and dispatch quantity for each product, and turns the result into a bill with
''' stock, order and voucher entries. Ticking a row in dtGR runs LoadOrderDetail, GetFtype and
''' GetPartyBalance in that order. Pressing Enter in dtInward's quantity column runs CheckStock
''' (which first runs CheckCardStock), then CalculateAmount and Display, which keep the totals and
''' available balance current. The Save button calls SaveRecord, which writes every table and, on an
''' exception, deletes what it wrote under the new bill number. Most methods read the shared fields
''' rw/cl and GrRw/GrCl rather than taking a row parameter, so they act on whichever cell the
''' RowColChange handlers last recorded.
''' </summary>
Public Class frmOrderRecv
    Dim LOrder() As String
    ''' <summary>
    ''' Active row and column of dtInward, kept current by dtInward_RowColChange; the checks,
    ''' calculations and lookups all work on row rw, and SaveRecord reuses rw as its loop counter.
    ''' </summary>
    Dim rw, cl As Integer
    ''' <summary>
    ''' Active row and column of dtGR; GrRw identifies the selected order for LoadOrderDetail,
    ''' SaveRecord and the balance lookup.
    ''' </summary>
    Dim GrRw, GrCl As Integer
    Dim LBatch() As String
    ''' <summary>
    ''' Tot, TotTax, Bv and KitBv are rebuilt from scratch by Display on each call; Bal is the
    ''' party's available balance captured when an order is ticked, and every later payable is
    ''' subtracted from it.
    ''' </summary>
    Dim Tot, TotTax, Bv, KitBv, Bal As Double
    Dim CntSeries As String
    Dim Initial As Integer
    Dim CntFormNo As Integer
    ''' <summary>
    ''' Bill number in the form prefix/seller/number, set by GenerateBillNo and adjusted in
    ''' SaveRecord; FType is the party type code chosen by GetFtype from the order's group id.
    ''' </summary>
    Dim BillNo, FType As String 'This Variable is used to store Bill No. in Billing Form
    ''' <summary>
    ''' Copied from OGid in GetFtype; SaveRecord uses it with modCon.LId to choose which
    ''' form-allocation statement to run.
    ''' </summary>
    Dim GroupId As Integer
    ''' <summary>
    ''' GroupId of the M_GroupMaster row matching the seller's SoldBy prefix, written into every
    ''' bill row.
    ''' </summary>
    Dim SupplierId As Integer
    Dim CntTotal As Integer
    Dim value As String, Pfx As String
    Dim PurchaseQty As Integer
    Dim SaleQty As Integer
    Dim CurrentStock As Integer
    ''' <summary>
    ''' Numeric part of the bill number; SaveRecord stores it separately from BillNo in the bill
    ''' tables.
    ''' </summary>
    Dim SBillNo As Integer
    ''' <summary>
    ''' GroupId of the selected order's TrnOrderMain row, read in LoadOrderDetail and consumed by
    ''' GetFtype.
    ''' </summary>
    Dim OGid As Integer
    ''' <summary>
    ''' Overall dispatch status written to TrnOrderMain: SaveRecord starts it at "C" and drops it to
    ''' "P" when any line is unticked or only partly dispatched.
    ''' </summary>
    Dim Status As Char
    Dim FreeProduct As String
    Dim PQty As String
    ''' <summary>
    ''' Dispatch quantity of the line being saved; SaveRecord uses it as the TOP count when
    ''' reserving forms.
    ''' </summary>
    Dim Qty As Integer

    ''' <summary>
    ''' Fills dtGR with one row per order, using columns 2 to 10; column 1 stays the tick box.
    ''' </summary>
    Private Sub LoadOrder()

        Dim Ds As New DataSet
        Dim Cnt As Integer
        Dim a As Integer
        Dim strSql As String, SOrderNo As String
        ' OType 'O' marks orders still open; SaveRecord sets it to 'D', so a dispatched order
        ' disappears when this runs again after a save.
        strSql = "Select a.*,b.PartyName from TrnOrderMain as a,M_LedgerMaster as b where a.OrderTo='" & modCon.PCode & "' and a.OType='O' and a.OrderBy=b.PartyCode"
        MyWs.RetrData(Ds, "TrnOrderMain", strSql, DsnName, UserName, Passw)
        If Ds.Tables("TrnOrderMain").Rows.Count > 0 Then
            Cnt = 1
            For a = 0 To Ds.Tables("TrnOrderMain").Rows.Count - 1
                ' The row count is the number of orders plus one for the header row 0; setting it
                ' on each pass always gives the same value.
                dtGR.Rows = Ds.Tables("TrnOrderMain").Rows.Count + 1
                ' The shown order number is a fixed prefix, the ordering party code and the order
                ' number; LoadOrderDetail matches this text against SOrderNo and takes its last
                ' five characters as OrderNo, so this format and those reads must change together.
                dtGR.Cell(Cnt, 2).Text = "EZORD/" & Ds.Tables("TrnOrderMain").Rows(a).Item("OrderBy") & "/" & Ds.Tables("TrnOrderMain").Rows(a).Item("OrderNo")
                dtGR.Cell(Cnt, 3).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("OrderBy")
                dtGR.Cell(Cnt, 4).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("PartyName")
                dtGR.Cell(Cnt, 5).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("OrderDate")
                dtGR.Cell(Cnt, 6).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("TotalAmount")
                dtGR.Cell(Cnt, 7).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("ChNo")
                dtGR.Cell(Cnt, 8).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("ChDate")
                dtGR.Cell(Cnt, 9).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("ChAmt")
                dtGR.Cell(Cnt, 10).Text = Ds.Tables("TrnOrderMain").Rows(a).Item("BankName")

                SOrderNo = Ds.Tables("TrnOrderMain").Rows(a).Item("OrderNo")
                Cnt += 1
                ' With N orders the grid has N+1 rows, so Cnt reaches dtGR.Rows right after the
                ' last order is written, and the sub returns; for 3 orders, Rows is 4 and the exit
                ' happens when Cnt becomes 4.
                If Cnt = dtGR.Rows Then Exit Sub
            Next

        Else
            ' With no open orders only the header row is left.
            dtGR.Rows = 1
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters: CtrImg must fill ctr before BackImage reads it, and
    ''' LoadGridProperty must size the grids before LoadOrder writes cells into them.
    ''' </summary>
    Private Sub frmOrderRecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets frmOrderRecv_KeyDown see Escape even when a grid has focus.
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        LoadOrder()
        DisableText()
    End Sub

    'This Sub Procedure sends Control Objects to Class Object contained in moduleBasic, so that no need to provide Control Name as every time BackImage Function is called 
    Private Sub CtrImg()
        lblHeader.Text = "Order Dispatch"
        ' BackImage sets exactly indices 0 to 6, so ctr needs seven filled entries in this order.
        ctr(0) = PnlExtra
        ctr(1) = Me.pnlControls
        ctr(2) = Me.pnlBorder
        ctr(3) = Me
        ctr(4) = Me.PnlAmount
        ctr(5) = Me.pnlButton
        ctr(6) = pnlBalance
    End Sub

    'Sets the given image as background image of each control in ctr
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)

        ' Each control gets its own Image read from the file; if the file is missing,
        ' Image.FromFile throws and the rest of the Load handler does not run.
        ctr(0).BackgroundImage = Image.FromFile(imgpath)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
        ctr(6).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub cmbOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then

        End If
    End Sub

    ''' <summary>
    ''' Loads the lines of the order on dtGR row GrRw into dtInward; the user fills batch (column 5)
    ''' and dispatch quantity (column 8), and GetProductDetail fills B.V. (column 7).
    ''' </summary>
    Private Sub LoadOrderDetail()

        Dim Ds As New DataSet
        Dim Cnt As Integer
        Dim a As Integer
        Dim strSql As String
        ' Matching is on SOrderNo against the full order-number text shown in column 2, limited to
        ' open orders sent to this party.
        strSql = "Select * from TrnOrderMain where SOrderNo='" & dtGR.Cell(GrRw, 2).Text & "' and OType='O' and OrderTo='" & modCon.PCode & "'"
        MyWs.RetrData(Ds, "TrnOrderMain", strSql, DsnName, UserName, Passw)
        If Ds.Tables("TrnOrderMain").Rows.Count > 0 Then
            ' Only the first matching header row supplies the group id; GetFtype turns it into
            ' GroupId and FType afterwards.
            OGid = Ds.Tables("TrnOrderMain").Rows(0).Item("GroupId")
            ' The DataSet is reset and replaced so the detail query starts with no tables left
            ' over from the header query.
            Ds.Reset()
            Ds = New DataSet
            ' OrderNo is taken as the last five characters of the shown order number, so a shown
            ' value ending in "/00012" gives "00012"; OrderBy comes from column 3 of the same
            ' order row.
            strSql = "Select * from TrnOrderDetail where OrderNo='" & Microsoft.VisualBasic.Right(dtGR.Cell(GrRw, 2).Text, 5) & "'and OrderBy='" & dtGR.Cell(GrRw, 3).Text & "' and OrderNo in(Select OrderNo from trnOrderMain where OType='O')"
            MyWs.RetrData(Ds, "TrnOrderDetail", strSql, DsnName, UserName, Passw)

            If Ds.Tables("TrnOrderDetail").Rows.Count > 0 Then
                ' One grid row per order line plus the header; rows from an earlier order are
                ' overwritten because Rows is reset here.
                dtInward.Rows = Ds.Tables("TrnOrderDetail").Rows.Count + 1
                Cnt = 1
                For a = 0 To Ds.Tables("TrnOrderDetail").Rows.Count - 1
                    dtInward.Cell(Cnt, 2).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("ProductCode")
                    dtInward.Cell(Cnt, 3).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("ProductName")
                    dtInward.Cell(Cnt, 4).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("Qty")
                    dtInward.Cell(Cnt, 6).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("Rate")
                    dtInward.Cell(Cnt, 9).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("Tax")
                    dtInward.Cell(Cnt, 17).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("TaxType")
                    dtInward.Cell(Cnt, 18).Text = Ds.Tables("TrnOrderDetail").Rows(a).Item("CardStatus")
                    Cnt += 1
                Next
            End If
        End If
        ' Locks the columns that come from the order or are computed; column 1 (tick), 5 (batch)
        ' and 8 (dispatch quantity) are among those left editable.
        With dtInward
            .Column(2).Locked = True
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(6).Locked = True
            .Column(7).Locked = True
            .Column(9).Locked = True
            .Column(10).Locked = True
            .Column(11).Locked = True
            .Column(12).Locked = True
            .Column(13).Locked = True
            .Column(14).Locked = True
        End With
    End Sub

    Private Sub cmbOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the column layout of both grids; the column indices named here are the ones every other
    ''' method reads and writes, so moving a column means changing all of them.
    ''' </summary>
    Private Sub LoadGridProperty()
        'This Sub Loads Grid Grids

        dtInward.Cols = 19
        ' Each grid starts with the header row plus one empty data row.
        dtInward.Rows = 2
        dtGR.Cols = 12
        dtGR.Rows = 2


        With dtGR
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Order No."
            .Cell(0, 3).Text = "Party Code"
            .Cell(0, 4).Text = "Party Name"
            .Cell(0, 5).Text = "Order Date"
            .Cell(0, 6).Text = "Order Amount"
            .Cell(0, 7).Text = "Ch/DD No"
            .Cell(0, 8).Text = "Ch/DD Date"
            .Cell(0, 9).Text = "Ch/DD Amount"
            .Cell(0, 10).Text = "Bank Name"
            ' Check-box cells report "1" when ticked and "0" when cleared, which is what the
            ' CellChange handlers test.
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox
            .Column(2).Width = 150
        End With
        With dtInward

            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Product Code"
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Orderd Qty"
            .Cell(0, 5).Text = "Available Batch"
            .Cell(0, 6).Text = "Rate"
            .Cell(0, 7).Text = "B.V."
            .Cell(0, 8).Text = "Dispatch Qty"
            .Cell(0, 9).Text = "VAT/CST(%)"
            .Cell(0, 10).Text = "Amount"
            .Cell(0, 11).Text = "B.V.Value"
            .Cell(0, 12).Text = "Kit B.V.Value"
            .Cell(0, 13).Text = "Tax Amount"
            .Cell(0, 14).Text = "Net Payable"
            .Cell(0, 15).Text = "Card Issue"
            .Cell(0, 16).Text = "Status"
            .Cell(0, 17).Text = "TaxType"
            .Cell(0, 18).Text = "Scheme Status"
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.CheckBox
            ' Dispatch quantity accepts only numbers, so IntegerValue reads in the Enter handler
            ' get numeric text.
            .Column(8).Mask = FlexCell.Grid.MaskEnum.Numeric
            ' The batch column is a drop-down whose list LoadBatch fills for the active row.
            .Column(5).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            ' Width 0 hides card-issue flag (15), line status (16) and tax type (17); the code
            ' still reads them when calculating and saving.
            .Column(15).Width = 0

            .Column(16).Width = 0
            .Column(17).Width = 0

        End With

    End Sub

    ''' <summary>
    ''' Returns focus to the last recorded dtInward cell; row 0 and column 0 together mean no cell
    ''' has been chosen yet, so focus goes to the tick box of the first data row.
    ''' </summary>
    Private Sub frmOrderRecv_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col

        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps rw and cl in step with the grid cursor; nearly every dtInward method depends on these
    ''' two fields.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Ticking or clearing a line's box enables or disables that row through
    ''' GridEnableRow/GridDisableRow.
    ''' </summary>
    Private Sub dtInward_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles dtInward.CellChange

        If dtInward.Cell(rw, 1).Text = "0" Then
            GridDisableRow(1, rw, 10, dtInward)
        ElseIf dtInward.Cell(rw, 1).Text = "1" And cl = 1 Then
            GridEnableRow(1, rw, 10, dtInward)
            ' Loads the batch list, moves the cursor to the batch cell, then fills B.V. and the
            ' card flag for the product in column 2.
            LoadBatch(dtInward.ComboBox(5))
            dtInward.Cell(rw, 5).SetFocus()
            GetProductDetail()
        End If

    End Sub

    ''' <summary>
    ''' Fills the batch drop-down of column 5 with the batches of the product in row rw's column 2.
    ''' </summary>
    Private Sub LoadBatch(ByVal cmb As FlexCell.ComboBox)

        Dim dttemp As New DataTable, dt As New DataTable
        Dim ds As New DataSet, strSql As String
        dtInward.ComboBox(5).Locked = False

        ' Batches are sorted by manufacture date, so index 0 is the earliest-made batch.
        strSql = "Select BatchNo from M_BatchMaster where ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By MfgDate"
        MyWs.RetrData(ds, "M_BatchMaster", strSql, DsnName, UserName, Passw)
        dtInward.ComboBox(5).AutoComplete = False
        dtInward.ComboBox(5).DataSource = ds.Tables("M_BatchMaster")
        dtInward.ComboBox(5).DisplayMember = "BatchNo"
        dtInward.ComboBox(5).ValueMember = "BatchNo"
        ' Pre-selects the first (earliest) batch so the user only changes it when needed.
        dtInward.ComboBox(5).SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Looks up the product of row rw in the shared GroupDs product table by ProdId and copies its
    ''' B.V. into column 7.
    ''' </summary>
    Private Sub GetProductDetail()

        Dim dtTemp As New DataTable

        dtTemp = GroupDs.Tables("M_ProductMaster").Clone
        Dim rw1() As DataRow = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & dtInward.Cell(rw, 2).Text & "'")
        For Each dr As DataRow In rw1
            With dr
                dtTemp.ImportRow(dr)
                dtInward.Cell(rw, 7).Text = .Item("Bv")
                ' The card-issue flag is copied only when the scheme status in column 18 is "Y" or
                ' blank; for any other status column 15 stays as it was, and CalculateAmount then
                ' books B.V. as ordinary rather than kit B.V.
                If dtInward.Cell(rw, 18).Text = "Y" Or dtInward.Cell(rw, 18).Text = "" Then
                    dtInward.Cell(rw, 15).Text = .Item("IsCardIssue")
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Enter in the batch column checks that a batch is chosen; Enter in the quantity column runs
    ''' the full line check, in this order: non-negative, batch chosen, card and batch stock,
    ''' quantity not above the batch stock, recalculate totals, balance still positive, and quantity
    ''' not above the ordered quantity.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 5 Then
                If dtInward.Cell(rw, 5).Text = "" Then
                    MsgBox("Please Select Batch No", MsgBoxStyle.Information, "Order Receive")
                    dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                Else

                    dtInward.Cell(rw, 7).SetFocus()

                End If
            ElseIf cl = 8 Then
                If dtInward.Cell(rw, 8).Text = "" Then
                    ' A blank quantity is treated as 0 so the later numeric comparisons have a
                    ' value.
                    dtInward.Cell(rw, 8).Text = 0

                End If
                If dtInward.Cell(rw, 8).IntegerValue < 0 Then
                    MsgBox("Quantity must be greater then or equal to 0")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                ElseIf dtInward.Cell(rw, 5).Text = "" Then
                    MsgBox("Please Select Batch No.", MsgBoxStyle.Information, "Order Receive")
                    dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                End If

                ' CheckStock also runs CheckCardStock first, so a card product without enough free
                ' forms fails here too.
                If CheckStock(dtInward.Cell(rw, 2).Text) = True Then

                    ' Sums every stock entry for this seller, product and batch; receipts are
                    ' positive and issues negative (see SaveRecord), so the sum is the quantity on
                    ' hand.
                    Dim stk As String = "Select Sum(Qty) from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & UCase(dtInward.Cell(rw, 2).Text) & "' and BatchCode='" & UCase(dtInward.Cell(rw, 5).Text) & "'"
                    Dim CurStk As String = MyWs.GetData(stk, modObj.DsnName, modObj.UserName, modObj.Passw)
                    Qty = dtInward.Cell(rw, 3).IntegerValue
                    If dtInward.Cell(rw, 8).IntegerValue > CurStk Then
                        MsgBox("Stock Not available", MsgBoxStyle.Information, "Order Dispatch")
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                    Else

                        ' Totals are recalculated before the balance test, so txtAvalBal already
                        ' reflects this line's payable.
                        CalculateAmount()
                        Display()
                        ' Zero counts as insufficient: with Bal 1000 and a payable of 1000, the
                        ' available balance is 0 and the line is refused.
                        If CDbl(txtAvalBal.Text) = 0 Or CDbl(txtAvalBal.Text) < 0 Then
                            MsgBox("Insufficient Balance,Plz adjust Quantity", MsgBoxStyle.Information, "Check Party Balance")
                            dtInward.Focus()
                            dtInward.Cell(rw, 7).SetFocus()
                        Else
                            ' Sets the line status that SaveRecord writes to TrnOrderDetail:
                            ' ordered 10 and dispatch 6 gives "P", dispatch 10 gives "C", and
                            ' dispatch 12 is refused with no status set.
                            If dtInward.Cell(rw, 8).IntegerValue > dtInward.Cell(rw, 4).IntegerValue Then
                                MsgBox("Plz Check Orderd Qty", MsgBoxStyle.Information, "Order Dispatch")
                                dtInward.Cell(rw, 7).SetFocus()
                                Exit Sub
                            ElseIf dtInward.Cell(rw, 8).IntegerValue < dtInward.Cell(rw, 4).IntegerValue Then
                                dtInward.Cell(rw, 16).Text = "P"
                            Else
                                dtInward.Cell(rw, 16).Text = "C"
                            End If
                            ' Moves to the next row so the user can continue with the next line.
                            dtInward.Cell(rw + 1, 0).SetFocus()
                        End If
                    End If
                Else
                    MsgBox("Stock Not Available", MsgBoxStyle.Information)
                    dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the product on row rw has child products registered against it, and in
    ''' that case copies that row's tick, code, name, ordered and dispatch quantities into row 1 of
    ''' modObj.ObjOffer.dtInward and records the product, quantity and LId in modObj fields.
    ''' </summary>
    Public Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim ds As New DataSet
        Dim MProdId, SProdId As String
        Dim strSql As String, dt As New DataTable
        ' A row is added to this form's dtInward on every call, whether or not an offer is found.
        dtInward.Rows = dtInward.Rows + 1
        strSql = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & dtInward.Cell(rw, 2).Text & "'"
        MyWs.RetrData(ds, "M_ProductMaster", strSql, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            MProdId = ds.Tables("M_ProductMaster").Rows(0).Item("ProdId")
            SProdId = ds.Tables("M_ProductMaster").Rows(0).Item("SubProdId")
            ChkOffer = True
            With modObj.ObjOffer.dtInward
                ' Redrawing is switched off while the five cells are copied and switched back on
                ' afterwards, so the other grid repaints once.
                .AutoRedraw = False
                .Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
                .Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
                .Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
                .Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
                .Cell(1, 5).Text = dtInward.Cell(rw, 8).Text
                modObj.ProdId = dtInward.Cell(rw, 2).Text
                modObj.BillQty = dtInward.Cell(rw, 8).IntegerValue
                .AutoRedraw = True

            End With
            modObj.OfferGroupId = modCon.LId
            modObj.OfferProdId = dtInward.Cell(rw, 2).Text
        Else
            ChkOffer = False
        End If
    End Function

    ''' <summary>
    ''' Derives the amount, tax, net and B.V. cells of row rw: rate 100, quantity 3, tax 5% and B.V.
    ''' 20 give amount 300, tax 15.00, net 315 and B.V. value 60.
    ''' </summary>
    Sub CalculateAmount()
        Dim Amt, BvVal, TAmt As Double
        Amt = dtInward.Cell(rw, 6).DoubleValue * dtInward.Cell(rw, 8).DoubleValue
        dtInward.Cell(rw, 10).Text = Amt 'Amount
        BvVal = dtInward.Cell(rw, 8).IntegerValue * dtInward.Cell(rw, 7).DoubleValue
        ' Format with ".00" rounds the tax to two decimals before it is stored, so the net uses
        ' the rounded tax.
        TAmt = Format(Amt * dtInward.Cell(rw, 9).DoubleValue / 100, ".00")
        dtInward.Cell(rw, 13).Text = TAmt 'Tax
        dtInward.Cell(rw, 14).Text = CDbl(Amt + TAmt) 'NetAmt
        ' Card-issue products book their B.V. as kit B.V. (column 12) and ordinary ones as B.V.
        ' (column 11); the other column is zeroed so Display never counts both.
        If dtInward.Cell(rw, 15).Text = "Y" Then
            dtInward.Cell(rw, 12).Text = BvVal 'Kit Bv Value
            dtInward.Cell(rw, 11).Text = 0 'BvValue
        Else
            dtInward.Cell(rw, 11).Text = BvVal 'BvValue
            dtInward.Cell(rw, 12).Text = 0 'Kit Bv Value
        End If
    End Sub

    ''' <summary>
    ''' Adds columns 10, 13, 11 and 12 over every data row, ticked or not (empty cells add 0), and
    ''' shows the totals, round-off, payable and remaining balance.
    ''' </summary>
    Sub Display()
        Dim Pay, TAmt As Double, a As Integer
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For a = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(a, 10).DoubleValue
            TotTax = TotTax + dtInward.Cell(a, 13).DoubleValue
            Bv = Bv + dtInward.Cell(a, 11).DoubleValue
            KitBv = KitBv + dtInward.Cell(a, 12).DoubleValue
        Next
        Pay = Tot + TotTax
        TAmt = Math.Floor(Pay)
        txtTotBv.Text = Bv
        txtTotKitBv.Text = KitBv
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        ' Round-off example: payable 315.03 has fraction 0.03, below 0.05, so round-off is 315 −
        ' 315.03 = −0.03; payable 315.60 takes the other branch, CInt gives 316 and round-off is
        ' .40.
        If (Pay - TAmt) < 0.05 Then
            txtRndOff.Text = Math.Round((TAmt - Pay), 2)
        Else
            txtRndOff.Text = Format(CInt(Pay) - Pay, "#####.00")

        End If
        ' The payable shown is the total rounded to a whole number; Math.Round and CInt both round
        ' halves to the nearest even number, so 315.5 becomes 316 and 316.5 becomes 316.
        txtPayable.Text = Math.Round(Tot + TotTax, 0)
        ' Uses the Bal captured when the order was ticked, so each recalculation subtracts the
        ' full current payable from the same starting balance.
        txtAvalBal.Text = Bal - CDbl(txtPayable.Text)
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation and closes the form; while pnlControls is visible, Enter is
    ''' left to the focused control.
    ''' </summary>
    Private Sub frmOrderRecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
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
            End If
        End If
    End Sub

#Region "SaveRecord()"

    'Generate Formno
    Private Function GenerateSeries(ByVal ProdCode As String)

        Dim dt As New DataTable, sqlCom As New SqlCommand, ds As New DataSet, StrSql As String
        Dim strSql1 As String
        If dtInward.Cell(rw, 15).Text = "Y" Then
            If modCon.LId = 1 Then 'ZALVOLOR
                StrSql = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo" 'Other
            ElseIf modCon.LId = 2 Then 'PUC
                StrSql = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo" 'Other
            ElseIf modCon.LId = 3 Or modCon.LId = 7 Then
                StrSql = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo" 'Other

            ElseIf modCon.LId = 4 Then
                StrSql = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo"
            End If


            MyWs.RetrData(ds, "M_FormGeneration", StrSql, DsnName, UserName, Passw)
            If ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                Dim a As Integer
                For a = 0 To dtInward.Cell(rw, 8).IntegerValue - 1
                    If CntFormNo = 0 Then
                        CntFormNo = ds.Tables("M_FormGeneration").Rows(a).Item("FormNo")
                        CntSeries = ds.Tables("M_FormGeneration").Rows(a).Item("FormNo")
                        Initial = CntFormNo
                    Else
                        If CntFormNo + 1 = ds.Tables("M_FormGeneration").Rows(a).Item("FormNo") Then
                            CntFormNo = ds.Tables("M_FormGeneration").Rows(a).Item("FormNo")
                        Else
                            CntSeries = Initial & "-" & CntFormNo & "," & ds.Tables("M_FormGeneration").Rows(a).Item("FormNo")
                            CntFormNo = ds.Tables("M_FormGeneration").Rows(a).Item("FormNo")
                        End If
                    End If

                    strSql1 = "Update M_FormGeneration Set ChallanNo=" & "'" & BillNo & "',LastModified='Y',Fcode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "' where FormNo= '" & ds.Tables("M_FormGeneration").Rows(a).Item("FormNo") & "'"
                    Dim StrSql2 As String = "Insert Into TrnFormGeneration(FormNo,InvoiceNo,Fcode,SoldBy,RecTimeStamp)values('" & CntFormNo & "','" & BillNo & "','" & dtGR.Cell(GrRw, 3).Text & "','" & modObj.SoldCode & "','" & Format(Now, "dd-MMM-yyyy") & "')"
                    Try
                        MyWs.FireQuery(StrSql2, modObj.DsnName, modObj.UserName, modObj.Passw)
                        MyWs.FireQuery(strSql1, modObj.DsnName, modObj.UserName, modObj.Passw)
                    Catch ex As Exception
                        strSql1 = "Update M_FormGeneration Set ChallanNo=" & "'',LastModified='',Fcode='WR',ActiveStatus='N',Remarks='' where FormNo= '" & dt.Rows(a).Item("FormNo") & "'"
                        strSql1 = "Update M_FormGeneration Set ChallanNo=" & "'',LastModified='',Fcode='WR',ActiveStatus='N',Remarks='' where FormNo= '" & dt.Rows(a).Item("FormNo") & "'"
                        MyWs.FireQuery(strSql1, modObj.DsnName, modObj.UserName, modObj.Passw)
                        MsgBox(ex.Message)
                    End Try
                Next

                If Microsoft.VisualBasic.Right(CntSeries, 1) = "-" Then
                    CntSeries = Mid(CntSeries, 1, Len(CntSeries) - 1)
                    CntSeries = Mid(CntSeries, 1, 255)
                End If
                If Microsoft.VisualBasic.Right(CntSeries, 7) = CntFormNo Then

                Else
                    CntSeries = CntSeries & "-" & CntFormNo
                End If
            End If
        End If
    End Function

    'Returns the next Bill No. for the current seller
    Private Function GenerateBillNo() As String
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim strSql As String

        If modCon.LId = 1 Then
            strSql = "Select * from M_Initials where CompId=1 and RefType='ZALVOLOR'"
        ElseIf modCon.LId = 2 Then
            strSql = "Select * from M_Initials where CompId=2 and RefType='PUC'"
        ElseIf modCon.LId = 3 Then
            strSql = "Select * from M_Initials where CompId=3 and RefType='ADC'"
        ElseIf modCon.LId = 4 Then
            strSql = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
        ElseIf modCon.LId = 7 Then
            strSql = "Select * from M_Initials where CompId=7 and RefType='CPS'"
        End If
        Try
            MyWs.RetrData(ds, "M_Initials", strSql, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The next number is one past the highest SBillNo this seller has used, or 1 when the
        ' seller has no bills: a maximum of 41 gives 42 and a bill number of prefix/seller/42.
        strSql = "Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end as Value from TrnBillMain where SoldBy='" & modObj.SoldCode & "'"
        MyWs.RetrData(ds, "TrnBillMain", strSql, DsnName, UserName, Passw)
        Pfx = ds.Tables("M_Initials").Rows(0).Item("Prefix")
        value = ds.Tables("TrnBillMain").Rows(0).Item("Value")

        BillNo = Pfx & "/" & modObj.SoldCode & "/" & value
        GenerateBillNo = BillNo
        ' Besides returning the number, the function leaves BillNo, SBillNo, Pfx and value set;
        ' SaveRecord relies on those fields rather than on the return value.
        SBillNo = value
    End Function

    ''' <summary>
    ''' Saves the selected order as a bill, in this order: bill number, header row in TempBillMain,
    ''' one detail row and two stock rows per ticked line (plus form reservation for card products),
    ''' the order status, the TrnBillMain row, the bill number on the order and a voucher;
    ''' everything written is keyed by BillNo, which the Catch block uses to remove it.
    ''' </summary>
    Private Sub SaveRecord()

        Dim strSql As String, ErrMsg As String, FinalFm As String
        GenerateBillNo()

        Dim ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim Ds1 As New DataSet, sqlCom As New SqlCommand, sqlCom1 As New SqlCommand
        Dim TotalCnt As Integer, StockQty As Integer, PMode As String
        ' If the generated number already exists for this seller it is raised by one, once; the
        ' bill number string is rebuilt from Pfx either way.
        strSql = "Select SbillNo from TrnBillMain where SBillNo=" & SBillNo & " and SoldBy='" & modObj.SoldCode & "'"
        MyWs.RetrData(Ds1, "TrnBillMain", strSql, DsnName, UserName, Passw)
        If Ds1.Tables("TrnBillMain").Rows.Count > 0 Then
            SBillNo = SBillNo + 1
            BillNo = Pfx & "/" & modObj.SoldCode & "/" & SBillNo
        Else
            SBillNo = SBillNo
            BillNo = Pfx & "/" & modObj.SoldCode & "/" & SBillNo
        End If

        ' The loop bound depends on whether the active row's tick cell has text: with
        ' dtInward.Rows = 4 the loop covers rows 1 to 3 when it does and rows 1 to 2 when it is
        ' blank.
        If dtInward.Cell(rw, 1).Text = "" Then
            TotalCnt = dtInward.Rows
        Else
            TotalCnt = dtInward.Rows + 1
        End If

        ' Any TempBillMain row with this bill number is deleted before the insert, so running
        ' again with the same number leaves one row.
        strSql = "Delete from TempBillMain where BillNo in('" & BillNo & "');Insert into TempBillMain(BillNo,SBillNo,BillDate,SoldBy,FCode,FormNo,TotalBv,TotalKitBv,Amount,TaxAmount,TotalAmount,SessId,BvTransfer)Values( '" & BillNo & "','" & SBillNo & "','" & Format(Date.Now.Date, "dd-MMM-yyyy") & "', '" & modObj.SoldCode & "','" & dtGR.Cell(GrRw, 3).Text & "','" & modCon.FormNo & "','" & CDbl(txtTotBv.Text) & "', '" & CDbl(txtTotKitBv.Text) & "','" & CDbl(txtTotalAmt.Text) & "','" & CDbl(txtTax.Text) & "','" & CDbl(txtPayable.Text) & "','" & modObj.SessId & "','N')"
        Try
            MyWs.FireQuery(strSql, modObj.DsnName, modObj.UserName, modObj.Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Earlier detail and stock rows carrying this bill number are removed first, so the
        ' inserts below do not add to them.
        strSql = "Delete from TrnBillDetails where BillNo='" & BillNo & "'"
        MyWs.FireQuery(strSql, DsnName, UserName, Passw)

        strSql = ""
        strSql = "Delete from Im_CurrentStock where RefNo='" & BillNo & "'"
        MyWs.FireQuery(strSql, modObj.DsnName, modObj.UserName, modObj.Passw)

        'COde added to save details in Im_Currentstock for each product with Qty entered by usr at time of billing
        Try
            Status = "C"c
            ' rw is the loop counter here, so after the loop it points past the last processed row
            ' rather than at the user's cursor.
            For rw = 1 To TotalCnt - 2
                ' An unticked line is skipped and lowers the overall order status to "P".
                If dtInward.Cell(rw, 1).Text <> "1" Then Status = "P"c : Continue For

                Qty = dtInward.Cell(rw, 8).IntegerValue
                StockQty = MyWs.GetData("Select Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & modObj.SoldCode & "' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Group By ProdId,BatchCode", modObj.DsnName, modObj.UserName, modObj.Passw)
                ' Reads the detail rows for this bill and product so the DataSet has
                ' TrnBillDetails' columns for NewRow; SaveData later uses the same query text.
                strSql = "Select * from TrnBillDetails where BillNo='" & BillNo & "'and ProductId='" & dtInward.Cell(rw, 2).Text & "'"

                ' Reset empties the DataSet left by the previous line before it is filled again.
                ds.Reset()
                MyWs.RetrData(ds, "TrnBillDetails", strSql, DsnName, UserName, Passw)

                CntSeries = ""
                dr = ds.Tables("TrnBillDetails").NewRow
                With dr

                    .Item("BillNo") = BillNo
                    .Item("SBillNo") = SBillNo
                    .Item("BillDate") = Format(Now, "dd-MMM-yyyy")
                    .Item("SupplierId") = SupplierId
                    .Item("SoldBy") = modObj.SoldCode
                    .Item("Ftype") = FType
                    .Item("RefNo") = dtGR.Cell(GrRw, 2).Text
                    .Item("FCode") = dtGR.Cell(GrRw, 3).Text
                    .Item("FormNo") = 0
                    .Item("ProductId") = dtInward.Cell(rw, 2).Text
                    .Item("ProductName") = dtInward.Cell(rw, 3).Text
                    .Item("BatchNo") = dtInward.Cell(rw, 5).Text
                    .Item("Qty") = dtInward.Cell(rw, 8).IntegerValue
                    .Item("Rate") = dtInward.Cell(rw, 6).DoubleValue
                    .Item("Bv") = dtInward.Cell(rw, 7).DoubleValue
                    ' Uses the same card-flag choice as CalculateAmount, storing kit B.V. with
                    ' IsKitBv "Y" or ordinary B.V. with "N".
                    If dtInward.Cell(rw, 15).Text = "Y" Then
                        .Item("BvValue") = dtInward.Cell(rw, 12).DoubleValue
                        .Item("IsKitBv") = "Y"
                    Else
                        .Item("BvValue") = dtInward.Cell(rw, 11).DoubleValue
                        .Item("IsKitBv") = "N"
                    End If
                    .Item("TaxType") = dtInward.Cell(rw, 17).Text
                    .Item("Tax") = dtInward.Cell(rw, 9).DoubleValue
                    .Item("TaxAmount") = dtInward.Cell(rw, 13).DoubleValue
                    .Item("Discount") = 0
                    ' NetAmount is taken from column 10, the amount before tax; the tax is stored
                    ' separately in TaxAmount.
                    .Item("NetAmount") = dtInward.Cell(rw, 10).DoubleValue

                End With

                ' Card-issue lines reserve Qty forms: one T-SQL batch, inside a named transaction,
                ' marks the lowest-numbered free forms of this seller and product with the bill
                ' number and party, then rebuilds TrnFormGeneration rows for the bill from
                ' M_FormGeneration; dispatching 3 reserves the 3 lowest FormNos.
                If dtInward.Cell(rw, 15).Text = "Y" Then ' Such product which needs card issue 
                    Dim DsFormNo As New DataSet
                    If dtInward.Cell(rw, 15).Text = "Y" Then

                        ' The statement depends on LId and GroupId: GroupId 6 variants also set
                        ' ActiveStatus to 'Y', only LId 1 requires LastModified to be empty when
                        ' picking forms, and the LId 4 with GroupId 6 variant does not delete
                        ' earlier TrnFormGeneration rows first; only the combinations listed build
                        ' a statement.
                        If modCon.LId = 1 And GroupId <> 6 Then 'ZALVOLOR
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',Fcode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in (Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BillNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction"
                        ElseIf modCon.LId = 1 And GroupId = 6 Then
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',FCode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',ActiveStatus='Y',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in (Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BillNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction "

                        ElseIf modCon.LId = 2 And GroupId = 6 Then 'PUC
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',FCode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',ActiveStatus='Y',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BillNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction"

                        ElseIf (modCon.LId = 3 Or modCon.LId = 7) And GroupId = 6 Then 'ADC
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',FCode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',ActiveStatus='Y',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BillNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction"

                        ElseIf modCon.LId = 4 And GroupId <> 6 Then
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',Fcode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BillNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction"

                        ElseIf modCon.LId = 4 And GroupId = 6 Then 'MPUC
                            FinalFm = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BillNo & "',LastModified='Y',Fcode='" & dtGR.Cell(GrRw, 3).Text & "',SoldBy='" & modObj.SoldCode & "',ActiveStatus='Y',Remarks='" & "Bill Issued To" & dtGR.Cell(GrRw, 3).Text & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Order By FormNo);Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BillNo & "')COMMIT TRANSACTION MyTransaction"


                        End If
                        Try
                            'Code to update M_FormGeneration table executed here
                            MyWs.FireQuery(FinalFm, modObj.DsnName, modObj.UserName, modObj.Passw)
                        Catch ex As Exception
                            ' Rethrowing sends a failed reservation to the outer Catch, which
                            ' undoes everything written under this bill number.
                            Throw
                        End Try
                    End If
                End If

                ' The row is added to the table and then written back through SaveData with the
                ' query it was read by.
                dr.Item("BillNo") = BillNo
                ds.Tables("TrnBillDetails").Rows.Add(dr)
                MyWs.SaveData(ds, "TrnBillDetails", strSql, DsnName, UserName, Passw, ErrMsg)

                Dim CurrentIssue As String, ChallanStock As String
                ' Two stock rows record each line: this one adds the quantity to the receiving
                ' party with the seller as supplier and SType 'O'.
                CurrentIssue = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,ActiveStatus) Values("
                CurrentIssue = CurrentIssue & "'" & modObj.SoldCode & "', "
                CurrentIssue = CurrentIssue & "'" & BillNo & "',"
                CurrentIssue = CurrentIssue & "'" & Format(Now, "dd-MMM-yyyy") & "',"
                CurrentIssue = CurrentIssue & "'" & dtGR.Cell(GrRw, 3).Text & "',"
                CurrentIssue = CurrentIssue & "'" & UCase(Trim(dtInward.Cell(rw, 2).Text)) & "',"
                CurrentIssue = CurrentIssue & "'" & UCase(dtInward.Cell(rw, 5).Text) & "',"
                CurrentIssue = CurrentIssue & "'" & dtInward.Cell(rw, 8).IntegerValue & "',"
                CurrentIssue = CurrentIssue & " '" & UCase("O") & "',"
                CurrentIssue = CurrentIssue & "'Y')"

                ' This one records the same quantity as a negative entry for the seller with SType
                ' 'I', so dispatching 5 adds 5 to the party's sum and takes 5 from the seller's
                ' sum that CheckStock reads.
                ChallanStock = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,ActiveStatus) Values("
                ChallanStock = ChallanStock & "'" & dtGR.Cell(GrRw, 3).Text & "', "
                ChallanStock = ChallanStock & "'" & BillNo & "',"
                ChallanStock = ChallanStock & "'" & Format(Now, "dd-MMM-yyyy") & "',"
                ChallanStock = ChallanStock & "'" & modObj.SoldCode & "',"
                ChallanStock = ChallanStock & "'" & UCase(Trim(dtInward.Cell(rw, 2).Text)) & "',"
                ChallanStock = ChallanStock & "'" & UCase(dtInward.Cell(rw, 5).Text) & "',"
                ChallanStock = ChallanStock & " '" & 0 - dtInward.Cell(rw, 8).IntegerValue & "',"
                ChallanStock = ChallanStock & " '" & UCase("I") & "',"
                ChallanStock = ChallanStock & "'Y')"

                MyWs.FireQuery(CurrentIssue, modObj.DsnName, modObj.UserName, modObj.Passw)
                MyWs.FireQuery(ChallanStock, modObj.DsnName, modObj.UserName, modObj.Passw)

                ' Writes the dispatch to the order line: ordered 10 and dispatched 6 gives
                ' DispatchQty 6, RemQty 4 and the line's status from column 16.
                MyWs.FireQuery("Update TrnOrderDetail Set DispatchQty=" & dtInward.Cell(rw, 8).IntegerValue & ",RemQty=Qty-" & dtInward.Cell(rw, 8).IntegerValue & ",OrdType='D',Status='" & dtInward.Cell(rw, 16).Text & "' Where OrderNo='" & Microsoft.VisualBasic.Right(dtGR.Cell(GrRw, 2).Text, 5) & "' and OrderBy='" & dtGR.Cell(GrRw, 3).Text & "'and ProductCode='" & dtInward.Cell(rw, 2).Text & "'", DsnName, UserName, Passw)
                If dtInward.Cell(rw, 16).Text <> "C" Then Status = "P"c

            Next
            ' OType becomes 'D' even when the status is "P", so a partly dispatched order also
            ' leaves LoadOrder's list.
            MyWs.FireQuery("Update TrnOrderMain Set Status='" & Status & "', OType='D' Where OrderNo='" & Microsoft.VisualBasic.Right(dtGR.Cell(GrRw, 2).Text, 5) & "' and OrderBy='" & dtGR.Cell(GrRw, 3).Text & "'", DsnName, UserName, Passw)


            ds = New DataSet
            'Save for TrnBillMain
            ds.Reset()
            ' Reads any active bill row with this number to get the table's columns; a new row is
            ' added only when none is found.
            strSql = "Select * from TrnBillMain where ActiveStatus='Y' and BillNo='" & BillNo & "' "
            MyWs.RetrData(ds, "TrnBillMain", strSql, DsnName, UserName, Passw)
            dr = ds.Tables("TrnBillMain").NewRow
            With dr
                .Item("BillNo") = BillNo
                .Item("SBillNo") = SBillNo
                .Item("PartyName") = dtGR.Cell(GrRw, 4).Text
                ' The bill date is the order date from dtGR column 5, not today's date.
                .Item("BillDate") = dtGR.Cell(GrRw, 5).Text
                .Item("Ctype") = "S"
                .Item("SoldBy") = modObj.SoldCode
                .Item("Fcode") = dtGR.Cell(GrRw, 3).Text
                .Item("Ftype") = FType
                .Item("SupplierId") = SupplierId
                ' Val turns the cheque/DD text into a number, giving 0 when it does not start with
                ' digits.
                .Item("ChDDNo") = Val(dtGR.Cell(GrRw, 7).Text)
                .Item("ChDate") = dtGR.Cell(GrRw, 8).Text
                .Item("ChAmt") = 0
                .Item("BankName") = dtGR.Cell(GrRw, 10).Text
                .Item("FormNo") = 0
                .Item("Discount") = 0
                .Item("KitBvValue") = CDbl(txtTotKitBv.Text)
                .Item("BvValue") = CDbl(txtTotBv.Text)
                .Item("Amount") = CDbl(txtTotalAmt.Text)
                .Item("TaxAmount") = CDbl(txtTax.Text)
                .Item("NetPayable") = CDbl(txtPayable.Text)
                .Item("RndOff") = txtRndOff.Text
                PMode = "Cash"
                .Item("PayMode") = PMode
                .Item("SessId") = modObj.SessId
                .Item("BvTransfer") = "N"
                .Item("ActiveStatus") = "Y"
                .Item("RecTimeStamp") = Now
            End With
            If ds.Tables("TrnBillMain").Rows.Count = 0 Then
                dr.Item("BillNo") = BillNo
                ds.Tables("TrnBillMain").Rows.Add(dr)
            Else
                dr.Item("BillNo") = BillNo
            End If
            MyWs.SaveData(ds, "TrnBillMain", strSql, DsnName, UserName, Passw, ErrMsg)
            '-----------------DR and Cr

            strSql = ""
            ' Links the order to its bill by SOrderNo, the full order-number text shown in dtGR.
            strSql = "Update TrnOrderMain Set BillNo='" & BillNo & "' Where SOrderNo='" & dtGR.Cell(GrRw, 2).Text & "' and OrderBy='" & dtGR.Cell(GrRw, 3).Text & "'"
            MyWs.FireQuery(strSql, DsnName, UserName, Passw)
            'Code for debiting amount from suppliers balance  at the time of saving the records------------changed on 15-aug-2011
            modCon.MaxCode("TrnVoucher", "VoucherNo")
            ' The voucher debits the party and credits the seller with the payable;
            ' GetPartyBalance sums these vouchers, so the party's balance drops by the payable,
            ' for example by 316 for a payable of 316.
            strSql = "Insert Into TrnVoucher(voucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo)Values(" & modCon.Code & ",'" & Format(Now, "dd-MMM-yyyy") & "','" & modCon.DepoCode & "','" & dtGR.Cell(GrRw, 3).Text & "','" & modObj.SoldCode & "'," & CDbl(txtPayable.Text) & ",'Billing Against Order No." & dtGR.Cell(GrRw, 2).Text & "','" & BillNo & "')"
            MyWs.FireQuery(strSql, DsnName, UserName, Passw)
            MsgBox("RecordSaved and BillNo is:" & BillNo)

            'Continue to the next record for insertion
            Me.Cursor = Cursors.Default
            ' Resets the form for the next order: the button disabled by cmbSave_Click comes back,
            ' the line grid and totals are cleared, and the order list is reloaded without the
            ' dispatched order.
            cmbSave.Enabled = True
            GridClear(rw, cl, dtInward)
            Clear()
            LoadOrder()

        Catch ex As Exception
            ' Undoes a failed save by deleting everything stored under this bill number, returning
            ' its forms to the seller with blank bill fields, and reopening the order with status
            ' "P" and OType 'O'.
            MsgBox(ex.Message)
            'Added to reset all tables changed during a specific billed stopped for some error.All Frmno for this billed no are reset 
            'to WR with empty ChallanNo & lstmodified for particular challan or billed no. So no billed no remains blank or for wrong parties


            MyWs.FireQuery("Delete from TrnBillDetails where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TrnBillMain where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from Im_CurrentStock where RefNo='" & BillNo & "'", modObj.DsnName, modObj.UserName, modObj.Passw)
            MyWs.FireQuery("Update M_FormGeneration Set ChallanNo=" & "'',LastModified='',SoldBy='WR',Fcode='" & modObj.SoldCode & "',ActiveStatus='N',Remarks='' where ChallanNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TrnFormGeneration where InvoiceNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TrnVoucher where RefNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Update TrnOrderMain Set Status='P', OType='O' Where OrderNo='" & Microsoft.VisualBasic.Right(dtGR.Cell(GrRw, 2).Text, 5) & "' and OrderBy='" & dtGR.Cell(GrRw, 3).Text & "'", DsnName, UserName, Passw)
            Me.Cursor = Cursors.Default
            cmbSave.Enabled = True
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Must run after LoadOrderDetail, because it reads OGid; it sets SupplierId from the seller's
    ''' SoldBy prefix and FType from the order's group id.
    ''' </summary>
    Private Sub GetFtype()

        Dim StrSql As String, dt As New DataTable, ds As New DataSet

        If modObj.SoldBy = "WR" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='W'"
        ElseIf modObj.SoldBy = "D" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='D'"
        ElseIf modObj.SoldBy = "P" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='P'"
        ElseIf modObj.SoldBy = "A" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='A'"
        ElseIf modObj.SoldBy = "MP" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='MP'"
        ElseIf modObj.SoldBy = "C" Then
            StrSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='C'"
        End If
        modCon.MyWs.RetrData(ds, "M_GroupMaster", StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reads the first M_GroupMaster row, so the seller's prefix must match a group.
        SupplierId = ds.Tables("M_GroupMaster").Rows(0).Item("GroupId")
        GroupId = OGid
        ' Group ids map to type codes, for example 1 → "D", 6 → "M" and 9 → "R"; an id not listed
        ' here leaves FType at its previous value.
        If GroupId = 1 Then
            FType = "D"
        ElseIf GroupId = 2 Then
            FType = "P"
        ElseIf GroupId = 3 Then
            FType = "A"
        ElseIf GroupId = 4 Then
            FType = "MP"
        ElseIf GroupId = 6 Then
            FType = "M"
        ElseIf GroupId = 8 Then
            FType = "SP"
        ElseIf GroupId = 7 Then
            FType = "C"
        ElseIf GroupId = 9 Then
            FType = "R"
        End If
    End Sub

    ''' <summary>
    ''' Saving requires a positive available balance; the button is disabled and a wait cursor
    ''' shown, and SaveRecord restores both after success or a caught failure.
    ''' </summary>
    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        If txtAvalBal.Text <> "" AndAlso CDbl(txtAvalBal.Text) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            cmbSave.Enabled = False
            SaveRecord()
        End If
    End Sub

    ''' <summary>
    ''' Returns True for products that need no card, or when enough free forms exist for the seller
    ''' to cover the dispatch quantity in row rw: 5 free forms allow up to 5, and 6 is refused.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim dt As New DataTable, ds As New DataSet, StrSql As String, da As SqlDataAdapter
        Dim cardStatus As Char
        StrSql = "Select IsCardIssue from M_ProductMaster where ProdId='" & ProdCode & "'"
        modCon.MyWs.RetrData(ds, "M_ProductMaster", StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            cardStatus = ds.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
        End If
        ' A product not found in M_ProductMaster leaves cardStatus unset, which is not "Y", so it
        ' is treated as needing no card.
        If cardStatus = "Y" Then
            ' What counts as a free form depends on LId: LId 1 requires LastModified to be empty,
            ' LId 2 and 4 require 'Y', and LId 3 and 7 do not filter on it.
            If modCon.LId = 1 Then
                StrSql = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo"
            ElseIf modCon.LId = 2 Then
                StrSql = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo"

            ElseIf modCon.LId = 3 Or modCon.LId = 7 Then
                StrSql = "Select FormNo from M_FormGeneration where  FCode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo"

            ElseIf modCon.LId = 4 Then
                StrSql = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & modObj.SoldCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo"
            End If
            ds.Reset()
            ds = New DataSet
            modCon.MyWs.RetrData(ds, "M_FormGeneration", StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
            If ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 8).IntegerValue <= ds.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    ' CntTotal records how many free forms were found.
                    CntTotal = ds.Tables("M_FormGeneration").Rows.Count
                Else
                    CheckCardStock = False
                    MsgBox("Card Not Available", MsgBoxStyle.Information, "Check Card Stock")
                End If
            Else
                MsgBox("Plz Check Card Stock", MsgBoxStyle.Information, "Check Card Stock")
                ' With no free forms at all, the quantity is reset to 0 and the function returns
                ' False.
                dtInward.Cell(rw, 8).Text = 0
                dtInward.Focus()
                dtInward.Cell(rw, 7).SetFocus()
            End If
        Else
            CheckCardStock = True
        End If
    End Function

    ''' <summary>
    ''' Passes only when the card check passes and the seller's stock of the chosen batch (the sum
    ''' of its stock entries) is positive and not below the dispatch quantity; on failure the
    ''' quantity cell is reset to 0.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dt As New DataTable, ds As New DataSet, StrSql As String
        If CheckCardStock(dtInward.Cell(rw, 2).Text) = True Then
            StrSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & modObj.SoldCode & "'and ProdId='" & ProductCode & "' and BatchCode='" & dtInward.Cell(rw, 5).Text & "' Group By ProdId,BatchCode"
            modCon.MyWs.RetrData(ds, "IM_CurrentStock", StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
            Try
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            If ds.Tables("Im_CurrentStock").Rows.Count > 0 Then
                SaleQty = dtInward.Cell(rw, 8).IntegerValue
                CurrentStock = ds.Tables("Im_CurrentStock").Rows(0).Item("CurrentStock")
                If CurrentStock < 0 Or CurrentStock = 0 Or SaleQty > CurrentStock Then
                    MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                    dtInward.Cell(rw, 8).Text = 0
                    CheckStock = False
                    dtInward.Cell(rw, 7).SetFocus()
                Else
                    CheckStock = True
                    ' On success GridEnable re-enables dtInward cells for further entry.
                    GridEnable(2, 15, dtInward)
                End If
            Else
                ' With no stock entries for this batch the cursor returns to the row's first
                ' column and the function returns False.
                dtInward.Cell(rw, 0).SetFocus()
            End If
        End If
    End Function

    ''' <summary>
    ''' Like the dtInward focus handler: row 0 and column 0 together mean no order cell chosen yet,
    ''' so focus goes to the first order's tick box.
    ''' </summary>
    Private Sub dtGR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtGR.GotFocus
        GrRw = dtGR.ActiveCell.Row
        GrCl = dtGR.ActiveCell.Col

        If GrRw = 0 And GrCl = 0 Then
            dtGR.Cell(1, 1).SetFocus()
        Else
            dtGR.Cell(GrRw, GrCl).SetFocus()
        End If
    End Sub

    Private Sub dtGR_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtGR.RowColChange
        GrCl = e.Col
        GrRw = e.Row
    End Sub

    ''' <summary>
    ''' Ticking an order loads its lines, its party type and the party's balance; clearing the tick
    ''' empties the line grid and the balance boxes, which also stops cmbSave_Click from saving.
    ''' </summary>
    Private Sub dtGR_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles dtGR.CellChange

        If dtGR.Cell(GrRw, 1).Text = "1" Then
            LoadOrderDetail()
            GetFtype()
            GetPartyBalance(Trim(dtGR.Cell(GrRw, 3).Text))
            ' Bal must be taken after GetPartyBalance fills txtAvalBal, because Display subtracts
            ' every later payable from this value.
            Bal = txtAvalBal.Text
            dtInward.Focus()
            dtInward.Cell(rw, 1).SetFocus()
        Else
            GridClear(rw, cl, dtInward)
            txtBal.Text = ""
            txtAvalBal.Text = ""
            txtCrLimit.Text = ""
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the total boxes; the balance boxes are handled by dtGR_CellChange.
    ''' </summary>
    Private Sub Clear()
        txtRndOff.Text = ""
        txtTax.Text = ""
        txtTotalAmt.Text = ""
        txtTotBv.Text = ""
        txtTotKitBv.Text = ""
        txtPayable.Text = ""
    End Sub

    ''' <summary>
    ''' Makes the computed total boxes read-only with a grey background, since Display overwrites
    ''' them.
    ''' </summary>
    Private Sub DisableText()
        txtTotBv.Enabled = False
        txtTotBv.BackColor = Color.WhiteSmoke
        txtTotKitBv.Enabled = False
        txtTotKitBv.BackColor = Color.WhiteSmoke
        txtPayable.Enabled = False
        txtPayable.BackColor = Color.WhiteSmoke
        txtRndOff.Enabled = False
        txtRndOff.BackColor = Color.WhiteSmoke
        txtTotalAmt.Enabled = False
        txtTotalAmt.BackColor = Color.WhiteSmoke
        txtTax.Enabled = False
        txtTax.BackColor = Color.WhiteSmoke
    End Sub

    Private Function VerifyStock() As Boolean
        Dim dtTemp As New DataSet, StrSql As String
        StrSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where Fcode='" & modObj.SoldCode & "' and ProdId='" & dtInward.Cell(rw, 2).Text & "' Group By ProdId,BatchCode"
        modCon.MyWs.RetrData(dtTemp, "Im_CurrentStock", StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
        If dtTemp.Tables("Im_CurrentStock").Rows(0).Item("CurrentStock") > 0 Then
            VerifyStock = True
        Else
            VerifyStock = False
        End If
    End Function

    ''' <summary>
    ''' Balance is the party's vouchers credited minus those debited, and the available balance adds
    ''' the party's summed credit limit: credits 5000, debits 3200 and limit 1000 give balance 1800
    ''' and available 2800.
    ''' </summary>
    Private Function GetPartyBalance(ByVal PCode As String)
        Dim dt As New DataTable, ds As New DataSet, StrSql As String
        ' This local Bal hides the form field Bal; the field is set by dtGR_CellChange from
        ' txtAvalBal after this function returns.
        Dim Debit As Double, Credit As String, CrLimit As Double, AvalBal As Double, Bal As Double
        ' The CASE turns a null sum into 0, so a party with no vouchers or no limit rows gets 0
        ' rather than a null.
        StrSql = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher where DrTo='" & PCode & "'"
        Debit = CDbl(modCon.MyWs.GetData(StrSql, modObj.DsnName, modObj.UserName, modObj.Passw))
        StrSql = ""
        StrSql = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher where CrTo='" & PCode & "'"
        Credit = modCon.MyWs.GetData(StrSql, modObj.DsnName, modObj.UserName, modObj.Passw)
        StrSql = ""
        StrSql = "Select Case When Sum(MaxAmount) is Null then 0 else Sum(MaxAmount) end as CreditLimit from M_PartyWiseBillCondition Where PartyCode='" & PCode & "'"
        CrLimit = CDbl(modCon.MyWs.GetData(StrSql, modObj.DsnName, modObj.UserName, modObj.Passw))
        Bal = CDbl(Credit) - Debit
        AvalBal = Bal + CrLimit
        txtBal.Text = Bal
        txtCrLimit.Text = CrLimit
        txtAvalBal.Text = AvalBal
    End Function
End Class
