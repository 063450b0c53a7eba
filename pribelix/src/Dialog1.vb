' A startup dialog enforces a five-day trial that is counted from a first-run date kept in the
' current user's registry. On load it works out the days elapsed and shows the days left. If fewer
' than three days have passed, it hides itself and opens the main window or the login form
' straight away. When the trial is over or `istimeout` is set, it opens the registration form and
' disables the continue button. The title panel's mouse handlers share drag state so the
' borderless window can be moved.
Imports DataBaseClassLibrary
Imports System.Windows.Forms.Form
Imports System.Drawing.Drawing2D


Public Class Dialog1

    ''' <summary>
    ''' When True before Load runs, the trial is treated as expired whatever the stored date says.
    ''' </summary>
    Public istimeout As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired here while MouseMove and MouseUp use Handles; the three share the
        ' drag fields declared further down.
        AddHandler Panel1.MouseDown, AddressOf Panel1_MouseDown
    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim trialdays As Integer
            Dim todayDate As Date = Today()
            Dim year As Integer = todayDate.Year
            Dim month As Integer = todayDate.Month
            Dim day As Integer = todayDate.Day
            ' On the first run the year, month and day are written once, so every later run
            ' measures from that date.
            If (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{0-00-000-0000}", Nothing) Is Nothing) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{0-00-000-0000}", year)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{1-11-111-1111}", month)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{2-22-222-2222}", day)
            End If
            ' The values are read back as strings and compared with today's integers through
            ' Visual Basic's implicit conversion.
            Dim year1 As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{0-00-000-0000}", Nothing)
            Dim month1 As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{1-11-111-1111}", Nothing)
            Dim day1 As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{2-22-222-2222}", Nothing)
            ' Only the same month or the month before is counted exactly. For example, a stored
            ' day 28 in a 30-day month and today on day 2 gives 30 - 28 + 2 = 4.
            If year1 = year Then
                If month1 = month Then
                    trialdays = day - day1
                ElseIf month1 = month - 1 Then
                    trialdays = DateTime.DaysInMonth(year1, month1) - day1 + day
                Else
                    ' Any larger gap is forced to 6, which is past the limit and falls into the
                    ' expired branch below.
                    trialdays = 6
                End If
            ElseIf year1 = year - 1 Then
                trialdays = DateTime.DaysInMonth(year1, month1) - day1 + day
            Else
                trialdays = 6
            End If
            ' A negative count means the clock is before the stored date, so it is treated as
            ' expired along with counts of 5 or more.
            If trialdays < 5 And trialdays >= 0 And istimeout = False Then
                Label2.Text = 5 - trialdays
                ' With fewer than 3 days used, the dialog skips itself and goes straight to the
                ' next form.
                If trialdays < 3 Then
                    Try

                        Dim dt As DataTable = Oledbhelper.ExeAll("select username,[password] from Account")
                        ' The main window opens directly only when there is exactly one account
                        ' and it still has the fixed default password. Otherwise, or if the query
                        ' fails, the login form is shown.
                        If dt.Rows.Count = 1 Then
                            If dt.Rows(0)(1).ToString = "111111" Then
                                Main.username = dt.Rows(0)(0).ToString
                                Main.Show()
                            Else
                                LoginForm1.Show()
                            End If
                        Else
                            LoginForm1.Show()
                        End If
                    Catch ex As Exception
                        LoginForm1.Show()
                    End Try
                    ' The dialog is made invisible rather than closed so that its process stays
                    ' alive while the next form runs.
                    Me.Opacity = 0
                End If
            Else
                Label2.Text = 0
                zhuce.Show()
                ' Writes a flag under a subkey marking the trial as expired. This file only writes
                ' it and never reads it.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", "1")
                Button2.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        zhuce.Show()
    End Sub

    ''' <summary>
    ''' This follows the same routing rule as Load, then hides the dialog.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim dt As DataTable = Oledbhelper.ExeAll("select username,[password] from Account")
            If dt.Rows.Count = 1 Then
                If dt.Rows(0)(1).ToString = "111111" Then
                    Main.username = dt.Rows(0)(0).ToString
                    Main.Show()
                Else
                    LoginForm1.Show()
                End If
            Else
                LoginForm1.Show()
            End If
        Catch ex As Exception
            LoginForm1.Show()
        End Try
        Me.Hide()

    End Sub

    Private Sub Min_L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Min_L.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Close_L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_L.Click
        Me.Close()
        ' The splash screen is closed as well, since closing this dialog alone would leave it
        ' open.
        SplashScreen1.Close()
    End Sub

    Private Sub Close_L_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_L.MouseHover
        Close_L.BackColor = Color.FromArgb(217, 55, 16)
    End Sub

    Private Sub Close_L_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_L.MouseLeave
        Close_L.BackColor = Color.Transparent
    End Sub

    Private Sub Min_L_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Min_L.MouseHover
        Min_L.BackColor = Color.FromArgb(26, 204, 233)
    End Sub

    Private Sub Min_L_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Min_L.MouseLeave
        Min_L.BackColor = Color.Transparent
    End Sub

    Private oOriginalRegion As Region = Nothing
    Private bFormDragging As Boolean = False
    Private oPointClicked As Point

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        bFormDragging = True
        oPointClicked = New Point(e.X, e.Y)
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If bFormDragging Then
            ' The window moves by how far the cursor has moved from the point grabbed at
            ' MouseDown. For example, a grab at x 10 and a move to x 25 shifts the window 15
            ' pixels right.
            Me.Left = Me.Left - oPointClicked.X + e.X
            Me.Top = Me.Top - oPointClicked.Y + e.Y
        End If
    End Sub

    Private Sub Panel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        bFormDragging = False
    End Sub

   
End Class
