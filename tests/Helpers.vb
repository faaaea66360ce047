' What the tests share: pumping a form's messages on the test's thread, reading a form's private
' state, and real keys through xdotool (Xvfb has no window manager, so a window is focused by hand).
Module Helpers
    ''' <summary>The longest single pass of the message loop in the last Pump, such as a tick that sleeps.</summary>
    Public LongestStep As TimeSpan

    Function Pump(done As Func(Of Boolean), seconds As Double) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        LongestStep = TimeSpan.Zero
        While Not done() AndAlso Date.Now < limit
            Dim started = Date.Now
            Application.DoEvents()
            If Date.Now - started > LongestStep Then LongestStep = Date.Now - started
            Threading.Thread.Sleep(1)
        End While
        Return done()
    End Function

    Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Function Xdotool(arguments As String) As Integer
        Using run = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Return run.ExitCode
        End Using
    End Function

    Sub PressKey(form As Form, key As String)
        Xdotool("windowfocus --sync " & form.Handle.ToString())
        Xdotool("key " & key)
    End Sub
End Module
