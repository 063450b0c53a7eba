''' <summary>
''' Runs at startup: it makes sure stock.db exists in the user's Documents\pribelix folder, writing
''' it from the embedded stock resource if it is absent, and then starts Timer1. The tick handler
''' compares the string from zhucexinxi.zhucema with the text of lordenexreg.ini in Documents, and
''' then with the passID registry value. On a match it opens Main or LoginForm1 and hides Main's
''' registration controls. Otherwise it shows Dialog1. Both paths then stop the timer.
''' </summary>
Public NotInheritable Class SplashScreen1


    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An existing stock.db is never overwritten, so data already in it survives later
            ' starts.
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\pribelix\stock.db") = False Then
                If IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\pribelix") = False Then
                    IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\pribelix")
                End If
                Dim buffer As Byte() = Global.pribelix.My.Resources.stock
                ' File.Create truncates any file at this path, but this point is only reached when
                ' no file exists.
                Dim stream As System.IO.Stream = System.IO.File.Create(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\pribelix\stock.db")
                stream.Write(buffer, 0, buffer.Length)
                stream.Close()
            End If
            ' The timer only starts when the database step above finishes without an exception,
            ' and all later routing happens in its tick.
            Timer1.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Dim reg As New zhucexinxi

        ' This one value is compared with the file text and with the registry value, so both
        ' checks use the same expected string.
        Dim liangxabanzi As String = reg.zhucema()
        Try
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\\lordenexreg.ini") = True Then


                Dim myreadneir As String = IO.File.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\\lordenexreg.ini")
                If liangxabanzi = myreadneir Then

                    Try

                        Dim dt As DataTable = DataBaseClassLibrary.Oledbhelper.ExeAll("select username,[password] from Account")
                        ' The login form is skipped only when the Account table has exactly one
                        ' row and its password column equals the fixed literal. Zero rows, several
                        ' rows, or a query failure open LoginForm1.
                        If dt.Rows.Count = 1 Then
                            If dt.Rows(0).Item(1).ToString = "111111" Then
                                Main.username = dt.Rows(0).Item(0).ToString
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

                    ' This runs whichever form was opened. It marks Main as registered and removes
                    ' its registration entry points.
                    Main.LinkLabel_zhuce.Hide()
                    Main.注册ToolStripMenuItem.Visible = False
                    Main.zhuceflog = True
                    Me.Hide()
                    Timer1.Stop()
                    ' Leaving here skips the registry check below, which is why the timer is
                    ' stopped first.
                    Exit Sub

                End If
            End If
        Catch ex As Exception

        End Try

        '读取注册表序列号判断注册信息
        Try
            Dim zhucehao As String

            ' When the passID value is missing, only Dialog1 is shown.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", Nothing) Is Nothing Then

                Dialog1.Show()
                Me.Hide()
            Else
                zhucehao = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", Nothing))
                If liangxabanzi = zhucehao Then
                    Try

                        Dim dt As DataTable = DataBaseClassLibrary.Oledbhelper.ExeAll("select username,[password] from Account")
                        If dt.Rows.Count = 1 Then
                            If dt.Rows(0).Item(1).ToString = "111111" Then
                                Main.username = dt.Rows(0).Item(0).ToString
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
                    Main.LinkLabel_zhuce.Hide()
                    Main.注册ToolStripMenuItem.Visible = False
                    Main.zhuceflog = True
                    Me.Hide()

                Else
                    ' A stored value of "1" opens Dialog1 flagged as timed out, with Button2
                    ' disabled.
                    If zhucehao = "1" Then
                        Dialog1.istimeout = True
                        Dialog1.Button2.Enabled = False
                        Dialog1.Show()
                        Me.Hide()
                    Else
                        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("ComputerfpSystem\Shells")
                        Dialog1.Show()
                        Me.Hide()
                    End If


                    '读取到序列号，却和计算的不一致,有两种情况，1，试用期结束；2：序列号错误，3：序列号被删除（可能是日期不对导致的情况），注册表读不到数值

                End If


            End If

        Catch ex As Exception

        End Try
        ' Disabling the timer here keeps the tick handler from running again after a form has been
        ' shown.
        Timer1.Enabled = False
    End Sub

End Class
