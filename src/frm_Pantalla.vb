Public Class frm_Pantalla

    Public Sub Dibujar_Bordes()
        Using Grafico = Me.CreateGraphics
            Grafico.FillRectangle(Brushes.Gold, 0, 0, Me.Panel1.Width, 25)                                        ' X, y , Ancho, alto
            ' Starts at y 25, below the gold strip, filling the rest of the panel height.
            Grafico.FillRectangle(Brushes.Black, 0, 25, Me.Panel1.Width, Me.Panel1.Height - 25)
        End Using
    End Sub

    ' Dibuja a los Jugadores:   EN_Jug Jug1, EN_Jug Jug2
    Public Sub Dibujar_Jugadores(Jug1 As EN_Jug, Jug2 As EN_Jug)
        Using Grafico = Me.CreateGraphics
            Grafico.FillRectangle(Brushes.Gold, Jug1.gPosX, Jug1.gPosY, Jug1.gAncho, Jug1.gAlto)         ' X, y , Ancho, alto
            Grafico.FillRectangle(Brushes.Gold, Jug2.gPosX, Jug2.gPosY, Jug2.gAncho, Jug2.gAlto)         ' X, y , Ancho, alto
        End Using
    End Sub

    Public Sub Dibujar_Pelota(Pelot As EN_Pelota)
        ' Position is the centre: radius 5 at (100, 50) fills 10 by 10 from (95, 45).
        Using Grafico = Me.CreateGraphics
            Grafico.FillRectangle(Brushes.Gold, Pelot.gPosX - Pelot.gRadio, Pelot.gPosY - Pelot.gRadio, Pelot.gRadio * 2, Pelot.gRadio * 2)       ' X, y , Ancho, alto
        End Using
    End Sub

    Public Sub Comprobar_Impacto()

    End Sub
End Class
