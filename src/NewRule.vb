' Dialog that adds a classification rule or edits an existing one, depending on its caption. Both
' modes refuse to save while the name, type or path box is empty. A new rule goes through
' FileClassifier.AddRule. An edit writes ClassName, FileType and FilePath to the section "Class"
' plus NumToEdit in TypeSetting.ini beside the executable. Either mode then calls
' FileClassifier.GetRule and closes with OK.
Imports System.Windows.Forms

Public Class NewRule
    ''' <summary>
    ''' One browser per form instance, so a later browse starts from the previously selected folder.
    ''' </summary>
    Private TypeFolder As New FolderBrowserDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Any caption other than this title falls into the edit branch.
        If Me.Text = "新建规则" Then
            ' Exit Sub leaves DialogResult unset, so the dialog stays open for correction.
            If Me.TextBox_Name.Text = "" Or Me.TextBox_Type.Text = "" Or Me.TextBox_Path.Text = "" Then
                MsgBox("规则信息不完整，请检查！", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If
            FileClassifier.AddRule(Me.TextBox_Name.Text, Me.TextBox_Type.Text, Me.TextBox_Path.Text)
            FileClassifier.GetRule()
        Else
            If Me.TextBox_Name.Text = "" Or Me.TextBox_Type.Text = "" Or Me.TextBox_Path.Text = "" Then
                MsgBox("规则信息不完整，请检查！", MsgBoxStyle.Exclamation, "错误")
                Exit Sub
            End If
            ' NumToEdit 3 gives section "Class3"; it must already name the rule being edited.
            OperateINI.WriteINI("Class" + CStr(FileClassifier.NumToEdit), "ClassName", Me.TextBox_Name.Text, Application.StartupPath + "\TypeSetting.ini")
            OperateINI.WriteINI("Class" + CStr(FileClassifier.NumToEdit), "FileType", Me.TextBox_Type.Text, Application.StartupPath + "\TypeSetting.ini")
            OperateINI.WriteINI("Class" + CStr(FileClassifier.NumToEdit), "FilePath", Me.TextBox_Path.Text, Application.StartupPath + "\TypeSetting.ini")
            MsgBox("编辑规则成功！", MsgBoxStyle.OkOnly, "提示")
            ' Runs only after all three keys are written.
            FileClassifier.GetRule()
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' C:\Docs becomes C:\Docs\; cancelling leaves the path box unchanged.
        If TypeFolder.ShowDialog() = DialogResult.OK Then Me.TextBox_Path.Text = TypeFolder.SelectedPath + "\"
    End Sub
End Class
