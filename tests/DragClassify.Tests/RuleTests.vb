Imports System.Reflection

' Jobs 4 to 7: showing, adding, editing and deleting rules.
Public Class RuleTests
    Inherits Desk

    ''' <summary>
    ''' Reads the three keys of section "Class" &amp; N from TypeSetting.ini in the order name,
    ''' types, folder, which is the order Rules takes its fields; through Ini, a missing key comes
    ''' back as "?".
    ''' </summary>
    Private Shared Function Rule(ByVal N As Integer) As String()
        Return {"ClassName", "FileType", "FilePath"}.Select(Function(Key) Ini("TypeSetting.ini", "Class" & N, Key)).ToArray()
    End Function

    <Fact>
    Public Sub SelectingRule_ShowsItsTypesAndFolder()
        ' The second rule lists two types joined by "/", and the label should show that text as
        ' stored, not split.
        Dim Main = Start(Rules("Pictures,jpg,pics\", "Docs,txt/md,docs\"))
        ' Setting SelectedIndex raises the list's selection change, and that fills the two labels;
        ' index 1 is the second rule, section Class1.
        Main.ListBox_Class.SelectedIndex = 1
        Assert.Equal({"txt/md", "docs\"}, {Main.Label_FileType.Text, Main.Label_FilePath.Text})
    End Sub

    <Fact>
    Public Sub NewRule_WritesNextClassAndReloadsList_AndDropsThenGoToItsFolder()
        Dim Docs = Folder("docs")
        Dim Main = Start(Rules("Pictures,jpg,pics\"))
        ' The click should show the NewRule dialog without blocking, because the test goes on to
        ' fill its boxes through the same default instance.
        Main.Button_NewRule.PerformClick()
        Dim Dialog = Forms.NewRule
        Assert.Equal("新建规则", Dialog.Text)
        Dialog.TextBox_Name.Text = "Docs"
        Dialog.TextBox_Type.Text = "txt"
        ' The folder gets a trailing backslash, as rules store folders, so the drop at the end can
        ' join it with the file name.
        Dialog.TextBox_Path.Text = Docs & "\"
        ' OK opens a modal message before the dialog hides; Answers clicks that message's OK and
        ' returns its title and text.
        Assert.Equal({"提示: 新建规则完成！"}, Answers(Sub() Dialog.OK_Button.PerformClick()))
        Assert.False(Dialog.Visible)
        ' With one rule already there, the new rule takes index 1, so the count goes from 1 to 2
        ' and the entry lands in section Class1.
        Assert.Equal("2", Ini("TypeSetting.ini", "ClassCout", "Number"))
        Assert.Equal({"Docs", "txt", Docs & "\"}, Rule(1))
        Assert.Equal({"Pictures", "Docs"}, Main.ListBox_Class.Items.Cast(Of String).ToArray())
        Dim B = Touch("b.txt")
        ' The drop comes right after the list reloads, with no restart, so this shows the new rule
        ' is already in effect.
        Drop(B)
        Assert.True(File.Exists(Path.Combine(Docs, "b.txt")))
    End Sub

    <Fact>
    Public Sub NewRule_WithEmptyField_WarnsAndStaysOpenWithInput()
        ' TextBox_Path is left empty; one empty field is enough to get the error.
        Start(Rules("Pictures,jpg,pics\")).Button_NewRule.PerformClick()
        Forms.NewRule.TextBox_Name.Text = "Docs"
        Forms.NewRule.TextBox_Type.Text = "txt"
        Assert.Equal({"错误: 规则信息不完整，请检查！"}, Answers(Sub() Forms.NewRule.OK_Button.PerformClick()))
        Assert.True(Forms.NewRule.Visible)
        Assert.Equal("Docs", Forms.NewRule.TextBox_Name.Text)
        ' The count is still 1, so nothing was added to TypeSetting.ini.
        Assert.Equal("1", Ini("TypeSetting.ini", "ClassCout", "Number"))
    End Sub

    <Fact>
    Public Sub Browse_FillsFolderWithTrailingBackslash()
        Start(Rules("Pictures,jpg,pics\")).Button_NewRule.PerformClick()
        ' The folder picker is a private field of NewRule and is reached by reflection; setting
        ' SelectedPath beforehand makes the browse button return that folder once Answers clicks
        ' the picker's OK.
        Dim Picker = CType(GetType(NewRule).GetField("TypeFolder", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.NewRule), FolderBrowserDialog)
        Picker.SelectedPath = Folder("docs")
        Answers(Sub() Forms.NewRule.Button1.PerformClick())
        ' The picked path has no backslash of its own at the end; the dialog adds one.
        Assert.Equal(Folder("docs") & "\", Forms.NewRule.TextBox_Path.Text)
    End Sub

    <Fact>
    Public Sub EditRule_OpensPrefilledAndOverwritesSameClass()
        Dim Main = Start(Rules("Pictures,jpg,pics\", "Docs,txt,docs\"))
        Main.ListBox_Class.SelectedIndex = 1
        ' With index 1 selected, the edit button opens the same NewRule dialog, titled for editing
        ' and filled from section Class1.
        Main.Button_UpdateRule.PerformClick()
        Dim Dialog = Forms.NewRule
        Assert.Equal({"编辑规则", "Docs", "txt", "docs\"}, {Dialog.Text, Dialog.TextBox_Name.Text, Dialog.TextBox_Type.Text, Dialog.TextBox_Path.Text})
        ' Only the name and type change; the path box keeps "docs\", and the check below relies on
        ' that.
        Dialog.TextBox_Name.Text = "Texts"
        Dialog.TextBox_Type.Text = "txt/md"
        Assert.Equal({"提示: 编辑规则成功！"}, Answers(Sub() Dialog.OK_Button.PerformClick()))
        ' The count stays at 2, so the edit overwrote Class1 and did not append a Class2.
        Assert.Equal("2", Ini("TypeSetting.ini", "ClassCout", "Number"))
        Assert.Equal({"Texts", "txt/md", "docs\"}, Rule(1))
        Assert.Equal({"Pictures", "Texts"}, Main.ListBox_Class.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub EditRule_WithEmptiedField_WarnsAndKeepsRule()
        Dim Main = Start(Rules("Pictures,jpg,pics\"))
        ' No index is set here; the rule edited is the one Start leaves selected, index 0.
        Main.Button_UpdateRule.PerformClick()
        Forms.NewRule.TextBox_Type.Text = ""
        Assert.Equal({"错误: 规则信息不完整，请检查！"}, Answers(Sub() Forms.NewRule.OK_Button.PerformClick()))
        ' Class0 reads back unchanged, so the emptied type was never written.
        Assert.Equal({"Pictures", "jpg", "pics\"}, Rule(0))
    End Sub

    <Fact>
    Public Sub DeleteRule_ShiftsLaterRulesDown_DeletingLastLeavesOthers_AndTheOnlyOneLeavesNone()
        Dim Main = Start(Rules("A,a,a\", "B,b,b\", "C,c,c\"))
        ' Deleting index 1 of three means section Class2 must move down to Class1 and the count
        ' must drop to 2.
        Main.ListBox_Class.SelectedIndex = 1
        Assert.Equal({"提示: 删除规则完成！"}, Answers(Sub() Main.Button_DeleteRule.PerformClick()))
        Assert.Equal("2", Ini("TypeSetting.ini", "ClassCout", "Number"))
        Assert.Equal({"C", "c", "c\"}, Rule(1))
        Assert.Equal({"A", "C"}, Main.ListBox_Class.Items.Cast(Of String).ToArray())
        ' Index 1 is now C, the last rule, so nothing after it needs to shift.
        Main.ListBox_Class.SelectedIndex = 1
        Answers(Sub() Main.Button_DeleteRule.PerformClick())
        Assert.Equal({"1", "A", "a", "a\"}, {Ini("TypeSetting.ini", "ClassCout", "Number")}.Concat(Rule(0)))
        Assert.Equal({"A"}, Main.ListBox_Class.Items.Cast(Of String).ToArray())
        ' A, the one rule left, is deleted, so both the list and the count fall to none.
        Answers(Sub() Main.Button_DeleteRule.PerformClick())
        Assert.Empty(Main.ListBox_Class.Items)
        ' Restart reads TypeSetting.ini afresh, so an empty list here shows that the file on disk
        ' holds no rules, not just the list in memory.
        Assert.Empty(Restart().ListBox_Class.Items)
    End Sub
End Class
