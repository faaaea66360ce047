' Runs a single-paddle Pong game driven by Timer1, which moves the ball by x1 and y1 scaled by the
' level on each tick and bounces it off the walls. Hovering over Button2 or Button3 sets dir, and
' each tick then moves the paddle 4 pixels up or down. Button1 starts a round and arms the game,
' and a paddle miss calls die, which ends the round, records the times and restores the paddle
' from the shrink checkbox.
Namespace Pong
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    Dim x As Integer
    ''' <summary>
    ''' -1, 0 or 1, set by hovering over Button2 or Button3 and cleared when the mouse leaves.
    ''' </summary>
    Dim dir As Integer = 0
    ''' <summary>
    ''' Per-tick ball direction on each axis, multiplied by level, so at level 3 the ball moves 3
    ''' pixels per axis on each tick.
    ''' </summary>
    Dim x1 As Integer = 0
    Dim y1 As Integer = 0
    Dim bestscore As Integer = 0
    Dim level As Integer = 1
    ''' <summary>
    ''' Counts timer ticks during a round and is reported as the player's time.
    ''' </summary>
    Dim score As Integer = 0
    Dim shrinkmode As Boolean = False
    Private gameon As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        gameon = True
        shrink.Enabled = False
        ball.Left = 24
        ball.Top = 104
        score = 0
        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = True
        level = 1
        leveltxt.Text = "Level: " & level
        x1 = 1
        y1 = -1
    End Sub
    Private Sub Button2enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.MouseEnter
        dir = -1
    End Sub
    Private Sub Button3enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.MouseEnter
        dir = 1
    End Sub
    Private Sub Button2exit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        dir = 0
    End Sub
    Private Sub Button3exit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.MouseLeave
        dir = 0
    End Sub

    ''' <summary>
    ''' Nothing here runs unless gameon is set, which Button1 does and die clears.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If gameon = True Then
            Dim mov As Integer = 4 * dir

            score += 1
            ball.Left += x1 * level
            ball.Top += y1 * level
            If ball.Left < 15 Then
                level += 1
                leveltxt.Text = "Level: " & level

                ' With shrink mode on, a 160-pixel paddle drops by 20 at each left-wall bounce
                ' down to 20 pixels, then stops changing.
                If paddle.Height > 30 And shrinkmode = True Then
                    paddle.Height -= 20
                End If

                x1 = 1
            End If
            If ball.Top > 209 Then
                y1 = -1
            End If
            If ball.Top < 14 Then
                y1 = 1
            End If
            ' The Button1 check limits paddle hits and misses to a running round.
            If ball.Left > 322 And Button1.Enabled = False Then
                ' Hits when the ball's Top + 6 falls within 4 pixels of the paddle; for Top 37 and
                ' Height 160 that means Top + 6 is between 33 and 201.
                If ball.Top + 6 > paddle.Top - 4 And ball.Top + 6 < paddle.Top + paddle.Height + 4 Then
                    x1 = -1
                Else
                    die()
                End If

            End If
            ' A move is applied only if the whole paddle stays between 15 and 223.
            If paddle.Top + mov > 15 And paddle.Top + paddle.Height + mov < 223 Then
                paddle.Top += mov
            End If
        End If
    End Sub

    Public Sub die()
        gameon = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button1.Enabled = True
        If score > bestscore Then
            bestscore = score
        End If
        x1 = 0
        y1 = 0
        ' MsgBox waits for the player, and ticks do nothing meanwhile because gameon is already
        ' False.
        MsgBox("Game Over. Your Time: " & score)
        Btime.Text = "Best Time: " & bestscore
        PTime.Text = "Previous Time: " & score
        ball.Left = 24
        ball.Top = 104
        shrink.Enabled = True
        paddle.Top = 37
        paddle.Height = 160
        ' Sets the paddle of the mode the box is in, normal or shrink.
        shrink_CheckedChanged(shrink, EventArgs.Empty)
        level = 1
        leveltxt.Text = "Level: " & level
    End Sub

    Private Sub shrink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shrink.CheckedChanged
        If shrink.Checked = False Then
            paddle.Top = 90
            paddle.Height = 70
            shrinkmode = False
        Else
            shrinkmode = True
            paddle.Top = 37
            paddle.Height = 160
        End If
    End Sub

    Private Sub Exiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exiter.Click
        Dim answer = MsgBox("Are you sure you wish to exit?", MsgBoxStyle.YesNo, "Exit?")
        Select Case answer
            ' End terminates the application at once.
            Case MsgBoxResult.Yes
                End
            Case MsgBoxResult.No
        End Select

    End Sub
End Class
End Namespace
