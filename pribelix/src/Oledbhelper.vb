Imports System.Data.OleDb

Namespace Global.DataBaseClassLibrary
    ''' <summary>
    ''' Runs SQL against the user's copy of the database that SplashScreen1 writes on first start.
    ''' Values given after the SQL are bound, in order, to its ? placeholders.
    ''' </summary>
    Public Class Oledbhelper

        Private Shared Function ConnectionString() As String
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Global.pribelix.My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\pribelix\stock.db"
        End Function

        Private Shared Function NewCommand(ByVal sql As String, ByVal conn As OleDbConnection, ByVal values() As Object) As OleDbCommand
            Dim cmd As New OleDbCommand(sql, conn)
            For Each value As Object In values
                cmd.Parameters.AddWithValue("?", value)
            Next
            Return cmd
        End Function

        Public Shared Function ExeAll(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Using conn As New OleDbConnection(ConnectionString())
                Dim dt As New DataTable
                Dim da As New OleDbDataAdapter(NewCommand(sql, conn, values))
                da.Fill(dt)
                Return dt
            End Using
        End Function

        ''' <summary>
        ''' Runs an insert, update or delete and returns the number of rows it touched.
        ''' </summary>
        Public Shared Function ExeCUD(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using conn As New OleDbConnection(ConnectionString())
                conn.Open()
                Return NewCommand(sql, conn, values).ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' First column of the first row; DBNull where the database gives null.
        ''' </summary>
        Public Shared Function ExeOnlyOne(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using conn As New OleDbConnection(ConnectionString())
                conn.Open()
                Return NewCommand(sql, conn, values).ExecuteScalar()
            End Using
        End Function
    End Class
End Namespace
