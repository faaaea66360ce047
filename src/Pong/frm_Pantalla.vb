Namespace PONG
Public Class frm_Pantalla
    'Declaramos as herramientas de dibujo
    Dim oPenBordes As Pen 'bordes de pantalla
    Dim oPenLineaCentral As Pen 'herramientas para dibujar la linea divisoria de la pantalla
    Dim oPen1 As Pen 'herramienta para crear el lapiz para dibujar al jugador 1
    Dim oBorra1 As Pen 'herramienta para dibjuar el lapiz del borrador del jugador 1
    Dim oPen2 As Pen 'herramienta para crear el lapiz para dibujar al jugador 2
    Dim oBorra2 As Pen 'herramienta para dibjuar el lapiz del borrador del jugador 2
    Dim oPenPelota As SolidBrush 'herramienta para crear el lapiz de dibujado de la pelota
    Dim oBorraPelota As SolidBrush 'herramienta para crear el lapiz de borrado de la pelota

    'Declaramos las variables que contendrán las medidas de la pantalla
    Dim AnchoPantalla As Integer
    Dim AltoPantalla As Integer

    'Declaramos los objetos correspondientes a cada jugador
    Dim Jug1 As EN_Jug 'jugador 1
    Dim Jug2 As EN_Jug 'jugador 2

    'Variables para guardar el resultado
    Dim Resultado1 As Integer
    Dim Resultado2 As Integer

    'Objeto de la pelota
    Dim Pelota As EN_Pelota

    'Variable puente para controlar iniciar termniar la partida con una tecla
    Dim Fin_Partida As Boolean = True 'inicialmente es cierto porque no habremos empezado la partida

    'Necesitamos crear las variables para optimizar el dibujado durante el movimiento
    Dim buffer As BufferedGraphics
    Dim contexto As BufferedGraphicsContext

    'EVENTOS DEL FORMULARIO ##########################################################################################################################################

    Private Sub frm_Pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'AL CARGAR EL FORMULARIO DIBUJAREMOS TODO EL ELEMENTOS PERMANENTE EN PANTALLA. LA LINEA DIVISORIA Y LOS BORDES DEL FONDO

        'Vamos a configurar el timer que lee las teclas
        miTimerMirarTeclas.Interval = 2 'a la velocidad máxima que es 1 me va fatal en la vida real. Así que le he aumentado un poco el temporizador.
        ' Keys are polled on this separate timer throughout the program, including on the start
        ' screen, so paddle movement does not depend on the match timer.
        miTimerMirarTeclas.Enabled = True 'iniciamos que el timer esté en funcionamiento en todo momento

        'Primero vamos a iniciar las variables que servirán de referencia
        Dim AnchoJug = 10 'fijamos su ancho
        Dim AltoJug = 100 'fijamos su alto

        'debemos de fijar el area por donde nos moveremos. NO MODIFICAR EN EL DISEÑADOR. DESACTIVADADA LA PROPIEDAD DAUTOSCALE
        AnchoPantalla = Panel1.Width
        AltoPantalla = Panel1.Height

        'Declaramos los objetos correspondientes a cada jugador
        Jug1 = New EN_Jug(AnchoJug, AltoJug, 20, Convert.ToInt32(AltoPantalla / 2) - Convert.ToInt32(AltoJug / 2)) 'jugador 1. Situado en el centro por la izquierda
        ' With a 1242 px panel, player 2 sits at X 1222.
        Jug2 = New EN_Jug(AnchoJug, AltoJug, AnchoPantalla - 20, Convert.ToInt32(AltoPantalla / 2) - Convert.ToInt32(AltoJug / 2)) 'jugador 2, 20 pixeles antes de pasarse de la pantalla

        'establecemos la velocidad de los jugadores
        Jug1.gVelocidad = 4
        Jug2.gVelocidad = 4

        'También declaremos la pelota
        Pelota = New EN_Pelota(10, Convert.ToInt32(AnchoPantalla / 2), Convert.ToInt32(AltoPantalla / 2), 4)

        'Vamos a crear las herramientas de dibujo necesarias
        oPenBordes = New Pen(Color.White, 10) 'creamos el lapiz
        Dim PatronDiscontinuo() As Single = {20, 20}
        oPenLineaCentral = New Pen(Color.Gray, 5) 'creamos el lapiz de la linea central
        oPenLineaCentral.DashPattern = PatronDiscontinuo 'aplicamos el patron discontinuo

        oPen1 = New Pen(Color.White, Jug1.gAncho) 'creamos el lapiz del jugador 1
        oBorra1 = New Pen(Color.Black, Jug1.gAncho) 'creamos el lapiz del borrador para el jugador 1

        oPen2 = New Pen(Color.White, Jug2.gAncho) 'creamos el lapiz del jugador 2
        oBorra2 = New Pen(Color.Black, Jug2.gAncho) 'creamos el lapiz del borrador para el jugador 2

        oPenPelota = New SolidBrush(Color.White) 'creo el pincel para dibujar la pelota
        oBorraPelota = New SolidBrush(Color.Black) 'creo el pincel para borrar la pelota

        'OPTIMIZAR EL DIBUJADO DURANTE EL MOVIMIENTO
        contexto = BufferedGraphicsManager.Current
        ' The buffer is allocated once. Everything is drawn into it and only shows on screen when
        ' Render is called at the end of each tick.
        buffer = contexto.Allocate(Panel1.CreateGraphics, Panel1.DisplayRectangle)

        'Mostramos el boton salir
        btn_Salir.Visible = True

        'llamamos al procedimiento que me dibuja todos los bordes
        Dibujar_Bordes()

        'llamamos al procedimiento iniciar partida
        Menu_Inicio()
    End Sub

    'PREPARAR INICIO PARTIDA #########################################################################################################################################

    Private Sub Menu_Inicio()
        'ponemos los resultados a 0
        Resultado1 = 0
        Resultado2 = 0
        lbl_Resultado.Text = "0-0"

        'ocultamos el resultado y mostramos los mensajes
        lbl_Resultado.Visible = False
        lbl_Titulo.Visible = True
        lbl_Titulo2.Visible = True
        lbl_Titulo3.Visible = True
        lbl_Titulo4.Visible = True
    End Sub


    'DIBUJADOS INICIALES ##############################################################################################################################################

    'Los dibujaremos antes de empezar partida y nos servirán de referencia para no borrar nada en el buffer.

    Private Sub Dibujar_Linea_Divisoria()
        'dibujamos la linea divisorio
        'La dibujamos desde 30 pixeles bajo el borde superior hasta 30 pixeles antes del borde inferior
        buffer.Graphics.DrawLine(oPenLineaCentral, Convert.ToInt32(AnchoPantalla / 2), 30, Convert.ToInt32(AnchoPantalla / 2), AltoPantalla - 30)
    End Sub

    'dibuja las lineas que sirven de borde del terreno de juego
    Public Sub Dibujar_Bordes()
        'llamamos al Graphics de buffer
        'trazamos las lineas superior e inferior
        buffer.Graphics.DrawLine(oPenBordes, 10, 20, AnchoPantalla, 20)
        buffer.Graphics.DrawLine(oPenBordes, 10, AltoPantalla - 20, AnchoPantalla, AltoPantalla - 20)

        'trazamos la linea divisoría
        Dibujar_Linea_Divisoria()
    End Sub


    'DIBUJAR JUGADORES ################################################################################################################################################

    Public Sub Dibujar_Jugadores(Jug1 As EN_Jug, Jug2 As EN_Jug)
        'Dibujaremos los jugadores en función de la posicion actual y la de la última vez que se le pintó
        'Al pintarle, leeremos los datos almacenados de la última vez y borramos
        '--------------------------------------------------------------------------------------
        '----------------------------------JUGADOR 1-------------------------------------------
        buffer.Graphics.DrawLine(oBorra1, Jug1.gPosAntX, Jug1.gPosAntY, Jug1.gPosAntX, Jug1.gPosAntY + Jug1.gAlto) 'borramos
        buffer.Graphics.DrawLine(oPen1, Jug1.gPosX, Jug1.gPosY, Jug1.gPosX, Jug1.gPosY + Jug1.gAlto) 'dibujamos
        ' The previous position must be saved after drawing, or the next erase would hit the wrong
        ' spot and leave a trail.
        Jug1.gPosAntX = Jug1.gPosX 'almacenamos la posicion actual para cuando le borremos la próxima vez, saber exactamente donde.
        Jug1.gPosAntY = Jug1.gPosY 'almacenamos la posicion actual para cuando le borremos la próxima vez, saber exactamente donde.


        '--------------------------------------------------------------------------------------
        '----------------------------------JUGADOR 2-------------------------------------------
        buffer.Graphics.DrawLine(oBorra2, Jug2.gPosAntX, Jug2.gPosAntY, Jug2.gPosAntX, Jug2.gPosAntY + Jug2.gAlto) 'borramos
        buffer.Graphics.DrawLine(oPen2, Jug2.gPosX, Jug2.gPosY, Jug2.gPosX, Jug2.gPosY + Jug2.gAlto) 'dibujamos
        Jug2.gPosAntX = Jug2.gPosX 'almacenamos la posicion actual para cuando le borremos la próxima vez, saber exactamente donde.
        Jug2.gPosAntY = Jug2.gPosY 'almacenamos la posicion actual para cuando le borremos la próxima vez, saber exactamente donde.


    End Sub

    'DIBUJA ELIPSE PELOTA ##############################################################################################################################################
    Public Sub Dibujar_Pelota(Pelot As EN_Pelota)
        'Borraremos la pelota en su posicion anterior para ejercer su movimiento
        'Aplicaremos la siguente instrucción. Borrando pintado con el mismo color que el fondo y borde. Color negro
        buffer.Graphics.FillEllipse(oBorraPelota, Pelot.gPosAntX, Pelot.gPosAntY, Pelot.gRadio * 2, Pelot.gRadio * 2)

        'dibujamos con el color blanco la nueva posición de la pelota
        buffer.Graphics.FillEllipse(oPenPelota, Pelot.gPosX, Pelot.gPosY, Pelot.gRadio * 2, Pelot.gRadio * 2)
        Pelot.gPosAntX = Pelot.gPosX 'almacenamos la posicion actual para cuando la borremos la próxima vez, saber exactamente donde.
        Pelot.gPosAntY = Pelot.gPosY
    End Sub

    'COMPROBAR IMPACTOS ###############################################################################################################################################

    'creamos un procedimiento para controlar los impactos
    Public Sub Comprobar_Impacto()
        'evalua si la Y excede el limite del borde superior y compruebo si va hacia arriba con el VelocidadY negativa
        If (Pelota.gPosAntY + Pelota.gVelocidadY <= 30) And (Pelota.gVelocidadY < 0) Then
            Pelota.gVelocidadY *= -1 'le cambio el sentido
        End If

        'evalua si la Y del fondo de la pelota supera el LIMITE de abajo
        If ((Pelota.gPosAntY + Pelota.gVelocidadY + (Pelota.gRadio * 2)) >= (AltoPantalla - 30)) And (Pelota.gVelocidadY > 0) Then
            Pelota.gVelocidadY *= -1 'le cambio el sentido
        End If

        'evalua si a Pelota supera el limite superior derecho del jugador1
        If (Pelota.gVelocidadX < 0) Then
            'evalua si la X de la pelota supera la posicion de la X del jugador1 por la derecha
            If ((Pelota.gPosAntX + Pelota.gVelocidadX) <= (Jug1.gPosX + Jug1.gAncho)) And ((Pelota.gPosAntY + Pelota.gVelocidadY >= Jug1.gPosY) And (Pelota.gPosAntY + Pelota.gVelocidadY <= Jug1.gPosY + Jug1.gAlto)) Then
                Pelota.gVelocidadX *= -1 'le cambio el sentido
            End If

        End If

        If (Pelota.gVelocidadX > 0) Then


            'evalua si la X del fondo limite derecho de la pelota supera la posicion de la X del jugador2 por la izquierda
            If ((Pelota.gPosAntX + Pelota.gVelocidadX + (Pelota.gRadio * 2)) >= (Jug2.gPosX - 8)) And ((Pelota.gPosAntY + Pelota.gVelocidadY >= Jug2.gPosY) And (Pelota.gPosAntY + Pelota.gVelocidadY <= Jug2.gPosY + Jug2.gAlto)) Then
                Pelota.gVelocidadX *= -1 'le cambio el sentido
            End If

        End If
    End Sub

    '################################################# COMPROBAR GOL ###############################################################
    Private Sub Comprobar_Gol()
        Dim gol As Boolean = False 'creamos una booleana que nos indicará que ha habido un cambio

        ' A goal for player 1 is a ball whose X plus radius reaches the panel width. With width
        ' 1242 and radius 10 that is gPosX >= 1232, past player 2's paddle at X 1222.
        If ((Pelota.gPosX + Pelota.gRadio < AnchoPantalla)) = False Then
            'gol del jugador 1
            Resultado1 += 1
            gol = True
        ElseIf Pelota.gPosX <= 0 Then
            'gol del jugador 2
            Resultado2 += 1
            gol = True
        End If

        'si ha habido gol, se actualizan posiciones
        If gol Then
            'borramos la pelota
            buffer.Graphics.FillEllipse(oBorraPelota, Pelota.gPosX, Pelota.gPosY, Pelota.gRadio * 2, Pelota.gRadio * 2)

            'pintamos el resultado y paramos el timer
            lbl_Resultado.Text = Resultado1 & "-" & Resultado2
            ' The match timer stays off during the pause and only restarts after the ball is
            ' recentred, so the next tick starts from the middle. The velocity is kept, so the
            ' ball leaves in the direction it was travelling.
            TimerPartida.Enabled = False

            'Ocultamos pantalla y mostramos GOL
            Invoke(New MethodInvoker(Sub() Mostrar_Gol())) 'Mostramos mensaje de gol
            Threading.Thread.Sleep(3000) 'Esperamos 3 segundos
            Invoke(New MethodInvoker(Sub() Ocultar_Gol())) 'Volvemos a mostrar la pantalla

            'reiniciamos la posicion de la pelota
            Pelota.gPosX = Convert.ToInt32(AnchoPantalla / 2)
            Pelota.gPosY = Convert.ToInt32(AltoPantalla / 2)

            'activamos el timer
            TimerPartida.Enabled = True
        End If
    End Sub

    Private Sub Mostrar_Gol()
        'Ponemos MENSAJE DE GOOOOOL
        Panel1.Visible = False
        lbl_Gol.Visible = True
        Application.DoEvents()
    End Sub

    Private Sub Ocultar_Gol()
        Panel1.Visible = True
        lbl_Gol.Visible = False
    End Sub

    'MOVER JUGADORES #################################################################################################################################################

    'ahora declaramos los procedimientos que nos moverán arriba y abajo los jugadores
    Private Sub Mover_Arriba_Jug1()
        ' The top limit of 30 keeps the paddle below the top border, which is drawn at Y 20 with a
        ' 10 px pen (15 to 25).
        If Jug1.gPosY - Jug1.gVelocidad > (30) Then 'detecto si esta por debajo del top. Le pongo treinta porque en el borde le rebosa al nor debajo. Con 20 se va de pantalla.
            Jug1.gPosY -= Jug1.gVelocidad
        End If
    End Sub

    Private Sub Mover_Arriba_Jug2()
        If Jug2.gPosY - Jug2.gVelocidad > (30) Then 'detecto si esta por debajo del top. Le pongo treinta porque en el borde le rebosa al nor debajo. Con 20 se va de pantalla.
            Jug2.gPosY -= Jug2.gVelocidad
        End If
    End Sub

    Private Sub Mover_Abajo_Jug1()
        ' Keeps the paddle's bottom end, gPosY + gAlto, above AltoPantalla - 30. With a 386 px
        ' panel and 100 px paddle, gPosY stays below 256, so the bottom stays below 356.
        If (Jug1.gPosY + Jug1.gVelocidad) < (AltoPantalla - (30 + Jug1.gAlto)) Then 'detecto si esta por encima del bottom
            Jug1.gPosY += Jug1.gVelocidad
        End If
    End Sub

    Private Sub Mover_Abajo_Jug2()
        If (Jug2.gPosY + Jug2.gVelocidad) < (AltoPantalla - (30 + Jug1.gAlto)) Then 'detecto si esta por encima del bottom
            Jug2.gPosY += Jug2.gVelocidad
        End If
    End Sub

    ' EVENTOS DE CONTROLES ############################################################################################################################################

    'salir
    Private Sub btn_Salir_Click(sender As Object, e As EventArgs) Handles btn_Salir.Click
        Close()
    End Sub

    'DETENER O COMENZAR LA PARTIDA
    Private Sub TimerPartida_Tick(sender As Object, e As EventArgs) Handles TimerPartida.Tick
        ' The score is checked at the start of each tick, so the fifth goal still goes through
        ' Comprobar_Gol and its pause, and the winner message only appears on the following tick.
        If (Resultado1 < 5) And (Resultado2 < 5) Then
            'el juego debe continuar

            'evaluamos los impactos para comrpboar que la pelota no choca excediendose con elmento del escenario
            Comprobar_Impacto()

            'movamos la pelota
            Pelota.gPosX += Pelota.gVelocidadX
            Pelota.gPosY += Pelota.gVelocidadY


            'SI LAS POSICIONES HAN CAMBIADO...DIBUJAMOS AL JUGADOR
            If (Jug1.gPosX <> Jug1.gPosAntX) Or (Jug1.gPosY <> Jug1.gPosAntY) Or (Jug2.gPosX <> Jug2.gPosAntX) Or (Jug2.gPosY <> Jug2.gPosAntY) Then Dibujar_Jugadores(Jug1, Jug2) 'los dibujamos


            'SI LA PELOTA SE HA MOVIDO PINTAMOS
            If (Pelota.gPosX <> Pelota.gPosAntX) Or (Pelota.gPosY <> Pelota.gPosAntY) Then
                Dibujar_Pelota(Pelota)
                'pintamos la linea divisoria porque al tocarla se ha borrado
                Dibujar_Linea_Divisoria()

                'comprobamos si ha habido gol
                Comprobar_Gol()
            End If

            'dibujamos el buffer
            buffer.Render()
            Using GraficoPanel = Panel1.CreateGraphics
                buffer.Render(GraficoPanel)
            End Using


        Else
            ' The timer is stopped first so no further tick runs the game-over branch again.
            TimerPartida.Enabled = False

            'si no se cumple la condicion
            If (Resultado1 >= 5) Then
                lbl_Resultado.Text = "HA GANADO EL JUGADOR 1"
            ElseIf (Resultado2 >= 5) Then
                lbl_Resultado.Text = "HA GANADO EL JUGADOR 2"
            End If
            ' The Sleep below blocks the message loop, so the pending messages run once first
            ' to paint the label; Refresh alone does not paint it under Mono.
            lbl_Resultado.Refresh()
            Application.DoEvents()

            'esperamos 3 segundos
            System.Threading.Thread.Sleep(3000)

            Fin_Partida = True
            'ponemos los elementos de menu de nuevo
            Menu_Inicio()
        End If
    End Sub

    'Evento que mira si se esta pulsando alguna de las teclas de movimiento de los jugadores

    Private Sub miTimerMirarTeclas_Tick(sender As Object, e As EventArgs) Handles miTimerMirarTeclas.Tick
        'Veremos si se ha pulsado alguna de las teclas relacionadas con los jugadores
        Dim MirarQ As New KeyBoardState(Keys.Q) 'codigo de la Q
        Dim MirarA As New KeyBoardState(Keys.A)
        Dim MirarArriba As New KeyBoardState(Keys.Up)
        Dim MirarAbajo As New KeyBoardState(Keys.Down)

        'según lo que haya ocurrido, evaluaremos una u otra
        If MirarQ.KeyState = True Then
            Mover_Arriba_Jug1()
        End If

        If MirarA.KeyState = True Then
            Mover_Abajo_Jug1()
        End If

        If MirarArriba.KeyState = True Then
            Mover_Arriba_Jug2()
        End If

        If MirarAbajo.KeyState = True Then
            Mover_Abajo_Jug2()
        End If

    End Sub

    'PREPARAMOS LA PANTALLA PARA INICIAR PARTIDA
    Private Sub frm_Pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'si no ha comenzado la partida...y se pulsa cualquier tecla
        'empezamos la partida

        If Fin_Partida = True Then
            'mostramos el resultado y ocultamos los mensajes
            lbl_Resultado.Visible = True
            lbl_Titulo.Visible = False
            lbl_Titulo2.Visible = False
            lbl_Titulo3.Visible = False
            lbl_Titulo4.Visible = False
            ' Once set to False, further key presses are ignored until a finished match sets it
            ' back to True. KeyPreview on the form lets this handler see keys even when the button
            ' has focus.
            Fin_Partida = False
            'ahora hacemos que comience la partida
            TimerPartida.Enabled = True
        End If

    End Sub
End Class
End Namespace
