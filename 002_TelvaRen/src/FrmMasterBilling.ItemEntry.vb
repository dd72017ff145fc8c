' Handles item entry on the billing grid dtInward, where each row is a product line with a product
' code or barcode in column 1, a batch in column 2 and a quantity in column 8. The KeyDown handler
' drives entry column by column. Enter on column 1 resolves a barcode or loads batches, and Enter
' on column 2 joins batch and product and fetches product details. Enter on column 8 checks the
' quantity against stock, recalculates totals and may open the offer form. GetProductName fills
' name, MRP, BV, PV and a group-dependent net price from the cached GroupDs tables. The form-level
' rw and cl fields are kept on the active cell by RowColChange and GotFocus, so grid access
' follows the current row.
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each key press is checked against Enter on columns 1, 2 and 8 and against F2; paths that end
    ''' in Exit Sub skip setting EG at the bottom.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If cl = 1 Then
                    ' rw can equal Rows after a delete or a failed stock check sets rw =
                    ' dtInward.Rows, so it is clamped to the last row before any cell is read.
                    If rw >= dtInward.Rows Then
                        rw = dtInward.Rows - 1
                    End If
                    ' The batch cell is unlocked because GetProductName locks columns 2 to 7 and 9
                    ' to 15 once a product is filled; re-entering column 1 reopens the batch for a
                    ' new lookup.
                    dtInward.Cell(rw, 2).Locked = False
                    ' An empty code in column 1 means entry is finished, so focus moves to the
                    ' save control.
                    If dtInward.Cell(rw, 1).Text = "" Then
                        cmbSave.Focus()
                        Exit Sub
                    Else
                        ' A barcode hit rewrites columns 1 to 3 with product, batch and barcode,
                        ' so no batch has to be chosen; otherwise column 1 is treated as a product
                        ' code, its in-stock batches are loaded into the column 2 combo and focus
                        ' stays on column 1.
                        If GetBarCode() = True Then
                            If CheckDuplicate() = False Then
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
            End If

            If e.KeyCode = Keys.Enter Then
                If cl = 2 Then
                    ' Builds "batch/product" in column 3 from the chosen batch and the typed code,
                    ' then the form's Split breaks it apart: batch B12 and product P100 give
                    ' B12/P100, so SecondryValue(0) B12 goes to column 2 and SecondryValue(1) P100
                    ' to column 1.
                    dtInward.Cell(rw, 3).Text = dtInward.ComboBox(2).GetItemValue(dtInward.ComboBox(2).SelectedIndex) & "/" & dtInward.Cell(rw, 1).Text
                    If InStr(dtInward.Cell(rw, 3).Text, "/") Then Split(dtInward.Cell(rw, 3).Text) : dtInward.Cell(rw, 1).Text = SecondryValue(1) : dtInward.Cell(rw, 2).Text = SecondryValue(0)
                    SearchProduct = dtInward.Cell(rw, 1).Text
                    SearchBatch = dtInward.Cell(rw, 2).Text
                    If CheckDuplicate() = False Then GetProductName()
                    ' Row 1 checks its own quantity cell and later rows check the previous row's
                    ' quantity before the grid disabling helpers are called.
                    If rw = 1 Then
                        If Not dtInward.Cell(rw, 8).Text = "" Then
                            GridDisableRow(rw - 1, rw - 1, cl, dtInward)
                        End If
                    Else
                        If Not dtInward.Cell(rw - 1, 8).Text = "" Then
                            GridDisableSingleRow(1, rw - 1, 7, dtInward, rw)
                        End If
                    End If


                End If
            End If

            If e.KeyCode = Keys.Enter Then
                If cl = 8 Then

                ' Zero or negative quantities are rejected and focus returns to column 7, the cell
                ' before quantity.
                If dtInward.Cell(rw, 8).IntegerValue = 0 Or dtInward.Cell(rw, 8).IntegerValue < 0 Then
                    MsgBox("Quantity must be greater then 0", MsgBoxStyle.OkOnly)
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If

                    CheckStock(SearchProduct)

                    ' Sums stock for SoldCode, the product and the batch; codes are uppercased and
                    ' single quotes doubled for the SQL literal.
                    Dim Store As String = "Select Sum(Qty) from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" + UCase(Replace(dtInward.Cell(rw, 1).Text, "'", "''")) + "' and BatchCode='" + UCase(Replace(SearchBatch, "'", "''")) + "'"
                    Dim x As Integer = MyWs.GetData(Store, DsnName, UserName, Passw)
                    ' The summed stock must be positive and at least the entered quantity; stock 5
                    ' with quantity 6 clears the quantity and returns focus.
                    If x < dtInward.Cell(rw, 8).IntegerValue Or x = 0 Or x < 0 Then
                        MsgBox("Stock Not available plz adjust Qty")
                        dtInward.Cell(rw, 8).Text = ""
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                        Exit Sub
                    End If

                ' A second limit compares the quantity against the CurrentStock field.
                If dtInward.Cell(rw, 8).IntegerValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub

                End If
                ' Totals are recalculated before the card check, so Display already reflects the
                ' new quantity even if that check then rejects the row.
                CalculateAmount()
                Display()


                ' Column 15 holds the IsCardIssue flag written by GetProductName; for such
                ' products the quantity is also capped by CntTotal.
                If dtInward.Cell(rw, 15).Text = "Y" And dtInward.Cell(rw, 8).IntegerValue > CntTotal Then

                    MsgBox("Insufficient Stock,Plz adjust Quantity", MsgBoxStyle.Information, "Check Party Balance")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If


                If LId = 1 Then
                    If GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8 Or GroupId = 7 Then
                        dtInward.Cell(rw, 7).SetFocus()
                    Else
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                    End If

                End If


                    GridDisable(rw, 15, 8, dtInward)

                    ' A new frmOffer is created for each confirmed quantity, and FreeProduct and
                    ' PQty record the product and quantity before ChkOffer runs.
                    ObjOffer = New frmOffer()
                    FreeProduct = dtInward.Cell(rw, 1).Text
                    PQty = dtInward.Cell(rw, 8).IntegerValue


                    ' When ChkOffer reports an offer, the offer form is shown centered with focus
                    ' on its first data cell and the billing grid moves to column 0 of the next
                    ' row; otherwise the row is recolored and focus also moves to the next row.
                    If ChkOffer(dtInward.Cell(rw, 1).Text) = True Then

                        OfferFlagForm = 2
                        ObjOffer.IsMdiContainer = True
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.Show()
                        ObjOffer.dtInward.Cell(2, 1).SetFocus()
                        dtInward.Cell(rw + 1, 0).SetFocus()
                    Else

                        For i As Integer = 0 To dtInward.Rows - 1

                            If dtInward.Cell(rw, 1).Text = "" Then

                            Else
                                ' Resets colors of every column except 0 in row rw on the grid of
                                ' ObjMasterBilling.
                                For j = 1 To ObjMasterBilling.dtInward.Cols - 1

                                    ObjMasterBilling.dtInward.Cell(rw, j).BackColor = Color.White
                                    ObjMasterBilling.dtInward.Cell(rw, j).ForeColor = Color.Black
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

            ' F2 deletes the current row after confirmation and appends a blank row so the row
            ' count is unchanged, then recalculates totals; rw ends at Rows, one past the last
            ' row, which the column 1 clamp corrects on the next Enter.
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


            ' EG is set only when the handler finishes without an Exit Sub or exception.
            EG = True

        Catch ex As Exception
            ' Any exception is shown as a message and swallowed, leaving the grid as it was at the
            ' failing step.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Treats column 1 as a barcode, joining batch, barcode and product masters on product and
    ''' batch. On a match the first row's product, batch and barcode overwrite columns 1 to 3 and
    ''' True is returned; MyFlag is set True either way.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim DsBarCode As New DataSet
        Dim strQry As String = "Select a.ProdId,b.ProdId,c.ProductName,b.BarCode,a.BatchNo,a.Mrp,a.Dp,a.Bv,c.IsCardIssue,c.IsDiscount from M_BatchMaster as a,M_BarCodeMaster as b,M_ProductMaster as c where a.ProdId=b.ProdId and a.ProdId=c.ProdId and a.BatchNo=b.BatchNo and b.BarCode='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'"
        MyWs.RetrData(DsBarCode, "M_BatchMaster", strQry, DsnName, UserName, Passw)
        MyFlag = True
        If DsBarCode.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = DsBarCode.Tables("M_BatchMaster").Rows(0)("ProdId")
            dtInward.Cell(rw, 2).Text = DsBarCode.Tables("M_BatchMaster").Rows(0)("BatchNo")
            dtInward.Cell(rw, 3).Text = DsBarCode.Tables("M_BatchMaster").Rows(0)("BarCode")
        Else
            Return False
        End If



    End Function
    ''' <summary>
    ''' Binds to the column 2 combo the distinct batches of the product whose summed Im_CurrentStock
    ''' quantity for SoldCode is above zero, using BatchCode for both display and value, and
    ''' preselects the first one.
    ''' </summary>
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim ds As New DataSet
        Dim sqlstr As String
        dtInward.ComboBox(2).Locked = False

        sqlstr = "Select Distinct BatchCode from Im_CurrentStock where ProdId='" + Replace(ProductCode, "'", "''") + "' and FCode='" & SoldCode & "' Group By BatchCode Having Sum(Qty)>0"
        MyWs.RetrData(ds, "M_BatchMaster", sqlstr, DsnName, UserName, Passw)

        dtInward.ComboBox(2).AutoComplete = False
        dtInward.ComboBox(2).DataSource = ds.Tables("M_BatchMaster")
        dtInward.ComboBox(2).DisplayMember = "BatchCode"
        dtInward.ComboBox(2).ValueMember = "BatchCode"
        dtInward.ComboBox(2).SelectedIndex = 0

    End Function
    ''' <summary>
    ''' Splits on slash into the shared SecondryValue array; an empty value only shows a prompt and
    ''' leaves SecondryValue unchanged. As a one-argument form member, it is what the unqualified
    ''' Split call in the KeyDown handler resolves to.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
            Exit Function
        Else
            SecondryValue = Value.Split("/"c)
        End If

    End Function
    ''' <summary>
    ''' Splits Value on the first character of SplitTo, putting part 0 into the party name and part
    ''' 1 into the party code; Alpha-1001 with "-" gives name Alpha and code 1001. Value must
    ''' contain the separator, since a single element makes index 1 throw.
    ''' </summary>
    Private Function SplitName(ByVal SplitTo As String, ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
            Exit Function
        Else
            SecondryValue = Value.Split(CChar(SplitTo))
            txtPartyName.Text = SecondryValue(0)
            txtPartyCode.Text = SecondryValue(1)
        End If

    End Function
    ''' <summary>
    ''' Keeps the shared rw and cl fields on the active cell; the other methods read the grid
    ''' through them.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    ''' <summary>
    ''' Focus is refused until a party name is entered, and the fixed top-left cell (0,0) is
    ''' redirected to row 1 column 1 so entry starts on a data cell.
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        If txtPartyName.Text = "" Then
            txtPartyName.Focus()
            Exit Sub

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
        Dim strQry As String
        strQry = "Select IsCardIssue from M_ProductMaster where ProdId='" & Replace(ProductCode, "'", "''") & "'"
        KitProduct = MyWs.GetData(strQry, DsnName, UserName, Passw)
    End Function
    ''' <summary>
    ''' Fills the current row for SearchProduct from the cached GroupDs tables without querying the
    ''' database. It returns True only when a matching product row exists; a False MyFlag clears the
    ''' row at the end.
    ''' </summary>
    Private Function GetProductName() As Boolean
        If SCard.IsCardInserted() = True Then


        End If
        If CheckStock(SearchProduct) = True Then
            If LoadTax() = True Then
                Dim dtTblData As DataTable
                Dim CloneParty As New DataTable
                Dim DsP As New DataSet
                Dim DsK As New DataSet
                Dim DP As Double
                dtTblData = New DataTable
                dtTblData.Reset()
                dtTblData = GroupDs.Tables("M_ProductMaster").Clone
                MyFlag = False

                ' Matching rows are copied into dtTblData; if several match, the last one's values
                ' remain in the cells and in DP.
                Dim dRows() As DataRow = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & SearchProduct & "'")
                For Each dr As DataRow In dRows
                    dtTblData.ImportRow(dr)
                    Dim CompName As String = dr("Company")
                    GetProductName = True

                    MyFlag = True
                    dtInward.Cell(rw, 4).Text = dr("ProductName")
                    dtInward.Cell(rw, 5).Text = dr("MRP")
                    dtInward.Cell(rw, 7).Text = dr("BV")
                    dtInward.Cell(rw, 17).Text = dr("PV")
                    DP = dr("DP")

                    IsDiscount = dr("IsDiscount")
                    CardIssue = dr("IsCardIssue")
                    dtInward.Cell(rw, 15).Text = CardIssue
                Next
                ' Locks columns 2 to 15 except quantity (8), so quantity is the only editable cell
                ' in that range.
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
                CloneParty = GroupDs.Tables("M_PartyDiscount").Clone




                Dim Commission As Double
                ' Commission comes from the last M_PartyDiscount row for the group chosen in
                ' cmbCategory and stays 0 when there is none.
                Dim dRowsParty() As DataRow = GroupDs.Tables("M_PartyDiscount").Select("GroupId='" & LGroup(cmbCategory.SelectedIndex) & "'")
                For Each dr As DataRow In dRowsParty
                    CloneParty.ImportRow(dr)
                    Commission = dr("Commission")


                Next
                ' GroupId is set here before GetExtraDiscount reads it. Group 1 halves DP; groups
                ' 6 and 9 strip tax with DP / (100 + ProdTax) * 100; groups 2, 3, 4 and 8 subtract
                ' commission percent when IsDiscount is Y, subtract ExtraDiscount as a flat
                ' amount, then strip tax; other groups keep DP. Group 2, DP 236, commission 10,
                ' extra 6, tax 18: 236 - 23.6 - 6 = 206.4, then 206.4 / 118 * 100 = 174.92.
                GroupId = LGroup(cmbCategory.SelectedIndex)
                If GroupId = 1 Then
                    Dim Discount As Double = DP / 2
                    DP = DP - Discount
                Else
                    If GroupId = 6 Then

                        DP = DP / (100 + ProdTax) * 100
                    Else

                        If GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8 Then

                            If IsDiscount = "Y" Then
                                Dim Discount As Double = DP * Commission / 100
                                DP = DP - Discount
                            End If
                            If GetExtraDiscount(SearchProduct) = True Then
                                DP = DP - ExtraDiscount

                            End If
                            DP = DP / (100 + ProdTax) * 100
                        End If
                    End If
                End If

                If GroupId = 9 Then
                    DP = DP / (100 + ProdTax) * 100
                End If
                ' The ".00" format gives two decimals with no leading zero below 1, so 0.5 shows
                ' as .50.
                dtInward.Cell(rw, 6).Text = Format(DP, ".00")

                dtInward.Cell(rw, 7).SetFocus()
            Else
                ' When LoadTax fails no price is set and MyFlag is False, so the final check
                ' clears the row.
                MyFlag = False
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
            End If
        Else

            ' When CheckStock fails, columns 1 to 15 of the row are cleared, rw moves to Rows and
            ' totals are recalculated without the row.
            With dtInward
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
                GridClearSingleRow(rw, 1, 15, dtInward, rw)
                rw = dtInward.Rows
                CalculateAmount()
                Display()

            End With
            dtInward.AutoRedraw = True
            dtInward.Refresh()
        End If
        If MyFlag = False Then
            GridClearRow(rw, rw, 16, dtInward)

            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If

    End Function
    ''' <summary>
    ''' Reads ExtraDiscount for the current GroupId and product from M_ExtraDiscount into the shared
    ''' ExtraDiscount field, taking the first row; GroupId must be set before the call.
    ''' </summary>
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim GetDs As New DataSet
        Dim StrQR As String = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & GroupId & "' and ProdId='" & Replace(ProdId, "'", "''") & "'"
        MyWs.RetrData(GetDs, "M_ExtraDiscount", StrQR, DsnName, UserName, Passw)
        If GetDs.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ExtraDiscount = GetDs.Tables("M_ExtraDiscount").Rows(0)("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function
    ''' <summary>
    ''' Takes the product code from column 2 and queries the product and batch masters directly.
    ''' Group 1 halves DP; any other group subtracts the commission percent with no IsDiscount or
    ''' extra discount step, then strips tax: DP 236, no commission row, tax 18 gives 200.0000 at
    ''' four decimals.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim DsK As New DataTable
        Dim DsProduct As New DataTable
        Dim dsd As New DataSet
        Dim DsP As New DataSet
        Dim DP As Double
        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() = True Then


                Dim Str As String = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "' "
                MyWs.RetrData(dsd, "M_ProductMaster", Str, DsnName, UserName, Passw)


                ' With no batch for the product, columns 1 to 3 are cleared, focus returns to
                ' column 0 and False is returned.
                If dsd.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First")
                    GetProductNameWithout = False
                    dtInward.Cell(rw, 1).Text = ""
                    dtInward.Cell(rw, 2).Text = ""
                    dtInward.Cell(rw, 3).Text = ""
                    dtInward.Cell(rw, 0).SetFocus()
                    Exit Function
                Else
                    GetProductNameWithout = True
                End If


                If dsd.Tables("M_ProductMaster").Rows.Count > 0 Then
                    dtInward.Cell(rw, 4).Text = dsd.Tables("M_ProductMaster").Rows(0)("ProductName")
                    dtInward.Cell(rw, 5).Text = dsd.Tables("M_ProductMaster").Rows(0)("MRP")
                    dtInward.Cell(rw, 7).Text = dsd.Tables("M_ProductMaster").Rows(0)("BV")

                    DP = dsd.Tables("M_ProductMaster").Rows(0)("DP")
                    CatId = dsd.Tables("M_ProductMaster").Rows(0)("CatId")
                    CardIssue = dsd.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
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
                Dim strQry As String = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & LGroup(cmbCategory.SelectedIndex) & "'"
                MyWs.RetrData(DsP, "M_PartyDiscount", strQry, DsnName, UserName, Passw)


                GroupId = LGroup(cmbCategory.SelectedIndex)
                ' Commission stays 0 when the selected group has no M_PartyDiscount row.
                Dim Commission As Double
                If DsP.Tables("M_PartyDiscount").Rows.Count > 0 Then Commission = DsP.Tables("M_PartyDiscount").Rows(0)("Commission")
                If GroupId = 1 Then
                    Dim Discount As Double = DP / 2
                    DP = DP - Discount
                Else
                    Dim Discount As Double = DP * Commission / 100
                    DP = DP - Discount
                    DP = DP / (100 + ProdTax) * 100

                End If

                dtInward.Cell(rw, 6).Text = Format(DP, ".0000")

                dtInward.Cell(rw, 7).SetFocus()
            Else
                ' When LoadTax fails, SF is set to N and columns 1 to 3 are cleared; the return
                ' value stays False.
                SF = "N"c
                dtInward.Cell(rw, 1).Text = ""
                dtInward.Cell(rw, 2).Text = ""
                dtInward.Cell(rw, 3).Text = ""
            End If

        Else
            ' Redraw is off while the message box shows and is restored after focus returns to
            ' column 0.
            dtInward.AutoRedraw = False
            MsgBox("Stock Not Available for Product" & dtInward.Cell(rw, 2).Text)
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            dtInward.AutoRedraw = True
        End If
    End Function
End Class
