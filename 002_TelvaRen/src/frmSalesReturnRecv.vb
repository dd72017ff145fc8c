Imports FlexCell.Grid
Public Class frmSalesReturnRecv

    ''' <summary>
    ''' Row and column of dtInward's current cell. RowColChange and GotFocus set them, and KeyDown
    ''' and CalculateAmount read them. UpdateStock also uses rw as its loop counter, so after a save
    ''' it holds dtInward.Rows rather than a real row.
    ''' </summary>
    Dim rw, cl As Integer
    ''' <summary>
    ''' Current cell of dtGR. GrRw chooses which GR's columns 2, 3 and 6 feed LoadOrderDetail and
    ''' every query in UpdateStock, so it must still point at the ticked row when Save is pressed.
    ''' </summary>
    Dim GrRw, GrCl As Integer
    ''' <summary>
    ''' Totals for the Accept Qty lines, rebuilt from zero by each Display call.
    ''' </summary>
    Dim Tot, TotTax As Double
    Dim Bv, KitBv As Double
    Dim Bal As Double


    ''' <summary>
    ''' Sets grid sizes and headers. Row 0 of each grid is the header, so Rows = 2 leaves a single
    ''' blank data row.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 15
        dtInward.Rows = 2
        dtGR.Cols = 7
        dtGR.Rows = 2

        With dtGR
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "GR No."
            .Cell(0, 3).Text = "Party Code"
            .Cell(0, 4).Text = "Party Name"
            .Cell(0, 5).Text = "Return Date"
            .Cell(0, 6).Text = "Return To"

            ' Ticking this checkbox raises dtGR.CellChange, which loads the chosen GR's lines into
            ' dtInward.
            .Column(1).CellType = CellTypeEnum.CheckBox
            .Column(2).Width = 150
            .Column(4).Width = 180
            ' Zero width hides Return To, but the text stays in the cell. UpdateStock reads it as
            ' the FCode, the SupplierCode and the voucher's DrTo.
            .Column(6).Width = 0
            .Column(2).Locked = True
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(5).Locked = True
            .Column(6).Locked = True
        End With

        With dtInward
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Batch No."
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Return Qty"
            .Cell(0, 5).Text = "Accept Qty"
            .Cell(0, 6).Text = "Rate"
            .Cell(0, 7).Text = "Amount"
            .Cell(0, 8).Text = "VAT/CST(%)"
            .Cell(0, 9).Text = "Tax Amount"
            .Cell(0, 10).Text = "Net Payable"

            .Cell(0, 11).Text = "Status"
            .Cell(0, 12).Text = "Already Accept Qty"
            .Column(12).Width = 100
            ' Column 5 is the only column LoadOrderDetail leaves unlocked. The integer mask keeps
            ' Accept Qty whole, to match the IntegerValue reads in the checks and the queries.
            .Column(5).Mask = MaskEnum.Integer
        End With
    End Sub

    ''' <summary>
    ''' Order matters here. CtrImg must fill ctr before BackImage reads slots 1 to 5, and the grid
    ''' headers must exist before LoadOrder fills dtGR.
    ''' </summary>
    Private Sub frmSalesReturnRecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        LoadOrder()
    End Sub

    ''' <summary>
    ''' This handler is also bound to MyBase.Load, runs alongside the one above and does nothing.
    ''' </summary>
    Private Sub frmOrderRecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Fills ctr slots 1 to 5 with the containers that BackImage paints.
    ''' </summary>
    Private Sub CtrImg()
        Me.lblHeader.Text = "Goods Return Invoice"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = PnlAmount
        ctr(5) = pnlButton


    End Sub
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        Dim img As Image
        ' The image is copied into a new Bitmap so that disposing src at End Using releases the
        ' file, while the copy stays usable as the background.
        Using src As Image = Image.FromFile(imgpath)
            img = New Bitmap(src)
        End Using
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
        ctr(4).BackgroundImage = img
        ctr(5).BackgroundImage = img
    End Function

    Private Sub frmSalesReturnRecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview lets the form see keys before the grids. Enter is passed over here so that
        ' dtInward_KeyDown can handle it.
        If Me.pnlControls.Visible Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.pnlControls.Visible = False
                    Me.Close()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists the pending ('P') returns addressed to PCode in dtGR. The join takes PartyName from
    ''' M_LedgerMaster, and it only keeps parties whose ActiveStatus is 'Y'.
    ''' </summary>
    Private Sub LoadOrder()
        Dim ds As New DataSet
        Dim i As Integer
        Dim k As Integer
        Dim strTemp, sql As String
        sql = "Select a.*,b.PartyName from TrnSalesReturnMain as a,M_LedgerMaster as b where a.ReturnTo='" & PCode & "' and a.Status='P' and a.ReturnBy=b.PartyCode and b.ActiveStatus='Y'"
        MyWs.RetrData(ds, "TrnSalesReturnMain", sql, DsnName, UserName, Passw)
        ' Shrinking to the header row and then growing back to 2 discards the previous list. If
        ' the query returns nothing, one blank row is left.
        dtGR.Rows = 1
        dtGR.Rows = 2
        If ds.Tables("TrnSalesReturnMain").Rows.Count > 0 Then
            k = 1
            For i = 0 To ds.Tables("TrnSalesReturnMain").Rows.Count - 1
                ' Resizes to the record count plus the header on every pass. The value is the same
                ' each time, so a list of 3 returns gives Rows = 4.
                dtGR.Rows = ds.Tables("TrnSalesReturnMain").Rows.Count + 1
                dtGR.Cell(k, 2).Text = ds.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo")
                dtGR.Cell(k, 3).Text = ds.Tables("TrnSalesReturnMain").Rows(i).Item("ReturnBy")
                dtGR.Cell(k, 4).Text = ds.Tables("TrnSalesReturnMain").Rows(i).Item("PartyName")
                dtGR.Cell(k, 5).Text = ds.Tables("TrnSalesReturnMain").Rows(i).Item("ReturnDate")
                dtGR.Cell(k, 6).Text = ds.Tables("TrnSalesReturnMain").Rows(i).Item("ReturnTo")
                strTemp = ds.Tables("TrnSalesReturnMain").Rows(i).Item("SrNo")
                k = k + 1
                ' k starts at 1 below the header. Once it reaches Rows, every data row is filled,
                ' so the loop stops.
                If k = dtGR.Rows Then
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    ''' <summary>
    ''' If focus arrives on the header corner (0,0), it moves to the first data cell. Otherwise the
    ''' cell that was active gets focus again.
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = Me.dtInward.ActiveCell.Row
        cl = Me.dtInward.ActiveCell.Col
        If rw = 0 And cl = 0 Then
            Me.dtInward.Cell(1, 1).SetFocus()
            Exit Sub
        End If
        Me.dtInward.Cell(rw, cl).SetFocus()
    End Sub
    ''' <summary>
    ''' Runs on any dtGR cell edit, but acts only when the checkbox in row GrRw reads "1" and that
    ''' row has a GR No. Blank rows are ignored.
    ''' </summary>
    Private Sub dtGR_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles dtGR.CellChange
        If dtGR.Cell(GrRw, 1).Text = "1" Then

            If dtGR.Cell(GrRw, 2).Text = "" Then
            Else
                GridClear(rw, cl, dtInward)
                LoadOrderDetail()
                dtInward.Cell(1, 5).SetFocus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the selected GR's line items into dtInward. Return Qty, Rate, Tax % and the quantity
    ''' already accepted come from the database. Accept Qty, Amount, Tax Amount, Net Payable and
    ''' Status stay empty until Enter is pressed on a row.
    ''' </summary>
    Private Sub LoadOrderDetail()
        Dim ds As New DataSet
        Dim i, m As Integer
        Dim sql As String
        ' SrNo is matched on the last four characters of the GR No. For example, "ABC0042" gives
        ' "0042". ReturnBy narrows the match to the party in column 3.
        sql = "Select * from TrnSalesReturnDetail where SrNo='" & Strings.Right(dtGR.Cell(GrRw, 2).Text, 4) & "'and ReturnBy='" & dtGR.Cell(GrRw, 3).Text & "' "
        MyWs.RetrData(ds, "TrnSalesReturnDetail", sql, DsnName, UserName, Passw)
        If ds.Tables("TrnSalesReturnDetail").Rows.Count > 0 Then
            m = 1
            For i = 0 To ds.Tables("TrnSalesReturnDetail").Rows.Count - 1
                ' Same sizing pattern as LoadOrder: the record count plus one header row.
                dtInward.Rows = ds.Tables("TrnSalesReturnDetail").Rows.Count + 1
                With dtInward
                    .Cell(m, 1).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("ProdId")
                    .Cell(m, 2).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("BatchNo")
                    .Cell(m, 3).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("ProductName")
                    .Cell(m, 4).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("ReturnQty")
                    .Cell(m, 6).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("Rate")
                    .Cell(m, 8).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("Tax")
                    .Cell(m, 12).Text = ds.Tables("TrnSalesReturnDetail").Rows(i).Item("AcceptQty")
                End With
                m = m + 1
                If m = dtInward.Rows Then
                    Exit For
                End If
            Next
        End If
        ' Locks every column except 5, so Accept Qty is the only value the user can type.
        With dtInward
            .Column(1).Locked = True
            .Column(2).Locked = True
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(6).Locked = True
            .Column(7).Locked = True
            .Column(8).Locked = True
            .Column(9).Locked = True
            .Column(10).Locked = True
            .Column(11).Locked = True
            .Column(12).Locked = True
            .Column(13).Locked = True
            .Column(14).Locked = True
        End With

    End Sub

    ''' <summary>
    ''' Keeps GrRw on the row the user last moved to. Both the checkbox handler and the save rely on
    ''' this.
    ''' </summary>
    Private Sub dtGR_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtGR.RowColChange
        GrCl = e.Col
        GrRw = e.Row
    End Sub

    Private Sub dtGR_GotFocus(ByVal Sender As Object, ByVal e As System.EventArgs) Handles dtGR.GotFocus
        GrRw = Me.dtGR.ActiveCell.Row
        GrCl = Me.dtGR.ActiveCell.Col
        If GrRw = 0 And GrCl = 0 Then
            Me.dtGR.Cell(1, 1).SetFocus()
            Exit Sub
        End If
        Me.dtGR.Cell(GrRw, GrCl).SetFocus()
    End Sub
    ''' <summary>
    ''' Enter in Accept Qty checks the value, sets the row status, prices the row, refreshes the
    ''' totals and then moves down to the next row's Accept Qty.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 5 Then
                ' Accept Qty may not exceed what is still open. For example, Return 10 with 4
                ' already accepted allows at most 6, so 7 shows the message and sends focus back
                ' to column 4.
                If (dtInward.Cell(rw, 5).IntegerValue > dtInward.Cell(rw, 4).IntegerValue - dtInward.Cell(rw, 12).IntegerValue) Then
                    MsgBox("Plz Check Return Qty", MsgBoxStyle.Information, "Order Dispatch")
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                    Exit Sub
                End If
                ' The status compares against the full Return Qty, not the remaining amount.
                ' Accepting 10 of 10 gives "C", and accepting 6 of 10 gives "P".
                If dtInward.Cell(rw, 5).IntegerValue < dtInward.Cell(rw, 4).IntegerValue Then
                    dtInward.Cell(rw, 11).Text = "P"
                Else
                    dtInward.Cell(rw, 11).Text = "C"
                End If
                CalculateAmount()
                Display()
                ' On the last data row there is no next row, so focus stays where it is.
                If rw < dtInward.Rows - 1 Then
                    dtInward.Cell(rw + 1, 5).SetFocus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prices row rw from Rate × Accept Qty. For example, rate 50 and quantity 3 give 150, 5% tax
    ''' gives 7.5, and Net Payable becomes 157.5.
    ''' </summary>
    Sub CalculateAmount()
        Dim Amt, TaxAmt As Double
        Amt = dtInward.Cell(rw, 6).DoubleValue * dtInward.Cell(rw, 5).DoubleValue
        dtInward.Cell(rw, 7).Text = Amt
        TaxAmt = Amt * dtInward.Cell(rw, 8).DoubleValue / 100
        dtInward.Cell(rw, 9).Text = TaxAmt
        dtInward.Cell(rw, 10).Text = Amt + TaxAmt
    End Sub
    ''' <summary>
    ''' Sums Amount and Tax Amount over all data rows. Rows not yet priced have empty cells, which
    ''' count as 0. The results go into the three total boxes.
    ''' </summary>
    Sub Display()
        Dim i As Integer
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For i = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 7).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 9).DoubleValue
        Next
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        txtPayable.Text = Tot + TotTax
    End Sub
    ''' <summary>
    ''' Saves the selected GR. For each dtInward row it writes stock movements and updates the
    ''' detail line. It then sets the main record's status and posts one voucher for the txtPayable
    ''' total.
    ''' </summary>
    Private Function UpdateStock(ByVal ProdCode As String, ByVal BatchCode As String)
        Dim Total As Integer
        Dim strSql1, strSql2, FCode As String
        Dim ds As New DataSet
        Dim strSQLDisp As String
        Dim ex As Exception
        Dim Sts As String = "C"

        ' The loop below covers rows 1 to Total - 2, which is every data row from 1 to
        ' dtInward.Rows - 1.
        Total = dtInward.Rows + 1

        Try
            For rw = 1 To Total - 2
                ' This branch handles a row that stays partly open after this acceptance. For
                ' example, Return 10, already 0 and accepting 6 gives 6 < 10.
                If dtInward.Cell(rw, 5).IntegerValue < dtInward.Cell(rw, 4).IntegerValue - dtInward.Cell(rw, 12).IntegerValue Then
                    ' Outward ('O') movement of the accepted quantity. The party in column 3 is
                    ' the SupplierCode and Return To is the FCode.
                    strSql2 = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 3).Text & "', "
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 2).Text & "',"
                    strSql2 = strSql2 + "'" & Now & "',"
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 6).Text & "',"
                    strSql2 = strSql2 + "'" & UCase(Trim(dtInward.Cell(rw, 1).Text)) & "',"
                    strSql2 = strSql2 + "'" & UCase(dtInward.Cell(rw, 2).Text) & "',"
                    strSql2 = strSql2 + "'" & dtInward.Cell(rw, 5).IntegerValue & "',"
                    strSql2 = strSql2 + " '" & UCase("O") & "',"
                    strSql2 = strSql2 + " '" & "Return Accept" & "',"
                    strSql2 = strSql2 + "'Y')"

                    ' Inward ('I') movement with the codes swapped, for the quantity not accepted.
                    ' In the example above that is 10 - 6 = 4.
                    strSql1 = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                    strSql1 = strSql1 + "'" & dtGR.Cell(GrRw, 6).Text & "', "
                    strSql1 = strSql1 + "'" & dtGR.Cell(GrRw, 2).Text & "',"
                    strSql1 = strSql1 + "'" & Now & "',"
                    strSql1 = strSql1 + "'" & dtGR.Cell(GrRw, 3).Text & "',"
                    strSql1 = strSql1 + "'" & UCase(Trim(dtInward.Cell(rw, 1).Text)) & "',"
                    strSql1 = strSql1 + "'" & UCase(dtInward.Cell(rw, 2).Text) & "',"
                    strSql1 = strSql1 + " '" & dtInward.Cell(rw, 4).IntegerValue - dtInward.Cell(rw, 5).IntegerValue & "',"
                    strSql1 = strSql1 + " '" & UCase("I") & "',"
                    strSql1 = strSql1 + " '" & "Return Accept" & "',"
                    strSql1 = strSql1 + "'Y')"

                    ' In standard SQL, AcceptQty on the right side of SET reads the value from
                    ' before the update. So RemainingQty = 10 - 0 - 6 = 4, while AcceptQty becomes
                    ' 6.
                    strSQLDisp = "Update TrnSalesReturnDetail Set AcceptQty=AcceptQty+" & dtInward.Cell(rw, 5).IntegerValue & ",RemainingQty=ReturnQty-AcceptQty-" & dtInward.Cell(rw, 5).IntegerValue & ",Amount='" & dtInward.Cell(rw, 7).DoubleValue & "',TaxAmount='" & dtInward.Cell(rw, 9).DoubleValue & "' Where SrNo='" & Strings.Right(dtGR.Cell(GrRw, 2).Text, 4) & "' and ReturnBy='" & dtGR.Cell(GrRw, 3).Text & "' and ProdId='" & dtInward.Cell(rw, 1).Text & "' and BatchNo='" & dtInward.Cell(rw, 2).Text & "'"
                    MyWs.FireQuery(strSQLDisp, DsnName, UserName, Passw)
                    MyWs.FireQuery(strSql2, DsnName, UserName, Passw)
                    MyWs.FireQuery(strSql1, DsnName, UserName, Passw)

                    ' Once any row takes this branch, Sts stays "P" for all later rows. The main
                    ' record therefore ends as 'C' only if every row was fully accepted.
                    Sts = "P"
                    strSQLDisp = "Update TrnSalesReturnMain Set Status='" & Sts & "' Where SrNo='" & Strings.Right(dtGR.Cell(GrRw, 2).Text, 4) & "' and ReturnBy='" & dtGR.Cell(GrRw, 3).Text & "'"
                    MyWs.FireQuery(strSQLDisp, DsnName, UserName, Passw)
                Else
                    ' A row that is fully accepted writes only the outward movement, and its
                    ' detail line is marked 'C'.
                    strSql2 = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 3).Text & "', "
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 2).Text & "',"
                    strSql2 = strSql2 + "'" & Format(Now, "dd-MMM-yyyy") & "',"
                    strSql2 = strSql2 + "'" & dtGR.Cell(GrRw, 6).Text & "',"
                    strSql2 = strSql2 + "'" & UCase(Trim(dtInward.Cell(rw, 1).Text)) & "',"
                    strSql2 = strSql2 + "'" & UCase(dtInward.Cell(rw, 2).Text) & "',"
                    strSql2 = strSql2 + "'" & dtInward.Cell(rw, 5).IntegerValue & "',"
                    strSql2 = strSql2 + " '" & UCase("O") & "',"
                    strSql2 = strSql2 + " '" & "Return Accept" & "',"
                    strSql2 = strSql2 + "'Y')"

                    MyWs.FireQuery(strSql2, DsnName, UserName, Passw)
                    strSQLDisp = "Update TrnSalesReturnDetail Set AcceptQty=AcceptQty+" & dtInward.Cell(rw, 5).IntegerValue & ",RemainingQty=ReturnQty-AcceptQty-" & dtInward.Cell(rw, 5).IntegerValue & ",Status='C' Where SrNo='" & Strings.Right(dtGR.Cell(GrRw, 2).Text, 4) & "' and ReturnBy='" & dtGR.Cell(GrRw, 3).Text & "' and ProdId='" & dtInward.Cell(rw, 1).Text & "' and BatchNo='" & dtInward.Cell(rw, 2).Text & "'"
                    MyWs.FireQuery(strSQLDisp, DsnName, UserName, Passw)

                    ' Writes the main status again for each row. Because a later partial row turns
                    ' Sts to "P", the last write reflects every row seen so far.
                    MyWs.FireQuery("Update TrnSalesReturnMain Set Status='" & Sts & "' Where SrNo='" & Strings.Right(dtGR.Cell(GrRw, 2).Text, 4) & "' and ReturnBy='" & dtGR.Cell(GrRw, 3).Text & "'", DsnName, UserName, Passw)
                End If
            Next
            MaxCode("TrnVoucher", "VoucherNo")
            ' One voucher for the whole GR: debit to Return To, credit to the party, with the GR
            ' No. as the RefNo. If no row was priced, txtPayable is empty, CDbl throws and the
            ' Catch block runs.
            MyWs.FireQuery("Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo)Values(" & Code & ",'" & Format(Now, "dd-MMM-yyyy") & "','" & DepoCode & "','" & dtGR.Cell(GrRw, 6).Text & "','" & dtGR.Cell(GrRw, 3).Text & "','" & CDbl(txtPayable.Text) & "','" & "Against Return No. " & dtGR.Cell(GrRw, 2).Text & "', '" & dtGR.Cell(GrRw, 2).Text & "')", DsnName, UserName, Passw)

            MsgBox("GR Accepted", MsgBoxStyle.Information, "GR Accept")
            GridClear(rw, cl, dtInward)
            Clear()
            ' Reloading drops the GR from the list once its status is 'C'. A GR still at 'P' stays
            ' listed for a later acceptance.
            Call LoadOrder()
            dtGR.Focus()
            dtGR.Cell(GrRw, 0).SetFocus()
        Catch ex
            MsgBox(ex.Message)
            ' Removes every Im_CurrentStock row and every TrnVoucher row whose RefNo is this GR
            ' No., then puts the main record back to 'P'.
            strSql2 = "Delete from Im_CurrentStock where RefNo='" & dtGR.Cell(GrRw, 2).Text & "'"
            MyWs.FireQuery(strSql2, DsnName, UserName, Passw)

            strSQLDisp = "Delete from TrnVoucher where RefNo= '" & dtGR.Cell(GrRw, 2).Text & "'"
            MyWs.FireQuery(strSQLDisp, DsnName, UserName, Passw)
            strSQLDisp = ""

            ' This reset matches on SReturnNo with the full GR No., whereas the updates in the
            ' loop match on SrNo and ReturnBy.
            strSQLDisp = "Update TrnSalesReturnMain Set Status='P' where SReturnNO='" & dtGR.Cell(GrRw, 2).Text & "'"
            MyWs.FireQuery(strSQLDisp, DsnName, UserName, Passw)
            strSQLDisp = ""

        End Try
    End Function

    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        ' UpdateStock processes every row of dtInward for the GR selected by GrRw.
        UpdateStock(dtInward.Cell(rw, 1).Text, dtInward.Cell(rw, 2).Text)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties the totals after a save. Display fills them again when the next row is priced.
    ''' </summary>
    Private Sub Clear()
        Me.txtTotalAmt.Text = ""
        Me.txtTax.Text = ""
        Me.txtPayable.Text = ""
    End Sub
End Class
