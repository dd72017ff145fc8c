Option Strict Off
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports FlexCell.Grid
Imports System.Data
Imports System.Data.OleDb


Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the product and batch just typed into row rw of dtInward already appear on
    ''' another grid row. The edited row's columns 1–4 are then cleared and focus goes back to its
    ''' column 0. When no match is found, or the check does not apply, the result stays at the
    ''' default False.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean

        Dim i As Integer
        Dim j As Integer
        Dim ProdId As String
        Dim BatchNo As String
        Dim msg As String
        Const ButtonStyle As MsgBoxStyle = MsgBoxStyle.Critical

        ' The check runs only while the active column cl is the product column (1) or the batch
        ' column (2). Edits in any other column skip it.
        If cl = 1 Or cl = 2 Then
            ' Both keys are upper-cased so "ab12" and "AB12" count as the same. Only the edited
            ' row's batch is trimmed, so the other rows are compared without trimming.
            ProdId = UCase(dtInward.Cell(rw, 1).Text)
            BatchNo = UCase(Trim(dtInward.Cell(rw, 2).Text))
            ' If either key is still blank the row is incomplete, so nothing is compared and the
            ' function returns False.
            If ProdId <> "" And BatchNo <> "" Then
                ' For row 1, each comparison reads Cell(i + 1), so the scan starts at row 2 and
                ' walks downward.
                If rw = 1 Then
                    j = dtInward.Rows
                    For i = 1 To j - 1
                        ' Because the edited row is 1 and the scan starts at row 2, the row is
                        ' never compared with itself.
                        If UCase(dtInward.Cell(i + 1, 1).Text) = ProdId And UCase(dtInward.Cell(i + 1, 2).Text) = BatchNo Then
                            msg = "Product '" & dtInward.Cell(i + 1, 1).Text & "' With Batch No. '" & dtInward.Cell(i + 1, 2).Text & "' exists already."
                            MsgBox(msg, ButtonStyle)
                            CheckDuplicate = True
                            ' Clearing columns 1–4 wipes the product, batch and the two columns
                            ' after them. The user then re-enters the row from column 0.
                            dtInward.Cell(rw, 1).Text = ""
                            dtInward.Cell(rw, 2).Text = ""
                            dtInward.Cell(rw, 3).Text = ""
                            dtInward.Cell(rw, 4).Text = ""
                            dtInward.Focus()
                            dtInward.Cell(rw, 0).SetFocus()
                            Exit Function
                        End If
                    Next i
                Else
                    j = dtInward.Rows
                    For i = 1 To j - 1
                        ' For any other row, Cell(i - 1) walks rows 0 through Rows-2. The i - 1 <>
                        ' rw test stops the edited row from matching itself. For example, with rw
                        ' = 3 and Rows = 6, rows 0, 1, 2 and 4 are compared.
                        If i - 1 <> rw And UCase(dtInward.Cell(i - 1, 1).Text) = ProdId And UCase(dtInward.Cell(i - 1, 2).Text) = BatchNo Then
                            msg = "Product '" & dtInward.Cell(rw, 1).Text & "' With Batch No. '" & dtInward.Cell(rw, 2).Text & "' exists already."
                            MsgBox(msg, ButtonStyle)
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
                    If UCase(dtInward.Cell(i, 1).Text) = ProdId And UCase(dtInward.Cell(i, 2).Text) = BatchNo Then
                        msg = "Product '" & dtInward.Cell(rw, 1).Text & "' With Batch No. '" & dtInward.Cell(rw, 2).Text & "' exists already."
                        MsgBox(msg, ButtonStyle)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next i
            End If
        End If

    End Function

    ''' <summary>
    ''' Fills lvwParty with "PartyName-PartyCode" entries from M_LedgerMaster, matched by the prefix
    ''' typed in txtPartyName. PucCd is filled in parallel so that list index k holds its party code
    ''' at PucCd(k + 1).
    ''' </summary>
    Private Sub LoadPuc(ByRef Cmb As System.Windows.Forms.ListView, ByRef PucCd() As String)

        Dim Sql As String
        Dim Ro As Integer
        Dim dtCmb As New DataTable
        Dim dsCmb As New DataSet
        Dim PCmb As New DataTable
        Dim da As SqlDataAdapter

        ' PucCd is re-created on every call, so codes from an earlier search never carry over.
        ReDim PucCd(0)

        Try

            ' The query is picked in order from LId and GroupId. LId 1 with group 1 or 8 lists the
            ' category's parties except SoldCode. Any other LId 1 or 8 case filters by the sold
            ' state. LId 2 lists children of SoldCode with their city, district and state. LId 4
            ' with group 2 lists parties in SoldCode's city. LId 4 with group 3 or 7 lists active
            ' children of SoldCode.
            If LId = 1 And (GroupId = 1 Or GroupId = 8) Then
                ' Single quotes in the typed name are doubled so the name stays inside the SQL
                ' string literal. The trailing % makes it a prefix match.
                Sql = "Select PartyName,PartyCode from M_LedgerMaster Where GroupId='" & Val(cmbCategory.SelectedValue) & "' and PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' and PartyCode<>'" & SoldCode & "'"
            ElseIf LId = 1 Or LId = 8 Then
                Sql = "Select a.* From M_LedgerMaster as a where a.GroupId=" & Val(cmbCategory.SelectedValue) & "  and a.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' and a.StateCode='" & Val(modCon.SoldStateCode) & "'"
            ElseIf LId = 2 Then
                Sql = "Select a.*,b.CityName,c.DistrictName,d.StateName from M_LedgerMaster as a, M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode and a.GroupId=" & Val(cmbCategory.SelectedValue) & " and a.PgroupId=" & modCon.LId & " and a.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' and a.ParentPartyCode='" & SoldCode & "' "
            ElseIf LId = 4 And GroupId = 2 Then
                Sql = "Select b.*,a.PartyCode as PartyCode,a.PartyName as PartyName from M_LedgerMaster as a,M_LedgerMaster as b where a.CityCode=b.CityCode and b.GroupId=2 and a.GroupId='" & modCon.LId & "' and a.PartyCode='" & SoldCode & "'and b.PartyName like '" & Replace(txtPartyName.Text, "'", "''") & "%' "
            ElseIf LId = 4 And (GroupId = 3 Or GroupId = 7) Then
                Sql = "Select PartyCode,PartyName From M_LedgerMaster Where ParentPartyCode='" & SoldCode & "' And GroupId='" & Val(GroupId) & "' And ActiveStatus='Y' Order By PartyName"
            End If

            dsCmb = New DataSet
            Try
                ' A failure in the data call is shown here. If the table was never created,
                ' reading it below throws, and the outer Catch reports that instead.
                modCon.MyWs.RetrData(dsCmb, "M_LedgerMaster", Sql, modObj.DsnName, modObj.UserName, modObj.Passw)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            lvwParty.Items.Clear()
            ' Slot 0 holds "0" and the array is grown to two slots before the loop. With zero
            ' rows, PucCd therefore still has indexes 0 and 1.
            PucCd(0) = 0
            ReDim Preserve PucCd(1)
            If dsCmb.Tables("M_LedgerMaster").Rows.Count > 0 Then
                For Ro = 0 To dsCmb.Tables("M_LedgerMaster").Rows.Count - 1
                    ' With two rows returned, the list gets two entries and PucCd becomes {"0",
                    ' code1, code2}.
                    lvwParty.Items.Add(Trim(dsCmb.Tables("M_LedgerMaster").Rows(Ro).Item("PartyName") & "-" & dsCmb.Tables("M_LedgerMaster").Rows(Ro).Item("PartyCode")))
                    ReDim Preserve PucCd(Ro + 1)
                    PucCd(Ro + 1) = Trim(dsCmb.Tables("M_LedgerMaster").Rows(Ro).Item("PartyCode"))
                    ' Each pass overwrites the list's Text, so the last row's party name is the
                    ' one left.
                    lvwParty.Text = Trim(dsCmb.Tables("M_LedgerMaster").Rows(Ro).Item("PartyName"))
                Next
            Else
                lvwParty.Items.Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a member by ID number on the web data source and fills the party fields, MemFormNo,
    ''' DName and MemState. In card mode it first checks the member's password. The balance boxes
    ''' are blanked at the start, so a failed lookup never leaves an old balance showing.
    ''' </summary>
    Public Function GetMemberName(ByVal IdNo As String)

        Dim Sql As String
        Dim Pass As String

        Dim ds As New DataSet
        Dim objcmd As New SqlDataAdapter
        Dim Dt As New DataTable

        Dim cmd As New SqlDataAdapter

        txtBal.Text = ""
        txtCrLimit.Text = ""
        txtAvalBal.Text = ""

        Try
            ' The ID is quote-escaped and joined to MstState so that the member's state name comes
            ' back as CState.
            Sql = "Select a.Passwd,a.IDNo,a.FormNo,a.MemName,b.StateName as 'CState' from MstDist as a,MstState as b where a.StateId=b.StateId and a.IdNo='" & Replace(IdNo, "'", "''") & "'"

            modObj.a = MyWs.GetRow(Sql, WebDsnName, WebUserName, WebPassw)

            Dt.Reset()
            Dt = New DataTable("M_MemberMaster")

            ' GetRow returns its rows as a string. An empty string leaves Dt with no rows, which
            ' leads to the "Id No. Not Exist" branch below.
            If modObj.a <> "" Then
                modCon.CreateTable(modObj.a, Dt)
                ds.Tables.Add(Dt)
            Else
                ds.Tables.Add(Dt)
            End If

            If ds.Tables("M_MemberMaster").Rows.Count > 0 Then
                Pass = ds.Tables("M_MemberMaster").Rows(0).Item("Passwd")

                ' A password is required only when paying by card. In cash mode any member found
                ' is accepted.
                If rbByCard.Checked = True Then
                    ' A matching password falls through to fill the form. The empty branch is
                    ' deliberate.
                    If Pass = Trim(TxtPassword.Text) Then

                    ElseIf txtPartyName.Text = "" And txtPartyCode.Text = "" Then
                        MsgBox("Please Enter Id No First.", MsgBoxStyle.Critical, "Please Enter!!!")
                        txtPartyName.Focus()
                        Exit Function
                    Else
                        MsgBox("Invalid Password, Please Try Again!", MsgBoxStyle.Critical, "Please Check!!!")
                        TxtPassword.Text = ""
                        TxtPassword.Focus()
                        Exit Function
                    End If
                End If

                ' The returned IDNo and MemName replace whatever was typed, so the boxes show the
                ' stored values.
                txtPartyCode.Text = ds.Tables("M_MemberMaster").Rows(0).Item("IDNo")
                MemFormNo = ds.Tables("M_MemberMaster").Rows(0).Item("FormNo")

                txtPartyName.Text = ds.Tables("M_MemberMaster").Rows(0).Item("MemName")

                DName = ds.Tables("M_MemberMaster").Rows(0).Item("MemName")
                MemState = ds.Tables("M_MemberMaster").Rows(0).Item("CState")

                DName = ds.Tables("M_MemberMaster").Rows(0).Item("MemName")
                ' The two labels are swapped once a member is found. The Catch below swaps them
                ' back, restoring the "Enter Id No." prompt.
                Label4.Text = "Party Name"
                Label5.Text = "Id No."

                ' Only card payment shows the balance panel and loads the balance through the
                ' member's FormNo.
                If rbByCard.Checked = True Then
                    pnlBalance.Visible = True
                    GetMemberBalance(MemFormNo)
                Else
                    pnlBalance.Visible = False
                End If

                txtChNo.Focus()
            Else
                MsgBox("Id No. Not Exist!!!", MsgBoxStyle.Information, "Search Member Information")
                txtPartyCode.Text = ""
                txtPartyName.Text = ""
                TxtPassword.Text = ""
                txtPartyName.Focus()
                txtPartyName.ReadOnly = False
            End If

        Catch ex As Exception
            ' Any failure, including a missing column in the returned row, shows the error and
            ' then resets the ID and name fields for a fresh entry.
            MsgBox(ex.Message)
            MsgBox("Plz Enter IdNo", MsgBoxStyle.Information, "Distributor Billing")
            txtPartyName.Text = ""
            txtPartyCode.Text = ""
            txtPartyName.Focus()
            Label4.Text = "Enter Id No."
            Label5.Text = "Party Name"
        End Try
    End Function

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Resets the whole bill. Grid rows are cleared through GridClear(2, 15, dtInward), and the PV
    ''' and sale totals are blanked too. Unchecking rbByCard returns the form to cash mode.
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

        TxtTotalPV.Text = ""
        TxtIncentive.Text = ""
        TxtTotalSale.Text = ""
        rbByCard.Checked = False
    End Sub

    ''' <summary>
    ''' Resets the header and total boxes like clear, but leaves the grid rows, TxtTotalPV and
    ''' TxtTotalSale untouched.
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

        TxtIncentive.Text = ""
        rbByCard.Checked = False
    End Sub

    ''' <summary>
    ''' Greys out and disables the totals and balance boxes, which Display fills from the grid, so
    ''' the user cannot type over computed values.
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
        txtCrLimit.Enabled = False
        txtCrLimit.BackColor = Color.WhiteSmoke

        TxtTotalPV.Enabled = False
        TxtTotalPV.BackColor = Color.WhiteSmoke
    End Sub


    ''' <summary>
    ''' Returns False at the first failed check, with a message and the cursor set back to the
    ''' default. The checks run in order: party name, party code, then MyFlag.
    ''' </summary>
    Private Function ValidateData() As Boolean

        If txtPartyName.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "Billing")
            txtPartyName.Focus()
            ValidateData = False
            Me.Cursor = Cursors.Default
        ElseIf txtPartyCode.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "Billing")
            txtPartyName.Focus()
            ValidateData = False
            Me.Cursor = Cursors.Default
        ElseIf MyFlag = False Then
            MsgBox("Please enter Product Code")
            ValidateData = False
            Me.Cursor = Cursors.Default

        Else
            ValidateData = True
        End If
    End Function

    Private Sub txtPartyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.GotFocus

    End Sub

    Private Sub tmCard_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmCard.Tick
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        GetFtype()
    End Sub

    Private Sub dtInward_MaskError(ByVal Sender As Object, ByVal e As FlexCell.Grid.MaskErrorEventArgs) Handles dtInward.MaskError
    End Sub

    Private Sub dtInward_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtInward.Validating


    End Sub

    ''' <summary>
    ''' Validated fires after the grid has already lost focus and cannot cancel it. A blank quantity
    ''' in column 8 of row rw only triggers a warning.
    ''' </summary>
    Private Sub dtInward_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.Validated
        If dtInward.Cell(rw, 8).Text = "" Then
            MsgBox("Please Fill Qty")
        End If
    End Sub
    ''' <summary>
    ''' Fills dtSearch with product, batch and name for each product–batch pair that matches the
    ''' condition chosen in cmbCondition. "Show All" ignores the search text. The ProdId argument is
    ''' not read; txtSearch supplies the filter.
    ''' </summary>
    Private Sub Search(ByVal ProdId As String)
        Dim Sql As String
        Dim Prod As String
        Dim RowCount As Integer
        Dim Rwsrch As Integer
        Dim dsSrch As New DataSet
        Dim dtSrch As New DataTable

        If cmbCondition.Text = "Product Code" Then
            Sql = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and a.ProdId like '" & Replace(txtSearch.Text, "'", "''") & "%'"
        ElseIf cmbCondition.Text = "Product Name" Then
            Sql = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and a.ProductName like '" & Replace(txtSearch.Text, "'", "''") & "%'"
        ElseIf cmbCondition.Text = "Show All" Then
            Sql = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId "
        End If

        ' GetRow returns the rows as a string. An empty string leaves dtSearch exactly as it was.
        Prod = modCon.MyWs.GetRow(Sql, modObj.DsnName, modObj.UserName, modObj.Passw)

        If Prod <> "" Then
            dtSrch = New DataTable("M_SearchProductMaster")
            modCon.CreateTable(Prod, dtSrch)
            dsSrch.Tables.Add(dtSrch)
            RowCount = 1
            If dsSrch.Tables("M_SearchProductMaster").Rows.Count > 0 Then
                dtSearch.Focus()
                dtSearch.Cell(SRw, 1).SetFocus()
                For Rwsrch = 0 To dsSrch.Tables("M_SearchProductMaster").Rows.Count - 1
                    ' The grid is sized to one more than the result count, so results fill rows 1
                    ' to n.
                    dtSearch.Rows = dsSrch.Tables("M_SearchProductMaster").Rows.Count + 1
                    dtSearch.Cell(RowCount, 1).Text = dsSrch.Tables("M_SearchProductMaster").Rows(Rwsrch).Item("ProdId")
                    dtSearch.Cell(RowCount, 2).Text = dsSrch.Tables("M_SearchProductMaster").Rows(Rwsrch).Item("BatchNo")
                    dtSearch.Cell(RowCount, 3).Text = dsSrch.Tables("M_SearchProductMaster").Rows(Rwsrch).Item("ProductName")
                    RowCount = RowCount + 1
                    ' With 3 results, Rows is 4. RowCount runs 1, 2, 3, reaches 4 after the third
                    ' row, and the loop ends.
                    If RowCount = dtSearch.Rows Then
                        Exit For
                    End If
                Next

            Else
                ' A non-empty reply that still yields no rows writes the notice into row 1, column
                ' 3.
                dtSearch.Cell(1, 3).Text = "No Product Found,please try again!!"
                txtSearch.Text = dtSearch.Row(CInt(dtSearch.DisplayRowNumber)).Position
            End If
        End If

    End Sub

    Private Sub LoadItems(ByRef Cmb As System.Windows.Forms.ComboBox, ByRef ItemCd() As String)
        Dim sSQL As String
        Dim objcmd As SqlDataAdapter

        ReDim ItemCd(0)
    End Sub

    Private Sub dtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtSearch.GotFocus

        ' SRw and SCl remember the active search cell. Search uses SRw to place focus when it
        ' refills the grid.
        SRw = dtSearch.ActiveCell.Row
        SCl = dtSearch.ActiveCell.Col
        ' At the header corner (0, 0), focus moves to the first data cell.
        If SRw = 0 And SCl = 0 Then dtSearch.Cell(1, 1).SetFocus() Else dtSearch.Cell(SRw, SCl).SetFocus()

    End Sub
    Private Sub cmdGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        ' The search runs only on the button. Enter in cmbCondition just moves focus to txtSearch.
        Search(txtSearch.Text)
    End Sub

    Private Sub cmbCondition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCondition.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

End Class
