Imports MelneRen.My

Public Class LoginTests
    <Fact>
    Sub StartShowsTheLoginInsideTheMainWindow()
        Dim login = Start()
        Assert.Same(MyProject.Forms.MDIParent1, login.MdiParent)
        Assert.True(login.Visible)
    End Sub

    <Fact>
    Sub EmptyUsernameAndPasswordAreAskedFor()
        Dim login = Start()
        login.txtuser.Text = ""
        login.btnenter.PerformClick()
        Assert.StartsWith("Enter Username", login.validate.Text)
        login.txtuser.Text = "shop1"
        login.txtpwd.Text = ""
        login.btnenter.PerformClick()
        Assert.StartsWith("Enter Password", login.validate.Text)
    End Sub
End Class
