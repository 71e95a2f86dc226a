Module OperateINI
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Function GetINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim Ret As String
        ' The buffer is 256 characters, so values longer than 255 come back truncated.
        Ret = LSet(Ret, 256)
        GetPrivateProfileString(Section, AppName, lpDefault, Ret, Len(Ret), FileName)
        ' The API ends the value with a NUL; everything from it on is buffer padding.
        GetINI = Left(Ret, InStr(Ret, Chr(0)) - 1)
    End Function
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As Long
        ' Nonzero on success, zero on failure.
        WriteINI = WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function
End Module
