''' <summary>
''' Owns the tray icon and its Quit menu, and holds the program's Shared main entry point. Main
''' first scans the command-line arguments for /u=&lt;package&gt;, which starts msiexec /i on that
''' package and ends the process. Otherwise it refuses to start a second copy, creates this
''' component so the tray icon appears, shows MDIParent1 and runs a message loop with no main form,
''' so the program lives until Application.Exit. Quit releases the user's login row in t_User_New
''' before exiting, and double-clicking the icon brings the hidden window back.
''' </summary>
Public Class Valdalor_StartComponent
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so InitializeComponent runs before the component
        ' adds itself to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Valdalor_StartComponent))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "Valdalor Rewards"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Valdalor"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(95, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripMenuItem1.Text = "Quit"
        Me.ContextMenuStrip1.ResumeLayout(False)

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hides the icon before the database work; Application.Exit sits outside the Try, so the
    ''' program exits even when clearing the login row fails.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            NotifyIcon1.Visible = False
            strsql = "update t_User_New set loginstatus=Null,loginchecktime=null where Userid=@userid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@userid", userid)
            command.ExecuteNonQuery()
            command.Dispose()
            GetConnection.Close()
        Catch ex As Exception
        End Try
        Application.Exit()
    End Sub
    Shared Sub main()
        Dim s As String
        For Each s In Environment.GetCommandLineArgs()
            ' Only the text before the first '=' is compared, lowercased, so both /U=pkg.msi and
            ' /u=pkg.msi match "/u".
            Select Case s.Split(New Char() {"="c})(0).ToLower

                Case "/u"
                    Dim pckguri As String
                    ' An argument "/u" with no "=" makes index 1 throw.
                    pckguri = s.Split(New Char() {"="c}, 2)(1)

                    Dim SysPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

                    ' Quotes are stripped from the package path and the result is wrapped in one
                    ' pair, e.g. /u=C:\My Setup.msi yields msiexec.exe /i "C:\My Setup.msi".
                    Dim processstart As New ProcessStartInfo(SysPath & "\msiexec.exe", "/i """ & pckguri.Replace("""", "") & """")
                    Process.Start(processstart)
                    ' End stops the process once the installer has started, so no further argument
                    ' is examined and no window is created.
                    Application.Exit()
                    End

            End Select
        Next
        Application.EnableVisualStyles()
        
        Dim Id As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        ' Under the .NET runtime a second copy appears under the same process name, which makes
        ' the array longer than one.
        Dim localByName() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(Id.ProcessName)
        ' Mono names every other program that it runs after itself (mono-sgen); one of those that
        ' has this program's file among its modules is another copy of this program.
        For Each other As System.Diagnostics.Process In System.Diagnostics.Process.GetProcessesByName("mono-sgen")
            Try
                ' Reading Modules can throw for a process that cannot be inspected, and such
                ' processes are skipped. A match replaces the array with two entries, so the check
                ' below sees a running copy.
                If other.Id <> Id.Id AndAlso other.Modules.Cast(Of ProcessModule)().Any(Function(m) m.ModuleName = Id.MainModule.ModuleName) Then localByName = {Id, other}
            Catch ex As Exception
            End Try
        Next
        If localByName.Length > 1 Then
            MessageBox.Show("Valdalor Rewards is already running.")
        Else


            ' t is never read afterwards; constructing it is what makes NotifyIcon1 visible and
            ' wires up the Quit and double-click handlers.
            Dim t As Valdalor_StartComponent = New Valdalor_StartComponent()
            MDIParent1.Show()
            MDIParent1.WindowState = FormWindowState.Normal
            ' Runs with no main form, so hiding or closing MDIParent1 does not end the loop; only
            ' Application.Exit does.
            Application.Run()

        End If
    End Sub
    
    ''' <summary>
    ''' Restores the default MDIParent1 instance after FormClosing or the close button has hidden
    ''' and minimized it.
    ''' </summary>
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        MDIParent1.Show()
        MDIParent1.Visible = True
        MDIParent1.WindowState = FormWindowState.Normal
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        
    End Sub
End Class
