<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EarnPoints
    Inherits frmSalesreturn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'txtinvoice
        '
        Me.txtinvoice.Location = New System.Drawing.Point(258, 313)
        Me.txtinvoice.Size = New System.Drawing.Size(150, 22)
        Me.txtinvoice.Visible = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(60, 317)
        Me.Label2.Size = New System.Drawing.Size(181, 14)
        Me.Label2.Text = "Invoice No / رقم الفاتورة"
        Me.Label2.Visible = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(196, 262)
        Me.Label4.Size = New System.Drawing.Size(108, 36)
        Me.Label4.Text = "Earn Points" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " كسب النقاط"
        '
        'Label6
        '
        Me.Label6.Text = "الكمية"
        '
        'EarnPoints
        '
        Me.Name = "EarnPoints"
        Me.Text = "EarnPoints"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
