' Lets a member ask for a change to their registered mobile number, which is sent by email rather
' than written to the database. On load, the form puts the dialling code for the current countryid
' into txtcountryid. On submit, the code builds the full number from that code and the typed
' digits, checks its length against t_country, and reads SMTP settings from
' Email_Configuration_Master. It then mails the member and shop details and moves on to
' frmcustomerdeskmessage. Each query reuses the strsql, command and adapter variables and closes
' GetConnection once its table is filled.
Imports System.Data.SqlClient
Imports System.Net.Mail

Public Class frmchangemobile
    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub
    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            'necessary mobile validations
            If txtnewmobile.Text = "" Then
                lblerror.Visible = True
                lblerrorArabic.Visible = True
                lblerror.Text = "Enter mobile"
                lblerrorArabic.Text = "إدخل رقم الموبايل"
                txtnewmobile.Focus()
                Exit Sub
            Else
                Dim reducedmobile As String
                ' A leading trunk zero is dropped before the country code is added. For example,
                ' code 20 and input 0101234567 give 101234567, then 20101234567, which is 11
                ' characters.
                If (txtnewmobile.Text.StartsWith("0")) Then
                    reducedmobile = txtnewmobile.Text.Remove(0, 1)
                Else
                    reducedmobile = txtnewmobile.Text
                End If
                Dim newmobile As String
                newmobile = txtcountryid.Text & reducedmobile
                strsql = "select length from t_country where country_id=@country_id"
                command = New SqlCommand(strsql, GetConnection)
                command.Parameters.AddWithValue("@country_id", countryid)
                adapter.SelectCommand = command
                Dim dt_mobilelength As New DataTable
                adapter.Fill(dt_mobilelength)
                ' The check is on the whole string, country code included, against the length
                ' column. If no row matches countryid, Rows(0) throws and the outer Catch shows
                ' that message.
                Dim intmob As Integer = dt_mobilelength.Rows(0).Item(0)
                GetConnection.Close()
                If newmobile.Length <> intmob Then
                    lblerror.Visible = True
                    lblerrorArabic.Visible = True
                    lblerror.Text = "Enter valid mobile number"
                    lblerrorArabic.Text = "إدخل رقم الموبايل صحيح"
                    txtnewmobile.Focus()
                    Exit Sub
                End If
                'check change mobile
                strsql = "select * from Email_Configuration_Master"
                command = New SqlCommand(strsql, GetConnection)
                adapter.SelectCommand = command
                ' Only the first row of the configuration table is used, for credentials, host,
                ' default-credential flag, SSL and port.
                Dim dt_email As New DataTable
                adapter.Fill(dt_email)
                GetConnection.Close()
                Dim SmtpServer As New SmtpClient()
                Dim ToAddress As MailAddress = New MailAddress("rewards@company.example")
                Dim FromAddress As MailAddress = New MailAddress("noreply@company.example")

                Dim message As MailMessage = New MailMessage(FromAddress, ToAddress)

                message.IsBodyHtml = True
                message.Subject = "MelneRen: Change Mobile"
                ' The body is HTML with one bold-labelled line per field. The values are appended
                ' as they are, with no encoding.
                message.Body = "<html> <b>Memberid :</b>" & memberid & "<br>"
                message.Body = message.Body & "<b>MemberName :</b>" & membername & "<br>"
                message.Body = message.Body & "<b>Member Contact Number :</b>" & membertelephone & "<br>"
                message.Body = message.Body & "<b>Shop ID :</b>" & shopno & "<br>"
                message.Body = message.Body & "<b>Shop Name :</b>" & shopname & "<br>"
                message.Body = message.Body & "<b>New Mobile No :</b>" & newmobile & "<br>"
                message.Body = message.Body & " </html>"
                Dim credentials As System.Net.NetworkCredential = New System.Net.NetworkCredential(CStr(dt_email.Rows(0)("basicAuthenticationInfo_email")), CStr(dt_email.Rows(0)("basicAuthenticationInfo_pwd")))
                SmtpServer.Host = dt_email.Rows(0)("host")
                SmtpServer.UseDefaultCredentials = dt_email.Rows(0)("UseDefaultCredentials")
                SmtpServer.EnableSsl = dt_email.Rows(0)("EnableSsl")
                SmtpServer.Port = dt_email.Rows(0)("port")
                SmtpServer.Credentials = credentials
                Try
                    ' The bar moves in 15-point steps with a one-second pause before each,
                    ' reaching 100 after about seven seconds. Only then does Send run, all on the
                    ' calling thread.
                    ProgressBar1.Maximum = 100
                    ProgressBar1.Value = 0
                    ProgressBar1.Visible = True
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 15
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 30
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 45
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 60
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 75
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 90
                    System.Threading.Thread.Sleep(1000)
                    ProgressBar1.Value = 100
                    SmtpServer.Send(message)
                    ProgressBar1.Visible = False
                    ' This form closes and the confirmation form opens only after Send returns, so
                    ' a failed send leaves the user here.
                    Me.Close()
                    Show_Form(frmcustomerdeskmessage)

                Catch ex As Exception
                    ' Only the English label is set here, so any Arabic text from an earlier
                    ' validation stays as it was.
                    lblerror.Visible = True
                    lblerror.Text = "Email not sent !!!"
                End Try

            End If
        Catch ex As Exception
            ' Catches errors outside the send block, such as database failures, and shows the raw
            ' exception message.
            lblerror.Visible = True
            lblerror.Text = ex.Message
        End Try
    End Sub

    Public Sub CenterInParent(ByRef frm As Object)
        ' Centres the form in its parent's client area, clamped at 0 so it never starts left of or
        ' above the parent. For example, with width 800 and form 600 the offset is 100; with form
        ' 900 it is -50, which becomes 0.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    ' display higher value from the 2 parameters
    Public Function Higher(ByRef x As Object, ByRef y As Object) As Object
        ' IIf evaluates both arguments and compares them late-bound as Object, returning the
        ' larger one, or y when they are equal.
        Return IIf(x > y, x, y)
    End Function

    Private Sub frmchangemobile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        ProgressBar1.Visible = False
        Dim dt_code As DataTable
        strsql = "select country_code from t_country where country_id=@country_id"
        command = New SqlCommand(strsql, GetConnection)
        command.Parameters.AddWithValue("@country_id", countryid)
        adapter.SelectCommand = command
        dt_code = New DataTable
        adapter.Fill(dt_code)
        ' The Submit handler reads this text box as the prefix for the new number, so it must be
        ' filled here first.
        txtcountryid.Text = dt_code.Rows(0).Item(0)
        GetConnection.Close()
    End Sub

    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
End Class
