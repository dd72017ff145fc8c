''' <summary>
''' Builds a payout statement report for one party and one closed session, then opens it in a viewer
''' window. On load, the form paints a background image onto two panels and itself, then fills the
''' session combo and after it the party combo. The Show button passes both selections to
''' Print_Statement. Print_Statement runs three queries into one DataSet. It reads summary values
''' from the last row of the main result and fills four kit slots from up to four rows of each of
''' the two other queries. It hands the main table and these values to RptFranchiseeStatement as its
''' data source and parameters. The background images are disposed when the form closes.
''' </summary>
Public Class FrmPayoutStatment
 
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Disabling the button and showing a wait cursor blocks a second click while the report is
        ' built. Print_Statement catches its own exceptions, so a failure inside it still lets the
        ' button and cursor be restored.
        cmdShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The session value is trimmed as text and converted implicitly to the Integer parameter
        ' of Print_Statement.
        Print_Statement(Trim(CmbParty.SelectedValue), Trim(CmbSessn.SelectedValue))
        cmdShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmPayoutStatment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see key presses before the focused control does.
        Me.KeyPreview = True
        path()
        CtrImg()
        ' CtrImg must run first so that the shared ctr array already holds the three controls
        ' BackImage writes to.
        Call BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        ' Filling the session combo also fills the party combo, so both lists are ready when
        ' loading ends.
        Fill_SessnCombo()
    End Sub
    ''' <summary>
    ''' Fills slots 1 to 3 of the shared ctr array for BackImage. Slot 0 is not used here.
    ''' </summary>
    Private Sub CtrImg()
        path()
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Each control gets its own Image loaded from the file, so each one can be disposed on its own
    ''' at close. Image.FromFile keeps the file locked until that image is disposed. The function
    ''' returns nothing.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub FrmPayoutStatment_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim Img As System.Drawing.Image
        ' Each image is detached from its control before disposal, so a control never keeps a
        ' reference to a disposed image. Disposing also releases the lock on the image file.
        For Each c As Control In New Control() {pnlControls, pnlBorder, Me}
            Img = c.BackgroundImage
            c.BackgroundImage = Nothing
            If Img IsNot Nothing Then Img.Dispose()
        Next
    End Sub
    Private Sub Fill_SessnCombo()
        Dim SelStr As String
        ' Only sessions with an EndDate are listed, newest first. The display text puts the SessID
        ' in braces and follows it with the start and end dates. Style 106 dates have their spaces
        ' replaced by hyphens.
        SelStr = "Select SessID,'Closing - {'+Cast(SessID As Varchar)+'} >> '+Replace(Convert(Varchar,StartDate,106),' ','-')+' >> '+Replace(Convert(Varchar,EndDate,106),' ','-') As SessnName From M_SessnMaster Where EndDate Is Not Null Order By SessID Desc"
        Fill_ConditionalCombo(SelStr, "SessnName", "SessID", "M_SessnMaster", CmbSessn, False, "", "", "-- No Session Found --")
        Fill_PartyCombo()
    End Sub

    Private Sub Fill_PartyCombo()
        Dim SelStr As String
        ' Lists only the ledger entry whose PartyCode equals SoldCode, excluding GroupId 5 and 6.
        ' Single quotes in the code are doubled so they stay inside the SQL literal.
        SelStr = "Select PartyCode + ' - ' + PartyName as PartyName,PartyCode From M_LedgerMaster Where GroupId Not in (5,6) And PartyCode='" & Replace(SoldCode, "'", "''") & "'"
        Fill_ConditionalCombo(SelStr, "PartyName", "PartyCode", "M_LedgerMaster", CmbParty, False, "", "", "")
    End Sub
    ''' <summary>
    ''' Each query first clears its table if the DataSet already has it, then refills it through
    ''' MyWs.RetrData. Only the main table becomes the report's data source. The other two tables
    ''' only feed scalar parameters.
    ''' </summary>
    Public Sub Print_Statement(ByVal PartyCode As String, ByVal SessId As Integer)
        Dim BillNo As String
        Dim BillDt As String
        Dim ProdId As String
        Dim dsGSTParty As New DataSet
        Dim Rpt As New RptFranchiseeStatement
        Dim BFSrno As Integer
        Dim SelSrno As Integer
        Dim SpnSrno As Integer
        Dim DbSrno As Integer

        ' The four slot variables are Integers given from string literals, which convert
        ' implicitly. Their starting values equal the prefixes of the report parameter names, and
        ' any slot that no query row fills keeps them.
        BFSrno = "250"
        SelSrno = "999"
        SpnSrno = "3000"
        DbSrno = "50000"

        ' The downline slots start from the same defaults and are overwritten separately by the
        ' downline kit query.
        Dim BFSrnoDwn As Integer = BFSrno
        Dim SelSrnoDwn As Integer = SelSrno
        Dim SpnSrnoDwn As Integer = SpnSrno
        Dim DbSrnoDwn As Integer = DbSrno

        Dim totalDownPV As Double
        Dim Dvcntr As Integer
        Dim PV As Double
        Dim cnt As Double
        Dim Sd As Date
        Dim Ed As Date
        Dim strSel As String
        Dim PeriodName As String
        Dim BFKitNm As String
        ' These two runs of spaces pad the kit name and detail text so the values line up as
        ' columns in the report.
        BFKitNm = "                     "
        Dim BFKt_Sale As String
        BFKt_Sale = "                                                        "
        Dim GST As String
        Dim TotBill As Integer = 0
        Dim SelfKitSale As Double = 0
        Dim KitNote As String = ""
        Dim KitSale As Double = 0
        Dim IntCount As Double = 0
        Dim KitPrefix As String = ""
        Dim strBill As String = ""
        Dim BFKt_SaleQt As String = ""
        Dim SFKt_SaleQt As String = ""
        Dim DBKt_SaleQt As String = ""
        Dim BFKt_CommQt As String = ""
        Dim BFKtBiz As Double
        Dim DBKtBiz As Double
        Dim SFKtBiz As Double
        Dim SPKtBiz As Double
        BFKtBiz = 0
        SFKtBiz = 0
        DBKtBiz = 0
        SPKtBiz = 0
        Dim NewTableName As String
        NewTableName = "LoadPayout"

        Dim SelfKitBzName As String
        SelfKitBzName = "LoadSelfKitBiz"

        Try
            strSel = "Select *,Cast(KitPrefix as Numeric(18,0)) as KitBusiness From V#NewPayoutStatement Where PartyCode='" & Replace(PartyCode, "'", "''") & "' And SessId='" & SessId & "' Order By NetIncentive,DwnPartyCode,TotalPv "
            If dsGSTParty.Tables.Contains(NewTableName) = True Then
                dsGSTParty.Tables(NewTableName).Clear()
            End If
            MyWs.RetrData(dsGSTParty, NewTableName, strSel, DsnName, UserName, Passw)
            ' TotBill is the index of the last row, or -1 for an empty result. The Count check
            ' below keeps -1 from ever being used as an index.
            TotBill = dsGSTParty.Tables(NewTableName).Rows.Count - 1
            If dsGSTParty.Tables(NewTableName).Rows.Count > 0 Then
                Call Fill_Logo_in_DataRow(dsGSTParty, NewTableName, False)
                Call Fill_Second_Logo_in_DataRow(dsGSTParty, NewTableName, False)
                ' Every summary value comes from the last row of the ordered result. Earlier rows
                ' reach the report only as its data rows.
                GST = dsGSTParty.Tables(NewTableName).Rows(TotBill)("SelfGStatus")
                SelfKitSale = dsGSTParty.Tables(NewTableName).Rows(TotBill)("SelfBusinessKit")
                PV = dsGSTParty.Tables(NewTableName).Rows(TotBill)("TotalPV")
                totalDownPV = dsGSTParty.Tables(NewTableName).Rows(TotBill)("PvPer")
                cnt = dsGSTParty.Tables(NewTableName).Rows(TotBill)("TotalPVCom")
                Sd = dsGSTParty.Tables(NewTableName).Rows(TotBill)("StartDate")
                Ed = dsGSTParty.Tables(NewTableName).Rows(TotBill)("EndDate")

                Dim strBFKit As String = "GetDwnKtdtl"
                strSel = "Select Distinct ProdId,Cast(Prefix as Numeric(18,0)) as KitNm From M_ProductMaster as a,V#DownPartyKitSaleDetail as b Where a.ProdId=b.ProductId And SessID=" & Val(SessId) & " And PartyCode='" & Replace(Trim(PartyCode), "'", "''") & "'"
                If dsGSTParty.Tables.Contains(strBFKit) = True Then
                    dsGSTParty.Tables(strBFKit).Clear()
                End If
                MyWs.RetrData(dsGSTParty, strBFKit, strSel, DsnName, UserName, Passw)
                If dsGSTParty.Tables(strBFKit).Rows.Count > 0 Then
                    ' Result rows map to slots by position: row 0 goes to 250, row 1 to 999, row 2
                    ' to 3000 and row 3 to 50000. Rows past the fourth are ignored. With two rows,
                    ' the 3000 and 50000 slots keep their defaults.
                    For Dvcntr = 0 To dsGSTParty.Tables(strBFKit).Rows.Count - 1
                        If Dvcntr = 0 Then
                            BFSrnoDwn = dsGSTParty.Tables(strBFKit).Rows(Dvcntr)("KitNm")
                        ElseIf Dvcntr = 1 Then
                            SelSrnoDwn = dsGSTParty.Tables(strBFKit).Rows(Dvcntr)("KitNm")
                        ElseIf Dvcntr = 2 Then
                            SpnSrnoDwn = dsGSTParty.Tables(strBFKit).Rows(Dvcntr)("KitNm")
                        ElseIf Dvcntr = 3 Then
                            DbSrnoDwn = dsGSTParty.Tables(strBFKit).Rows(Dvcntr)("KitNm")
                        End If
                    Next
                End If
            Else
                ' With no statement rows, the totals are zero, the status is blank, and the period
                ' shows ServerDate at both ends.
                GST = ""
                SelfKitSale = 0
                PV = 0
                totalDownPV = 0
                cnt = 0
                Sd = ServerDate
                Ed = ServerDate
            End If
            PeriodName = Format(Sd, "dd-MMM-yyyy") & " To " & Format(Ed, "dd-MMM-yyyy")
            ' A positive total gets a trailing asterisk, which matches the asterisk that opens
            ' KitNote. For example, 1500 becomes "1500*".
            If SelfKitSale > 0 Then
                strBill = SelfKitSale & "*"
            Else
                strBill = SelfKitSale
            End If
            strSel = ""
            strSel = "Select a.*,b.Prefix as KitNm From V#SelfKitBusiness as a,M_ProductMaster as b Where a.ProductId=b.ProdId And a.PartyCode='" & Replace(PartyCode, "'", "''") & "' And a.SessID='" & SessId & "'"
            If dsGSTParty.Tables.Contains(SelfKitBzName) = True Then
                dsGSTParty.Tables(SelfKitBzName).Clear()
            End If
            MyWs.RetrData(dsGSTParty, SelfKitBzName, strSel, DsnName, UserName, Passw)
            If dsGSTParty.Tables(SelfKitBzName).Rows.Count > 0 Then
                For Dvcntr = 0 To dsGSTParty.Tables(SelfKitBzName).Rows.Count - 1
                    ProdId = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("ProductId")
                    KitPrefix = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitPrefix")
                    BillNo = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitCommission")
                    BillDt = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("TotalKitSale")
                    ' The text fields are compared with 0 numerically. A row is skipped when both
                    ' its commission and its sale are zero. Dvcntr still advances, so a skipped
                    ' row 1 leaves the 999 slot at its default.
                    If Trim(BillNo) > 0 Or Trim(BillDt) > 0 Then
                        KitSale = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitBusiness")
                        If Dvcntr = 0 Then
                            BFSrno = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitNm")
                            ' The detail text is the padding, then TotalKitSale, then the wider
                            ' padding, then KitCommission.
                            BFKt_SaleQt = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("TotalKitSale")
                            BFKt_SaleQt = BFKt_SaleQt & BFKt_Sale & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitCommission")
                            BFKtBiz = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitBusiness")
                        ElseIf Dvcntr = 1 Then
                            SelSrno = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitNm")
                            SFKt_SaleQt = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("TotalKitSale")
                            SFKt_SaleQt = SFKt_SaleQt & BFKt_Sale & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitCommission")
                            SFKtBiz = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitBusiness")
                        ElseIf Dvcntr = 2 Then
                            SpnSrno = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitNm")
                            DBKt_SaleQt = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("TotalKitSale")
                            DBKt_SaleQt = DBKt_SaleQt & BFKt_Sale & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitCommission")
                            DBKtBiz = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitBusiness")
                        ElseIf Dvcntr = 3 Then
                            DbSrno = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitNm")
                            BFKt_CommQt = BFKitNm & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("TotalKitSale")
                            BFKt_CommQt = BFKt_CommQt & BFKt_Sale & dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitCommission")
                            SPKtBiz = dsGSTParty.Tables(SelfKitBzName).Rows(Dvcntr)("KitBusiness")
                        End If
                        ' Only kits with a positive KitBusiness are numbered in the note, counting
                        ' up from 1. Each adds text such as " (1) P -> 500, ".
                        If KitSale > 0 Then
                            IntCount = IntCount + 1
                            KitNote = KitNote & " (" & IntCount & ") " & KitPrefix & " -> " & KitSale & ", "
                        End If
                    End If
                Next
            End If
            If KitNote <> "" Then
                ' This drops the trailing ", " from the last entry. For example, " (1) A -> 500, "
                ' with SelfKitSale 500 becomes "* (1) A -> 500  Total : 500".
                KitNote = Mid(KitNote, 1, KitNote.Length - 2)
                KitNote = "*" & KitNote & "  Total : " & SelfKitSale
            End If
            With Rpt
                .SetDataSource(dsGSTParty.Tables(NewTableName))
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("SelfGStatus", GST)
                .SetParameterValue("TotalPVCom", cnt)
                .SetParameterValue("FullSessionName", PeriodName)

                .SetParameterValue("TotalPV", PV)
                .SetParameterValue("PVPer", totalDownPV)
                .SetParameterValue("SelfKitBusiness", strBill)
                .SetParameterValue("KitNote", KitNote)
                .SetParameterValue("250KitNm", BFSrno)
                .SetParameterValue("999KitNm", SelSrno)
                .SetParameterValue("3000KitNm", SpnSrno)
                .SetParameterValue("50000KitNm", DbSrno)

                .SetParameterValue("250KitNmDwn", BFSrnoDwn)
                .SetParameterValue("999KitNmDwn", SelSrnoDwn)
                .SetParameterValue("3000KitNmDwn", SpnSrnoDwn)
                .SetParameterValue("50000KitNmDwn", DbSrnoDwn)


                ' The detail strings follow their slot index, not their variable names. The slot 2
                ' string DBKt_SaleQt feeds 3000KitDetail, and the slot 3 string BFKt_CommQt feeds
                ' 50000KitDetail.
                .SetParameterValue("250KitDetail", BFKt_SaleQt)
                .SetParameterValue("999KitDetail", SFKt_SaleQt)
                .SetParameterValue("3000KitDetail", DBKt_SaleQt)
                .SetParameterValue("50000KitDetail", BFKt_CommQt)


                .SetParameterValue("250TotalBz", BFKtBiz)
                .SetParameterValue("999TotalBz", SFKtBiz)
                .SetParameterValue("3000TotalBz", DBKtBiz)
                .SetParameterValue("50000TotalBz", SPKtBiz)
            End With
            ' The viewer opens modelessly, so Print_Statement returns as soon as the window is
            ' shown.
            Dim vf As New frmViewer(Rpt)
            vf.Show()
        Catch Ex As Exception
            ' Any failure in querying or setting up the report is shown only as its message, and
            ' no viewer is opened.
            MsgBox(Ex.Message)
        End Try
    End Sub

    Private Sub CmbSessn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSessn.KeyDown, CmbParty.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in either combo is turned into Tab, which moves focus to the next
            ' control.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub CmbSessn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSessn.MouseHover
        ' The tooltip repeats the combo's current text, so a long session or party name can be
        ' read in full when it does not fit the box.
        ToolTip1.SetToolTip(CmbSessn, CmbSessn.Text)
    End Sub

    Private Sub CmbParty_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbParty.MouseHover
        ToolTip1.SetToolTip(CmbParty, CmbParty.Text)
    End Sub

    Private Sub CmbSessn_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSessn.GotFocus
        ' Setting the tooltip on focus as well lets keyboard users see the same text without
        ' hovering.
        ToolTip1.SetToolTip(CmbSessn, CmbSessn.Text)
    End Sub

    Private Sub CmbParty_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbParty.GotFocus
        ToolTip1.SetToolTip(CmbParty, CmbParty.Text)
    End Sub
End Class
