' A user-control panel that reloads a user's trading statistics from the OLE DB tables Account,
' TradeLog and EveryDayHistory and writes them into its labels. RefreshInfo does all the work and
' runs once on Load, then on every Timer1 tick. It first copies the current user name from Main,
' then runs a series of queries. Each query result fills one group of labels: the account summary,
' the trading-style extremes, the counts of daily moves, and today's review figures.
Imports DataBaseClassLibrary.Oledbhelper
Imports System.Data.OleDb
Public Class UserControl_BaseInfor
    ''' <summary>
    ''' Overwritten from Main.username at the start of every refresh, so a value set from outside
    ''' lasts only until the next tick.
    ''' </summary>
    Public username As String '用户名

    ''' <summary>
    ''' Re-runs the whole refresh on each tick, so the labels follow database changes made
    ''' elsewhere.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RefreshInfo()
    End Sub

    Public Sub RefreshInfo() '刷新面板的数据

        ' Any exception ends the refresh quietly, and labels not yet reached keep their previous
        ' text.
        Try

            username = Main.username '动态初始化用户名
            ' Doubles each single quote so that the name stays inside the quoted SQL literal it is
            ' concatenated into.
            Dim sqlName As String = Replace(username, "'", "''") '用于拼接查询语句的用户名
            Dim dt As DataTable
            ' Columns are read by position: 0 is the total funds, 1 is the initial funds and 2 is
            ' the trading days.
            dt = ExeAll("select zzj,cszj,jyts from Account where username='" & sqlName & "'")
            If dt.Rows.Count > 0 Then '如果查询到内容
                If (IsDBNull(dt.Rows(0)(1)) = False) Then '如果不是空值的话
                    Label_cszj.Text = dt.Rows(0)(1) '更新初始资金
                End If
                If (IsDBNull(dt.Rows(0)(0)) = False) Then '如果不是空值的话
                    Label_zzj.Text = dt.Rows(0)(0) '更新总资金
                    ' The colour shows the sign of the result: red when total funds exceed initial
                    ' funds, black when they are equal, and green when they are below.
                    If (Convert.ToDouble(dt.Rows(0)(0)) > Convert.ToDouble(dt.Rows(0)(1))) Then  '如果总资金大于初始资金
                        Label3.ForeColor = Color.Red
                        Label_zzj.ForeColor = Color.Red
                    ElseIf (dt.Rows(0)(0) = dt.Rows(0)(1)) Then '相等的话
                        Label3.ForeColor = Color.FromArgb(0, 0, 0)
                        Label_zzj.ForeColor = Color.FromArgb(0, 0, 0)
                    Else
                        Label3.ForeColor = Color.Green
                        Label_zzj.ForeColor = Color.Green
                    End If
                    ' Example: total 110000 and initial 100000 give a change of 10000 and a change
                    ' rate of 10000*100/100000 = 10%.
                    Label_zhange.Text = Math.Round(dt.Rows(0)(0) - dt.Rows(0)(1), 2) '这里设置涨跌额
                    Label_zhangfu.Text = Math.Round((dt.Rows(0)(0) - dt.Rows(0)(1)) * 100 / dt.Rows(0)(1), 2) & "%" '设置涨跌幅
                End If
                If (IsDBNull(dt.Rows(0)(2)) = False) Then '如果不是空值的话null 不能做计算
                    Label_jyts.Text = dt.Rows(0)(2) '更新交易天数
                    If (dt.Rows(0)(2) > 0) Then
                        ' The change is spread over the trading days. With the numbers above and
                        ' 20 days: 10000*100/(100000*20) = 0.5% per day.
                        Label_meirizhangfu.Text = Math.Round((dt.Rows(0)(0) - dt.Rows(0)(1)) * 100 / (dt.Rows(0)(1) * dt.Rows(0)(2)), 2) & "%" '设置平均每日涨幅 公式为(总资金-初始资金)*100/(初始资金（这个好像有误）*交易天数)
                    Else
                        ' Zero trading days take this branch, which avoids dividing by zero.
                        Label_meirizhangfu.Text = "0" & "%" '设置平均每日涨幅 公式为(总资金-初始资金)*100/(初始资金（这个好像有误）*交易天数)
                    End If
                End If
            End If
            '下面这里更新统计数据,操盘风格这板块
            Dim dt1 As DataTable
            ' Each trade's return is its gain as a percentage of its cost, price times size. The
            ' query keeps only the extremes and averages over all of the user's trades. If the
            ' user has no trades, every aggregate comes back as NULL, which is why each column
            ' below falls back to a 0 text.
            dt1 = ExeAll("select Min(T_gain*100/(B_price*T_size)),Max(T_gain*100/(B_price*T_size)),Min(T_gain),Max(T_gain),Max(T_timelong),Avg(T_timelong),Min(T_mingain),Max(T_maxgain) from TradeLog where username='" & sqlName & "'")
            If dt1.Rows.Count > 0 Then
                '下面设置最大亏损比例
                If IsDBNull(dt1.Rows(0)(0)) = True Then
                    Label_A1.Text = "最大亏损（或最小盈利）比例：0%"
                Else
                    Label_A1.Text = "最大亏损（或最小盈利）比例：" & Math.Round(dt1.Rows(0)(0), 2) & "%"
                End If
                '下面设置最大盈利比例
                If IsDBNull(dt1.Rows(0)(1)) = True Then
                    Label_A2.Text = "最大盈利（或最小亏损）比例：0%"
                Else
                    Label_A2.Text = "最大盈利（或最小亏损）比例：" & Math.Round(dt1.Rows(0)(1), 2) & "%"

                End If
                '以下设置亏损金额
                If IsDBNull(dt1.Rows(0)(2)) = True Then
                    Label_A3.Text = "最大亏损（或最小盈利）金额：0"
                Else
                    Label_A3.Text = "最大亏损（或最小盈利）金额：" & Math.Round(dt1.Rows(0)(2), 2)
                End If
                '以下设置盈利金额
                If IsDBNull(dt1.Rows(0)(3)) = True Then
                    Label_A4.Text = "最大盈利（或最小亏损）金额：0"
                Else
                    Label_A4.Text = "最大盈利（或最小亏损）金额：" & Math.Round(dt1.Rows(0)(3), 2)
                End If
                '以下设置最长持仓天数
                If IsDBNull(dt1.Rows(0)(4)) = True Then
                    Label_A5.Text = "最长持仓天数：0"
                Else
                    Label_A5.Text = "最长持仓天数：" & Math.Round(dt1.Rows(0)(4), 0)
                End If

                '以下设置平均持仓天数
                If IsDBNull(dt1.Rows(0)(5)) = True Then
                    Label_A6.Text = "平均持仓时间：0"
                Else
                    Label_A6.Text = "平均持仓时间：" & Math.Round(dt1.Rows(0)(5), 0)
                End If
                '以下设置最大浮动亏损比例
                If IsDBNull(dt1.Rows(0)(6)) = True Then
                    Label_A7.Text = "最大浮动亏损比例：0%"
                Else
                    Label_A7.Text = "最大浮动亏损比例：" & Math.Round(dt1.Rows(0)(6), 2) & "%"
                End If
                '以下设置最大浮动收益比例
                If IsDBNull(dt1.Rows(0)(7)) = True Then
                    Label_A8.Text = "最大浮动盈利比例：0"
                Else
                    Label_A8.Text = "最大浮动盈利比例：" & Math.Round(dt1.Rows(0)(7), 2) & "%"
                End If

            End If
            '下面开始设置C板块的情况统计板块
            Dim count As String
            ' The filter compares zhangfu with 0.08, so the field holds fractions; the labels show
            ' the same threshold as 8%. Count(*) returns a number even when no rows match.
            count = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu>0.08 and  username='" & sqlName & "'")
            Label_C1.Text = "涨幅超过8%的天数：" & count '涨幅超过一定比例的天数，以及跌幅一定比例的天数
            Dim count2 As String
            count2 = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu<-0.08 and  username='" & sqlName & "'")
            Label_C2.Text = "跌幅跌过-8%的天数：" & count2 '涨幅超过一定比例的天数，以及跌幅一定比例的天数
            Dim count3 As String
            count3 = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu>0.05 and  username='" & sqlName & "'")
            Label_C3.Text = "涨幅超过5%的天数：" & count3 '涨幅超过一定比例的天数，以及跌幅一定比例的天数
            Dim count4 As String
            count4 = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu<-0.05 and  username='" & sqlName & "'")
            Label_C4.Text = "跌幅跌过-5%的天数：" & count4 '涨幅超过一定比例的天数，以及跌幅一定比例的天数
            Dim count5 As String
            count5 = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu>0.02 and  username='" & sqlName & "'")
            Label_C5.Text = "涨幅超过2%的天数：" & count5 '涨幅超过一定比例的天数，以及跌幅一定比例的天数
            Dim count6 As String
            count6 = ExeOnlyOne("select count(*) from EveryDayHistory where zhangfu<-0.02 and  username='" & sqlName & "'")
            Label_C6.Text = "跌幅跌过-2%的天数：" & count6 '涨幅超过一定比例的天数，以及跌幅一定比例的天数

            '下面是情况统计这块
            Dim zhangfu1 As String
            ' datediff('d', fupandate, Now()) = 0 keeps only the trades whose review date falls on
            ' today.
            zhangfu1 = ExeOnlyOne("select count(*) from TradeLog where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "'")
            Label_B1.Text = "今日复盘交易次数:" & zhangfu1
            Dim sumgain As Double
            ' A Sum over no rows returns NULL, so IIf turns that case into 0 before it is stored
            ' in the Double.
            sumgain = IIf(IsDBNull(ExeOnlyOne("select Sum(T_gain) from TradeLog where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "'")) = True, 0, ExeOnlyOne("select Sum(T_gain) from TradeLog where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "'")) '计算应该注意不用带类型转换
            Label_B2.Text = "今日复盘总收益:" & sumgain
            Dim sumtimelong As Double
            sumtimelong = IIf(IsDBNull(ExeOnlyOne("select Sum(T_timelong) from TradeLog where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "'")) = True, 0, ExeOnlyOne("select Sum(T_timelong) from TradeLog where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "'"))
            Label_B3.Text = "今日复盘交易天数:" & sumtimelong
            ' When the total holding days are zero, the label shows 0 instead of dividing by zero.
            Label_B4.Text = "今日平均每个交易日收益:" & IIf(sumtimelong = 0, 0, Math.Round(sumgain / (sumtimelong), 2))
            Dim dt2 As DataTable '计算今日交易股票数
            ' Grouping by stockid gives one row per distinct stock, so the row count is the number
            ' of different stocks traded today.
            dt2 = ExeAll("select stockid from TradeLog  where datediff('d',fupandate,Now())=0 and  username='" & sqlName & "' group by stockid ")
            Label_B5.Text = "今日交易股票数:" & dt2.Rows.Count

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Fills the panel as soon as it loads, without waiting for the first timer tick.
    ''' </summary>
    Private Sub UserControl_BaseInfor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '加载的时候刷新
        RefreshInfo()
    End Sub
End Class
