<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmnewmember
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnewmember))
        Me.btnback = New System.Windows.Forms.Button
        Me.Submit = New System.Windows.Forms.Button
        Me.cmbnationality = New System.Windows.Forms.ComboBox
        Me.cmblang = New System.Windows.Forms.ComboBox
        Me.txtmobile = New System.Windows.Forms.TextBox
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.validate = New System.Windows.Forms.Label
        Me.txtcardnumber = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtcountryid = New System.Windows.Forms.TextBox
        Me.txtcardfirstpart = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnno = New System.Windows.Forms.Button
        Me.btnyes = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnback
        '
        Me.btnback.BackColor = System.Drawing.Color.Transparent
        Me.btnback.BackgroundImage = My.Resources.Resources._123070_42045_16_back_icon
        Me.btnback.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnback.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnback.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.btnback.Location = New System.Drawing.Point(402, 220)
        Me.btnback.Name = "btnback"
        Me.btnback.Size = New System.Drawing.Size(35, 24)
        Me.btnback.TabIndex = 47
        Me.btnback.UseVisualStyleBackColor = False
        '
        'Submit
        '
        Me.Submit.BackColor = System.Drawing.Color.Transparent
        Me.Submit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Submit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Submit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Submit.ForeColor = System.Drawing.Color.White
        Me.Submit.Location = New System.Drawing.Point(236, 474)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(74, 29)
        Me.Submit.TabIndex = 46
        Me.Submit.Text = "OK/موافق"
        Me.Submit.UseVisualStyleBackColor = False
        '
        'cmbnationality
        '
        Me.cmbnationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbnationality.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbnationality.FormattingEnabled = True
        Me.cmbnationality.Location = New System.Drawing.Point(210, 405)
        Me.cmbnationality.Name = "cmbnationality"
        Me.cmbnationality.Size = New System.Drawing.Size(210, 22)
        Me.cmbnationality.TabIndex = 43
        '
        'cmblang
        '
        Me.cmblang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblang.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmblang.FormattingEnabled = True
        Me.cmblang.Location = New System.Drawing.Point(210, 376)
        Me.cmblang.Name = "cmblang"
        Me.cmblang.Size = New System.Drawing.Size(210, 22)
        Me.cmblang.TabIndex = 42
        '
        'txtmobile
        '
        Me.txtmobile.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmobile.Location = New System.Drawing.Point(243, 347)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New System.Drawing.Size(177, 22)
        Me.txtmobile.TabIndex = 41
        '
        'txtname
        '
        Me.txtname.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.Location = New System.Drawing.Point(210, 318)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(210, 22)
        Me.txtname.TabIndex = 39
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gold
        Me.Label5.Location = New System.Drawing.Point(115, 319)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Name/ الأسم"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(89, 347)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 14)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Mobile/ رقم الموبايل"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(97, 377)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 14)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Language/ اللغة"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(83, 406)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 14)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Nationality/الجنسية"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(186, 261)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 18)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "New Enrollment"
        '
        'validate
        '
        Me.validate.BackColor = System.Drawing.Color.Transparent
        Me.validate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.validate.ForeColor = System.Drawing.Color.White
        Me.validate.Location = New System.Drawing.Point(59, 561)
        Me.validate.Name = "validate"
        Me.validate.Size = New System.Drawing.Size(399, 58)
        Me.validate.TabIndex = 52
        Me.validate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.validate.Visible = False
        '
        'txtcardnumber
        '
        Me.txtcardnumber.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcardnumber.Location = New System.Drawing.Point(286, 438)
        Me.txtcardnumber.MaxLength = 6
        Me.txtcardnumber.Name = "txtcardnumber"
        Me.txtcardnumber.Size = New System.Drawing.Size(97, 22)
        Me.txtcardnumber.TabIndex = 45
        Me.txtcardnumber.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gold
        Me.Label7.Location = New System.Drawing.Point(56, 439)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 14)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Card Number/رقم البطاقة"
        Me.Label7.Visible = False
        '
        'txtcountryid
        '
        Me.txtcountryid.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcountryid.Location = New System.Drawing.Point(210, 347)
        Me.txtcountryid.Name = "txtcountryid"
        Me.txtcountryid.ReadOnly = True
        Me.txtcountryid.Size = New System.Drawing.Size(32, 22)
        Me.txtcountryid.TabIndex = 40
        '
        'txtcardfirstpart
        '
        Me.txtcardfirstpart.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcardfirstpart.Location = New System.Drawing.Point(212, 438)
        Me.txtcardfirstpart.Name = "txtcardfirstpart"
        Me.txtcardfirstpart.ReadOnly = True
        Me.txtcardfirstpart.Size = New System.Drawing.Size(73, 22)
        Me.txtcardfirstpart.TabIndex = 54
        Me.txtcardfirstpart.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.btnno)
        Me.Panel1.Controls.Add(Me.btnyes)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(107, 466)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(325, 92)
        Me.Panel1.TabIndex = 84
        Me.Panel1.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gold
        Me.Label9.Location = New System.Drawing.Point(69, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(210, 18)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "اضغط  ""نعم"" للتأكيد أو ""لا"" للالغاء"
        '
        'btnno
        '
        Me.btnno.BackColor = System.Drawing.Color.Transparent
        Me.btnno.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnno.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnno.ForeColor = System.Drawing.Color.White
        Me.btnno.Location = New System.Drawing.Point(172, 47)
        Me.btnno.Name = "btnno"
        Me.btnno.Size = New System.Drawing.Size(47, 42)
        Me.btnno.TabIndex = 84
        Me.btnno.Text = "No" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "لا"
        Me.btnno.UseVisualStyleBackColor = False
        '
        'btnyes
        '
        Me.btnyes.BackColor = System.Drawing.Color.Transparent
        Me.btnyes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnyes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnyes.ForeColor = System.Drawing.Color.White
        Me.btnyes.Location = New System.Drawing.Point(123, 47)
        Me.btnyes.Name = "btnyes"
        Me.btnyes.Size = New System.Drawing.Size(47, 42)
        Me.btnyes.TabIndex = 83
        Me.btnyes.Text = "Yes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نعم"
        Me.btnyes.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Gold
        Me.Label6.Location = New System.Drawing.Point(49, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(241, 14)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Click 'Yes' to confirm or 'No' to Edit"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(234, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(77, 18)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "تسجيل جديد"
        '
        'frmnewmember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtcardnumber)
        Me.Controls.Add(Me.txtcardfirstpart)
        Me.Controls.Add(Me.txtcountryid)
        Me.Controls.Add(Me.cmbnationality)
        Me.Controls.Add(Me.cmblang)
        Me.Controls.Add(Me.txtmobile)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.validate)
        Me.Controls.Add(Me.btnback)
        Me.Controls.Add(Me.Submit)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmnewmember"
        Me.Text = "frmnewmember"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnback As System.Windows.Forms.Button
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents cmbnationality As System.Windows.Forms.ComboBox
    Friend WithEvents cmblang As System.Windows.Forms.ComboBox
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents validate As System.Windows.Forms.Label
    Friend WithEvents txtcardnumber As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtcountryid As System.Windows.Forms.TextBox
    Friend WithEvents txtcardfirstpart As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnno As System.Windows.Forms.Button
    Friend WithEvents btnyes As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
