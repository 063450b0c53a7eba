' Runs a bar-by-bar trading replay of one stock. A text file of daily prices is parsed into a
' KLinfo list, and moving-average, volume-average and MACD values are computed onto that list.
' Three chart controls then draw a Kcount-bar window that starts at index. Each Next click moves
' the window one bar, updates the price labels and, while a position is open, updates the paper
' profit and writes a daily history row. Buy and Sell work on one tradetemp slot at a time, and a
' nonzero pay means a position is open. A sale appends a TradeLog row, updates the Account row and
' advances t_index.
Imports StockLibrary
Imports StockControlLibrary
Imports DataBaseClassLibrary
Public Class KMAVOLMACD
    ''' <summary>
    ''' Shared price list. After each indicator pass, every chart control is handed this same list,
    ''' so the three controls and the labels read one set of bars.
    ''' </summary>
    Public klinfotemp As New List(Of KLinfo)
    ''' <summary>
    ''' Number of parsed price rows. It is set only in RefreshData and copied to the controls.
    ''' </summary>
    Public totalCount As Integer = 0
    ''' <summary>
    ''' Offset of the first visible bar. Every price and trade lookup treats index + Kcount - 1 as
    ''' the current bar, so with Kcount 120 and index 0 the current bar is element 119.
    ''' </summary>
    Public index As Integer = 0
    ''' <summary>
    ''' Width of the visible window in bars. RefreshData refuses files with fewer rows than this.
    ''' </summary>
    Public Kcount As Integer = 120
    ''' <summary>
    ''' Declared without a type, so it holds an Object, and the code calls CStr or ToString on it
    ''' before string work. RefreshData overwrites it with the file name.
    ''' </summary>
    Public StockName = "隐藏"
    ''' <summary>
    ''' When True, the date label shows fixed text instead of the bar's date. The weekday label is
    ''' still filled from the date.
    ''' </summary>
    Public isHideDate As Boolean = False

    '左右参数
    Public MA_N1 As Integer = 5
    ''' <summary>
    ''' These defaults, like the others in this group, stay in use only when the System table
    ''' returns no row. Otherwise Load overwrites all eight.
    ''' </summary>
    Public MA_N2 As Integer = 20
    Public MA_N3 As Integer = 20
    Public VOL_N1 As Integer = 5
    Public VOL_N2 As Integer = 20
    Public MACD_N1 As Integer = 12
    Public MACD_N2 As Integer = 26
    Public MACD_N3 As Integer = 9

    ''' <summary>
    ''' Key for the Account, EveryDayHistory and TradeLog rows. Every query that embeds it doubles
    ''' its single quotes first.
    ''' </summary>
    Public username As String = "v"
    ''' <summary>
    ''' Account figures filled on Load. kyzj caps each purchase, and each sale adds its net result
    ''' to kyzj and then copies kyzj into zzj.
    ''' </summary>
    Public zzj As Double = 0.0
    Public cszj As Double = 0.0
    Public kyzj As Double = 0.0
    Public sz As Double = 0.0
    Public jyts As Double = 0.0
    ''' <summary>
    ''' Fee rate in ten-thousandths. Fees are amount * sxfbl * 0.0001, so the default 15 charges
    ''' 0.15%, with a floor of 5.0 on each side of a trade.
    ''' </summary>
    Public sxfbl As Double = 15.0


    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads the first Account row for username and the first System row, then pushes Kcount, the
    ''' periods and the stock name into the three chart controls. Any database or conversion error
    ''' is shown in a message box, and the remaining setup after the failing step is skipped.
    ''' </summary>
    Private Sub KMAVOLMACD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dt As DataTable = Oledbhelper.ExeAll("select zzj,cszj,kyzj,sz,jyts,sxfbl from Account where username='" + Replace(username, "'", "''") + "'")
            ' With no matching account the fields keep their defaults, so kyzj stays 0.0 and any
            ' purchase lands in the over-budget branch.
            If dt.Rows.Count > 0 Then
                ' Each column is converted implicitly from the row's object value. A DBNull here
                ' throws, and the catch ends Load.
                Me.zzj = dt.Rows(0)(0)
                Me.cszj = dt.Rows(0)(1)
                Me.kyzj = dt.Rows(0)(2)
                Me.sz = dt.Rows(0)(3)
                Me.jyts = dt.Rows(0)(4)
                Me.sxfbl = dt.Rows(0)(5)
                AccountToolStripStatusLabel2.Text = "账户初始资金：" + Me.cszj.ToString + "  目前总资金" + Me.zzj.ToString + "  交易持续总天数" + Me.jyts.ToString
            End If

            ' Only the first System row is read, while the menu handlers below update every row.
            Dim dt1 As System.Data.DataTable = Oledbhelper.ExeAll("select MA_N1,MA_N2,MA_N3,VOL_N1,VOL_N2,MACD_N1,MACD_N2,MACD_N3 from System")
            If dt1.Rows.Count > 0 Then
                Me.MA_N1 = dt1.Rows(0)(0)
                Me.MA_N2 = dt1.Rows(0)(1)
                Me.MA_N3 = dt1.Rows(0)(2)

                Me.VOL_N1 = dt1.Rows(0)(3)
                Me.VOL_N2 = dt1.Rows(0)(4)

                Me.MACD_N1 = dt1.Rows(0)(5)
                Me.MACD_N2 = dt1.Rows(0)(6)
                Me.MACD_N3 = dt1.Rows(0)(7)
            End If

            ' The controls take their window width and periods from here. Apart from Load, only
            ' the menu handlers change the periods.
            KmaControl1.Kcount = Me.Kcount
            KmaControl1.MA_N1 = Me.MA_N1
            KmaControl1.MA_N2 = Me.MA_N2
            KmaControl1.MA_N3 = Me.MA_N3
            KmaControl1.StockName = Me.StockName

            VolControl1.Kcount = Me.Kcount
            VolControl1.VOL_N1 = Me.VOL_N1
            VolControl1.VOL_N2 = Me.VOL_N2

            MacdControl1.Kcount = Me.Kcount
            MacdControl1.MACD_N1 = Me.MACD_N1
            MacdControl1.MACD_N2 = Me.MACD_N2
            MacdControl1.MACD_N3 = Me.MACD_N3

            SplitContainer1.Height = 550

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a .TXT price file and hands its path to RefreshData.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)
        OpenFileDialog1.Filter = "*.TXT|*.TXT"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RefreshData(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Parses the file, computes the indicators and shows the current bar. The passes run in a
    ''' fixed order: MA, then volume average, then MACD. Each pass takes and returns klinfotemp, and
    ''' its control is refreshed right after it.
    ''' </summary>
    Public Sub RefreshData(url As String)
        Try
            Dim linecount As Integer = 0
            ' Reads the whole file at once with the GB2312 code page. The file name without
            ' extension becomes the stock name, which later drives the transfer-fee rule and the
            ' announcement lookup.
            Dim str As String() = System.IO.File.ReadAllLines(url, System.Text.Encoding.GetEncoding("GB2312"))
            linecount = 0
            StockName = System.IO.Path.GetFileNameWithoutExtension(url)
            For Each item As String In str
                ' Commas, tabs and runs of spaces are reduced to single spaces so that Split
                ' yields one token per field. The While loop is needed because one Replace pass
                ' only halves a long run, turning four spaces into two.
                item = item.Replace(",", " ").Trim
                item = item.Replace("   ", " ").Trim
                item = item.Replace(vbTab, " ").Trim
                While item.IndexOf("  ") <> -1
                    item = item.Replace("  ", " ")
                End While
                Dim ss() As String = item.Split(New Char() {" "})
                ' Rows are skipped if they have fewer than six fields or if their first field has
                ' no slash or hyphen after its first character, which drops header and footer
                ' lines. Fields past the sixth are ignored.
                If ss.Length > 5 Then
                    If (ss(0).IndexOf("/") > 0) Or (ss(0).IndexOf("-") > 0) Then
                        ' Fields map in order to date, open, high, low, close and volume. KID
                        ' numbers accepted rows from 1 in file order, and trade durations are
                        ' measured as KID differences.
                        klinfotemp.Add(New KLinfo With
                            {
                                .KID = linecount + 1,
                                .date = ss(0),
                                .OpenPrice = ss(1),
                                .HighPrice = ss(2),
                                .LowPrice = ss(3),
                                .ClosePrice = ss(4),
                                .Vol = ss(5)
                                })
                        linecount += 1
                    End If
                End If
            Next
            Me.totalCount = linecount
            ' With fewer rows than the window is wide, the form closes and the main window is shown
            ' again.
            If (totalCount < Kcount) Then
                MsgBox("该股票的数据过少，不适合复盘操作，请换只股票！")
                Main.Show()
                Me.Close()
                Exit Sub
            End If
            ' Each pass's result is stored back in klinfotemp before it reaches the control, so
            ' later passes work on the earlier results.
            klinfotemp = MA.ComputationMA(MA_N1, MA_N2, MA_N3, klinfotemp)
            KmaControl1.klinfotemp = klinfotemp
            KmaControl1.totalCount = Me.totalCount
            KmaControl1.Refresh()

            klinfotemp = VOLMA.ComputationVOLMA(VOL_N1, VOL_N2, klinfotemp)
            VolControl1.klinfotemp = klinfotemp
            VolControl1.totalCount = Me.totalCount
            VolControl1.Refresh()

            klinfotemp = MACD.ComputationMACD2(MACD_N1, MACD_N2, MACD_N3, klinfotemp)
            MacdControl1.klinfotemp = klinfotemp
            MacdControl1.totalCount = Me.totalCount
            MacdControl1.Refresh()

            If (isHideDate) Then
                Me.Label_date.Text = "日期：隐藏"
            Else
                ' Right after loading, index is 0, so the bar shown is element Kcount - 1, the
                ' last bar of the first window.
                Me.Label_date.Text = "日期：" + klinfotemp(index + Kcount - 1).date
            End If
            ' Weekday with Sunday first returns 2 for Monday through 7 for Saturday. Subtracting 2
            ' maps Monday to the first entry and Saturday to the sixth.
            Dim mzh() As String = New String() {"一", "二", "三", "四", "五", "六"}
            Me.Label_week.Text = "星期：" + mzh(Weekday(CDate(Me.klinfotemp(index + Kcount - 1).date), FirstDayOfWeek.Sunday) - 2)
            Me.Label4.Text = "收盘价：" + CStr(Me.klinfotemp(index + Kcount - 1).ClosePrice)
            Me.Label5.Text = "开盘价：" + CStr(Me.klinfotemp(index + Kcount - 1).OpenPrice)
            Me.Label6.Text = "最高价：" + CStr(Me.klinfotemp(index + Kcount - 1).HighPrice)
            Me.Label7.Text = "最低价：" + CStr(Me.klinfotemp(index + Kcount - 1).LowPrice)
            ' Percent change from the previous bar's close, rounded to two places. A close of 10.5
            ' after 10.0 gives 5. It needs the bar before the current one, which exists whenever
            ' Kcount is 2 or more.
            Dim fudu As Double = Math.Round((Me.klinfotemp(index + Kcount - 1).ClosePrice - Me.klinfotemp(index + Kcount - 2).ClosePrice) * 100 / Me.klinfotemp(index + Kcount - 2).ClosePrice, 2)
            Me.Label8.Text = "涨幅：" + CStr(fudu) + "%"

            ' Up days are red, unchanged days white and down days lime, applied to all five price
            ' labels.
            Dim mycolor = System.Drawing.Color.Red
            If fudu > 0 Then
                mycolor = System.Drawing.Color.Red
            ElseIf fudu = 0 Then
                mycolor = System.Drawing.Color.White
            Else
                mycolor = System.Drawing.Color.Lime
            End If
            Me.Label4.ForeColor = mycolor
            Me.Label5.ForeColor = mycolor
            Me.Label6.ForeColor = mycolor
            Me.Label7.ForeColor = mycolor
            Me.Label8.ForeColor = mycolor

            ' The progress label starts at 0 of totalCount, and TrackBar1_Scroll rewrites it.
            Me.Label_jindu.Text = "0/" + CStr(totalCount)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Advances the replay one bar. The track bar and progress label are hidden first, so the start
    ''' can only be chosen before the first step. The test lets index reach totalCount - Kcount,
    ''' whose window ends on the file's last bar; with 500 rows and Kcount 120 that is index 380.
    ''' </summary>
    Private Sub Button_next_Click(sender As System.Object, e As System.EventArgs) Handles Button_next.Click
        Try
            Me.Label3.Hide()
            Me.TrackBar1.Hide()
            Me.Label_jindu.Hide()
            If index + Kcount < totalCount Then
                index += 1
                ' All three controls get the same index, so their windows stay aligned.
                KmaControl1.index = index
                KmaControl1.Refresh()
                VolControl1.index = index
                VolControl1.Refresh()
                MacdControl1.index = index
                MacdControl1.Refresh()
                If (isHideDate) Then
                    Me.Label_date.Text = "日期：隐藏"
                Else
                    Me.Label_date.Text = "日期：" + klinfotemp(index + Kcount - 1).date
                End If
                Dim mzh() As String = New String() {"一", "二", "三", "四", "五", "六"}
                Me.Label_week.Text = "星期：" + mzh(Weekday(CDate(Me.klinfotemp(index + Kcount - 1).date), FirstDayOfWeek.Sunday) - 2)
                Me.Label4.Text = "收盘价：" + CStr(Me.klinfotemp(index + Kcount - 1).ClosePrice)
                Me.Label5.Text = "开盘价：" + CStr(Me.klinfotemp(index + Kcount - 1).OpenPrice)
                Me.Label6.Text = "最高价：" + CStr(Me.klinfotemp(index + Kcount - 1).HighPrice)
                Me.Label7.Text = "最低价：" + CStr(Me.klinfotemp(index + Kcount - 1).LowPrice)
                Dim fudu As Double = Math.Round((Me.klinfotemp(index + Kcount - 1).ClosePrice - Me.klinfotemp(index + Kcount - 2).ClosePrice) * 100 / Me.klinfotemp(index + Kcount - 2).ClosePrice, 2)
                Me.Label8.Text = "涨幅：" + CStr(fudu) + "%"

                Dim mycolor = System.Drawing.Color.Red
                If fudu > 0 Then
                    mycolor = System.Drawing.Color.Red
                ElseIf fudu = 0 Then
                    mycolor = System.Drawing.Color.White
                Else
                    mycolor = System.Drawing.Color.Lime
                End If
                Me.Label4.ForeColor = mycolor
                Me.Label5.ForeColor = mycolor
                Me.Label6.ForeColor = mycolor
                Me.Label7.ForeColor = mycolor
                Me.Label8.ForeColor = mycolor

                Me.AccountToolStripStatusLabel2.Text = "账户初始资金：" + Me.cszj.ToString + "  目前总资金" + Me.zzj.ToString + " 交易持续总天数：" + Me.jyts.ToString
                ' A T_size above zero in the current slot marks an open position.
                If Me.tradetemp(t_index).T_size > 0 Then
                    ' Paper profit at today's close, net of the buying fees. For 1000 shares
                    ' bought at 10.00 with fees of 15.00 and 0.60, a close of 10.50 gives 10500 -
                    ' 10000 - 15 - 0.6 = 484.40. gainper divides by the bare purchase amount,
                    ' giving 4.84.
                    Dim gain As Double = Math.Round(klinfotemp(index + Kcount - 1).ClosePrice * Me.tradetemp(t_index).T_size - Me.tradetemp(t_index).B_price * Me.tradetemp(t_index).T_size - Me.tradetemp(t_index).B_fees - Me.tradetemp(t_index).B_guohu, 2)
                    Dim gainper As Double = Math.Round(gain * 100 / (Me.tradetemp(t_index).B_price * Me.tradetemp(t_index).T_size), 2)

                    ' A history row is written for every step taken while holding. Its last value
                    ' is the fractional change, 0.05 for a 5% move, not the rounded percentage.
                    Dim noticesql As String = "insert into EveryDayHistory(username,stockid,stockdate,stocklastclose,stockclose,stockhigh,stocklow,zhangfu) values ('"
                    noticesql &= Replace(Me.username, "'", "''") & "','" & Replace(CStr(Me.StockName), "'", "''") & "','" & Replace(klinfotemp(index + Kcount - 1).date, "'", "''") & "'," & klinfotemp(index + Kcount - 2).ClosePrice & "," & klinfotemp(index + Kcount - 1).ClosePrice & ","

                    noticesql += klinfotemp(index + Kcount - 1).HighPrice.ToString + "," + klinfotemp(index + Kcount - 1).LowPrice.ToString + "," + ((klinfotemp(index + Kcount - 1).ClosePrice - klinfotemp(index + Kcount - 2).ClosePrice) / klinfotemp(index + Kcount - 2).ClosePrice).ToString + ")"
                    Oledbhelper.ExeCUD(noticesql)

                    ThisToolStripStatusLabel4.Text = "当前持仓：" + Me.tradetemp(t_index).T_size.ToString + "市值：" + (klinfotemp(index + Kcount - 1).ClosePrice * Me.tradetemp(t_index).T_size).ToString + " 收益：" + gain.ToString() + " 收益率" + gainper.ToString + "%  本次持仓时间：" + (Me.klinfotemp(index + Kcount - 1).KID - Me.tradetemp(t_index).B_KID).ToString()

                    ' Both extremes start at 0, so they track the best and worst paper profit with
                    ' zero as a bound. They feed the percentages saved at sale.
                    If (max_gain < gain) Then
                        max_gain = gain
                    End If
                    If (min_gain > gain) Then
                        min_gain = gain
                    End If
                    If (gain > 0) Then
                        ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Red
                        ThisToolStripStatusLabel4.ForeColor = System.Drawing.Color.Red
                    ElseIf gain < 0 Then
                        ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Green
                        ThisToolStripStatusLabel4.ForeColor = System.Drawing.Color.Green
                    Else
                        ThisToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
                    End If
                Else
                    ' With no position, the label shows money, the sum of profits realised on this
                    ' stock while the form is open.
                    ThisToolStripStatusLabel4.Text = "当前持仓为空。本只股票操作已经收益：" + money.ToString
                    ToolStripStatusLabel3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
                    ThisToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
                End If
            Else
                ' On the last bar, index stays where it is and only a reminder is shown.
                MsgBox("到了最后一天了，如果有股票请卖出！")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' pay is the full cost of the open purchase including fees, and zero means no position. Buy,
    ''' Sell and FormClosed all branch on it. money accumulates realised profit for this form.
    ''' </summary>
    Dim pay As Double = 0
    Dim money As Double = 0

    ''' <summary>
    ''' Buys at the current bar's close when no position is open. The share count comes from
    ''' ComboBox1, whose text converts implicitly to Integer, so a non-numeric entry throws and the
    ''' catch reports it.
    ''' </summary>
    Private Sub Button_Buy_Click(sender As System.Object, e As System.EventArgs) Handles Button_Buy.Click
        Try
            If (pay = 0) Then
                Dim t_size As Integer = Me.ComboBox1.Text
                Dim pric As Double = Me.klinfotemp(index + Kcount - 1).ClosePrice
                Dim gain As Double = Math.Round(t_size * pric, 2)
                ' 1000 shares at 10.00 cost 10000, so fees are 10000 * 15 * 0.0001 = 15.00. At the
                ' default rate, any amount under about 3333 hits the 5.0 floor.
                Dim fees As Double = Math.Round(gain * Me.sxfbl * 0.0001, 2)  '手续费
                If (fees < 5.0) Then fees = 5.0
                Dim guohu As Double = 0 '过户费
                ' The transfer fee is charged only when the stock name starts with 60 or sh, and
                ' this test is case-sensitive. 1000 shares give 0.60.
                If (Me.StockName.ToString().StartsWith("60") Or Me.StockName.ToString().StartsWith("sh")) Then
                    guohu = Math.Round(t_size * 0.0006, 2)
                End If
                ' When over budget, nothing is bought. Instead a round-lot suggestion is computed
                ' and written into ComboBox1.
                If (gain + fees + guohu > Me.kyzj) Then
                    ' Divides the cash left after the minimum fee by a fee-padded share price,
                    ' then by 100 to get lots. Assigning a Double to an Integer rounds to nearest,
                    ' so the result can be one lot too many, and the next test catches that. With
                    ' kyzj 5000, price 10 and rate 15: 4995 / 10.0195 / 100 = 4.985, which rounds
                    ' to 5. 500 shares then cost 5010.50, so the count drops to 4 lots.
                    Dim T_size_len As Integer = (Me.kyzj - 5.0) / (pric * (1 + 0.00013 * Me.sxfbl)) / 100  '自动取整,顺便将其变成手数
                    If (T_size_len * 100 * pric * (1 + 0.0001 * Me.sxfbl + 0.0006) > Me.kyzj) Then
                        T_size_len -= 1
                    End If
                    MsgBox("当前资金最多只能购买：" + (T_size_len * 100).ToString)
                    Me.ComboBox1.Text = CStr(T_size_len * 100)
                Else
                    Dim tippstr As String = ""
                    tippstr += "买入头寸：" + CStr(t_size) + "股" + Chr(13) + Chr(10)
                    tippstr += "买入价格：" + CStr(pric) + Chr(13) + Chr(10)
                    tippstr += "手续费：" + CStr(fees) + Chr(13) + Chr(10)
                    If (guohu > 0) Then
                        tippstr += ("过户费：" + CStr(guohu) + Chr(13) + Chr(10))
                    End If
                    tippstr += "需要资金：" + CStr(gain + fees + guohu) + Chr(13) + Chr(10)
                    Dim risult As MsgBoxResult = MsgBox(tippstr + Chr(13) + Chr(10) + "是否确定购买？", MsgBoxStyle.OkCancel, "提示")
                    ' The slot is filled only on OK. Buy price, date and KID come from the current
                    ' bar, and the buy fees are stored so that profit and sale figures can
                    ' subtract them later.
                    If risult = MsgBoxResult.Ok Then
                        tradetemp(t_index).T_size = t_size
                        tradetemp(t_index).B_price = Me.klinfotemp(index + Kcount - 1).ClosePrice
                        tradetemp(t_index).B_date = Me.klinfotemp(index + Kcount - 1).date
                        tradetemp(t_index).B_KID = Me.klinfotemp(index + Kcount - 1).KID
                        tradetemp(t_index).B_fees = fees
                        tradetemp(t_index).B_guohu = guohu
                        ' A nonzero pay switches Buy off and Sell on. kyzj is not reduced here; it
                        ' changes only by the net result at sale.
                        pay = gain + fees + guohu
                        Button_Buy.Enabled = False
                        Button_Sell.Enabled = True
                    End If
                End If

            Else
                MsgBox("目前持仓为不空, 请先卖出在购买")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sells the whole position at the current bar's close after a confirmation that shows fees and
    ''' result.
    ''' </summary>
    Private Sub Button_Sell_Click(sender As System.Object, e As System.EventArgs) Handles Button_Sell.Click
        Try
            If pay = 0 Then
                MsgBox("持仓为空，无法卖出")
            Else
                ' Market value is rounded to whole units because Round gets no digit count. 1000
                ' shares at 11.00 give 11000.
                Dim gain As Double = Math.Round(Me.klinfotemp(index + Kcount - 1).ClosePrice * Me.tradetemp(t_index).T_size)
                Dim cost = Me.tradetemp(t_index).B_price * Me.tradetemp(t_index).T_size + Me.tradetemp(t_index).B_fees + Me.tradetemp(t_index).B_guohu
                ' The sell fee uses the same rate and 5.0 floor as buying, so 11000 gives 16.50.
                ' Stamp tax is 0.1% of the value, which is 11.00.
                Dim fees As Double = gain * 0.0001 * Me.sxfbl '手续费s
                If (fees < 5.0) Then
                    fees = 5.0
                End If
                Dim ghf As Double = Me.tradetemp(t_index).B_guohu
                Dim yhs As Double = Math.Round(gain * 0.001, 2) '印花税

                ' The net result subtracts cost (which already includes the buy fees), the sell
                ' fee, ghf and the tax: 11000 - 10015.60 - 16.50 - 0.60 - 11.00 = 956.30. The rate
                ' is rounded to a whole percent, so 9.55 becomes 10.
                Dim total As Double = Math.Round(gain - cost - fees - ghf - yhs, 2)
                Dim ttotalper As Double = Math.Round((total * 100) / cost)
                Dim tippstr As String = ""
                tippstr += "持有头寸：" + CStr(Me.tradetemp(t_index).T_size) + "股" + Chr(13) + Chr(10)
                tippstr += "市值：" + CStr(gain) + Chr(13) + Chr(10)
                tippstr += "手续费：" + CStr(fees) + Chr(13) + Chr(10)
                tippstr += "印花费：" + CStr(yhs) + Chr(13) + Chr(10)
                If (ghf > 0) Then
                    tippstr += ("过户费：" + CStr(ghf) + Chr(13) + Chr(10))
                End If

                tippstr += "收益：" + CStr(total) + Chr(13) + Chr(10)
                tippstr += "收益率：" + CStr(ttotalper) + "%" + Chr(13) + Chr(10)

                Dim risult As MsgBoxResult = MsgBox(tippstr + Chr(13) + Chr(10) + "是否确定卖出？", MsgBoxStyle.OkCancel, "提示")
                ' Cancel leaves the position and all state untouched.
                If (risult = MsgBoxResult.Ok) Then

                    Me.tradetemp(t_index).S_date = Me.klinfotemp(index + Kcount - 1).date
                    Me.tradetemp(t_index).S_price = Me.klinfotemp(index + Kcount - 1).ClosePrice
                    Me.tradetemp(t_index).S_KID = Me.klinfotemp(index + Kcount - 1).KID
                    Me.tradetemp(t_index).S_fees = fees
                    Me.tradetemp(t_index).S_guohu = ghf
                    Me.tradetemp(t_index).S_yinhua = yhs

                    ' T_maxgain and T_mingain turn the extreme paper profits into percentages of
                    ' pay after this sale's costs. With max_gain 500, costs of 0.6 + 16.5 + 11 and
                    ' pay 10015.6, the best is 4.71.
                    Me.tradetemp(t_index).T_gain = total
                    '最高收益率 
                    Me.tradetemp(t_index).T_maxgain = Math.Round((max_gain - ghf - fees - yhs) * 100.0 / pay, 2)
                    '最低收益率
                    Me.tradetemp(t_index).T_mingain = Math.Round((min_gain - ghf - fees - yhs) * 100.0 / pay, 2)
                    ' The net result is added to kyzj, and zzj is then set equal to kyzj.
                    Me.money += total
                    Me.kyzj += total
                    Me.zzj = Me.kyzj

                    ' Dates are wrapped in # delimiters as date literals, and numbers are
                    ' concatenated in their default string form. T_timelong is the bar count
                    ' between buy and sell.
                    Dim sql As String = "insert into TradeLog(stockid,username,B_date,B_price,S_date,S_price,T_size,T_gain,T_maxgain,T_mingain,T_timelong,B_fees,B_guohu,S_fees,S_guohu,S_yinhua) values "
                    sql &= " ('" & Replace(CStr(Me.StockName), "'", "''") & "','" & Replace(Me.username, "'", "''") & "',#" & Me.tradetemp(t_index).B_date & "#," & Me.tradetemp(t_index).B_price & ",#" & Me.tradetemp(t_index).S_date & "#," & Me.tradetemp(t_index).S_price & "," & Me.tradetemp(t_index).T_size

                    sql &= "," & Me.tradetemp(t_index).T_gain & "," & Me.tradetemp(t_index).T_maxgain & "," & Me.tradetemp(t_index).T_mingain & "," & (tradetemp(t_index).S_KID - tradetemp(t_index).B_KID).ToString

                    sql &= "," & Me.tradetemp(t_index).B_fees & "," & Me.tradetemp(t_index).B_guohu & "," & Me.tradetemp(t_index).S_fees & "," & Me.tradetemp(t_index).S_guohu & "," & Me.tradetemp(t_index).S_yinhua & ")"
                    Oledbhelper.ExeCUD(sql)

                    ' jyts grows by the same bar count both in the table and in memory. sz is
                    ' reset to 0 because nothing is held.
                    Dim sql2 As String = "update Account set jyts=jyts+" + (tradetemp(t_index).S_KID - tradetemp(t_index).B_KID).ToString + ",zzj=" + Me.zzj.ToString + ",kyzj=" + Me.kyzj.ToString + ",sz=0 where username='" + Replace(username, "'", "''") + "'"
                    Oledbhelper.ExeCUD(sql2)
                    jyts += tradetemp(t_index).S_KID - tradetemp(t_index).B_KID

                    ' Moving to the next slot and clearing pay together re-enable buying; the next
                    ' trade starts with no best or worst paper profit.
                    t_index += 1
                    pay = 0
                    max_gain = 0
                    min_gain = 0
                    Button_Buy.Enabled = True
                    Button_Sell.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    
    ''' <summary>
    ''' Takes new MACD periods from the MACD_Tool dialog, recomputes MACD over the whole list and
    ''' redraws only the MACD chart. It then writes the periods to every System row, because the
    ''' update has no WHERE clause. Non-numeric text throws on assignment, and nothing after that
    ''' point runs.
    ''' </summary>
    Private Sub 调整MACD指标ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 调整MACD指标ToolStripMenuItem.Click
        Try
            If MACD_Tool.ShowDialog = Windows.Forms.DialogResult.OK Then
                MACD_N1 = MACD_Tool.TextBox1.Text.Trim
                MACD_N2 = MACD_Tool.TextBox2.Text.Trim
                MACD_N3 = MACD_Tool.TextBox3.Text.Trim
                klinfotemp = MACD.ComputationMACD2(MACD_N1, MACD_N2, MACD_N3, klinfotemp)

                MacdControl1.MACD_N1 = MACD_N1
                MacdControl1.MACD_N2 = MACD_N2
                MacdControl1.MACD_N3 = MACD_N3
                MacdControl1.klinfotemp = klinfotemp
                MacdControl1.totalCount = totalCount
                MacdControl1.Refresh()
                Oledbhelper.ExeCUD("update System set MACD_N1=" + Me.MACD_N1.ToString + ",MACD_N2=" + Me.MACD_N2.ToString + ",MACD_N3=" + Me.MACD_N3.ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the three MA periods, feeding KmaControl1 and the MA columns of
    ''' System.
    ''' </summary>
    Private Sub 调整MA参数ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 调整MA参数ToolStripMenuItem.Click
        Try
            If MA_Tool.ShowDialog = Windows.Forms.DialogResult.OK Then
                MA_N1 = MA_Tool.TextBox1.Text
                MA_N2 = MA_Tool.TextBox2.Text
                MA_N3 = MA_Tool.TextBox3.Text
                klinfotemp = MA.ComputationMA(MA_N1, MA_N2, MA_N3, klinfotemp)
                KmaControl1.MA_N1 = MA_N1
                KmaControl1.MA_N2 = MA_N2
                KmaControl1.MA_N3 = MA_N3
                KmaControl1.klinfotemp = klinfotemp
                KmaControl1.totalCount = totalCount
                KmaControl1.Refresh()
                Oledbhelper.ExeCUD("update System set MA_N1=" + Me.MA_N1.ToString + ", MA_N2=" + Me.MA_N2.ToString + ", MA_N3=" + Me.MA_N3.ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same pattern for the two volume periods, feeding VolControl1 and the VOL columns
    ''' of System.
    ''' </summary>
    Private Sub 调整VOL指标ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 调整VOL指标ToolStripMenuItem.Click
        Try
            If VOL_Tool.ShowDialog = Windows.Forms.DialogResult.OK Then
                VOL_N1 = VOL_Tool.TextBox1.Text
                VOL_N2 = VOL_Tool.TextBox2.Text
                klinfotemp = VOLMA.ComputationVOLMA(VOL_N1, VOL_N2, klinfotemp)
                VolControl1.VOL_N1 = VOL_N1
                VolControl1.VOL_N2 = VOL_N2
                VolControl1.klinfotemp = klinfotemp
                VolControl1.totalCount = totalCount
                VolControl1.Refresh()
                Oledbhelper.ExeCUD("update System set VOL_N1=" + Me.VOL_N1.ToString + ", VOL_N2=" + Me.VOL_N2.ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    '交易数组，默认最大不超过10000
    Dim tradetemp(10000) As Tradehistory.trade_tag

    '交易的指针
    Dim t_index As Integer = 0

    ''' <summary>
    ''' Best and worst paper profit of the open position. They are updated on each Next step while
    ''' holding and cleared after a sale.
    ''' </summary>
    Dim max_gain As Double = 0
    Dim min_gain As Double = 0


    ''' <summary>
    ''' Closing while holding sells the position at the current bar without asking. It writes the
    ''' same TradeLog and Account records as Button_Sell_Click and then shows the main window again.
    ''' With no position, it only shows Main.
    ''' </summary>
    Private Sub KMAVOLMACD_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            If pay = 0 Then
                Main.Show()
            Else
                Dim gain As Double = Math.Round(Me.klinfotemp(index + Kcount - 1).ClosePrice * Me.tradetemp(t_index).T_size)
                Dim cost = Me.tradetemp(t_index).B_price * Me.tradetemp(t_index).T_size + Me.tradetemp(t_index).B_fees + Me.tradetemp(t_index).B_guohu
                Dim fees As Double = gain * 0.0001 * Me.sxfbl '手续费s
                If (fees < 5.0) Then
                    fees = 5.0
                End If
                Dim ghf As Double = Me.tradetemp(t_index).B_guohu
                Dim yhs As Double = Math.Round(gain * 0.001, 2) '印花税
                Dim total As Double = Math.Round(gain - cost - fees - ghf - yhs, 2)
                Dim ttotalper As Double = Math.Round((total * 100) / cost)

                Dim tippstr As String = ""
                tippstr += "持有头寸：" + CStr(Me.tradetemp(t_index).T_size) + "股" + Chr(13) + Chr(10)
                tippstr += "市值：" + CStr(gain) + Chr(13) + Chr(10)
                tippstr += "手续费：" + CStr(fees) + Chr(13) + Chr(10)
                tippstr += "印花费：" + CStr(yhs) + Chr(13) + Chr(10)
                If (ghf > 0) Then
                    tippstr += ("过户费：" + CStr(yhs) + Chr(13) + Chr(10))
                End If
                tippstr += "收益：" + CStr(total) + Chr(13) + Chr(10)
                tippstr += "收益率：" + CStr(ttotalper) + "%" + Chr(13) + Chr(10)

                Me.tradetemp(t_index).S_date = Me.klinfotemp(index + Kcount - 1).date

                Me.tradetemp(t_index).S_price = Me.klinfotemp(index + Kcount - 1).ClosePrice
                Me.tradetemp(t_index).S_KID = Me.klinfotemp(index + Kcount - 1).KID

                Me.tradetemp(t_index).S_fees = fees
                Me.tradetemp(t_index).S_guohu = ghf
                Me.tradetemp(t_index).S_yinhua = yhs

                Me.tradetemp(t_index).T_gain = total
                '最高收益率 
                Me.tradetemp(t_index).T_maxgain = Math.Round((max_gain - ghf - fees - yhs) * 100.0 / pay, 2)
                '最低收益率
                Me.tradetemp(t_index).T_mingain = Math.Round((min_gain - ghf - fees - yhs) * 100.0 / pay, 2)

                Me.money += total
                Me.kyzj += total
                Me.zzj = Me.kyzj

                Dim sql As String = "insert into TradeLog(stockid,username,B_date,B_price,S_date,S_price,T_size,T_gain,T_maxgain,T_mingain,T_timelong,B_fees,B_guohu,S_fees,S_guohu,S_yinhua) values "
                sql &= " ('" & Replace(CStr(Me.StockName), "'", "''") & "','" & Replace(Me.username, "'", "''") & "',#" & Me.tradetemp(t_index).B_date & "#," & Me.tradetemp(t_index).B_price & ",#" & Me.tradetemp(t_index).S_date & "#," & Me.tradetemp(t_index).S_price & "," & Me.tradetemp(t_index).T_size
                sql &= "," & Me.tradetemp(t_index).T_gain & "," & Me.tradetemp(t_index).T_maxgain & "," & Me.tradetemp(t_index).T_mingain & "," & (tradetemp(t_index).S_KID - tradetemp(t_index).B_KID).ToString
                sql &= "," & Me.tradetemp(t_index).B_fees & "," & Me.tradetemp(t_index).B_guohu & "," & Me.tradetemp(t_index).S_fees & "," & Me.tradetemp(t_index).S_guohu & "," & Me.tradetemp(t_index).S_yinhua & ")"
                Oledbhelper.ExeCUD(sql)

                ' In memory, jyts adds the calendar days between the buy and sell dates minus one.
                ' The Account update below adds the bar count instead.
                jyts += DateDiff(DateInterval.Day, CDate(Me.tradetemp(t_index).B_date), CDate(Me.tradetemp(t_index).S_date)) - 1
                Dim sql2 As String = "update Account set jyts=jyts+" + (tradetemp(t_index).S_KID - tradetemp(t_index).B_KID).ToString + ",zzj=" + Me.zzj.ToString + ",kyzj=" + Me.kyzj.ToString + ",sz=0 where username='" + Replace(username, "'", "''") + "'"
                Oledbhelper.ExeCUD(sql2)

                t_index += 1
                pay = 0
                Button_Buy.Enabled = True
                Button_Sell.Enabled = False

                Main.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the starting bar before replay begins by scaling the slider's 0-100 value over the
    ''' range of start positions; the Integer assignment rounds to nearest. With 500 rows and Kcount
    ''' 120, a value of 50 gives 379 * 50 / 100 = 189.5, stored as 190. The charts receive the new
    ''' index only on the next Next click, which first adds one.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll
        Try
            Me.index = (totalCount - Kcount - 1) * Me.TrackBar1.Value / 100
            ' The clamp keeps the window's last bar at or before the second-to-last row.
            If Me.index + Kcount > totalCount - 1 Then
                Me.index = totalCount - 1 - Kcount
            End If
            Me.Label_jindu.Text = index.ToString + "/" + CStr(totalCount)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the registration flag, and for unregistered use offers the registration dialog.
    ''' Registered use looks up announcements for the 90 days up to the current bar. Names starting
    ''' with 60 or sh, in any case here, open the shInfo browser page; all others pass code and date
    ''' range to szInfo.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox(Main.zhuceflog)
        If Not Main.zhuceflog Then
            Dim risult As MsgBoxResult = MsgBox("只用注册版才能使用此功能,立刻购买正式版", MsgBoxStyle.YesNo, "友情提示")
            If risult = MsgBoxResult.Yes Then
                zhuce.ShowDialog()
            End If
        Else
            If (Me.StockName.ToString().StartsWith("60") Or Me.StockName.ToString().ToLower.StartsWith("sh")) Then
                Dim url As String = "http://www.sse.com.cn/assortment/stock/list/stockdetails/announcement/index.shtml?COMPANY_CODE="
                url = url & Me.StockName & "&productId=" & Me.StockName & "&reportType2=全部&reportType=ALL&moreConditions=false&startDate="
                ' Both window dates come from the current bar's date, formatted as yyyy-MM-dd.
                url = url + CDate(Me.klinfotemp(index + Kcount - 1).date).AddDays(-90).ToString("yyyy-MM-dd")
                url = url + "&endDate=" + CDate(Me.klinfotemp(index + Kcount - 1).date).ToString("yyyy-MM-dd")
                url = url + "&reportType=ALL"

                shInfo.WebBrowser1.Navigate(url)
                shInfo.ShowDialog()
            Else
                szInfo.stockCode = Me.StockName
                szInfo.startTime = CDate(Me.klinfotemp(index + Kcount - 1).date).AddDays(-90).ToString("yyyy-MM-dd")
                szInfo.endTime = CDate(Me.klinfotemp(index + Kcount - 1).date).ToString("yyyy-MM-dd")
                szInfo.ShowDialog()
            End If
        End If

    End Sub
End Class
