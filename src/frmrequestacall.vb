' Emails a call-back request to a support address and then moves the user to a confirmation form.
' The message is HTML built from the member and shop values held in shared variables, plus the
' reason chosen in the combo box. SMTP host, port, SSL, default-credential flag and login are read
' from the first row of the email configuration table. Any failure along the way shows the error
' label and leaves the form open.
Imports System.Net.Mail
Imports System.Threading.Thread


Public Class frmrequestacall
    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        ' The form closes first, then Show_Form is handed the member homepage form.
        Me.Close()
        Show_Form(frmMemberHomepage)

    End Sub

    ''' <summary>
    ''' Centres the form in its parent's client area, with Higher clamping each offset at 0. For a
    ''' parent 800 wide and a form 300 wide, Left becomes 250. A form 900 wide would give -50, so it
    ''' sits at 0 instead. The form must already have a Parent.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm)
        frm.Left = Higher(((frm.Parent.ClientSize.Width - (frm.Width)) / 2), 0)
        frm.Top = Higher(((frm.Parent.ClientSize.Height - (frm.Height)) / 2), 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        ' Returns the larger value; on a tie it returns y.
        Return IIf(x > y, x, y)
    End Function

    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            Dim smtpserversettings As New SmtpClient
            Dim networkd As Net.NetworkCredential
            Dim datat As DataTable
            Dim mailadr As New Net.Mail.MailAddress("support@mailhost.example")
            Dim frommailad As MailAddress = New MailAddress("sender@mailhost.example")
            Dim message As New MailMessage(frommailad, mailadr)
            ' Reads every configuration row through the shared command and adapter, but only row 0
            ' is used. An empty table throws at Rows(0) and ends in the Catch.
            strsql = "select * from Email_Configuration_Master"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            datat = New DataTable()
            adapter.Fill(datat)
            GetConnection.Close()

            message.IsBodyHtml = True
            message.Subject = "MelneRen: Call Customer"
            message.Body = "<html> <b>Memberid :</b>" & memberid & "<br>"
            message.Body &= " <b>Membername :</b>" & membername & "<br>"
            message.Body &= " <b>Member Contact Number :</b>" & membertelephone & "<br>"
            message.Body &= "<b>Shop ID :</b>" & shopno & "<br>"
            message.Body &= "<b>Shop name :</b>" & shopname & "<br>"
            message.Body &= "<b>Reason for Calling</b>" & cmbreason.Text & "<br>"
            message.Body &= " </html>"
            networkd = New System.Net.NetworkCredential(CStr(datat.Rows(0).Item("basicAuthenticationInfo_email")), CStr(datat.Rows(0).Item("basicAuthenticationInfo_pwd")))
            smtpserversettings.Host = datat.Rows(0).Item("host")
            ' Column values are converted implicitly to Boolean and Integer. A value that will not
            ' convert raises an error that the Catch handles.
            smtpserversettings.UseDefaultCredentials = datat.Rows(0).Item("UseDefaultCredentials")
            smtpserversettings.EnableSsl = datat.Rows(0).Item("EnableSsl")
            smtpserversettings.Port = datat.Rows(0).Item("port")
            smtpserversettings.Credentials = networkd

            ' After these resets the bar runs from 0 to 100 and starts at 0.
            ProgressBar1.Maximum = 100000
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 1
            ProgressBar1.Step = 1
            ProgressBar1.Maximum = 100
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            ' Seven one-second sleeps block the UI thread and step the bar by 15 up to 100. The
            ' bar is full before Send runs, so it does not track the send.
            Sleep(1000)
            ProgressBar1.Value = 15

            Sleep(1000)
            ProgressBar1.Value = 30

            Sleep(1000)
            ProgressBar1.Value = 45

            Sleep(1000)
            ProgressBar1.Value = 60

            Sleep(1000)
            ProgressBar1.Value = 75

            Sleep(1000)
            ProgressBar1.Value = 90

            Sleep(1000)
            ProgressBar1.Value = 100
            ' Send is synchronous, so the form only closes after the server accepts the message.
            smtpserversettings.Send(message)
            ProgressBar1.Visible = False
            Me.Close()
            Show_Form(frmcustomerdeskmessage)
        Catch ex As Exception
            lblerror.Visible = True
            lblerror.Text = "Email not sent."
        End Try
    End Sub

    Private Sub frmrequestacall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        ProgressBar1.Visible = False
    End Sub

    Private Sub lblerror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblerror.Click

    End Sub
End Class
