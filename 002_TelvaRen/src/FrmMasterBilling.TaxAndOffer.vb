' Works out the tax rate, line amounts and bill totals on a billing grid, and prepares free-offer
' lines. LoadTax, or LoadMemTax for group 6, reads a rate from GroupDs and writes it to column 11
' of row rw. CalculateAmount then derives each row's amount, tax, final amount and BV columns.
' Display sums those columns into the totals and splits the payable between card and cash.
' ChkOffer adds a grid row and finds a child product for SearchProduct, and GetOfferQty fills row
' rw + 1 from that registration, through the shared fields ProdId and SubProductCode.
Imports FlexCell.GridStruct
Imports System.Data.SqlClient
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    Private Function LoadTax() As Boolean
        Dim ds As New DataSet
        Dim dr As DataRow()
        Dim dst As New DataSet
        Dim str As String
        Dim v As Integer
        Dim dr1 As DataRow
        Dim TaxCode As Integer
        Dim Srno As String
        Dim dtaddress As New DataTable
        Dim dtst As New DataTable
        Dim ch As Integer = -1
        ' GroupId comes from LGroup at the selected category index. Group 6 skips the party's
        ' state and takes the VAT rate through LoadMemTax.
        GroupId = LGroup(cmbCategory.SelectedIndex)
        If GroupId = 6 Then
            If LoadMemTax() = True Then
                Return True
            Else
                If IsDBNull(TaxType) = True Then
                    TaxType = ""
                End If
                Return False
            End If
        ElseIf LId = 1 And GroupId = 1 Then
            ' When LId is 1 and the group is 1, the sale counts as a stock transfer. The rate is
            ' set to 0 and no tax table is read.
            dtInward.Cell(rw, 11).Text = 0
            LoadTax = True
            TaxType = "Stock Transfer"
            Exit Function
        End If
        '******All Data Copied to dtaddress
        dtaddress = GroupDs.Tables("M_LedgerMaster").Clone
        ' TaxCode keeps the StateCode of the last matching party row. If no row matches, it stays
        ' 0.
        dr = GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & txtPartyCode.Text & "'")
        For Each dr1 In dr
            dtaddress.ImportRow(dr1)
            TaxCode = dr1("StateCode")
        Next
        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
            ' A party outside the state of sale gets the C form or CST rate. A party inside it
            ' gets the VAT rate.
            If TaxCode <> SoldStateCode Then

                Try
                    ' ******Fetch Data for other state
                    dtst = GroupDs.Tables("M_TaxMaster").Clone
                    ' Both branches look up the product against SoldStateCode. Only the rate
                    ' column differs: WithCForm when the C form button is checked, otherwise
                    ' CstTax.
                    dr = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SearchProduct & "' and StateCode='" & SoldStateCode & "'")
                    For Each dr1 In dr
                        ch = 0
                        If rbWithCForm.Checked = True Then
                            ProdTax = dr1("WithCForm")
                            TaxType = "CForm"

                        Else
                            ProdTax = dr1("CstTax")
                            TaxType = "CST"
                        End If
                        dtInward.Cell(rw, 11).Text = ProdTax
                    Next
                    ' ch becomes 0 only when at least one tax row matched, and then the last row's
                    ' rate stays in column 11. With no match, TaxType becomes "CST", column 11
                    ' keeps its value and the function returns False.
                    If ch = 0 Then
                        If rbWithCForm.Checked = False Then TaxType = "CST"
                        Return True
                    Else
                        TaxType = "CST"
                        Return False
                    End If

                Catch ex As Exception
                    MsgBox("Cst Tax Not Available", MsgBoxStyle.Information, "Billing")
                End Try

            Else
                ds.Reset()

                '*****Fetch data for same state
                If TaxCode = SoldStateCode Then
                    Try
                        dtst = GroupDs.Tables("M_TaxMaster").Clone
                        dr = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SearchProduct & "'and StateCode='" & SoldStateCode & "'")
                        For Each dr1 In dr
                            ch = 0
                            ProdTax = dr1("VatTax")
                            TaxType = "VAT"
                            dtInward.Cell(rw, 11).Text = ProdTax
                        Next
                        If ch = 0 Then
                            If rbWithCForm.Checked = False Then TaxType = "VAT"
                            Return True
                        Else
                            TaxType = "VAT"
                            Return False
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message)

                    End Try
                Else
                    MsgBox("Product Tax Not Registered")
                    Return False
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Takes the VAT rate for the state of sale without looking at the party. It returns True by
    ''' assigning to the function name inside the loop, and False with a message when the table is
    ''' empty or no row matches.
    ''' </summary>
    Private Function LoadMemTax() As Boolean
        Dim ds As New DataSet
        Dim dr As DataRow()
        Dim ch As Integer
        Dim str As String
        Dim dr1 As DataRow
        Dim Srno As String
        Dim dtaddress As New DataTable
        ch = 0
        If GroupDs.Tables("M_TaxMaster").Rows.Count = 0 Then
            MsgBox("Please Register Tax First.", MsgBoxStyle.Critical, "Please Check!!!")
            Return False
        End If

        dtaddress = GroupDs.Tables("M_TaxMaster").Clone
        dr = GroupDs.Tables("M_TaxMaster").Select("StateCode ='" & SoldStateCode & "' and ProdCode='" & SearchProduct & "'")
        For Each dr1 In dr
            ProdTax = dr1("VatTax")
            TaxType = "VAT"
            dtInward.Cell(rw, 11).Text = ProdTax
            ch = 1
            LoadMemTax = True
        Next
        If ch = 0 Then
            MsgBox("Product Tax Not Registered.", MsgBoxStyle.Critical, "Please Check!!!")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Row 0 is the header, so the loop covers rows 1 to Rows - 1. Columns: 6 unit price, 8
    ''' quantity, 11 rate in percent, 7 and 17 per-unit values, and 15 the Y flag.
    ''' </summary>
    Sub CalculateAmount()
        Dim MyAmount As Double
        Dim KitBv As Double
        Dim Tax As Double
        Dim FinalAmount As Double
        Dim i As Integer
        Dim TotKitBv As Double
        For i = 1 To dtInward.Rows - 1
            ' Example: price 100, quantity 3 and rate 5 give amount 300, tax 15.00 and final
            ' amount 315.
            MyAmount = dtInward.Cell(i, 6).DoubleValue * dtInward.Cell(i, 8).DoubleValue
            dtInward.Cell(i, 12).Text = MyAmount
            KitBv = dtInward.Cell(i, 8).IntegerValue * dtInward.Cell(i, 7).DoubleValue
            TotKitBv = dtInward.Cell(i, 8).IntegerValue * dtInward.Cell(i, 17).DoubleValue
            ' Format to ".00" rounds the tax to two decimals before it is turned back into a
            ' Double, so column 13 and column 14 use the rounded tax.
            Tax = Format((MyAmount * dtInward.Cell(i, 11).DoubleValue / 100), ".00")
            dtInward.Cell(i, 13).Text = Tax
            FinalAmount = MyAmount + Tax
            dtInward.Cell(i, 14).Text = FinalAmount
            dtInward.Cell(i, 18).Text = TotKitBv
            ' A row flagged "Y" puts its BV in column 10, and any other row puts it in column 9.
            ' The other column is zeroed so that Display never counts one row in both totals.
            If dtInward.Cell(i, 15).Text = "Y" Then
                dtInward.Cell(i, 10).Text = KitBv
                dtInward.Cell(i, 9).Text = 0
            Else
                dtInward.Cell(i, 9).Text = KitBv
                dtInward.Cell(i, 10).Text = 0
            End If
        Next

    End Sub

    Sub Display()
        Dim Cash As Double
        Dim Bal As Double
        Dim Card As Double
        Dim Paya As Double
        Dim TotalG As Double
        Dim i As Integer
        ' The four payment check boxes are disabled unless IsErrMsg is 1, and the flag is then
        ' reset to 0.
        If IsErrMsg <> 1 Then
            Me.ChkByPVoucher.Enabled = False
            Me.ChkByCDiscount.Enabled = False
            Me.ChkByEMoney.Enabled = False
            Me.ChkByCash.Enabled = False
            IsErrMsg = 0
        End If

        Tot = 0
        TotTax = 0
        Bv = 0
        TotalPVValue = 0
        KitBv = 0
        CardAmt = 0
        For i = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 12).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 13).DoubleValue
            Bv = Bv + dtInward.Cell(i, 9).DoubleValue
            KitBv = KitBv + dtInward.Cell(i, 10).DoubleValue
            CardAmt = CardAmt + dtInward.Cell(i, 14).DoubleValue
            TotalPVValue = TotalPVValue + dtInward.Cell(i, 18).DoubleValue
        Next
        Me.TxtTotalPV.Text = TotalPVValue
        Me.txtTotBv.Text = Bv
        Me.txtTotKitBv.Text = KitBv
        Me.txtTotalAmt.Text = Tot
        Me.txtTax.Text = TotTax
        TotalG = Tot + TotTax

        ' A fraction under 0.05 is dropped: 315.03 gives -0.03. Any other fraction goes to the
        ' nearest integer through CInt: 315.60 gives .40 and 315.30 gives -.30.
        If TotalG - Math.Floor(TotalG) < 0.05 Then
            Me.txtRndOff.Text = Math.Round(Math.Floor(TotalG) - TotalG, 2)
        Else
            Me.txtRndOff.Text = Format(CInt(TotalG) - TotalG, "#####.00")
        End If

        Me.TxtProdVoucher.Text = 0
        Me.TxtCouponDisc.Text = 0
        ' Math.Round with no mode uses banker's rounding, so a total ending in exactly .5 goes to
        ' the even integer.
        Me.txtPayable.Text = Math.Round((Tot + TotTax), 0)
        Me.TxtNetPay.Text = Me.txtPayable.Text

        If GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 6 Or GroupId = 8 Then
            ' Me.Bal is the form's field, not the local Bal, which is only read from txtBal below.
            Me.txtAvalBal.Text = Me.Bal - CDbl(Me.txtPayable.Text)
        End If
        Me.txtNetPayable.Text = Me.txtPayable.Text

        If Me.txtBal.Text = "" Then
            Bal = 0
        Else
            Bal = CDbl(Me.txtBal.Text)
        End If
        Card = CDbl(Me.txtPayable.Text)
        If Me.txtCashAmt.Text = "" Then
            Cash = 0
        Else
            Cash = CDbl(Me.txtCashAmt.Text)
        End If

        If GroupId = 6 And Bal = 0 Then
            Me.txtCardAmt.Text = 0
        End If

        If GroupId = 6 And Me.rbByCard.Checked = True Then
            ' CardAmt is the unrounded sum of column 14, while Card is the rounded payable. The
            ' credit limit is cleared to 0 once the payable exceeds the balance.
            Me.txtCrLimit.Text = Bal - CardAmt
            If Card > Bal Then
                Me.txtCrLimit.Text = 0
            End If
            ' Example: payable 500 and balance 300 give cash 200, and the card amount shows
            ' txtBal. With payable 250, the whole 250 goes on the card and 50 stays available.
            If Card <= Bal Then
                Me.txtCardAmt.Text = Me.txtNetPayable.Text
                Me.txtCashAmt.Text = 0
                Me.txtAvalBal.Text = Bal - Card
            Else
                Me.txtCashAmt.Text = Card - Bal
                Me.txtCardAmt.Text = Me.txtBal.Text
            End If
        Else
            ' Groups other than 6, and group 6 with card not selected, put the whole payable into
            ' cash.
            Me.txtCashAmt.Text = Me.txtPayable.Text
        End If

        If GroupId = 6 And Me.rbByCash.Checked = True Then
            Me.txtCardAmt.Text = 0
        End If
    End Sub

    Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim DsOffer As New DataTable
        Dim ds As New DataSet
        Dim ParentProductCode As String
        Dim da As SqlDataAdapter
        Dim StrQry As String
        ' The grid gains a row before the query runs, so the row stays even when no offer exists
        ' and the function returns False.
        dtInward.Rows = dtInward.Rows + 1
        ' Quotes in SearchProduct are doubled so the value stays inside the SQL string literal.
        ' Only the first returned registration is used.
        StrQry = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & Replace(SearchProduct, "'", "''") & "' "
        MyWs.RetrData(ds, "M_ProductMaster", StrQry, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            ParentProductCode = ds.Tables("M_ProductMaster").Rows(0)("ProdId")
            SubProductCode = ds.Tables("M_ProductMaster").Rows(0)("SubProdId")
            ChkOffer = True
            ObjOffer.dtInward.AutoRedraw = False
            ' The current row's columns 1 to 4 and its quantity (column 8) go into the offer
            ' form's first row. The quantity lands in that form's column 5.
            ObjOffer.dtInward.Cell(1, 1).Text = Me.dtInward.Cell(rw, 1).Text
            ObjOffer.dtInward.Cell(1, 2).Text = Me.dtInward.Cell(rw, 2).Text
            ObjOffer.dtInward.Cell(1, 3).Text = Me.dtInward.Cell(rw, 3).Text
            ObjOffer.dtInward.Cell(1, 4).Text = Me.dtInward.Cell(rw, 4).Text
            ObjOffer.dtInward.Cell(1, 5).Text = Me.dtInward.Cell(rw, 8).Text
            ProdId = Me.dtInward.Cell(rw, 1).Text
            ' ProdId, BillQty, OfferGroupId and OfferProdId keep the billed product for later
            ' steps. GetOfferQty reads ProdId together with SubProductCode.
            BillQty = Me.dtInward.Cell(rw, 8).IntegerValue
            ObjOffer.dtInward.AutoRedraw = True
            OfferGroupId = LGroup(Me.cmbCategory.SelectedIndex)
            OfferProdId = Me.dtInward.Cell(rw, 1).Text
        Else
            Return False
        End If
    End Function

    Private Sub GetOfferQty()
        Dim Ds As New DataTable
        Dim ds2 As New DataSet
        Dim StrQry As String
        Dim da As SqlDataAdapter
        ' The query is keyed on the ProdId and SubProductCode pair that ChkOffer set. Rows(0)
        ' below requires the registration to exist.
        StrQry = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & Replace(ProdId, "'", "''") & "' and SubprodId='" & Replace(SubProductCode, "'", "''") & "'"
        MyWs.RetrData(ds2, "ChildProductRegistration", StrQry, DsnName, UserName, Passw)
        ParentProdQty = ds2.Tables("ChildProductRegistration").Rows(0)("ParentProdQty")
        SubProdQty = ds2.Tables("ChildProductRegistration").Rows(0)("SubProdQty")
        ' The free quantity counts whole offer units. For example, PQty 5 with ParentProdQty 2 and
        ' SubProdQty 1 gives 2.
        OfferQty = (PQty \ ParentProdQty) * SubProdQty
        ' The results go to row rw + 1, the line after the billed product, using that row's own
        ' price, per-unit BV and rate.
        dtInward.Cell(rw + 1, 8).Text = OfferQty
        dtInward.Cell(rw + 1, 12).Text = dtInward.Cell(rw + 1, 6).DoubleValue * dtInward.Cell(rw + 1, 8).DoubleValue
        ' Column 9 receives the line BV. Column 7 stays a per-unit value, so CalculateAmount can
        ' reuse it.
        dtInward.Cell(rw + 1, 9).Text = dtInward.Cell(rw + 1, 8).IntegerValue * dtInward.Cell(rw + 1, 7).DoubleValue
        ' Unlike CalculateAmount, this tax is not rounded to two decimals. A later CalculateAmount
        ' pass over all rows overwrites columns 12, 13 and 14 with rounded values.
        dtInward.Cell(rw + 1, 13).Text = dtInward.Cell(rw + 1, 12).DoubleValue * dtInward.Cell(rw + 1, 11).DoubleValue / 100
        dtInward.Cell(rw + 1, 14).Text = dtInward.Cell(rw + 1, 12).DoubleValue + dtInward.Cell(rw + 1, 13).DoubleValue
    End Sub

End Class
