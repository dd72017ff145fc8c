''' <summary>
''' Shows a form that lists challans returned in a chosen date range and prints a selected one as a
''' report. On load it reads one background image and puts it on three controls, which the form
''' disposes of when it closes. Changing the end date refills the challan list from TrnChallanMain,
''' filtered by date range and ReturnBy. Show joins the challan's main and detail rows, looks up the
''' party's name and address through a second set of credentials, and opens the report in a viewer.
''' </summary>
Public Class rptChallan
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' One bitmap is shared by all three controls, so it is disposed only once, when the form
    ''' closes.
    ''' </summary>
    Private bgImg As Image

    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ' The file is copied into a new Bitmap and the source is disposed, so the image file is
        ' not left locked while the form is open.
        Dim src As Image = Image.FromFile(imgpath)
        Try
            bgImg = New Bitmap(src)
        Finally
            src.Dispose()
        End Try
        ctr(1).BackgroundImage = bgImg
        ctr(2).BackgroundImage = bgImg
        ctr(3).BackgroundImage = bgImg
    End Function

    Private Sub rptChallan_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The check guards against closing after loading failed before bgImg was set.
        If Not bgImg Is Nothing Then
            bgImg.Dispose()
            bgImg = Nothing
        End If
    End Sub
    ''' <summary>
    ''' This must run before BackImage, which reads ctr(1) to ctr(3).
    ''' </summary>
    Private Sub CtrImg()       'SAVE PATH OF CONTROL FOR IMAGE
        ctr(1) = pnlControls                       'path of container control
        ctr(2) = pnlBorder               'path of first panel of corner container
        ctr(3) = Me                      'path of main form
    End Sub

    Private Sub LoadChallan()
        Dim New_DataSet As New DataSet()
        Dim SQlstr As String
        ' Both dates are inclusive, and single quotes in SoldCode are doubled, so O'K becomes
        ' O''K.
        SQlstr = "Select SReturnNo,SrNo from TrnChallanMain where ReturnDate>='" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and ReturnDate<='" & Format(dtpTo.Value, "dd-MMM-yyyy") & "' and ReturnBy='" & Replace(SoldCode, "'", "''") & "'"
        Try
            MyWs.RetrData(New_DataSet, "TrnChallanMain", SQlstr, DsnName, UserName, Passw)
            ' The list shows SReturnNo, which PrintReport later reads back through
            ' cmbChallanNo.Text.
            cmbChallanNo.DataSource = New_DataSet.Tables("TrnChallanMain")
            cmbChallanNo.DisplayMember = "SReturnNo"
            cmbChallanNo.ValueMember = "SrNo"
        Catch expx As Exception
            MsgBox(expx.Message)
        End Try
    End Sub

    Private Sub rptChallan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()                 'Path of Image files
        Me.CtrImg()            'Path of control for image
        ' CtrImg must fill ctr before this call.
        Me.BackImage(Me, AppPath & "FormBg.Jpg", ctr) 'Back image of the main form
    End Sub

    Private Sub PrintReport()
        Dim New_DataSet As New DataSet
        ' FirmLogo starts as an empty image column so that there is a column for the logo.
        Dim Query As String = "Select a.*,b.*,Cast('' as Image) as FirmLogo,b.Amount as Amount from TrnChallanMain as a,TrnChallanDetail as b where a.SReturnNo=b.ChallanNo and a.SReturnNo='" & Replace(cmbChallanNo.Text, "'", "''") & "'"
        Dim RtrAdd, RtrName As String
        Try
            MyWs.RetrData(New_DataSet, "TrnChallanMain", Query, DsnName, UserName, Passw)
            Fill_Logo_in_DataRow(New_DataSet, "TrnChallanMain", False)
            ' With no rows, RtrName and RtrAdd stay Nothing and are passed to the report as is.
            If (New_DataSet.Tables("TrnChallanMain").Rows.Count > 0) Then
                ' The party is looked up from the first row's ReturnTo and shown as
                ' FormNo-MemName, such as 105-Name.
                RtrName = MyWs.GetData("Select Cast(FormNo as Varchar)+'-'+MemName as PartyName from MstDist where FormNo='" & Replace(New_DataSet.Tables("TrnChallanMain").Rows(0)("ReturnTo").ToString(), "'", "''") & "'", WebDsnName, WebUserName, WebPassw)
                RtrAdd = MyWs.GetData("Select Address1 from MstDist where FormNo='" & Replace(New_DataSet.Tables("TrnChallanMain").Rows(0)("ReturnTo").ToString(), "'", "''") & "'", WebDsnName, WebUserName, WebPassw)
            End If
            Dim myreport As New rptChallanPrint
            With myreport
                .SetDataSource(New_DataSet.Tables("TrnChallanMain"))
                .SetParameterValue("CompName", SoldName)
                .SetParameterValue("CompAdd", SoldAdd)
                .SetParameterValue("PartyName", RtrName)
                .SetParameterValue("PartyAdd", RtrAdd)
            End With
            Dim NewFrm As New frmViewer(myreport)
            NewFrm.Show()
        Catch ext As Exception
            MsgBox(ext.Message)
        End Try
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Call PrintReport()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a change to dtpTo reloads the list, so after changing just dtpFrom the list stays
    ''' stale.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Call LoadChallan()
    End Sub
End Class
