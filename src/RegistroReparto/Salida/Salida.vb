Namespace RegistroReparto.Salida
    ''' <summary>A delivery trip (salida): header of regrep.Salidas.</summary>
    Public Class Salida
        ''' <summary>
        ''' Ids are kept as text. SalidaController converts IdSalida with CInt before every write,
        ''' so it must hold digits.
        ''' </summary>
        Public Property IdSalida As String = String.Empty
        Public Property Empresa As String = String.Empty
        Public Property Sucursal As String = String.Empty
        Public Property IdEmpleado As Integer
        Public Property IdVehiculo As Integer
        ''' <summary>
        ''' New trips default to today's dates and empty hours. SalidaCarga overwrites them, storing
        ''' DateTime.MinValue for a NULL date.
        ''' </summary>
        Public Property FechaSalida As Date = Date.Today
        Public Property FechaLlegada As Date = Date.Today
        Public Property HoraSalida As String = String.Empty
        Public Property HoraLlegada As String = String.Empty
        Public Property KmPrevio As Decimal
        Public Property KmFinal As Decimal
        Public Property Estatus As String = String.Empty
    End Class
End Namespace
