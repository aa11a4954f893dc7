''' <summary>
''' The Arabic terms and conditions as a picture. The login and the member search open it in its own
''' window (Show, not Show_Form), so it has no parent to centre in: it starts centred on the screen.
''' </summary>
Public Class frmtermsandconditions
    ' Set by the callers ("Arabic" from the login, "Arab" from the search); both ask for the Arabic
    ' terms, which is the one picture there is.
    Public Arabflag As String

    Public Sub FillTermsArabic()
        PictureBox1.Image = My.Resources.Resources.NewT_C
    End Sub

    Private Sub btnback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.Click
        Me.Close()
    End Sub

    Private Sub btnback_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.MouseHover
        ToolTip1.SetToolTip(btnback, "Back")
    End Sub
End Class
