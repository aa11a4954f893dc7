' Fills a member's home screen with their name, tier name, training count and points figures, plus
' a voucher amount worked out from redeemable points and the country's currency. Each figure comes
' from its own parameterized query, run through shared command, adapter and connection variables
' and keyed by the shared member, country and tier values, which must be set before the form
' loads. Any exception during loading stops the remaining queries and shows its message in the
' validate label. The buttons close this form and open another through Show_Form, and the link
' opens a referral page through the system's default handler.
Imports System.Data.SqlClient
Public Class frmMemberHomepage

    Private Sub frmMemberHomepage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            CenterInParent(Me)
            lblname.Text = ""

            validate.Text = ""
            lblname.Text = membername
            ' Centres the name over the background image, not the form: a 600-pixel image and a
            ' 200-pixel label give Left = 200.
            lblname.Left = ((Me.BackgroundImage.Width) / 2) - ((lblname.Size.Width) / 2)
            Dim blocks As Double
            Dim voucher_value, whole_blocks, voucher_total, remainder As Integer
            Dim ds, flow_ds, member_ds, range, status_ds, tier_ds, expired_ds As DataTable
            Dim i As Integer
            lblvoucher.Text = "0"


            'tier status master code
            strsql = "select * from Tier_Value_Name_master where tier_value=@tierstatus"
            ' Every query below replaces the shared command and reassigns it to the shared adapter
            ' before Fill, so each step needs these three statements in this order.
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@tierstatus", If(tierstatus, ""))
            adapter.SelectCommand = command
            status_ds = New DataTable
            adapter.Fill(status_ds)

            ' A tier with no row in the master leaves the tier name blank.
            If status_ds.Rows.Count > 0 AndAlso IsDBNull(status_ds.Rows(0).Item(0)) = False Then
                ' The shared tier value is overwritten with the first column of the matched row,
                ' so code that reads it later sees the master's value.
                tierstatus = status_ds.Rows(0).Item(0)
                ' A negative value in that first column leaves the tier name blank even though a
                ' row matched.
                If status_ds.Rows(0).Item(0) >= 0 Then
                    lbltierstatus.Text = status_ds.Rows(0).Item("tier_name")
                Else
                    lbltierstatus.Text = ""
                End If
            Else

                lbltierstatus.Text = ""

            End If

            lbltraing.Text = nooftraining

            'tier points
            strsql = " select MM_ID,datediff(day,cast(convert(varchar(10), MM_Tierdate, 112) as datetime),cast(convert(varchar(10), getdate(), 112) as datetime)) as tierdiff " & _
                        " from t_membermaster where mm_id=@memberid"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            flow_ds = New DataTable
            adapter.Fill(flow_ds)

            ' Sums normal points from midnight one year ago up to midnight tomorrow, so today's
            ' rows are included; ISNULL turns no rows into 0.
            strsql = "select isnull(sum(thm_normalpoints),0) from t_Earnpointsmaster where THM_MMID=@memberid and   THM_DT between cast(convert(varchar(10),DateAdd(yy, -1, GetDate()),112) as datetime) and   cast(convert(varchar(10), getdate() + 1, 112) as datetime) "
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            tier_ds = New DataTable()
            adapter.Fill(tier_ds)

            ' An aggregate query with no GROUP BY always returns exactly one row, so Rows(0)
            ' exists here; the check only guards a NULL sum.
            If IsDBNull(tier_ds.Rows(0).Item(0)) = False Then
                If tier_ds.Rows(0).Item(0) >= 0 Then
                    lbltier.Text = tier_ds.Rows(0).Item(0)
                Else
                    lbltier.Text = 0
                End If
            Else
                lbltier.Text = 0
            End If

            ' Covers every row of the member, with no date limit; no rows gives NULL, which is
            ' shown as 0, as is a negative sum.
            strsql = "select sum(thm_expiredpoints) from t_Earnpointsmaster where THM_MMID=@memberid"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            expired_ds = New DataTable
            adapter.Fill(expired_ds)

            If IsDBNull(expired_ds.Rows(0).Item(0)) = False Then
                If expired_ds.Rows(0).Item(0) >= 0 Then
                    lblexpired.Text = expired_ds.Rows(0).Item(0)
                Else
                    lblexpired.Text = 0
                End If
            Else
                lblexpired.Text = 0
            End If

            ' Casting a datetime to varchar(12) keeps the date text but not the time, so rows
            ' dated today are left out unless their type is 'R'.
            strsql = "select sum(thm_redeemablepoints) from t_Earnpointsmaster where THM_MMID=@memberid and (CAST(thm_dt AS varchar(12)) <> CAST(GETDATE() AS varchar(12)) OR THM_TRANSTYPE='R' )"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            member_ds = New DataTable
            adapter.Fill(member_ds)

            If IsDBNull(member_ds.Rows(0).Item(0)) = False Then
                If member_ds.Rows(0).Item(0) >= 0 Then
                    lblRFR.Text = member_ds.Rows(0).Item(0)
                Else
                    lblRFR.Text = 0
                End If
            Else
                lblRFR.Text = 0
            End If

            'calculating the iterating points
            strsql = "select * from PointVoucherMaster where country=@countryid order by points"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@countryid", If(countryid, ""))
            adapter.SelectCommand = command
            range = New DataTable
            adapter.Fill(range)

            ' Reuses the redeemable balance fetched above, so this block must stay after that
            ' query.
            If IsDBNull(member_ds.Rows(0).Item(0)) = False Then
                If range.Rows.Count > 0 Then
                    ' Every row is visited and later rows overwrite the label, so the last branch
                    ' taken decides the amount. If no branch is taken, such as a balance of 500 to
                    ' 2499 that no row covers, the label keeps its earlier value, first "0".
                    For i = 0 To range.Rows.Count - 1

                        ' This test comes first, so balances of 0 to 499 always give 0 whatever
                        ' the rows hold.
                        If member_ds.Rows(0).Item(0) >= 0 And member_ds.Rows(0).Item(0) <= 499 Then
                            lblvoucher.Text = 0

                        ElseIf member_ds.Rows(0).Item(0) >= range.Rows(i).Item("minvalue") And member_ds.Rows(0).Item(0) <= range.Rows(i).Item("maxvalue") Then
                            lblvoucher.Text = range.Rows(i).Item("voucheramount")
                        ElseIf member_ds.Rows(0).Item(0) >= 2500 Then

                            ' For example, 5300 points give 2.65 blocks, which truncate to 2 whole
                            ' blocks of 2000.
                            blocks = member_ds.Rows(0).Item(0) / 2000
                            whole_blocks = Math.Truncate(blocks)
                            For l = 0 To range.Rows.Count - 1
                                If range.Rows(l).Item("points") = 2000 Then
                                    ' If no row has exactly 2000 points, voucher_value stays 0 and
                                    ' the whole blocks add nothing.
                                    voucher_value = range.Rows(l).Item("voucheramount")

                                    Exit For
                                End If
                            Next
                            voucher_total = whole_blocks * voucher_value
                            ' Continuing the example, 5300 - 2 * 2000 = 1300, which falls in the
                            ' 1300-1999 band and adds the amount of the third row.
                            remainder = member_ds.Rows(0).Item(0) - (whole_blocks * 2000)
                            If remainder >= 0 And remainder <= 499 Then
                                lblvoucher.Text = voucher_total
                            ElseIf remainder >= 500 And remainder < 900 Then
                                ' Rows 0, 1 and 2 are taken by position, the query's order of
                                ' points. If there are fewer than three rows, the exception ends
                                ' the load.
                                voucher_total = voucher_total + range.Rows(0).Item("voucheramount")

                                lblvoucher.Text = voucher_total
                            ElseIf remainder >= 900 And remainder < 1300 Then
                                voucher_total = voucher_total + range.Rows(1).Item("voucheramount")
                                lblvoucher.Text = voucher_total
                            ElseIf remainder >= 1300 And remainder < 2000 Then
                                voucher_total = voucher_total + range.Rows(2).Item("voucheramount")

                                lblvoucher.Text = voucher_total
                            End If


                        End If
                    Next

                End If
            End If

            'available points
            strsql = "select sum(thm_redeemedpoints) from t_earnpointsmaster where thm_MMID=@memberid"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            ds = New DataTable
            adapter.Fill(ds)
            If IsDBNull(ds.Rows(0).Item(0)) = False Then
                lblredeemed.Text = ds.Rows(0).Item(0)
            Else
                lblredeemed.Text = 0
            End If

            ' Unlike the redeemable figure above, these sums include every row, today's rows too,
            ' so the two redeemable labels can differ.
            strsql = "select SUM(THM_TOTALPOINTS),SUM(THM_REDEEMABLEPOINTS) from t_earnpointsmaster where thm_MMID=@memberid"
            command = New SqlCommand(strsql, GetConnection())
            command.Parameters.AddWithValue("@memberid", If(memberid, ""))
            adapter.SelectCommand = command
            ds = New DataTable
            adapter.Fill(ds)
            If IsDBNull(ds.Rows(0).Item(0)) = False Then
                lblpoints.Text = ds.Rows(0).Item(0)
            Else
                lblpoints.Text = "0"
            End If

            If IsDBNull(ds.Rows(0).Item(1)) = False Then
                lblpointsavaiable.Text = ds.Rows(0).Item(1)
            Else
                lblpointsavaiable.Text = "0"
            End If

            strsql = "Select COUNTRY_CURRENCY from T_COUNTRY WHERE COUNTRY_ID=@countryid"
            command = New SqlCommand(strsql, GetConnection)
            command.Parameters.AddWithValue("@countryid", If(countryid, ""))
            adapter.SelectCommand = command
            ds = New DataTable
            adapter.Fill(ds)
            GetConnection.Close()

            ' A country with no row or a NULL currency leaves the currency label as designed.
            If ds.Rows.Count > 0 Then

                If Not IsDBNull(ds.Rows(0).Item(0)) Then

                    lblcurrency.Text = "(" & ds.Rows(0).Item(0) & ")"
                End If
            End If


        Catch ex As Exception
            ' Labels filled before the failing step keep their values; those after it keep their
            ' design-time text.
            validate.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Late-bound through Object, so frm needs a non-null Parent at run time; if it has none, the
    ''' exception is caught by the Load handler.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm As Object)
        ' Higher keeps the position at 0 or more: a parent 800 wide and a form 1000 wide give
        ' -100, which becomes 0.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub

    Function Higher(ByRef x, ByRef y)
        ' IIf evaluates both arguments and returns the larger of x and y, or y when they are
        ' equal.
        Higher = IIf(x > y, x, y)
    End Function

    ''' <summary>
    ''' Each navigation button closes this form first and then shows the target form through
    ''' Show_Form.
    ''' </summary>
    Private Sub btnEarnpoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEarnpoints.Click
        Me.Close()

        Show_Form(EarnPoints)

    End Sub

    Private Sub btnRedeempoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedeempoints.Click
        Me.Close()
        Show_Form(frmredemptionrequest)

    End Sub

    Private Sub btnransHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnransHistory.Click
        Me.Close()
        Show_Form(frmTransactionhistory)

    End Sub

    Private Sub btncustservice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncustservice.Click
        Me.Close()
        Show_Form(frmcustomerservice)

    End Sub

    Private Sub btnUpdateinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateinfo.Click
        Me.Close()
        Show_Form(frmupdatememberinfo)

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub btnsalesreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsalesreturn.Click

        Me.Close()

        Show_Form(frmSalesreturn)

    End Sub

    Private Sub btnclose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(Me.btnback, "Back")
    End Sub


    Private Sub btnback_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback.Click
        Me.Close()
        ' Clears the previous search text so the search form opens empty.
        frmmobilesearch.txtsearch.Text = ""
        Show_Form(frmmobilesearch)
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub btnback_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnback.MouseHover
        ToolTip1.SetToolTip(Me.btnback, "Back")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Builds the referral address from the portal address in the application settings plus
            ' the shared shop and member values.
            Dim smsurl As String = My.Settings.PortalAddress & "/referral/Referralpage.aspx?shopid=" & shopno & "&memberid=" & memberid
            System.Diagnostics.Process.Start(smsurl)
        Catch ex As Exception
        End Try
    End Sub
End Class
