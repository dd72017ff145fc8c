Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmBillPrint
    Private LBill() As String
    Dim ReportDs As New DataSet

    ''' <summary>
    ''' Fills slots 1 to 3 of the shared ctr array, which BackImage reads by the same indexes. Slot
    ''' 3 is the form itself, and FormClosed finds the shared image through Me.BackgroundImage.
    ''' </summary>
    Private Sub CtrImg()

        'Form Background 
        ctr(1) = pnlControls
        'Board Background 
        ctr(2) = pnlBorder
        'Form Background 
        ctr(3) = Me

    End Sub
    Dim Rptobj As New Object
    ''' <summary>
    ''' Gives the two panels and the form one shared Bitmap. Because all three hold the same
    ''' instance, FormClosed detaches it from all of them and disposes it only once.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)


        ' Copying into a new Bitmap lets the Using block dispose the file-backed image and release
        ' the file, while the copy stays valid for the controls.
        Using tmp As Image = Image.FromFile(imgpath)
            Dim img As Image = New Bitmap(tmp)
            ctr(1).BackgroundImage = img
            ctr(2).BackgroundImage = img
            ctr(3).BackgroundImage = img
        End Using
        
    End Function

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged

    End Sub

    ''' <summary>
    ''' CtrImg must run before BackImage, since BackImage reads the ctr slots that CtrImg fills.
    ''' </summary>
    Private Sub frmBillPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Format produces a text date that Value converts back to a date, so both pickers start on
        ' today and the default range is a single day.
        dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")

        KeyPreview = True


        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)

    End Sub

    ''' <summary>
    ''' Lists the bill numbers sold under SoldCode between the two picker dates, ordered by SBillNo.
    ''' GetRow returns the rows as one string, CreateTable parses that string into dt, and the table
    ''' becomes the combo's data source.
    ''' </summary>
    Private Sub LoadBill(ByRef Cmb As ComboBox)


        Dim ds As New DataSet
        Dim cmd, r As String
        Dim dt As New DataTable

        ' Single quotes in SoldCode are doubled, so O'Neil becomes O''Neil and stays inside the
        ' literal. Both date bounds are inclusive.
        cmd = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode & "", "'", "''") & "' and BillDate >='" & Format(Me.dtpFrom.Value, "dd-MMM-yyyy") & "' and BillDate<='" & Format(Me.dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        r = MyWs.GetRow(cmd, DsnName, UserName, Passw)
        ' On an empty reply the combo is cleared, so no bills from an earlier range stay listed.
        If r <> "" Then
            dt = New DataTable("TrnBillMain")
            CreateTable(r, dt)
            ds.Tables.Add(dt)

            ' DisplayMember and ValueMember are both BillNo, so the SelectedValue that PrintReport
            ' queries and the Text it passes to Get_TotalTaxDetail name the same bill.
            Cmb.DataSource = dt
            Cmb.DisplayMember = "BillNo"
            Cmb.ValueMember = "BillNo"
        Else
            ' The data source is cleared first because a bound combo does not allow its Items to
            ' be changed directly.
            Cmb.DataSource = Nothing
            Cmb.Items.Clear()
        End If
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' PrintReport catches its own exceptions, so the button and the cursor are always restored
        ' afterwards.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        PrintReport()
        Me.Cursor = Cursors.Default
        cmdShow.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs in this order: Get_Company, then the tax detail string, then the bill query picked by
    ''' the radio buttons, then the logo fill, the amount in words and an optional member lookup.
    ''' Last, it opens one of two report formats in a viewer. Any exception ends in a message box
    ''' and no report.
    ''' </summary>
    Private Sub PrintReport()
        Try
            Dim ProdTax, ProdCTax, TProdCTax As Double
            Dim NetPayable, DiscountP, DiscountA, CardAmt, NetAmt, TNetAmt As Double

            Dim ReportDs, RelDs As DataSet
            Dim Rs, Rs1, Cmd, Address, MobileNo As String
            Dim TaxPer, CTaxPer As Double
            Dim IRpt As CrystalDecisions.Shared.IReportSource
            Dim Rpt6 As RptNewBillFormat
            Dim Str As String


            Call Get_Company()
            Dim TotalTaxDetailString As String
            Address = ""
            MobileNo = ""
            TotalTaxDetailString = ""
            TotalTaxDetailString = Get_TotalTaxDetail(Trim(cmbBillNo.Text))

            ReportDs = New DataSet
            Cmd = "LoadReport"

            ' The with-tax query also selects a.Tax as TaxPer and A.TaxAmount; otherwise the two
            ' queries match.
            If rbWithTax.Checked = True Then
                Rs = "Select Cast('' as Image) as FirmLogo,Cast('' as Image) as Firm1Logo,B.FCode,B.PartyName,B.Discount,B.DiscountAmt,B.CardAmount,A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue,a.Tax as TaxPer, A.TaxAmount, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff,A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,b.BillFor From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo And A.ProductId = C.ProdId and A.BillNo = '" & Replace(cmbBillNo.SelectedValue & "", "'", "''") & "' Order By b.SBillNo"
            Else
                Rs = "Select Cast('' as Image) as FirmLogo,Cast('' as Image) as Firm1Logo,B.FCode,B.PartyName,B.Discount,B.DiscountAmt,B.CardAmount,A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff, A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,b.BillFor  From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo  And A.ProductId = C.ProdId and A.BillNo = '" & Replace(cmbBillNo.SelectedValue & "", "'", "''") & "' Order By b.SBillNo"
            End If
            ' RetrData fills the table named after Cmd, "LoadReport", and the code below reads it
            ' by that name.
            MyWs.RetrData(ReportDs, Cmd, Rs, DsnName, UserName, Passw)
            ' With no rows, the amounts, AmtInWords and the member fields are not set here, so
            ' no report opens.
            If ReportDs.Tables.Item(Cmd).Rows.Count > 0 Then
                ' The query returns FirmLogo and Firm1Logo as empty Image columns, so the rows
                ' already carry those columns when these two calls are given the table.
                Fill_Logo_in_DataRow(ReportDs, Cmd, False)
                Fill_Second_Logo_in_DataRow(ReportDs, Cmd, False)

                ''Below line is use for discount is correct or not ? 
                NetPayable = CDbl(ReportDs.Tables(Cmd).Rows(0).Item("NetPayable"))
                DiscountP = CDbl(ReportDs.Tables(Cmd).Rows(0).Item("Discount"))
                DiscountA = CDbl(ReportDs.Tables(Cmd).Rows(0).Item("DiscountAmt"))
                CardAmt = CDbl(ReportDs.Tables(Cmd).Rows(0).Item("CardAmount"))
                ' The figure spelled out in words adds Discount and DiscountAmt back onto
                ' NetPayable. For example, 950 + 30 + 20 gives 1000.
                TNetAmt = DiscountP + DiscountA + NetPayable
                AmtInWords = AmountInWords(TNetAmt)

                ' An FCode of "0" skips the member lookup, so DName, Address and MobileNo are
                ' passed to the report as empty strings.
                IdNo = CStr(ReportDs.Tables(Cmd).Rows(0).Item("FCode"))
                DName = ""
                If IdNo <> "0" Then
                    RelDs = New DataSet
                    ' A null Address1 comes back as '' so that CStr below gets text.
                    Rs1 = "Select IdNo,MemName,Case When(Address1) is Null then '' else Address1 end as Address1,MobileNo From Velratec..MstDist Where IdNo='" & Replace(IdNo & "", "'", "''") & "'"
                    MyWs.RetrData(RelDs, "GetMemberDetail", Rs1, DsnName, UserName, Passw)
                    DName = CStr(RelDs.Tables("GetMemberDetail").Rows(0).Item("MemName"))
                    Address = CStr(RelDs.Tables("GetMemberDetail").Rows(0).Item("Address1"))
                    MobileNo = CStr(RelDs.Tables("GetMemberDetail").Rows(0).Item("MobileNo"))

                End If
            Else
                Exit Sub
            End If

            ' Only LId values 2, 3 and 8 open a report. For any other value, or if neither radio
            ' button is checked, the method ends without a message.
            If LId = 2 Or LId = 3 Or LId = 8 Then
                If rbWithTax.Checked Then
                    Rpt6 = New RptNewBillFormat           '' For SCard New Company Format
                    Rpt6 = New RptNewBillFormat           '' For SCard New Company Format

                    ' Each format binds only the LoadReport table; the member and company details
                    ' reach it as parameters.
                    Rpt6.SetDataSource(ReportDs.Tables(Cmd))
                    With Rpt6
                        .SetParameterValue("CompName", CompName)
                        .SetParameterValue("CompAdd", CompAdd)
                        .SetParameterValue("TinNo", TinNo)
                        .SetParameterValue("CompCIN", CompCIN)
                        .SetParameterValue("IDNo", IdNo)
                        .SetParameterValue("DName", DName)
                        .SetParameterValue("AmtInWords", AmtInWords)
                        .SetParameterValue("PartyName", SoldName)
                        .SetParameterValue("PartyAdd", SoldAdd)
                        .SetParameterValue("PartyTinNo", SoldTinNo)
                        .SetParameterValue("IBCID", IBCID)
                        .SetParameterValue("IBCName", IBCName)
                        .SetParameterValue("MemAdd", Address)
                        .SetParameterValue("MobileNo", MobileNo)
                        .SetParameterValue("TotalTaxDetailString", TotalTaxDetailString)
                    End With
                    ' The viewer opens modeless, so this form stays usable and each click opens
                    ' another viewer.
                    Dim FrmV_Print As New frmViewer(Rpt6)
                    FrmV_Print.Show()
                ElseIf rbWithoutTax.Checked Then

                    '-----------------------------------------------
                    Dim Rpt7 As BillReportWithoutTax
                    Rpt7 = New BillReportWithoutTax
                    Rpt7 = New BillReportWithoutTax
                    Rpt7.SetDataSource(ReportDs.Tables(Cmd))
                    With Rpt7
                        .SetParameterValue("CompName", CompName)
                        .SetParameterValue("CompAdd", CompAdd)
                        ' Indexes 0 to 5 follow the parameter order defined in
                        ' BillReportWithoutTax. Reordering the parameters there changes which
                        ' value lands where.
                        .SetParameterValue(0, TinNo)
                        .SetParameterValue(1, IdNo)
                        .SetParameterValue(2, DName)
                        .SetParameterValue(3, AmtInWords)
                        .SetParameterValue(4, SoldName)
                        .SetParameterValue(5, SoldAdd)
                    End With
                    Dim FrmV_Print As New frmViewer(Rpt7)
                    FrmV_Print.Show()


                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The two panels and the form share one Bitmap, so it is detached from all three before a
    ''' single Dispose.
    ''' </summary>
    Private Sub frmBillPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim img As Image = Me.BackgroundImage
        If img IsNot Nothing Then
            pnlControls.BackgroundImage = Nothing
            pnlBorder.BackgroundImage = Nothing
            Me.BackgroundImage = Nothing
            img.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Choosing either option reloads the bill list for the current dates; changing the dates alone
    ''' does not refresh it.
    ''' </summary>
    Private Sub rbWithTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWithTax.Click
        Call LoadBill(Me.cmbBillNo)
    End Sub

    Private Sub rbWithoutTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWithoutTax.Click
        Call LoadBill(Me.cmbBillNo)
    End Sub

    ''' <summary>
    ''' Enter moves focus forward as Tab would, so the form can be filled in from the keyboard.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown, dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub rbWithTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbWithTax.KeyDown, rbWithoutTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub cmbBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
