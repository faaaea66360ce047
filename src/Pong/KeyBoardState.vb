' Reports whether one Windows key is down by reading the whole keyboard state from user32 on each
' call.
Imports System.Runtime.InteropServices

Namespace PONG
Public Class KeyBoardState
    <DllImport("user32", EntryPoint:="GetKeyboardState", ExactSpelling:=True,
    CharSet:=CharSet.Ansi, SetLastError:=True)>
    Shared Function GetKeyboardState(pbKeyState As Byte()) As Integer

    End Function
    Private KeyCode As Integer
    Sub New(keycode As Integer)
        Me.KeyCode = keycode
    End Sub
    Function KeyState() As Boolean
        Dim Key(256) As Byte
        GetKeyboardState(Key)
        ' A set high bit in the key's byte marks it as down.
        If Key(Me.KeyCode) And &H80 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
