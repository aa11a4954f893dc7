Imports System.Data.SqlClient

Public Class frmLogin

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Validation messages stay hidden until a check in btnenter_Click fails. That handler sets
        ' Visible back to True along with the message.
        validate.Visible = False
        validate.Text = ""
        ' Centering runs on Load, so the form must already have a Parent by then. CenterInParent
        ' reads Parent.ClientSize through late binding.
        CenterInParent(Me)
        lblerror.Text = ""
    End Sub
    ''' <summary>
    ''' Positions the form in the middle of its parent's client area and clamps it so it never
    ''' starts above or left of it. For example, a 400-wide form in a 1000-wide parent gets Left =
    ''' (1000 - 400) / 2 = 300. A 1200-wide form would compute -100 and be placed at 0.
    ''' </summary>
    Sub CenterInParent(ByRef frm As Object)
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    ''' <summary>
    ''' Returns the larger of the two values by late-bound comparison. IIf evaluates both arguments
    ''' before choosing, which is harmless here because both are plain values.
    ''' </summary>
    Function Higher(ByRef x As Object, ByRef y As Object) As Object
        Return IIf(x > y, x, y)
    End Function

    Private Sub btnenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnenter.Click
        Try

            ' The message is cleared on every attempt, so a message left from an earlier try does
            ' not linger once a later check passes.
            validate.Text = ""
            If txtuser.Text = "" Then
                validate.Visible = True
                validate.Text = "Enter Username / " & vbNewLine & "ادخل اسم المستخدم"
                txtuser.Focus()
                Exit Sub
            End If
            If txtpwd.Text = "" Then
                validate.Visible = True
                validate.Text = "Enter Password / " & vbNewLine & "ادخل الرقم السري"
                txtpwd.Focus()
                Exit Sub
            End If

            ' The COLLATE clause applies only to the password comparison and makes it
            ' case-sensitive. The username match uses the column's default collation. The
            ' getdate() column "present" is fetched but not read in this handler.
            strsql = "select *,getdate() as present from t_User_New where username=@username and password=@password COLLATE SQL_Latin1_General_CP1_CS_AS"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@username", txtuser.Text)
            command.Parameters.AddWithValue("@password", txtpwd.Text)
            adapter.SelectCommand = command
            ' The dataset is reused across queries, so it is cleared before each Fill. Otherwise
            ' rows from an earlier login attempt or the shop lookup would remain in Tables(0).
            ds.Clear()
            adapter.Fill(ds)
            adapter.Dispose()
            command.Dispose()
            GetConnection.Close()
            ' No matching row means the username and password pair did not match, and control
            ' falls to the invalid-credentials message.
            If ds.Tables(0).Rows.Count > 0 Then
                ' A non-null Loginchecktime means the user has logged in before. Only then is the
                ' stored procedure asked whether that login is still recent. A first-time user
                ' skips this check.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("Loginchecktime")) Then

                    command = New SqlClient.SqlCommand("UserLoggedin_checkingnew1", GetConnection)
                    command.CommandType = CommandType.StoredProcedure
                    Dim uservalue As SqlParameter = command.Parameters.Add("@username", SqlDbType.VarChar)
                    uservalue.Value = txtuser.Text
                    Dim passvalue As SqlParameter = command.Parameters.Add("@password", SqlDbType.VarChar)
                    passvalue.Value = txtpwd.Text
                    adapter.SelectCommand = command
                    Dim dtloggedincheck = New DataTable
                    adapter.Fill(dtloggedincheck)
                    adapter.Dispose()
                    command.Dispose()
                    GetConnection.Close()
                    If dtloggedincheck.Rows.Count >= 1 Then
                        If Not IsDBNull(dtloggedincheck.Rows(0).Item("datediffvalue")) Then
                            ' A datediffvalue below 75 blocks the login and leaves Loginchecktime
                            ' unchanged. A null value, no row, or any value of 75 or more lets the
                            ' login continue.
                            If dtloggedincheck.Rows(0).Item("datediffvalue") < 75 Then
                                validate.Visible = True
                                validate.Text = "User already logged in / " & vbNewLine & " المستخدم مسجل من قبل "
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                userid = ds.Tables(0).Rows(0).Item("Userid")
                userrights = ds.Tables(0).Rows(0).Item("Rights")
                shopno = ds.Tables(0).Rows(0).Item("Shop_id")
                ' Stamping Loginchecktime with the server time is what later calls to
                ' UserLoggedin_checkingnew1 measure against. This must happen after the check
                ' above, or the user would always look recently logged in.
                strsql = "update t_User_New set Loginchecktime=getdate() where Userid='" & userid & "'"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                command.ExecuteNonQuery()
                command.Dispose()
                GetConnection.Close()
                strsql = "select * from t_Shopmaster where shop_id='" & shopno & "'"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                adapter.SelectCommand = command
                ds.Clear()
                adapter.Fill(ds)
                adapter.Dispose()
                command.Dispose()
                GetConnection.Close()
                ' The login completes only when the shop row exists. If there is no shop row, the
                ' handler ends silently: the form stays open with no message, although
                ' Loginchecktime has already been updated.
                If ds.Tables(0).Rows.Count >= 1 Then
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("shop_name")) Then
                        shopname = ds.Tables(0).Rows(0).Item("shop_name")
                    End If
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("shop_Areaid")) Then
                        areaid = ds.Tables(0).Rows(0).Item("shop_Areaid")
                    End If
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("shop_cityid")) Then
                        cityid = ds.Tables(0).Rows(0).Item("shop_cityid")
                    End If
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("shop_country")) Then
                        countryid = ds.Tables(0).Rows(0).Item("shop_country")
                    End If
                    ' dealercap and CapPerentage fall back to 0 when the column is null. The name,
                    ' area, city and country globals instead keep whatever value they held before.
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("dealercap")) Then
                        dealercap = ds.Tables(0).Rows(0).Item("dealercap")
                    Else
                        dealercap = 0
                    End If
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("CapPerentage")) Then
                        CapPerentage = ds.Tables(0).Rows(0).Item("CapPerentage")
                    Else
                        CapPerentage = 0
                    End If

                    Dim Dt_countid As New DataTable
                    ' Looks up the item table name for the shop's country. If no row or a null
                    ' name comes back, itemtablename is left at its previous value.
                    strsql = "select * from t_Country_Itemtables where country='" & countryid & "'"
                    command = New SqlClient.SqlCommand(strsql, GetConnection)
                    adapter.SelectCommand = command
                    adapter.Fill(Dt_countid)
                    GetConnection.Close()
                    If Dt_countid.Rows.Count > 0 Then
                        If Not IsDBNull(Dt_countid.Rows(0).Item("item_tablename")) Then
                            itemtablename = Dt_countid.Rows(0).Item("item_tablename")
                        End If
                    End If


                    ' Records the successful login before the form closes. The record carries the
                    ' user id, the shop id and the server time.
                    strsql = "insert into t_loginDetails (userid,logintime,shop_id,newmaster) values ('" & userid & "',getdate(),'" & shopno & "','Y')"
                    command = New SqlClient.SqlCommand(strsql, GetConnection)
                    command.ExecuteNonQuery()
                    command.Dispose()
                    GetConnection.Close()
                    ' The login form closes before the search form is shown.
                    Me.Close()
                    GeneralModule.Show_Form(frmmobilesearch)

                End If
            Else
                validate.Visible = True
                validate.Text = "Invalid Username or Password / " & vbNewLine & " اسم المستخدم أو الرقم السري غير صالح"
            End If
        Catch ex As Exception
            lblerror.Visible = True
            lblerror.Text = ex.Message
        End Try
    End Sub

    Private Sub btnForgotpwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForgotpwd.Click
        GeneralModule.Show_Form(frmforgotpwd)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Closing from the login form also closes MDIParent1, not just this dialog.
        Me.Close()
        MDIParent1.Close()
    End Sub

    Private Sub btnhelpdesk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelpdesk.Click
        Me.Close()
        GeneralModule.Show_Form(frmcontacthepdesk)

    End Sub

    Private Sub txtpwd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpwd.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the password box runs the same handler as the Enter button. The
            ' key event arguments are passed through in place of the click arguments.
            btnenter_Click(sender, e)

        End If
    End Sub

    Private Sub txtpwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpwd.TextChanged
    End Sub

    Private Sub btnclose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.MouseHover
        ToolTip1.SetToolTip(btnclose, "Close")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' The address is built from the PortalAddress setting plus a fixed terms page path.
        ' Process.Start opens it with the system's default handler.
        Dim url As String = My.Settings.PortalAddress & "/referralportal/Termsnconditions_Master.aspx"
        System.Diagnostics.Process.Start(url)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' The language flag is set before FillTermsArabic runs. This order keeps the fill aligned
        ' with the Arabic choice before the form is displayed.
        frmtermsandconditions.Arabflag = "Arabic"
        frmtermsandconditions.FillTermsArabic()
        frmtermsandconditions.Show()
    End Sub

    Private Sub lblerror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblerror.Click

    End Sub
End Class
