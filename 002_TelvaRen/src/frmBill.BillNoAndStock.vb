' Supports the billing form: it builds bill numbers, checks stock and card availability, and
' handles the save button, key presses and the bill list. GenerateBillNo reads a prefix chosen by
' the login location and the next serial for the selling outlet, then stores the results in the
' form fields BillNo and SBillNo. CheckStock first calls CheckCardStock, which calls
' CheckKitProduct. Both read the cached tables in GroupDs and the current grid row rw.
' ValidateStock instead asks the database for summed stock on each grid row, and FillList loads
' the bill list from a query.
Imports FlexCell.Grid
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridView
Imports System.Security.Cryptography
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns prefix/outlet/serial. For example, prefix PX, SoldCode S01 and a highest SBillNo of
    ''' 41 give "PX/S01/42", and SBillNo becomes 42. Both lookups are loaded into the same DataSet
    ''' under different table names.
    ''' </summary>
    Private Function GenerateBillNo() As String
        Dim Cmd As String
        Dim Ds As New DataSet
        Dim da As SqlDataAdapter

        Dim Dt As New DataTable

        ' The branches are tested in order and the first match wins.
        If modCon.LId = 1 Then
            Cmd = "Select * from M_Initials where CompId=1 and RefType='ZALVOLOR'"
        ElseIf modCon.LId = 2 Then
            Cmd = "Select * from M_Initials where CompId=2 and RefType='PUC'"
        ElseIf modCon.LId = 3 Then
            Cmd = "Select * from M_Initials where CompId=3 and RefType='ADC'"
        ElseIf modCon.LId = 4 Then
            Cmd = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
        ElseIf modCon.LId = 8 Then
            Cmd = "Select * from M_Initials where CompId=8 and RefType='Shoppy'"
        ElseIf modCon.LId >= 7 Then
            Cmd = "Select * from M_Initials where CompId=7 and RefType='CPS'"
        End If
        Try
            modCon.MyWs.RetrData(Ds, "M_Initials", Cmd, modObj.DsnName, modObj.UserName, modObj.Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The serial is counted per outlet, since only rows with this SoldBy are included. An
        ' outlet with no bills yet gets 1 from the CASE. Doubling apostrophes keeps a quote in
        ' SoldCode from ending the SQL literal.
        Cmd = "Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end as Value from TrnBillMain where SoldBy='" & Replace(modObj.SoldCode, "'", "''") & "'"
        ' This fetch sits outside the Try, so its errors are not caught here and reach the caller.
        modCon.MyWs.RetrData(Ds, "TrnBillMain", Cmd, modObj.DsnName, modObj.UserName, modObj.Passw)
        ' Only the first M_Initials row is used. If the lookup returned no rows, Rows(0) throws.
        Pfx = Ds.Tables("M_Initials").Rows(0)("Prefix")
        value = Ds.Tables("TrnBillMain").Rows(0)("Value")
        BillNo = Pfx & "/" & modObj.SoldCode & "/" & value
        GenerateBillNo = BillNo
        SBillNo = value
    End Function

    ''' <summary>
    ''' Runs only after the user confirms. Save stays disabled while the checks run.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        Me.Cursor = Cursors.WaitCursor
        If MsgBox("Are you sure you want to Save this Bill", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            cmbSave.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' Group 6 always needs a party Id. It also needs a password when paying by card or
            ' when the first grid row has no product. Each failure jumps to TestExit, so
            ' SaveRecord is skipped.
            If GroupId = 6 Then
                If rbByCard.Checked = True Or dtInward.Cell(1, 1).Text = "" Then
                    If txtPartyCode.Text = "" Then
                        MsgBox("Please Enter Id No First.")
                        Me.txtPartyName.Focus()
                        GoTo TestExit
                    ElseIf TxtPassword.Text = "" Then
                        MsgBox("Please Password First.")
                        Me.TxtPassword.Focus()
                        GoTo TestExit
                    End If
                Else
                    If txtPartyCode.Text = "" Then
                        MsgBox("Please Enter Id No First.")
                        Me.txtPartyName.Focus()
                        GoTo TestExit
                    End If
                End If
            End If
            ' A save needs a positive balance and a group other than 6.
            If Val(txtAvalBal.Text) > 0 And Not GroupId = 6 Then
                SaveRecord()
            Else
                MsgBox("Please Check Party Available Balance.", MsgBoxStyle.Critical, "Please Check!!!")
            End If

            ' The reset happens only on the fall-through path. The GoTo exits jump past it and
            ' leave CardAmt unchanged.
            CardAmt = 0
' This line is reached both by falling through and through GoTo. Either way, the payment mode
' returns to cash, Save is enabled again and the cursor is restored.
TestExit:   rbByCash.Checked = True
            cmbSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The result starts as False and is set once for each Im_CurrentStock row in GroupDs that
    ''' matches the product and SearchBatch, so the last match decides. It stays False when no row
    ''' matches or the card check fails.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim Qryst As String
        Dim da As SqlDataAdapter
        Dim Ds As New DataSet

        Dim Dt As New DataTable
        If CheckCardStock(ProductCode) = True Then
            Try
                Dt = GroupDs.Tables("Im_CurrentStock").Clone
                Dim drArr() As DataRow = GroupDs.Tables("Im_CurrentStock").Select("ProdId='" & Replace(ProductCode, "'", "''") & "' and BatchCode='" & Replace(SearchBatch, "'", "''") & "'")
                Dim dr As DataRow
                For Each dr In drArr
                    CurrentStock = dr("CurrentStock")
                    ' A zero or negative stock counts as unavailable. Row rw is disabled across 14
                    ' columns, its quantity cell is unlocked, and focus returns to the product
                    ' cell.
                    If CurrentStock = 0 Or CurrentStock < 0 Then
                        MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 1).Text, MsgBoxStyle.Information)
                        modCon.GridDisableRow(rw, rw, 14, dtInward)
                        dtInward.Cell(rw, 8).Locked = False
                        CheckStock = False
                        dtInward.Cell(rw, 1).SetFocus()
                    Else
                        CheckStock = True
                        ' Positive stock returns True and re-enables the grid through
                        ' modCon.GridEnable.
                        modCon.GridEnable(2, 15, dtInward)
                    End If
                Next
            Catch ex As Exception
                ' Exit Function here returns the default False.
                MsgBox("Stock Not Available")
                Exit Function
            End Try
        Else
            MsgBox("Product Not Available", MsgBoxStyle.Information)
        End If
    End Function

    ''' <summary>
    ''' The result is True only when every checked row passes. If dtInward.Rows is 2 or less, the
    ''' loop body never runs and False is returned.
    ''' </summary>
    Private Function ValidateStock() As Boolean
        Dim i As Integer
        Dim Cmd1 As String
        Dim Stock As Integer
        ' The loop skips the final grid row. Column 8 is compared with the summed Qty for the
        ' outlet, product and batch, and the first short row ends the check with False.
        For i = 1 To dtInward.Rows - 2
            Cmd1 = "Select Sum(Qty) as Qty from Im_CurrentStock where FCode='" & Replace(modObj.SoldCode, "'", "''") & "' and ProdId='" & Replace(dtInward.Cell(i, 1).Text, "'", "''") & "' and BatchCode='" & Replace(dtInward.Cell(i, 2).Text, "'", "''") & "'"
            ' Stock is an Integer, so a fractional summed quantity is rounded before the
            ' comparison. For example, a quantity of 5 against a stock of 4 fails.
            Stock = modCon.MyWs.GetData(Cmd1, modObj.DsnName, modObj.UserName, modObj.Passw)
            If CDbl(dtInward.Cell(i, 8).Text) > Stock Then
                MsgBox("Stock Not Available for Product '" & dtInward.Cell(i, 1).Text & "' plz Adjust Qty")
                dtInward.Focus()
                dtInward.Cell(i, 8).SetFocus()
                ValidateStock = False
                ' Before returning False, the quantity cell is re-enabled and the cursor and Save
                ' button are restored, so the user can correct the quantity.
                modCon.GridEnableRow(i, i, 8, dtInward)
                Me.Cursor = Cursors.Default
                cmbSave.Enabled = True
                Exit Function
            Else
                ValidateStock = True
            End If
        Next
    End Function

    ''' <summary>
    ''' While pnlControls is visible, every key is consumed by the Exit Sub. Only Escape does
    ''' anything: after confirmation it hides the panel and gives focus back to lvwBispl. Without
    ''' the panel, Escape asks before closing and any other key moves focus to the list.
    ''' </summary>
    Private Sub frmBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If pnlControls.Visible Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
                End If
            End If
            Exit Sub
        ElseIf e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Me.Close()
            End If
        Else
            Me.lvwBispl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Defines six table columns named by Displayfld and fills them from Pquery. Headers are added
    ''' only when Mode is False, so a repeat call can reuse existing headers. Rows are then added
    ''' with column 1 shown as a dd-MMM-yyyy date.
    ''' </summary>
    Function FillList(ByRef Lvw As ListView, ByVal Pquery As String, ByVal cnn As SqlConnection, ByRef Displayfld As Object, ByVal Mode As Boolean)
        Dim ObjLvitem As ListViewItem
        Dim rowno As Integer
        ObjLvitem = New ListViewItem
        Dim Dataadap As SqlDataAdapter
        Dim Dt As New DataTable
        Dataadap = New SqlDataAdapter(Pquery, cnn)
        Try
            ' A fill error only shows its message, so Dt stays without rows and no items are
            ' added.
            Dt.Columns.Add(Displayfld(0))
            Dt.Columns.Add(Displayfld(1))
            Dt.Columns.Add(Displayfld(2))
            Dt.Columns.Add(Displayfld(3))
            Dt.Columns.Add(Displayfld(4))
            Dt.Columns.Add(Displayfld(5))
            Dataadap.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Mode = False Then
            Lvw.Columns.Add(Displayfld(0).ToString, 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString, 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString, 150, HorizontalAlignment.Left)
        Else
        End If
        If lvwBispl.Items.Count > 0 Then lvwBispl.Items.Clear()
        If Dt.Rows.Count > 0 Then
            For rowno = 0 To Dt.Rows.Count - 1
                ObjLvitem = New ListViewItem(Dt.Rows(rowno).Item(Displayfld(0)).ToString)
                ' CDate throws if the date column holds a null or non-date value.
                ObjLvitem.SubItems.Add(Format(CDate(Dt.Rows(rowno).Item(Displayfld(1))), "dd-MMM-yyyy"))
                ObjLvitem.SubItems.Add(Dt.Rows(rowno).Item(Displayfld(2)))
                ObjLvitem.SubItems.Add(Dt.Rows(rowno).Item(Displayfld(3)))
                ObjLvitem.SubItems.Add(Dt.Rows(rowno).Item(Displayfld(4)))
                ' Status "N" is shown in red as deleted and "Y" in black as dispatched. Any other
                ' value adds no status sub-item.
                If Dt.Rows(rowno).Item(Displayfld(5)) = "N" Then
                    ObjLvitem.SubItems.Add("Bill Deleted")
                    ObjLvitem.ForeColor = Color.Red
                Else
                    If Dt.Rows(rowno).Item(Displayfld(5)) = "Y" Then
                        ObjLvitem.SubItems.Add("Bill Dispatched")
                        ObjLvitem.ForeColor = Color.Black
                    End If
                End If
                Lvw.Items.Add(ObjLvitem)
            Next
            ' The first item is selected so that keyboard work on the list starts on a row.
            If Lvw.Items.Count > 0 Then Lvw.Items(0).Selected = True
        End If

    End Function

    Private Sub txtChNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpChDate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckKitProduct sets KitProduct, and kit products are rejected when paying by card. The
    ''' function returns its default False in that case.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim Ds As New DataSet
        Dim da As SqlDataAdapter

        Dim Dt As New DataTable
        Dim strName As String
        Dim Issuble As Char
        CheckKitProduct(ProdCode)
        If rbByCard.Checked Then
            If KitProduct = "Y" Then
                MsgBox("Kit Product Not Allowed By Card", MsgBoxStyle.Information, "Verify Product")
                Exit Function
            End If
        End If
        Dt = GroupDs.Tables("M_ProductMaster").Clone

        Dim drArrms() As DataRow = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & Replace(ProdCode, "'", "''") & "'")
        Dim dr As DataRow
        For Each dr In drArrms
            Dt.ImportRow(dr)
            ' The last matching product row decides. With no matching row, Issuble stays Chr(0),
            ' which is not "Y", so the product passes as not card-issued.
            Issuble = dr("IsCardIssue")
        Next
        If Issuble = "Y" Then
            If modCon.LId = 1 Then
                strName = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" & Replace(modObj.SoldCode, "'", "''") & "' and ActiveStatus='N' and ProdId='" & Replace(ProdCode, "'", "''") & "' Order By FormNo"
            ElseIf modCon.LId >= 2 Or modCon.LId = 8 Then
                strName = "Select FormNo from M_FormGeneration where FCode='" & Replace(modObj.SoldCode, "'", "''") & "' and ActiveStatus='N' and ProdId='" & Replace(ProdCode, "'", "''") & "' Order By FormNo"
            End If
            Ds.Reset()
            Ds = New DataSet
            modCon.MyWs.RetrData(Ds, "M_FormGeneration", strName, modObj.DsnName, modObj.UserName, modObj.Passw)
            ' Cards are the FormNo rows with ActiveStatus 'N'. For example, a quantity of 3 with 5
            ' such rows passes and sets CntTotal to 5, while a quantity of 6 fails with a message.
            ' With no rows at all, False is returned silently.
            If Ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 8).IntegerValue <= Ds.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    CntTotal = Ds.Tables("M_FormGeneration").Rows.Count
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
        ' This checks row rw, not necessarily the row being left, and removes it when its product
        ' cell is empty.
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+N matches only when Ctrl alone is held, because ModifierKeys must equal Keys.Control.
    ''' It starts a new bill: modify mode is cleared, the form is cleared, and the list is disabled.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            ModeModify = False
            ' For these locations the C-form choice is hidden and the card and cash payment
            ' options are shown.
            If LId = 2 Or LId = 3 Or LId = 7 Then
                rbWithCForm.Visible = False
                rbWithoutCForm.Visible = False
                rbByCard.Visible = True
                rbByCash.Visible = True
            End If
            clear()
            lvwBispl.Enabled = False
        End If
    End Sub

End Class
