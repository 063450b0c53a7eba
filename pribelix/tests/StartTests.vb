Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Every test here drives the same program forms, registry keys and database, and xUnit runs tests
''' in one collection one after another, so they cannot disturb each other.
''' </summary>
<Collection("program")>
Public Class StartTests

    <Fact>
    Public Sub FirstStartCopiesTheDatabaseAndSignsInTheTestAccount()
        StartSignedIn()
        Assert.True(File.Exists(DbPath))
        Assert.Equal("test", Forms.Main.username)
        ' A fresh account starts with 100000 in both the starting-funds and total-funds labels.
        Assert.Equal("100000", Forms.Main.UserControl_BaseInfor1.Label_cszj.Text)
        Assert.Equal("100000", Forms.Main.UserControl_BaseInfor1.Label_zzj.Text)
    End Sub

    <Fact>
    Public Sub ChangedPasswordLeadsToTheLoginFormWhichChecksIt()
        StartSignedIn()
        ' changeTo fills the password dialog with a given old password and confirmation, always
        ' with the new password abc123, so each call reaches one branch of the dialog's checks.
        Dim changeTo = Function(old As String, confirm As String) CType(Sub(f As Form)
                                                                             Forms.changePass.TextBox1.Text = old
                                                                             Forms.changePass.TextBox2.Text = "abc123"
                                                                             Forms.changePass.TextBox3.Text = confirm
                                                                             Click(Forms.changePass.OK_Button)
                                                                         End Sub, Action(Of Form))
        ' The account's password is 111111, as the check below shows, so 654321 is refused as a
        ' wrong old password.
        Assert.Equal({"原密码错误！"}, Answering(Sub() Click(Forms.Main.LinkLabel2), changeTo("654321", "abc123")))
        Assert.Equal({"两次输入的新密码不一致！"}, Answering(Sub() Click(Forms.Main.LinkLabel2), changeTo("111111", "abc124")))
        ' After both refusals the stored password must still be the first one.
        Assert.Equal("111111", Query("select [password] from Account").Rows(0)(0))
        Assert.Equal({"密码修改成功！"}, Answering(Sub() Click(Forms.Main.LinkLabel2), changeTo("111111", "abc123")))
        Assert.Equal("abc123", Query("select [password] from Account").Rows(0)(0))

        ' clean:=False keeps the database, so the changed password carries over into the next
        ' start.
        Restart(clean:=False)
        Assert.True(WaitFor(Function() Forms.LoginForm1.Visible))
        Assert.False(Forms.Main.Visible)
        Forms.LoginForm1.UsernameTextBox.Text = "test"
        Forms.LoginForm1.PasswordTextBox.Text = "111111"
        ' After the change the old password no longer signs in, and the login form stays open.
        Assert.Equal({"用户名或密码错误！"}, Answering(Sub() Click(Forms.LoginForm1.OK)))
        Assert.True(Forms.LoginForm1.Visible)
        Forms.LoginForm1.PasswordTextBox.Text = "abc123"
        Click(Forms.LoginForm1.OK)
        Assert.True(WaitFor(Function() Forms.Main.Visible))
        Assert.Equal("test", Forms.Main.username)
        Assert.False(Forms.LoginForm1.Visible)

        ' LinkLabel1 signs out: Main closes and the login form comes back.
        Click(Forms.Main.LinkLabel1)
        Assert.True(WaitFor(Function() Forms.LoginForm1.Visible))
        Assert.False(Forms.Main.Visible)
    End Sub

    <Fact>
    Public Sub TrialSixDaysOldExpires()
        Restart()
        ' The splash is shown again only after the registry holds the back-dated first-run day.
        ' That way its trial check reads the date written below.
        Forms.SplashScreen1.Dispose()
        ' The year, month and day are stored under three separate values. Six days back counts as
        ' past the trial here.
        Dim firstRun As Date = Today.AddDays(-6)
        Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{0-00-000-0000}", firstRun.Year)
        Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{1-11-111-1111}", firstRun.Month)
        Registry.SetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells", "{2-22-222-2222}", firstRun.Day)
        Forms.SplashScreen1.Show()
        Assert.True(WaitFor(Function() Forms.zhuce.Visible))
        ' An expired trial leaves passID set to "1" under the pass subkey. Dialog1's Button2 is
        ' disabled, and Main never opens.
        Assert.Equal("1", Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", Nothing))
        Assert.False(Forms.Dialog1.Button2.Enabled)
        Assert.False(Forms.Main.Visible)
    End Sub

    <Fact>
    Public Sub RegistrationShowsTheMachineCodeAndRefusesAWrongCode()
        StartSignedIn()
        Click(Forms.Main.LinkLabel_zhuce)
        Assert.True(WaitFor(Function() Forms.zhuce.Visible))
        ' The machine code shown must match what zhucexinxi.jiqima computes in the test process.
        Assert.Equal(New Global.pribelix.zhucexinxi().jiqima(), Forms.zhuce.TextBox1.Text)
        Assert.True(Forms.zhuce.TextBox1.ReadOnly)
        ' The code is well-formed, 32 hex digits, but wrong, so the refusal comes from the code
        ' check.
        Forms.zhuce.TextBox2.Text = "0123456789ABCDEF0123456789ABCDEF"
        Assert.Equal({"注册码错误！"}, Answering(Sub() Click(Forms.zhuce.Button1)))
        ' A refused code writes no passID and leaves Main's zhuceflog false.
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\ComputerfpSystem\Shells\pass", "passID", Nothing))
        Assert.False(Forms.Main.zhuceflog)
    End Sub

    <Fact>
    Public Sub ClearingRecordsEmptiesTheUsersRowsAndResetsTheAccount()
        StartSignedIn()
        ' The account is moved off its starting values first, so the reset to 100000 and zeros can
        ' be seen.
        DataBaseClassLibrary.Oledbhelper.ExeCUD("update Account set zzj=90000,kyzj=90000,sz=5,jyts=7")
        DataBaseClassLibrary.Oledbhelper.ExeCUD("insert into TradeLog(stockid,username,T_gain) values ('600000','test',-10000)")
        ' A row for another user checks that clearing touches only the signed-in user's trade log.
        DataBaseClassLibrary.Oledbhelper.ExeCUD("insert into TradeLog(stockid,username,T_gain) values ('600000','other',5)")
        DataBaseClassLibrary.Oledbhelper.ExeCUD("insert into EveryDayHistory(username,stockid,zhangfu) values ('test','600000',0.01)")
        Click(Forms.Main.LinkLabel3)
        Assert.True(WaitFor(Function() Forms.delDate.Visible))
        Click(Forms.delDate.OK_Button)

        Assert.Equal(0, Query("select * from TradeLog where username='test'").Rows.Count)
        Assert.Equal(1, Query("select * from TradeLog where username='other'").Rows.Count)
        ' EveryDayHistory's only row belonged to test, so the table ends empty.
        Assert.Equal(0, Query("select * from EveryDayHistory").Rows.Count)
        Dim account As DataRow = Query("select zzj,kyzj,sz,jyts from Account").Rows(0)
        ' The reset values come back as doubles: 100000, 100000, 0 and 0.
        Assert.Equal({100000.0, 100000.0, 0.0, 0.0}, account.ItemArray)
        Assert.Equal("100000", Forms.Main.UserControl_BaseInfor1.Label_zzj.Text)
        Assert.Equal("0", Forms.Main.UserControl_BaseInfor1.Label_jyts.Text)
    End Sub

    <Fact>
    Public Sub AboutAndHelpOpenAndTheHelpPageShips()
        StartSignedIn()
        Dim aboutShown As Boolean = False
        Answering(Sub() Click(Forms.Main.关于我们ToolStripMenuItem), Sub(f)
                                                                           aboutShown = f Is Forms.AboutBox
                                                                           Click(Forms.AboutBox.OKButton)
                                                                       End Sub)
        Assert.True(aboutShown)
        Assert.False(Forms.AboutBox.Visible)
        Click(Forms.Main.PictureBox6)
        Assert.True(WaitFor(Function() Forms.HelpWeb.Visible))
        ' help.html must ship in an editor folder beside the program's assembly.
        Dim folder As String = Path.GetDirectoryName(GetType(Global.pribelix.HelpWeb).Assembly.Location)
        Assert.True(File.Exists(Path.Combine(folder, "editor", "help.html")))
    End Sub

    <Fact>
    Public Sub ChosenAvatarIsStoredAndLoadedAtTheNextStart()
        StartSignedIn()
        ' The extension is upper case, and the full path is expected back unchanged.
        Dim jpg As String = Path.Combine(Path.GetTempPath(), "avatar.JPG")
        ' A tiny 8-by-8 JPEG is enough for the picture box to load.
        Using picture As New Drawing.Bitmap(8, 8)
            picture.Save(jpg, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ' The file name is typed into the Open dialog's name box and its Open button pressed.
        Answering(Sub() Click(Forms.Main.PictureBox5), Sub(f)
                                                          ' The file-name box is the dialog's one editable
                                                          ' drop-down combo box. The dialog's AcceptButton is
                                                          ' its Open button.
                                                          f.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = jpg
                                                          CType(f.AcceptButton, Button).PerformClick()
                                                      End Sub)
        ' The chosen picture's full path is stored in the account's picurl column.
        Assert.Equal(jpg, Query("select picurl from Account where username='test'").Rows(0)(0))

        Restart(clean:=False)
        Assert.True(WaitFor(Function() Forms.Main.Visible))
        ' At the next start Main loads the stored path as the avatar's ImageLocation.
        Assert.Equal(jpg, Forms.Main.PictureBox5.ImageLocation)
    End Sub

    <Fact>
    Public Sub DraggingTheTopPanelMovesTheWindowUntilTheButtonIsReleased()
        StartSignedIn()
        ' drag presses the left button at x=10 and moves to x=30, so the form must shift by 20.
        ' After release, a move to x=50 with no button held must leave it there.
        Dim drag = Sub(form As Form, panel As Control)
                       Dim left As Integer = form.Left
                       Invoke(panel, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                       Invoke(panel, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 5, 0))
                       Assert.Equal(left + 20, form.Left)
                       Invoke(panel, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 5, 0))
                       Invoke(panel, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 50, 5, 0))
                       Assert.Equal(left + 20, form.Left)
                   End Sub
        drag(Forms.Main, Forms.Main.topPanel)
        ' Dialog1's Panel1 must drag its form the same way as Main's top panel.
        drag(Forms.Dialog1, Forms.Dialog1.Panel1)
    End Sub
End Class
