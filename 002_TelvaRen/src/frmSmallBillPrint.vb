''' <summary>
''' Lists the current seller's bill numbers in a chosen date range and opens the selected bill as a
''' small printed invoice in a viewer. Changing the end date fills both the combo box and the array
''' LBill, which stay index-aligned. Show then looks up the selected bill through that array,
''' queries its details and sends them to the report. Load sets today's dates and the background
''' image before any of this runs.
''' </summary>
Public Class frmSmallBillPrint

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Slot 0 pairs with the blank first combo entry, so cmbBillNo.SelectedIndex indexes the bill
    ''' directly.
    ''' </summary>
    Dim LBill() As String
    Private Sub PrintReport()
        Dim BillAmt As Double
        Dim DsBilMaster, Ds As New DataSet
        Dim Str As String
        ' Exits unless a real bill is selected; for three bills LBill spans 0..3, so SelectedIndex
        ' 2 reads LBill(2).
        If LBill Is Nothing OrElse Me.cmbBillNo.SelectedIndex <= 0 OrElse Me.cmbBillNo.SelectedIndex > UBound(LBill) Then Exit Sub
        ' Joins detail rows to the bill header by BillNo and to the product master for Mrp and DP.
        Str = "Select A.BillNo,b.PartyName,Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, Cast(A.Qty as Numeric(18,0))as Qty, A.Rate, A.BVValue, A.NetAmount,b.Series as Series," & _
              "a.TaxAmount As TaxAmount, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff, A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,a.Tax as Tax " & _
              "From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c " & _
              "Where A.BillNo = B.BillNo  And A.ProductId = C.ProdId and A.BillNo = '" & SqlText(LBill(Me.cmbBillNo.SelectedIndex)) & "'"
        MyWs.RetrData(DsBilMaster, "TrnBillDetails", Str, DsnName, UserName, Passw)
        ' Header columns such as NetPayable repeat on every detail row, so the first row is
        ' enough.
        BillAmt = DsBilMaster.Tables("TrnBillDetails").Rows(0).Item("NetPayable")
        AmtInWords = AmountInWords(BillAmt)
        IdNo = DsBilMaster.Tables("TrnBillDetails").Rows(0).Item("FormNo")
        DName = DsBilMaster.Tables("TrnBillDetails").Rows(0).Item("PartyName")
        ' Only these LId values produce a report; for others the button does nothing visible.
        If LId = 2 Or LId = 3 Or LId = 8 Or LId = 9 Then
            Dim Rpt As New rptSmallBill()
            Rpt.SetDataSource(DsBilMaster.Tables("TrnBillDetails"))
            With Rpt
                ' Parameters are set by position, so this order must match the report's parameter
                ' order.
                .SetParameterValue(0, SoldName)
                .SetParameterValue(1, SoldAdd)
                .SetParameterValue(2, IdNo)
                .SetParameterValue(3, TinNo)
                .SetParameterValue(4, DName)
                .SetParameterValue(5, AmtInWords)
            End With
            Dim newFrm As New frmViewer(Rpt)
            newFrm = New frmViewer(Rpt)
            newFrm.Show()
        End If
    End Sub

    Private Function SqlText(ByVal Value As String) As String
        ' Doubling quotes keeps a value like A'1 inside the SQL literal as A''1.
        Return Replace(Value, "'", "''")
    End Function

    Private Sub CtrImg()
        lblHeader.Text = "Invoice Generation"
        ' Slots 1 to 3 are what BackImage reads, so this must run before it.
        ctr(1) = Me.pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub

    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)

        ctr(1).backgroundImage = Image.FromFile(imgpath)
        ctr(2).backgroundImage = Image.FromFile(imgpath)
        ctr(3).backgroundImage = Image.FromFile(imgpath)

    End Function

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Only the end date triggers a reload; changing dtpFrom alone leaves the list stale.
        LoadBill(Me.cmbBillNo, LBill)
    End Sub
    Private Sub LoadBill(ByRef Cmb As ComboBox, ByRef LB As String())
        Dim Ds As New DataSet
        Dim Str, StrEx As String
        Dim DtTrnBillMain As New DataTable
        Dim I As Integer
        ' Resetting first means an empty result leaves one slot, so PrintReport's guard exits.
        ReDim LB(0)
        Cmb.Items.Clear()
        ' Both date bounds are inclusive and sent in dd-MMM-yyyy form.
        Str = "Select BillNo From TrnBillMain Where SoldBy = '" & SqlText(SoldCode) & "' and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'"
        StrEx = MyWs.GetRow(Str, DsnName, UserName, Passw)
        ' An empty reply adds no blank entry, leaving the combo empty.
        If StrEx <> "" Then
            DtTrnBillMain = New DataTable("TrnBillMain")
            CreateTable(StrEx, DtTrnBillMain)
            Ds.Tables.Add(DtTrnBillMain)
            Cmb.Items.Add(" ")
            ReDim Preserve LB(1)
            If Ds.Tables("TrnBillMain").Rows.Count > 0 Then
                For I = 0 To Ds.Tables("TrnBillMain").Rows.Count - 1
                    Cmb.Items.Add(Trim(Ds.Tables("TrnBillMain").Rows(I).Item("BillNo")))
                    ' Growing by one per row keeps LB(I + 1) aligned with combo item I + 1.
                    ReDim Preserve LB(I + 1)
                    LB(I + 1) = Trim(Ds.Tables("TrnBillMain").Rows(I).Item("BillNo"))
                Next
            End If
        End If
    End Sub

    Private Sub frmSmallBillPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        path()
        CtrImg()
        ' Depends on CtrImg having filled ctr on the previous line.
        Me.BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        PrintReport()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
