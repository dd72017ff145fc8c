''' <summary>
''' Lets the user fill a FlexCell grid row by row with supplier, product, batch, barcode type,
''' barcode and remarks, then inserts each filled row into M_BarCodeMaster. Load styles the form,
''' sets up the grid columns and binds the supplier list. Pressing Enter in the grid chains the
''' lookups: a chosen supplier fills its code and loads products, and a chosen product fills its id
''' and loads the batches for that product and supplier. The fields rw and cl hold the current cell
''' and are shared by the grid events, LoadBatch and GenerateBarCode, whose save loop reuses rw as
''' its counter.
''' </summary>
Public Class frmBarCodeRegistration

    ''' <summary>
    ''' rw and cl mirror the active grid cell; LoadBatch reads the supplier code from row rw, so rw
    ''' must point at the row being edited.
    ''' </summary>
    Dim rw, cl As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Row 0 holds the headers and Rows = 2 leaves one empty data row. Column 4 is locked because
    ''' KeyDown fills it from the product list, while column 2 is locked per cell once a supplier is
    ''' picked.
    ''' </summary>
    Private Sub LoadGridProperty()
        With dtInward
            .Cols = 9
            .Rows = 2
            .Cell(0, 1).Text = "Supplier Name"
            .Cell(0, 2).Text = "Supplier Code"
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Product Code"
            .Cell(0, 5).Text = "Batch No."
            .Cell(0, 6).Text = "BarCode Type"
            .Cell(0, 7).Text = "Bar Code"
            .Cell(0, 8).Text = "Remarks"
            .Column(1).Width = 150
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
            .Column(3).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
            .Column(3).Width = 150
            .Column(4).Locked = True
            .Column(5).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
            .Column(6).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
            .Column(6).Width = 150
            .Column(7).Width = 150
            .Column(8).Width = 150

            ' KeyDown compares column 6 against these exact strings, so the item texts and those
            ' checks must match.
            .ComboBox(6).AutoComplete = True
            .ComboBox(6).Items.Add("Own")
            .ComboBox(6).Items.Add("Other Company")
            .Column(5).Mask = FlexCell.Grid.MaskEnum.GeneralMask
        End With
    End Sub

    Private Sub LoadSupplier()
        Dim MySet As New DataSet
        Dim MyStrQry As String
        Dim SplitVal() As String
        Dim TotalVal As Integer
        ' Lists only active ledgers in group 5 whose RequestTo equals SoldCode, with single quotes
        ' doubled so the code can sit inside the literal.
        MyStrQry = "Select * from M_LedgerMaster where ActiveStatus='Y' and GroupId=5 and RequestTo='" & Replace(SoldCode, "'", "''") & "'"

        MyWs.RetrData(MySet, "M_LedgerMaster", MyStrQry, DsnName, UserName, Passw)

        dtInward.Column(1).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
        dtInward.ComboBox(1).AutoComplete = True
        dtInward.ComboBox(1).DataSource = MySet.Tables("M_LedgerMaster")
        dtInward.ComboBox(1).DisplayMember = "PartyName"
        ' The list shows PartyName but its value is PartyCode, which KeyDown copies into column 2.
        dtInward.ComboBox(1).ValueMember = "PartyCode"

    End Sub


    ''' <summary>
    ''' Runs again on every Enter in a filled supplier cell and rebinds column 3. The product query
    ''' does not depend on the supplier.
    ''' </summary>
    Private Sub LoadProduct()
        Dim MySet As New DataSet
        Dim MyStrQry As String
        Dim SplitVal() As String
        Dim TotalVal As Integer
        MyStrQry = "Select a.* from M_ProductMaster as a where a.Company='R'"

        MyWs.RetrData(MySet, "M_ProductMaster", MyStrQry, DsnName, UserName, Passw)

        dtInward.Column(3).CellType = FlexCell.Grid.CellTypeEnum.cellDropDownList
        dtInward.ComboBox(3).AutoComplete = True
        dtInward.ComboBox(3).DataSource = MySet.Tables("M_ProductMaster")
        dtInward.ComboBox(3).DisplayMember = "ProductName"
        dtInward.ComboBox(3).ValueMember = "ProdId"
    End Sub


    Private Function LoadBatch(ByVal ProductCode As String)
        Dim MySet As New DataSet
        Dim MyStrQry As String

        ' Needs column 2 of row rw to hold the supplier code, which KeyDown sets before the
        ' product step.
        MyStrQry = "Select * from M_BatchMaster where ProdId='" & Replace(ProductCode, "'", "''") & "' and SupplierCode='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "' and Company='R'"

        MyWs.RetrData(MySet, "M_BatchMaster", MyStrQry, DsnName, UserName, Passw)
        ' When no batch matches, the column 5 list is bound to the empty result.
        If MySet.Tables("M_BatchMaster").Rows.Count > 0 Then
            dtInward.ComboBox(5).AutoComplete = True
            dtInward.ComboBox(5).DataSource = MySet.Tables("M_BatchMaster")
            dtInward.ComboBox(5).DisplayMember = "BatchNo"
            dtInward.ComboBox(5).ValueMember = "BatchNo"
        Else
            dtInward.ComboBox(5).DataSource = MySet.Tables("M_BatchMaster")
        End If

    End Function

    ''' <summary>
    ''' On entering the grid, focus returns to the remembered cell; at 0,0, the header corner where
    ''' nothing has been chosen yet, it moves to the first data cell.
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
    ''' This drops the blank row that Enter in the Remarks column appends, if the user leaves it
    ''' without picking a supplier.
    ''' </summary>
    Private Sub dtInward_LeaveRow(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' The grid is shrunk by one whenever the row being left is the last row and has no supplier.
        If rw = dtInward.Rows - 1 AndAlso dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Rows = dtInward.Rows - 1
        End If
    End Sub

    Private Sub dtInward_RowColChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub


    ''' <summary>
    ''' For each column, an empty required cell keeps focus where it is; otherwise Enter fills the
    ''' dependent columns and moves on.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                If dtInward.Cell(rw, 1).Text = "" Then
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                Else
                    ' GetItemValue on the selected index returns PartyCode, and locking the cell
                    ' keeps the code from being edited by hand.
                    dtInward.Cell(rw, 2).Text = dtInward.ComboBox(1).GetItemValue(dtInward.ComboBox(1).SelectedIndex)
                    dtInward.Cell(rw, 2).Locked = True
                    LoadProduct()
                    dtInward.Cell(rw, 2).SetFocus()
                End If
            ElseIf cl = 3 Then
                If dtInward.Cell(rw, 3).Text = "" Then
                    dtInward.Focus()
                    dtInward.Cell(rw, 3).SetFocus()
                Else
                    ' Stores ProdId in column 4, then loads batches for this product and this
                    ' row's supplier.
                    dtInward.Cell(rw, 4).Text = dtInward.ComboBox(3).GetItemValue(dtInward.ComboBox(3).SelectedIndex)
                    LoadBatch(dtInward.Cell(rw, 4).Text)
                    dtInward.Focus()
                    dtInward.Cell(rw, 4).SetFocus()
                End If
            ElseIf cl = 5 Then
                If dtInward.Cell(rw, 5).Text = "" Then
                    dtInward.Cell(rw, 4).SetFocus()
                End If


            ElseIf cl = 6 Then
                ' For Own, the barcode is batch, slash, product id: batch B12 with product 45
                ' gives "B12/45", and the cell is locked. For Other Company, column 7 is unlocked
                ' for typing.
                If dtInward.Cell(rw, 6).Text = "Own" Then
                    If dtInward.Cell(rw, 6).Text = "" Then
                        dtInward.Focus()
                        dtInward.Cell(rw, 6).SetFocus()
                    End If
                    dtInward.Cell(rw, 7).Text = dtInward.Cell(rw, 5).Text & "/" & dtInward.Cell(rw, 4).Text
                    dtInward.Cell(rw, 7).Locked = True
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                ElseIf dtInward.Cell(rw, 6).Text = "Other Company" Then
                    dtInward.Cell(rw, 7).Locked = False
                    dtInward.Focus()
                    dtInward.Cell(rw, 6).SetFocus()

                End If
            ElseIf cl = 7 Then
                If dtInward.Cell(rw, 6).Text = "" Then
                    dtInward.Cell(rw, 6).SetFocus()
                End If
            ElseIf cl = 8 Then
                ' Enter in Remarks appends a row and moves to the same column in the next row.
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Cell(rw + 1, cl).SetFocus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills slots 2 to 5 of ctr with the controls that BackImage paints, so it must run first.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Bar Code Generation"
        lblHeader.TextAlign = ContentAlignment.MiddleCenter
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = pnlbutton
        ctr(5) = pnlControls
    End Sub

    ''' <summary>
    ''' Loads the image file once for each of the four controls. FromFile throws if the file at
    ''' imgpath is missing or unreadable.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(4).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(5).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function

    ''' <summary>
    ''' CtrImg must precede BackImage, and LoadGridProperty must precede LoadSupplier, which binds
    ''' column 1.
    ''' </summary>
    Private Sub frmBarCodeRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "formbg.Jpg", ctr)
        LoadGridProperty()
        LoadSupplier()
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see grid keys too. While pnlControls is visible, Enter is left to
    ''' the grid, and Escape closes the form after confirmation.
    ''' </summary>
    Private Sub frmBarCodeRegistration_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Try
                        Me.Close()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        GenerateBarCode()
    End Sub

    Private Sub GenerateBarCode()
        Dim RwCnt As Integer
        Dim cmdSql As String

        ' The last grid row is skipped when the current row has no supplier. With Rows = 4 (header
        ' plus three data rows), a filled current row gives RwCnt = 5 and saves rows 1 to 3; a
        ' blank one gives RwCnt = 4 and saves rows 1 to 2.
        If dtInward.Cell(rw, 1).Text = "" Then
            RwCnt = dtInward.Rows
        Else
            RwCnt = dtInward.Rows + 1
        End If
        For rw = 1 To RwCnt - 2
            cmdSql = "Insert Into M_BarCodeMaster(GenerateDate,GenerateBy,SupplierCode,ProdId,BatchNo,BarCodeType,BarCode,Remarks,Company)"
            ' Each row gets today's date as dd-MMM-yyyy, SoldCode as GenerateBy and company 'R',
            ' and is sent with its own FireQuery call.
            cmdSql = cmdSql & " Values('" & Format(Now.Date, "dd-MMM-yyyy") & "',"
            cmdSql = cmdSql & " '" & Replace(SoldCode, "'", "''") & "',"
            cmdSql = cmdSql & " '" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "', "
            cmdSql = cmdSql & " '" & Replace(dtInward.Cell(rw, 4).Text, "'", "''") & "',"
            cmdSql = cmdSql & " '" & Replace(dtInward.Cell(rw, 5).Text, "'", "''") & "',"
            cmdSql = cmdSql & " '" & Replace(dtInward.Cell(rw, 6).Text, "'", "''") & "',"
            cmdSql = cmdSql & " '" & Replace(dtInward.Cell(rw, 7).Text, "'", "''") & "',"
            cmdSql = cmdSql & "'" & Replace(dtInward.Cell(rw, 8).Text, "'", "''") & "',"
            cmdSql = cmdSql & " 'R')"
            MyWs.FireQuery(cmdSql, DsnName, UserName, Passw)
        Next
        MsgBox("BarCode Generated", MsgBoxStyle.Information, "SOBM Online..BarCode Generation")
        ' After the loop, rw has moved one past its last value, RwCnt - 1, so it is 4 when rows 1
        ' to 3 were saved.
        GridClear(rw, 7, dtInward)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
