<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EarnPoints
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EarnPoints))
        Me.txtinvoice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnhome = New System.Windows.Forms.Button()
        Me.Submit = New System.Windows.Forms.Button()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gdearn = New System.Windows.Forms.DataGridView()
        Me.ProductName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Size = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.THM_TOTALPOINTS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.THM_REDEEMABLEPOINTS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addnew = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.X = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonLang = New System.Windows.Forms.Button()
        CType(Me.gdearn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtinvoice
        '
        Me.txtinvoice.CausesValidation = False
        Me.txtinvoice.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtinvoice.Location = New System.Drawing.Point(258, 313)
        Me.txtinvoice.Name = "txtinvoice"
        Me.txtinvoice.Size = New System.Drawing.Size(150, 22)
        Me.txtinvoice.TabIndex = 82
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(60, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 14)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "Invoice No / رقم الفاتورة"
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
        Me.btnhome.Size = New System.Drawing.Size(29, 25)
        Me.btnhome.TabIndex = 84
        Me.btnhome.UseVisualStyleBackColor = False
        '
        'Submit
        '
        Me.Submit.BackColor = System.Drawing.Color.Transparent
        Me.Submit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Submit.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Submit.ForeColor = System.Drawing.Color.White
        Me.Submit.Location = New System.Drawing.Point(238, 532)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(41, 32)
        Me.Submit.TabIndex = 85
        Me.Submit.Text = "OK " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " موافق"
        Me.Submit.UseVisualStyleBackColor = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Transparent
        Me.lblerror.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(52, 567)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.Size = New System.Drawing.Size(400, 46)
        Me.lblerror.TabIndex = 86
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblerror.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(196, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(108, 36)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Earn Points" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " كسب النقاط"
        '
        'gdearn
        '
        Me.gdearn.AllowUserToAddRows = False
        Me.gdearn.AllowUserToOrderColumns = True
        Me.gdearn.AllowUserToResizeColumns = False
        Me.gdearn.BackgroundColor = System.Drawing.SystemColors.Desktop
        Me.gdearn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gdearn.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SunkenHorizontal
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gold
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gdearn.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gdearn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gdearn.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProductName, Me.Size, Me.Qty, Me.THM_TOTALPOINTS, Me.THM_REDEEMABLEPOINTS, Me.thm_id, Me.addnew, Me.X})
        Me.gdearn.EnableHeadersVisualStyles = False
        Me.gdearn.Location = New System.Drawing.Point(53, 364)
        Me.gdearn.Name = "gdearn"
        Me.gdearn.RowHeadersWidth = 4
        Me.gdearn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gdearn.Size = New System.Drawing.Size(407, 162)
        Me.gdearn.TabIndex = 88
        '
        'ProductName
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductName.DefaultCellStyle = DataGridViewCellStyle8
        Me.ProductName.Frozen = True
        Me.ProductName.HeaderText = "Product Name"
        Me.ProductName.MinimumWidth = 50
        Me.ProductName.Name = "ProductName"
        Me.ProductName.Width = 200
        '
        'Size
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Size.DefaultCellStyle = DataGridViewCellStyle9
        Me.Size.HeaderText = "Size"
        Me.Size.Name = "Size"
        Me.Size.Width = 80
        '
        'Qty
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle10
        Me.Qty.HeaderText = "Qty"
        Me.Qty.MaxInputLength = 3
        Me.Qty.Name = "Qty"
        Me.Qty.Width = 80
        '
        'THM_TOTALPOINTS
        '
        Me.THM_TOTALPOINTS.HeaderText = "THM_TOTALPOINTS"
        Me.THM_TOTALPOINTS.Name = "THM_TOTALPOINTS"
        Me.THM_TOTALPOINTS.Visible = False
        '
        'THM_REDEEMABLEPOINTS
        '
        Me.THM_REDEEMABLEPOINTS.HeaderText = "THM_REDEEMABLEPOINTS"
        Me.THM_REDEEMABLEPOINTS.Name = "THM_REDEEMABLEPOINTS"
        Me.THM_REDEEMABLEPOINTS.Visible = False
        '
        'thm_id
        '
        Me.thm_id.HeaderText = "thm_id"
        Me.thm_id.Name = "thm_id"
        Me.thm_id.Visible = False
        '
        'addnew
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.addnew.DefaultCellStyle = DataGridViewCellStyle11
        Me.addnew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.addnew.HeaderText = "+"
        Me.addnew.Name = "addnew"
        Me.addnew.Text = "+"
        Me.addnew.ToolTipText = "Add new"
        Me.addnew.UseColumnTextForButtonValue = True
        Me.addnew.Width = 20
        '
        'X
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Verdana", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Red
        Me.X.DefaultCellStyle = DataGridViewCellStyle12
        Me.X.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.X.HeaderText = "X"
        Me.X.Name = "X"
        Me.X.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.X.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.X.Text = "X"
        Me.X.ToolTipText = "Delete"
        Me.X.UseColumnTextForButtonValue = True
        Me.X.Width = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gold
        Me.Label6.Location = New System.Drawing.Point(356, 348)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "الكمية"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gold
        Me.Label5.Location = New System.Drawing.Point(288, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "الحجم"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(101, 348)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "اسم المنتج"
        '
        'ButtonLang
        '
        Me.ButtonLang.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLang.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonLang.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLang.ForeColor = System.Drawing.Color.White
        Me.ButtonLang.Location = New System.Drawing.Point(402, 220)
        Me.ButtonLang.Name = "ButtonLang"
        Me.ButtonLang.Size = New System.Drawing.Size(50, 31)
        Me.ButtonLang.TabIndex = 92
        Me.ButtonLang.Text = "Arabic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "العربية"
        Me.ButtonLang.UseVisualStyleBackColor = False
        '
        'EarnPoints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 659)
        Me.Controls.Add(Me.ButtonLang)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gdearn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblerror)
        Me.Controls.Add(Me.Submit)
        Me.Controls.Add(Me.btnhome)
        Me.Controls.Add(Me.txtinvoice)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "EarnPoints"
        Me.Text = "EarnPoints"
        CType(Me.gdearn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtinvoice As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnhome As System.Windows.Forms.Button
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents lblerror As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gdearn As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonLang As System.Windows.Forms.Button
    Friend WithEvents ProductName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Size As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents THM_TOTALPOINTS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents THM_REDEEMABLEPOINTS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents thm_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents addnew As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents X As System.Windows.Forms.DataGridViewButtonColumn
End Class
