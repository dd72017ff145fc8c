' Lets the user pick a bill issued to the party in PCode within a date range, then shows it as a
' printed bill report. On load both date pickers are set to today, the background image is applied
' and the bill list is filled; changing the To date refills the list. The Show button runs
' PrintReport, which reads the bill lines with their header, looks up the buyer and the seller in
' the ledger and passes them to one of two reports chosen by LId. During the run the button stays
' disabled and the wait cursor shows, and both are restored in Finally even if the report throws.
Partial Public Class frmBillRecv
#Region "Declarations"
    ''' <summary>
    ''' Filled by LoadBill so that BillCd(n) holds the same bill number as combo item n, with slot 0
    ''' matching the blank first item.
    ''' </summary>
    Dim LBill() As String
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Procedures"
    Private Sub PrintReport()
        Dim Dset As New DataSet
        Dim DsetPart As New DataSet
        Dim SQL As String
        Dim NetAmt As Double
        Dim CompName As String
        Dim CompAdd As String
        Dim SoldName As String
        Dim SoldAdd As String
        Dim SoldBy As String
        Dim Dset1 As New DataSet
        Call Get_Company()
        ' Only LId 1, 2, 3, 4 and 8 build a query; the two queries differ only in taking Series
        ' from the detail row (A) or the bill header (B).
        If LId = 1 Then
            ' Quotes in the typed bill number are doubled so it stays one SQL literal; the join to
            ' M_LedgerMaster keeps only lines whose FCode is a ledger party.
            SQL = "Select A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy,a.FCode, " & _
                    "A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue, " & _
                    "A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, " & _
                    "B.NetPayable As NetPayable, B.Amount As Amount, A.BV, B.BVValue As NetBV, A.Series,B.FCode As FCode,b.NetPayable,b.Lr as LrNo,b.LrDate as LrDate,b.TransporterName as TransporterName,b.DispatchTo,b.FreightType as FreightType,b.FreightAmt as FreightAmt " & _
                                "From TrnBillDetails As A,TrnBillMain As B,M_LedgerMaster as c " & _
                                    "Where A.BillNo = B.BillNo  And A.BillNo = '" & Replace(cmbBillNo.Text, "'", "''") & "' and a.FCode=c.PartyCode "
        ElseIf LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Then  ' Puc
            SQL = "Select A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy,a.FCode, " & _
                    "A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue, " & _
                    "A.Tax As TaxPer, A.TaxAmount, A.NetAmount, B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, " & _
                    "B.NetPayable As NetPayable, B.Amount As Amount, A.BV, B.BVValue As NetBV, b.Series,B.FCode As FCode,b.NetPayable,b.Lr as LrNo,b.LrDate as LrDate,b.TransporterName as TransporterName,b.DispatchTo,b.FreightType as FreightType,b.FreightAmt as FreightAmt " & _
                                "From TrnBillDetails As A,TrnBillMain As B,M_LedgerMaster as c " & _
                                    "Where A.BillNo = B.BillNo  And A.BillNo = '" & Replace(cmbBillNo.Text, "'", "''") & "' and a.FCode=c.PartyCode "
        End If
        MyWs.RetrData(Dset, "WrBill", SQL, DsnName, UserName, Passw)
        ' A blank or unknown bill number gives no rows, so no report is shown.
        If Dset.Tables("WrBill").Rows.Count = 0 Then Exit Sub
        ' Every row belongs to the same bill, so header fields such as FCode and SoldBy are read
        ' from the first row.
        FCode = Dset.Tables("WrBill").Rows(0).Item("FCode")
        SoldBy = Dset.Tables("WrBill").Rows(0).Item("SoldBy")
        SQL = "Select * from M_LedgerMaster where PartyCode='" & Replace(FCode, "'", "''") & "'"
        MyWs.RetrData(DsetPart, "M_LedgerMaster", SQL, DsnName, UserName, Passw)
        PartyName = DsetPart.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = DsetPart.Tables("M_LedgerMaster").Rows(0).Item("Address1")
        ' A SoldBy of "WR" means the company itself sold the bill, so its own name, address and
        ' TIN are printed; any other code is looked up as a ledger party.
        If SoldBy = "WR" Then
            CompName = modCon.CompName
            CompAdd = modCon.CompAdd
            PartyTinNo = CompTINNo
        Else
            SQL = "Select * from M_LedgerMaster where PartyCode='" & Replace(SoldBy, "'", "''") & "'"
            MyWs.RetrData(Dset1, "M_LedgerMaster", SQL, DsnName, UserName, Passw)

            CompName = Dset1.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
            CompAdd = Dset1.Tables("M_LedgerMaster").Rows(0).Item("Address1")
            SoldName = modObj.SoldName
            SoldAdd = modObj.SoldAdd
            ' A stored TIN of "0" is printed as blank.
            If Dset1.Tables("M_LedgerMaster").Rows(0).Item("TinNo") = "0" Then
                PartyTinNo = ""
            Else
                PartyTinNo = Dset1.Tables("M_LedgerMaster").Rows(0).Item("TinNo")
            End If
        End If
        ' NetPayable comes from the header and repeats on each row, so the first row gives the
        ' bill total to spell out in words.
        NetAmt = Dset.Tables("WrBill").Rows(0).Item("NetPayable")
        AmtInWords = AmountInWords(NetAmt)
        If LId = 1 Then
            ' The two reports use different parameter slots: here the amount in words goes to slot
            ' 4 and slot 3 is not set, while the PUC report puts the amount in words at 3 and
            ' RegDate at 4.
            Dim rptDoc As New WRBillrptforDepo
            rptDoc.SetDataSource(Dset.Tables("WRBill"))
            With rptDoc
                .SetParameterValue(0, PartyName)
                .SetParameterValue(1, PartyAdd)
                .SetParameterValue(4, AmtInWords)
                .SetParameterValue(2, PartyTinNo)
                .SetParameterValue(5, CompName)
                .SetParameterValue(6, CompAdd)
                Dim frm As New frmViewer(rptDoc)
                frm.Show()
            End With
        ElseIf LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Then  ' Puc
            Dim rptDoc1 As New WRReportForPUC

            rptDoc1.SetDataSource(Dset.Tables("WRBill"))
            With rptDoc1
                .SetParameterValue(0, PartyName)
                .SetParameterValue(1, PartyAdd)
                .SetParameterValue(2, PartyTinNo)
                .SetParameterValue(3, AmtInWords)
                .SetParameterValue(4, RegDate)
                .SetParameterValue(5, CompName)
                .SetParameterValue(6, CompAdd)
                Dim S As New frmViewer(rptDoc1)
                S.Show()
            End With
        End If
    End Sub
    Private Sub LoadBill(ByRef Cmb As ComboBox, ByRef BillCd() As String)
        Dim DsetBill As New DataSet
        Dim SQL As String
        Dim I, CurRow As Integer
        ' Resets the array so bills from an earlier range do not remain.
        ReDim BillCd(0)
        If LId = 1 Then ' WR & The Shop
            ' LId 1 lists only bills with Ftype 'D'; both dates are sent as dd-MMM-yyyy text and
            ' both ends of the range are inclusive.
            SQL = "Select BillNo from TrnBillMain where  FCode='" & Replace(PCode, "'", "''") & "' and Ftype='D' and ActiveStatus='Y' and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'Order By SBillNo "
        ElseIf LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Then  ' Puc
            SQL = "Select BillNo from TrnBillMain where FCode='" & Replace(PCode, "'", "''") & "' and ActiveStatus='Y' and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        End If
        MyWs.RetrData(DsetBill, "TrnBillMain", SQL, DsnName, UserName, Passw)
        Cmb.Items.Clear()
        ' The blank first item lets the combo start with no bill chosen. For example, with three
        ' bills the combo holds "", b1, b2, b3 and BillCd ends with size 4, holding b1 to b3 in
        ' slots 1 to 3.
        Cmb.Items.Add("")
        ' If no bills match, BillCd keeps two empty slots.
        ReDim Preserve BillCd(1)
        If DsetBill.Tables("TrnBillMain").Rows.Count > 0 Then
            CurRow = 0
            For I = CurRow To DsetBill.Tables("TrnBillMain").Rows.Count - 1
                Cmb.Items.Add(DsetBill.Tables("TrnBillMain").Rows(I).Item("BillNo"))
                ReDim Preserve BillCd(I + 1)
                BillCd(I + 1) = DsetBill.Tables("TrnBillMain").Rows(I).Item("BillNo")
            Next I
        End If
    End Sub
    ''' <summary>
    ''' Fills slots 1 to 3 of ctr, which BackImage reads next.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Bill Receive Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Loads the image file anew for each of the three controls in ctr, so ctr must be filled first
    ''' by CtrImg.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function
#End Region
#Region "Buttons"
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Disabling the button stops a second click from starting another report while one is
        ' running.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Call PrintReport()
        Finally
            cmdShow.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Events"
    Private Sub frmBillRecv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Today's date is turned into text and back, which leaves the pickers at midnight of
        ' today.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        path()
        Call CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        ' The list is loaded for the default range of today only.
        LoadBill(cmbBillNo, LBill)
    End Sub
#End Region

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a change to the To date reloads the bills; changing the From date alone leaves the list
    ''' as it is.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        LoadBill(cmbBillNo, LBill)
    End Sub
End Class
