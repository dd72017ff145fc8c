''' <summary>
''' Builds a tax detail report from category, product and VAT-rate filters, shown through a report
''' viewer. On load, the category list is filled from the shared GroupDs and the VAT list from
''' M_TaxMaster for SoldStateCode. Changing the category refills the product list. Each loader keeps
''' a private array (LCat, LProduct, LTax) parallel to its combo: slot i holds the code for item i,
''' slot 0 belongs to the leading blank item, and the trailing "Show All" item has no slot.
''' PrintReport turns the combo choices into one query, binds the result to rptTaxDetail and opens
''' it in frmViewer.
''' </summary>
Public Class frmTaxReport
    Private LProduct() As String, LCat() As String, LTax() As String
    ''' <summary>
    ''' Runs only when a real category is chosen (index above 0). "Show All" lists every active
    ''' product, and any other category filters on its code from LCat. For three products the combo
    ''' becomes "", P1, P2, P3, "Show All", and ProdCd ends as {_, id1, id2, id3}.
    ''' </summary>
    Private Sub LoadProduct(ByRef cmb As ComboBox, ByRef ProdCd() As String)
        Dim Da As String
        Dim DtP As New DataTable
        Dim DsP As New DataSet
        Dim DtG As New DataTable
        cmb.Items.Clear()
        cmb.Items.Add("")
        Dim CatCd As String
        If cmbCategory.SelectedIndex > 0 Then
            ReDim ProdCd(0)
            If cmbCategory.Text = "Show All" Then
                Da = "Select * from M_ProductMaster where ActiveStatus='Y' Order By CatId"
            ElseIf cmbCategory.Text <> "Show All" Then
                Da = "Select * from M_ProductMaster where CatId='" & LCat(cmbCategory.SelectedIndex) & "' and ActiveStatus='Y' Order By CatId"
            End If
            MyWs.RetrData(DsP, "M_ProductMaster", Da, DsnName, UserName, Passw)
            ' Slot 1 exists even with no rows, so the array is never shorter than two entries.
            ReDim Preserve ProdCd(1)
            If DsP.Tables("M_ProductMaster").Rows.Count > 0 Then
                For i As Integer = 0 To DsP.Tables("M_ProductMaster").Rows.Count - 1
                    cmb.Items.Add(DsP.Tables("M_ProductMaster").Rows(i).Item("ProductName"))
                    ReDim Preserve ProdCd(i + 1)
                    ProdCd(i + 1) = DsP.Tables("M_ProductMaster").Rows(i).Item("ProdId")
                    CatCd = Trim(DsP.Tables("M_ProductMaster").Rows(i).Item("ProdId"))
                    ' Each pass overwrites the text, so the combo ends showing the last product's
                    ' name.
                    cmb.Text = Trim(DsP.Tables("M_ProductMaster").Rows(i).Item("ProductName"))
                Next
                cmb.Items.Add("Show All")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the category table already held in GroupDs rather than querying. With categories A and
    ''' B, the items are "", A, B, "Show All" and CatCd is {_, idA, idB}, so
    ''' cmbCategory.SelectedIndex 2 maps to LCat(2) = idB.
    ''' </summary>
    Private Sub LoadCategory(ByRef cmb As ComboBox, ByRef CatCd() As String)
        Dim DtP As New DataTable
        Dim DsP As New DataSet
        Dim DtG As New DataTable
        ReDim CatCd(0)
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim Preserve CatCd(1)
        Try
            If GroupDs.Tables("M_CatMaster").Rows.Count > 0 Then
                For i As Integer = 0 To GroupDs.Tables("M_CatMaster").Rows.Count - 1
                    cmb.Items.Add(GroupDs.Tables("M_CatMaster").Rows(i).Item("CatName"))
                    ReDim Preserve CatCd(i + 1)
                    CatCd(i + 1) = GroupDs.Tables("M_CatMaster").Rows(i).Item("CatId")
                    Dim MCode As String = Trim(GroupDs.Tables("M_CatMaster").Rows(i).Item("CatId"))
                    cmb.Text = Trim(GroupDs.Tables("M_CatMaster").Rows(i).Item("catName"))
                Next
                cmb.Items.Add("Show All")
            End If
        Catch ex As Exception
            ' Any failure while reading GroupDs is shown to the user and leaves the combo partly
            ' filled.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills slots 1 to 3 of ctr, which BackImage reads, so it must run before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Tax Detail"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the image file once for each of the three controls in ctr; a missing file raises from
    ''' Image.FromFile.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub frmTaxReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        ' Categories are loaded before any product list, because LoadProduct needs LCat and a
        ' category selection.
        Me.LoadCategory(cmbCategory, LCat)
        Me.LoadTax(cmbTaxPercent, LTax)
    End Sub

    ''' <summary>
    ''' Unlike the other lists, the array stores the VatTax values themselves, so PrintReport
    ''' compares a.VatTax with the chosen rate directly. Rows are distinct per state and rate,
    ''' filtered to SoldStateCode.
    ''' </summary>
    Private Sub LoadTax(ByRef cmb As ComboBox, ByRef CatCd() As String)
        Dim Da As String
        Dim DtP As New DataTable
        Dim DsP As New DataSet
        Dim DtG As New DataTable
        ReDim CatCd(0)
        cmb.Items.Clear()
        cmb.Items.Add("")
        Da = "Select Distinct StateCode,VatTax from M_TaxMaster where StateCode='" & SoldStateCode & "'"
        MyWs.RetrData(DsP, "M_TaxMaster", Da, DsnName, UserName, Passw)
        ReDim Preserve CatCd(1)
        Try
            If DsP.Tables("M_TaxMaster").Rows.Count > 0 Then
                For i As Integer = 0 To DsP.Tables("M_TaxMaster").Rows.Count - 1
                    cmb.Items.Add(DsP.Tables("M_TaxMaster").Rows(i).Item("VatTax"))
                    ReDim Preserve CatCd(i + 1)
                    CatCd(i + 1) = DsP.Tables("M_TaxMaster").Rows(i).Item("VatTax")
                    Dim MCode As String = Trim(DsP.Tables("M_TaxMaster").Rows(i).Item("StateCode"))
                    cmb.Text = Trim(DsP.Tables("M_TaxMaster").Rows(i).Item("VatTax"))
                Next
                cmb.Items.Add("Show All")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Needs a category or product index above 0; otherwise nothing is queried or shown. Every
    ''' query joins tax, category and product rows on ProdCode = ProdId and CatId, and is limited to
    ''' SoldStateCode. Only the category "Show All" branch skips the ActiveStatus filter and ignores
    ''' the other two combos. The later branches narrow by category, then product, then rate,
    ''' depending on which combos are not "Show All".
    ''' </summary>
    Private Sub PrintReport()
        Dim Da As String, DsTax As New DataSet, DtTax As New DataTable
        If cmbCategory.SelectedIndex > 0 Or cmbProduct.SelectedIndex > 0 Then
            If cmbCategory.Text = "Show All" Then
                Da = "Select a.ProdCode,a.ProdName,a.VatTax,a.CstTax,a.WithCForm,b.CatId,b.CatName,c.CatId from M_TaxMaster as a,M_CatMaster as b,M_ProductMaster as c where a.ProdCode=c.ProdId and b.CatId=c.CatId and a.StateCode='" & SoldStateCode & "' Order By a.ProdCode,b.CatId"
            ElseIf cmbProduct.Text = "Show All" And cmbCategory.Text <> "Show All" And cmbTaxPercent.Text <> "Show All" Then
                Da = "Select a.ProdCode,a.ProdName,a.VatTax,a.CstTax,a.WithCForm,b.CatId,b.CatName,c.CatId from M_TaxMaster as a,M_CatMaster as b,M_ProductMaster as c where a.ProdCode=c.ProdId and b.CatId=c.CatId and a.StateCode='" & SoldStateCode & "' And A.ActiveStatus = 'Y' and b.CatId='" & LCat(cmbCategory.SelectedIndex) & "' and a.VatTax='" & LTax(cmbTaxPercent.SelectedIndex) & "'"
            ElseIf cmbCategory.Text <> "Show All" And cmbProduct.Text = "Show All" And cmbTaxPercent.Text = "Show All" Then
                Da = "Select a.ProdCode,a.ProdName,a.VatTax,a.CstTax,a.WithCForm,b.CatId,b.CatName,c.CatId from M_TaxMaster as a,M_CatMaster as b,M_ProductMaster as c where a.ProdCode=c.ProdId and b.CatId=c.CatId and a.StateCode='" & SoldStateCode & "' And A.ActiveStatus = 'Y' and b.CatId='" & LCat(cmbCategory.SelectedIndex) & "' "
            ElseIf cmbCategory.Text <> "Show All" And cmbProduct.Text <> "Show All" And cmbTaxPercent.Text = "Show All" Then
                Da = "Select a.ProdCode,a.ProdName,a.VatTax,a.CstTax,a.WithCForm,b.CatId,b.CatName,c.CatId from M_TaxMaster as a,M_CatMaster as b,M_ProductMaster as c where a.ProdCode=c.ProdId and b.CatId=c.CatId and a.StateCode='" & SoldStateCode & "' And A.ActiveStatus = 'Y' and b.CatId='" & LCat(cmbCategory.SelectedIndex) & "' and a.ProdCode='" & LProduct(cmbProduct.SelectedIndex) & "' "
            ElseIf cmbCategory.Text <> "Show All" And cmbProduct.Text <> "Show All" And cmbTaxPercent.Text <> "Show All" Then
                Da = "Select a.ProdCode,a.ProdName,a.VatTax,a.CstTax,a.WithCForm,b.CatId,b.CatName,c.CatId from M_TaxMaster as a,M_CatMaster as b,M_ProductMaster as c where a.ProdCode=c.ProdId and b.CatId=c.CatId and a.StateCode='" & SoldStateCode & "' And A.ActiveStatus = 'Y' and b.CatId='" & LCat(cmbCategory.SelectedIndex) & "' and a.ProdCode='" & LProduct(cmbProduct.SelectedIndex) & "' and a.VatTax='" & LTax(cmbTaxPercent.SelectedIndex) & "' "
            End If
            MyWs.RetrData(DsTax, "M_TaxMaster", Da, DsnName, UserName, Passw)
            ' Parameters 0 to 2 receive the sold state name, name and address, in that order. The
            ' result opens in a viewer without blocking this form.
            Dim Rpt As New rptTaxDetail
            With Rpt
                .SetDataSource(DsTax.Tables("M_TaxMaster"))
                .SetParameterValue(0, SoldStateName)
                .SetParameterValue(1, SoldName)
                .SetParameterValue(2, SoldAdd)
                Dim vf As New frmViewer(Rpt)
                vf.Show()
            End With
        End If
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Disabling the button and showing the wait cursor for the length of PrintReport blocks
        ' repeat clicks while the query runs.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call PrintReport()
        cmdShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        ' Setting the other two combos to "Show All" and locking them keeps PrintReport on its
        ' all-categories branch. Any other choice reloads the products for the new category.
        If cmbCategory.Text = "Show All" Then
            cmbTaxPercent.Text = "Show All"
            cmbProduct.Text = "Show All"
            cmbProduct.Enabled = False
            cmbTaxPercent.Enabled = False
        Else
            Me.LoadProduct(cmbProduct, LProduct)
            cmbProduct.Enabled = True
            cmbTaxPercent.Enabled = True
        End If
    End Sub

End Class
