Public Class DragFile
    Private Sub DragFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ' Mono hands the window a drop, even of a new drag, while a message of the running sort is open.
    Private Sorting As Boolean

    Private Sub DragFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Files are sorted once a drag carrying them is dropped on the window.
        If e.Data.GetDataPresent(DataFormats.FileDrop) And Not Sorting Then
            Sorting = True
            Dim files() As String '拖动到窗口的文件
            Dim ii As Integer
            files = e.Data.GetData(DataFormats.FileDrop)
            ' Gives files.Length + 1 slots, e.g. 3 files fill indices 0 to 2 and leave 3 empty.
            ReDim FileToMove(files.Length) '预留一个位置,用于存放新文件所放目录
            For ii = 0 To files.Length - 1
                FileToMove(ii) = files(ii)
                Call ClassFile(FileToMove(ii))
            Next
            Sorting = False
        End If
    End Sub

    Private Sub DragFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        ' Puts the window against the right edge of the primary screen.
        Left = ScreenWidth - Width
    End Sub

    Private Sub DragFile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If ExitLock = True Then
            MsgBox("请从主界面退出", vbOKOnly, "提示")
            e.Cancel = True
        End If
    End Sub
End Class
