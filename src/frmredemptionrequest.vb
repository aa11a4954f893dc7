Imports System.Data.SqlClient
Public Class frmredemptionrequest
    ' The PointVoucherMaster rows listed, in the order of lstvoucher's items.
    Private vouchers As DataTable

    Private Sub frmredemptionrequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CenterInParent(Me)
            validate.Text = ""
            validate.Visible = False
            lblname.Text = membername
            ' After the text is set, because AutoSize changes the width it centres on.
            lblname.Left = (Me.ClientSize.Width / 2) - (lblname.Size.Width / 2)

            Dim redeemable As Double = RedeemablePoints()
            ' Shown as the homepage shows it: a negative sum as 0.
            If redeemable >= 0 Then
                lblRFR.Text = redeemable
            Else
                lblRFR.Text = 0
            End If

            strsql = "select * from PointVoucherMaster where country=@countryid order by points"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@countryid", If(countryid, ""))
            adapter.SelectCommand = command
            vouchers = New DataTable
            adapter.Fill(vouchers)
            GetConnection.Close()

            ' Items are added one by one, so none is selected until the user picks one.
            lstvoucher.Items.Clear()
            For Each row As DataRow In vouchers.Rows
                lstvoucher.Items.Add(row("points") & " - " & row("voucheramount"))
            Next
        Catch ex As Exception
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' The homepage's redeemable figure: the member's redeemable points, leaving out today's rows
    ''' unless they are 'R' rows, so a redemption counts at once. No rows give 0.
    ''' </summary>
    Private Function RedeemablePoints() As Double
        Dim member_ds As DataTable
        strsql = "select sum(thm_redeemablepoints) from t_Earnpointsmaster where THM_MMID=@memberid and (CAST(thm_dt AS varchar(12)) <> CAST(GETDATE() AS varchar(12)) OR THM_TRANSTYPE='R' )"
        command = New SqlCommand(strsql, GetConnection())
        command.Parameters.AddWithValue("@memberid", If(memberid, ""))
        adapter.SelectCommand = command
        member_ds = New DataTable
        adapter.Fill(member_ds)
        GetConnection.Close()
        If member_ds.Rows.Count > 0 AndAlso Not IsDBNull(member_ds.Rows(0).Item(0)) Then
            Return member_ds.Rows(0).Item(0)
        End If
        Return 0
    End Function

    Public Sub CenterInParent(ByRef frm As Object)
        ' Late bound, so frm must have a Parent when Load runs. Clamped at 0 so a form larger
        ' than its parent keeps its top-left corner visible.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Public Function Higher(ByRef x, ByRef y)
        Return IIf(x > y, x, y)
    End Function

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            validate.Visible = False
            validate.Text = ""
            If lstvoucher.SelectedIndex < 0 Then
                validate.Visible = True
                validate.Text = "Select a voucher / " & vbCrLf & "اختر القسيمة"
                Exit Sub
            End If
            Dim points = vouchers.Rows(lstvoucher.SelectedIndex).Item("points")

            ' Read again rather than taken from the label, so a redemption made since the screen
            ' opened counts.
            If RedeemablePoints() < points Then
                validate.Visible = True
                validate.Text = "Available points not sufficient / " & vbCrLf & "النقاط المتاحه ليست كافيه "
                Exit Sub
            End If

            ' One row: the points move from redeemable to redeemed; lifetime points stay as they are.
            strsql = "insert into t_Earnpointsmaster (THM_DT,THM_MMID,THM_SHOPNO,THM_INVNO,THM_USER,THM_NORMALPOINTS,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_REDEEMABLEPOINTS,THM_REDEEMEDPOINTS,THM_CAMPID,THM_TRANSID,THM_TRANSTYPE) " & _
                     "values (getdate(),@mmid,@shopno,'',@user,0,0,0,@redeemable,@redeemed,'0',@transid,'R')"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@mmid", If(memberid, ""))
            command.Parameters.AddWithValue("@shopno", If(shopno, ""))
            command.Parameters.AddWithValue("@user", If(userid, ""))
            command.Parameters.AddWithValue("@redeemable", -points)
            command.Parameters.AddWithValue("@redeemed", points)
            command.Parameters.AddWithValue("@transid", shopno & "-" & Now)
            command.ExecuteNonQuery()
            GetConnection.Close()

            ' Member totals, as the sales return updates them.
            frmSalesreturn.UpdateMemberTotals()

            Me.Close()
            Show_Form(frmRedemptionconfirmations)
        Catch ex As Exception
            GetConnection.Close()
            validate.Visible = True
            validate.Text = ex.Message
        End Try
    End Sub

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub

    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
End Class
