''' <summary>
''' The dialog behind MA_Tool, VOL_Tool and MACD_Tool: up to three labelled period boxes, OK and
''' Cancel. The replay window reads the boxes after OK.
''' </summary>
Public Class PeriodDialog

    Protected Sub SetPeriods(ByVal title As String, ByVal labels As String(), ByVal periods As Integer())
        Me.Text = title
        Dim rows()() As Control = {New Control() {Label1, TextBox1}, New Control() {Label2, TextBox2}, New Control() {Label3, TextBox3}}
        For i As Integer = 0 To rows.Length - 1
            If i < labels.Length Then
                rows(i)(0).Text = labels(i)
                rows(i)(1).Text = CStr(periods(i))
            Else
                rows(i)(0).Hide()
                rows(i)(1).Hide()
            End If
        Next
    End Sub

End Class

Public Class MA_Tool
    Inherits PeriodDialog

    Public Sub New()
        SetPeriods("调整MA参数", New String() {"MA1 周期：", "MA2 周期：", "MA3 周期："}, New Integer() {5, 20, 20})
    End Sub
End Class

Public Class VOL_Tool
    Inherits PeriodDialog

    Public Sub New()
        SetPeriods("调整VOL指标", New String() {"VOLMA1 周期：", "VOLMA2 周期："}, New Integer() {5, 20})
    End Sub
End Class

Public Class MACD_Tool
    Inherits PeriodDialog

    Public Sub New()
        SetPeriods("调整MACD指标", New String() {"短期 EMA：", "长期 EMA：", "DEA 周期："}, New Integer() {12, 26, 9})
    End Sub
End Class
