' Stand-in for kernel32's GetPrivateProfileStringA and WritePrivateProfileStringA, which can't be
' had off Windows: a small INI reader and writer with the same behaviour for OperateINI's calls.
Imports System.Collections.Generic
Imports System.IO

Module Kernel32
    ' Copies the value (or lpDefault when the file, section or key is missing) into the buffer,
    ' at most nSize - 1 characters, ended by Chr(0); returns the number of characters copied.
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Value As String = lpDefault & ""
        If File.Exists(lpFileName) Then
            Dim Lines As New List(Of String)(File.ReadAllLines(lpFileName))
            Dim KeyLine As Integer = FindKey(Lines, lpApplicationName, lpKeyName, 0)
            If KeyLine >= 0 Then Value = Lines(KeyLine).Substring(Lines(KeyLine).IndexOf("=") + 1).Trim()
        End If
        If Value.Length > nSize - 1 Then Value = Value.Substring(0, nSize - 1)
        lpReturnedString = Value & Chr(0)
        Return Value.Length
    End Function

    ' Creates the file, the section or the key as needed, or replaces the value; nonzero on success.
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim Lines As New List(Of String)
            If File.Exists(lpFileName) Then Lines.AddRange(File.ReadAllLines(lpFileName))
            Dim SectionEnd As Integer = -1
            Dim KeyLine As Integer = FindKey(Lines, lpApplicationName, lpKeyName, SectionEnd)
            Dim Entry As String = lpKeyName.Trim() & "=" & lpString
            If KeyLine >= 0 Then
                Lines(KeyLine) = Entry
            ElseIf SectionEnd >= 0 Then
                Lines.Insert(SectionEnd, Entry)
            Else
                Lines.Add("[" & lpApplicationName.Trim() & "]")
                Lines.Add(Entry)
            End If
            File.WriteAllLines(lpFileName, Lines.ToArray())
            Return 1
        Catch ex As IOException
            Return 0
        End Try
    End Function

    ' Index of the key's line in the section, or -1; SectionEnd gets the index after the section's
    ' last entry (-1 when there is no such section). Names match regardless of case and of spaces.
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        Dim InSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To Lines.Count - 1
            Dim Line As String = Lines(i).Trim()
            If Line.StartsWith("[") AndAlso Line.EndsWith("]") Then
                InSection = SameName(Line.Substring(1, Line.Length - 2), Section)
                If InSection Then SectionEnd = i + 1
            ElseIf InSection AndAlso Line <> "" Then
                SectionEnd = i + 1
                If Line.Contains("=") AndAlso SameName(Line.Substring(0, Line.IndexOf("=")), Key) Then Return i
            End If
        Next
        Return -1
    End Function

    Private Function SameName(ByVal Name1 As String, ByVal Name2 As String) As Boolean
        Return String.Equals(Name1.Trim(), Name2.Trim(), StringComparison.OrdinalIgnoreCase)
    End Function
End Module
