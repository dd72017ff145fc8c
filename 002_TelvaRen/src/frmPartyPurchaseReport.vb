Public Class frmPartyPurchaseReport
    ''' <summary>
    ''' Highest and second-highest rates from M_TaxMaster, kept as strings because they are pasted
    ''' straight into the SQL text; GetTax resets both to "0" before each lookup.
    ''' </summary>
    Private Tax1, Tax2 As String
    ''' <summary>
    ''' Labels passed to the report parameters Tax1 to Tax3; they are set only when GetTax finds at
    ''' least one rate, so otherwise they keep their earlier values.
    ''' </summary>
    Private Tax1Display, Tax2Display, Tax3Display As String

    Private Sub CtrImg()
        lblHeader.Text = "Purchase Register"
        ''''''''''''''''''''''''''''' to store all contoles
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub

    ''' <summary>
    ''' Loads imgpath separately for each of slots 1 to 3, so a missing file throws at the first
    ''' assignment and no later slot gets an image.
    ''' </summary>
    Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Query text depends on LId, and the result goes into the "TrnBillDetails" table that
    ''' rptPurchaseReport binds to.
    ''' </summary>
    Private Sub PrintReport()
        Dim Header As String
        Dim rptH As rptPurchaseReport
        Dim strsql As String
        Dim Ds As New DataSet

        ' Must run first: Tax1 and Tax2 are pasted into every WHERE clause below.
        GetTax()

        Dim TaxTypes As String

        If UCase(Trim(CmbTaxType.SelectedValue)) = "W" Then
            TaxTypes = " AND b.TaxType in ('VAT')"
        ElseIf UCase(Trim(CmbTaxType.SelectedValue)) = "I" Then
            TaxTypes = " AND b.TaxType in ('CST','CForm')"
        ElseIf UCase(Trim(CmbTaxType.SelectedValue)) = "B" Then
            TaxTypes = " AND b.TaxType in ('VAT','CST','CForm')"
        End If

        ' LId 1 or 4 joins M_LedgerMaster to show name-code and TinNo; 2, 3 or 8 use the raw
        ' FCode; any other value leaves strsql as Nothing.
        If LId = 1 Or LId = 4 Then
            ' Each union branch puts its amount in one column and zero in the rest, so the outer
            ' Sum turns them into one row per bill; e.g. a bill with Tax1 lines net 100, tax 5 and
            ' zero-rate lines net 40 gives 4%NetAmount 100, 4%TaxAmount 5, 0%NetAmount 40. The
            ' TinNo column is replaced by a Within or Inter State label.
            strsql = "Select d.BillNo,d.Billdate,d.PartyName,Sum([4%NetAmount]) as '4%NetAmount'," & _
                     "Sum([4%TaxAmount]) as '4%TaxAmount',Sum([12.5%NetAmount]) as '12.5%NetAmount'," & _
                     "Sum([12.5%TaxAmount]) as '12.5%TaxAmount',Sum([0%NetAmount]) as '0%NetAmount'," & _
                     "Sum(OtherNetAmount) as OtherNetAmount,Sum(OtherTaxAmount) as OtherTaxAmount,Case When d.TaxType='VAT' Then 'Within State' Else 'Inter State' End as TinNo "
            ' Tax1 branch: its totals feed the columns named 4%, whatever the real rate of Tax1
            ' is.
            strsql = strsql & " from((Select a.TaxType,a.BillNo,a.BillDate,a.PartyName,a.TiNNo,a.NetAmount as '4%NetAmount',a.TaxAmount as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            strsql = strsql & " from(Select b.TaxType,b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.FCode='" & modObj.SoldCode & "' and b.Tax=" & Tax1 & TaxTypes & "  and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & _
            "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode,b.TaxType) as a "
            ' Tax2 branch feeds the columns named 12.5%.
            strsql = strsql & " Union Select b.TaxType,b.BillNo,b.BillDate,b.PartyName,b.TiNNo,0 as '4%NetAmount',0 as '4%TaxAmount',b.NetAmount as '12.5%NetAmount',b.TaxAmount as '12.5%TaxAmount',0 as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            strsql = strsql & " from(Select b.TaxType,b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.FCode='" & modObj.SoldCode & "' and b.Tax=" & Tax2 & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & _
            "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode,b.TaxType) as b "
            strsql = strsql & " Union Select c.TaxType,c.BillNo,c.BillDate,c.PartyName,c.TiNNo,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',c.NetAmount as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            ' Zero-rate branch carries only NetAmount; its tax amount is left out.
            strsql = strsql & " from (Select b.TaxType,b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.FCode='" & modObj.SoldCode & "' and b.Tax=0 " & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & _
            "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode,b.TaxType) as c "
            strsql = strsql & " Union Select d.TaxType,d.BillNo,d.BillDate,d.PartyName,d.TiNNo,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',NetAmount,TaxAmount "
            ' Catch-all for rates other than 0, Tax1 and Tax2; the inner query groups by b.Tax, so
            ' each such rate makes its own row and the outer Sum adds them. If only one rate was
            ' found, the list reads (0,x,0), which is still valid SQL.
            strsql = strsql & " from(Select b.TaxType,b.BillNo,b.BillDate,c.PartyName+'-'+c.PartyCode as PartyName,c.TinNo,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b,M_LedgerMaster as c where b.FCode=c.PartyCode and b.FCode='" & modObj.SoldCode & "' and b.Tax not in (0," & Tax1 & "," & Tax2 & ") " & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & _
            "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By b.BillNo,b.BillDate,c.PartyName,c.TinNo,b.Tax,c.PartyCode,b.TaxType) as d "
            ' TaxType is in the grouping, so a bill that has both VAT and CST lines gives two
            ' rows.
            strsql = strsql & ")) as d Group By BillNo,BillDate,PartyName,TinNo,TaxType Order By BillNo"
        ElseIf LId = 2 Or LId = 3 Or LId = 8 Then
            ' Same bucketing without the ledger join; PartyName is the bare FCode and the inner
            ' selects carry no TinNo.
            strsql = "Select d.BillNo,d.Billdate,d.PartyName,Sum([4%NetAmount]) as '4%NetAmount'," & _
                     "Sum([4%TaxAmount]) as '4%TaxAmount',Sum([12.5%NetAmount]) as '12.5%NetAmount'," & _
                     "Sum([12.5%TaxAmount]) as '12.5%TaxAmount',Sum([0%NetAmount]) as '0%NetAmount'," & _
                     "Sum(OtherNetAmount) as OtherNetAmount,Sum(OtherTaxAmount) as OtherTaxAmount,Case When TaxType='VAT' Then 'Within State' Else 'Inter State' End as TinNo  "
            strsql = strsql & "from((Select a.TaxType,a.BillNo,a.BillDate,a.PartyName,a.NetAmount as '4%NetAmount',a.TaxAmount as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            strsql = strsql & "from(Select b.TaxType,b.BillNo,b.BillDate,b.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b where b.FCode='" & modObj.SoldCode & "' and b.Tax=" & Tax1 & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By b.BillNo,b.BillDate,b.Tax,b.FCode,b.TaxType ) as a "
            strsql = strsql & "Union Select b.TaxType,b.BillNo,b.BillDate,b.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',b.NetAmount as '12.5%NetAmount',b.TaxAmount as '12.5%TaxAmount',0 as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            strsql = strsql & "from(Select b.TaxType,b.BillNo,b.BillDate,b.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b where  b.FCode='" & modObj.SoldCode & "' and b.Tax=" & Tax2 & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By b.BillNo,b.BillDate,b.Tax,b.FCode,b.TaxType) as b "
            strsql = strsql & "Union Select c.TaxType,c.BillNo,c.BillDate,c.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',c.NetAmount as '0%NetAmount',0 as OtherNetAmount,0 as OtherTaxAmount "
            strsql = strsql & "from (Select b.TaxType,b.BillNo,b.BillDate,b.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b where b.FCode='" & modObj.SoldCode & "' and b.Tax=0 " & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By b.BillNo,b.BillDate,b.Tax,b.FCode,b.TaxType) as c "
            strsql = strsql & "Union Select d.TaxType,d.BillNo,d.BillDate,d.PartyName,0 as '4%NetAmount',0 as '4%TaxAmount',0 as '12.5%NetAmount',0 as '12.5%TaxAmount',0 as '0%NetAmount',NetAmount as OtherNetAmount ,TaxAmount as OtherTaxAmount "
            strsql = strsql & "from (Select b.TaxType,b.BillNo,b.BillDate,b.FCode as PartyName,b.Tax,Sum(b.NetAmount) as NetAmount,Sum(b.TaxAmount) as TaxAmount from TrnBillDetails as b where b.FCode='" & modObj.SoldCode & "' and b.Tax not in (0," & Tax1 & "," & Tax2 & ") " & TaxTypes & " and b.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and b.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'  Group By b.BillNo,b.BillDate,b.Tax,b.FCode,b.TaxType) as d "
            strsql = strsql & ")) as d Group By BillNo,BillDate,PartyName,TaxType Order By BillNo"
        End If

        ' Clears tables from any earlier fill before RetrData loads the result.
        Ds.Reset()
        MyWs.RetrData(Ds, "TrnBillDetails", strsql, DsnName, UserName, Passw)
        ' The header uses numeric months, while the SQL date literals use dd-MMM-yyyy.
        Header = "Purchase Register From " & Format(dtpFrom.Value, "dd-MM-yyyy") & " To " & Format(dtpTo.Value, "dd-MM-yyyy") & ""

        rptH = New rptPurchaseReport
        rptH.SetDataSource(Ds.Tables("TrnBillDetails"))
        With rptH
            ' Parameters 0 to 2 are set by position; the three tax labels are set by name.
            .SetParameterValue(0, SoldName & "-" & SoldCode)
            .SetParameterValue(1, SoldAdd)
            .SetParameterValue(2, Header)
            .SetParameterValue("Tax1", Tax1Display)
            .SetParameterValue("Tax2", Tax2Display)
            .SetParameterValue("Tax3", Tax3Display)
            ' Each click builds a new report and opens a new viewer, so earlier viewers stay open.
            Dim frm As frmViewer
            frm = New frmViewer(rptH)
            frm.Show()
        End With

    End Sub

    ''' <summary>
    ''' Picks the two largest positive rates for the party's state from the rate column that matches
    ''' the chosen tax type, and builds their display labels.
    ''' </summary>
    Private Sub GetTax()

        Dim strsql, TaxCol, TaxDisplayHead As String
        Dim Ds As DataSet

        ' B reads the VAT rate column but uses the generic "TAX (" heading; any other value leaves
        ' TaxCol empty, and the query is malformed.
        If UCase(Trim(CmbTaxType.SelectedValue)) = "W" Then
            TaxDisplayHead = "V.A.T.("
            TaxCol = "VATTAX"
        ElseIf UCase(Trim(CmbTaxType.SelectedValue)) = "I" Then
            TaxDisplayHead = "C.S.T.("
            TaxCol = "CSTTAX"
        ElseIf UCase(Trim(CmbTaxType.SelectedValue)) = "B" Then
            TaxDisplayHead = "TAX ("
            TaxCol = "VATTAX"
        End If

        Ds = New DataSet
        ' Defaults mean the report SQL still gets numeric literals when no rate or only one rate
        ' is found.
        Tax1 = "0" : Tax2 = "0"

        ' Descending order puts the highest rate in row 0; e.g. rates 12.5, 5 and 4 give Tax1 12.5
        ' and Tax2 5, and 4 goes to the other-rate columns.
        strsql = "Select Distinct " & TaxCol & " as Tax1 From M_TaxMaster Where " & TaxCol & ">0 and StateCode='" & Val(SoldStateCode) & "'" & _
                 "Group By " & TaxCol & " Order By " & TaxCol & " Desc"

        MyWs.RetrData(Ds, "M_TaxMaster", strsql, DsnName, UserName, Passw)

        If Ds.Tables("M_TaxMaster").Rows.Count > 0 Then
            Tax1 = Ds.Tables("M_TaxMaster").Rows(0)("Tax1")
            If Ds.Tables("M_TaxMaster").Rows.Count > 1 Then
                Tax2 = Ds.Tables("M_TaxMaster").Rows(1)("Tax1")
            End If
            ' CDbl drops trailing zeros from the stored value, so a rate held as 5.00 shows as
            ' "V.A.T.(5%)".
            Tax1Display = TaxDisplayHead & CDbl(Tax1) & "%)"
            Tax2Display = TaxDisplayHead & CDbl(Tax2) & "%)"
            Tax3Display = TaxDisplayHead & "OTHER)"
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up defaults and appearance; no report runs until Show is clicked.
    ''' </summary>
    Private Sub frmPartySalesReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strsql As String

        ' Both pickers start at today, so the default report covers a single day.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")

        strsql = "SELECT 'W' as ValFld,'Within State' as DisFld UNION ALL SELECT 'I' as ValFld,'Inter State' as DisFld UNION ALL SELECT 'B' as ValFld,'Both' as DisFld"
        Fill_ConditionalCombo(strsql, "DisFld", "ValFld", "SREG", CmbTaxType, False, "ALL", "", "-- No Type Found --")

        ' Lets the form see key presses before the focused control does.
        Me.KeyPreview = True
        path()
        CtrImg()
        ' Runs after CtrImg so that ctr slots 1 to 3 are already filled.
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub

End Class
