Namespace Pong
Public Class frmStage
    ''' <summary>
    ''' Pixels per paddle tick; at the 20 ms interval that is nominally 400 pixels per second.
    ''' </summary>
    Const speed As Integer = 8
    ''' <summary>
    ''' Ball step per tick in pixels; only the sign ever changes, so the magnitude stays 2.
    ''' </summary>
    Dim x As Integer = 2, y As Integer = 2
    ''' <summary>
    ''' Index 0 is the up key, 1 the down key; set on KeyDown and cleared on KeyUp so the paddle
    ''' timer keeps moving while a key is held.
    ''' </summary>
    Dim player1(1) As Boolean
    Dim player2(1) As Boolean

    Private Sub frmStage_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim key As Int16 = e.KeyCode
        'check which key was pressed
        If key = Keys.Space And tmrBallMove.Enabled = False Then 'spacebar to fire ball
            'set buttons
            tmrBallMove.Enabled = True
            lblPaused.Visible = False
            lblP1Keys.Visible = False
            lblP2Keys.Visible = False
            'determine which direction to throw the ball
            Dim throwBall As New Random
            ' Upper bound is exclusive, giving 1 to 4. Signs flip relative to the current
            ' direction; a horizontal flip (3, 4) colours the ball blue, otherwise orange.
            Dim randomNum As Integer = throwBall.Next(1, 5)
            If randomNum = 1 Then
                x = x
                y = y
                picBall.BackColor = Color.DarkOrange
            ElseIf randomNum = 2 Then
                x = x
                y = y * -1
                picBall.BackColor = Color.DarkOrange
            ElseIf randomNum = 3 Then
                x = x * -1
                y = y
                picBall.BackColor = Color.Blue
            Else
                x = x * -1
                y = y * -1
                picBall.BackColor = Color.Blue
            End If
        ElseIf key = Keys.A Then
            player1(0) = True
        ElseIf key = Keys.Z Then
            player1(1) = True
        ElseIf key = Keys.Up Then
            player2(0) = True
        ElseIf key = Keys.Down Then
            player2(1) = True
        ElseIf key = Keys.Escape And tmrBallMove.Enabled = False Then
            'escape to quit
            'determine which player has won based on score
            If Val(lblP1Score.Text) > Val(lblP2Score.Text) Then
                MsgBox("Player 1 Wins!")
            ElseIf Val(lblP2Score.Text) > Val(lblP1Score.Text) Then
                MsgBox("Player 2 Wins!")
            Else
                MsgBox("It's a tie...how boring.")
            End If
            Close()
        End If
    End Sub

    Public Function collisionWalls(ByVal item As PictureBox) As Boolean
        'check if ball has hit a wall, return true if it does
        If item.Top <= picTop.Bottom Then    'collision with top wall of field
            Return True
        ElseIf item.Bottom >= picBottom.Top Then 'collision with bottom wall of field
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A ball inside a paddle's column but outside its height falls through and returns the default
    ''' False.
    ''' </summary>
    Public Function collisionPaddle() As Boolean
        'check if ball has hit a paddle
        If picBall.Right >= picRightPaddle.Left Then
            If picBall.Top <= picRightPaddle.Bottom And picBall.Bottom >= picRightPaddle.Top Then
                'if ball is somewhere between the top and bottom of the picRightPaddle
                Return True
            ElseIf picBall.Bottom >= picRightPaddle.Top And picBall.Top <= picRightPaddle.Bottom Then
                'if ball is somewhere between the bottom and top of the picRightPaddle
                Return True
            End If
        ElseIf picBall.Left <= picLeftPaddle.Right Then
            If picBall.Top <= picLeftPaddle.Bottom And picBall.Bottom >= picLeftPaddle.Top Then
                'checks left paddle
                Return True
            ElseIf picBall.Bottom >= picLeftPaddle.Top And picBall.Top <= picLeftPaddle.Bottom Then
                Return True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Movement stops once collisionWalls reports contact, so this nudges the paddle one pixel back
    ''' inside, e.g. Top = 53 + 1 = 54, or 427 - 90 - 1 = 336 at the bottom; without it the paddle
    ''' would stay stuck at the wall.
    ''' </summary>
    Public Sub stuckPaddle(ByVal paddle As PictureBox)
        'check if paddle is hitting the edge of the rectangle
        If paddle.Top <= picTop.Bottom Then
            paddle.Top = picTop.Bottom + 1
        ElseIf paddle.Bottom >= picBottom.Top Then
            paddle.Top = picBottom.Top - paddle.Height - 1
        End If
    End Sub

    Public Function goal() As Boolean
        'check if a player scores
        If picBall.Left <= picLeftGoal.Left + picLeftGoal.Width Then 'if ball passes left goal line
            Return True
        ElseIf picBall.Left + picBall.Width >= picRightGoal.Left Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub tmrBallMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBallMove.Tick
        'tmr to move ball
        If collisionWalls(picBall) Then 'when the ball collides with the wall, it reverses direction, sets y to negative as to make sure the ball is not moving sideways
            y *= -1
        End If
        ' Checked before goal so a ball overlapping both a paddle face (149 / 740) and the goal
        ' strip (147 / 746) bounces instead of scoring. It turns only while heading into the
        ' paddle it touches, so a ball still inside it after turning moves on out.
        If collisionPaddle() And (x > 0) = (picBall.Right >= picRightPaddle.Left) Then
            x *= -1
            y = y
            'change ball color depending on player
            If picBall.BackColor = Color.Blue Then
                picBall.BackColor = Color.DarkOrange
            Else
                picBall.BackColor = Color.Blue
            End If
        ElseIf goal() Then
            tmrBallMove.Enabled = False
            lblPaused.Visible = True
            lblP1Keys.Visible = True
            lblP2Keys.Visible = True
            ' Same point as the designer start position, so each serve starts from the centre.
            picBall.Top = 207
            picBall.Left = 442
            ' Ball moving left (x < 0) means it crossed the left goal, so the point goes to player
            ' 2.
            If x < 0 Then
                ' With one numeric operand, + adds numerically, so "0" + 1 stores "1".
                lblP2Score.Text += 1
            Else
                lblP1Score.Text += 1
            End If
        End If
        picBall.Left += x
        picBall.Top += y
    End Sub

    Private Sub tmrPaddlesMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaddlesMove.Tick
        ' tmr moves paddles
        ' add player variables that accept a 'key event', true if key is pressed
        ' check the truth in the player variables, move paddle in the direction of the truth if it does not collide with the wall
        If player1(0) Then
            If Not collisionWalls(picLeftPaddle) Then
                picLeftPaddle.Top -= speed
            End If
        End If
        If player1(1) Then
            If Not collisionWalls(picLeftPaddle) Then
                picLeftPaddle.Top += speed
            End If
        End If
        If player2(0) Then
            If Not collisionWalls(picRightPaddle) Then
                picRightPaddle.Top -= speed
            End If
        End If
        If player2(1) Then
            If Not collisionWalls(picRightPaddle) Then
                picRightPaddle.Top += speed
            End If
        End If
        'check if paddle is hitting the edge of the rectangle
        stuckPaddle(picLeftPaddle)
        stuckPaddle(picRightPaddle)
    End Sub

    Private Sub frmStage_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'check if a key is released for the paddles
        Dim key As Int16 = e.KeyCode
        If key = Keys.A Then
            player1(0) = False
        ElseIf key = Keys.Z Then
            player1(1) = False
        ElseIf key = Keys.Up Then
            player2(0) = False
        ElseIf key = Keys.Down Then
            player2(1) = False
        End If
    End Sub

End Class
End Namespace
