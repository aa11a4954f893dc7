''' <summary>
''' A product-return form for a member. Each grid row holds a product, a size and a quantity, and
''' the product and size cells are combo boxes bound to lists read from the database. On OK,
''' checkinvoice checks the rows and prices each one at the member's tier in the markets of the
''' shop's city. If the member's redeemable balance covers the total, it writes one negative points
''' row per grid row under a single transaction number, then recalculates the member's totals. Every
''' query shares the same module-level strsql, command and adapter, so each query's parameters have
''' to be added after its own command is built. fillcombos binds only the last grid row, so a row
''' must be added before it is called.
''' </summary>
Public Class frmSalesreturn
    Private ComboColumn1 As DataGridViewComboBoxCell
    Protected _Languagedisplay As String
    Private i As Integer
    Private Sub txtinvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtinvoice.KeyDown
        ' Enter submits the same way the OK button does.
        If e.KeyCode = Keys.Enter Then
            Submit_Click(sender, e)
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Closes this form and then opens the member homepage through Show_Form.
    ''' </summary>
    Private Sub btnhome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.Click
        Me.Close()
        Show_Form(frmMemberHomepage)
    End Sub

    Private Sub Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Submit.Click
        Try
            ' Both the OK button and Enter in the invoice box end up here.
            checkinvoice()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Centers the form and starts the grid with one empty row whose combo lists are bound.
    ''' </summary>
    Private Sub frmSalesreturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterInParent(Me)
        Dim row As New DataGridViewRow()
        ' fillcombos binds the last row, so this row has to exist before it runs.
        gdearn.Rows.Add(row)
        fillcombos()
    End Sub
    ''' <summary>
    ''' Centers frm in its parent's client area, and the form must have a Parent. Higher clamps
    ''' negative offsets to 0: with a parent 800 wide and a form 1000 wide, (800 - 1000) / 2 = -100,
    ''' so Left becomes 0 and the form stays at the edge.
    ''' </summary>
    Public Sub CenterInParent(ByRef frm)
        frm.Left = Higher((frm.Parent.ClientSize.Width - frm.Width) / 2, 0)
        frm.Top = Higher((frm.Parent.ClientSize.Height - frm.Height) / 2, 0)
    End Sub
    ''' <summary>
    ''' Returns the larger of two late-bound values, and returns y when they are equal.
    ''' </summary>
    Public Function Higher(ByRef x, ByRef y)
        Higher = IIf(x > y, x, y)
    End Function

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Adds to whatever command was last assigned to the shared command, so a query's parameters
    ''' must be added only after that query's command is created. A Nothing value is sent as an
    ''' empty string.
    ''' </summary>
    Protected Shared Sub AddParameter(ByVal name As String, ByVal value As Object)
        command.Parameters.AddWithValue(name, If(value Is Nothing, "", value))
    End Sub

    ''' <summary>
    ''' The id that a product (column 0) or size (column 1) cell stands for. Under .NET a combo
    ''' cell's value is already the id (ValueMember); Mono's combo cells keep the picked name
    ''' (DisplayMember), at times its DataRowView, so the id is looked up in the cell's list. An
    ''' empty cell, or a name not in the list, gives Nothing, which compares equal to 0.
    ''' </summary>
    Protected Shared Function CellId(ByVal row As DataGridViewRow, ByVal column As Integer) As Object
        Dim cell = DirectCast(row.Cells(column), DataGridViewComboBoxCell)
        Dim list = TryCast(cell.DataSource, DataTable)
        If TypeOf cell.Value Is DataRowView Then
            ' A DataRowView holds the whole list row, so the id is read from its ValueMember
            ' column.
            Return DirectCast(cell.Value, DataRowView)(cell.ValueMember)
        ElseIf TypeOf cell.Value Is String Then
            If list IsNot Nothing Then
                For Each r As DataRow In list.Rows
                    ' The first list row whose display text matches wins, so two entries with the
                    ' same name both resolve to the first one's id.
                    If r(cell.DisplayMember).ToString() = cell.Value Then Return r(cell.ValueMember)
                Next
            End If
            Return Nothing
        End If
        ' Anything else, an id already or Nothing for an empty cell, passes through unchanged.
        Return cell.Value
    End Function

    ''' <summary>
    ''' The points of a grid row's product and size for the member's tier in the market of the
    ''' shop's city: no rows when there is no price row.
    ''' </summary>
    Protected Shared Function ItemPoints(ByVal row As DataGridViewRow) As DataTable
        Dim dtPoint As New DataTable()
        ' The market comes from a subquery, so a city in several markets can return several rows.
        ' checkinvoice reads only the first row.
        strsql = "select points from Item_pointmaster_Tier where item_id=@item and itemsize=@itemsize and market in (select market from [City_Marketwise] where citi_id=@city) and tierstatus=@tier"
        command = New SqlClient.SqlCommand(strsql, GetConnection)
        AddParameter("@item", CellId(row, 0))
        AddParameter("@itemsize", CellId(row, 1))
        AddParameter("@city", cityid)
        AddParameter("@tier", tierstatus)
        adapter.SelectCommand = command
        adapter.Fill(dtPoint)
        GetConnection.Close()
        Return dtPoint
    End Function

    ''' <summary>
    ''' Writes the member's totals in t_MemberMaster from the sums of the member's points rows.
    ''' </summary>
    Friend Shared Sub UpdateMemberTotals()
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
        ' An aggregate query without GROUP BY returns exactly one row, so Rows(0) exists even for
        ' a member with no points rows. Its sums are then NULL and are written as such.
        AddParameter("@normal", dt1.Rows(0).Item(0))
        AddParameter("@bonus", dt1.Rows(0).Item(1))
        AddParameter("@earned", dt1.Rows(0).Item(2))
        AddParameter("@remaining", dt1.Rows(0).Item(3))
        AddParameter("@mmid", memberid)
        command.ExecuteNonQuery()
        GetConnection.Close()
    End Sub

    ''' <summary>
    ''' The row checks of OK: each row has a product, a size and a quantity above 0 (else
    ''' qtyMessage), and no product and size stands twice. A failed check shows its message and
    ''' gives False.
    ''' </summary>
    Protected Function RowsChecked(ByVal qtyMessage As String) As Boolean
        ' The checks run row by row and stop at the first failure, so the message always concerns
        ' the earliest bad row.
        For a = 0 To gdearn.Rows.Count - 1
            If CellId(gdearn.Rows(a), 0) = 0 Then
                lblerror.Visible = True
                lblerror.Text = "Select a valid product / " & vbCrLf & "حدد المنتج الصالح"
                Return False
            End If
            If CellId(gdearn.Rows(a), 1) = 0 Then
                lblerror.Visible = True
                lblerror.Text = "Select a product size / " & vbCrLf & " حدد حجم المنتج"
                Return False
            End If
            ' The quantity cell is compared as a number through late binding.
            If gdearn.Rows(a).Cells(2).Value <= 0 Then
                lblerror.Visible = True
                lblerror.Text = qtyMessage
                Return False
            End If
        Next
        ' Each pair is compared once because b starts after a, so 4 rows give 6 comparisons.
        For a = 0 To gdearn.Rows.Count - 1
            For b = a + 1 To gdearn.Rows.Count - 1
                If CellId(gdearn.Rows(a), 0) = CellId(gdearn.Rows(b), 0) And CellId(gdearn.Rows(a), 1) = CellId(gdearn.Rows(b), 1) Then
                    lblerror.Visible = True
                    lblerror.Text = "Product selected multiple times / " & vbCrLf & " اختيار المنتج عدة مرات "
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Nothing is written until every row passes the checks, has a price and fits the balance. Any
    ''' exception is shown in lblerror.
    ''' </summary>
    Protected Overridable Sub checkinvoice()
        Try
            lblerror.Visible = False
            lblerror.Text = ""
            If Not RowsChecked("Enter the quantity to be returned / " & vbCrLf & " ادخل الكميه التي يمكن استرجاعها ") Then Exit Sub

            Dim dtMem As DataTable
            Dim balance As Double = 0
            Dim runningsum As Double = 0
            ' The balance is the sum of redeemable points across all of the member's rows.
            strsql = "select sum(thm_redeemablepoints) from t_Earnpointsmaster where THM_MMID=@mmid"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            AddParameter("@mmid", memberid)
            adapter.SelectCommand = command
            dtMem = New DataTable()
            adapter.Fill(dtMem)
            ' The sum is NULL when the member has no rows, so the balance stays 0 and the check
            ' below rejects the return.
            If dtMem.Rows.Count > 0 Then
                If Not IsDBNull(dtMem.Rows(0).Item(0)) Then
                    balance = dtMem.Rows(0).Item(0)
                Else
                    balance = 0
                End If
            End If
            GetConnection.Close()
            If balance <= 0 Then
                lblerror.Visible = True
                lblerror.Text = "Available points not sufficient / " & vbCrLf & "النقاط المتاحه ليست كافيه "
                Exit Sub
            End If

            ' Built from the shop number and the current time, and shared by every row inserted
            ' for this return so they can be grouped.
            TransNo = shopno & "-" & Now
            ' The first pass only prices rows. With a balance of 100, a row worth 10 points times
            ' 3 gives 30, and a row worth 25 times 3 brings the running sum to 105. That exceeds
            ' 100, so the message shows and nothing is written.
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim dtPoint As DataTable
                dtPoint = ItemPoints(gdearn.Rows(i))
                If dtPoint.Rows.Count > 0 Then
                    If Not IsDBNull(dtPoint.Rows(0).Item(0)) Then
                        runningsum = runningsum + (dtPoint.Rows(0).Item(0) * gdearn.Rows(i).Cells(2).Value)
                        If balance < runningsum Then
                            lblerror.Visible = True
                            lblerror.Text = "Available points not sufficient / " & vbCrLf & "النقاط المتاحه ليست كافيه "
                            Exit Sub
                        End If
                    Else
                        ' A price row with a NULL points value ends the submit with no message and
                        ' no insert.
                        Exit Sub
                    End If
                Else
                    ' A product and size with no price row for this tier and market also ends the
                    ' submit silently.
                    Exit Sub
                End If

            Next
            ' The second pass writes one row per grid row and queries ItemPoints again. It relies
            ' on the first pass having found a price row for each.
            For i As Integer = 0 To gdearn.Rows.Count - 1
                Dim dtPoint As DataTable
                Dim ItemNormal As Integer = 0
                Dim ItemBonus As Integer = 0
                Dim ItemTotal As Integer = 0
                dtPoint = ItemPoints(gdearn.Rows(i))
                ' Returned points are stored as negatives: a quantity of 3 at 10 points gives -30.
                ItemNormal = -1 * gdearn.Rows(i).Cells(2).Value * dtPoint.Rows(0)("points")
                ' The invoice number is stored empty, the campaign as '0' and the type as 'R'.
                strsql = "insert into t_Earnpointsmaster (THM_DT,THM_NORMALPOINTS,THM_SHOPNO,THM_INVNO,THM_USER,THM_QTY, THM_ITEM,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_ITEMPOINT,THM_MMID,THM_REDEEMABLEPOINTS,THM_CAMPID,THM_ITEMSIZE,THM_TRANSID,THM_TRANSTYPE) values (@dt,@normal,@shopno,'',@user,@qty,@item,"
                ' Bonus is always 0 here, so the total equals the normal points.
                ItemTotal = ItemNormal + ItemBonus
                strsql = strsql & "@bonus,@total,@itempoint,@mmid,@redeem,'0',@itemsize,@transid,'R')"
                command = New SqlClient.SqlCommand(strsql, GetConnection)
                ' The date is sent as the text form of Now.
                AddParameter("@dt", CStr(Now))
                AddParameter("@normal", ItemNormal)
                AddParameter("@shopno", shopno)
                AddParameter("@user", userid)
                AddParameter("@qty", -1 * gdearn.Rows(i).Cells(2).Value)
                AddParameter("@item", CellId(gdearn.Rows(i), 0))
                AddParameter("@bonus", ItemBonus)
                AddParameter("@total", ItemTotal)
                AddParameter("@itempoint", dtPoint.Rows(0)("points"))
                AddParameter("@mmid", memberid)
                ' Redeemable points equal the negative total, so the member's redeemable sum falls
                ' by the returned points.
                AddParameter("@redeem", ItemTotal)
                AddParameter("@itemsize", CellId(gdearn.Rows(i), 1))
                AddParameter("@transid", TransNo)
                command.ExecuteNonQuery()

            Next
            ' The totals are recalculated only after every row is inserted, so they include this
            ' return.
            UpdateMemberTotals()
            ' The form closes and the confirmation form opens only after everything succeeds.
            Me.Close()
            Show_Form(frmsalesreturnconfirmed)
        Catch ex As Exception
            lblerror.Visible = True
            lblerror.Text = ex.Message
        End Try
    End Sub

    '***** CELL CONTENT CLICK ****
    Private Sub gdearn_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gdearn.CellContentClick
        ' Column 7 removes the clicked row, and column 6 adds a new row after the last one.
        Try
            lblerror.Text = ""
            If gdearn.Rows.Count > 0 Then
                If gdearn.Rows.Count > 1 Then
                    If e.ColumnIndex = 7 Then
                        gdearn.Rows.RemoveAt(e.RowIndex)
                    End If
                ElseIf gdearn.Rows.Count = 1 And e.ColumnIndex = 7 Then
                    ' When the only row is removed, the grid is rebuilt with a fresh empty row and
                    ' bound lists, so it always keeps at least one row.
                    gdearn.Rows.Clear()
                    Dim row As New DataGridViewRow()
                    gdearn.Rows.Add(row)
                    fillcombos()
                End If
            End If

            If e.ColumnIndex = 6 Then
                Dim a As Integer = 0
                If gdearn.CurrentRow.Index = gdearn.Rows.Count - 1 Then
                    ' A new row is added only if the last row has a product, a size and a
                    ' non-empty quantity, and does not repeat another row's product and size.
                    If CellId(gdearn.CurrentRow, 0) <> 0 And CellId(gdearn.CurrentRow, 1) <> 0 And gdearn.CurrentRow.Cells(2).Value <> "" Then
                        For a = 0 To gdearn.Rows.Count - 1
                            If a <> gdearn.CurrentRow.Index Then
                                If CellId(gdearn.CurrentRow, 0) = CellId(gdearn.Rows(a), 0) And CellId(gdearn.CurrentRow, 1) = CellId(gdearn.Rows(a), 1) Then
                                    lblerror.Visible = True
                                    lblerror.Text = "Product selected multiple times / " & vbCrLf & "اختيار المنتج عدة مرات"
                                    Exit Sub
                                End If
                            End If
                        Next
                        Dim row As New DataGridViewRow
                        gdearn.Rows.Add(row)
                        fillcombos()
                        ' Moves focus to the product cell of the new row.
                        gdearn.CurrentCell = gdearn.Item(0, gdearn.Rows.Count - 1)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Binds the product list (active items ordered by their second column) and the full size list
    ''' to the last row only. The display column follows _Languagedisplay, and the values are
    ''' item_id and id. An empty query result leaves that cell without a list.
    ''' </summary>
    Private Sub fillcombos()
        Dim dtt As DataTable
        Dim dtS As DataTable
        Try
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
            ' Every size is offered at first; gdearn_CellEnter narrows the list once a product is
            ' picked.
            strsql = "select * from t_Itemsize order by 2"
            command = New SqlClient.SqlCommand(strsql, GetConnection)
            adapter.SelectCommand = command
            dtS = New DataTable
            adapter.Fill(dtS)

            a = gdearn.Rows.Count - 1

            ' ComboColumn1 is left pointing at the last row's size cell, and gdearn_CellEnter
            ' reassigns it.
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


    Private Sub txtinvoice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtinvoice.TextChanged

    End Sub

    ''' <summary>
    ''' When the size cell is entered with a product picked, the size list is rebound from the
    ''' product's item_size. A value of "0" offers every size, and any other value offers only the
    ''' sizes whose sizeindication matches it.
    ''' </summary>
    Private Sub gdearn_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gdearn.CellEnter
        ''* code to change the size based on item selection *****

        Try
            Dim dtsize, dtsize1, dtsize2 As DataTable
            dtsize = New DataTable
            If gdearn.CurrentCell.ColumnIndex = 1 Then
                If CellId(gdearn.CurrentRow, 0) <> 0 Then
                    ''******getting size info from product master table***
                    strsql = "select item_size from " & itemtablename & " where item_id=@item"
                    command = New SqlClient.SqlCommand(strsql, GetConnection)
                    AddParameter("@item", CellId(gdearn.CurrentRow, 0))
                    adapter.SelectCommand = command

                    adapter.Fill(dtsize)
                    GetConnection.Close()
                    If Not IsDBNull(dtsize.Rows(0).Item(0)) Then
                        If dtsize.Rows(0).Item(0) = "0" Then

                            strsql = "select * from t_Itemsize order by 2"
                            command = New SqlClient.SqlCommand(strsql, GetConnection)
                            adapter.SelectCommand = command
                            dtsize1 = New DataTable
                            adapter.Fill(dtsize1)
                            ' i is the form-level field and holds the row being rebound.
                            i = gdearn.CurrentRow.Index

                            ComboColumn1 = DirectCast(gdearn.Rows(i).Cells(1), DataGridViewComboBoxCell)
                            ' The old list is cleared first, so an empty result leaves the cell
                            ' with no list rather than the previous one.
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
                            ' The product's item_size value is passed straight through as the
                            ' sizeindication filter.
                            strsql = "select * from t_Itemsize where sizeindication=@sizeindication"
                            command = New SqlClient.SqlCommand(strsql, GetConnection)
                            AddParameter("@sizeindication", dtsize.Rows(0).Item(0))
                            adapter.SelectCommand = command
                            dtsize2 = New DataTable
                            adapter.Fill(dtsize2)
                            i = gdearn.CurrentRow.Index

                            ComboColumn1 = DirectCast(gdearn.Rows(i).Cells(1), DataGridViewComboBoxCell)
                            ' Cleared for the same reason as in the "0" branch.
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

    Private Sub gdearn_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles gdearn.DataError

    End Sub

    Private Sub gdearn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gdearn.KeyDown
        Try
            Dim a As Integer = 0
            lblerror.Visible = False
            lblerror.Text = ""
            ' A new row is added only when Enter or Tab leaves the Qty column (index 2) of the last
            ' row.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If gdearn.CurrentRow.Index = gdearn.Rows.Count - 1 Then
                    ' These are the same conditions the column 6 click uses, with the extra rule
                    ' that the current cell must be Qty.
                    If CellId(gdearn.CurrentRow, 0) <> 0 And CellId(gdearn.CurrentRow, 1) <> 0 And gdearn.CurrentRow.Cells(2).Value <> "" And gdearn.CurrentCell.ColumnIndex = 2 Then
                        For a = 0 To gdearn.Rows.Count - 1
                            If a <> gdearn.CurrentRow.Index Then
                                If CellId(gdearn.CurrentRow, 0) = CellId(gdearn.Rows(a), 0) And CellId(gdearn.CurrentRow, 1) = CellId(gdearn.Rows(a), 1) Then
                                    lblerror.Visible = True
                                    lblerror.Text = "Product selected mutiple times / " & vbCrLf & " اختيار المنتج عدة مرات"
                                    Exit Sub
                                End If
                            End If
                        Next
                        ' Marking the key handled stops the grid's own Enter or Tab move from
                        ' following the new row.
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
    ''' input keys on the Qty cell of the last row lets gdearn_KeyDown add the next row there.
    ''' </summary>
    Private Sub gdearn_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles gdearn.PreviewKeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso gdearn.CurrentCell IsNot Nothing Then
            ' Other cells and rows keep the default Enter and Tab handling.
            If gdearn.CurrentCell.ColumnIndex = 2 And gdearn.CurrentCell.RowIndex = gdearn.Rows.Count - 1 Then
                e.IsInputKey = True
            End If
        End If
    End Sub
    Private Sub btnhome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhome.MouseHover
        ' The tooltip is set on each hover.
        ToolTip1.SetToolTip(btnhome, "Home")
    End Sub
    Private Sub ButtonLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLang.Click
        ' The language and the button caption are toggled separately; the caption switches on its
        ' own text.
        If Me._Languagedisplay = "Arabic" Then
            Me._Languagedisplay = "English"
        Else
            Me._Languagedisplay = "Arabic"
        End If
        If Me.ButtonLang.Text.Contains("Arabic") Then
            Me.ButtonLang.Text = "English"
        Else
            Me.ButtonLang.Text = "Arabic" & vbCrLf & "العربية"
        End If

        ' The grid is rebuilt with one empty row so the lists use the other language's display
        ' columns. Rows already entered are discarded.
        gdearn.Rows.Clear()
        Dim row As New DataGridViewRow()
        gdearn.Rows.Add(row)
        fillcombos()

    End Sub

    Private Sub lblerror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblerror.Click

    End Sub
End Class
