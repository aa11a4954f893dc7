Imports System.Reflection
Imports MelneRen.My

''' <summary>
''' Drives login, heartbeat, quit and session end, and checks what each writes to t_User_New and
''' t_loginDetails.
''' </summary>
Public Class LoginTests
    ''' <summary>
    ''' Calls a non-public instance method by name, so handlers can run without a real click, timer
    ''' or system event; args become the handler's parameters.
    ''' </summary>
    Private Shared Sub Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    Private Shared Function User() As DataRow
        ' Rows(0) requires the sample user shop1 to exist; each call reads the row again, so
        ' values written after login are seen.
        Return Sql("select * from t_User_New where username='shop1'").Rows(0)
    End Function

    <Fact>
    Sub StartShowsTheLoginInsideTheMainWindow()
        Dim login = Start()
        Assert.Same(MyProject.Forms.MDIParent1, login.MdiParent)
        Assert.True(login.Visible)
        ' The main window is expected at a fixed screen point once Start has run.
        Assert.Equal(New Drawing.Point(650, 100), MyProject.Forms.MDIParent1.Location)
    End Sub

    <Fact>
    Sub LoggingInFillsTheSessionAndOpensTheSearch()
        Dim before = Sql("select count(*) from t_loginDetails").Rows(0)(0)
        Dim search = LogIn()
        Assert.Same(search, Shown(Of frmmobilesearch)())
        Assert.Equal(User()("Userid").ToString, userid)
        Assert.Equal(User()("Shop_id").ToString, shopno)
        Assert.False(String.IsNullOrEmpty(shopname))
        Assert.Equal("t_Itemmaster", itemtablename, ignoreCase:=True)
        Assert.False(IsDBNull(User()("Loginchecktime")))
        ' A successful login adds exactly one row to t_loginDetails.
        Assert.Equal(before + 1, Sql("select count(*) from t_loginDetails").Rows(0)(0))
    End Sub

    <Fact>
    Sub EmptyUsernameAndPasswordAreAskedFor()
        Dim login = Start()
        login.txtuser.Text = ""
        login.btnenter.PerformClick()
        Assert.StartsWith("Enter Username", login.validate.Text)
        login.txtuser.Text = "shop1"
        login.txtpwd.Text = ""
        login.btnenter.PerformClick()
        Assert.StartsWith("Enter Password", login.validate.Text)
    End Sub

    <Fact>
    Sub AWrongPasswordOrOneDifferingInCaseIsRefused()
        ' PASS123 differs from the accepted Pass123 only in case, so it must be refused like a
        ' plainly wrong password.
        For Each password In {"nothing", "pass123", "PASS123"}
            LogIn("shop1", password)
            Assert.StartsWith("Invalid Username or Password", MyProject.Forms.frmLogin.validate.Text)
            Assert.Null(Shown(Of frmmobilesearch)())
        Next
    End Sub

    <Fact>
    Sub AUserStillBeatingIsRefusedAndOneSilentSince75SecondsIsLetIn()
        Dim login = Start()
        ' A heartbeat 30 seconds old still counts as logged in elsewhere; at 90 seconds the same
        ' credentials are let in, past the 75-second limit in the test's name.
        Sql("update t_User_New set Loginchecktime=DateAdd(ss,-30,getdate()) where username='shop1'")
        login.txtuser.Text = "shop1"
        login.txtpwd.Text = "Pass123"
        login.btnenter.PerformClick()
        Assert.StartsWith("User already logged in", login.validate.Text)
        Sql("update t_User_New set Loginchecktime=DateAdd(ss,-90,getdate()) where username='shop1'")
        login.btnenter.PerformClick()
        Assert.NotNull(Shown(Of frmmobilesearch)())
    End Sub

    <Fact>
    Sub TheHeartbeatSetsLoginchecktime()
        LogIn()
        ' Setting the time a day back means the 10-second check below can pass only if the timer
        ' tick writes a fresh value from the server clock.
        Sql("update t_User_New set Loginchecktime=DateAdd(dd,-1,getdate()) where username='shop1'")
        Invoke(MyProject.Forms.MDIParent1, "Timer1_Tick", Nothing, EventArgs.Empty)
        Assert.True(Sql("select datediff(ss,Loginchecktime,getdate()) from t_User_New where username='shop1'").Rows(0)(0) < 10)
    End Sub

    <Fact>
    Sub QuitClearsTheUserAndEndsTheProgramEvenWhenTheUpdateFails()
        LogIn()
        ' A new tray component is created, and its first menu item is the quit command.
        Dim tray As New Valdalor_StartComponent()
        tray.ToolStripMenuItem1.PerformClick()
        Assert.True(IsDBNull(User()("Loginchecktime")))
        Assert.True(IsDBNull(User()("loginstatus")))
        Assert.False(tray.NotifyIcon1.Visible)
        Assert.Empty(Windows.Forms.Application.OpenForms)

        ' The second round points userid at a user with no row, so the clearing update matches
        ' nothing, and quitting must still close every form.
        Start()
        userid = "no such user"
        tray = New Valdalor_StartComponent()
        tray.ToolStripMenuItem1.PerformClick()
        Assert.Empty(Windows.Forms.Application.OpenForms)
    End Sub

    <Fact>
    Sub SessionEndClearsTheUser()
        LogIn()
        ' The handler receives a logoff reason, as Windows would send it, and must clear
        ' Loginchecktime.
        Invoke(MyProject.Forms.MDIParent1, "SessionEnding", Nothing, New Microsoft.Win32.SessionEndingEventArgs(Microsoft.Win32.SessionEndReasons.Logoff))
        Assert.True(IsDBNull(User()("Loginchecktime")))
    End Sub

    <Fact>
    Sub TheXButtonsHideTheWindowAndTheTrayShowsTheLoginAgain()
        ' btnclose on both the search screen and the login hides the main window instead of
        ' closing it; a double click on the tray icon shows the window again with the login.
        LogIn().btnclose.PerformClick()
        Assert.False(MyProject.Forms.MDIParent1.Visible)
        Start().btnclose.PerformClick()
        Assert.False(MyProject.Forms.MDIParent1.Visible)
        Invoke(New Valdalor_StartComponent(), "NotifyIcon1_DoubleClick", Nothing, EventArgs.Empty)
        Assert.True(MyProject.Forms.MDIParent1.Visible)
        Assert.NotNull(Shown(Of frmLogin)())
    End Sub
End Class
