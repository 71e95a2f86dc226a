''' <summary>
''' Thin wrappers over the Win32 private-profile functions: GetINI reads a key into a 256-character
''' buffer, falling back to lpDefault, and cuts at the first null; WriteINI returns the API result
''' unchanged.
''' </summary>
Module OperateINI
    Public Function GetINI(ByVal Section As String, ByVal Key As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim Ret As String
        Ret = LSet(Ret, 256)
        GetPrivateProfileString(Section, Key, lpDefault, Ret, Len(Ret), FileName)
        GetINI = Left(Ret, InStr(Ret, Chr(0)) - 1)
    End Function
    Public Function WriteINI(ByVal Section As String, ByVal Key As String, ByVal Value As String, ByVal FileName As String) As Long
        WriteINI = WritePrivateProfileString(Section, Key, Value, FileName)
    End Function
End Module
