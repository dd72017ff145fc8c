Option Strict Off
Option Explicit On
Imports NewTexBoxControl.BISPLTextBox
Imports BisplSobmSCard.SCard


''' <summary>
''' Startup login form. On load it exits if another copy of the process is running, sets the shared
''' database credentials, shows the version cached double-encrypted in the registry, and compares
''' the database version with the literal this form expects; on a mismatch it locks login and offers
''' an update. Login checks the entered code and password against M_UserMaster, copies the matching
''' M_LedgerMaster row into shared globals, validates the drive serial through MyWs and loads
''' masters before hiding the form. SaveRegistry and the load handler must use the same
''' SCard.SecCode, because one encrypts twice and the other decrypts twice.
''' </summary>
Public Class frmZALVOLOROnlineSplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SaveSetting("WindowXp1.0", "Parameters", "SC", "ax100x10")
    End Sub

#Region "DECLARATIONS"
    Private LDept() As String
    ''' <summary>
    ''' Raw version read from M_VersionInfo; in SaveRegistry it is overwritten with its encrypted
    ''' form.
    ''' </summary>
    Dim VersionNo As String
    ''' <summary>
    ''' Version from the registry, held decrypted after load; it is also sent with card logins and
    ''' version-update logging.
    ''' </summary>
    Dim CVersion As String
    ''' <summary>
    ''' Only set, to True, by CardProcess.
    ''' </summary>
    Dim UserFlag As Boolean
#End Region

#Region "FORMEVENTS"

    Private Sub frmRealLifeSplash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Me.Close()
                System.Windows.Forms.Application.Exit()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Caches the database version in the registry, encrypted twice with the current SecCode. The
    ''' load handler reverses this by decrypting twice.
    ''' </summary>
    Private Sub SaveRegistry()
        Dim Strsql As String
        Dim ds As New DataSet
        Strsql = "Select * from M_VersionInfo"
        MyWs.RetrData(ds, "M_VersionInfo", Strsql, DsnName, UserName, Passw)

        SCard.SecCode = "<SCARD_SEC_CODE>"
        ' Rows(0) assumes M_VersionInfo holds at least one row; an empty table throws here.
        VersionNo = ds.Tables("M_VersionInfo").Rows(0).Item("VersionNo")
        VersionNo = SCard.EncryptData(VersionNo)
        VersionNo = SCard.EncryptData(VersionNo)
        SaveSetting("TelvaRen", "Parameters", "Version", VersionNo)
    End Sub
    Private Sub frmRealLifeSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Strsql As String
        Me.KeyPreview = True
        Me.cmdLogin.Focus()
        ' Runs before the credentials are set, so a duplicate instance exits without touching the
        ' database.
        Call CheckProcess()
        Me.KeyPreview = True
        ' These shared credentials are passed to every MyWs call below and in Login, so they must
        ' be set before the first query.
        DsnName = "VelraTecInv"
        UserName = "<DB_USER>"
        Passw = "<DB_PASSWORD>"
        WebDsnName = "VelraTecWeb"
        WebUserName = "<DB_USER>"
        WebPassw = "<DB_PASSWORD>"
        ' SecCode must match the one SaveRegistry used, or the two DecryptData calls below will
        ' not restore the stored text.
        SCard.SecCode = "<SCARD_SEC_CODE>"
        CVersion = GetSetting("TelvaRen", "Parameters", "Version", "")
        Strsql = "Select VersionNo from M_VersionInfo"
        VersionNo = MyWs.GetData(Strsql, DsnName, UserName, Passw)
        TmrShowUpdateMsg.Stop()
        LblMsg.Visible = False
        LblBkClr.Visible = False

        ' An empty setting means first run on this machine: SaveRegistry seeds it from the
        ' database, and the value is then re-read so both branches decrypt the same
        ' double-encrypted form.
        If CVersion = "" Then

            SaveRegistry()
            CVersion = GetSetting("TelvaRen", "Parameters", "Version", "")
            TmrShowUpdateMsg.Stop()
            LblMsg.Visible = False
            LblBkClr.Visible = False


            CVersion = SCard.DecryptData(CVersion)
            CVersion = SCard.DecryptData(CVersion)
        Else
            CVersion = SCard.DecryptData(CVersion)
            CVersion = SCard.DecryptData(CVersion)
        End If
        Me.lblVersion.Text = "Version: " & CVersion


        ' Only the database value is compared with the literal; the registry copy is just
        ' displayed. On a mismatch, login is disabled and only Update stays usable while the timer
        ' blinks the prompt.
        If Not VersionNo = "4.6" Then
            MsgBox("Software has been changed please click on Update button for new Software", MsgBoxStyle.Information, "..Software Change")
            TmrShowUpdateMsg.Start()
            LblMsg.Visible = True
            LblBkClr.Visible = True
            Me.cmdLogin.Enabled = False
            Me.cmdUpdate.Visible = True
            Me.txtLoginName.Enabled = False
            Me.txtPassword.Enabled = False
            Me.cmdUpdate.Focus()
        Else
            ' When the versions match, the database value replaces the registry text in the label.
            Me.lblVersion.Text = "Version: " & VersionNo
        End If
    End Sub

#End Region

#Region "USERDEFINEDFUNCTIONS"

    ''' <summary>
    ''' GetProcessesByName includes the current process, so a length of 1 means it runs alone; 2 or
    ''' more means another copy exists, and the process ends at once.
    ''' </summary>
    Private Sub CheckProcess()
        Dim ProcInst() As Process
        Dim Prc As Process
        Dim AppName As String
        Prc = Process.GetCurrentProcess()
        AppName = Prc.ProcessName
        ProcInst = Process.GetProcessesByName(AppName)
        If ProcInst.Length <> 1 Then
            MsgBox("Process already running")
            Application.Exit()
            Environment.Exit(0)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Reads identity from a smart card. After PIN verification it reads three regions: at offset
    ''' 16, length 3, a number that yields the cipher key; at 24, length 20, the encrypted CNo; and
    ''' at 50, length 38, the encrypted CCode. It then logs in through MyWs and fills both text
    ''' boxes with CCode.
    ''' </summary>
    Private Sub CardProcess()

        UserFlag = True
        txtSCard.Visible = False
        SCard.SecurityCode = "<SCARD_SECURITY_CODE>"
        SCard.SecCode = "<SCARD_SEC_CODE>"
        SCard.Connect()
        SCard.PinNo = "<CARD_PIN>"
        MsgBox("Please Insert Card and press Ok", MsgBoxStyle.Information, "SOBM..Card Insert")
        SCard.Connect()

        If Not SCard.PinVerify() Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
            Application.Exit()
            Exit Sub
        End If

        ' Chr(255) padding from unused card bytes is stripped before parsing.
        txtSCard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")


        Dim KeyChar As String
        KeyChar = txtSCard.Text
        ' The key is the stored number minus 15, taken as a character code: for example "80" gives
        ' 80 - 15 = 65, Chr(65) = "A", so Key = 65 and FType = "A". The key must be set before the
        ' DecryptData calls below.
        KeyChar = Chr(CInt(Val(Trim(KeyChar)) - 15))
        SCard.Key = Asc(KeyChar)
        FType = KeyChar


        txtSCard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
        CNo = Trim(txtSCard.Text)
        txtSCard.Text = SCard.DecryptData(Trim(CNo))

        CNo = txtSCard.Text


        txtSCard.Text = Replace(SCard.ReadData(50, 38), Chr(255), "")
        CCode = Me.txtSCard.Text

        txtSCard.Text = SCard.DecryptData(Trim(CCode))
        CCode = txtSCard.Text

        SCard.Disconnect()

        Dim st As String
        ' Any reply other than the exact string "OK" is shown to the user and the application
        ' exits.
        st = MyWs.Login(CNo, DsnName, UserName, Passw, CVersion)
        If Not st = "OK" Then
            MsgBox(st)
            Application.Exit()
        End If

        txtLoginName.Text = CCode
        txtPassword.Text = CCode
    End Sub
    ''' <summary>
    ''' Runs the full login. It logs the attempt, checks the password, loads ledger data into
    ''' globals, sets up ObjMain and hides this form. Any runtime error jumps to L1, which shows the
    ''' message and exits the application.
    ''' </summary>
    Private Function Login(ByVal Code As String) As Boolean
        Dim ds As DataSet
        Dim Strsql As String
        On Error GoTo L1
        Dim i As Integer

        Dim ds2 As New DataSet
        ds = New DataSet

        ds2 = New DataSet
        ds2.Reset()

        ' The version-update row is inserted before credentials are checked, so failed attempts
        ' are recorded too.
        VersionUpdateInfo()
        Strsql = "Select * from M_UserMaster Where FCode='" & Replace(txtLoginName.Text, "'", "''") & "' and Status='Y'"
        MyWs.RetrData(ds2, "M_UserMaster", Strsql, DsnName, UserName, Passw)
        If ds2.Tables("M_UserMaster").Rows.Count > 0 Then

            Dim PWD As String
            PWD = (ds2.Tables("M_UserMaster").Rows(0).Item("Passw"))
            ' Only the entered password is trimmed; the stored value is compared as read.
            If Not Trim(txtPassword.Text) = PWD Then
                MsgBox("Invalid Password.", MsgBoxStyle.Critical, "Invalid!!!")
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Function
            End If
        Else
            MsgBox("Invalid User Name.", MsgBoxStyle.Critical, "Invalid!!!")
            txtLoginName.Text = ""
            txtPassword.Text = ""
            txtLoginName.Focus()
            Exit Function
        End If

        ' Joins the ledger to its city, district and state. A ledger whose city chain does not
        ' resolve returns no row, so it is treated as an invalid user.
        Strsql = "Select a.PartyCode + ' - ' + a.PartyName as LoginPartyName,a.*,b.CityName,c.DistrictName,d.StateCode,d.StateName from M_LedgerMaster as a, M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d " & _
         "where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode " & _
       "and a.PartyCode='" & Replace(txtLoginName.Text, "'", "''") & "' and a.ActiveStatus='Y'"

        MyWs.RetrData(ds2, "M_LedgerMaster", Strsql, DsnName, UserName, Passw)
        If ds2.Tables("M_LedgerMaster").Rows.Count > 0 Then
            SoldStateCode = ds2.Tables("M_LedgerMaster").Rows(0).Item("StateCode")
            SoldStateName = ds2.Tables("M_LedgerMaster").Rows(0).Item("StateName")



            SoldPartyName = ds2.Tables("M_LedgerMaster").Rows(0).Item("LoginPartyName")
            LId = ds2.Tables("M_LedgerMaster").Rows(0).Item("GroupId")
            LPId = ds2.Tables("M_LedgerMaster").Rows(0).Item("PGroupId")
            PCode = txtLoginName.Text
            SoldCode = ds2.Tables("M_LedgerMaster").Rows(0).Item("PartyCode")
            SoldName = ds2.Tables("M_LedgerMaster").Rows(0).Item("PartyName")
            SoldAdd = ds2.Tables("M_LedgerMaster").Rows(0).Item("Address1")
            SoldTo = ds2.Tables("M_LedgerMaster").Rows(0).Item("RequestTo")
            TinNo = ds2.Tables("M_LedgerMaster").Rows(0).Item("TinNo")
            Company = ds2.Tables("M_LedgerMaster").Rows(0).Item("Company")

            ' Group 1 is its own depot. Every other group takes ParentPartyCode as its depot.
            If LId = 1 Then
                DepoCode = txtLoginName.Text
            Else
                DepoCode = ds2.Tables("M_LedgerMaster").Rows(0).Item("ParentPartyCode")
            End If
            ' Group 4 sends requests to its parent party; all other groups use RequestTo.
            If LId = 4 Then
                PReQuest = ds2.Tables("M_LedgerMaster").Rows(0).Item("ParentPartyCode")
            Else
                PReQuest = ds2.Tables("M_LedgerMaster").Rows(0).Item("RequestTo")

            End If


            If IsDBNull((ds2.Tables("M_LedgerMaster").Rows(0).Item("NewFld1"))) Then
                RegDate = ""
            Else
                RegDate = (ds2.Tables("M_LedgerMaster").Rows(0).Item("NewFld1"))
            End If


            ' Maps the group id to the SoldBy code and the main window caption. Groups outside 1,
            ' 2, 3, 4, 7 and 8 leave SoldBy and the caption unchanged.
            If LId = 1 Then
                SoldBy = "D"
                ObjMain.Text = "VelraTec  C&F..." & SoldCode & "-" & SoldName
            ElseIf LId = 2 Then
                SoldBy = "P"
                ObjMain.Text = "VelraTec  PUC..." & SoldCode & "-" & SoldName
            ElseIf LId = 3 Then
                SoldBy = "A"
                ObjMain.Text = "VelraTec  EPC..." & SoldCode & "-" & SoldName
            ElseIf LId = 7 Then
                SoldBy = "C"
                ObjMain.Text = "VelraTec  CPS..." & SoldCode & "-" & SoldName
            ElseIf LId = 4 Then
                SoldBy = "MP"
                ObjMain.Text = "VelraTec  Aarogya Vatika..." & SoldCode & "-" & SoldName
            ElseIf LId = 8 Then
                SoldBy = "SP"
                ObjMain.Text = "VelraTec  Super Stockist..." & SoldCode & "-" & SoldName

            End If
            ObjMain.mnuVersion.Text = "Version" & VersionNo


            CheckBalance(SoldCode, True, False)
            Dim motherboardSerialNumber As Long = GetDriveSerialNumber("")
            ' Loops until MyWs accepts this drive serial for the party; choosing Cancel requests
            ' exit and leaves the loop.
            While (MyWs.SetValid(motherboardSerialNumber, SoldCode) = False)
                If MsgBox("try again", MsgBoxStyle.RetryCancel) <> MsgBoxResult.Retry Then
                    Application.Exit()
                    Exit While
                End If
            End While

            ObjMain.Show()
            ObjMain.mnuLName.Text = "You Are Loged On As..." & SoldName & "-" & txtLoginName.Text
            LogInName = txtLoginName.Text

            ObjMain.lblCount.Text = "Connecting to Server..."
            i = 1
            ObjMain.lblCount.BackgroundImage = ObjMain.BackgroundImage
            ' Transactions stay disabled while LoadMasters runs, so no entry can start before
            ' master data is loaded.
            ObjMain.mnuTransaction.Enabled = False
            ObjMain.lblCount.Text = "Connecting to Server...."
            LoadMasters()
            ObjMain.mnuTransaction.Enabled = True
            ObjMain.lblCount.Text = ""


        Else
            MsgBox("This is not a Vaild User", MsgBoxStyle.Critical, "GalraRia..Login")
            Login = False

            SCard.Disconnect()
            Me.Close()
        End If

        ' Clearing the fields and hiding, instead of closing, keeps this form alive while ObjMain
        ' runs.
        txtLoginName.Text = ""
        txtPassword.Text = ""



        Me.Hide()
        Exit Function
L1:     MsgBox(Err.Description)
        Me.Close()
        Application.Exit()

        If LId >= 2 Then
            ObjMain.RepurchaseStatus(SessId)
        End If
    End Function

    ''' <summary>
    ''' Records the login code, the registry version and the machine IP in M_VersionUpdateMaster
    ''' through FireQuery.
    ''' </summary>
    Private Sub VersionUpdateInfo()
        'Insert the Version Update Information
        Dim ip As String
        ip = MyWs.GetIp()
        ip = MyWs.GetIp()
        Dim Strsql As String
        Strsql = "Insert Into M_VersionUpdateMaster(FCode,VersionNo,Ip) Values('" & Replace(txtLoginName.Text, "'", "''") & "','" & Replace(CVersion, "'", "''") & "','" & Replace(ip, "'", "''") & "' )"
        MyWs.FireQuery(Strsql, DsnName, UserName, Passw)
    End Sub
#End Region

#Region "COMMANDEVENTS"
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        ' The button stays disabled and the wait cursor stays on for the whole call, including
        ' Login, so repeated clicks cannot start a second login.
        Me.cmdLogin.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If txtLoginName.Text = "" Then
            MsgBox("Please Enter User Name.", MsgBoxStyle.Exclamation, "Blank...")
            txtLoginName.SelectAll()
            txtLoginName.Focus()
        ElseIf txtPassword.Text = "" Then
            MsgBox("Please Enter Password.", MsgBoxStyle.Exclamation, "Blank...")
            txtPassword.SelectAll()
            txtPassword.Focus()
        Else
            ' Login's Boolean result is not used here; success is seen as the form hiding and
            ' ObjMain showing.
            Login(CCode)
        End If
        Me.Cursor = Cursors.Default
        Me.cmdLogin.Enabled = True
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' Starts the executable in the startup folder, rewrites the registry cache from the
        ' current database version, then exits so the started process runs alone.
        Process.Start(IO.Path.Combine(Application.StartupPath, "CalreNix.exe"))
        CVersion = GetSetting("TelvaRen", "Parameters", "Version", "")
        Call SaveRegistry()
        Application.Exit()
    End Sub
#End Region

#Region " TMRSHOWPROMPT's TICK'S TO BLINK THE MSG OF PROMPT "

    Private Sub Show_N_Hide_Prompt()
        ' Even seconds show the prompt and odd seconds hide it, so it blinks once per second, e.g.
        ' shown at second 14 and hidden at 15.
        If Second(TimeOfDay) Mod 2 = 0 Then
            Me.LblMsg.Visible = True
            Me.LblBkClr.Visible = True
        ElseIf Second(TimeOfDay) Mod 2 = 1 Then
            Me.LblMsg.Visible = False
            Me.LblBkClr.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Ticks only while the version check failed; the load handler starts the timer only in that
    ''' case.
    ''' </summary>
    Private Sub TmrShowUpdateMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrShowUpdateMsg.Tick
        Call Show_N_Hide_Prompt()
    End Sub

#End Region


End Class
