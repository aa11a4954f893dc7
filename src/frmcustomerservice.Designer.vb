<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcustomerservice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmcustomerservice))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnrequestcall = New System.Windows.Forms.Button()
        Me.btnchangemobile = New System.Windows.Forms.Button()
        Me.btnhome = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(60, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(380, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Customer Service"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(60, 301)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(380, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "خدمة العملاء"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnrequestcall
        '
        Me.btnrequestcall.BackColor = System.Drawing.Color.Transparent
        Me.btnrequestcall.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnrequestcall.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnrequestcall.ForeColor = System.Drawing.Color.White
        Me.btnrequestcall.Location = New System.Drawing.Point(110, 370)
        Me.btnrequestcall.Name = "btnrequestcall"
        Me.btnrequestcall.Size = New System.Drawing.Size(130, 46)
        Me.btnrequestcall.TabIndex = 2
        Me.btnrequestcall.Text = "Request a Call /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " طلب اتصال"
        Me.btnrequestcall.UseVisualStyleBackColor = False
        '
        'btnchangemobile
        '
        Me.btnchangemobile.BackColor = System.Drawing.Color.Transparent
        Me.btnchangemobile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnchangemobile.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnchangemobile.ForeColor = System.Drawing.Color.White
        Me.btnchangemobile.Location = New System.Drawing.Point(260, 370)
        Me.btnchangemobile.Name = "btnchangemobile"
        Me.btnchangemobile.Size = New System.Drawing.Size(130, 46)
        Me.btnchangemobile.TabIndex = 3
        Me.btnchangemobile.Text = "Change Mobile /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " تغيير رقم الموبايل"
        Me.btnchangemobile.UseVisualStyleBackColor = False
        '
        'btnhome
        '
        Me.btnhome.BackColor = System.Drawing.Color.Transparent
        Me.btnhome.BackgroundImage = Global.MelneRen.My.Resources.Resources.home
        Me.btnhome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnhome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnhome.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btnhome.Location = New System.Drawing.Point(66, 255)
        Me.btnhome.Name = "btnhome"
        Me.btnhome.Size = New System.Drawing.Size(35, 30)
        Me.btnhome.TabIndex = 4
        Me.btnhome.UseVisualStyleBackColor = False
        '
        'frmcustomerservice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.btnhome)
        Me.Controls.Add(Me.btnchangemobile)
        Me.Controls.Add(Me.btnrequestcall)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmcustomerservice"
        Me.Text = "frmcustomerservice"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnrequestcall As System.Windows.Forms.Button
    Friend WithEvents btnchangemobile As System.Windows.Forms.Button
    Friend WithEvents btnhome As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
