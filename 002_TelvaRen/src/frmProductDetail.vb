''' <summary>
''' This form lets the user pick a product category and optionally a product, then opens a product
''' report filtered by that choice. On load, the category combo is filled from the already-loaded
''' GroupDs table, and LCat receives the matching ids. When the category combo loses focus, the
''' product combo is reloaded from the database, and LProduct receives the product ids. The Show
''' button builds a query from both selections, fetches the rows and passes them to a
''' ProductDetailsrpt shown in a frmViewer. The combos and arrays share the same indexing: index 0
''' is a blank entry, and the trailing "Show All" entry has no id.
''' </summary>
Public Class frmProductDetail

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds product ids by cmbProduct position, so LProduct(i) is the ProdId of item i, starting
    ''' at 1.
    ''' </summary>
    Private LProduct() As String
    ''' <summary>
    ''' Holds category ids by cmbCategory position, filled the same way as LProduct.
    ''' </summary>
    Private LCat() As String
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the product list for the current category. If the blank category (index 0) is
    ''' selected, the combo is left holding only the blank item and ProdCd is not resized.
    ''' </summary>
    Private Sub LoadProduct(ByRef cmb As ComboBox, ByRef ProdCd() As String)
        Dim SQLStr, StkId As String
        Dim Row, Rw As Integer
        Dim TmpDs As DataSet
        Dim TmpDt As DataTable

        Dim ResultDt As DataTable = New DataTable


        TmpDs = New DataSet
        TmpDt = New DataTable

        cmb.Items.Clear()
        cmb.Items.Add("")
        If cmbCategory.SelectedIndex > 0 Then
            ReDim ProdCd(0)
            If cmbCategory.Text = "Show All" Then
                SQLStr = "Select * from M_ProductMaster where ActiveStatus='Y' and Company='S' Order By CatId"
            ElseIf cmbCategory.Text <> "Show All" Then
                ' The selected index picks the id, so category item 3 filters on LCat(3). Single
                ' quotes are doubled so the id can sit inside the SQL literal.
                SQLStr = "Select * from M_ProductMaster where CatId='" & Replace(LCat(cmbCategory.SelectedIndex), "'", "''") & "' and ActiveStatus='Y' and Company='S' Order By CatId"
            End If
            MyWs.RetrData(TmpDs, "M_ProductMaster", SQLStr, DsnName, UserName, Passw)
            ReDim Preserve ProdCd(1)
            If TmpDs.Tables("M_ProductMaster").Rows.Count > 0 Then
                For Row = 0 To TmpDs.Tables("M_ProductMaster").Rows.Count - 1
                    cmb.Items.Add(TmpDs.Tables("M_ProductMaster").Rows(Row).Item("ProductName"))
                    ' Offsetting by one keeps array and combo aligned past the blank item: the
                    ' first row goes to combo index 1 and ProdCd(1).
                    ReDim Preserve ProdCd(Row + 1)
                    ProdCd(Row + 1) = TmpDs.Tables("M_ProductMaster").Rows(Row).Item("ProdId")
                    StkId = Trim(TmpDs.Tables("M_ProductMaster").Rows(Row).Item("ProdId"))
                    ' Setting Text on every pass leaves the last product's name showing after the
                    ' loop.
                    cmb.Text = Trim(TmpDs.Tables("M_ProductMaster").Rows(Row).Item("ProductName"))
                Next
                cmb.Items.Add("Show All")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads categories from the cached GroupDs table instead of querying. Any error, such as a
    ''' missing table, is shown in a message box rather than raised.
    ''' </summary>
    Private Sub LoadCategory(ByRef cmb As ComboBox, ByRef CatCd() As String)
        Dim SQLStr, StkId As String
        Dim Row, Rw As Integer
        Dim TmpDs As New DataSet
        Dim TmpDt As New DataTable
        Dim ResultDt As DataTable = New DataTable

        ReDim CatCd(0)
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim Preserve CatCd(1)
        Try
            If GroupDs.Tables("M_CatMaster").Rows.Count > 0 Then
                For Row = 0 To GroupDs.Tables("M_CatMaster").Rows.Count - 1
                    cmb.Items.Add(GroupDs.Tables("M_CatMaster").Rows(Row).Item("CatName"))
                    ReDim Preserve CatCd(Row + 1)
                    CatCd(Row + 1) = GroupDs.Tables("M_CatMaster").Rows(Row).Item("CatId")
                    StkId = Trim(GroupDs.Tables("M_CatMaster").Rows(Row).Item("CatId"))
                    cmb.Text = Trim(GroupDs.Tables("M_CatMaster").Rows(Row).Item("catName"))

                Next
                cmb.Items.Add("Show All")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmProductDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CtrImg must run before BackImage, because it fills the ctr slots that BackImage reads.
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadCategory(cmbCategory, LCat)

    End Sub
    Private Sub CtrImg()
        lblHeader.Text = "Product Detail Report "
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub

    ''' <summary>
    ''' Copies the file image into a new Bitmap so the file can be released when src is disposed.
    ''' The copy is then applied to the first three ctr slots. Nothing is returned.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        'It accepts bakimage and controls and set image to back and control transparent
        Dim img As Image
        Using src As Image = Image.FromFile(imgpath)
            img = New Bitmap(src)
        End Using
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
    End Function
    Private Sub PrintReport()
        Dim Qry As String
        Dim TmpDs As New DataSet
        Dim TmpDt As New DataTable
        ' A report is built only if at least one combo has a non-blank choice. A blank or "Show
        ' All" product with a specific category filters by category. A specific product filters by
        ' ProdId alone.
        If cmbCategory.SelectedIndex > 0 Or cmbProduct.SelectedIndex > 0 Then
            If cmbProduct.Text = "Show All" And cmbCategory.Text = "Show All" Then
                Qry = "Select A.ProdId, A.CatId, A.ProductName, A.Mrp, A.DP, A.BV, B.CatName From M_ProductMaster As A, M_CatMaster As B Where A.CatId = B.CatId And A.ActiveStatus = 'Y' and a.Company='S'"
            ElseIf (cmbProduct.Text = "Show All" Or cmbProduct.SelectedIndex <= 0) And cmbCategory.Text <> "Show All" Then
                Qry = "Select A.ProdId, A.CatId, A.ProductName, A.Mrp, A.DP, A.BV, B.CatName From M_ProductMaster As A, M_CatMaster As B Where A.CatId = B.CatId And A.ActiveStatus = 'Y' and a.CatId='" & Replace(LCat(cmbCategory.SelectedIndex), "'", "''") & "' and a.Company='S'"
            ElseIf cmbProduct.Text <> "Show All" Then
                Qry = "Select A.ProdId, A.CatId, A.ProductName, A.Mrp, A.DP, A.BV, B.CatName From M_ProductMaster As A, M_CatMaster As B Where A.CatId = B.CatId And A.ActiveStatus = 'Y' and a.ProdId='" & Replace(LProduct(cmbProduct.SelectedIndex), "'", "''") & "' and a.Company='S'"
            End If

            ' The table is named ProductDetails so the lookup passed to SetDataSource finds it.
            MyWs.RetrData(TmpDs, "ProductDetails", Qry, DsnName, UserName, Passw)
            Dim ProductDetailsrpt As New ProductDetailsrpt
            ProductDetailsrpt.SetDataSource(TmpDs.Tables("ProductDetails"))
            Dim frmView As New frmViewer(ProductDetailsrpt)
            frmView.Show()
        End If
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The button is disabled during the report to block repeat clicks, and Finally restores it
        ' even if the report fails.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            PrintReport()
        Finally
            Me.Cursor = Cursors.Arrow
            cmdShow.Enabled = True
        End Try
    End Sub

    Private Sub cmbCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.Click

    End Sub

    Private Sub frmProductDetail_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub cmbCategory_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.LostFocus
        ' Products refresh only when the category combo loses focus, not when its selection
        ' changes.
        LoadProduct(cmbProduct, LProduct)

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
    End Sub


End Class
