''' <summary>
''' Points redemption menu: each navigation button closes this form, then passes the homepage,
''' redemption request or online redemption form to Show_Form. Loading clears the error label and
''' centres the form in its parent, clamping negative offsets to zero.
''' </summary>
Public Class frmRedeempoins

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Call Show_Form(frmMemberHomepage)
    End Sub

    Private Sub btnEarnpoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEarnpoints.Click
        Me.Close()
        Call Show_Form(frmredemptionrequest)
    End Sub


    Private Sub frmRedeempoins_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblerror.Text = ""
        Call CenterInParent(Me)

    End Sub

    Private Sub btnonlineredem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnonlineredem.Click
        Me.Close()
        Call Show_Form(Frmonlineredemption)
    End Sub

    Public Sub CenterInParent(ByRef frm As Object)
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        ' IIf evaluates both arguments; on a tie y is returned, which equals x anyway.
        Return IIf(x > y, x, y)
    End Function

    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ' The tooltip is reassigned on every hover, replacing the same text.
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
End Class
