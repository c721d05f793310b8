' Holds an urgent-delivery reason, an Id with its description plus the user, timestamp and active
' flag, through plain get/set properties; there is no equality override, so two instances compare
' by reference.
Namespace RegistroReparto.Configuracion
Public Class MotivoEntregaUrgente

    Private _id As Integer
    Private _descripcion As String
    Private _fum As DateTime
    Private _usuario As String
    Private _activo As Boolean

    ''' <summary>
    ''' Defaults describe a new, unsaved record: Id -1, empty strings, active, stamped with the
    ''' current time.
    ''' </summary>
    Public Sub New()
        _id = -1
        _descripcion = String.Empty
        _fum = DateTime.Now
        _usuario = String.Empty
        _activo = True
    End Sub
    ''' <summary>
    ''' Only Id and Descripcion are set here, so Fum stays DateTime.MinValue, Usuario stays Nothing
    ''' and Activo stays False, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal descripcion As String)
        _id = id
        _descripcion = descripcion
    End Sub
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property
    Public Property Descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal Value As String)
            _descripcion = Value
        End Set
    End Property
    Public Property Fum() As DateTime
        Get
            Return _fum
        End Get
        Set(ByVal Value As DateTime)
            _fum = Value
        End Set
    End Property
    Public Property Usuario() As String
        Get
            Return _usuario
        End Get
        Set(ByVal Value As String)
            _usuario = Value
        End Set
    End Property
    Public Property Activo() As Boolean
        Get
            Return _activo
        End Get
        Set(ByVal Value As Boolean)
            _activo = Value
        End Set
    End Property
End Class
End Namespace
