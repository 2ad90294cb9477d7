'Posiciones de la tarjeta en milímetros: el recuadro desde la esquina de la hoja,
'el nombre y la congregación desde la esquina del recuadro.
Public Class cConfig
    Public RecuadroPosX, RecuadroPosY, RecuadroAncho, RecuadroAlto As Integer
    Public NombrePosX, NombrePosY, CongregacionPosX, CongregacionPosY As Single

    'Punto de la hoja donde se imprime el nombre
    Public ReadOnly Property Nombre As PointF
        Get
            Return New PointF(RecuadroPosX + NombrePosX, RecuadroPosY + NombrePosY)
        End Get
    End Property

    'Punto de la hoja donde se imprime la congregación
    Public ReadOnly Property Congregacion As PointF
        Get
            Return New PointF(RecuadroPosX + CongregacionPosX, RecuadroPosY + CongregacionPosY)
        End Get
    End Property
End Class
