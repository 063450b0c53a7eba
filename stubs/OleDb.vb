' Stand-in for System.Data.OleDb and the Jet engine, which do not exist here. Compiled into the
' program, these classes take the place of the framework's own and hand the work on to SQLite
' (Mono.Data.Sqlite): the Data Source of the Jet connection string is opened as an SQLite file,
' Jet's #...# date literals become quoted text, and Jet's Now() and DateDiff() are given to SQLite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetNow))
            SqliteFunction.RegisterFunction(GetType(JetDateDiff))
        End Sub

        Public Sub New(ByVal connectionString As String)
            Dim jet As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Sqlite = New SqliteConnection("Data Source=" & CStr(jet("Data Source")).Replace("\", "/"))
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sqlite As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Sqlite = New SqliteCommand(JetDatesAsText(sql), connection.Sqlite)
            Parameters = New OleDbParameterCollection(Sqlite)
        End Sub

        ''' <summary>
        ''' Turns each # that stands outside a quoted string into a single quote, so that
        ''' #2013/01/04# becomes '2013/01/04'.
        ''' </summary>
        Private Shared Function JetDatesAsText(ByVal sql As String) As String
            Dim text As New Text.StringBuilder(sql)
            Dim quote As Char = Nothing
            For i As Integer = 0 To text.Length - 1
                Dim c As Char = text(i)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c Or c = """"c Then
                    quote = c
                ElseIf c = "#"c Then
                    text(i) = "'"c
                End If
            Next
            Return text.ToString()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Sqlite.ExecuteScalar()
        End Function
    End Class

    ''' <summary>
    ''' OleDb binds by position, so the names given are not used.
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            command.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly command As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            command = selectCommand
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Using adapter As New SqliteDataAdapter(command.Sqlite)
                Return adapter.Fill(table)
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Jet's Now(): the local date and time, in the text form SQLite's datetime() writes.
    ''' </summary>
    <SqliteFunction(Name:="Now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Public Class JetNow
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        End Function
    End Class

    ''' <summary>
    ''' Jet's DateDiff(interval, a, b) for the interval 'd': the number of day boundaries from a
    ''' to b, so any two times on the same day give 0.
    ''' </summary>
    <SqliteFunction(Name:="DateDiff", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class JetDateDiff
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If CStr(args(0)) <> "d" Then Throw New NotSupportedException("DateDiff interval " & CStr(args(0)))
            If IsDBNull(args(1)) Or IsDBNull(args(2)) Then Return DBNull.Value
            Return (CDate(args(2)).Date - CDate(args(1)).Date).Days
        End Function
    End Class
End Namespace
