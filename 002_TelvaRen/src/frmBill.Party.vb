' Sets up and drives the party side of the invoice form. On load it disables the search and
' payment controls, paints one background image over six containers, and configures three FlexCell
' grids. It also switches labels and payment options by the login id. Party selection runs as a
' chain of Enter keys: the category combo checks the group and moves to the bill date, the date
' moves to the party name, and the name opens a party list. Choosing from the list copies the name
' back, loads balances through GetPartyBalance and moves to the cheque number. Balances come from
' several summed queries sent through MyWs and are written straight into the balance panel text
' boxes.
Imports System.Data.sqlclient

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills slots 1 to 6 of the shared ctr array. BackImage reads exactly those six slots, so this
    ''' must run first, as it does in frmBill_Load.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Invoice Generation"
        ctr(1) = Me.pnlControls
        ctr(2) = Me.pnlBorder
        ctr(3) = Me
        ctr(4) = pnlBalance
        ctr(5) = pnlInfo
        ctr(6) = pnlDInfo

    End Sub
    ''' <summary>
    ''' Loads the file at imgpath separately for each of the six slots, so each control gets its own
    ''' Image instance. If the file is missing or unreadable, Image.FromFile throws on the first
    ''' assignment and no control after it is painted.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
        ctr(6).BackgroundImage = Image.FromFile(imgpath)

    End Function
    Private Sub frmBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtScard.Visible = False
        cmbCondition.Enabled = False
        txtSearch.Enabled = False
        dtSearch.Enabled = False
        cmdGo.Enabled = False
        cmdMove.Enabled = False
        ' KeyPreview lets the form receive key events before the focused control does.
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        ModDuplicate = False
        lvwParty.Visible = False
        txtPartyCode.ReadOnly = True
        LoadGridProperty()
        dtFormSeries.Visible = False
        ' Format turns today's date into a dd-MMM-yyyy string, which is converted back to a Date
        ' on assignment, so the picker holds today with no time part.
        dtpBillDate.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpChDate.Value = Format(Now.Date, "dd-MMM-yyyy")
        ' Six column captions at indexes 0 to 5 of DisplayFld.
        DisplayFld(0) = "Bill No."
        DisplayFld(1) = "Bill Date"
        DisplayFld(2) = "Party Code"
        DisplayFld(3) = "Party Name"
        DisplayFld(4) = "Total Amount"
        DisplayFld(5) = "Status"
        ' The default layout shows the C-form choice and hides cash and card. Login ids 2, 3 and 7
        ' reverse this and relabel the party fields for id-number entry. Login id 4 hides the
        ' balance and info panels.
        rbByCash.Visible = False
        rbByCard.Visible = False
        rbWithCForm.Visible = True
        rbWithoutCForm.Visible = True
        Fill_GroupCombo()
        pnlControls.Visible = True
        If LId = 2 Or LId = 3 Or LId = 7 Then
            Label4.Text = "Enter Id No."
            Label5.Text = "Party Name"
            rbWithCForm.Visible = False
            rbWithoutCForm.Visible = False
            rbByCard.Visible = True
            rbByCash.Visible = True
        End If
        If LId = 4 Then
            Me.pnlBalance.Visible = False
            Me.pnlDInfo.Visible = False
        End If
        DisableText()
        Flag = 1

    End Sub

    ''' <summary>
    ''' PartyName and PartyCode are added before the fill so the query result maps onto those
    ''' columns. If the query fails, only a message box appears, the table stays empty and no items
    ''' are added.
    ''' </summary>
    Public Function FillPartyList(ByRef Lvw As ListView, ByVal query As String, ByVal cnn As SqlConnection)
        Dim Item As New ListViewItem
        Dim DTab As New DataTable
        Dim DFill As SqlDataAdapter
        Dim i As Integer
        DFill = New SqlDataAdapter(query, cnn)
        Try
            DTab.Columns.Add("PartyName")
            DTab.Columns.Add("PartyCode")
            DFill.Fill(DTab)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This clears lvwParty, not the Lvw argument. When Lvw is lvwParty the list is rebuilt;
        ' for any other control new items are appended to the existing ones.
        If lvwParty.Items.Count > 0 Then
            lvwParty.Items.Clear()
        End If
        If DTab.Rows.Count > 0 Then
            For i = 0 To DTab.Rows.Count - 1
                ' The item text is the party name and subitem 1 is the code. lvwParty_KeyDown
                ' reads the name back from the item text.
                Item = New ListViewItem(CStr(DTab.Rows(i).Item("PartyName")))
                Item.SubItems.Add(CStr(DTab.Rows(i).Item("PartyCode")))
                Lvw.Items.Add(Item)
            Next
        End If

    End Function

    ''' <summary>
    ''' Enter shows lvwParty filled by LoadPuc from LPuc. The first row is preselected so that a
    ''' second Enter in the list picks it at once. Group 6 is turned away with a message and focus
    ''' goes back to the category combo.
    ''' </summary>
    Private Sub txtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartyName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If GroupId <> 6 Then
                lvwParty.Visible = True
                LoadPuc(lvwParty, LPuc)
                If lvwParty.Items.Count > 0 Then lvwParty.Items(0).Selected = True
            Else
                lvwParty.Visible = False
                MsgBox("Please Use Distributor Billing Option For Distributor Bill.", MsgBoxStyle.Information, "Distributor Billing!!!")
                cmbCategory.Focus()
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Enter copies the selected item's text into the name box. A hyphen in the text makes
    ''' SplitName split it. Balances are loaded for every group except 1, and focus then moves to
    ''' the cheque number.
    ''' </summary>
    Private Sub lvwParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwParty.KeyDown
        Dim i As Integer
        If e.KeyCode = Keys.Enter Then
            If lvwParty.Items.Count > 0 Then
                txtPartyName.Text = lvwParty.SelectedItems(0).Text
                If InStr(lvwParty.SelectedItems(0).Text, "-") <> 0 Then
                    SplitName("-", lvwParty.SelectedItems(0).Text)
                End If
                lvwParty.Visible = False
                If GroupId = 1 Then
                Else
                    GetPartyBalance(txtPartyCode.Text)

                    ' Bal takes the available balance only after GetPartyBalance has written it
                    ' into txtAvalBal.
                    Bal = txtAvalBal.Text
                End If
                txtChNo.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks up the code by name and by the numeric value of the selected category. Replace doubles
    ''' single quotes so a name with an apostrophe stays inside the SQL literal. If no row matches,
    ''' txtPartyCode and PartyCode keep their earlier values.
    ''' </summary>
    Private Function GetPartyCode(ByVal PName As String)
        Dim dsPCode As DataSet
        Dim dsadp As SqlClient.SqlDataAdapter
        Dim sqlstr As String
        Dim DtTable As New DataTable
        dsPCode = New DataSet
        sqlstr = "Select PartyCode from M_LedgerMaster where PartyName='" & Replace(PName, "'", "''") & " ' and GroupId='" & Val(cmbCategory.SelectedValue) & "'"
        MyWs.RetrData(dsPCode, "M_LedgerMaster", sqlstr, DsnName, UserName, Passw)
        If dsPCode.Tables("M_LedgerMaster").Rows.Count > 0 Then
            txtPartyCode.Text = CStr(dsPCode.Tables("M_LedgerMaster").Rows(0).Item("PartyCode"))
            PartyCode = CStr(dsPCode.Tables("M_LedgerMaster").Rows(0).Item("PartyCode"))
        End If

    End Function
    ''' <summary>
    ''' Balance is credits minus debits from TrnVoucher, and the available amount adds the ledger
    ''' credit limit. Example: credits 5000, debits 3000 and limit 1000 give 2000 in txtBal and 3000
    ''' in txtAvalBal.
    ''' </summary>
    Private Function GetPartyBalance_Old(ByVal PCode As String)
        Dim MDebit As Double
        Dim MAvalBal As Double
        Dim MCredit As String
        Dim DtTable As New DataTable
        Dim dsPBal As DataSet
        Dim dsadp As SqlClient.SqlDataAdapter
        Dim sqlstr As String
        Dim DBal As Double
        Dim Limit As Double
        dsPBal = New DataSet
        sqlstr = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher where DrTo='" & Replace(PCode, "'", "''") & "'"
        DBal = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
        sqlstr = ""
        sqlstr = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher where CrTo='" & Replace(PCode, "'", "''") & "'"
        MCredit = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
        sqlstr = ""
        sqlstr = "Select Sum(CreditLimit) as CreditLimit from M_LedgerMaster where PartyCode='" & Replace(PCode, "'", "''") & "'"
        Limit = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        MDebit = CDbl(MCredit) - DBal
        MAvalBal = MDebit + Limit

        txtBal.Text = MDebit
        txtCrLimit.Text = Limit
        txtAvalBal.Text = MAvalBal

    End Function
    ''' <summary>
    ''' Runs six queries for the party code: total sales with tax, voucher debits, voucher credits,
    ''' summed bill-condition limits, type P credits shown as incentive, and payment sums grouped by
    ''' document type. The CASE WHEN wrappers turn an empty sum into 0, so a party with no rows
    ''' shows zeros instead of failing the conversion.
    ''' </summary>
    Private Function GetPartyBalance(ByVal PCode As String)
        Dim MAvalBal As Double
        Dim MCredit As String
        Dim dsPBal As DataSet
        Dim sqlstr As String
        Dim Limit As Double
        Dim PayoutIncentive As Double
        Dim DBal As Double
        Dim EBal As Double
        Dim E1Bal As Double
        Dim VBal As Double
        Dim DBal1 As Double
        Dim EwalType As String
        Dim TotalSale As Double
        Dim TBal As Double
        Dim LayName As String
        Dim i As Integer
        dsPBal = New DataSet
        Try
            sqlstr = "Select Case When Sum(Amount+TaxAmount) Is Null Then 0 Else Sum(Amount+TaxAmount) End as TotalSale From TrnBillMain Where SoldBy='" & Replace(PCode, "'", "''") & "'"
            TotalSale = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

            sqlstr = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher Where DrTo='" & Replace(PCode, "'", "''") & "'"
            DBal = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
            sqlstr = ""
            sqlstr = "Select Case When Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher Where CrTo='" & Replace(PCode, "'", "''") & "'"
            MCredit = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
            sqlstr = ""
            sqlstr = "Select Case When Sum(MaxAmount) is Null then 0 else Sum(MaxAmount) end as CreditLimit From M_PartyWiseBillCondition Where PartyCode='" & Replace(PCode, "'", "''") & "'"
            Limit = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
            sqlstr = ""
            sqlstr = "Select Case When Sum(Amount) is Null then 0 else Sum(Amount) end as PayoutIncentive From TrnVoucher Where CrTo='" & Replace(PCode, "'", "''") & "' And AccDocType='P'"
            PayoutIncentive = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
            sqlstr = ""
            ' Null document types come back as the text 'Null'. This keeps CStr on PayMode from
            ' meeting DBNull.
            sqlstr = "Select Case When AccDocType Is Null Then 'Null' Else AccDocType End as PayMode,Case When Sum(Amount)IS Null then 0 Else Sum(Amount) End as AvailBalance From TrnPaymentDetail Where VoucherDate>='01-Jan-2012'" & " And CrTo='" & Replace(PCode, "'", "''") & "' Group By AccDocType"
            LayName = "GetAvailPayDetail"
            MyWs.RetrData(dsPBal, LayName, sqlstr, DsnName, UserName, Passw)

            ' Each type is uppercased and trimmed. E and EE add together into the e-money box, V
            ' goes to the voucher box and D to the discount box. Any other type, including 'Null',
            ' is ignored.
            If dsPBal.Tables(LayName).Rows.Count > 0 Then
                For i = 0 To dsPBal.Tables(LayName).Rows.Count - 1
                    EwalType = CStr(dsPBal.Tables(LayName).Rows(i).Item("PayMode"))
                    EwalType = UCase(EwalType)
                    If Trim(EwalType) = "E" Then
                        EBal = CDbl(dsPBal.Tables(LayName).Rows(i).Item("AvailBalance"))
                    ElseIf Trim(EwalType) = "EE" Then
                        E1Bal = CDbl(dsPBal.Tables(LayName).Rows(i).Item("AvailBalance"))
                    ElseIf Trim(EwalType) = "V" Then
                        VBal = CDbl(dsPBal.Tables(LayName).Rows(i).Item("AvailBalance"))
                    ElseIf Trim(EwalType) = "D" Then
                        DBal1 = CDbl(dsPBal.Tables(LayName).Rows(i).Item("AvailBalance"))
                    End If

                Next
            End If
            ' TBal is reused. It first holds E plus EE for display, then the credit limit plus the
            ' voucher credits.
            TBal = EBal + E1Bal
            txtCrLimit.Text = CStr(Limit)
            txtBal.Text = MCredit
            TxtBalEMoney.Text = CStr(TBal)
            TxtBalPVoucher.Text = CStr(VBal)
            TxtBalCDisc.Text = CStr(DBal1)
            ' MCredit is text and is converted to a number for the addition. Example: limit 1000,
            ' credits 5000 and debits 3200.456 give a total of 6000 and an available balance of
            ' 2799.544, rounded below to 2799.54.
            TBal = Limit + MCredit
            TxtBalTotalAmt.Text = CStr(TBal)
            TxtDrBal.Text = CStr(DBal)
            MAvalBal = TBal - DBal

            Dim RoundedBal As Double = Math.Round(MAvalBal, 2)
            txtAvalBal.Text = CStr(RoundedBal)
            TxtTotalSale.Text = CStr(TotalSale)
            TxtIncentive.Text = Trim(CStr(PayoutIncentive))
        Catch ex As Exception
            MsgBox(ex.Message + " GtPBal")
        End Try

    End Function
    ''' <summary>
    ''' Sums type V coupon amounts for the id number. A Sum with no GROUP BY returns one row even
    ''' when nothing matches, so a null sum sets 0. pnlBalance is shown only when an amount exists.
    ''' </summary>
    Private Function GetMemberBalance(ByVal IdNo As String)
        Dim DtTable As New DataTable
        Dim dsPBal As DataSet
        Dim dsadp As SqlClient.SqlDataAdapter
        Dim sqlstr As String
        dsPBal = New DataSet
        sqlstr = "Select Sum(Amount) as Amount from M_CouponSalesDetail Where AType='V'" & " And FormNo='" & Replace(IdNo, "'", "''") & "'"
        MyWs.RetrData(dsPBal, "M_CouponSalesDetail", sqlstr, DsnName, UserName, Passw)
        If dsPBal.Tables("M_CouponSalesDetail").Rows.Count > 0 Then
            If IsDBNull(dsPBal.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")) = True Then
                txtBal.Text = 0
            Else
                txtBal.Text = dsPBal.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")
                pnlBalance.Visible = True
            End If
        End If
        ' The text is compared as a number, so any zero amount shows the message and switches
        ' billing to cash.
        If txtBal.Text = 0 Then
            MsgBox("Voucher Balance Not Available,please billing from BY CASH Option", MsgBoxStyle.Information, "Distributor Billing")
            rbByCash.Checked = True
        End If

    End Function

    Private Sub dtpBillDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPartyName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' GetFtype runs before focus moves on. For group 6, focus first goes to the bill date and is
    ''' then pulled back to the category after the message.
    ''' </summary>
    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetFtype()
            dtpBillDate.Focus()
            If GroupId = 6 Then
                lvwParty.Visible = False
                MsgBox("Please Use Distributor Billing Option For Distributor Bill.", MsgBoxStyle.Information, "Distributor Billing!!!")
                cmbCategory.Focus()
            Else
            End If
        Else
        End If

    End Sub

    Private Sub dtpChDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpChDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtChAmt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The row count includes header row 0. When at least one data row exists, focus goes to cell
    ''' (1,1). Otherwise a row is appended first.
    ''' </summary>
    Private Sub cmbBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBank.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtInward.Rows > 1 Then
                dtInward.Cell(1, 1).SetFocus()
            Else
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Focus()
                dtInward.Cell(1, 1).SetFocus()

            End If

        End If

    End Sub
    ''' <summary>
    ''' dtInward gets 19 columns with captions in columns 1 to 18, and 2 rows: the header plus one
    ''' entry row. AutoRedraw is off during setup so the grid repaints once at the end.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 19
        dtInward.Rows = 2
        dtFormSeries.Cols = 4
        dtFormSeries.Rows = 2
        dtSearch.Rows = 2
        dtSearch.Cols = 4
        dtSearch.Column(1).Width = 150
        SF = "Y"

        With dtInward

            .AutoRedraw = False
            .Column(1).CellType = CType(4, FlexCell.Grid.CellTypeEnum)
            .Column(2).CellType = CType(1, FlexCell.Grid.CellTypeEnum)
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Batch No."
            .Cell(0, 3).Text = "BarCode"
            .Cell(0, 4).Text = "Product Name"
            .Cell(0, 5).Text = "MRP"
            .Cell(0, 6).Text = "DP"
            .Cell(0, 7).Text = "B.V."
            .Cell(0, 8).Text = "Qty"
            .Cell(0, 9).Text = "B.V.Value"
            .Cell(0, 10).Text = "Kit B.V.Value"
            .Cell(0, 11).Text = "Vat/Cst(%)"
            .Cell(0, 12).Text = "Amount"
            .Cell(0, 13).Text = "Tax Amount"
            .Cell(0, 14).Text = "Total Amount"
            .Cell(0, 15).Text = "CardIssue"
            .Cell(0, 16).Text = "Scheme Status"
            .Cell(0, 17).Text = "P.V."
            .Cell(0, 18).Text = "P.V. Value"
            ' The CardIssue and Scheme Status columns get zero width, so they stay in the grid but
            ' are not seen.
            .Column(15).Width = 0
            .Column(16).Width = 0
            ' Quantity takes whole numbers of at most six characters. Apart from columns 1, 2 and
            ' 8, every column is locked against typing.
            .Column(8).Mask = CType(6, FlexCell.Grid.MaskEnum)
            .Column(8).DecimalLength = 0
            .Column(8).MaxLength = 6
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(5).Locked = True
            .Column(6).Locked = True
            .Column(7).Locked = True
            .Column(9).Locked = True
            .Column(10).Locked = True
            .Column(11).Locked = True
            .Column(12).Locked = True
            .Column(13).Locked = True
            .Column(14).Locked = True
            .Column(15).Locked = True
            .Column(16).Locked = True
            .Column(17).Locked = True
            .Column(18).Locked = True
            .AutoRedraw = True
        End With

        With dtFormSeries

            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Batch Code"
            .Cell(0, 3).Text = "Currect Stock"
            .Cell(0, 1).Locked = True
            .Cell(0, 2).Locked = True
            .Cell(0, 3).Locked = True

        End With

        ' The widths set here override the width of 150 set for column 1 above. Only the product
        ' name shows, while ProdId and batch stay in hidden columns.
        With dtSearch
            .Cell(0, 1).Text = "ProdId"
            .Cell(0, 2).Text = "Batch No."
            .Cell(0, 3).Text = "Product Name"
            .Column(1).Width = 0
            .Column(2).Width = 0
            .Column(3).Width = 110
        End With

    End Sub


End Class
