' Handles the item grid and the payment mode on the bill form. Picking a row in the search grid
' copies its product, batch and third column into the current item row. A duplicate check and a
' product lookup then decide where focus lands. Deleting a row recalculates and redisplays totals.
' The cash and card choices split the payable amount between cash, card and a credit limit taken
' from the balance box, and party details for SMS and the category list are loaded through the
' shared query helper.
Partial Public Class frmBill : Inherits System.Windows.Forms.Form

#Region " Rem "

#End Region

    ''' <summary>
    ''' Copies the search grid's active row into item row rw. Column 1 gets "batch/product" built
    ''' from search columns 2 and 1, so product P1 with batch B7 gives "B7/P1". SearchProduct and
    ''' SearchBatch are set before CheckDuplicate and GetProductName are called. A non-duplicate
    ''' whose name is found jumps to column 8, and a duplicate moves to the column after cl.
    ''' </summary>
    Private Sub cmdMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMove.Click
        SRw = dtSearch.ActiveCell.Row
        dtInward.Cell(rw, 1).Text = dtSearch.Cell(SRw, 2).Text + "/" + dtSearch.Cell(SRw, 1).Text
        dtInward.Cell(rw, 2).Text = dtSearch.Cell(SRw, 1).Text
        dtInward.Cell(rw, 3).Text = dtSearch.Cell(SRw, 2).Text
        dtInward.Cell(rw, 4).Text = dtSearch.Cell(SRw, 3).Text
        SearchProduct = dtSearch.Cell(SRw, 1).Text
        SearchBatch = dtSearch.Cell(SRw, 2).Text
        If CheckDuplicate() = False Then
            If GetProductName() = True Then
                dtInward.Focus()
                dtInward.Cell(rw, 8).SetFocus()
            End If
        Else
            dtInward.Focus()
            dtInward.Cell(rw, cl + 1).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' A button in the item grid unlocks the search controls and focuses the condition list, so a
    ''' product can be searched for and moved in.
    ''' </summary>
    Private Sub dtInward_ButtonClick(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.ButtonClickEventArgs) Handles dtInward.ButtonClick
        cmbCondition.Enabled = True
        txtSearch.Enabled = True
        dtSearch.Enabled = True
        cmdGo.Enabled = True
        cmdMove.Enabled = True
        cmbCondition.Focus()
    End Sub

#Region " Searching Info "


    Private Sub dtSearch_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSearch.KeyDown
        Exit Sub
    End Sub

    Private Sub dtSearch_MouseHover(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles dtSearch.MouseHover
        Exit Sub
    End Sub

    ''' <summary>
    ''' Shows column 1 of the search grid's active row as the tooltip, and the Scroll handler below
    ''' does the same.
    ''' </summary>
    Private Sub dtSearch_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtSearch.MouseWheel
        Dim rowIndex As Integer
        rowIndex = dtSearch.ActiveCell.Row
        ToolTip1.SetToolTip(dtSearch, dtSearch.Cell(rowIndex, 1).Text)
    End Sub

    Private Sub dtSearch_Scroll(ByVal Sender As Object, ByVal e As System.EventArgs) Handles dtSearch.Scroll
        Dim rowIndex As Integer
        rowIndex = dtSearch.ActiveCell.Row
        ToolTip1.SetToolTip(dtSearch, dtSearch.Cell(rowIndex, 1).Text)
    End Sub

#End Region

#Region " Deletion Of Row "


    ''' <summary>
    ''' Deletes row rw only after a Yes answer, then CalculateAmount and Display refresh the totals.
    ''' Only when row 1 is removed is focus put back on column 1 of that row index.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim answer As MsgBoxResult
        answer = MsgBox("Are you Sure You want to Delete this Item", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.Yes Then
            If rw = 1 Then
                dtInward.Row(rw).Delete()
                CalculateAmount()
                Display()
                dtInward.Focus()
                dtInward.Cell(rw, 1).SetFocus()
                Exit Sub
            Else
                dtInward.Row(rw).Delete()
                CalculateAmount()
                Display()
            End If
        End If
    End Sub

#End Region

    Private Sub dtInward_LeaveCell(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles dtInward.LeaveCell

    End Sub

    ''' <summary>
    ''' Cash takes the whole payable amount, which leaves the card amount and the credit limit at 0,
    ''' and the password box is cleared each time.
    ''' </summary>
    Private Sub rbByCash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByCash.Click
        TxtPassword.Text = ""
        If rbByCard.Checked = True Then
            pnlBalance.Visible = True
            TxtPassword.Enabled = True
            TxtPassword.BackColor = Color.White
        Else
            pnlBalance.Visible = False
            TxtPassword.Enabled = False
            TxtPassword.BackColor = Color.WhiteSmoke
        End If
        txtCrLimit.Text = 0
        txtCashAmt.Text = txtPayable.Text
        txtCardAmt.Text = 0
        txtPartyName.ReadOnly = False
        txtPartyName.Focus()
        ' Hides the balance panel whatever the branch above set.
        pnlBalance.Visible = False
        GetFtype()
    End Sub

    Private Sub rbByCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByCard.Click
        TxtPassword.Text = ""
        Select Case rbByCard.Checked
            Case True
                pnlBalance.Visible = True
                TxtPassword.Enabled = True

            Case Else
                pnlBalance.Visible = False
                TxtPassword.Enabled = False
        End Select
        ' An empty balance is treated as 0 so that CDbl does not throw.
        If txtBal.Text = "" Then txtBal.Text = 0
        txtCashAmt.Text = 0
        ' The credit limit is the balance less CardAmt, but it becomes 0 when the payable amount
        ' exceeds the balance.
        txtCrLimit.Text = CDbl(txtBal.Text) - CardAmt
        If txtPayable.Text = "" Then txtPayable.Text = 0
        If CDbl(txtPayable.Text) > CDbl(txtBal.Text) Then
            txtCrLimit.Text = 0
        End If
        If txtNetPayable.Text = "" Then txtNetPayable.Text = 0
        ' When the balance covers the payable amount, the card takes the net payable and cash
        ' stays 0. Otherwise cash takes the shortfall and the card takes the balance, so payable
        ' 500 with balance 300 gives cash 200 and card 300.
        If CDbl(txtPayable.Text) <= CDbl(txtBal.Text) Then
            txtCardAmt.Text = CDbl(txtNetPayable.Text)
        Else
            txtCashAmt.Text = CDbl(txtPayable.Text) - CDbl(txtBal.Text)
            txtCardAmt.Text = CDbl(txtPayable.Text) - CDbl(txtCashAmt.Text)
        End If
    End Sub

    Private Sub rbByCash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByCash.CheckedChanged
        pnlBalance.Visible = False
    End Sub

    Private Sub rbByCard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByCard.CheckedChanged
        ' Only shows the panel, and the cash handler's CheckedChanged hides it again.
        If rbByCard.Checked = True Then pnlBalance.Visible = True
    End Sub

    Private Sub TxtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        ' Enter looks up the member name for group 6, then moves on by sending Tab.
        If e.KeyCode = Keys.Enter Then
            If GroupId = 6 Then GetMemberName(txtPartyName.Text)
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub cmbCategory_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.Leave
        ' Group 6, an empty category or "Distributor" keeps focus on the combo and shows a message
        ' pointing to distributor billing.
        If GroupId = 6 Or cmbCategory.Text = "" Or Trim(cmbCategory.Text) = "Distributor" Then
            MsgBox("Please Use Distributor Billing Option For Distributor Bill.", MsgBoxStyle.Information, "Distributor Billing!!!")
            cmbCategory.Focus()
            Exit Sub
        Else


        End If
    End Sub

    ''' <summary>
    ''' The SMS fields are cleared first, so a code with no match leaves them empty or 0. Quotes in
    ''' the code are doubled before it goes into the query.
    ''' </summary>
    Private Sub Get_PartyDetail(ByVal PartyCode As String)
        Dim DataSet_Renamed As New DataSet
        Dim StrQry As String

        SMSPartyName = ""
        SMSMobileNo = 0
        SMSGroupName = ""

        'Get Party Detail
        StrQry = "Select a.PartyCode + ' - ' + a.PartyName as PartyName,a.MobileNo,b.GroupName " & _
                        "From M_LedgerMaster as a,M_GroupMaster as b " & _
                        "Where a.GroupId=b.GroupId And a.PartyCode='" + Replace(PartyCode, "'", "''") + "'"
        ' RetrData fills table "GetPartyDtl" in the dataset, and only its first row is read.
        MyWs.RetrData(DataSet_Renamed, "GetPartyDtl", StrQry, DsnName, UserName, Passw)
        If DataSet_Renamed.Tables("GetPartyDtl").Rows.Count > 0 Then
            ' The name comes from SoldPartyName, not the query's PartyName column, and a null
            ' mobile number leaves SMSMobileNo at 0.
            SMSPartyName = SoldPartyName
            If Not IsDBNull(DataSet_Renamed.Tables("GetPartyDtl").Rows(0)("MobileNo")) Then SMSMobileNo = DataSet_Renamed.Tables("GetPartyDtl").Rows(0)("MobileNo")
            SMSGroupName = DataSet_Renamed.Tables("GetPartyDtl").Rows(0)("GroupName")
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' The group list depends on LId. A value of 1 excludes groups 0, 1, 5 and 6; 8 also excludes
    ''' 8; 4 allows 3, 2 and 7; 2 allows only 7; and any other value allows only 6.
    ''' Fill_ConditionalCombo is given GroupName and GroupId as the column names for cmbCategory.
    ''' </summary>
    Private Sub Fill_GroupCombo()
        Dim StrGrpPrsn As String
        If LId = 1 Then
            StrGrpPrsn = "Select GroupId,GroupName From M_GroupMaster WHERE GroupId Not In (0,1,5,6)"
        ElseIf LId = 8 Then
            StrGrpPrsn = "Select GroupId,GroupName From M_GroupMaster WHERE GroupId Not In (0,1,5,6,8)"
        ElseIf LId = 4 Then
            StrGrpPrsn = "Select GroupId,GroupName From M_GroupMaster WHERE GroupId In (3,2,7)"
        ElseIf LId = 2 Then
            StrGrpPrsn = "Select GroupId,GroupName From M_GroupMaster WHERE GroupId In (7)"
        Else
            StrGrpPrsn = "Select GroupId,GroupName From M_GroupMaster WHERE GroupId In (6)"
        End If
        Fill_ConditionalCombo(StrGrpPrsn, "GroupName", "GroupId", "M_GroupMaster", cmbCategory, False, "", "", "")
    End Sub

End Class
