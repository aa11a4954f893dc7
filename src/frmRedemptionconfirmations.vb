' Centers this form in its parent's client area when it loads; its Home button closes it and opens
' the member homepage form, and hovering the button shows a "Home" tooltip.
Option Explicit On
Public Class frmRedemptionconfirmations

    Public Sub CenterInParent(ByRef frm As Object)
        ' A parent 800 wide and a form 300 wide give Left = 250; a form wider than its parent is
        ' clamped to 0, so it never starts off the left or top edge.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Close()
        Show_Form(My.Forms.frmMemberHomepage)
    End Sub

    Private Sub frmRedemptionconfirmations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
    End Sub


    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub

End Class
