' Runs a batch registration screen with two views: a FlexCell grid where each row holds one
' supplier, product and batch with its dates, prices and status, and a ListView of existing
' batches. On load the grid columns are laid out and the supplier and product combos are bound to
' query results from MyWs. Pressing Enter in a cell fills linked code cells and sets the date
' cells; Enter in the cost column calls GeneratePrice to fill DP and B.V. The fields rw and cl
' follow the active cell, and many handlers, including the save and fill routines, act on row rw.
' SaveRecord writes each grid row that has a supplier into M_BatchMaster, while FillForm loads the
' list's selected batch back into the grid for editing.
Imports System.Data.SqlClient
Imports BISPLNewButton.ButtonNew
Public Class frmBatchMaster
    Dim LSupplier As String()
    ''' <summary>
    ''' Row and column of the grid's active cell, kept by RowColChange and GotFocus. KeyDown,
    ''' GeneratePrice, FillForm, Clear and LeaveRow all act on row rw, and SaveRecord also uses rw
    ''' as its loop counter.
    ''' </summary>
    Dim rw, cl As Integer
    Dim LProduct() As String
    Dim DisplayPFld(1) As String
    ''' <summary>
    ''' Seven list column names, indexes 0 to 6, set at the end of Load. FillList uses them both as
    ''' DataTable column names and as ListView headers, so a query passed to it must return columns
    ''' with these exact names.
    ''' </summary>
    Dim DisplayFld(6) As String
    ''' <summary>
    ''' True after FillForm loads a batch for editing, and False after Ctrl+N starts a new entry.
    ''' </summary>
    Dim ModeModify As Boolean
#Region " Windows Form Designer generated code "

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Lays out 16 columns, with column 0 left uncaptioned, and 2 rows: header row 0 and one entry
    ''' row. The columns given CellType 1 (1, 3, 6 and 15) are the ones whose ComboBox is
    ''' configured, here or in LoadSupplier and LoadProductDetail.
    ''' </summary>
    Private Sub LoadGridProperty()

        With Me.dtInward

            .Cols = 16
            .Rows = 2
            .Cell(0, 1).Text = "Supplier Name"
            .Cell(0, 2).Text = "Supplier Code"
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Product Code"
            .Cell(0, 5).Text = "Batch No."
            .Cell(0, 6).Text = "Is Expiry"
            .Cell(0, 7).Text = "Mfg. Date"
            .Cell(0, 8).Text = "Expiry Date"
            .Cell(0, 9).Text = "MRP"
            .Cell(0, 10).Text = "Costing"
            .Cell(0, 11).Text = "Tax"
            .Cell(0, 12).Text = "DP"
            .Cell(0, 13).Text = "B.V."
            .Cell(0, 14).Text = "Remarks"
            .Cell(0, 15).Text = "Status"
            .Column(1).CellType = 1
            .Column(3).CellType = 1
            .Column(3).Width = 150
            .Column(6).CellType = 1
            .Column(15).CellType = 1
            ' Is Expiry takes Y or N, and KeyDown reads it to decide whether the date cells stay
            ' editable.
            .ComboBox(6).AutoComplete = True
            .ComboBox(6).Items.Add("Y")
            .ComboBox(6).Items.Add("N")
            .Column(5).Mask = 4
            .Column(9).Mask = 6
            .Column(10).Mask = 6
            .Column(9).DecimalLength = 2
            .Column(10).DecimalLength = 2
            .Column(11).DecimalLength = 2
            .Column(12).DecimalLength = 2
            .Column(14).Mask = 4
            ' DP and B.V. are locked because GeneratePrice writes them from MRP, cost and tax.
            .Column(12).Locked = True
            .Column(13).Locked = True
            .ComboBox(15).AutoComplete = True
            .ComboBox(15).Items.Add("Y")
            .ComboBox(15).Items.Add("N")

        End With
    End Sub

    Private Sub frmBatchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets frmBatchMaster_KeyDown see keys before the focused control. CtrImg must
        ' run before BackImage, which reads the six slots CtrImg fills. An exception in any step
        ' skips the remaining steps and is only shown in a message.
        Try
            Me.KeyPreview = True
            path()
            CtrImg()
            BackImage(Me, AppPath & "formbg.Jpg", ctr)
            LoadGridProperty()
            LoadSupplier(LSupplier)
            Me.dtInward.Focus()
            Me.dtInward.Cell(1, 1).SetFocus()
            LoadProductDetail()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' These names sit after the Try, so they are set whether or not the loading steps above
        ' fail.
        DisplayFld(0) = "Product Code"
        DisplayFld(1) = "Product Name"
        DisplayFld(2) = "Supplier Name"
        DisplayFld(3) = "Batch No"
        DisplayFld(4) = "MFG.Date"
        DisplayFld(5) = "Exp.Date"
        DisplayFld(6) = "Status"
    End Sub
    ''' <summary>
    ''' Fills a ListView from a query. The DataTable gets the seven DisplayFld columns before Fill,
    ''' so the adapter places query columns with those names into them. With Mode False the seven
    ''' headers are also added, and each such call adds them again. Fill errors are shown, and the
    ''' method goes on with whatever rows were loaded.
    ''' </summary>
    Public Function FillList(ByRef Lvw As ListView, ByVal Pquery As String, ByVal cnn As SqlClient.SqlConnection, ByRef Displayfld As Object, ByVal Mode As Boolean)
        Dim sql As SqlCommand
        Dim MyItem As New ListViewItem
        Dim i, k As Integer
        Dim da As New SqlDataAdapter(Pquery, cnn)
        Dim dt As New DataTable
        Try
            dt.Columns.Add(Displayfld(0))
            dt.Columns.Add(Displayfld(1))
            dt.Columns.Add(Displayfld(2))
            dt.Columns.Add(Displayfld(3))
            dt.Columns.Add(Displayfld(4))
            dt.Columns.Add(Displayfld(5))
            dt.Columns.Add(Displayfld(6))

            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Mode = False Then
            Lvw.Columns.Add(Displayfld(0).ToString, 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString, 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString, 120, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString, 100, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString, 100, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(6).ToString, 100, HorizontalAlignment.Left)
        End If
        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()
        End If


        If dt.Rows.Count > 0 Then
            For k = 0 To dt.Rows.Count - 1
                ' The first column becomes the item text and each later one a subitem in order, so
                ' subitems 1 to 6 match DisplayFld(1) to DisplayFld(6). FillForm reads subitems 1
                ' to 5 by these positions.
                MyItem = New ListViewItem(CStr(dt.Rows(k).Item(Displayfld(0))))

                MyItem.SubItems.Add(dt.Rows(k).Item(Displayfld(1)))
                MyItem.SubItems.Add(dt.Rows(k).Item(Displayfld(2)))
                MyItem.SubItems.Add(dt.Rows(k).Item(Displayfld(3)))
                ' Null dates show as an empty string, and other dates as dd-MMM-yyyy text.
                If IsDBNull(dt.Rows(k).Item(Displayfld(4))) Then
                    MyItem.SubItems.Add("")
                Else
                    MyItem.SubItems.Add(Format(CDate(dt.Rows(k).Item(Displayfld(4))), "dd-MMM-yyyy"))
                End If
                If IsDBNull(dt.Rows(k).Item(Displayfld(5))) Then
                    MyItem.SubItems.Add("")
                Else
                    MyItem.SubItems.Add(Format(CDate(dt.Rows(k).Item(Displayfld(5))), "dd-MMM-yyyy"))
                End If
                ' Status N shows Deactive in red and Y shows Active in black. Any other value adds
                ' no seventh subitem and keeps the default colour.
                If dt.Rows(k).Item(Displayfld(6)) = "N" Then
                    MyItem.SubItems.Add("Deactive")
                    MyItem.ForeColor = Color.Red
                ElseIf dt.Rows(k).Item(Displayfld(6)) = "Y" Then
                    MyItem.SubItems.Add("Active")
                    MyItem.ForeColor = Color.Black
                End If

                Lvw.Items.Add(MyItem)
            Next
            ' Selecting the first item gives SelectedItems(0), which FillForm reads, an entry.
            If Lvw.Items.Count > 0 Then
                Lvw.Items(0).Selected = True
            End If
        End If


    End Function

    ''' <summary>
    ''' Puts six controls into the shared ctr array at fixed slots 0 to 5, the order BackImage
    ''' relies on, and sets the header caption.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Batch Registration"
        lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ctr(0) = lblHeader
        ctr(1) = lvwBispl
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = pnlButton
        ctr(5) = PnlControls
    End Sub
    ''' <summary>
    ''' Loads the image file separately for each of the six ctr slots. A missing or unreadable file
    ''' throws, which Load catches and shows.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)

        ctr(0).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(4).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(5).BackgroundImage = System.Drawing.Image.FromFile(imgpath)

    End Function

    ''' <summary>
    ''' Binds the column 1 supplier combo to active ledger rows of group 5 whose RequestTo is
    ''' SoldCode, with any single quotes in SoldCode doubled inside the SQL literal. PartyName is
    ''' shown, and PartyCode is the value KeyDown copies into column 2. The passed array is only
    ''' resized to one empty element.
    ''' </summary>
    Private Sub LoadSupplier(ByRef StateCd() As String)
        Dim Pquery As String
        Dim cmdp As SqlClient.SqlDataAdapter
        Dim DtSupplier As New DataTable
        Dim i As Integer
        Dim dsSupplier As New DataSet
        ReDim StateCd(0)
        Pquery = "Select * from M_LedgerMaster where ActiveStatus='Y' and GroupId=5 and RequestTo='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.RetrData(dsSupplier, "M_LedgerMaster", Pquery, DsnName, UserName, Passw)
        dtInward.Column(1).CellType = 1
        dtInward.ComboBox(1).AutoComplete = True
        dtInward.ComboBox(1).DataSource = dsSupplier.Tables("M_LedgerMaster")
        dtInward.ComboBox(1).DisplayMember = "PartyName"
        dtInward.ComboBox(1).ValueMember = "PartyCode"
    End Sub

    ''' <summary>
    ''' When the grid gets focus on the header corner cell (0,0), focus moves to the first entry
    ''' cell (1,1); otherwise it returns to the remembered cell.
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = Me.dtInward.ActiveCell.Row
        cl = Me.dtInward.ActiveCell.Col
        If rw = 0 And cl = 0 Then
            Me.dtInward.Cell(1, 1).SetFocus()
        Else
            Me.dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps rw and cl in step with the active cell, since the KeyDown branches below depend on
    ''' them.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Enter moves the entry along a row and fills dependent cells, branching on cl, the column
    ''' being left. Only columns 1, 3, 5, 6, 9, 10, 11 and 15 have rules, so Enter in any other
    ''' column does nothing here.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                ' Copies the selected supplier's PartyCode into column 2 and locks that cell, so
                ' the code comes only from the combo.
                dtInward.Cell(rw, 2).Text = Me.dtInward.ComboBox(1).GetItemValue(Me.dtInward.ComboBox(1).SelectedIndex)
                dtInward.Cell(rw, 2).Locked = True
                dtInward.Cell(rw, 2).SetFocus()
            ElseIf cl = 3 Then
                ' With no product chosen, focus goes back to column 2 and the product code cell is
                ' not filled.
                If dtInward.ComboBox(3).SelectedIndex >= 0 Then
                    dtInward.Cell(rw, 4).Text = dtInward.ComboBox(3).GetItemValue(dtInward.ComboBox(3).SelectedIndex)
                    dtInward.Cell(rw, 4).Locked = True
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                Else
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                End If
            End If

            ' A blank batch number stops here with a prompt, and the checks below are skipped.
            If cl = 5 Then
                If dtInward.Cell(rw, 5).Text = "" Then
                    MsgBox("Please Enter Batch No.")
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 5).SetFocus()
                    Exit Sub
                End If
            End If

            If cl = 6 Then
                If dtInward.Cell(rw, 6).Text = "" Then
                    dtInward.Cell(rw, 6).Text = "N"
                End If
                ' Y switches columns 7 and 8 as a whole to CellType 3 and unlocks them for this
                ' row only. N fills both with today's date and locks them, so SaveRecord gets an
                ' expiry text for N rows.
                If dtInward.Cell(rw, 6).Text = "Y" Then
                    dtInward.Column(7).CellType = 3
                    dtInward.Column(8).CellType = 3
                    dtInward.Cell(rw, 7).Locked = False
                    dtInward.Cell(rw, 8).Locked = False
                    dtInward.Cell(rw, 6).SetFocus()
                Else
                    dtInward.Cell(rw, 7).Text = Now.Date
                    dtInward.Cell(rw, 8).Text = Now.Date
                    dtInward.Cell(rw, 7).Locked = True
                    dtInward.Cell(rw, 8).Locked = True
                    dtInward.Cell(rw, 8).SetFocus()
                End If
            End If

            If cl = 9 Then
                If dtInward.Cell(rw, 9).Text = "" Then
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 9).SetFocus()
                End If
            ElseIf cl = 10 Then
                ' With a cost entered, GeneratePrice fills DP and B.V. and focus jumps to column
                ' 13. A blank cost sends focus back to MRP.
                If dtInward.Cell(rw, 10).Text = "" Then
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 9).SetFocus()
                Else
                    GeneratePrice()
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 13).SetFocus()
                End If
            ElseIf cl = 11 Then
                If dtInward.Cell(rw, 11).Text = "" Then
                    dtInward.Cell(rw, 11).Text = "0"
                End If
            End If
            ' Enter on Status appends a blank row and moves to the same column of it. While its
            ' supplier stays empty, that row is removed by LeaveRow or skipped by SaveRecord.
            If cl = 15 Then
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Cell(rw + 1, cl).SetFocus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds the column 3 product combo to active products of Company R, showing ProductName and
    ''' using ProdId as the value KeyDown copies to column 4. With no rows the combo stays unbound.
    ''' </summary>
    Private Sub LoadProductDetail()

        Dim Pquery As String
        Dim cmdp As SqlClient.SqlDataAdapter
        Dim DtSupplier As New DataTable
        Dim i As Integer
        Dim dsProduct As New DataSet
        Pquery = "Select * from M_ProductMaster where ActiveStatus='Y' and Company='R'"
        MyWs.RetrData(dsProduct, "M_ProductMaster", Pquery, DsnName, UserName, Passw)
        If dsProduct.Tables("M_ProductMaster").Rows.Count > 0 Then
            dtInward.Column(3).CellType = 1
            dtInward.ComboBox(3).AutoComplete = True
            dtInward.ComboBox(3).DataSource = dsProduct.Tables("M_ProductMaster")
            dtInward.ComboBox(3).DisplayMember = "ProductName"
            dtInward.ComboBox(3).ValueMember = "ProdId"
        End If


    End Sub

    ''' <summary>
    ''' Runs first for every key because KeyPreview is set. While the entry panel is shown, Enter is
    ''' left to the grid, and Escape, once confirmed, hides the panel and re-enables the list. While
    ''' the panel is hidden, Escape asks before closing the form, and any other key sends focus to
    ''' the list.
    ''' </summary>
    Private Sub frmBatchMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If Me.PnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If

            If e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.PnlControls.Visible = False
                    ' The size changes only when the form is exactly 896 by 360.
                    If Me.Width = 896 And Me.Height = 360 Then
                        Me.Width = 640
                        Me.Height = 376
                    End If
                    Me.lvwBispl.Enabled = True
                    Me.lvwBispl.Focus()

                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                    ObjMain.Text = "Sobm Retail.."
                End If
            Else
                lvwBispl.Focus()
            End If

        End If

        ' Ctrl+S only moves focus to the Save button. ModifierKeys must equal Control alone, so
        ' Ctrl+Shift+S does not match.
        If e.KeyCode = Keys.S And Control.ModifierKeys = Keys.Control Then
            cmdSave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+N clears the grid row, marks a new entry, shows the entry panel and disables the list
    ''' until Escape re-enables it.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown

        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            Me.Clear()
            ModeModify = False
            Me.PnlControls.Visible = True
            Me.lvwBispl.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Writes every grid row that has a supplier to M_BatchMaster. Each row's supplier code,
    ''' product id and batch number select the existing record to update, and a new record is added
    ''' when none matches. Each row goes to MyWs.SaveData as it is reached, so rows before a failing
    ''' one have already been sent.
    ''' </summary>
    Public Sub SaveRecord()
        Dim DtBatch As New DataTable
        Dim DsBatch, DsD As New DataSet
        Dim DrBatch As DataRow
        Dim LDt As New DataTable
        Dim sql, Pquery As String
        Dim Da As SqlDataAdapter
        Dim cmd As SqlCommandBuilder
        dtInward.Refresh()
        ' Row 0 is the header, and a row with no supplier, such as the blank one that Enter in
        ' column 15 appends, is skipped. rw is the class field, so after the loop it holds Rows, and
        ' that is the value GridClear receives below.
        For rw = 1 To dtInward.Rows - 1
            If dtInward.Cell(rw, 1).Text = "" Then Continue For
            ' Quotes in each value are doubled for the SQL literals. The result fills the
            ' M_BatchMaster table of DsD, the same DataSet for every row.
            Pquery = "Select * from M_BatchMaster where SupplierCode='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "' and ProdId='" & Replace(dtInward.Cell(rw, 4).Text, "'", "''") & "' and BatchNo='" & Replace(dtInward.Cell(rw, 5).Text, "'", "''") & "'"
            MyWs.RetrData(DsD, "M_BatchMaster", Pquery, DsnName, UserName, Passw)
            If DsD.Tables("M_BatchMaster").Rows.Count > 0 Then
                DrBatch = DsD.Tables("M_BatchMaster").Rows(0)
            Else
                DrBatch = DsD.Tables("M_BatchMaster").NewRow
            End If
            With DrBatch
                .Item("BatchBy") = SoldCode
                .Item("SupplierCode") = Trim(dtInward.Cell(rw, 2).Text)
                .Item("BatchNo") = Trim(dtInward.Cell(rw, 5).Text)
                .Item("ProdId") = Trim(dtInward.Cell(rw, 4).Text)
                ' A blank Mfg. Date is stored as null, while Exp. Date is stored as its cell text,
                ' which KeyDown fills with today's date on N rows.
                If dtInward.Cell(rw, 7).Text = "" Then
                    .Item("MfgDate") = DBNull.Value
                Else
                    .Item("MfgDate") = CDate(dtInward.Cell(rw, 7).Text)
                End If
                .Item("ExpDate") = dtInward.Cell(rw, 8).Text
                .Item("IsExpired") = Trim(dtInward.Cell(rw, 6).Text)
                ' MRP, cost and tax are stored as the cells' DoubleValue, while DP and B.V. pass
                ' through Trim and are stored as text.
                .Item("Mrp") = dtInward.Cell(rw, 9).DoubleValue
                .Item("Costing") = dtInward.Cell(rw, 10).DoubleValue
                .Item("Tax") = dtInward.Cell(rw, 11).DoubleValue
                .Item("Dp") = Trim(dtInward.Cell(rw, 12).DoubleValue)
                .Item("Bv") = Trim(dtInward.Cell(rw, 13).DoubleValue)
                .Item("Remarks") = Trim(dtInward.Cell(rw, 14).Text)
                ' A blank Status leaves the stored ActiveStatus as it was, or unset on a new
                ' record.
                If dtInward.Cell(rw, 15).Text <> "" Then .Item("ActiveStatus") = Trim(dtInward.Cell(rw, 15).Text)
                .Item("Company") = "R"

            End With

            ' An existing record is changed in place, and only a new one needs adding to the
            ' table.
            If DsD.Tables("M_BatchMaster").Rows.Count > 0 Then
                DrBatch.Item("ProdId") = dtInward.Cell(rw, 4).Text
            Else
                DsD.Tables("M_BatchMaster").Rows.Add(DrBatch)
            End If
            ' An exception on a row is shown and saving stops there, before the completion message
            ' below.
            Try
                MyWs.SaveData(DsD, "M_BatchMaster", "Select * from M_BatchMaster where ActiveStatus='Y' and ProdId='" & Replace(dtInward.Cell(rw, 4).Text, "'", "''") & "' and SupplierCode='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'", DsnName, UserName, Passw, sql)
                ' Any non-empty text that SaveData returns in sql is shown as an information
                ' message.
                If sql <> "" Then
                    MsgBox(sql, MsgBoxStyle.Information, "Northwind..Batch Registration")
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next
        MsgBox("Batch Generated", MsgBoxStyle.Information, "SOBMOnline...Batch Registration")
        GridClear(rw, 14, dtInward)
    End Sub
    ''' <summary>
    ''' Loads the batch selected in the list into the grid's current row for editing. It sets
    ''' ModeModify, clears the row and locks the supplier name, supplier code and batch number
    ''' cells, the keys SaveRecord matches on. The query is parameterised by the selected item's
    ''' product code and supplier name subitem, so values come from its first returned row. Product
    ''' name, batch number and dates come from the list item itself. No match, or no selected item,
    ''' throws at Rows(0) or SelectedItems(0).
    ''' </summary>
    Private Sub FillForm(ByRef Cnn As SqlClient.SqlConnection, ByVal Value As String, ByVal fldName As String)
        ModeModify = True
        Clear()
        Dim sql As SqlCommand
        Dim i As Integer
        Dim Pquery As String
        Dim da As SqlDataAdapter
        Dim DtBatchUpdate As New DataTable
        dtInward.Cell(rw, 1).Locked = True
        dtInward.Cell(rw, 2).Locked = True
        dtInward.Cell(rw, 5).Locked = True
        Pquery = "Select a.* ,b.PartyName as 'Supplier Name',c.ProductName as 'Product Name' from M_BatchMaster as a,M_LedgerMaster as b,M_ProductMaster as c where a.SupplierCode=b.PartyCode and a.ProdId=c.ProdId and a.ProdId=@ProdId and b.PartyName=@PartyName "
        da = New SqlDataAdapter(Pquery, Cnn)
        da.SelectCommand.Parameters.AddWithValue("@ProdId", lvwBispl.SelectedItems(0).Text)
        da.SelectCommand.Parameters.AddWithValue("@PartyName", lvwBispl.SelectedItems(0).SubItems(2).Text)
        Try
            da.Fill(DtBatchUpdate)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        dtInward.Cell(rw, 1).Text = DtBatchUpdate.Rows(0).Item("Supplier Name")
        dtInward.Cell(rw, 2).Text = DtBatchUpdate.Rows(0).Item("Suppliercode")
        dtInward.Cell(rw, 3).Text = lvwBispl.SelectedItems(0).SubItems(1).Text
        dtInward.Cell(rw, 4).Text = DtBatchUpdate.Rows(0).Item("ProdId")
        dtInward.Cell(rw, 6).Text = DtBatchUpdate.Rows(0).Item("IsExpired")
        dtInward.Cell(rw, 5).Text = lvwBispl.SelectedItems(0).SubItems(3).Text
        ' Dates are taken as the list shows them: dd-MMM-yyyy text or empty.
        dtInward.Cell(rw, 7).Text = lvwBispl.SelectedItems(0).SubItems(4).Text
        dtInward.Cell(rw, 8).Text = lvwBispl.SelectedItems(0).SubItems(5).Text
        dtInward.Cell(rw, 9).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Mrp"))
        dtInward.Cell(rw, 10).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Costing"))
        dtInward.Cell(rw, 11).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Tax"))
        dtInward.Cell(rw, 12).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Dp"))
        dtInward.Cell(rw, 13).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Bv"))
        dtInward.Cell(rw, 14).Text = Convert.ToString(DtBatchUpdate.Rows(0).Item("Remarks"))

        ' Any stored status other than Y shows as N.
        If DtBatchUpdate.Rows(0).Item("ActiveStatus") = "Y" Then
            dtInward.Cell(rw, 15).Text = "Y"
        Else
            dtInward.Cell(rw, 15).Text = "N"
        End If
        lvwBispl.Enabled = False
        Me.PnlControls.Visible = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveRecord()
    End Sub

    Private Sub lvwBispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvwBispl.KeyPress

    End Sub

    Private Sub Clear()
        GridClear(rw, 10, dtInward)
        Dim i As Integer
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the row being left has no supplier, that row is removed.
    ''' </summary>
    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' The row tested is rw, the last row that RowColChange or GotFocus recorded.
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Row(rw).Delete()
        End If
    End Sub
    ''' <summary>
    ''' Works out DP and B.V. for the current row from MRP (column 9), cost (column 10) and tax
    ''' (column 11). When the product's Purchasefrom, upper-cased, equals SoldStateName, the tax
    ''' column is locked and B.V. is MRP minus 7% of MRP minus cost. Otherwise the tax column is
    ''' unlocked, and its percentage of MRP is also subtracted. A negative B.V. becomes 0, DP is set
    ''' to MRP, and B.V. is written rounded to a whole number.
    ''' </summary>
    Private Sub GeneratePrice()
        Dim bas As Double
        Dim tax As Double
        Dim amt As Double
        Dim tot As Double
        Dim mg As Double
        Dim cst As Double
        Dim Price As Double
        Dim fPrice As Double
        Dim Low As Double
        Dim Ssql As String
        Dim value As String
        Dim cmdp As SqlCommand
        Dim Dt As New DataTable

        Ssql = "Select Purchasefrom from M_ProductMaster where ProdId='" & Replace(dtInward.Cell(rw, 4).Text, "'", "''") & "'"
        value = MyWs.GetData(Ssql, DsnName, UserName, Passw)
        If UCase(value) = SoldStateName Then
            dtInward.Column(11).Locked = True
            ' A blank MRP reads as 0. The caller only checks that the cost cell
            ' is filled.
            Price = dtInward.Cell(rw, 9).DoubleValue
            ' Example: MRP 100 and cost 60 give tax 7, cst 67 and B.V. 33. MRP 50 and cost 60 give
            ' minus 13.5, which is raised to 0.
            tax = Price * 7 / 100
            If dtInward.Cell(rw, 10).Text = "" Then
                bas = 0
            Else
                Try
                    ' If the cost text is not a number, the message is shown and bas stays 0, so
                    ' B.V. becomes MRP less 7%.
                    bas = CDbl(dtInward.Cell(rw, 10).Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 10).SetFocus()
                End Try
            End If
            cst = tax + bas
            mg = Price - cst
            Bv = mg
            If Bv < 0 Then
                Bv = 0
            End If
            dtInward.Cell(rw, 12).Text = Price

            Dim num As Double
            Dim nFraction, nWholeNumber As Double
            num = Bv
            nWholeNumber = Math.Floor(num)
            nFraction = num - nWholeNumber
            If nFraction < 0.05 Then
                Low = Math.Round((nWholeNumber) - (num), 2)
            Else

                Low = CDbl(Format(CInt(num) - num, "#####.00"))
            End If
            ' Math.Round rounds halves to the even number by default, so 32.5 becomes 32 and 33.5
            ' becomes 34.
            dtInward.Cell(rw, 13).Text = Math.Round(Bv, 0)

        ElseIf UCase(value) <> SoldStateName Then
            ' The tax column is unlocked here because this branch uses the percentage typed into
            ' it.
            dtInward.Column(11).Locked = False
            Price = dtInward.Cell(rw, 9).DoubleValue
            tax = Price * 7 / 100
            If dtInward.Cell(rw, 10).Text = "" Then
                bas = 0
            Else
                Try
                    bas = dtInward.Cell(rw, 10).DoubleValue
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Me.dtInward.Focus()
                    dtInward.Cell(rw, 10).SetFocus()
                End Try
            End If
            tot = dtInward.Cell(rw, 11).DoubleValue

            ' Example: MRP 100, cost 60 and tax 5 give cst 7 + 60 + 5 = 72, so B.V. is 28.
            amt = Price * tot / 100
            cst = tax + bas + amt
            mg = Price - cst
            Bv = mg
            If Bv < 0 Then
                Bv = 0
            End If
            dtInward.Cell(rw, 12).Text = Price

            Dim num As Double
            Dim nFraction, nWholeNumber As Double
            num = Bv
            nWholeNumber = Math.Floor(num)
            nFraction = num - nWholeNumber
            If nFraction < 0.05 Then
                Low = Math.Round((nWholeNumber) - (num), 2)
            Else

                Low = CDbl(Format(CInt(num) - num, "#####.00"))
            End If
            dtInward.Cell(rw, 13).Text = Math.Round(Bv, 0)
        End If

    End Sub
End Class
