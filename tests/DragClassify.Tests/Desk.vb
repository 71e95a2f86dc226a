Imports System.Reflection

<Assembly: CollectionBehavior(MaxParallelThreads:=1)>

' The program's data files and forms as the program joins them, and a hand for its dialogs.
Public MustInherit Class Desk
    Implements IDisposable

    Protected ReadOnly Root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DragClassify" & Guid.NewGuid().ToString("N"))).FullName

    Friend Shared ReadOnly Property Forms As Global.DragClassify.My.MyProject.MyForms
        Get
            Return Global.DragClassify.My.MyProject.Forms
        End Get
    End Property

    Protected Shared Function Data(ByVal Name As String) As String
        Return Application.StartupPath & "\" & Name
    End Function

    Protected Shared Function Ini(ByVal Name As String, ByVal Section As String, ByVal Key As String) As String
        Return OperateINI.GetINI(Section, Key, "?", Data(Name))
    End Function

    ' TypeSetting.ini with the rules given as "name,types,folder".
    Protected Shared Function Rules(ByVal ParamArray Given() As String) As String
        Dim Text As String = "[ClassCout]" & vbLf & "Number=" & Given.Length
        For i As Integer = 0 To Given.Length - 1
            Dim Part() As String = Given(i).Split(","c)
            Text &= vbLf & "[Class" & i & "]" & vbLf & "ClassName=" & Part(0) & vbLf & "FileType=" & Part(1) & vbLf & "FilePath=" & Part(2)
        Next
        Return Text
    End Function

    ' Setting.ini with TagAllTime, EyeCare and FaceCare.
    Protected Shared Function Settings(ByVal Tag As Integer, ByVal Eye As Integer, ByVal Face As Integer) As String
        Return "[DragClassify]" & vbLf & "TagAllTime=" & Tag & vbLf & "[Health]" & vbLf & "EyeCare=" & Eye & vbLf & "FaceCare=" & Face
    End Function

    ' Writes the data files, then loads MainForm as My.Forms makes it, as the program starts.
    Protected Shared Function Start(ByVal TypeSetting As String, Optional ByVal FileData As String = "[FileCout]" & vbLf & "Number=0", Optional ByVal Setting As String = Nothing) As MainForm
        File.WriteAllText(Data("TypeSetting.ini"), TypeSetting)
        File.WriteAllText(Data("FileData.ini"), FileData)
        File.WriteAllText(Data("Setting.ini"), If(Setting, Settings(0, 0, 0)))
        Return Restart()
    End Function

    ' Closes every window, then loads MainForm again over the data files as they stand.
    Protected Shared Function Restart() As MainForm
        CloseAll()
        Forms.MainForm.Show()
        Return Forms.MainForm
    End Function

    Private Shared Sub CloseAll()
        FileClassifier.ExitLock = False
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Close()
        Next
        FileClassifier.ExitLock = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        Directory.Delete(Root, True)
    End Sub

    ' A file of the test's own, in a folder of the test's own.
    Protected Function Touch(ByVal Name As String) As String
        Dim Made As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Root, "in")).FullName, Name)
        File.WriteAllText(Made, Name)
        Return Made
    End Function

    Protected Function Folder(ByVal Name As String) As String
        Return Directory.CreateDirectory(Path.Combine(Root, Name)).FullName
    End Function

    ' Drags the files over the drop window; gives the drag, with the effect that the window set.
    Protected Shared Function Enter(ByVal ParamArray Files() As String) As DragEventArgs
        Dim Drag As New DragEventArgs(New DataObject(DataFormats.FileDrop, Files), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(Forms.DragFile, "OnDragEnter", Drag)
        Return Drag
    End Function

    ' Drags the files onto the drop window and drops them there.
    Protected Shared Sub Drop(ByVal ParamArray Files() As String)
        Raise(Forms.DragFile, "OnDragDrop", Enter(Files))
    End Sub

    ' Runs Act and answers the innermost modal window it opens: a message with OK, another window
    ' with Answer, or else its OK button. Meanwhile runs while the first is open. Gives "title: text"
    ' of each message and the title of each other window, in order.
    Protected Shared Function Answers(ByVal Act As Action, Optional ByVal Meanwhile As Action = Nothing, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Hand As New Timer With {.Interval = 50}
        Dim Reply As Action(Of Form) = If(Answer, Sub(Box As Form) CType(Box.AcceptButton, Button).PerformClick())
        AddHandler Hand.Tick, Sub()
                                  If Meanwhile IsNot Nothing AndAlso Application.OpenForms.Cast(Of Form).Any(Function(Open) Open.Modal) Then
                                      Forms.DragFile.BeginInvoke(Meanwhile)
                                      Meanwhile = Nothing
                                  End If
                                  Dim Box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(Open) Open.Modal AndAlso Open.Visible)
                                  If Box Is Nothing Then Return
                                  Dim Text As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                  If Text Is Nothing Then
                                      Texts.Add(Box.Text)
                                      ' Answered after this tick, so a message that the answer opens is answered too.
                                      Box.BeginInvoke(Reply, Box)
                                  Else
                                      Texts.Add(Box.Text & ": " & CStr(Text.GetValue(Box)))
                                      Box.Close()
                                  End If
                              End Sub
        Hand.Start()
        Try
            Act()
        Finally
            Hand.Dispose()
        End Try
        Return Texts
    End Function

    ' Calls a control's protected or private event method, as the user's action raises it.
    Protected Shared Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {Args})
    End Sub
End Class
