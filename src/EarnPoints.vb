''' <summary>
''' Earns points for the member on an invoice: frmSalesreturn's counterpart, with the same grid
''' of product, size and quantity, but the rows are booked positive with THM_TRANSTYPE 'E' and
''' the member needs no balance. frmearntransview then lists the transaction (TransNo) in the
''' language chosen here (displaylang).
''' </summary>
Public Class EarnPoints
    Private ComboColumn1 As DataGridViewComboBoxCell
    Private _Languagedisplay As String
    Private i As Integer

    Private Sub txtinvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtinvoice.KeyDown
        ' Key 13 is Enter, which submits the same way the OK button does.
        If e.KeyCode = 13 Then
            Submit_Click(sender, e)
        End If
    End Sub

    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        ' checkinvoice reports its own errors in lblerror, so nothing further is shown here.
        Try
            checkinvoice()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EarnPoints_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        ' Each opening starts in English, and displaylang follows it so that frmearntransview
        ' does not list in the language of an earlier transaction.
        _Languagedisplay = "English"
        displaylang = _Languagedisplay
        ' The grid disallows user-added rows, and fillcombos binds only the last row, so a row
        ' must exist before the call.
        Dim row As New DataGridViewRow()
        gdearn.Rows.Add(row)
        fillcombos()
    End Sub
    Public Sub CenterInParent(ByRef frm)
        ' Centres the form in its parent, clamped at 0 so a form larger than its parent is not
        ' pushed off the top or left. The form must have a parent when it loads.
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    Public Function Higher(ByRef x, ByRef y)
        Higher = IIf(x > y, x, y)
    End Function

    Private Sub AddParameter(ByVal name As String, ByVal value As Object)
        ' Every call adds to whichever command was created last, so the command must be built
        ' before its parameters. Nothing is sent as an empty string.
        command.Parameters.AddWithValue(name, If(value Is Nothing, "", value))
    End Sub


    Private Sub checkinvoice()
        Try
            lblerror.Visible = False
            lblerror.Text = ""
            If txtinvoice.Text.Trim() = "" Then
                lblerror.Visible = True
                lblerror.Text = "Enter the invoice number / " & vbCrLf & "أدخل رقم الفاتورة"
                Exit Sub
            End If
            ' An unselected combo cell gives Nothing, which compares equal to 0, so empty product
            ' or size cells are caught here. The quantity must be a whole number above 0, as
            ' points are booked positive.
            For a = 0 To gdearn.Rows.Count - 1
                If frmSalesreturn.CellId(gdearn.Rows(a), 0) = 0 Then
                    lblerror.Visible = True
                    lblerror.Text = "Select a valid product / " & vbCrLf & "حدد المنتج الصالح"
                    Exit Sub
                End If
                If frmSalesreturn.CellId(gdearn.Rows(a), 1) = 0 Then
                    lblerror.Visible = True
                    lblerror.Text = "Select a product size / " & vbCrLf & " حدد حجم المنتج"
                    Exit Sub
                End If
                Dim qty As Object = gdearn.Rows(a).Cells(2).Value
                If Not IsNumeric(qty) OrElse Val(qty) <= 0 OrElse Val(qty) <> Int(Val(qty)) Then
                    lblerror.Visible = True
                    lblerror.Text = "Enter the quantity purchased / " & vbCrLf & " أدخل الكمية المشتراة "
                    Exit Sub
                End If
            Next
            ' A duplicate is the same product and the same size. The same product in a different
            ' size is allowed.
            For a = 0 To gdearn.Rows.Count - 1
                For b = a + 1 To gdearn.Rows.Count - 1
                    If frmSalesreturn.CellId(gdearn.Rows(a), 0) = frmSalesreturn.CellId(gdearn.Rows(b), 0) And frmSalesreturn.CellId(gdearn.Rows(a), 1) = frmSalesreturn.CellId(gdearn.Rows(b), 1) Then
                        lblerror.Visible = True
                        lblerror.Text = "Product selected multiple times / " & vbCrLf & " اختيار المنتج عدة مرات "
                        Exit Sub
                    End If
                Next
            Next

            ' First pass prices every row; nothing is inserted until each row has its points for
            ' the member's tier in the market of the shop's city. For example, 10 points a piece
            ' and a quantity of 3 earn 30.
            Dim rowpoints(gdearn.Rows.Count - 1) As Double
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim dtPoint As DataTable
                strsql = "select points from Item_pointmaster_Tier where item_id=@item and itemsize=@itemsize and market in (select market from [City_Marketwise] where citi_id=@city) and tierstatus=@tier"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                AddParameter("@item", frmSalesreturn.CellId(gdearn.Rows(i), 0))
                AddParameter("@itemsize", frmSalesreturn.CellId(gdearn.Rows(i), 1))
                AddParameter("@city", cityid)
                AddParameter("@tier", tierstatus)
                adapter.SelectCommand = command
                dtPoint = New DataTable()
                adapter.Fill(dtPoint)
                GetConnection.Close()
                If dtPoint.Rows.Count = 0 OrElse IsDBNull(dtPoint.Rows(0).Item(0)) Then
                    lblerror.Visible = True
                    lblerror.Text = "No points are set for this product / " & vbCrLf & " لا توجد نقاط لهذا المنتج "
                    Exit Sub
                End If
                rowpoints(i) = dtPoint.Rows(0).Item(0)
            Next

            TransNo = ""
            ' One transaction id is shared by every row inserted for this invoice. The text of
            ' Now follows the current culture's date format.
            TransNo = shopno & "-" & Now
            Dim earnedon As Date = Now
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim ItemNormal As Integer = 0
                Dim ItemBonus As Integer = 0
                Dim ItemTotal As Integer = 0
                ItemTotal = gdearn.Rows(i).Cells(2).Value * rowpoints(i)
                ' Bonus is always 0 here, so the total and redeemable values equal the normal
                ' value.
                ItemNormal = ItemTotal + ItemBonus
                strsql = "insert into t_Earnpointsmaster (THM_DT,THM_NORMALPOINTS,THM_SHOPNO,THM_INVNO,THM_USER,THM_QTY, THM_ITEM,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_ITEMPOINT,THM_MMID,THM_REDEEMABLEPOINTS,THM_CAMPID,THM_ITEMSIZE,THM_TRANSID,THM_TRANSTYPE) values (@dt,@normal,@shopno,@invno,@user,@qty,@item,"
                strsql = strsql & "@bonus,@total,@itempoint,@mmid,@redeem,'0',@itemsize,@transid,'E')"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                AddParameter("@dt", earnedon)
                AddParameter("@normal", ItemTotal)
                AddParameter("@shopno", shopno)
                AddParameter("@invno", txtinvoice.Text.Trim())
                AddParameter("@user", userid)
                AddParameter("@qty", CInt(gdearn.Rows(i).Cells(2).Value))
                AddParameter("@item", frmSalesreturn.CellId(gdearn.Rows(i), 0))
                AddParameter("@bonus", ItemBonus)
                AddParameter("@total", ItemNormal)
                AddParameter("@itempoint", rowpoints(i))
                AddParameter("@mmid", memberid)
                AddParameter("@redeem", ItemNormal)
                AddParameter("@itemsize", frmSalesreturn.CellId(gdearn.Rows(i), 1))
                AddParameter("@transid", TransNo)
                command.ExecuteNonQuery()
            Next
            GetConnection.Close()
            Dim dt1 As DataTable
            ''*****updating the m/s record *******
            strsql = "select sum(THM_NORMALPOINTS),sum(THM_BONUSPOINTS),sum(THM_TOTALPOINTS),sum(THM_REDEEMABLEPOINTS) from t_Earnpointsmaster where THM_MMID=@mmid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            AddParameter("@mmid", memberid)
            adapter.SelectCommand = command
            dt1 = New DataTable()
            adapter.Fill(dt1)
            GetConnection.Close()
            strsql = "update t_MemberMaster set MM_TotNormalpoints=@normal,MM_TotBonusPoints=@bonus,MM_TotPointsEarned=@earned,MM_RemainingPoints=@remaining where MM_ID=@mmid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            AddParameter("@normal", dt1.Rows(0).Item(0))
            AddParameter("@bonus", dt1.Rows(0).Item(1))
            AddParameter("@earned", dt1.Rows(0).Item(2))
            AddParameter("@remaining", dt1.Rows(0).Item(3))
            AddParameter("@mmid", memberid)
            command.ExecuteNonQuery()
            GetConnection.Close()
            ' The form closes before the transaction view opens, so a failed step above keeps
            ' the form open with the error shown.
            Me.Close()
            Show_Form(frmearntransview)
        Catch ex As Exception
            lblerror.Visible = True
            lblerror.Text = ex.Message
        End Try
    End Sub

    '***** CELL CONTENT CLICK ****
    Private Sub gdearn_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gdearn.CellContentClick
        Try
            lblerror.Text = ""
            If gdearn.Rows.Count > 0 Then
                If gdearn.Rows.Count > 1 Then
                    ' Column 7 is the X (delete) button. Removing the only row replaces it with a
                    ' fresh bound row, so the grid never ends up empty.
                    If e.ColumnIndex = 7 Then
                        gdearn.Rows.RemoveAt(e.RowIndex)
                    End If
                ElseIf gdearn.Rows.Count = 1 And e.ColumnIndex = 7 Then
                    gdearn.Rows.Clear()
                    Dim row As New DataGridViewRow()
                    gdearn.Rows.Add(row)
                    fillcombos()
                End If
            End If

            ' Column 6 is the "+" button. A row is added only from the last row, and only once
            ' product, size and quantity are set and the pair is not already used.
            If e.ColumnIndex = 6 Then
                Dim a As Integer = 0
                If gdearn.CurrentRow.Index = gdearn.Rows.Count - 1 Then
                    If frmSalesreturn.CellId(gdearn.CurrentRow, 0) <> 0 And frmSalesreturn.CellId(gdearn.CurrentRow, 1) <> 0 And gdearn.CurrentRow.Cells(2).Value <> "" Then
                        For a = 0 To gdearn.Rows.Count - 1
                            If a <> gdearn.CurrentRow.Index Then
                                If frmSalesreturn.CellId(gdearn.CurrentRow, 0) = frmSalesreturn.CellId(gdearn.Rows(a), 0) And frmSalesreturn.CellId(gdearn.CurrentRow, 1) = frmSalesreturn.CellId(gdearn.Rows(a), 1) Then
                                    lblerror.Visible = True
                                    lblerror.Text = "Product selected multiple times / " & vbCrLf & "اختيار المنتج عدة مرات"
                                    Exit Sub
                                End If
                            End If
                        Next
                        Dim row As New DataGridViewRow
                        gdearn.Rows.Add(row)
                        fillcombos()
                        gdearn.CurrentCell = gdearn.Item(0, gdearn.Rows.Count - 1)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Binds the product and size lists of the last grid row only, so each added row needs its own
    ''' call. The display column follows the current language.
    ''' </summary>
    Private Sub fillcombos()
        Dim dtt As DataTable
        Dim dtS As DataTable
        Try
            ' Order by 2 sorts on the table's second column.
            strsql = "select * from " & itemtablename & " WHERE ACTIVE='Y' order by 2 "
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            dtt = New DataTable
            adapter.Fill(dtt)
            Dim a As Integer = gdearn.Rows.Count - 1

            Dim colCombo = DirectCast(gdearn.Rows(a).Cells(0), DataGridViewComboBoxCell)
            If dtt.Rows.Count > 0 Then
                colCombo.DataSource = dtt
                If _Languagedisplay = "Arabic" Then
                    colCombo.DisplayMember = "item_name_Arabic"
                Else
                    colCombo.DisplayMember = "item_name"
                End If
                colCombo.ValueMember = "item_id"
            End If
            strsql = "select * from t_Itemsize order by 2"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            dtS = New DataTable
            adapter.Fill(dtS)

            a = gdearn.Rows.Count - 1

            ComboColumn1 = DirectCast(gdearn.Rows(a).Cells(1), DataGridViewComboBoxCell)
            If dtS.Rows.Count > 0 Then
                ComboColumn1.DataSource = dtS
                If _Languagedisplay = "Arabic" Then
                    ComboColumn1.DisplayMember = "Sizename_Arabic"
                Else
                    ComboColumn1.DisplayMember = "Sizename"
                End If
                ComboColumn1.ValueMember = "id"
            End If
            GetConnection.Close()
        Catch ex As Exception
            lblerror.Text = ex.Message
        End Try

    End Sub

    Private Sub gdearn_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gdearn.CellEnter
        ''* code to change the size based on item selection *****
        ' The sizes offered are those of the current row's product, in the current row.

        Try
            Dim dtsize, dtsize1, dtsize2 As DataTable
            dtsize = New DataTable
            If gdearn.CurrentCell.ColumnIndex = 1 Then
                If frmSalesreturn.CellId(gdearn.CurrentRow, 0) <> 0 Then
                    ''******getting size info from product master table***
                    strsql = "select item_size from " & itemtablename & " where item_id=@item"
                    command = New SqlClient.SqlCommand(strsql, GetConnection)
                    AddParameter("@item", frmSalesreturn.CellId(gdearn.CurrentRow, 0))
                    adapter.SelectCommand = command

                    adapter.Fill(dtsize)
                    GetConnection.Close()
                    If Not IsDBNull(dtsize.Rows(0).Item(0)) Then
                        ' An item_size of "0" offers every size. Any other value limits the list
                        ' to sizes with that size indication.
                        If dtsize.Rows(0).Item(0) = "0" Then

                            strsql = "select * from t_Itemsize order by 2"
                            command = New SqlClient.SqlCommand(strsql, GetConnection)
                            adapter.SelectCommand = command
                            dtsize1 = New DataTable
                            adapter.Fill(dtsize1)
                            i = gdearn.CurrentRow.Index

                            ComboColumn1 = DirectCast(gdearn.Rows(i).Cells(1), DataGridViewComboBoxCell)
                            ' The old list is cleared first, so an empty query result leaves no
                            ' stale sizes to pick.
                            ComboColumn1.DataSource = Nothing

                            If dtsize1.Rows.Count > 0 Then

                                ComboColumn1.DataSource = dtsize1
                                If _Languagedisplay = "Arabic" Then
                                    ComboColumn1.DisplayMember = "Sizename_Arabic"
                                Else
                                    ComboColumn1.DisplayMember = "Sizename"
                                End If
                                ComboColumn1.ValueMember = "id"
                            End If
                            GetConnection.Close()
                        Else
                            strsql = "select * from t_Itemsize where sizeindication=@sizeindication"
                            command = New SqlClient.SqlCommand(strsql, GetConnection)
                            AddParameter("@sizeindication", dtsize.Rows(0).Item(0))
                            adapter.SelectCommand = command
                            dtsize2 = New DataTable
                            adapter.Fill(dtsize2)
                            i = gdearn.CurrentRow.Index

                            ComboColumn1 = DirectCast(gdearn.Rows(i).Cells(1), DataGridViewComboBoxCell)
                            ComboColumn1.DataSource = Nothing
                            If dtsize2.Rows.Count > 0 Then
                                ComboColumn1.DataSource = dtsize2
                                If _Languagedisplay = "Arabic" Then
                                    ComboColumn1.DisplayMember = "Sizename_Arabic"
                                Else
                                    ComboColumn1.DisplayMember = "Sizename"
                                End If
                                ComboColumn1.ValueMember = "id"
                            End If
                            GetConnection.Close()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its default error
    ''' dialog for cell value errors.
    ''' </summary>
    Private Sub gdearn_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles gdearn.DataError

    End Sub

    Private Sub gdearn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gdearn.KeyDown
        Try
            Dim a As Integer = 0
            lblerror.Visible = False
            lblerror.Text = ""
            ' Keys 13 and 9 are Enter and Tab. A new row is added only when leaving the Qty column
            ' (index 2) of the last row.
            If e.KeyCode = 13 Or e.KeyCode = 9 Then
                If gdearn.CurrentRow.Index = gdearn.Rows.Count - 1 Then
                    If frmSalesreturn.CellId(gdearn.CurrentRow, 0) <> 0 And frmSalesreturn.CellId(gdearn.CurrentRow, 1) <> 0 And gdearn.CurrentRow.Cells(2).Value <> "" And gdearn.CurrentCell.ColumnIndex = 2 Then
                        For a = 0 To gdearn.Rows.Count - 1
                            If a <> gdearn.CurrentRow.Index Then
                                If frmSalesreturn.CellId(gdearn.CurrentRow, 0) = frmSalesreturn.CellId(gdearn.Rows(a), 0) And frmSalesreturn.CellId(gdearn.CurrentRow, 1) = frmSalesreturn.CellId(gdearn.Rows(a), 1) Then
                                    lblerror.Visible = True
                                    lblerror.Text = "Product selected multiple times / " & vbCrLf & " اختيار المنتج عدة مرات"
                                    Exit Sub
                                End If
                            End If
                        Next
                        ' Marking the key handled stops the grid's own Enter or Tab move, which
                        ' would otherwise fight the move to the new row's first cell.
                        e.Handled = True
                        Dim row As New DataGridViewRow()
                        gdearn.Rows.Add(row)
                        fillcombos()
                        gdearn.CurrentCell = gdearn.Item(0, gdearn.Rows.Count - 1)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mono's grid takes Enter and Tab as dialog keys, so KeyDown never sees them. Marking them
    ''' input keys on the Qty cell of the last row lets gdearn_KeyDown add the next row there
    ''' (once the typed quantity is committed: the first Enter after typing commits it).
    ''' </summary>
    Private Sub gdearn_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles gdearn.PreviewKeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso gdearn.CurrentCell IsNot Nothing Then
            If gdearn.CurrentCell.ColumnIndex = 2 And gdearn.CurrentCell.RowIndex = gdearn.Rows.Count - 1 Then
                e.IsInputKey = True
            End If
        End If
    End Sub
    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
    ''' <summary>
    ''' The grid is cleared because display members are set only when rows are bound. Any rows
    ''' already entered are lost when the language changes. displaylang follows, so that
    ''' frmearntransview lists the names in the same language.
    ''' </summary>
    Private Sub ButtonLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLang.Click
        If Me._Languagedisplay = "Arabic" Then
            Me._Languagedisplay = "English"
        Else
            Me._Languagedisplay = "Arabic"
        End If
        displaylang = Me._Languagedisplay
        If Me.ButtonLang.Text.Contains("Arabic") Then
            Me.ButtonLang.Text = "English"
        Else
            Me.ButtonLang.Text = "Arabic" & vbCrLf & "العربية"
        End If

        gdearn.Rows.Clear()
        Dim row As New DataGridViewRow()
        gdearn.Rows.Add(row)
        fillcombos()

    End Sub
End Class
