' Builds and shows the printed bill for the current bill number, and keeps the payment-mode
' controls in step with the four pay-mode check boxes. Print_Bill reads the bill's lines and
' totals with one query, optionally adds the member's address and mobile from a second query, and
' feeds both, plus form-level company and party fields, to the bill report shown in a viewer.
' Set_ByPayMode runs whenever a pay-mode box is clicked or changes state; it clears the party
' entry and enables only the sub-options that match the chosen modes.
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Get_Company is called first because the company fields passed as report parameters below are
    ''' read after it. When the bill query returns no rows, the report is still shown with an empty
    ''' table, and IdNo, DName and AmtInWords keep whatever values they held before.
    ''' </summary>
    Private Sub Print_Bill()
        Call Get_Company()
        Dim myDataSet As DataSet
        Dim iBillAmount As Double
        Dim iTaxAmount As Double
        Dim iDiscount As Double
        Dim sQry As String
        Dim sMemAdd As String = ""
        Dim sMemMobNo As String = ""
        Dim TotalTaxDetail As String = ""
        ' The tax summary is fetched on its own and sent to the report as a single string
        ' parameter.
        TotalTaxDetail = Get_TotalTaxDetail(Trim(BillNo))
        myDataSet = New DataSet
        Dim mfrmViewer As frmViewer
        Dim sTable As String
        Dim mIDHead As String
        Dim mIDName As String
        sTable = "LoadReport"
        Dim Mf As RptNewBillFormat
        ' Both image columns start empty and are filled afterwards by the two logo helpers. Single
        ' quotes in BillNo are doubled so the value stays one SQL literal.
        sQry = "Select Cast('' as Image) as FirmLogo,Cast('' as Image) as Firm1Logo,B.FCode,B.PartyName,B.Discount,B.DiscountAmt,B.CardAmount,A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, " & _
            "A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, " & _
            "A.BVValue,a.Tax as TaxPer, A.TaxAmount, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, " & _
            "B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff,A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,b.BillFor " & _
            "From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c " & _
            "Where A.BillNo = B.BillNo And A.ProductId = C.ProdId and A.BillNo = '" & Replace(BillNo, "'", "''") & "'" & _
            " Order By b.SBillNo"
        MyWs.RetrData(myDataSet, sTable, sQry, DsnName, UserName, Passw)
        If myDataSet.Tables(sTable).Rows.Count > 0 Then
            mIDHead = "IBC ID:"
            mIDName = "IBC Name:"
            Call Fill_Logo_in_DataRow(myDataSet, sTable, False)
            Call Fill_Second_Logo_in_DataRow(myDataSet, sTable, False)
            ' Header totals are repeated on every joined row, so row 0 is enough.
            iBillAmount = myDataSet.Tables(sTable).Rows(0)("NetPayable")
            iDiscount = myDataSet.Tables(sTable).Rows(0)("Discount")
            iTaxAmount = myDataSet.Tables(sTable).Rows(0)("DiscountAmt")
            Dim EMoneyAmt As Double
            EMoneyAmt = myDataSet.Tables(sTable).Rows(0)("CardAmount")
            Dim AmountPaid As Double
            ' The amount in words is the sum of all four payment parts. For example, Discount 10,
            ' DiscountAmt 5, CardAmount 20 and NetPayable 465 give 500.
            AmountPaid = iDiscount + iTaxAmount + EMoneyAmt + iBillAmount
            AmtInWords = AmountInWords(AmountPaid)
            IdNo = myDataSet.Tables(sTable).Rows(0)("FCode")
            ' An FCode of "0" skips the member lookup, which leaves DName and the address and
            ' mobile strings unchanged.
            If Not IdNo = "0" Then
                Dim myDataSet1 As DataSet
                myDataSet1 = New DataSet
                Dim sQry1 As String
                ' Address1 is turned into an empty string in SQL, so only MobileNo needs the
                ' DBNull check below.
                sQry1 = "Select IdNo,MemName,Case When(Address1) is Null then '' else Address1 end as Address1,MobileNo From Velratec..MstDist Where IdNo='" & Replace(IdNo, "'", "''") & "'"
                MyWs.RetrData(myDataSet1, "GetMemberDetail", sQry1, DsnName, UserName, Passw)
                If myDataSet1.Tables("GetMemberDetail").Rows.Count > 0 Then
                    DName = myDataSet1.Tables("GetMemberDetail").Rows(0)("MemName")
                    sMemAdd = myDataSet1.Tables("GetMemberDetail").Rows(0)("Address1")
                    If Not IsDBNull(myDataSet1.Tables("GetMemberDetail").Rows(0)("MobileNo")) Then
                        sMemMobNo = myDataSet1.Tables("GetMemberDetail").Rows(0)("MobileNo")
                    End If
                End If
            End If
        End If

        Mf = New RptNewBillFormat
        Mf = New RptNewBillFormat
        ' The report is bound to the bill table. The member and party details travel as
        ' parameters, not as columns.
        Mf.SetDataSource(myDataSet.Tables(sTable))

        With Mf
            .SetParameterValue("CompName", CompName)
            .SetParameterValue("CompAdd", CompAdd)
            .SetParameterValue("TinNo", TinNo)
            .SetParameterValue("CompCIN", CompCIN)
            .SetParameterValue("IDNo", IdNo)
            .SetParameterValue("DName", DName)
            .SetParameterValue("AmtInWords", AmtInWords)
            .SetParameterValue("PartyName", SoldName)
            .SetParameterValue("PartyAdd", SoldAdd)
            .SetParameterValue("PartyTinNo", SoldTinNo)
            .SetParameterValue("IBCID", IBCID)
            .SetParameterValue("IBCName", IBCName)
            .SetParameterValue("MemAdd", sMemAdd)
            .SetParameterValue("MobileNo", sMemMobNo)
            .SetParameterValue("TotalTaxDetailString", TotalTaxDetail)
        End With
        mfrmViewer = New frmViewer(Mf)
        mfrmViewer.Show()

    End Sub

    ''' <summary>
    ''' Every call clears the party name, code and password and resets IsAuth_ID, so changing a pay
    ''' mode discards any party already entered.
    ''' </summary>
    Private Sub Set_ByPayMode()
        txtPartyName.ReadOnly = False
        IsAuth_ID = False
        txtPartyName.Text = ""
        txtPartyCode.Text = ""
        TxtPassword.Text = ""
        txtPartyName.Focus()

        If ChkByCash.Checked = True Then
            TxtPassword.Enabled = False
        End If
        If TxtPassword.Enabled = False Then
            TxtPassword.BackColor = Color.WhiteSmoke
        End If

        ' Select Case True runs the first case whose condition is true. The eight cases cover
        ' every on/off combination of the three boxes, so each call sets all three sub-option
        ' boxes and the password's Enabled state. The password stays disabled only when no box is
        ' checked or only coupon discount is checked.
        Select Case True
            Case ChkByPVoucher.Checked = True And ChkByCDiscount.Checked = True And ChkByEMoney.Checked
                ChKBxProdVoucher.Enabled = True
                ChKBxCouponDisc.Enabled = True
                ChkBxEMoney.Enabled = True
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = False And ChkByCDiscount.Checked = True And ChkByEMoney.Checked = True
                ChKBxProdVoucher.Enabled = False
                ChKBxCouponDisc.Enabled = True
                ChkBxEMoney.Enabled = True
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = False And ChkByCDiscount.Checked = False And ChkByEMoney.Checked = True
                ChKBxProdVoucher.Enabled = False
                ChKBxCouponDisc.Enabled = False
                ChkBxEMoney.Enabled = True
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = False And ChkByCDiscount.Checked = False And ChkByEMoney.Checked = False
                ChKBxProdVoucher.Enabled = False
                ChKBxCouponDisc.Enabled = False
                ChkBxEMoney.Enabled = False
                TxtPassword.Enabled = False
            Case ChkByPVoucher.Checked = True And ChkByCDiscount.Checked = False And ChkByEMoney.Checked = False
                ChKBxProdVoucher.Enabled = True
                ChKBxCouponDisc.Enabled = False
                ChkBxEMoney.Enabled = False
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = True And ChkByCDiscount.Checked = True And ChkByEMoney.Checked = False
                ChKBxProdVoucher.Enabled = True
                ChKBxCouponDisc.Enabled = True
                ChkBxEMoney.Enabled = False
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = True And ChkByCDiscount.Checked = False And ChkByEMoney.Checked = True
                ChKBxProdVoucher.Enabled = True
                ChKBxCouponDisc.Enabled = False
                ChkBxEMoney.Enabled = True
                TxtPassword.Enabled = True
            Case ChkByPVoucher.Checked = False And ChkByCDiscount.Checked = True And ChkByEMoney.Checked = False
                ChKBxProdVoucher.Enabled = False
                ChKBxCouponDisc.Enabled = True
                ChkBxEMoney.Enabled = False
                TxtPassword.Enabled = False
        End Select
        ' The password's Enabled state has just been decided, so its background is made to match:
        ' grey when disabled, the normal window colour when enabled.
        If TxtPassword.Enabled = False Then
            TxtPassword.BackColor = Color.WhiteSmoke
        Else
            TxtPassword.BackColor = SystemColors.Window
        End If
        cmbCategory.Enabled = True
        dtpBillDate.Enabled = True
        txtPartyName.Enabled = True
        ' This focus call comes after the earlier one on txtPartyName, so the category box ends up
        ' with focus.
        cmbCategory.Focus()
    End Sub

    ''' <summary>
    ''' All four pay-mode boxes use this handler, and also the Click handler below. A single click
    ''' can therefore run Set_ByPayMode twice, which gives the same result because each run resets
    ''' the same fields.
    ''' </summary>
    Private Sub ChkByPVoucher_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkByEMoney.CheckedChanged, ChkByCDiscount.CheckedChanged, ChkByPVoucher.CheckedChanged, ChkByCash.CheckedChanged
        Call Set_ByPayMode()
    End Sub

    Private Sub ChkByPVoucher_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkByEMoney.Click, ChkByCDiscount.Click, ChkByPVoucher.Click, ChkByCash.Click
        Call Set_ByPayMode()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
End Class
