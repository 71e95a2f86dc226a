''' <summary>
''' MainForm is the settings window. On load it fills its checkboxes from Setting.ini and from the
''' registry Run key, and lists past file records from FileData.ini, then calls
''' FileClassifier.GetRule and shows DragFile. Each checkbox handler writes its change back to
''' Setting.ini or the Run key and switches a timer or FileClassifier.TagFileLock. Rule editing
''' passes state to NewRule through its text boxes and FileClassifier.NumToEdit. Deleting a rule
''' rewrites the TypeSetting.ini sections and then calls GetRule. Closing is cancelled while
''' FileClassifier.ExitLock is True, so exiting goes through FileClassifier.AllExit.
''' </summary>
Public Class MainForm

    Private Sub Button_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_About.Click
        about.Show()
    End Sub

    Private Sub Button_Hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Hide.Click
        ' Hiding does not raise Closing, so ExitLock is not checked here; the tray icon and its
        ' menu call Me.Show to bring the form back.
        Me.Hide()
    End Sub

    Private Sub Button_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exit.Click
        ' This is the exit path that the Closing handler's message points the user to.
        FileClassifier.AllExit()
    End Sub


    Private Sub Button_NewRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_NewRule.Click
        NewRule.Text = "新建规则"
        NewRule.Show()
    End Sub

    Private Sub Button_UpdateRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_UpdateRule.Click
        NewRule.Text = "编辑规则"
        FileClassifier.NumToEdit = ListBox_Class.SelectedIndex   '记录正在编辑的项，编辑时直接修改该项，不用新建一个再删除一个
        '设置新建窗体的预填内容
        NewRule.TextBox_Name.Text = ListBox_Class.SelectedItem
        ' These labels hold the selected rule's type and path, filled by
        ' ListBox_Class_SelectedIndexChanged, so the prefill matches the current list selection.
        NewRule.TextBox_Type.Text = Label_FileType.Text
        NewRule.TextBox_Path.Text = Label_FilePath.Text
        NewRule.Show()
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '检查是否开机启动
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\microsoft\windows\currentversion\run", "DragClassify", Nothing) Is Nothing Then
            CheckBox_Start.Checked = False
        Else
            CheckBox_Start.Checked = True
        End If

        '给文件添加标签，是否始终给文件添加标签
        If OperateINI.GetINI("DragClassify", "TagAllTime", "", Application.StartupPath & "\Setting.ini") = 1 Then
            FileClassifier.TagFileLock = True
            CheckBox_Tag.Checked = True
        Else
            FileClassifier.TagFileLock = False
            CheckBox_Tag.Checked = False
        End If
        'Eye care
        If OperateINI.GetINI("Health", "EyeCare", "", Application.StartupPath & "\Setting.ini") = 1 Then
            CheckBox_EyeCare.Checked = True
            Timer_EyeCare.Enabled = True
        Else
            CheckBox_EyeCare.Checked = False
            Timer_EyeCare.Enabled = False
        End If
        'face Care
        If OperateINI.GetINI("Health", "FaceCare", "", Application.StartupPath & "\Setting.ini") = 1 Then
            CheckBox_FaceCare.Checked = True
            Timer_FaceCare.Enabled = True
        Else
            CheckBox_FaceCare.Checked = False
            Timer_FaceCare.Enabled = False
        End If
        Dim FileName As String
        Dim FilePath As String
        Dim Tag As String
        Dim Date1 As String

        ' The FileCout/Number key gives how many FileN sections to read. For example, 3 reads
        ' File0, File1 and File2, and 0 skips the loop.
        FileClassifier.FileCout = OperateINI.GetINI("FileCout", "Number", "", Application.StartupPath & "\FileData.ini")

        '显示TabPage2内容
        For i = 0 To FileClassifier.FileCout - 1
            FileName = OperateINI.GetINI("File" & i, "FileName", "", Application.StartupPath & "\FileData.ini")
            FilePath = OperateINI.GetINI("File" & i, "FilePath", "", Application.StartupPath & "\FileData.ini")
            Tag = OperateINI.GetINI("File" & i, "Tag", "", Application.StartupPath & "\FileData.ini")
            Date1 = OperateINI.GetINI("File" & i, "Date", "", Application.StartupPath & "\FileData.ini")

            ' Each record adds one line to the existing label text, for example "文件：a.txt(D:\Docs)
            ' 标签:work  于…整理".
            Label_SearchFile.Text = Label_SearchFile.Text & vbCrLf & "文件：" & FileName & "(" & FilePath & ")" & "  标签:" & Tag & "  于" & Date1 & "整理"

        Next
        ' The same call follows a rule deletion in Button_DeleteRule_Click.
        FileClassifier.GetRule()
        DragFile.Show()
    End Sub

    Private Sub 配置拽咔ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 配置拽咔ToolStripMenuItem.Click
        Me.Show()
    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        FileClassifier.AllExit()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
    End Sub

    Private Sub CheckBox_Start_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Start.CheckedChanged
        If CheckBox_Start.Checked = True Then
            Dim LocalKey As Microsoft.Win32.RegistryKey
            ' Passing True opens the Run key under HKEY_LOCAL_MACHINE for writing, which the
            ' process must be allowed to do.
            LocalKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\microsoft\\windows\\currentversion\\run", True)
            ' The executable path is wrapped in quotes so that a startup folder containing spaces
            ' is read as one command.
            LocalKey.SetValue("DragClassify", """" & Application.StartupPath & "\DragClassify.exe""")
            LocalKey.Close()
        Else
            Dim LocalKey As Microsoft.Win32.RegistryKey
            LocalKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\microsoft\\windows\\currentversion\\run", True)
            LocalKey.DeleteValue("DragClassify")
            LocalKey.Close()
        End If
    End Sub

    Private Sub ListBox_Class_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_Class.SelectedIndexChanged
        ' The section is named ClassN, with N the list index, so list order must match the section
        ' numbering; Button_DeleteRule_Click keeps the sections contiguous for this.
        Label_FileType.Text = OperateINI.GetINI("Class" & ListBox_Class.SelectedIndex, "FileType", "", Application.StartupPath & "\TypeSetting.ini")
        Label_FilePath.Text = OperateINI.GetINI("Class" & ListBox_Class.SelectedIndex, "FilePath", "", Application.StartupPath & "\TypeSetting.ini")
    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancelling here stops the window's close box from closing the form while ExitLock is
        ' True.
        If FileClassifier.ExitLock = True Then
            MsgBox(" 请点击下面的 退出 按钮 ", MsgBoxStyle.OkOnly, "提示")
            e.Cancel = True
        End If
    End Sub

    Private Sub Button_DeleteRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DeleteRule.Click
        '删除掉选择的位置--用干掉空白方法
        Dim SelectClass As Integer
        SelectClass = ListBox_Class.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected.
        If SelectClass < 0 Then
            Exit Sub
        End If
        ' Later sections are shifted down by one. For example, with ClassCout 4 and index 1
        ' deleted, Class2 is copied to Class1 and Class3 to Class2. Deleting the last index skips
        ' the loop.
        If SelectClass < FileClassifier.ClassCout - 1 Then
            For i = SelectClass To FileClassifier.ClassCout - 2
                OperateINI.WriteINI("Class" & i, "ClassName", OperateINI.GetINI("Class" & (i + 1), "ClassName", "", Application.StartupPath & "\TypeSetting.ini"), Application.StartupPath & "\TypeSetting.ini")
                OperateINI.WriteINI("Class" & i, "FileType", OperateINI.GetINI("Class" & (i + 1), "FileType", "", Application.StartupPath & "\TypeSetting.ini"), Application.StartupPath & "\TypeSetting.ini")
                OperateINI.WriteINI("Class" & i, "FilePath", OperateINI.GetINI("Class" & (i + 1), "FilePath", "", Application.StartupPath & "\TypeSetting.ini"), Application.StartupPath & "\TypeSetting.ini")
            Next
        End If
        '删除掉最后一项
        OperateINI.WriteINI("Class" & (FileClassifier.ClassCout - 1), "ClassName", "", Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("Class" & (FileClassifier.ClassCout - 1), "FileType", "", Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("Class" & (FileClassifier.ClassCout - 1), "FilePath", "", Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("ClassCout", "Number", FileClassifier.ClassCout - 1, Application.StartupPath & "\TypeSetting.ini")

        MsgBox("删除规则完成！", MsgBoxStyle.OkOnly, "提示")
        ' GetRule runs after the file rewrite, so it picks up the shortened rule list.
        FileClassifier.GetRule()
    End Sub

    Private Sub CheckBox_Tag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Tag.CheckedChanged
        If CheckBox_Tag.Checked = True Then
            FileClassifier.TagFileLock = True
            ' The value is stored as 1 or 0 to match the = 1 test in MainForm_Load.
            OperateINI.WriteINI("DragClassify", "TagAllTime", 1, Application.StartupPath & "\Setting.ini")
        Else
            FileClassifier.TagFileLock = False
            OperateINI.WriteINI("DragClassify", "TagAllTime", 0, Application.StartupPath & "\Setting.ini")
        End If
    End Sub

    Private Sub Timer_EyeCare_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_EyeCare.Tick
        ' The message appears on every tick while the timer is enabled. Its enabled state follows
        ' CheckBox_EyeCare and Health/EyeCare in Setting.ini.
        MsgBox("你已经连续使用电脑1小时了，快点离开电脑，眺望一下远处吧！", MsgBoxStyle.Information, "DragClassify的很烦人的提示")
    End Sub

    Private Sub Timer_FaceCare_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_FaceCare.Tick
        ' As with the eye-care timer, this fires on each tick while CheckBox_FaceCare keeps it
        ' enabled.
        MsgBox("你已经连续使用电脑2小时了，静电把很多尘埃吸附在你脸上了，快去洗把脸！用清水就可以了！", MsgBoxStyle.Information, "DragClassify的很烦人的提示")
    End Sub

    Private Sub CheckBox_EyeCare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_EyeCare.CheckedChanged
        If CheckBox_EyeCare.Checked = True Then
            Timer_EyeCare.Enabled = True
            ' The choice is saved so that MainForm_Load restores both the checkbox and the timer
            ' on the next start.
            OperateINI.WriteINI("Health", "EyeCare", 1, Application.StartupPath & "\Setting.ini")
        Else
            Timer_EyeCare.Enabled = False
            OperateINI.WriteINI("Health", "EyeCare", 0, Application.StartupPath & "\Setting.ini")
        End If
    End Sub

    Private Sub CheckBox_FaceCare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_FaceCare.CheckedChanged
        If CheckBox_FaceCare.Checked = True Then
            Timer_FaceCare.Enabled = True
            ' The same 1/0 convention as EyeCare is read back by MainForm_Load for the face-care
            ' timer.
            OperateINI.WriteINI("Health", "FaceCare", 1, Application.StartupPath & "\Setting.ini")
        Else
            Timer_FaceCare.Enabled = False
            OperateINI.WriteINI("Health", "FaceCare", 0, Application.StartupPath & "\Setting.ini")
        End If
    End Sub

End Class
