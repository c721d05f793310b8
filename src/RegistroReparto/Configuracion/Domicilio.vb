Namespace RegistroReparto.Configuracion
''' <summary>
''' An address record. Apart from IdDomicilio, nothing starts with a value, so string properties
''' stay Nothing, not empty, until assigned, and Fum stays DateTime.MinValue. None of the setters
''' validate or reconcile values. Numero and SinNumero, and NumeroInterior and SinNumeroInterior,
''' are set independently, so a number and the "without number" flag can both be present. Likewise
''' EsCliente, IdCliente and Externo are not cross-checked.
''' </summary>
Public Class Domicilio
    ''' <summary>
    ''' Starts at -1, unlike the other numeric fields, which start at 0.
    ''' </summary>
    Private _idDomicilio As Int64 = -1
    ''' <summary>
    ''' Every field is read and written only through the matching property below, with no conversion
    ''' in between. Since Domicilio is a class, copying a variable shares one instance, so a setter
    ''' call through any reference changes what every holder sees.
    ''' </summary>
    Private _versionSat As String
    Private _pais As String
    Private _estado As String
    Private _municipio As String
    Private _codigoPostal As String
    ''' <summary>
    ''' Boolean fields start False, so a new Domicilio reads as not known, with number, not a
    ''' client, not customised and not external until each flag is set.
    ''' </summary>
    Private _esDomicilioConocido As Boolean
    Private _idColonia As String
    Private _calle As String
    ''' <summary>
    ''' Numero and NumeroInterior are strings rather than numbers, so values such as "12-B" or
    ''' leading zeros are kept exactly as given.
    ''' </summary>
    Private _numero As String
    Private _sinNumero As Boolean
    Private _numeroInterior As String
    Private _sinNumeroInterior As Boolean
    Private _esCliente As Boolean
    Private _esPersonalizado As Boolean
    ''' <summary>
    ''' Rfc is stored verbatim; no trimming, case change or format check happens here.
    ''' </summary>
    Private _rfc As String
    Private _nombre As String
    Private _descripcion As String
    Private _entreCalle As String
    Private _entreCalleY As String
    ''' <summary>
    ''' IdEmpresa is a string while IdCliente and ClavePk are Integer, so company and client
    ''' identifiers are held in different types.
    ''' </summary>
    Private _idEmpresa As String
    Private _sucursal As String
    Private _usuario As String
    ''' <summary>
    ''' ClavePk and IdCliente are 32-bit Integer, unlike the Int64 IdDomicilio. Assigning a Long
    ''' above Integer.MaxValue (2147483647) to them needs a narrowing conversion, which throws
    ''' OverflowException under the default checked conversion.
    ''' </summary>
    Private _clavePk As Integer
    ''' <summary>
    ''' The capitalised name differs from the other fields only in style; Visual Basic names are
    ''' case-insensitive, so _externo would refer to this same field.
    ''' </summary>
    Private _Externo As Boolean
    Private _idCliente As Integer

    ''' <summary>
    ''' Coordinates are kept as text and never parsed or range-checked here. Any format conversion
    ''' is up to the caller.
    ''' </summary>
    Private _latitud As String
    Private _longitud As String
    Private _fum As DateTime


    ''' <summary>
    ''' Reads -1 until assigned; the setter accepts any Int64, including -1 or other negatives, so
    ''' reading -1 does not prove the value was never set.
    ''' </summary>
    Public Property IdDomicilio() As Int64
        Get
            Return _idDomicilio
        End Get
        Set(ByVal value As Int64)
            _idDomicilio = value
        End Set
    End Property
    Public Property VersionSat() As String
        Get
            Return _versionSat
        End Get
        Set(ByVal value As String)
            _versionSat = value
        End Set
    End Property
    Public Property Pais() As String
        Get
            Return _pais
        End Get
        Set(ByVal value As String)
            _pais = value
        End Set
    End Property
    Public Property Estado() As String
        Get
            Return _estado
        End Get
        Set(ByVal value As String)
            _estado = value
        End Set
    End Property
    Public Property Municipio() As String
        Get
            Return _municipio
        End Get
        Set(ByVal value As String)
            _municipio = value
        End Set
    End Property
    Public Property CodigoPostal() As String
        Get
            Return _codigoPostal
        End Get
        Set(ByVal value As String)
            _codigoPostal = value
        End Set
    End Property
    ''' <summary>
    ''' The flag is stored independently of the address text fields; setting it True does not
    ''' require or clear Calle, Numero or the others.
    ''' </summary>
    Public Property EsDomicilioConocido() As Boolean
        Get
            Return _esDomicilioConocido
        End Get
        Set(ByVal value As Boolean)
            _esDomicilioConocido = value
        End Set
    End Property
    Public Property IdColonia() As String
        Get
            Return _idColonia
        End Get
        Set(ByVal value As String)
            _idColonia = value
        End Set
    End Property
    Public Property Calle() As String
        Get
            Return _calle
        End Get
        Set(ByVal value As String)
            _calle = value
        End Set
    End Property
    Public Property Numero() As String
        Get
            Return _numero
        End Get
        Set(ByVal value As String)
            _numero = value
        End Set
    End Property
    ''' <summary>
    ''' Reading SinNumero True alongside a non-Nothing Numero is possible. Code that prints the
    ''' number must pick which one wins, because this class does not.
    ''' </summary>
    Public Property SinNumero() As Boolean
        Get
            Return _sinNumero
        End Get
        Set(ByVal value As Boolean)
            _sinNumero = value
        End Set
    End Property
    Public Property NumeroInterior() As String
        Get
            Return _numeroInterior
        End Get
        Set(ByVal value As String)
            _numeroInterior = value
        End Set
    End Property
    Public Property SinNumeroInterior() As Boolean
        Get
            Return _sinNumeroInterior
        End Get
        Set(ByVal value As Boolean)
            _sinNumeroInterior = value
        End Set
    End Property
    Public Property EsCliente() As Boolean
        Get
            Return _esCliente
        End Get
        Set(ByVal value As Boolean)
            _esCliente = value
        End Set
    End Property
    Public Property EsPersonalizado() As Boolean
        Get
            Return _esPersonalizado
        End Get
        Set(ByVal value As Boolean)
            _esPersonalizado = value
        End Set
    End Property
    Public Property Rfc() As String
        Get
            Return _rfc
        End Get
        Set(ByVal value As String)
            _rfc = value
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
    Public Property EntreCalle() As String
        Get
            Return _entreCalle
        End Get
        Set(ByVal value As String)
            _entreCalle = value
        End Set
    End Property
    ''' <summary>
    ''' EntreCalle and EntreCalleY are separate fields with no ordering rule; either may be set
    ''' while the other stays Nothing.
    ''' </summary>
    Public Property EntreCalleY() As String
        Get
            Return _entreCalleY
        End Get
        Set(ByVal value As String)
            _entreCalleY = value
        End Set
    End Property
    Public Property IdEmpresa() As String
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As String)
            _idEmpresa = value
        End Set
    End Property
    Public Property Sucursal() As String
        Get
            Return _sucursal
        End Get
        Set(ByVal value As String)
            _sucursal = value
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
    ''' <summary>
    ''' Because the type is a value type, an unset ClavePk reads 0 and cannot be told apart from an
    ''' assigned 0.
    ''' </summary>
    Public Property ClavePk() As Integer
        Get
            Return _clavePk
        End Get
        Set(ByVal value As Integer)
            _clavePk = value
        End Set
    End Property
    Public Property Externo() As Boolean
        Get
            Return _Externo
        End Get
        Set(ByVal value As Boolean)
            _Externo = value
        End Set
    End Property
    ''' <summary>
    ''' As with ClavePk, an unset IdCliente reads 0, and it is not tied to EsCliente, so EsCliente
    ''' False with IdCliente 5 is storable.
    ''' </summary>
    Public Property IdCliente() As Integer
        Get
            Return _idCliente
        End Get
        Set(ByVal value As Integer)
            _idCliente = value
        End Set
    End Property

    ''' <summary>
    ''' Both coordinates are independent; one may be set while the other is Nothing.
    ''' </summary>
    Public Property Latitud() As String
        Get
            Return _latitud
        End Get
        Set(ByVal value As String)
            _latitud = value
        End Set
    End Property
    Public Property Longitud() As String
        Get
            Return _longitud
        End Get
        Set(ByVal value As String)
            _longitud = value
        End Set
    End Property
    ''' <summary>
    ''' The setter keeps the DateTime exactly as passed, including its Kind (Utc, Local or
    ''' Unspecified); nothing here converts time zones. A DateTime can never be Nothing, so the
    ''' MinValue default is the only sign it was never set.
    ''' </summary>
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
