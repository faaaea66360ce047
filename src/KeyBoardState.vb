' Declares the Win32 GetKeyboardState import from user32, which fills a caller-supplied 256-byte
' array with one state byte per virtual key.
Imports System.Runtime.InteropServices

Public Class KeyBoardState

    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
    Public Shared Function GetKeyboardState(ByVal pbKeyState As Byte()) As Integer
    End Function

    Public Function KeyState() As Boolean

    End Function

End Class
