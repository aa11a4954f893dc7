<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberHomepage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemberHomepage))
        Me.lblpoints = New System.Windows.Forms.Label
        Me.lblname = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnsalesreturn = New System.Windows.Forms.Button
        Me.btnUpdateinfo = New System.Windows.Forms.Button
        Me.btncustservice = New System.Windows.Forms.Button
        Me.btnransHistory = New System.Windows.Forms.Button
        Me.btnRedeempoints = New System.Windows.Forms.Button
        Me.btnEarnpoints = New System.Windows.Forms.Button
        Me.lblpointsavaiable = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblvoucher = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblredeemed = New System.Windows.Forms.Label
        Me.lblRFR = New System.Windows.Forms.Label
        Me.lblcurrency = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnback = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbltier = New System.Windows.Forms.Label
        Me.lblexpired = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbltierstatus = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbltraing = New System.Windows.Forms.Label
        Me.validate = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblpoints
        '
        Me.lblpoints.AutoSize = True
        Me.lblpoints.BackColor = System.Drawing.Color.Transparent
        Me.lblpoints.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpoints.ForeColor = System.Drawing.Color.Gold
        Me.lblpoints.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblpoints.Location = New System.Drawing.Point(347, 311)
        Me.lblpoints.Name = "lblpoints"
        Me.lblpoints.Size = New System.Drawing.Size(63, 13)
        Me.lblpoints.TabIndex = 79
        Me.lblpoints.Text = "lblpoints"
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.BackColor = System.Drawing.Color.Transparent
        Me.lblname.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Location = New System.Drawing.Point(217, 263)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(72, 18)
        Me.lblname.TabIndex = 77
        Me.lblname.Text = "lblname"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(64, 416)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Available Points / النقاط المتوفرة :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(64, 311)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(318, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Lifetime Points Earned / نقاط المكتبسة مدى الحياة :"
        '
        'btnsalesreturn
        '
        Me.btnsalesreturn.BackColor = System.Drawing.Color.Transparent
        Me.btnsalesreturn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnsalesreturn.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnsalesreturn.ForeColor = System.Drawing.Color.White
        Me.btnsalesreturn.Location = New System.Drawing.Point(332, 480)
        Me.btnsalesreturn.Name = "btnsalesreturn"
        Me.btnsalesreturn.Size = New System.Drawing.Size(124, 46)
        Me.btnsalesreturn.TabIndex = 70
        Me.btnsalesreturn.Text = "Sales Return /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " المبيعات المسترجعه"
        Me.btnsalesreturn.UseVisualStyleBackColor = False
        '
        'btnUpdateinfo
        '
        Me.btnUpdateinfo.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateinfo.FlatAppearance.BorderSize = 0
        Me.btnUpdateinfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpdateinfo.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnUpdateinfo.ForeColor = System.Drawing.Color.White
        Me.btnUpdateinfo.Location = New System.Drawing.Point(332, 530)
        Me.btnUpdateinfo.Name = "btnUpdateinfo"
        Me.btnUpdateinfo.Size = New System.Drawing.Size(124, 46)
        Me.btnUpdateinfo.TabIndex = 73
        Me.btnUpdateinfo.Text = "Update Info /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " تحديث المعلومات"
        Me.btnUpdateinfo.UseVisualStyleBackColor = False
        '
        'btncustservice
        '
        Me.btncustservice.BackColor = System.Drawing.Color.Transparent
        Me.btncustservice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btncustservice.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btncustservice.ForeColor = System.Drawing.Color.White
        Me.btncustservice.Location = New System.Drawing.Point(200, 530)
        Me.btncustservice.Name = "btncustservice"
        Me.btncustservice.Size = New System.Drawing.Size(124, 46)
        Me.btncustservice.TabIndex = 72
        Me.btncustservice.Text = "Customer Service /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " خدمة العملاء "
        Me.btncustservice.UseVisualStyleBackColor = False
        '
        'btnransHistory
        '
        Me.btnransHistory.BackColor = System.Drawing.Color.Transparent
        Me.btnransHistory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnransHistory.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnransHistory.ForeColor = System.Drawing.Color.White
        Me.btnransHistory.Location = New System.Drawing.Point(69, 530)
        Me.btnransHistory.Name = "btnransHistory"
        Me.btnransHistory.Size = New System.Drawing.Size(124, 46)
        Me.btnransHistory.TabIndex = 71
        Me.btnransHistory.Text = "Transaction History/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " تاريخ المعاملة"
        Me.btnransHistory.UseVisualStyleBackColor = False
        '
        'btnRedeempoints
        '
        Me.btnRedeempoints.BackColor = System.Drawing.Color.Transparent
        Me.btnRedeempoints.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRedeempoints.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnRedeempoints.ForeColor = System.Drawing.Color.White
        Me.btnRedeempoints.Location = New System.Drawing.Point(200, 480)
        Me.btnRedeempoints.Name = "btnRedeempoints"
        Me.btnRedeempoints.Size = New System.Drawing.Size(124, 46)
        Me.btnRedeempoints.TabIndex = 69
        Me.btnRedeempoints.Text = "Redeem Points /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  استبدال النقاط"
        Me.btnRedeempoints.UseVisualStyleBackColor = False
        '
        'btnEarnpoints
        '
        Me.btnEarnpoints.BackColor = System.Drawing.Color.Transparent
        Me.btnEarnpoints.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnEarnpoints.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnEarnpoints.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEarnpoints.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnEarnpoints.ForeColor = System.Drawing.Color.White
        Me.btnEarnpoints.Location = New System.Drawing.Point(68, 480)
        Me.btnEarnpoints.Name = "btnEarnpoints"
        Me.btnEarnpoints.Size = New System.Drawing.Size(125, 46)
        Me.btnEarnpoints.TabIndex = 68
        Me.btnEarnpoints.Text = "Earn Points / كسب النقاط"
        Me.btnEarnpoints.UseVisualStyleBackColor = False
        '
        'lblpointsavaiable
        '
        Me.lblpointsavaiable.AutoSize = True
        Me.lblpointsavaiable.BackColor = System.Drawing.Color.Transparent
        Me.lblpointsavaiable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpointsavaiable.ForeColor = System.Drawing.Color.Gold
        Me.lblpointsavaiable.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblpointsavaiable.Location = New System.Drawing.Point(347, 416)
        Me.lblpointsavaiable.Name = "lblpointsavaiable"
        Me.lblpointsavaiable.Size = New System.Drawing.Size(111, 13)
        Me.lblpointsavaiable.TabIndex = 82
        Me.lblpointsavaiable.Text = "points available"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(64, 458)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Amount / المبلغ :"
        '
        'lblvoucher
        '
        Me.lblvoucher.AutoSize = True
        Me.lblvoucher.BackColor = System.Drawing.Color.Transparent
        Me.lblvoucher.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvoucher.ForeColor = System.Drawing.Color.Gold
        Me.lblvoucher.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblvoucher.Location = New System.Drawing.Point(347, 458)
        Me.lblvoucher.Name = "lblvoucher"
        Me.lblvoucher.Size = New System.Drawing.Size(60, 13)
        Me.lblvoucher.TabIndex = 85
        Me.lblvoucher.Text = "voucher"
        Me.lblvoucher.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(64, 437)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(228, 13)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Redeemable Points / استرداد النقاط:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gold
        Me.Label5.Location = New System.Drawing.Point(64, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(286, 13)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Total Points Redeemed / مجموع النقاط المستبدلة :"
        '
        'lblredeemed
        '
        Me.lblredeemed.AutoSize = True
        Me.lblredeemed.BackColor = System.Drawing.Color.Transparent
        Me.lblredeemed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblredeemed.ForeColor = System.Drawing.Color.Gold
        Me.lblredeemed.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblredeemed.Location = New System.Drawing.Point(347, 374)
        Me.lblredeemed.Name = "lblredeemed"
        Me.lblredeemed.Size = New System.Drawing.Size(89, 13)
        Me.lblredeemed.TabIndex = 88
        Me.lblredeemed.Text = "lblredeemed"
        '
        'lblRFR
        '
        Me.lblRFR.AutoSize = True
        Me.lblRFR.BackColor = System.Drawing.Color.Transparent
        Me.lblRFR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFR.ForeColor = System.Drawing.Color.Gold
        Me.lblRFR.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRFR.Location = New System.Drawing.Point(347, 437)
        Me.lblRFR.Name = "lblRFR"
        Me.lblRFR.Size = New System.Drawing.Size(24, 13)
        Me.lblRFR.TabIndex = 89
        Me.lblRFR.Text = "rfr"
        '
        'lblcurrency
        '
        Me.lblcurrency.AutoSize = True
        Me.lblcurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblcurrency.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcurrency.ForeColor = System.Drawing.Color.Gold
        Me.lblcurrency.Location = New System.Drawing.Point(173, 458)
        Me.lblcurrency.Name = "lblcurrency"
        Me.lblcurrency.Size = New System.Drawing.Size(0, 13)
        Me.lblcurrency.TabIndex = 90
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
        Me.btnback.TabIndex = 91
        Me.btnback.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(65, 243)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(99, 13)
        Me.LinkLabel1.TabIndex = 92
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Offers && Promotions"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gold
        Me.Label6.Location = New System.Drawing.Point(64, 332)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 13)
        Me.Label6.TabIndex = 93
        Me.Label6.Text = "Tier Points  /نقاط المستوى :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gold
        Me.Label7.Location = New System.Drawing.Point(64, 395)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(236, 13)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Expired Points / نقاط منتهية الصلاحية :"
        '
        'lbltier
        '
        Me.lbltier.AutoSize = True
        Me.lbltier.BackColor = System.Drawing.Color.Transparent
        Me.lbltier.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltier.ForeColor = System.Drawing.Color.Gold
        Me.lbltier.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbltier.Location = New System.Drawing.Point(347, 332)
        Me.lbltier.Name = "lbltier"
        Me.lbltier.Size = New System.Drawing.Size(46, 13)
        Me.lbltier.TabIndex = 95
        Me.lbltier.Text = "lbltier"
        '
        'lblexpired
        '
        Me.lblexpired.AutoSize = True
        Me.lblexpired.BackColor = System.Drawing.Color.Transparent
        Me.lblexpired.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexpired.ForeColor = System.Drawing.Color.Gold
        Me.lblexpired.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblexpired.Location = New System.Drawing.Point(347, 395)
        Me.lblexpired.Name = "lblexpired"
        Me.lblexpired.Size = New System.Drawing.Size(74, 13)
        Me.lblexpired.TabIndex = 96
        Me.lblexpired.Text = "poits exirt"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gold
        Me.Label8.Location = New System.Drawing.Point(64, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Tier Status / وضع الطبقة :"
        '
        'lbltierstatus
        '
        Me.lbltierstatus.AutoSize = True
        Me.lbltierstatus.BackColor = System.Drawing.Color.Transparent
        Me.lbltierstatus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltierstatus.ForeColor = System.Drawing.Color.Turquoise
        Me.lbltierstatus.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbltierstatus.Location = New System.Drawing.Point(347, 290)
        Me.lbltierstatus.Name = "lbltierstatus"
        Me.lbltierstatus.Size = New System.Drawing.Size(70, 13)
        Me.lbltierstatus.TabIndex = 98
        Me.lbltierstatus.Text = "tierstatus"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gold
        Me.Label9.Location = New System.Drawing.Point(64, 353)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(226, 13)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "Trainings Attended  / حضر التدريب :"
        '
        'lbltraing
        '
        Me.lbltraing.AutoSize = True
        Me.lbltraing.BackColor = System.Drawing.Color.Transparent
        Me.lbltraing.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltraing.ForeColor = System.Drawing.Color.Gold
        Me.lbltraing.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbltraing.Location = New System.Drawing.Point(347, 353)
        Me.lbltraing.Name = "lbltraing"
        Me.lbltraing.Size = New System.Drawing.Size(120, 13)
        Me.lbltraing.TabIndex = 100
        Me.lbltraing.Text = "training attended"
        '
        'validate
        '
        Me.validate.BackColor = System.Drawing.Color.Transparent
        Me.validate.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.validate.ForeColor = System.Drawing.Color.White
        Me.validate.Location = New System.Drawing.Point(59, 580)
        Me.validate.Name = "validate"
        Me.validate.Size = New System.Drawing.Size(378, 49)
        Me.validate.TabIndex = 101
        Me.validate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.validate.Visible = False
        '
        'frmMemberHomepage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.validate)
        Me.Controls.Add(Me.lbltraing)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbltierstatus)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblexpired)
        Me.Controls.Add(Me.lbltier)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnback)
        Me.Controls.Add(Me.lblcurrency)
        Me.Controls.Add(Me.lblRFR)
        Me.Controls.Add(Me.lblredeemed)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblvoucher)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblpointsavaiable)
        Me.Controls.Add(Me.lblpoints)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnsalesreturn)
        Me.Controls.Add(Me.btnUpdateinfo)
        Me.Controls.Add(Me.btncustservice)
        Me.Controls.Add(Me.btnransHistory)
        Me.Controls.Add(Me.btnRedeempoints)
        Me.Controls.Add(Me.btnEarnpoints)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMemberHomepage"
        Me.Text = "frmMemberHomepage"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblpoints As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnsalesreturn As System.Windows.Forms.Button
    Friend WithEvents btnUpdateinfo As System.Windows.Forms.Button
    Friend WithEvents btncustservice As System.Windows.Forms.Button
    Friend WithEvents btnransHistory As System.Windows.Forms.Button
    Friend WithEvents btnRedeempoints As System.Windows.Forms.Button
    Friend WithEvents btnEarnpoints As System.Windows.Forms.Button
    Friend WithEvents lblpointsavaiable As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblvoucher As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblredeemed As System.Windows.Forms.Label
    Friend WithEvents lblRFR As System.Windows.Forms.Label
    Friend WithEvents lblcurrency As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnback As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbltier As System.Windows.Forms.Label
    Friend WithEvents lblexpired As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbltierstatus As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbltraing As System.Windows.Forms.Label
    Friend WithEvents validate As System.Windows.Forms.Label
End Class
