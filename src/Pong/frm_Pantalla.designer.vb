Namespace PONG
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pantalla
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pantalla))
        Me.btn_Salir = New System.Windows.Forms.Button()
        Me.TimerPartida = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Titulo4 = New System.Windows.Forms.Label()
        Me.lbl_Titulo3 = New System.Windows.Forms.Label()
        Me.lbl_Titulo2 = New System.Windows.Forms.Label()
        Me.lbl_Titulo = New System.Windows.Forms.Label()
        Me.lbl_Gol = New System.Windows.Forms.Label()
        Me.lbl_Resultado = New System.Windows.Forms.Label()
        Me.miTimerMirarTeclas = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Salir
        '
        Me.btn_Salir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Salir.BackgroundImage = CType(resources.GetObject("btn_Salir.BackgroundImage"), System.Drawing.Image)
        Me.btn_Salir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Salir.Location = New System.Drawing.Point(1220, 0)
        Me.btn_Salir.Name = "btn_Salir"
        Me.btn_Salir.Size = New System.Drawing.Size(22, 22)
        Me.btn_Salir.TabIndex = 0
        Me.btn_Salir.UseVisualStyleBackColor = True
        Me.btn_Salir.Visible = False
        '
        'TimerPartida
        '
        Me.TimerPartida.Interval = 1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lbl_Titulo4)
        Me.Panel1.Controls.Add(Me.lbl_Titulo3)
        Me.Panel1.Controls.Add(Me.lbl_Titulo2)
        Me.Panel1.Controls.Add(Me.lbl_Titulo)
        Me.Panel1.Location = New System.Drawing.Point(0, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1242, 386)
        Me.Panel1.TabIndex = 1
        '
        'lbl_Titulo4
        '
        Me.lbl_Titulo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Titulo4.AutoSize = True
        Me.lbl_Titulo4.Font = New System.Drawing.Font("Impact", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Titulo4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Titulo4.Location = New System.Drawing.Point(546, 344)
        Me.lbl_Titulo4.Name = "lbl_Titulo4"
        Me.lbl_Titulo4.Size = New System.Drawing.Size(273, 26)
        Me.lbl_Titulo4.TabIndex = 6
        Me.lbl_Titulo4.Text = "JUGADOR 2 ARRIBA 'O' - ABAJO 'L'"
        '
        'lbl_Titulo3
        '
        Me.lbl_Titulo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Titulo3.AutoSize = True
        Me.lbl_Titulo3.Font = New System.Drawing.Font("Impact", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Titulo3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Titulo3.Location = New System.Drawing.Point(546, 304)
        Me.lbl_Titulo3.Name = "lbl_Titulo3"
        Me.lbl_Titulo3.Size = New System.Drawing.Size(272, 26)
        Me.lbl_Titulo3.TabIndex = 5
        Me.lbl_Titulo3.Text = "JUGADOR 1 ARRIBA 'Q' - ABAJO 'A'"
        '
        'lbl_Titulo2
        '
        Me.lbl_Titulo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Titulo2.AutoSize = True
        Me.lbl_Titulo2.Font = New System.Drawing.Font("Impact", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Titulo2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Titulo2.Location = New System.Drawing.Point(531, 253)
        Me.lbl_Titulo2.Name = "lbl_Titulo2"
        Me.lbl_Titulo2.Size = New System.Drawing.Size(302, 26)
        Me.lbl_Titulo2.TabIndex = 4
        Me.lbl_Titulo2.Text = "PULSE UNA TECLA PARA EMPEZAR"
        '
        'lbl_Titulo
        '
        Me.lbl_Titulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Titulo.AutoSize = True
        Me.lbl_Titulo.Font = New System.Drawing.Font("Impact", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Titulo.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Titulo.Location = New System.Drawing.Point(553, 79)
        Me.lbl_Titulo.Name = "lbl_Titulo"
        Me.lbl_Titulo.Size = New System.Drawing.Size(259, 117)
        Me.lbl_Titulo.TabIndex = 3
        Me.lbl_Titulo.Text = "PONG"
        '
        'lbl_Gol
        '
        Me.lbl_Gol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Gol.AutoSize = True
        Me.lbl_Gol.Font = New System.Drawing.Font("Impact", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Gol.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Gol.Location = New System.Drawing.Point(580, 233)
        Me.lbl_Gol.Name = "lbl_Gol"
        Me.lbl_Gol.Size = New System.Drawing.Size(205, 45)
        Me.lbl_Gol.TabIndex = 7
        Me.lbl_Gol.Text = "GOOOOOL!!!!"
        Me.lbl_Gol.Visible = False
        '
        'lbl_Resultado
        '
        Me.lbl_Resultado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Resultado.AutoSize = True
        Me.lbl_Resultado.Font = New System.Drawing.Font("Impact", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_Resultado.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_Resultado.Location = New System.Drawing.Point(661, 5)
        Me.lbl_Resultado.Name = "lbl_Resultado"
        Me.lbl_Resultado.Size = New System.Drawing.Size(43, 26)
        Me.lbl_Resultado.TabIndex = 2
        Me.lbl_Resultado.Text = "0-0"
        '
        'frm_Pantalla
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1242, 450)
        Me.Controls.Add(Me.lbl_Gol)
        Me.Controls.Add(Me.lbl_Resultado)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Salir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pantalla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Salir As Button
    Friend WithEvents TimerPartida As Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_Resultado As Label
    Friend WithEvents lbl_Titulo2 As Label
    Friend WithEvents lbl_Titulo As Label
    Friend WithEvents lbl_Titulo4 As Label
    Friend WithEvents lbl_Titulo3 As Label
    Friend WithEvents lbl_Gol As Label
    Friend WithEvents miTimerMirarTeclas As Timer
End Class
End Namespace
