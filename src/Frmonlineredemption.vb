''' <summary>
''' Online redemption screen whose Home button closes it and hands the member homepage to Show_Form;
''' on load it centres itself in its parent.
''' </summary>
Public Class Frmonlineredemption

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Call Show_Form(frmMemberHomepage)
    End Sub

    Private Sub Frmonlineredemption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CenterInParent(Me)
    End Sub

    Public Sub CenterInParent(ByRef frm As Object)
        ' The form must have a parent; e.g. parent 800 wide and form 1000 wide gives (800-1000)/2
        ' = -100, which Higher clamps to 0.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function
End Class
