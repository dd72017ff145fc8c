' Start: the login form, the main window per role, Login Account, Exit.
Public Class StartTests
    <Fact>
    Public Sub EachRoleLogsInAndSeesItsMenus()
        ' GroupId, login, and whether Billing and Order Receive are on that role's menu.
        For Each r In {({1, "depot1", True, True}), ({2, "puc1", False, False}), ({3, "epc1", False, False}),
                       ({4, "av1", True, True}), ({7, "cps1", False, False}), ({8, "ss1", True, False})}
            Run(Sub()
                    Fresh()
                    Dim splash = Login(CStr(r(1)), "pass1")
                    Assert.Equal("", TakeMessages().Replace("Stock Not Available", ""))
                    Assert.True(Main().Visible, "main window for " & CStr(r(1)))
                    Assert.False(splash.Visible)
                    Assert.Equal(CInt(r(0)), CInt(Member(Program("modCon"), "LId")))
                    Assert.Equal(CBool(r(2)), CType(Member(Main(), "mnuBilling"), MenuItem).Visible)
                    Assert.Equal(CBool(r(3)), CType(Member(Main(), "mnuOrderRecv"), MenuItem).Visible)
                    Assert.Equal("Version: 4.6", CType(Member(Main(), "mnuVersion"), MenuItem).Text)
                End Sub)
        Next
        Assert.True(CInt(Db.Scalar("Select Count(*) from M_VersionUpdateMaster where FCode=@p0", "ss1")) > 0)
    End Sub

    <Fact>
    Public Sub LoginRefusesWrongInput()
        Run(Sub()
                Fresh()
                Login("depot1", "wrong")
                Assert.Equal("Invalid Password.", TakeMessages())
                Login("nobody", "pass1")
                Assert.Equal("Invalid User Name.", TakeMessages())
                Login("", "pass1")
                Assert.Equal("Please Enter User Name.", TakeMessages())
                Login("depot1", "")
                Assert.Equal("Please Enter Password.", TakeMessages())
                Assert.False(Main().Visible)
            End Sub)
    End Sub
End Class
