Public Class frmcontacthepdesk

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

    Private Sub frmcontacthepdesk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
    End Sub

    Private Sub btnback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.Click
        Me.Close()
        ' The login and the search both close themselves before showing this screen; the session's
        ' userid tells which one to return to.
        If If(userid, "") = "" Then
            Show_Form(frmLogin)
        Else
            Show_Form(frmmobilesearch)
        End If
    End Sub

    Private Sub btnback_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.MouseHover
        ToolTip1.SetToolTip(btnback, "Back")
    End Sub
End Class
