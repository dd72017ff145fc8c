''' <summary>
''' Builds a printable order request report for orders addressed to PCode. On load, the party combo
''' is filled from the distinct parties that placed such orders, joined to the ledger for their
''' names. Picking a party reloads the order-number combo for that party within the From and To
''' dates, and Show prints the chosen order. Both combos start with a blank entry, so combo index N
''' lines up with slot N of the party-code array and index 0 means nothing is chosen.
''' </summary>
Public Class frmOrderRequestReport
    Inherits System.Windows.Forms.Form
    Dim LOrder() As String
    Dim LParty() As String
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside the quoted SQL literals built below; for
    ''' example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    Private Function LoadOrder(ByVal cmb As ComboBox, ByVal OrdCd() As String)
        Dim Dt As New DataTable
        Dim I As Integer
        Dim Ds As New DataSet
        Dim Dt1 As New DataTable
        Dim Qry As String
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim OrdCd(0)
        Dim OrderNo As String
        ' Both dates are sent as dd-MMM-yyyy text and compared against OrderDate cast to DateTime,
        ' with both bounds inclusive. The party code is read from LParty at the party combo's
        ' index, which lines up because both keep a blank slot 0.
        Qry = "Select * from TrnOrderMain where OrderTo='" & SqlText(PCode) & "' and Cast(OrderDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(OrderDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and OrderBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "' "
        MyWs.RetrData(Ds, "TrnOrderMain", Qry, DsnName, UserName, Passw)
        ReDim Preserve OrdCd(1)
        If Ds.Tables("TrnOrderMain").Rows.Count > 0 Then
            For I = 0 To Ds.Tables("TrnOrderMain").Rows.Count - 1
                cmb.Items.Add(Ds.Tables("TrnOrderMain").Rows(I).Item("SOrderNo"))
                ReDim Preserve OrdCd(I + 1)
                OrdCd(I + 1) = Ds.Tables("TrnOrderMain").Rows(I).Item("SOrderNo")
                OrderNo = Trim(Ds.Tables("TrnOrderMain").Rows(I).Item("SOrderNo"))
                ' Text is set on every pass, so the combo ends up showing the last order number
                ' returned.
                cmb.Text = Trim(Ds.Tables("TrnOrderMain").Rows(I).Item("SOrderNo"))
            Next
        End If
    End Function
    ''' <summary>
    ''' Adds a blank entry to the combo, then one "code-name" entry per row, and puts the matching
    ''' code in PartyCd at the same position. PartyCd is ByRef, so the caller's LParty receives the
    ''' rebuilt array.
    ''' </summary>
    Private Sub LoadParty(ByRef Cmb As ComboBox, ByRef PartyCd() As String)
        Dim I As Integer
        Dim Ds As New DataSet
        Dim Qry As String
        ReDim PartyCd(0)
        Qry = "Select Distinct a.OrderBy,b.PartyName from TrnOrderMain as a,M_LedgerMaster as b where a.OrderTo='" & SqlText(PCode) & "' and a.OrderBy=b.PartyCode"
        MyWs.RetrData(Ds, "TrnOrderMain", Qry, DsnName, UserName, Passw)
        Cmb.Items.Clear()
        Cmb.Items.Add("")
        ReDim Preserve PartyCd(1)
        If Ds.Tables("TrnOrderMain").Rows.Count > 0 Then
            For I = 0 To Ds.Tables("TrnOrderMain").Rows.Count - 1
                Cmb.Items.Add(Ds.Tables("TrnOrderMain").Rows(I).Item("OrderBy") & "-" & Ds.Tables("TrnOrderMain").Rows(I).Item("PartyName"))
                ReDim Preserve PartyCd(I + 1)
                PartyCd(I + 1) = Ds.Tables("TrnOrderMain").Rows(I).Item("OrderBy")
            Next
        End If
    End Sub

    ''' <summary>
    ''' CtrImg must fill ctr slots 1 to 3 before BackImage reads them, and path() runs before
    ''' AppPath is used to build the image file name.
    ''' </summary>
    Private Sub frmOrderRequestReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadParty(cmbParty, LParty)
    End Sub
    Private Sub CtrImg()
        lblHeader.Text = "Order Request Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the file once for each control, so each of the three controls holds its own Image,
    ''' which the Disposed handler frees one by one.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub frmOrderRequestReport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If Not pnlControls.BackgroundImage Is Nothing Then pnlControls.BackgroundImage.Dispose()
        If Not pnlBorder.BackgroundImage Is Nothing Then pnlBorder.BackgroundImage.Dispose()
        If Not Me.BackgroundImage Is Nothing Then Me.BackgroundImage.Dispose()
    End Sub

    ''' <summary>
    ''' Fetches the detail lines of the chosen order for the chosen party and then reads that
    ''' party's ledger record for its name and address. It passes these, with values already held in
    ''' shared variables, to rptOrder as parameters 0 to 7, whose positions must match the report's
    ''' parameter slots.
    ''' </summary>
    Private Sub PrintReport()
        Dim Ds As New DataSet
        Dim Ds1 As New DataSet
        Dim Ds2 As New DataSet
        Dim Qry As String
        Dim Ord As String
        Dim Cr As rptOrder
        Get_Company()
        Ord = cmbOrderNo.Text
        Qry = "Select OrderBy from TrnOrderMain where OrderTo='" & SqlText(PCode) & "'"
        MyWs.RetrData(Ds1, "TrnOrderMain", Qry, DsnName, UserName, Passw)
        Dim SBill As String
        ' Only the last five characters of the shown order number are matched against OrderNo; for
        ' example, a shown value of AB-00123 is sent as 00123.
        Qry = "Select b.OrderNo,b.OrderBy,b.ProductCode,b.ProductName,b.Qty,b.Rate,b.Tax,b.Amount,b.TaxAmount," _
        & "Convert(Varchar,a.OrderDate ,6) as OrderDate from TrnOrderMain as a,TrnOrderDetail as b " _
        & "where a.OrderNo=b.OrderNo and a.OrderBy=b.OrderBy and b.OrderNo='" & SqlText(Microsoft.VisualBasic.Right(cmbOrderNo.Text, 5)) & "' " _
        & "and b.OrderBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "'"

        MyWs.RetrData(Ds, "OrderDetail", Qry, DsnName, UserName, Passw)
        ' An order with no detail rows has nothing to print.
        If Ds.Tables("OrderDetail").Rows.Count = 0 Then
            MsgBox("No details found for this order.", MsgBoxStyle.Information, Title:="OrderReport")
            Exit Sub
        End If
        SBill = Ds.Tables("OrderDetail").Rows(0).Item("OrderBy")
        Qry = "Select * from M_LedgerMaster where PartyCode='" & SqlText(SBill) & "'"
        MyWs.RetrData(Ds2, "M_LedgerMaster", Qry, DsnName, UserName, Passw)
        ' Row 0 is read without a count check, so the ordering party must have a row in
        ' M_LedgerMaster.
        PartyName = Ds2.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = Ds2.Tables("M_LedgerMaster").Rows(0).Item("Address1")
        ' The amount in words covers goods plus tax. For example, lines of 100 and 50 with tax of
        ' 5 and 2.5 give 157.5.
        AmtInWords = AmountInWords(Ds.Tables("OrderDetail").Compute("Sum(Amount)", "") + Ds.Tables("OrderDetail").Compute("Sum(TaxAmount)", ""))
        Cr = New rptOrder
        Cr.SetDataSource(Ds.Tables("OrderDetail"))
        With Cr
            .SetParameterValue(0, PartyName)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, TinNo)
            .SetParameterValue(3, Ord)
            .SetParameterValue(4, AmtInWords)
            .SetParameterValue(5, RegDate)
            .SetParameterValue(6, SoldName)
            .SetParameterValue(7, SoldAdd)
            Dim rpt As New frmViewer(Cr)
            rpt.Show()
        End With
    End Sub

    Private Sub cmdShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Index 0 is the blank entry in each combo, so both indexes must be above 0 for a real
        ' party and order to be chosen.
        If cmbParty.SelectedIndex > 0 And cmbOrderNo.SelectedIndex > 0 Then
            PrintReport()
        Else
            MsgBox("Please Select Party Name and Order No.", MsgBoxStyle.Information, Title:="OrderReport")
        End If
    End Sub

    ''' <summary>
    ''' Each party change re-queries the order list using the dates currently set in the From and To
    ''' pickers.
    ''' </summary>
    Private Sub cmbParty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParty.SelectedIndexChanged
        LoadOrder(cmbOrderNo, LOrder)
    End Sub
End Class
