' Runs the main MDI window of a tray-resident client that records the user's login state in the
' t_User_New table. Load hooks the system SessionEnding event and opens the first child page
' through ShowForm, which reuses an open child with the same Name. While the window is open,
' Timer1 stamps loginchecktime for the shop and user. FormClosing, SessionEnding and the tray Quit
' item set loginstatus and loginchecktime back to Null. The allowClose flag picks whether
' FormClosing only hides the window or releases the login row, and only SessionEnding sets it to
' True.
Imports Microsoft.Win32
Public Class MDIParent1
    ''' <summary>
    ''' Stays False during normal use, so FormClosing takes its hiding branch; SessionEnding sets it
    ''' to True before calling Application.Exit so the closing pass releases the login row instead.
    ''' </summary>
    Private allowClose As Boolean = False

#Region " Your Code Here "
    ' Keep track of the number of child forms created
    Private m_ChildFormNumber As Integer = 0
    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Create a new instance of the child form.
        Dim ChildForm As New Form
        ' Make it a child of this MDI form before showing it.
        ChildForm.MdiParent = Me

        ' The counter is incremented before use and never decremented, so the first window is
        ' titled "Window 1" and closing windows does not free their numbers for reuse.
        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub
    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim OpenFileDialog As New OpenFileDialog
        ' The dialog opens in the user's Documents folder with the .txt filter selected first; the
        ' second filter entry lists every file.
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If (SaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = SaveFileDialog.FileName
        End If
    End Sub


    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub


    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub


    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ChildForm As Form
        ' MdiChildren returns an array copy, so closing each child inside the loop does not
        ' disturb the enumeration.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub
#End Region


    Private Sub MDIParent1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' One Try wraps both steps, so an exception during the shutdown update skips the
        ' allowClose branch below and is discarded without any message.
        Try
            ' HasShutdownStarted is true only once the runtime or application domain is shutting
            ' down; the login row is then cleared here before the allowClose check runs.
            If Environment.HasShutdownStarted Then


                'If OS is going for shutdown/logoff
                strsql = "update t_User_New set loginstatus=Null,loginchecktime=Null where Userid=@userid"
                ' The user id is passed as the @userid parameter rather than joined into the SQL
                ' text; when allowClose is also True the same Null reset runs again below, which
                ' leaves the row in the same state.
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                command.Parameters.AddWithValue("@userid", userid)
                command.ExecuteNonQuery()
                command.Dispose()
                GetConnection.Close()


            Else

                'it means application is closing

            End If


            ' Hiding the window also removes it from the taskbar; double-clicking the tray icon
            ' brings it back.
            If Not (allowClose) Then
                'so now we are actually restricting application closing but instead we are minimizing to systray

                WindowState = FormWindowState.Minimized
                Visible = False
            Else
                'we are actually closing if this variable is set to true.
                strsql = "update t_User_New set loginstatus=Null,loginchecktime=Null where Userid=@userid"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                command.Parameters.AddWithValue("@userid", userid)
                command.ExecuteNonQuery()
                command.Dispose()
                GetConnection.Close()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Attached in Load to SystemEvents.SessionEnding, which is raised when the user logs off or
    ''' the system shuts down.
    ''' </summary>
    Private Sub SessionEnding(ByVal sender As Object, ByVal e As Microsoft.Win32.SessionEndingEventArgs)
        Try
            ' Set first so that the FormClosing raised by Application.Exit takes the releasing
            ' branch, even if the update below throws.
            allowClose = True
            strsql = "update t_User_New set loginstatus=Null,loginchecktime=null where Userid=@userid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@userid", userid)
            command.ExecuteNonQuery()
            command.Dispose()
            GetConnection.Close()
            Application.Exit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' SessionEnding is a static event, so the subscription does not depend on this window
        ' being visible.
        AddHandler SystemEvents.SessionEnding, AddressOf Me.SessionEnding
        Me.Location = New Point(650, 100)
        Me.ShowForm(FirstPage)
    End Sub
    ''' <summary>
    ''' Matching is by Name, not by reference. If a child with the same Name is already open, the
    ''' passed form is disposed and the open child is shown, focused and repainted. Otherwise the
    ''' passed form becomes a child of this window. For example, a second request for a page whose
    ''' child is still open brings the existing child forward and discards the new instance.
    ''' </summary>
    Private Sub ShowForm(ByVal fForm As Form)
        For Each tForm As Form In Me.MdiChildren
            If tForm.Name = fForm.Name Then
                fForm.Dispose()
                fForm = Nothing
                tForm.Show()
                tForm.Visible = True
                tForm.Focus()
                tForm.Refresh()
                Return
            End If
        Next

        With fForm
            .MdiParent = Me
            .Show()
            .Refresh()
        End With
    End Sub
    
    ''' <summary>
    ''' Lets the user drag the window by its label: mouse capture is released, then a synthetic
    ''' message with wParam 2 (caption) is passed straight to this form's WndProc, so the form
    ''' treats the press as a press on its caption and moves with the mouse.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'This will turn off mouse capture in the Windows Form 
            'This is preventing the Windows.Form LocationChanged Event responding to the Button Click Event 
            Label1.Capture = False 'Add 
            'Capturing the message and injecting a special value for Left:=2=Caption 
            Dim msg As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero) 'Add 
            'Decoding and communicating to WndProc (Windows Procedure) to handle the message 
            WndProc(msg) 'Add 
        End If
    End Sub
    ''' <summary>
    ''' Hides instead of closing; because main runs Application.Run without a main form, the program
    ''' keeps running and the tray icon can restore the window.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

    Private Sub btnminimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnminimize.Click
        WindowState = FormWindowState.Minimized
    End Sub
    

    Private Sub btnminimize_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnminimize.MouseHover
        ToolTip1.SetToolTip(btnminimize, "Minimize")
    End Sub

    Private Sub btnclose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnclose.MouseHover
        ToolTip1.SetToolTip(btnclose, "Close")
    End Sub


    ''' <summary>
    ''' Each tick stamps Loginchecktime with the database server's getdate() for this shop and user;
    ''' a failed update is ignored, and the next tick runs the same update again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            strsql = "update t_User_New set Loginchecktime=getdate() where shop_id=@shopno and userid=@userid"
            command = New Data.SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@shopno", shopno)
            command.Parameters.AddWithValue("@userid", userid)
            command.ExecuteNonQuery()
            command.Dispose()
            GetConnection.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseHover
        ToolTip1.SetToolTip(Label1, "Click here to drag the interface")
    End Sub
   
End Class
