' Holds a count of hours for a company and branch identifier pair, together with the user and
' timestamp of the change, through plain get/set properties.
Namespace RegistroReparto.Configuracion
Public Class PeriodoEntrega
    Private _idEmpresa As String
    Private _idSucursal As String
    Private _cantidadHoras As Integer
    Private _usuario As String
    Private _fum As DateTime

    ''' <summary>
    ''' The only constructor, so every instance must be built with all five values; nothing here
    ''' checks them, so Nothing identifiers or a zero or negative hour count are stored exactly as
    ''' given.
    ''' </summary>
    Public Sub New(ByVal idEmpresa As String, ByVal idSucursal As String, ByVal cantidadHoras As Integer,
                   ByVal usuario As String, ByVal fum As DateTime)
        _idEmpresa = idEmpresa
        _idSucursal = idSucursal
        _cantidadHoras = cantidadHoras
        _usuario = usuario
        _fum = fum
    End Sub

    Public Property IdEmpresa() As String
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As String)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdSucursal() As String
        Get
            Return _idSucursal
        End Get
        Set(ByVal value As String)
            _idSucursal = value
        End Set
    End Property
    Public Property CantidadHoras() As Integer
        Get
            Return _cantidadHoras
        End Get
        Set(ByVal value As Integer)
            _cantidadHoras = value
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
            Return _fum
        End Get
        Set(ByVal value As DateTime)
            _fum = value
        End Set
    End Property


End Class
End Namespace
