''' <summary>
''' Main's replay tab: picks a price file and opens the replay window on it for the signed-in user.
''' </summary>
Public Class UserControl_fupan

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "*.TXT|*.TXT"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            StartReplay(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Main is hidden before the file is read, because a file the replay window refuses closes that
    ''' window, which shows Main again.
    ''' </summary>
    Public Sub StartReplay(ByVal url As String)
        Dim replay As New KMAVOLMACD
        replay.username = Main.username
        replay.isHideDate = CheckBox1.Checked
        replay.Show()
        Main.Hide()
        replay.RefreshData(url)
    End Sub

End Class
