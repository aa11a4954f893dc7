Imports System.Linq
Imports MelneRen.My

' Homepage, Redeem Points, a voucher, OK, frmRedemptionconfirmations, Home. Each test puts the
' sample data back as it found it: rows added after the test began are deleted and the member
' totals restored.
Public Class RedemptionTests
    Implements IDisposable

    ''' <summary>
    ''' Highest THM_ID when the test began, or 0 when the table is empty and max returns NULL; any
    ''' row with a larger ID was written during this test.
    ''' </summary>
    Private ReadOnly lastRow As Integer
    ''' <summary>
    ''' Snapshot of every member's four point totals, restored in Dispose; its column order fixes
    ''' which parameter each value fills there.
    ''' </summary>
    Private ReadOnly totals As DataTable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this snapshot is taken before every test and
    ''' Dispose runs after it.
    ''' </summary>
    Sub New()
        Dim max = Sql("select max(THM_ID) from t_Earnpointsmaster").Rows(0)(0)
        lastRow = If(IsDBNull(max), 0, CInt(max))
        totals = Sql("select MM_ID, MM_TotNormalpoints, MM_TotBonusPoints, MM_TotPointsEarned, MM_RemainingPoints from t_MemberMaster")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Deleting by ID works only because rows added by the test get IDs above lastRow.
        Sql("delete from t_Earnpointsmaster where THM_ID > @p0", lastRow)
        For Each r As DataRow In totals.Rows
            ' r(0) is MM_ID and binds to @p0 for the where clause, while r(1) to r(4) fill @p1 to
            ' @p4 in the order selected in the constructor.
            Sql("update t_MemberMaster set MM_TotNormalpoints=@p1, MM_TotBonusPoints=@p2, MM_TotPointsEarned=@p3, MM_RemainingPoints=@p4 where MM_ID=@p0",
                r(0), r(1), r(2), r(3), r(4))
        Next
    End Sub

    ''' Logs in, finds the member by card through the search and returns the homepage it opens.
    Private Function Homepage(ByVal card As String) As frmMemberHomepage
        Dim search = LogIn()
        search.txtsearch.Text = card
        search.btnsearch.PerformClick()
        ' Lets the click's window changes be processed before Shown looks through the main
        ' window's children.
        System.Windows.Forms.Application.DoEvents()
        Dim page = Shown(Of frmMemberHomepage)()
        Assert.NotNull(page)
        Return page
    End Function

    ''' Redeem Points on the homepage; returns the request screen it opens.
    Private Function Request(ByVal page As frmMemberHomepage) As frmredemptionrequest
        page.btnRedeempoints.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim screen = Shown(Of frmredemptionrequest)()
        Assert.NotNull(screen)
        Return screen
    End Function

    ''' Chooses the voucher of that many points in the list.
    Private Sub Choose(ByVal screen As frmredemptionrequest, ByVal points As Integer)
        For i = 0 To screen.lstvoucher.Items.Count - 1
            ' Matching the prefix "points - " keeps 500 from choosing a "5000 - …" entry, since
            ' "500 - " is not a prefix of it.
            If CStr(screen.lstvoucher.Items(i)).StartsWith(points & " - ") Then
                screen.lstvoucher.SelectedIndex = i
                Return
            End If
        Next
        ' Reached only when no entry matched, so a missing voucher fails the test here.
        Assert.Fail("no voucher of " & points & " points in the list")
    End Sub

    Private Function RowsAdded() As DataTable
        ' Returns only the rows written since the test began, so an empty result means nothing was
        ' saved.
        Return Sql("select THM_MMID, THM_SHOPNO, THM_REDEEMEDPOINTS, THM_REDEEMABLEPOINTS, THM_TOTALPOINTS, THM_TRANSTYPE from t_Earnpointsmaster where THM_ID > @p0", lastRow)
    End Function

    <Fact>
    Sub RedeemingAVoucherSavesItAndTheHomepageShowsIt()
        Dim page = Homepage("4971000001")
        ' The homepage figures are read before redeeming so the later checks can compare against
        ' them.
        Dim redeemed = CInt(page.lblredeemed.Text), redeemable = CInt(page.lblRFR.Text), available = CInt(page.lblpointsavaiable.Text)

        Dim screen = Request(page)
        Assert.Equal("Ahmed Al Mansoori", screen.lblname.Text)
        Assert.Equal(CStr(redeemable), screen.lblRFR.Text)
        Assert.Equal({"500 - 5", "900 - 10", "1300 - 15", "2000 - 25"}, screen.lstvoucher.Items.Cast(Of String)())
        Choose(screen, 2000)
        screen.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()

        Dim row = RowsAdded()
        Assert.Equal(1, row.Rows.Count)
        ' Each cell goes through CInt so Equal compares integers and not database value types. The
        ' expected values are member 1, shop 1, 2000 redeemed, -2000 redeemable and 0 total.
        Assert.Equal({1, 1, 2000, -2000, 0}, {row.Rows(0)(0), row.Rows(0)(1), row.Rows(0)(2), row.Rows(0)(3), row.Rows(0)(4)}.Select(Function(v) CInt(v)))
        Assert.Equal("R", CStr(row.Rows(0)(5)))
        Dim member = Sql("select MM_TotPointsEarned, MM_RemainingPoints from t_MemberMaster where MM_ID=1").Rows(0)
        ' Total earned must stay the sum of the member's THM_TOTALPOINTS, which the redemption row
        ' leaves unchanged by adding 0.
        Assert.Equal(CInt(Sql("select sum(THM_TOTALPOINTS) from t_Earnpointsmaster where THM_MMID=1").Rows(0)(0)), CInt(member(0)))
        Assert.Equal(available - 2000, CInt(member(1)))

        Dim confirmation = Shown(Of frmRedemptionconfirmations)()
        Assert.NotNull(confirmation)
        confirmation.btnhome.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        page = Shown(Of frmMemberHomepage)()
        Assert.NotNull(page)
        ' For example, 500 already redeemed before this test would show 2500 here.
        Assert.Equal(CStr(redeemed + 2000), page.lblredeemed.Text)
        Assert.Equal(CStr(redeemable - 2000), page.lblRFR.Text)
        Assert.Equal(CStr(available - 2000), page.lblpointsavaiable.Text)
    End Sub

    <Fact>
    Sub OkWithNoVoucherAsksForOne()
        Dim screen = Request(Homepage("4971000001"))
        screen.Submit.PerformClick()
        ' The message appears on the request screen, which stays shown, and no row is written.
        Assert.StartsWith("Select a voucher", screen.validate.Text)
        Assert.Same(screen, Shown(Of frmredemptionrequest)())
        Assert.Equal(0, RowsAdded().Rows.Count)
    End Sub

    <Fact>
    Sub AVoucherAboveTheRedeemablePointsIsRefused()
        ' Rahul Sharma has 630 redeemable points in the sample data.
        Dim screen = Request(Homepage("4971000002"))
        ' Any value in 0 to 899 makes the 900 voucher exceed the redeemable points.
        Assert.InRange(CInt(screen.lblRFR.Text), 0, 899)
        Choose(screen, 900)
        screen.Submit.PerformClick()
        Assert.StartsWith("Available points not sufficient", screen.validate.Text)
        Assert.Same(screen, Shown(Of frmredemptionrequest)())
        Assert.Equal(0, RowsAdded().Rows.Count)
    End Sub

    <Fact>
    Sub TheSamePointsCannotBeRedeemedTwiceOnOneDay()
        ' Ahmed Al Mansoori has 3228 redeemable points in the sample data: one 2000 voucher, not two.
        Dim screen = Request(Homepage("4971000001"))
        Dim redeemable = CInt(screen.lblRFR.Text)
        ' This range allows exactly one 2000 voucher. For example, 3228 leaves 1228, which is
        ' below the second 2000.
        Assert.InRange(redeemable, 2000, 3999)
        Choose(screen, 2000)
        screen.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Shown(Of frmRedemptionconfirmations)().btnhome.PerformClick()
        System.Windows.Forms.Application.DoEvents()

        ' Reopens the request screen from the homepage that Home returned to, so its label shows
        ' the reduced figure.
        screen = Request(Shown(Of frmMemberHomepage)())
        Assert.Equal(CStr(redeemable - 2000), screen.lblRFR.Text)
        Choose(screen, 2000)
        screen.Submit.PerformClick()
        Assert.StartsWith("Available points not sufficient", screen.validate.Text)
        ' Only the first redemption's row exists.
        Assert.Equal(1, RowsAdded().Rows.Count)
    End Sub
End Class
