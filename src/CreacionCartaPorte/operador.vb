' Holds one operator entry of a carta porte: identity and licence, national or foreign carrier
' flags, fiscal residence, address fields and up to two transport parts. The constructor gives
' every field except the key a starting value. That is '-01' for type, state, municipality,
' locality, postal code and neighbourhood, 'MEX' for country and fiscal residence, and empty
' strings for free text, with a national carrier that has no interior or exterior number. The
' properties read and write their fields directly with no checks; the only rule kept in the class
' is the two-part limit in AnadeParteTransporte.
Namespace CreacionCartaPorte
Public Class Operador
    Private _llaveCartaPorte As String
    Private _tipoFigura As String
    Private _rfc As String
    Private _numLicencia As String
    Private _esTransportistaExtranjero As Boolean
    Private _esTransportistaNacional As Boolean
    Private _numRegIdTrib As String
    Private _nombre As String
    Private _apPaterno As String
    Private _apMaterno As String
    Private _residenciaFiscal As String
    Private _calle As String
    Private _numExt As String
    Private _numInt As String
    Private _sinNumInt As Boolean
    Private _sinNumExt As Boolean
    Private _pais As String
    Private _estado As String
    Private _municipio As String
    Private _localidad As String
    Private _colonia As String
    Private _codigoPostal As String
    Private _referencia As String

    ''' <summary>
    ''' Created with the instance and never replaced, since PartesTransporte has no setter; it
    ''' starts empty.
    ''' </summary>
    Private _partesTransporte As New List(Of String)

    Sub New(llaveCartaPorte As String)
        _llaveCartaPorte = llaveCartaPorte
        ' A field left untouched holds '-01', not String.Empty or Nothing, so code testing whether
        ' TipoFigura or an address catalogue field was chosen has to compare against '-01'.
        _tipoFigura = "-01"
        _rfc = String.Empty
        _numLicencia = String.Empty
        _esTransportistaExtranjero = False
        ' New operators start as national carriers, consistent with ResidenciaFiscal and Pais both
        ' set to 'MEX' below.
        _esTransportistaNacional = True
        _numRegIdTrib = String.Empty
        _nombre = String.Empty
        _apPaterno = String.Empty
        _apMaterno = String.Empty
        _residenciaFiscal = "MEX"
        _calle = String.Empty
        _numExt = String.Empty
        _numInt = String.Empty
        ' Interior and exterior numbers start empty with their "without number" flags True; the
        ' flags are not updated when NumInt or NumExt is set.
        _sinNumInt = True
        _sinNumExt = True
        _pais = "MEX"
        _estado = "-01"
        _municipio = "-01"
        _localidad = "-01"
        _codigoPostal = "-01"
        _referencia = String.Empty
        _colonia = "-01"
    End Sub

    Public Property LlaveCartaPorte As String
        Get
            Return _llaveCartaPorte
        End Get
        Set(value As String)
            _llaveCartaPorte = value
        End Set
    End Property

    Public Property TipoFigura As String
        Get
            Return _tipoFigura
        End Get
        Set(value As String)
            _tipoFigura = value
        End Set
    End Property

    Public Property Rfc As String
        Get
            Return _rfc
        End Get
        Set(value As String)
            _rfc = value
        End Set
    End Property

    Public Property NumLicencia As String
        Get
            Return _numLicencia
        End Get
        Set(value As String)
            _numLicencia = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of EsTransportistaNacional: setting one does not change the other, so callers
    ''' keep the pair consistent.
    ''' </summary>
    Public Property EsTransportistaExtranjero As Boolean
        Get
            Return _esTransportistaExtranjero
        End Get
        Set(value As Boolean)
            _esTransportistaExtranjero = value
        End Set
    End Property

    Public Property EsTransportistaNacional As Boolean
        Get
            Return _esTransportistaNacional
        End Get
        Set(value As Boolean)
            _esTransportistaNacional = value
        End Set
    End Property

    Public Property NumRegIdTrib As String
        Get
            Return _numRegIdTrib
        End Get
        Set(value As String)
            _numRegIdTrib = value
        End Set
    End Property

    Public Property Nombre As String
        Get
            Return _nombre
        End Get
        Set(value As String)
            _nombre = value
        End Set
    End Property

    Public Property ApPaterno As String
        Get
            Return _apPaterno
        End Get
        Set(value As String)
            _apPaterno = value
        End Set
    End Property

    Public Property ApMaterno As String
        Get
            Return _apMaterno
        End Get
        Set(value As String)
            _apMaterno = value
        End Set
    End Property

    Public Property ResidenciaFiscal As String
        Get
            Return _residenciaFiscal
        End Get
        Set(value As String)
            _residenciaFiscal = value
        End Set
    End Property

    Public Property Calle As String
        Get
            Return _calle
        End Get
        Set(value As String)
            _calle = value
        End Set
    End Property

    Public Property NumExt As String
        Get
            Return _numExt
        End Get
        Set(value As String)
            _numExt = value
        End Set
    End Property

    Public Property NumInt As String
        Get
            Return _numInt
        End Get
        Set(value As String)
            _numInt = value
        End Set
    End Property

    Public Property SinNumInt As Boolean
        Get
            Return _sinNumInt
        End Get
        Set(value As Boolean)
            _sinNumInt = value
        End Set
    End Property

    Public Property SinNumExt As Boolean
        Get
            Return _sinNumExt
        End Get
        Set(value As Boolean)
            _sinNumExt = value
        End Set
    End Property

    Public Property Pais As String
        Get
            Return _pais
        End Get
        Set(value As String)
            _pais = value
        End Set
    End Property

    Public Property Estado As String
        Get
            Return _estado
        End Get
        Set(value As String)
            _estado = value
        End Set
    End Property

    Public Property Municipio As String
        Get
            Return _municipio
        End Get
        Set(value As String)
            _municipio = value
        End Set
    End Property

    Public Property Localidad As String
        Get
            Return _localidad
        End Get
        Set(value As String)
            _localidad = value
        End Set
    End Property

    Public Property CodigoPostal As String
        Get
            Return _codigoPostal
        End Get
        Set(value As String)
            _codigoPostal = value
        End Set
    End Property

    Public Property Referencia As String
        Get
            Return _referencia
        End Get
        Set(value As String)
            _referencia = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same list instance every time; items added straight to it bypass the two-entry
    ''' check in AnadeParteTransporte.
    ''' </summary>
    Public ReadOnly Property PartesTransporte As List(Of String)
        Get
            Return _partesTransporte
        End Get
    End Property

    Public Property Colonia As String
        Get
            Return _colonia
        End Get
        Set(value As String)
            _colonia = value
        End Set
    End Property

    ''' <summary>
    ''' List.Remove drops only the first matching entry and does nothing if the value is absent; for
    ''' example, with parts A, A, removing A leaves one A.
    ''' </summary>
    Public Sub RemueveTransporte(ByRef tipo As String)
        _partesTransporte.Remove(tipo)
    End Sub

    Public Sub AnadeParteTransporte(ByRef tipo As String)
        ' The count is checked before adding, so the list holds at most two entries through this
        ' method. Duplicates count too, so adding the same type twice fills it and a third call
        ' throws.
        If _partesTransporte.Count = 2 Then Throw New Exception("Máximo de partes de transporte alcanzadas")
        _partesTransporte.Add(tipo)
    End Sub
End Class
End Namespace
