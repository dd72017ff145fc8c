' Lets the user pick an active kit and opens a Crystal Reports viewer listing that kit's card and
' scratch numbers. On load the form puts its two panels and itself into the shared ctr array,
' paints each with the same background image, then fills the kit combo box. The Show button runs
' Print_Report, which fetches the pins and the party's ledger row through MyWs.RetrData and passes
' the party name, address and a heading to the report.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.Windows.Forms
Public Class RptFrmCardDetailReport

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim LOrder() As String
    Dim LParty() As String
    Private Sub RptFrmCardDetailReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        ' CtrImg must run before BackImage, which reads ctr slots 1 to 3.
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        Call Fill_KitMaster()
    End Sub
    Private Sub CtrImg()
        Me.lblHeader.Text = "Kit Wise Pin Detail Report"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ' Each slot loads the file separately, so every control gets its own Bitmap.
        ctr(1).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Bitmap.FromFile(imgpath)
    End Function
    Private Sub Fill_KitMaster()
        Dim Ds As New DataSet, Str As String, DR As DataRow
        Str = "Select UnitId,KitName From M_KitUnitMaster Where ActiveStatus='Y' Order By KitName"
        MyWs.RetrData(Ds, "M_KitUnitMaster", Str, DsnName, UserName, Passw)
        If Ds.Tables("M_KitUnitMaster").Rows.Count > 0 Then
            CmbKit.DataSource = Ds.Tables("M_KitUnitMaster")
            CmbKit.DisplayMember = "KitName"
            CmbKit.ValueMember = "UnitId"
        Else
            ' With no active kits, a placeholder row with an empty UnitId is shown, so Items.Count
            ' is 1 and Show still reaches Print_Report.
            DR = Ds.Tables("M_KitUnitMaster").NewRow
            DR("KitName") = "-- No Kit Found --"
            Ds.Tables("M_KitUnitMaster").Rows.Add(DR)
            CmbKit.DataSource = Ds.Tables("M_KitUnitMaster")
            CmbKit.DisplayMember = "KitName"
            CmbKit.ValueMember = "UnitId"
        End If
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub Print_Report()
        Dim Ds As New DataSet, Ds1 As New DataSet, Str As String
        Dim rptDoc As RptKitWiseEPins, frmReports As frmViewer
        Dim TmpHead As String
        TmpHead = "Kit Wise E-Pin Detail - Report."
        Str = "Select b.UnitId as KitId,b.KitName,a.FormNo as CardNo,a.ScratchNo  From M_FormGeneration as a,M_KitUnitMaster as b"
        ' Appending "" turns a missing SelectedValue into text, so Val yields 0 for the
        ' placeholder row. Doubling single quotes keeps SoldCode inside its SQL literal.
        Str = Str & " Where a.UnitId=b.UnitId And a.ActiveStatus='N' And a.FCode='" & Replace(SoldCode, "'", "''") & "' And b.UnitId=" & Val(CmbKit.SelectedValue & "") & " Order By b.KitName,a.FormNo"
        MyWs.RetrData(Ds1, "LoadPinDetail", Str, DsnName, UserName, Passw)
        Str = "Select * from M_LedgerMaster where PartyCode='" & Replace(FCode, "'", "''") & "'"
        MyWs.RetrData(Ds, "M_LedgerMaster", Str, DsnName, UserName, Passw)
        ' Rows(0) needs a ledger row for FCode, and throws if none exists.
        PartyName = Ds.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
        PartyAdd = Ds.Tables("M_LedgerMaster").Rows(0).Item("Address1")

        rptDoc = New RptKitWiseEPins
        rptDoc.SetDataSource(Ds1.Tables("LoadPinDetail"))
        With rptDoc
            ' Indexes 0 to 2 follow the order of the report's parameter fields.
            .SetParameterValue(0, PartyName)
            .SetParameterValue(1, PartyAdd)
            .SetParameterValue(2, TmpHead)
        End With
        frmReports = New frmViewer(rptDoc)
        frmReports.Show()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Disabling the button blocks repeat clicks while the synchronous queries run.
        cmdShow.Enabled = False
        Cursor = Cursors.WaitCursor
        If CmbKit.Items.Count > 0 Then
            Call Print_Report()
        End If
        Cursor = Cursors.Default
        cmdShow.Enabled = True
    End Sub
End Class
