Imports DataBaseClassLibrary

''' <summary>
''' Asks before clearing the signed-in user's replay records and returning the account to its
''' initial capital.
''' </summary>
Public Class delDate

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Oledbhelper.ExeCUD("delete from TradeLog where username=?", Main.username)
            Oledbhelper.ExeCUD("delete from EveryDayHistory where username=?", Main.username)
            Oledbhelper.ExeCUD("update Account set zzj=cszj,kyzj=cszj,sz=0,jyts=0 where username=?", Main.username)
            Main.UserControl_BaseInfor1.RefreshInfo()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
