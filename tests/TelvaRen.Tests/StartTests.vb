' Start: the login form, the main window per role, Login Account, Exit.
Public Class StartTests
    ''' <summary>
    ''' Each row is an Object array holding the GroupId, the login, and whether Billing and Order
    ''' Receive should be visible. Every row gets its own Run with Fresh first, so the main window
    ''' and the GroupDs and MemberDs data sets of the previous login do not carry over.
    ''' </summary>
    <Fact>
    Public Sub EachRoleLogsInAndSeesItsMenus()
        ' GroupId, login, and whether Billing and Order Receive are on that role's menu.
        For Each r In {({1, "depot1", True, True}), ({2, "puc1", False, False}), ({3, "epc1", False, False}),
                       ({4, "av1", True, True}), ({7, "cps1", False, False}), ({8, "ss1", True, False})}
            Run(Sub()
                    Fresh()
                    ' Login already drops the "Stock Not Available" note, so an empty TakeMessages
                    ' means no other box appeared during the login.
                    Dim splash = Login(CStr(r(1)), "PASS1")
                    Assert.Equal("", TakeMessages())
                    Assert.True(Main().Visible, "main window for " & CStr(r(1)))
                    Assert.False(splash.Visible)
                    ' Member given a Type reads a shared field, here the group id modCon holds
                    ' after login.
                    Assert.Equal(CInt(r(0)), CInt(Member(Program("modCon"), "LId")))
                    Assert.Equal(CBool(r(2)), CType(Member(Main(), "mnuBilling"), MenuItem).Visible)
                    Assert.Equal(CBool(r(3)), CType(Member(Main(), "mnuOrderRecv"), MenuItem).Visible)
                    Assert.Equal("Version: 4.6", CType(Member(Main(), "mnuVersion"), MenuItem).Text)
                End Sub)
        Next
        ' ss1 is the last login of the loop; the test expects M_VersionUpdateMaster to hold at
        ' least one row for it.
        Assert.True(CInt(Db.Scalar("Select Count(*) from M_VersionUpdateMaster where FCode=@p0", "ss1")) > 0)
    End Sub

    <Fact>
    Public Sub LoginRefusesWrongInput()
        ' All four attempts share one Fresh main window, and each Login opens a new splash form,
        ' so the main window must still be hidden after every refusal.
        Run(Sub()
                Fresh()
                Login("depot1", "wrong")
                Assert.Equal("Invalid Password.", TakeMessages())
                Login("nobody", "PASS1")
                Assert.Equal("Invalid User Name.", TakeMessages())
                Login("", "PASS1")
                Assert.Equal("Please Enter User Name.", TakeMessages())
                Login("depot1", "")
                Assert.Equal("Please Enter Password.", TakeMessages())
                Assert.False(Main().Visible)
            End Sub)
    End Sub

    ' The old and new password are typed as keys: the boxes upper-case them, as the stored passwords are.
    <Fact>
    Public Sub LoginAccountChangesThePassword()
        ' The Finally puts PASS1 back even when an assertion fails, because the first test of this
        ' class logs cps1 in with PASS1.
        Try
            Run(Sub()
                    Fresh()
                    Login("cps1", "PASS1")
                    Menu("MnuLoginAcc")
                    Dim f = Child(Of TelvaRen.frmnNewUser)()
                    ' On this form txtUserName takes the old password; "wrong" is typed key by key
                    ' and arrives as "WRONG".
                    Typed(Member(f, "txtUserName"), "wrong")
                    CType(Member(f, "cmdSave"), Button).PerformClick()
                    Assert.Equal("Invalid Password.", TakeMessages())
                    ' Typed as "pass1", it becomes "PASS1" and matches the stored password.
                    Typed(Member(f, "txtUserName"), "pass1")
                    Typed(Member(f, "txtPwd"), "new1")
                    Assert.Equal("NEW1", Member(f, "txtPwd").Text)
                    CType(Member(f, "cmdSave"), Button).PerformClick()
                    Assert.Equal("Password Changed Successfully.", TakeMessages())
                    ' A new start proves the change was saved: the old password is refused and the
                    ' new one opens the main window.
                    Fresh()
                    Login("cps1", "PASS1")
                    Assert.Equal("Invalid Password.", TakeMessages())
                    Login("cps1", "NEW1")
                    Assert.True(Main().Visible)
                End Sub)
        Finally
            Db.Exec("Update M_UserMaster Set Passw='PASS1' Where FCode='cps1'")
        End Try
    End Sub

    ' Empties a text box and types the text into it key by key (a WM_CHAR message a key).
    Private Shared Sub Typed(ByVal box As Control, ByVal text As String)
        ' The box is emptied first so the typed keys do not add to text already there.
        box.Text = ""
        ' WndProc is not public, so reflection is used; the character then goes through the box's
        ' own key handling instead of an assigned Text.
        Dim wndProc = GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each ch In text
            ' &H102 is WM_CHAR, and its WParam carries the character's UTF-16 code from AscW, one
            ' message per character.
            wndProc.Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub ExitWritesTheLogoutAndEnds()
        Run(Sub()
                Fresh()
                Login("epc1", "PASS1")
                ' LoginStatus is set to 'Y' directly, so the 'N' read afterwards can only have
                ' come from mnuExit.
                Db.Exec("Update M_UserMaster Set LoginStatus='Y' Where FCode='epc1'")
                Menu("mnuExit")
                Assert.Equal("N", CStr(Db.Scalar("Select LoginStatus from M_UserMaster Where FCode='epc1'")))
                Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible))
            End Sub)
    End Sub

    ' Utility > Calc starts the calculator found as calc.exe on the PATH.
    <Fact>
    Public Sub UtilityCalcStartsTheCalculator()
        Run(Sub()
                Fresh()
                Login("depot1", "PASS1")
                Menu("mnuCalc")
                Assert.True(Main().Visible)
            End Sub)
        ' The wait happens outside Run, so the UI thread stays free while the started process
        ' appears.
        Threading.Thread.Sleep(2000)
        ' The process is found by "xcalc" in its command line and killed so it does not outlive
        ' the test.
        Assert.True(KillStarted("xcalc"), "calculator started")
    End Sub

    <Fact>
    Public Sub UpdateRunsCalreNixWhichDownloadsAndRestarts()
        Dim bin = Application.StartupPath
        Dim folder = IO.Path.GetFullPath(IO.Path.Combine(bin, "../../stubs/WebService/CalreNix/update"))
        IO.Directory.CreateDirectory(folder)
        ' The update folder gets a note holding "4.7"; the test later expects that note to appear
        ' in bin.
        IO.File.WriteAllText(IO.Path.Combine(folder, "update-note.txt"), "4.7")
        ' Deleting the copy in bin first means the check further down can only pass if this update
        ' wrote it.
        IO.File.Delete(IO.Path.Combine(bin, "update-note.txt"))
        Try
            ' With VersionNo at 4.7 instead of the 4.6 shown in the menu, the splash reports
            ' changed software and disables Login; the Finally restores 4.6.
            Db.Exec("Update M_VersionInfo Set VersionNo=@p0", "4.7")
            Run(Sub()
                    Fresh()
                    Dim f As New TelvaRen.frmZALVOLOROnlineSplash()
                    f.Show()
                    Idle(100)
                    Assert.Equal("Software has been changed please click on Update button for new Software", TakeMessages())
                    Assert.False(CType(Member(f, "cmdLogin"), Button).Enabled)
                    CType(Member(f, "cmdUpdate"), Button).PerformClick()
                End Sub)
            Threading.Thread.Sleep(2000)
            Assert.True(KillStarted("CalreNix.exe"), "CalreNix started")
        Finally
            Db.Exec("Update M_VersionInfo Set VersionNo=@p0", "4.6")
        End Try
        ' The updater itself, as it runs once started: it fetches each listed file and starts TelvaRen again.
        Run(Sub()
                Dim r As New CalreNix.frmReadBinary()
                r.Show()
                Assert.Contains("Software has been Updated Successfully.", TakeMessages())
            End Sub)
        Assert.Equal("4.7", IO.File.ReadAllText(IO.Path.Combine(bin, "update-note.txt")))
        Threading.Thread.Sleep(2000)
        Assert.True(KillStarted("TelvaRen.exe"), "TelvaRen started again")
        IO.File.Delete(IO.Path.Combine(folder, "update-note.txt"))
        IO.File.Delete(IO.Path.Combine(bin, "update-note.txt"))
        ' A listed file that cannot be written (a folder holds its name): the error is offered for
        ' retry, and Cancel ends the update instead of asking again and again.
        IO.File.WriteAllText(IO.Path.Combine(folder, "blocked.txt"), "x")
        ' A folder named blocked.txt in bin keeps the file of that name from being written.
        IO.Directory.CreateDirectory(IO.Path.Combine(bin, "blocked.txt"))
        Try
            ' The updater runs from a Task so the test thread can bound it with Wait. If Cancel
            ' led to endless retries, Wait(20000) would return False.
            Dim updater = Threading.Tasks.Task.Run(Sub() Run(Sub()
                                                                 Answer = "Cancel"
                                                                 Dim r As New CalreNix.frmReadBinary()
                                                                 r.Show()
                                                                 r.Close()
                                                             End Sub))
            Assert.True(updater.Wait(20000), "the updater stops when Cancel is pressed")
            ' Messages are joined with " | ", so two parts means exactly two boxes were shown.
            Assert.Equal(2, TakeMessages().Split("|"c).Length)
        Finally
            ' Answer is cleared so later boxes get their first button again.
            Answer = Nothing
            IO.File.Delete(IO.Path.Combine(folder, "blocked.txt"))
            IO.Directory.Delete(IO.Path.Combine(bin, "blocked.txt"))
        End Try
    End Sub

    ' Ends the programs this test process started with this file name (under Mono their process name is mono's),
    ' found by their parent id, the fourth field of /proc/<id>/stat; others on the machine are left running.
    Private Shared Function KillStarted(ByVal exe As String) As Boolean
        Dim found = False
        Dim self = Process.GetCurrentProcess().Id
        For Each p In Process.GetProcesses()
            Dim cmd = "", parent = ""
            Try
                cmd = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")
                Dim stat = IO.File.ReadAllText("/proc/" & p.Id & "/stat")
                ' A stat line reads like "4321 (mono) S 1200 …". Since the command name can hold
                ' spaces or ')', the code cuts after the last ')' plus the space, leaving "S 1200
                ' …"; field 1 is the parent id, 1200.
                parent = stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1)
            Catch
            End Try
            ' Only direct children of this test process are killed.
            If cmd.Contains(exe) AndAlso parent = self.ToString() Then
                p.Kill()
                found = True
            End If
        Next
        ' The result is True when at least one matching process was killed.
        Return found
    End Function
End Class
