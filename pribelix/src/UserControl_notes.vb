Imports DataBaseClassLibrary

''' <summary>
''' Main's notes tab: the signed-in user's notes by title, and the chosen note's content.
''' </summary>
Public Class UserControl_notes

    Private Sub UserControl_notes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the list; AddMailContent calls this after saving a note.
    ''' </summary>
    Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ListBox1.DataSource = Nothing
            ListBox1.DisplayMember = "title"
            ListBox1.DataSource = Oledbhelper.ExeAll("select title,context from Notes where username=?", Main.username)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim note As DataRowView = TryCast(ListBox1.SelectedItem, DataRowView)
        If note Is Nothing Then
            TextBox1.Text = ""
        Else
            TextBox1.Text = note("context").ToString
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AddMailContent.Show()
    End Sub

End Class
