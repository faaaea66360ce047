<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program builds and starts; the other versions' screens in the build open and work.
Public Class ProgramTests
    <Fact>
    Sub ProgramShowsItsTitleAndKeepsRunning()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Using app = Process.Start(New ProcessStartInfo("mono", "App.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Try
                Assert.True(Pump(Function() Xdotool("search --name ""^PULSE UNA TECLA PARA EMPEZAR$""") = 0, 30))
                Assert.Equal(0, Xdotool("search --name ""^PONG$"""))
                ' The key timer polls GetKeyboardState every few milliseconds from the start.
                Threading.Thread.Sleep(3000)
                Assert.False(app.HasExited)
            Finally
                If Not app.HasExited Then app.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub StageOpensWithItsFieldAndSpaceServes()
        Using stage As New Pong.frmStage()
            stage.Show()
            Assert.NotNull(stage.picField.Image)
            Dim left = stage.picBall.Left
            PressKey(stage, "space")
            Assert.True(Pump(Function() stage.picBall.Left <> left, 10))
            stage.tmrBallMove.Enabled = False
        End Using
    End Sub

    <Fact>
    Sub Form1HasBothPaddlesAndStartMovesTheBall()
        Using screen As New Pong.Form1()
            Assert.True(screen.PLAYER1.Left < screen.PLAYER2.Left)
            GetType(Pong.Form1).GetMethod("Button1_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen, {Nothing, EventArgs.Empty})
            Assert.True(Pump(Function() screen.ball.Left <> 24, 10))
            screen.Timer1.Enabled = False
        End Using
    End Sub

    <Fact>
    Sub Form1PaddlesReturnTheBallAndMoveWithTheirKeysOnTheFormsThreadUntilClosed()
        Dim threads = Function() IO.Directory.GetDirectories("/proc/self/task").Length
        Dim before = threads()
        Dim screen As New Pong.Form1()
        screen.Show()
        Pump(Function() False, 0.2)
        ' WinForms' own check: a control changed from another thread than the form's throws. It is
        ' switched on after the load, since Mono marks the form's thread only once Load is done.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            ' Placed before the paddle it heads for, level with the paddle's middle: each paddle returns it.
            For hit = 1 To 2
                Dim spx As Integer = Field(screen, "spx")
                Dim paddle = If(spx > 0, screen.PLAYER2, screen.PLAYER1)
                screen.ball.Location = New Drawing.Point(If(spx > 0, paddle.Left - 20, paddle.Right + 10), paddle.Top + 30)
                Assert.True(Pump(Function() Field(screen, "spx") = -spx, 5))
            Next
            Xdotool("mousemove 0 0 keydown w")
            Assert.True(Pump(Function() screen.PLAYER1.Top < 80, 5))
            Xdotool("keyup w")
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
        screen.Close()
        Assert.True(Pump(Function() threads() <= before, 5))
    End Sub
End Class
