Imports DataBaseClassLibrary

''' <summary>
''' The rules of the database layer that the jobs' SQL rests on, run against the copied database.
''' </summary>
<Collection("program")>
Public Class DatabaseTests

    <Fact>
    Public Sub JetDateLiteralsBecomeTextButAHashInsideQuotesStays()
        StartSignedIn()
        Oledbhelper.ExeCUD("insert into TradeLog(stockid,username,B_date) values ('#1 ''x''','test',#2013/01/04#)")
        Dim row As DataRow = Oledbhelper.ExeAll("select stockid,B_date from TradeLog").Rows(0)
        Assert.Equal({"#1 'x'", "2013/01/04"}, row.ItemArray)
    End Sub

    <Fact>
    Public Sub ValuesAreBoundInOrderAndANullResultIsDBNull()
        StartSignedIn()
        Assert.Equal(1, Oledbhelper.ExeCUD("insert into Notes(title,context,username) values (?,?,?)", "it's", "b", "x"))
        Assert.Equal("it's", Oledbhelper.ExeOnlyOne("select title from Notes where username=? and context=?", "x", "b"))
        Assert.Equal(0, Oledbhelper.ExeAll("select title from Notes where username=? and context=?", "b", "x").Rows.Count)
        Assert.True(IsDBNull(Oledbhelper.ExeOnlyOne("select Sum(T_gain) from TradeLog where username=?", "x")))
    End Sub

    <Fact>
    Public Sub DateDiffCountsDayBoundariesAndNowIsToday()
        StartSignedIn()
        Assert.Equal(1L, Oledbhelper.ExeOnlyOne("select DateDiff('d','2013-01-04 23:59:00','2013-01-05 00:01:00')"))
        Assert.Equal(0L, Oledbhelper.ExeOnlyOne("select DateDiff('d','2013-01-05 00:01:00','2013-01-05 23:59:00')"))
        Assert.Equal(-3L, Oledbhelper.ExeOnlyOne("select DateDiff('d','2013-01-08','2013-01-05')"))
        Oledbhelper.ExeCUD("insert into TradeLog(stockid,username) values ('600000','test')")
        Assert.Equal(0L, Oledbhelper.ExeOnlyOne("select datediff('d',fupandate,Now()) from TradeLog"))
    End Sub

    <Fact>
    Public Sub Md5GivesThe32HexDigitsOfTheDigest()
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", pribelix.md5base.MD5("abc"))
    End Sub
End Class
