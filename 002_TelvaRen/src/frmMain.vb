''' <summary>
''' Main MDI window of the client: on load it sets background images, shows or hides menu items by
''' the login group id LId, and reads the open session, group name and repurchase flag through MyWs
''' using the DSN and credentials held in modObj. Most menu handlers create a new child form, make
''' this form its MdiParent and show it. Several set the shared OfferFlagForm first. Shared state
''' such as LId, SessId, SoldCode and ObjBilling lives outside this class. While repurchase is
''' closed, two timers that enable each other scroll a notice in lblMsg. Leaving through the Exit
''' menu or by closing the window marks the user logged out before the application ends.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form
    Private j As Integer
    Dim LGroup() As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Order matters: CtrImg must fill ctr before BackImage reads ctr(2) and ctr(3), and SessId and
    ''' SoldGroupName are read before the repurchase check and the later Get_ and Con calls run.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With KeyPreview on, this form gets key events before the focused control does.
        Me.KeyPreview = True
        Call path()
        Call CtrImg()
        Call BackImage(Me, modCon.AppPath + "FormBg.Jpg", ctr)
        tm.Interval = 1
        tm.Enabled = True
        Me.lblCount.Text = ""
        Call MnuPermission()
        Call Get_Company()
        Dim sql As String
        ' Max over rows whose EndDate is Null picks the highest session id that is still open.
        sql = "Select Max(SessId) as SessId from M_SessnMaster where EndDate Is Null"
        SessId = MyWs.GetData(sql, modObj.DsnName, modObj.UserName, modObj.Passw)
        ' LId is joined into the SQL as a number, so the group name matches the same id that
        ' MnuPermission and the menu handlers test.
        sql = "Select GroupName from M_GroupMaster Where GroupId=" & LId & ""
        SoldGroupName = MyWs.GetData(sql, modObj.DsnName, modObj.UserName, modObj.Passw)
        ' Groups 2 and up get the repurchase check at startup, so the billing menu's Enabled state
        ' matches the flag before any bill is opened.
        If LId >= 2 Then
            Call RepurchaseStatus(SessId)
        End If
        Call Con()
        Call Get_MaxSessId()
        Call Get_ServerDate()
        Call Get_MinimumBillAmount()
        mnuVersion.Text = "Version: 4.6"
    End Sub
    ''' <summary>
    ''' Visibility is only ever set for the groups named in each test, and any item not set keeps
    ''' its designer value. For example, LId 2 hides Billing, Account Display, General Bill,
    ''' Registration and all four order and return items. LId 8 hides the same order and return
    ''' items but keeps Registration and Billing. LId 1 only hides General Bill.
    ''' </summary>
    Private Sub MnuPermission()
        If LId = 2 Or LId = 3 Or LId = 7 Then
            mnuBilling.Visible = False
        Else
            mnuBilling.Visible = True
        End If
        ' MnuDistributorBilling is only ever switched on here. For groups other than 2, 3, 4 and 7
        ' it keeps its designer setting.
        If LId = 2 Or LId = 3 Or LId = 4 Or LId = 7 Then
            MnuDistributorBilling.Visible = True
            mnuAccountDisplay.Visible = False

        Else
            mnuAccountDisplay.Visible = True
        End If
        If LId = 1 Or LId = 4 Then
            mnuGeneralBill.Visible = False
        ElseIf LId = 2 Or LId = 3 Or LId = 8 Or LId = 7 Then
            mnuOrderRecv.Visible = False
            mnuGrRecv.Visible = False
            mnuOrderRequest.Visible = False
            mnuReturnRequest.Visible = False
            ' Group 8 shares this branch but keeps Registration, while groups 2, 3 and 7 lose it.
            If LId <> 8 Then
                mnuRegistration.Visible = False
            End If

            mnuGeneralBill.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Slots 1 to 3 of ctr are filled. BackImage reads slots 2 and 3, the message and count labels.
    ''' </summary>
    Private Sub CtrImg()
        ctr(1) = Me
        ctr(2) = lblMsg
        ctr(3) = lblCount
    End Sub
    ''' <summary>
    ''' Image.FromFile is called once per label, so each label holds its own Image loaded from
    ''' imgpath. A missing or unreadable file throws and stops frmMain_Load before the timers and
    ''' queries run.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function

    Private Sub mnuPUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuDivMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click

        ' The logout update runs before Close. Close then raises frmMain_Closing, which calls
        ' UpdateLoginStatus and Application.Exit itself.
        Call UpdateLoginStatus()
        Me.Close()
        System.Windows.Forms.Application.Exit()

    End Sub
    ''' <summary>
    ''' Sets LoginStatus to 'N' and stamps LastLogOutTime with the current time in both M_CardIssue
    ''' (matched on CodeNo) and M_UserMaster (matched on FCode) for the same SoldCode. Single quotes
    ''' in the code are doubled so the literal stays closed, e.g. AB'12 becomes AB''12.
    ''' </summary>
    Private Sub UpdateLoginStatus()
        Dim sql As String
        Sql = "Update M_CardIssue Set LoginStatus='N',LastLogOutTime='" & Format(Now, "dd-MMM-yyyy:hh:mmm:ss") & "' " & _
              "where CodeNo='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.FireQuery(Sql, modObj.DsnName, modObj.UserName, modObj.Passw)
        Sql = "Update M_UserMaster Set LoginStatus='N',LastLogOutTime='" & Format(Now, "dd-MMM-yyyy:hh:mmm:ss") & "' " & _
          "where FCode='" & Replace(SoldCode, "'", "''") & "'"
        MyWs.FireQuery(Sql, modObj.DsnName, modObj.UserName, modObj.Passw)
    End Sub

    Private Sub mnuDisMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuStateMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCityMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTrasportMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuDepot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCatMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuADC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuGroupMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCategoryMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuProductMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCProductMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' OfferFlagForm 1 is shared with distributor billing, general bill uses 3 and challan uses 4.
    ''' CheckBalance runs before the bill form exists.
    ''' </summary>
    Private Sub mnuBilling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBilling.Click
        OfferFlagForm = 1
        Call CheckBalance(modObj.SoldCode, False, False)
        ObjBilling = New frmBill
        ' RepurchaseStatus is called only after ObjBilling holds the new frmBill, so it can enable
        ' or disable that form's cmbSave. Groups 2 and up also lose the balance panel and both
        ' C-Form options, while lower groups lose pnlDInfo instead.
        If LId >= 2 Then
            Call RepurchaseStatus(SessId)
            ObjBilling.pnlBalance.Visible = False
            ObjBilling.rbWithCForm.Visible = False
            ObjBilling.rbWithoutCForm.Visible = False
        Else
            ObjBilling.pnlDInfo.Visible = False
        End If
        ObjBilling.MdiParent = Me
        ObjBilling.Show()
    End Sub

    Private Sub mnuCardStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuGeneralBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGeneralBill.Click
        ' No balance or repurchase check runs here, unlike the two billing menus.
        OfferFlagForm = 3

        ObjGeneralBill = New frmGeneralBill
        ObjGeneralBill.MdiParent = Me
        ObjGeneralBill.Show()
    End Sub

    Private Sub mnuOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrder.Click
        objOrder = New frmOrder
        objOrder.MdiParent = Me
        objOrder.Show()
    End Sub

    Private Sub mnuOrderRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrderRecv.Click
        ObjOrderRecv = New frmOrderRecv
        ObjOrderRecv.MdiParent = Me
        ObjOrderRecv.Show()
    End Sub

    Private Sub mnuSalesReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalesReturn.Click
        ObjSalesReturn = New frmSalesReturn
        ObjSalesReturn.MdiParent = Me
        ObjSalesReturn.Show()
    End Sub

    Private Sub mnuGrRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGrRecv.Click
        ObjGRRecv = New frmSalesReturnRecv
        ObjGRRecv.MdiParent = Me
        ObjGRRecv.Show()
    End Sub

    Private Sub mnuStockReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockReport.Click
        ObjStockReport = New frmStockDetail
        ObjStockReport.MdiParent = Me
        ObjStockReport.Show()
    End Sub

    Private Sub tm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm.Tick
    End Sub

    ''' <summary>
    ''' Groups 2, 3 and 7 get frmBillPrint and groups 1, 4 and 8 get frmDepoBillPrint. Any other LId
    ''' opens nothing.
    ''' </summary>
    Private Sub mnuBillPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBillPrint.Click
        If LId = 2 Or LId = 3 Or LId = 7 Then
            ObjBillPrint = New frmBillPrint
            ObjBillPrint.MdiParent = Me
            ObjBillPrint.Show()
        ElseIf LId = 1 Or LId = 4 Or LId = 8 Then
            ObjDepoBillPrint = New frmDepoBillPrint
            ObjDepoBillPrint.MdiParent = Me
            ObjDepoBillPrint.Show()
        End If
    End Sub

    Private Sub mnuProductDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductDetail.Click
        ObjProductDetail = New frmProductDetail
        ObjProductDetail.MdiParent = Me
        ObjProductDetail.Show()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Application.Exit raises Closing again under Mono, which does not guard against re-entry.
        Static Exiting As Boolean
        If Exiting Then Exit Sub
        Exiting = True
        Call UpdateLoginStatus()
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub mnuCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalc.Click
        ' Shell starts the program minimized but focused and throws if it cannot be found.
        Shell("calc.exe", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub mnuWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeb.Click
        System.Diagnostics.Process.Start("http://www.company-site.example", 0)
    End Sub

    Private Sub mnuTaxDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTaxDetail.Click
        ObjTaxDetail = New frmTaxReport
        ObjTaxDetail.MdiParent = Me
        ObjTaxDetail.Show()
    End Sub

    Private Sub mnuOrderRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrderRequest.Click
        ObjOrderRequest = New frmOrderRequestReport
        ObjOrderRequest.MdiParent = Me
        ObjOrderRequest.Show()
    End Sub
    ''' <summary>
    ''' The Session argument does not affect the result. Only the single Flag value from
    ''' M_RepurchaseFlag decides whether billing is open.
    ''' </summary>
    Public Function RepurchaseStatus(ByVal Session As Integer)
        Dim RepurchaseFlag As String
        Dim sql As String
        Sql = "Select Flag from M_RepurchaseFlag "
        RepurchaseFlag = MyWs.GetData(Sql, modObj.DsnName, modObj.UserName, modObj.Passw)
        ' The string Flag is compared with the number 1 through VB numeric conversion, so a stored
        ' "1" means closed and any other numeric value reopens billing.
        If RepurchaseFlag = 1 Then
            lblMsg.Text = "Dear Puc/Adc holder's Repurchase for Current Month has been closed.Repurchase will be open shortly.Thank You"
            ' tm1 starts the scrolling notice, and tm2 is switched off so the pair restarts from
            ' tm1.
            tm1.Enabled = True
            tm2.Enabled = False
            mnuBilling.Enabled = False
            ' The save button of the current bill form is toggled together with the menu, so an
            ' already open bill also stops saving while repurchase is closed.
            ObjBilling.cmbSave.Enabled = False
        Else
            mnuBilling.Enabled = True
            ObjBilling.cmbSave.Enabled = True
        End If
    End Function

    ''' <summary>
    ''' Each tick moves the notice 50 pixels left and makes tm1's interval 50 ms longer, so the
    ''' scroll slows over time. The label only jumps back to 0 when Left lands exactly on -500, e.g.
    ''' from 0 that takes 10 ticks.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Interval = tm1.Interval + 50
        lblMsg.Left = lblMsg.Left - 50
        If lblMsg.Left = -500 Then
            lblMsg.Left = 0
        End If
        ' Enabling tm2 does not stop tm1. tm2 only comes into play on its own tick.
        tm2.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tm2 tick adds 50 ms to its own interval, turns itself off and makes sure tm1 is
    ''' running.
    ''' </summary>
    Private Sub tm2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm2.Tick
        tm2.Interval = tm2.Interval + 50
        tm2.Enabled = False
        tm1.Enabled = True
    End Sub

    Private Sub mnuReturnRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturnRequest.Click
        ObjReturnRequest = New frmSaleReturnRequest
        ObjReturnRequest.MdiParent = Me
        ObjReturnRequest.Show()
    End Sub

    Private Sub mnuTaxRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTaxRegistration.Click
        ObjTaxRegistration = New frmTaxRegistration
        ObjTaxRegistration.MdiParent = Me
        ObjTaxRegistration.Show()
    End Sub

    Private Sub mnuAccountDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccountDisplay.Click
        ' The menu can be visible to other groups, so LId is checked again here and the click does
        ' nothing outside groups 1 and 4.
        If LId = 1 Or LId = 4 Then
            ObjAccountDisplay = New frmAccountDisplay
            ObjAccountDisplay.MdiParent = Me
            ObjAccountDisplay.Show()
        End If
    End Sub

    Private Sub mnuCardDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardDetail.Click
        ' Card details open only for groups 1 and 4. Groups 2 and up use mnuCardSale for their own
        ' card view.
        If LId = 1 Or LId = 4 Then
            ObjDepoCardDetail = New frmDepoCardTransactionDetail
            ObjDepoCardDetail.MdiParent = Me
            ObjDepoCardDetail.Show()
        End If
    End Sub

    Private Sub mnuSaleRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaleRegister.Click
        ObjPartySaleReport = New frmPartySalesReport
        ObjPartySaleReport.MdiParent = Me
        ObjPartySaleReport.Show()
    End Sub

    Private Sub mnuReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturn.Click
        ObjPartyReturnRequest = New frmReturnRequest
        ObjPartyReturnRequest.MdiParent = Me
        ObjPartyReturnRequest.Show()
    End Sub

    Private Sub mnuCardSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardSale.Click
        ' Groups 0 and 1 get nothing from this menu, while group 4 can open both this and the
        ' depot card detail.
        If LId >= 2 Then
            ObjCardDetail = New frmCardTransactionDetail
            ObjCardDetail.MdiParent = Me
            ObjCardDetail.Show()
        End If
    End Sub

    Private Sub mnuPurchaseRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPurchaseRegister.Click
        ObjPurchaseReport = New frmPartyPurchaseReport
        ObjPurchaseReport.MdiParent = Me
        ObjPurchaseReport.Show()
    End Sub

    Private Sub mnuSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSupplier.Click
        ObjMaster = New frmMaster
        ObjMaster.MdiParent = Me
        ObjMaster.Show()
    End Sub

    Private Sub mnuInward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInward.Click
        ObjInward = New frmInward
        ObjInward.MdiParent = Me
        ObjInward.Show()
        ' Focus is set after Show because a control can only take focus once its form is visible.
        ObjInward.txtRefNo.Focus()
    End Sub

    Private Sub mnuBatchRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBatchRegistration.Click
        ObjBatch = New frmBatchMaster
        ObjBatch.MdiParent = Me
        ObjBatch.Show()
    End Sub

    Private Sub mnuBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBarCode.Click
        ObjBarCode = New frmBarCodeRegistration
        ObjBarCode.MdiParent = Me
        ObjBarCode.Show()
    End Sub

    Private Sub mnuProductRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductRegistration.Click
        ObjProductRegistration = New frmProductMaster
        ObjProductRegistration.MdiParent = Me
        ObjProductRegistration.Show()
    End Sub

    Private Sub mnuOffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOffer.Click
        ObjOfferGenerate = New frmOfferMaster
        ObjOfferGenerate.MdiParent = Me
        ObjOfferGenerate.Show()
    End Sub

    Private Sub mnuStockReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockReceive.Click
        ObjStockRecv = New frmStockReceive
        ObjStockRecv.MdiParent = Me
        ObjStockRecv.Show()
    End Sub

    Private Sub mnuSmallBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmallBill.Click
        ObjSmallBill = New frmSmallBillPrint
        ObjSmallBill.MdiParent = Me
        ObjSmallBill.Show()
    End Sub

    Private Sub mnuChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChallan.Click
        OfferFlagForm = 4
        ObjChallan = New frmChallan
        ObjChallan.MdiParent = Me
        ObjChallan.Show()

    End Sub

    Private Sub mnuChallanPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChallanPrint.Click
        ObjChallanPrint = New rptChallan
        ObjChallanPrint.MdiParent = Me
        ObjChallanPrint.Show()
    End Sub

    Private Sub MnuCardDetailRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCardDetailRpt.Click
        Print_Report()
    End Sub

    Private Sub mnuBillRecvReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBillRecvReport.Click
        objBillRecv = New frmBillRecv
        objBillRecv.MdiParent = Me
        objBillRecv.Show()
    End Sub
    ''' <summary>
    ''' Builds the report from SQL: the first query lists kit id, kit name, card number and scratch
    ''' number for rows of M_FormGeneration with ActiveStatus 'N' for the logged-in code, sorted by
    ''' kit name and then by form number. The second query reads the party from M_LedgerMaster. Both
    ''' queries double single quotes in SoldCode.
    ''' </summary>
    Private Sub Print_Report()
        Dim hdg As String
        Dim PartyDs, ds As New DataSet
        Dim str As String
        hdg = "Kit Wise E-Pin Detail - Report."
        str = "Select b.UnitId as KitId,b.KitName,a.FormNo as CardNo,a.ScratchNo " & _
                      " From M_FormGeneration as a,M_KitUnitMaster as b" & _
                      " Where a.UnitId=b.UnitId And a.ActiveStatus='N' And a.FCode='" & Replace(modObj.SoldCode, "'", "''") & "'" & _
                      " Order By b.KitName,a.FormNo"
        MyWs.RetrData(ds, "LoadPinDetail", str, modObj.DsnName, modObj.UserName, modObj.Passw)
        str = "Select * from M_LedgerMaster where PartyCode='" & Replace(modObj.SoldCode, "'", "''") & "'"
        MyWs.RetrData(PartyDs, "M_LedgerMaster", str, modObj.DsnName, modObj.UserName, modObj.Passw)
        ' With no ledger row, name and address fall back to empty strings so the report still gets
        ' values for its first two parameters.
        If PartyDs.Tables("M_LedgerMaster").Rows.Count > 0 Then
            PartyName = PartyDs.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
            PartyAdd = PartyDs.Tables("M_LedgerMaster").Rows(0).Item("Address1")
        Else
            PartyName = ""
            PartyAdd = ""
        End If
        Dim rpt As New RptKitWiseEPins
        rpt.SetDataSource(ds.Tables("LoadPinDetail"))
        With rpt
            ' Parameters are set by position, so 0, 1 and 2 must stay in the report's own
            ' parameter order: name, address, heading.
            .SetParameterValue(0, PartyName)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, hdg)
            ' The viewer is shown without MdiParent, so it opens as a separate top-level window.
            Dim view As New frmViewer(rpt)
            view.Show()
        End With

    End Sub

    ''' <summary>
    ''' Starts like mnuBilling, with offer flag 1 and a balance check, but skips the repurchase
    ''' check and panel hiding because it opens FrmMasterBilling.
    ''' </summary>
    Private Sub MnuCouponDisBilling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDistributorBilling.Click
        OfferFlagForm = 1
        Call CheckBalance(modObj.SoldCode, False, False)
        ObjMasterBilling = New FrmMasterBilling
        ObjMasterBilling.MdiParent = Me
        ObjMasterBilling.Show()
    End Sub

    Private Sub MenuEncashment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEncashment.Click
        ObjAdjWallet = New FrmAdjustWallet
        ObjAdjWallet.MdiParent = Me
        ObjAdjWallet.Show()
    End Sub

    Private Sub MnuEncashmentRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEncashmentRpt.Click
        ObjEnCashmentRpt = New FmRptEncashmentDetail
        ObjEnCashmentRpt.MdiParent = Me
        ObjEnCashmentRpt.Show()
    End Sub

    Private Sub MnuLoginAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuLoginAcc.Click
        ObjUser = New frmnNewUser
        ObjUser.MdiParent = Me
        ObjUser.Show()
    End Sub

    Private Sub MnuPayoutStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPayoutStatement.Click
        ObjPayoutStatment = New FrmPayoutStatment
        ObjPayoutStatment.MdiParent = Me
        ObjPayoutStatment.Show()
    End Sub

    Private Sub MnuWalletSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuWalletSummary.Click
        ObjWalletSummary = New FrmWalletSummary
        ObjWalletSummary.MdiParent = Me
        ObjWalletSummary.Show()
    End Sub

    Private Sub MnuPayoutSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPayoutSummary.Click
        ObjFranchiseeBizSummary = New FrmRptFranchiseeBizSummary
        ObjFranchiseeBizSummary.MdiParent = Me
        ObjFranchiseeBizSummary.Show()
    End Sub

    Private Sub MnuPaySummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPaySummary.Click
        ObjPaymentSummary = New FrmPaymentSummary
        ObjPaymentSummary.MdiParent = Me
        ObjPaymentSummary.Show()
    End Sub

    Private Sub MnuIdWisePaySummry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuIdWisePaySummry.Click
        ObjIdWisePaySummary = New FrmRptIdWisePaySummary
        ObjIdWisePaySummary.MdiParent = Me
        ObjIdWisePaySummary.Show()
    End Sub

    Private Sub MnuPayInctiveSmmry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPayInctiveSmmry.Click
        ObjPayoutIncentiveSummary = New FrmPayoutIncentiveSummary
        ObjPayoutIncentiveSummary.MdiParent = Me
        ObjPayoutIncentiveSummary.Show()
    End Sub

    Private Sub MnuPayRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPayRequest.Click
        ObjPaymentRequest = New FrmPaymentRequest
        ObjPaymentRequest.MdiParent = Me
        ObjPaymentRequest.Show()
    End Sub

    Private Sub mnuAccountStateMent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccountStateMent.Click
        ObjPartyAccount = New frmPartyAccontStatement
        ObjPartyAccount.MdiParent = Me
        ObjPartyAccount.Show()
    End Sub
End Class
