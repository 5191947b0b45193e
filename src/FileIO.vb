' Stand-in for the missing FileIO class: CreateFile (kernel32) that opens a USB HID device path. In the
' root namespace it shadows Microsoft.VisualBasic.FileIO for the callers in A_HID.2.vb. Windows only.
Imports Microsoft.Win32.SafeHandles

Public Class FileIO

    Public Enum EFileAccess
        GenericRead = &H80000000
        GenericWrite = &H40000000
    End Enum

    Public Enum EFileShare
        Read = 1
        Write = 2
    End Enum

    Public Enum ECreationDisposition
        OpenExisting = 3
    End Enum

    Public Declare Auto Function CreateFile Lib "kernel32.dll" (lpFileName As String, dwDesiredAccess As Integer, dwShareMode As Integer, lpSecurityAttributes As IntPtr, dwCreationDisposition As Integer, dwFlagsAndAttributes As Integer, hTemplateFile As IntPtr) As SafeFileHandle

End Class
