' Prints a saved bill through a Crystal Report, builds new bill numbers, checks stock on the entry
' grid, handles form keys and fills a list of bills. GenerateBillNo sets the form-level BillNo and
' SBillNo, and PrintReport later reads BillNo back from the database, so the bill must be numbered
' and saved before it can be printed. cmdSave_Click checks the party code (and password for card
' payment), the payment choice, the minimum amount and the wallet balance before it calls
' SaveRecord. CheckStock and ValidateStock read quantities against the seller code and batch
' values held on the form.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    Private Sub PrintReport()
        Dim NetAmount, Bvvalue, GstAmount, TotNet As Double
        Dim DsBill As New DataSet
        Dim DsReportData As New DataSet
        Dim TotalAdditional As Double
        Dim DTax, Name, Des As String
        ' Joins bill details, bill header and product master for one bill. Single quotes in BillNo
        ' are doubled so the value stays inside the SQL string. Header totals such as NetPayable
        ' repeat on every detail row, which is why row 0 alone supplies them below.
        Dim Str As String = "Select A.BillNo,b.PartyName,Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo," & _
                            " Cast(A.Qty as Numeric(18,0))as Qty, A.Rate, A.BVValue, A.NetAmount,b.Series as Series,a.TaxAmount As TaxAmount, B.DisCount As TotalDiscount," & _
                            " B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff, A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,a.Tax as Tax" & _
                            " From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo  And A.ProductId = C.ProdId" & _
                            " and A.BillNo = '" & Replace(BillNo, "'", "''") & "'"

        MyWs.RetrData(DsBill, "TrnBillDetails", Str, DsnName, UserName, Passw)
        ' Rows(0) is read without a check, so the bill needs at least one detail row whose product
        ' exists in M_ProductMaster, or this line throws.
        Dim Tot As Double = DsBill.Tables("TrnBillDetails").Rows(0)("NetPayable")
        AmtInWords = AmountInWords(Tot)
        IdNo = DsBill.Tables("TrnBillDetails").Rows(0)("FormNo")
        DName = DsBill.Tables("TrnBillDetails").Rows(0)("PartyName")
        ' Only location ids 2, 3 and 7 or above print. Other ids still load the bill and set the
        ' amount in words, but produce no output.
        If LId = 2 Or LId = 3 Or LId >= 7 Then
            Dim rptDoc As ReportDocument
            rptDoc = New rptSmallBill
            rptDoc.SetDataSource(DsBill.Tables("TrnBillDetails"))

            With rptDoc
                ' Parameters are set by position, so this order must match rptSmallBill's
                ' parameters: seller name, seller address, id number, TinNo, party name, amount in
                ' words.
                .SetParameterValue(0, SoldName)
                .SetParameterValue(1, SoldAdd)
                .SetParameterValue(2, IdNo)
                .SetParameterValue(3, TinNo)
                .SetParameterValue(4, DName)
                .SetParameterValue(5, AmtInWords)
            End With

            ' One copy, uncollated, page 1 to page 1 only.
            rptDoc.PrintToPrinter(1, False, 1, 1)

        End If
    End Sub
    Private Sub NoUseCode()
    End Sub

#Region "  Generate Bill No. Code  "
    ''' <summary>
    ''' Builds the number as Prefix/SoldCode/serial. For example, with prefix P, seller S01 and a
    ''' highest SBillNo of 41, the result is "P/S01/42" and SBillNo becomes 42.
    ''' </summary>
    Private Function GenerateBillNo() As String

        Dim RefStr As String
        Dim dt As New DataTable
        Dim ds As New DataSet
        ' LId selects the company row in M_Initials. Every LId of 7 or more shares CompId 7.
        If LId = 1 Then
            RefStr = "Select * from M_Initials where CompId=1 and RefType='ZALVOLOR'"
        ElseIf LId = 8 Then
            RefStr = "Select * from M_Initials where CompId=8 and RefType='Shoppy'"
        ElseIf LId = 2 Then
            RefStr = "Select * from M_Initials where CompId=2 and RefType='PUC'"
        ElseIf LId = 3 Then
            RefStr = "Select * from M_Initials where CompId=3 and RefType='ADC'"
        ElseIf LId = 4 Then
            RefStr = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
        ElseIf LId >= 7 Then
            RefStr = "Select * from M_Initials where CompId=7 and RefType='CPS'"
        End If
        ' If the prefix lookup fails, the error is shown and the function returns Nothing, leaving
        ' BillNo as it was.
        Try
            MyWs.RetrData(ds, "M_Initials", RefStr, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
        ' The serial counts per seller: it is the highest SBillNo plus 1, or 1 for a seller with
        ' no bills yet. Both results go into the same DataSet under separate table names.
        RefStr = "Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end as Value from TrnBillMain where SoldBy='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.RetrData(ds, "TrnBillMain", RefStr, DsnName, UserName, Passw)
        Pfx = ds.Tables("M_Initials").Rows(0)("Prefix")
        value = ds.Tables("TrnBillMain").Rows(0)("Value")

        BillNo = Pfx & "/" & SoldCode & "/" & value
        GenerateBillNo = BillNo
        SBillNo = value

    End Function

#End Region

    ''' <summary>
    ''' All exits restore the Save button and the cursor. Confirmation is asked before any
    ''' validation.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        Me.Cursor = Cursors.WaitCursor
        If MsgBox("Are you sure you want to Save this Bill", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
            cmbSave.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' For GroupId 6 a party code is always required. A password is also required when card
            ' payment is chosen or when the first grid cell is empty.
            If GroupId = 6 Then
                If rbByCard.Checked = True Or dtInward.Cell(1, 1).Text = "" Then
                    If txtPartyCode.Text = "" Then
                        MsgBox("Please Enter Id No First.")
                        txtPartyName.Focus()
                        ' Jumps past all saving to the reset block, which also switches back to
                        ' cash to clear card details.
                        GoTo ResetSave
                    End If
                    If TxtPassword.Text = "" Then
                        MsgBox("Please Password First.")
                        TxtPassword.Focus()
                        GoTo ResetSave
                    End If
                Else
                    If txtPartyCode.Text = "" Then
                        MsgBox("Please Enter Id No First.")
                        txtPartyName.Focus()
                        GoTo ResetSave
                    End If
                End If
            End If

            ' If no payment option is ticked, cash is chosen by default.
            If ChKBxProdVoucher.Checked = False And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = False And ChkByCash.Checked = False Then
                ChkByCash.Checked = True
            End If

            ' The text is converted implicitly for the comparison. A payable amount below
            ' MinBillAmt shows MinBillMsg and saves nothing.
            If txtPayable.Text < MinBillAmt Then
                MsgBox(MinBillMsg)
            Else
                ' When CheckBalance returns False, nothing is saved, but CardAmt is still reset.
                If CheckBalance(SoldCode, False, False) = True Then
                    Dim NewBal As Double = 0
                    Dim Bal As Double = 0
                    ' Example: with CreditLimit 5000, TotalSale 4200 and payable 900, NewBal is
                    ' 5100, which exceeds the limit, so 800 is shown as available and the save is
                    ' blocked. A payable of 800 gives exactly 5000 and saves.
                    Bal = CreditLimit - TotalSale
                    NewBal = TotalSale + txtPayable.Text
                    If NewBal > CreditLimit Then
                        MsgBox("Please Adjust Bill Amount." & vbCrLf & "Your Available Wallet Balance : " & Math.Round(Bal, 2) & vbCrLf & "Billing Amount : " & CDbl(txtPayable.Text), MsgBoxStyle.Critical, "Check Wallet Bal!!!")
                        cmbCategory.Focus()
                        cmbSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        ' This returns before ResetSave, so the card option and the entered card
                        ' details are kept for correction.
                        Exit Sub
                    Else
                        SaveRecord()
                    End If
                End If

                CardAmt = 0
            End If

ResetSave:
            rbByCash.Checked = True 'To Clear Card Info
            cmbSave.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            cmbSave.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Checks card stock first, then the cached Im_CurrentStock rows for this product and
    ''' SearchBatch. Each matching row overwrites CurrentStock and the result, so the last row
    ''' decides. With no matching row, the function returns False.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dt As New DataTable
        Dim ds As New DataSet
        If CheckCardStock(ProductCode) = True Then

            Try
                dt = GroupDs.Tables("Im_CurrentStock").Clone

                For Each rows As DataRow In GroupDs.Tables("Im_CurrentStock").Select("ProdId='" & ProductCode & "' and BatchCode='" & SearchBatch & "'")
                    CurrentStock = rows("CurrentStock")
                    ' A stock of zero or less locks grid row rw, reopens its quantity cell (column
                    ' 8) and moves the focus back to the product cell.
                    If CurrentStock = 0 Or CurrentStock < 0 Then
                        MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 1).Text, MsgBoxStyle.Information)
                        GridDisableRow(rw, rw, 14, dtInward)

                        dtInward.Cell(rw, 8).Locked = False
                        CheckStock = False
                        dtInward.Cell(rw, 1).SetFocus()
                    Else
                        CheckStock = True
                        GridEnable(2, 15, dtInward)

                    End If
                Next
            Catch ex As Exception
                MsgBox("Stock Not Available")
            End Try

        Else
            ' The message is shown only when IsErrMsg is 1.
            If IsErrMsg = 1 Then
                MsgBox("Product Not Available", MsgBoxStyle.Information)
            End If
        End If

    End Function
    ''' <summary>
    ''' Checks grid rows 1 to Rows-2 against the database quantity for this seller, product and
    ''' batch. It stops at the first row that is short and reopens its quantity cell. If fewer than
    ''' three grid rows exist, the loop does not run and the function returns False.
    ''' </summary>
    Private Function ValidateStock() As Boolean
        Dim C As Integer
        For C = 1 To dtInward.Rows - 2
            Dim str As String = ("Select Sum(Qty) as Qty from Im_CurrentStock where FCode='" & Replace(SoldCode, "'", "''") & "' and ProdId='" & Replace(dtInward.Cell(C, 1).Text, "'", "''") & "' and BatchCode='" & Replace(dtInward.Cell(C, 2).Text, "'", "''") & "'")
            Dim value As Integer
            value = MyWs.GetData(str, DsnName, UserName, Passw)
            ' value is an Integer, so the summed quantity is rounded before the comparison. The
            ' cell text is converted to a number for the comparison.
            If dtInward.Cell(C, 8).Text > value Then
                MsgBox("Stock Not Available for Product '" & dtInward.Cell(C, 1).Text & "' plz Adjust Qty")
                dtInward.Focus()
                dtInward.Cell(C, 8).SetFocus()
                ValidateStock = False
                GridEnableRow(C, C, 8, dtInward)
                Me.Cursor = Cursors.Default
                cmbSave.Enabled = True
                Exit Function
            Else
                ValidateStock = True
            End If
        Next

    End Function
    ''' <summary>
    ''' While pnlControls is shown, Enter is ignored and a confirmed Escape hides the panel.
    ''' Otherwise a confirmed Escape closes the form, and any other key moves the focus to lvwBispl.
    ''' </summary>
    Private Sub FrmMasterBilling_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            Else
                lvwBispl.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Displayfld must hold six column names. Name 1 must hold dates and name 5 a status flag,
    ''' because the loop below converts and tests them.
    ''' </summary>
    Public Function FillList(ByRef Lvw As ListView, ByVal Pquery As String, ByVal cnn As SqlConnection, ByRef Displayfld As Object, ByVal Mode As Boolean)
        Dim lv As New ListViewItem
        Dim Sqlcomm As SqlCommand
        Dim dtable As New DataTable
        Dim SqlDataAdap As New SqlDataAdapter(Pquery, cnn)
        Try
            ' The columns are created first under the given names, and Fill then maps the query
            ' columns onto them by name.
            dtable.Columns.Add(Displayfld(0))
            dtable.Columns.Add(Displayfld(1))
            dtable.Columns.Add(Displayfld(2))
            dtable.Columns.Add(Displayfld(3))
            dtable.Columns.Add(Displayfld(4))
            dtable.Columns.Add(Displayfld(5))
            SqlDataAdap.Fill(dtable)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Headers are added only when Mode is False. Each such call adds another set of six
        ' headers.
        If Mode = False Then
            'Normal Entry Mode ; Mode=1
            Lvw.Columns.Add(Displayfld(0).ToString, 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString, 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString, 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString, 150, HorizontalAlignment.Left)
        Else
            'Rejection Entry Mode ; Mode=0

        End If
        ' The form's lvwBispl is cleared here, not the Lvw argument.
        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()
        End If
        If dtable.Rows.Count > 0 Then
            For R = 0 To dtable.Rows.Count - 1
                lv = New ListViewItem(CStr(dtable.Rows(R).Item(Displayfld(0))))
                lv.SubItems.Add(Format(CDate(dtable.Rows(R).Item(Displayfld(1))), "dd-MMM-yyyy"))
                lv.SubItems.Add(CStr(dtable.Rows(R).Item(Displayfld(2))) & "")
                lv.SubItems.Add(CStr(dtable.Rows(R).Item(Displayfld(3))) & "")
                lv.SubItems.Add(CStr(dtable.Rows(R).Item(Displayfld(4))) & "")
                ' Flag N shows a red "Bill Deleted" and Y a black "Bill Dispatched". Any other
                ' value adds no sixth column text.
                If (dtable.Rows(R).Item(Displayfld(5))) = "N" Then
                    lv.SubItems.Add("Bill Deleted")
                    lv.ForeColor = Color.Red
                ElseIf (dtable.Rows(R).Item(Displayfld(5))) = "Y" Then
                    lv.SubItems.Add("Bill Dispatched")
                    lv.ForeColor = Color.Black
                End If
                Lvw.Items.Add(lv)
            Next
            If Lvw.Items.Count > 0 Then Lvw.Items(0).Selected = True
        End If
        ' Returns True even when the query failed and the list stays empty.
        FillList = True
    End Function
End Class
