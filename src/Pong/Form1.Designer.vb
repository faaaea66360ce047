Namespace Pong
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents paddle As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ball As System.Windows.Forms.RadioButton
    Friend WithEvents leveltxt As System.Windows.Forms.Label
    Friend WithEvents shrink As System.Windows.Forms.CheckBox
    Friend WithEvents Exiter As System.Windows.Forms.Button
    Friend WithEvents Btime As System.Windows.Forms.Label
    Friend WithEvents PTime As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PLAYER1 As System.Windows.Forms.Button
    Friend WithEvents PLAYER2 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ball = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.paddle = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.leveltxt = New System.Windows.Forms.Label
        Me.shrink = New System.Windows.Forms.CheckBox
        Me.Exiter = New System.Windows.Forms.Button
        Me.Btime = New System.Windows.Forms.Label
        Me.PTime = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PLAYER1 = New System.Windows.Forms.Button
        Me.PLAYER2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ball
        '
        Me.ball.BackColor = System.Drawing.SystemColors.GrayText
        Me.ball.CausesValidation = False
        Me.ball.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ball.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ball.Location = New System.Drawing.Point(24, 104)
        Me.ball.Name = "ball"
        Me.ball.Size = New System.Drawing.Size(13, 13)
        Me.ball.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 32)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Start"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.GrayText
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(339, 211)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'paddle
        '
        Me.paddle.Location = New System.Drawing.Point(336, 90)
        Me.paddle.Name = "paddle"
        Me.paddle.Size = New System.Drawing.Size(8, 70)
        Me.paddle.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(368, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 56)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "^"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(368, 136)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 56)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "v"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'leveltxt
        '
        Me.leveltxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.leveltxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leveltxt.Location = New System.Drawing.Point(104, 240)
        Me.leveltxt.Name = "leveltxt"
        Me.leveltxt.Size = New System.Drawing.Size(72, 32)
        Me.leveltxt.TabIndex = 7
        Me.leveltxt.Text = "Level: 1"
        Me.leveltxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'shrink
        '
        Me.shrink.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shrink.Location = New System.Drawing.Point(192, 248)
        Me.shrink.Name = "shrink"
        Me.shrink.Size = New System.Drawing.Size(160, 24)
        Me.shrink.TabIndex = 8
        Me.shrink.Text = "Shrink Mode"
        '
        'Exiter
        '
        Me.Exiter.Location = New System.Drawing.Point(352, 242)
        Me.Exiter.Name = "Exiter"
        Me.Exiter.Size = New System.Drawing.Size(64, 32)
        Me.Exiter.TabIndex = 9
        Me.Exiter.Text = "Exit"
        '
        'Btime
        '
        Me.Btime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Btime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btime.Location = New System.Drawing.Point(184, 296)
        Me.Btime.Name = "Btime"
        Me.Btime.Size = New System.Drawing.Size(144, 32)
        Me.Btime.TabIndex = 10
        Me.Btime.Text = "Best Time: 0"
        '
        'PTime
        '
        Me.PTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PTime.Location = New System.Drawing.Point(8, 296)
        Me.PTime.Name = "PTime"
        Me.PTime.Size = New System.Drawing.Size(160, 32)
        Me.PTime.TabIndex = 11
        Me.PTime.Text = "Previous Time: 0"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(336, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 40)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Pong By Dana Whitfield"
        '
        'PLAYER1
        '
        Me.PLAYER1.Location = New System.Drawing.Point(16, 90)
        Me.PLAYER1.Name = "PLAYER1"
        Me.PLAYER1.Size = New System.Drawing.Size(8, 70)
        Me.PLAYER1.TabIndex = 13
        '
        'PLAYER2
        '
        Me.PLAYER2.Location = New System.Drawing.Point(790, 90)
        Me.PLAYER2.Name = "PLAYER2"
        Me.PLAYER2.Size = New System.Drawing.Size(8, 70)
        Me.PLAYER2.TabIndex = 14
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(434, 336)
        Me.Controls.Add(Me.PLAYER2)
        Me.Controls.Add(Me.PLAYER1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PTime)
        Me.Controls.Add(Me.Btime)
        Me.Controls.Add(Me.Exiter)
        Me.Controls.Add(Me.shrink)
        Me.Controls.Add(Me.leveltxt)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.paddle)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ball)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.Text = "Whitfield : Pong"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
