''' <summary>
''' Exposes the Windows ANSI INI-file read and write functions from kernel32, so other code can load
''' and save settings in profile files.
''' </summary>
Module Library

    ''' <summary>
    ''' lpReturnedString must be a preallocated buffer of nSize characters; the result is the number
    ''' of characters copied into it.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

End Module
