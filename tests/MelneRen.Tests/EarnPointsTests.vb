Imports System.Reflection
Imports System.Linq
Imports MelneRen.My

' The member homepage's Earn Points, through the real screens, on the sample data
' (stubs/SqlServer/SampleData.sql): member 1 Ahmed Al Mansoori (card 4971000001, Gold = tier 2) and
' member 2 Rahul Sharma (card 4971000002, Silver = tier 1), shop 1 in city 1, market 1.
' Items: 1 Interior Emulsion and 2 Exterior Paint in litres (sizes 1 "1 Litre", 2 "4 Litre",
' 3 "18 Litre"), 3 Tile Adhesive in kilograms (4 "5 Kg", 5 "20 Kg").
Public Class EarnPointsTests
    <Fact>
    Sub EarnSavesOneTransactionListsItAndReturnsHome()
        Dim earn = OpenEarnPoints("4971000002")
        Dim invoice = NewInvoice()
        earn.txtinvoice.Text = invoice
        FillRow(earn, 0, "Interior Emulsion", "4 Litre", "3")     ' Silver: 40 x 3 = 120
        ClickCell(earn, 6, 0)                   ' +
        FillRow(earn, 1, "Tile Adhesive", "5 Kg", "2")            ' 8 x 2 = 16
        Submit(earn)

        Dim view = Shown(Of frmearntransview)()
        Assert.NotNull(view)
        Dim rows = Sql("select THM_ITEM, THM_ITEMSIZE, THM_QTY, THM_ITEMPOINT, THM_NORMALPOINTS, THM_TOTALPOINTS, THM_REDEEMABLEPOINTS, THM_INVNO, THM_TRANSTYPE, THM_MMID, THM_SHOPNO " &
                       "from t_Earnpointsmaster where THM_TRANSID=@p0 order by THM_ITEM", TransNo)
        Assert.Equal(2, rows.Rows.Count)
        ' item, size, qty, item points, normal, total, redeemable
        Assert.Equal({1, 2, 3, 40, 120, 120, 120}, Numbers(rows.Rows(0), 7))
        Assert.Equal({3, 4, 2, 8, 16, 16, 16}, Numbers(rows.Rows(1), 7))
        For Each r As DataRow In rows.Rows
            Assert.Equal(invoice, r("THM_INVNO"))
            Assert.Equal("E", r("THM_TRANSTYPE"))
            Assert.Equal(2, CInt(r("THM_MMID")))
            Assert.Equal(1, CInt(r("THM_SHOPNO")))
        Next

        Assert.Equal(2, view.gdearn.Rows.Count)
        Assert.Equal("Interior Emulsion-4 Litre", view.gdearn(0, 0).Value)
        Assert.Equal(120, CInt(view.gdearn(2, 0).Value))
        Assert.Equal("Tile Adhesive-5 Kg", view.gdearn(0, 1).Value)
        Assert.Equal("Total points earned now : 136", view.lblmsg1.Text)
        Dim remaining = Sql("select sum(THM_REDEEMABLEPOINTS) from t_Earnpointsmaster where THM_MMID=2").Rows(0)(0)
        Assert.Equal("Remaining Points : " & CInt(remaining), view.lblmsg2.Text)
        Dim member = Sql("select MM_TotPointsEarned, MM_RemainingPoints from t_MemberMaster where MM_ID=2").Rows(0)
        Assert.Equal(CInt(remaining), CInt(member("MM_RemainingPoints")))

        view.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmMemberHomepage)())
    End Sub

    <Fact>
    Sub LanguageButtonListsTheTransactionInArabic()
        Dim earn = OpenEarnPoints("4971000002")
        earn.ButtonLang.PerformClick()
        Assert.Equal("Arabic", displaylang)
        earn.txtinvoice.Text = NewInvoice()
        FillRow(earn, 0, "دهان داخلي", "4 لتر", "1")              ' Interior Emulsion 4 Litre
        Submit(earn)

        Dim view = Shown(Of frmearntransview)()
        Assert.NotNull(view)
        Assert.Equal("دهان داخلي-4 لتر", view.gdearn(0, 0).Value)
        view.btnhome.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Assert.NotNull(Shown(Of frmMemberHomepage)())
    End Sub

    <Fact>
    Sub EmptyInvoiceIsAskedForAndNothingIsSaved()
        Dim earn = OpenEarnPoints("4971000002")
        Dim before = RowCount(2)
        earn.txtinvoice.Text = ""
        FillRow(earn, 0, "Interior Emulsion", "4 Litre", "3")
        Submit(earn)
        Assert.StartsWith("Enter the invoice number", earn.lblerror.Text)
        Assert.Same(earn, Shown(Of EarnPoints)())
        Assert.Equal(before, RowCount(2))
    End Sub

    <Fact>
    Sub ProductTwiceIsRefusedAndNothingIsSaved()
        Dim earn = OpenEarnPoints("4971000002")
        Dim before = RowCount(2)
        earn.txtinvoice.Text = NewInvoice()
        FillRow(earn, 0, "Exterior Paint", "1 Litre", "1")
        ClickCell(earn, 6, 0)
        FillRow(earn, 1, "Exterior Paint", "1 Litre", "2")
        Submit(earn)
        Assert.StartsWith("Product selected multiple times", earn.lblerror.Text)
        Assert.Same(earn, Shown(Of EarnPoints)())
        Assert.Equal(before, RowCount(2))
    End Sub

    <Fact>
    Sub PointsAreTheItemsPointsForTierAndMarketTimesQuantity()
        ' Member 1 is Gold (tier 2): Exterior Paint 18 Litre is 240 a unit there (200 for Silver).
        Dim earn = OpenEarnPoints("4971000001")
        Dim unit = Sql("select points from Item_pointmaster_Tier where item_id=2 and itemsize=3 and tierstatus=" &
                       "(select MM_Tier from t_MemberMaster where MM_ID=1) and market=" &
                       "(select market from City_Marketwise where citi_id=(select shop_cityid from t_Shopmaster where shop_id=1))").Rows(0)(0)
        Assert.Equal(240, CInt(unit))
        earn.txtinvoice.Text = NewInvoice()
        FillRow(earn, 0, "Exterior Paint", "18 Litre", "4")
        Submit(earn)

        Assert.NotNull(Shown(Of frmearntransview)())
        Dim row = Sql("select THM_ITEMPOINT, THM_TOTALPOINTS from t_Earnpointsmaster where THM_TRANSID=@p0", TransNo).Rows(0)
        Assert.Equal(240, CInt(row(0)))
        Assert.Equal(960, CInt(row(1)))
    End Sub

    <Fact>
    Sub HomepageCountsTodaysEarningAsAvailableButNotRedeemable()
        ' Home takes EarnPoints back to the homepage, whose figures are those before the earning.
        OpenEarnPoints("4971000002").btnhome.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim home = Shown(Of frmMemberHomepage)()
        Assert.NotNull(home)
        Assert.Equal("", home.validate.Text)
        Dim available = CDbl(home.lblpointsavaiable.Text), redeemable = CDbl(home.lblRFR.Text)

        home.btnEarnpoints.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim earn = Shown(Of EarnPoints)()
        earn.txtinvoice.Text = NewInvoice()
        FillRow(earn, 0, "Exterior Paint", "4 Litre", "2")       ' Silver: 50 x 2 = 100
        Submit(earn)
        Shown(Of frmearntransview)().Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()

        home = Shown(Of frmMemberHomepage)()
        Assert.NotNull(home)
        Assert.Equal("", home.validate.Text)
        Assert.Equal(available + 100, CDbl(home.lblpointsavaiable.Text))
        Assert.Equal(redeemable, CDbl(home.lblRFR.Text))
    End Sub

    ' ---- helpers ----

    ''' Logs in, finds the member by card through the search, and clicks the homepage's Earn Points.
    Private Shared Function OpenEarnPoints(ByVal card As String) As EarnPoints
        Dim search = LogIn()
        search.txtsearch.Text = card
        search.btnsearch.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim home = Shown(Of frmMemberHomepage)()
        Assert.NotNull(home)
        home.btnEarnpoints.PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Dim earn = Shown(Of EarnPoints)()
        Assert.NotNull(earn)
        Assert.Same(MyProject.Forms.EarnPoints, earn)
        Return earn
    End Function

    ''' Picks product, size and quantity in a grid row the way a user moves through its cells. A
    ''' picked product or size is kept as Mono's combo cells keep it: the name shown in the list.
    Private Shared Sub FillRow(ByVal earn As EarnPoints, ByVal row As Integer, ByVal item As String, ByVal size As String, ByVal qty As String)
        Dim g = earn.gdearn
        g.CurrentCell = g(0, row)
        g(0, row).Value = item
        g.CurrentCell = g(1, row)                ' entering Size narrows the list to the item's sizes
        g(1, row).Value = size
        g.CurrentCell = g(2, row)
        g(2, row).Value = qty
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' A click on a grid cell's content (column 6 is "+", 7 is "X").
    Private Shared Sub ClickCell(ByVal earn As EarnPoints, ByVal column As Integer, ByVal row As Integer)
        Dim g = earn.gdearn
        g.CurrentCell = g(column, row)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(g, New Object() {New DataGridViewCellEventArgs(column, row)})
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' Clicks OK in a later second than any earlier transaction, since TransNo is the shop and the
    ''' time to the second.
    Private Shared Sub Submit(ByVal earn As EarnPoints)
        Dim started = Now.ToString("yyyyMMddHHmmss")
        Do While Now.ToString("yyyyMMddHHmmss") = started
            Threading.Thread.Sleep(20)
        Loop
        earn.Submit.PerformClick()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Shared Function NewInvoice() As String
        Return "T" & Now.ToString("HHmmssfff")
    End Function

    Private Shared Function Numbers(ByVal row As DataRow, ByVal count As Integer) As Integer()
        Return row.ItemArray.Take(count).Select(Function(v) CInt(v)).ToArray()
    End Function

    Private Shared Function RowCount(ByVal member As Integer) As Integer
        Return CInt(Sql("select count(*) from t_Earnpointsmaster where THM_MMID=@p0", member).Rows(0)(0))
    End Function
End Class
