Imports Microsoft.Win32

' Jobs 9 to 14: start with the computer, always tag, reminders, hide and tray, exit, about.
Public Class SettingTests
    Inherits Desk

    <Fact>
    Public Sub StartWithComputer_WritesAndDeletesRunValue_AndStartShowsWhatRegistrySays()
        ' The full key path in the form Registry.SetValue takes, with the hive spelled out.
        Const Run As String = "HKEY_LOCAL_MACHINE\SOFTWARE\microsoft\windows\currentversion\run"
        Dim Main = Start(Rules("A,a,a\"))
        ' The key is opened read-only and used only to read back what the checkbox writes;
        ' GetValue gives Nothing once the value is gone.
        Dim AsProgramOpensIt = Registry.LocalMachine.OpenSubKey("SOFTWARE\\microsoft\\windows\\currentversion\\run")
        ' Ticking the box writes a Run value named DragClassify that holds the quoted path of
        ' DragClassify.exe in the program's start folder.
        Main.CheckBox_Start.Checked = True
        Assert.Equal("""" & Application.StartupPath & "\DragClassify.exe""", AsProgramOpensIt.GetValue("DragClassify"))
        Main.CheckBox_Start.Checked = False
        Assert.Null(AsProgramOpensIt.GetValue("DragClassify"))
        ' The value's text doesn't matter here; its presence alone should tick the box when the
        ' main window loads.
        Registry.SetValue(Run, "DragClassify", "x")
        Main = Restart()
        Assert.True(Main.CheckBox_Start.Checked)
        Main.CheckBox_Start.Checked = False
        Registry.LocalMachine.OpenSubKey("SOFTWARE\microsoft\windows\currentversion\run", True).DeleteValue("DragClassify")
        ' With no Run value present, the box loads unticked.
        Assert.False(Restart().CheckBox_Start.Checked)
    End Sub

    <Fact>
    Public Sub AlwaysTag_SetsLockAndSetting_AndNextStartRestoresThem()
        Dim Main = Start(Rules("A,a,a\"))
        ' Ticking sets the shared FileClassifier.TagFileLock at once and writes 1 to TagAllTime in
        ' Setting.ini.
        Main.CheckBox_Tag.Checked = True
        Assert.Equal({"True", "1"}, {CStr(FileClassifier.TagFileLock), Ini("Setting.ini", "DragClassify", "TagAllTime")})
        Main = Restart()
        ' After the restart, the box and the lock are both restored from Setting.ini; And
        ' evaluates both operands.
        Assert.True(Main.CheckBox_Tag.Checked And FileClassifier.TagFileLock)
        Main.CheckBox_Tag.Checked = False
        Assert.Equal({"False", "0"}, {CStr(FileClassifier.TagFileLock), Ini("Setting.ini", "DragClassify", "TagAllTime")})
        ' Or joins the two, so the assertion fails if either the box or the lock is still set
        ' after the restart.
        Assert.False(Restart().CheckBox_Tag.Checked Or FileClassifier.TagFileLock)
    End Sub

    <Fact>
    Public Sub Reminders_TurnTheirTimersOnAndOff_AreRestored_AndTicksShowThem()
        Dim Main = Start(Rules("A,a,a\"))
        ' Each box writes 1 or 0 to its own key in the Health section and turns its own timer on
        ' or off.
        Main.CheckBox_EyeCare.Checked = True
        Main.CheckBox_FaceCare.Checked = True
        Assert.Equal({"1", "1"}, {Ini("Setting.ini", "Health", "EyeCare"), Ini("Setting.ini", "Health", "FaceCare")})
        Main = Restart()
        ' Restart restores both boxes from Setting.ini, and loading them has to start both timers
        ' too.
        Assert.True(Main.CheckBox_EyeCare.Checked And Main.CheckBox_FaceCare.Checked And Main.Timer_EyeCare.Enabled And Main.Timer_FaceCare.Enabled)
        Assert.Equal({"DragClassify的很烦人的提示: 你已经连续使用电脑1小时了，快点离开电脑，眺望一下远处吧！",
                      "DragClassify的很烦人的提示: 你已经连续使用电脑2小时了，静电把很多尘埃吸附在你脸上了，快去洗把脸！用清水就可以了！"},
                     Answers(Sub()
                                 ' The ticks are raised directly instead of waiting for the timer
                                 ' intervals; each tick shows a modal message, which Answers reads
                                 ' and closes, in the order the ticks were raised.
                                 Raise(Main.Timer_EyeCare, "OnTick", EventArgs.Empty)
                                 Raise(Main.Timer_FaceCare, "OnTick", EventArgs.Empty)
                             End Sub))
        Main.CheckBox_EyeCare.Checked = False
        Main.CheckBox_FaceCare.Checked = False
        ' Unticking stops the timers at once, not just at the next restart.
        Assert.False(Main.Timer_EyeCare.Enabled Or Main.Timer_FaceCare.Enabled)
        Assert.Equal({"0", "0"}, {Ini("Setting.ini", "Health", "EyeCare"), Ini("Setting.ini", "Health", "FaceCare")})
        Main = Restart()
        Assert.False(Main.CheckBox_EyeCare.Checked Or Main.CheckBox_FaceCare.Checked Or Main.Timer_EyeCare.Enabled Or Main.Timer_FaceCare.Enabled)
    End Sub

    <Fact>
    Public Sub Hide_ThenTrayMenuOrDoubleClickShowsMainWindowAgain()
        Dim Main = Start(Rules("A,a,a\"))
        ' Hide makes the main window invisible; the tray menu item and a double-click on the tray
        ' icon are the two ways back.
        Main.Button_Hide.PerformClick()
        Assert.False(Main.Visible)
        Main.配置拽咔ToolStripMenuItem.PerformClick()
        Assert.True(Main.Visible)
        Main.Button_Hide.PerformClick()
        ' A left double-click with a click count of 2, raised on the NotifyIcon the way the shell
        ' raises it.
        Raise(Main.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(Main.Visible)
    End Sub

    <Fact>
    Public Sub ClosingMainOrDropWindowOtherwise_IsRefusedWithMessage()
        Dim Main = Start(Rules("A,a,a\"))
        ' Each close is cancelled with its own message, and Answers collects the two in order:
        ' first the main window's, then the drop window's.
        Assert.Equal({"提示:  请点击下面的 退出 按钮 ", "提示: 请从主界面退出"}, Answers(Sub()
                                                                                  Main.Close()
                                                                                  Forms.DragFile.Close()
                                                                              End Sub))
        ' Both windows are still visible, so neither close went through.
        Assert.True(Main.Visible And Forms.DragFile.Visible)
    End Sub

    <Fact>
    Public Sub Exit_FromButtonOrTrayMenu_ClosesEveryWindow()
        Dim Main = Start(Rules("A,a,a\"))
        ' The about window is opened first, so the exit has to close a window beyond the main and
        ' drop windows.
        Main.Button_About.PerformClick()
        Main.Button_Exit.PerformClick()
        Assert.Empty(Application.OpenForms)
        ' The tray icon is hidden as well as the windows closed, since a visible icon would stay
        ' in the notification area.
        Assert.False(Main.NotifyIcon1.Visible)
        ' Restart loads a fresh main window so the tray menu's exit can be tested the same way.
        Main = Restart()
        Main.退出ToolStripMenuItem.PerformClick()
        Assert.Empty(Application.OpenForms)
        Assert.False(Main.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub About_ShowsTextAndPictures_AndClickClosesIt()
        Start(Rules("A,a,a\")).Button_About.PerformClick()
        Dim About = Forms.about
        Assert.True(About.Visible)
        Assert.Contains("DragClassify", About.Label1.Text)
        Assert.NotNull(About.PictureBox1.Image)
        Assert.NotNull(About.PictureBox2.Image)
        ' OnClick is raised on the about form itself, as a click anywhere on it would raise it.
        Raise(About, "OnClick", EventArgs.Empty)
        Assert.False(About.Visible)
    End Sub

    <Fact>
    Public Sub AboutLink_WithNoOpenerOnSystem_MarksLinkVisitedAndShowsFallback()
        ' PATH is saved so the Finally block can put it back even if the assertion fails, because
        ' the tests share one process.
        Dim Search = Environment.GetEnvironmentVariable("PATH")
        Start(Rules("A,a,a\")).Button_About.PerformClick()
        Dim Link = Forms.about.LinkLabel1
        Try
            ' With PATH set to the test's own folder, opening the link's address is expected to
            ' fail, and that shows the fallback message; its window has an empty title, hence the
            ' leading ": ".
            Environment.SetEnvironmentVariable("PATH", Root)
            Assert.Equal({": 微软说它无法帮你打开Vilic的博客，请您自己多点击鼠标几下，访问：http://www.veldelio.example"},
                         Answers(Sub() Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))))
        Finally
            Environment.SetEnvironmentVariable("PATH", Search)
        End Try
        ' The link counts as visited even though opening it failed.
        Assert.True(Link.LinkVisited)
    End Sub
End Class
