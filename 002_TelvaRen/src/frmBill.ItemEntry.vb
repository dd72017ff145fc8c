' Handles item entry in a billing grid. A row starts as a barcode or product code in column 1. It
' is resolved to a product, a batch and a barcode, priced from the cached product and
' party-discount tables, and checked against stock before its quantity is accepted. The KeyDown
' handler drives the flow by the current column, which RowColChange keeps in the form fields rw
' and cl. It calls GetBarCode or FillBatch, then CheckDuplicate, then GetProductName, which fills
' the display columns, locks them and writes the rate. SearchProduct and SearchBatch must be set
' before GetProductName and the quantity check, because these read those fields rather than the
' grid.
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class frmBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Enter is handled in three separate blocks, one for each of columns 1, 2 and 8, and F2
    ''' deletes the current row. Any block that ends with Exit Sub also skips the EG assignment at
    ''' the end.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                ' rw is set to dtInward.Rows after a deletion or a failed stock check, which is
                ' one past the last row, so it is pulled back to the last valid index here.
                If rw >= dtInward.Rows Then rw = dtInward.Rows - 1
                ' The batch cell is unlocked so that a batch can be picked when the text is not a
                ' barcode.
                dtInward.Cell(rw, 2).Locked = False
                ' Pressing Enter on an empty code cell ends item entry and moves focus to the save
                ' button.
                If dtInward.Cell(rw, 1).Text = "" Then
                    cmbSave.Focus()
                    Exit Sub
                End If
                ' When column 1 matches a barcode, GetBarCode overwrites cells 1 to 3 with the
                ' product, batch and barcode, so the row is resolved at once. Otherwise the text
                ' is taken as a product id, and its in-stock batches are loaded into the column 2
                ' combo for the user to pick.
                If GetBarCode() = True Then
                    If CheckDuplicate() = False Then
                        ' GetProductName reads these shared fields, not the grid, so they have to
                        ' be set first.
                        SearchProduct = dtInward.Cell(rw, 1).Text
                        SearchBatch = dtInward.Cell(rw, 2).Text
                        SearchBarCode = dtInward.Cell(rw, 3).Text
                        GetProductName()
                    End If
                Else
                    FillBatch(dtInward.Cell(rw, 1).Text)
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                    Exit Sub
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If cl = 2 Then
                ' Builds "batch/product" in column 3 from the selected batch and the product code.
                ' For example, B01 and P100 give "B01/P100".
                dtInward.Cell(rw, 3).Text = dtInward.ComboBox(2).GetItemValue(dtInward.ComboBox(2).SelectedIndex) & "/" & dtInward.Cell(rw, 1).Text
                If InStr(dtInward.Cell(rw, 3).Text, "/") Then
                    ' This is the form's own Split. It leaves the pieces in SecondryValue, where
                    ' piece 0 is the batch and piece 1 the product, so the example writes P100
                    ' back to column 1 and B01 to column 2.
                    Split(dtInward.Cell(rw, 3).Text)
                    dtInward.Cell(rw, 1).Text = SecondryValue(1)
                    dtInward.Cell(rw, 2).Text = SecondryValue(0)
                End If
                SearchProduct = dtInward.Cell(rw, 1).Text
                SearchBatch = dtInward.Cell(rw, 2).Text
                If CheckDuplicate() = False Then
                    GetProductName()
                End If
                ' On the first row the current row's quantity cell is tested. On later rows the
                ' previous row's quantity cell is tested, and a different helper is called.
                If rw = 1 Then
                    If dtInward.Cell(rw, 8).Text <> "" Then
                        GridDisableRow(rw - 1, rw - 1, cl, dtInward)
                    End If
                Else
                    If dtInward.Cell(rw - 1, 8).Text <> "" Then
                        GridDisableSingleRow(1, rw - 1, 7, dtInward, rw)
                    End If
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If cl = 8 Then
                ' The quantity must be positive. Zero or a negative value sends focus back to
                ' column 7.
                If dtInward.Cell(rw, 8).IntegerValue = 0 Or dtInward.Cell(rw, 8).IntegerValue < 0 Then
                    MsgBox("Quantity must be greater then 0")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If
                ' The return value of CheckStock is ignored here. Two stock figures follow: the
                ' summed Im_CurrentStock quantity, and then CurrentStock.
                CheckStock(SearchProduct)
                ' The product and batch are upper-cased, and quotes are doubled before they are
                ' embedded in the query. If the sum is 5 and the requested quantity is 8, the
                ' quantity cell is cleared and entry returns to column 7.
                Dim qrystock As String = "Select Sum(Qty) from Im_CurrentStock where FCode='" & Replace(SoldCode, "'", "''") & "' and ProdId='" & UCase(Replace(dtInward.Cell(rw, 1).Text, "'", "''")) & "' and BatchCode='" & UCase(Replace(SearchBatch, "'", "''")) & "'"
                Dim chkstock As Integer = MyWs.GetData(qrystock, DsnName, UserName, Passw)
                ' A stock sum of zero or less is rejected whatever quantity was asked for.
                If chkstock < dtInward.Cell(rw, 8).IntegerValue Or chkstock = 0 Or chkstock < 0 Then
                    MsgBox("Stock Not available plz adjust Qty")
                    dtInward.Cell(rw, 8).Text = ""
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If
                If dtInward.Cell(rw, 8).IntegerValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If
                CalculateAmount()
                Display()
                ' Column 15 holds the IsCardIssue flag copied in GetProductName. For "Y" products
                ' the quantity is also capped by CntTotal, which is read after CalculateAmount and
                ' Display have run.
                If dtInward.Cell(rw, 15).Text = "Y" And dtInward.Cell(rw, 8).IntegerValue > CntTotal Then
                    MsgBox("Insufficient Stock,Plz adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If
                ' When LId is 1 and the group is 2 or above, an available balance of zero or less
                ' blocks the item. txtAvalBal.Text is converted to a number for this comparison,
                ' so text that is not numeric throws.
                If LId = 1 Then
                    If GroupId >= 2 Then
                        If txtAvalBal.Text = 0 Or txtAvalBal.Text < 0 Then
                            MsgBox("Insufficient Balance,Plz adjust Quantity", MsgBoxStyle.Information, "Check Party Balance")
                            dtInward.Focus()
                            dtInward.Cell(rw, 7).SetFocus()
                            Exit Sub
                        End If
                    Else
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                    End If
                End If
                ' Once quantity passes every check, the row is locked from column 15 down to
                ' column 8.
                GridDisable(rw, 15, 8, dtInward)
                ' A new offer form is created for each accepted quantity. FreeProduct and PQty are
                ' set first so that ChkOffer and the offer form can read the product and quantity.
                ObjOffer = New frmOffer
                FreeProduct = dtInward.Cell(rw, 1).Text
                PQty = dtInward.Cell(rw, 8).IntegerValue
                ' When an offer applies, the offer form is shown with focus on its cell (2,1), and
                ' the billing grid moves on to column 0 of the next row.
                If ChkOffer(dtInward.Cell(rw, 1).Text) = True Then
                    OfferFlagForm = 1
                    ObjOffer.IsMdiContainer = True
                    ObjOffer.StartPosition = FormStartPosition.CenterScreen
                    ObjOffer.Show()
                    ObjOffer.dtInward.Cell(2, 1).SetFocus()
                    dtInward.Cell(rw + 1, 0).SetFocus()
                Else
                    ' With no offer, the current row's colours in ObjBilling's grid are reset to
                    ' black on white, earlier rows are disabled, and focus moves to column 0 of
                    ' the next row.
                    For i As Integer = 0 To dtInward.Rows - 1
                        If dtInward.Cell(rw, 1).Text = "" Then
                        Else
                            For j = 1 To ObjBilling.dtInward.Cols - 1
                                ObjBilling.dtInward.Cell(rw, j).BackColor = System.Drawing.Color.White
                                ObjBilling.dtInward.Cell(rw, j).ForeColor = System.Drawing.Color.Black
                            Next
                            If rw = 1 Then
                                GridDisable(rw - 1, cl, 8, dtInward)
                            Else
                                GridDisableRow(1, rw - 1, 15, dtInward)
                            End If
                            dtInward.Cell(rw + 1, 0).SetFocus()
                        End If
                    Next
                End If
            End If
        End If
        ' After confirmation the row is deleted and one row is appended, so the grid's row count
        ' stays the same. rw is then left one past the last row, and the column 1 Enter handler
        ' clamps it back.
        If e.KeyCode = Keys.F2 Then
            If MsgBox("Are you Sure You want to Delete this Item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If rw = 1 Then
                    dtInward.Row(rw).Delete()
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Focus()
                    dtInward.Cell(dtInward.Rows - 1, 1).SetFocus()
                    CalculateAmount()
                    Display()
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                    rw = dtInward.Rows
                Else
                    dtInward.Row(rw).Delete()
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Focus()
                    dtInward.Cell(dtInward.Rows - 1, 1).SetFocus()
                    rw = dtInward.Rows
                    CalculateAmount()
                    Display()
                End If
            End If
        End If
        EG = True
    End Sub
    ''' <summary>
    ''' Looks up column 1 as a barcode by joining the batch, barcode and product masters on product
    ''' and batch. The first match fills columns 1 to 3, and no match returns False with the row
    ''' left untouched. MyFlag is set to True either way.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim MyDs As New DataSet
        Dim qry As String = "Select a.ProdId,b.ProdId,c.ProductName,b.BarCode,a.BatchNo,a.Mrp,a.Dp,a.Bv,c.IsCardIssue,c.IsDiscount from M_BatchMaster as a,M_BarCodeMaster as b," & _
                                 "M_ProductMaster as c where a.ProdId=b.ProdId and a.ProdId=c.ProdId and a.BatchNo=b.BatchNo and b.BarCode='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'"
        MyWs.RetrData(MyDs, "M_BatchMaster", qry, DsnName, UserName, Passw)
        MyFlag = True
        If MyDs.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = MyDs.Tables("M_BatchMaster").Rows(0).Item("ProdId")
            dtInward.Cell(rw, 2).Text = MyDs.Tables("M_BatchMaster").Rows(0).Item("BatchNo")
            dtInward.Cell(rw, 3).Text = MyDs.Tables("M_BatchMaster").Rows(0).Item("BarCode")
        Else
            GetBarCode = False
        End If

    End Function
    ''' <summary>
    ''' Binds the column 2 combo to the batch codes whose summed Im_CurrentStock quantity for this
    ''' product under SoldCode is above zero. The combo shows and returns the batch code itself.
    ''' </summary>
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim MyDs As New DataSet
        dtInward.ComboBox(2).Locked = False
        Dim ChkQh As String = "Select Distinct BatchCode from Im_CurrentStock where ProdId='" & Replace(ProductCode, "'", "''") & "' and FCode='" & Replace(SoldCode, "'", "''") & "' Group By BatchCode Having Sum(Qty)>0"
        MyWs.RetrData(MyDs, "M_BatchMaster", ChkQh, DsnName, UserName, Passw)
        dtInward.ComboBox(2).AutoComplete = False
        dtInward.ComboBox(2).DataSource = MyDs.Tables("M_BatchMaster")
        dtInward.ComboBox(2).DisplayMember = "BatchCode"
        dtInward.ComboBox(2).ValueMember = "BatchCode"
        ' Index 0 is the first entry of the list.
        dtInward.ComboBox(2).SelectedIndex = 0
    End Function
    ''' <summary>
    ''' Splits on "/" into the shared SecondryValue. Empty input only shows a message, which leaves
    ''' SecondryValue holding whatever it held before.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        Dim SplitValue() As String
        If Value = "" Then
            MsgBox("Please Enter BarCode")
        Else
            SecondryValue = Value.Split("/")
        End If
    End Function
    ''' <summary>
    ''' Splits on the given separator and puts piece 0 into the party name and piece 1 into the
    ''' party code, so the value must contain the separator.
    ''' </summary>
    Private Function SplitName(ByVal SplitTo As String, ByVal Value As String)
        Dim SplitValue() As String
        If Value = "" Then
            MsgBox("Please Enter BarCode")
        Else
            SecondryValue = Value.Split(SplitTo)
            txtPartyName.Text = SecondryValue(0)
            txtPartyCode.Text = SecondryValue(1)
        End If
    End Function
    ''' <summary>
    ''' Keeps rw and cl in step with the active cell, and every handler here reads them.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' A party name must be entered before the grid can be used. Focus landing on the header cell
    ''' (0,0) is redirected to (1,1).
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        If txtPartyName.Text = "" Then
            txtPartyName.Focus()
        Else
            rw = dtInward.ActiveCell.Row
            cl = dtInward.ActiveCell.Col
            If rw = 0 And cl = 0 Then
                dtInward.Cell(1, 1).SetFocus()
            Else
                dtInward.Cell(rw, cl).SetFocus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Stores the product's IsCardIssue value from M_ProductMaster in KitProduct.
    ''' </summary>
    Private Function CheckKitProduct(ByVal ProductCode As String)
        Dim ChkQh As String = "Select IsCardIssue from M_ProductMaster where ProdId='" & Replace(ProductCode, "'", "''") & "'"
        KitProduct = MyWs.GetData(ChkQh, DsnName, UserName, Passw)
    End Function
    ''' <summary>
    ''' Proceeds only when CheckStock(SearchProduct) and LoadTax both succeed. Product data comes
    ''' from the cached GroupDs tables, not from a query, and ProductFound stays False unless a
    ''' product row matches.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim price As Double
        Dim ProductFound As Boolean
        Dim Disc_Amt As Double
        Dim Commission As Double
        If SCard.IsCardInserted Then
        End If
        If CheckStock(SearchProduct) Then
            If LoadTax() Then
                Dim dtproduct As New DataTable
                Dim dtdup As New DataTable
                Dim ds As New DataSet
                Dim obj As New DataSet
                Dim dttemp As New DataTable
                dttemp.Reset()
                dttemp = GroupDs.Tables("M_ProductMaster").Clone
                MyFlag = False

                ' When several rows share the product id, each one overwrites the cells, so the
                ' last row wins. MyFlag stays False if none match, and the row is cleared at the
                ' end.
                Dim dataRows() As DataRow = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & Replace(SearchProduct, "'", "''") & "'")
                For b As Integer = 0 To dataRows.Length - 1
                    Dim drRow As DataRow = dataRows(b)
                    dttemp.ImportRow(drRow)
                    Dim getcmp As String = drRow.Item("Company")
                    ProductFound = True
                    MyFlag = True
                    ' The columns filled are 4 for the name, 5 for MRP, 7 for BV, 17 for PV and 15
                    ' for IsCardIssue. DP is kept in price for the rate calculation below.
                    dtInward.Cell(rw, 4).Text = drRow.Item("ProductName")
                    dtInward.Cell(rw, 5).Text = drRow.Item("MRP")
                    dtInward.Cell(rw, 7).Text = drRow.Item("BV")
                    dtInward.Cell(rw, 17).Text = drRow.Item("PV")
                    price = drRow.Item("DP")
                    IsDiscount = drRow.Item("IsDiscount")
                    CardIssue = drRow.Item("IsCardIssue")
                    dtInward.Cell(rw, 15).Text = CardIssue
                Next
                With dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True
                    .Cell(rw, 5).Locked = True
                    .Cell(rw, 6).Locked = True
                    .Cell(rw, 7).Locked = True
                    .Cell(rw, 9).Locked = True
                    .Cell(rw, 10).Locked = True
                    .Cell(rw, 11).Locked = True
                    .Cell(rw, 12).Locked = True
                    .Cell(rw, 13).Locked = True
                    .Cell(rw, 14).Locked = True
                    .Cell(rw, 15).Locked = True
                End With
                dtproduct = GroupDs.Tables("M_PartyDiscount").Clone
                ' Commission comes from the last M_PartyDiscount row for the selected category,
                ' and it stays 0 when there is none.
                Dim dataRows1() As DataRow = GroupDs.Tables("M_PartyDiscount").Select("GroupId='" & Val(cmbCategory.SelectedValue) & "'")
                For i As Integer = 0 To dataRows1.Length - 1
                    Dim drRow As DataRow = dataRows1(i)
                    dtproduct.ImportRow(drRow)
                    Commission = drRow.Item("Commission")
                Next
                GroupId = Val(cmbCategory.SelectedValue)
                ' Worked example with DP 118 and ProdTax 18. Group 1 halves the price to 59 and
                ' does not remove tax. Groups 6 and 9 only remove tax, giving 118/118*100 = 100;
                ' they are tested before the ">= 2" branch. Other groups of 2 or above with
                ' IsDiscount "Y", Commission 10 and ExtraDiscount 2 give 118-11.8-2 = 104.2, then
                ' 88.305. Groups below 1 keep the DP unchanged.
                If GroupId = 1 Then
                    Disc_Amt = price / 2
                    price = price - Disc_Amt
                ElseIf GroupId = 6 Then
                    price = (price / (100 + ProdTax)) * 100
                ElseIf GroupId = 9 Then
                    price = (price / (100 + ProdTax)) * 100
                ElseIf GroupId >= 2 Then
                    If IsDiscount = "Y" Then
                        Disc_Amt = price * Commission / 100
                        price = price - Disc_Amt
                    End If
                    If GetExtraDiscount(SearchProduct) = True Then
                        price = price - ExtraDiscount
                    End If
                    price = (price / (100 + ProdTax)) * 100
                End If
                ' The rate is shown with two decimals, so 88.305 is displayed as "88.31".
                dtInward.Cell(rw, 6).Text = Format(price, ".00")
                dtInward.Cell(rw, 7).SetFocus()
            Else
                MyFlag = False
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
            End If
        Else
            ' When stock fails, the row is cleared through column 15, rw is moved past the last
            ' row and the totals are recalculated.
            With dtInward
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
            End With
            GridClearSingleRow(rw, 1, 15, dtInward, rw)
            rw = dtInward.Rows
            CalculateAmount()
            Display()
            dtInward.AutoRedraw = True
            dtInward.Refresh()
        End If
        ' This also covers a failed LoadTax and a product id missing from the cache. In those
        ' cases the row is cleared through column 16.
        If MyFlag = False Then
            GridClearRow(rw, rw, 16, dtInward)
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If
        Return ProductFound
    End Function
    ''' <summary>
    ''' Reads the first extra discount for the current GroupId and product into the shared
    ''' ExtraDiscount. GetProductName subtracts it as a flat amount before tax is removed.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim ms As New DataSet
        Dim qry As String = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & GroupId & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(ms, "M_ExtraDiscount", qry, DsnName, UserName, Passw)
        If ms.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ExtraDiscount = ms.Tables("M_ExtraDiscount").Rows(0).Item("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function
    ''' <summary>
    ''' Works like GetProductName, but it takes the product code from column 2 and queries the
    ''' database instead of the cache. It requires at least one M_PartyDiscount row for the
    ''' category, because Rows(0) is read without a check.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim dtproduct, dtdup As New DataTable
        Dim price As Double
        Dim ProductFound As Boolean
        Dim Disc_Amt As Double
        Dim Commission As Double
        Dim ds As New DataSet
        Dim obj As New DataSet
        If CheckStock(dtInward.Cell(rw, 2).Text) Then
            If LoadTax() Then
                Dim qrySel As String = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "' "
                MyWs.RetrData(ds, "M_ProductMaster", qrySel, DsnName, UserName, Passw)
                If ds.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First")
                    ProductFound = False
                    dtInward.Cell(rw, 1).Text = ""
                    dtInward.Cell(rw, 2).Text = ""
                    dtInward.Cell(rw, 3).Text = ""
                    dtInward.Cell(rw, 0).SetFocus()
                Else
                    ProductFound = True
                    If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
                        dtInward.Cell(rw, 4).Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                        dtInward.Cell(rw, 5).Text = ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
                        dtInward.Cell(rw, 7).Text = ds.Tables("M_ProductMaster").Rows(0).Item("BV")
                        price = ds.Tables("M_ProductMaster").Rows(0).Item("DP")
                        CatId = ds.Tables("M_ProductMaster").Rows(0).Item("CatId")
                        CardIssue = ds.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                        dtInward.Cell(rw, 15).Text = CardIssue
                    End If
                    With dtInward
                        .Cell(rw, 2).Locked = True
                        .Cell(rw, 3).Locked = True
                        .Cell(rw, 4).Locked = True
                        .Cell(rw, 5).Locked = True
                        .Cell(rw, 6).Locked = True
                        .Cell(rw, 7).Locked = True
                        .Cell(rw, 9).Locked = True
                        .Cell(rw, 10).Locked = True
                        .Cell(rw, 11).Locked = True
                        .Cell(rw, 12).Locked = True
                        .Cell(rw, 13).Locked = True
                        .Cell(rw, 14).Locked = True
                        .Cell(rw, 15).Locked = True
                    End With
                    Dim GrpId As String = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & Val(cmbCategory.SelectedValue) & "'"
                    MyWs.RetrData(obj, "M_PartyDiscount", GrpId, DsnName, UserName, Passw)
                    GroupId = Val(cmbCategory.SelectedValue)
                    Commission = obj.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    ' Group 1 halves the DP. Every other group applies Commission and then removes
                    ' tax. The result is shown with four decimals.
                    If GroupId = 1 Then
                        Disc_Amt = price / 2
                        price = price - Disc_Amt
                    Else
                        Disc_Amt = price * Commission / 100
                        price = price - Disc_Amt
                        price = (price / (100 + ProdTax)) * 100
                    End If
                    dtInward.Cell(rw, 6).Text = Format(price, ".0000")
                    dtInward.Cell(rw, 7).SetFocus()
                End If
            Else
                ' When LoadTax fails, SF is set to "N" and the code, batch and barcode cells are
                ' cleared.
                SF = "N"
                dtInward.Cell(rw, 1).Text = ""
                dtInward.Cell(rw, 2).Text = ""
                dtInward.Cell(rw, 3).Text = ""
            End If
        Else
            ' Redraw is switched off while the stock message is shown, then switched back on once
            ' focus has returned to the row.
            dtInward.AutoRedraw = False
            MsgBox("Stock Not Available for Product" & dtInward.Cell(rw, 2).Text)
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            dtInward.AutoRedraw = True
        End If
        Return ProductFound
    End Function
End Class
