''' <summary>
''' Shows the items of one earn-points transaction and the member's remaining points. On load the
''' form centers itself in its parent, hides the two message labels and calls fillgrid. fillgrid
''' queries the earn rows for TransNo, adds each item's name, quantity and points to gdearn while
''' summing the points, then sums redeemable points for memberid. Both totals are shown with English
''' and Arabic labels, and any exception's message goes to validate. The Home and Submit buttons
''' both close the form and show frmMemberHomepage.
''' </summary>
Public Class frmearntransview
Private Sub frmearntransview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterInParent(Me)
        lblmsg1.Visible = False
        lblmsg2.Visible = False
        Call fillgrid()
    End Sub
    Sub ShowRecords(ByVal dt As DataTable)
        gdearn.DataSource = dt
    End Sub
#Region "Center"
    ''' <summary>
    ''' Centers frm in its parent's client area and clamps Left and Top at zero. For example, a
    ''' parent width of 800 with a form width of 300 gives Left 250, while a form width of 900 gives
    ''' -50, which is clamped to 0.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm) 'Infront of Parent Screen Center
        frm.Left = Higher(((frm.Parent.ClientSize.Width - frm.Width) / 2), 0)
        frm.Top = Higher(((frm.Parent.ClientSize.Height - frm.Height) / 2), 0)
    End Sub
    ''' <summary>
    ''' Returns whichever value is larger, using a late-bound comparison, and returns y on a tie.
    ''' </summary>
    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function
#End Region
#Region "filtergview"
    Private Sub fillgrid()
        Try

            ' When TransNo is empty, no query runs and the labels stay hidden.
            If TransNo <> "" Then
                strsql = "SELECT dbo.t_Itemmaster.item_name + '-' + dbo.t_Itemsize.sizename AS item_name, dbo.t_Earnpointsmaster.THM_QTY, " & _
                         " dbo.t_Earnpointsmaster.THM_TOTALPOINTS " & _
                         " FROM dbo.t_Earnpointsmaster INNER JOIN dbo.t_Itemmaster ON dbo.t_Earnpointsmaster.THM_ITEM = dbo.t_Itemmaster.item_id INNER JOIN " & _
                         " dbo.t_Itemsize ON dbo.t_Earnpointsmaster.THM_ITEMSIZE = dbo.t_Itemsize.id " & _
                         " WHERE     (dbo.t_Earnpointsmaster.THM_TRANSID = @TransNo)"
                ' The Arabic name columns replace the English ones, but the alias and column order
                ' stay the same, so the loop below reads both queries the same way.
                If displaylang = "Arabic" Then
                    strsql = "SELECT dbo.t_Itemmaster.item_name_Arabic + '-' + dbo.t_Itemsize.sizename_Arabic AS item_name, dbo.t_Earnpointsmaster.THM_QTY, " & _
                             " dbo.t_Earnpointsmaster.THM_TOTALPOINTS " & _
                             " FROM dbo.t_Earnpointsmaster INNER JOIN dbo.t_Itemmaster ON dbo.t_Earnpointsmaster.THM_ITEM = dbo.t_Itemmaster.item_id INNER JOIN " & _
                             " dbo.t_Itemsize ON dbo.t_Earnpointsmaster.THM_ITEMSIZE = dbo.t_Itemsize.id " & _
                             " WHERE     (dbo.t_Earnpointsmaster.THM_TRANSID = @TransNo)"
                End If
                ''------- Compose the Select query.
                command = New SqlClient.SqlCommand(strsql, GetConnection())
                ' The transaction number is bound as a parameter rather than joined into the SQL
                ' text.
                command.Parameters.AddWithValue("@TransNo", TransNo)

                adapter.SelectCommand = command

                ''------- Use the SqlDataAdapter object to fill a
                ''------- DataTable object.
                Dim dt As New DataTable
                adapter.Fill(dt)
                GetConnection.Close()
                Dim pts As Double = 0
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Columns 0, 1 and 2 are the name, quantity and total points. They are added
                    ' as rows to the grid's own columns instead of binding the table.
                    gdearn.Rows.Add(dt.Rows(i)(0), dt.Rows(i)(1), dt.Rows(i)(2))
                    ' Builds the running total for this transaction, so rows of 10 and 15 points
                    ' give 25.
                    pts = pts + dt.Rows(i)(2)
                Next
                ' Remaining points are summed over every earn row of the member, not only the rows
                ' of this transaction.
                strsql = "SELECT sum(THM_REDEEMABLEPOINTS) from t_Earnpointsmaster where THM_MMID = @MemberId"
                ''------- Compose the Select query.
                command = New SqlClient.SqlCommand(strsql, GetConnection())
                command.Parameters.AddWithValue("@MemberId", memberid)

                adapter.SelectCommand = command

                ''------- Use the SqlDataAdapter object to fill a
                ''------- DataTable object.
                Dim dt1 As New DataTable
                adapter.Fill(dt1)
                GetConnection.Close()
                lblmsg1.Visible = True
                lblmsg2.Visible = True
                Label1.Visible = True
                Label2.Visible = True
                lblmsg1.Text = "Total points earned now : " & pts
                Label1.Text = "    إجمالي النقاط المدخولة الان "
                lblmsg2.Text = "Remaining Points : " & dt1.Rows(0)(0)
                Label2.Text = " النقاط المتبقية  "
            End If

        Catch ex As Exception
            ' A failure in either query is reported in validate instead of being raised.
            validate.Text = ex.Message
        End Try
    End Sub
#End Region
    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        ' The Submit button below does the same thing.
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub
    Private Sub gdearn_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gdearn.CellContentDoubleClick

    End Sub
    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
    Private Sub lblmsg2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblmsg2.Click
    End Sub
    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub
End Class
