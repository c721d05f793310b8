' Holds the vehicle and trailer data for one carta porte in memory. The caller fills it and then
' hands it to TransporteConexiones.GuardaDatosVehiculo, which turns each property into a procedure
' parameter. The constructor takes only the generated key and gives every other field a known
' start value, so the other string fields are never Nothing on a fresh object. Properties are
' plain get/set pairs with no checks, so any value, including Nothing, is stored as given. Each
' trailer's subtype, plate and ownership are read on save only when that trailer's flag is True.
Namespace CreacionCartaPorte
Public Class Transporte
    ''' <summary>
    ''' The generated carta porte key; the only field the constructor takes from its caller.
    ''' </summary>
    Private _llaveGeneradaCartaPorte As String
    Private _permSct As String
    Private _numPermisoSct As String
    Private _configVehicular As String
    Private _placa As String
    Private _anioModelo As String
    Private _aseguradora As String
    Private _poliza As String
    Private _aseguradoraMedAmbiente As String
    Private _polizaMedAmbiente As String
    Private _aseguradoraCarga As String
    Private _polizaCarga As String
    ''' <summary>
    ''' The insurance premium, held as a Decimal and starting at 0.
    ''' </summary>
    Private _primaSeguro As Decimal
    ''' <summary>
    ''' Flags for the first and second trailer. GuardaDatosVehiculo sends each trailer's subtype,
    ''' plate and ownership only when that trailer's flag is True.
    ''' </summary>
    Private _tieneRemolque1 As Boolean
    Private _tieneRemolque2 As Boolean
    ''' <summary>
    ''' Ownership code per trailer. Both start at the fixed code "-01", not at an empty string like
    ''' the other text fields.
    ''' </summary>
    Private _propiedadRemolque1 As String
    Private _propiedadRemolque2 As String
    Private _subTipoRem1 As String
    Private _placa1 As String
    Private _subTipoRem2 As String
    Private _placa2 As String
    Private _pesoVehicular As Decimal
    ''' <summary>
    ''' Not set in the constructor, so it keeps the Boolean default of False.
    ''' </summary>
    Private _logisticaInversa As Boolean


    ''' <summary>
    ''' Sets strings to String.Empty, decimals to 0, trailer flags to False and both ownership codes
    ''' to "-01". For example, New("K1") gives an object whose only non-empty text values are "K1"
    ''' and the two "-01" codes.
    ''' </summary>
    Public Sub New(ByVal llaveCartaPorte As String)
        _llaveGeneradaCartaPorte = llaveCartaPorte
        _permSct = String.Empty
        _numPermisoSct = String.Empty
        _configVehicular = String.Empty
        _placa = String.Empty
        _anioModelo = String.Empty
        _aseguradora = String.Empty
        _poliza = String.Empty
        _aseguradoraMedAmbiente = String.Empty
        _polizaMedAmbiente = String.Empty
        _aseguradoraCarga = String.Empty
        _polizaCarga = String.Empty
        _primaSeguro = 0
        _tieneRemolque1 = False
        _tieneRemolque2 = False
        _propiedadRemolque1 = "-01"
        _subTipoRem1 = String.Empty
        _placa1 = String.Empty
        _propiedadRemolque2 = "-01"
        _subTipoRem2 = String.Empty
        _placa2 = String.Empty
        _pesoVehicular = 0
    End Sub

    ''' <summary>
    ''' Can be reassigned after construction; the save reads this property, not the value passed to
    ''' New.
    ''' </summary>
    Public Property LlaveGeneradaCartaPorte() As String
        Get
            Return _llaveGeneradaCartaPorte
        End Get
        Set(ByVal value As String)
            _llaveGeneradaCartaPorte = value
        End Set
    End Property
    Public Property PermSct() As String
        Get
            Return _permSct
        End Get
        Set(ByVal value As String)
            _permSct = value
        End Set
    End Property
    Public Property NumPermisoSct() As String
        Get
            Return _numPermisoSct
        End Get
        Set(ByVal value As String)
            _numPermisoSct = value
        End Set
    End Property
    Public Property ConfigVehicular() As String
        Get
            Return _configVehicular
        End Get
        Set(ByVal value As String)
            _configVehicular = value
        End Set
    End Property
    Public Property Placa() As String
        Get
            Return _placa
        End Get
        Set(ByVal value As String)
            _placa = value
        End Set
    End Property
    Public Property AnioModelo() As String
        Get
            Return _anioModelo
        End Get
        Set(ByVal value As String)
            _anioModelo = value
        End Set
    End Property
    Public Property Aseguradora() As String
        Get
            Return _aseguradora
        End Get
        Set(ByVal value As String)
            _aseguradora = value
        End Set
    End Property
    Public Property Poliza() As String
        Get
            Return _poliza
        End Get
        Set(ByVal value As String)
            _poliza = value
        End Set
    End Property
    Public Property AseguradoraMedAmbiente() As String
        Get
            Return _aseguradoraMedAmbiente
        End Get
        Set(ByVal value As String)
            _aseguradoraMedAmbiente = value
        End Set
    End Property
    Public Property PolizaMedAmbiente() As String
        Get
            Return _polizaMedAmbiente
        End Get
        Set(ByVal value As String)
            _polizaMedAmbiente = value
        End Set
    End Property
    Public Property AseguradoraCarga() As String
        Get
            Return _aseguradoraCarga
        End Get
        Set(ByVal value As String)
            _aseguradoraCarga = value
        End Set
    End Property
    Public Property PolizaCarga() As String
        Get
            Return _polizaCarga
        End Get
        Set(ByVal value As String)
            _polizaCarga = value
        End Set
    End Property
    ''' <summary>
    ''' No range check is made; a zero or negative premium is passed on unchanged.
    ''' </summary>
    Public Property PrimaSeguro() As Decimal
        Get
            Return _primaSeguro
        End Get
        Set(ByVal value As Decimal)
            _primaSeguro = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to False does not clear SubTipoRem1, Placa1 or PropiedadRemolque1. Their values
    ''' stay in the object but are not sent on save.
    ''' </summary>
    Public Property TieneRemolque1() As Boolean
        Get
            Return _tieneRemolque1
        End Get
        Set(ByVal value As Boolean)
            _tieneRemolque1 = value
        End Set
    End Property
    Public Property TieneRemolque2() As Boolean
        Get
            Return _tieneRemolque2
        End Get
        Set(ByVal value As Boolean)
            _tieneRemolque2 = value
        End Set
    End Property
    Public Property SubTipoRem1() As String
        Get
            Return _subTipoRem1
        End Get
        Set(ByVal value As String)
            _subTipoRem1 = value
        End Set
    End Property
    Public Property Placa1() As String
        Get
            Return _placa1
        End Get
        Set(ByVal value As String)
            _placa1 = value
        End Set
    End Property
    Public Property SubTipoRem2() As String
        Get
            Return _subTipoRem2
        End Get
        Set(ByVal value As String)
            _subTipoRem2 = value
        End Set
    End Property
    Public Property Placa2() As String
        Get
            Return _placa2
        End Get
        Set(ByVal value As String)
            _placa2 = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps the constructor's "-01" unless a caller overwrites it, and is sent only while
    ''' TieneRemolque1 is True.
    ''' </summary>
    Public Property PropiedadRemolque1() As String
        Get
            Return _propiedadRemolque1
        End Get
        Set(ByVal value As String)
            _propiedadRemolque1 = value
        End Set
    End Property
    Public Property PropiedadRemolque2() As String
        Get
            Return _propiedadRemolque2
        End Get
        Set(ByVal value As String)
            _propiedadRemolque2 = value
        End Set
    End Property
    ''' <summary>
    ''' The vehicle weight, held as a Decimal and sent on every save whatever the trailer flags are.
    ''' </summary>
    Public Property PesoVehicular() As Decimal
        Get
            Return _pesoVehicular
        End Get
        Set(ByVal value As Decimal)
            _pesoVehicular = value
        End Set
    End Property
    ''' <summary>
    ''' Sent as a bit on every save; a new object holds False until it is set.
    ''' </summary>
    Public Property LogisticaInversa() As Boolean
        Get
            Return _logisticaInversa
        End Get
        Set(ByVal value As Boolean)
            _logisticaInversa = value
        End Set
    End Property

End Class
End Namespace
