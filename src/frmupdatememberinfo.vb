' Edits one member's name, language and nationality. Load fills two lookup lists, each headed by a
' placeholder row, then selects the values stored for the member given by the shared memberid.
' Submit checks the input, copies the current row into a backup table, and then updates it. After
' a save it sets membername and opens the member homepage. The queries share the module-level
' strsql, command, adapter and GetConnection, and any error is shown in the validate label.
Imports System.Data.SqlClient
Public Class frmupdatememberinfo

    Private Sub frmupdatememberinfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            validate.Visible = False
            txtname.Focus()
            ' The union adds a row with ID 0 and the text "--- Select ---". Submit rejects that
            ' text, so the user must pick a real entry.
            strsql = "Select  0 as [ID],'--- Select ---' as [Language] union select [id],[Language] from t_language"
            command = New SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            Dim ds As New DataTable
            adapter.Fill(ds)
            cmblang.DataSource = ds
            If ds.Rows.Count > 0 Then
                ' The combo shows the Language column's text. Submit later saves cmblang.Text, so
                ' the stored value is the language name, not its ID.
                cmblang.DisplayMember = "Language"
            End If
            GetConnection.Close()
            strsql = "Select  0 as [ID],'--- Select ---' as [Nationality] union select [id],[Nationality] from t_nationality"
            command = New SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            Dim ds1 As New DataTable
            adapter.Fill(ds1)
            cmbnationality.Refresh()
            cmbnationality.DataSource = ds1
            If ds1.Rows.Count > 0 Then
                cmbnationality.DisplayMember = "nationality"
            End If
            GetConnection.Close()
            ' retrieving data from db
            CenterInParent(Me)
            strsql = "SELECT * FROM t_MemberMaster WHERE MM_ID=@id"

            command = New SqlCommand(strsql, GetConnection)
            ' The shared memberid decides which member row is read here and later backed up and
            ' updated.
            command.Parameters.AddWithValue("@id", memberid)
            adapter.SelectCommand = command
            Dim dt As New DataTable
            adapter.Fill(dt)
            ' If no row matches memberid, Rows(0) throws and the Catch shows the message in
            ' validate.
            If Not IsDBNull(dt.Rows(0).Item("mm_name")) Then
                txtname.Text = dt.Rows(0).Item("mm_name")
            End If

            ' Setting Text on a DropDownList selects the item with that text; an unmatched value
            ' leaves the selection unchanged, as a null value does.
            cmbnationality.Text = dt.Rows(0).Item("mm_nationality").ToString
            cmblang.Text = dt.Rows(0).Item("mm_language").ToString

        Catch ex As Exception
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Centres a control inside its parent's client area but never lets Left or Top go below 0. For
    ''' example, a parent 800 wide and a form 600 wide give Left = 100. A form 900 wide gives -50,
    ''' which becomes 0. The object is late-bound and must have a Parent.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm As Object)
        frm.Left = Higher(((frm.Parent.ClientSize.Width - frm.Width) / 2), 0)
        frm.Top = Higher(((frm.Parent.ClientSize.Height - frm.Height) / 2), 0)
    End Sub

    ''' <summary>
    ''' Returns the larger of the two values, or y when they are equal.
    ''' </summary>
    Public Function Higher(ByRef x, ByRef y)
        Higher = IIf(x > y, x, y)
    End Function

    Private Sub Submit_Click(sender As System.Object, e As System.EventArgs) Handles Submit.Click
        Try
            ' The checks run in order and only the first failure is shown. Exit Sub stops before
            ' any database write.
            If txtname.Text.Trim = "" Then
                validate.Visible = True
                validate.Text = "Enter member name / " & vbCrLf & " إدخل اسم العميل"
                Exit Sub
            End If
            If cmblang.Text = "--- Select ---" Then
                validate.Visible = True
                validate.Text = "Select language / " & vbCrLf & " حدد اللغة"
                Exit Sub
            End If
            If cmbnationality.Text = "--- Select ---" Then
                validate.Visible = True
                validate.Text = "Select nationality / " & vbCrLf & " حدد الجنسية"
                Exit Sub
            End If
            ' backup
            strsql = "insert into t_MemberMasterBackup select * from t_MemberMaster where mm_id=@id"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@id", memberid)
            command.ExecuteNonQuery()
            GetConnection.Close()
            strsql = "update t_MemberMaster set MM_Name=@name,MM_Language=@lang,MM_Nationality=@nat where mm_id=@id"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@name", txtname.Text)
            ' Both fields are saved as display text. This matches Load, which selects the stored
            ' values by setting Text.
            command.Parameters.AddWithValue("@lang", cmblang.Text)
            command.Parameters.AddWithValue("@nat", cmbnationality.Text)
            command.Parameters.AddWithValue("@id", memberid)
            command.ExecuteNonQuery()
            ' The homepage reads the shared membername, so the new name must be set before that
            ' form is shown.
            membername = txtname.Text
            Me.Close()
            Show_Form(frmMemberHomepage)
        Catch ex As Exception
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub

    Private Sub btnhome_Click(sender As System.Object, e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub

    Private Sub btnhome_MouseHover(sender As Object, e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")

    End Sub

    Private Sub btnhome_Click_1(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
