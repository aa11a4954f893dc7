''' <summary>
''' Member lookup form that finds a member either by a ten-character card number starting with "4"
''' or by a mobile number, using SQL queries against the country, shop and member tables. The load
''' handler sets a per-country input hint, and the search button (or Enter in the search box) runs
''' the lookup. A successful search fills the shared member globals (name, id, mobile, tier,
''' trainings), then closes this form and opens the member homepage. Every failure path writes a
''' bilingual message, or the exception text, into the validate label instead of navigating. The
''' other buttons and links only switch forms or open terms pages.
''' </summary>
Public Class frmmobilesearch

    Private Sub frmmobilesearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The user button is hidden on every load, and the search box is emptied so a reopened
        ' form starts blank.
        btnuser.Visible = False
        txtsearch.Text = ""
        Me.CenterInParent(Me)
        ' The hint follows the session's countryid; any value outside the listed cases leaves
        ' Label2 with its designer text.
        If countryid = "1" Then
            Label2.Text = "Eg: 97150xxxxxxx/4971xxxxxx"
        ElseIf countryid = "2" Then 'Saudi
            Label2.Text = "Eg: 96650xxxxxxx/4966xxxxxx"
        ElseIf countryid = "3" Then 'Kuwait
            Label2.Text = "Eg: 965xxxxxxxx/49654xxxxx"
        ElseIf countryid = "4" Then 'Oman
            Label2.Text = "Eg: 96899xxxxxx/49684xxxxx"
        ElseIf countryid = "5" Then 'Qatar
            Label2.Text = "Eg: 974xxxxxxxx/49744xxxxx"
        ElseIf countryid = "6" Then 'Bahrain
            Label2.Text = "Eg: 973xxxxxxxx/49734xxxxx"
        End If
    End Sub
    ''' <summary>
    ''' Centres the form in its parent's client area; Higher clamps each coordinate at 0, so a form
    ''' wider than the parent (parent 800, form 1000 gives -100) is pinned to the left or top edge
    ''' rather than pushed off screen.
    ''' </summary>
    Sub CenterInParent(ByRef frm)
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    ''' <summary>
    ''' Returns the larger argument, or y on a tie; IIf evaluates both arguments, and the arguments
    ''' are late bound, so any comparable values work.
    ''' </summary>
    Function Higher(ByRef x, ByRef y)
        Higher = IIf(x > y, x, y)
    End Function
    
    Private Sub btnnewenrol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnewenrol.Click
        ' The form is closed before the enrolment form is shown, so only one of the two is open at
        ' a time.
        Me.Close()
        Show_Form(frmnewmember)
    End Sub

    Private Sub btnback_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Closing minimises and hides the MDI parent instead of ending the application.
        MDIParent1.WindowState = FormWindowState.Minimized
        MDIParent1.Visible = False
    End Sub

    Private Sub btnnewuser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuser.Click
        Call Show_Form(frmuser)
    End Sub

    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Try
            Dim cardfrmt As String = ""
            Dim datareader As SqlClient.SqlDataReader
            Dim found As Boolean = False
            ' Clearing the text first stops a message from an earlier search from lingering after
            ' a new one starts.
            validate.Text = ""
            If txtsearch.Text = "" Then
                validate.Visible = True
                validate.Text = "Enter the number to be searched / " & vbCrLf & "أدخل الرقم للبحث"
                Exit Sub
            Else
                ' Input starting with "4" is treated as a member card number; anything else is
                ' treated as a mobile number.
                If txtsearch.Text.StartsWith("4") Then
                    ' A card must be exactly ten characters; otherwise the search stops with an
                    ' invalid-card message.
                    If txtsearch.TextLength = 10 Then
                        strsql = "select * from  t_country where country_id=@countryid"
                        command = New SqlClient.SqlCommand(strsql, GetConnection)
                        command.Parameters.AddWithValue("@countryid", countryid)
                        datareader = command.ExecuteReader
                        If datareader.HasRows Then
                            ' If several country rows come back, the last card_format read is the
                            ' one used.
                            While datareader.Read
                                cardfrmt = datareader("card_format")
                            End While
                        Else
                            cardfrmt = ""
                        End If
                        datareader.Close()
                        command.Dispose()
                        ' The card must match exactly and its first four characters must equal the
                        ' country's card_format; with no country row, cardfrmt is empty, so a
                        ' ten-character card never matches and "not found" is shown.
                        strsql = "select * from member_country_details where MM_CardNo=@cardno and left(mm_cardno,4)=@cardformat"
                        command = New SqlClient.SqlCommand(strsql, GetConnection)
                        command.Parameters.AddWithValue("@cardno", txtsearch.Text)
                        command.Parameters.AddWithValue("@cardformat", cardfrmt)
                        datareader = command.ExecuteReader

                        If datareader.HasRows Then
                            While datareader.Read
                                membername = datareader("mm_name")
                                memberid = datareader("mm_id")
                                membertelephone = datareader("MM_Mobile")
                                ' A null tier defaults to "1" and a null training count to "0", so
                                ' the homepage always receives a value.
                                If Not IsDBNull(datareader("MM_Tier")) Then
                                    tierstatus = datareader("MM_Tier")
                                Else
                                    tierstatus = "1"
                                End If
                                If Not IsDBNull(datareader("mm_trainingsattended")) Then
                                    nooftraining = datareader("mm_trainingsattended")
                                Else
                                    nooftraining = "0"
                                End If

                                ' With several matching rows, the globals keep the last row read,
                                ' and found stays True.
                                found = True
                            End While
                        Else
                            validate.Visible = True
                            validate.Text = "Member card number not found / " & vbCrLf & " لم يتم العثور على رقم البطاقة "
                        End If
                        datareader.Close()
                        command.Dispose()
                    Else
                        validate.Visible = True
                        validate.Text = "Invalid member card number / " & vbCrLf & " رقم بطاقة العضو غير صالحه "
                        Exit Sub
                    End If

                Else
                    ' The shop's country supplies both the expected mobile length and the dialling
                    ' prefix used to validate the number.
                    strsql = "Select country_code,length FROM  dbo.t_country INNER JOIN  dbo.t_Shopmaster ON dbo.t_country.country_id = dbo.t_Shopmaster.shop_country  where shop_id=@shopid"
                    command = New SqlClient.SqlCommand(strsql, GetConnection)
                    command.Parameters.AddWithValue("@shopid", shopno)
                    datareader = command.ExecuteReader
                    Dim countrycode As String = ""
                    Dim length As String = ""
                    If datareader.HasRows Then
                        While datareader.Read
                            countrycode = datareader("country_code")
                            length = datareader("length")
                        End While
                    End If
                    datareader.Close()
                    command.Dispose()

                    ' The stored length is compared with the typed length, so a number with too
                    ' few or too many digits is rejected before any member query; if no shop row
                    ' was found, length is still empty and the comparison raises an error, which
                    ' the Catch shows in validate.
                    If length = txtsearch.TextLength Then
                        ' Only the first three characters are compared with country_code, so a
                        ' mobile is found only when its first three characters equal that code and
                        ' the whole number matches exactly.
                        strsql = "select * from t_membermaster where mm_mobile=@mobile and left(mm_mobile,3)=@countrycode"
                        command = New SqlClient.SqlCommand(strsql, GetConnection)
                        command.Parameters.AddWithValue("@mobile", txtsearch.Text)
                        command.Parameters.AddWithValue("@countrycode", countrycode)
                        datareader = command.ExecuteReader

                        If datareader.HasRows Then
                            While datareader.Read
                                membername = datareader!mm_name
                                memberid = datareader!mm_id
                                membertelephone = datareader("MM_Mobile")
                                If Not IsDBNull(datareader("MM_Tier")) Then
                                    tierstatus = datareader("MM_Tier")
                                Else
                                    tierstatus = "1"
                                End If
                                If Not IsDBNull(datareader("mm_trainingsattended")) Then
                                    nooftraining = datareader("mm_trainingsattended")
                                Else
                                    nooftraining = "0"
                                End If

                                found = True
                            End While
                        Else
                            validate.Visible = True
                            validate.Text = "Mobile number not found./ " & vbCrLf & "رقم الموبايل غير موجود"
                        End If
                        datareader.Close()
                        command.Dispose()

                    Else
                        validate.Visible = True
                        validate.Text = "Invalid mobile number / " & vbCrLf & "رقم الموبايل غير صالح"
                        Exit Sub
                    End If

                End If

            End If
            ' The member globals are filled above; the homepage opens only now, once the reader is
            ' closed, because its load queries the same connection, which allows one open reader.
            If found Then
                Me.Close()
                Show_Form(frmMemberHomepage)
            End If

        Catch ex As Exception
            ' Any database or conversion error is shown to the user as its raw message, and the
            ' form stays open.
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub

    Private Sub btnclose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.MouseHover
        ToolTip1.SetToolTip(btnclose, "Close")
    End Sub

    Private Sub txtsearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsearch.KeyDown
        ' Enter in the search box runs the same handler as the search button, with the key event
        ' passed as its arguments.
        If e.KeyCode = Keys.Enter Then
            btnsearch_Click(sender, e)
        End If
    End Sub

    Private Sub btnsearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsearch.MouseHover
        ToolTip1.SetToolTip(btnsearch, "Search")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The terms page address is built from the PortalAddress setting, and Process.Start opens
        ' it with the system's default handler for that address.
        Dim spath As String = My.Settings.PortalAddress & "/memberreferral/Termsnconditions_Master.aspx"
        Process.Start(spath)
    End Sub

    Private Sub btnhelpdesk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelpdesk.Click
        Me.Close()
        Show_Form(frmcontacthepdesk)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Arabflag is set before FillTermsArabic and Show, so the terms form is filled in Arabic
        ' before it appears.
        frmtermsandconditions.Arabflag = "Arab"
        frmtermsandconditions.FillTermsArabic()
        frmtermsandconditions.Show()
    End Sub

    Private Sub validate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles validate.Click

    End Sub
End Class
