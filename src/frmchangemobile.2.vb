Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Net
Imports System.Net.Mail
Public Class frmchangemobile

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)

    End Sub
    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            ' Only an empty box is rejected here. Spaces and other text go on to the length check.
            If txtnewmobile.Text = "" Then
                lblerror.Visible = True
                lblerrorArabic.Visible = True
                lblerror.Text = "Enter mobile"
                lblerrorArabic.Text = "إدخل رقم الموبايل"
                txtnewmobile.Focus()
                Exit Sub
            End If
            Dim countryno As Integer = 0
            Dim contactno As String
            If txtnewmobile.Text.StartsWith("0") Then
                countryno = txtnewmobile.Text.Length
                contactno = txtnewmobile.Text.Remove(0, 1)
            Else
                contactno = txtnewmobile.Text
            End If
            ' The number checked and mailed is the country code plus the input without its first
            ' leading zero. For example, code "12" and input "0345" give "12345", length 5.
            Dim memberphone As String = txtcountryid.Text + contactno
            strsql = "select length from t_country " & _
                           "where country_id=@country_id"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@country_id", CStr(countryid))
            adapter.SelectCommand = command
            Dim table As DataTable = New DataTable
            adapter.Fill(table)
            ' If t_country has no row for countryid, Rows(0) throws and the outer Catch ends the
            ' click with no message shown.
            countryno = table.Rows(0).Item(0)
            GetConnection.Close()
            If Not memberphone.Length = countryno Then
                lblerror.Visible = True
                lblerrorArabic.Visible = True
                lblerror.Text = "Enter valid mobile number"
                lblerrorArabic.Text = "إدخل رقم الموبايل صحيح"
                txtnewmobile.Focus()
                Exit Sub
            End If

            Dim smtpClient As New SmtpClient()

            Dim senderAddress As New MailAddress("rewards@mail.example")
            Dim mailFrom As New MailAddress("unsubscribe@mail.example")

            Dim storeMessage As New MailMessage(mailFrom, senderAddress)
            storeMessage.IsBodyHtml = True
            storeMessage.Subject = "MelneRen: Change Mobile"
            storeMessage.Body = "<html> <b>Memberid :</b>" & memberid & "<br>"
            storeMessage.Body += "<b>MemberName :</b>" & membername & "<br>"
            storeMessage.Body += "<b>Member Contact Number :</b>" & membertelephone & "<br>"
            storeMessage.Body += "<b>Shop ID :</b>" & shopno & "<br>"
            storeMessage.Body += "<b>Shop Name :</b>" & shopname & "<br>"
            storeMessage.Body += "<b>New Mobile No :</b>" & memberphone & "<br>"
            storeMessage.Body += " </html>"
            Dim networkCredential As New NetworkCredential("rewards@mail.example", "YOUR_SMTP_PASSWORD")
            smtpClient.Host = "smtp.googlemail.com"
            smtpClient.UseDefaultCredentials = False
            smtpClient.EnableSsl = True
            smtpClient.Port = 587
            smtpClient.Credentials = networkCredential

            Try
                ProgressBar1.Maximum = 100
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                ' Seven one-second waits on the UI thread move the bar in steps of 15 before
                ' sending. The bar is timed and does not track the send.
                Thread.Sleep(1000)
                ProgressBar1.Value = 15
                Thread.Sleep(1000)
                ProgressBar1.Value = 30
                Thread.Sleep(1000)
                ProgressBar1.Value = 45
                Thread.Sleep(1000)
                ProgressBar1.Value = 60
                Thread.Sleep(1000)
                ProgressBar1.Value = 75
                Thread.Sleep(1000)
                ProgressBar1.Value = 90
                Thread.Sleep(1000)
                ProgressBar1.Value = 100
                ' The form closes and the next screen opens only after Send returns. If Send
                ' fails, the form stays open with the English error only.
                smtpClient.Send(storeMessage)
                ProgressBar1.Visible = False
                Me.Close()
                Show_Form(frmcustomerdeskmessage)
            Catch ex As Exception
                lblerror.Visible = True
                lblerror.Text = "Email not sent !!!"
            End Try
        Catch ex As Exception


        End Try
    End Sub
    Sub CenterInParent(ByRef frm As Object)
        frm.Left = Me.Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Me.Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    Function Higher(ByRef x, ByRef y)
        ' Keeps the offset from going negative, so a form wider than its parent sits at 0. For
        ' example, a parent 400 wide and a form 500 wide gives (400 - 500) / 2 = -50, which
        ' becomes 0.
        Return IIf(x > y, x, y)
    End Function
    Private Sub frmchangemobile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        ProgressBar1.Visible = False
        strsql = "select country_code from t_country " & _
                           "where country_id=@country_id"
        command = New SqlCommand(strsql, GetConnection)
        command.Parameters.AddWithValue("@country_id", CStr(countryid))
        adapter.SelectCommand = command
        Dim table As DataTable = New DataTable
        adapter.Fill(table)
        ' The read-only prefix box gets its value only here.
        txtcountryid.Text = table.Rows(0).Item(0)
        GetConnection.Close()
    End Sub

    Private Sub btnhome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub

End Class
