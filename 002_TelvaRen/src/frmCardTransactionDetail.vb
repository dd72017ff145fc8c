''' <summary>
''' Builds and shows a report of card-paid bills for the seller in SoldCode between two chosen
''' dates. On load, both date pickers are set to today and a background image is applied to three
''' controls. The Show button requires a Detail or Summary choice before PrintReport runs.
''' PrintReport fills one DataSet with the bill query and the seller's ledger row, sets the report's
''' parameters from them and opens the report in frmViewer.
''' </summary>
Public Class frmCardTransactionDetail

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' If neither radio button is checked, no report is built and only a message is shown.
        If (rbDetail.Checked = True Or rbSummary.Checked = True) Then
            PrintReport()
        Else
            MsgBox("Please Select Report Type,Detail Or Summary", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub CtrImg()
        lblHeader.Text = "Card Sale Detail"
        ' BackImage reads these same indexes 1 to 3, so CtrImg must run before it.
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the image file again for each of the three controls; Image.FromFile throws if the file
    ''' is missing.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        'BACKGROUND IMAGE
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)

    End Function
    Private Sub PrintReport()
        Dim ds As New DataSet
        Dim Str As String, myReport As New Object()
        Dim HeadText As String

        If (rbSummary.Checked = True) Then
            myReport = New rptCardTransactionDetail()
            ' Only bills with CardAmount above zero are included. Bills sharing a date and form
            ' number collapse into one row, and CashAmount is the remainder, e.g. NetPayable 500
            ' minus CardAmount 300 gives 200.
            Str = "Select a.BillDate,a.FormNo,Sum(a.Amount) as Amount,Sum(a.TaxAmount) as TaxAmount,Sum(a.NetPayable) as NetPayable,Sum(a.CardAmount) as CardAmount,Sum(a.NetPayable)-Sum(a.CardAmount) as CashAmount from TrnBillMain as a where a.SoldBy='" & Replace(SoldCode, "'", "''") & "' and a.CardAmount>0 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By a.BillDate,a.FormNo Order By a.BillDate,a.FormNo"
            HeadText = "Card Sale Detail From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")
        ElseIf (rbDetail.Checked = True) Then
            myReport = New rptDetailCardTransaction()
            ' Adding BillNo to the grouping keeps each bill on its own row, ordered by bill number
            ' first.
            Str = "Select a.BillNo,a.BillDate,a.FormNo,Sum(a.Amount) as Amount,Sum(a.TaxAmount) as TaxAmount,Sum(a.NetPayable) as NetPayable,Sum(a.CardAmount) as CardAmount,Sum(a.NetPayable)-Sum(a.CardAmount) as CashAmount from TrnBillMain as a where a.SoldBy='" & Replace(SoldCode, "'", "''") & "' and a.CardAmount>0 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By a.BillDate,a.FormNo,a.BillNo Order By a.BillNo,a.BillDate,a.FormNo"
            HeadText = "Bill Wise Card Sale Detail From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")
        End If
        MyWs.RetrData(ds, "TrnBillMain", Str, DsnName, UserName, Passw)
        Str = ""

        Str = "Select * from M_LedgerMaster where PartyCode='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.RetrData(ds, "M_LedgerMaster", Str, DsnName, UserName, Passw)
        ' Rows(0) assumes the ledger query returned a row and throws if it found none.
        PartyCode = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyCode")
        PartyName = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = ds.Tables("M_LedgerMaster").Rows(0).Item("Address1")

        ' PartyCode is overwritten with code and name joined, e.g. "P01- Name", for the report
        ' header.
        PartyCode = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyCode") & "- " & ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")

        myReport.SetDataSource(ds.Tables("TrnBillMain"))

        With myReport
            ' The positional indexes must match the order of the report's parameters.
            .SetParameterValue(0, PartyCode)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, HeadText)
        End With
        Dim ep As New frmViewer(myReport)
        ep.Show()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmCardTransactionDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Format produces a string, which is converted back to a date here, leaving both pickers
        ' on today.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        path()
        CtrImg()
        ' Depends on CtrImg having filled ctr on the line above.
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub
End Class
