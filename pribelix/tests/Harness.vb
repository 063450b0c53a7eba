Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Runs the program's own forms inside a test: a first start on a clean database copy and
''' registry, event pumping, clicks, price files, and answers to the modal windows that open.
''' </summary>
Friend Module Harness

    Public ReadOnly Property Forms As Global.pribelix.My.MyProject.MyForms
        Get
            Return Global.pribelix.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property DbPath As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "pribelix", "stock.db")
        End Get
    End Property

    ''' <summary>
    ''' Ends whatever a previous test left open. With clean set, the next start is also a first
    ''' start: no database copy and no trial or registration keys.
    ''' </summary>
    Public Sub Restart(Optional ByVal clean As Boolean = True)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        For Each p As PropertyInfo In GetType(Global.pribelix.My.MyProject.MyForms).GetProperties()
            If p.CanWrite Then p.SetValue(Forms, Nothing)
        Next
        If answerer Is Nothing Then
            answerer = New Timer With {.Interval = 50}
            AddHandler answerer.Tick, Sub() Answer()
            answerer.Start()
        End If
        If clean Then
            File.Delete(DbPath)
            Registry.CurrentUser.DeleteSubKeyTree("ComputerfpSystem", False)
        End If
        Forms.SplashScreen1.Show()
    End Sub

    ''' <summary>
    ''' A first start, which on the first trial day signs the test account in.
    ''' </summary>
    Public Sub StartSignedIn()
        Restart()
        Assert.True(WaitFor(Function() Forms.Main.Visible), "Main did not open")
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < until
        Return False
    End Function

    Public Sub Click(ByVal c As Object)
        If TypeOf c Is ToolStripItem Then
            DirectCast(c, ToolStripItem).PerformClick()
        ElseIf TypeOf c Is LinkLabel Then
            Invoke(c, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(DirectCast(c, LinkLabel).Links(0)))
        Else
            Invoke(c, "OnClick", EventArgs.Empty)
        End If
    End Sub

    Public Sub Invoke(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    <ThreadStatic> Private answerer As Timer
    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private ReadOnly texts As New List(Of String)
    Private ReadOnly answered As New HashSet(Of Form)

    ''' <summary>
    ''' Answers each modal window (message box or dialog) as it opens, with the next answer that
    ''' Answering queued, else OK, so that no test waits on a window for ever. The answer runs after
    ''' the tick returns: Mono does not tick again while a tick runs, so a message box that the
    ''' answer opens is answered by a later tick.
    ''' </summary>
    Private Sub Answer()
        answered.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If text IsNot Nothing Then texts.Add(CStr(text.GetValue(f)))
                f.BeginInvoke(If(pending.Count > 0, pending.Dequeue(), Press(DialogResult.OK)), f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs action, giving the modal windows that open meanwhile the answers in order. Returns the
    ''' texts of the message boxes, in order.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        texts.Clear()
        pending.Clear()
        answered.Clear()
        Array.ForEach(answers, AddressOf pending.Enqueue)
        action()
        Return New List(Of String)(texts)
    End Function

    ''' <summary>
    ''' A price file of weekday rows (date, open, high, low, close, volume, tab separated) under
    ''' two heading lines, closes rising 1% a day from 10. Its name becomes the stock code.
    ''' </summary>
    Public Function PriceFile(ByVal code As String, ByVal rows As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), code & ".TXT")
        Dim lines As New List(Of String) From {"Stock " & code, "Date Open High Low Close Volume"}
        Dim day As New Date(2013, 1, 7)
        Dim close As Double = 10
        Do While lines.Count < rows + 2
            If day.DayOfWeek <> DayOfWeek.Saturday And day.DayOfWeek <> DayOfWeek.Sunday Then
                Dim open As Double = close
                close = Math.Round(close * 1.01, 2)
                lines.Add(String.Join(vbTab, day.ToString("yyyy/MM/dd"), open, close + 0.1, open - 0.1, close, 1000 + lines.Count))
            End If
            day = day.AddDays(1)
        Loop
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Opens the replay window from Main's replay tab, the way its button does after the file is
    ''' chosen.
    ''' </summary>
    Public Function StartReplay(ByVal file As String, Optional ByVal hideDate As Boolean = False) As Global.pribelix.KMAVOLMACD
        Forms.Main.UserControl_fupan1.CheckBox1.Checked = hideDate
        Forms.Main.UserControl_fupan1.StartReplay(file)
        Return Application.OpenForms.OfType(Of Global.pribelix.KMAVOLMACD)().LastOrDefault()
    End Function

    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Return DataBaseClassLibrary.Oledbhelper.ExeAll(sql, values)
    End Function
End Module
