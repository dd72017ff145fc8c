' Maintains the product master through one keyboard-driven form with three areas: the product list
' lvwBispl, the entry panel pnlControls and the search panel pnlSearchControls. Ctrl+N on the list
' clears and opens the entry panel for a new product, and Enter on a list row loads that row
' through FillForm with ModeModify set. Ctrl+F opens search, whose Enter runs Search and then
' FillList to refill the list. Typing a costing runs GeneratePrice, which derives BV from MRP,
' costing and, out of state, tax. GenerateProductCode fills the shared fields value and
' ProductCode, which SaveRecord writes into its INSERT.
Imports System.Data.SqlClient
Partial Public Class frmProductMaster
    ''' <summary>
    ''' Passed by reference to LoadCategory, which replaces it with a one-element array; the
    ''' category combo takes its values from data binding instead.
    ''' </summary>
    Dim LCat() As String
    Dim LTax() As String
    ''' <summary>
    ''' Declared with upper bound 8, so it has nine slots, of which Load fills indexes 0 to 7. These
    ''' names are also the column aliases in every search query, because FillList reads each result
    ''' row by these names.
    ''' </summary>
    Dim DisplayFields(8) As String
    ''' <summary>
    ''' Holds only the bare file name chosen in lblBrowse_LinkClicked, with no folder; ValidateData
    ''' rejects an empty value and TestSave writes it as ImagePath.
    ''' </summary>
    Dim file_Name As String
    ''' <summary>
    ''' Prefix plus sequence number built by GenerateProductCode and copied into txtProdCode.
    ''' </summary>
    Dim ProductCode As String
    ''' <summary>
    ''' True once FillForm loads an existing row and False after Ctrl+N; cmbProductType_KeyDown
    ''' generates a new code only while it is False.
    ''' </summary>
    Dim ModeModify As Boolean
    ''' <summary>
    ''' Numeric part of the generated code. SaveRecord stores it in the ProductCode column and
    ''' stores the prefixed code in ProdId, so the next MAX(ProductCode)+1 continues the sequence.
    ''' </summary>
    Dim value As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Order matters here: CtrImg must fill the ctr slots before BackImage reads them, and
    ''' DisplayFields must be filled before Ctrl+F search or FillList use the names. The code, DP
    ''' and BV boxes are read-only because GenerateProductCode and GeneratePrice fill them.
    ''' </summary>
    Private Sub frmProductMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '***********************************************************************************************************************
        'The KeyPreview property is set to true so that KeyPress, KeyDown and KeyUp events are raised before the ControlKeyPress,
        'ControlKeyDown and ControlKeyUp events. Use this e.KeyChar=ChrW(Keys.Enter) etc. to hadle the key pressed
        '***********************************************************************************************************************
        Me.KeyPreview = True
        path()
        CtrImg()
        ' Each of the six controls gets its own Image loaded from FormBg.Jpg under modCon.AppPath;
        ' if the file is missing or unreadable, Image.FromFile throws and the form load stops
        ' here.
        BackImage(Me, modCon.AppPath & "FormBg.Jpg", ctr)
        LoadPurchase()
        ' Binds the category combo to the cached category table before any code generation reads
        ' its SelectedValue.
        LoadCategory(cmbCategory, LCat)
        ' Renaming any entry here changes the list headers, the search field choices and the names
        ' FillList looks up in each row, so the SQL aliases must change with it.
        DisplayFields(0) = "ProductCode"
        DisplayFields(1) = "ProductName"
        DisplayFields(2) = "MRP"
        DisplayFields(3) = "DP"
        DisplayFields(4) = "BV"
        DisplayFields(5) = "Image"
        DisplayFields(6) = "ImageLocation"
        DisplayFields(7) = "Status"
        txtProdCode.ReadOnly = True
        txtDp.ReadOnly = True
        txtBv.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Fills slots 0 to 5 of the shared ctr array, ending with the form itself; BackImage indexes
    ''' exactly these six slots.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Product Master"
        lblHeader.TextAlign = Drawing.ContentAlignment.MiddleCenter
        ctr(0) = lblHeader
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = pnlButton
        ctr(5) = pnlSearchControls
    End Sub
    ''' <summary>
    ''' Because ctr is typed Object, every element is accessed late-bound, so each slot must hold a
    ''' control that exposes BackgroundImage.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(0).BackgroundImage = Image.FromFile(imgpath)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
    End Function
    ''' <summary>
    ''' Binds cmbCategory directly to GroupDs table M_CatMaster, showing CatName and returning CatId
    ''' as SelectedValue, which GenerateProductCode and SaveRecord rely on. An exception is reported
    ''' in a message box and leaves the binding unchanged.
    ''' </summary>
    Private Sub LoadCategory(ByRef cmb As ComboBox, ByRef CatCd() As String)
        Dim dt As DataTable
        Dim Qry As String
        Dim i As Integer
        Dim DtAd As SqlDataAdapter
        Dim dr As DataRow
        dt = New DataTable
        CatCd = New String(0) {}
        dt = GroupDs.Tables("M_CatMaster").Clone
        Try
            dt.ImportRow(dr)
            ' The combo is bound to the shared table itself, so FillForm can later select an item
            ' by setting Text to a CatName.
            cmbCategory.DataSource = GroupDs.Tables("M_CatMaster")
            cmbCategory.DisplayMember = "CatName"
            cmbCategory.ValueMember = "CatId"
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ''' <summary>
    ''' GeneratePrice and cmbPurchase_SelectedIndexChanged test for text equal to
    ''' modCon.SoldStateName, so any other text, including an empty selection, takes the
    ''' out-of-state, taxed path.
    ''' </summary>
    Private Sub LoadPurchase()
        cmbPurchase.Items.Add(modCon.SoldStateName)
        cmbPurchase.Items.Add("Out Of " & modCon.SoldStateName)
    End Sub
    ''' <summary>
    ''' Example in state with MRP 1000 and costing 200: Bv is 7% of MRP = 70 and GTax = 270, so Dp =
    ''' 730, which becomes modCon.Bv and shows as BV 730. Out of state with tax 5, GTax = 50, so
    ''' 1000 - (70 + 200 + 50) = 680. The local Bv is only the 7% share; the displayed BV is the
    ''' remainder, clamped at 0.
    ''' </summary>
    Private Sub GeneratePrice()
        Dim Costing, Vtax, GTax, Mrp, Dp, Bv As Double
        Dim ChkBv As Double
        Dim dt As New DataTable
        If cmbPurchase.Text = modCon.SoldStateName Then
            ' An empty or non-numeric MRP makes CType throw InvalidCastException, and it is not
            ' caught here, so it surfaces from whichever event called GeneratePrice.
            Mrp = CType(txtMrp.Text, Double)

            Bv = (Mrp * 7 / 100)
            If txtCosting.Text = "" Then
                Costing = 0
            Else
                ' If the costing text is not numeric, the message appears, the box is focused and
                ' Costing stays 0, so the calculation continues as if no costing had been entered.
                Try
                    Costing = CType(txtCosting.Text, Double)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    txtCosting.Focus()
                End Try
            End If
            GTax = Bv + Costing
            Dp = Mrp - GTax
            ' The result is kept in the shared modCon.Bv, so other modules see the last computed
            ' value.
            modCon.Bv = Dp
            If modCon.Bv < 0 Then
                modCon.Bv = 0
            End If

            ' DP displays MRP unchanged; only BV carries the computed remainder.
            txtDp.Text = Mrp
            ' ChkBv is the signed distance to a whole number. For 680.03, the fraction 0.03 is
            ' below 0.05, giving round(680 - 680.03, 2) = -0.03. For 680.6, the value rounds to
            ' 681, and 681 - 680.6 formats as ".40", which parses back to 0.4.
            Dim ChkVal, Rem1 As Double
            ChkVal = modCon.Bv
            Rem1 = Math.Floor(ChkVal)
            If (ChkVal - Rem1) < 0.05 Then
                ChkBv = Math.Round(Rem1 - ChkVal, 2)
            Else
                ChkBv = CType(Format(CType(Math.Round(ChkVal), Integer) - ChkVal, "#####.00"), Double)
            End If
            ' Math.Round with 0 digits rounds midpoints to the even number, so 680.5 shows 680 and
            ' 681.5 shows 682.
            txtBv.Text = Math.Round(modCon.Bv, 0)

        ElseIf cmbPurchase.Text <> modCon.SoldStateName Then
            ' Same steps as the in-state branch, except that a tax percentage of MRP is also
            ' subtracted before the clamp.
            Mrp = CType(txtMrp.Text, Double)

            Bv = (Mrp * 7 / 100)
            If txtCosting.Text = "" Then
                Costing = 0
            Else
                Try
                    Costing = CType(txtCosting.Text, Double)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    txtCosting.Focus()
                End Try
            End If
            ' An empty tax box throws here; Clear sets it to "0" before costing is cleared, so
            ' recalculation after Clear can parse it.
            Vtax = CType(txtTax.Text, Double)
            GTax = CType(Mrp * Vtax / 100, Double)
            Dp = Bv + Costing + GTax
            Dp = Mrp - Dp
            modCon.Bv = Dp
            If modCon.Bv < 0 Then
                modCon.Bv = 0
            End If

            txtDp.Text = Mrp
            Dim ChkVal, Rem1 As Double
            ChkVal = modCon.Bv
            Rem1 = Math.Floor(ChkVal)
            If (ChkVal - Rem1) < 0.05 Then
                ChkBv = Math.Round(Rem1 - ChkVal, 2)
            Else
                ChkBv = CType(Format(CType(Math.Round(ChkVal), Integer) - ChkVal, "#####.00"), Double)
            End If
            txtBv.Text = Math.Round(modCon.Bv, 0)

        End If

    End Sub

    ''' <summary>
    ''' Fills the combo with a blank first entry and then each TaxType, keeping TaxCd(i + 1) as the
    ''' TaxId for combo index i + 1; index 0, the blank, has no id. With two rows, TaxCd ends with
    ''' three slots. The combo text ends on the last row's TaxType, and a failed query leaves only
    ''' the blank.
    ''' </summary>
    Private Sub LoadTaxType(ByRef cmb As ComboBox, ByRef TaxCd() As String)
        Dim Qry As String
        Dim i As Integer
        Dim J As String
        Dim DtAd As SqlDataAdapter
        Dim dt As New DataTable
        TaxCd = New String(0) {}
        Qry = "Select * from TaxType "
        DtAd = New SqlDataAdapter(Qry, cnn)
        Try
            DtAd.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim Preserve TaxCd(1)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                cmb.Items.Add(dt.Rows(i).Item("TaxType"))
                ReDim Preserve TaxCd(i + 1)
                TaxCd(i + 1) = CType(dt.Rows(i).Item("TaxId"), String)
                J = Trim(CType(dt.Rows(i).Item("TaxId"), String))
                cmb.Text = Trim(CType(dt.Rows(i).Item("TaxType"), String))
            Next
        End If

    End Sub


    ''' <summary>
    ''' With KeyPreview on, this handler runs before the focused control's handler. While the entry
    ''' panel is showing, Enter returns at once, so Ctrl+S below is not reached for it, and Escape
    ''' asks before hiding the panel and returning to the list. While the panel is hidden, Escape
    ''' asks before closing, and any other key moves focus to the list.
    ''' </summary>
    Private Sub frmProductMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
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
        ' Comparing ModifierKeys for equality means Ctrl must be the only modifier held, so
        ' Ctrl+Shift+S does not save. This check runs whether or not the entry panel is showing.
        If e.KeyCode = Keys.S And Control.ModifierKeys = Keys.Control Then
            SaveRecord()
        End If
        If e.KeyCode = Keys.R And Control.ModifierKeys = Keys.Alt Then
        End If
    End Sub
    ''' <summary>
    ''' Mode False, or a list with no headers yet, adds the eight headers. Mode True is for refills
    ''' from search, where the headers already exist.
    ''' </summary>
    Public Function FillList(ByRef Lvw As ListView, ByVal query As String, ByVal cnn As SqlClient.SqlConnection,
   ByRef Displayfld As String(), ByVal Mode As Boolean)
        ' The eight DisplayFields columns are added to Dt before Fill, as String columns by
        ' default. Fill matches result columns by name, so the query aliases must equal these
        ' names and the values arrive as text. A failed query is reported, and the list is then
        ' built from an empty table.
        Dim DtAd As New SqlClient.SqlDataAdapter(query, cnn)
        Dim Dt As DataTable
        Dim cmd As SqlCommand
        Dim i As Integer
        Dim Lvi As New ListViewItem
        Dt = New DataTable
        Try
            Dt.Columns.Add(Displayfld(0))
            Dt.Columns.Add(Displayfld(1))
            Dt.Columns.Add(Displayfld(2))
            Dt.Columns.Add(Displayfld(3))
            Dt.Columns.Add(Displayfld(4))
            Dt.Columns.Add(Displayfld(5))
            Dt.Columns.Add(Displayfld(6))
            Dt.Columns.Add(Displayfld(7))
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' New headers take the DisplayFields names, with fixed widths from 80 to 120 pixels.
        If Mode = False Or Lvw.Columns.Count = 0 Then
            Lvw.Columns.Add(Displayfld(0).ToString(), 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString(), 120, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString(), 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString(), 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString(), 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString(), 80, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(6).ToString(), 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(7).ToString(), 80, HorizontalAlignment.Left)
        ElseIf Mode = True Then

        End If
        ' The shown callers always pass lvwBispl as Lvw, so this clears the list being refilled.
        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()
        End If
        If Dt.Rows.Count > 0 Then
            For i = 0 To Dt.Rows.Count - 1
                With Dt.Rows(i)
                    ' Code, name and MRP are cast without a null check, so a DBNull in those
                    ' columns makes CType throw InvalidCastException.
                    Lvi = New ListViewItem(CType(.Item(Displayfld(0)), String))
                    Lvi.SubItems.Add(CType(.Item(Displayfld(1)), String))
                    Lvi.SubItems.Add(CType(.Item(Displayfld(2)), String))

                    If IsDBNull(.Item(Displayfld(3))) Then
                        Lvi.SubItems.Add("")
                    Else
                        Lvi.SubItems.Add(CType(.Item(Displayfld(3)), String))
                    End If
                    If IsDBNull(.Item(Displayfld(4))) Then
                        Lvi.SubItems.Add("")
                    Else
                        Lvi.SubItems.Add(CType(.Item(Displayfld(4)), String))
                    End If
                    ' The Image flag maps Y to Available and N to Not Available. Any other string
                    ' adds no sub-item, which shifts ImageLocation and Status one column left for
                    ' that row.
                    If .Item(Displayfld(5)) = "Y" Then
                        Lvi.SubItems.Add("Available")
                    ElseIf .Item(Displayfld(5)) = "N" Then
                        Lvi.SubItems.Add("Not Available")
                    End If

                    If IsDBNull(.Item(Displayfld(6))) Then
                        Lvi.SubItems.Add("")
                    Else
                        Lvi.SubItems.Add(CType(.Item(Displayfld(6)), String))
                    End If

                    ' An inactive product shows in red and an active one in black. The search
                    ' handlers later recolour every row black on light gray.
                    If .Item(Displayfld(7)) = "N" Then
                        Lvi.SubItems.Add("Deactive")
                        Lvi.ForeColor = Color.Red
                    ElseIf .Item(Displayfld(7)) = "Y" Then
                        Lvi.SubItems.Add("Active")
                        Lvi.ForeColor = Color.Black
                    End If
                    Lvw.Items.Add(Lvi)
                End With
            Next
        End If

    End Function



    ''' <summary>
    ''' GetFileName strips the folder, so an empty result means no file was chosen. Cancelling after
    ''' an earlier choice keeps the dialog's previous FileName and shows no message. The Bitmap
    ''' resolves the bare name against the process's current directory.
    ''' </summary>
    Private Sub lblBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        OFPictureDlg.ShowDialog()
        file_Name = System.IO.Path.GetFileName(OFPictureDlg.FileName)
        If file_Name = "" Then
            MsgBox("Please Select Image")
            Exit Sub
        End If
        Dim btm As New Bitmap(file_Name)
    End Sub

    ''' <summary>
    ''' Enter on either status radio button asks before saving, so Enter on the last entry field
    ''' acts as the save shortcut.
    ''' </summary>
    Private Sub RbActiveY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbActiveY.KeyDown
        If e.KeyCode = Keys.Enter Then
            If MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveRecord()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike SqlDataAdapter.Fill, which opens and closes a closed connection by itself,
    ''' ExecuteNonQuery needs cnn to be open already.
    ''' </summary>
    Private Sub TestSave()
        Dim cmd As SqlCommand
        Dim strQry As String
        Dim DtAd As SqlDataAdapter
        strQry = "Insert into M_ProductMaster(ImagePath)Values('" & SqlText(file_Name) & "')"
        cmd = New SqlCommand(strQry, cnn)
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Fetches the category prefix, then MAX(ProductCode)+1 within that category, starting at 10001
    ''' for an empty category. For example, prefix P with a stored maximum of 10005 gives value
    ''' 10006 and code P10006. The aggregate returns one row whenever RetrData fills the table;
    ''' otherwise ProductCode keeps its old value and the function returns Nothing.
    ''' </summary>
    Private Function GenerateProductCode() As String
        Dim PreFix As String
        Dim Qry As String
        Dim DtAd As SqlDataAdapter
        Dim Dt As New DataTable
        Dim Ds As New DataSet
        Dim Qry1 As String
        Qry1 = "Select Prefix from M_CatMaster where CatId='" & cmbCategory.SelectedValue & "'"
        PreFix = MyWs.GetData(Qry1, DsnName, UserName, Passw)

        Qry = "Select Case When Max(ProductCode) is Null then 10001 else Max(ProductCode)+1 end as Value from M_ProductMaster where CatId='" & cmbCategory.SelectedValue & "'"
        MyWs.RetrData(Ds, "M_Initials", Qry, DsnName, UserName, Passw)
        If Ds.Tables("M_Initials").Rows.Count > 0 Then
            value = Ds.Tables("M_Initials").Rows(0).Item("Value")
            ProductCode = PreFix & value
            GenerateProductCode = ProductCode
        End If
    End Function
    ''' <summary>
    ''' Only a new record gets a fresh code; in modify mode the code loaded by FillForm is kept.
    ''' </summary>
    Private Sub cmbProductType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If ModeModify = False Then
                GenerateProductCode()
                txtProdCode.Text = GenerateProductCode()
            End If
            txtProdName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Looks up the product whose ProdId equals the selected list row's first column and joins the
    ''' category to get CatName. Dt.Rows(0) requires a match, so an empty result throws. After
    ''' reloading the category binding, setting Text selects the matching category. Any status other
    ''' than Y checks the No button. The panel stays open and the list stays disabled until Escape
    ''' in the form KeyDown.
    ''' </summary>
    Private Sub FillForm(ByRef Conn As SqlConnection, ByVal SelValue As String, ByVal fldName As String)
        ModeModify = True
        Dim rowCnt As Integer
        Dim Qry As String
        Dim i As Integer
        Dim DtAd As SqlDataAdapter
        Dim Dt As New DataTable
        Qry = "Select a.*,b.CatName from M_ProductMaster as a,M_CatMaster as b where a.CatId=b.CatId and a.ProdId='" & SqlText(lvwBispl.SelectedItems(0).Text) & "'"
        DtAd = New SqlDataAdapter(Qry, Conn)
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        txtProdCode.Text = CType(Dt.Rows(0).Item("ProdId"), String)
        LoadCategory(Me.cmbCategory, LCat)
        cmbCategory.Text = CType(Dt.Rows(0).Item("CatName"), String)
        txtProdName.Text = CType(Dt.Rows(0).Item("ProductName"), String)
        txtDescription.Text = CType(Dt.Rows(0).Item("ProductDesc"), String)
        txtMrp.Text = CType(Dt.Rows(0).Item("Mrp"), String)
        txtDp.Text = CType(Dt.Rows(0).Item("DP"), String)
        txtBv.Text = CType(Dt.Rows(0).Item("Bv"), String)
        If Dt.Rows(0).Item("ActiveStatus") = "Y" Then
            RbActiveY.Checked = True
        Else
            RbActiveY.Checked = False
            RbActiveN.Checked = True

        End If
        lvwBispl.Enabled = False
        pnlControls.Visible = True
    End Sub

    ''' <summary>
    ''' Enter with a row selected opens it for editing. The category is locked because it decides
    ''' the code prefix.
    ''' </summary>
    Private Sub lvwBispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvwBispl.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) And lvwBispl.SelectedItems.Count > 0 Then
            FillForm(cnn, lvwBispl.SelectedItems(0).Text, "PartyCode")
            cmbCategory.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' F12 closes the form. Ctrl+N runs Clear before ModeModify is reset, so the new record starts
    ''' with MRP, tax, DP and BV at "0". Ctrl+F hides entry, shows the compact 504x104 search panel
    ''' and fills the field choices.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            Clear()
            cmbCategory.Enabled = True
            ModeModify = False
            pnlControls.Visible = True
            lvwBispl.Enabled = False
        End If
        If e.KeyCode = Keys.F And Control.ModifierKeys = Keys.Control Then
            cmbSearchItem.Text = ""
            txtSearch.Text = ""
            pnlControls.Visible = False
            pnlSearchControls.Visible = True
            pnlSearchControls.BringToFront()
            pnlSearchControls.Width = 504
            pnlSearchControls.Height = 104
            lvwBispl.Enabled = False
            lblSearchHeader.Text = CType("Searching Mode", String)
            lblSearchHeader.BackColor = Color.AliceBlue
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Enter stays on an empty category and otherwise moves on to the product name.
    ''' </summary>
    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbCategory.Text = "" Then
                cmbCategory.Focus()
            Else
                txtProdName.Focus()
            End If
        End If
    End Sub

    Private Sub RbActiveN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbActiveN.KeyDown
        If e.KeyCode = Keys.Enter Then
            If MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveRecord()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, focuses the field
    ''' and returns False. DP and BV hold "0" after Clear and so pass the non-empty test. The image
    ''' check focuses nothing, because the image is chosen through a dialog.
    ''' </summary>
    Private Function ValidateData() As Boolean
        If cmbCategory.SelectedIndex < 0 Then
            MsgBox("Please Select Category First")
            ValidateData = False
            cmbCategory.Focus()
            Exit Function
        ElseIf Trim(txtProdName.Text) = "" Then
            MsgBox("Please Enter Product Name")
            ValidateData = False
            txtProdName.Focus()
            Exit Function
        ElseIf Trim(txtMrp.Text) = "" Then
            MsgBox("Please Fill MRP")
            ValidateData = False
            txtMrp.Focus()
            Exit Function
        ElseIf Trim(txtDp.Text) = "" Then
            MsgBox(" Pls Fill Distributor Prise ")
            ValidateData = False
            txtDp.Focus()
            Exit Function

        ElseIf Trim(txtBv.Text) = "" Then
            MsgBox(" Pls Fill Business Volume ")
            ValidateData = False
            txtBv.Focus()
            Exit Function

        ElseIf file_Name = "" Then
            MsgBox("Select Product Image")
            ValidateData = False
            Exit Function
        End If
        ValidateData = True
    End Function

    Private Sub LoadItems()
        Dim Qry As String
        Dim i As Integer
        Dim DtAd As SqlDataAdapter
        Dim Dt As New DataTable
        Qry = "Select * from M_LedgerMaster"
        DtAd = New SqlDataAdapter(Qry, cnn)
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' The search field choices are the display names. txtSearch_KeyDown maps them back to real
        ' column names.
        cmbSearchItem.Items.Add(DisplayFields(0))
        cmbSearchItem.Items.Add(DisplayFields(1))
        cmbSearchItem.Items.Add(DisplayFields(2))
        cmbSearchItem.Items.Add(DisplayFields(3))
        cmbSearchItem.Items.Add(DisplayFields(4))
        cmbSearchItem.Items.Add(DisplayFields(5))
        cmbSearchItem.Items.Add(DisplayFields(6))
        cmbSearchItem.Items.Add(DisplayFields(7))
    End Sub

    ''' <summary>
    ''' Runs the query only to report when nothing matches. FillList then runs the same query again
    ''' to fill the list, so a search with no match shows the message and leaves an empty list.
    ''' </summary>
    Private Sub Search(ByRef cnn As SqlConnection, ByRef Qry As String, ByVal fldName As String, ByVal SearchValue As String)
        Dim i As Integer
        Dim DtAd As SqlDataAdapter
        Dim Dt As New DataTable
        DtAd = New SqlDataAdapter(Qry, cnn)
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Dt.Rows.Count = 0 Then
            MsgBox("No Record Found")
        End If
    End Sub

    ''' <summary>
    ''' Maps each display name to its real column: ProductCode to ProdId, Image to IsImage,
    ''' ImageLocation to ImagePath and Status to ActiveStatus. MRP, DP and BV fall to the Else
    ''' branch and are used as column names directly. Each search is a prefix LIKE 'text%', and
    ''' SqlText doubles apostrophes, so O'Neil becomes 'O''Neil%'.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Qry As String
            Dim i As Integer
            If cmbSearchItem.Text = "ProductCode" Then
                Qry = "ProdId"
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            ElseIf cmbSearchItem.Text = "ProductName" Then
                Qry = "ProductName"
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            ElseIf cmbSearchItem.Text = "Image" Then
                Qry = "IsImage"
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            ElseIf cmbSearchItem.Text = "ImageLocation" Then
                Qry = "ImagePath"
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            ElseIf cmbSearchItem.Text = "Status" Then
                Qry = "ActiveStatus"
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            Else
                Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & cmbSearchItem.Text & " like '" & SqlText(txtSearch.Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
                Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & cmbSearchItem.Text & " like '" & SqlText(txtSearch.Text) & "%'", cnn, DisplayFields, True)
            End If

            ' Hides search, re-enables the list and recolours every row black on light gray, which
            ' replaces FillList's red for inactive rows.
            pnlSearchControls.Visible = False
            lvwBispl.Enabled = True
            If lvwBispl.Items.Count > 0 Then
                For i = 0 To lvwBispl.Items.Count - 1
                    lvwBispl.Items(i).BackColor = Color.LightGray
                    lvwBispl.Items(i).ForeColor = Color.Black
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing ImageLocation grows the panel to 208 pixels high to reveal the path list, fills it
    ''' and focuses it; any other choice keeps the compact 104-pixel panel. cmbSearchItem_KeyDown
    ''' does the same on Enter.
    ''' </summary>
    Private Sub cmbSearchItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearchItem.LostFocus
        If cmbSearchItem.Text = "ImageLocation" Then
            pnlSearchControls.Width = 504
            pnlSearchControls.Height = 208
            LoadImagePath()
            lvwImageLocation.Focus()
        Else
            pnlSearchControls.Width = 504
            pnlSearchControls.Height = 104

        End If
    End Sub

    Private Sub txtSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
    End Sub

    ''' <summary>
    ''' Lists every ImagePath, with no filter or clear, and selects the first item, so Enter in
    ''' lvwImageLocation has a selection. A DBNull path makes the CType throw InvalidCastException.
    ''' </summary>
    Private Sub LoadImagePath()
        Dim i As Integer
        Dim DtAd As SqlDataAdapter
        Dim Dt As New DataTable
        Dim Lvi As New ListViewItem
        Dim Qry As String
        Qry = "Select ImagePath from M_ProductMaster"
        DtAd = New SqlDataAdapter(Qry, cnn)
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Dt.Rows.Count > 0 Then
            For i = 0 To Dt.Rows.Count - 1
                Lvi = New ListViewItem(CType(Dt.Rows(i).Item("ImagePath"), String))
                Me.lvwImageLocation.Items.Add(Lvi)
                lvwImageLocation.Items(0).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Searches by the chosen path as a prefix, hides search, recolours the rows and then copies
    ''' the path into txtSearch. SelectedItems(0) throws if nothing is selected.
    ''' </summary>
    Private Sub lvwImageLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwImageLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Qry As String
            Dim i As Integer
            Qry = "ImagePath"
            Search(cnn, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(lvwImageLocation.SelectedItems(0).Text) & "%'", cmbSearchItem.Text, txtSearch.Text)
            Me.FillList(lvwBispl, "Select ProdId as ProductCode,ProductName as ProductName,MRP as MRP,DP as DP,Bv as BV,IsImage as Image,ImagePath as ImageLocation,ActiveStatus as Status from M_ProductMaster where " & Qry & " like '" & SqlText(lvwImageLocation.SelectedItems(0).Text) & "%'", cnn, DisplayFields, True)
            pnlSearchControls.Visible = False
            lvwBispl.Enabled = True
            If lvwBispl.Items.Count > 0 Then
                For i = 0 To lvwBispl.Items.Count - 1
                    lvwBispl.Items(i).BackColor = Color.LightGray
                    lvwBispl.Items(i).ForeColor = Color.Black
                Next
            End If
            txtSearch.Text = lvwImageLocation.SelectedItems(0).Text
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty choice keeps focus here; ImageLocation goes to the path list and anything
    ''' else goes to the search text.
    ''' </summary>
    Private Sub cmbSearchItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSearchItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbSearchItem.Text = "" Then
                cmbSearchItem.Focus()
            End If
            If cmbSearchItem.Text = "ImageLocation" Then
                pnlSearchControls.Width = 504
                pnlSearchControls.Height = 208
                LoadImagePath()
                lvwImageLocation.Focus()
            Else
                pnlSearchControls.Width = 504
                pnlSearchControls.Height = 104
                txtSearch.Focus()
            End If
        End If
    End Sub
    Private Sub cmdReorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReorder.Click
    End Sub
    Private Function ChkReorder() As Boolean

    End Function
    ''' <summary>
    ''' Sets the shared modObj.ProdId and modObj.ModSave: ModSave is 1 when the code has reorder
    ''' rows joined to a group and 0 otherwise, including when the query fails.
    ''' </summary>
    Private Sub GetReorderValues()
        modObj.ProdId = txtProdCode.Text
        Dim strQry1 As String
        Dim i As Integer
        Dim Dt As New DataTable
        Dim DtAd As SqlDataAdapter
        strQry1 = "Select b.GroupId,a.GroupName,b.Qty,b.MinPurchaseQty from M_GroupMaster as a,M_Rol as b where a.GroupId=b.GroupId and b.ProdId='" & SqlText(txtProdCode.Text) & "'"
        DtAd = New SqlDataAdapter(strQry1, cnn)
        modObj.ModSave = 0
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Dt.Rows.Count > 0 Then
            modObj.ModSave = 1
        End If
    End Sub
    ''' <summary>
    ''' Same flag logic as GetReorderValues, but checks M_Rol alone without the group join.
    ''' </summary>
    Private Sub GetValues()
        modObj.ProdId = txtProdCode.Text
        Dim strQry1 As String
        Dim i As Integer
        Dim Dt As New DataTable
        Dim DtAd As SqlDataAdapter
        strQry1 = "Select * from M_Rol where ProdId='" & SqlText(txtProdCode.Text) & "'"
        DtAd = New SqlDataAdapter(strQry1, cnn)
        modObj.ModSave = 0
        Try
            DtAd.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Dt.Rows.Count > 0 Then
            modObj.ModSave = 1
            For i = 0 To Dt.Rows.Count - 1

            Next
        End If
    End Sub

    Private Sub cmbCardIssue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub cmbOnWebsite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Enter on the tax type moves on to the offer choice.
    ''' </summary>
    Private Sub cmbTaxType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            cmbOffer.Focus()
        End If
    End Sub

    Private Sub cmbOffer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOffer.SelectedIndexChanged
        If cmbOffer.Text = "Y" Then
            Exit Sub
        End If
    End Sub
    Private Sub cmbOffer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOffer.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbOffer.Text = "" Then
                cmbOffer.Focus()
            ElseIf cmbOffer.Text = "Y" Then
            ElseIf cmbOffer.Text = "N" Then
            End If

        End If
    End Sub

    ''' <summary>
    ''' Every edit of the costing recalculates DP and BV; Clear setting the box to "" also triggers
    ''' this.
    ''' </summary>
    Private Sub txtCosting_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCosting.TextChanged
        GeneratePrice()
    End Sub

    ''' <summary>
    ''' Reads the ProductCode field, which GenerateProductCode sets as a side effect. If the code
    ''' query returns no row, the previous code stays in the box.
    ''' </summary>
    Private Sub txtProdName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdName.KeyDown
        If e.KeyCode = Keys.Enter Then
            GenerateProductCode()
            txtProdCode.Text = ProductCode
        End If
    End Sub

    ''' <summary>
    ''' The tax box is enabled only for the out-of-state choice, matching the branch in
    ''' GeneratePrice that reads it.
    ''' </summary>
    Private Sub cmbPurchase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPurchase.SelectedIndexChanged
        If cmbPurchase.Text = modCon.SoldStateName Then
            txtTax.Enabled = False
            Label9.Enabled = False
        ElseIf cmbPurchase.Text <> modCon.SoldStateName Then
            txtTax.Enabled = True
            Label9.Enabled = True
        End If
    End Sub

    Private Sub txtTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax.TextChanged

    End Sub

    ''' <summary>
    ''' Builds one INSERT in which ProductCode gets the numeric value and ProdId gets the prefixed
    ''' code. CatId comes from SelectedValue unquoted, so it must be numeric. The flags are fixed:
    ''' item type S, no card issue, no discount, active, on website and company R. Text goes through
    ''' SqlText, numbers through SqlNumber, and the statement runs through MyWs.FireQuery; the form
    ''' clears only on success.
    ''' </summary>
    Private Sub SaveRecord()
        Dim strQry As String
        strQry = "Insert Into M_ProductMaster(GenerateBy,ProductCode,ProdId,CatId,ProductName,ProductDesc,ItemType,Weight,Mrp,Costing,Dp,Bv,IsCardIssue,IsDiscount,ActiveStatus,OnWebsite,Company) values("
        strQry &= " '" & SqlText(modObj.SoldCode) & "',"
        strQry &= " '" & SqlText(value) & "',"
        strQry &= " '" & SqlText(txtProdCode.Text) & "',"
        ' With no category selected, SelectedValue is Nothing and concatenates as an empty slot in
        ' the SQL text.
        strQry &= " " & cmbCategory.SelectedValue & ","
        strQry &= " '" & SqlText(txtProdName.Text) & "',"
        strQry &= " '" & SqlText(txtDescription.Text) & "',"
        strQry &= " 'S',"
        ' SqlNumber returns a blank box as it is, so an empty weight leaves an empty slot between
        ' the commas.
        strQry &= " " & SqlNumber(txtWeight.Text) & " ,"
        strQry &= "  " & SqlNumber(txtMrp.Text) & " ,"
        strQry &= "  " & SqlNumber(txtCosting.Text) & " ,"
        strQry &= "  " & SqlNumber(txtDp.Text) & " ,"
        strQry &= "  " & SqlNumber(txtBv.Text) & " ,"
        strQry &= " 'N',"
        strQry &= " 'N',"
        strQry &= " 'Y',"
        strQry &= " 'Y',"
        strQry &= " 'R')"
        If MyWs.FireQuery(strQry, DsnName, UserName, Passw) Then
            MsgBox("Record Saved")
            Clear()
        Else
            MsgBox("Record Not Saved")
        End If

    End Sub
    ''' <summary>
    ''' Doubling each apostrophe lets SQL Server read it back as a single apostrophe inside the
    ''' surrounding quoted literal, so O'Neil is stored as O'Neil.
    ''' </summary>
    Private Function SqlText(ByVal text As String) As String
        Return Replace(text, "'", "''")
    End Function
    ''' <summary>
    ''' Val reads only the leading numeric part and always uses a period as the decimal point:
    ''' "12.5kg" gives 12.5, "1,5" gives 1 and "abc" gives 0. The invariant culture keeps the output
    ''' with a period in any locale, so it stays a valid SQL number.
    ''' </summary>
    Private Function SqlNumber(ByVal text As String) As String
        If Trim(text) = "" Then
            Return text
        End If
        Return Val(text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' MRP and tax are set to "0" before the costing is cleared, because clearing the costing fires
    ''' GeneratePrice, which must then parse both; with MRP 0 it yields BV 0. Focus returns to the
    ''' purchase choice, which is the first entry field.
    ''' </summary>
    Private Sub Clear()
        txtProdCode.Text = ""
        txtProdName.Text = ""
        txtDescription.Text = ""
        txtMrp.Text = 0
        txtTax.Text = 0
        txtDp.Text = 0
        txtBv.Text = 0
        txtCosting.Text = ""
        txtWeight.Text = 0
        cmbOffer.Text = ""
        cmbPurchase.Focus()
    End Sub

    ''' <summary>
    ''' The button runs the same save as Ctrl+S and the status radio buttons.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveRecord()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter on the purchase choice normally moves on to the category.
    ''' </summary>
    Private Sub cmbPurchase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPurchase.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbPurchase.SelectedValue >= 0 Then
                cmbCategory.Focus()
            Else
                cmbPurchase.Focus()
            End If
        End If
    End Sub
End Class
