Imports System.Data.SqlClient
Imports MelneRen.My

' The tests drive the program's own screens, through the default instances that the program
' itself uses, against the SQL Server stand-in (stubs/SqlServer) and the SMTP stand-in.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Screens
    ''' Closes every screen, clears the session and shows the main window with its login screen.
    Function Start() As frmLogin
        For Each f As Form In MyProject.Forms.MDIParent1.MdiChildren
            f.Close()
        Next
        userid = Nothing : shopno = Nothing : memberid = Nothing : membername = Nothing
        tierstatus = Nothing : TransNo = Nothing : displaylang = Nothing
        MyProject.Forms.MDIParent1.Show()
        Dim login = MyProject.Forms.frmLogin
        If login.MdiParent Is Nothing Then Show_Form(login)
        Windows.Forms.Application.DoEvents()
        Return login
    End Function

    ''' Logs in through the login screen; returns the member search it opens.
    Function LogIn(Optional ByVal user As String = "shop1", Optional ByVal password As String = "Pass123") As frmmobilesearch
        Sql("update t_User_New set loginstatus=null, Loginchecktime=null where username=@p0", user)
        Dim screen = Start()
        screen.txtuser.Text = user
        screen.txtpwd.Text = password
        screen.btnenter.PerformClick()
        Windows.Forms.Application.DoEvents()
        Return MyProject.Forms.frmmobilesearch
    End Function

    ''' The screen of that type now shown in the main window, or Nothing.
    Function Shown(Of T As Form)() As T
        For Each f As Form In MyProject.Forms.MDIParent1.MdiChildren
            If TypeOf f Is T AndAlso f.Visible Then Return f
        Next
        Return Nothing
    End Function

    ''' Runs SQL on the stand-in with values @p0, @p1, ...; returns the first result table.
    Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection(MySettings.Default.ValdalorConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            table.Load(cmd.ExecuteReader())
            Return table
        End Using
    End Function
End Module
