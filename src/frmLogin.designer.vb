<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtuser = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnenter = New System.Windows.Forms.Button()
        Me.validate = New System.Windows.Forms.Label()
        Me.btnForgotpwd = New System.Windows.Forms.Button()
        Me.btnhelpdesk = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.txtpwd = New System.Windows.Forms.TextBox()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(121, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Password / الرقم السري"
        '
        'txtuser
        '
        Me.txtuser.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtuser.Location = New System.Drawing.Point(277, 297)
        Me.txtuser.Name = "txtuser"
        Me.txtuser.Size = New System.Drawing.Size(124, 22)
        Me.txtuser.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(121, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Username / اسم المستخدم"
        '
        'btnenter
        '
        Me.btnenter.BackColor = System.Drawing.Color.Transparent
        Me.btnenter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnenter.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnenter.ForeColor = System.Drawing.Color.White
        Me.btnenter.Location = New System.Drawing.Point(220, 378)
        Me.btnenter.Name = "btnenter"
        Me.btnenter.Size = New System.Drawing.Size(100, 25)
        Me.btnenter.TabIndex = 9
        Me.btnenter.Text = "Enter / ادخال"
        Me.btnenter.UseVisualStyleBackColor = False
        '
        'validate
        '
        Me.validate.BackColor = System.Drawing.Color.Transparent
        Me.validate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.validate.ForeColor = System.Drawing.Color.White
        Me.validate.Location = New System.Drawing.Point(42, 519)
        Me.validate.Name = "validate"
        Me.validate.Size = New System.Drawing.Size(446, 41)
        Me.validate.TabIndex = 10
        Me.validate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.validate.Visible = False
        '
        'btnForgotpwd
        '
        Me.btnForgotpwd.BackColor = System.Drawing.Color.Transparent
        Me.btnForgotpwd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnForgotpwd.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.btnForgotpwd.ForeColor = System.Drawing.Color.Gold
        Me.btnForgotpwd.Location = New System.Drawing.Point(116, 465)
        Me.btnForgotpwd.Name = "btnForgotpwd"
        Me.btnForgotpwd.Size = New System.Drawing.Size(136, 42)
        Me.btnForgotpwd.TabIndex = 11
        Me.btnForgotpwd.Text = "Forgot Password ?      نسيت الرقم السري ؟"
        Me.btnForgotpwd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnForgotpwd.UseVisualStyleBackColor = False
        '
        'btnhelpdesk
        '
        Me.btnhelpdesk.BackColor = System.Drawing.Color.Transparent
        Me.btnhelpdesk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnhelpdesk.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.btnhelpdesk.ForeColor = System.Drawing.Color.Gold
        Me.btnhelpdesk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnhelpdesk.Location = New System.Drawing.Point(257, 465)
        Me.btnhelpdesk.Name = "btnhelpdesk"
        Me.btnhelpdesk.Size = New System.Drawing.Size(136, 42)
        Me.btnhelpdesk.TabIndex = 12
        Me.btnhelpdesk.Text = "Helpdesk " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " مكتب المساعدة"
        Me.btnhelpdesk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnhelpdesk.UseVisualStyleBackColor = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.White
        Me.btnclose.Location = New System.Drawing.Point(402, 220)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(32, 26)
        Me.btnclose.TabIndex = 13
        Me.btnclose.Text = "X"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'txtpwd
        '
        Me.txtpwd.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtpwd.Location = New System.Drawing.Point(277, 323)
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpwd.Size = New System.Drawing.Size(124, 22)
        Me.txtpwd.TabIndex = 7
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Transparent
        Me.lblerror.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(73, 572)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.Size = New System.Drawing.Size(370, 46)
        Me.lblerror.TabIndex = 16
        Me.lblerror.Text = "Label3"
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblerror.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(206, 414)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Terms and Conditions"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(232, 433)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LinkLabel2.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel2.TabIndex = 59
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "الشروط والأحكام"
        Me.LinkLabel2.Visible = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblerror)
        Me.Controls.Add(Me.txtpwd)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnhelpdesk)
        Me.Controls.Add(Me.btnForgotpwd)
        Me.Controls.Add(Me.validate)
        Me.Controls.Add(Me.btnenter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtuser)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLogin"
        Me.Text = "Valdalor Login"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtuser As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnenter As System.Windows.Forms.Button
    Friend WithEvents validate As System.Windows.Forms.Label
    Friend WithEvents btnForgotpwd As System.Windows.Forms.Button
    Friend WithEvents btnhelpdesk As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents lblerror As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
End Class
