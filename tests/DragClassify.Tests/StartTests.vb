' Job 1 (start) and job 8 (history), and the INI rules that every job rests on.
Public Class StartTests
    Inherits Desk

    <Fact>
    Public Sub Start_ListsRulesShowsClass0AndHistoryAndDocksDropWindow()
        ' The second argument is FileData.ini, holding two history records.
        Dim Main = Start(Rules("Pictures,jpg/png,pics\", "Docs,txt,docs\"),
                         "[FileCout]" & vbLf & "Number=2" & vbLf & "[File0]" & vbLf & "FileName=a.jpg" & vbLf & "FilePath=pics\" & vbLf & "Tag=trip" & vbLf & "Date=2026-01-02" &
                         vbLf & "[File1]" & vbLf & "FileName=b.txt" & vbLf & "FilePath=docs\" & vbLf & "Tag=" & vbLf & "Date=2026-01-03")
        Assert.Equal({"Pictures", "Docs"}, Main.ListBox_Class.Items.Cast(Of String).ToArray())
        ' At start, index 0 is selected and the labels show section Class0.
        Assert.Equal(0, Main.ListBox_Class.SelectedIndex)
        Assert.Equal("jpg/png", Main.Label_FileType.Text)
        Assert.Equal("pics\", Main.Label_FilePath.Text)
        ' Each record is prefixed by vbCrLf, so the text begins with a line break; an empty tag
        ' leaves "标签:" followed directly by the spaces.
        Assert.Equal(vbCrLf & "文件：a.jpg(pics\)  标签:trip  于2026-01-02整理" & vbCrLf & "文件：b.txt(docs\)  标签:  于2026-01-03整理", Main.Label_SearchFile.Text)
        Assert.True(Forms.DragFile.Visible)
        ' The drop window is docked with its right edge at the primary screen's right edge.
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width, Forms.DragFile.Right)
    End Sub

    <Fact>
    Public Sub GetINI_GivesDefaultForMissingFileSectionOrKey_AndCutsLongValues()
        Dim Name As String = Path.Combine(Root, "a.ini")
        ' The file doesn't exist yet, so the default comes back.
        Assert.Equal("none", OperateINI.GetINI("S", "K", "none", Name))
        File.WriteAllText(Name, "[S]" & vbLf & "K=v" & vbLf & "Long=" & New String("x"c, 300))
        Assert.Equal("none", OperateINI.GetINI("T", "K", "none", Name))
        Assert.Equal("none", OperateINI.GetINI("S", "J", "none", Name))
        Assert.Equal("v", OperateINI.GetINI("S", "K", "none", Name))
        ' A 300-character value comes back as its first 255 characters, the most a read keeps.
        Assert.Equal(New String("x"c, 255), OperateINI.GetINI("S", "Long", "", Name))
    End Sub

    <Fact>
    Public Sub WriteINI_CreatesFileAndSectionsReplacesValuesAndMatchesNamesLoosely()
        Dim Name As String = Path.Combine(Root, "a.ini")
        Assert.NotEqual(0, OperateINI.WriteINI("FileCout", "Number", "1", Name))
        OperateINI.WriteINI("File0", "FileName", "a.jpg", Name)
        ' A leading space and case differences still match the same section and key, so values are
        ' replaced, not added.
        OperateINI.WriteINI(" FileCout", "Number", "2", Name)
        OperateINI.WriteINI("file0", "filename", "b.jpg", Name)
        Assert.Equal("2", OperateINI.GetINI("FileCout", "Number", "", Name))
        Assert.Equal("b.jpg", OperateINI.GetINI("File0", "FileName", "", Name))
        ' Four lines, meaning two section headers and two entries, so no duplicate sections or
        ' keys were made.
        Assert.Equal(4, File.ReadAllLines(Name).Length)
    End Sub
End Class
