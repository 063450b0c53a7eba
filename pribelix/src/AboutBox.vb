''' <summary>
''' Fills the about dialog's caption and labels from the application's assembly information when it
''' loads, and closes the dialog when OK is clicked.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "关于 " & My.Application.Info.ProductName
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' Version.ToString writes every part the version holds, separated by dots.
        Me.LabelVersion.Text = "版本 " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
