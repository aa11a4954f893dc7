Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports MelneRen.My

' Forgot password, helpdesk, Arabic terms, customer service. The mails are read from
' the SMTP stand-in's output, a file named by SMTP_LOG (python3 -u -m aiosmtpd -n ... > file).
Public Class HelpScreensTests

    <Fact>
    Sub ForgotPasswordMailsTheUsernameThenBackShowsTheLogin()
        Dim login = Start()
        login.btnForgotpwd.PerformClick()
        Dim forgot = Shown(Of frmforgotpwd)()
        ' Ticks make the username differ on every run, so an earlier mail left in the log cannot
        ' satisfy the Contains checks, and MailsSince can stop waiting as soon as this name
        ' appears.
        Dim user = "forgetful" & DateTime.Now.Ticks
        ' The log length is taken before OK is clicked, so MailsSince reads only what was written
        ' after that offset.
        Dim from = LogLength()
        forgot.txtuser.Text = user
        forgot.btnok.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim confirm = Shown(Of frmforgotpasswordconfirm)()
        Assert.NotNull(confirm)
        Dim mails = MailsSince(from, user)
        Assert.Contains("To: support@mailhost.example", mails)
        Assert.Contains("<b>Username :</b>" & user, mails)
        ' Button7 leaves the confirmation screen, and the login that comes back is the same
        ' instance the test started with, not a new one.
        confirm.Button7.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.Null(Shown(Of frmforgotpasswordconfirm)())
        Assert.Same(login, Shown(Of frmLogin)())
    End Sub

    <Fact>
    Sub ForgotPasswordAsksForTheUsernameAndBackLeavesTheLogin()
        Dim login = Start()
        login.btnForgotpwd.PerformClick()
        Dim forgot = Shown(Of frmforgotpwd)()
        forgot.txtuser.Text = ""
        forgot.btnok.PerformClick()
        ' An empty username is refused before any mail is sent; the English and Arabic parts of
        ' the message are separated by a line break, and the whole text must match exactly.
        Assert.Equal("Enter Username / " & vbNewLine & "ادخل اسم المستخدم", forgot.validate.Text)
        Assert.Null(Shown(Of frmforgotpasswordconfirm)())
        forgot.btnback.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.Null(Shown(Of frmforgotpwd)())
        Assert.Same(login, Shown(Of frmLogin)())
    End Sub

    <Fact>
    Sub ForgotPasswordWithNoMailServerSaysEmailNotSent()
        Start().btnForgotpwd.PerformClick()
        Dim forgot = Shown(Of frmforgotpwd)()
        forgot.txtuser.Text = "shop1"
        ' The port is changed only while OK is clicked, so the form's send fails and the form
        ' stays open showing its error.
        WithMailServerDown(Sub() forgot.btnok.PerformClick())
        Assert.Equal("Email not sent.", forgot.validate.Text)
        Assert.Same(forgot, Shown(Of frmforgotpwd)())
    End Sub

    <Fact>
    Sub HelpdeskBackReturnsToTheLoginThenOnceLoggedInToTheSearch()
        Start().btnhelpdesk.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim helpdesk = Shown(Of frmcontacthepdesk)()
        Assert.Equal("support@mailhost.example", helpdesk.lbladdress.Text)
        ' Opening the helpdesk from the login hides the login, and Back brings it back.
        Assert.Null(Shown(Of frmLogin)())
        helpdesk.btnback.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmLogin)())
        Assert.Null(Shown(Of frmcontacthepdesk)())

        ' After logging in, the same Back leads to the search screen instead of the login, so
        ' where the helpdesk returns depends on whether a user is logged in.
        LogIn().btnhelpdesk.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        helpdesk = Shown(Of frmcontacthepdesk)()
        Assert.Null(Shown(Of frmmobilesearch)())
        helpdesk.btnback.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmmobilesearch)())
        Assert.Null(Shown(Of frmLogin)())
    End Sub

    <Fact>
    Sub ArabicTermsLinkShowsTheTermsPictureInItsOwnWindow()
        Dim login = Start()
        ' LinkLabel2 is hidden in the designer: its handler is run as a click would run it.
        GetType(frmLogin).GetMethod("LinkLabel2_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(login, New Object() {login.LinkLabel2, New LinkLabelLinkClickedEventArgs(Nothing)})
        System.Windows.Forms.Application.DoEvents()
        Dim terms = MyProject.Forms.frmtermsandconditions
        Assert.True(terms.Visible)
        ' With no MdiParent, the terms open as a separate window outside the main window, unlike
        ' the login, which LoginTests shows inside MDIParent1.
        Assert.Null(terms.MdiParent)
        Assert.NotNull(terms.PictureBox1.Image)
        terms.btnback.PerformClick()
        ' Back only hides the form, which is why it is reached through the default instance and
        ' checked through Visible.
        Assert.False(terms.Visible)
    End Sub

    <Fact>
    Sub RequestACallMailsTheReasonThenHomeShowsTheHomepage()
        Dim call1 = OpenCustomerService()
        call1.btnrequestcall.PerformClick()
        Dim request = Shown(Of frmrequestacall)()
        ' Index 2 picks the third reason. Its text is read back instead of written into the test,
        ' and MailsSince then waits for that text.
        request.cmbreason.SelectedIndex = 2
        Dim reason = request.cmbreason.Text
        Dim from = LogLength()
        request.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim message = Shown(Of frmcustomerdeskmessage)()
        Assert.NotNull(message)
        Assert.Contains("<b>Reason for Calling</b>" & reason, MailsSince(from, reason))
        message.btnhome.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmMemberHomepage)())
    End Sub

    <Fact>
    Sub ChangeMobileChecksTheLengthThenMailsTheNewNumber()
        OpenCustomerService().btnchangemobile.PerformClick()
        Dim change = Shown(Of frmchangemobile)()
        ' Five digits fail the length check, so no message screen opens; the ten-digit local
        ' number then passes.
        change.txtnewmobile.Text = "05098"
        change.Submit.PerformClick()
        Assert.Equal("Enter valid mobile number", change.lblerror.Text)
        Assert.Null(Shown(Of frmcustomerdeskmessage)())
        change.txtnewmobile.Text = "0509876543"
        Dim from = LogLength()
        change.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmcustomerdeskmessage)())
        ' The leading 0 of 0509876543 becomes the country code in the mail, giving 971509876543,
        ' which is also the text waited for.
        Assert.Contains("<b>New Mobile No :</b>971509876543", MailsSince(from, "971509876543"))
    End Sub

    <Fact>
    Sub RequestACallWithNoMailServerSaysEmailNotSent()
        OpenCustomerService().btnrequestcall.PerformClick()
        Dim request = Shown(Of frmrequestacall)()
        request.cmbreason.SelectedIndex = 0
        ' Index 0 is enough to pass validation here; with the port closed the send fails, the
        ' error label says so, and the message screen never opens.
        WithMailServerDown(Sub() request.Submit.PerformClick())
        Assert.Equal("Email not sent.", request.lblerror.Text)
        Assert.Null(Shown(Of frmcustomerdeskmessage)())
    End Sub

    ''' Logs in, finds the first sample member by card and opens Customer Service from the homepage.
    Private Shared Function OpenCustomerService() As frmcustomerservice
        ' The card is the first sample member, so this helper depends on the seeded data.
        Dim search = LogIn()
        search.txtsearch.Text = "4971000001"
        search.btnsearch.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim home = Shown(Of frmMemberHomepage)()
        Assert.NotNull(home)
        home.btncustservice.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim service = Shown(Of frmcustomerservice)()
        Assert.NotNull(service)
        Return service
    End Function

    ''' Runs action with Email_Configuration_Master pointing at a port nobody listens on.
    Private Shared Sub WithMailServerDown(ByVal action As Action)
        ' The current port is kept so the Finally block can restore it even when the action
        ' throws; otherwise every later mail test would also fail.
        Dim port = Sql("select port from Email_Configuration_Master").Rows(0)(0)
        ' Port 0 lets the OS pick a free port. Stopping the listener at once leaves that port with
        ' no one listening, so connections to it are refused.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim closedPort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The update has no where clause, so every row of the table takes the closed port.
        Sql("update Email_Configuration_Master set port=@p0", closedPort)
        Try
            action()
            ' DoEvents runs inside Try, so pending window messages are handled while the closed
            ' port is still set.
            System.Windows.Forms.Application.DoEvents()
        Finally
            Sql("update Email_Configuration_Master set port=@p0", port)
        End Try
    End Sub

    Private Shared Function SmtpLog() As String
        Dim path = Environment.GetEnvironmentVariable("SMTP_LOG")
        ' Fails the test at once when SMTP_LOG is unset, instead of trying to read an empty path.
        Assert.False(String.IsNullOrEmpty(path), "SMTP_LOG must name the SMTP stand-in's output file")
        Return path
    End Function

    Private Shared Function LogLength() As Long
        Dim path = SmtpLog()
        ' A log file that does not exist yet counts as length 0, so the first mail is read from
        ' the start of the file.
        Return If(File.Exists(path), New FileInfo(path).Length, 0L)
    End Function

    ''' The mails logged after offset from, base64 bodies decoded; waits up to 5 s for text.
    Private Shared Function MailsSince(ByVal from As Long, ByVal text As String) As String
        Dim mails = ""
        ' Up to 50 reads 100 ms apart, about five seconds, because the mail may reach the log
        ' after the click returns.
        For i = 1 To 50
            ' FileShare.ReadWrite allows reading while the writing process still holds the file
            ' open; each try reopens the file to see its newest content.
            Using stream As New FileStream(SmtpLog(), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                stream.Seek(from, SeekOrigin.Begin)
                mails = Decode(New StreamReader(stream, Encoding.UTF8).ReadToEnd())
            End Using
            ' If the text never appears, the last read is still returned, and the caller's
            ' Contains assertion reports the failure.
            If mails.Contains(text) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return mails
    End Function

    Private Shared Function Decode(ByVal log As String) As String
        Dim result As New StringBuilder
        ' Carriage returns are removed first, so headers and body are split by two line feeds; a
        ' part with no blank line, such as text before the first marker, is skipped.
        For Each part In log.Replace(vbCr, "").Split(New String() {"---------- MESSAGE FOLLOWS ----------"}, StringSplitOptions.None)
            Dim split = part.IndexOf(vbLf & vbLf)
            If split < 0 Then Continue For
            Dim headers = part.Substring(0, split)
            ' The body runs from after the blank line up to the end marker, and anything after the
            ' marker is dropped.
            Dim body = part.Substring(split + 2).Split(New String() {"------------ END MESSAGE"}, StringSplitOptions.None)(0)
            ' Only bodies whose headers declare base64 (matched without regard to case) are
            ' decoded; line feeds are removed first because the encoded text is wrapped over
            ' several lines.
            If headers.IndexOf("Content-Transfer-Encoding: base64", StringComparison.OrdinalIgnoreCase) >= 0 Then
                body = Encoding.UTF8.GetString(Convert.FromBase64String(body.Replace(vbLf, "").Trim()))
            End If
            ' Headers are kept alongside the decoded body, so tests can check lines such as To: as
            ' well as body text.
            result.Append(headers).Append(vbLf).Append(body).Append(vbLf)
        Next
        Return result.ToString()
    End Function
End Class
