''' <summary>
''' Earns points for the member on an invoice: frmSalesreturn's grid of product, size and quantity,
''' with the rows booked positive under THM_TRANSTYPE 'E' and no balance to check. frmearntransview
''' then lists the transaction (TransNo) in the language chosen here (displaylang).
''' </summary>
Public Class EarnPoints

    Private Sub EarnPoints_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each opening starts in English, so that frmearntransview does not list in the language
        ' of an earlier transaction.
        displaylang = "English"
    End Sub

    Private Sub ButtonLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLang.Click
        ' frmSalesreturn's handler has switched the grid's language already.
        displaylang = Me._Languagedisplay
    End Sub

    Protected Overrides Sub checkinvoice()
        Try
            lblerror.Visible = False
            lblerror.Text = ""
            If txtinvoice.Text.Trim() = "" Then
                lblerror.Visible = True
                lblerror.Text = "Enter the invoice number / " & vbCrLf & "أدخل رقم الفاتورة"
                Exit Sub
            End If
            If Not RowsChecked("Enter the quantity purchased / " & vbCrLf & " أدخل الكمية المشتراة ") Then Exit Sub

            ' First pass prices every row; nothing is inserted until each row has its points for
            ' the member's tier in the market of the shop's city. For example, 10 points a piece
            ' and a quantity of 3 earn 30.
            Dim rowpoints(gdearn.Rows.Count - 1) As Double
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim dtPoint As DataTable
                dtPoint = ItemPoints(gdearn.Rows(i))
                ' A row with no price row, or a null price, leaves the screen with no message.
                If dtPoint.Rows.Count = 0 OrElse IsDBNull(dtPoint.Rows(0).Item(0)) Then Exit Sub
                rowpoints(i) = dtPoint.Rows(0).Item(0)
            Next

            ' One transaction id is shared by every row inserted for this invoice. The text of
            ' Now follows the current culture's date format.
            TransNo = shopno & "-" & Now
            Dim earnedon As Date = Now
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim ItemNormal As Integer = 0
                Dim ItemBonus As Integer = 0
                Dim ItemTotal As Integer = 0
                ItemNormal = gdearn.Rows(i).Cells(2).Value * rowpoints(i)
                ' Bonus is always 0 here, so the total and redeemable values equal the normal
                ' value.
                ItemTotal = ItemNormal + ItemBonus
                strsql = "insert into t_Earnpointsmaster (THM_DT,THM_NORMALPOINTS,THM_SHOPNO,THM_INVNO,THM_USER,THM_QTY, THM_ITEM,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_ITEMPOINT,THM_MMID,THM_REDEEMABLEPOINTS,THM_CAMPID,THM_ITEMSIZE,THM_TRANSID,THM_TRANSTYPE) values (@dt,@normal,@shopno,@invno,@user,@qty,@item,"
                strsql = strsql & "@bonus,@total,@itempoint,@mmid,@redeem,'0',@itemsize,@transid,'E')"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                AddParameter("@dt", earnedon)
                AddParameter("@normal", ItemNormal)
                AddParameter("@shopno", shopno)
                AddParameter("@invno", txtinvoice.Text.Trim())
                AddParameter("@user", userid)
                AddParameter("@qty", gdearn.Rows(i).Cells(2).Value)
                AddParameter("@item", CellId(gdearn.Rows(i), 0))
                AddParameter("@bonus", ItemBonus)
                AddParameter("@total", ItemTotal)
                AddParameter("@itempoint", rowpoints(i))
                AddParameter("@mmid", memberid)
                AddParameter("@redeem", ItemTotal)
                AddParameter("@itemsize", CellId(gdearn.Rows(i), 1))
                AddParameter("@transid", TransNo)
                command.ExecuteNonQuery()
            Next
            GetConnection.Close()
            UpdateMemberTotals()
            ' The form closes before the transaction view opens, so a failed step above keeps
            ' the form open with the error shown.
            Me.Close()
            Show_Form(frmearntransview)
        Catch ex As Exception
            lblerror.Visible = True
            lblerror.Text = ex.Message
        End Try
    End Sub
End Class
