Imports StockLibrary

Namespace Global.StockControlLibrary
    ''' <summary>
    ''' Base of the replay charts: each draws the Kcount bars of klinfotemp from index on, scaled to
    ''' its own size, under a line of text. Nothing is drawn until klinfotemp holds those bars.
    ''' </summary>
    Public Class ChartControl
        Inherits UserControl

        Public klinfotemp As List(Of KLinfo)
        Public totalCount As Integer = 0
        Public index As Integer = 0
        Public Kcount As Integer = 120

        Protected Const TitleHeight As Integer = 16
        ''' <summary>
        ''' The values drawn at the top and the bottom of the chart area.
        ''' </summary>
        Protected MaxValue As Double
        Protected MinValue As Double

        Public Sub New()
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
        End Sub

        Protected ReadOnly Property HasBars() As Boolean
            Get
                Return klinfotemp IsNot Nothing AndAlso Kcount > 0 AndAlso index >= 0 AndAlso index + Kcount <= klinfotemp.Count
            End Get
        End Property

        ''' <summary>
        ''' The bars shown, oldest first; the last one is the day shown in the replay window.
        ''' </summary>
        Protected Function Bars() As List(Of KLinfo)
            Return klinfotemp.GetRange(index, Kcount)
        End Function

        Protected Function BarWidth() As Single
            Return CSng(Me.Width / Kcount)
        End Function

        Protected Function BodyWidth() As Single
            Return Math.Max(1, BarWidth() * 0.7F)
        End Function

        ''' <summary>
        ''' Centre of the bar at position i of the window.
        ''' </summary>
        Protected Function X(ByVal i As Integer) As Single
            Return (i + 0.5F) * BarWidth()
        End Function

        Protected Function Y(ByVal value As Double) As Single
            Dim span As Double = MaxValue - MinValue
            If span <= 0 Then span = 1
            Return CSng(TitleHeight + (MaxValue - value) / span * (Me.Height - TitleHeight - 2))
        End Function

        ''' <summary>
        ''' Widens MaxValue and MinValue to take in the values of the shown bars. With a period,
        ''' bars before the first full window of that many bars are left out.
        ''' </summary>
        Protected Sub Include(ByVal value As Func(Of KLinfo, Double), Optional ByVal period As Integer = 1)
            Dim bars As List(Of KLinfo) = Me.Bars()
            For i As Integer = 0 To bars.Count - 1
                If index + i >= period - 1 Then
                    MaxValue = Math.Max(MaxValue, value(bars(i)))
                    MinValue = Math.Min(MinValue, value(bars(i)))
                End If
            Next
        End Sub

        ''' <summary>
        ''' Joins the values of the shown bars, leaving out bars before a full window as Include does.
        ''' </summary>
        Protected Sub DrawSeries(ByVal g As Graphics, ByVal color As Color, ByVal value As Func(Of KLinfo, Double), Optional ByVal period As Integer = 1)
            Dim points As New List(Of PointF)
            Dim bars As List(Of KLinfo) = Me.Bars()
            For i As Integer = 0 To bars.Count - 1
                If index + i >= period - 1 Then points.Add(New PointF(X(i), Y(value(bars(i)))))
            Next
            If points.Count > 1 Then
                Using pen As New Pen(color)
                    g.DrawLines(pen, points.ToArray())
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Writes the line of text above the chart, each part in its own colour.
        ''' </summary>
        Protected Sub DrawTitle(ByVal g As Graphics, ByVal parts As String(), ByVal colors As Color())
            Dim left As Single = 2
            For i As Integer = 0 To parts.Length - 1
                Using brush As New SolidBrush(colors(i))
                    g.DrawString(parts(i), Me.Font, brush, left, 1)
                End Using
                left += g.MeasureString(parts(i), Me.Font).Width + 6
            Next
        End Sub

        ''' <summary>
        ''' Colours of the title and of the first, second and third lines. Under Mono the VOL
        ''' chart's designer colour (ActiveCaptionText) is white, so a light background takes darker
        ''' lines.
        ''' </summary>
        Protected Function LineColors() As Color()
            If Me.BackColor.GetBrightness() > 0.5F Then Return New Color() {Color.Gray, Color.Black, Color.Blue, Color.Magenta}
            Return New Color() {Color.Silver, Color.White, Color.Yellow, Color.Magenta}
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If HasBars Then Draw(e.Graphics)
        End Sub

        ''' <summary>
        ''' Draws the chart; called only when klinfotemp holds the bars to show.
        ''' </summary>
        Protected Overridable Sub Draw(ByVal g As Graphics)
        End Sub

        Protected Shared Function Rising(ByVal bar As KLinfo) As Boolean
            Return bar.ClosePrice >= bar.OpenPrice
        End Function
    End Class

    ''' <summary>
    ''' Candles with the MA1..MA3 lines.
    ''' </summary>
    Public Class KMAControl
        Inherits ChartControl

        Public StockName As String = ""
        Public MA_N1 As Integer = 5
        Public MA_N2 As Integer = 20
        Public MA_N3 As Integer = 20

        Protected Overrides Sub Draw(ByVal g As Graphics)
            MaxValue = Double.MinValue
            MinValue = Double.MaxValue
            Include(Function(k) k.HighPrice)
            Include(Function(k) k.LowPrice)
            Include(Function(k) k.MA1, MA_N1)
            Include(Function(k) k.MA2, MA_N2)
            Include(Function(k) k.MA3, MA_N3)

            Dim bars As List(Of KLinfo) = Me.Bars()
            Dim body As Single = BodyWidth()
            For i As Integer = 0 To bars.Count - 1
                Dim k As KLinfo = bars(i)
                Dim color As Color = If(Rising(k), Color.Red, Color.Lime)
                Using pen As New Pen(color), brush As New SolidBrush(color)
                    g.DrawLine(pen, X(i), Y(k.HighPrice), X(i), Y(k.LowPrice))
                    Dim top As Single = Y(Math.Max(k.OpenPrice, k.ClosePrice))
                    g.FillRectangle(brush, X(i) - body / 2, top, body, Math.Max(1, Y(Math.Min(k.OpenPrice, k.ClosePrice)) - top))
                End Using
            Next
            Dim colors As Color() = LineColors()
            DrawSeries(g, colors(1), Function(k) k.MA1, MA_N1)
            DrawSeries(g, colors(2), Function(k) k.MA2, MA_N2)
            DrawSeries(g, colors(3), Function(k) k.MA3, MA_N3)

            Dim last As KLinfo = bars(bars.Count - 1)
            DrawTitle(g, New String() {CStr(StockName), "MA" & MA_N1 & ":" & last.MA1.ToString("0.00"), "MA" & MA_N2 & ":" & last.MA2.ToString("0.00"), "MA" & MA_N3 & ":" & last.MA3.ToString("0.00")}, colors)
        End Sub
    End Class

    ''' <summary>
    ''' Volume bars with the VOLMA1 and VOLMA2 lines.
    ''' </summary>
    Public Class VOLControl
        Inherits ChartControl

        Public VOL_N1 As Integer = 5
        Public VOL_N2 As Integer = 20

        Protected Overrides Sub Draw(ByVal g As Graphics)
            MaxValue = 0
            MinValue = 0
            Include(Function(k) k.Vol)
            Include(Function(k) k.VOLMA1, VOL_N1)
            Include(Function(k) k.VOLMA2, VOL_N2)

            Dim bars As List(Of KLinfo) = Me.Bars()
            Dim body As Single = BodyWidth()
            For i As Integer = 0 To bars.Count - 1
                Using brush As New SolidBrush(If(Rising(bars(i)), Color.Red, Color.Lime))
                    Dim top As Single = Y(bars(i).Vol)
                    g.FillRectangle(brush, X(i) - body / 2, top, body, Math.Max(1, Y(0) - top))
                End Using
            Next
            Dim colors As Color() = LineColors()
            DrawSeries(g, colors(1), Function(k) k.VOLMA1, VOL_N1)
            DrawSeries(g, colors(2), Function(k) k.VOLMA2, VOL_N2)

            Dim last As KLinfo = bars(bars.Count - 1)
            DrawTitle(g, New String() {"VOL:" & last.Vol.ToString("0"), "VOLMA" & VOL_N1 & ":" & last.VOLMA1.ToString("0"), "VOLMA" & VOL_N2 & ":" & last.VOLMA2.ToString("0")}, colors)
        End Sub
    End Class

    ''' <summary>
    ''' MACD bars about a zero line, with the DIF and DEA lines.
    ''' </summary>
    Public Class MacdControl
        Inherits ChartControl

        Public MACD_N1 As Integer = 12
        Public MACD_N2 As Integer = 26
        Public MACD_N3 As Integer = 9

        Protected Overrides Sub Draw(ByVal g As Graphics)
            MaxValue = 0
            MinValue = 0
            Include(Function(k) k.MacdValue)
            Include(Function(k) k.DifValue)
            Include(Function(k) k.DeaValue)
            ' Symmetric about zero, so the zero line stays in the middle.
            MaxValue = Math.Max(MaxValue, -MinValue)
            MinValue = -MaxValue

            Dim bars As List(Of KLinfo) = Me.Bars()
            g.DrawLine(Pens.Gray, 0, Y(0), Me.Width, Y(0))
            For i As Integer = 0 To bars.Count - 1
                Using pen As New Pen(If(bars(i).MacdValue >= 0, Color.Red, Color.Lime))
                    g.DrawLine(pen, X(i), Y(0), X(i), Y(bars(i).MacdValue))
                End Using
            Next
            Dim colors As Color() = LineColors()
            DrawSeries(g, colors(1), Function(k) k.DifValue)
            DrawSeries(g, colors(2), Function(k) k.DeaValue)

            Dim last As KLinfo = bars(bars.Count - 1)
            DrawTitle(g, New String() {"MACD(" & MACD_N1 & "," & MACD_N2 & "," & MACD_N3 & ")", "DIF:" & last.DifValue.ToString("0.000"), "DEA:" & last.DeaValue.ToString("0.000"), "MACD:" & last.MacdValue.ToString("0.000")},
                      New Color() {colors(0), colors(1), colors(2), If(last.MacdValue >= 0, Color.Red, Color.Lime)})
        End Sub
    End Class
End Namespace
