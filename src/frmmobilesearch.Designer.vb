<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmobilesearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmobilesearch))
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.btnnewenrol = New System.Windows.Forms.Button()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.btnuser = New System.Windows.Forms.Button()
        Me.validate = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnhelpdesk = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtsearch
        '
        Me.txtsearch.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtsearch.Location = New System.Drawing.Point(127, 340)
        Me.txtsearch.MaxLength = 12
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(205, 22)
        Me.txtsearch.TabIndex = 5
        '
        'btnnewenrol
        '
        Me.btnnewenrol.BackColor = System.Drawing.Color.Transparent
        Me.btnnewenrol.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnnewenrol.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnnewenrol.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btnnewenrol.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnnewenrol.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnnewenrol.ForeColor = System.Drawing.Color.White
        Me.btnnewenrol.Location = New System.Drawing.Point(104, 422)
        Me.btnnewenrol.Name = "btnnewenrol"
        Me.btnnewenrol.Size = New System.Drawing.Size(136, 23)
        Me.btnnewenrol.TabIndex = 7
        Me.btnnewenrol.Text = "New Enrollment"
        Me.btnnewenrol.UseVisualStyleBackColor = False
        '
        'btnsearch
        '
        Me.btnsearch.BackColor = System.Drawing.Color.Transparent
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnsearch.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.btnsearch.Image = My.Resources.Resources.search_button
        Me.btnsearch.Location = New System.Drawing.Point(338, 339)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(28, 23)
        Me.btnsearch.TabIndex = 6
        Me.btnsearch.UseVisualStyleBackColor = False
        '
        'btnuser
        '
        Me.btnuser.BackColor = System.Drawing.Color.Transparent
        Me.btnuser.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnuser.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.btnuser.ForeColor = System.Drawing.Color.White
        Me.btnuser.Location = New System.Drawing.Point(7, 47)
        Me.btnuser.Name = "btnuser"
        Me.btnuser.Size = New System.Drawing.Size(115, 22)
        Me.btnuser.TabIndex = 10
        Me.btnuser.Text = "User Management"
        Me.btnuser.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnuser.UseVisualStyleBackColor = False
        Me.btnuser.Visible = False
        '
        'validate
        '
        Me.validate.BackColor = System.Drawing.Color.Transparent
        Me.validate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.validate.ForeColor = System.Drawing.Color.White
        Me.validate.Location = New System.Drawing.Point(44, 524)
        Me.validate.Name = "validate"
        Me.validate.Size = New System.Drawing.Size(435, 61)
        Me.validate.TabIndex = 53
        Me.validate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.validate.Visible = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.White
        Me.btnclose.Location = New System.Drawing.Point(402, 220)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(35, 30)
        Me.btnclose.TabIndex = 8
        Me.btnclose.Text = "X"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(123, 365)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 55
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(57, 259)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel1.TabIndex = 56
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Terms and Conditions"
        '
        'btnhelpdesk
        '
        Me.btnhelpdesk.BackColor = System.Drawing.Color.Transparent
        Me.btnhelpdesk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnhelpdesk.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnhelpdesk.ForeColor = System.Drawing.Color.White
        Me.btnhelpdesk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnhelpdesk.Location = New System.Drawing.Point(243, 422)
        Me.btnhelpdesk.Name = "btnhelpdesk"
        Me.btnhelpdesk.Size = New System.Drawing.Size(136, 23)
        Me.btnhelpdesk.TabIndex = 57
        Me.btnhelpdesk.Text = "Helpdesk "
        Me.btnhelpdesk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnhelpdesk.UseVisualStyleBackColor = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(81, 275)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LinkLabel2.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel2.TabIndex = 58
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "الشروط والأحكام"
        Me.LinkLabel2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(145, 448)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(67, 18)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "تسجيل جديد"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(271, 452)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(83, 18)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "مكتب المساعدة"
        '
        'frmmobilesearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.btnhelpdesk)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.validate)
        Me.Controls.Add(Me.btnuser)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.btnnewenrol)
        Me.Controls.Add(Me.btnsearch)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmmobilesearch"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents btnnewenrol As System.Windows.Forms.Button
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents btnuser As System.Windows.Forms.Button
    Friend WithEvents validate As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnhelpdesk As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
