' Job 2 (sorting dropped files) and job 3 (tagging them).
Public Class SortTests
    Inherits Desk

    <Fact>
    Public Sub Drop_MovesEachFileToFirstRuleListingItsTypeAndRecordsIt()
        Dim Pics = Folder("pics"), Docs = Folder("docs")
        ' Both rules list png, and the first rule that lists a type wins, so a.png goes to pics;
        ' b.txt matches only Docs.
        Start(Rules("Pictures,jpg/png," & Pics & "\", "Docs,txt/png," & Docs & "\"))
        Dim A = Touch("a.png"), B = Touch("b.txt")
        ' DragEnter with file-drop data sets Effect to All.
        Assert.Equal(DragDropEffects.All, Enter(A, B).Effect)
        ' Entering alone moves nothing; the files stay where they are until the drop.
        Assert.True(File.Exists(A) And File.Exists(B))
        ' No message appears when every dropped file has a rule.
        Assert.Empty(Answers(Sub() Drop(A, B)))
        Assert.True(File.Exists(Path.Combine(Pics, "a.png")) And File.Exists(Path.Combine(Docs, "b.txt")))
        Assert.False(File.Exists(A) Or File.Exists(B))
        ' Two records are written, File0 and File1, in the order the files were given, so File1 is
        ' b.txt.
        Assert.Equal("2", Ini("FileData.ini", "FileCout", "Number"))
        ' With always-tag off, Tag is empty, and Date is today as CStr formats a date.
        Assert.Equal({"b.txt", Docs & "\", "", CStr(Date.Today)}, {"FileName", "FilePath", "Tag", "Date"}.Select(Function(Key) Ini("FileData.ini", "File1", Key)))
    End Sub

    <Fact>
    Public Sub Drop_WithNoRuleForItsType_NamesFileAndTypeAndLeavesIt()
        Start(Rules("Pictures,jpg," & Folder("pics") & "\"))
        Dim C = Touch("c.txt")
        ' The message gives the file's name, its full path and its extension with the dot.
        Assert.Equal({"DragClassify: 找不到文件 c.txt(" & C & ") 的类型规则，请添加！" & vbCrLf & "该文件的类型为：.txt"}, Answers(Sub() Drop(C)))
        Assert.True(File.Exists(C))
        Assert.Equal("0", Ini("FileData.ini", "FileCout", "Number"))
    End Sub

    <Fact>
    Public Sub Drop_AgainWhileItsMessageIsOpen_SortsOnce()
        ' Only jpg has a rule, so c.txt gets the no-rule message.
        Start(Rules("Pictures,jpg," & Folder("pics") & ""))
        Dim C = Touch("c.txt")
        ' Meanwhile drops c.txt again while the first message is open; a single message means the
        ' second drop did not sort again.
        Assert.Equal(1, Answers(Sub() Drop(C), Sub() Drop(C)).Count)
    End Sub

    <Fact>
    Public Sub Drop_OfNameAlreadyInFolder_ShowsErrorAndLeavesIt()
        Dim Pics = Folder("pics")
        ' A file of the same name already in the target folder makes the move fail.
        File.WriteAllText(Path.Combine(Pics, "a.jpg"), "old")
        Start(Rules("Pictures,jpg," & Pics & "\"))
        Dim A = Touch("a.jpg")
        Assert.Equal({"出错了。。: 出错了。。目测是目标文件夹存在相同文件名的文件" & vbCrLf & "出错的文件为：a.jpg"}, Answers(Sub() Drop(A)))
        Assert.True(File.Exists(A))
        ' The existing file is untouched and still holds "old".
        Assert.Equal("old", File.ReadAllText(Path.Combine(Pics, "a.jpg")))
    End Sub

    <Fact>
    Public Sub Drop_WhileAlwaysTagging_AsksEachFileItsTagAndOkRecordsIt()
        Dim Pics = Folder("pics")
        ' Settings(1, 0, 0) turns TagAllTime on, so each dropped file opens the TagFile dialog.
        Start(Rules("Pictures,jpg," & Pics & "\"), Setting:=Settings(1, 0, 0))
        Dim Asked As New List(Of String)
        ' Answer replaces the OK click: it records what the dialog shows, sets the tag "trip" and
        ' clicks OK, once for each file.
        Answers(Sub() Drop(Touch("a.jpg"), Touch("b.jpg")), Answer:=Sub(Box)
                                                               Asked.Add(Forms.TagFile.Label_FileName.Text & " " & Forms.TagFile.Label_FilePath.Text & " " & Forms.TagFile.TextBox_Tag.Text)
                                                               Forms.TagFile.TextBox_Tag.Text = "trip"
                                                               Forms.TagFile.OK_Button.PerformClick()
                                                           End Sub)
        ' The tag box is empty each time it is shown, even after the first file was given "trip".
        Assert.Equal({"a.jpg " & Pics & "\ ", "b.jpg " & Pics & "\ "}, Asked)
        Assert.True(File.Exists(Path.Combine(Pics, "a.jpg")) And File.Exists(Path.Combine(Pics, "b.jpg")))
        Assert.Equal({"2", "a.jpg", "trip"}, {Ini("FileData.ini", "FileCout", "Number"), Ini("FileData.ini", "File0", "FileName"), Ini("FileData.ini", "File0", "Tag")})
        ' Restart rebuilds the history label from FileData.ini, and the last record, b.jpg, ends
        ' its text.
        Assert.EndsWith("文件：b.jpg(" & Pics & "\)  标签:trip  于" & CStr(Date.Today) & "整理", Restart().Label_SearchFile.Text)
    End Sub

    <Fact>
    Public Sub TagDialog_EmptyTagWarnsAndRecordsNothing_CancelRecordsEmptyTag()
        Start(Rules("Pictures,jpg," & Folder("pics") & "\"), Setting:=Settings(1, 0, 0))
        Dim Counts As New List(Of String)
        Dim Seen = Answers(Sub() Drop(Touch("a.jpg")), Answer:=Sub(Box)
                                                               Counts.Add(Ini("FileData.ini", "FileCout", "Number"))
                                                               ' The first answer clicks OK with an empty tag,
                                                               ' which brings the warning; after Answers closes it,
                                                               ' the dialog comes up again and this time Cancel is
                                                               ' clicked.
                                                               If Counts.Count = 1 Then Forms.TagFile.OK_Button.PerformClick() Else Forms.TagFile.Cancel_Button.PerformClick()
                                                           End Sub)
        ' Seen holds the dialog's title, then the warning, then the dialog's title again.
        Assert.Equal({Forms.TagFile.Text, "提示: 你没有输入标签呃。。如果不想给这个文件贴标签了请点击 取消 ", Forms.TagFile.Text}, Seen)
        ' The count was read while the dialog was open and was 0 both times, so nothing is
        ' recorded before the dialog closes.
        Assert.Equal({"0", "0"}, Counts)
        Assert.False(Forms.TagFile.Visible)
        ' Cancel still records the file, with an empty tag.
        Assert.Equal({"1", "a.jpg", ""}, {Ini("FileData.ini", "FileCout", "Number"), Ini("FileData.ini", "File0", "FileName"), Ini("FileData.ini", "File0", "Tag")})
    End Sub
End Class
