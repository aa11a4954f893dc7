''' <summary>
''' On submit, looks up the t_membermaster row whose mm_mobile equals membertelephone, copies its
''' name and id into module-level variables, then closes itself and opens frmMemberHomepage through
''' Show_Form. On load, it centres itself in its parent's client area.
''' </summary>
Public Class frmenrollsuccess

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        strsql = "select * from t_membermaster where mm_mobile = @mobile"
        command = New SqlClient.SqlCommand(strsql, MelneRen.GeneralModule.GetConnection)
        ' Appending an empty string turns a Nothing membertelephone into "" so the parameter
        ' always has a value.
        command.Parameters.AddWithValue("@mobile", membertelephone & "")
        adapter.SelectCommand = command

        Dim table As New DataTable
        adapter.Fill(table)
        GetConnection.Close()


        'GET MEMBER NAME
        'GET MEMBER ID
        membername = table.Rows(0)("mm_name")
        ' Requires at least one matching row; when several match, only the first row's name and id
        ' are used.
        memberid = table.Rows(0)("mm_id")


        Me.Close()
        Call MelneRen.GeneralModule.Show_Form(frmMemberHomepage)
    End Sub


    Private Sub frmenrollsuccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
    End Sub
    Sub CenterInParent(ByRef frm)

        frm.Left = Higher(((frm.Parent.ClientSize.Width - frm.Width) / 2), 0)

        frm.Top = Higher(((frm.Parent.ClientSize.Height - frm.Height) / 2), 0)

    End Sub
    Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
