' Lists sales return numbers for the current seller within a date range and prints a return
' request report for the chosen one. On load, the form sets paths, places its two panels and
' itself in ctr, gives all three one background bitmap, and fills the return combo. Changing
' either date picker rebuilds the list. The Show button only prints when a real return is
' selected, and the report is built from detail rows, a ledger row and indexed parameters.
Imports System.Data
Public Class frmReturnRequest

    ''' <summary>
    ''' Mirrors the combo items after LoadReturn: slot 0 pairs with the blank entry and slot i+1
    ''' holds row i's return number.
    ''' </summary>
    Private LReturn() As String

#Region "Control Image 'Load' Event"

    ''' <summary>
    ''' Fills ctr slots 1 to 3, which BackImage reads, so Load calls this before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        Me.lblHeader.Text = "Sales Return Request"
        ctr(1) = Me.pnlControls
        ctr(2) = Me.pnlBorder
        ctr(3) = Me
    End Sub

#End Region

#Region "Back Image Load 'Sub' Procedure"

    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        'ctr contain all form controls
        Dim img As System.Drawing.Image
        ' Copying into a new Bitmap lets src be disposed, which releases the file that
        ' Image.FromFile keeps locked.
        Using src As System.Drawing.Image = System.Drawing.Image.FromFile(imgpath)
            img = New System.Drawing.Bitmap(src)
        End Using
        ' All three targets share one bitmap instance.
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
    End Function

#End Region

#Region "Form 'Load' Event"

    Private Sub frmReturnRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ''this sub procedure used to set all paths for accessing files
        path()
        ''this sub procedure used to set front and back images 
        Me.CtrImg()
        ''this function procedure is used to set background images
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadReturn(Me.cmbReturnNo, LReturn)

    End Sub

    Private Sub frmReturnRequest_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The panels hold the same bitmap, so this single Dispose frees it for all three.
        If Me.BackgroundImage IsNot Nothing Then
            Me.BackgroundImage.Dispose()
        End If
    End Sub

#End Region

#Region "Load Return No. Combo box"

    Private Function LoadReturn(ByVal cmb As ComboBox, ByRef OrdCd() As String)
        Dim DsOrd As New DataSet
        Dim DtOrd As New DataTable
        Dim i As Integer
        Dim Item As String
        Dim Qry As String
        Dim DtNo As New DataTable
        cmb.Items.Clear()

        ' The blank entry at index 0 is why cmdShow treats only SelectedIndex > 0 as a selection.
        cmb.Items.Add("")
        ReDim OrdCd(0)

        ' LId 1 selects returns to 'WR'. LId 2, 3, 4 or 8 selects returns to PReQuest that have a
        ' detail row with Status 'C'. The date window runs from the start of the From day to
        ' before the day after To. From 01-Jan and To 05-Jan gives >= '01-Jan-yyyy' and <
        ' '06-Jan-yyyy', so the whole To day is included.
        If LId = 1 Then
            Qry = "Select * from TrnSalesReturnMain where ReturnTo='WR' and Cast(RecTimeStamp as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(RecTimeStamp as DateTime)<'" & Format(dtpTo.Value.AddDays(1), "dd-MMM-yyyy") & "'and ReturnBy='" & QuoteText(SoldCode) & "' and SrNo in(Select SrNo from TrnSalesReturnDetail where ReturnBy='" & QuoteText(SoldCode) & "')"
        ElseIf LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Then
            Qry = "Select * from TrnSalesReturnMain where ReturnTo='" & QuoteText(PReQuest) & "' and Cast(RecTimeStamp as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(RecTimeStamp as DateTime)<'" & Format(dtpTo.Value.AddDays(1), "dd-MMM-yyyy") & "'and ReturnBy='" & QuoteText(SoldCode) & "' and SrNo in(Select SrNo from TrnSalesReturnDetail where Status='C' and ReturnBy='" & QuoteText(SoldCode) & "')"
        End If
        MyWs.RetrData(DsOrd, "TrnSalesReturnMain", Qry, DsnName, UserName, Passw)
        ReDim Preserve OrdCd(1)
        If DsOrd.Tables("TrnSalesReturnMain").Rows.Count > 0 Then

            ' cmb.Text is overwritten on each pass, so the last row's number is the one left
            ' showing.
            For i = 0 To DsOrd.Tables("TrnSalesReturnMain").Rows.Count - 1
                cmb.Items.Add(DsOrd.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
                ReDim Preserve OrdCd(i + 1)
                OrdCd(i + 1) = DsOrd.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo")
                Item = Trim(DsOrd.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
                cmb.Text = Trim(DsOrd.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
            Next
        End If
    End Function

#End Region

#Region "ValueChanged Event of dtpTo"

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged, dtpFrom.ValueChanged
        ' The list is rebuilt whenever the From or To date changes.
        LoadReturn(Me.cmbReturnNo, LReturn)

    End Sub

#End Region

#Region "Exit Button Click Event"

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Show Return Request Report"

    Private Sub PrintReport()

        Get_Company()

        Dim dsledger As New DataSet
        Dim dsrep As New DataSet
        Dim dsret As New DataSet
        Dim rept As New Object
        Dim Dfm As String
        Dim PartyCode As String
        Dim Qry As String
        Dim retdate As String

        Dim Retno As String = cmbReturnNo.Text

        Qry = "Select ReturnBy from TrnSalesReturnMain where ReturnTo='" & QuoteText(PCode) & "'"
        MyWs.RetrData(dsrep, "TrnSalesReturnMain", Qry, DsnName, UserName, Passw)
        ' Detail rows are matched on the last four characters of the selected text, so "SR/0012"
        ' becomes SrNo '0012'. CONVERT style 6 renders the date as dd mon yy.
        Dfm = "Select b.SrNo,b.ReturnBy,Upper(b.ProdId) as ProdId,b.ProductName as ProductName,b.ReturnQty as ReturnQty,b.Rate,b.Tax,b.Amount,b.TaxAmount,Convert(Varchar,a.ReturnDate ,6) as ReturnDate " & "from TrnSalesReturnMain as a,TrnSalesReturnDetail as b " & "where a.SrNo=b.SrNo and a.ReturnBy=b.ReturnBy " & "and b.SrNo='" & QuoteText(Microsoft.VisualBasic.Right(cmbReturnNo.Text, 4)) & "' and b.ReturnBy='" & QuoteText(SoldCode) & "'"

        rept = New rptSaleReturnRequest()

        MyWs.RetrData(dsret, "TrnSalesReturnDetail", Dfm, DsnName, UserName, Passw)
        ' Needs at least one detail row for this return and SoldCode, and a ledger row for its
        ' party, because Rows(0) is read directly.
        PartyCode = dsret.Tables("TrnSalesReturnDetail").Rows(0).Item("ReturnBy")
        retdate = dsret.Tables("TrnSalesReturnDetail").Rows(0).Item("ReturnDate")

        Qry = "Select * from M_LedgerMaster where PartyCode='" & QuoteText(PartyCode) & "'"
        MyWs.RetrData(dsledger, "M_LedgerMaster", Qry, DsnName, UserName, Passw)

        PartyName = dsledger.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = dsledger.Tables("M_LedgerMaster").Rows(0).Item("Address1")

        rept.SetDataSource(dsret.Tables("TrnSalesReturnDetail"))
        ' Parameters are set by position, so each index must match the report's parameter order.
        ' Index 0 is TinNo, 1 is RegDate, 2 and 3 are the seller's name and address, 4 and 5 are
        ' the party's, 6 is the return date and 7 is the return number.
        With rept
            .SetParameterValue(4, PartyName)
            .SetParameterValue(5, PartyAdd)
            .SetParameterValue(0, TinNo)
            .SetParameterValue(6, retdate)
            .SetParameterValue(7, Retno)
            .SetParameterValue(1, RegDate)
            .SetParameterValue(2, SoldName)
            .SetParameterValue(3, SoldAdd)
            ' The viewer opens without blocking this form.
            Dim frm As New frmViewer(rept)
            frm.Show()
        End With
    End Sub

#End Region

#Region "SQL Text Literal"

    Private Function QuoteText(ByVal value As Object) As String
        ' Doubling single quotes keeps the value inside its '...' literal, so a'b becomes a''b.
        Return System.Convert.ToString(value).Replace("'", "''")
    End Function

#End Region

#Region "Show Command Button Click Event"
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If cmbReturnNo.SelectedIndex > 0 Then
            PrintReport()
        Else
            MsgBox("Please Select Return No.", MsgBoxStyle.Information, "Return Request")
        End If

    End Sub
#End Region

End Class
