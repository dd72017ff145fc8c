' Handles the line grid (dtInward) of a discount bill form. It rejects duplicate product and batch
' rows, loads batches that have stock, works out amounts for each row and totals them into the
' summary boxes, checks discount balances and sets up offer (sub-product) rows. CalculateAmount
' writes columns 9–14 of each row, and Display later sums those same columns, so Display's totals
' are only current after CalculateAmount runs. rw and cl are shared fields for the current cell.
' ChkOffer sets ProdId, which GetOfferQty reads when it fills row rw + 1.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does anything only when the edited column cl is 1 or 2 and row rw has both a product and a
    ''' batch. Both are compared upper-cased. On a match it shows a message, clears columns 1–4 of
    ''' row rw, moves focus to column 0 of that row and returns True. Otherwise it returns False.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim i, j As Integer
        Dim ProductCode, BatchCode As String
        CheckDuplicate = False
        If cl = 1 Or cl = 2 Then
            ProductCode = UCase(dtInward.Cell(rw, 1).Text)
            BatchCode = UCase(Trim(dtInward.Cell(rw, 2).Text))
            If ProductCode <> "" And BatchCode <> "" Then
                ' For row 1 the scan covers rows 2 to Rows-1 through i + 1, so the row never
                ' matches itself. Example: Rows = 4 checks rows 2 and 3.
                If rw = 1 Then
                    j = dtInward.Rows
                    For i = 1 To j - 1
                        If UCase(dtInward.Cell(i + 1, 1).Text) = ProductCode And UCase(dtInward.Cell(i + 1, 2).Text) = BatchCode Then
                            MsgBox("Product '" & dtInward.Cell(i + 1, 1).Text & "' With Batch No. '" & dtInward.Cell(i + 1, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                            CheckDuplicate = True
                            dtInward.Cell(rw, 1).Text = ""
                            dtInward.Cell(rw, 2).Text = ""
                            dtInward.Cell(rw, 3).Text = ""
                            dtInward.Cell(rw, 4).Text = ""
                            dtInward.Focus()
                            dtInward.Cell(rw, 0).SetFocus()
                            Exit Function
                        End If
                    Next
                Else
                    ' For other rows the scanned index is i - 1, so indices 0 to Rows-2 are
                    ' checked and rw is skipped. Example: rw = 3 and Rows = 5 checks 0, 1 and 2.
                    j = dtInward.Rows
                    For i = 1 To j - 1
                        If i - 1 <> rw And UCase(dtInward.Cell(i - 1, 1).Text) = ProductCode And UCase(dtInward.Cell(i - 1, 2).Text) = BatchCode Then
                            MsgBox("Product '" & dtInward.Cell(rw, 1).Text & "' With Batch No. '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                            CheckDuplicate = True
                            dtInward.Cell(rw, 1).Text = ""
                            dtInward.Cell(rw, 2).Text = ""
                            dtInward.Cell(rw, 3).Text = ""
                            dtInward.Cell(rw, 4).Text = ""
                            dtInward.Focus()
                            dtInward.Cell(rw, 0).SetFocus()
                            Exit Function
                        End If
                    Next i
                End If
                For i = dtInward.Rows + 1 To dtInward.Rows - 1
                    If UCase(dtInward.Cell(i, 1).Text) = ProductCode And UCase(dtInward.Cell(i, 2).Text) = BatchCode Then
                        MsgBox("Product '" & dtInward.Cell(rw, 1).Text & "' With Batch No. '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlocks the batch combo in column 2 and binds it to the distinct batch codes whose summed
    ''' Qty in Im_CurrentStock is above zero for this product and SoldCode. Single quotes in the
    ''' product code are doubled before they go into the SQL text.
    ''' </summary>
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim Ds As New DataSet
        Dim SqlStr As String

        dtInward.ComboBox(2).Locked = False
        SqlStr = "Select Distinct BatchCode from Im_CurrentStock where ProdId='" & Replace(ProductCode, "'", "''") & "' and FCode='" & SoldCode & "' Group By BatchCode Having Sum(Qty)>0"


        MyWs.RetrData(Ds, "M_BatchMaster", SqlStr, DsnName, UserName, Passw)
        dtInward.ComboBox(2).AutoComplete = False
        dtInward.ComboBox(2).DataSource = Ds.Tables("M_BatchMaster")
        dtInward.ComboBox(2).DisplayMember = "BatchCode"
        dtInward.ComboBox(2).ValueMember = "BatchCode"
        ' Preselects the first batch so the cell shows a value. An empty result leaves the combo
        ' with no selection.
        If Ds.Tables("M_BatchMaster").Rows.Count > 0 Then dtInward.ComboBox(2).SelectedIndex = 0
    End Function

#Region " Function Calculate Amount to be Paid for every Item with Every no. of Items "
    ''' <summary>
    ''' For every data row (1 to Rows-1): column 12 = column 6 × column 8, column 13 = column 11
    ''' percent of that, and column 14 = their sum. Column 7 × column 8 goes to column 10 when
    ''' column 15 is "Y", otherwise to column 9, and the other column gets 0. Example: 250 × 2 =
    ''' 500, 5% gives 25.00, 525 total.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim i, NoOfBoxes As Integer
        Dim Amt1, CashDiscount, Amt2, Amt3 As Double
        For i = 1 To dtInward.Rows - 1
            Amt1 = dtInward.Cell(i, 6).DoubleValue * dtInward.Cell(i, 8).DoubleValue 'Multiple with no of boxes purchased
            dtInward.Cell(i, 12).Text = Amt1
            Amt2 = dtInward.Cell(i, 8).IntegerValue * dtInward.Cell(i, 7).DoubleValue
            ' Format with ".00" rounds the percentage to two decimals as text, which converts back
            ' to Double. Example: 333 × 5 / 100 = 16.65.
            CashDiscount = Format(Amt1 * dtInward.Cell(i, 11).DoubleValue / 100, ".00")
            dtInward.Cell(i, 13).Text = CashDiscount
            Amt3 = Amt1 + CashDiscount 'Add Tax Applied   
            dtInward.Cell(i, 14).Text = Amt3
            If dtInward.Cell(i, 15).Text = "Y" Then 'If Item has 'KIT'
                dtInward.Cell(i, 10).Text = Amt2
                dtInward.Cell(i, 9).Text = 0
            Else
                'For 'Regular' Item
                dtInward.Cell(i, 9).Text = Amt2
                dtInward.Cell(i, 10).Text = 0
            End If
        Next
    End Sub
#End Region
#Region " Show Other Details "
    ''' <summary>
    ''' Sums columns 12, 13, 9, 10 and 14 over all data rows into the shared totals, then fills the
    ''' summary boxes, the card/cash split, the round-off and the payable amount.
    ''' </summary>
    Public Function Display() As Boolean
        Display = True
        Dim NetAmt As Double
        ' The totals are shared fields, so they are reset here. Without this, each call would add
        ' onto the previous sums.
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        CardAmt = 0
        For i = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 12).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 13).DoubleValue
            Bv = Bv + dtInward.Cell(i, 9).DoubleValue
            KitBv = KitBv + dtInward.Cell(i, 10).DoubleValue
            CardAmt = CardAmt + dtInward.Cell(i, 14).DoubleValue
        Next i

        txtTotBv.Text = Bv
        txtTotKitBv.Text = KitBv
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        ' Net BV is 0 when total BV is below lblVValue. Otherwise the smaller of lblVValue and
        ' lblAvalBal is subtracted. Example: BV 1000, VValue 300, AvalBal 200 gives 800.
        If Val(txtTotBv.Text) < lblVValue.Text Then
            TxtNetBV.Text = 0
        Else
            If Val(lblVValue.Text) > Val(lblAvalBal.Text) Then
                TxtNetBV.Text = (Val(txtTotBv.Text) - lblAvalBal.Text)
            Else
                TxtNetBV.Text = (Val(txtTotBv.Text) - lblVValue.Text)
            End If
        End If
        Cnt = txtCnt.Text
        ' The card covers Cnt × VValue only when the total reaches it, and the rest is cash.
        ' Example: total 1200, Cnt 2, VValue 300 gives card 600 and cash 600. A total of 500 gives
        ' card 0 and cash 500.
        If CDbl(txtTotalAmt.Text) >= Cnt * VValue Then
            NetAmt = txtTotalAmt.Text
            NetAmt = NetAmt - VValue * Cnt
            txtCardAmt.Text = VValue * Cnt
            txtCashAmt.Text = NetAmt
        Else
            txtCardAmt.Text = 0
            txtCashAmt.Text = txtTotalAmt.Text
        End If
        If txtCardAmt.Text <> "" Then
            txtTAmt.Text = CDbl(txtTotalAmt.Text) - CDbl(txtCardAmt.Text)
        Else
            txtTAmt.Text = txtTotalAmt.Text
        End If
        Dim a1, a3, rndoff As Double
        Dim a2 As Double
        ' Round-off for amount plus tax. A fraction under 0.05 is dropped, so 1234.03 shows -0.03.
        ' Otherwise CInt rounds to the nearest whole number, so 1234.60 shows .40.
        a1 = CDbl(txtTAmt.Text) + TotTax
        a2 = Math.Floor(a1)
        a3 = a1 - a2
        If a3 < 0.05 Then
            txtRndOff.Text = Math.Round(a2 - a1, 2)
        Else
            txtRndOff.Text = Format((CInt(a1) - a1), "#####.00")
        End If
        ' Math.Round with no mode rounds a .5 fraction to the even whole number.
        txtPayable.Text = Math.Round(CDbl(txtTAmt.Text) + TotTax, 0)
        If GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 6 Or GroupId = 8 Then
        End If
        ' Net payable is the grid total before the card deduction and before tax.
        txtNetPayable.Text = txtTotalAmt.Text
        Dim Cash, S1 As Double
        If txtCashAmt.Text = "" Then
            Cash = 0
        Else
            Cash = CDbl(txtCashAmt.Text)
        End If

        Dim MaxCnt As Double
        If GroupId = 6 And MaxCnt = 0 Then

        End If
        ' For GroupId 7, S1 and MaxCnt are locals still at 0, so the S1 <= MaxCnt branch runs:
        ' card takes net payable and cash becomes 0.
        If GroupId = 7 Then
            If S1 > MaxCnt Then
            End If
            If S1 <= MaxCnt Then
                txtCardAmt.Text = txtNetPayable.Text
                txtCashAmt.Text = 0
            Else
                txtCashAmt.Text = S1 - MaxCnt
            End If
        Else
        End If
        If GroupId = 7 Then
        End If
    End Function
#End Region
    ''' <summary>
    ''' Binds cmbProduct to active products listed in M_MaxDiscount and shows them as name-id. An
    ''' empty result leaves the combo's binding as it was, but MFlag is set to 1 in every case.
    ''' </summary>
    Private Sub LoadProduct()
        Dim Ds As New DataSet
        Dim SqlStr As String

        SqlStr = "Select ProductName+'-'+ProdId as ProductName,ProdId from M_ProductMaster where ProdId in(Select ProdId from M_MaxDiscount) and ActiveStatus='Y'"
        MyWs.RetrData(Ds, "Product", SqlStr, DsnName, UserName, Passw)
        If Ds.Tables("Product").Rows.Count > 0 Then
            cmbProduct.DataSource = Ds.Tables("Product")
            cmbProduct.DisplayMember = "ProductName"
            cmbProduct.ValueMember = "ProdId"
        End If
        MFlag = 1
    End Sub
    ''' <summary>
    ''' Returns True as soon as any row from 1 to Rows-2 holds this product code in column 1. With
    ''' fewer than three rows the loop does not run and the result stays False.
    ''' </summary>
    Private Function CheckDiscountProduct() As Boolean
        For i = 1 To dtInward.Rows - 2
            If dtInward.Cell(i, 1).Text = "FB1157" Then
                CheckDiscountProduct = True
                Exit For
            Else
                CheckDiscountProduct = False
            End If
        Next
    End Function
#Region "Check Max Discount"
    ''' <summary>
    ''' Calls GetDiscountAmt first, then sums DiscountAmt over bills of type 'D' for the customer in
    ''' txtCustId. The CASE gives 0 when there are no such bills. Available balance = LblMaxDiscount
    ''' - used. Example: 1000 - 350 = 650.
    ''' </summary>
    Private Function CheckDiscount(ByVal FormNo As Integer) As Boolean

        Dim Disc As Double
        Dim Ds As New DataSet
        Dim SqlStr As String
        GetDiscountAmt(MemProduct)

        SqlStr = "Select Case when Sum(DiscountAmt) is Null then 0 else Sum(DiscountAmt) end as Disc from TrnBillMain where FormNo='" & Replace(txtCustId.Text, "'", "''") & "' and BillType='D'"
        Disc = MyWs.GetData(SqlStr, DsnName, UserName, Passw)
        Label5.Visible = True
        lblDisc.Text = Disc
        lblAvalBal.Text = LblMaxDiscount.Text - Disc
        Label8.Visible = True
        lblAvalBal.Visible = True
    End Function


    ''' <summary>
    ''' Uses the special discount lookup when rbWithoutSpecial is checked and the normal one
    ''' otherwise. It returns True only in the special case, when the discount already used is at
    ''' least SpecialMaxDiscount.
    ''' </summary>
    Private Function CheckSpecialDiscount(ByVal SProdId As String) As Boolean
        Dim Disc As Double
        Dim Ds As New DataSet
        Dim SqlStr As String
        If rbWithoutSpecial.Checked = True Then
            GetSpecialDiscountAmt(SProdId)
        Else
            GetDiscountAmt(MemProduct)
        End If

        SqlStr = "Select Case when Sum(DiscountAmt) is Null then 0 else Sum(DiscountAmt) end as Disc from TrnBillMain where FormNo='" & Replace(txtCustId.Text, "'", "''") & "' and BillType='D'"
        Disc = MyWs.GetData(SqlStr, DsnName, UserName, Passw)
        Label5.Visible = True
        lblDisc.Text = Disc
        If rbWithoutSpecial.Checked = True Then
            If Disc >= SpecialMaxDiscount Then
                CheckSpecialDiscount = True
            Else
                CheckSpecialDiscount = False
            End If
        Else

        End If

    End Function
#End Region
#Region " Check For Balance "
    ''' <summary>
    ''' Balance is DAvalBal minus the card amount. The check passes only if what remains is larger
    ''' than the card amount. Example: 1000 and 400 leave 600, so True. 1000 and 600 leave 400, so
    ''' False. An empty card amount passes.
    ''' </summary>
    Private Function CheckBal() As Boolean
        DAvalBal = DAvalBal
        If txtCardAmt.Text <> "" Then
            Balance = DAvalBal - txtCardAmt.Text
            If Balance <= txtCardAmt.Text Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
#End Region
#Region " Check Offer "
    ''' <summary>
    ''' Looks up child-product registrations for SearchProduct, restricted to Company 'S' on both
    ''' tables. On a match it copies columns 1–4 and the quantity (column 8) of row rw into row 1 of
    ''' ObjOffer's grid. It also sets ProdId, BillQty, OfferGroupId and OfferProdId for the offer
    ''' steps that follow.
    ''' </summary>
    Public Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim ProdIds As String
        Dim SubProdIds As String
        Dim Ds, Ds1 As DataSet
        Dim SqlStr, Sql As String
        Dim dtOffer As New DataTable

        Ds = New DataSet
        ' A row is added before the lookup whether or not an offer is found. It gives GetOfferQty
        ' a row rw + 1 to fill.
        dtInward.Rows = dtInward.Rows + 1

        SqlStr = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & Replace(SearchProduct, "'", "''") & "' and a.Company='S' and b.Company='S'"

        MyWs.RetrData(Ds, "M_ProductMaster", SqlStr, DsnName, UserName, Passw)
        If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            ProdIds = Ds.Tables("M_ProductMaster").Rows(0)("ProdId")
            SubProdIds = Ds.Tables("M_ProductMaster").Rows(0)("SubProdId")
            ChkOffer = True
            ' Redraw is switched off while the five cells are written and back on afterwards.
            ObjOffer.dtInward.AutoRedraw = False
            ObjOffer.dtInward.Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
            ObjOffer.dtInward.Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
            ObjOffer.dtInward.Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
            ObjOffer.dtInward.Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
            ObjOffer.dtInward.Cell(1, 5).Text = dtInward.Cell(rw, 8).Text
            ProdId = dtInward.Cell(rw, 1).Text ' this variable is for Temp purpose
            BillQty = dtInward.Cell(rw, 8).IntegerValue
            ObjOffer.dtInward.AutoRedraw = True
            OfferGroupId = 6
            OfferProdId = dtInward.Cell(rw, 1).Text

        Else
            ChkOffer = False
        End If

    End Function
    ''' <summary>
    ''' Fills offer row rw + 1 from the parent and sub-product ratio for ProdId and SubProductCode.
    ''' The amount columns are filled the same way as in CalculateAmount.
    ''' </summary>
    Private Sub GetOfferQty()

        Dim Sql As String
        Dim Ds As DataSet
        Dim dt As New DataTable

        Ds = New DataSet
        Sql = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & Replace(ProdId, "'", "''") & "' and SubprodId='" & Replace(SubProductCode, "'", "''") & "'"
        MyWs.RetrData(Ds, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
        ' A matching ChildProductRegistration row must exist, because row 0 is read without a
        ' count check.
        ParentProdQty = Ds.Tables("ChildProductRegistration").Rows(0)("ParentProdQty")
        SubProdQty = Ds.Tables("ChildProductRegistration").Rows(0)("SubProdQty")
        ' Sub-product quantity counts whole offer units. Example: PQty 7, ParentProdQty 3,
        ' SubProdQty 1 gives 2.
        OfferQty = ((PQty \ ParentProdQty) * SubProdQty) 'for Sub product
        dtInward.Cell(rw + 1, 8).Text = OfferQty ' for qty
        dtInward.Cell(rw + 1, 12).Text = (dtInward.Cell(rw + 1, 6).DoubleValue * dtInward.Cell(rw + 1, 8).DoubleValue) 'Multiple with no of boxes purchased
        ' Column 9 receives the line BV. Column 7 stays a per-unit value, so CalculateAmount can
        ' reuse it.
        dtInward.Cell(rw + 1, 9).Text = (dtInward.Cell(rw + 1, 8).IntegerValue * dtInward.Cell(rw + 1, 7).DoubleValue)
        ' The tax percentage is not rounded here. Example: 150 at 5% gives 7.5, and column 14
        ' becomes 157.5.
        dtInward.Cell(rw + 1, 13).Text = ((dtInward.Cell(rw + 1, 12).DoubleValue * dtInward.Cell(rw + 1, 11).DoubleValue) / 100)
        dtInward.Cell(rw + 1, 14).Text = dtInward.Cell(rw + 1, 12).DoubleValue + dtInward.Cell(rw + 1, 13).DoubleValue
    End Sub

#End Region

End Class
