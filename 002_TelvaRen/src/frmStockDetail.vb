' Builds a current-stock report window. On load it puts one background image on the form and two
' panels, then fills the category list and, from it, the product list; each list gets an extra
' "Show All" entry. Changing the category reloads the products, but only after MyFlag has been set
' at the end of LoadCategory. The show button picks one of four queries, depending on which lists
' read "Show All", and passes the summed stock rows to a report viewer. Closing the form detaches
' the shared image from all three controls and then disposes it once.
Imports Microsoft.VisualBasic
Imports BL = TelvaRen.clsBizLayer
Imports BC = TelvaRen.clsAppLayer
Imports System.Data.OleDb
Imports System.io
Imports System.data


Public Class frmStockDetail
    Inherits System.Windows.Forms.Form
    Dim LProduct() As String
    Dim LCat() As String
    ''' <summary>
    ''' Stays 0 until LoadCategory has bound the category list. Setting a DataSource can raise
    ''' SelectedIndexChanged before DisplayMember and ValueMember are set, so products are reloaded
    ''' on a category change only once this is 1.
    ''' </summary>
    Dim MyFlag As Integer
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Fills slots 1 to 3 that BackImage reads. Slot 0 is not touched.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Current Stock Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' ctr(1) to ctr(3) must already be filled by CtrImg. The image file is read once into an
    ''' in-memory copy that the three controls share.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        Dim img As System.Drawing.Image
        Using src As System.Drawing.Image = System.Drawing.Image.FromFile(imgpath)
            img = New System.Drawing.Bitmap(src)
        End Using
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
    End Function
    ''' <summary>
    ''' The same bitmap sits on the form and both panels, so every reference is cleared first and
    ''' the image is disposed once, when no control points to it.
    ''' </summary>
    Private Sub frmStockDetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim img As System.Drawing.Image = Me.BackgroundImage
        pnlControls.BackgroundImage = Nothing
        pnlBorder.BackgroundImage = Nothing
        Me.BackgroundImage = Nothing
        If img IsNot Nothing Then img.Dispose()
    End Sub
    Private Sub frmStockDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        path()
        CtrImg()
        ' CtrImg must run before this line so that ctr holds the three target controls.
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        ' Errors from filling the lists are shown to the user and loading carries on. An error
        ' reading the image file is not caught here.
        Try
            LoadCategory(cmbCategory)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil. Joining with "" turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(value & "", "'", "''")
    End Function

    Private Sub LoadProduct(ByRef cmb As ComboBox)
        Dim Dt, Dt1 As DataTable
        Dim mrow As DataRow
        Dim i As Integer
        Dim mSql As String
        Dim myDs As DataSet

        Dt = New DataTable
        myDs = New DataSet
        Dt1 = New DataTable

        ' A chosen category filters by its CatId. "Show All" lists every active product.
        If cmbCategory.Text <> "Show All" Then
            mSql = "Select * from M_ProductMaster where CatId='" & SqlText(cmbCategory.SelectedValue) & "' and ActiveStatus='" & "Y" & "' Order By ProductName"
        Else
            mSql = "Select * from M_ProductMaster where ActiveStatus='" & "Y" & "' Order By ProductName"
        End If


        MyWs.RetrData(myDs, "M_ProductMaster", mSql, modObj.DsnName, modObj.UserName, modObj.Passw)

        ' The "Show All" row is added after the ordered rows, so it shows last, and its ProdId is
        ' left empty.
        mrow = myDs.Tables("M_ProductMaster").NewRow
        mrow("ProductName") = "Show All"
        myDs.Tables("M_ProductMaster").Rows.Add(mrow)


        cmb.DataSource = myDs.Tables("M_ProductMaster")
        cmb.DisplayMember = "ProductName"
        cmb.ValueMember = "ProdId"

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The button stays disabled with a wait cursor while the query runs. PrintReport catches
        ' its own exceptions, so the button is always re-enabled.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        PrintReport()
        cmdShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PrintReport()
        Get_Company()
        Dim Dt As DataTable
        Dim mrow As DataRow
        Dim myDs As DataSet
        Dim mSql As String
        Dim Dt1 As DataTable
        Dim myDs1 As DataSet
        Dt = New DataTable
        myDs = New DataSet
        Dt1 = New DataTable
        myDs1 = New DataSet
        ' The trimmed display text of each list decides the branch, and the filters use
        ' SelectedValue ids. Every branch limits stock to FCode = SoldCode and groups by product,
        ' batch and category, so Qty is one total per batch. For example, a specific product with
        ' category "Show All" falls to the last branch and filters by ProdId only.
        If Trim(cmbProduct.Text) = "Show All" And Trim(cmbCategory.Text) = "Show All" Then
            mSql = "Select A.ProdId, B.ProductName, A.BatchCode, Sum(A.Qty) As Qty, C.CatName From Im_CurrentStock As A, M_ProductMaster As B, M_CatMaster As C Where A.FCode ='" & SqlText(SoldCode) & "' " & _
             " And A.ProdId = B.ProdId And B.CatId = C.CatId  Group By A.prodId, B.ProductName, A.BatchCode, C.CatName Order By ProdId"


        ElseIf Trim(cmbProduct.Text) = "Show All" And Trim(cmbCategory.Text) <> "Show All" Then
            mSql = "Select A.ProdId, B.ProductName, A.BatchCode, Sum(A.Qty) As Qty, C.CatName From Im_CurrentStock As A, M_ProductMaster As B, M_CatMaster As C Where A.FCode ='" & SqlText(SoldCode) & "'" & _
            " And A.ProdId = B.ProdId And B.CatId = C.CatId and c.CatId='" & SqlText(cmbCategory.SelectedValue) & "' " & _
            " Group By A.prodId, B.ProductName, A.BatchCode, C.CatName Order By ProdId"


        ElseIf Trim(cmbProduct.Text) <> "Show All" And Trim(cmbCategory.Text) <> "Show All" Then
            mSql = "Select A.ProdId, B.ProductName, A.BatchCode, Sum(A.Qty) As Qty, C.CatName From Im_CurrentStock As A, M_ProductMaster As B, M_CatMaster As C Where A.FCode ='" & SqlText(SoldCode) & "'" & _
            " And A.ProdId = B.ProdId And B.CatId = C.CatId and a.ProdId='" & SqlText(cmbProduct.SelectedValue) & "' and c.CatId='" & SqlText(cmbCategory.SelectedValue) & "' " & _
            " Group By A.prodId, B.ProductName, A.BatchCode, C.CatName Order By ProdId"

        ElseIf Trim(cmbProduct.Text) <> "Show All" And Trim(cmbCategory.Text) = "Show All" Then
            mSql = "Select A.ProdId, B.ProductName, A.BatchCode, Sum(A.Qty) As Qty, C.CatName From Im_CurrentStock As A, M_ProductMaster As B, M_CatMaster As C Where A.FCode ='" & SqlText(SoldCode) & "'" & _
             " And A.ProdId = B.ProdId And B.CatId = C.CatId and a.ProdId='" & SqlText(cmbProduct.SelectedValue) & "'" & _
             " Group By A.prodId, B.ProductName, A.BatchCode, C.CatName Order By ProdId"


        End If

        Try
            MyWs.RetrData(myDs, "Im_CurrentStock", mSql, modObj.DsnName, modObj.UserName, modObj.Passw)

            Dim Report As New CurrentStockRpt
            Report.SetDataSource(myDs.Tables("Im_CurrentStock"))

            With Report
                ' Report parameter 0 gets the title with PartyName appended.
                Report.SetParameterValue(0, "Current Stock Report" & " " & "Of " & PartyName)
            End With


            Dim frmReportViewer As New frmViewer(Report)
            frmReportViewer.Show()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub LoadCategory(ByRef cmb As ComboBox)
        Dim Dt As DataTable
        Dim mrow As DataRow
        Dim i As Integer
        Dim mSql, Spc As String
        Dim myDs As DataSet

        Dt = New DataTable
        myDs = New DataSet
        Dim Dt1 As DataTable = New DataTable()
        ' The "Show All" row goes into the shared GroupDs table only if it is not already there,
        ' so opening the form again does not duplicate it. The row stays in that table afterwards.
        If GroupDs.Tables("M_CatMaster").Select("CatName = 'Show All'").Length = 0 Then
            mrow = GroupDs.Tables("M_CatMaster").NewRow
            mrow("CatName") = "Show All"
            GroupDs.Tables("M_CatMaster").Rows.Add(mrow)
        End If

        cmb.DataSource = GroupDs.Tables("M_CatMaster")
        cmb.DisplayMember = "CatName"
        cmb.ValueMember = "CatId"
        MyFlag = 1
        ' Products are loaded here directly, because category events fired during binding were
        ' ignored while MyFlag was still 0.
        LoadProduct(cmbProduct)
    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        If MyFlag = 1 Then
            LoadProduct(cmbProduct)
        End If
    End Sub

    Private Sub frmStockDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, the same as Tab.
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
