''' <summary>
''' Home form: centers itself in its parent on load; Button1 closes it and opens frmmobilesearch.
''' </summary>
Public Class frmMainhomepage


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Call Show_Form(frmmobilesearch)
    End Sub

    Sub CenterInParent(ByRef frm As Object)
        ' Clamping at 0 keeps a form larger than its parent pinned to the top-left rather than
        ' offset negatively.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    Private Sub frmMainhomepage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CenterInParent(Me)
    End Sub

End Class
