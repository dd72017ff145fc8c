' Lets the user pick a bill by type and date range and then opens it as a Crystal Reports invoice.
' Picking a bill type radio button or changing the end date calls LoadBill, which asks the web
' service for matching bill numbers, fills the combo box and mirrors them into LBill so that combo
' index i matches LBill(i). The Show button calls PrintReport_New, which fetches the bill's lines,
' the buyer's details and the totals, passes them to the report as parameters and opens it in a
' viewer form. Several values used here, such as SoldCode, FCode, IdNo, DName and the company
' fields, are declared outside this class and shared with it.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms
Imports Crystaldecisions
Imports Crystaldecisions.CrystalReports
Imports Crystaldecisions.CrystalReports.Engine

Public Class frmDepoBillPrint
    ''' <summary>
    ''' Bill numbers in the same order as cmbBillNo's items. Slot 0 pairs with the blank first item,
    ''' so LBill(cmbBillNo.SelectedIndex) gives the chosen bill number.
    ''' </summary>
    Private LBill() As String
    Dim ReportDs As New DataSet
    ''' <summary>
    ''' Sets the header and puts the two panels and the form into slots 1 to 3 of the shared ctr
    ''' array, which BackImage then reads, so this must run before BackImage.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Bill Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ' Function to show background images of all the controls passed as argument
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ' Each slot gets its own Image loaded from the file, and Image.FromFile throws if the file
        ' is missing.
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    Private Sub frmDepoBillPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so the first range covers one day. Format yields a string
        ' that is converted back to a date on assignment.
        Me.dtpFrom.Value = Format(Now.Date, "dd-MMM-yyyy")
        Me.dtpTo.Value = Format(Now.Date, "dd-MMM-yyyy")
        ' KeyPreview lets the form see key presses before the focused control does.
        Me.KeyPreview = True
        ' path() runs before BackImage, which builds the image path from AppPath.
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
    End Sub
    ''' <summary>
    ''' Rebuilds Cmb and LB from scratch. LB is ByRef so that ReDim replaces the caller's array. The
    ''' result is a blank entry at index 0 followed by bill numbers in SBillNo order.
    ''' </summary>
    Private Sub LoadBill(ByRef Cmb As ComboBox, ByRef LB() As String)
        Dim RetFlag As String
        Dim DSR As New DataSet
        Dim Sql As String
        Dim dtr As New DataTable
        ' One slot only. If the service returns nothing, the combo stays empty and LB keeps this
        ' single slot.
        ReDim LB(0)
        Cmb.Items.Clear()
        ' Each branch picks a different FType filter. All of them limit SoldBy to SoldCode and
        ' keep BillDate between the two pickers inclusive, with each picker formatted as
        ' dd-MMM-yyyy. For example, rbPuc accepts FType P or R.
        If rbPuc.Checked = True Then
            ' Single quotes in SoldCode are doubled so that they stay inside the SQL literal.
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and (FType='P' OR Ftype='R') " & _
                        "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                        "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        ElseIf rbAdc.Checked = True Then
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and Ftype='MP' " & _
                        "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                        "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        ElseIf rbDepot.Checked = True Then
            ' The depot query puts the SoldBy test last, which gives the same filter as the other
            ' branches.
            Sql = "Select BillNo From TrnBillMain Where Ftype='D' and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                        "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'" & _
                        " and SoldBy='" & Replace(SoldCode, "'", "''") & "' Order By SBillNo"
        ElseIf rbMember.Checked = True Then
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and Ftype='M' " & _
                         "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                         "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'" & _
                         "Order By SBillNo"
        ElseIf rbShoppy.Checked = True Then
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and Ftype='A' " & _
                          "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                          "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        ElseIf RBSuperStockist.Checked = True Then
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and Ftype='SP' " & _
                       "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                       "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        ElseIf RBCPS.Checked = True Then
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and FType='C' " & _
                         "and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                         "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' Order By SBillNo"
        Else
            ' When no type radio is checked, every bill type for the seller is listed.
            Sql = "Select BillNo From TrnBillMain Where SoldBy = '" & Replace(SoldCode, "'", "''") & "' and Cast(BillDate as DateTime)>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' " & _
                                "and Cast(BillDate as DateTime)<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "'" & _
                                "Order By SBillNo"
        End If
        ' An empty return is treated as no result, and the combo is left empty.
        RetFlag = MyWs.GetRow(Sql, DsnName, UserName, Passw)
        If Not RetFlag = "" Then
            dtr = New DataTable("TrnBillMain")
            ' CreateTable fills dtr from the returned text. The table is named TrnBillMain so that
            ' the lookups below can find it.
            CreateTable(RetFlag, dtr)
            DSR.Tables.Add(dtr)

            Cmb.Items.Clear()
            ' The blank item at index 0 pairs with LB(0). For bills B1 and B2, the items become "
            ' ", "B1", "B2" and LB becomes (Nothing, "B1", "B2").
            Cmb.Items.Add(" ")
            ReDim Preserve LB(1)
            If DSR.Tables("TrnBillMain").Rows.Count > 0 Then
                For z As Integer = 0 To DSR.Tables("TrnBillMain").Rows.Count - 1
                    Cmb.Items.Add(Trim(DSR.Tables("TrnBillMain").Rows(z).Item("BillNo")))
                    ReDim Preserve LB(z + 1)
                    LB(z + 1) = Trim(DSR.Tables("TrnBillMain").Rows(z).Item("BillNo"))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the end date reloads the list. Changing dtpFrom alone leaves the current list in place
    ''' until another trigger fires.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The button is disabled and the wait cursor shown while the report is built, so a second
        ' click cannot start another report. Both are restored at the end on every path.
        cmdShow.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The check uses the text, not the index. The blank item's text is " ", which Trim makes
        ' empty, so choosing the blank entry is rejected.
        If cmbBillNo.Items.Count = 0 Or Trim(cmbBillNo.Text) = "" Then
            MsgBox("Please Select Any BillNo. First.", MsgBoxStyle.Critical, "Please Check!!!")
            cmbBillNo.Focus()
        Else
            ' RBSuperStockist is not in this list, so Show builds nothing for that type.
            If rbMember.Checked = True Or rbPuc.Checked = True Or rbAdc.Checked = True Or rbDepot.Checked = True Or rbShoppy.Checked = True Or RBCPS.Checked = True Then
                PrintReport_New()
            End If
        End If

        cmdShow.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the report data for the chosen bill. Any exception is caught and its message shown,
    ''' for example when Rows(0) is read from an empty table.
    ''' </summary>
    Private Sub PrintReport_New()
        Try
            Dim DisAmount As Double
            Dim tCardpercent, tCardRupee As Double
            Dim tDiscount As Double
            Dim CardAmount As Double
            Dim MobileNo As String
            Dim TotalTaxDetailString As String
            Dim Reportname As String
            Call Get_Company()
            Dim Ds As New DataSet
            Dim CrRpt As RptNewBillFormat
            Dim ViewFrm As frmViewer
            Dim ds_Partyname As New DataSet
            Dim Sql As String
            Dim Sql1 As String
            Dim MemAddress1 As String
            Dim Title As String
            Reportname = "LoadReport"
            MemAddress1 = ""
            MobileNo = ""
            TotalTaxDetailString = ""
            ' The tax summary is looked up by the combo's text, while the queries below use LBill
            ' at the selected index.
            TotalTaxDetailString = Get_TotalTaxDetail(Trim(cmbBillNo.Text))
            If rbPuc.Checked = True Or rbAdc.Checked = True Or rbShoppy.Checked = True Then
                Title = "VAT/TAX Invoice"
            ElseIf rbDepot.Checked = True Then
                Title = "Stock Transfer"
            End If

            ' These types read the buyer from the ledger master, and the member type reads from
            ' the member table.
            If rbPuc.Checked = True Or rbAdc.Checked = True Or rbShoppy.Checked = True Or rbDepot.Checked = True Or RBCPS.Checked = True Then
                ' FirmLogo and Firm1Logo start as empty image columns and are passed to the two
                ' Fill_..._Logo calls afterwards. The join repeats each TrnBillMain column on
                ' every detail row, so reading header values from row 0 is enough.
                Sql = "Select Cast('' as Image) as FirmLogo,Cast('' as Image) as Firm1Logo,B.FCode,B.PartyName,B.Discount,B.DiscountAmt,B.CardAmount,A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue," & _
                        "a.Tax as TaxPer, A.TaxAmount, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff,A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,b.BillFor " & _
                       "From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo And A.ProductId = C.ProdId and A.BillNo = '" & Replace(LBill(cmbBillNo.SelectedIndex), "'", "''") & "' Order By b.SBillNo"
                Reportname = "BillRptTable"
                MyWs.RetrData(Ds, Reportname, Sql, DsnName, UserName, Passw)
                Fill_Logo_in_DataRow(Ds, Reportname, False)
                Fill_Second_Logo_in_DataRow(Ds, Reportname, False)
                FCode = Ds.Tables(Reportname).Rows(0).Item("FCode")
                tDiscount = Ds.Tables(Reportname).Rows(0).Item("Discount")
                tCardpercent = Ds.Tables(Reportname).Rows(0).Item("DiscountAmt")
                tCardRupee = Ds.Tables(Reportname).Rows(0).Item("CardAmount")
                CardAmount = Ds.Tables(Reportname).Rows(0).Item("NetPayable")
                ' The amount in words is Discount + DiscountAmt + NetPayable. For example, 10 + 5
                ' + 485 gives 500, which is converted to words.
                DisAmount = tDiscount + tCardpercent + CardAmount
                AmtInWords = AmountInWords(DisAmount)
                IdNo = Ds.Tables(Reportname).Rows(0).Item("FCode")

                ' The city name comes from a join on CityCode. If no ledger row matches, Rows(0)
                ' throws and the catch shows the message.
                Sql1 = "Select a.*,b.CityName as CityName from M_LedgerMaster as a,M_CityStateMaster as b where a.PartyCode='" & Replace(FCode, "'", "''") & "' and a.CityCode=b.CityCode"
                MyWs.RetrData(ds_Partyname, "M_LedgerMaster", Sql1, DsnName, UserName, Passw)
                PartyName = ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
                DName = PartyName
                PartyAdd = ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("Address1")

                PartyCity = ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("CityName")

                ' A TinNo of 0 is stored as an empty string instead of "0".
                If ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("TinNo") = 0 Then
                    PartyTinNo = ""
                Else
                    PartyTinNo = ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("TinNo")
                End If
                MobileNo = ds_Partyname.Tables("M_LedgerMaster").Rows(0).Item("MobileNo")
                MemAddress1 = PartyAdd
            ElseIf rbMember.Checked = True Then

                ' Same query as the branch above, but here the rows are checked before any are
                ' read.
                Sql = "Select Cast('' as Image) as FirmLogo,Cast('' as Image) as Firm1Logo,B.FCode,B.PartyName,B.Discount,B.DiscountAmt,B.CardAmount,A.BillNo, Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, A.ProductId, A.ProductName, A.BatchNo, A.Qty, A.Rate, A.BVValue," & _
                       "a.Tax as TaxPer, A.TaxAmount, A.NetAmount,b.Series as Series,B.TaxAmount As TotalTax, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, B.Amount As Amount,b.RndOff as RndOff,A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,b.BillFor " & _
                      "From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c Where A.BillNo = B.BillNo And A.ProductId = C.ProdId and A.BillNo = '" & Replace(LBill(cmbBillNo.SelectedIndex), "'", "''") & "' Order By b.SBillNo"
                MyWs.RetrData(Ds, "BillRptTable", Sql, DsnName, UserName, Passw)

                Reportname = "BillRptTable"
                ' With no rows, the header values are skipped and the report still opens on the
                ' empty table.
                If Ds.Tables(Reportname).Rows.Count > 0 Then
                    Fill_Logo_in_DataRow(Ds, Reportname, False)
                    Fill_Second_Logo_in_DataRow(Ds, Reportname, False)
                    CardAmount = Ds.Tables(Reportname).Rows(0).Item("NetPayable")
                    tDiscount = Ds.Tables(Reportname).Rows(0).Item("Discount")
                    tCardpercent = Ds.Tables(Reportname).Rows(0).Item("DiscountAmt")
                    tCardRupee = Ds.Tables(Reportname).Rows(0).Item("CardAmount")
                    DisAmount = tDiscount + tCardpercent + CardAmount
                    AmtInWords = AmountInWords(DisAmount)
                    IdNo = Ds.Tables(Reportname).Rows(0).Item("FCode")
                    ' When IdNo is "0", no member lookup runs. MemAddress1 and MobileNo stay
                    ' empty, and DName keeps whatever value it already held.
                    If IdNo <> "0" Then

                        Dim dsMember As New DataSet
                        ' The Case expression turns a null address into an empty string, so the
                        ' String assignment below gets text rather than a database null.
                        Sql1 = "Select IdNo,MemName,Case When(Address1) is Null then '' else Address1 end as Address1,MobileNo From Velratec..MstDist Where IdNo='" & Replace(IdNo, "'", "''") & "'"
                        MyWs.RetrData(dsMember, "GetMemberDetail", Sql1, DsnName, UserName, Passw)
                        DName = dsMember.Tables("GetMemberDetail").Rows(0).Item("MemName")
                        MemAddress1 = dsMember.Tables("GetMemberDetail").Rows(0).Item("Address1")

                        MobileNo = dsMember.Tables("GetMemberDetail").Rows(0).Item("MobileNo")
                    End If
                End If

            End If
            CrRpt = New RptNewBillFormat
            CrRpt = New RptNewBillFormat
            ' The report is bound to the Reportname table. Both branches above set Reportname to
            ' BillRptTable.
            CrRpt.SetDataSource(Ds.Tables(Reportname))
            With CrRpt
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("TinNo", TinNo)
                .SetParameterValue("CompCIN", CompCIN)
                .SetParameterValue("IDNo", IdNo)
                .SetParameterValue("DName", DName)
                .SetParameterValue("AmtInWords", AmtInWords)
                ' The PartyName, PartyAdd and PartyTinNo parameters receive the seller's values.
                ' The buyer reaches the report through DName, MemAdd and MobileNo.
                .SetParameterValue("PartyName", SoldName)
                .SetParameterValue("PartyAdd", SoldAdd)
                .SetParameterValue("PartyTinNo", SoldTinNo)
                .SetParameterValue("IBCID", IBCID)
                .SetParameterValue("IBCName", IBCName)
                .SetParameterValue("MemAdd", MemAddress1)
                .SetParameterValue("MobileNo", MobileNo)
                .SetParameterValue("TotalTaxDetailString", TotalTaxDetailString)
            End With
            ' The viewer opens without blocking, so this method returns once the window is shown.
            ViewFrm = New frmViewer(CrRpt)
            ViewFrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each type radio reloads the bill list. rbPuc, rbAdc and rbShoppy reload on Click, while
    ''' rbMember and rbDepot reload on CheckedChanged, which also fires when the button is
    ''' unchecked.
    ''' </summary>
    Private Sub rbPuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPuc.Click
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub rbAdc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAdc.Click
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMember.CheckedChanged
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub rbShoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShoppy.Click
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub rbDepot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDepot.CheckedChanged
        LoadBill(cmbBillNo, LBill)
    End Sub

    Private Sub cmbBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBillNo.KeyDown
        ' Enter acts like Tab and moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub RBSuperStockist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSuperStockist.CheckedChanged

    End Sub
End Class
