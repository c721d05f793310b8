Namespace RegistroReparto.Configuracion
    ''' <summary>A time window (HH:MM to HH:MM) in which a vehicle may deliver.</summary>
    Public Class VentanaTiempo
        Public Property HoraInicio As String
        Public Property HoraFin As String

        Public Sub New(ByVal horaInicio As String, ByVal horaFin As String)
            Me.HoraInicio = horaInicio
            Me.HoraFin = horaFin
        End Sub

        ''' <summary>Two windows are equal when both ends are, so List.Remove finds a copy.</summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim v = TryCast(obj, VentanaTiempo)
            Return v IsNot Nothing AndAlso v.HoraInicio = HoraInicio AndAlso v.HoraFin = HoraFin
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (HoraInicio & "-" & HoraFin).GetHashCode()
        End Function
    End Class

    ''' <summary>Delivery settings of an owned vehicle (ActFijos_Vehiculo): skills, measures, windows.</summary>
    Public Class VehiculoReparto
        Public Property IdVehiculo As Integer
        Public Property EsVehiculoReparto As Boolean
        ''' <summary>The branch the vehicle leaves from.</summary>
        Public Property IdDomicilio As String = String.Empty
        ''' <summary>Km per litre.</summary>
        Public Property Rendimiento As Decimal
        Public Property Skills As List(Of Skill) = New List(Of Skill)
        Public Property Medidas As List(Of Medida) = New List(Of Medida)
        Public Property Horarios As List(Of VentanaTiempo) = New List(Of VentanaTiempo)

        Public Function ObtenMedida(ByVal renglon As Integer) As Medida
            Return Medidas.FirstOrDefault(Function(m) m.Renglon = renglon)
        End Function

        Public Function ObtenSkill(ByVal renglon As Integer) As Skill
            Return Skills.FirstOrDefault(Function(k) k.Renglon = renglon)
        End Function

        ''' <summary>Adds the window unless the same one is already there.</summary>
        Public Sub AnadeHorario(ByVal ventana As VentanaTiempo)
            If Not Horarios.Contains(ventana) Then Horarios.Add(ventana)
        End Sub
    End Class
End Namespace
