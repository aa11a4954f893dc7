''' <summary>
''' A form that centres itself in its parent's client area when loaded, and whose home button closes
''' it and shows frmMemberHomepage.
''' </summary>
Public Class frmsalesreturnconfirmed

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Call Show_Form(frmMemberHomepage)
    End Sub

    Private Sub frmsalesreturnconfirmed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CenterInParent(Me)
    End Sub
    Sub CenterInParent(ByRef frm)
        ' The centring offset is clamped at 0, so a form wider than its parent stays at the left
        ' edge; for example, a parent width of 800 and a form width of 1000 give -100, which
        ' becomes 0.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)

    End Sub
    Function Higher(ByRef x, ByRef y)

        Higher = IIf(x > y, x, y)

    End Function

    Private Sub btnhome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(Me.btnhome, "Home")
    End Sub
End Class
