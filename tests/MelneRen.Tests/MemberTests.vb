Imports System.Linq
Imports System.Reflection
Imports MelneRen.My

' The member screens, driven from the login as a user goes, on
' members and t_Earnpointsmaster rows that each test inserts itself. Shop 1 of the sample data
' (country 1: code 971, 12-digit mobiles, cards 4971xxxxxx, AED; city 1 in market 1) and its
' PointVoucherMaster and Item_pointmaster_Tier rows are the program's setting here.
Public Class MemberTests
    ''' A member alone with its card and mobile (older copies and their rows removed); its MM_ID.
    Private Function Member(card As String, mobile As String, Optional name As String = "Test Member",
                            Optional tier As Integer = 1, Optional trainings As Integer = 0) As Integer
        ' Earning rows go first, because the subquery finds them through member rows that the next
        ' delete removes. Any member holding either the card or the mobile is removed, so the new
        ' member is the only match for both.
        Sql("delete from t_Earnpointsmaster where THM_MMID in (select MM_ID from t_MemberMaster where MM_CardNo=@p0 or MM_Mobile=@p1)", card, mobile)
        Sql("delete from t_MemberMaster where MM_CardNo=@p0 or MM_Mobile=@p1", card, mobile)
        ' Every member is enrolled at shop 1, with Indian nationality and English language; tier
        ' and trainings default to 1 and 0.
        Sql("insert into t_MemberMaster (MM_Name,MM_Mobile,MM_CardNo,MM_Nationality,MM_Language,MM_EnrollDate,MM_ShopNo,MM_Tier,MM_TrainingsAttended) values (@p0,@p1,@p2,'Indian','English',getdate(),1,@p3,@p4)", name, mobile, card, tier, trainings)
        ' MM_ID is read back by card because the database assigns it on insert.
        Return Sql("select MM_ID from t_MemberMaster where MM_CardNo=@p0", card).Rows(0)(0)
    End Function

    ''' One points row, days ago; total = normal (no bonus).
    Private Sub Points(mm As Integer, days As Double, type As String, normal As Integer, redeemable As Integer,
                       Optional redeemed As Integer = 0, Optional expired As Integer = 0, Optional shop As Integer = 1,
                       Optional item As Integer = 1, Optional size As Integer = 1)
        ' @p5 fills both normal and total points and bonus is 0, so total equals normal; THM_DT is
        ' that many days before now, and 0.5 gives twelve hours back.
        Sql("insert into t_Earnpointsmaster (THM_DT,THM_MMID,THM_SHOPNO,THM_ITEM,THM_ITEMSIZE,THM_NORMALPOINTS,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_REDEEMABLEPOINTS,THM_REDEEMEDPOINTS,THM_EXPIREDPOINTS,THM_TRANSTYPE) values (@p0,@p1,@p2,@p3,@p4,@p5,0,@p5,@p6,@p7,@p8,@p9)",
            Now.AddDays(-days), mm, shop, item, size, normal, redeemable, redeemed, expired, type)
    End Sub

    ''' Searches from the search screen (logging in if it is not shown); the homepage, or Nothing.
    Private Function Home(search As String) As frmMemberHomepage
        ' Reuses the search screen when it is shown, so a test can go Back and search again
        ' without logging in a second time.
        Dim s = If(Shown(Of frmmobilesearch)(), LogIn())
        s.txtsearch.Text = search
        s.btnsearch.PerformClick()
        ' When the search fails, no homepage is shown and the result is Nothing.
        Return Shown(Of frmMemberHomepage)()
    End Function

    ''' Raises a control's event as Windows would (OnKeyDown, OnCellContentClick, ...).
    Private Sub Raise(target As Control, method As String, e As EventArgs)
        ' Calls the control's protected On method, so it raises its event and the form's handlers
        ' run as they would on user input.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Function Figures(h As frmMemberHomepage) As String
        ' Labels are joined with single spaces, so an empty label leaves two spaces in a row, and
        ' an empty validate label leaves a trailing space.
        Return String.Join(" ", {h.lblname.Text, h.lbltierstatus.Text, h.lbltraing.Text, h.lbltier.Text, h.lblexpired.Text,
                                 h.lblRFR.Text, h.lblvoucher.Text, h.lblredeemed.Text, h.lblpoints.Text, h.lblpointsavaiable.Text, h.lblcurrency.Text, h.validate.Text})
    End Function

    <Fact>
    Sub SearchFindsAMemberByCardAndByMobile()
        Member("4971500001", "971580000001", "Card Holder")
        Dim h = Home("4971500001")
        Assert.Equal({"Card Holder", "", "(AED)"}, {h.lblname.Text, h.validate.Text, h.lblcurrency.Text})
        h.btnback.PerformClick()
        Dim s = Shown(Of frmmobilesearch)()
        Assert.Equal("", s.txtsearch.Text)
        s.txtsearch.Text = "971580000001"
        ' Pressing Enter in the search box searches just as the button does.
        Raise(s.txtsearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("Card Holder", Shown(Of frmMemberHomepage)().lblname.Text)
    End Sub

    <Fact>
    Sub SearchMessages()
        Member("4971500002", "971580000002")
        Dim s = LogIn()
        Dim msg = Function(text As String)
                      s.txtsearch.Text = text
                      s.btnsearch.PerformClick()
                      Assert.Null(Shown(Of frmMemberHomepage)())
                      ' Only the part before the first slash is compared, after trimming.
                      Return s.validate.Text.Split("/"c)(0).Trim()
                  End Function
        Assert.Equal("Enter the number to be searched", msg(""))
        ' 497150000 has nine digits and fails the card format; ten-digit cards that match no card,
        ' including one with a different prefix, are reported as not found instead.
        Assert.Equal("Invalid member card number", msg("497150000"))
        Assert.Equal("Member card number not found", msg("4971599999"))
        Assert.Equal("Member card number not found", msg("4966500002")) ' another country's card
        ' Eleven digits fail the mobile format; a twelve-digit number with another country code is
        ' reported as not found, not invalid.
        Assert.Equal("Invalid mobile number", msg("97158000000"))
        Assert.Equal("Mobile number not found.", msg("971589999999"))
        Assert.Equal("Mobile number not found.", msg("966580000002")) ' another country's code
        Assert.Equal("Eg: 97150xxxxxxx/4971xxxxxx", s.Label2.Text)
    End Sub

    <Fact>
    Sub EnrolSavesTheMemberUnderTheNextCardAndOpensItsHomepage()
        Sql("delete from t_MemberMaster where MM_Mobile='971580000010'")
        ' The expected card is one more than the largest last six digits of any card: if that
        ' maximum were 500050, the new card would be 4971500051.
        Dim last = Sql("select MM_CardNo from t_MemberMaster where MM_CardNo is not null").Rows.Cast(Of DataRow)().
            Max(Function(r) Val(Right(r(0), 6)))
        LogIn().btnnewenrol.PerformClick()
        Dim f = Shown(Of frmnewmember)()
        Assert.Equal("4971", f.txtcardfirstpart.Text)
        f.txtname.Text = "new member"
        f.txtmobile.Text = "0580000010"
        f.cmbnationality.Text = "Indian"
        f.cmblang.Text = "Arabic"
        ' The first Submit only opens the confirmation panel; the assertion message shows the
        ' validation text when it does not open.
        f.Submit.PerformClick()
        Assert.True(f.Panel1.Visible, f.validate.Text)
        ' No closes the panel without saving, as the empty select below confirms.
        f.btnno.PerformClick()
        Assert.False(f.Panel1.Visible)
        Assert.Equal(0, Sql("select MM_ID from t_MemberMaster where MM_Mobile='971580000010'").Rows.Count)
        f.Submit.PerformClick()
        f.btnyes.PerformClick()
        Dim saved = Sql("select MM_Name,MM_CardNo,MM_Nationality,MM_Language,MM_ShopNo from t_MemberMaster where MM_Mobile='971580000010'").Rows(0)
        Dim card = "4971" & (last + 1).ToString("000000")
        ' The name is saved title-cased (new member becomes New Member), and the mobile entered as
        ' 0580000010 is stored as 971580000010.
        Assert.Equal({"New Member", card, "Indian", "Arabic", "1"}, saved.ItemArray.Select(Function(v) CStr(v)).ToArray())
        Shown(Of frmenrollsuccess)().Submit.PerformClick()
        Dim h = Shown(Of frmMemberHomepage)()
        ' A new member shows Silver and zero in every figure; the trailing space is the empty
        ' validate label.
        Assert.Equal("New Member Silver 0 0 0 0 0 0 0 0 (AED) ", Figures(h))
        h.btnback.PerformClick()
        Assert.Equal("New Member", Home(card).lblname.Text)
    End Sub

    <Fact>
    Sub EnrolMessagesAndBack()
        Member("4971500011", "971580000011")
        LogIn().btnnewenrol.PerformClick()
        Dim f = Shown(Of frmnewmember)()
        Dim msg = Function(name As String, mobile As String)
                      f.txtname.Text = name
                      f.txtmobile.Text = mobile
                      f.Submit.PerformClick()
                      Assert.False(f.Panel1.Visible)
                      Return f.validate.Text.Split("/"c)(0).Trim()
                  End Function
        Assert.Equal("Enter member name", msg("", "0580000012"))
        ' A name containing a digit is refused.
        Assert.Equal("Invalid Name", msg("Member 2", "0580000012"))
        Assert.Equal("Enter mobile", msg("Member", ""))
        Assert.Equal("Invalid mobile number", msg("Member", "05800x0012"))
        Assert.Equal("Mobile number already existing", msg("Member", "0580000011"))
        ' The number without its leading 0 is matched to the same existing mobile, so both forms
        ' are treated as one before the duplicate check.
        Assert.Equal("Mobile number already existing", msg("Member", "580000011"))
        ' Nine characters that start with 0 pass the format check but fail the length check.
        Assert.Equal("Enter valid mobile number", msg("Member", "058000001"))
        f.btnback.PerformClick()
        Assert.NotNull(Shown(Of frmmobilesearch)())
    End Sub

    <Fact>
    Sub HomepageShowsTheMembersFigures()
        Dim mm = Member("4971500020", "971580000020", "Figure Member", 3, 4)
        Points(mm, 400, "E", 100, 0, expired:=100)  ' before the tier year
        Points(mm, 300, "E", 700, 700)
        Points(mm, 10, "R", -50, -50)               ' a sales return
        Points(mm, 0, "E", 200, 200)                ' today's earning: not yet redeemable
        ' Tier points 700-50+200=850 leave out the 400-day row; redeemable 700-50-500=150 leaves
        ' out today's earning but not today's redemption; lifetime 100+700-50+200=950; available
        ' 0+700-50+200-500=350; 150 is under 500, so no voucher.
        Points(mm, 0, "R", 0, -500, redeemed:=500)  ' today's redemption: counts at once
        ' name tier trainings tier-points expired redeemable voucher redeemed lifetime available currency
        Assert.Equal("Figure Member Platinum 4 850 100 150 0 500 950 350 (AED) ", Figures(Home("4971500020")))
        Shown(Of frmMemberHomepage)().btnback.PerformClick()
        ' Tier 0 gives an empty tier label, hence the double space; 600 points five days old are
        ' all redeemable and fall in the 500-899 bracket, a voucher of 5.
        Points(Member("4971500022", "971580000022", "No Tier", 0), 5, "E", 600, 600) ' a tier with no name
        Assert.Equal("No Tier  0 600 0 600 5 0 600 600 (AED) ", Figures(Home("4971500022")))
    End Sub

    <Fact>
    Sub VoucherFollowsPointVoucherMaster()
        Dim mm = Member("4971500021", "971580000021")
        Points(mm, 0, "E", 5000, 5000) ' today's: left out of the redeemable points
        Dim voucher = Function(value As Integer)
                          ' Each round removes the last item-2 row, so one five-day-old earning of
                          ' the given value sits beside today's 5000 points, which the expected
                          ' figures leave out.
                          Sql("delete from t_Earnpointsmaster where THM_MMID=@p0 and THM_ITEM=2", mm)
                          Points(mm, 5, "E", value, value, item:=2)
                          Dim h = Home("4971500021")
                          Dim result = h.lblRFR.Text & " " & h.lblvoucher.Text
                          h.btnback.PerformClick()
                          Return result
                      End Function
        ' under 500: none; a bracket's amount; from 2500 each 2000 gives the 2000 row's 25 and the
        ' remainder 500-899 / 900-1299 / 1300-1999 adds the first / second / third row's amount.
        Dim expected = {{0, 0}, {499, 0}, {500, 5}, {899, 5}, {900, 10}, {1300, 15}, {1999, 15}, {2000, 25}, {2499, 25},
                        {2500, 30}, {3299, 35}, {3999, 40}, {4100, 50}, {5000, 60}, {7600, 90}}
        ' For example, 4100 is two 2000s for 2 x 25 = 50, and its remainder of 100 adds nothing;
        ' 7600 is 3 x 25 = 75 plus 15 for a remainder of 1600, 90 in all.
        For i = 0 To expected.GetLength(0) - 1
            Assert.Equal(expected(i, 0) & " " & expected(i, 1), voucher(expected(i, 0)))
        Next
    End Sub

    <Fact>
    Sub HistoryShowsTheNewest25AtThisShopAndTheBalanceOfAll()
        Dim mm = Member("4971500030", "971580000030", "History Member")
        ' The shop-2 row is left out of the grid but counted in the balance.
        Points(mm, 0.5, "E", 1000, 1000, shop:=2)              ' another shop: balance only
        Points(mm, 1, "R", 0, -300, redeemed:=300)
        Points(mm, 2, "R", -40, -40, item:=1, size:=2)
        For d = 3 To 30
            Points(mm, d, "E", d, d, item:=2, size:=1)
        Next
        Home("4971500030").btnransHistory.PerformClick()
        Dim t = Shown(Of frmTransactionhistory)()
        Assert.Equal("History Member", t.lblname.Text)
        ' Each grid row becomes type|item-size|points for comparison.
        Dim rows = t.gdearn.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value)).ToList()
        ' Shop 1 has 30 rows (days 1 to 30); the newest 25 are the redemption, the return and the
        ' earnings of days 3 to 25, so the last row shows 25.
        Assert.Equal(25, rows.Count)
        Assert.Equal({"Redemption|Voucher|-300", "Return|Interior Emulsion-4 Litre|-40", "Earn|Exterior Paint-1 Litre|3"}, rows.Take(3))
        Assert.Equal("Earn|Exterior Paint-1 Litre|25", rows(24))
        ' The balance covers every shop: 1000 from shop 2, minus 300 redeemed and 40 returned,
        ' plus 3+4+...+30 = 462.
        Assert.Equal(" Your Balance Points :  " & (1000 - 340 + 462), t.lblmsg1.Text)
        t.btnhome.PerformClick()
        Assert.Equal("History Member", Shown(Of frmMemberHomepage)().lblname.Text)
    End Sub

    <Fact>
    Sub UpdateInfoBacksUpTheRowAndSavesTheFields()
        Dim mm = Member("4971500040", "971580000040", "Old Name")
        ' Any earlier backup of this MM_ID is removed, so the counts below see only this test's
        ' backup.
        Sql("delete from t_MemberMasterBackup where MM_ID=@p0", mm)
        Home("4971500040").btnUpdateinfo.PerformClick()
        Dim u = Shown(Of frmupdatememberinfo)()
        Assert.Equal({"Old Name", "Indian", "English"}, {u.txtname.Text, u.cmbnationality.Text, u.cmblang.Text})
        u.txtname.Text = "  "
        u.Submit.PerformClick()
        Assert.StartsWith("Enter member name", u.validate.Text)
        ' A failed validation must not write a backup row.
        Assert.Equal(0, Sql("select MM_ID from t_MemberMasterBackup where MM_ID=@p0", mm).Rows.Count)
        u.txtname.Text = "New Name"
        u.cmblang.Text = "--- Select ---"
        u.Submit.PerformClick()
        Assert.StartsWith("Select language", u.validate.Text)
        u.cmblang.Text = "Arabic"
        u.cmbnationality.Text = "--- Select ---"
        u.Submit.PerformClick()
        Assert.StartsWith("Select nationality", u.validate.Text)
        Assert.Equal(0, Sql("select MM_ID from t_MemberMasterBackup where MM_ID=@p0", mm).Rows.Count)
        u.cmbnationality.Text = "Emirati"
        u.Submit.PerformClick()
        Assert.Equal("New Name", Shown(Of frmMemberHomepage)().lblname.Text)
        ' Reads the same columns from either table for this MM_ID and joins them with pipes, so
        ' the live row and its backup can be compared as strings.
        Dim row = Function(table As String) String.Join("|", Sql("select MM_Name,MM_Nationality,MM_Language,MM_CardNo from " & table & " where MM_ID=@p0", mm).Rows(0).ItemArray)
        Assert.Equal("New Name|Emirati|Arabic|4971500040", row("t_MemberMaster"))
        Assert.Equal("Old Name|Indian|English|4971500040", row("t_MemberMasterBackup"))
        ' The member is deleted while its homepage is still open; Update Info must then show a
        ' visible, non-empty error.
        Sql("delete from t_MemberMaster where MM_ID=@p0", mm)  ' gone since the homepage opened
        Shown(Of frmMemberHomepage)().btnUpdateinfo.PerformClick()
        u = Shown(Of frmupdatememberinfo)()
        Assert.True(u.validate.Visible)
        Assert.NotEqual("", u.validate.Text)
    End Sub

    ''' The sales return screen of a tier-1 member with one old earning of balance points.
    Private Function SalesReturn(card As String, mobile As String, balance As Integer) As frmSalesreturn
        Dim mm = Member(card, mobile)
        ' A balance of 0 adds no earning, giving a member with no points at all.
        If balance <> 0 Then Points(mm, 5, "E", balance, balance)
        Home(card).btnsalesreturn.PerformClick()
        Return Shown(Of frmSalesreturn)()
    End Function

    ''' Fills a grid row as a pick in Mono's lists does: the cells hold the names shown.
    Private Sub Line(r As frmSalesreturn, row As Integer, item As String, size As String, qty As String)
        ' Cells are set directly, without moving through them as a user would; the current cell
        ' ends on the quantity.
        r.gdearn.Rows(row).Cells(0).Value = item
        r.gdearn.Rows(row).Cells(1).Value = size
        r.gdearn.Rows(row).Cells(2).Value = qty
        r.gdearn.CurrentCell = r.gdearn.Rows(row).Cells(2)
    End Sub

    <Fact>
    Sub SalesReturnBooksNegativeRowsUnderOneTransaction()
        Dim r = SalesReturn("4971500050", "971580000050", 1000)
        Line(r, 0, "Interior Emulsion", "1 Litre", "2")          ' 10 a unit
        ' A content click on column 6 of row 0 is the + button and adds row 1.
        Raise(r.gdearn, "OnCellContentClick", New DataGridViewCellEventArgs(6, 0)) ' +
        Line(r, 1, "Exterior Paint", "4 Litre", "1")             ' 50
        r.Submit.PerformClick()
        Assert.Equal("", r.lblerror.Text)
        Dim mm = Sql("select MM_ID from t_MemberMaster where MM_CardNo='4971500050'").Rows(0)(0)
        Dim rows = Sql("select THM_ITEM,THM_ITEMSIZE,THM_QTY,THM_ITEMPOINT,THM_NORMALPOINTS,THM_BONUSPOINTS,THM_TOTALPOINTS,THM_REDEEMABLEPOINTS,THM_SHOPNO,THM_TRANSID,THM_DT from t_Earnpointsmaster where THM_MMID=@p0 and THM_TRANSTYPE='R' order by THM_ITEM", mm).Rows
        Assert.Equal(2, rows.Count)
        ' Quantities and points are booked as negatives, while the item points stay positive: 2 x
        ' 10 = 20 is stored as -20 and 1 x 50 as -50, with no bonus, at shop 1.
        Assert.Equal("1|1|-2|10|-20|0|-20|-20|1", String.Join("|", rows(0).ItemArray.Take(9)))
        Assert.Equal("2|2|-1|50|-50|0|-50|-50|1", String.Join("|", rows(1).ItemArray.Take(9)))
        Assert.Equal(rows(0)(9), rows(1)(9))
        ' Both rows share one transaction id, the one TransNo holds, which begins with the shop
        ' number and a dash.
        Assert.Equal(TransNo, rows(0)(9))
        Assert.StartsWith("1-", TransNo)
        Assert.Equal(Today, CDate(rows(0)(10)).Date)
        ' The member totals fall from 1000 to 930 after the 70 returned points.
        Assert.Equal("930|0|930|930", String.Join("|", Sql("select MM_TotNormalpoints,MM_TotBonusPoints,MM_TotPointsEarned,MM_RemainingPoints from t_MemberMaster where MM_ID=@p0", mm).Rows(0).ItemArray))
        Shown(Of frmsalesreturnconfirmed)().btnhome.PerformClick()
        Dim h = Shown(Of frmMemberHomepage)()
        Assert.Equal({"930", "930"}, {h.lblRFR.Text, h.lblpointsavaiable.Text})
    End Sub

    <Fact>
    Sub SalesReturnMessages()
        Dim r = SalesReturn("4971500051", "971580000051", 100)
        Dim mm = Sql("select MM_ID from t_MemberMaster where MM_CardNo='4971500051'").Rows(0)(0)
        Dim msg = Function()
                      r.Submit.PerformClick()
                      ' Every refused Submit must leave the same sales return screen shown.
                      Assert.Same(r, Shown(Of frmSalesreturn)())
                      Return r.lblerror.Text.Split("/"c)(0).Trim()
                  End Function
        Assert.Equal("Select a valid product", msg())
        Line(r, 0, "Interior Emulsion", Nothing, "1")
        Assert.Equal("Select a product size", msg())
        Line(r, 0, "Interior Emulsion", "1 Litre", Nothing)
        Assert.Equal("Enter the quantity to be returned", msg())
        Line(r, 0, "Interior Emulsion", "1 Litre", "-3")
        Assert.Equal("Enter the quantity to be returned", msg())
        Line(r, 0, "Interior Emulsion", "1 Litre", "1")
        Raise(r.gdearn, "OnCellContentClick", New DataGridViewCellEventArgs(6, 0))
        Line(r, 1, "Interior Emulsion", "1 Litre", "3")
        Assert.Equal("Product selected multiple times", msg())
        ' Row 0's 10 points plus 150 for the 18 Litre size makes 160, more than the balance of
        ' 100.
        Line(r, 1, "Interior Emulsion", "18 Litre", "1")         ' 10 + 150 > 100
        Assert.Equal("Available points not sufficient", msg())
        ' None of the refused submits wrote a return row.
        Assert.Equal(0, Sql("select THM_ID from t_Earnpointsmaster where THM_MMID=@p0 and THM_TRANSTYPE='R'", mm).Rows.Count)
        r.btnhome.PerformClick()
        ' With no points at all, even a 10-point return is refused.
        r = SalesReturn("4971500052", "971580000052", 0)            ' no points at all
        Line(r, 0, "Interior Emulsion", "1 Litre", "1")
        Assert.Equal("Available points not sufficient", msg())
    End Sub

    <Fact>
    Sub EnteringASizeCellListsTheSizesOfThatRowsProduct()
        Dim r = SalesReturn("4971500053", "971580000053", 100)
        Line(r, 0, "Interior Emulsion", "1 Litre", "1")
        Raise(r.gdearn, "OnCellContentClick", New DataGridViewCellEventArgs(6, 0))
        Line(r, 1, "Exterior Paint", "1 Litre", "1")
        ' Row 0's product changes to the kilogram item, and entering its size cell rebinds only
        ' that cell's list.
        r.gdearn.Rows(0).Cells(0).Value = "Tile Adhesive"           ' sold in kg
        r.gdearn.CurrentCell = r.gdearn.Rows(0).Cells(1)
        Dim sizes = Function(row As Integer) DirectCast(DirectCast(r.gdearn.Rows(row).Cells(1), DataGridViewComboBoxCell).DataSource, DataTable).Rows.Count
        ' Row 0 now lists the kilogram item's two sizes, while row 1's size cell, never entered
        ' here, still holds five rows.
        Assert.Equal({2, 5}, {sizes(0), sizes(1)})
    End Sub
End Class
