''' <summary>
''' Changes the logged-in user's password: OK looks up the Account row matching Main.username and
''' the old password, requires both trimmed new-password entries to match, then updates that row.
''' Cancel just closes.
''' </summary>
Public Class changePass

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        ' Each single quote is doubled so a value containing one stays inside its SQL string
        ' literal.
        Dim tab As DataTable = DataBaseClassLibrary.Oledbhelper.ExeAll("select * from Account where username='" & Replace(Main.username, "'", "''") & "' and [password]='" & Replace(TextBox1.Text.Trim(), "'", "''") & "'")
        If tab.Rows.Count > 0 Then
            ' Both entries are trimmed before comparing, so surrounding spaces never cause a
            ' mismatch.
            If TextBox2.Text.Trim = TextBox3.Text.Trim Then
                Dim sql As String = "update Account set [password]='" & Replace(TextBox2.Text.Trim, "'", "''") & "' where username='" & Replace(Main.username, "'", "''") & "'"
                DataBaseClassLibrary.Oledbhelper.ExeCUD(sql)
                MsgBox("密码修改成功！")
                Me.Close()
            Else
                MsgBox("两次输入的新密码不一致！")
            End If
        Else
            MsgBox("原密码错误！")
            ' Only the old-password box is cleared, so the user can retry without retyping the new
            ' password.
            Me.TextBox1.Clear()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
