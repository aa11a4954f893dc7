<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRedeempoins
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnEarnpoints = New System.Windows.Forms.Button
        Me.btnonlineredem = New System.Windows.Forms.Button
        Me.lblerror = New System.Windows.Forms.Label
        Me.btnhome = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(121, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 18)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Redeem Points"
        '
        'btnEarnpoints
        '
        Me.btnEarnpoints.BackColor = System.Drawing.Color.Transparent
        Me.btnEarnpoints.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEarnpoints.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEarnpoints.ForeColor = System.Drawing.Color.White
        Me.btnEarnpoints.Location = New System.Drawing.Point(91, 253)
        Me.btnEarnpoints.Name = "btnEarnpoints"
        Me.btnEarnpoints.Size = New System.Drawing.Size(169, 29)
        Me.btnEarnpoints.TabIndex = 69
        Me.btnEarnpoints.Text = "Redemption Request"
        Me.btnEarnpoints.UseVisualStyleBackColor = False
        '
        'btnonlineredem
        '
        Me.btnonlineredem.BackColor = System.Drawing.Color.Transparent
        Me.btnonlineredem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnonlineredem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnonlineredem.ForeColor = System.Drawing.Color.White
        Me.btnonlineredem.Location = New System.Drawing.Point(91, 288)
        Me.btnonlineredem.Name = "btnonlineredem"
        Me.btnonlineredem.Size = New System.Drawing.Size(169, 26)
        Me.btnonlineredem.TabIndex = 70
        Me.btnonlineredem.Text = "Online Redemption"
        Me.btnonlineredem.UseVisualStyleBackColor = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Transparent
        Me.lblerror.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(59, 391)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.Size = New System.Drawing.Size(243, 51)
        Me.lblerror.TabIndex = 71
        Me.lblerror.Visible = False
        '
        'btnhome
        '
        Me.btnhome.BackColor = System.Drawing.Color.Transparent
        Me.btnhome.BackgroundImage = My.Resources.Resources.home
        Me.btnhome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnhome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnhome.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btnhome.Location = New System.Drawing.Point(43, 195)
        Me.btnhome.Name = "btnhome"
        Me.btnhome.Size = New System.Drawing.Size(35, 30)
        Me.btnhome.TabIndex = 81
        Me.btnhome.UseVisualStyleBackColor = False
        '
        'frmRedeempoins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(438, 579)
        Me.Controls.Add(Me.btnhome)
        Me.Controls.Add(Me.lblerror)
        Me.Controls.Add(Me.btnonlineredem)
        Me.Controls.Add(Me.btnEarnpoints)
        Me.Controls.Add(Me.Label3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRedeempoins"
        Me.Text = "frmRedeempoins"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnEarnpoints As System.Windows.Forms.Button
    Friend WithEvents btnonlineredem As System.Windows.Forms.Button
    Friend WithEvents lblerror As System.Windows.Forms.Label
    Friend WithEvents btnhome As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
