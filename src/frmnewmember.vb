' Enrolls a new member from a form. Loading looks up the current country's dialing code, which
' prefixes both the mobile number and the card number, and fills the language and nationality
' lists, each with a "--- Select ---" first choice. Submit checks the inputs and shows a
' confirmation panel. Yes then builds the next card number and inserts the member, and No just
' hides the panel. Queries go through the shared strsql, command, adapter and GetConnection, and
' the connection is closed after each one.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Public Class frmnewmember
    ''' <summary>
    ''' Built in submitfunction from the card prefix plus a six-digit running number.
    ''' </summary>
    Dim cardno As String
    Dim mobile As String
    ''' <summary>
    ''' Country code plus the mobile number without its leading zero. Submit_Click sets it and
    ''' submitfunction saves it, so Yes only acts on a number that passed validation.
    ''' </summary>
    Dim mobilenew As String
    Private Sub frmnewmember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CenterInParent(Me)
            validate.Visible = False
            Panel1.Visible = False
            txtname.Focus()
            strsql = "select country_code from t_country where country_id=@countryid"
            command = New SqlCommand(strsql, GetConnection)
            ' A null countryid becomes an empty string. An unknown id returns no row, so Rows(0)
            ' throws and the catch puts the message in validate.
            command.Parameters.AddWithValue("@countryid", If(countryid, ""))
            adapter.SelectCommand = command
            Dim dtable As New DataTable
            adapter.Fill(dtable)
            txtcountryid.Text = dtable.Rows(0).Item(0)
            ' Cards start with "4" and the country code, so code "44" gives the prefix "444".
            txtcardfirstpart.Text = "4" & dtable.Rows(0).Item(0).ToString
            GetConnection.Close()
            ' The union adds a placeholder row with ID 0. Submit_Click rejects a list still
            ' showing "--- Select ---", so this text must match that check exactly.
            strsql = "Select  0 as [ID],'--- Select ---' as [Language] union select [id],[Language] from t_language"
            command = New SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            Dim lang As New DataTable
            adapter.Fill(lang)
            cmblang.DataSource = lang
            If (lang.Rows.Count > 0) Then

                cmblang.DisplayMember = "Language"
                cmblang.ValueMember = "ID"

            End If
            GetConnection.Close()
            strsql = "Select  0 as [ID],'--- Select ---' as [Nationality] union select [id],[Nationality] from t_nationality"
            command = New SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            Dim nation As New DataTable
            adapter.Fill(nation)
            cmbnationality.Refresh()
            cmbnationality.DataSource = nation
            If (nation.Rows.Count > 0) Then
                cmbnationality.DisplayMember = "nationality"
                cmbnationality.ValueMember = "id"
            End If
            GetConnection.Close()

        Catch ex As Exception
            validate.Text = ex.Message
        End Try

    End Sub
    Public Sub CenterInParent(ByRef frm)
        ' Higher clamps a negative offset to zero. For example, a 1000-wide form in an 800-wide
        ' parent gives (800-1000)/2 = -100, which becomes 0, so the form's left edge stays
        ' visible.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    Function Higher(ByRef x, ByRef y)
        ' Returns the larger of the two values, or y when they are equal.
        Return IIf(x > y, x, y)
    End Function

    Private Sub btnback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.Click
        ' Closes this form, then opens the mobile search form.
        Me.Close()
        Show_Form(frmmobilesearch)
    End Sub

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            validate.Visible = False
            validate.Text = ""
            If (txtname.Text = "") Then
                validate.Visible = True
                validate.Text = "Enter member name / " & vbCrLf & " إدخل اسم العميل"
                txtname.Focus()
                Exit Sub
            End If

            ' Only ASCII letters and spaces pass, so digits, punctuation and accented or Arabic
            ' letters are rejected.
            Dim regex As New Regex("^[A-Za-z ]+$")
            If Not regex.IsMatch(txtname.Text) Then
                validate.Visible = True
                validate.Text = "Invalid Name / " & vbCrLf & "اسم غير صحيح"
                txtname.Focus()
                Exit Sub
            End If

            If (txtmobile.Text = "") Then
                validate.Visible = True
                validate.Text = "Enter mobile / " & vbCrLf & "إدخل رقم الموبايل"
                txtmobile.Focus()
                Exit Sub
            End If
            If Not IsNumeric(txtmobile.Text) Then
                validate.Visible = True
                validate.Text = "Invalid mobile number / " & vbCrLf & "رقم الموبايل غير صالح"
                txtmobile.Focus()
                Exit Sub
            End If
            ' Only one leading zero is dropped before the country code is added. With code "44",
            ' "07700900123" becomes "7700900123" and then "447700900123".
            If txtmobile.Text.StartsWith("0") Then
                mobile = txtmobile.Text.Remove(0, 1)
            Else
                mobile = txtmobile.Text
            End If
            mobilenew = txtcountryid.Text & mobile
            ' The duplicate check uses the same country-prefixed form that submitfunction stores,
            ' so matches are exact.
            strsql = "select mm_mobile from t_MemberMaster where mm_mobile =@mobile"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@mobile", mobilenew)
            adapter.SelectCommand = command
            Dim mobtbl As New DataTable
            adapter.Fill(mobtbl)
            GetConnection.Close()
            If (mobtbl.Rows.Count >= 1) Then
                validate.Visible = True
                validate.Text = "Mobile number already existing / " & vbCrLf & "رقم الموبايل مستخدم "
                txtmobile.Focus()
                Exit Sub
            End If
            ' The length column holds the full length a number must have, country code included.
            strsql = "select length from t_country where country_id=@countryid"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@countryid", If(countryid, ""))
            adapter.SelectCommand = command
            Dim dt As New DataTable
            adapter.Fill(dt)
            Dim count As Integer = dt.Rows(0).Item(0)
            GetConnection.Close()
            ' The length is compared after the prefix is added, so "447700900123" passes only when
            ' length is 12.
            If mobilenew.Length <> count Then
                validate.Visible = True
                validate.Text = "Enter valid mobile number / " & vbCrLf & "إدخل رقم الموبايل صحيح"
                txtmobile.Focus()
                Exit Sub
            End If
            ' The lists are checked by their shown text, not by the ID 0.
            If cmblang.Text = "--- Select ---" Then
                validate.Visible = True
                validate.Text = "Select language / " & vbCrLf & " حدد اللغة"
                cmblang.Focus()
                Exit Sub
            End If
            If cmbnationality.Text = "--- Select ---" Then
                validate.Visible = True
                validate.Text = "Select nationality / " & vbCrLf & " حدد الجنسية"
                cmbnationality.Focus()
                Exit Sub
            End If
            ' The shared membertelephone is set here, before the user confirms, so it keeps this
            ' value even if No is pressed.
            membertelephone = mobilenew
            ' The panel holds the Yes and No buttons. Nothing is written to the database until Yes
            ' is pressed.
            Panel1.Visible = True
        Catch ex As Exception
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub
    Private Sub submitfunction()
        Try
            cardno = txtcardfirstpart.Text
            ' MAX compares the six-character suffixes as strings; the next number keeps six digits,
            ' so "000123" gives "000124".
            strsql = "select MAX(right(mm_cardno,6)) as maxno from t_membermaster "
            command = New SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            Dim dt1 As New DataTable
            adapter.Fill(dt1)
            GetConnection.Close()
            ' With no members in the table, MAX returns NULL and the first card ends in "000001".
            cardno = cardno + (Val(dt1.Rows(0).Item(0).ToString) + 1).ToString("000000")
            strsql = "insert into t_MemberMaster(mm_name,mm_mobile,mm_nationality,mm_language,mm_enrolldate,mm_Cardno,mm_shopno,MM_EntrolledBy) values (@name,@mobile,@nationality,@language,getdate(),@cardno,@shopno,@userid)"
            command = New SqlCommand(strsql, GetConnection)
            ' The name is saved in proper case, so "john smith" is stored as "John Smith".
            command.Parameters.AddWithValue("@name", StrConv(txtname.Text, VbStrConv.ProperCase))
            command.Parameters.AddWithValue("@mobile", mobilenew)
            ' The displayed text is saved rather than the ID.
            command.Parameters.AddWithValue("@nationality", cmbnationality.Text)
            command.Parameters.AddWithValue("@language", cmblang.Text)
            command.Parameters.AddWithValue("@cardno", cardno)
            ' A null shopno or userid is saved as an empty string.
            command.Parameters.AddWithValue("@shopno", If(shopno, ""))
            command.Parameters.AddWithValue("@userid", If(userid, ""))
            command.ExecuteNonQuery()
            command.Dispose()
            GetConnection.Close()
            ' The new member starts with these values in the shared nooftraining and tierstatus
            ' before the success form opens.
            nooftraining = "0"
            tierstatus = "1"
            Me.Close()
            Show_Form(frmenrollsuccess)
        Catch ex As Exception
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub

    Private Sub txtmobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmobile.TextChanged

    End Sub

    Private Sub txtcardnumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcardnumber.TextChanged

    End Sub

    Private Sub btnback_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnback.MouseHover
        ' The tooltip is set when the pointer hovers over the button, not when the form loads.
        ToolTip1.SetToolTip(btnback, "Back")
    End Sub

    Private Sub cmbnationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbnationality.SelectedIndexChanged

    End Sub

    Private Sub btnyes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnyes.Click
        ' This only runs from the confirmation panel, which Submit_Click shows after every check
        ' has passed.
        submitfunction()
    End Sub

    Private Sub btnno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnno.Click
        ' Hiding the panel sends the user back to edit the fields. Pressing Submit again runs
        ' every check again.
        Panel1.Visible = False
    End Sub

    Private Sub validate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles validate.Click

    End Sub
End Class
