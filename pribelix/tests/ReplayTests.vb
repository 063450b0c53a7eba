Imports System.Drawing
Imports pribelix

<Collection("program")>
Public Class ReplayTests

    ''' <summary>
    ''' True when the chart drew anything over its background.
    ''' </summary>
    Private Shared Function Drawn(ByVal chart As Control) As Boolean
        ' DrawToBitmap renders what the control paints into an off-screen picture, so the check
        ' reads the control itself rather than the screen.
        Using picture As New Bitmap(chart.Width, chart.Height)
            chart.DrawToBitmap(picture, New Rectangle(0, 0, chart.Width, chart.Height))
            ' Sampling every second column and row quarters the GetPixel calls. The first pixel
            ' that differs from BackColor counts as drawn.
            For x As Integer = 0 To picture.Width - 1 Step 2
                For y As Integer = 0 To picture.Height - 1 Step 2
                    If picture.GetPixel(x, y).ToArgb() <> chart.BackColor.ToArgb() Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    Private Shared Function ShownBar(ByVal replay As KMAVOLMACD) As StockLibrary.KLinfo
        ' The last bar of the window is the day the replay shows. With index 71 and Kcount 120,
        ' that is klinfotemp(190).
        Return replay.klinfotemp(replay.index + replay.Kcount - 1)
    End Function

    ''' <summary>
    ''' The best return of a trade on rising closes, where the best paper profit is the one at the
    ''' sale: that profit less the sale's charges, in percent of the outlay.
    ''' </summary>
    Private Shared Function BestPercent(ByVal trade As DataRow) As Double
        ' Reads a named column of the trade row as Double.
        Dim v = Function(name As String) CDbl(trade(name))
        ' Closes rise every day, so the best paper profit is the one at the sale. It is the sale
        ' value less the purchase value and the buy charges, rounded to cents; for example, 500
        ' shares bought at 10 and sold at 10.3 give 150 less the buy fees and the 0.3 transfer
        ' fee.
        Dim best As Double = Math.Round(v("S_price") * v("T_size") - v("B_price") * v("T_size") - v("B_fees") - v("B_guohu"), 2)
        ' The sale charges come off that profit. The result is a percentage of the outlay: the
        ' purchase value rounded to cents plus the buy charges.
        Return Math.Round((best - v("S_guohu") - v("S_fees") - v("S_yinhua")) * 100 / (Math.Round(v("B_price") * v("T_size"), 2) + v("B_fees") + v("B_guohu")), 2)
    End Function

    <Fact>
    Public Sub ReplayTabOpensTheWindowWithItsChartsAtTheLastBarOfTheWindow()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("600100", 260))
        ' StartReplay hides Main before reading the file, and an accepted file keeps it hidden.
        Assert.False(Forms.Main.Visible)
        ' totalCount is the 260 data rows; the two heading lines of the price file are not
        ' counted.
        Assert.Equal(260, replay.totalCount)
        Assert.Equal("日期：" & ShownBar(replay).date, replay.Label_date.Text)
        Assert.Equal("收盘价：" & ShownBar(replay).ClosePrice, replay.Label4.Text)
        ' The progress label shows the window's start index over the total, which is 0 when the
        ' replay opens.
        Assert.Equal("0/260", replay.Label_jindu.Text)
        For Each chart As Control In New Control() {replay.KmaControl1, replay.VolControl1, replay.MacdControl1}
            Assert.True(Drawn(chart), chart.Name)
        Next
    End Sub

    <Fact>
    Public Sub SliderAndNextStepTheWindowAndTheCharts()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("600100", 260), hideDate:=True)
        Assert.Equal("日期：隐藏", replay.Label_date.Text)
        replay.TrackBar1.Value = 50
        ' Setting Value does not raise Scroll, so OnScroll is invoked through reflection to run
        ' the window's handler.
        Invoke(replay.TrackBar1, "OnScroll", EventArgs.Empty)
        ' A slider value of 50 moves the window to start index 70, and one Next step then makes it
        ' 71.
        Assert.Equal("70/260", replay.Label_jindu.Text)
        Click(replay.Button_next)
        Assert.Equal(71, replay.index)
        ' Every chart's index moves with the window, so all three draw the same bars.
        For Each chart As StockControlLibrary.ChartControl In New StockControlLibrary.ChartControl() {replay.KmaControl1, replay.VolControl1, replay.MacdControl1}
            Assert.Equal(71, chart.index)
        Next
        ' With index 71 and 120 bars in the window, the shown day is 71 + 120 - 1 = 190.
        Assert.Equal("收盘价：" & replay.klinfotemp(190).ClosePrice, replay.Label4.Text)
        Assert.Equal("日期：隐藏", replay.Label_date.Text)
        Assert.False(replay.TrackBar1.Visible)
    End Sub

    <Fact>
    Public Sub BuyingSteppingAndSellingRecordTheTradeAndTheAccount()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("600100", 260))
        Dim bought As Double = ShownBar(replay).ClosePrice
        ' The buy opens exactly one message box, answered OK. It reports 500 shares, a commission
        ' and a 0.3 transfer fee.
        Dim buyTexts As List(Of String) = Answering(Sub() Click(replay.Button_Buy))
        Assert.StartsWith("买入头寸：500股", buyTexts.Single())
        Assert.Contains("手续费：", buyTexts.Single())
        Assert.Contains("过户费：0.3", buyTexts.Single())
        ' Buy stays disabled while the position is held.
        Assert.False(replay.Button_Buy.Enabled)
        For i As Integer = 1 To 3
            Click(replay.Button_next)
        Next
        ' Each of the three Next steps taken while holding adds one EveryDayHistory row for this
        ' user and code.
        Assert.Equal(3, Query("select * from EveryDayHistory where username='test' and stockid='600100'").Rows.Count)
        Dim sold As Double = ShownBar(replay).ClosePrice
        Answering(Sub() Click(replay.Button_Sell))

        Dim trade As DataRow = Query("select * from TradeLog").Rows.Cast(Of DataRow)().Single()
        ' T_timelong counts the three steps between buy and sell as holding days.
        Assert.Equal({"600100", "test", bought, sold, 500.0, 3.0, 0.3}, {trade("stockid"), trade("username"), trade("B_price"), trade("S_price"), trade("T_size"), trade("T_timelong"), trade("B_guohu")})
        ' The recorded T_maxgain must match BestPercent to two decimal places.
        Assert.Equal(BestPercent(trade), CDbl(trade("T_maxgain")), 2)
        Dim account As DataRow = Query("select zzj,kyzj,jyts from Account").Rows(0)
        ' The account starts at 100000, so after the sale its total capital is that plus T_gain.
        ' With no position left, the available capital equals the total.
        Assert.Equal(Math.Round(100000 + CDbl(trade("T_gain")), 2), Math.Round(CDbl(account("zzj")), 2))
        Assert.Equal(account("zzj"), account("kyzj"))
        Assert.Equal(3.0, account("jyts"))

        ' A second trade starts from no best or worst profit of its own.
        Answering(Sub() Click(replay.Button_Buy))
        Click(replay.Button_next)
        Answering(Sub() Click(replay.Button_Sell))
        ' The second trade is the only one held for a single step, which tells it apart from the
        ' first.
        Dim second As DataRow = Query("select * from TradeLog where T_timelong=1").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(BestPercent(second), CDbl(second("T_maxgain")), 2)
        account = Query("select zzj from Account").Rows(0)

        replay.Close()
        ' Closing the replay window shows Main again.
        Assert.True(Forms.Main.Visible)
        Forms.Main.UserControl_BaseInfor1.RefreshInfo()
        Assert.Equal(CStr(account("zzj")), Forms.Main.UserControl_BaseInfor1.Label_zzj.Text)
        ' Trading days add up across both trades: 3 + 1 = 4.
        Assert.Equal("4", Forms.Main.UserControl_BaseInfor1.Label_jyts.Text)
        Assert.Equal("今日复盘交易次数:2", Forms.Main.UserControl_BaseInfor1.Label_B1.Text)
        ' The longest holding is the first trade's three days.
        Assert.Equal("最长持仓天数：3", Forms.Main.UserControl_BaseInfor1.Label_A5.Text)
    End Sub

    <Fact>
    Public Sub ClosingWhileHoldingSellsAtTheCloseAndBringsMainBack()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("000100", 230))
        Answering(Sub() Click(replay.Button_Buy))
        Click(replay.Button_next)
        Dim close As Double = ShownBar(replay).ClosePrice
        ' Closing with the position still open sells it at the shown bar's close and records the
        ' trade.
        replay.Close()
        Assert.True(Forms.Main.Visible)
        Dim trade As DataRow = Query("select S_price,B_guohu,T_gain from TradeLog").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(close, trade("S_price"))
        ' This 000 code is charged no transfer fee, unlike the 600 codes.
        Assert.Equal(0.0, trade("B_guohu"))
        Assert.Equal(Math.Round(100000 + CDbl(trade("T_gain")), 2), Math.Round(CDbl(Query("select kyzj from Account").Rows(0)(0)), 2))
    End Sub

    <Fact>
    Public Sub ShortFileIsRefusedAndANonNumericShareCountBuysNothing()
        StartSignedIn()
        ' Both lengths are shorter than one 120-bar window, and each file is refused with the same
        ' single message.
        For Each rows As Integer In {79, 119}
            Dim refused As List(Of String) = Answering(Sub() StartReplay(PriceFile("000200", rows)))
            Assert.Equal({"该股票的数据过少，不适合复盘操作，请换只股票！"}, refused)
            ' The refused window closes and Main is shown again, so no replay window stays open.
            Assert.True(Forms.Main.Visible)
            Assert.Empty(Application.OpenForms.OfType(Of KMAVOLMACD)())
        Next

        Dim replay As KMAVOLMACD = StartReplay(PriceFile("000200", 200))
        ' A share count that is not a number makes the buy show one message and change nothing:
        ' Buy stays enabled and Sell stays disabled.
        replay.ComboBox1.Text = "abc"
        Assert.Single(Answering(Sub() Click(replay.Button_Buy)))
        Assert.True(replay.Button_Buy.Enabled)
        Assert.False(replay.Button_Sell.Enabled)
    End Sub

    ''' <summary>
    ''' Answers a period dialog: fills its boxes in order and presses OK.
    ''' </summary>
    Private Shared Function Fill(ByVal ParamArray periods() As String) As Action(Of Form)
        Return Sub(f As Form)
                   ' The boxes are looked up by control name on the dialog.
                   Dim boxes As TextBox() = {f.Controls("TextBox1"), f.Controls("TextBox2"), f.Controls("TextBox3")}
                   ' Only as many boxes are filled as periods are given, so the VOL dialog's
                   ' hidden third box is left alone.
                   For i As Integer = 0 To periods.Length - 1
                       boxes(i).Text = periods(i)
                   Next
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Fact>
    Public Sub ChangedPeriodsRedrawAndAreStoredForTheNextReplay()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("000300", 200))
        ' Each menu item opens its period dialog modally; Fill enters the periods and presses OK.
        Answering(Sub() Click(replay.调整MA参数ToolStripMenuItem), Fill("10", "30", "60"))
        Answering(Sub() Click(replay.调整VOL指标ToolStripMenuItem), Fill("7", "30"))
        Answering(Sub() Click(replay.调整MACD指标ToolStripMenuItem), Fill("6", "13", "5"))

        Assert.Equal(10, replay.KmaControl1.MA_N1)
        ' MA1 at bar 9 must equal the plain average of the first ten closes, which shows the
        ' values were recomputed for the new period of 10.
        Assert.Equal(replay.klinfotemp.Take(10).Average(Function(k) k.ClosePrice), replay.klinfotemp(9).MA1, 6)
        Assert.Equal(7, replay.VolControl1.VOL_N1)
        Assert.Equal(13, replay.MacdControl1.MACD_N2)
        ' The single row of the System table holds the eight periods in MA, VOL, MACD order.
        Assert.Equal(New Object() {10.0, 30.0, 60.0, 7.0, 30.0, 6.0, 13.0, 5.0}, Query("select * from System").Rows(0).ItemArray)

        replay.Close()
        Dim nextReplay As KMAVOLMACD = StartReplay(PriceFile("000300", 200))
        ' A new replay takes its periods from System rather than the defaults of 20, 20 and 9.
        Assert.Equal({60, 30, 5}, {nextReplay.KmaControl1.MA_N3, nextReplay.VolControl1.VOL_N2, nextReplay.MacdControl1.MACD_N3})
    End Sub
    <Fact>
    Public Sub InfoLinkAsksAnUnregisteredUserToRegister()
        StartSignedIn()
        Dim replay As KMAVOLMACD = StartReplay(PriceFile("600500", 200))
        ' The first modal window is answered OK and the second, a question, is answered No. So
        ' neither the info windows nor the registration window opens.
        Dim texts As List(Of String) = Answering(Sub() Click(replay.LinkLabel1), Press(DialogResult.OK), Press(DialogResult.No))
        Assert.Equal("只用注册版才能使用此功能,立刻购买正式版", texts.Last())
        Assert.False(Forms.shInfo.Visible Or Forms.szInfo.Visible Or Forms.zhuce.Visible)
    End Sub
End Class
