' Holds a skill catalogue entry with name, description, the user and timestamp of the change, and
' active and deleted flags. Equality and hashing depend only on Renglon, which lets List(Of Skill)
' lookups and hash-based sets match different instances that share a Renglon.
Namespace RegistroReparto.Configuracion
Public Class Skill
    ''' <summary>
    ''' -1 until assigned; every new unsaved Skill carries the same -1, so such instances compare
    ''' equal to one another.
    ''' </summary>
    Private _renglon As Integer = -1
    Private _nombre As String = String.Empty
    Private _descripcion As String = String.Empty
    Private _usuario As String = String.Empty
    ''' <summary>
    ''' Set when the object is created; the argument constructor replaces it with the supplied fum.
    ''' </summary>
    Private _Fum As DateTime = DateTime.Now
    Private _activo As Boolean = True
    Private _eliminado As Boolean = False


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Argument order differs from the Medida constructors: usuario and fum come before activo and
    ''' eliminado, so positional calls must follow this order.
    ''' </summary>
    Public Sub New(ByVal renglon As Integer, ByVal nombre As String, ByVal descripcion As String,
                   ByVal usuario As String, ByVal fum As DateTime, ByVal activo As Boolean, _
                   ByVal eliminado As Boolean)
        _renglon = renglon
        _nombre = nombre
        _descripcion = descripcion
        _usuario = usuario
        _Fum = fum
        _activo = activo
        _eliminado = eliminado
    End Sub

    Public Property Renglon() As Integer
        Get
            Return _renglon
        End Get
        Set(ByVal value As Integer)
            _renglon = value
        End Set
    End Property
    Public Property Nombre() As String
        Get
            Return _nombre
        End Get
        Set(ByVal value As String)
            _nombre = value
        End Set
    End Property
    Public Property Descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal value As String)
            _descripcion = value
        End Set
    End Property
    Public Property Usuario() As String
        Get
            Return _usuario
        End Get
        Set(ByVal value As String)
            _usuario = value
        End Set
    End Property
    Public Property Fum() As DateTime
        Get
            Return _Fum
        End Get
        Set(ByVal value As DateTime)
            _Fum = value
        End Set
    End Property
    Public Property Activo() As Boolean
        Get
            Return _activo
        End Get
        Set(ByVal value As Boolean)
            _activo = value
        End Set
    End Property

    Public Property Eliminado() As Boolean
        Get
            Return _eliminado
        End Get
        Set(ByVal value As Boolean)
            _eliminado = value
        End Set
    End Property

    ''' <summary>
    ''' Comparing against Nothing or any other type returns False. List(Of
    ''' Skill).Contains and Remove match on this Renglon comparison.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' TryCast rather than CType is what keeps the other-type case quiet; a CType cast here
        ' would raise InvalidCastException instead of returning False.
        Dim skill As Skill = TryCast(obj, Skill)
        If skill Is Nothing Then
            Return False
        End If
        Return skill.Renglon.Equals(_renglon)
    End Function

    ''' <summary>
    ''' Hashes the same Renglon that Equals compares, so equal skills hash alike; changing Renglon
    ''' while the object is in a hash-based collection hides it from lookups.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return _renglon.GetHashCode()
    End Function

End Class
End Namespace
