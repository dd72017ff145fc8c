Imports System.Reflection
Imports System.Threading

' Drives the program's own forms on one UI thread, as a user would, and answers its message boxes:
' each box's text is kept in Messages and its first button (or the button whose text is Answer) is pressed.
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public Answer As String
    Private Runner As Control
    Private UIThread As Thread
    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.IgnoreCase

    Private Sub Pump(ByVal ready As Object)
        Runner = New Control()
        Runner.CreateControl()
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, AddressOf CloseBoxes
        t.Start()
        CType(ready, ManualResetEvent).Set()
        Application.Run()
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                SyncLock Messages
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Flags).GetValue(f)))
                End SyncLock
                Dim buttons = CType(f.GetType().GetField("buttons", Flags).GetValue(f), Button())
                Dim b = buttons.FirstOrDefault(Function(x) x IsNot Nothing AndAlso Answer IsNot Nothing AndAlso x.Text.Replace("&", "") = Answer)
                If b Is Nothing Then b = buttons(0)
                b.PerformClick()
            End If
        Next
    End Sub

    ' Runs the action on the UI thread; its exceptions come back to the test.
    Public Sub Run(ByVal action As Action)
        If UIThread Is Nothing OrElse Not UIThread.IsAlive Then
            Dim ready As New ManualResetEvent(False)
            UIThread = New Thread(AddressOf Pump)
            UIThread.SetApartmentState(ApartmentState.STA)
            UIThread.IsBackground = True
            UIThread.Start(ready)
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        Runner.Invoke(New MethodInvoker(Sub()
                                            Try
                                                action()
                                            Catch ex As Exception
                                                err = ex
                                            End Try
                                        End Sub))
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ' Lets the UI thread handle what is queued (timers, focus, paint) for a while.
    Public Sub Idle(Optional ByVal ms As Integer = 300)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ' A key pressed in a control, as the keyboard delivers it: its KeyDown handlers run, then what the
    ' control itself does with it (a grid commits its edit and moves on).
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(c, {New KeyEventArgs(k)})
        Idle(50)
    End Sub

    ' Puts the text in grid cell (r, c), when given, and presses Enter there, as a user does.
    Public Sub EnterCell(ByVal g As FlexCell.Grid, ByVal r As Integer, ByVal c As Integer, ByVal text As String)
        g.Cell(r, c).SetFocus()
        If text IsNot Nothing Then g.Cell(r, c).Text = text
        Key(g, Keys.Enter)
    End Sub

    Public Function TakeMessages() As String
        SyncLock Messages
            Dim s = String.Join(" | ", Messages)
            Messages.Clear()
            Return s
        End SyncLock
    End Function

    ' A member of a form or module by name (controls are Friend in the program).
    Public Function Member(ByVal owner As Object, ByVal name As String) As Object
        Dim t As Type = If(TypeOf owner Is Type, CType(owner, Type), owner.GetType())
        Dim target As Object = If(TypeOf owner Is Type, Nothing, owner)
        While t IsNot Nothing
            Dim p = t.GetProperty(name, Flags Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(target, Nothing)
            Dim f = t.GetField(name, Flags Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        End While
        Throw New MissingMemberException(name)
    End Function

    Public Function Program(ByVal moduleName As String) As Type
        Return GetType(TelvaRen.frmMain).Assembly.GetType("TelvaRen." & moduleName, True, True)
    End Function

    Public Function Main() As Form
        Return CType(Member(Program("modObj"), "ObjMain"), Form)
    End Function

    ' Hides every window of the program and gives it a new main window, as a new start would.
    ' (Closing frmMain would end the test run: its Closing handler calls Application.Exit.)
    Public Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Hide()
        Next
        Program("modObj").GetField("ObjMain").SetValue(Nothing, New TelvaRen.frmMain())
        Program("modCon").GetField("GroupDs").SetValue(Nothing, New DataSet())
        Program("modCon").GetField("MemberDs").SetValue(Nothing, New DataSet())
        TakeMessages()
        Answer = Nothing
    End Sub

    ' Opens the login window, types the login and presses Login.
    Public Function Login(ByVal user As String, ByVal pass As String) As Form
        Dim f As New TelvaRen.frmZALVOLOROnlineSplash()
        f.Show()
        Idle(100)
        Member(f, "txtLoginName").Text = user
        Member(f, "txtPassword").Text = pass
        CType(Member(f, "cmdLogin"), Button).PerformClick()
        Idle(100)
        SyncLock Messages
            Messages.Remove("Stock Not Available") ' LoadMasters' note for a party that holds no stock yet
        End SyncLock
        Return f
    End Function

    ' Clicks a menu item of the main window (MenuItem or ToolStripMenuItem).
    Public Sub Menu(ByVal name As String)
        Dim m = Member(Main(), name)
        If TypeOf m Is ToolStripItem Then CType(m, ToolStripItem).PerformClick() Else CType(m, MenuItem).PerformClick()
        Idle(100)
    End Sub

    Public Function Child(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Clicks a button or radio button of the form.
    Public Sub Click(ByVal f As Form, ByVal name As String)
        Member(f, name).PerformClick()
        Idle(100)
    End Sub

    ' Chooses the item with this text in the form's combo box.
    Public Sub Pick(ByVal f As Form, ByVal combo As String, ByVal text As String)
        Dim c = CType(Member(f, combo), ComboBox)
        c.SelectedIndex = c.FindStringExact(text)
        Assert.True(c.SelectedIndex >= 0, text & " in " & combo)
    End Sub

    ' Sets the form's From and To pickers (To last: some forms reload on its change).
    Public Sub Period(ByVal f As Form, ByVal a As Date, ByVal b As Date, Optional ByVal from As String = "dtpFrom", Optional ByVal [to] As String = "dtpTo")
        CType(Member(f, from), DateTimePicker).Value = a
        CType(Member(f, [to]), DateTimePicker).Value = b
    End Sub

    ' The report the newest viewer shows, its first table, and a parameter's value by name or position.
    Public Function Shown() As Object
        Return Member(Member(Child(Of TelvaRen.frmViewer)(), "MyViwer"), "ReportSource")
    End Function

    Public Function Rows(ByVal rpt As Object) As DataTable
        Return CType(Member(rpt, "Tables"), List(Of DataTable))(0)
    End Function

    Public Function Param(ByVal rpt As Object, ByVal key As Object) As Object
        Dim fields = Member(Member(rpt, "DataDefinition"), "ParameterFields")
        If TypeOf key Is Integer Then Return Member(fields(CInt(key)), "Value")
        For Each f In CType(Member(fields, "Items"), IEnumerable)
            If CStr(Member(f, "Name")) = CStr(key) Then Return Member(f, "Value")
        Next
        Throw New MissingMemberException(CStr(key))
    End Function
End Module
