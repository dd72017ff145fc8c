' Builds a within-state sales register for one seller over a chosen date range and shows it in a
' report viewer. The show button runs PrintReport, which picks one of two SQL shapes by LId and
' fetches rows into a DataSet through MyWs.RetrData. It then binds the rows to rptSaleReport with
' three parameters and opens frmViewer. On load the form sets both dates to today, fills the ctr
' slots in CtrImg, then paints one background image onto each slot through BackImage.
Imports NewTexBoxControl
Public Class frmPartySalesReport

    ''' <summary>
    ''' Fills slots 1 to 3 of ctr, the exact slots BackImage reads, so this must run before it, as
    ''' the Load handler does.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Within State Sale Register"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the file once per slot, so each control gets its own Image object. If the file is
    ''' missing or unreadable, Image.FromFile throws and no later slot is painted. The frm argument
    ''' is not read.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)

        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)

    End Function

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Each bill becomes one row, with net and tax split into columns by rate: 4%, 12.5%, 0% (net
    ''' only) and all other rates together. The innermost queries sum bill lines per bill and rate.
    ''' The union places each sum in its rate's columns with zeros elsewhere, and the outer query
    ''' sums per bill so the zeros drop out.
    ''' </summary>
    Private Sub PrintReport()
        Dim strCommand As String
        Dim strFormulas As String
        Dim rpt As rptSaleReport
        Dim ds As New DataSet
        Dim fr As frmViewer
        ' Doubling single quotes keeps a code such as AB'C inside the quoted SoldBy literal as
        ' AB''C instead of ending it.
        Dim strSoldCode As String = Replace(SoldCode, "'", "''")
        ' LId 1 and 4 take the party name and TIN from the ledger master and order by bill date.
        ' LId 2, 3 and 8 use TrnBillMain, omit TIN and order by bill number.
        If LId = 1 Or LId = 4 Then
            ' Example: bill 101 has 4% lines of net 1000 and tax 40, plus a 12.5% line of net 200
            ' and tax 25. The inner queries give two rows, and the outer sum yields one row of
            ' 1000, 40, 200, 25, 0, 0, 0.
            strCommand = "Select d.BillNo,d.Billdate,d.PartyName,d.TiNNo,Sum([4%NetAmount]) as '4%NetAmount',Sum([4%TaxAmount]) as '4%TaxAmount',Sum([12.5%NetAmount]) as '12.5%NetAmount',Sum([12.5%TaxAmount]) as '12.5%TaxAmount',Sum([0%NetAmount]) as '0%NetAmount',Sum([OtherNetAmount]) as 'OtherNetAmount',Sum([OtherTaxAmount]) as 'OtherTaxAmount'"
            strCommand += " from((Select a.BillNo,a.BillDate,a.PartyName,a.TiNNo,a.NetAmount as '4%NetAmount',a.TaxAmount as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount'"
            ' The party label is name, hyphen, code. Dates go in as dd-MMM-yyyy text and both ends
            ' are inclusive, so equal From and To select one day.
            strCommand += " from(Select a.BillNo,a.BillDate,b.PartyName+'-'+b.PartyCode as PartyName,b.TinNo,a.Tax,Sum(a.NetAmount) as NetAmount,Sum(a.TaxAmount) as TaxAmount from TrnBillDetails as a,M_LedgerMaster as b where a.FCode=b.PartyCode and a.SoldBy='" & strSoldCode & "' and a.Tax=4 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By a.BillNo,a.BillDate,b.PartyName,b.TinNo,a.Tax,b.PartyCode ) as a "
            strCommand += " Union Select b.BillNo,b.BillDate,b.PartyName,b.TiNNo,0 as '4%NetAmount',0 as '4%TaxAmount',b.NetAmount as '12.5%NetAmount',b.TaxAmount as '12.5%TaxAmount',0 as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount'"
            strCommand += " from(Select b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.SoldBy='" & strSoldCode & "' and b.Tax=12.5 and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode) as b "
            strCommand += " Union Select c.BillNo,c.BillDate,c.PartyName,c.TiNNo,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',c.NetAmount as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount' "
            strCommand += " from (Select b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.SoldBy='" & strSoldCode & "' and b.Tax=0 and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode) as c "
            strCommand += " Union Select e.BillNo,e.BillDate,e.PartyName,e.TinNo,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount' ,e.NetAmount as 'OtherNetAmount',e.TaxAmount as 'OtherTaxAmount'"
            ' Every rate other than 0, 4 and 12.5 falls into the Other columns. The outer sum
            ' merges several such rates on one bill.
            strCommand += " from (Select e.BillNo,e.BillDate,f.PartyName+'-'+f.PartyCode as PartyName,f.TinNo,e.Tax,Sum(e.NetAmount) as NetAmount,Sum(e.TaxAmount) as TaxAmount from TrnBillDetails as e,M_LedgerMaster as f where e.FCode=f.PartyCode and e.SoldBy='" & strSoldCode & "' and e.Tax Not in(0,4,12.5) and e.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and e.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By e.BillNo,e.BillDate,f.PartyName,e.Tax,f.PartyCode,f.TinNo)as e)) as d Group By BillNo,BillDate,PartyName,TinNo Order By BillDate"
        ElseIf LId = 2 Or LId = 3 Or LId = 8 Then
            strCommand = "Select d.BillNo,d.Billdate,d.PartyName,Sum([4%NetAmount]) as '4%NetAmount',Sum([4%TaxAmount]) as '4%TaxAmount',Sum([12.5%NetAmount]) as '12.5%NetAmount',Sum([12.5%TaxAmount]) as '12.5%TaxAmount',Sum([0%NetAmount]) as '0%NetAmount',Sum([OtherNetAmount]) as 'OtherNetAmount',Sum([OtherTaxAmount]) as 'OtherTaxAmount'"
            strCommand += "from((Select a.BillNo,a.BillDate,a.PartyName,a.NetAmount as '4%NetAmount',a.TaxAmount as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount' "
            ' The party name comes from TrnBillMain, joined on both FCode and BillNo, and FCode
            ' supplies the code in the label.
            strCommand += "from(Select a.BillNo,a.BillDate,b.PartyName+'-'+b.FCode as PartyName,a.Tax,Sum(a.NetAmount) as NetAmount,Sum(a.TaxAmount) as TaxAmount from TrnBillDetails as a,TrnBillMain as b where a.FCode=b.FCode and a.SoldBy='" & strSoldCode & "' and a.Tax=4 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and a.BillNo=b.BillNo  Group By a.BillNo,a.BillDate,b.PartyName,a.Tax,b.FCode ) as a "
            strCommand += "Union Select b.BillNo,b.BillDate,b.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',b.NetAmount as '12.5%NetAmount',b.TaxAmount as '12.5%TaxAmount',0 as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount' "
            strCommand += "from(Select b.BillNo,b.BillDate,c.PartyName+'-'+c.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,TrnBillMain as c where b.FCode=c.FCode and b.SoldBy='" & strSoldCode & "' and b.Tax=12.5 and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and b.BillNo=c.BillNo Group By b.BillNo,b.BillDate,c.PartyName,b.Tax,c.FCode) as b "
            strCommand += "Union Select c.BillNo,c.BillDate,c.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',c.NetAmount as '0%NetAmount',0 as 'OtherNetAmount',0 as 'OtherTaxAmount' "
            strCommand += "from (Select b.BillNo,b.BillDate,c.PartyName+'-'+c.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,TrnBillMain as c where b.FCode=c.FCode and b.SoldBy='" & strSoldCode & "' and b.Tax=0 and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and b.BillNo=c.BillNo  Group By b.BillNo,b.BillDate,c.PartyName,b.Tax,c.FCode) as c "
            strCommand += " Union Select e.BillNo,e.BillDate,e.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount' ,e.NetAmount as 'OtherNetAmount',e.TaxAmount as 'OtherTaxAmount'"
            strCommand += " from (Select e.BillNo,e.BillDate,f.PartyName+'-'+e.FCode as PartyName,e.Tax,Sum(e.NetAmount) as NetAmount,Sum(e.TaxAmount) as TaxAmount from TrnBillDetails as e,TrnBillMain as f where e.FCode=f.FCode and e.SoldBy='" & strSoldCode & "' and e.Tax Not in(0,4,12.5) and e.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and e.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and e.BillNo=f.BillNo Group By e.BillNo,e.BillDate,f.PartyName,e.Tax,e.FCode)as e)) as d Group By BillNo,BillDate,PartyName Order By BillNo"
        End If
        ' The DataSet must end up with a table named TrnBillDetails, because the report is bound
        ' to that table by name below.
        MyWs.RetrData(ds, "TrnBillDetails", strCommand, DsnName, UserName, Passw)
        strFormulas = "Within State Tax Reguster:Sales Register From " & Format(dtpFrom.Value, "dd-MM-yyyy") & " To " & Format(dtpTo.Value, "dd-MM-yyyy") & ""
        rpt = New rptSaleReport
        rpt.SetDataSource(ds.Tables("TrnBillDetails"))
        With rpt
            ' Parameters are set by position, so indices 0 to 2 must match rptSaleReport's
            ' parameter order: seller name and code, address, heading.
            .SetParameterValue(0, SoldName & "-" & SoldCode)
            .SetParameterValue(1, SoldAdd)
            .SetParameterValue(2, strFormulas)
            ' The viewer opens modeless, so each click opens another viewer over a fresh report.
            fr = New frmViewer(rpt)
            fr.Show()
        End With
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmPartySalesReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The formatted text is converted back to a date with no time part, so the default range
        ' covers today only.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        path()
        CtrImg()
        ' AppPath is joined directly to the file name with no separator added.
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub
End Class
