<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Issue: the program builds and starts; the other versions' screens in the build open and work.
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
End Class
