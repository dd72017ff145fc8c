Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FlexCell.Grid
Imports VB = Microsoft.VisualBasic
Imports System.IO.StringWriter
Imports BispInterface
Imports bisPlWinExchng.clsPlConnect
Imports System
Imports System.Data.SqlClient
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Enter (key code 13) in txtChNo moves focus straight on to dtpChDate, so the two fields can
    ''' be filled without the mouse.
    ''' </summary>
    Private Sub txtChNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChNo.KeyDown
        If e.KeyCode = 13 Then
            dtpChDate.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Returns True when the product needs no card, or when the seller's unused forms for it number
    ''' at least the quantity in column 8 of grid row rw. A kit product paid by product voucher or
    ''' coupon discount is refused first with a message. That early exit leaves the result False and
    ''' IsErrMsg at 1 for the caller to read.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim dtRead As DataTable = New DataTable
        Dim dsChk As New DataSet
        Dim Rs As DataRow
        Dim I As Integer
        Dim lRows() As DataRow
        Dim CardIssue As Char
        CheckKitProduct(ProdCode)
        If (KitProduct = "Y") Then
            If (ChkByPVoucher.Checked Or ChkByCDiscount.Checked) Then
                MsgBox("Kit Product Allowed With Veldato Money OR Cash Only.", MsgBoxStyle.Information, "Verify Product")
                IsErrMsg = 1
                Exit Function
            End If
            ' IsErrMsg is reset to 0 only on the kit path, so for a product that is not a kit it
            ' keeps whatever value it had before the call.
            IsErrMsg = 0
        End If

        dtRead = GroupDs.Tables("M_ProductMaster").Clone()

        ' The Select string is not escaped, so a ProdCode holding a quote breaks the filter. If
        ' several rows share the ProdId, CardIssue keeps the last row's flag. If none match,
        ' CardIssue stays the default Char, which is not "Y", so the product is treated as needing
        ' no card and the result is True.
        lRows = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & ProdCode & "'")
        For I = 0 To lRows.Length - 1
            Rs = lRows(I)
            dtRead.ImportRow(Rs)
            CardIssue = CChar(Rs.Item("IsCardIssue"))
        Next
        If (CardIssue = "Y") Then
            Dim StockCk As String
            ' Both queries list the seller's forms for this product with ActiveStatus 'N', in
            ' FormNo order. For LId 1 they must also have an empty LastModified; for LId 2 or more
            ' that filter is dropped.
            If LId = 1 Then
                StockCk = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & Replace(ProdCode, "'", "''") & "' Order By FormNo"
            ElseIf LId >= 2 Then
                StockCk = "Select FormNo from M_FormGeneration where FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & Replace(ProdCode, "'", "''") & "' Order By FormNo"
            End If
            dsChk.Reset()
            dsChk = New DataSet
            MyWs.RetrData(dsChk, "M_FormGeneration", StockCk, DsnName, UserName, Passw)
            ' Example: a quantity of 3 in column 8 with 5 forms found gives True and sets CntTotal
            ' to 5, while a quantity of 6 gives False and "Card Not Available". If the query finds
            ' no forms at all, neither branch runs, so the result stays False with no message and
            ' CntTotal keeps its earlier value.
            If dsChk.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 8).IntegerValue <= dsChk.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    CntTotal = dsChk.Tables("M_FormGeneration").Rows.Count
                Else
                    CheckCardStock = False
                    MsgBox("Card Not Available", MsgBoxStyle.Information, "Check Card Stock")
                End If
            End If
        Else
            CheckCardStock = True
        End If
    End Function

    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' Leaving row rw with an empty product cell in column 1 deletes that row, so blank lines
        ' do not stay in the grid.
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = 123 Then ' F12
            Me.Close()
        End If
        ' Ctrl+N (key code 78 with only Control held) starts a new bill. For LId 2, 3 and 7 it
        ' also swaps the C-form options for the card and cash options. After that it empties the
        ' fields and grid through clear() and disables lvwBispl.
        If e.KeyCode = 78 And Control.ModifierKeys = Keys.Control Then
            ModeModify = False
            If LId = 2 Or LId = 3 Or LId = 7 Then
                rbWithCForm.Visible = False : rbWithoutCForm.Visible = False
                rbByCard.Visible = True : rbByCash.Visible = True
            End If
            clear()
            lvwBispl.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs only while column cl is 1 or 2 and both product (column 1) and batch (column 2) of row
    ''' rw are filled; the match is case-insensitive. On a match it shows a message, blanks columns
    ''' 1 to 4 of row rw, puts focus on column 0 and returns True. In every other case the result
    ''' stays False.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim n As Integer
        Dim i As Integer
        Dim LeaseStrt As String
        Dim LeaseEnd As String
        If cl = 1 Or cl = 2 Then
            LeaseStrt = UCase(dtInward.Cell(rw, 1).Text)
            LeaseEnd = UCase(Trim(dtInward.Cell(rw, 2).Text))
            If Not LeaseStrt = "" And Not LeaseEnd = "" Then
                ' For row 1 the rows compared are 2 to Rows-1, e.g. rows 2, 3 and 4 when Rows is
                ' 5. For any other row the index is i-1, so with Rows = 5 and rw = 3 the rows
                ' compared are 0, 1 and 2; row 3 is skipped because it is rw itself.
                If rw = 1 Then
                    n = dtInward.Rows
                    For i = 1 To n - 1
                        If UCase(dtInward.Cell(i + 1, 1).Text) = LeaseStrt And UCase(dtInward.Cell(i + 1, 2).Text) = LeaseEnd Then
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
                    n = dtInward.Rows
                    For i = 1 To n - 1
                        If i - 1 <> rw And UCase(dtInward.Cell(i - 1, 1).Text) = LeaseStrt And UCase(dtInward.Cell(i - 1, 2).Text) = LeaseEnd Then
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
                    Next
                End If
                For i = dtInward.Rows + 1 To dtInward.Rows - 1
                    If UCase(dtInward.Cell(i, 1).Text) = LeaseStrt And UCase(dtInward.Cell(i, 2).Text) = LeaseEnd Then
                        MsgBox("Product '" & dtInward.Cell(rw, 1).Text & "' With Batch No. '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit For
                    End If
                Next
            End If
        End If
    End Function


    ''' <summary>
    ''' Fetches the ledger parties whose names start with the text in txtPartyName. Each one is
    ''' added to lvwParty as "PartyName-PartyCode", and its code goes into PucCd so that the code of
    ''' fetched row i sits at PucCd(i+1). The query depends on LId and GroupId. Any other LId and
    ''' GroupId pair leaves sqlPuc unset.
    ''' </summary>
    Private Sub LoadPuc(ByRef Cmb As ListView, ByRef PucCd() As String)
        Dim dtRead As DataTable = New DataTable
        Dim dsPuc As DataSet
        Dim dtPuc As DataTable
        Dim sqlPuc As String
        Dim IRow As DataRow
        Dim i As Integer
        ' ReDim without Preserve drops the codes from any earlier search before the new list is
        ' built.
        ReDim PucCd(0)
        Try
            dsPuc = New DataSet
            dtPuc = New DataTable
            ' LId 1 with GroupId 1 lists the parties of the chosen category except the seller's
            ' own code. Any other LId 1 lists the parties whose RequestTo is the seller.
            If LId = 1 And GroupId = 1 Then
                sqlPuc = "Select PartyName,PartyCode from M_LedgerMaster where GroupId='" & LGroup(cmbCategory.SelectedIndex) & "' and PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' and PartyCode<>'" & SoldCode & "'"

            ElseIf LId = 1 Then
                sqlPuc = "Select a.* from M_LedgerMaster as a where a.GroupId=" & LGroup(cmbCategory.SelectedIndex) & "  and a.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' and a.RequestTo='" & SoldCode & "' "
            ElseIf LId = 2 Then
                ' LId 2 joins city, district and state names. It keeps only parties whose
                ' ParentPartyCode is the seller and whose PgroupId equals LId.
                sqlPuc = "Select a.*,b.CityName,c.DistrictName,d.StateName from M_LedgerMaster as a, " & _
                         "M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d " & _
                         "where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode " & _
                         "and a.GroupId=" & LGroup(cmbCategory.SelectedIndex) & " and a.PgroupId=" & LId & " and a.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' " & _
                         "and a.ParentPartyCode='" & SoldCode & "' "
            ElseIf LId = 4 And GroupId = 2 Then
                ' The three LId 4 cases differ only in the GroupId of b. Each lists the parties of
                ' that group that are in the same city as the seller's ledger entry, a.
                sqlPuc = "Select b.*,a.PartyCode as PartyCode,a.PartyName as PartyName from M_LedgerMaster as a,M_LedgerMaster as b " +
                    "where a.CityCode=b.CityCode and b.GroupId=2 " +
                    "and a.GroupId='" & LId & "' and a.PartyCode='" & SoldCode & "'" +
                    "and b.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' "
            ElseIf LId = 4 And GroupId = 8 Then
                sqlPuc = "Select b.*,a.PartyCode as PartyCode,a.PartyName as PartyName from M_LedgerMaster as a,M_LedgerMaster as b " +
                    "where a.CityCode=b.CityCode and b.GroupId=8 " +
                    "and a.GroupId='" & LId & "' and a.PartyCode='" & SoldCode & "'" +
                    "and b.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' "
            ElseIf LId = 4 And GroupId = 3 Then
                sqlPuc = "Select b.*,a.PartyCode as PartyCode,a.PartyName as PartyName from M_LedgerMaster as a,M_LedgerMaster as b " +
                    "where a.CityCode=b.CityCode and b.GroupId=3 " +
                    "and a.GroupId='" & LId & "' and a.PartyCode='" & SoldCode & "' " +
                    "and b.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' "
            End If
            dsPuc = New DataSet
            Try
                ' A failed fetch here only shows its message. Processing then goes on to read the
                ' table, and any error from that read is caught by the outer Try.
                MyWs.RetrData(dsPuc, "M_LedgerMaster", sqlPuc, DsnName, UserName, Passw)
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try


            ' Slot 0 holds "0" and slot 1 exists even when no rows come back. Two rows, for
            ' example, give PucCd = {"0", code1, code2}.
            PucCd(0) = 0
            ReDim Preserve PucCd(1)
            If dsPuc.Tables("M_LedgerMaster").Rows.Count > 0 Then
                For i = 0 To dsPuc.Tables("M_LedgerMaster").Rows.Count - 1
                    lvwParty.Items.Add(Trim(dsPuc.Tables("M_LedgerMaster").Rows(i).Item("PartyName") & "-" & dsPuc.Tables("M_LedgerMaster").Rows(i).Item("PartyCode")))
                    ReDim Preserve PucCd(i + 1)
                    PucCd(i + 1) = Trim(dsPuc.Tables("M_LedgerMaster").Rows(i).Item("PartyCode"))
                    ' lvwParty.Text is set on every pass, so it ends with the last row's party
                    ' name.
                    lvwParty.Text = Trim(dsPuc.Tables("M_LedgerMaster").Rows(i).Item("PartyName"))
                Next
            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the member by IdNo through MyWs.GetRow and turns the returned string into a table
    ''' with CreateTable. On success it fills the party fields, the member globals and the SMS
    ''' fields, loads a balance, and returns True. A missing member, a wrong password or an
    ''' exception all return False.
    ''' </summary>
    Public Function GetMemberName(ByVal IdNo As String) As Boolean
        Dim MySql As String
        Dim dsGet As DataSet = New DataSet
        Dim dsRdr As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim dtRead As DataTable = New DataTable
        Dim dtRdr As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim Passwd As String

        ' The SMS fields are cleared first, so a failed lookup leaves them empty or zero instead
        ' of holding the previous member's values.
        SMSPartyName = ""
        SMSMobileNo = 0

        SMSGroupName = ""

        Try
            MySql = "Select a.MobileNo,a.KitId,a.Passwd,a.IDNo,a.FormNo,a.MemName,b.StateName as 'CState' from MstDist as a,MstState as b where a.StateId=b.StateId and a.IdNo='" & Replace(IdNo, "'", "''") & "'"

            a = MyWs.GetRow(MySql, WebDsnName, WebUserName, WebPassw)
            dtRead.Reset()
            dtRead = New DataTable("M_MemberMaster")
            ' An empty reply still adds an empty M_MemberMaster table. The row count check below
            ' then reports "Id No. Not Exist" instead of failing on a missing table.
            If Not a = "" Then
                CreateTable(a, dtRead)
                dsGet.Tables.Add(dtRead)
            Else
                dsGet.Tables.Add(dtRead)
            End If
            If dsGet.Tables("M_MemberMaster").Rows.Count > 0 Then
                Passwd = dsGet.Tables("M_MemberMaster").Rows(0).Item("Passwd")
                ' The password is checked only when product voucher or e-money is chosen. A
                ' matching password falls through the empty Then branch to the field fill below.
                If ChkByPVoucher.Checked Or ChkByEMoney.Checked Then
                    If Passwd = Trim(TxtPassword.Text) Then
                    Else
                        ' A mismatch while both party fields are empty asks for the id first.
                        ' Otherwise only the password box is cleared, so the member can retype it.
                        If txtPartyName.Text = "" And (txtPartyCode.Text = "") Then
                            MsgBox("Please Enter Id No First.", MsgBoxStyle.Critical, "Please Enter!!!")
                            txtPartyName.Focus()
                            GetMemberName = False

                            Exit Function
                        Else
                            MsgBox("Invalid Password, Please Try Again!", MsgBoxStyle.Critical, "Please Check!!!")
                            TxtPassword.Text = ""
                            TxtPassword.Focus()
                            GetMemberName = False
                            Exit Function
                        End If
                    End If
                End If

                txtPartyCode.Text = dsGet.Tables("M_MemberMaster").Rows(0).Item("IDNo")
                MemFormNo = dsGet.Tables("M_MemberMaster").Rows(0).Item("FormNo")

                MemKitId = dsGet.Tables("M_MemberMaster").Rows(0).Item("KitId")

                txtPartyName.Text = dsGet.Tables("M_MemberMaster").Rows(0).Item("MemName")

                DName = dsGet.Tables("M_MemberMaster").Rows(0).Item("MemName")
                ' SMSPartyName takes SoldPartyName, not the member's MemName, while SMSMobileNo
                ' comes from the member row.
                SMSPartyName = SoldPartyName
                SMSMobileNo = dsGet.Tables("M_MemberMaster").Rows(0).Item("MobileNo")
                SMSGroupName = "Distributor"

                MemState = dsGet.Tables("M_MemberMaster").Rows(0).Item("CState")

                DName = dsGet.Tables("M_MemberMaster").Rows(0).Item("MemName")
                Label4.Text = "Party Name"
                Label5.Text = "Id No."
                ' Product voucher wins when both boxes are checked, loading the "V" balance. The
                ' e-money branch loads "E" and then hides pnlBalance.
                If ChKBxProdVoucher.Checked = True Then
                    GetMemberBalance(MemFormNo, "V")
                ElseIf ChkBxEMoney.Checked = True Then
                    GetMemberBalance(MemFormNo, "E")
                    pnlBalance.Visible = False
                End If
                txtChNo.SelectAll()
                txtChNo.Focus()
            Else
                MsgBox("Id No. Not Exist!!!", MsgBoxStyle.Information, "Search Member Information")
                txtPartyCode.Text = ""
                txtPartyName.Text = ""
                TxtPassword.Text = ""

                lblDisc.Text = 0
                lblVValue.Text = 0
                lblBillAmt.Text = 0
                txtPartyName.Focus()
                txtPartyName.ReadOnly = False
                GetMemberName = False
                Exit Function
            End If
            GetMemberName = True
        Catch exp As Exception
            ' The return value is never set in this Catch, so an exception yields False. The
            ' labels are set to "Enter Id No." and "Party Name", the reverse of the texts a
            ' successful lookup sets.
            MsgBox(exp.Message)
            MsgBox("Plz Enter IdNo", MsgBoxStyle.Information, "Distributor Billing")
            txtPartyName.Text = ""
            txtPartyCode.Text = ""

            lblDisc.Text = 0
            lblVValue.Text = 0
            lblBillAmt.Text = 0
            txtPartyName.Focus()
            Label4.Text = "Enter Id No."
            Label5.Text = "Party Name"

        End Try
    End Function
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
        Dim dRes As Double
    End Sub
    ''' <summary>
    ''' Unlike ClearText, clear also resets the grid through GridClear(2, 15, dtInward) and sets
    ''' TxtTotalPV to 0.
    ''' </summary>
    Private Sub clear()
        txtPartyName.Text = ""
        txtPartyCode.Text = ""
        txtChNo.Text = ""
        txtChAmt.Text = ""
        txtTax.Text = ""
        txtTotBv.Text = ""
        txtTotalAmt.Text = ""
        txtTotKitBv.Text = ""
        txtPayable.Text = ""
        txtRndOff.Text = ""
        txtNetPayable.Text = ""
        txtCardAmt.Text = ""
        txtCashAmt.Text = ""
        GridClear(2, 15, dtInward)
        txtBal.Text = ""
        txtCrLimit.Text = ""
        txtAvalBal.Text = ""
        TxtTotalPV.Text = 0
        rbByCard.Checked = False

    End Sub
    ''' <summary>
    ''' Empties the same text fields and card option as clear, but leaves the dtInward grid and
    ''' TxtTotalPV as they are.
    ''' </summary>
    Private Sub ClearText()
        txtPartyName.Text = ""
        txtPartyCode.Text = ""
        txtChNo.Text = ""
        txtChAmt.Text = ""
        txtTax.Text = ""
        txtTotBv.Text = ""
        txtTotalAmt.Text = ""
        txtTotKitBv.Text = ""
        txtPayable.Text = ""
        txtRndOff.Text = ""
        txtNetPayable.Text = ""
        txtCardAmt.Text = ""
        txtCashAmt.Text = ""
        txtBal.Text = ""
        txtCrLimit.Text = ""
        txtAvalBal.Text = ""
        rbByCard.Checked = False

    End Sub
    ''' <summary>
    ''' Each computed amount box is disabled and given the WhiteSmoke colour that marks a read-only
    ''' field elsewhere on the form. txtCrLimit gets only the colour and stays enabled.
    ''' </summary>
    Private Sub DisableText()
        txtTotBv.Enabled = False
        txtTotBv.BackColor = Color.WhiteSmoke
        txtTotKitBv.Enabled = False
        txtTotKitBv.BackColor = Color.WhiteSmoke
        txtPayable.Enabled = False
        txtPayable.BackColor = Color.WhiteSmoke
        txtNetPayable.Enabled = False
        txtNetPayable.BackColor = Color.WhiteSmoke
        txtCashAmt.Enabled = False
        txtCashAmt.BackColor = Color.WhiteSmoke
        txtCardAmt.Enabled = False
        txtCardAmt.BackColor = Color.WhiteSmoke
        txtRndOff.Enabled = False
        txtRndOff.BackColor = Color.WhiteSmoke
        txtTotalAmt.Enabled = False
        txtTotalAmt.BackColor = Color.WhiteSmoke
        txtTax.Enabled = False
        txtTax.BackColor = Color.WhiteSmoke
        txtBal.Enabled = False
        txtBal.BackColor = Color.WhiteSmoke
        txtAvalBal.Enabled = False
        txtAvalBal.BackColor = Color.WhiteSmoke
        txtCrLimit.BackColor = Color.WhiteSmoke
        TxtProdVoucher.Enabled = False
        TxtProdVoucher.BackColor = Color.WhiteSmoke
        TxtCouponDisc.Enabled = False
        TxtCouponDisc.BackColor = Color.WhiteSmoke
        TxtNetPay.Enabled = False
        TxtNetPay.BackColor = Color.WhiteSmoke
        TxtAvailEMoney.Enabled = False
        TxtAvailEMoney.BackColor = Color.WhiteSmoke
        TxtTotalPV.Enabled = False
        TxtTotalPV.BackColor = Color.WhiteSmoke

        Clear_AmtCntrol()

    End Sub

End Class
