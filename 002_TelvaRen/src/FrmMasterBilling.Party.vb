' Handles the party stage of invoice entry: on load it paints six containers with one background
' image, sets the bill and cheque dates from the server date, lays out the three grids and
' disables several inputs. Enter presses then move focus from category to bill date to party name.
' From the party name, groups other than 6 get a pick list whose choice loads that party's ledger
' balance, while group 6 resolves a member id. Member voucher and e-money balances come from
' coupon sales rows, and a zero balance turns the matching payment option off.
Option Strict Off
Option Explicit On
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form
    'Variable Declared For SchemeStatus
	Private Sub CtrImg()
		lblHeader.Text = "Invoice Generation"
		' Fills slots 1 to 6 of ctr, which BackImage reads by the same indexes, so this must run
		' before BackImage.
		ctr(1) = pnlControls
		ctr(2) = pnlBorder
		ctr(3) = Me
		ctr(4) = pnlBalance
		ctr(5) = pnlInfo
		ctr(6) = pnlDInfo
	End Sub
    ''' <summary>
    ''' Each slot loads its own Image from the file, so the file is read six times; a missing file
    ''' throws at slot 1 before any control has changed.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
        ctr(6).BackgroundImage = Image.FromFile(imgpath)
    End Function
    Private Sub FrmMasterBilling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChkByPVoucher.Focus()
		cmbCategory.Enabled = False
		dtpBillDate.Enabled = False
		txtPartyName.Enabled = False
		TxtPassword.Enabled = False
		KeyPreview = True
		Path()
		CtrImg()
		BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        ModDuplicate = False
        lvwParty.Visible = False
        txtPartyCode.ReadOnly = True
        LoadGridProperty()
        dtFormSeries.Visible = False
        ' The date is formatted to text and converted back under Option Strict Off, so any time of
        ' day on ServerDate is dropped and the pickers hold midnight of that day.
        dtpBillDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        dtpChDate.Value = Format(ServerDate, "dd-MMM-yyyy")
        ' Captions for indexes 0 to 5 of DisplayFld, in the order bill number, date, party code,
        ' party name, total, status.
        DisplayFld(0) = "Bill No."
        DisplayFld(1) = "Bill Date"
        DisplayFld(2) = "Party Code"
        DisplayFld(3) = "Party Name"
        DisplayFld(4) = "Total Amount"
        DisplayFld(5) = "Status"
        rbByCash.Visible = False
        rbByCard.Visible = False
        rbWithCForm.Visible = False
        rbWithoutCForm.Visible = False
        ' GetPartyCode later reads LGroup(cmbCategory.SelectedIndex) as the group id, so LGroup
        ' must stay indexed in step with the combo's items.
        LoadGroup(cmbCategory, LGroup, "6")
        cmbCategory.Select()
        pnlControls.Visible = True
        Label4.Text = "Enter Id No."
        Label5.Text = "Party Name"
        rbWithCForm.Visible = False
        rbWithoutCForm.Visible = False
        ' With LId 4 the balance and detail panels stay hidden for the whole session, since
        ' nothing in this file shows them again.
        If LId = 4 Then
            pnlBalance.Visible = False
            pnlDInfo.Visible = False
        End If
        DisableText()
    End Sub
    ''' <summary>
    ''' The two columns are added before Fill, so the table keeps PartyName and PartyCode even when
    ''' the query fails and only a message box is shown.
    ''' </summary>
    Function FillPartyList(ByRef Lvw As ListView, ByVal query As String, ByVal cnn As SqlClient.SqlConnection)
        Dim i As Integer
        Dim itmX As New ListViewItem
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(query, cnn)
        Try
            dt.Columns.Add("PartyName")
            dt.Columns.Add("PartyCode")
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If lvwParty.Items.Count > 0 Then lvwParty.Items.Clear()
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Each row becomes one item: party name as the item text and party code as its
                ' first subitem, the same layout lvwParty_KeyDown reads from.
                itmX = New ListViewItem(CStr(dt.Rows(i).Item("PartyName")))
                itmX.SubItems.Add(CStr(dt.Rows(i).Item("PartyCode")))
                Lvw.Items.Add(itmX)
            Next
        End If
    End Function
    Private Sub txtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartyName.KeyDown
        ' GetFtype runs on every key press in this box, not only on Enter, so GroupId is refreshed
        ' before the Enter branch tests it.
        GetFtype()
        If e.KeyCode = 13 Then
            If GroupId <> 6 Then
                lvwParty.Visible = True
                ' The first item is selected so that pressing Enter in the list at once has a
                ' SelectedItems(0) to read.
                LoadPuc(lvwParty, LPuc)
                If lvwParty.Items.Count > 0 Then lvwParty.Items(0).Selected = True
                Exit Sub
            End If
            If txtPartyName.Text = "" Then
                ' An empty id becomes "0" in both name and code through implicit conversion, so
                ' the later lookups run with id 0 instead of blank text.
                txtPartyName.Text = 0
                txtPartyCode.Text = 0
            End If
            lvwParty.Visible = False
            txtPartyName.ReadOnly = True
            pnlBalance.Visible = False
            ' Without voucher or e-money payment the member is resolved here and focus skips the
            ' password; with either one checked, the password must be entered next.
            If Me.ChkByPVoucher.Checked = False And Me.ChkByEMoney.Checked = False Then
                IsAuth_ID = GetMemberName(txtPartyName.Text)
                txtChNo.Focus()
            Else
                TxtPassword.SelectAll()
                TxtPassword.Focus()
            End If
        End If
    End Sub
    Private Sub lvwParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwParty.KeyDown
        If e.KeyCode = 13 Then
            If lvwParty.Items.Count > 0 Then
                txtPartyName.Text = lvwParty.SelectedItems(0).Text
                If InStr(lvwParty.SelectedItems(0).Text, "-") <> 0 Then Me.SplitName("-", lvwParty.SelectedItems(0).Text)
                lvwParty.Visible = False
                If GroupId = 1 Then
                Else
                    ' Group 1 skips the ledger lookup. Other groups query with whatever code
                    ' txtPartyCode already holds, and Bal takes the available figure, balance plus
                    ' credit limit.
                    Call GetPartyBalance(txtPartyCode.Text)
                    Bal = txtAvalBal.Text
                End If
                txtChNo.Focus()
            End If
        End If
    End Sub
    Private Function GetPartyCode(ByVal PName As String)
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim strSql As String
        Dim da As SqlClient.SqlDataAdapter
        ' Quotes in both values are doubled before embedding. The space left inside the closing
        ' quote does not stop a match, because SQL Server ignores trailing spaces when comparing
        ' strings with =.
        strSql = "Select PartyCode from M_LedgerMaster where PartyName='" & Replace(PName, "'", "''") & " ' and GroupId='" & Replace(LGroup(cmbCategory.SelectedIndex), "'", "''") & "'"
        MyWs.RetrData(ds, "M_LedgerMaster", strSql, DsnName, UserName, Passw)
        ' When no row matches, both txtPartyCode and PartyCode keep their previous values.
        If ds.Tables("M_LedgerMaster").Rows.Count > 0 Then
            txtPartyCode.Text = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyCode")
            PartyCode = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyCode")
        End If
    End Function
    Private Function GetPartyBalance(ByVal PCode As String)
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim strSql As String
        Dim da As SqlClient.SqlDataAdapter
        Dim Credit As String, Debit, Balance, CreditLimit, Ecoupon As Double
        ' Sums what was charged to the party as DrTo; the CASE turns the null sum of no rows into
        ' 0.
        strSql = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher where DrTo='" & Replace(PCode, "'", "''") & "'"
        Debit = MyWs.GetData(strSql, DsnName, UserName, Passw)
        '---------------------------------------------------------
        strSql = ""
        strSql = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher where CrTo='" & Replace(PCode, "'", "''") & "'"
        Credit = MyWs.GetData(strSql, DsnName, UserName, Passw)
        '---------------------------------------------------------
        strSql = ""
        strSql = "Select Sum(CreditLimit) as CreditLimit from M_LedgerMaster where PartyCode='" & Replace(PCode, "'", "''") & "'"
        CreditLimit = MyWs.GetData(strSql, DsnName, UserName, Passw)
        ' Credit is declared as String and is converted to a number in this subtraction. For
        ' example credits 5000, debits 3000 and limit 1000 give balance 2000 and available 3000.
        Balance = Credit - Debit
        Ecoupon = Balance + CreditLimit
        txtBal.Text = Balance
        txtCrLimit.Text = CreditLimit
        txtAvalBal.Text = Ecoupon
    End Function
    Private Function GetMemberBalance(ByVal IdNo As String, ByVal AType As String)
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim strSql As String
        Dim da As SqlClient.SqlDataAdapter
        ' Type "V" writes the total to txtBal; any other type writes it to VeldatoMoney and
        ' TxtAvailEMoney.
        strSql = "Select Sum(Amount) as Amount from M_CouponSalesDetail Where AType='" & Replace(AType, "'", "''") & "' And FormNo='" & Replace(IdNo, "'", "''") & "'"
        MyWs.RetrData(ds, "M_CouponSalesDetail", strSql, DsnName, UserName, Passw)
        If ds.Tables("M_CouponSalesDetail").Rows.Count > 0 Then
            ' A null sum means the member has no rows of this type, so that balance is shown as 0.
            If IsDBNull(ds.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")) Then
                If AType = "V" Then
                    txtBal.Text = 0
                Else
                    VeldatoMoney = 0
                    TxtAvailEMoney.Text = 0
                End If
            Else
                If AType = "V" Then
                    txtBal.Text = ds.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")
                Else
                    VeldatoMoney = ds.Tables("M_CouponSalesDetail").Rows(0).Item("Amount")
                    TxtAvailEMoney.Text = VeldatoMoney
                End If
            End If
        End If
        ' The zero checks compare text to 0 under Option Strict Off. Only "V" and "E" are checked,
        ' so any other type updates the e-money fields without a warning.
        If AType = "V" Then
            If txtBal.Text = 0 Then
                MsgBox("Voucher Balance Not Available.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Distributor Billing")
                ' A missing voucher balance switches billing to cash, unticks product voucher, and
                ' hides and clears the balance panel.
                rbByCash.Checked = True
                ChKBxProdVoucher.Checked = False
                txtCrLimit.Enabled = False
                pnlBalance.Visible = False
                txtBal.Text = 0
                txtCrLimit.Text = 0
            End If
        ElseIf AType = "E" Then
            If TxtAvailEMoney.Text = 0 Then
                MsgBox("Veldato Money Balance Not Available.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Distributor Billing")
                ChkBxEMoney.Checked = False
                TxtEnterEMoney.Enabled = False
                TxtAvailEMoney.Text = 0
            End If
        End If
    End Function
    Private Sub dtpBillDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = 13 Then txtPartyName.Focus()
    End Sub
    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = 13 Then
            GetFtype()
            dtpBillDate.Focus()
            ' For group 6 a card or cash choice is required, but the warning does not block: the
            ' Tab below still moves focus on from the bill date.
            If GroupId = 6 Then
                If rbByCard.Checked = True Or rbByCash.Checked = True Then
                    GetFtype()
                    dtpBillDate.Focus()
                Else
                    MsgBox("Please Select By Voucher or By Cash for Billing")
                End If
                SendKeys.Send("{Tab}")
            Else
            End If
        Else
        End If
    End Sub
    Private Sub dtpChDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpChDate.KeyDown
        If e.KeyCode = 13 Then txtChAmt.Focus()
    End Sub
    Private Sub cmbBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBank.KeyDown
        If e.KeyCode = 13 Then
            ' LoadGridProperty starts the grid at two rows, header plus one, so the row is only
            ' added when Rows has dropped back to the header alone.
            If dtInward.Rows > 1 Then
                dtInward.Cell(1, 1).SetFocus()
            Else
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Focus()
                dtInward.Cell(1, 1).SetFocus()
            End If
        End If
    End Sub
    Private Sub LoadGridProperty()
        With dtInward
            ' Row 0 of each grid holds captions, so data starts at row 1, the cell cmbBank_KeyDown
            ' focuses.
            .Cols = 19
            .Rows = 2
        End With
        With dtFormSeries
            .Cols = 4
            .Rows = 2
        End With
        With dtSearch
            .Rows = 2
            .Cols = 4
            .Column(1).Width = 150
        End With
        SF = "Y"
        With dtInward
            ' Redraw is off while the columns are set and back on at the end, so the grid repaints
            ' once rather than on each change.
            .AutoRedraw = False
            .Column(1).CellType = 4
            .Column(2).CellType = 1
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
            ' Card issue and scheme status stay in the grid with zero width, so code can read them
            ' while users never see them.
            .Column(15).Width = 0
            .Column(16).Width = 0
            ' Quantity accepts whole numbers of up to six characters.
            .Column(8).Mask = 6
            .Column(8).DecimalLength = 0
            .Column(8).MaxLength = 6
            ' Columns 3 to 18 are all locked apart from quantity, so users edit only the product
            ' code, batch number and quantity.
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
            ' Only the header cells are locked here; the data cells of this grid stay editable.
            .Cell(0, 1).Locked = True
            .Cell(0, 2).Locked = True
            .Cell(0, 3).Locked = True
        End With
        With dtSearch
            .Cell(0, 1).Text = "ProdId"
            .Cell(0, 2).Text = "Batch No."
            .Cell(0, 3).Text = "Product Name"
            ' Product id and batch are hidden at zero width, which overrides the width of 150 set
            ' on column 1 earlier, and only the product name shows.
            .Column(1).Width = 0
            .Column(2).Width = 0
            .Column(3).Width = 110
        End With
    End Sub

End Class
