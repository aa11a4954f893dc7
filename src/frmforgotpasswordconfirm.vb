''' <summary>
''' On load, centres itself in its parent's client area. Button7 closes it, shows frmLogin, and on
''' hover shows a "Back" tooltip.
''' </summary>
Public Class frmforgotpasswordconfirm

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Sub CenterInParent(ByRef frm)

        ' Example: a 300-wide form in an 800-wide parent gets Left 250, while a form wider than
        ' its parent goes negative and is raised to 0.
        frm.Left = Higher(((frm.Parent.ClientSize.Width - frm.Width) / 2), 0)

        frm.Top = Higher(((frm.Parent.ClientSize.Height - frm.Height) / 2), 0)

    End Sub
    Function Higher(ByRef x, ByRef y)
        ' Parameters are untyped, so the comparison is late-bound, and IIf evaluates both
        ' arguments.
        Return IIf(x > y, x, y)
    End Function


    Private Sub frmforgotpasswordconfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
        frmLogin.Show()
    End Sub

    Private Sub Button7_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.MouseHover
        ToolTip1.SetToolTip(Button7, "Back")
    End Sub
End Class
