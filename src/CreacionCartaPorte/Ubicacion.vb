Namespace CreacionCartaPorte
''' <summary>
''' One origin, destination or intermediate stop of a waybill. It holds the party's tax data,
''' departure or arrival time, distance and address. Setters store values as given, and none of them
''' keeps the flag groups consistent with each other.
''' </summary>
Public Class Ubicacion

    ''' <summary>
    ''' Both generated keys start as empty strings rather than Nothing. No setter checks its value,
    ''' though, so Nothing can still be stored later.
    ''' </summary>
    Private _llaveGeneradaTraslado As String
    Private _llaveGeneradaCartaPorte As String
    ''' <summary>
    ''' The constructor leaves only this String field unassigned. It is also independent of
    ''' EsOrigen, EsDestino and EsDestinoIntermedio: setting one side never updates the other.
    ''' </summary>
    Private _tipoUbicacion As String
    Private _idUbicacion As String
    ''' <summary>
    ''' The three person flags start as natural person only. Their setters do not clear each other,
    ''' so switching to a legal entity means setting EsPersonaFisica to False as well as
    ''' EsPersonaMoral to True.
    ''' </summary>
    Private _esPersonaFisica As Boolean
    Private _esPersonaMoral As Boolean
    Private _esExtranjero As Boolean
    ''' <summary>
    ''' Every tax-identity field starts empty, whichever person flag is set. None of them is filled
    ''' or cleared when EsExtranjero changes.
    ''' </summary>
    Private _rfc As String
    Private _nombreRazonSocial As String
    Private _apellidoPaterno As String
    Private _apellidoMaterno As String
    Private _numRegIdTrib As String
    Private _codigoPostalResidenciaFiscal As String
    Private _residenciaFiscal As String
    Private _regimenFiscal As String
    ''' <summary>
    ''' Date and hour are kept in two fields, and nothing here combines them. Changing one never
    ''' changes the other.
    ''' </summary>
    Private _fechaSalidaLlegada As DateTime
    Private _horaSalidaLlegada As String
    ''' <summary>
    ''' Decimal keeps the distance exact. For example, 12.5 is stored as 12.5 with no binary
    ''' rounding.
    ''' </summary>
    Private _distanciaRecorrida As Decimal
    ''' <summary>
    ''' The constructor leaves exactly one of these three True. The setters can break that: setting
    ''' EsDestino to True on an origin leaves EsOrigen True as well.
    ''' </summary>
    Private _esOrigen As Boolean
    Private _esDestino As Boolean
    Private _esDestinoIntermedio As Boolean
    ''' <summary>
    ''' Neither territory flag is set in the constructor, so both start False.
    ''' </summary>
    Private _esTerritorioExtranjero As Boolean
    ''' <summary>
    ''' Because both territory flags start False, a new location counts as neither national nor
    ''' foreign until one of them is set. Their setters are independent, so both can also be True at
    ''' once.
    ''' </summary>
    Private _esTerritorioNacional As Boolean
    ''' <summary>
    ''' EsCliente, EsSucursal and EsPersonalizado are meant to be read together, but each setter
    ''' changes only its own flag.
    ''' </summary>
    Private _esCliente As Boolean
    Private _esSucursal As Boolean
    Private _esPersonalizado As Boolean
    ''' <summary>
    ''' Company and branch ids are Strings, while the client id is an Integer. That is why the
    ''' client id needs the numeric -1 rather than an empty value.
    ''' </summary>
    Private _idEmpresa As String
    Private _idSucursal As String
    Private _idCliente As Integer
    ''' <summary>
    ''' Street, numbers and reference are free text that starts empty. The catalog-style fields
    ''' below start as "-01".
    ''' </summary>
    Private _calle As String
    Private _numExt As String
    Private _numInt As String
    ''' <summary>
    ''' Each "no number" flag is separate from its number field. Storing a NumExt value does not
    ''' turn SinNumExt to False.
    ''' </summary>
    Private _sinNumExt As Boolean
    Private _sinNumInt As Boolean
    Private _colonia As String
    Private _localidad As String
    Private _municipio As String
    Private _estado As String
    Private _pais As String
    Private _referencia As String
    Private _codigoPostal As String

    ''' <summary>
    ''' tipo must not be Nothing, because Equals is called on it. The match is exact and
    ''' case-sensitive: "OR" gives an origin, "DE" a destination, and any other text, including "or"
    ''' or "", gives an intermediate destination. Exactly one of the three flags is True afterwards.
    ''' TipoUbicacion is not set from tipo and stays Nothing.
    ''' </summary>
    Public Sub New(ByRef tipo As String)
        ' New locations default to a natural person who is not foreign.
        _esPersonaFisica = True
        ' Setting these explicitly documents the starting state, although a Boolean field would
        ' already be False.
        _esPersonaMoral = False
        _esExtranjero = False

        ' Equals throws a NullReferenceException when tipo is Nothing. tipo is passed ByRef but
        ' never reassigned, so the caller's variable keeps its value.
        If tipo.Equals("OR") Then
            _esOrigen = True
            _esDestino = False
            _esDestinoIntermedio = False
        ElseIf tipo.Equals("DE") Then
            _esOrigen = False
            _esDestino = True
            _esDestinoIntermedio = False
        Else
            ' The comparison is ordinal, so text such as " OR" with a leading space, or "Or", also
            ' ends up here as an intermediate destination.
            _esOrigen = False
            _esDestino = False
            _esDestinoIntermedio = True
        End If

        ' The source flags start as custom, with no client or branch selected, so exactly one of
        ' the three is True.
        _esPersonalizado = True
        ' Together with _esPersonalizado above, this makes custom the only source flag that is
        ' True on a new object.
        _esCliente = False
        _esSucursal = False

        ' -1 goes with EsCliente False, so set both together when a client is chosen.
        _idCliente = -1
        ' Company and branch are read from NetVariables once, at construction. Later changes to
        ' those globals do not reach this object.
        _idEmpresa = NetVariables.Glb_Id_Empresa
        ' Both values are copied as they are. If the globals are Nothing at construction time,
        ' these fields are Nothing too.
        _idSucursal = NetVariables.Glb_Id_Sucursal

        ' Both "no number" flags start True, matching the empty NumExt and NumInt set below.
        _sinNumExt = True
        _sinNumInt = True

        ' Empty strings here let a caller read Length or compare with String.Empty on a fresh
        ' object without a null check.
        _rfc = String.Empty
        _llaveGeneradaCartaPorte = String.Empty
        _llaveGeneradaTraslado = String.Empty

        _idUbicacion = String.Empty
        _nombreRazonSocial = String.Empty
        _apellidoPaterno = String.Empty
        _apellidoMaterno = String.Empty
        _numRegIdTrib = String.Empty
        _codigoPostalResidenciaFiscal = String.Empty
        _residenciaFiscal = String.Empty
        _regimenFiscal = String.Empty
        ' Date.Today carries a midnight time. The hour is held separately as text in
        ' HoraSalidaLlegada, starting at "00:00".
        _fechaSalidaLlegada = Date.Today
        _horaSalidaLlegada = "00:00"
        _calle = String.Empty
        _numExt = String.Empty
        _numInt = String.Empty
        ' The address catalog fields start as "-01", while street and reference start empty.
        _colonia = "-01"
        _localidad = "-01"
        _municipio = "-01"
        _estado = "-01"
        _pais = "-01"
        _referencia = String.Empty
        _codigoPostal = "-01"
        ' Distance starts at 1, not 0.
        _distanciaRecorrida = 1
    End Sub

    ''' <summary>
    ''' Every property from here on reads and writes its backing field directly. None of them
    ''' validates, trims or raises a change notification.
    ''' </summary>
    Public Property LlaveGeneradaCartaPorte() As String
        Get
            Return _llaveGeneradaCartaPorte
        End Get
        Set(ByVal value As String)
            _llaveGeneradaCartaPorte = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning "OR" or "DE" here does not re-run the constructor's branch, so the Es* flags keep
    ''' their earlier values.
    ''' </summary>
    Public Property TipoUbicacion() As String
        Get
            Return _tipoUbicacion
        End Get
        Set(ByVal value As String)
            _tipoUbicacion = value
        End Set
    End Property
    Public Property IdUbicacion() As String
        Get
            Return _idUbicacion
        End Get
        Set(ByVal value As String)
            _idUbicacion = value
        End Set
    End Property
    ''' <summary>
    ''' To keep exactly one person flag True, a caller sets this one and EsPersonaMoral as a pair.
    ''' </summary>
    Public Property EsPersonaFisica() As Boolean
        Get
            Return _esPersonaFisica
        End Get
        Set(ByVal value As Boolean)
            _esPersonaFisica = value
        End Set
    End Property
    Public Property EsPersonaMoral() As Boolean
        Get
            Return _esPersonaMoral
        End Get
        Set(ByVal value As Boolean)
            _esPersonaMoral = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is not linked to EsTerritorioExtranjero or EsTerritorioNacional. Each one has to
    ''' be set on its own.
    ''' </summary>
    Public Property EsExtranjero() As Boolean
        Get
            Return _esExtranjero
        End Get
        Set(ByVal value As Boolean)
            _esExtranjero = value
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
    Public Property NombreRazonSocial() As String
        Get
            Return _nombreRazonSocial
        End Get
        Set(ByVal value As String)
            _nombreRazonSocial = value
        End Set
    End Property
    Public Property ApellidoPaterno() As String
        Get
            Return _apellidoPaterno
        End Get
        Set(ByVal value As String)
            _apellidoPaterno = value
        End Set
    End Property
    Public Property ApellidoMaterno() As String
        Get
            Return _apellidoMaterno
        End Get
        Set(ByVal value As String)
            _apellidoMaterno = value
        End Set
    End Property
    Public Property NumRegIdTrib() As String
        Get
            Return _numRegIdTrib
        End Get
        Set(ByVal value As String)
            _numRegIdTrib = value
        End Set
    End Property
    Public Property CodigoPostalResidenciaFiscal() As String
        Get
            Return _codigoPostalResidenciaFiscal
        End Get
        Set(ByVal value As String)
            _codigoPostalResidenciaFiscal = value
        End Set
    End Property
    Public Property ResidenciaFiscal() As String
        Get
            Return _residenciaFiscal
        End Get
        Set(ByVal value As String)
            _residenciaFiscal = value
        End Set
    End Property
    Public Property RegimenFiscal() As String
        Get
            Return _regimenFiscal
        End Get
        Set(ByVal value As String)
            _regimenFiscal = value
        End Set
    End Property
    ''' <summary>
    ''' The whole DateTime is stored, including any time part. A value of 10:30 on some day keeps
    ''' 10:30 here, while HoraSalidaLlegada still holds its own text.
    ''' </summary>
    Public Property FechaSalidaLlegada() As Date
        Get
            Return _fechaSalidaLlegada
        End Get
        Set(ByVal value As Date)
            _fechaSalidaLlegada = value
        End Set
    End Property
    ''' <summary>
    ''' The hour is free text with no format check, so "9:5" or "" is stored unchanged.
    ''' </summary>
    Public Property HoraSalidaLlegada() As String
        Get
            Return _horaSalidaLlegada
        End Get
        Set(ByVal value As String)
            _horaSalidaLlegada = value
        End Set
    End Property
    ''' <summary>
    ''' Any Decimal is accepted, including 0 or a negative value, which replaces the starting 1.
    ''' </summary>
    Public Property DistanciaRecorrida() As Decimal
        Get
            Return _distanciaRecorrida
        End Get
        Set(ByVal value As Decimal)
            _distanciaRecorrida = value
        End Set
    End Property
    ''' <summary>
    ''' Setting EsOrigen to True does not set EsDestino or EsDestinoIntermedio to False.
    ''' </summary>
    Public Property EsOrigen() As Boolean
        Get
            Return _esOrigen
        End Get
        Set(ByVal value As Boolean)
            _esOrigen = value
        End Set
    End Property
    Public Property EsDestino() As Boolean
        Get
            Return _esDestino
        End Get
        Set(ByVal value As Boolean)
            _esDestino = value
        End Set
    End Property
    Public Property EsDestinoIntermedio() As Boolean
        Get
            Return _esDestinoIntermedio
        End Get
        Set(ByVal value As Boolean)
            _esDestinoIntermedio = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this flag does not touch EsTerritorioNacional, so both flags have to be set by
    ''' hand.
    ''' </summary>
    Public Property EsTerritorioExtranjero() As Boolean
        Get
            Return _esTerritorioExtranjero
        End Get
        Set(ByVal value As Boolean)
            _esTerritorioExtranjero = value
        End Set
    End Property
    Public Property EsTerritorioNacional() As Boolean
        Get
            Return _esTerritorioNacional
        End Get
        Set(ByVal value As Boolean)
            _esTerritorioNacional = value
        End Set
    End Property
    ''' <summary>
    ''' EsCliente can be True while IdCliente is still -1. Set the id in the same step as the flag.
    ''' </summary>
    Public Property EsCliente() As Boolean
        Get
            Return _esCliente
        End Get
        Set(ByVal value As Boolean)
            _esCliente = value
        End Set
    End Property
    ''' <summary>
    ''' Setting EsSucursal does not change IdSucursal, which still holds the value read from
    ''' NetVariables.
    ''' </summary>
    Public Property EsSucursal() As Boolean
        Get
            Return _esSucursal
        End Get
        Set(ByVal value As Boolean)
            _esSucursal = value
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
    ''' <summary>
    ''' Assigning here overwrites the id copied from NetVariables.Glb_Id_Empresa in the constructor,
    ''' and the global is not affected.
    ''' </summary>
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
    Public Property Calle() As String
        Get
            Return _calle
        End Get
        Set(ByVal value As String)
            _calle = value
        End Set
    End Property
    ''' <summary>
    ''' Pair this with SinNumExt. A new object has NumExt empty and SinNumExt True, and a caller
    ''' that adds a number should clear the flag as well.
    ''' </summary>
    Public Property NumExt() As String
        Get
            Return _numExt
        End Get
        Set(ByVal value As String)
            _numExt = value
        End Set
    End Property
    Public Property NumInt() As String
        Get
            Return _numInt
        End Get
        Set(ByVal value As String)
            _numInt = value
        End Set
    End Property
    Public Property SinNumExt() As Boolean
        Get
            Return _sinNumExt
        End Get
        Set(ByVal value As Boolean)
            _sinNumExt = value
        End Set
    End Property
    Public Property SinNumInt() As Boolean
        Get
            Return _sinNumInt
        End Get
        Set(ByVal value As Boolean)
            _sinNumInt = value
        End Set
    End Property
    ''' <summary>
    ''' Storing String.Empty here replaces "-01", so the two starting values differ from an empty
    ''' assignment.
    ''' </summary>
    Public Property Colonia() As String
        Get
            Return _colonia
        End Get
        Set(ByVal value As String)
            _colonia = value
        End Set
    End Property
    Public Property Localidad() As String
        Get
            Return _localidad
        End Get
        Set(ByVal value As String)
            _localidad = value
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
    Public Property Estado() As String
        Get
            Return _estado
        End Get
        Set(ByVal value As String)
            _estado = value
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
    Public Property Referencia() As String
        Get
            Return _referencia
        End Get
        Set(ByVal value As String)
            _referencia = value
        End Set
    End Property
    ''' <summary>
    ''' CodigoPostal starts as "-01", while CodigoPostalResidenciaFiscal starts empty. The two are
    ''' held and set separately.
    ''' </summary>
    Public Property CodigoPostal() As String
        Get
            Return _codigoPostal
        End Get
        Set(ByVal value As String)
            _codigoPostal = value
        End Set
    End Property

    ''' <summary>
    ''' This key starts empty and keeps whatever is assigned, with no link to
    ''' LlaveGeneradaCartaPorte.
    ''' </summary>
    Public Property LlaveGeneradaTraslado() As String
        Get
            Return _llaveGeneradaTraslado
        End Get
        Set(ByVal value As String)
            _llaveGeneradaTraslado = value
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is accepted, including -1 again. Changing the id does not update EsCliente.
    ''' </summary>
    Public Property IdCliente() As Integer
        Get
            Return _idCliente
        End Get
        Set(ByVal value As Integer)
            _idCliente = value
        End Set
    End Property

End Class
End Namespace
