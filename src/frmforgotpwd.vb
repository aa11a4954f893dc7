Imports System.Net.Mail

Public Class frmforgotpwd

    ''' <summary>
    ''' frm must have a Parent. A negative offset is clamped to 0.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm)
        frm.Left = Higher(((frm.Parent.ClientSize.Width - (frm.Width)) / 2), 0)
        frm.Top = Higher(((frm.Parent.ClientSize.Height - (frm.Height)) / 2), 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    ''' <summary>
    ''' Show_Form sets MdiParent before Show, so Parent is already set when Load runs and the form
    ''' centres in the MDI parent's client area.
    ''' </summary>
    Private Sub frmforgotpwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        ' The label starts hidden and empty on each load; btnok_Click shows it only for a blank
        ' username or a failed send.
        validate.Visible = False
        validate.Text = ""
    End Sub

    ''' <summary>
    ''' Mails the username to support with the SMTP settings of the first Email_Configuration_Master
    ''' row, as frmrequestacall does. Any failure leaves the form open with "Email not sent.".
    ''' </summary>
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        validate.Text = ""
        If txtuser.Text = "" Then
            validate.Visible = True
            validate.Text = "Enter Username / " & vbNewLine & "ادخل اسم المستخدم"
            txtuser.Focus()
            Exit Sub
        End If
        Try
            Dim smtpserversettings As New SmtpClient
            Dim networkd As Net.NetworkCredential
            Dim datat As DataTable
            Dim mailadr As New Net.Mail.MailAddress("support@mailhost.example")
            Dim frommailad As MailAddress = New MailAddress("sender@mailhost.example")
            Dim message As New MailMessage(frommailad, mailadr)
            ' Every column is read, but only the first row's host, port, EnableSsl,
            ' UseDefaultCredentials and the two basicAuthenticationInfo columns are used below.
            strsql = "select * from Email_Configuration_Master"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            datat = New DataTable()
            adapter.Fill(datat)
            ' Closed as soon as the table is filled; GetConnection opens a closed connection, so
            ' the next screen that asks for it gets it open again.
            GetConnection.Close()

            message.IsBodyHtml = True
            message.Subject = "MelneRen: Forgot Password"
            ' The body is HTML; shopno and shopname come from the session values set at login, not
            ' from anything typed on this screen.
            message.Body = "<html> <b>Username :</b>" & txtuser.Text & "<br>"
            message.Body &= "<b>Shop ID :</b>" & shopno & "<br>"
            message.Body &= "<b>Shop name :</b>" & shopname & "<br>"
            message.Body &= " </html>"
            ' An empty configuration table makes Rows(0) throw, and a DBNull in either credential
            ' column makes CStr throw; both end in the Catch below.
            networkd = New System.Net.NetworkCredential(CStr(datat.Rows(0).Item("basicAuthenticationInfo_email")), CStr(datat.Rows(0).Item("basicAuthenticationInfo_pwd")))
            smtpserversettings.Host = datat.Rows(0).Item("host")
            smtpserversettings.UseDefaultCredentials = datat.Rows(0).Item("UseDefaultCredentials")
            smtpserversettings.EnableSsl = datat.Rows(0).Item("EnableSsl")
            smtpserversettings.Port = datat.Rows(0).Item("port")
            ' Set after UseDefaultCredentials, whose setter replaces Credentials.
            smtpserversettings.Credentials = networkd
            smtpserversettings.Send(message)
            ' The form closes only after Send returns without an exception, so
            ' frmforgotpasswordconfirm never appears for a send that failed.
            Me.Close()
            Show_Form(frmforgotpasswordconfirm)
        Catch ex As Exception
            ' ex.Message is not shown, so a bad configuration row and a network failure both give
            ' the same text.
            validate.Visible = True
            validate.Text = "Email not sent."
        End Try
    End Sub

    Private Sub btnback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.Click
        ' The login screen stays open behind this one.
        Me.Close()
    End Sub

    Private Sub btnback_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.MouseHover
        ToolTip1.SetToolTip(btnback, "Back")
    End Sub
End Class
