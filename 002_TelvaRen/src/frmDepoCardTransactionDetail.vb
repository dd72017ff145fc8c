''' <summary>
''' A Windows form that reports card sales for a date range from TrnBillMain, in one of three
''' layouts: per date and form, per bill, or per party. Clicking a group option (Puc, Adc, MPuc,
''' Shoppy) maps it to a GroupId and loads that group's parties into cmbPName. Summary and detail
''' reports then read the chosen party's code from cmbPName. The party-wise report instead uses
''' PartyId, which rbParty_Click takes from the group option already checked, so a group must be
''' picked before choosing party-wise. Load fills the shared modCon.ctr slots before BackImage
''' paints them, and the bitmap they share lives until the form is disposed.
''' </summary>
Public Class frmDepoCardTransactionDetail
    Private PartyId As Integer
    Private bgImage As Image
    ''' <summary>
    ''' Fills slots 0 to 4 of modCon.ctr, which are exactly the indexes BackImage reads, so this
    ''' must run before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Party Wise Card Sale Detail"
        modCon.ctr(0) = grpOption
        modCon.ctr(1) = pnlControls
        modCon.ctr(2) = pnlBorder
        modCon.ctr(3) = Me
        modCon.ctr(4) = pnlParty

    End Sub

    ''' <summary>
    ''' Copying the file into a new Bitmap lets the Using block release the file at once; the one
    ''' copy is then shared by all five controls and kept in bgImage for disposal.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        Using src As Image = Image.FromFile(imgpath)
            bgImage = New Bitmap(src)
        End Using
        ctr(0).BackgroundImage = bgImage
        ctr(1).BackgroundImage = bgImage
        ctr(2).BackgroundImage = bgImage
        ctr(3).BackgroundImage = bgImage
        ctr(4).BackgroundImage = bgImage
    End Function

    ''' <summary>
    ''' The bitmap is disposed only here, after the controls that display it are gone.
    ''' </summary>
    Private Sub frmDepoCardTransactionDetail_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If bgImage IsNot Nothing Then bgImage.Dispose()
    End Sub

    Private Sub frmDepoCardTransactionDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start on today's date, so the default range covers a single day.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.KeyPreview = True
        ' Runs before AppPath is read to build the background image path below.
        modCon.path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; Nothing becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' The checked group option picks the GroupId: Puc 2, Adc 3, MPuc 4, Shoppy 8, the same mapping
    ''' rbParty_Click uses for PartyId. When LId is 1, parties must have RequestTo equal to
    ''' SoldCode; when LId is 4, a ParentPartyCode match is accepted too.
    ''' </summary>
    Private Sub LoadParty()
        Dim ds As New DataSet, SqlStr As String
        If LId = 1 Then
            If rbPuc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=2 and RequestTo='" & SqlText(SoldCode) & "'"
            ElseIf rbAdc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=3 and RequestTo='" & SqlText(SoldCode) & "'"
            ElseIf rbMPuc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=4 and RequestTo='" & SqlText(SoldCode) & "'"
            ElseIf rbShoppy.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=8 and RequestTo='" & SqlText(SoldCode) & "'"
            End If
        ElseIf LId = 4 Then
            'This Code written for parties where branch come under Area branch
            'then there will already parties of Area or are to be created by Area 
            'so only those parties will come under selection in this report
            If rbPuc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=2 and (RequestTo='" & SqlText(SoldCode) & "' or ParentPartyCode='" & SqlText(SoldCode) & "')"
            ElseIf rbAdc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=3 and (RequestTo='" & SqlText(SoldCode) & "' or ParentPartyCode='" & SqlText(SoldCode) & "')"
            ElseIf rbMPuc.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=4 and (RequestTo='" & SqlText(SoldCode) & "' or ParentPartyCode='" & SqlText(SoldCode) & "')"
            ElseIf rbShoppy.Checked = True Then
                SqlStr = "Select PartyCode+'-'+PartyName as PartyName,PartyCode from M_LedgerMaster where GroupId=8 and (RequestTo='" & SqlText(SoldCode) & "' or ParentPartyCode='" & SqlText(SoldCode) & "')"
            End If
        End If
        MyWs.RetrData(ds, "M_LedgerMaster", SqlStr, DsnName, UserName, Passw)
        ' Each entry shows "code-name" but its value is the bare PartyCode, which PrintReport
        ' reads through SelectedValue.
        cmbPName.DataSource = ds.Tables("M_LedgerMaster")
        cmbPName.DisplayMember = "PartyName"
        cmbPName.ValueMember = "PartyCode"
    End Sub

    ''' <summary>
    ''' Each group click reloads the party list and unchecks the party-wise option, so the user
    ''' chooses a report type again for the new group.
    ''' </summary>
    Private Sub rbPuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPuc.Click
        LoadParty()
        rbParty.Checked = False
    End Sub
    Private Sub rbAdc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAdc.Click
        LoadParty()
        rbParty.Checked = False
    End Sub
    Private Sub rbMPuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMPuc.Click
        LoadParty()
        rbParty.Checked = False
    End Sub
    Private Sub PrintReport()
        Dim SqlStr As String, ds As New DataSet, PName As String, Add As String
        Dim ds1 As New DataSet, rptDoc As New Object, Title As String
        Dim vw As frmViewer, vw1 As frmViewer

        ' Summary gives one row per BillDate and FormNo pair, counting only bills with a card
        ' amount. CashAmount is total NetPayable minus total CardAmount, e.g. 500 - 300 = 200.
        ' Both date bounds are inclusive.
        If rbSummary.Checked = True Then
            rptDoc = New rptDepoCardTransactionDetail
            SqlStr = "Select a.BillDate,a.FormNo,Sum(a.Amount) as Amount,Sum(a.TaxAmount) as TaxAmount,Sum(a.NetPayable) as NetPayable,Sum(a.CardAmount) as CardAmount,Sum(a.NetPayable)-Sum(a.CardAmount) as CashAmount from TrnBillMain as a where a.SoldBy='" & SqlText(cmbPName.SelectedValue) & "' and a.CardAmount>0 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By a.BillDate,a.FormNo Order By a.BillDate,a.FormNo"
            Title = "Card Sale Detail From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")
            MyWs.RetrData(ds, "TrnBillMain", SqlStr, DsnName, UserName, Passw)
        ElseIf rbDetail.Checked = True Then
            ' Detail adds BillNo to the grouping, so each bill gets its own row, sorted by bill
            ' number first.
            rptDoc = New rptDepoDetailCardTransaction
            SqlStr = "Select a.BillNo,a.BillDate,a.FormNo,Sum(a.Amount) as Amount,Sum(a.TaxAmount) as TaxAmount,Sum(a.NetPayable) as NetPayable,Sum(a.CardAmount) as CardAmount,Sum(a.NetPayable)-Sum(a.CardAmount) as CashAmount from TrnBillMain as a where a.SoldBy='" & SqlText(cmbPName.SelectedValue) & "' and a.CardAmount>0 and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Group By a.BillDate,a.FormNo,a.BillNo Order By a.BillNo,a.BillDate,a.FormNo"
            Title = "Bill Wise Card Sale Detail From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")
            MyWs.RetrData(ds, "TrnBillMain", SqlStr, DsnName, UserName, Passw)
        End If

        SqlStr = ""
        ' Loads SoldCode's own ledger row for the report header. Rows(0) requires that row to
        ' exist.
        SqlStr = "Select * from M_LedgerMaster where PartyCode='" & SqlText(SoldCode) & "'"
        MyWs.RetrData(ds, "M_LedgerMaster", SqlStr, DsnName, UserName, Passw)
        PartyName = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = ds.Tables("M_LedgerMaster").Rows(0).Item("Address1")
        ' Header text is built as "code- name".
        PartyCode = ds.Tables("M_LedgerMaster").Rows(0).Item("PartyCode") & "- " & ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")

        SqlStr = ""
        If rbSummary.Checked = True Or rbDetail.Checked = True Then
            ' An empty result here means no valid party is selected in cmbPName; the form shows a
            ' message and exits before any viewer opens.
            SqlStr = "Select * from M_LedgerMaster where PartyCode='" & SqlText(cmbPName.SelectedValue) & "'"
            MyWs.RetrData(ds1, "M_LedgerMaster", SqlStr, DsnName, UserName, Passw)
            If ds1.Tables("M_LedgerMaster").Rows.Count = 0 Then
                MsgBox("Plz Select Party Name", MsgBoxStyle.Information)
                Exit Sub
            End If
            PName = ds1.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
            Add = ds1.Tables("M_LedgerMaster").Rows(0).Item("Address1")

            ' Parameters are set by position: 0 and 1 are the header party and its address, 2 is
            ' the title, and 3 and 4 are the selected party's name and address. The order must
            ' match the report's own parameter order.
            rptDoc.SetDataSource(ds.Tables("TrnBillMain"))
            With rptDoc
                .SetParameterValue(0, PartyCode)
                .SetParameterValue(1, PartyAdd)
                .SetParameterValue(2, Title)
                .SetParameterValue(3, PName)
                .SetParameterValue(4, Add)

                vw = New frmViewer(rptDoc)
                vw.Show()
            End With
        End If

        ' The party-wise report joins bills to ledger rows for parties under SoldCode, by parent
        ' or by request. It keeps only the group in PartyId and totals card amounts per party; the
        ' Having clause drops parties whose total is zero. PartyId stays 0 until rbParty_Click has
        ' set it.
        If rbParty.Checked = True Then
            rptDoc = New rptPartyWiseSummaryCardSaleReport
            SqlStr = "Select a.SoldBy as PartyCode,b.PartyName as PartyName,b.GroupId,Sum(a.CardAmount) as CardAmount from TrnBillMain as a,M_LedgerMaster as b where a.SoldBy=b.PartyCode and a.BillDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "'and a.BillDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and (b.ParentPartyCode='" & SqlText(SoldCode) & "' or b.RequestTo='" & SqlText(SoldCode) & "') and b.GroupId='" & PartyId & "' Group By a.SoldBy,b.PartyName,b.GroupId Having Sum(a.CardAmount)>0 Order By b.GroupId"
            MyWs.RetrData(ds, "TrnBillMain", SqlStr, DsnName, UserName, Passw)

            rptDoc.SetDataSource(ds.Tables("TrnBillMain"))

            Title = "Party Wise Summary Card Sale Detail From " & Format(dtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(dtpTo.Value, "dd-MMM-yyyy")
            With rptDoc
                ' This report takes three parameters, and its header uses PartyName rather than
                ' the combined code and name.
                .SetParameterValue(0, PartyName)
                .SetParameterValue(1, PartyAdd)
                .SetParameterValue(2, Title)

                vw1 = New frmViewer(rptDoc)
                vw1.Show()
            End With
        End If
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' One of the three report types must be checked before any query runs.
        If rbDetail.Checked = True Or rbSummary.Checked = True Or rbParty.Checked = True Then
            PrintReport()
        Else
            MsgBox("Plz Select Report Type,Detail or Summary", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub rbParty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets PartyId from the group option checked at click time and sets that option again. The
    ''' combo is disabled because this report covers every party in the group.
    ''' </summary>
    Private Sub rbParty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbParty.Click
        If rbPuc.Checked = True Then
            PartyId = 2
            rbPuc.Checked = True
        ElseIf rbAdc.Checked = True Then
            PartyId = 3
            rbAdc.Checked = True
        ElseIf rbMPuc.Checked = True Then
            PartyId = 4
            rbMPuc.Checked = True
        ElseIf rbShoppy.Checked = True Then
            PartyId = 8
            rbShoppy.Checked = True
        End If
        cmbPName.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns the party combo back on, since detail reports need one selected party.
    ''' </summary>
    Private Sub rbDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDetail.Click
        cmbPName.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns the party combo back on, since summary reports need one selected party.
    ''' </summary>
    Private Sub rbSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSummary.Click
        cmbPName.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as the other group options: reloads the parties for GroupId 8 and clears the party-wise
    ''' choice.
    ''' </summary>
    Private Sub rbShoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShoppy.Click
        LoadParty()
        rbParty.Checked = False
    End Sub

    Private Sub rbSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSummary.CheckedChanged

    End Sub

    Private Sub rbParty_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbParty.CheckedChanged

    End Sub

    Private Sub rbDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDetail.CheckedChanged

    End Sub
End Class
