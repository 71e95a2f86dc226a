''' <summary>
''' Saves the file shown in this dialog's labels to FileData.ini in the application folder, under a
''' section named "File" plus the shared FileClassifier.FileCout. Each button writes four keys
''' (name, path, tag, today's date) to that section, increments the counter, and saves the new
''' count. OK insists on a non-empty tag, while Cancel records the file with an empty tag, so either
''' button uses up a numbered section.
''' </summary>
Public Class TagFile
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty tag keeps the dialog open; nothing is written and the counter stays the same.
        If TextBox_Tag.Text = "" Then
            MsgBox("你没有输入标签呃。。如果不想给这个文件贴标签了请点击 取消 ", MsgBoxStyle.Exclamation, "提示")
        Else

        OperateINI.WriteINI("File" & FileClassifier.FileCout, "FileName", Label_FileName.Text, Application.StartupPath & "\FileData.ini")  '将文件名写入INI
        OperateINI.WriteINI("File" & FileClassifier.FileCout, "FilePath", Label_FilePath.Text, Application.StartupPath & "\FileData.ini")  '将文件路径写入INI
            OperateINI.WriteINI("File" & FileClassifier.FileCout, "Tag", TextBox_Tag.Text, Application.StartupPath & "\FileData.ini")  '将标签写入INI
            OperateINI.WriteINI("File" & FileClassifier.FileCout, "Date", Date.Today, Application.StartupPath & "\FileData.ini")  '将日期写入INI

        ' Incrementing only after all four writes keeps them in one section: with a count of 3,
        ' everything goes to File3 and the count becomes 4.
        FileClassifier.FileCout = FileClassifier.FileCout + 1

        ' Saving the incremented count sends the next entry to the next section.
        OperateINI.WriteINI(" FileCout", "Number", FileClassifier.FileCout, Application.StartupPath & "\FileData.ini")  '将文件计数器写入INI
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        OperateINI.WriteINI("File" & FileClassifier.FileCout, "FileName", Label_FileName.Text, Application.StartupPath & "\FileData.ini")  '将文件名写入INI
        OperateINI.WriteINI("File" & FileClassifier.FileCout, "FilePath", Label_FilePath.Text, Application.StartupPath & "\FileData.ini")  '将文件路径写入INI
        ' Cancel still records the file and advances the counter, just with an empty tag.
        OperateINI.WriteINI("File" & FileClassifier.FileCout, "Tag", "", Application.StartupPath & "\FileData.ini")  '将空标签写入INI
        OperateINI.WriteINI("File" & FileClassifier.FileCout, "Date", Date.Today, Application.StartupPath & "\FileData.ini")  '将日期写入INI

        FileClassifier.FileCout = FileClassifier.FileCout + 1

        OperateINI.WriteINI(" FileCout", "Number", FileClassifier.FileCout, Application.StartupPath & "\FileData.ini")  '将文件计数器写入INI
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
