' Fills and checks rows of the dtInward bill grid and numbers the bill. When a product code is
' entered, GetProductName checks stock and tax, copies the product's details into the active row,
' rejects kit products, locks the derived cells and writes a tax-exclusive price, with
' GetExtraDiscount supplying any per-group deduction. The grid event handlers keep the shared rw
' and cl fields on the active cell, and GetProductName and LoadMemTax write to the grid through
' rw, so those handlers must have run first. ValidateStock rechecks every entered quantity against
' current stock before saving, and GenerateBillNo builds the bill number from a company prefix and
' the seller's next sequence number.
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    Private Function GetProductName() As Boolean
        Dim DP As Double
        Try
            ' Stock is checked before anything else; a failure skips to the Else branch, which
            ' clears the row instead of filling it.
            Dim chk As Boolean = CheckStock(SearchProduct)
            If chk = True Then
                Dim Tax As Boolean = LoadTax()
                If Tax = True Then

                    Dim Tp As New DataTable
                    Dim dt As New DataTable
                    Dim Dss, CkStk As New DataSet
                    Dim dTable As New DataTable
                    Dim ds As New DataSet
                    Dim D, ParVal As Double
                    Dim Qry As String
                    dTable.Reset()
                    dTable = GroupDs.Tables("M_ProductMaster").Clone

                    MyFlag = False
                    Qry = "Select * from M_ProductMaster where ProdId='" & SearchProduct.Replace("'", "''") & "'"
                    MyWs.RetrData(ds, "M_ProductMaster", Qry, DsnName, UserName, Passw)
                    ' Tax is reused here to hold whether the product code matched any row in
                    ' M_ProductMaster.
                    Tax = (ds.Tables("M_ProductMaster").Rows.Count > 0)
                    If Tax = True Then
                        Dim Dr As DataRow = ds.Tables("M_ProductMaster").Rows(0)
                        dTable.ImportRow(Dr)
                        GetProductName = True
                        MyFlag = True
                        ' Columns 4, 5 and 7 get name, MRP and BV directly, while DP is kept aside
                        ' because column 6 receives it only after discounts and tax removal.
                        Me.dtInward.Cell(rw, 4).Text = Dr("ProductName")
                        Me.dtInward.Cell(rw, 5).Text = Dr("MRP")
                        Me.dtInward.Cell(rw, 7).Text = Dr("BV")
                        DP = Dr("DP")
                        IsDiscount = Dr("IsDiscount")
                        CardIssue = Dr("IsCardIssue")
                        Me.dtInward.Cell(rw, 15).Text = CardIssue
                    End If

                    ' The kit check runs after the row has been filled, so a kit product is shown
                    ' briefly and then wiped from the row.
                    CheckKitProduct(SearchProduct)
                    If KitProduct = "Y" Then
                        MsgBox("Kit Product Not Allowed", MsgBoxStyle.Information, "SOBMOnline..Verify Product")
                        GridClearRow(rw, rw, 15, Me.dtInward)
                        Me.dtInward.Focus()
                        Me.dtInward.Cell(rw, 0).SetFocus()
                        Exit Function
                    End If
                    ' Only the product code, column 8 and column 16 stay editable; every other
                    ' column is derived from the lookup.
                    With Me.dtInward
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

                    ' The commission rate is read for group 6 regardless of the customer; if no
                    ' row exists, Rows(0) throws and the Catch shows the message.
                    Dim str As String = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & 6 & "'"
                    Dim cmd As New SqlClient.SqlDataAdapter(str, cnn)
                    cmd.Fill(dt)
                    Dim ComAmt, D1, Total As Double
                    ComAmt = dt.Rows(0)("Commission")
                    GroupId = 6

                    ' Group 1 takes the commission percentage off DP; groups 2, 3, 4, 8 and 10 do
                    ' so only for discountable products, then subtract a flat extra discount, then
                    ' strip tax.
                    If GroupId = 1 Then
                        D1 = DP * ComAmt / 100
                        DP = DP - D1
                    ElseIf GroupId = 6 Then
                        ' This removes tax already included in DP: with DP 118 and ProdTax 18, 118
                        ' / 118 * 100 gives 100, written as 100.00.
                        DP = DP / (100 + ProdTax) * 100
                    ElseIf GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8 Or GroupId = 10 Then
                        If IsDiscount = "Y" Then
                            D1 = DP * ComAmt / 100
                            DP = DP - D1
                        End If
                        chk = GetExtraDiscount(SearchProduct)

                        If chk = True Then
                            ' ExtraDiscount is a fixed amount, not a percentage, and is deducted
                            ' before tax is removed.
                            DP = DP - ExtraDiscount
                        End If
                        DP = DP / (100 + ProdTax) * 100
                    End If

                    If GroupId = 9 Then
                        DP = DP / (100 + ProdTax) * 100
                    End If

                    Me.dtInward.Cell(rw, 6).Text = Format(DP, ".00")

                    Me.dtInward.Cell(rw, 7).SetFocus()
                Else
                    MyFlag = False
                    Me.dtInward.Focus()
                    Me.dtInward.Cell(rw, 0).SetFocus()
                End If
            Else
                With Me.dtInward
                    .Focus()
                    .Cell(rw, 0).SetFocus()
                    ' After clearing, rw is moved to the last grid row so the next entry starts
                    ' there.
                    GridClearSingleRow(rw, 1, 15, Me.dtInward, rw)
                    ' After the row is cleared, rw points at the last grid row.
                    rw = .Rows - 1
                End With

                Me.dtInward.AutoRedraw = True
                Me.dtInward.Refresh()
            End If
            ' MyFlag stays False when the product lookup found nothing or tax loading failed, so
            ' the row is cleared through column 16 and focus returns to column 0.
            If MyFlag = False Then
                GridClearRow(rw, rw, 16, Me.dtInward)
                Me.dtInward.Focus()
                Me.dtInward.Cell(rw, 0).SetFocus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Function GetExtraDiscount(ByVal ProdId As String) As Boolean
        Dim ds As New DataSet
        ' The lookup uses the current GroupId field, so it must be set before this is called.
        Dim str As String = "Select ExtraDiscount from M_ExtraDiscount where GroupId='" & GroupId & "' and ProdId='" & ProdId.Replace("'", "''") & "' "
        MyWs.RetrData(ds, "M_ExtraDiscount", str, DsnName, UserName, Passw)
        If ds.Tables("M_ExtraDiscount").Rows.Count > 0 Then
            GetExtraDiscount = True
            ' The value is stored in the shared ExtraDiscount field, which GetProductName reads
            ' right after a True result.
            ExtraDiscount = ds.Tables("M_ExtraDiscount").Rows(0)("ExtraDiscount")
        Else
            GetExtraDiscount = False
        End If
    End Function
    Public Sub GetCouponAmount()
        Dim ds As New DataSet
        Dim str As String
        ' The product code comes from column 1 of whichever row is active when this runs.
        str = "Select * from M_SpecialProductDiscount where ProdId='" & dtInward.Cell(dtInward.ActiveCell.Row, 1).Text.Replace("'", "''") & "'"
        MyWs.RetrData(ds, "M_Discount", str, DsnName, UserName, Passw)
        If ds.Tables("M_Discount").Rows.Count > 0 Then
            ' When no special discount exists, CouponAmt keeps whatever value it held before.
            CouponAmt = ds.Tables("M_Discount").Rows(0)("MaxDiscount")
        End If
    End Sub
    Private Function LoadMemTax() As Boolean
        Dim ds As New DataSet
        Dim str As String
        Dim Dt As New DataTable
        Dt = GroupDs.Tables("M_TaxMaster").Clone
        ' Reads the cached tax table rather than the database; with several matches, the last
        ' row's VatTax wins.
        For Each dr As DataRow In GroupDs.Tables("M_TaxMaster").Select("StateCode ='" & SoldStateCode & "' and ProdCode='" & SearchProduct & "'")
            ProdTax = dr("VatTax")
            TaxType = "VAT"
            Me.dtInward.Cell(rw, 11).Text = ProdTax
            ' The function returns True only if at least one row matched; otherwise it falls
            ' through with False.
            LoadMemTax = True
        Next
    End Function
    Private Function ValidateStock() As Boolean
        Dim i, StockAvail As Integer
        Dim str As String
        ' Row 0 is the header and the last row is left out, so only rows 1 to Rows-2 are checked;
        ' with no such rows the loop never runs and the result is False.
        For i = 1 To dtInward.Rows - 2
            str = "Select Sum(Qty) as Qty from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & dtInward.Cell(i, 1).Text.Replace("'", "''") & "' and BatchCode='" & Me.dtInward.Cell(i, 2).Text.Replace("'", "''") & "'"
            ' Stock is summed per seller, product and batch, so the same product in two batches is
            ' checked separately.
            StockAvail = MyWs.GetData(str, DsnName, UserName, Passw)
            If Me.dtInward.Cell(i, 8).Text > StockAvail Then
                MsgBox("Stock Not Available for Product '" & dtInward.Cell(i, 1).Text & "' plz Adjust Qty")
                Me.dtInward.Focus()
                Me.dtInward.Cell(i, 8).SetFocus()
                ValidateStock = False
                ' On the first shortfall the quantity cell is reopened for editing and Save is
                ' re-enabled so the user can correct and retry.
                GridEnableRow(i, i, 8, Me.dtInward)
                Me.Cursor = Cursors.Default
                cmbSave.Enabled = True
                Exit For
            Else
                ValidateStock = True
            End If
        Next
    End Function
    Private Sub dtInward_RowColChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        ' Keeps the shared rw and cl fields in step with the grid's active cell for the other
        ' methods here.
        cl = e.Col
        rw = e.Row
    End Sub
    Private Sub dtInward_LeaveRow(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' A row left without a product code in column 1 is removed, so blank rows never reach
        ' validation or saving.
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        ' Grid entry is blocked until a customer ID is given.
        If Me.txtCustId.Text = "" Then
            Me.txtCustId.Focus()
        Else

            rw = dtInward.ActiveCell.Row
            cl = dtInward.ActiveCell.Col
            ' Position 0,0 is the header corner, so focus is moved to the first data cell instead.
            If rw = 0 And cl = 0 Then
                Me.dtInward.Cell(1, 1).SetFocus()
            Else
                Me.dtInward.Cell(rw, cl).SetFocus()
            End If
        End If
    End Sub
    Private Function GenerateBillNo() As String
        Dim str, GenBillNo As String
        Dim dtSalesId As New DataTable
        Dim ds As New DataSet
        Dim cmd As SqlClient.SqlDataAdapter
        ' LId picks the company and reference type whose prefix is used; an LId outside 1, 2, 3, 4
        ' and 8 leaves the query unset.
        If LId = 1 Then
            str = "Select * from M_Initials where CompId=1 and RefType='ZALVOLOR'"
        ElseIf LId = 2 Then
            str = "Select * from M_Initials where CompId=2 and RefType='PUC'"
        ElseIf LId = 3 Then
            str = "Select * from M_Initials where CompId=3 and RefType='ADC'"
        ElseIf LId = 4 Then
            str = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
        ElseIf LId = 8 Then

            str = "Select * from M_Initials where CompId=8 and RefType='Shoppy'"
        End If
        Try
            MyWs.RetrData(ds, "M_Initials", str, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The next number is one past the seller's highest SBillNo, or 1 if the seller has no
        ' bills yet.
        str = "Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end as Value from TrnBillMain where SoldBy='" & SoldCode & "'"
        MyWs.RetrData(ds, "TrnBillMain", str, DsnName, UserName, Passw)
        Pfx = ds.Tables("M_Initials").Rows(0)("Prefix")
        value = ds.Tables("TrnBillMain").Rows(0)("Value")
        ' For example prefix P, seller code S and next number 15 give P/S/15; SBillNo keeps only
        ' the number for the next Max lookup.
        BillNo = Pfx & "/" & SoldCode & "/" & value
        GenBillNo = BillNo
        Me.txtBillNo.Text = GenBillNo
        SBillNo = value
        Return GenBillNo
    End Function

End Class
