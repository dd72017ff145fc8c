''' <summary>
''' Lets the user enter VAT, CST and C-form values for each product in a grid, then writes them to
''' M_TaxMaster under the state in SoldStateCode. On load it sets the background images, builds the
''' grid columns and binds the product combo to active products of item type 'S'. The fields rw and
''' cl hold the active cell; RowColChange and GotFocus set them, while KeyDown, LeaveRow,
''' CheckDuplicate and SaveRecord read them. Pressing Enter moves along a row: the product column
''' fills in the code, the VAT column checks the category, and the CST column appends a new row.
''' Saving walks the grid rows and updates the tax record for each product and state, or adds one if
''' none exists.
''' </summary>
Public Class frmTaxRegistration
    ''' <summary>
    ''' rw and cl are the current grid row and column, shared by every grid handler and by
    ''' SaveRecord; CatId keeps the category from the last LoadCategory call.
    ''' </summary>
    Dim rw, cl, CatId As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Row 0 holds the headers and data starts at row 1. Column 1 is the product combo filled by
    ''' FillProductValues, and column 2 is locked, so a product code only arrives there when Enter
    ''' copies it from the combo.
    ''' </summary>
    Private Sub LoadGridProperty()
        With dtInward
            .Cols = 6
            With .Cell(0, 1)
                .Text = "Product Name"
            End With
            With .Cell(0, 2)
                .Text = "Product Code"
            End With
            With .Cell(0, 3)
                .Text = "VAT Tax"
            End With
            With .Cell(0, 4)
                .Text = "CST Tax"
            End With
            With .Cell(0, 5)
                .Text = "With C Form"
            End With
            With .Column(1)
                .CellType = FlexCell.Grid.CellTypeEnum.ComboBox
                .Width = 300
            End With
            With .Column(2)
                .Width = 100
                .Locked = True
            End With
        End With
    End Sub
    '***************************************************************
    '*               Description:   This Module used for Back Images      * 
    '***************************************************************
    Private Sub CtrImg()
        ' Slots 1 to 3 of ctr must be filled before BackImage runs, because BackImage reads
        ' exactly these three slots.
        lblHeader.Text = "Online Tax Registration"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me

    End Sub
    Public Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ' Each control gets its own Image loaded from the file, which is why FormClosed disposes
        ' each one separately.
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)

    End Function
    '***************************************************************
    '*               Description:   This Module used for Loading Form     * 
    '***************************************************************
    Private Sub frmTaxRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see Escape before the focused control does.
        Me.KeyPreview = True

        path()
        ' CtrImg must run before BackImage, or the ctr slots it reads would be empty.
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()

        ' The binding targets ComboBox(1), so it must follow LoadGridProperty, which makes column
        ' 1 a combo.
        FillProductValues()
    End Sub
    '***************************************************************
    '*               Description:   Filling Product Values        *  
    '***************************************************************
    Private Sub FillProductValues()
        Dim i As Integer
        Dim dsSales As New DataSet
        ' The display text joins the id and the name, for example "P01 - Shirt". ProdId is the
        ' value member, and KeyDown copies it into column 2.
        Dim dstaName As String = "Select ProdId + ' - ' + ProductName as ProductName,ProdId from M_ProductMaster where " _
            & "ActiveStatus='Y' and ItemType='S' Order By CatId"
        MyWs.RetrData(dsSales, "M_ProductMaster", dstaName, DsnName, UserName, Passw)
        ' If no active products come back, the combo is left unbound.
        If dsSales.Tables("M_ProductMaster").Rows.Count > 0 Then
            dtInward.ComboBox(1).DataSource = dsSales.Tables("M_ProductMaster")
            dtInward.ComboBox(1).AutoComplete = True
            dtInward.ComboBox(1).DisplayMember = "ProductName"
            dtInward.ComboBox(1).ValueMember = "ProdId"
        End If

    End Sub
    '***************************************************************
    '*               Description:   used for GotFocus Grid        * 
    '***************************************************************
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col
        ' Focus on the header corner (0,0) is moved to the first data cell.
        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub

    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter on the product column copies the selected ProdId into column 2. It also locks
            ' column 5 and presets it to "2".
            If cl = 1 Then
                dtInward.Cell(rw, 2).Text = dtInward.ComboBox(1).GetItemValue(dtInward.ComboBox(1).SelectedIndex)
                dtInward.Focus()
                dtInward.Cell(rw, 2).SetFocus()
                dtInward.Cell(rw, 5).Locked = True
                dtInward.Cell(rw, 5).Text = "2"

            ElseIf cl = 3 Then
                ' A blank product code becomes 0, so LoadCategory is always given a value.
                If dtInward.Cell(rw, 2).Text = "" Then
                    dtInward.Cell(rw, 2).Text = 0
                End If

                ' A VAT of exactly "0" zeroes CST and C form, ends the row early and moves to
                ' column 0 of a newly appended row.
                If dtInward.Cell(rw, 3).Text = "0" Then
                    dtInward.Cell(rw, 4).Text = "0"
                    dtInward.Cell(rw, 5).Text = "0"
                    dtInward.Rows += 1
                    dtInward.Focus()
                    dtInward.Cell(rw + 1, 0).SetFocus()
                End If
                ' Uses the row's product code; category 5 products must
                ' carry 0 % VAT.
                If LoadCategory(dtInward.Cell(rw, 2).Text) = True Then
                    ' For example, a category-5 product with VAT "5" gets a warning, and focus
                    ' returns to its row.
                    If Val(dtInward.Cell(rw, 3).Text) > 0 Then
                        MsgBox("Kit Cloths having 0 % Tax", MsgBoxStyle.OKOnly)
                        dtInward.Focus()
                        dtInward.Cell(rw, 2).SetFocus()
                    End If
                End If
            Else
                ' A blank CST becomes 0. Enter in column 4 always appends a row and moves focus to
                ' it.
                If cl = 4 Then
                    If dtInward.Cell(rw, 4).Text = "" Then
                        dtInward.Cell(rw, 4).Text = 0
                    End If
                End If

                If cl = 4 Then
                    dtInward.Rows += 1
                    dtInward.Focus()
                    dtInward.Cell(rw + 1, 0).SetFocus()
                End If
            End If

            ' The duplicate check runs after Enter in any column. Its result only ends the handler
            ' early.
            If CheckDuplicate() = True Then
                Exit Sub
            End If

        End If

    End Sub
    Private Function LoadCategory(ByVal ProdId As String) As Boolean
        ' Single quotes in the id are doubled before it goes into the SQL text. The looked-up
        ' value is stored as an Integer in CatId.
        Dim Strsql As String = "Select CatId from M_ProductMaster where ProdId='" & Replace(ProdId, "'", "''") & "'"
        CatId = MyWs.GetData(Strsql, DsnName, UserName, Passw)
        If CatId = 5 Then
            Return True
        End If
        Return False
    End Function
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        ' Keeps rw and cl current for the other handlers, which read them instead of their own
        ' event arguments.
        cl = e.Col
        rw = e.Row

    End Sub

    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' Removes the last grid row when row rw is that last row and has no product.
        If dtInward.Cell(rw, 1).Text = "" And rw = dtInward.Rows - 1 Then
            dtInward.Rows -= 1
        End If
    End Sub
    Private Sub SaveRecord()
        Dim dsDet As New DataSet
        Dim drPur As DataRow
        Dim Rowp As Integer
        Dim ErrMsg As String
        Dim Strsql As String

        ' This decides whether the last row is saved. With Rows = 4 (header plus rows 1–3), an
        ' empty product in the current row gives Rowp = 4 and saves rows 1–2; otherwise Rowp = 5
        ' and rows 1–3 are saved.
        If dtInward.Cell(rw, 1).Text = "" Then
            Rowp = dtInward.Rows
        Else
            Rowp = dtInward.Rows + 1
        End If

        ' The loop reuses the rw field as its counter. After it finishes, rw is Rowp - 1, and
        ' GridClear and the focus call below use that value.
        For rw = 1 To Rowp - 2
            ' Product code plus state identifies a tax record. The same query is passed to
            ' SaveData so it can write the table back.
            Strsql = "Select * from M_TaxMaster where ProdCode='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") _
                & "' and StateCode='" & SoldStateCode & "'"
            dsDet = New DataSet()
            dsDet.Reset()
            MyWs.RetrData(dsDet, "M_TaxMaster", Strsql, DsnName, UserName, Passw)
            ' An existing record is overwritten in place; otherwise a fresh row is built.
            If dsDet.Tables("M_TaxMaster").Rows.Count > 0 Then
                drPur = dsDet.Tables("M_TaxMaster").Rows(0)
            Else
                drPur = dsDet.Tables("M_TaxMaster").NewRow()
            End If
            With drPur
                .Item("ProdCode") = dtInward.Cell(rw, 2).Text
                .Item("ProdName") = dtInward.Cell(rw, 1).Text
                .Item("StateCode") = SoldStateCode
                .Item("VatTax") = dtInward.Cell(rw, 3).Text
                .Item("CstTax") = dtInward.Cell(rw, 4).Text
                .Item("WithCForm") = dtInward.Cell(rw, 5).Text
                .Item("ActiveStatus") = "Y"
                .Item("Company") = "S"
                .Item("Remarks") = "Tax Detail Entered By " & SoldCode & ""
            End With
            ' Only a newly built row has to be added to the table before saving.
            If dsDet.Tables("M_TaxMaster").Rows.Count = 0 Then
                drPur.Item("ProdCode") = dtInward.Cell(rw, 2).Text
                dsDet.Tables("M_TaxMaster").Rows.Add(drPur)
            Else
                drPur.Item("ProdCode") = dtInward.Cell(rw, 2).Text
            End If

            ' The first error stops the loop. Rows saved before it stay saved, and the success
            ' message is not shown.
            MyWs.SaveData(dsDet, "M_TaxMaster", Strsql, DsnName, UserName, Passw, ErrMsg)
            If Not ErrMsg = "" Then
                MsgBox(ErrMsg, MsgBoxStyle.Critical, "Tax Registration")
                Exit Sub
            End If

        Next
        MsgBox("RecordSaved", MsgBoxStyle.Information, "Tax Registration")
        ' Called with the post-loop rw and 5 columns, then focus returns to column 1 of that row.
        GridClear(rw, 5, dtInward)
        dtInward.Focus()
        dtInward.Cell(rw, 1).SetFocus()
        cmdSave.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    Private Function CheckDuplicate() As Boolean
        Dim Pname, BatchNo As String
        Dim Cnt As Integer

        ' The product text is compared without regard to case, and only with rows above the
        ' current one. On a match, columns 1–4 of the current row are cleared; column 5 is left as
        ' it is.
        Pname = UCase(dtInward.Cell(rw, 1).Text)
        If Pname <> "" Then
            For Cnt = 1 To rw - 1
                If UCase(dtInward.Cell(Cnt, 1).Text) = Pname Then
                    MsgBox("Product " & dtInward.Cell(rw, 1).Text & " exists already.", MsgBoxStyle.Critical)
                    CheckDuplicate = True
                    dtInward.Cell(rw, 1).Text = ""
                    dtInward.Cell(rw, 2).Text = ""
                    dtInward.Cell(rw, 3).Text = ""
                    dtInward.Cell(rw, 4).Text = ""
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                    Exit Function
                End If
            Next
            For Cnt = dtInward.Rows + 1 To dtInward.Rows - 1

                If UCase(dtInward.Cell(Cnt, 2).Text) = Pname And UCase(dtInward.Cell(Cnt, 2).Text) = BatchNo Then
                    MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' With Batch No. '" & dtInward.Cell(rw, 3).Text & "' exists already.", MsgBoxStyle.Critical)
                    CheckDuplicate = True
                    Exit Function
                End If
            Next
        End If
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Disabling the button while SaveRecord runs stops a second click from starting another
        ' save.
        cmdSave.Enabled = False
        SaveRecord()
        cmdSave.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmTaxRegistration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim img As System.Drawing.Image
        ' Disposes the three images BackImage loaded. Each BackgroundImage is cleared first so no
        ' control keeps pointing at a disposed image.
        For Each c As System.Windows.Forms.Control In New System.Windows.Forms.Control() {pnlControls, pnlBorder, Me}
            img = c.BackgroundImage
            c.BackgroundImage = Nothing
            If img IsNot Nothing Then img.Dispose()
        Next
    End Sub

    Private Sub frmTaxRegistration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' While the entry panel is visible, Enter is ignored at form level and Escape asks before
        ' hiding the panel and closing. Otherwise Escape asks with a different prompt.
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    Me.Close()
                    Exit Sub
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OKCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                    Exit Sub
                End If
            Else

            End If
        End If
    End Sub
End Class
