''' <summary>
''' Holds a player rectangle's size, current and previous position and speed; the constructor sets
''' only size and current position, so gPosAntX, gPosAntY and gVelocidad start at zero.
''' </summary>
Public Class EN_Jug

    Public Property gAncho() As Integer
    Public Property gAlto() As Integer
    Public Property gPosX() As Integer
    Public Property gPosY() As Integer
    Public Property gPosAntX() As Integer
    Public Property gPosAntY() As Integer
    Public Property gVelocidad() As Integer

    Public Sub New(ancho As Integer, alto As Integer, posX As Integer, posY As Integer)
        gAncho = ancho
        gAlto = alto
        gPosX = posX
        gPosY = posY
    End Sub

End Class
