' A match plays in frm_Pantalla, the program's main form, opened as the program opens it.
Public Class MatchTests
    Implements IDisposable

    ReadOnly Pantalla As New PONG.frm_Pantalla()
    ReadOnly Pelota As EN_Pelota
    ReadOnly Jug1 As EN_Jug
    ReadOnly Jug2 As EN_Jug

    ''' <summary>
    ''' Running the message loop for half a second with a never-true predicate lets the shown form
    ''' handle its queued messages before its private fields are read.
    ''' </summary>
    Sub New()
        Pantalla.Show()
        Pump(Function() False, 0.5)
        Pelota = Field(Pantalla, "Pelota")
        Jug1 = Field(Pantalla, "Jug1")
        Jug2 = Field(Pantalla, "Jug2")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Every key the tests hold is released here, because a failed assertion inside HoldUntil
        ' skips its own keyup and would otherwise leave a key down for the next test.
        Xdotool("keyup q keyup a keyup Up keyup Down")
        Pantalla.Dispose()
    End Sub

    Private Function Score(name As String) As Integer
        Return Field(Pantalla, name)
    End Function

    ''' <summary>Holds the key with the pointer off the window, so no window takes it as a key press.</summary>
    Private Sub HoldUntil(keys As String, done As Func(Of Boolean))
        ' Each space becomes another keydown, so "q Up" presses both keys together, one per
        ' paddle.
        Xdotool("mousemove 0 0 keydown " & keys.Replace(" ", " keydown "))
        Assert.True(Pump(done, 15))
        ' The keys stay down a moment past the goal so the range checks prove the border stops the
        ' paddle, not just that it reached the line.
        Pump(Function() False, 0.3)
        Xdotool("keyup " & keys.Replace(" ", " keyup "))
    End Sub

    <Fact>
    Sub AnyKeyStartsTheMatch()
        ' Any change in the ball's x position from its starting value shows that the match has
        ' begun.
        Dim centre = Pelota.gPosX
        Assert.True(Pantalla.lbl_Titulo.Visible)
        Assert.False(Pantalla.lbl_Resultado.Visible)
        PressKey(Pantalla, "x")
        Assert.True(Pump(Function() Pelota.gPosX <> centre, 10))
        Assert.False(Pantalla.lbl_Titulo.Visible)
        Assert.False(Pantalla.lbl_Titulo2.Visible)
        Assert.True(Pantalla.lbl_Resultado.Visible)
        Assert.Equal("0-0", Pantalla.lbl_Resultado.Text)
    End Sub

    <Fact>
    Sub PaddlesMoveWithTheirKeysAndTheBordersStopThem()
        Dim alto As Integer = Field(Pantalla, "AltoPantalla")
        HoldUntil("q Up", Function() Jug1.gPosY <= 34 AndAlso Jug2.gPosY <= 34)
        Assert.InRange(Jug1.gPosY, 31, 34)
        Assert.InRange(Jug2.gPosY, 31, 34)
        ' The bottom limit mirrors the top one: with an AltoPantalla of 600, each paddle's lower
        ' edge must settle between 566 and 569.
        HoldUntil("a Down", Function() Jug1.gPosY + Jug1.gAlto >= alto - 34 AndAlso Jug2.gPosY + Jug2.gAlto >= alto - 34)
        Assert.InRange(Jug1.gPosY + Jug1.gAlto, alto - 34, alto - 31)
        Assert.InRange(Jug2.gPosY + Jug2.gAlto, alto - 34, alto - 31)
    End Sub

    <Fact>
    Sub BallBouncesOffTheBorderAndOffAPaddle()
        PressKey(Pantalla, "x")
        ' It leaves down and to the right: first the bottom border, then player 2's paddle turn it.
        Assert.True(Pump(Function() Pelota.gVelocidadY < 0, 10))
        Assert.True(Pump(Function() Pelota.gVelocidadX < 0, 10))
        ' Both bounces happen without a goal being scored.
        Assert.Equal(0, Score("Resultado1"))
    End Sub

    <Fact>
    Sub GoalScoresForTheOtherPlayerAndTheBallRestartsFromTheCentre()
        Dim centre = Pelota.gPosX
        Dim golShown = False
        ' A goal shows lbl_Gol only inside one long pass of the message loop, while this thread is
        ' blocked in DoEvents, so a second thread samples it.
        Dim watcher As New Threading.Thread(Sub()
                                                While Not golShown AndAlso Not Pantalla.IsDisposed
                                                    golShown = Pantalla.lbl_Gol.Visible
                                                    Threading.Thread.Sleep(20)
                                                End While
                                            End Sub) With {.IsBackground = True}
        ' Player 2's paddle is parked at the top, so the ball misses it and scores for player 1.
        HoldUntil("Up", Function() Jug2.gPosY <= 34)
        PressKey(Pantalla, "x")
        watcher.Start()
        Assert.True(Pump(Function() Score("Resultado1") = 1, 20))
        ' At least one DoEvents pass lasted nearly three seconds, which is the pause on the goal
        ' screen.
        Assert.True(LongestStep.TotalSeconds >= 2.9)
        Assert.True(golShown)
        Assert.False(Pantalla.lbl_Gol.Visible)
        Assert.Equal("1-0", Pantalla.lbl_Resultado.Text)
        Assert.Equal(0, Score("Resultado2"))
        ' The ball may already have moved a few pixels from the centre after the restart, hence
        ' the tolerance.
        Assert.InRange(Pelota.gPosX, centre - 8, centre + 8)
    End Sub

    <Fact>
    Sub FirstToFiveWinsAndTheTitleScreenReturns()
        Dim seen As New List(Of String)
        Dim watching = True
        ' The thread records each distinct score text in the order it first appears, so the list
        ' shows the whole course of the match.
        Dim watcher As New Threading.Thread(Sub()
                                                While watching
                                                    SyncLock seen
                                                        If Not seen.Contains(Pantalla.lbl_Resultado.Text) Then seen.Add(Pantalla.lbl_Resultado.Text)
                                                    End SyncLock
                                                    Threading.Thread.Sleep(20)
                                                End While
                                            End Sub)
        HoldUntil("Up", Function() Jug2.gPosY <= 34)
        PressKey(Pantalla, "x")
        watcher.Start()
        Assert.True(Pump(Function() Score("Resultado1") = 5, 90))
        Assert.True(Pump(Function() Pantalla.lbl_Titulo.Visible, 20))
        watching = False
        watcher.Join()
        ' The exact list requires every score from 0-0 to 5-0 and then the win message, with no
        ' goal for player 2.
        Assert.Equal({"0-0", "1-0", "2-0", "3-0", "4-0", "5-0", "HA GANADO EL JUGADOR 1"}, seen)
        Assert.Equal("0-0", Pantalla.lbl_Resultado.Text)
        Assert.False(Pantalla.lbl_Resultado.Visible)
        ' After the title screen returns, a key press starts a new match.
        PressKey(Pantalla, "x")
        Assert.True(Pump(Function() Not Pantalla.lbl_Titulo.Visible, 10))
    End Sub

    <Fact>
    Sub ExitButtonClosesTheForm()
        Pantalla.btn_Salir.PerformClick()
        ' PerformClick runs the handler synchronously, so the form is already disposed without
        ' pumping messages.
        Assert.True(Pantalla.IsDisposed)
    End Sub
End Class
