''' <summary>
''' Registration: shows this machine's code and takes the registration code made for it.
''' </summary>
Public Class zhuce

    Private Sub zhuce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = New zhucexinxi().jiqima()
    End Sub

    ''' <summary>
    ''' Only the code that zhucexinxi.zhucema computes is stored, where SplashScreen1 looks for it
    ''' on the next start; any other code is refused and nothing is stored.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim code As String = TextBox2.Text.Trim()
        If code = New zhucexinxi().zhucema() Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", code)
            Main.LinkLabel_zhuce.Hide()
            Main.注册ToolStripMenuItem.Visible = False
            Main.zhuceflog = True
            MsgBox("注册成功！")
            Me.Close()
        Else
            MsgBox("注册码错误！")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
