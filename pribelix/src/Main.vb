''' <summary>
''' A borderless main window that works as a tabbed shell: four picture-box tabs each show one
''' docked panel, and the top strip lets the user drag, minimize or close the form. On load it
''' selects the first tab and fills the caption and avatar from the Account row for the public
''' username field, so that field must be set before the form loads. Tab images switch between
''' InitialImage as the normal look and ErrorImage as the highlight. Hover lights a tab, and leaving
''' clears the highlight only while that tab's panel is hidden, so the selected tab stays lit. The
''' third tab also reloads a combo of stock codes from TradeLog, and the avatar picker writes the
''' chosen path back to Account.
''' </summary>
Public Class Main
    ''' <summary>
    ''' Key for every Account and TradeLog query in this form. Single quotes are doubled before the
    ''' value is spliced into SQL text.
    ''' </summary>
    Public username As String = ""
    Public zhuceflog As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired by hand, while MouseUp and MouseMove use Handles. Without this line
        ' bFormDragging would never become True and the top strip could not move the form.
        AddHandler topPanel.MouseDown, AddressOf topPanel_MouseDown
    End Sub

    ''' <summary>
    ''' ErrorImage serves as the highlighted tab picture and InitialImage as the plain one;
    ''' refreshAllPic and the Click handlers rely on the same pairing.
    ''' </summary>
    Private Sub PictureBox1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        PictureBox1.Image = PictureBox1.ErrorImage
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' A visible panel marks this tab as selected, so its highlight is kept when the pointer
        ' leaves. The other tabs' Leave handlers follow the same test against their own panel.
        If Panel1.Visible = False Then
            PictureBox1.Image = PictureBox1.InitialImage
        Else

        End If
    End Sub

    Private Sub PictureBox2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        PictureBox2.Image = PictureBox2.ErrorImage
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        If Panel2.Visible = False Then
            PictureBox2.Image = PictureBox2.InitialImage
        Else

        End If
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        If Panel3.Visible = False Then
            PictureBox3.Image = PictureBox3.InitialImage
        Else

        End If
    End Sub

    Private Sub PictureBox3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseHover
        PictureBox3.Image = PictureBox3.ErrorImage
    End Sub

    Private Sub PictureBox4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseHover
        PictureBox4.Image = PictureBox4.ErrorImage
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        If Panel4.Visible = False Then
            PictureBox4.Image = PictureBox4.InitialImage
        Else

        End If
    End Sub

    ''' <summary>
    ''' PictureBox6 opens help instead of a panel, so it has no selected state to keep and always
    ''' resets on leave.
    ''' </summary>
    Private Sub PictureBox6_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseLeave
        PictureBox6.Image = PictureBox6.InitialImage
    End Sub

    ''' <summary>
    ''' MouseMove fires on every pointer movement over the picture, so the highlight comes back at
    ''' once instead of waiting for the hover delay.
    ''' </summary>
    Private Sub PictureBox6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseMove
        PictureBox6.Image = PictureBox6.ErrorImage
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Order matters. Hide every panel, show this one, reset all tab images to normal, then
        ' highlight this tab last so refreshAllPic does not overwrite it.
        hideAllPanel()
        Panel1.Show()
        refreshAllPic()
        PictureBox1.Image = PictureBox1.ErrorImage
        ' Fill makes the shown panel take whatever client area the other docked controls leave
        ' free.
        Panel1.Dock = DockStyle.Fill


    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        hideAllPanel()
        Panel2.Show()
        refreshAllPic()
        PictureBox2.Image = PictureBox2.ErrorImage
        Panel2.Dock = DockStyle.Fill
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        hideAllPanel()
        Panel3.Show()
        refreshAllPic()
        PictureBox3.Image = PictureBox3.ErrorImage
        Panel3.Dock = DockStyle.Fill

        ' The list is rebuilt on every visit to this tab, so codes traded since the last visit
        ' appear. Group by returns each stockid once; for example, three trades in two stocks give
        ' two entries.
        Try
            '刷新所有股票代码
            Dim sql As String = "select stockid from TradeLog where username='" + Replace(username, "'", "''") + "' group by stockid"
            Dim dt As DataTable = DataBaseClassLibrary.Oledbhelper.ExeAll(sql)

            UserControl_history1.ComboBox1.Items.Clear()
            ' With no rows the loop runs from 0 to -1 and adds nothing, which leaves the combo
            ' empty after the Clear.
            For i As Integer = 0 To dt.Rows.Count - 1
                UserControl_history1.ComboBox1.Items.Add(dt.Rows(i)(0).ToString)
            Next
        Catch ex As Exception
            ' The panel switch above runs outside the Try, so the tab still opens when the query
            ' fails.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        hideAllPanel()
        Panel4.Show()
        refreshAllPic()
        PictureBox4.Image = PictureBox4.ErrorImage
        Panel4.Dock = DockStyle.Fill
    End Sub


    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        HelpWeb.Show()
    End Sub

    ''' <summary>
    ''' Panel5 is hidden as well, although no tab here shows it. After any tab click, only the
    ''' clicked tab's panel among these five remains visible.
    ''' </summary>
    Private Sub hideAllPanel()
        Panel1.Hide()
        Panel2.Hide()
        Panel3.Hide()
        Panel4.Hide()
        Panel5.Hide()
    End Sub

    ''' <summary>
    ''' PictureBox7 is not reset here because it signals hover with BackColor instead of an image.
    ''' </summary>
    Private Sub refreshAllPic()
        PictureBox1.Image = PictureBox1.InitialImage
        PictureBox2.Image = PictureBox2.InitialImage
        PictureBox3.Image = PictureBox3.InitialImage
        PictureBox4.Image = PictureBox4.InitialImage
        PictureBox6.Image = PictureBox6.InitialImage
    End Sub

    Private oOriginalRegion As Region = Nothing
    Private bFormDragging As Boolean = False
    ''' <summary>
    ''' Grab point in topPanel client coordinates, recorded at mouse down and used as the reference
    ''' for every move.
    ''' </summary>
    Private oPointClicked As Point

    Private Sub topPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        bFormDragging = True
        oPointClicked = New Point(e.X, e.Y)
    End Sub

    Private Sub topPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles topPanel.MouseUp
        bFormDragging = False
    End Sub
 
    Private Sub topPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles topPanel.MouseMove
        If bFormDragging = True Then
            ' The form moves by the pointer's offset from the grab point. Grabbed at (10,5) and
            ' moved to (14,3), the form shifts 4 right and 2 up, which brings the grab point back
            ' under the pointer.
            Me.Left = Me.Left - oPointClicked.X + e.X
            Me.Top = Me.Top - oPointClicked.Y + e.Y
        End If
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Calling the first tab's Click handler selects it at startup through the same panel
            ' and image steps as a user click.
            PictureBox1_Click(sender, e)
            ' The username is shown first, so the caption stays filled when the query fails, finds
            ' no row or beizhu is null.
            Label1.Text = username
            Dim dt As DataTable = DataBaseClassLibrary.Oledbhelper.ExeAll("select beizhu,picurl from Account where username='" + Replace(username, "'", "''") + "'")
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0)(0)) Then
                    Label1.Text = dt.Rows(0)(0)
                End If
                If Not IsDBNull(dt.Rows(0)(1)) Then
                    ' Values of length 0 or 1 are skipped, leaving the avatar set in the designer.
                    If dt.Rows(0)(1).ToString.Length > 1 Then
                        PictureBox5.ImageLocation = dt.Rows(0)(1).ToString
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Close_L_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_L.MouseHover
        Close_L.BackColor = Color.FromArgb(217, 55, 16)
    End Sub

    Private Sub Close_L_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_L.MouseLeave
        Close_L.BackColor = Color.Transparent
    End Sub

    Private Sub Close_L_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close_L.Click
        Me.Close()
        ' SplashScreen1 is closed as well, so the close button shuts both forms and not just this
        ' one.
        SplashScreen1.Close()
    End Sub

    Private Sub Min_L_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Min_L.MouseHover
        Min_L.BackColor = Color.FromArgb(26, 204, 233)
    End Sub

    Private Sub Min_L_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Min_L.MouseLeave
        Min_L.BackColor = Color.Transparent
    End Sub

    Private Sub Min_L_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Min_L.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Signing out closes this form and shows LoginForm1 again. The username field keeps its
        ' value until a caller assigns a new one.
        Me.Close()
        LoginForm1.Show()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' ShowDialog blocks this form until the password dialog closes.
        changePass.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens zhuce without blocking; the menu item below opens it modally.
    ''' </summary>
    Private Sub LinkLabel_zhuce_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_zhuce.LinkClicked
        zhuce.Show()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        delDate.Show()
    End Sub


    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Try
            OpenFileDialog1.Filter = "*.JPG|*.JPG"
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The picture loads from the chosen path, and the same path is stored in picurl
                ' for Main_Load to use next time. Only the path is stored, so moving or deleting
                ' the file breaks the avatar.
                PictureBox5.ImageLocation = OpenFileDialog1.FileName
                DataBaseClassLibrary.Oledbhelper.ExeCUD("update Account set picurl='" + Replace(OpenFileDialog1.FileName, "'", "''") + "' where username='" + Replace(username, "'", "''") + "'")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub 访问天傲网ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 访问天傲网ToolStripMenuItem.Click
        Try
            ' Process.Start hands the address to the system shell; if it fails, the error appears
            ' in a message box.
            System.Diagnostics.Process.Start("http://www.stockreview.example")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub 注册ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注册ToolStripMenuItem.Click
        zhuce.ShowDialog()
    End Sub

    Private Sub 关于我们ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于我们ToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ' The menu opens at the picture box's top-left corner (0,0), not at the pointer.
        Me.ContextMenuStrip1.Show(PictureBox7, 0, 0)
    End Sub

    Private Sub PictureBox7_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.MouseHover
        PictureBox7.BackColor = Color.FromArgb(26, 204, 233)
    End Sub

    Private Sub PictureBox7_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.MouseLeave
        PictureBox7.BackColor = Color.Transparent
    End Sub
End Class
