''' <summary>
''' Holds a ball's radius, centre position, previous position and speeds. The constructor copies the
''' one speed into both axis speeds, so they start equal, and leaves the previous position at zero.
''' </summary>
Public Class EN_Pelota

    Public Property gRadio() As Integer
    ''' <summary>
    ''' Position is the ball's centre; drawing offsets it by gRadio.
    ''' </summary>
    Public Property gPosX() As Integer
    Public Property gPosY() As Integer
    Public Property gPosAntX() As Integer
    Public Property gPosAntY() As Integer
    Public Property gVelocidad() As Integer
    Public Property gVelocidadX() As Integer
    Public Property gVelocidadY() As Integer

    Public Sub New(radio As Integer, posX As Integer, posY As Integer, velocidad As Integer)
        gRadio = radio
        gPosX = posX
        gPosY = posY
        gVelocidad = velocidad
        gVelocidadX = velocidad
        gVelocidadY = velocidad
    End Sub

End Class
