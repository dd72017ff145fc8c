' Lists a party's bills that have not been received in one grid and, when a bill's checkbox is
' ticked, loads that bill's product lines into a second grid. The Load event sets up background
' images through the shared ctr array, then builds the grid headers, then fills the bill grid. The
' RowColChange handlers store each grid's current cell in form fields. The bill grid's CellChange
' handler reads the stored row to choose between loading details and clearing the item grid.
Imports FlexCell

Public Class frmStockReceive
    ''' <summary>
    ''' rw and cl hold dtInward's current cell, and GrRw and GrCl hold dtGR's; only the RowColChange
    ''' handlers update them.
    ''' </summary>
    Dim rw, cl, GrRw, GrCl As Integer

    Private Sub pnlBorder_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBorder.Paint

    End Sub
    ''' <summary>
    ''' BackImage reads slots 1 to 5 of ctr, so this must run before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Order Dispatch"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = PnlAmount
        ctr(5) = pnlButton
    End Sub
    ''' <summary>
    ''' Each control loads its own bitmap from imgpath; a missing file makes FromFile throw, and
    ''' nothing here catches it.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(4).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(5).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
    End Function

    Private Sub frmStockReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        Call CtrImg()
        Me.BackImage(Me, AppPath + "FormBg.Jpg", ctr)
        Call LoadGridProperty()
        LoadBill()
    End Sub
    Private Sub LoadGridProperty()
        ' Headers go in row 0, columns 1 to 9 for dtInward and 1 to 8 for dtGR; Rows = 2 leaves
        ' one empty data row under the header.
        dtInward.Cols = 10
        dtInward.Rows = 2
        dtGR.Cols = 9
        dtGR.Rows = 2
        With dtGR
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Bill No."
            .Cell(0, 3).Text = "Bill Date"
            .Cell(0, 4).Text = "Party Code"
            .Cell(0, 5).Text = "Party Name"
            .Cell(0, 6).Text = "Bill Amount"
            .Cell(0, 7).Text = "Tax Amount"
            .Cell(0, 8).Text = "NetPayable"
            .Column(1).CellType = Grid.CellTypeEnum.CheckBox
            .Column(2).Width = 150
        End With
        With dtInward
            .Cell(0, 1).Text = "Select"
            .Cell(0, 2).Text = "Product Code"
            .Cell(0, 3).Text = "Product Name"
            .Cell(0, 4).Text = "Batch No"
            .Cell(0, 5).Text = "Qty"
            .Cell(0, 6).Text = "Rate"
            .Cell(0, 7).Text = "VAT/CST(%)"
            .Cell(0, 8).Text = "Tax Amount"
            .Cell(0, 9).Text = "Amount"
            .Column(1).CellType = Grid.CellTypeEnum.CheckBox
            .Column(5).Mask = CType(6, Grid.MaskEnum)
        End With
    End Sub
    Private Sub LoadBill()
        Dim Dst As New DataSet
        ' Apostrophes are doubled so SoldCode stays inside the SQL literal. Bills are kept only
        ' when isReceive is 'N' and their BillNo is not already a RefNo in Im_CurrentStock for the
        ' same party; the empty 'Select' column lines up with checkbox column 1.
        Dim Sql As String = "Select '' as 'Select',BillNo as 'Bill No',BillDate as 'Bill Date',Fcode as 'Party Code',PartyName as 'Party Name',Amount as 'Bill Amount',TaxAmount as 'Tax Amount',NetPayable from TrnBillMain where FCode='" + Replace(SoldCode, "'", "''") + "' and isReceive='N' and BillNo Not in(Select RefNo from Im_CurrentStock where FCode='" + Replace(SoldCode, "'", "''") + "') "
        MsgBox(Sql)
        Try
            MyWs.RetrData(Dst, "TrnBillMain", Sql, DsnName, UserName, Passw)
            ' With no rows, the grid keeps the empty layout from LoadGridProperty.
            If Dst.Tables("TrnBillMain").Rows.Count > 0 Then
                dtGR.DataSource = Dst.Tables("TrnBillMain")
                ' The checkbox type is set again after binding so column 1 stays a checkbox.
                dtGR.Column(1).CellType = Grid.CellTypeEnum.CheckBox
            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub
    Private Sub LoadBillDetail()
        Dim Dst As New DataSet
        ' The bill number is read from column 2 of the bill-grid row last stored in GrRw.
        Dim Sql As String = "Select ProductId as 'Product Code',ProductName as 'Product Name',BatchNo as 'Batch No',Qty,Rate,Tax as 'VAT/CST',TaxAmount as 'Tax Amount',NetAmount as 'Amount' from TrnBillDetails where BillNo='" + Replace(dtGR.Cell(GrRw, 2).Text, "'", "''") + "'"
        Try
            MyWs.RetrData(Dst, "TrnBillDetails", Sql, DsnName, UserName, Passw)
            dtInward.DataSource = Dst.Tables("TrnBillDetails")
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub
    Private Sub dtGR_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtGR.RowColChange
        GrCl = e.Col
        GrRw = e.Row
    End Sub
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    Private Sub dtGR_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles dtGR.CellChange
        MsgBox(dtGR.Cell(GrRw, 1).Text)
        ' A ticked checkbox cell reads "1"; any other text clears the item grid instead.
        If dtGR.Cell(GrRw, 1).Text = "1" Then
            LoadBillDetail()
            dtInward.Focus()
            dtInward.Cell(rw, 1).SetFocus()
        Else
            ' Passes the last stored item-grid row and 10, which matches dtInward's column count.
            GridClear(rw, 10, dtInward)
        End If
    End Sub
End Class
