Imports DataBaseClassLibrary

''' <summary>
''' Main's history tab. Main fills ComboBox1 with the signed-in user's stock codes; choosing one
''' lists that user's trades of that stock.
''' </summary>
Public Class UserControl_history

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            DataGridView1.DataSource = Oledbhelper.ExeAll("select B_date as 买入日期,B_price as 买入价,S_date as 卖出日期,S_price as 卖出价,T_size as 股数,T_gain as 收益,T_timelong as 持仓天数,B_fees as 买入手续费,B_guohu as 买入过户费,S_fees as 卖出手续费,S_guohu as 卖出过户费,S_yinhua as 印花税 from TradeLog where username=? and stockid=?", Main.username, ComboBox1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
