' Sorts files into folders by extension, using rules and a log of moved files kept in
' TypeSetting.ini and FileData.ini beside the executable, and shares state between the program's
' forms. GetRule loads the rule count and file count into ClassCout and FileCout and fills the
' main list. AddRule appends a rule section and updates the stored count. ClassFile matches a
' file's extension against the rules, records the file directly or through the tag dialog, and
' then moves it.
Imports System.IO

Module FileClassifier
    Public ExitLock As Boolean = True '设置从任务栏使用任务管理器关闭软件的状态。锁定为关闭需要提示，解锁后不提示。
    Public TypeSetting_Name() As String
    ''' <summary>
    ''' TagFileLock decides whether ClassFile opens the tag dialog or writes the FileData.ini record
    ''' itself.
    ''' </summary>
    Public FileToMove() As String, ClassCout As Integer, NumToEdit As Integer, TagFileLock As Boolean
    Public FileCout As Integer
    Public Function AllExit()
            ' This is cleared first so that DragFile's Closing handler stops cancelling the close;
            ' the main form is closed last.
            ExitLock = False
            ' Mono's shown tray icon keeps the program from ending unless it is hidden before its form closes.
            MainForm.NotifyIcon1.Visible = False
            about.Close()
            NewRule.Close()
            DragFile.Close()
            MainForm.Close()
    End Function
    Public Function GetRule()
        Dim i As Integer
        MainForm.ListBox_Class.Items.Clear()
        ClassCout = OperateINI.GetINI("ClassCout", "Number", "", Application.StartupPath & "\TypeSetting.ini")
        FileCout = OperateINI.GetINI("FileCout", "Number", "", Application.StartupPath & "\FileData.ini")
        ' ReDim takes an upper bound, so 3 rules give indices 0 to 3.
        ReDim TypeSetting_Name(ClassCout) '共ClassCount个Class，从0到CC-1,要预留一个用于记录总数
        For i = 0 To ClassCout - 1
            TypeSetting_Name(i) = OperateINI.GetINI("Class" & i, "ClassName", "", Application.StartupPath & "\TypeSetting.ini")
            MainForm.ListBox_Class.Items.Add(TypeSetting_Name(i))
        Next
        ' Class0 is shown first, and selected when a rule exists.
        If ClassCout > 0 Then MainForm.ListBox_Class.SelectedIndex = 0
        MainForm.Label_FileType.Text = OperateINI.GetINI("Class0", "FileType", "", Application.StartupPath & "\TypeSetting.ini")
        MainForm.Label_FilePath.Text = OperateINI.GetINI("Class0", "FilePath", "", Application.StartupPath & "\TypeSetting.ini")
    End Function
    Public Function AddRule(ByVal ClassName As String, ByVal FileType As String, ByVal FilePath As String)
        ' The new rule takes the next free index, so with Class0 to Class2 it writes Class3 and
        ' stores Number 4. In the shown code ClassCout in memory changes only when GetRule reads
        ' the file again.
        OperateINI.WriteINI("Class" & ClassCout, "ClassName", ClassName, Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("Class" & ClassCout, "FileType", FileType, Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("Class" & ClassCout, "FilePath", FilePath, Application.StartupPath & "\TypeSetting.ini")
        OperateINI.WriteINI("ClassCout", "Number", ClassCout + 1, Application.StartupPath & "\TypeSetting.ini")
        MsgBox("新建规则完成！", vbOKOnly, "提示")
    End Function
    Public Function ClassFile(ByVal FilePath As String)
        Dim FileType() As String, FileExt As String, GotIt As Boolean, FileTarget As String, i As Integer, k As Integer
        GotIt = False
        ' The extension keeps its dot, so "a.PNG" gives ".PNG". A name with no extension gives an
        ' empty value, which never equals "." plus a type.
        FileExt = GetExt(FilePath)
        ' Rules are checked in index order, and the first one that matches is used.
        For i = 0 To ClassCout - 1
            ' Extensions are separated by "/", e.g. "jpg/png"; the comparison adds "." and
            ' ignores case, so ".PNG" matches "png".
            FileType = Split(OperateINI.GetINI("Class" & i, "FileType", "", Application.StartupPath & "\TypeSetting.ini"), "/")
            For k = 0 To FileType.Length - 1
                If LCase(FileExt) = LCase("." & FileType(k)) Then

                    ' At the move, this folder is joined directly to the file name, so it must end
                    ' with a path separator.
                    FileTarget = OperateINI.GetINI("Class" & i, "FilePath", "", Application.StartupPath & "\TypeSetting.ini")
                    GotIt = True
                    Exit For         '如果已经找到则退出循环
                End If
            Next
            If GotIt = True Then  '忘记加这一句造成无限循环，连续监控了20s,导致CPU跑满，发生高温！
                ' With TagFileLock set, the tag dialog records the file instead; the move below runs
                ' once the dialog is answered.
                If TagFileLock = True Then
                    TagFile.Label_FileName.Text = Path.GetFileName(FilePath)
                    TagFile.Label_FilePath.Text = FileTarget
                    TagFile.TextBox_Tag.Text = ""
                    TagFile.ShowDialog()
                Else
                    ' Each record goes into a File section at the current count, and the count is
                    ' saved at once, so FileCout 5 writes File5 and stores Number 6.
                    OperateINI.WriteINI("File" & FileCout, "FileName", Path.GetFileName(FilePath), Application.StartupPath & "\FileData.ini")
                    OperateINI.WriteINI("File" & FileCout, "FilePath", FileTarget, Application.StartupPath & "\FileData.ini")
                    OperateINI.WriteINI("File" & FileCout, "Tag", "", Application.StartupPath & "\FileData.ini")
                    OperateINI.WriteINI("File" & FileCout, "Date", Date.Today, Application.StartupPath & "\FileData.ini")
                    FileCout = FileCout + 1
                    OperateINI.WriteINI("FileCout", "Number", FileCout, Application.StartupPath & "\FileData.ini")
                End If
                Exit For
            End If
        Next
        ' When no rule matched, FileTarget was never assigned, and Nothing compares equal to ""
        ' here.
        If Not FileTarget = "" Then
            ' Any failure of the move jumps to the handler below. A record written above stays in
            ' FileData.ini.
            On Error GoTo e_sameFile
            My.Computer.FileSystem.MoveFile(FilePath, FileTarget & Path.GetFileName(FilePath))
        Else
            MsgBox("找不到文件 " & Path.GetFileName(FilePath) & "(" & FilePath & ")" & " 的类型规则，请添加！" & vbNewLine & "该文件的类型为：" & GetExt(FilePath))
        End If
        ' Leaving here keeps a successful move from running into the error message.
        Exit Function
e_sameFile:
        MsgBox("出错了。。目测是目标文件夹存在相同文件名的文件" & vbNewLine & "出错的文件为：" & Path.GetFileName(FilePath), MsgBoxStyle.Information, "出错了。。")
    End Function
    Public Function GetExt(ByVal FilePath As String)
        Return Path.GetExtension(FilePath)
    End Function
End Module
