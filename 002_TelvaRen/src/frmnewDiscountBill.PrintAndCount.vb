' Builds and shows the discount-bill report for the current bill, and recalculates the bill and
' voucher totals as the voucher count is edited. PrintReport reads bill rows through myWs, looks
' up the member name when the bill carries a FormNo, and passes the rows and heading values to a
' rptDiscontBill shown in frmViewer. Edits to the count, and selection in cmbProduct, feed the
' form-level values MBillAmt, VValue and LblMaxDiscount, which must be set before any
' recalculation.
Imports System.Data.SqlClient
Imports FlexCell.Grid

Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"
#End Region

    Private Sub PrintReport()
        Dim ChaStr As String

        Dim DS_Rpt As New DataSet
        ' Joins detail, main and product rows for this bill, limited to BillFor 'D'; single quotes
        ' in BillNo are doubled so the literal stays closed, and FirmLogo starts as an empty image
        ' column for the next call.
        ChaStr = "Select A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy,B.FormNo," & _
"A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue,a.Tax as TexPer, A.TaxAmount, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, B.DisCountAmt As TotalDiscount," & _
" B.NetPayable As NetPayable, B.Amount As Amount,b.NetPayable as BillAmount,b.RndOff as RndOff," & _
"A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,Cast('' as Image) as FirmLogo" & _
" From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo And A.ProductId = C.ProdId" & _
" and A.BillNo = '" & Replace(BillNo, "'", "''") & "' and a.BillFor='D'"

        myWs.RetrData(DS_Rpt, "BillRptTable", ChaStr, DsnName, UserName, Passw)
        Fill_Logo_in_DataRow(DS_Rpt, "BillRptTable", False)
        Dim TNetAmt As Double
        ' NetPayable and FormNo come from the bill's main row, so every detail row repeats them
        ' and row 0 suffices; a bill with no rows makes this index fail.
        TNetAmt = DS_Rpt.Tables("BillRptTable").Rows(0).Item("NetPayable")

        AmtInWords = AmountInWords(TNetAmt)
        IdNo = DS_Rpt.Tables("BillRptTable").Rows(0).Item("FormNo")
        Dim DNamestr As String
        ' A FormNo of 0 skips the member lookup, so DName keeps whatever value it already held.
        If IdNo = 0 Then
        Else
            DNamestr = "Select MemName,Address1 from MstDist where FormNo='" & Replace(IdNo, "'", "''") & "'"
            DName = myWs.GetData(DNamestr, WebDsnName, WebUserName, WebPassw)
        End If

        Dim RPT As New rptDiscontBill
        Dim rpt1 As New rptDiscontBill
        rpt1.SetDataSource(DS_Rpt.Tables("BillRptTable"))
        With rpt1
            ' The first parameter is set by position; the company name and address go into the
            ' party fields while the company fields are left blank.
            .SetParameterValue(0, CompTINNo)
            .SetParameterValue("IdNo", IdNo)
            .SetParameterValue("DName", DName)
            .SetParameterValue("AmtInWords", AmtInWords)
            .SetParameterValue("PartyName", CompName)
            .SetParameterValue("PartyAdd", CompAdd)
            .SetParameterValue("CompName", "")
            .SetParameterValue("CompAdd", "")
        End With
        Dim MyView As New frmViewer(rpt1)
        MyView.Show()
    End Sub

    Private Sub rbWithoutSpecial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWithoutSpecial.Click
        txtCustId.Enabled = True
        txtCName.Enabled = True
        txtRemarks.Enabled = True
        txtCustId.Focus()
    End Sub
    Private Sub txtCnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCnt.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCnt.Text = "" Then
                MsgBox("Please Enter No. of Vouchers")
                txtCnt.Focus()
                Exit Sub
            End If

            ' Val yields 0 for non-numeric text, so a bad count shows a zero bill amount.
            lblBillAmt.Text = MBillAmt * Val(txtCnt.Text)

        End If
    End Sub
    Private Sub cmbProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProduct.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetDiscountAmt(cmbProduct.SelectedValue)
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub cmbProduct_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProduct.SelectedIndexChanged
        ' Selection changes look up the discount only while MFlag is 1; Enter in the combo always
        ' does.
        If MFlag = 1 Then
            GetDiscountAmt(cmbProduct.SelectedValue)
        End If
    End Sub
    Private Sub txtCnt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCnt.Leave
        Calculate_VoucherValue(True)
    End Sub
    Private Sub txtCnt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCnt.TextChanged
        Calculate_VoucherValue(False)
    End Sub
    ''' <summary>
    ''' Example: MBillAmt 500, VValue 50, count 3 gives 1500 and 150; if LblMaxDiscount is 100, both
    ''' labels revert to 500 and 50.
    ''' </summary>
    Private Sub Calculate_VoucherValue(ByVal IsLeaveEvnt As Boolean)
        Dim TempAmt As Double = MBillAmt
        Dim TempVoucher As Double = VValue
        ' Empty or zero counts are rejected only on leaving the box, so typing a partial value is
        ' not interrupted.
        If IsLeaveEvnt Then
            If txtCnt.Text = "" Or Val(txtCnt.Text) = 0 Then
                MsgBox("Please Enter No. of Vouchers")
                txtCnt.Focus()
                lblBillAmt.Text = TempAmt
                lblVValue.Text = TempVoucher
                Exit Sub
            End If
        End If
        If Val(txtCnt.Text) > 0 Then
            lblBillAmt.Text = MBillAmt * Val(txtCnt.Text)
            lblVValue.Text = VValue * Val(txtCnt.Text)

            If Val(lblVValue.Text) > Val(LblMaxDiscount.Text) Then
                MsgBox("Voucher Value Can't be greater than Total Discount.", MsgBoxStyle.Critical, "Please check")
                lblBillAmt.Text = TempAmt
                lblVValue.Text = TempVoucher
                ' Setting the count to 0 raises TextChanged again, which changes nothing because
                ' the count is no longer positive.
                txtCnt.Text = 0
                txtCnt.Focus()

            End If

        End If
    End Sub
    Private Sub txtCustId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustId.TextChanged

    End Sub
End Class
