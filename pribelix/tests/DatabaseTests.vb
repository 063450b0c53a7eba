Imports DataBaseClassLibrary

''' <summary>
''' The rules of the database layer that the program's SQL rests on, run against the copied database.
''' </summary>
<Collection("program")>
Public Class DatabaseTests

    <Fact>
    Public Sub ValuesAreBoundInOrderAndANullResultIsDBNull()
        StartSignedIn()
        Assert.Equal(1, Oledbhelper.ExeCUD("insert into Notes(title,context,username) values (?,?,?)", "it's", "b", "x"))
        Assert.Equal("it's", Oledbhelper.ExeOnlyOne("select title from Notes where username=? and context=?", "x", "b"))
        Assert.Equal(0, Oledbhelper.ExeAll("select title from Notes where username=? and context=?", "b", "x").Rows.Count)
        Assert.True(IsDBNull(Oledbhelper.ExeOnlyOne("select Sum(T_gain) from TradeLog where username=?", "x")))
    End Sub

    <Fact>
    Public Sub Md5GivesThe32HexDigitsOfTheDigest()
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", pribelix.md5base.MD5("abc"))
    End Sub
End Class
