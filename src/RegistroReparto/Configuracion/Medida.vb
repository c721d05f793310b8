' Holds one configurable measure record: identity, name and description, state flags, the user and
' timestamp of the change, a maximum value and a conversion flag, all through plain get/set
' properties. Equality and hashing rest on Renglon alone, so lists and hash-based collections
' treat two instances with the same Renglon as the same measure whatever their other values.
Namespace RegistroReparto.Configuracion
Public Class Medida
    ''' <summary>
    ''' Starts at -1 when the parameterless constructor is used, so every unsaved Medida shares -1
    ''' and such instances compare equal to one another; it is the only value Equals and GetHashCode
    ''' look at.
    ''' </summary>
    Private _renglon As Integer = -1
    Private _nombre As String = String.Empty
    Private _descripcion As String = String.Empty
    Private _activo As Boolean = True
    Private _eliminado As Boolean = False
    Private _usuario As String = String.Empty
    ''' <summary>
    ''' Neither constructor takes this value, so it stays 0 until ValorMaximo is set.
    ''' </summary>
    Private _valorMaximo As Decimal = 0D
    ''' <summary>
    ''' Captured when the instance is created, not when it is saved; both argument constructors
    ''' overwrite it with their fum argument.
    ''' </summary>
    Private _Fum As DateTime = DateTime.Now
    Private _incluirSiempre As Boolean = False
    Private _modificable As Boolean = True
    ''' <summary>
    ''' Declared without an initializer, so it begins False, and no constructor sets it; only the
    ''' PuedeConversion setter changes it.
    ''' </summary>
    Private _puedeConversion As Boolean

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets every field it receives, leaving ValorMaximo at 0 and PuedeConversion at False.
    ''' </summary>
    Public Sub New(ByVal renglon As Integer, ByVal nombre As String, ByVal descripcion As String,
                    ByVal activo As Boolean, ByVal eliminado As Boolean,
                    ByVal usuario As String, ByVal fum As DateTime,
                    ByVal incluirSiempre As Boolean, ByVal modificable As Boolean
                    )
        _renglon = renglon
        _nombre = nombre
        _descripcion = descripcion
        _activo = activo
        _eliminado = eliminado
        _usuario = usuario
        _Fum = fum
        _incluirSiempre = incluirSiempre
        _modificable = modificable
    End Sub
    ''' <summary>
    ''' Same as the constructor above without the modificable argument, so Modificable keeps its
    ''' field default of True.
    ''' </summary>
    Public Sub New(ByVal renglon As Integer, ByVal nombre As String, ByVal descripcion As String,
                         ByVal activo As Boolean, ByVal eliminado As Boolean, _
                         ByVal usuario As String, ByVal fum As DateTime, ByVal incluirSiempre As Boolean)
        _renglon = renglon
        _nombre = nombre
        _descripcion = descripcion
        _activo = activo
        _eliminado = eliminado
        _usuario = usuario
        _Fum = fum
        _incluirSiempre = incluirSiempre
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

    Public Property IncluirSiempre() As Boolean
        Get
            Return _incluirSiempre
        End Get
        Set(ByVal value As Boolean)
            _incluirSiempre = value
        End Set
    End Property

    Public Property Modificable() As Boolean
        Get
            Return _modificable
        End Get
        Set(ByVal value As Boolean)
            _modificable = value
        End Set
    End Property

    Public Property ValorMaximo() As Decimal
        Get
            Return _valorMaximo
        End Get
        Set(ByVal value As Decimal)
            _valorMaximo = value
        End Set
    End Property

    Public Property PuedeConversion() As Boolean
        Get
            Return _puedeConversion
        End Get
        Set(ByVal value As Boolean)
            _puedeConversion = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False for Nothing and throws if the argument is of another type. Any two measures with the same Renglon compare equal
    ''' whatever their other values.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' The early return is needed because CType passes Nothing through unchanged, and reading
        ' Renglon on it on the next line would raise NullReferenceException.
        If obj Is Nothing Then Return False
        Dim medida As Medida = CType(obj, Medida)
        Return medida.Renglon.Equals(_renglon)
    End Function

    ''' <summary>
    ''' Must stay in step with Equals: hashing the same Renglon gives equal measures equal hash
    ''' codes, and changing Renglon while the object sits in a Dictionary or HashSet keyed on it
    ''' makes it unfindable there.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return _renglon.GetHashCode()
    End Function
End Class
End Namespace
