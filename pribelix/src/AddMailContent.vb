''' <summary>
''' Form for writing a note in an HTML editor hosted in a WebBrowser and saving it to the Notes
''' table. Saving runs the page's getSource script, cuts the value attribute text out of the hidden
''' element's outer HTML by string slicing, and inserts it with the TextBox1 title and
''' Main.username. It then refreshes the notes list and hides the form.
''' </summary>
Public Class AddMailContent

    Private Sub AddMailContent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The editor page is resolved against the process's current directory, so the editor
        ' folder must be there when the form loads.
        Me.WebBrowser1.Navigate(My.Computer.FileSystem.CurrentDirectory + "\editor\editor.html")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            WebBrowser1.Document.InvokeScript("getSource")
            Dim strContent As String = WebBrowser1.Document.GetElementById("hidemessage").OuterHtml

            ' With no value attribute nothing was captured, so nothing is inserted.
            If strContent.IndexOf("value=") = -1 Then
                MsgBox("无内容！")
                Return
            End If
            strContent = strContent.Substring(strContent.IndexOf("value=") + 6)
            If strContent.StartsWith("""") Or strContent.StartsWith("'") Then

                strContent = strContent.Substring(1)
                strContent = strContent.Remove(strContent.Length - 2)
            Else
                ' An unquoted value is cut by one closing character: "abc>" becomes "abc".
                strContent = strContent.Remove(strContent.Length - 1)

            End If
            If strContent.EndsWith("' type=hid") Or strContent.EndsWith("" + Chr(34) + " type=hid") Then
                strContent = strContent.Remove(strContent.Length - 10)
            End If
            If strContent.EndsWith(" type=hide") Then
                strContent = strContent.Remove(strContent.Length - 10)
            End If
            ' Single quotes are doubled so each value stays inside its SQL literal.
            Dim sql As String = "insert into Notes(title,context,username) values('" + Me.TextBox1.Text.Replace("'", "''") + "','" + strContent.Replace("'", "''") + "','" + Replace(Main.username, "'", "''") + "')"
            DataBaseClassLibrary.Oledbhelper.ExeCUD(sql)
            MsgBox("添加成功")
            ' Reuses the notes control's button handler to reload its list after the insert.
            Main.UserControl_notes1.Button2_Click(sender, e)
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

   

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub


End Class
