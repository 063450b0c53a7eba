Imports pribelix

''' <summary>
''' Shares the "program" collection with the other test classes, so xUnit runs them one after
''' another; they all drive the same forms, database copy and registry.
''' </summary>
<Collection("program")>
Public Class HistoryNotesTests

    <Fact>
    Public Sub HistoryTabOffersEachTradedCodeAndListsOnlyItsTrades()
        StartSignedIn()
        ' Each code is bought and sold once, with every message box answered OK, which leaves two
        ' traded codes for the history tab to offer.
        For Each code As String In {"600400", "000400"}
            Dim replay As KMAVOLMACD = StartReplay(PriceFile(code, 200))
            Answering(Sub() Click(replay.Button_Buy))
            Click(replay.Button_next)
            Answering(Sub() Click(replay.Button_Sell))
            replay.Close()
        Next
        ' This row belongs to another user, so its code must appear neither among the offered
        ' codes nor in the listed rows.
        DataBaseClassLibrary.Oledbhelper.ExeCUD("insert into TradeLog(stockid,username) values ('000999','other')")

        Click(Forms.Main.PictureBox3)
        Dim history As UserControl_history = Forms.Main.UserControl_history1
        Assert.Equal({"000400", "600400"}, history.ComboBox1.Items.Cast(Of String)().OrderBy(Function(c) c))
        history.ComboBox1.SelectedItem = "600400"
        Dim rows As DataTable = DirectCast(history.DataGridView1.DataSource, DataTable)
        Assert.Equal(1, rows.Rows.Count)
        ' The 600 code is charged a 0.3 transfer fee on the buy. One Next step between buy and
        ' sell counts as one holding day.
        Assert.Equal(0.3, rows.Rows(0)("买入过户费"))
        Assert.Equal(1.0, rows.Rows(0)("持仓天数"))
    End Sub

    <Fact>
    Public Sub NotesTabListsTheUsersNotesAndReloadsAfterANewOne()
        StartSignedIn()
        Dim add = Sub(title As String, user As String) DataBaseClassLibrary.Oledbhelper.ExeCUD("insert into Notes(title,context,username) values (?,?,?)", title, "<p>" & title & "</p>", user)
        add("第一篇", "test")
        add("第二篇", "test")
        add("别人的", "other")
        ' The restart keeps the database copy, so the notes inserted directly are there when the
        ' notes tab loads its list.
        Restart(clean:=False)
        Assert.True(WaitFor(Function() Forms.Main.Visible))

        Click(Forms.Main.PictureBox4)
        Dim notes As UserControl_notes = Forms.Main.UserControl_notes1
        ' Only the two notes of the signed-in user are listed; the other user's note is left out.
        Assert.True(WaitFor(Function() notes.ListBox1.Items.Count = 2))
        notes.ListBox1.SelectedIndex = 1
        Assert.Equal("第二篇", notes.ListBox1.Text)
        Assert.Equal("<p>第二篇</p>", notes.TextBox1.Text)

        add("第三篇", "test")
        ' Calls the reload handler directly, the way AddMailContent does after saving, so the
        ' third note appears without a restart.
        notes.Button2_Click(Nothing, EventArgs.Empty)
        Assert.Equal(3, notes.ListBox1.Items.Count)
    End Sub
End Class
