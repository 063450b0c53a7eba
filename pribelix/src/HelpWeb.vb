''' <summary>
''' Shows the help page that ships beside the note editor.
''' </summary>
Public Class HelpWeb

    Private Sub HelpWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WebBrowser1.Navigate(My.Computer.FileSystem.CurrentDirectory + "\editor\help.html")
    End Sub

End Class
