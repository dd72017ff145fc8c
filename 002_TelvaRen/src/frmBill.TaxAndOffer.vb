' Works out tax, amounts and BV for each line of the billing grid dtInward, totals them into the
' form's text boxes and payment split, and prepares free-offer lines. LoadTax picks a rate for the
' current row rw from the cached GroupDs tables and writes it to column 11. CalculateAmount then
' derives columns 9, 10, 12, 13, 14 and 18 for every row, and Display sums those columns. ChkOffer
' and GetOfferQty read offer links through the MyWs web service, fill the offer form's grid and
' fill row rw + 1. Rates must be set before CalculateAmount runs, and CalculateAmount must run
' before Display.
Imports BISPLNewButton
Imports System.Web.Services
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

#Region "Supporting Module for Billing "
    ''' <summary>
    ''' Returns True when a rate was found and written to column 11 of row rw, setting ProdTax and
    ''' TaxType. An error caught while reading the tax table shows a message and yields False, and
    ''' so does an empty ledger table.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim ds As New DataSet
        Dim DsTax As New DataSet
        Dim Who As String
        Dim dt As New DataTable
        Dim dTax As New DataTable
        Dim StateCode As Integer
        Dim Found As Integer = -1
        ' Category 6 goes through LoadMemTax, which charges VAT whatever the party's state is.
        GroupId = Val(cmbCategory.SelectedValue)
        If GroupId = 6 Then
            Dim Flg As Boolean = LoadMemTax()
            If Flg = True Then
                Return True
            Else
                If IsDBNull(TaxType) Then
                    TaxType = ""
                End If
                Return False
            End If
        End If
        ' With LId 1 and category 1, the line is treated as a stock transfer and its rate is set
        ' to zero.
        If LId = 1 And GroupId = 1 Then
            dtInward.Cell(rw, 11).Text = 0
            TaxType = "Stock Transfer"
            Return True
        End If
        dTax = GroupDs.Tables("M_LedgerMaster").Clone
        ' StateCode ends up as the state of the last matching party row, and it stays 0 when no
        ' row matches.
        Dim dv() As DataRow = GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & txtPartyCode.Text & "'")
        For i As Integer = 0 To dv.Length - 1
            Dim dr As DataRow = dv(i)
            dTax.ImportRow(dr)
            StateCode = dr.Item("StateCode")
        Next

        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
            ' A party whose state differs from SoldStateCode gets CST, or the WithCForm rate when
            ' rbWithCForm is checked. A party in the same state gets VAT.
            If StateCode <> SoldStateCode Then
                Try
                    dt = GroupDs.Tables("M_TaxMaster").Clone
                    Dim dr() As DataRow = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SearchProduct & "' and StateCode='" & SoldStateCode & "'") 'Load Tax DataSet.
                    ' When several tax rows match, the rate of the last one is kept. Found changes
                    ' from -1 to 0 on the first match, so no match returns False with TaxType
                    ' still CST.
                    For i As Integer = 0 To dr.Length - 1
                        Dim Dtr As DataRow = dr(i)
                        Found = 0
                        If rbWithCForm.Checked = True Then
                            ProdTax = Dtr.Item("WithCForm")
                            TaxType = "CForm"
                        Else
                            ProdTax = Dtr.Item("CstTax")
                            TaxType = "CST"
                        End If
                        dtInward.Cell(rw, 11).Text = ProdTax
                    Next
                    If Found = 0 Then
                        TaxType = "CST"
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
                If StateCode = SoldStateCode Then
                    Try
                        dt = GroupDs.Tables("M_TaxMaster").Clone
                        Dim Dr() As DataRow = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & SearchProduct & "'and StateCode='" & SoldStateCode & "'") 'Load Tax DataSet.
                        For i As Integer = 0 To Dr.Length - 1
                            Dim Dtr As DataRow = Dr(i)
                            Found = 0
                            ProdTax = Dtr.Item("VatTax")
                            TaxType = "VAT"
                            dtInward.Cell(rw, 11).Text = ProdTax
                        Next
                        If Found = 0 Then
                            TaxType = "VAT"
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
    ''' Returns True once any matching tax row exists and otherwise the default False. The VatTax of
    ''' the last match is the rate left in column 11.
    ''' </summary>
    Private Function LoadMemTax() As Boolean
        Dim ds As New DataSet
        Dim Who As String
        Dim dt As New DataTable
        dt = GroupDs.Tables("M_TaxMaster").Clone
        Dim Dr() As DataRow = GroupDs.Tables("M_TaxMaster").Select("StateCode ='" & SoldStateCode & "' and ProdCode='" & SearchProduct & "'")
        For i As Integer = 0 To Dr.Length - 1
            Dim Dtr As DataRow = Dr(i)
            ProdTax = Dtr.Item("VatTax")
            TaxType = "VAT"
            dtInward.Cell(rw, 11).Text = ProdTax
            LoadMemTax = True
        Next
    End Function
    ''' <summary>
    ''' Row 0 is skipped. Example: column 6 = 250, column 8 = 2 and column 11 = 5 give 500 in column
    ''' 12, 25.00 in column 13 and 525 in column 14.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Amt As Double
        ' This local KitBv hides the form-level KitBv that Display totals, so that field is not
        ' changed here.
        Dim KitBv As Double
        Dim AddAmt As Double
        Dim SubBv As Double
        For i As Integer = 1 To dtInward.Rows - 1
            Amt = dtInward.Cell(i, 6).DoubleValue * dtInward.Cell(i, 8).DoubleValue
            dtInward.Cell(i, 12).Text = Amt
            KitBv = (dtInward.Cell(i, 8).IntegerValue * dtInward.Cell(i, 7).DoubleValue)
            SubBv = (dtInward.Cell(i, 8).IntegerValue * dtInward.Cell(i, 17).DoubleValue)
            ' Format rounds the tax to two decimals before it is stored, so 123.45 at 12 gives
            ' 14.81 instead of 14.814.
            Dim TxAmount As Double = Format(Amt * dtInward.Cell(i, 11).DoubleValue / 100, ".00")
            dtInward.Cell(i, 13).Text = TxAmount
            AddAmt = Amt + TxAmount
            dtInward.Cell(i, 14).Text = AddAmt
            dtInward.Cell(i, 18).Text = SubBv
            ' A "Y" in column 15 moves the line's BV into column 10, so Display counts it as kit
            ' BV instead of ordinary BV.
            If dtInward.Cell(i, 15).Text = "Y" Then
                dtInward.Cell(i, 10).Text = KitBv
                dtInward.Cell(i, 9).Text = 0
            Else
                dtInward.Cell(i, 9).Text = KitBv
                dtInward.Cell(i, 10).Text = 0
            End If
        Next
    End Sub
    Public Sub Display()
        ' The totals are reset first so that repeated calls do not add up.
        Tot = 0
        TotTax = 0
        Bv = 0
        TotalPVValue = 0
        KitBv = 0
        CardAmt = 0
        For i As Integer = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 12).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 13).DoubleValue
            Bv = Bv + dtInward.Cell(i, 9).DoubleValue
            KitBv = KitBv + dtInward.Cell(i, 10).DoubleValue
            CardAmt = CardAmt + dtInward.Cell(i, 14).DoubleValue
            TotalPVValue = TotalPVValue + dtInward.Cell(i, 18).DoubleValue
        Next
        TxtTotalPV.Text = TotalPVValue
        txtTotBv.Text = Bv
        txtTotKitBv.Text = KitBv
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        Dim Pay, RndFlr As Double
        Pay = Tot + TotTax
        RndFlr = System.Math.Floor(Pay)
        ' The round-off is the gap to a whole amount. Pay 100.03 gives -0.03 toward 100, and Pay
        ' 100.60 gives CInt 101 and so 0.40.
        If (Pay - RndFlr) < 0.05 Then
            txtRndOff.Text = Math.Round(RndFlr - Pay, 2)
        Else
            txtRndOff.Text = Format(CInt(Pay) - Pay, "#####.00")
        End If
        ' Math.Round rounds half to even by default, so 100.50 becomes 100 while 101.50 becomes
        ' 102.
        txtPayable.Text = (Math.Round(Tot + TotTax, 0))
        If GroupId >= 2 Then
            txtAvalBal.Text = Bal - txtPayable.Text
        End If
        txtNetPayable.Text = txtPayable.Text
        Dim Bl, Pb, CAmt As Double
        If txtBal.Text = "" Then
            Bl = 0
        Else
            Bl = CDbl(txtBal.Text)
        End If
        Pb = CDbl(txtPayable.Text)
        If txtCashAmt.Text = "" Then
            CAmt = 0
        Else
            CAmt = CDbl(txtCashAmt.Text)
        End If
        If GroupId = 6 And Bl = 0.0 Then
            txtCardAmt.Text = 0
        End If
        ' For category 6 paid by card, the card covers as much as txtBal allows and cash takes the
        ' rest. For example, a balance of 500 and a payable of 720 give card 500 and cash 220.
        ' txtCrLimit uses CardAmt, which is the unrounded sum of column 14 and not the rounded
        ' payable.
        If GroupId = 6 And rbByCard.Checked = True Then
            txtCrLimit.Text = Bl - CardAmt
            If Pb > Bl Then
                txtCrLimit.Text = 0
            End If
            If Pb <= Bl Then
                txtCardAmt.Text = txtNetPayable.Text
                txtCashAmt.Text = 0
                txtAvalBal.Text = Bl - Pb
            Else
                txtCashAmt.Text = Pb - Bl
                txtCardAmt.Text = txtBal.Text
            End If
        Else
            ' In every other case the whole payable is put on cash.
            txtCashAmt.Text = txtPayable.Text
        End If
        If GroupId = 6 And rbByCash.Checked = True Then
            txtCardAmt.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' The grid gains a row before the lookup and keeps it whether or not an offer is found. On a
    ''' match, columns 1 to 4 and column 8 of the current row go to row 1 of ObjOffer's grid, and
    ''' ProdId, BillQty, OfferGroupId and OfferProdId are set for the offer step.
    ''' </summary>
    Public Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim TpdId As String
        Dim TSPdId As String
        Dim MDs As New DataSet
        Dim Who As String
        Dim MTable As New DataTable
        dtInward.Rows += 1
        ' Apostrophes in SearchProduct are doubled so that the SQL string literal stays intact.
        Who = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & Replace(SearchProduct, "'", "''") & "' "
        MyWs.RetrData(MDs, "M_ProductMaster", Who, DsnName, UserName, Passw)
        If MDs.Tables("M_ProductMaster").Rows.Count > 0 Then
            TpdId = MDs.Tables("M_ProductMaster").Rows(0).Item("ProdId")
            TSPdId = MDs.Tables("M_ProductMaster").Rows(0).Item("SubProdId")
            ChkOffer = True
            With ObjOffer
                ' Redraw is switched off while the five cells are copied and switched back on
                ' afterward.
                .dtInward.AutoRedraw = False
                .dtInward.Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
                .dtInward.Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
                .dtInward.Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
                .dtInward.Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
                .dtInward.Cell(1, 5).Text = dtInward.Cell(rw, 8).Text
                ProdId = dtInward.Cell(rw, 1).Text
                BillQty = dtInward.Cell(rw, 8).IntegerValue
                .dtInward.AutoRedraw = True
            End With
            OfferGroupId = Val(cmbCategory.SelectedValue)
            OfferProdId = dtInward.Cell(rw, 1).Text
        Else
            ChkOffer = False
        End If
    End Function
    ''' <summary>
    ''' Fills row rw + 1 with the offer quantity and its amounts. It needs ProdId from ChkOffer, and
    ''' SubProductCode and PQty must already be set. An empty query result makes Rows(0) throw.
    ''' </summary>
    Private Sub GetOfferQty()
        Dim ds As New DataSet
        Dim Who As String
        Dim dt As New DataTable
        Who = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & Replace(ProdId, "'", "''") & "' and SubprodId='" & Replace(SubProductCode, "'", "''") & "'"
        MyWs.RetrData(ds, "ChildProductRegistration", Who, DsnName, UserName, Passw)

        ParentProdQty = ds.Tables("ChildProductRegistration").Rows(0).Item("ParentProdQty")
        SubProdQty = ds.Tables("ChildProductRegistration").Rows(0).Item("SubProdQty")

        ' Integer division counts only whole offer sets: PQty 7, ParentProdQty 3 and SubProdQty 1
        ' give 2.
        OfferQty = (PQty \ ParentProdQty) * SubProdQty
        dtInward.Cell(rw + 1, 8).Text = OfferQty
        dtInward.Cell(rw + 1, 12).Text = dtInward.Cell(rw + 1, 6).DoubleValue * dtInward.Cell(rw + 1, 8).DoubleValue
        ' Column 9 receives the line BV. Column 7 stays a per-unit value, so CalculateAmount can
        ' reuse it.
        dtInward.Cell(rw + 1, 9).Text = dtInward.Cell(rw + 1, 8).IntegerValue * dtInward.Cell(rw + 1, 7).DoubleValue
        ' Unlike in CalculateAmount, this tax is not rounded to two decimals.
        dtInward.Cell(rw + 1, 13).Text = (dtInward.Cell(rw + 1, 12).DoubleValue * dtInward.Cell(rw + 1, 11).DoubleValue) / 100
        dtInward.Cell(rw + 1, 14).Text = dtInward.Cell(rw + 1, 12).DoubleValue + dtInward.Cell(rw + 1, 13).DoubleValue
    End Sub
#End Region
End Class
