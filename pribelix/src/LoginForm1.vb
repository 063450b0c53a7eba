Imports DataBaseClassLibrary

Public Class LoginForm1

    ''' <summary>
    ''' A user name and password found together in Account open the main window for that user;
    ''' anything else is refused and the form stays.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim dt As DataTable = Oledbhelper.ExeAll("select username from Account where username=? and [password]=?", UsernameTextBox.Text.Trim(), PasswordTextBox.Text.Trim())
        If dt.Rows.Count > 0 Then
            Main.username = dt.Rows(0)(0).ToString
            Main.Show()
            Me.Hide()
        Else
            MsgBox("用户名或密码错误！")
            Me.PasswordTextBox.Clear()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
        SplashScreen1.Close()
    End Sub

End Class
