' Runs the game on two background threads started at load: one polls four keys every 50 ms to move
' the paddles, the other steps the ball every 25 ms and bounces it off the paddles and the top and
' bottom limits. Both hand their work to the form's thread through Invoke, so the controls and the
' shared speeds spx and spy are only touched there. Load picks a random horizontal direction.
Imports System.Threading

Namespace Pong
Partial Public Class Form1
    Sub KeyIS()
        ' The first key check waits 50 ms after the thread starts, the same pause as between later
        ' checks.
        Thread.Sleep(50)
        Dim Up As New KeyBoardState(Keys.Up)
        Dim Down As New KeyBoardState(Keys.Down)
        Dim W As New KeyBoardState(Keys.W)
        Dim S As New KeyBoardState(Keys.S)

        ' Paddles move 10 pixels per check and stay between a top of 12 and a bottom edge of 429.
        ' The checks repeat every 50 ms until the form closes, and move the paddles on the form's
        ' own thread.
        Do Until IsDisposed
            Invoke(New MethodInvoker(Sub()
                                         ' Up and Down drive PLAYER2, W and S drive PLAYER1; each
                                         ' limit is tested before the step, so a paddle at Top 15
                                         ' moves once more to 5 and then stops.
                                         If Up.KeyState() And PLAYER2.Top > 12 Then
                                             PLAYER2.Top -= 10
                                         End If
                                         If Down.KeyState() And PLAYER2.Top + PLAYER2.Height < 429 Then
                                             PLAYER2.Top += 10
                                         End If
                                         If W.KeyState() And PLAYER1.Top > 12 Then
                                             PLAYER1.Top -= 10
                                         End If
                                         If S.KeyState() And PLAYER1.Top + PLAYER1.Height < 429 Then
                                             PLAYER1.Top += 10
                                         End If
                                     End Sub))
            Thread.Sleep(50)
        Loop

    End Sub
    Sub MoveBall()
        ' Steps the ball by spx and spy pixels every 25 ms, on the form's own thread, until the
        ' form closes.
        Do Until IsDisposed
            Invoke(New MethodInvoker(Sub()
                                         BALL.Top += spy
                                         BALL.Left += spx

                                         ' A hit on the left paddle needs the ball's left edge
                                         ' past the paddle's left and at or before its right, with
                                         ' the ball's top and bottom overlapping the paddle's
                                         ' span.
                                         If BALL.Left < 280 Then
                                             If BALL.Top <= PLAYER1.Bottom Then
                                                 If BALL.left <= PLAYER1.Right Then
                                                     If BALL.Left > PLAYER1.Left Then
                                                         If BALL.Top + BALL.Height >= PLAYER1.Top Then
                                                             Debug.Print("COLISION on PLAYER 1")
                                                             spx = -spx
                                                             ' Pushing the ball 22 pixels clear keeps the same
                                                             ' paddle from matching again on the next step and
                                                             ' flipping spx back.
                                                             BALL.Left += 22
                                                         End If
                                                     End If

                                                 End If

                                             End If
                                         End If

                                         ' Mirrors the left test, using the ball's right edge
                                         ' against PLAYER2.
                                         If BALL.Left > 779 Then
                                             If BALL.Top <= PLAYER2.Bottom Then
                                                 If BALL.Right >= PLAYER2.Left Then
                                                     If BALL.Right < PLAYER2.Right Then
                                                         If BALL.Top + BALL.Height >= PLAYER2.Top Then
                                                             Debug.Print("COLISION on PLAYER 2")
                                                             spx = -spx
                                                             BALL.Left -= 22
                                                         End If
                                                     End If

                                                 End If

                                             End If
                                         End If

                                         ' With a speed of 1, the ball turns on the first step
                                         ' that reaches 433 or 8.
                                         If BALL.Top >= 433 Or BALL.Top <= 8 Then
                                             spy = -spy
                                         End If
                                     End Sub))

            Thread.Sleep(25)

        Loop


    End Sub
    Dim spy As Integer = 1
    Dim spx As Integer

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Background threads end with the process instead of keeping it alive once the form is
        ' closed.
        Dim BallThread As New Thread(AddressOf Me.MoveBall) With {.IsBackground = True}
        BallThread.Start()

        Dim KeyThread As New Thread(AddressOf Me.KeyIS) With {.IsBackground = True}
        KeyThread.Start()
        Randomize()
        ' Rnd is below 1, so this gives 1 or 2; for Rnd 0.7 it is Int(2.4) = 2, making spx -2 and
        ' starting the ball leftward.
        Dim ace As Integer = Int((2 - 1 + 1) * Rnd() + 1)
        If ace = 1 Then
            spx = 2

        Else
            spx = -2
        End If

    End Sub

End Class

End Namespace
