<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmredemptionrequest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmredemptionrequest))
        Me.btnhome = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblname = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRFR = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstvoucher = New System.Windows.Forms.ListBox()
        Me.Submit = New System.Windows.Forms.Button()
        Me.validate = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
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
        Me.btnhome.TabIndex = 5
        Me.btnhome.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(100, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 40)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Redemption Request / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "طلب الاستبدال"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.BackColor = System.Drawing.Color.Transparent
        Me.lblname.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Location = New System.Drawing.Point(217, 275)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(72, 18)
        Me.lblname.TabIndex = 7
        Me.lblname.Text = "lblname"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(64, 310)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(228, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Redeemable Points / استرداد النقاط:"
        '
        'lblRFR
        '
        Me.lblRFR.AutoSize = True
        Me.lblRFR.BackColor = System.Drawing.Color.Transparent
        Me.lblRFR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFR.ForeColor = System.Drawing.Color.Gold
        Me.lblRFR.Location = New System.Drawing.Point(347, 310)
        Me.lblRFR.Name = "lblRFR"
        Me.lblRFR.Size = New System.Drawing.Size(24, 13)
        Me.lblRFR.TabIndex = 9
        Me.lblRFR.Text = "rfr"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(64, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(372, 30)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Choose a voucher: points - amount / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اختر القسيمة: النقاط - المبلغ"
        '
        'lstvoucher
        '
        Me.lstvoucher.BackColor = System.Drawing.Color.Navy
        Me.lstvoucher.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lstvoucher.ForeColor = System.Drawing.Color.White
        Me.lstvoucher.FormattingEnabled = True
        Me.lstvoucher.ItemHeight = 14
        Me.lstvoucher.Location = New System.Drawing.Point(64, 372)
        Me.lstvoucher.Name = "lstvoucher"
        Me.lstvoucher.Size = New System.Drawing.Size(372, 130)
        Me.lstvoucher.TabIndex = 1
        '
        'Submit
        '
        Me.Submit.BackColor = System.Drawing.Color.Transparent
        Me.Submit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Submit.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Submit.ForeColor = System.Drawing.Color.White
        Me.Submit.Location = New System.Drawing.Point(200, 515)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(100, 46)
        Me.Submit.TabIndex = 2
        Me.Submit.Text = "OK / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "موافق"
        Me.Submit.UseVisualStyleBackColor = False
        '
        'validate
        '
        Me.validate.BackColor = System.Drawing.Color.Transparent
        Me.validate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.validate.ForeColor = System.Drawing.Color.White
        Me.validate.Location = New System.Drawing.Point(52, 570)
        Me.validate.Name = "validate"
        Me.validate.Size = New System.Drawing.Size(400, 46)
        Me.validate.TabIndex = 11
        Me.validate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.validate.Visible = False
        '
        'frmredemptionrequest
        '
        Me.AcceptButton = Me.Submit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.validate)
        Me.Controls.Add(Me.Submit)
        Me.Controls.Add(Me.lstvoucher)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRFR)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnhome)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmredemptionrequest"
        Me.Text = "frmredemptionrequest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnhome As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRFR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstvoucher As System.Windows.Forms.ListBox
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents validate As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
