''' <summary>
''' Records goods received from suppliers, using a list of saved receipts, an entry panel with a
''' line-item grid, and boxes for the totals. Enter on a list item loads a receipt read-only through
''' FillForm, and from there it can be soft-deleted; Ctrl+N clears the panel for a new receipt. On
''' the grid, Enter moves a line through four steps: batch lookup, a duplicate check, product and
''' tax lookup, and quantity. Calculate then prices the line and Display recomputes the totals and
''' the round-off. SaveRecord numbers the receipt and writes its detail, stock and main rows as SQL
''' text. The fields rw and cl track the active grid cell and are shared by most grid methods.
''' </summary>
Public Class frmInward
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eight slots, indexes 0 to 7, the same count of display fields that FillList reads from its
    ''' Displayfld argument.
    ''' </summary>
    Dim DisplayFields(7) As String
    ''' <summary>
    ''' FillForm sets this to True when it shows a saved receipt, and Ctrl+N in the list sets it to
    ''' False; Display branches on it.
    ''' </summary>
    Dim ModeModify As Boolean
    ''' <summary>
    ''' The active grid row, kept current by dtInward_RowColChange and dtInward_GotFocus. FillForm
    ''' and SaveRecord also use it as their loop counter, so after either one runs it no longer
    ''' points at the focused row until the next cell move.
    ''' </summary>
    Dim rw As Integer
    ''' <summary>
    ''' The active grid column, set by the same two handlers; dtInward_KeyDown chooses which entry
    ''' step to run from this value.
    ''' </summary>
    Dim cl As Integer
    Dim itmCnt
    ''' <summary>
    ''' Passed ByRef to LoadSupplier, which resizes it to a single empty slot.
    ''' </summary>
    Dim LSupplier() As String
    ''' <summary>
    ''' Sum of column 7, the amounts before tax, reset to zero at the start of each Display call.
    ''' </summary>
    Dim Tot As Double
    ''' <summary>
    ''' Receipt number in the form Pfx/SoldCode/GrNo. GenerateInwardNo builds it, and SaveRecord
    ''' rebuilds it when the proposed number is already taken.
    ''' </summary>
    Dim InwNo As String
    Dim StrSearch As String
    Dim SearchFlag As Integer
    ''' <summary>
    ''' The numeric GrNo part of InwNo; SaveRecord writes it into both the detail rows and the main
    ''' row.
    ''' </summary>
    Dim SBillNo As Integer
    ''' <summary>
    ''' Prefix for InwNo, assigned in GenerateInwardNo, which must run before SaveRecord rebuilds
    ''' InwNo from it.
    ''' </summary>
    Dim Pfx As String

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills slots 1, 2, 3, 6 and 7 of the shared ctr array with the panels and the form itself.
    ''' BackImage reads exactly those slots, so this must run before it.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Inward Register"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(6) = pnlSave
        ctr(7) = pnlButton

    End Sub
    ''' <summary>
    ''' Gives each of the five filled ctr slots the same background by loading the image file once
    ''' per slot. Image.FromFile throws if the file is missing or is not an image, and the function
    ''' returns Nothing.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(6).BackgroundImage = Image.FromFile(imgpath)
        ctr(7).BackgroundImage = Image.FromFile(imgpath)
    End Function
    ''' <summary>
    ''' Because KeyPreview is set, frmInward_KeyDown sees every key before the focused control does.
    ''' The order matters: CtrImg must fill ctr before BackImage reads it, and the grid and supplier
    ''' list are ready before the dates are reset and focus goes to the reference box.
    ''' </summary>
    Private Sub frmInward_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath + "FormBg.Jpg", ctr)
        LoadGridProperty()
        ' A supplier must later be confirmed with Enter in cmbSupplier so that txtSupplierCode is
        ' filled for FillBatch and SaveRecord.
        LoadSupplier(LSupplier)
        dtpDate.Value = Now.Date
        dtpDeliveryDate.Value = Now.Date
        dtpRecvDate.Value = Now.Date
        pnlSave.Visible = False
        ' Total and payable are written only by code (Display, Less, txtTax_TextChanged,
        ' FillForm), so the user cannot type into them.
        txtTotalAmt.ReadOnly = True
        txtTotalAmt.BackColor = Color.FloralWhite
        txtPayable.ReadOnly = True
        txtPayable.BackColor = Color.FloralWhite
        txtRefNo.Focus()

    End Sub
    ''' <summary>
    ''' Gives the grid eleven columns and two rows. Column 0 is the row header, columns 1 to 9 are
    ''' labelled and column 10 has no title; row 0 holds the headers and row 1 is one empty line
    ''' item. Column 3 becomes a combo box whose list FillBatch fills.
    ''' </summary>
    Private Sub LoadGridProperty()
        With dtInward
            .Rows = 2
            .Cols = 11
            .Column(3).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Product Name"
            .Cell(0, 3).Text = "Batch No."
            .Cell(0, 4).Text = "Quantity"
            .Cell(0, 5).Text = "Rate/Unit"
            .Cell(0, 6).Text = "Tax%"
            .Cell(0, 7).Text = "Amount"
            .Cell(0, 8).Text = "Tax Amount"
            .Cell(0, 9).Text = "Total Amount"
            .Column(3).Locked = False ' Setting Batch No. 

        End With
    End Sub

    ''' <summary>
    ''' Loads the query result into a DataTable whose first eight columns are named by Displayfld,
    ''' then turns each row into a ListView item. Column headers are added only when Mode is False,
    ''' so later refreshes pass True to avoid duplicate headers. Field 2 must hold a date, shown as
    ''' dd-MMM-yyyy, and field 7 a status flag. A failing query shows its message, and the list is
    ''' still rebuilt from whatever rows were read.
    ''' </summary>
    Function FillList(ByRef Lvw As ListView, ByVal Pquery As String, ByVal cnn As SqlClient.SqlConnection, ByRef Displayfld As Object, ByVal Mode As Boolean)
        Dim i As Integer
        Dim Lst As New ListViewItem

        Dim DT As New DataTable
        Dim Da As New SqlClient.SqlDataAdapter(Pquery, cnn)
        Try
            ' Predefining the columns fixes their order; Fill matches result columns to them by
            ' name and appends any other result columns after them.
            DT.Columns.Add(Displayfld(0))
            DT.Columns.Add(Displayfld(1))
            DT.Columns.Add(Displayfld(2))
            DT.Columns.Add(Displayfld(3))
            DT.Columns.Add(Displayfld(4))
            DT.Columns.Add(Displayfld(5))
            DT.Columns.Add(Displayfld(6))
            DT.Columns.Add(Displayfld(7))

            Da.Fill(DT)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Mode = False Then
            Lvw.Columns.Add(Displayfld(0).ToString, 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString, 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString, 80, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(6).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(7).ToString, 90, HorizontalAlignment.Left)
        End If
        ' Clears lvwBispl whatever list was passed in as Lvw, so items are replaced rather than
        ' appended.
        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()

        End If

        If (DT.Rows.Count > 0) Then
            For i = 0 To DT.Rows.Count - 1
                Lst = New ListViewItem(CStr(DT.Rows(i).Item(Displayfld(0))))
                Lst.SubItems.Add(DT.Rows(i).Item(Displayfld(1)))
                Lst.SubItems.Add(Format(CDate(DT.Rows(i).Item(Displayfld(2))), "dd-MMM-yyyy"))
                Lst.SubItems.Add(DT.Rows(i).Item(Displayfld(3)))
                Lst.SubItems.Add(DT.Rows(i).Item(Displayfld(4)))
                Lst.SubItems.Add(DT.Rows(i).Item(Displayfld(5)))
                Lst.SubItems.Add(DT.Rows(i).Item(Displayfld(6)))
                ' "N" shows as Deleted in red and "Y" as Created in black; any other flag adds no
                ' status sub-item and keeps the default color.
                If DT.Rows(i).Item(Displayfld(7)) = "N" Then
                    Lst.SubItems.Add("Deleted")
                    Lst.ForeColor = Color.Red
                ElseIf DT.Rows(i).Item(Displayfld(7)) = "Y" Then
                    Lst.SubItems.Add("Created")
                    Lst.ForeColor = Color.Black
                End If
                Lvw.Items.Add(Lst)
            Next
            ' Preselecting the first item lets Enter in lvwBispl_KeyPress open a record at once.
            If Lvw.Items.Count > 0 Then
                Lvw.Items(0).Selected = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Loads one saved receipt for viewing. The InwardNo comes from the second column of the
    ''' selected list item, not from Value or fldName. One joined query returns a row per detail
    ''' line, each repeating the header fields; the header is read from the first row and every row
    ''' becomes a grid line. Afterwards editing is disabled and only Delete is offered. When no
    ''' active receipt joins to a GroupId 5 ledger entry, the message below is shown instead.
    ''' </summary>
    Private Sub FillForm(ByRef Cnn As SqlClient.SqlConnection, ByVal Value As String, ByVal fldName As String)
        ModeModify = True
        cmbSupplier.Enabled = False
        Dim i As Integer
        Dim ds As New DataTable
        Dim Pquery As String

        Pquery = "Select a.PartyName,b.InwardNo ," _
                + "cast(b.OrderDate as Varchar) as 'OrderDate',cast(b.DeliveryDate as Varchar) as " _
                + "'DeliveryDate',cast(b.RecvDate as Varchar) as 'RecvDate',b.RefNo,b.TotalAmt,b.TotalTaxAmt " _
                + ",b.TotalDiscount,b.NetPayable,b.Remarks,b.ActiveStatus,c.ProdCode,c.ProdName,c.BatchNo" _
                + ",c.Qty,c.Rate,c.Tax,c.TaxAmt,C.DiscountAmt from M_LedgerMaster as a,M_InwardMain as b" _
                + ",M_InwardDetail as c where a.PartyCode=b.SupplierCode " _
                + "and a.GroupId=5 and b.InwardNo=c.InwardNo and b.InwardNo=@InwardNo and b.ActiveStatus='Y'"
        Dim Da As New SqlClient.SqlDataAdapter(Pquery, Cnn)
        ' Reads SelectedItems(0), so the caller must make sure an item is selected, as
        ' lvwBispl_KeyPress does.
        Da.SelectCommand.Parameters.AddWithValue("@InwardNo", lvwBispl.SelectedItems(0).SubItems(1).Text)
        Try
            Da.Fill(ds)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If (ds.Rows.Count > 0) = True Then

            txtInwNo.Text = ds.Rows(0)("InwardNo")
            cmbSupplier.Text = ds.Rows(0)("PartyName")
            txtRefNo.Text = ds.Rows(0)("RefNo")
            dtpDate.Value = ds.Rows(0)("OrderDate")
            dtpDeliveryDate.Value = ds.Rows(0)("DeliveryDate")
            dtpRecvDate.Value = ds.Rows(0)("RecvDate")
            txtRemarks.Text = ds.Rows(0)("Remarks")
            ' One header row plus one row per detail line, so three detail lines give a four-row
            ' grid with data in rows 1 to 3.
            dtInward.Rows = ds.Rows.Count + 1
            rw = dtInward.Rows
            rw = ds.Rows.Count + 1
            dtInward.FixedRows = 1
            ' The bound is one past the last line, but the Exit For below stops at rw =
            ' ds.Rows.Count. With three lines, rw runs 1, 2, 3 and reads ds rows 0, 1, 2.
            For rw = 1 To ds.Rows.Count + 1
                dtInward.Cell(rw, 1).Text = ds.Rows(rw - 1)("ProdCode")
                dtInward.Cell(rw, 2).Text = ds.Rows(rw - 1)("ProdName")
                dtInward.Cell(rw, 3).Text = ds.Rows(rw - 1)("BatchNo")
                dtInward.Cell(rw, 4).Text = ds.Rows(rw - 1)("Qty")
                dtInward.Cell(rw, 5).Text = ds.Rows(rw - 1)("Rate")
                dtInward.Cell(rw, 6).Text = ds.Rows(rw - 1)("Tax")
                ' The amount is recomputed from the stored quantity and rate through Visual
                ' Basic's implicit string-to-number conversion, e.g. 5 × 100 = 500. The tax amount
                ' on the next line is taken as stored, not recalculated.
                dtInward.Cell(rw, 7).Text = dtInward.Cell(rw, 4).Text * dtInward.Cell(rw, 5).Text
                dtInward.Cell(rw, 8).Text = ds.Rows(rw - 1)("TaxAmt")
                dtInward.Cell(rw, 9).Text = dtInward.Cell(rw, 7).DoubleValue + dtInward.Cell(rw, 8).DoubleValue
                If rw = ds.Rows.Count Then Exit For
            Next
            ' The header totals come from the stored main row, not from the grid lines just
            ' loaded.
            txtTotalAmt.Text = ds.Rows(0)("TotalAmt")
            txtTax.Text = ds.Rows(0)("TotalTaxAmt")
            txtDiscount.Text = ds.Rows(0)("TotalDiscount")
            txtPayable.Text = ds.Rows(0)("Netpayable")
            txtRefNo.Enabled = False
            txtRemarks.Enabled = False
            txtTax.Enabled = False
            txtDiscount.Enabled = False
            dtInward.Enabled = False
            lvwBispl.Enabled = False
            pnlControls.Visible = True
            txtRefNo.Focus()
            cmdSave.Enabled = False
            cmdDelete.Enabled = True
            lblHeader.BackColor = Color.Salmon
            lblHeader.ForeColor = Color.White

        Else
            MsgBox("PO Already Deleted")
        End If

    End Sub

    ''' <summary>
    ''' Loads the batch combo for one product. It lists the batches recorded for that product, the
    ''' supplier in txtSupplierCode and Company 'R', ordered by manufacture date so the
    ''' earliest-made batch is preselected. When there are none it returns False, shows a message
    ''' and puts focus back on the product code cell.
    ''' </summary>
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim ds As New DataSet
        Dim rtn As Boolean
        dtInward.ComboBox(3).Locked = False
        Dim Pquery As String
        ' SqlText doubles any single quote so each value stays inside its quoted literal.
        Pquery = "Select BatchNo from M_BatchMaster where ProdId='" + SqlText(ProductCode) + "' and SupplierCode='" + SqlText(txtSupplierCode.Text) + "' and Company='R' Order By MfgDate"
        ' The rows land in the table named M_BatchMaster inside ds, which the next line reads by
        ' that name.
        MyWs.RetrData(ds, "M_BatchMaster", Pquery, DsnName, UserName, Passw)
        If ds.Tables("M_BatchMaster").Rows.Count > 0 Then
            rtn = True

            dtInward.ComboBox(3).AutoComplete = False
            ' Display and value are both BatchNo, so the cell text becomes the chosen batch
            ' number.
            dtInward.ComboBox(3).DataSource = ds.Tables("M_BatchMaster")
            dtInward.ComboBox(3).DisplayMember = "BatchNo"
            dtInward.ComboBox(3).ValueMember = "BatchNo"
            dtInward.ComboBox(3).SelectedIndex = 0
        Else
            rtn = False
            MsgBox("Product Not Available")
            dtInward.Focus()
            dtInward.Cell(rw, 1).SetFocus()
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Form-wide key handling. While the entry panel is open, Enter is left to the focused control,
    ''' and Escape asks before closing the panel and re-enabling the list. While the panel is
    ''' closed, Escape asks before closing the form and any other key moves focus to the list. The
    ''' shortcuts below then apply: Ctrl+S only moves focus to the Save button, Ctrl+B closes the
    ''' form, F1 and F2 jump to tax and discount, and Ctrl+D soft-deletes the shown receipt.
    ''' </summary>
    Private Sub frmInward_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim Rs As String
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
                    path()
                    lblHeader.BackColor = Color.White
                    lblHeader.ForeColor = Color.Black
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            Else
                lvwBispl.Focus()
            End If
        End If
        ' ModifierKeys must equal Control exactly, so Ctrl+Shift+S or Ctrl+Alt+S does not match.
        If e.KeyCode = Keys.S And Control.ModifierKeys = Keys.Control And cmdSave.Enabled = True Then
            cmdSave.Focus()
        End If
        If e.KeyCode = Keys.B And Control.ModifierKeys = Keys.Control Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F1 Then
            txtTax.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            txtDiscount.Focus()
        End If
        ' Works only after FillForm has enabled cmdDelete; UpdateValue marks the receipt inactive
        ' rather than removing its rows.
        If e.KeyCode = Keys.D And Control.ModifierKeys = Keys.Control And cmdDelete.Enabled = True Then
            Rs = MsgBox("Are You Sure to Delete This PO", MsgBoxStyle.YesNo)
            If Rs = vbYes Then
                UpdateValue(txtInwNo.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after frmInward_KeyDown because of KeyPreview. Ctrl+N starts a new receipt: Clear
    ''' resets the fields and grid, then the entry panel opens with its inputs enabled and the list
    ''' locked.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            ModeModify = False
            Clear()
            pnlControls.Visible = True
            lvwBispl.Enabled = False
            dtInward.Enabled = True
            txtRefNo.Enabled = True
            txtRemarks.Enabled = True
            txtTax.Enabled = True
            txtDiscount.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps rw and cl in step when the grid gains focus. Focus that lands on the header corner
    ''' (0,0) is moved to the first product code cell.
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col
        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Every cell move updates the shared rw and cl that the key and calculation methods read.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    ''' <summary>
    ''' Fills the name and rate for the product in column 1 of row rw. LoadTax must succeed first,
    ''' because the rate uses the ProdTax it sets. Product rows come from the in-memory GroupDs
    ''' table; if several match, the last one's name and DP win. Returns True only when at least one
    ''' product row matched; with no match the rate is computed from zero.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim ProfunctionGetProdName As Boolean
        Dim tax As Double
        If LoadTax() = True Then

            Dim ds As New DataTable
            Dim Dv As New DataSet
            Dim DtFil As New DataTable
            ' This local rw hides the field, so inside this method the grid row must be read as
            ' Me.rw.
            Dim rw As DataRow
            Dim RwFil() As DataRow
            Dim i As Integer
            Dim Times As Integer
            ProfunctionGetProdName = False
            RwFil = GroupDs.Tables("M_ProductMaster").Select("ProdId='" + dtInward.Cell(Me.rw, 1).Text + "' and Company='R' ")
            For i = 0 To RwFil.Length - 1
                rw = RwFil(i)
                DtFil.ImportRow(rw)

                ProfunctionGetProdName = True
                dtInward.Cell(Me.rw, 2).Text = rw("ProductName")
                tax = rw("DP")
            Next
            ' DP is treated as tax-inclusive, and the tax is taken out. DP 112 with ProdTax 12
            ' gives 112 / 112 × 100 = 100.00 as the rate.
            tax = (tax / (100 + ProdTax) * 100)
            dtInward.Cell(Me.rw, 5).Text = Format(tax, ".00")
            ' Name, batch and rate are locked once filled, so the quantity is what the user types
            ' next.
            dtInward.Cell(Me.rw, 2).Locked = True
            dtInward.Cell(Me.rw, 3).Locked = True
            dtInward.Cell(Me.rw, 5).Locked = True
        End If
        Return ProfunctionGetProdName
    End Function
    ''' <summary>
    ''' Looks up the VAT rate in the in-memory M_TaxMaster table for the product in column 1 of row
    ''' rw and the state in SoldStateCode. Each match writes the rate into the shared ProdTax and
    ''' into column 6; with several matches the last one wins. Returns True when at least one row
    ''' matched and False when none did; if the lookup throws, a message is shown.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim Ds As New DataSet
        Dim Dv As New DataSet
        Dim Pquery As String
        Dim Dt As New DataTable
        Dim DtRt As New DataTable
        Dim index As Integer = -1
        Dim i As Integer
        Dim Cnt As Integer
        Dim Row As DataRow
        Try
            Dt = GroupDs.Tables("M_TaxMaster").Clone
            For Each Row In GroupDs.Tables("M_TaxMaster").Select("ProdCode='" & dtInward.Cell(Me.rw, 1).Text & "' and StateCode='" & SoldStateCode & "'")
                index = 0
                ProdTax = Row("VatTax")
                dtInward.Cell(Me.rw, 6).Text = ProdTax
                LoadTax = True
            Next
        Catch ex As Exception
            MsgBox("VAT Tax Not Available", MsgBoxStyle.Information, "Billing")

        End Try
        Ds.Reset()
    End Function
    ''' <summary>
    ''' Drives line entry by column. Enter in column 1 loads the batches and, on success, moves to
    ''' column 2. Enter in column 3 with a batch chosen runs CheckDuplicate and, if the pair is new,
    ''' GetProductName. Enter in column 4 with a quantity runs Calculate and Display, adds a row and
    ''' moves to it.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        Dim fnd As Boolean
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                Dim fillbtch As Boolean
                fillbtch = FillBatch(dtInward.Cell(rw, 1).Text)
                If fillbtch = True Then
                    dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                Else
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                End If
                ' Ends the handler here, so this Enter finishes with the batch step and the column
                ' checks below do not run for it.
                Exit Sub
            End If
        End If
        If cl = 3 Then
            If e.KeyCode = Keys.Enter Then
                ' An empty batch sends focus back to column 2 instead of going on to the product
                ' lookup.
                If dtInward.Cell(rw, 3).Text = "" Then
                    MsgBox("Please Select Batch No.")
                    dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                Else
                    ' CheckDuplicate has already cleared a repeated product-and-batch pair, so no
                    ' lookup runs for it.
                    If CheckDuplicate() = False Then
                        GetProductName()
                        dtInward.Focus()
                        dtInward.Cell(rw, 3).SetFocus()
                    End If
                End If
            End If
        End If
        If cl = 4 Then
            If e.KeyCode = Keys.Enter Then
                ' Only an empty quantity is rejected here; zero goes on to Calculate.
                If dtInward.Cell(rw, 4).Text = "" Then
                    MsgBox("Quantity Should be greater then Zero", MsgBoxStyle.Exclamation)
                    dtInward.Focus()
                    dtInward.Cell(rw, 3).SetFocus()
                Else
                    Calculate()
                    Display()
                    ' Each accepted quantity adds one empty row. Entering on row 1 of a two-row
                    ' grid gives three rows, with focus at row 2, column 0.
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Cell(rw + 1, 0).SetFocus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prices row rw. Amount = quantity × rate, tax amount = amount × tax% / 100 to two places, and
    ''' total = amount + tax amount. Quantity 5, rate 100.00 and tax 12 give 500, 60.00 and 560.
    ''' Returns True when a quantity was present, in which case the amount and tax-percent cells are
    ''' locked.
    ''' </summary>
    Private Function Calculate() As Boolean

        Dim res As Double
        Dim receiveMetarial As Boolean
        Dim i As Integer
        ' A blank rate counts as zero so the product below can be computed.
        If dtInward.Cell(rw, 5).Text = "" Then
            dtInward.Cell(rw, 5).Text = 0
        End If

        If dtInward.Cell(rw, 4).Text <> "" Then
            receiveMetarial = True

            ' Quantity is read through IntegerValue, and rate through DoubleValue.
            res = dtInward.Cell(rw, 4).IntegerValue * dtInward.Cell(rw, 5).DoubleValue
            dtInward.Cell(rw, 7).Text = res
            dtInward.Cell(rw, 8).Text = Format((res * dtInward.Cell(rw, 6).DoubleValue / 100), ".00")
            dtInward.Cell(rw, 9).Text = dtInward.Cell(rw, 7).DoubleValue + dtInward.Cell(rw, 8).DoubleValue

            dtInward.Cell(rw, 7).Locked = True
            dtInward.Cell(rw, 6).Locked = True
        End If
        Return receiveMetarial
    End Function
    Private Sub Addition()
    End Sub
    ''' <summary>
    ''' Adds up every data row from 1 to Rows-1: column 7 into Tot and column 8 into TaxAmt. It
    ''' writes both out, stores a round-off in the discount box and sets payable to the total
    ''' rounded to whole units. Setting txtTax and txtDiscount fires their TextChanged handlers,
    ''' which rewrite txtPayable; the last line runs after them, so the rounded value is what
    ''' remains.
    ''' </summary>
    Private Sub Display()
        Tot = 0
        Dim i As Integer
        Dim ct As Double
        Dim TaxAmt As Double
        Dim RndOff As Double
        Dim rnd As Double
        If ModeModify Then
            For i = 1 To dtInward.Rows - 1
                Tot += dtInward.Cell(i, 7).DoubleValue
                TaxAmt += dtInward.Cell(i, 8).DoubleValue
                Bv += dtInward.Cell(i, 9).DoubleValue
            Next
        Else
            For i = 1 To dtInward.Rows - 1
                Tot += dtInward.Cell(i, 7).DoubleValue
                TaxAmt += dtInward.Cell(i, 8).DoubleValue
                Bv += dtInward.Cell(i, 9).DoubleValue
            Next

        End If
        txtTotalAmt.Text = Tot
        txtTax.Text = TaxAmt
        txtDiscount.Text = 0
        ct = Tot + TaxAmt
        RndOff = Math.Floor(ct)
        ' Round-off is the rounded value minus the exact total. For 560.03 the fraction is under
        ' 0.05, giving 560 − 560.03 = −0.03. For 560.37 CInt gives 560 and the difference is
        ' −0.37; for 560.72 CInt gives 561 and it is 0.28.
        If (ct - RndOff) < 0.05 Then
            txtDiscount.Text = Math.Round(RndOff - ct, 2)
        Else
            txtDiscount.Text = Format(CInt(ct) - ct, "#####.00")
        End If
        ' Agrees with the round-off above: 560.37 gives 560 and 560.72 gives 561. Math.Round and
        ' CInt both round halves to even, so 560.5 gives 560 in both.
        txtPayable.Text = Math.Round(Tot + TaxAmt, 0)

    End Sub
    ''' <summary>
    ''' Resets the passed array to a single empty slot, then binds cmbSupplier to active ledger
    ''' entries of GroupId 5 whose RequestTo is modObj.SoldCode. The combo shows PartyName and
    ''' carries PartyCode as the value that cmbSupplier_KeyDown copies into txtSupplierCode.
    ''' </summary>
    Private Sub LoadSupplier(ByRef StateCd() As String)
        Dim Query As String
        Dim Da As New SqlClient.SqlDataAdapter
        Dim Dt As New DataTable
        Dim Lng() As String
        Dim i As Integer
        Dim ds As New DataSet

        ReDim StateCd(0)
        Query = "Select * from M_LedgerMaster where ActiveStatus='Y' and GroupId=5 and RequestTo='" + modObj.SoldCode + "'"
        MyWs.RetrData(ds, "M_LedgerMaster", Query, DsnName, UserName, Passw)
        cmbSupplier.DataSource = ds.Tables("M_LedgerMaster")
        cmbSupplier.DisplayMember = "PartyName"
        cmbSupplier.ValueMember = "PartyCode"


    End Sub
    ''' <summary>
    ''' Payable = total + tax − discount, with a blank discount counted as zero, so 500 + 60 − 10
    ''' gives 550. Runs on every discount change, including the ones Display and Clear make.
    ''' </summary>
    Private Sub Less()
        Dim discount As Double
        If txtDiscount.Text = "" Then
            discount = 0
        Else
            discount = txtDiscount.Text
        End If
        Dim Db As Double
        Db = CDbl(txtTotalAmt.Text) + CDbl(txtTax.Text) - discount
        txtPayable.Text = Db
    End Sub
    Private Sub txtDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter with a supplier selected copies its PartyCode into txtSupplierCode, which FillBatch
    ''' and SaveRecord read; with nothing selected, focus stays on the combo.
    ''' </summary>
    Private Sub cmbSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSupplier.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbSupplier.SelectedIndex < 0 Then
                cmbSupplier.Focus()
            Else
                txtSupplierCode.Text = cmbSupplier.SelectedValue
                dtpDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through order date, delivery date, received date and remarks in turn; the next
    ''' two handlers continue this chain.
    ''' </summary>
    Private Sub dtpDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpDeliveryDate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves the receipt on screen. It takes a fresh number from GenerateInwardNo and moves it up
    ''' by one if that GrNo is already used. It then deletes any rows stored under the resulting
    ''' InwNo and writes one detail row and two stock rows per grid line, followed by the main row.
    ''' If any statement throws, the Catch deletes everything under that InwNo again. The entry
    ''' panel closes after the Try block, after a failure as well.
    ''' </summary>
    Private Sub SaveRecord()
        Dim Sq As String
        Dim sqlcmd As New SqlClient.SqlCommand
        Dim STo As New SqlClient.SqlCommand
        Dim cmd As SqlClient.SqlCommand
        Dim Ds As New DataSet
        Dim SFrm As SqlClient.SqlCommand
        Dim STax As SqlClient.SqlCommand

        Dim Dta As SqlClient.SqlDataAdapter
        Dim row As DataRow
        Dim RowSel() As DataRow
        Dim ctr As Integer
        Dim i As Integer
        Dim fcode As String
        Dim ProdCode As String
        Dim Cmdbuilder As SqlClient.SqlCommandBuilder
        Dim SplitStr() As String
        Dim stforder As Double
        Dim TblTax As DataTable
        Dim TaxValue As Double

        Dim SOrderAmt As Double
        Dim sOrderDiscount As Double
        Dim NetPayable As Double
        Dim sRndOff As Double
        Dim BillFrm As String
        Dim SUqTaxCd As Integer
        Dim sChkTax As String
        Dim iTxCod As Integer
        Dim SCurStk As String
        Dim VendCurStk As String
        Dim strSQL As String
        Dim dbl As Double
        Dim str As String
        Dim strf As String
        Dim Purchase As String
        Dim str1 As String
        Dim iTotRec As Integer
        Dim q As String
        Dim LastValue As Integer = 1
        Dim strValue As String
        Dim StyValues() As String
        GenerateInwardNo()
        If ValidateData() = False Then
            Exit Sub
        End If
        ' Checks whether the GrNo from GenerateInwardNo is already taken for this outlet; if so it
        ' moves up by one, e.g. 10005 becomes 10006. Only one step is taken.
        q = "Select GrNo from M_InwardMain where GrNo=" & SBillNo & " and InwardBy='" & SqlText(modObj.SoldCode) & "'"
        MyWs.RetrData(Ds, "M_InwardMain", q, DsnName, UserName, Passw)
        If Ds.Tables("M_InwardMain").Rows.Count > 0 Then
            SBillNo = SBillNo + 1
            InwNo = Me.Pfx + "/" + modObj.SoldCode + "/" + CStr(SBillNo)
        Else
            SBillNo = SBillNo
            InwNo = Me.Pfx + "/" + modObj.SoldCode + "/" + CStr(SBillNo)
        End If
        ' A blank product code on the current row means the grid ends with an empty line, so one
        ' fewer row is counted. With three grid rows (header, one item, one blank) and focus on
        ' the blank row, iTotRec is 3 and only row 1 is saved. With two rows and focus on the
        ' filled row 1, iTotRec is also 3 and row 1 is saved.
        If dtInward.Cell(rw, 1).Text = "" Then
            iTotRec = dtInward.Rows

        Else
            iTotRec = dtInward.Rows + 1

        End If


        ' Clearing rows stored under the same number first means a repeated save replaces the
        ' receipt instead of adding duplicate lines.
        q = "Delete from M_InwardDetail where InwardNo='" & SqlText(InwNo) & "'"
        MyWs.FireQuery(q, DsnName, UserName, Passw)
        q = "Delete from Im_CurrentStock where RefNo='" & SqlText(InwNo) & "'"
        MyWs.FireQuery(q, DsnName, UserName, Passw)
        q = "Delete from M_InwardMain where InwardNo='" & SqlText(InwNo) & "'"
        MyWs.FireQuery(q, DsnName, UserName, Passw)


        Try
            ' The loop counter is the shared rw field, so after the loop rw holds iTotRec − 1.
            For rw = 1 To iTotRec - 2
                ' Values are built into the SQL text: SqlText quotes strings and SqlNumber formats
                ' numbers. The detail TotalAmt column receives column 7, the amount before tax.
                q = "Insert Into M_InwardDetail(InwardNo,GrNo,InwardBy,ProdCode,ProdName,BatchNo,Qty,Rate,Tax,TaxAmt" _
                + ",TotalAmt,RecTimeStamp) Values("
                q = q + "'" + SqlText(Me.InwNo) + "', "
                q = q + "'" + CStr(SBillNo) + "',"
                q = q + "'" + SqlText(modObj.SoldCode) + "',"

                q = q + "'" + SqlText(UCase(Trim(dtInward.Cell(rw, 1).Text))) + "',"
                q = q + "'" + SqlText(UCase(dtInward.Cell(rw, 2).Text)) + "',"
                q = q + "'" + SqlText(UCase(dtInward.Cell(rw, 3).Text)) + "',"
                ' SqlNumber throws on a blank or non-numeric cell, which sends control to the
                ' Catch and its clean-up.
                q = q + SqlNumber(dtInward.Cell(rw, 4).Text) + ","
                q = q + SqlNumber(dtInward.Cell(rw, 5).Text) + ","
                q = q + SqlNumber(dtInward.Cell(rw, 6).Text) + ","
                q = q + dtInward.Cell(rw, 8).DoubleValue.ToString(System.Globalization.CultureInfo.InvariantCulture) + ","
                q = q + SqlNumber(dtInward.Cell(rw, 7).Text) + ","
                ' The time stamp is today's date as dd-MMM-yy text, without a time.
                q = q + " '" + Format(Now(), "dd-MMM-yy") + "' )"

                ' Stock movement into this outlet: type I, with the supplier in SupplierCode, this
                ' outlet's SoldCode in FCode and the quantity as entered.
                strSQL = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,ActiveStatus) Values("
                strSQL = strSQL + "'" + SqlText(txtSupplierCode.Text) + "', "
                strSQL = strSQL + "'" + SqlText(InwNo) + "',"
                strSQL = strSQL + "'" + Format(dtpRecvDate.Value, "dd-MMM-yy") + "',"
                strSQL = strSQL + "'" + SqlText(modObj.SoldCode) + "',"
                strSQL = strSQL + "'" + SqlText(UCase(Trim(dtInward.Cell(rw, 1).Text))) + "',"
                strSQL = strSQL + "'" + SqlText(UCase(dtInward.Cell(rw, 3).Text)) + "',"
                strSQL = strSQL + "'" + SqlText(dtInward.Cell(rw, 4).Text) + "',"
                strSQL = strSQL + " '" + UCase("I") + "',"
                strSQL = strSQL + "'Y')"

                ' Mirror movement out of the supplier: type O, with the two codes swapped and the
                ' quantity negated, so 5 becomes −5.
                str = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe" _
                + ",ActiveStatus) Values("
                str = str + "'" + SqlText(modObj.SoldCode) + "', "
                str = str + "'" + SqlText(InwNo) + "',"
                str = str + "'" + Format(dtpRecvDate.Value, "dd-MMM-yy") + "',"
                str = str + "'" + SqlText(txtSupplierCode.Text) + "',"
                str = str + "'" + SqlText(UCase(Trim(dtInward.Cell(rw, 1).Text))) + "',"
                str = str + "'" + SqlText(UCase(dtInward.Cell(rw, 3).Text)) + "',"
                str = str + " '" + CStr(-CDbl(dtInward.Cell(rw, 4).Text)) + "',"
                str = str + " '" + UCase("O") + "',"
                str = str + "'Y')"

                ' Each statement runs separately through FireQuery; a failure part way through is
                ' cleaned up by the deletes in the Catch.
                MyWs.FireQuery(q, DsnName, UserName, Passw)
                MyWs.FireQuery(strSQL, DsnName, UserName, Passw)
                MyWs.FireQuery(str, DsnName, UserName, Passw)

            Next

            ' Header row for the receipt. The round-off held in txtDiscount goes into RndOff; the
            ' other amounts are sent as quoted text.
            strf = "Insert Into M_InwardMain(InwardNo,GrNo,InwardBy,SupplierCode,SupplierName,OrderDate,DeliveryDate,RecvDate,RefNo,TotalTaxAmt,TotalAmt,RndOff,NetPayable,Remarks) Values("
            strf = strf + "'" + SqlText(Me.InwNo) + "', "
            strf = strf + "'" + CStr(SBillNo) + "', "
            strf = strf + "'" + SqlText(modObj.SoldCode) + "',"
            strf = strf + "'" + SqlText(Trim(txtSupplierCode.Text)) + "',"
            strf = strf + "'" + SqlText(UCase(cmbSupplier.Text)) + "',"
            strf = strf + "'" + Format(dtpDate.Value, "dd-MMM-yyyy") + "',"
            strf = strf + "'" + Format(dtpDeliveryDate.Value, "dd-MMM-yyyy") + "',"
            strf = strf + "'" + Format(dtpRecvDate.Value, "dd-MMM-yyyy") + "',"
            strf = strf + "'" + SqlText(txtRefNo.Text) + "',"
            strf = strf + "'" + SqlText(txtTax.Text) + "',"
            strf = strf + "'" + SqlText(txtTotalAmt.Text) + "',"
            strf = strf + SqlNumber(txtDiscount.Text) + ","
            strf = strf + "'" + SqlText(txtPayable.Text) + "',"
            strf = strf + "'" + SqlText(txtRemarks.Text) + "')"
            MyWs.FireQuery(strf, DsnName, UserName, Passw)
            MsgBox("Record Saved And Material Receipt No. is: " & InwNo & "")
        Catch ex As Exception
            ' Removes whatever was already written under this InwNo, from the main, detail and
            ' stock tables in that order. A failure during this clean-up only shows its own
            ' message.
            MsgBox(ex.Message)
            Dim sqlcmd1 As New SqlClient.SqlCommand
            Try
                q = "Delete from M_InwardMain where InwardNo='" & SqlText(InwNo) & "'"
                MyWs.FireQuery(q, DsnName, UserName, Passw)
                q = "Delete from M_InwardDetail where InwardNo='" & SqlText(InwNo) & "'"
                MyWs.FireQuery(q, DsnName, UserName, Passw)
                q = "Delete from Im_CurrentStock where RefNo='" & SqlText(InwNo) & "'"
                MyWs.FireQuery(q, DsnName, UserName, Passw)
            Catch ex1 As Exception
                MsgBox(ex1.Message)
            End Try
        End Try
        pnlControls.Visible = False
        lvwBispl.Enabled = True


    End Sub
    Private Sub NoUseCode()
    End Sub
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. AB'C
    ''' becomes AB''C; Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Parses with the current culture through CDbl and prints with the invariant culture, so the
    ''' SQL uses a dot as the decimal separator whatever the culture. Blank or non-numeric text
    ''' throws InvalidCastException.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Return CDbl(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Builds a receipt number from a fixed prefix and the LastValue of the M_Initials row with
    ''' RefType 0 and Prefix 'Inward', stores it in InwNo, shows it and returns it. Row 0 is read
    ''' even after a failed query, so that row must exist.
    ''' </summary>
    Private Function GenerateLastValue() As String
        Dim strf As String
        Dim LastValue As Integer
        Dim LastStrValue As String
        Dim q, q1, str, str1 As String
        Dim Da As SqlClient.SqlDataAdapter
        Dim dt As New DataTable


        str = "Select * from M_Initials where RefType=0 and Prefix='Inward'"
        Da = New SqlClient.SqlDataAdapter(str, cnn)

        Try
            Da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        strf = "ZALVOLOR/INW/"
        LastStrValue = dt.Rows(0)("LastValue")

        InwNo = strf + LastStrValue
        GenerateLastValue = InwNo
        MsgBox(InwNo)

    End Function
    Private Sub txtTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTax.KeyDown
        Dim f As Double
        If e.KeyCode = Keys.Enter Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Runs the same save as cmdSave.
    ''' </summary>
    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        SaveRecord()

    End Sub


    Private Sub dtpDeliveryDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDeliveryDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpRecvDate.Focus()
        End If
    End Sub

    Private Sub dtpRecvDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpRecvDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Payable = total + tax, with a blank tax counted as zero. The total text is converted
    ''' implicitly, so txtTotalAmt must hold a number whenever the tax text changes. The discount is
    ''' not part of this sum; Less accounts for it when the discount changes.
    ''' </summary>
    Private Sub txtTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTax.TextChanged
        Dim TaxAmt As Double
        If txtTax.Text = "" Then
            TaxAmt = 0
        Else
            TaxAmt = txtTax.Text
        End If
        Dim Db As Double
        Db = txtTotalAmt.Text + TaxAmt
        txtPayable.Text = Db
    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged
        Less()
    End Sub
    Private Function ValidateData() As Boolean
        Dim i As Integer
        Dim Inw As String

        Return True

    End Function

    ''' <summary>
    ''' Enter on a selected receipt opens it through FillForm; the count check guarantees the
    ''' SelectedItems(0) that FillForm reads.
    ''' </summary>
    Private Sub lvwBispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvwBispl.KeyPress
        If e.KeyChar = ChrW(Keys.Return) And lvwBispl.SelectedItems.Count > 0 Then
            lblHeader.BackColor = Color.Salmon
            lblHeader.ForeColor = Color.White
            FillForm(cnn, lvwBispl.SelectedItems(0).Text, "PartyCode")
        End If
    End Sub
    Private Function ChkRecord() As Boolean
        Dim i As Integer
        Dim itmCnt As Integer
        Dim rwToCheck As String

        For i = 0 To dtInward.Rows - 1
            If rw > 1 Then
                For itmCnt = 0 To dtInward.Rows - 1
                    rwToCheck = dtInward.Cell(rw, 1).Text
                    If dtInward.Cell(rw - 1, 1).Text = rwToCheck Then
                    End If
                Next
            End If
        Next
    End Function
    Private Sub dtInward_LeaveCell(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles dtInward.LeaveCell
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveRecord()
    End Sub
    ''' <summary>
    ''' Soft delete. The main row gets ActiveStatus 'N' and Remarks 'Deleted', its stock movements
    ''' get ActiveStatus 'N', and the detail rows are left as they are. FillForm loads only
    ''' ActiveStatus 'Y', so the receipt can no longer be opened, and FillList shows it as Deleted.
    ''' The commands use the shared cnn, which must already be open for ExecuteNonQuery.
    ''' </summary>
    Private Function UpdateValue(ByVal InwardNo As String)
        Dim sqlcmd As SqlClient.SqlCommand
        Dim sqlcmd1 As SqlClient.SqlCommand
        Dim q As String
        Dim q1 As String
        Dim Ret = "SOBM WR"

        q = "Update M_InwardMain Set ActiveStatus='N',Remarks='Deleted' where InwardNo=@InwardNo"
        q1 = "Update Im_CurrentStock Set ActiveStatus='N' where RefNo=@InwardNo"
        sqlcmd = New SqlClient.SqlCommand(q, cnn)
        sqlcmd1 = New SqlClient.SqlCommand(q1, cnn)
        sqlcmd.Parameters.AddWithValue("@InwardNo", InwardNo)
        sqlcmd1.Parameters.AddWithValue("@InwardNo", InwardNo)
        sqlcmd.ExecuteNonQuery()
        sqlcmd1.ExecuteNonQuery()
        MsgBox("Po " & InwardNo & "Deleted", , Ret)
        pnlControls.Visible = False
        lvwBispl.Enabled = True
    End Function
    ''' <summary>
    ''' The panel closes and the list is re-enabled even when the user answers No.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim Rs As String
        Rs = MsgBox("Are You Sure to Delete This PO", MsgBoxStyle.YesNo)
        If Rs = vbYes Then
            UpdateValue(txtInwNo.Text)
        End If
        pnlControls.Visible = False
        lvwBispl.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the form for a new receipt. Header fields are emptied and dates set to today. Every
    ''' data row's cells are cleared and unlocked, and the grid is cut back to header plus one row.
    ''' Totals become zero, Save is enabled and Delete disabled.
    ''' </summary>
    Private Sub Clear()
        Dim i As Integer
        cmbSupplier.Enabled = True
        txtInwNo.Text = ""
        cmbSupplier.Text = ""
        txtRefNo.Text = ""
        txtRemarks.Text = ""
        dtpDate.Value = Now.Date()
        dtpDeliveryDate.Value = Now.Date()
        dtpRecvDate.Value = Now.Date()
        For i = 1 To dtInward.Rows - 1
            dtInward.Cell(i, 1).Text = ""
            dtInward.Cell(i, 2).Text = ""
            dtInward.Cell(i, 3).Text = ""
            dtInward.Cell(i, 4).Text = ""
            dtInward.Cell(i, 5).Text = ""
            dtInward.Cell(i, 6).Text = ""
            dtInward.Cell(i, 7).Text = ""
            dtInward.Cell(i, 8).Text = ""
            dtInward.Cell(i, 9).Text = ""
            dtInward.Cell(i, 2).Locked = False
            dtInward.Cell(i, 3).Locked = False
            dtInward.Cell(i, 5).Locked = False
            dtInward.Cell(i, 6).Locked = False
            dtInward.Cell(i, 7).Locked = False

        Next
        ' Total is set before tax because txtTax_TextChanged adds txtTotalAmt as a number; setting
        ' the discount also runs Less.
        txtTotalAmt.Text = 0
        txtTax.Text = 0
        txtDiscount.Text = 0
        txtPayable.Text = 0
        ' Back to the header row and one empty line, as LoadGridProperty left it.
        dtInward.Rows = 2
        cmdDelete.Enabled = False
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Compares product code and batch without regard to case. It only checks when cl is 1, 2 or 3. On
    ''' a match it clears the first four cells of row rw and returns True.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim i As Integer
        Dim itmCnt As Integer
        Dim rwToCheck As String ' Product Code
        Dim pdtToCheck As String ' Batch No.
        Dim str() As String
        ' For any other column it returns False without checking; dtInward_KeyDown calls it with
        ' cl = 3.
        If cl = 1 Or cl = 2 Or cl = 3 Then
            rwToCheck = UCase(dtInward.Cell(rw, 1).Text)
            pdtToCheck = UCase(Trim(dtInward.Cell(rw, 3).Text))
            ' A blank product code or batch also returns False without comparing.
            If Not (rwToCheck = "") And Not (pdtToCheck = "") Then
                ' Row 1 is compared with the rows below it, starting at row 2; other rows use the
                ' second loop.
                If (rw = 1) Then
                    itmCnt = dtInward.Rows
                    For i = 1 To itmCnt - 1
                        If (UCase(dtInward.Cell(i + 1, 1).Text) = rwToCheck And UCase(dtInward.Cell(i + 1, 3).Text) = pdtToCheck) Then
                            str = {"Product '", dtInward.Cell(i + 1, 1).Text, "' With Batch No. '", dtInward.Cell(i + 1, 3).Text, "' exists already."}
                            MsgBox(String.Concat(str), MsgBoxStyle.Critical)
                            CheckDuplicate = True
                            dtInward.Cell(rw, 1).Text = ""
                            dtInward.Cell(rw, 2).Text = ""
                            dtInward.Cell(rw, 3).Text = ""
                            dtInward.Cell(rw, 4).Text = ""
                            ' Focus goes to column 0 of the cleared row so the line is entered
                            ' again from the start.
                            dtInward.Focus()
                            dtInward.Cell(rw, 0).SetFocus()

                            Exit For
                        End If
                    Next
                Else
                    itmCnt = dtInward.Rows
                    For i = 1 To itmCnt - 1
                        ' Compares rows i − 1 from 0 up to Rows − 2, skipping rw itself, so for rw
                        ' = 3 in a five-row grid it checks rows 0, 1 and 2. Both sides are
                        ' upper-cased, but only the current row's batch is trimmed.
                        If i - 1 <> rw And (UCase(dtInward.Cell(i - 1, 1).Text) = rwToCheck And UCase(dtInward.Cell(i - 1, 3).Text) = pdtToCheck) Then
                            str = {"Product '", dtInward.Cell(rw, 1).Text, "' With Batch No. '", dtInward.Cell(rw, 3).Text, "' exists already."}
                            MsgBox(String.Concat(str), MsgBoxStyle.Critical)
                            CheckDuplicate = True
                            dtInward.Cell(rw, 1).Text = ""
                            dtInward.Cell(rw, 2).Text = ""
                            dtInward.Cell(rw, 3).Text = ""
                            dtInward.Cell(rw, 4).Text = ""
                            dtInward.Focus()
                            dtInward.Cell(rw, 0).SetFocus()
                            Exit For
                        End If
                    Next
                End If

                For i = dtInward.Rows + 1 To dtInward.Rows - 1
                    If (UCase(dtInward.Cell(i, 1).Text) = rwToCheck And UCase(dtInward.Cell(i, 3).Text) = pdtToCheck) Then
                        str = {"Product '", dtInward.Cell(rw, 1).Text, "' With Batch No. '", dtInward.Cell(rw, 3).Text, "' exists already."}
                        MsgBox(String.Concat(str), MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit For
                    End If
                Next i

            End If
        End If
    End Function
    ''' <summary>
    ''' Needs at least one slash in the product code cell of row rw. The part before the first slash
    ''' becomes the batch and reference number; the part after it, up to any second slash, becomes
    ''' the tax percent and remarks. For example, AB/12 gives AB and 12.
    ''' </summary>
    Private Sub Split()
        Dim str As String = "B1001/C104"
        Dim cellText As String = dtInward.Cell(rw, 1).Text
        Dim strArr() As String
        strArr = cellText.Split("/")
        dtInward.Cell(rw, 3).Text = strArr(0)
        dtInward.Cell(rw, 6).Text = strArr(1)
        txtRefNo.Text = strArr(0)
        txtRemarks.Text = strArr(1)

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Proposes the next receipt number for this outlet: Max(GrNo) + 1 over its receipts, or 10001
    ''' when it has none. A highest GrNo of 10004 gives 10005 and an InwNo of
    ''' Retail/MRN/&lt;SoldCode&gt;/10005. It sets Pfx, InwNo and SBillNo, which SaveRecord reads
    ''' next.
    ''' </summary>
    Private Function GenerateInwardNo() As String
        Dim Ds As New DataSet
        Dim i As Integer
        Dim strValue As String
        Dim q As String
        Dim Dt As New DataTable
        q = "Select Case When Max(GrNo) is Null then 10001 else Max(GrNo)+1 end as Value from M_InwardMain where InwardBy='" & modObj.SoldCode & "'"
        MyWs.RetrData(Ds, "M_InwardMain", q, DsnName, UserName, Passw)
        Pfx = "Retail/MRN"

        strValue = Ds.Tables("M_InwardMain").Rows(0)("Value")
        InwNo = Me.Pfx + "/" + modObj.SoldCode + "/" + CStr(strValue)
        GenerateInwardNo = InwNo
        ' The Value text is converted to Integer implicitly here.
        SBillNo = strValue

    End Function

    ''' <summary>
    ''' Drops row rw when it has no product code.
    ''' </summary>
    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged

    End Sub


    Private Sub txtRefNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefNo.TextChanged

    End Sub

    Private Sub txtRefNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRefNo.KeyDown

    End Sub

    Private Sub cmbSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplier.SelectedIndexChanged

    End Sub
End Class
