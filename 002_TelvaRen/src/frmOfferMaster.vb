' Maintains child product offer registrations, each tying a free child product and batch to a
' parent product and batch with quantities, an offer type and an optional date range. The list
' lvwBispl is the entry point: Enter on a row runs FillForm, which loads that record and sets
' ModeModify, while Ctrl+N clears the panel for a new entry with ModeModify False. Enter keys walk
' focus through the panel, leaving a code field looks the product up, and Enter on a code field
' opens a batch list. Enter on the parent quantity builds the offer text held in lblOffer and in
' the Final field, and starts two timers that blink that label. SaveRecord is reached by the Save
' button, Ctrl+C or Enter on RbActiveN; it updates through direct SQL commands when ModeModify is
' True and goes through MyWs.RetrData and MyWs.SaveData otherwise.
Option Explicit On 

Imports System.Data.SqlClient
Public Class frmOfferMaster
    ''' <summary>
    ''' Column captions for FillList, which uses them both as DataTable column names and as list
    ''' headers. The array has eight slots, but the Load handler fills only indexes 0 to 5 and
    ''' FillList reads only those six.
    ''' </summary>
    Dim DisplayFld(7) As String
    Dim Sql As String
    Dim SqlDa As SqlDataAdapter
    Dim SqlDt As New DataTable
    ''' <summary>
    ''' True after FillForm loads a record and False after Ctrl+N. SaveRecord uses it to choose
    ''' between the UPDATE path and the RetrData/SaveData path.
    ''' </summary>
    Dim ModeModify As Boolean

    Dim LOffer() As String
    Dim LOfferProduct() As String
    ''' <summary>
    ''' Set from cmbOfferType when Enter is pressed there, and used only to decide where focus goes
    ''' next.
    ''' </summary>
    Dim OfferId As Integer
    ''' <summary>
    ''' Copied from cmbProductType.SelectedValue. FillForm shows 1 as "With Batch Product" and 2 as
    ''' "Without Batch Product". GetValues, txtCprodId_KeyDown and the insert path of SaveRecord all
    ''' branch on or store this value, so it must be set before a child code is entered.
    ''' </summary>
    Dim OfferProductId As Integer
    ''' <summary>
    ''' Offer text up to the first "*", built in txtQty_KeyDown. The insert path stores it as
    ''' Scheme, and Clear resets it to an empty string.
    ''' </summary>
    Dim Final As String
    ''' <summary>
    ''' Fills ctr slots 0 to 4, which BackImage reads. For that reason the Load handler calls this
    ''' before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Child Product Master"
        lblHeader.TextAlign = ContentAlignment.MiddleCenter
        ctr(0) = lblHeader
        ctr(1) = pnlControls
        ctr(2) = Me.PnlBorder
        ctr(3) = Me
        ctr(4) = lblOffer

    End Sub
#Region "Background Image"
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ' The file is read once and the same copy is shared by all five controls.
        Dim img As Image
        ' Copying into a new Bitmap lets the Using block dispose the image loaded from the file,
        ' which frees the file lock that Image.FromFile holds, while the copy stays usable.
        Using src As Image = Image.FromFile(imgpath)
            img = New Bitmap(src)
        End Using
        ctr(0).BackgroundImage = img
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
        ctr(4).BackgroundImage = img

    End Function
#End Region
    ''' <summary>
    ''' KeyPreview routes every key to frmOfferMaster_KeyDown before the focused control, and that
    ''' handler drives the Escape, Enter and Ctrl+C behaviour. The batch lists stay hidden until
    ''' Enter is pressed on a product code field.
    ''' </summary>
    Private Sub frmOfferMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Call path()
        Call CtrImg()
        Call BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        Me.lvwSubBatchNo.Visible = False
        lvwPBatchNo.Visible = False
        ' Binding cmbOfferType can raise its SelectedIndexChanged handler, which reads
        ' cmbProductType.SelectedValue before that combo is bound on the next line. OfferProductId
        ' gets its working value later, when the offer type changes or Enter is pressed on the
        ' product type.
        Call LoadOfferType()
        Call LoadOfferProductType()
        DisplayFld(0) = "Free Product Code"
        DisplayFld(1) = "Free Product Name"
        DisplayFld(2) = "Product Code"
        DisplayFld(3) = "Product Name"
        DisplayFld(4) = "Current Offer"
        DisplayFld(5) = "Status"
    End Sub
    ''' <summary>
    ''' Looks up the child product by code, joined to its batches, and accepts only rows where both
    ''' the product and the batch are active and have Company 'R'. The first joined row fills the
    ''' child fields. The batch number is taken only when OfferProductId is 1; otherwise it is
    ''' cleared so that a product without batches saves an empty batch. Quotes are doubled, so a
    ''' code AB'1 becomes 'AB''1' in the query. When no row is found, a message is shown and focus
    ''' returns to the code box.
    ''' </summary>
    Private Function GetValues(ByVal ProdCode As String)
        Dim ds As New DataSet
        Sql = "Select a.*,b.BatchNo from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and  a.ProdID='" & Replace(ProdCode, "'", "''") & "' and a.ActiveStatus='Y' and b.ActiveStatus='Y' and a.Company='R' and b.Company='R'"
        MyWs.RetrData(ds, "M_ProductMaster", Sql, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            Me.txtCProductName.Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
            If OfferProductId = 1 Then
                Me.txtCBatchNo.Text = ds.Tables("M_ProductMaster").Rows(0).Item("BatchNo")
            Else
                txtCBatchNo.Text = ""
            End If

            Me.txtCMrp.Text = ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
            Me.txtCDp.Text = ds.Tables("M_ProductMaster").Rows(0).Item("DP")
            Me.txtCBv.Text = ds.Tables("M_ProductMaster").Rows(0).Item("BV")
        Else
            MsgBox("No Product Found")
            Me.txtCprodId.Focus()
        End If

    End Function
#Region " Fill list iew"

    ''' <summary>
    ''' Fills Lvw from the query. Mode False adds the six column headers, as on a first fill; Mode
    ''' True keeps the existing headers. Items are cleared from lvwBispl, not from Lvw, before rows
    ''' are added.
    ''' </summary>
    Public Function FillList(ByRef Lvw As ListView, ByVal query As String, ByVal cnn As SqlConnection, ByRef Displayfld As Object, ByVal Mode As Boolean)
        Dim cmd As SqlCommand
        Dim lvwPanellingParty As ListViewItem = New ListViewItem

        Dim dt As New DataTable
        Dim sqlda As New SqlDataAdapter(query, cnn)
        Try
            ' The named columns are created before Fill. DataAdapter.Fill matches result columns
            ' by name, so the query must alias its columns to these captions for the values to
            ' land in them.
            dt.Columns.Add(Displayfld(0))
            dt.Columns.Add(Displayfld(1))
            dt.Columns.Add(Displayfld(2))
            dt.Columns.Add(Displayfld(3))
            dt.Columns.Add(Displayfld(4))
            dt.Columns.Add(Displayfld(5))
            sqlda.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        '******************Specify Header of Data Table ******************************''

        If Mode = False Then
            Lvw.Columns.Add(Displayfld(0).ToString(), 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString(), 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString(), 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString(), 150, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString(), 100, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString(), 100, HorizontalAlignment.Left)

        Else

        End If

        '******************Fill List view with Given Values ******************************''

        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()
        End If
        If dt.Rows.Count > 0 Then

            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                lvwPanellingParty = New ListViewItem(CStr(dt.Rows(i).Item(Displayfld(0))))
                lvwPanellingParty.SubItems.Add(dt.Rows(i).Item(Displayfld(1)))
                lvwPanellingParty.SubItems.Add(dt.Rows(i).Item(Displayfld(2)))
                lvwPanellingParty.SubItems.Add(dt.Rows(i).Item(Displayfld(3)))
                lvwPanellingParty.SubItems.Add(dt.Rows(i).Item(Displayfld(4)))

                ' A status of N shows "Deactive" in red and Y shows "Active" in black. Any other
                ' value adds no sixth subitem to the row.
                If dt.Rows(i).Item(Displayfld(5)) = "N" Then
                    lvwPanellingParty.SubItems.Add("Deactive")
                    lvwPanellingParty.ForeColor = Color.Red
                ElseIf dt.Rows(i).Item(Displayfld(5)) = "Y" Then
                    lvwPanellingParty.SubItems.Add("Active")
                    lvwPanellingParty.ForeColor = Color.Black
                End If
                Lvw.Items.Add(lvwPanellingParty)

            Next
            ' Subitem 4 is the "Current Offer" column of the first row.
            Me.lvwBispl.Items(0).SubItems(4).BackColor = Color.Red

        End If
    End Function
#End Region
    ''' <summary>
    ''' Binds cmbOfferType with OfferType as the text and OfferId as the value. FillForm maps
    ''' OfferId 1 to "TimePeriod" and 2 to "TillStockEnd", and the selection handler enables the
    ''' dates only on the text "TimePeriod", so the lookup rows are expected to use those names and
    ''' ids.
    ''' </summary>
    Private Sub LoadOfferType()
        Dim i As Integer
        Dim dsn As DataSet
        Dim qry As String
        Dim sqlda As SqlDataAdapter
        Dim Dta As New DataTable
        dsn = New DataSet()
        dsn.Clear()
        qry = "Select OfferType,OfferId from M_OfferType "
        dsn = New DataSet
        MyWs.RetrData(dsn, "M_OfferType", qry, DsnName, UserName, Passw)

        Try

            cmbOfferType.DataSource = dsn.Tables("M_OfferType")
            cmbOfferType.DisplayMember = "OfferType"
            cmbOfferType.ValueMember = "OfferId"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds cmbProductType with OpId as the value. Ids 1 and 2 drive the batch handling through
    ''' OfferProductId. When the table is empty the combo is left unbound.
    ''' </summary>
    Private Sub LoadOfferProductType()
        Dim i As Integer
        Dim dsn As DataSet
        Dim qry As String
        Dim sqlda As SqlDataAdapter
        Dim Dta As New DataTable
        dsn = New DataSet()
        dsn.Clear()
        qry = "Select OfferProductType,OpId from M_OfferProductType"
        dsn = New DataSet
        MyWs.RetrData(dsn, "M_OfferProductType", qry, DsnName, UserName, Passw)
        If dsn.Tables("M_OfferProductType").Rows.Count > 0 Then
            cmbProductType.DataSource = dsn.Tables("M_OfferProductType")
            cmbProductType.DisplayMember = "OfferProductType"
            cmbProductType.ValueMember = "OpId"
        End If
    End Sub

    ''' <summary>
    ''' Enter on a selected row opens it for editing. FillForm reads the selected item's text itself
    ''' as the SubProdId key, then focus moves to the child code box.
    ''' </summary>
    Private Sub lvwBispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvwBispl.KeyPress
        If e.KeyChar = Chr(13) And lvwBispl.SelectedItems.Count > 0 Then

            Call FillForm(cnn, lvwBispl.SelectedItems(0).Text, "PartyCode")
            Me.txtCprodId.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Starts the label blink and switches to modify mode. It loads the registration joined to the
    ''' product master twice, with b as the child product and c as the parent, copies the first row
    ''' into the panel, then disables the list and shows the panel. While the panel is open,
    ''' SaveRecord therefore runs its UPDATE path.
    ''' </summary>
    Private Sub FillForm(ByRef Cnn As SqlConnection, ByVal Value As String, ByVal fldName As String)
        Me.TmBlink.Start()
        ModeModify = True
        Dim cmd As SqlCommand
        Dim dt As New DataTable
        Dim SqlDa As SqlDataAdapter
        Dim Sql As String

        ' The parent columns carry aliases. Plain names such as Mrp, DP and Bv therefore resolve
        ' to the child values from b.*, and because Fill renames duplicates with a numeric suffix,
        ' "ProductName" resolves to the first such column, the child's.
        Sql = "Select a.SubProdId ,a.Scheme,b.ProductName ,a.ParentProdId as 'Parent Product Code' ,c.ProductName as 'Parent Product Name',a.OfferId,a.SubBatchNo,a.ParentBatchNo,a.ParentProdQty,a.SubProdQty,a.FromDate,a.ToDate,a.IsCardIssue,a.ActiveStatus as Status,a.ProductOfferId,a.Remarks,a.TaxApplied,a.BvApplied,b.*,c.ProdId,c.ProductName,c.Mrp as 'Parent MRP',c.DP as 'Parent DP',c.BV as 'Parent BV' from ChildProductRegistration as a,M_ProductMaster as b,M_ProductMaster as c where a.SubProdId=b.ProdID and a.ParentProdId=c.ProdId and a.SubProdId=@SubProdId"
        SqlDa = New SqlDataAdapter(Sql, Cnn)
        SqlDa.SelectCommand.Parameters.AddWithValue("@SubProdId", lvwBispl.SelectedItems(0).Text)
        Try
            SqlDa.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim Id, OfferProdId As Integer
        ' OfferId 2 disables the date pickers and OfferId 1 enables them and loads the stored
        ' dates. Any other id leaves the combo and the pickers as they were.
        Id = dt.Rows(0).Item("OfferId")
        OfferProdId = dt.Rows(0).Item("ProductOfferId")
        If Id = 2 Then
            Me.cmbOfferType.Text = "TillStockEnd"
            Me.dtpOfferFrom.Enabled = False
            Me.dtpOfferTo.Enabled = False

        ElseIf Id = 1 Then
            Me.cmbOfferType.Text = "TimePeriod"
            Me.dtpOfferFrom.Enabled = True
            Me.dtpOfferTo.Enabled = True
            Me.dtpOfferFrom.Value = dt.Rows(0).Item("FromDate")
            Me.dtpOfferTo.Value = dt.Rows(0).Item("ToDate")
        End If

        If OfferProdId = 1 Then
            Me.cmbProductType.Text = "With Batch Product"
        ElseIf OfferProdId = 2 Then
            Me.cmbProductType.Text = "Without Batch Product"
        End If

        Me.txtCprodId.Text = dt.Rows(0).Item("SubProdId")
        Me.txtCBatchNo.Text = dt.Rows(0).Item("SubBatchNo")
        Me.txtCProductName.Text = dt.Rows(0).Item("ProductName")
        Me.txtCMrp.Text = dt.Rows(0).Item("Mrp")
        Me.txtCDp.Text = dt.Rows(0).Item("DP")
        Me.txtCBv.Text = dt.Rows(0).Item("Bv")
        Me.txtCQty.Text = dt.Rows(0).Item("SubProdQty")
        Me.txtProdId.Text = dt.Rows(0).Item("Parent Product Code")
        Me.txtProductName.Text = dt.Rows(0).Item("Parent Product Name")
        Me.txtBatchNo.Text = dt.Rows(0).Item("ParentBatchNo")
        Me.txtMrp.Text = dt.Rows(0).Item("Parent Mrp")
        Me.txtDp.Text = dt.Rows(0).Item("Parent DP")
        Me.txtBv.Text = dt.Rows(0).Item("Parent Bv")
        ' CInt shows the parent quantity as a whole number; for example, a stored 2.00 displays as
        ' 2.
        Me.txtQty.Text = CInt(dt.Rows(0).Item("ParentProdQty"))
        Me.txtRemarks.Text = dt.Rows(0).Item("Remarks")
        Me.cmbBv.Text = dt.Rows(0).Item("BvApplied")
        Me.cmbTax.Text = dt.Rows(0).Item("TaxApplied")
        Me.lblOffer.ForeColor = Color.Red
        ' The "*" is appended so that SaveRecord can recover the scheme with Split("*")(0): a
        ' stored scheme X shows as "X*" and is saved back as "X".
        Me.lblOffer.Text = dt.Rows(0).Item("Scheme") & "*"
        Me.cmbCardIssue.Text = dt.Rows(0).Item("IsCardIssue")
        ' Any status other than Y selects the inactive radio button.
        If dt.Rows(0).Item("Status") = "Y" Then
            Me.RbActiveY.Checked = True
        Else
            RbActiveY.Checked = False
            Me.RbActiveN.Checked = True
        End If

        ' The list stays disabled until Escape on the open panel, confirmed in
        ' frmOfferMaster_KeyDown, re-enables it.
        Me.lvwBispl.Enabled = False
        Me.pnlControls.Visible = True
    End Sub

    ''' <summary>
    ''' The two timers hand off to each other: this tick turns the label red and starts TmBlink1,
    ''' whose tick turns it black and restarts this one. The label keeps blinking until the timers
    ''' are stopped.
    ''' </summary>
    Private Sub TmBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmBlink.Tick
        lblOffer.ForeColor = Color.Red
        Dim Time As Integer
        Time = Time + 10

        TmBlink.Enabled = False
        TmBlink1.Enabled = True
    End Sub

    ''' <summary>
    ''' Completes the red-to-black half of the blink cycle and starts TmBlink again.
    ''' </summary>
    Private Sub tmBlink1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmBlink1.Tick
        Me.TmBlink1.Enabled = True
        lblOffer.ForeColor = Color.Black
        Me.TmBlink1.Enabled = False
        Me.TmBlink.Enabled = True
    End Sub

    ''' <summary>
    ''' Each time focus leaves the child code box, the child product fields are reloaded from the
    ''' database.
    ''' </summary>
    Private Sub txtCprodId_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCprodId.Leave
        Call GetValues(txtCprodId.Text)
    End Sub

    ''' <summary>
    ''' Dates are enabled only when the offer type text is "TimePeriod". Any other type disables
    ''' them, and a new save then stores the current moment for both dates.
    ''' </summary>
    Private Sub cmbOfferType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOfferType.SelectedIndexChanged
        If cmbOfferType.Text = "TimePeriod" Then
            dtpOfferFrom.Enabled = True
            dtpOfferTo.Enabled = True
            dtpOfferFrom.Focus()
            ' Both branches copy the product type into OfferProductId, so picking an offer type is
            ' one of the points where the with-batch or without-batch choice takes effect.
            OfferProductId = cmbProductType.SelectedValue
        Else
            dtpOfferFrom.Enabled = False
            dtpOfferTo.Enabled = False
            OfferProductId = cmbProductType.SelectedValue
        End If
    End Sub


    ''' <summary>
    ''' Skips the To date when it is disabled and goes straight to the child code.
    ''' </summary>
    Private Sub dtpOfferFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpOfferFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpOfferTo.Enabled = True Then
                Me.dtpOfferTo.Focus()
            Else
                Me.txtCprodId.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus moves on from the To date only while that picker is enabled.
    ''' </summary>
    Private Sub dtpOfferTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpOfferTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dtpOfferTo.Enabled = True Then
                Me.txtCprodId.Focus()
            End If

        End If
    End Sub
  
    ''' <summary>
    ''' Each time focus leaves the parent code box, the parent product fields are refilled.
    ''' </summary>
    Private Sub txtProdId_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdId.Leave
        Call GetParentValues(txtProdId.Text)
    End Sub
    ''' <summary>
    ''' Works like GetValues for the parent side, but without the Company filter and always taking
    ''' the first row's batch number. Choosing from the parent batch list can replace that number
    ''' later.
    ''' </summary>
    Private Function GetParentValues(ByVal ParentProdCode As String)
        Dim ds As New DataSet
        Dim DTA As New DataTable
        Sql = "Select a.*,b.BatchNo from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and  a.ProdID='" & Replace(ParentProdCode, "'", "''") & "' and a.ActiveStatus='Y' and b.ActiveStatus='Y'"
        MyWs.RetrData(ds, "M_ProductMaster", Sql, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            Me.txtProductName.Text = ds.Tables("M_ProductMaster").Rows(0).Item("ProductName")
            Me.txtBatchNo.Text = ds.Tables("M_ProductMaster").Rows(0).Item("BatchNo")
            Me.txtMrp.Text = ds.Tables("M_ProductMaster").Rows(0).Item("MRP")
            Me.txtDp.Text = ds.Tables("M_ProductMaster").Rows(0).Item("DP")
            Me.txtBv.Text = ds.Tables("M_ProductMaster").Rows(0).Item("BV")
        Else
            MsgBox("No Product Found")
            Me.txtProdId.Focus()
        End If


    End Function
    ''' <summary>
    ''' F12 closes the form. Ctrl+N must be pressed with Ctrl alone, since ModifierKeys is compared
    ''' for equality, so Ctrl+Shift+N does nothing. It clears the text fields and opens an empty
    ''' panel in insert mode. The combos bound to lookups, the date pickers, the radio buttons and
    ''' lblOffer keep their last values.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            Call Clear()
            ModeModify = False
            Me.pnlControls.Visible = True
            Me.lvwBispl.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter on the card-issue combo moves to the parent product code.
    ''' </summary>
    Private Sub cmbCardIssue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCardIssue.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtProdId.Focus()
            
        End If
        
    End Sub

    ''' <summary>
    ''' Enter on the tax combo moves to the BV combo.
    ''' </summary>
    Private Sub cmbTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbBv.Focus()
        End If
        
    End Sub

    Private Sub cmbBv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBv.SelectedIndexChanged
       
    End Sub

   ''' <summary>
   ''' Enter on the BV combo moves to the remarks box.
   ''' </summary>
   Private Sub cmbBv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBv.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtRemarks.Focus()
        End If

    End Sub

    ''' <summary>
    ''' While the panel is visible, Enter is left to the focused control and Escape asks before
    ''' hiding the panel and returning to the list. While the panel is hidden, Escape asks before
    ''' closing, and any other key sends focus to the list.
    ''' </summary>
    Private Sub frmOfferMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                If (MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
                End If

            End If

        Else
            If e.KeyCode = Keys.Escape Then
                If (MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then
                    Me.Close()
                End If

            Else
                Me.lvwBispl.Focus()
            End If
        End If
        ' This check runs in both panel states. Ctrl+C, confirmed with Yes, saves using the
        ' current ModeModify and the current field values.
        If e.KeyCode = Keys.C And Control.ModifierKeys = Keys.Control Then
            If (MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                SaveRecord()
            End If
        End If


    End Sub
    Public Sub SaveRecord()
        Dim dsn As DataSet
        Dim sql As String
        Dim SqlTransaction As SqlTransaction
        Dim SQlCmd, SqlCmdT As SqlCommand
        Dim ShortCode As String
        Dim DRow As DataRow
        Dim DtP As New DataTable
        Dim TmpDt As New DataTable
        Dim DtM As New DataTable
        Dim EmpDt As DataTable
        Dim DA As SqlDataAdapter
        Dim PErrMsg As String

        ' The current row is copied into TempChildProductRegistration before the update, so the
        ' copy keeps the values from before the edit. INSERT with SELECT * needs that table to
        ' match the column layout. If the copy throws, the catch skips the update.
        If ModeModify = True Then
            SQlCmd = New SqlCommand("Insert Into TempChildProductRegistration Select * from ChildProductRegistration where SubProdId=@SubProdId", cnn)
            SQlCmd.Parameters.AddWithValue("@SubProdId", txtCprodId.Text)
            ' TaxApplied, BvApplied, Scheme and ProductOfferId are in the SET list, so an edit
            ' stores the values shown on the form.
            Sql = "Update ChildProductRegistration Set ParentProdId=@ParentProdId,ParentBatchNo=@ParentBatchNo,SubProdId=@SubProdId,SubBatchNo=@SubBatchNo,OfferId=@OfferId,ParentProdQty=@ParentProdQty,SubProdQty=@SubProdQty,FromDate=@FromDate,ToDate=@ToDate,IsCardIssue=@IsCardIssue,RecTimeStamp=@RecTimeStamp,ActiveStatus=@ActiveStatus,Remarks=@Remarks,TaxApplied=@TaxApplied,BvApplied=@BvApplied,Scheme=@Scheme,ProductOfferId=@ProductOfferId where SubProdId=@SubProdId"
            SqlCmdT = New SqlCommand(Sql, cnn)
            SqlCmdT.Parameters.AddWithValue("@ParentProdId", txtProdId.Text)
            SqlCmdT.Parameters.AddWithValue("@ParentBatchNo", txtBatchNo.Text)
            SqlCmdT.Parameters.AddWithValue("@SubProdId", txtCprodId.Text)
            SqlCmdT.Parameters.AddWithValue("@SubBatchNo", txtCBatchNo.Text)
            SqlCmdT.Parameters.AddWithValue("@OfferId", cmbOfferType.SelectedValue)
            SqlCmdT.Parameters.AddWithValue("@ParentProdQty", txtQty.Text)
            SqlCmdT.Parameters.AddWithValue("@SubProdQty", txtCQty.Text)
            ' .Date stores midnight of the chosen day, and RecTimeStamp below also records only
            ' today's date.
            SqlCmdT.Parameters.AddWithValue("@FromDate", dtpOfferFrom.Value.Date)
            SqlCmdT.Parameters.AddWithValue("@ToDate", dtpOfferTo.Value.Date)
            SqlCmdT.Parameters.AddWithValue("@IsCardIssue", cmbCardIssue.Text)
            SqlCmdT.Parameters.AddWithValue("@RecTimeStamp", Date.Now.Date)
            ' N is saved only when RbActiveN is checked; every other state saves Y.
            SqlCmdT.Parameters.AddWithValue("@ActiveStatus", IIf(RbActiveN.Checked = True, "N", "Y"))
            SqlCmdT.Parameters.AddWithValue("@Remarks", txtRemarks.Text)
            SqlCmdT.Parameters.AddWithValue("@TaxApplied", cmbTax.Text)
            SqlCmdT.Parameters.AddWithValue("@BvApplied", cmbBv.Text)
            ' With label text "Your Offer is 2 Pe 1 Free* If ..." the split keeps "Your Offer is 2
            ' Pe 1 Free"; with "X*" from FillForm it keeps "X".
            SqlCmdT.Parameters.AddWithValue("@Scheme", lblOffer.Text.Split("*")(0))
            ' This path takes the product type straight from the combo, whereas the insert path
            ' below stores OfferProductId.
            SqlCmdT.Parameters.AddWithValue("@ProductOfferId", cmbProductType.SelectedValue)
            Try
                ' ExecuteNonQuery does not open the connection, so cnn has to be open already when
                ' these commands run.
                SQlCmd.ExecuteNonQuery()
                SqlCmdT.ExecuteNonQuery()
                MsgBox("Record Modified")
                Me.lvwBispl.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else

            ' Looks up an active registration for the trimmed child code. If one exists, its first
            ' row is overwritten with the panel values; otherwise a new row is built. Either way,
            ' SaveData receives the same query text that RetrData used.
            Sql = "Select * from ChildProductRegistration where ActiveStatus='Y' and SubProdId='" & Replace(Trim(txtCprodId.Text), "'", "''") & "'"

            dsn = New DataSet

            MyWs.RetrData(dsn, "ChildProductRegistration", Sql, DsnName, UserName, Passw)
            If dsn.Tables("ChildProductRegistration").Rows.Count > 0 Then
                DRow = dsn.Tables("ChildProductRegistration").Rows(0)

            Else
                DRow = dsn.Tables("ChildProductRegistration").NewRow
            End If

            With DRow
                .Item("ParentProdId") = Trim(txtProdId.Text)
                .Item("ParentBatchNo") = Trim(txtBatchNo.Text)
                .Item("SubProdId") = Trim(txtCprodId.Text)
                .Item("SubBatchNo") = Trim(txtCBatchNo.Text)

                .Item("OfferId") = (cmbOfferType.SelectedValue)
                .Item("ProductOfferId") = OfferProductId
                .Item("ParentProdQty") = txtQty.Text
                .Item("SubProdQty") = txtCQty.Text

                ' Unlike the UPDATE path, this path stores the full picker value or Now, including
                ' the time of day.
                If dtpOfferFrom.Enabled = True Then
                    .Item("FromDate") = dtpOfferFrom.Value
                Else
                    .Item("FromDate") = Now
                End If
                If dtpOfferTo.Enabled = True Then
                    .Item("ToDate") = dtpOfferTo.Value
                Else
                    .Item("ToDate") = Now
                End If

                .Item("IsCardIssue") = cmbCardIssue.Text
                .Item("TaxApplied") = cmbTax.Text
                .Item("BvApplied") = cmbBv.Text
                .Item("Remarks") = txtRemarks.Text
                ' Final is set only by Enter on the parent quantity, and Clear empties it, so
                ' skipping that step saves an empty scheme.
                .Item("Scheme") = Final
                .Item("Company") = "R"
                .Item("ActiveStatus") = "Y"
            End With

            ' A row that already exists is only modified in place. A new row must be added to the
            ' table so that SaveData sees it as added.
            If dsn.Tables("ChildProductRegistration").Rows.Count > 0 Then
                DRow("SubProdId") = txtCprodId.Text
            Else
                dsn.Tables("ChildProductRegistration").Rows.Add(DRow)
            End If

            MyWs.SaveData(dsn, "ChildProductRegistration", Sql, DsnName, UserName, Passw, PErrMsg)

            ' PErrMsg starts as Nothing, and VB compares Nothing as equal to "", so the success
            ' message shows unless SaveData sets a non-empty text.
            If PErrMsg <> "" Then
                MsgBox(PErrMsg)
            Else
                MsgBox("Record Saved", MsgBoxStyle.Information, "SOBM Retail...Scheme")
            End If

            ' Only the insert path clears the fields. The UPDATE path leaves them on screen.
            Call Clear()
        End If
    End Sub


    ''' <summary>
    ''' Builds the offer text from the two quantities. With parent 2 and child 1 the label reads
    ''' "Your Offer is 2 Pe 1 Free* If Yor Are Confirm Then Press Ctl+C", and Final becomes "Your
    ''' Offer is 2 Pe 1 Free". It then starts the blink and ends with focus on the tax combo.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            lblOffer.Text = "Your Offer is " & txtQty.Text & " Pe " & txtCQty.Text & " Free*" & " If Yor Are Confirm Then Press Ctl+C"
            Dim Str As String
            Str = lblOffer.Text
            Dim a() As String = Str.Split("*")
            Final = a(0)

            MsgBox(Str)
            lblOffer.Focus()
            Me.TmBlink.Enabled = True
            Me.TmBlink.Start()

            Me.cmbTax.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Lists the BatchNo column of the query's rows in Lvw, clearing the list first. TblName must
    ''' match the table name passed to RetrData, because the rows are read back by that name.
    ''' </summary>
    Public Function FillSubBatch(ByRef Lvw As ListView, ByVal TblName As String, ByVal query As String)
        Dim cmd As SqlCommand
        Dim lvwPanellingParty As ListViewItem = New ListViewItem
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim sqlda As New SqlDataAdapter(query, cnn)

        MyWs.RetrData(ds, TblName, query, DsnName, UserName, Passw)


        If Lvw.Items.Count > 0 Then
            Lvw.Items.Clear()
        End If
        If ds.Tables(TblName).Rows.Count > 0 Then

            Dim i As Integer
            For i = 0 To ds.Tables(TblName).Rows.Count - 1
                lvwPanellingParty = New ListViewItem(CStr(ds.Tables(TblName).Rows(i).Item("BatchNo")))

                Lvw.Items.Add(lvwPanellingParty)

            Next
        End If
    End Function

    ''' <summary>
    ''' Fills Lvw with BatchNo values in the same way as FillSubBatch, and is used for the parent
    ''' batch list.
    ''' </summary>
    Public Function FillPrimaryBatch(ByRef Lvw As ListView, ByVal TblName As String, ByVal query As String)
        Dim cmd As SqlCommand
        Dim lvwPanellingParty As ListViewItem = New ListViewItem
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim sqlda As SqlDataAdapter

        MyWs.RetrData(ds, TblName, query, DsnName, UserName, Passw)

        If Lvw.Items.Count > 0 Then
            Lvw.Items.Clear()
        End If
        If ds.Tables(TblName).Rows.Count > 0 Then

            Dim i As Integer
            For i = 0 To ds.Tables(TblName).Rows.Count - 1
                lvwPanellingParty = New ListViewItem(CStr(ds.Tables(TblName).Rows(i).Item("BatchNo")))

                Lvw.Items.Add(lvwPanellingParty)

            Next
        End If
    End Function
    ''' <summary>
    ''' Enter on the child code opens the child batch list only for product type 1 and selects its
    ''' first entry so that lvwSubBatchNo_KeyDown has a selection to read. Type 2 hides the list;
    ''' any other value does nothing.
    ''' </summary>
    Private Sub txtCprodId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCprodId.KeyDown
        If e.KeyCode = Keys.Enter Then
            If OfferProductId = 1 Then
                Me.lvwSubBatchNo.Visible = True
                Call FillSubBatch(Me.lvwSubBatchNo, "M_BatchMaster", "Select BatchNo from M_BatchMaster where ProdId='" & Replace(txtCprodId.Text, "'", "''") & "' and Company='R' ")
                If lvwSubBatchNo.Items.Count > 0 Then
                    lvwSubBatchNo.Items(0).Selected = True
                End If
            ElseIf OfferProductId = 2 Then
                lvwSubBatchNo.Visible = False
              
            End If
          
        End If

    End Sub

    ''' <summary>
    ''' Enter copies the selected batch into the child batch box, hides the list and moves to the
    ''' parent quantity.
    ''' </summary>
    Private Sub lvwSubBatchNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwSubBatchNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.lvwSubBatchNo.Items.Count > 0 Then
                Me.txtCBatchNo.Text = lvwSubBatchNo.SelectedItems(0).Text
                Me.lvwSubBatchNo.Visible = False
                Me.txtQty.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter on the parent code always opens the parent batch list, whatever the product type, and
    ''' preselects its first entry.
    ''' </summary>
    Private Sub txtProdId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdId.KeyDown
        If e.KeyCode = Keys.Enter Then
            lvwPBatchNo.Visible = True
            Call FillPrimaryBatch(Me.lvwPBatchNo, "M_BatchMaster", "Select BatchNo from M_BatchMaster where ProdId='" & Replace(txtProdId.Text, "'", "''") & "'and Company='R'")
            If lvwPBatchNo.Items.Count > 0 Then
                lvwPBatchNo.Items(0).Selected = True
            End If
        End If


    End Sub

    Private Sub cmbProductType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProductType.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Enter copies the selected parent batch, hides the list and moves to the parent quantity.
    ''' </summary>
    Private Sub lvwPBatchNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwPBatchNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.lvwPBatchNo.Items.Count > 0 Then
                Me.txtBatchNo.Text = lvwPBatchNo.SelectedItems(0).Text
                Me.lvwPBatchNo.Visible = False
                Me.txtQty.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Focus moves to the Save button, where a further Enter presses it.
    ''' </summary>
    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmdSave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' OfferId 1 sends focus to the From date; any other id skips to the child code.
    ''' </summary>
    Private Sub cmbOfferType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOfferType.KeyDown
        If e.KeyCode = Keys.Enter Then
            OfferId = cmbOfferType.SelectedValue
            If OfferId = 1 Then
                Me.dtpOfferFrom.Focus()
            Else
                Me.txtCprodId.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter on the inactive radio button is another way to save, after a Yes confirmation.
    ''' </summary>
    Private Sub RbActiveN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbActiveN.KeyDown
        If e.KeyCode = Keys.Enter Then
            If (MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                SaveRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Product type is the first stop in the Enter chain. It sets OfferProductId before the offer
    ''' type and the child code are reached.
    ''' </summary>
    Private Sub cmbProductType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProductType.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbOfferType.Focus()
            OfferProductId = cmbProductType.SelectedValue
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveRecord()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties the text boxes, the card, BV and tax combos, and Final. The offer and product type
    ''' combos, the date pickers, the radio buttons, lblOffer and ModeModify keep their current
    ''' state.
    ''' </summary>
    Private Sub Clear()
        Me.txtProdId.Text = ""
        Me.txtCprodId.Text = ""
        Me.txtProductName.Text = ""
        Me.txtCProductName.Text = ""
        Me.txtBatchNo.Text = ""
        Me.txtCBatchNo.Text = ""
        Me.txtMrp.Text = ""
        Me.txtDp.Text = ""
        Me.txtBv.Text = ""
        Me.txtCMrp.Text = ""
        Me.txtCDp.Text = ""
        Me.txtCBv.Text = ""
        Me.cmbCardIssue.Text = ""
        Me.cmbBv.Text = ""
        Me.txtQty.Text = ""
        Me.txtCQty.Text = ""
        Me.cmbTax.Text = ""
        Me.txtRemarks.Text = ""
        Final = ""
    End Sub

   
    Private Sub txtCprodId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCprodId.TextChanged

    End Sub
End Class
