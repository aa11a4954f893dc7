Imports System
Imports System.Data.OleDb
Imports System.Net.Mail

Public Class frmrequestacall

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub
    Sub CenterInParent(ByRef frm As Object)
        ' Late-bound, so frm must have a Parent. Clamped at 0: a 500-wide form in an 800-wide
        ' parent gets Left 150, and in a 400-wide parent gets Left 0.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    Function Higher(ByRef x, ByRef y)
        Higher = IIf(x > y, x, y)
    End Function
    Private Sub btnhome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Dim smtp As New SmtpClient
        Dim addresss As New MailAddress("rewards@mailer.example")
        Dim unsub As New MailAddress("unsubscribe@mailer.example")
        Dim mail As New MailMessage(unsub, addresss)

        mail.IsBodyHtml = True
        mail.Subject = "MelneRen: Call Customer"

        mail.Body = "<html> <b>Memberid :</b>" & memberid & "<br>"
        mail.Body += " <b>Membername :</b>" & membername & "<br>"
        mail.Body += " <b>Member Contact Number :</b>" & membertelephone & "<br>"
        mail.Body += "<b>Shop ID :</b>" & shopno & "<br>"
        mail.Body += "<b>Shop name :</b>" & shopname & "<br>"
        ' The combo's Text is sent, so typed text or an empty box goes out as is.
        mail.Body += "<b>Reason for Calling</b>" & cmbreason.Text & "<br>"
        mail.Body += " </html>"

        Dim TheNetworkCredential As New System.Net.NetworkCredential("rewards@mailer.example", "SMTP_PASSWORD")
        smtp.Host = "smtp.googlemail.com"
        smtp.UseDefaultCredentials = False
        smtp.EnableSsl = True
        smtp.Port = 587
        smtp.Credentials = TheNetworkCredential

        ProgressBar1.Maximum = 100000
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 1
        ProgressBar1.Step = 1

        Try
            ' This replaces the 0 to 100000 range set above, so the values below are percentages
            ' in steps of 15.
            ProgressBar1.Maximum = 100
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True

            ' Seven one-second sleeps on the UI thread hold the screen for about seven seconds,
            ' and the bar reaches 100 before Send starts, so it does not track the send.
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 15
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 30
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 45
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 60
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 75
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 90
            Threading.Thread.Sleep(1000)
            ProgressBar1.Value = 100
            smtp.Send(mail)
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
