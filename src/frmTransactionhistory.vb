''' <summary>
''' Shows a member's name, their 25 newest transactions at the current shop and their total
''' redeemable points. On load the form centres itself in its parent and then calls fillgrid.
''' fillgrid runs three parameterised queries in turn, reusing the shared strsql, command, adapter
''' and connection, and closes the connection after each fill. Any exception stops the remaining
''' steps and shows its message in validate.
''' </summary>
Public Class frmTransactionhistory

    Private Sub frmTransactionhistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterInParent(Me)

        fillgrid()

    End Sub

    Public Function Higher(ByRef x, ByRef y)
        ' Returns y when the values are equal.
        Return IIf(x > y, x, y)
    End Function
    Public Sub CenterInParent(ByRef frm)
        ' Example: a parent 800 wide and a form 300 wide give Left 250; a form 900 wide would give
        ' -50, which is clamped to 0.
        frm.Left = Me.Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Me.Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    Private Sub fillgrid()
        Try

            strsql = "select MM_Name from  t_MemberMaster where MM_ID=@memberid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@memberid", memberid)
            adapter.SelectCommand = command
            Dim dtblname As DataTable = New DataTable()
            adapter.Fill(dtblname)
            GetConnection.Close()

            ' This needs a matching member row; without one, Rows(0) throws, and the grid and
            ' points are left unfilled.
            lblname.Text = dtblname.Rows(0)(0)

            strsql = "select top 25 * from Transactionhistory where memberid=@memberid and thm_shopno=@shopno order by thm_dt desc"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@memberid", memberid)
            command.Parameters.AddWithValue("@shopno", shopno)
            adapter.SelectCommand = command
            Dim dtblone As DataTable = New DataTable()
            adapter.Fill(dtblone)
            GetConnection.Close()

            For i As Integer = 0 To dtblone.Rows.Count - 1
                ' Cells are added in the order type1, description, total, so the grid's columns
                ' must follow that order.
                gdearn.Rows.Add(dtblone.Rows(i)("type1"), dtblone.Rows(i)("description"), dtblone.Rows(i)("total"))
            Next

            strsql = "SELECT sum(THM_REDEEMABLEPOINTS) from t_Earnpointsmaster where THM_MMID=@memberid"

            command = New SqlClient.SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@memberid", memberid)

            adapter.SelectCommand = command


            Dim dtblredeempoints As DataTable = New DataTable()

            adapter.Fill(dtblredeempoints)
            GetConnection.Close()

            lblmsg1.Visible = True
            Label1.Visible = True
            ' SUM over no matching rows still returns one row holding NULL, so that case appends
            ' "0".
            If dtblredeempoints.Rows.Count > 0 AndAlso Not IsDBNull(dtblredeempoints.Rows(0)(0)) Then
                lblmsg1.Text = lblmsg1.Text & "  " & dtblredeempoints.Rows(0)(0)

            Else
                lblmsg1.Text = lblmsg1.Text & "0"
            End If
        Catch ex As Exception
            validate.Text = ex.Message
        End Try
    End Sub
    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub
    Private Sub btnhome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(Me.btnhome, "Home")
    End Sub

    Private Sub validate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles validate.Click

    End Sub
End Class
