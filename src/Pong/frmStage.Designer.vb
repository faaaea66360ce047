Namespace Pong
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStage))
        Me.picTop = New System.Windows.Forms.PictureBox()
        Me.picBottom = New System.Windows.Forms.PictureBox()
        Me.picBall = New System.Windows.Forms.PictureBox()
        Me.picLeftPaddle = New System.Windows.Forms.PictureBox()
        Me.picRightPaddle = New System.Windows.Forms.PictureBox()
        Me.lblPlayer1 = New System.Windows.Forms.Label()
        Me.lblPlayer2 = New System.Windows.Forms.Label()
        Me.lblP2Score = New System.Windows.Forms.Label()
        Me.tmrBallMove = New System.Windows.Forms.Timer(Me.components)
        Me.picLeftGoal = New System.Windows.Forms.PictureBox()
        Me.picRightGoal = New System.Windows.Forms.PictureBox()
        Me.lblPaused = New System.Windows.Forms.Label()
        Me.tmrPaddlesMove = New System.Windows.Forms.Timer(Me.components)
        Me.picField = New System.Windows.Forms.PictureBox()
        Me.lblP1Score = New System.Windows.Forms.Label()
        Me.lblP1Keys = New System.Windows.Forms.Label()
        Me.lblP2Keys = New System.Windows.Forms.Label()
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftPaddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRightPaddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftGoal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRightGoal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTop
        '
        Me.picTop.Location = New System.Drawing.Point(-1, 0)
        Me.picTop.Name = "picTop"
        Me.picTop.Size = New System.Drawing.Size(888, 53)
        Me.picTop.TabIndex = 0
        Me.picTop.TabStop = False
        Me.picTop.Visible = False
        '
        'picBottom
        '
        Me.picBottom.Location = New System.Drawing.Point(0, 427)
        Me.picBottom.Name = "picBottom"
        Me.picBottom.Size = New System.Drawing.Size(888, 35)
        Me.picBottom.TabIndex = 1
        Me.picBottom.TabStop = False
        Me.picBottom.Visible = False
        '
        'picBall
        '
        Me.picBall.BackColor = System.Drawing.SystemColors.ControlDark
        Me.picBall.InitialImage = Nothing
        Me.picBall.Location = New System.Drawing.Point(442, 207)
        Me.picBall.Name = "picBall"
        Me.picBall.Size = New System.Drawing.Size(36, 32)
        Me.picBall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBall.TabIndex = 2
        Me.picBall.TabStop = False
        '
        'picLeftPaddle
        '
        Me.picLeftPaddle.BackColor = System.Drawing.Color.DarkOrange
        Me.picLeftPaddle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLeftPaddle.Location = New System.Drawing.Point(119, 174)
        Me.picLeftPaddle.Name = "picLeftPaddle"
        Me.picLeftPaddle.Size = New System.Drawing.Size(30, 90)
        Me.picLeftPaddle.TabIndex = 3
        Me.picLeftPaddle.TabStop = False
        '
        'picRightPaddle
        '
        Me.picRightPaddle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.picRightPaddle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picRightPaddle.Location = New System.Drawing.Point(740, 184)
        Me.picRightPaddle.Name = "picRightPaddle"
        Me.picRightPaddle.Size = New System.Drawing.Size(30, 90)
        Me.picRightPaddle.TabIndex = 4
        Me.picRightPaddle.TabStop = False
        '
        'lblPlayer1
        '
        Me.lblPlayer1.AutoSize = True
        Me.lblPlayer1.BackColor = System.Drawing.Color.DarkOrange
        Me.lblPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer1.Font = New System.Drawing.Font("Gigi", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayer1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPlayer1.Location = New System.Drawing.Point(3, 3)
        Me.lblPlayer1.Name = "lblPlayer1"
        Me.lblPlayer1.Size = New System.Drawing.Size(83, 29)
        Me.lblPlayer1.TabIndex = 5
        Me.lblPlayer1.Text = "Player 1:"
        '
        'lblPlayer2
        '
        Me.lblPlayer2.AutoSize = True
        Me.lblPlayer2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer2.Font = New System.Drawing.Font("Gigi", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayer2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblPlayer2.Location = New System.Drawing.Point(793, 3)
        Me.lblPlayer2.Name = "lblPlayer2"
        Me.lblPlayer2.Size = New System.Drawing.Size(86, 29)
        Me.lblPlayer2.TabIndex = 6
        Me.lblPlayer2.Text = "Player 2:"
        '
        'lblP2Score
        '
        Me.lblP2Score.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblP2Score.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblP2Score.Font = New System.Drawing.Font("Poor Richard", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2Score.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblP2Score.Location = New System.Drawing.Point(794, 428)
        Me.lblP2Score.Name = "lblP2Score"
        Me.lblP2Score.Size = New System.Drawing.Size(86, 29)
        Me.lblP2Score.TabIndex = 8
        Me.lblP2Score.Text = "0"
        Me.lblP2Score.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrBallMove
        '
        Me.tmrBallMove.Interval = 1
        '
        'picLeftGoal
        '
        Me.picLeftGoal.Location = New System.Drawing.Point(108, 47)
        Me.picLeftGoal.Name = "picLeftGoal"
        Me.picLeftGoal.Size = New System.Drawing.Size(39, 380)
        Me.picLeftGoal.TabIndex = 9
        Me.picLeftGoal.TabStop = False
        Me.picLeftGoal.Visible = False
        '
        'picRightGoal
        '
        Me.picRightGoal.Location = New System.Drawing.Point(746, 47)
        Me.picRightGoal.Name = "picRightGoal"
        Me.picRightGoal.Size = New System.Drawing.Size(39, 380)
        Me.picRightGoal.TabIndex = 10
        Me.picRightGoal.TabStop = False
        Me.picRightGoal.Visible = False
        '
        'lblPaused
        '
        Me.lblPaused.AutoSize = True
        Me.lblPaused.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaused.Location = New System.Drawing.Point(290, 56)
        Me.lblPaused.Name = "lblPaused"
        Me.lblPaused.Size = New System.Drawing.Size(344, 21)
        Me.lblPaused.TabIndex = 11
        Me.lblPaused.Text = "Press 'Esc' to Quit or 'Spacebar' to Continue"
        '
        'tmrPaddlesMove
        '
        Me.tmrPaddlesMove.Enabled = True
        Me.tmrPaddlesMove.Interval = 20
        '
        'picField
        '
        Me.picField.Image = CType(resources.GetObject("picField.Image"), System.Drawing.Image)
        Me.picField.Location = New System.Drawing.Point(2, 0)
        Me.picField.Name = "picField"
        Me.picField.Size = New System.Drawing.Size(885, 461)
        Me.picField.TabIndex = 12
        Me.picField.TabStop = False
        '
        'lblP1Score
        '
        Me.lblP1Score.BackColor = System.Drawing.Color.DarkOrange
        Me.lblP1Score.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblP1Score.Font = New System.Drawing.Font("Poor Richard", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1Score.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblP1Score.Location = New System.Drawing.Point(3, 429)
        Me.lblP1Score.Name = "lblP1Score"
        Me.lblP1Score.Size = New System.Drawing.Size(86, 29)
        Me.lblP1Score.TabIndex = 13
        Me.lblP1Score.Text = "0"
        Me.lblP1Score.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblP1Keys
        '
        Me.lblP1Keys.AutoSize = True
        Me.lblP1Keys.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1Keys.Location = New System.Drawing.Point(303, 93)
        Me.lblP1Keys.Name = "lblP1Keys"
        Me.lblP1Keys.Size = New System.Drawing.Size(320, 21)
        Me.lblP1Keys.TabIndex = 14
        Me.lblP1Keys.Text = "Player 1: A to move up, Z to move down"
        '
        'lblP2Keys
        '
        Me.lblP2Keys.AutoSize = True
        Me.lblP2Keys.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2Keys.Location = New System.Drawing.Point(303, 114)
        Me.lblP2Keys.Name = "lblP2Keys"
        Me.lblP2Keys.Size = New System.Drawing.Size(323, 21)
        Me.lblP2Keys.TabIndex = 15
        Me.lblP2Keys.Text = "Player 2: K to move up, M to move down"
        '
        'frmStage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 458)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblP2Keys)
        Me.Controls.Add(Me.lblP1Keys)
        Me.Controls.Add(Me.lblP1Score)
        Me.Controls.Add(Me.lblPaused)
        Me.Controls.Add(Me.lblP2Score)
        Me.Controls.Add(Me.lblPlayer2)
        Me.Controls.Add(Me.lblPlayer1)
        Me.Controls.Add(Me.picRightPaddle)
        Me.Controls.Add(Me.picLeftPaddle)
        Me.Controls.Add(Me.picBall)
        Me.Controls.Add(Me.picBottom)
        Me.Controls.Add(Me.picTop)
        Me.Controls.Add(Me.picLeftGoal)
        Me.Controls.Add(Me.picRightGoal)
        Me.Controls.Add(Me.picField)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.Name = "frmStage"
        Me.Text = "Football Pong"
        CType(Me.picTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftPaddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRightPaddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftGoal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRightGoal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picTop As System.Windows.Forms.PictureBox
    Friend WithEvents picBottom As System.Windows.Forms.PictureBox
    Friend WithEvents picBall As System.Windows.Forms.PictureBox
    Friend WithEvents picLeftPaddle As System.Windows.Forms.PictureBox
    Friend WithEvents picRightPaddle As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlayer1 As System.Windows.Forms.Label
    Friend WithEvents lblPlayer2 As System.Windows.Forms.Label
    Friend WithEvents lblP2Score As System.Windows.Forms.Label
    Friend WithEvents tmrBallMove As System.Windows.Forms.Timer
    Friend WithEvents picLeftGoal As System.Windows.Forms.PictureBox
    Friend WithEvents picRightGoal As System.Windows.Forms.PictureBox
    Friend WithEvents lblPaused As System.Windows.Forms.Label
    Friend WithEvents tmrPaddlesMove As System.Windows.Forms.Timer
    Friend WithEvents picField As System.Windows.Forms.PictureBox
    Friend WithEvents lblP1Score As System.Windows.Forms.Label
    Friend WithEvents lblP1Keys As System.Windows.Forms.Label
    Friend WithEvents lblP2Keys As System.Windows.Forms.Label

End Class
End Namespace
