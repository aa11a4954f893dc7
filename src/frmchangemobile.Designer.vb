<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmchangemobile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmchangemobile))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnewmobile = New System.Windows.Forms.TextBox()
        Me.btnhome = New System.Windows.Forms.Button()
        Me.txtcountryid = New System.Windows.Forms.TextBox()
        Me.Submit = New System.Windows.Forms.Button()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblerrorArabic = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(154, 367)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Enter the new mobile number"
        '
        'txtnewmobile
        '
        Me.txtnewmobile.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnewmobile.Location = New System.Drawing.Point(207, 414)
        Me.txtnewmobile.MaxLength = 9
        Me.txtnewmobile.Name = "txtnewmobile"
        Me.txtnewmobile.Size = New System.Drawing.Size(148, 22)
        Me.txtnewmobile.TabIndex = 20
        '
        'btnhome
        '
        Me.btnhome.BackColor = System.Drawing.Color.Transparent
        Me.btnhome.BackgroundImage = My.Resources.Resources.home
        Me.btnhome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnhome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnhome.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btnhome.Location = New System.Drawing.Point(55, 220)
        Me.btnhome.Name = "btnhome"
        Me.btnhome.Size = New System.Drawing.Size(35, 30)
        Me.btnhome.TabIndex = 80
        Me.btnhome.UseVisualStyleBackColor = False
        '
        'txtcountryid
        '
        Me.txtcountryid.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcountryid.Location = New System.Drawing.Point(157, 414)
        Me.txtcountryid.Name = "txtcountryid"
        Me.txtcountryid.ReadOnly = True
        Me.txtcountryid.Size = New System.Drawing.Size(48, 22)
        Me.txtcountryid.TabIndex = 19
        '
        'Submit
        '
        Me.Submit.BackColor = System.Drawing.Color.Transparent
        Me.Submit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Submit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Submit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Submit.ForeColor = System.Drawing.Color.White
        Me.Submit.Location = New System.Drawing.Point(214, 469)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(68, 24)
        Me.Submit.TabIndex = 81
        Me.Submit.Text = "OK/موافق"
        Me.Submit.UseVisualStyleBackColor = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Transparent
        Me.lblerror.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(41, 557)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.Size = New System.Drawing.Size(436, 48)
        Me.lblerror.TabIndex = 82
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblerror.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Red
        Me.ProgressBar1.Location = New System.Drawing.Point(36, 533)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(441, 12)
        Me.ProgressBar1.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(188, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Change Mobile"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(211, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "تغيير الموبايل"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Rod", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(257, 385)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(93, 11)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "ادخل رقم الموبايل الجديد"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblerrorArabic
        '
        Me.lblerrorArabic.BackColor = System.Drawing.Color.Transparent
        Me.lblerrorArabic.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblerrorArabic.ForeColor = System.Drawing.Color.White
        Me.lblerrorArabic.Location = New System.Drawing.Point(59, 622)
        Me.lblerrorArabic.Name = "lblerrorArabic"
        Me.lblerrorArabic.Size = New System.Drawing.Size(449, 54)
        Me.lblerrorArabic.TabIndex = 89
        Me.lblerrorArabic.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblerrorArabic.Visible = False
        '
        'frmchangemobile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblerrorArabic)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblerror)
        Me.Controls.Add(Me.Submit)
        Me.Controls.Add(Me.txtcountryid)
        Me.Controls.Add(Me.btnhome)
        Me.Controls.Add(Me.txtnewmobile)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmchangemobile"
        Me.Text = "frmchangemobile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtnewmobile As System.Windows.Forms.TextBox
    Friend WithEvents btnhome As System.Windows.Forms.Button
    Friend WithEvents txtcountryid As System.Windows.Forms.TextBox
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents lblerror As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblerrorArabic As System.Windows.Forms.Label
End Class
