''' <summary>
''' Shows a message centred in its MDI parent; Home closes this form first and then shows
''' frmMemberHomepage through Show_Form.
''' </summary>
Public Class frmcustomerdeskmessage

    ''' <summary>
    ''' frm must have a Parent. A negative offset is clamped to 0.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm)
        ' With a parent 800 wide and a form 600 wide, Left is (800 - 600) / 2 = 100; a form 900
        ' wide gives -50, which Higher turns into 0.
        frm.Left = Higher(((frm.Parent.ClientSize.Width - (frm.Width)) / 2), 0)
        frm.Top = Higher(((frm.Parent.ClientSize.Height - (frm.Height)) / 2), 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    Private Sub frmcustomerdeskmessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
    End Sub

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub

    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
End Class
