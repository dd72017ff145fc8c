Option Strict Off
Option Explicit On
Imports BisplSobmSCard._SCard
''' <summary>
''' Unless another code path shows it, this form is the program's entry screen: it blocks a second
''' instance, checks the installed version against the database, and on login fills the shared
''' session globals and opens ObjMain.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private LDept() As String
    ''' <summary>
    ''' CVersion holds the decrypted version read from the registry, and VersionNo holds the version
    ''' read from M_VersionInfo; the two are compared in Load and again when the registry is
    ''' rewritten.
    ''' </summary>
    Private VersionNo, CVersion As String
    Private UserFlag As Boolean

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CmdString, UrlNew As String
        ' KeyPreview lets the form's KeyDown handler see Escape even while a text box or button
        ' has focus.
        Me.KeyPreview = True
        CmdUpdate.Visible = False
        If FetchIP() = False Then
            Application.Exit()
            Exit Sub
        End If
        cmdLogin.Focus()
        ' The duplicate-instance check runs after the IP check; when it fails the process ends
        ' before any credentials or card codes are assigned.
        Call CheckProcess()
        Me.txtSCard.Visible = False
        KeyPreview = True
        DsnName = "Utthanam" : UserName = "Utthanam" : Passw = "<DB_PASSWORD>"
        WebDsnName = "UtthanaMWeb" : WebUserName = "Syvolia" : WebPassw = "<WEB_DB_PASSWORD>"
        ' SecCode must be set before the DecryptData calls below, because SaveRegistry encrypts
        ' with the same code and the round trip only matches when both sides use it.
        SCard.SecCode = "<CARD_SEC_CODE>"
        CVersion = GetSetting("Utthanam", "Parameters", "Version", "")
        ' An empty registry value means no version has been stored yet, so SaveRegistry writes the
        ' current database version first; the value is then read back and decrypted twice,
        ' mirroring the two encryptions in SaveRegistry.
        If CVersion = "" Then
            Call SaveRegistry()
            CVersion = GetSetting("Utthanam", "Parameters", "Version", "")
            CVersion = SCard.DecryptData(CVersion)
            CVersion = SCard.DecryptData(CVersion)
        Else
            CVersion = SCard.DecryptData(CVersion)
            CVersion = SCard.DecryptData(CVersion)
        End If
        lblVersion.Text = "Version" & CVersion
        CmdString = "Select VersionNo from M_VersionInfo"
        VersionNo = MyWs.GetData(CmdString, DsnName, UserName, Passw)
        ' Both sides of Or are evaluated, and either a mismatch or an empty stored version
        ' disables login and leaves only the Update button usable.
        If CVersion <> VersionNo Or CVersion = "" Then
            MsgBox("Software has been changed please click on Update button for new Software", MsgBoxStyle.Information, "RetailNet..Software Change")
            cmdLogin.Enabled = False
            CmdUpdate.Visible = True
            CmdUpdate.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' GetProcessesByName returns every process with this executable's name, including the current
    ''' one, so a length of 1 means no other copy is running. Two or more ends this process at once
    ''' through Environment.Exit.
    ''' </summary>
    Private Sub CheckProcess()
        Dim appName As String
        Dim ProcessArray() As Process
        appName = Process.GetCurrentProcess.ProcessName
        ProcessArray = Process.GetProcessesByName(appName)
        ' alert if the process is already running
        If ProcessArray.Length <> 1 Then
            MsgBox("Process already running")
            Application.Exit()
            Environment.Exit(0)
        Else

        End If
    End Sub
    ''' <summary>
    ''' The card must answer PinVerify before anything is read; the key derived from the first field
    ''' has to be set before the later fields are decrypted.
    ''' </summary>
    Private Sub CardProcess()
        Dim [CType] As String
        UserFlag = True
        Me.txtSCard.Visible = False
        SCard.SecurityCode = "<CARD_SECURITY_CODE>"
        SCard.SecCode = "<CARD_SEC_CODE>"
        SCard.Connect()
        SCard.PinNo = "<CARD_PIN>"
        MsgBox("Please Insert Card and press Ok", MsgBoxStyle.Information, "RetailNet..Card Insert")
        Call SCard.Connect()
        If SCard.PinVerify() = False Then
            MsgBox("This is not a RetailNet Card", MsgBoxStyle.Information, "RetailNet..Illegal Operation")
            SCard.Disconnect()
            Application.Exit()
            Exit Sub
        End If
        ' Chr(255) bytes are stripped from each raw card read before the text is used.
        txtSCard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")
        [CType] = txtSCard.Text
        ' The numeric text minus 15 becomes a character, so Asc gives back that same number as the
        ' key. For example, a stored "80" gives Chr(65), and the key becomes 65.
        [CType] = Chr(Val(Trim([CType])) - 15)
        SCard.Key = Asc([CType])
        FType = [CType]
        txtSCard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
        CNo = Trim(txtSCard.Text)
        txtSCard.Text = SCard.DecryptData(Trim(CNo))
        CNo = txtSCard.Text
        txtSCard.Text = Replace(SCard.ReadData(50, 38), Chr(255), "")
        CCode = txtSCard.Text
        txtSCard.Text = SCard.DecryptData(Trim(CCode))
        CCode = txtSCard.Text
        Call SCard.Disconnect()
        ' The server check uses the decrypted card number, and any reply other than "OK" is shown
        ' and the application is asked to exit.
        [CType] = MyWs.Login(CNo, DsnName, UserName, Passw, CVersion)
        If [CType] <> "OK" Then
            MsgBox([CType])
            Application.Exit()
        End If
        ' The card code is placed into both the name box and the password box, so the later Login
        ' call checks it against FCode and Passw.
        txtLoginName.Text = CCode
        txtPassword.Text = CCode
        Exit Sub
    End Sub
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        If Login(CCode) = False Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Any runtime error in this function jumps to ErrLogin, which shows the message and closes the
    ''' form.
    ''' </summary>
    Private Function Login(ByVal Code As String) As Boolean
        On Error GoTo ErrLogin
        Dim sSql, sCmdstring, rString As String
        Dim lCount, lMacadd, tType As Long
        Dim i, iCount As Integer
        Dim Ds, ds1 As DataSet
        Dim DsMain As New DataSet
        Dim TmpTable As DataTable
        Dim DVoucherType As DataView
        Dim DVoucherType1 As DataView
        Dim TmpCode As String
        Dim SafeLogin As String
        Ds = New DataSet
        DsMain = New DataSet
        DsMain.Reset()
        ' The version row is written before credentials are checked, so each attempt is recorded,
        ' whether or not it succeeds.
        Call VersionUpdateInfo()
        '''''Code above this Line is used for Updation of Version Info.
        '''''Code below to this Line is used for  Appling Security after Entering Password and UserName.
        SafeLogin = Replace(txtLoginName.Text, "'", "''")
        ' Single quotes are doubled so the typed text stays inside the quoted SQL literal. Only
        ' rows with Status 'Y' count as a match.
        sCmdstring = "Select * from M_UserMaster where FCode='" & SafeLogin & "' and Passw='" & Replace(txtPassword.Text, "'", "''") & "' and Status='Y'"
        MyWs.RetrData(DsMain, "M_UserMaster", sCmdstring, DsnName, UserName, Passw)
        If (DsMain.Tables("M_UserMaster").Rows.Count > 0) Then
            ' A matching row alone is not enough; the server call must also return "OK" before the
            ' session starts.
            rString = MyWs.LoginWithoutCard(txtLoginName.Text, DsnName, UserName, Passw, CVersion)
            If rString <> "OK" Then
                MsgBox(rString)
                Login = False
                Exit Function
            End If
            sCmdstring = "Update M_UserMaster Set LoginStatus='Y' where FCode='" & SafeLogin & "'  and Status='Y'"
            MyWs.FireQuery(sCmdstring, DsnName, UserName, Passw)
            ' The ledger row is joined through city, district and state to get the state code and
            ' name. Only the first row returned is used below.
            sCmdstring = "Select a.*,b.CityName,c.DistrictName,d.StateCode,d.StateName from M_LedgerMaster as a, M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode and a.PartyCode='" & SafeLogin & "' and a.ActiveStatus='Y'"
            MyWs.RetrData(DsMain, "M_LedgerMaster", sCmdstring, DsnName, UserName, Passw)
            If (DsMain.Tables("M_LedgerMaster").Rows.Count > 0) Then
                SoldStateCode = DsMain.Tables("M_LedgerMaster").Rows(0).Item("StateCode")
                SoldStateName = DsMain.Tables("M_LedgerMaster").Rows(0).Item("StateName")
                LId = CInt(DsMain.Tables("M_LedgerMaster").Rows(0).Item("GroupId"))
                LPId = CInt(DsMain.Tables("M_LedgerMaster").Rows(0).Item("PGroupId"))
                PCode = txtLoginName.Text
                SoldCode = DsMain.Tables("M_LedgerMaster").Rows(0).Item("PartyCode")
                SoldName = DsMain.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
                SoldAdd = DsMain.Tables("M_LedgerMaster").Rows(0).Item("Address1")
                SoldTo = DsMain.Tables("M_LedgerMaster").Rows(0).Item("RequestTo")
                TinNo = DsMain.Tables("M_LedgerMaster").Rows(0).Item("TinNo")
                Company = DsMain.Tables("M_LedgerMaster").Rows(0).Item("Company")
                ' Group 1 uses its own code as the depot code; every other group takes
                ' ParentPartyCode.
                If LId = 1 Then
                    DepoCode = txtLoginName.Text
                Else
                    DepoCode = DsMain.Tables("M_LedgerMaster").Rows(0).Item("ParentPartyCode")
                End If
                If LId = 4 Then 'Mega Mart
                    PReQuest = DsMain.Tables("M_LedgerMaster").Rows(0).Item("ParentPartyCode")
                Else
                    PReQuest = DsMain.Tables("M_LedgerMaster").Rows(0).Item("RequestTo")
                End If
                ' A null NewFld1 becomes an empty string so RegDate is always a string.
                If IsDBNull(DsMain.Tables("M_LedgerMaster").Rows(0).Item("NewFld1")) Then
                    RegDate = ""
                Else
                    RegDate = DsMain.Tables("M_LedgerMaster").Rows(0).Item("NewFld1")
                End If
                ' Each group id maps to a SoldBy code and a window title prefix. A group id
                ' outside 1, 2, 3, 4 and 8 leaves SoldBy and the title as they were.
                If LId = 1 Then
                    SoldBy = "D" : ObjMain.Text = "RetailNet Depot.." & SoldCode & "-" & SoldName
                ElseIf LId = 2 Then
                    SoldBy = "P" : ObjMain.Text = "RetailNet PUC.." & SoldCode & "-" & SoldName
                ElseIf LId = 3 Then
                    SoldBy = "A" : ObjMain.Text = "RetailNet ADC.." & SoldCode & "-" & SoldName
                ElseIf LId = 4 Then
                    SoldBy = "MP" : ObjMain.Text = "RetailNet MEGA MART.." & SoldCode & "-" & SoldName
                ElseIf LId = 8 Then
                    SoldBy = "SP" : ObjMain.Text = "RetailNet SHOPPY...." & SoldCode & "-" & SoldName
                End If

                If DsnName = "OnlineSobm" Then
                    ObjMain.mnuVersion.Text = "Version" & VersionNo
                Else
                    ObjMain.mnuVersion.Text = "Demo Version.....141"
                End If
                ' The drive serial and party code go to SetValid. Retry repeats the check, and
                ' Cancel asks the application to exit.
                lMacadd = GetDriveSerialNumber("")
                While MyWs.SetValid(lMacadd, SoldCode) = False
                    If MsgBox("try again", MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then

                    Else
                        Application.Exit()
                        Exit While
                    End If
                End While
                ObjMain.Show()
                ObjMain.mnuLName.Text = "You Are Loged On As..." & SoldName & "-" & txtLoginName.Text

                LogInName = txtLoginName.Text
                ObjMain.lblCount.Text = "Connecting to Server..."
                iCount = 1
                ObjMain.lblCount.BackgroundImage = ObjMain.BackgroundImage
                ' The transaction menu stays disabled while LoadMasters runs, so no transaction
                ' can start before the master data is loaded.
                ObjMain.mnuTransaction.Enabled = False
                ObjMain.lblCount.Text = "Connecting to Server...."
                Call LoadMasters()
                ObjMain.mnuTransaction.Enabled = True
                ObjMain.lblCount.Text = ""

            Else
                MsgBox("This is not a Vaild Card", MsgBoxStyle.Critical, "RetailNet..Login")
                Login = False
                SCard.Disconnect()
                Me.Close()
            End If
        Else

            MsgBox("Invalid UserName or Password!!!!!", MsgBoxStyle.Critical, "RetailNet..Security Check")
            Login = False
            SCard.Disconnect()
            Me.Close()

        End If

        ' The entered credentials are cleared before the splash is hidden, and the form stays
        ' alive behind ObjMain.
        txtLoginName.Text = "" : txtPassword.Text = ""
        Me.Hide()
        Exit Function
ErrLogin:
        MsgBox(Err.Description)
        Me.Close()
        Application.Exit()
        If LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Then
            ObjMain.RepurchaseStatus(SessId)
        End If
    End Function
    ''' <summary>
    ''' Writes the login name, the version decrypted at startup and the IP address reported by the
    ''' web service into M_VersionUpdateMaster.
    ''' </summary>
    Private Sub VersionUpdateInfo()
        Dim sCmdstring, Ip As String
        Call MyWs.GetIp()
        Ip = MyWs.GetIp()
        sCmdstring = "Insert Into M_VersionUpdateMaster(FCode,VersionNo,Ip) Values('" & Replace(Me.txtLoginName.Text, "'", "''") & "','" & CVersion & "','" & Ip & "' )"
        MyWs.FireQuery(sCmdstring, DsnName, UserName, Passw)
    End Sub
    ''' <summary>
    ''' Reads the first M_VersionInfo row, which throws if the table is empty, and stores its
    ''' version encrypted twice. The double encryption is what the two DecryptData calls in Load
    ''' undo.
    ''' </summary>
    Private Sub SaveRegistry()
        Dim CmdString As String
        Dim Ds As New DataSet
        CmdString = "Select * from M_VersionInfo"
        MyWs.RetrData(Ds, "M_VersionInfo", CmdString, DsnName, UserName, Passw)

        SCard.SecCode = "<CARD_SEC_CODE>"

        VersionNo = Ds.Tables("M_VersionInfo").Rows(0).Item("VersionNo")
        VersionNo = SCard.EncryptData(VersionNo)
        VersionNo = SCard.EncryptData(VersionNo)

        SaveSetting("Utthanam", "Parameters", "Version", VersionNo)
    End Sub
    Private Sub lblBisplLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblBisplLink.LinkClicked
        Process.Start("http://www.devhouse.example", 0)
    End Sub
    Private Sub lblSobmLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSobmLink.LinkClicked
        Process.Start("http://www.retailnet.example", 0)
    End Sub

    Private Sub frmSplash_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Exit happens only after confirmation, and Cancel leaves the splash open.
            If MsgBox("Are you sure want to exit", MsgBoxStyle.OkCancel, "RetailNet....") = MsgBoxResult.Ok Then
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registers the card DLL hidden, starts the updater from the startup folder and rewrites the
    ''' stored version from the database. The next launch therefore compares equal, provided the
    ''' updater has brought the software to that version.
    ''' </summary>
    Private Sub CmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpdate.Click
        Shell("regsvr32 c:\windows\system32\bisplsobmscard.dll", AppWinStyle.Hide)
        Process.Start(Application.StartupPath & "\sobmUpdate.exe")
        Call SaveRegistry()
        Application.Exit()
    End Sub
End Class
