''' <summary>
''' Builds a sales return report for returns sent to the party in PCode. The Request and Receive
''' radio buttons choose the status filter: LoadParty fills the party combo with parties whose
''' returns are in status 'P' or 'C'. Choosing a party makes LoadReturn list that party's return
''' numbers within the From–To dates. LParty lines up with the party combo through a shared blank
''' first entry, so SelectedIndex reads party codes directly. Show then queries the detail rows,
''' looks up the party's ledger record and passes a filled report object to frmViewer.
''' </summary>
Public Class frmSaleReturnRequest
    Dim LParty() As String
    Dim LReturn() As String

    Private Sub frmSaleReturnRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' CtrImg must run before BackImage, because it fills ctr(1) to ctr(3), which BackImage
        ' then reads.
        Call path()
        Call CtrImg()
        Call BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
    End Sub
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example AB'C
    ''' becomes AB''C.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' PartyCd is passed ByRef, so the caller's array (LParty) receives the codes. Slot 0 stays
    ''' empty to match the blank first combo item. Each later query row i lands at combo index i+1
    ''' and PartyCd(i+1), so the first row is at index 1 in both.
    ''' </summary>
    Private Sub LoadParty(ByRef Cmb As ComboBox, ByRef PartyCd() As String)
        Dim Ds As New DataSet
        Dim i As Integer
        Dim Scm As String
        ReDim PartyCd(0)
        ' Request lists parties with pending ('P') returns, and Receive lists parties with 'C'
        ' returns.
        If rbRequest.Checked = True Then
            Scm = "Select Distinct a.ReturnBy,b.PartyName from TrnSalesReturnMain as a,M_LedgerMaster as b where a.ReturnTo='" & SqlText(PCode) & "' and a.ReturnBy=b.PartyCode and a.Status='P'"
        Else
            Scm = "Select Distinct a.ReturnBy,b.PartyName from TrnSalesReturnMain as a,M_LedgerMaster as b where a.ReturnTo='" & SqlText(PCode) & "' and a.ReturnBy=b.PartyCode and a.Status='C'"
        End If
        MyWs.RetrData(Ds, "TrnSalesReturnMain", Scm, DsnName, UserName, Passw)
        Cmb.Items.Clear()
        Cmb.Items.Add("")
        ' Slot 1 is reserved even when the query returns no rows.
        ReDim Preserve PartyCd(1)
        If Ds.Tables("TrnSalesReturnMain").Rows.Count > 0 Then
            For i = 0 To Ds.Tables("TrnSalesReturnMain").Rows.Count - 1
                Cmb.Items.Add(Ds.Tables("TrnSalesReturnMain").Rows(i).Item("ReturnBy") & "-" & Ds.Tables("TrnSalesReturnMain").Rows(i).Item("PartyName"))
                ReDim Preserve PartyCd(i + 1)
                PartyCd(i + 1) = Ds.Tables("TrnSalesReturnMain").Rows(i).Item("ReturnBy")
            Next
        End If
    End Sub
    Private Sub CtrImg()
        lblHeader.Text = "Sales Return Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)


        ' Each control loads its own copy of the image, so each can be disposed separately when
        ' the form closes.
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)

    End Function
    ''' <summary>
    ''' Filters by RecTimeStamp from the From date (inclusive) up to the day after the To date
    ''' (exclusive), so every time of day on the To date is included. For example, a To date of the
    ''' 5th gives an upper bound of midnight on the 6th.
    ''' </summary>
    Private Function LoadReturn(ByVal cmb As ComboBox, ByVal OrdCd() As String)
        Dim Ds As New DataSet
        Dim dt As New DataTable
        Dim Odt As New DataTable
        Dim Scm As String
        Dim Trimtxt As String
        Dim i As Integer
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim OrdCd(0)
        ' In Request mode, a return qualifies if it has any detail row for the party. In Receive
        ' mode, it needs at least one detail row with Status 'C'.
        If rbRequest.Checked = True Then
            Scm = "Select * from TrnSalesReturnMain where ReturnTo='" & SqlText(PCode) & "' " & _
            "and Cast(RecTimeStamp as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and " & _
            "Cast(RecTimeStamp as DateTime)<'" & Format(dtpTo.Value.AddDays(1), "dd-MMM-yyyy") & "'and ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "'" & _
            " and SrNo in(Select SrNo from TrnSalesReturnDetail where ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "')"
        ElseIf rbReceive.Checked = True Then
            Scm = "Select * from TrnSalesReturnMain where ReturnTo='" & SqlText(PCode) & "' " & _
            "and Cast(RecTimeStamp as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and " & _
            "Cast(RecTimeStamp as DateTime)<'" & Format(dtpTo.Value.AddDays(1), "dd-MMM-yyyy") & "'and ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "'" & _
            " and SrNo in(Select SrNo from TrnSalesReturnDetail where Status='C' and ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "')"
        End If
        MyWs.RetrData(Ds, "TrnSalesReturnMain", Scm, DsnName, UserName, Passw)
        ReDim Preserve OrdCd(1)
        If Ds.Tables("TrnSalesReturnMain").Rows.Count > 0 Then
            For i = 0 To Ds.Tables("TrnSalesReturnMain").Rows.Count - 1
                cmb.Items.Add(Ds.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
                ReDim Preserve OrdCd(i + 1)
                OrdCd(i + 1) = Ds.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo")
                Trimtxt = Trim(Ds.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
                ' Setting Text on each pass leaves the last row's return number shown in the
                ' combo.
                cmb.Text = Trim(Ds.Tables("TrnSalesReturnMain").Rows(i).Item("SReturnNo"))
            Next
        End If
    End Function
    Private Sub cmbParty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParty.SelectedIndexChanged
        ' Uses the party index directly in LParty, since both lists start with the same blank
        ' slot.
        LoadReturn(cmbReturnNo, LReturn)
    End Sub

    Private Sub frmSaleReturnRequest_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Image.FromFile keeps the source file open until the image is disposed, so the three
        ' loaded images are released here.
        If pnlControls.BackgroundImage IsNot Nothing Then pnlControls.BackgroundImage.Dispose()
        If pnlBorder.BackgroundImage IsNot Nothing Then pnlBorder.BackgroundImage.Dispose()
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Index 0 is the blank entry, so both a real party and a real return number must be
        ' chosen.
        If cmbParty.SelectedIndex > 0 And cmbReturnNo.SelectedIndex > 0 Then
            PrintReport()
        Else
            MsgBox("Please Select Party Name and Return No.", MsgBoxStyle.Information, "OrderReport")
            Exit Sub
        End If
    End Sub
    Private Sub PrintReport()
        Dim Ds As New DataSet
        Dim Str As String
        Dim ScripCd As String
        Dim RepD As New DataSet
        Dim rpt As New Object
        Dim OrdNo As String
        Dim PDs As New DataSet
        Dim PScm As String
        Dim ODs As New DataSet
        Dim d As Double
        Get_Company()
        OrdNo = cmbReturnNo.Text
        ' The ReturnBy list read into PDs is not used when building the report below.
        Str = "Select ReturnBy from TrnSalesReturnMain where ReturnTo='" & SqlText(PCode) & "'"
        MyWs.RetrData(PDs, "TrnSalesReturnMain", Str, DsnName, UserName, Passw)
        If rbRequest.Checked = True Then
            ' Matches SrNo against the last four characters of the chosen return number, together
            ' with the selected party's code.
            Str = "Select b.SrNo,b.ReturnBy,Upper(b.ProdId) as ProdId,b.ProductName as ProductName," & _
            "b.ReturnQty as ReturnQty,b.Rate,b.Tax,b.Amount,b.TaxAmount,Convert(Varchar,a.ReturnDate ,6) as ReturnDate" & _
            " from TrnSalesReturnMain as a,TrnSalesReturnDetail as b" & _
            " where a.SrNo=b.SrNo and a.ReturnBy=b.ReturnBy and b.SrNo='" & SqlText(Microsoft.VisualBasic.Right(cmbReturnNo.Text, 4)) & "' and b.ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "'"

            rpt = New rptSaleReturnRequest
        ElseIf rbReceive.Checked = True Then
            ' The Receive layout adds AcceptQty and RemainingQty and uses a different report
            ' class.
            Str = "Select b.SrNo,b.ReturnBy,Upper(b.ProdId) as ProdId,b.ProductName as ProductName," & _
            "b.ReturnQty as ReturnQty,b.AcceptQty,b.RemainingQty,b.Rate,b.Tax,b.Amount,b.TaxAmount,Convert(Varchar,a.ReturnDate ,6) as ReturnDate" & _
            " from TrnSalesReturnMain as a,TrnSalesReturnDetail as b" & _
            " where a.SrNo=b.SrNo and a.ReturnBy=b.ReturnBy and b.SrNo='" & SqlText(Microsoft.VisualBasic.Right(cmbReturnNo.Text, 4)) & "' and b.ReturnBy='" & SqlText(LParty(cmbParty.SelectedIndex)) & "'"
            rpt = New rptSaleReturnReceive
        End If

        MyWs.RetrData(RepD, "TrnSalesReturnDetail", Str, DsnName, UserName, Passw)
        ' The party code for the ledger lookup is taken from the first detail row, and the name
        ' and address come from the first ledger match.
        ScripCd = RepD.Tables("TrnSalesReturnDetail").Rows(0).Item("ReturnBy")
        Str = "Select * from M_LedgerMaster where PartyCode='" & SqlText(ScripCd) & "'"
        MyWs.RetrData(Ds, "M_LedgerMaster", Str, DsnName, UserName, Passw)
        PartyName = Ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = Ds.Tables("M_LedgerMaster").Rows(0).Item("Address1")
        rpt.SetDataSource(RepD.Tables("TrnSalesReturnDetail")) 'passing to report
        ' Parameters are set by position, so these indexes must match the parameter order defined
        ' in both report classes.
        With rpt
            .SetParameterValue(4, PartyName)
            .SetParameterValue(5, PartyAdd)
            .SetParameterValue(0, TinNo)
            .SetParameterValue(7, OrdNo)
            .SetParameterValue(1, RegDate)
            .SetParameterValue(2, SoldName)
            .SetParameterValue(3, SoldAdd)
        End With
        Dim ff As New frmViewer(rpt)
        ff.Show()
        ' Clears only this method's reference; the viewer keeps its own reference to the report.
        rpt = Nothing
    End Sub

    Private Sub rbRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRequest.Click
        ' Switching mode rebuilds the party list for the new status. Return numbers are reloaded
        ' only when a real party is selected.
        LoadParty(cmbParty, LParty)
        If cmbParty.SelectedIndex > 0 Then
            LoadReturn(cmbReturnNo, LReturn)
        End If
    End Sub

    Private Sub rbReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbReceive.Click
        ' Same reload as the Request button, but the queries use the Receive filters.
        LoadParty(cmbParty, LParty)
        If cmbParty.SelectedIndex > 0 Then
            LoadReturn(cmbReturnNo, LReturn)
        End If
    End Sub
End Class
