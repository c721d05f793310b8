' XmlSerializer classes of CFDI 4.0 and of the complements that CFDI_x4 fills, written from
' their callers: only the members the program sets or reads, mapped to the SAT's public
' namespaces (cfd/4, Pagos20, CartaPorte20, nomina12, ComercioExterior11, implocal, donat, ...).
' Amounts are Decimal (the builders assign FormatNumber text); catalogue keys are String.
Namespace Global.eReglas.classComprobante.Schemma

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/CartaPorte20", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorte
        ''' <summary>
        ''' CartaPorte is an XmlRoot class, so serializing it on its own yields a root element named
        ''' CartaPorte in the CartaPorte20 namespace. Version is a String with no Specified flag, so
        ''' it is written whenever it is not Nothing and dropped when it is.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' Because there is no Specified flag, only Nothing removes this attribute. An empty string
        ''' is still written as TranspInternac="".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TranspInternac] As String
        ''' <summary>
        ''' Even though this member is a String, the Specified flag that follows it still controls
        ''' output. The serializer omits EntradaSalidaMerc while EntradaSalidaMercSpecified is
        ''' False, whatever text was assigned, so a caller has to set both the text and the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [EntradaSalidaMerc] As String
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' EntradaSalidaMerc purely by its name suffix. On reading, the flag becomes True when the
        ''' attribute is present in the input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [EntradaSalidaMercSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [PaisOrigenDestino] As String
        ''' <summary>
        ''' This uses the same pairing rule as EntradaSalidaMercSpecified. PaisOrigenDestino is left
        ''' out unless this flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [PaisOrigenDestinoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [ViaEntradaSalida] As String
        ''' <summary>
        ''' ViaEntradaSalida needs this flag as well as its text before it appears.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ViaEntradaSalidaSpecified] As Boolean
        ''' <summary>
        ''' A Decimal can never be Nothing, so TotalDistRecSpecified alone decides whether the
        ''' distance is written. When written, the value keeps the scale the Decimal carries, so a
        ''' value built from 12.50 comes out as 12.50, not 12.5.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalDistRec] As Decimal
        ''' <summary>
        ''' Leaving this flag False drops TotalDistRec even when a non-zero distance was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalDistRecSpecified] As Boolean
        ''' <summary>
        ''' XmlArrayItem without XmlArray turns the property name into a wrapper: the array becomes
        ''' one Ubicaciones element with one Ubicacion child per entry. Nothing omits the wrapper,
        ''' while an empty array writes an empty Ubicaciones element. Null entries are skipped
        ''' because IsNullable is False.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Ubicacion", IsNullable:=False)> Public Property [Ubicaciones] As CartaPorteUbicacion()
        ''' <summary>
        ''' Mercancias is a single child element, written only when it is not Nothing. Being an
        ''' element, it appears as content, after all of CartaPorte's attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Mercancias")> Public Property [Mercancias] As CartaPorteMercancias
        ''' <summary>
        ''' The wrapper takes the property name FiguraTransporte, while each entry is written as a
        ''' TiposFigura child. The wrapper and item names therefore differ here, unlike Ubicaciones.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("TiposFigura", IsNullable:=False)> Public Property [FiguraTransporte] As CartaPorteTiposFigura()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercancias
        ''' <summary>
        ''' XmlElement on an array writes one Mercancia element per entry directly under Mercancias,
        ''' in array order, with no wrapper. Nothing and an empty array both write none.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Mercancia")> Public Property [Mercancia] As CartaPorteMercanciasMercancia()
        ''' <summary>
        ''' The four transport children are independent properties. The code here does not stop
        ''' several of them being set, and every non-Nothing one is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Autotransporte")> Public Property [Autotransporte] As CartaPorteMercanciasAutotransporte
        <System.Xml.Serialization.XmlElement("TransporteMaritimo")> Public Property [TransporteMaritimo] As CartaPorteMercanciasTransporteMaritimo
        <System.Xml.Serialization.XmlElement("TransporteAereo")> Public Property [TransporteAereo] As CartaPorteMercanciasTransporteAereo
        <System.Xml.Serialization.XmlElement("TransporteFerroviario")> Public Property [TransporteFerroviario] As CartaPorteMercanciasTransporteFerroviario
        ''' <summary>
        ''' PesoBrutoTotal has no Specified flag, so it is written whenever Mercancias is. An unset
        ''' total appears as PesoBrutoTotal="0".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoBrutoTotal] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [UnidadPeso] As String
        ''' <summary>
        ''' Unlike PesoBrutoTotal, this weight is gated by PesoNetoTotalSpecified. Leaving the flag
        ''' False removes the attribute even when a value was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoNetoTotal] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [PesoNetoTotalSpecified] As Boolean
        ''' <summary>
        ''' This count is carried as a String, so it is written exactly as assigned, with no numeric
        ''' formatting, and omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumTotalMercancias] As String
        ''' <summary>
        ''' CargoPorTasacion appears only when CargoPorTasacionSpecified is True, however large its
        ''' value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [CargoPorTasacion] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [CargoPorTasacionSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasAutotransporte
        ''' <summary>
        ''' This is written as a Remolques wrapper with one Remolque per entry. An empty array still
        ''' produces an empty wrapper, so leave it Nothing when there are no entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Remolque", IsNullable:=False)> Public Property [Remolques] As CartaPorteMercanciasAutotransporteRemolque()
        ''' <summary>
        ''' IdentificacionVehicular is a single nested element whose three String attributes each
        ''' drop out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("IdentificacionVehicular")> Public Property [IdentificacionVehicular] As CartaPorteMercanciasAutotransporteIdentificacionVehicular
        ''' <summary>
        ''' Seguros is written only when it is not Nothing. Its attributes follow the same
        ''' String-versus-flag rules as the rest of the file.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Seguros")> Public Property [Seguros] As CartaPorteMercanciasAutotransporteSeguros
        ''' <summary>
        ''' PermSCT and NumPermisoSCT are plain Strings with no flags, so each appears exactly when
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PermSCT] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPermisoSCT] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasAutotransporteIdentificacionVehicular
        <System.Xml.Serialization.XmlAttribute()> Public Property [ConfigVehicular] As String
        ''' <summary>
        ''' The year is held as a String, so it is written exactly as assigned, with no padding,
        ''' parsing or range check.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [AnioModeloVM] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [PlacaVM] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasAutotransporteRemolque
        ''' <summary>
        ''' Both Remolque attributes are ungated Strings, so a Remolque with neither set serializes
        ''' as an empty Remolque element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SubTipoRem] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Placa] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasAutotransporteSeguros
        ''' <summary>
        ''' The six insurer and policy attributes are Strings without Specified flags, so each one
        ''' appears only if it was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [AseguraRespCivil] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [PolizaRespCivil] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [AseguraMedAmbiente] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [PolizaMedAmbiente] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [AseguraCarga] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [PolizaCarga] As String
        ''' <summary>
        ''' PrimaSeguro is the only Decimal in Seguros. It needs PrimaSeguroSpecified set to True to
        ''' appear, and is otherwise omitted even when non-zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PrimaSeguro] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [PrimaSeguroSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasMercancia
        ''' <summary>
        ''' Catalogue keys such as this one are written as whatever text is assigned. Nothing in
        ''' these classes checks them against a catalogue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [BienesTransp] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveSTCC] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Descripcion] As String
        ''' <summary>
        ''' Cantidad has no Specified flag, so it is written for every Mercancia. An unset quantity
        ''' shows as Cantidad="0".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Cantidad] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveUnidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Unidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Dimensiones] As String
        ''' <summary>
        ''' MaterialPeligroso is a String gated by MaterialPeligrosoSpecified, so both the text and
        ''' the flag must be set for it to appear.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [MaterialPeligroso] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [MaterialPeligrosoSpecified] As Boolean
        ''' <summary>
        ''' CveMaterialPeligroso is gated separately from MaterialPeligroso. Setting only
        ''' MaterialPeligrosoSpecified does not bring this key along.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [CveMaterialPeligroso] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [CveMaterialPeligrosoSpecified] As Boolean
        ''' <summary>
        ''' Embalaje is gated by EmbalajeSpecified, while DescripEmbalaje just below has no flag and
        ''' appears whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Embalaje] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [EmbalajeSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [DescripEmbalaje] As String
        ''' <summary>
        ''' PesoEnKg is ungated and keeps its Decimal scale. A weight built from 1.5 is written as
        ''' 1.5, and one built from 1.500 as 1.500.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoEnKg] As Decimal
        ''' <summary>
        ''' ValorMercancia appears only when ValorMercanciaSpecified is True. An assigned value with
        ''' the flag False is silently dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ValorMercancia] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [ValorMercanciaSpecified] As Boolean
        ''' <summary>
        ''' Moneda needs MonedaSpecified as well as text. Leaving the flag False omits the currency
        ''' even when ValorMercancia is written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Moneda] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [MonedaSpecified] As Boolean
        ''' <summary>
        ''' FraccionArancelaria is another String gated by its own Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [FraccionArancelaria] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [FraccionArancelariaSpecified] As Boolean
        ''' <summary>
        ''' UUIDComercioExt has no flag, so it is written whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [UUIDComercioExt] As String
        ''' <summary>
        ''' DetalleMercancia is a single optional child element, written only when it is not
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DetalleMercancia")> Public Property [DetalleMercancia] As CartaPorteMercanciasMercanciaDetalleMercancia
        ''' <summary>
        ''' Each CantidadTransporta entry becomes its own element directly under Mercancia, in array
        ''' order. A Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CantidadTransporta")> Public Property [CantidadTransporta] As CartaPorteMercanciasMercanciaCantidadTransporta()
        ''' <summary>
        ''' Each entry is written as a separate element named Pedimentos, each carrying its single
        ''' Pedimento attribute. There is no wrapper element, despite the plural name.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Pedimentos")> Public Property [Pedimentos] As CartaPorteMercanciasMercanciaPedimentos()
        ''' <summary>
        ''' GuiasIdentificacion repeats as one element per array entry, directly under Mercancia.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("GuiasIdentificacion")> Public Property [GuiasIdentificacion] As CartaPorteMercanciasMercanciaGuiasIdentificacion()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasMercanciaCantidadTransporta
        ''' <summary>
        ''' Cantidad is ungated, so each CantidadTransporta carries it. Zero is written as "0" when
        ''' unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Cantidad] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [IDOrigen] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [IDDestino] As String
        ''' <summary>
        ''' CvesTransporte is a String that still needs CvesTransporteSpecified to be True before it
        ''' is written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [CvesTransporte] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [CvesTransporteSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasMercanciaDetalleMercancia
        <System.Xml.Serialization.XmlAttribute()> Public Property [UnidadPesoMerc] As String
        ''' <summary>
        ''' PesoBruto, PesoNeto and PesoTara are all ungated, so all three appear even when zero.
        ''' Nothing in this class relates the three values to one another.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoBruto] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoNeto] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoTara] As Decimal
        ''' <summary>
        ''' NumPiezas is held as text and gated by NumPiezasSpecified, so an assigned count is
        ''' omitted unless the flag is also set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPiezas] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [NumPiezasSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasMercanciaGuiasIdentificacion
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroGuiaIdentificacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [DescripGuiaIdentificacion] As String
        ''' <summary>
        ''' PesoGuiaIdentificacion has no flag, so it is written for every guide entry, as "0" when
        ''' unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoGuiaIdentificacion] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasMercanciaPedimentos
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pedimento] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteAereo
        ''' <summary>
        ''' In the air-transport block every attribute is an ungated String except
        ''' ResidenciaFiscalEmbarc. Each of the others appears exactly when it is assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PermSCT] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPermisoSCT] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [MatriculaAeronave] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreAseg] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPolizaSeguro] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroGuia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [LugarContrato] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoTransportista] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RFCEmbarcador] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTribEmbarc] As String
        ''' <summary>
        ''' This flag is declared before the attribute it gates. Declaration order does not matter
        ''' to the pairing, which the serializer makes from the name alone.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ResidenciaFiscalEmbarcSpecified] As Boolean
        ''' <summary>
        ''' ResidenciaFiscalEmbarc is dropped unless ResidenciaFiscalEmbarcSpecified is True, even
        ''' when text is assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ResidenciaFiscalEmbarc] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreEmbarcador] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteFerroviario
        ''' <summary>
        ''' Each Carro entry is written as its own element under TransporteFerroviario, with no
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Carro")> Public Property [Carro] As CartaPorteMercanciasTransporteFerroviarioCarro()
        ''' <summary>
        ''' DerechosDePaso repeats the same way, one element per entry, and writes nothing when
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DerechosDePaso")> Public Property [DerechosDePaso] As CartaPorteMercanciasTransporteFerroviarioDerechosDePaso()
        ''' <summary>
        ''' The four rail attributes are ungated Strings, each present only when assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoDeServicio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoDeTrafico] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreAseg] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPolizaSeguro] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteFerroviarioCarro
        ''' <summary>
        ''' Contenedor entries repeat inside each Carro. This is a different type from the maritime
        ''' Contenedor despite sharing the element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Contenedor")> Public Property [Contenedor] As CartaPorteMercanciasTransporteFerroviarioCarroContenedor()
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoCarro] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [MatriculaCarro] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [GuiaCarro] As String
        ''' <summary>
        ''' ToneladasNetasCarro has no flag, so every Carro writes it, as "0" when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ToneladasNetasCarro] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteFerroviarioCarroContenedor
        ''' <summary>
        ''' Both container weights are ungated Decimals, written for every rail Contenedor even when
        ''' zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoContenedorVacio] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoContenedor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [PesoNetoMercancia] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteFerroviarioDerechosDePaso
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoDerechoDePaso] As String
        ''' <summary>
        ''' KilometrajePagado is ungated and keeps the scale of the Decimal assigned to it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [KilometrajePagado] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteMaritimo
        ''' <summary>
        ''' Unlike the road and air blocks, PermSCT here is gated by PermSCTSpecified. Assigning
        ''' only the text leaves it out of the maritime element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PermSCT] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [PermSCTSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPermisoSCT] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreAseg] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPolizaSeguro] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoEmbarcacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Matricula] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroOMI] As String
        ''' <summary>
        ''' The vessel year is a String gated by AnioEmbarcacionSpecified, written verbatim once the
        ''' flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [AnioEmbarcacion] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [AnioEmbarcacionSpecified] As Boolean
        ''' <summary>
        ''' The remaining maritime identifiers down to NumConocEmbarc are ungated Strings, each
        ''' omitted only when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreEmbarc] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NacionalidadEmbarc] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [UnidadesDeArqBruto] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoCarga] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumCertITC] As String
        ''' <summary>
        ''' Eslora, Manga and Calado each have their own Specified flag. Setting one flag writes
        ''' only that measure, so the three must be enabled individually.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Eslora] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [EsloraSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [Manga] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [MangaSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calado] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [CaladoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [LineaNaviera] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreAgenteNaviero] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumAutorizacionNaviero] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumViaje] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumConocEmbarc] As String
        ''' <summary>
        ''' Maritime containers repeat directly under TransporteMaritimo, one Contenedor element per
        ''' entry, using the maritime container type.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Contenedor")> Public Property [Contenedor] As CartaPorteMercanciasTransporteMaritimoContenedor()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteMercanciasTransporteMaritimoContenedor
        ''' <summary>
        ''' The three container attributes are ungated Strings, so a container with none assigned is
        ''' written as an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [MatriculaContenedor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoContenedor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPrecinto] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteTiposFigura
        ''' <summary>
        ''' TipoFigura and the other String attributes of a figure appear whenever assigned. Only
        ''' ResidenciaFiscalFigura also needs its flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFigura] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RFCFigura] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumLicencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreFigura] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTribFigura] As String
        ''' <summary>
        ''' ResidenciaFiscalFigura is omitted while ResidenciaFiscalFiguraSpecified is False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ResidenciaFiscalFigura] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [ResidenciaFiscalFiguraSpecified] As Boolean
        ''' <summary>
        ''' Each entry is written as one PartesTransporte element carrying a single ParteTransporte
        ''' attribute, directly under TiposFigura.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("PartesTransporte")> Public Property [PartesTransporte] As CartaPorteTiposFiguraPartesTransporte()
        ''' <summary>
        ''' The figure's address uses its own Domicilio type, distinct from the Ubicacion address
        ''' type even though both have the same ten attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Domicilio")> Public Property [Domicilio] As CartaPorteTiposFiguraDomicilio
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteTiposFiguraDomicilio
        ''' <summary>
        ''' All ten address attributes are ungated Strings, and any left Nothing is omitted. A
        ''' partial address therefore serializes with only the parts that were set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteTiposFiguraPartesTransporte
        ''' <summary>
        ''' This is the only member, so each PartesTransporte element is written with at most this
        ''' one attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ParteTransporte] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteUbicacion
        ''' <summary>
        ''' Domicilio is declared first, but as a child element it is written inside Ubicacion after
        ''' the start tag. Its position among these declarations has no effect on the attribute
        ''' list.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Domicilio")> Public Property [Domicilio] As CartaPorteUbicacionDomicilio
        ''' <summary>
        ''' TipoUbicacion and IDUbicacion are ungated Strings, written whenever they are
        ''' non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoUbicacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [IDUbicacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RFCRemitenteDestinatario] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreRemitenteDestinatario] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTrib] As String
        ''' <summary>
        ''' ResidenciaFiscal is a String gated by ResidenciaFiscalSpecified, so both must be set for
        ''' it to appear.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ResidenciaFiscal] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [ResidenciaFiscalSpecified] As Boolean
        ''' <summary>
        ''' NumEstacion needs NumEstacionSpecified. NombreEstacion just below has no flag and
        ''' appears whenever assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumEstacion] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [NumEstacionSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreEstacion] As String
        ''' <summary>
        ''' NavegacionTrafico is gated by NavegacionTraficoSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NavegacionTrafico] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [NavegacionTraficoSpecified] As Boolean
        ''' <summary>
        ''' The Date itself is hidden from the serializer, and only FechaHoraSalidaLlegadaTexto
        ''' reaches the XML. Code sets this Date and the text property is derived from it on each
        ''' serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [FechaHoraSalidaLlegada] As Date
        ''' <summary>
        ''' This property exposes the Date as an attribute named FechaHoraSalidaLlegada. It has no
        ''' Specified flag and a Date is never Nothing, so it is written for every Ubicacion,
        ''' showing the default year-one midnight value when the Date was never set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute("FechaHoraSalidaLlegada")> Public Property FechaHoraSalidaLlegadaTexto As String
            Get
                ' The pattern yields a four-digit year, two-digit month and day, a literal T, and
                ' a 24-hour time with seconds. No fraction or offset is written, so 1:45:30.750 pm
                ' becomes 13:45:30 and the milliseconds are lost.
                Return [FechaHoraSalidaLlegada].ToString("yyyy-MM-ddTHH:mm:ss")
            End Get
            Set(value As String)
                ' This runs only when the attribute is present on reading. A missing attribute
                ' leaves the Date at its default, and text Date.Parse cannot read makes
                ' Deserialize fail.
                [FechaHoraSalidaLlegada] = Date.Parse(value)
            End Set
        End Property
        ''' <summary>
        ''' TipoEstacion is gated by TipoEstacionSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoEstacion] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoEstacionSpecified] As Boolean
        ''' <summary>
        ''' DistanciaRecorrida appears only when DistanciaRecorridaSpecified is True. It is kept
        ''' separate from CartaPorte.TotalDistRec, which nothing here sums it into.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [DistanciaRecorrida] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [DistanciaRecorridaSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/CartaPorte20")>
    Partial Public Class CartaPorteUbicacionDomicilio
        ''' <summary>
        ''' This is the same ten-part address as the figure's Domicilio but a separate type, so a
        ''' change to one address shape has to be repeated in the others.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorDestinatario
        ''' <summary>
        ''' The two Destinatario attributes are ungated Strings, omitted only when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTrib] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Nombre] As String
        ''' <summary>
        ''' Unlike the emisor and receptor, the destinatario takes an array, written as one
        ''' Domicilio element per entry with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Domicilio")> Public Property [Domicilio] As ComercioExteriorDestinatarioDomicilio()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorDestinatarioDomicilio
        ''' <summary>
        ''' The destinatario address has ten ungated String attributes, so any part left Nothing is
        ''' simply absent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorEmisor
        ''' <summary>
        ''' Curp is written whenever it is non-Nothing, with no flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Curp] As String
        ''' <summary>
        ''' The emisor has at most one Domicilio, written only when it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Domicilio")> Public Property [Domicilio] As ComercioExteriorEmisorDomicilio
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorEmisorDomicilio
        ''' <summary>
        ''' The emisor address is a separate copy of the same ten attributes used by the receptor
        ''' and destinatario addresses.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorMercancia
        ''' <summary>
        ''' NoIdentificacion and FraccionArancelaria are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoIdentificacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [FraccionArancelaria] As String
        ''' <summary>
        ''' CantidadAduana is gated by CantidadAduanaSpecified. ValorDolares, two members further
        ''' on, has no flag and is written for every Mercancia.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [CantidadAduana] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [CantidadAduanaSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [UnidadAduana] As String
        ''' <summary>
        ''' ValorDolares is ungated, so an unset value still writes ValorDolares="0".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ValorDolares] As Decimal
        ''' <summary>
        ''' ValorUnitarioAduana appears only when ValorUnitarioAduanaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ValorUnitarioAduana] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [ValorUnitarioAduanaSpecified] As Boolean
        ''' <summary>
        ''' Each DescripcionesEspecificas entry becomes its own element under Mercancia, and none is
        ''' written when the array is Nothing or empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DescripcionesEspecificas")> Public Property [DescripcionesEspecificas] As ComercioExteriorMercanciaDescripcionesEspecificas()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorMercanciaDescripcionesEspecificas
        ''' <summary>
        ''' Marca, Modelo, SubModelo and NumeroSerie are ungated Strings, each dropped when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Marca] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Modelo] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [SubModelo] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroSerie] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorPropietario
        ''' <summary>
        ''' Both Propietario attributes are ungated, so each appears whenever it is assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTrib] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ResidenciaFiscal] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorReceptor
        ''' <summary>
        ''' NumRegIdTrib is written whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTrib] As String
        ''' <summary>
        ''' The receptor takes a single optional Domicilio, in contrast to the destinatario's array.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Domicilio")> Public Property [Domicilio] As ComercioExteriorReceptorDomicilio
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ComercioExterior11")>
    Partial Public Class ComercioExteriorReceptorDomicilio
        ''' <summary>
        ''' The receptor address has ten ungated String attributes, mirroring the emisor and
        ''' destinatario copies.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/cfd/4", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class Comprobante
        ''' <summary>
        ''' Comprobante is an XmlRoot class, so it serializes as a Comprobante element in the cfd/4
        ''' namespace. Moneda is written whenever it is non-Nothing, and TipoCambio's presence is
        ''' decided separately by TipoCambioSpecified, not by the currency.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Moneda] As String
        ''' <summary>
        ''' XmlElement on the array writes each ComprobanteCfdiRelacionados as its own
        ''' CfdiRelacionados element. Several relation groups can therefore sit side by side, each
        ''' with its own TipoRelacion.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CfdiRelacionados")> Public Property [CfdiRelacionados] As ComprobanteCfdiRelacionados()
        ''' <summary>
        ''' Emisor is a single child element, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Emisor")> Public Property [Emisor] As ComprobanteEmisor
        ''' <summary>
        ''' Receptor is a single child element, likewise omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Receptor")> Public Property [Receptor] As ComprobanteReceptor
        ''' <summary>
        ''' Conceptos is written as a wrapper with one Concepto per entry. Nothing omits the
        ''' wrapper, while an empty array writes an empty Conceptos element. Null entries are
        ''' skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Concepto", IsNullable:=False)> Public Property [Conceptos] As ComprobanteConcepto()
        ''' <summary>
        ''' InformacionGlobal is written only when non-Nothing, and its three attributes are ungated
        ''' Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("InformacionGlobal")> Public Property [InformacionGlobal] As ComprobanteInformacionGlobal
        ''' <summary>
        ''' This is the document-level tax summary. It is independent of each Concepto's Impuestos,
        ''' and nothing in these classes sums concept taxes into it.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Impuestos")> Public Property [Impuestos] As ComprobanteImpuestos
        ''' <summary>
        ''' Complemento is written only when non-Nothing. Its entire content comes from the Any
        ''' array of raw XML elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Complemento")> Public Property [Complemento] As ComprobanteComplemento
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' The attribute is named schemaLocation and placed in the XML Schema instance namespace,
        ''' so it is written with that namespace's prefix rather than unqualified like the other
        ''' attributes. Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute("schemaLocation", Namespace:="http://www.w3.org/2001/XMLSchema-instance")> Public Property [SchemaLocation] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Serie] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Folio] As String
        ''' <summary>
        ''' Fecha is hidden from the serializer, and FechaTexto carries it into the XML. Code works
        ''' with this Date, and the text is derived from it each time the object is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [Fecha] As Date
        ''' <summary>
        ''' This property has no Specified flag and wraps a non-nullable Date, so the Fecha
        ''' attribute is written for every Comprobante. An unset Fecha gives the year-one default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute("Fecha")> Public Property FechaTexto As String
            Get
                ' The output has no fraction or time-zone offset. A Fecha at 9:05:07.200 am is
                ' written with the time part 09:05:07, so milliseconds do not survive a round
                ' trip.
                Return [Fecha].ToString("yyyy-MM-ddTHH:mm:ss")
            End Get
            Set(value As String)
                ' This setter is called only when Fecha is present on reading. Date.Parse rejects
                ' unreadable text, which makes Deserialize fail, and the parsed value carries no
                ' offset.
                [Fecha] = Date.Parse(value)
            End Set
        End Property
        ''' <summary>
        ''' Sello is written verbatim whenever it is non-Nothing. Nothing in this class computes or
        ''' checks it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Sello] As String
        ''' <summary>
        ''' FormaPagoSpecified gates the String FormaPago declared after it. Without the flag, an
        ''' assigned FormaPago is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [FormaPagoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [FormaPago] As String
        ''' <summary>
        ''' NoCertificado, Certificado and CondicionesDePago are ungated Strings, each present only
        ''' when assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoCertificado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Certificado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CondicionesDePago] As String
        ''' <summary>
        ''' SubTotal has no flag, so it is written on every Comprobante. An unset value appears as
        ''' SubTotal="0".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SubTotal] As Decimal
        ''' <summary>
        ''' DescuentoSpecified decides whether the document-level Descuento is written. Assigning
        ''' Descuento alone is not enough.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [DescuentoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [Descuento] As Decimal
        ''' <summary>
        ''' TipoCambio is written only when TipoCambioSpecified is True, and then with the scale of
        ''' the Decimal assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoCambio] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoCambioSpecified] As Boolean
        ''' <summary>
        ''' Total is ungated. Nothing here derives it from SubTotal, Descuento or the taxes, so
        ''' whatever value the filling code assigns is written as is.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Total] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoDeComprobante] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Exportacion] As String
        ''' <summary>
        ''' MetodoPagoSpecified gates the String MetodoPago that follows it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [MetodoPagoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [MetodoPago] As String
        ''' <summary>
        ''' LugarExpedicion, TipoDeComprobante and Exportacion are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [LugarExpedicion] As String
        ''' <summary>
        ''' Confirmacion is written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Confirmacion] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteCfdiRelacionados
        ''' <summary>
        ''' TipoRelacion applies to every CfdiRelacionado inside this group. Relations of another
        ''' type need a separate group in the array.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoRelacion] As String
        ''' <summary>
        ''' Each entry becomes one CfdiRelacionado element, and a group with a Nothing array is
        ''' written with only its attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CfdiRelacionado")> Public Property [CfdiRelacionado] As ComprobanteCfdiRelacionadosCfdiRelacionado()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteCfdiRelacionadosCfdiRelacionado
        ''' <summary>
        ''' UUID is the element's only attribute and is written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [UUID] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteComplemento
        ''' <summary>
        ''' XmlAnyElement holds raw XmlElement nodes of any name and namespace, written in array
        ''' order as Complemento's children. On reading, every child lands here, so complements
        ''' travel as XML nodes rather than through the typed classes in this file.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyElement()> Public Property [Any] As System.Xml.XmlElement()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConcepto
        ''' <summary>
        ''' ClaveProdServ, NoIdentificacion, ClaveUnidad, Unidad and Descripcion are ungated
        ''' Strings, each omitted only when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveProdServ] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoIdentificacion] As String
        ''' <summary>
        ''' Cantidad, ValorUnitario and Importe are ungated, so every Concepto writes them. Nothing
        ''' here checks Importe against Cantidad times ValorUnitario, so any relation between them
        ''' rests on the code that fills them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Cantidad] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveUnidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Unidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Descripcion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ValorUnitario] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        ''' <summary>
        ''' The concept Descuento appears only when DescuentoSpecified is True. A zero Descuento
        ''' with the flag False is omitted entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Descuento] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [DescuentoSpecified] As Boolean
        ''' <summary>
        ''' Each InformacionAduanera entry is its own element under Concepto, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("InformacionAduanera")> Public Property [InformacionAduanera] As ComprobanteConceptoInformacionAduanera()
        ''' <summary>
        ''' CuentaPredial also repeats, one element per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CuentaPredial")> Public Property [CuentaPredial] As ComprobanteConceptoCuentaPredial()
        ''' <summary>
        ''' ACuentaTerceros is a single optional element, written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("ACuentaTerceros")> Public Property [ACuentaTerceros] As ComprobanteConceptoACuentaTerceros
        ''' <summary>
        ''' The class has no members, so a non-Nothing value is written as an empty
        ''' ComplementoConcepto element. Leave it Nothing to omit the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("ComplementoConcepto")> Public Property [ComplementoConcepto] As ComprobanteConceptoComplementoConcepto
        ''' <summary>
        ''' ObjetoImp is an ungated String. Nothing here ties it to whether the concept's Impuestos
        ''' is set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ObjetoImp] As String
        ''' <summary>
        ''' This is the concept-level tax element, written only when it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Impuestos")> Public Property [Impuestos] As ComprobanteConceptoImpuestos
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoACuentaTerceros
        ''' <summary>
        ''' The four third-party attributes are ungated Strings, each dropped when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [RfcACuentaTerceros] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NombreACuentaTerceros] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RegimenFiscalACuentaTerceros] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [DomicilioFiscalACuentaTerceros] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoComplementoConcepto
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoCuentaPredial
        ''' <summary>
        ''' Numero is the only attribute, so each CuentaPredial element carries just this value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Numero] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoImpuestos
        ''' <summary>
        ''' Retenciones is written as a wrapper with one Retencion per entry. Nothing omits it, and
        ''' an empty array writes an empty Retenciones element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Retencion", IsNullable:=False)> Public Property [Retenciones] As ComprobanteConceptoImpuestosRetencion()
        ''' <summary>
        ''' Traslados follows the same wrapper rule, with one Traslado per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Traslado", IsNullable:=False)> Public Property [Traslados] As ComprobanteConceptoImpuestosTraslado()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoImpuestosRetencion
        ''' <summary>
        ''' All five attributes are ungated, so every concept withholding writes Impuesto, Importe,
        ''' TipoFactor, TasaOCuota and Base, even when a value is zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Impuesto] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactor] As String
        ''' <summary>
        ''' The rate is written with the scale the Decimal carries, so a rate built from 0.250000
        ''' keeps all six decimals.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuota] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [Base] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoImpuestosTraslado
        ''' <summary>
        ''' Impuesto, Base and TipoFactor are ungated. ImporteSpecified and TasaOCuotaSpecified
        ''' control the other two.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Impuesto] As String
        ''' <summary>
        ''' When ImporteSpecified and TasaOCuotaSpecified are both False, only Impuesto, Base and
        ''' TipoFactor appear on the Traslado element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ImporteSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        ''' <summary>
        ''' Base has no flag, so it is written on every concept Traslado, as "0" when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Base] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactor] As String
        ''' <summary>
        ''' TasaOCuota is omitted while this flag is False, independently of ImporteSpecified. The
        ''' two can therefore be set in any combination.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [TasaOCuotaSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuota] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteConceptoInformacionAduanera
        ''' <summary>
        ''' NumeroPedimento is the only attribute, written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumeroPedimento] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteEmisor
        ''' <summary>
        ''' Rfc, Nombre and RegimenFiscal are ungated Strings, written whenever assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Rfc] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Nombre] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RegimenFiscal] As String
        ''' <summary>
        ''' FacAtrAdquirente is written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [FacAtrAdquirente] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteImpuestos
        ''' <summary>
        ''' The document-level Traslados uses a wrapper. Nothing omits it, and an empty array writes
        ''' an empty Traslados element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Traslado", IsNullable:=False)> Public Property [Traslados] As ComprobanteImpuestosTraslado()
        ''' <summary>
        ''' TotalImpuestosTrasladados is gated by TotalImpuestosTrasladadosSpecified. Nothing here
        ''' sums the Traslados entries into it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalImpuestosTrasladados] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalImpuestosTrasladadosSpecified] As Boolean
        ''' <summary>
        ''' Retenciones at document level follows the same wrapper rule, with one Retencion per
        ''' entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Retencion", IsNullable:=False)> Public Property [Retenciones] As ComprobanteImpuestosRetencion()
        ''' <summary>
        ''' TotalImpuestosRetenidos appears only when TotalImpuestosRetenidosSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalImpuestosRetenidos] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalImpuestosRetenidosSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteImpuestosRetencion
        ''' <summary>
        ''' A document-level Retencion has only these two attributes. Both are ungated, so Importe
        ''' is written even at zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Impuesto] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteImpuestosTraslado
        <System.Xml.Serialization.XmlAttribute()> Public Property [Impuesto] As String
        ''' <summary>
        ''' Base has no flag and is written for every document-level Traslado. Importe and
        ''' TasaOCuota depend on the flags that follow.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Base] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        ''' <summary>
        ''' ImporteSpecified and TasaOCuotaSpecified work independently, so a Traslado can carry a
        ''' rate without an amount or the reverse.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ImporteSpecified] As Boolean
        <System.Xml.Serialization.XmlIgnore()> Public Property [TasaOCuotaSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuota] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteInformacionGlobal
        ''' <summary>
        ''' Periodicidad, Meses and the year are ungated Strings, each omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Periodicidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Meses] As String
        ''' <summary>
        ''' The attribute name is taken from the property as spelled, non-ASCII letter included, and
        ''' the value is written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Año] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/cfd/4")>
    Partial Public Class ComprobanteReceptor
        <System.Xml.Serialization.XmlAttribute()> Public Property [Rfc] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Nombre] As String
        ''' <summary>
        ''' DomicilioFiscalReceptor and RegimenFiscalReceptor are ungated Strings, written whenever
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [DomicilioFiscalReceptor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RegimenFiscalReceptor] As String
        ''' <summary>
        ''' ResidenciaFiscal is a String that also needs ResidenciaFiscalSpecified to be True before
        ''' it appears.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ResidenciaFiscal] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [ResidenciaFiscalSpecified] As Boolean
        ''' <summary>
        ''' NumRegIdTrib has no flag, so it appears whenever it is non-Nothing, independently of
        ''' ResidenciaFiscal.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumRegIdTrib] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [UsoCFDI] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/divisas", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/divisas")>
    Partial Public Class Divisas
        ''' <summary>
        ''' Divisas is an XmlRoot class in the divisas namespace. Its attribute names are lower-case
        ''' because they follow the property names exactly.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [version] As String
        ''' <summary>
        ''' This enum attribute has no Specified flag, so it is always written. Left unset, it holds
        ''' compra, the member at value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [tipoOperacion] As DivisasTipoOperacion
    End Class

    ''' <summary>
    ''' XmlEnum maps each member to its lower-case text. An enum value outside the two members
    ''' cannot be serialized and makes Serialize fail.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/divisas")>
    Public Enum DivisasTipoOperacion
        <System.Xml.Serialization.XmlEnum("compra")> [compra]
        <System.Xml.Serialization.XmlEnum("venta")> [venta]
    End Enum

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/donat", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/donat")>
    Partial Public Class Donatarias
        ''' <summary>
        ''' noAutorizacion and leyenda are ungated Strings written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [noAutorizacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [version] As String
        ''' <summary>
        ''' DataType date writes only the date part, as yyyy-MM-dd, so any time of day is dropped.
        ''' With no Specified flag, an unset value writes the year-one default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [fechaAutorizacion] As Date
        <System.Xml.Serialization.XmlAttribute()> Public Property [leyenda] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/ine", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ine")>
    Partial Public Class INE
        ''' <summary>
        ''' INE is an XmlRoot class in the ine namespace, and its Version is written whenever it is
        ''' non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' TipoProceso has no flag, so it is always written. Left unset, it is Ordinario, the
        ''' member at value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoProceso] As INETipoProceso
        ''' <summary>
        ''' TipoComite is written only when TipoComiteSpecified is True. Otherwise its default
        ''' member is not emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoComite] As INETipoComite
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoComiteSpecified] As Boolean
        ''' <summary>
        ''' IdContabilidad is a String gated by IdContabilidadSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [IdContabilidad] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [IdContabilidadSpecified] As Boolean
        ''' <summary>
        ''' Each Entidad entry becomes its own element under INE, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Entidad")> Public Property [Entidad] As INEEntidad()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ine")>
    Partial Public Class INEEntidad
        ''' <summary>
        ''' ClaveEntidad is an ungated String.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveEntidad] As String
        ''' <summary>
        ''' Ambito appears only when AmbitoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Ambito] As INEEntidadAmbito
        <System.Xml.Serialization.XmlIgnore()> Public Property [AmbitoSpecified] As Boolean
        ''' <summary>
        ''' Contabilidad repeats once per entry inside its Entidad.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Contabilidad")> Public Property [Contabilidad] As INEEntidadContabilidad()
    End Class

    ''' <summary>
    ''' Both members map to text identical to their names, so the member name and the XML value
    ''' agree.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine")>
    Public Enum INEEntidadAmbito
        <System.Xml.Serialization.XmlEnum("Local")> [Local]
        <System.Xml.Serialization.XmlEnum("Federal")> [Federal]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ine")>
    Partial Public Class INEEntidadContabilidad
        ''' <summary>
        ''' IdContabilidad is the only attribute of each Contabilidad element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [IdContabilidad] As String
    End Class

    ''' <summary>
    ''' XmlEnum spells these values with spaces, so EjecutivoNacional is written as "Ejecutivo
    ''' Nacional". Parsing the XML text by member name therefore would not match.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine")>
    Public Enum INETipoComite
        <System.Xml.Serialization.XmlEnum("Ejecutivo Nacional")> [EjecutivoNacional]
        <System.Xml.Serialization.XmlEnum("Ejecutivo Estatal")> [EjecutivoEstatal]
        <System.Xml.Serialization.XmlEnum("Directivo Estatal")> [DirectivoEstatal]
    End Enum

    ''' <summary>
    ''' The member names carry the same accented spelling as their XML text, so Precampaña is
    ''' written as Precampaña.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine")>
    Public Enum INETipoProceso
        <System.Xml.Serialization.XmlEnum("Ordinario")> [Ordinario]
        <System.Xml.Serialization.XmlEnum("Precampaña")> [Precampaña]
        <System.Xml.Serialization.XmlEnum("Campaña")> [Campaña]
    End Enum

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/implocal", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/implocal")>
    Partial Public Class ImpuestosLocales
        ''' <summary>
        ''' ImpuestosLocales is an XmlRoot class in the implocal namespace. Its lower-case version
        ''' attribute is written whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [version] As String
        ''' <summary>
        ''' Each RetencionesLocales entry is a separate element directly under ImpuestosLocales,
        ''' with no wrapper. TrasladosLocales works the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("RetencionesLocales")> Public Property [RetencionesLocales] As ImpuestosLocalesRetencionesLocales()
        ''' <summary>
        ''' TotaldeRetenciones is ungated and always written, zero included. Nothing here adds up
        ''' the RetencionesLocales entries.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotaldeRetenciones] As Decimal
        <System.Xml.Serialization.XmlElement("TrasladosLocales")> Public Property [TrasladosLocales] As ImpuestosLocalesTrasladosLocales()
        ''' <summary>
        ''' TotaldeTraslados is likewise always written, and is not derived from TrasladosLocales
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotaldeTraslados] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/implocal")>
    Partial Public Class ImpuestosLocalesRetencionesLocales
        ''' <summary>
        ''' Importe and TasadeRetencion are ungated Decimals. ImpLocRetenido is free text written
        ''' when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpLocRetenido] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasadeRetencion] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/implocal")>
    Partial Public Class ImpuestosLocalesTrasladosLocales
        ''' <summary>
        ''' Importe and TasadeTraslado are ungated, so both appear for every TrasladosLocales entry.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpLocTrasladado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasadeTraslado] As Decimal
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/leyendasFiscales", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/leyendasFiscales")>
    Partial Public Class LeyendasFiscales
        ''' <summary>
        ''' LeyendasFiscales is an XmlRoot class, and its version attribute follows the lower-case
        ''' property name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [version] As String
        ''' <summary>
        ''' Each Leyenda entry is written as its own element, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Leyenda")> Public Property [Leyenda] As LeyendasFiscalesLeyenda()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/leyendasFiscales")>
    Partial Public Class LeyendasFiscalesLeyenda
        ''' <summary>
        ''' The three leyenda attributes are ungated Strings, each omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [disposicionFiscal] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [norma] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [textoLeyenda] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/nomina12", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class Nomina
        ''' <summary>
        ''' Nomina is an XmlRoot class in the nomina12 namespace. Its Version is written whenever it
        ''' is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' TipoNomina has no flag, so it is always written. Left unset, it is O, the member at
        ''' value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoNomina] As c_TipoNomina
        ''' <summary>
        ''' FechaPago, FechaInicialPago and FechaFinalPago use DataType date and no flags. All three
        ''' are written date-only for every Nomina, with the year-one default when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [FechaPago] As Date
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [FechaInicialPago] As Date
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [FechaFinalPago] As Date
        ''' <summary>
        ''' NumDiasPagados is ungated and keeps its Decimal scale, so 15 and 15.000 produce
        ''' different text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumDiasPagados] As Decimal
        ''' <summary>
        ''' TotalPercepciones is gated by TotalPercepcionesSpecified. Nothing here sums the
        ''' Percepciones into it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalPercepciones] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalPercepcionesSpecified] As Boolean
        ''' <summary>
        ''' TotalDeducciones appears only when TotalDeduccionesSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalDeducciones] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalDeduccionesSpecified] As Boolean
        ''' <summary>
        ''' Emisor is a single optional child, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Emisor")> Public Property [Emisor] As NominaEmisor
        <System.Xml.Serialization.XmlElement("Receptor")> Public Property [Receptor] As NominaReceptor
        ''' <summary>
        ''' Percepciones is one element, written only when it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Percepciones")> Public Property [Percepciones] As NominaPercepciones
        ''' <summary>
        ''' TotalOtrosPagos is gated by TotalOtrosPagosSpecified and kept separate from the
        ''' OtrosPagos array.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalOtrosPagos] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalOtrosPagosSpecified] As Boolean
        ''' <summary>
        ''' OtrosPagos is written as a wrapper with one OtroPago per entry. An empty array still
        ''' produces an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("OtroPago", IsNullable:=False)> Public Property [OtrosPagos] As NominaOtroPago()
        ''' <summary>
        ''' Deducciones is a single optional element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Deducciones")> Public Property [Deducciones] As NominaDeducciones
        ''' <summary>
        ''' Incapacidades is written as a wrapper with one Incapacidad per entry, following the same
        ''' Nothing-versus-empty rule.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("Incapacidad", IsNullable:=False)> Public Property [Incapacidades] As NominaIncapacidad()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaDeducciones
        ''' <summary>
        ''' Each Deduccion entry is a direct child element of Deducciones, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Deduccion")> Public Property [Deduccion] As NominaDeduccionesDeduccion()
        ''' <summary>
        ''' TotalImpuestosRetenidos appears only when TotalImpuestosRetenidosSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalImpuestosRetenidos] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalImpuestosRetenidosSpecified] As Boolean
        ''' <summary>
        ''' TotalOtrasDeducciones is gated by TotalOtrasDeduccionesSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalOtrasDeducciones] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalOtrasDeduccionesSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaDeduccionesDeduccion
        ''' <summary>
        ''' Clave, Concepto and TipoDeduccion are ungated Strings, and Importe is ungated too, so it
        ''' is written even at zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Clave] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Concepto] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoDeduccion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Count] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaEmisor
        ''' <summary>
        ''' RegistroPatronal, Curp and RfcPatronOrigen are ungated Strings, each written when
        ''' non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [RegistroPatronal] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Curp] As String
        ''' <summary>
        ''' EntidadSNCF is a single optional child element of the payroll Emisor.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("EntidadSNCF")> Public Property [EntidadSNCF] As NominaEmisorEntidadSNCF
        <System.Xml.Serialization.XmlAttribute()> Public Property [RfcPatronOrigen] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaEmisorEntidadSNCF
        ''' <summary>
        ''' MontoRecursoPropio appears only when MontoRecursoPropioSpecified is True. OrigenRecurso
        ''' has no flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [MontoRecursoPropio] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [MontoRecursoPropioSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [OrigenRecurso] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaIncapacidad
        ''' <summary>
        ''' The day count is held as a String and written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [DiasIncapacidad] As String
        ''' <summary>
        ''' ImporteMonetario is gated by ImporteMonetarioSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteMonetario] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [ImporteMonetarioSpecified] As Boolean
        ''' <summary>
        ''' TipoIncapacidad has no flag, so it is always written. Left unset, it is Item01, written
        ''' as "01".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoIncapacidad] As c_TipoIncapacidad
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaOtroPago
        ''' <summary>
        ''' TipoOtroPago has no flag, so every OtroPago writes it. Left unset, it is Item001,
        ''' written as "001".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoOtroPago] As c_TipoOtroPago
        ''' <summary>
        ''' SubsidioAlEmpleo is written only when non-Nothing. CompensacionSaldosAFavor below is
        ''' independent of it.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("SubsidioAlEmpleo")> Public Property [SubsidioAlEmpleo] As NominaOtroPagoSubsidioAlEmpleo
        <System.Xml.Serialization.XmlElement("CompensacionSaldosAFavor")> Public Property [CompensacionSaldosAFavor] As NominaOtroPagoCompensacionSaldosAFavor
        <System.Xml.Serialization.XmlAttribute()> Public Property [Clave] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Concepto] As String
        ''' <summary>
        ''' Importe is ungated, so it appears on every OtroPago even at zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Importe] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaOtroPagoCompensacionSaldosAFavor
        ''' <summary>
        ''' SaldoAFavor and RemanenteSalFav are ungated Decimals, always written when the element
        ''' is.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SaldoAFavor] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [RemanenteSalFav] As Decimal
        ''' <summary>
        ''' The attribute name is the property name as spelled, including its non-ASCII letter.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Año] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaOtroPagoSubsidioAlEmpleo
        ''' <summary>
        ''' SubsidioCausado is the only attribute, written even when zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SubsidioCausado] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaPercepciones
        ''' <summary>
        ''' Each Percepcion entry is its own element under Percepciones.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Percepcion")> Public Property [Percepcion] As NominaPercepcionesPercepcion()
        ''' <summary>
        ''' TotalGravado and TotalExento are ungated, so they are always written. Nothing here
        ''' computes them from the Percepcion entries.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalGravado] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalExento] As Decimal
        ''' <summary>
        ''' TotalSueldos appears only when TotalSueldosSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalSueldos] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalSueldosSpecified] As Boolean
        ''' <summary>
        ''' TotalJubilacionPensionRetiro and TotalSeparacionIndemnizacion are gated by flags
        ''' declared further down. The pairing is by name, not by position.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalJubilacionPensionRetiro] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalSeparacionIndemnizacion] As Decimal
        ''' <summary>
        ''' JubilacionPensionRetiro is an optional child, written when non-Nothing, whatever
        ''' TotalJubilacionPensionRetiroSpecified says.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("JubilacionPensionRetiro")> Public Property [JubilacionPensionRetiro] As NominaPercepcionesJubilacionPensionRetiro
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalJubilacionPensionRetiroSpecified] As Boolean
        ''' <summary>
        ''' SeparacionIndemnizacion likewise appears whenever it is non-Nothing, independently of
        ''' its total's flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("SeparacionIndemnizacion")> Public Property [SeparacionIndemnizacion] As NominaPercepcionesSeparacionIndemnizacion
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalSeparacionIndemnizacionSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaPercepcionesJubilacionPensionRetiro
        ''' <summary>
        ''' IngresoAcumulable and IngresoNoAcumulable are ungated. The other three amounts here each
        ''' have a flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [IngresoAcumulable] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [IngresoNoAcumulable] As Decimal
        ''' <summary>
        ''' MontoDiario is written only when MontoDiarioSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [MontoDiario] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [MontoDiarioSpecified] As Boolean
        ''' <summary>
        ''' TotalParcialidad and TotalUnaExhibicion each have their own flag, so either one, both or
        ''' neither can appear.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalParcialidad] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalParcialidadSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalUnaExhibicion] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalUnaExhibicionSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaPercepcionesPercepcion
        ''' <summary>
        ''' Clave, Concepto and TipoPercepcion are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Clave] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Concepto] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoPercepcion] As String
        ''' <summary>
        ''' ImporteGravado and ImporteExento are always written, so a fully exempt Percepcion still
        ''' shows ImporteGravado="0".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteGravado] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteExento] As Decimal
        ''' <summary>
        ''' Each HorasExtra entry is a separate element inside its Percepcion.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("HorasExtra")> Public Property [HorasExtra] As NominaPercepcionesPercepcionHorasExtra()
        ''' <summary>
        ''' AccionesOTitulos is held here as a single String attribute and written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [AccionesOTitulos] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaPercepcionesPercepcionHorasExtra
        ''' <summary>
        ''' TipoHoras has no flag. Left unset, it is Item01, written as "01".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoHoras] As c_TipoHoras
        ''' <summary>
        ''' Dias is carried as text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Dias] As String
        ''' <summary>
        ''' HorasExtra is an Integer, so only whole hours can be expressed. It is always written, as
        ''' "0" when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [HorasExtra] As Integer
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImportePagado] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaPercepcionesSeparacionIndemnizacion
        ''' <summary>
        ''' The attribute name includes its ñ exactly as the property is spelled, and the value is a
        ''' String.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumAñosServicio] As String
        ''' <summary>
        ''' The four amounts are ungated Decimals, all written whenever SeparacionIndemnizacion is
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalPagado] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [UltimoSueldoMensOrd] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [IngresoAcumulable] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [IngresoNoAcumulable] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaReceptor
        ''' <summary>
        ''' Curp and NumSeguridadSocial are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Curp] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumSeguridadSocial] As String
        ''' <summary>
        ''' FechaInicioRelLaboral is written date-only, and only when FechaInicioRelLaboralSpecified
        ''' is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [FechaInicioRelLaboral] As Date
        <System.Xml.Serialization.XmlIgnore()> Public Property [FechaInicioRelLaboralSpecified] As Boolean
        ''' <summary>
        ''' The attribute name keeps its diaeresis as spelled, and the value is a String written
        ''' verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Antigüedad] As String
        ''' <summary>
        ''' TipoContrato has no flag, so it is always written. Left unset, it is Item01, written as
        ''' "01".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoContrato] As c_TipoContrato
        ''' <summary>
        ''' Sindicalizado appears only when SindicalizadoSpecified is True, using the accented text
        ''' of its enum.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Sindicalizado] As NominaReceptorSindicalizado
        <System.Xml.Serialization.XmlIgnore()> Public Property [SindicalizadoSpecified] As Boolean
        ''' <summary>
        ''' TipoJornada is gated by TipoJornadaSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoJornada] As c_TipoJornada
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoJornadaSpecified] As Boolean
        ''' <summary>
        ''' TipoRegimen is an ungated String, unlike the enum-typed catalogue fields around it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoRegimen] As String
        ''' <summary>
        ''' NumEmpleado, Departamento and Puesto are ungated Strings, each present only when
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumEmpleado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Departamento] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Puesto] As String
        ''' <summary>
        ''' RiesgoPuesto is written only when RiesgoPuestoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [RiesgoPuesto] As c_RiesgoPuesto
        <System.Xml.Serialization.XmlIgnore()> Public Property [RiesgoPuestoSpecified] As Boolean
        ''' <summary>
        ''' PeriodicidadPago has no flag and is always written. Left unset, it is Item01, written as
        ''' "01".
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PeriodicidadPago] As c_PeriodicidadPago
        ''' <summary>
        ''' CuentaBancaria is an ungated String, so it can appear even when Banco is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [CuentaBancaria] As String
        ''' <summary>
        ''' Banco appears only when BancoSpecified is True, and only codes defined in c_Banco can be
        ''' expressed.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Banco] As c_Banco
        <System.Xml.Serialization.XmlIgnore()> Public Property [BancoSpecified] As Boolean
        ''' <summary>
        ''' SalarioBaseCotApor is gated by SalarioBaseCotAporSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SalarioBaseCotApor] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [SalarioBaseCotAporSpecified] As Boolean
        ''' <summary>
        ''' SalarioDiarioIntegrado is gated by SalarioDiarioIntegradoSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [SalarioDiarioIntegrado] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [SalarioDiarioIntegradoSpecified] As Boolean
        ''' <summary>
        ''' ClaveEntFed is an enum-typed attribute without a Specified flag, so it is written for
        ''' every Receptor using the member name of its value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ClaveEntFed] As Global.calvaTix.c_Estado
        ''' <summary>
        ''' Each SubContratacion entry is its own element under Receptor.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("SubContratacion")> Public Property [SubContratacion] As NominaReceptorSubContratacion()
    End Class

    ''' <summary>
    ''' XmlEnum writes the first member with its accent, as Sí. An enum value outside the two
    ''' members cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum NominaReceptorSindicalizado
        <System.Xml.Serialization.XmlEnum("Sí")> [Sí]
        <System.Xml.Serialization.XmlEnum("No")> [No]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/nomina12")>
    Partial Public Class NominaReceptorSubContratacion
        ''' <summary>
        ''' PorcentajeTiempo is ungated and keeps its Decimal scale. Nothing here checks that
        ''' entries add up to any total.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PorcentajeTiempo] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [RfcLabora] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/notariospublicos", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicos
        ''' <summary>
        ''' NotariosPublicos is an XmlRoot class, and its Version is written whenever it is
        ''' non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' DatosNotario and DatosOperacion are single optional children.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DatosNotario")> Public Property [DatosNotario] As NotariosPublicosDatosNotario
        <System.Xml.Serialization.XmlElement("DatosOperacion")> Public Property [DatosOperacion] As NotariosPublicosDatosOperacion
        ''' <summary>
        ''' DescInmuebles is a wrapper with one DescInmueble per entry. Nothing omits it, and an
        ''' empty array writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("DescInmueble", IsNullable:=False)> Public Property [DescInmuebles] As NotariosPublicosDescInmueble()
        ''' <summary>
        ''' DatosAdquiriente and DatosEnajenante are each written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DatosAdquiriente")> Public Property [DatosAdquiriente] As NotariosPublicosDatosAdquiriente
        <System.Xml.Serialization.XmlElement("DatosEnajenante")> Public Property [DatosEnajenante] As NotariosPublicosDatosEnajenante
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosAdquiriente
        ''' <summary>
        ''' CoproSocConyugalE's class has no members, so a non-Nothing value is written as an empty
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CoproSocConyugalE")> Public Property [CoproSocConyugalE] As NotariosPublicosDatosAdquirienteCoproSocConyugalE
        ''' <summary>
        ''' This child is written under the element name Item, taken from the attribute rather than
        ''' from its type name.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Item")> Public Property [Item] As NotariosPublicosDatosAdquirienteDatosAdquirientesCopSC
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosAdquirienteCoproSocConyugalE
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosAdquirienteDatosAdquirientesCopSC
        ''' <summary>
        ''' Each co-owner entry is a separate DatosAdquirienteCopSC element inside Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DatosAdquirienteCopSC")> Public Property [DatosAdquirienteCopSC] As NotariosPublicosDatosAdquirienteDatosAdquirientesCopSCDatosAdquirienteCopSC()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosAdquirienteDatosAdquirientesCopSCDatosAdquirienteCopSC
        ''' <summary>
        ''' RFC, CURP and the name parts are ungated Strings, each present only when assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [RFC] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CURP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Nombre] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ApellidoPaterno] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ApellidoMaterno] As String
        ''' <summary>
        ''' Porcentaje is always written, even when zero. Nothing here checks that the co-owners'
        ''' percentages add up.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Porcentaje] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosEnajenante
        ''' <summary>
        ''' An empty-class child, written as an empty element when non-Nothing, just like the
        ''' acquirer's.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("CoproSocConyugalE")> Public Property [CoproSocConyugalE] As NotariosPublicosDatosEnajenanteCoproSocConyugalE
        ''' <summary>
        ''' This is also written under the element name Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Item")> Public Property [Item] As NotariosPublicosDatosEnajenanteDatosEnajenantesCopSC
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosEnajenanteCoproSocConyugalE
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosEnajenanteDatosEnajenantesCopSC
        ''' <summary>
        ''' Each co-owner entry becomes a DatosEnajenanteCopSC element inside Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DatosEnajenanteCopSC")> Public Property [DatosEnajenanteCopSC] As NotariosPublicosDatosEnajenanteDatosEnajenantesCopSCDatosEnajenanteCopSC()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosEnajenanteDatosEnajenantesCopSCDatosEnajenanteCopSC
        <System.Xml.Serialization.XmlAttribute()> Public Property [RFC] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CURP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Nombre] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ApellidoPaterno] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ApellidoMaterno] As String
        ''' <summary>
        ''' Porcentaje is ungated and always written for each enajenante entry.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Porcentaje] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosNotario
        ''' <summary>
        ''' The four notary attributes are ungated Strings, each dropped when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumNotaria] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CURP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [EntidadFederativa] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Adscripcion] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDatosOperacion
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumInstrumentoNotarial] As String
        ''' <summary>
        ''' FechaInstNotarial is written date-only and has no flag, so an unset value writes the
        ''' year-one default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [FechaInstNotarial] As Date
        ''' <summary>
        ''' Subtotal, IVA and MontoOperacion are all ungated and always written. None of them is
        ''' derived from the others here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Subtotal] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [IVA] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [MontoOperacion] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/notariospublicos")>
    Partial Public Class NotariosPublicosDescInmueble
        ''' <summary>
        ''' All eleven property attributes are Strings without flags, so a partial address writes
        ''' only its assigned parts.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoInmueble] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Pais] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/Pagos20", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class Pagos
        ''' <summary>
        ''' Pagos is an XmlRoot class in the Pagos20 namespace, and its Version is written whenever
        ''' it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' Each PagosPago entry is written as its own Pago element, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Pago")> Public Property [Pago] As PagosPago()
        ''' <summary>
        ''' Totales is a single optional child.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Totales")> Public Property [Totales] As PagosTotales
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPago
        ''' <summary>
        ''' FechaPago is hidden, and FechaPagoTexto carries it into the XML, so code sets this Date
        ''' and the text follows.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [FechaPago] As Date
        ''' <summary>
        ''' This property has no Specified flag and wraps a non-nullable Date, so the FechaPago
        ''' attribute appears on every Pago, with the year-one default when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute("FechaPago")> Public Property FechaPagoTexto As String
            Get
                ' The text uses the same no-fraction, no-offset pattern as Comprobante.FechaTexto,
                ' so a payment at 4:30:15 pm is written with the time 16:30:15.
                Return [FechaPago].ToString("yyyy-MM-ddTHH:mm:ss")
            End Get
            Set(value As String)
                ' This runs only when FechaPago is present on reading, and unparseable text makes
                ' Deserialize fail.
                [FechaPago] = Date.Parse(value)
            End Set
        End Property
        ''' <summary>
        ''' FormaDePagoP and MonedaP are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [FormaDePagoP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [MonedaP] As String
        ''' <summary>
        ''' TipoCambioP is written only when TipoCambioPSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoCambioP] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoCambioPSpecified] As Boolean
        ''' <summary>
        ''' Monto is ungated, so every Pago writes it. Nothing here sums DoctoRelacionado payments
        ''' into it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Monto] As Decimal
        ''' <summary>
        ''' The bank and account attributes down to CtaBeneficiario are ungated Strings, each
        ''' written only when assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumOperacion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RfcEmisorCtaOrd] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NomBancoOrdExt] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CtaOrdenante] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [RfcEmisorCtaBen] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CtaBeneficiario] As String
        ''' <summary>
        ''' TipoCadPago is a String gated by TipoCadPagoSpecified. CertPago, CadPago and SelloPago
        ''' have no flags.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoCadPago] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [TipoCadPagoSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [CertPago] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CadPago] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [SelloPago] As String
        ''' <summary>
        ''' ImpuestosP is a single optional child of each Pago.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("ImpuestosP")> Public Property [ImpuestosP] As PagosPagoImpuestosP
        ''' <summary>
        ''' Each DoctoRelacionado entry is its own element under Pago.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DoctoRelacionado")> Public Property [DoctoRelacionado] As PagosPagoDoctoRelacionado()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoDoctoRelacionado
        ''' <summary>
        ''' IdDocumento, Serie, Folio and MonedaDR are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [IdDocumento] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Serie] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Folio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [MonedaDR] As String
        ''' <summary>
        ''' EquivalenciaDR appears only when EquivalenciaDRSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [EquivalenciaDR] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [EquivalenciaDRSpecified] As Boolean
        ''' <summary>
        ''' NumParcialidad is text written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumParcialidad] As String
        ''' <summary>
        ''' ImpSaldoAnt, ImpPagado and ImpSaldoInsoluto are independent ungated fields. Nothing here
        ''' derives the remaining balance, so all three must be set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpSaldoAnt] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpPagado] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpSaldoInsoluto] As Decimal
        ''' <summary>
        ''' ImpuestosDR is optional and written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("ImpuestosDR")> Public Property [ImpuestosDR] As PagosPagoDoctoRelacionadoImpuestosDR
        <System.Xml.Serialization.XmlAttribute()> Public Property [ObjetoImpDR] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoDoctoRelacionadoImpuestosDR
        ''' <summary>
        ''' TrasladosDR and RetencionesDR each become a wrapper around their items. Nothing omits a
        ''' wrapper, and an empty array writes it empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("TrasladoDR", IsNullable:=False)> Public Property [TrasladosDR] As PagosPagoDoctoRelacionadoImpuestosDRTrasladoDR()
        <System.Xml.Serialization.XmlArrayItem("RetencionDR", IsNullable:=False)> Public Property [RetencionesDR] As PagosPagoDoctoRelacionadoImpuestosDRRetencionDR()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoDoctoRelacionadoImpuestosDRRetencionDR
        ''' <summary>
        ''' All five withholding attributes are ungated and always written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [BaseDR] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteDR] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpuestoDR] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactorDR] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuotaDR] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoDoctoRelacionadoImpuestosDRTrasladoDR
        ''' <summary>
        ''' BaseDR, ImpuestoDR and TipoFactorDR are ungated. ImporteDR and TasaOCuotaDR each depend
        ''' on their own flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [BaseDR] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteDR] As Decimal
        ''' <summary>
        ''' When ImporteDRSpecified and TasaOCuotaDRSpecified are both False, the TrasladoDR carries
        ''' only base, tax and factor.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ImporteDRSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpuestoDR] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactorDR] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuotaDR] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TasaOCuotaDRSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoImpuestosP
        ''' <summary>
        ''' RetencionesP and TrasladosP are wrappers around per-payment tax items, and they follow
        ''' the same Nothing-versus-empty rule.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItem("RetencionP", IsNullable:=False)> Public Property [RetencionesP] As PagosPagoImpuestosPRetencionP()
        <System.Xml.Serialization.XmlArrayItem("TrasladoP", IsNullable:=False)> Public Property [TrasladosP] As PagosPagoImpuestosPTrasladoP()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoImpuestosPRetencionP
        ''' <summary>
        ''' Both attributes are ungated, so each RetencionP writes them even at zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpuestoP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteP] As Decimal
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosPagoImpuestosPTrasladoP
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImpuestoP] As String
        ''' <summary>
        ''' BaseP is always written, while ImporteP and TasaOCuotaP need their flags.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [BaseP] As Decimal
        <System.Xml.Serialization.XmlAttribute()> Public Property [ImporteP] As Decimal
        ''' <summary>
        ''' ImportePSpecified and TasaOCuotaPSpecified are independent of each other.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [ImportePSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TipoFactorP] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [TasaOCuotaP] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TasaOCuotaPSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/Pagos20")>
    Partial Public Class PagosTotales
        ''' <summary>
        ''' Every total in Totales has its own flag, so assigning a value without setting the flag
        ''' omits that total.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalRetencionesIVA] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalRetencionesIVASpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalRetencionesISR] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalRetencionesISRSpecified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalRetencionesIEPS] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalRetencionesIEPSSpecified] As Boolean
        ''' <summary>
        ''' The base and tax for the same rate are gated separately, so one can appear without the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosBaseIVA16] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosBaseIVA16Specified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosImpuestoIVA16] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosImpuestoIVA16Specified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosBaseIVA8] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosBaseIVA8Specified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosImpuestoIVA8] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosImpuestoIVA8Specified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosBaseIVA0] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosBaseIVA0Specified] As Boolean
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosImpuestoIVA0] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosImpuestoIVA0Specified] As Boolean
        ''' <summary>
        ''' For the exempt line only a base exists here, with no matching tax total.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [TotalTrasladosBaseIVAExento] As Decimal
        <System.Xml.Serialization.XmlIgnore()> Public Property [TotalTrasladosBaseIVAExentoSpecified] As Boolean
        ''' <summary>
        ''' MontoTotalPagos has no flag and is always written. Nothing here sums the Pago amounts
        ''' into it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [MontoTotalPagos] As Decimal
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/terceros", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/terceros")>
    Partial Public Class PorCuentadeTerceros
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/vehiculousado", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/vehiculousado")>
    Partial Public Class VehiculoUsado
        ''' <summary>
        ''' VehiculoUsado is an XmlRoot class in the vehiculousado namespace. Its Version is written
        ''' whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' The monetary values here are Strings, written verbatim without the numeric formatting
        ''' that the Decimal amounts elsewhere get.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [montoAdquisicion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [montoEnajenacion] As String
        ''' <summary>
        ''' The vehicle identification attributes down to valor are ungated Strings, each omitted
        ''' when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [claveVehicular] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [marca] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [tipo] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [modelo] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [numeroMotor] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [numeroSerie] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NIV] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [valor] As String
        ''' <summary>
        ''' Each customs entry is a separate InformacionAduanera element of type
        ''' t_InformacionAduanera, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("InformacionAduanera")> Public Property [InformacionAduanera] As t_InformacionAduanera()
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/ventavehiculos", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ventavehiculos")>
    Partial Public Class VentaVehiculos
    End Class

    ''' <summary>
    ''' Each member maps to a three-digit text, keeping leading zeros. Numeric values follow
    ''' declaration order, not the code, so CType(2, c_Banco) is Item012 and is written as "012".
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_Banco
        <System.Xml.Serialization.XmlEnum("002")> [Item002]
        <System.Xml.Serialization.XmlEnum("006")> [Item006]
        <System.Xml.Serialization.XmlEnum("012")> [Item012]
        <System.Xml.Serialization.XmlEnum("014")> [Item014]
        <System.Xml.Serialization.XmlEnum("021")> [Item021]
        <System.Xml.Serialization.XmlEnum("030")> [Item030]
        <System.Xml.Serialization.XmlEnum("036")> [Item036]
        <System.Xml.Serialization.XmlEnum("044")> [Item044]
        <System.Xml.Serialization.XmlEnum("058")> [Item058]
        <System.Xml.Serialization.XmlEnum("072")> [Item072]
        <System.Xml.Serialization.XmlEnum("127")> [Item127]
        <System.Xml.Serialization.XmlEnum("137")> [Item137]
    End Enum

    ''' <summary>
    ''' Item01 through Item10 hold values 0 to 9 and Item99 holds 10, so the integer 10 converts to
    ''' Item99, written as "99". An integer outside 0 to 10 makes Serialize fail.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_PeriodicidadPago
        <System.Xml.Serialization.XmlEnum("01")> [Item01]
        <System.Xml.Serialization.XmlEnum("02")> [Item02]
        <System.Xml.Serialization.XmlEnum("03")> [Item03]
        <System.Xml.Serialization.XmlEnum("04")> [Item04]
        <System.Xml.Serialization.XmlEnum("05")> [Item05]
        <System.Xml.Serialization.XmlEnum("06")> [Item06]
        <System.Xml.Serialization.XmlEnum("07")> [Item07]
        <System.Xml.Serialization.XmlEnum("08")> [Item08]
        <System.Xml.Serialization.XmlEnum("09")> [Item09]
        <System.Xml.Serialization.XmlEnum("10")> [Item10]
        <System.Xml.Serialization.XmlEnum("99")> [Item99]
    End Enum

    ''' <summary>
    ''' These texts carry no zero padding, so Item1 is written as "1". Item99 is the sixth member,
    ''' at value 5.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_RiesgoPuesto
        <System.Xml.Serialization.XmlEnum("1")> [Item1]
        <System.Xml.Serialization.XmlEnum("2")> [Item2]
        <System.Xml.Serialization.XmlEnum("3")> [Item3]
        <System.Xml.Serialization.XmlEnum("4")> [Item4]
        <System.Xml.Serialization.XmlEnum("5")> [Item5]
        <System.Xml.Serialization.XmlEnum("99")> [Item99]
    End Enum

    ''' <summary>
    ''' The layout matches c_PeriodicidadPago: Item99 sits at value 10, after ten two-digit codes.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoContrato
        <System.Xml.Serialization.XmlEnum("01")> [Item01]
        <System.Xml.Serialization.XmlEnum("02")> [Item02]
        <System.Xml.Serialization.XmlEnum("03")> [Item03]
        <System.Xml.Serialization.XmlEnum("04")> [Item04]
        <System.Xml.Serialization.XmlEnum("05")> [Item05]
        <System.Xml.Serialization.XmlEnum("06")> [Item06]
        <System.Xml.Serialization.XmlEnum("07")> [Item07]
        <System.Xml.Serialization.XmlEnum("08")> [Item08]
        <System.Xml.Serialization.XmlEnum("09")> [Item09]
        <System.Xml.Serialization.XmlEnum("10")> [Item10]
        <System.Xml.Serialization.XmlEnum("99")> [Item99]
    End Enum

    ''' <summary>
    ''' There are three members, and the unset value Item01 is written as "01".
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoHoras
        <System.Xml.Serialization.XmlEnum("01")> [Item01]
        <System.Xml.Serialization.XmlEnum("02")> [Item02]
        <System.Xml.Serialization.XmlEnum("03")> [Item03]
    End Enum

    ''' <summary>
    ''' There are four members, and the default member Item01 is written as "01".
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoIncapacidad
        <System.Xml.Serialization.XmlEnum("01")> [Item01]
        <System.Xml.Serialization.XmlEnum("02")> [Item02]
        <System.Xml.Serialization.XmlEnum("03")> [Item03]
        <System.Xml.Serialization.XmlEnum("04")> [Item04]
    End Enum

    ''' <summary>
    ''' Eight two-digit codes are followed by Item99 at value 8, so the integer 8 converts to the
    ''' text "99".
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoJornada
        <System.Xml.Serialization.XmlEnum("01")> [Item01]
        <System.Xml.Serialization.XmlEnum("02")> [Item02]
        <System.Xml.Serialization.XmlEnum("03")> [Item03]
        <System.Xml.Serialization.XmlEnum("04")> [Item04]
        <System.Xml.Serialization.XmlEnum("05")> [Item05]
        <System.Xml.Serialization.XmlEnum("06")> [Item06]
        <System.Xml.Serialization.XmlEnum("07")> [Item07]
        <System.Xml.Serialization.XmlEnum("08")> [Item08]
        <System.Xml.Serialization.XmlEnum("99")> [Item99]
    End Enum

    ''' <summary>
    ''' These codes are single letters. O is value 0, so an unset TipoNomina writes "O".
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoNomina
        <System.Xml.Serialization.XmlEnum("O")> [O]
        <System.Xml.Serialization.XmlEnum("E")> [E]
    End Enum

    ''' <summary>
    ''' Nine three-digit codes are followed by Item999 at value 9. The texts keep their leading
    ''' zeros.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
    Public Enum c_TipoOtroPago
        <System.Xml.Serialization.XmlEnum("001")> [Item001]
        <System.Xml.Serialization.XmlEnum("002")> [Item002]
        <System.Xml.Serialization.XmlEnum("003")> [Item003]
        <System.Xml.Serialization.XmlEnum("004")> [Item004]
        <System.Xml.Serialization.XmlEnum("005")> [Item005]
        <System.Xml.Serialization.XmlEnum("006")> [Item006]
        <System.Xml.Serialization.XmlEnum("007")> [Item007]
        <System.Xml.Serialization.XmlEnum("008")> [Item008]
        <System.Xml.Serialization.XmlEnum("009")> [Item009]
        <System.Xml.Serialization.XmlEnum("999")> [Item999]
    End Enum

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/detallista", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallista
        ''' <summary>
        ''' detallista is an XmlRoot class in the detallista namespace. DeliveryNote is a single
        ''' optional child.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("DeliveryNote")> Public Property [DeliveryNote] As detallistaDeliveryNote
        ''' <summary>
        ''' buyer, seller, shipTo and InvoiceCreator are single optional elements, each written only
        ''' when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("buyer")> Public Property [buyer] As detallistaBuyer
        <System.Xml.Serialization.XmlElement("seller")> Public Property [seller] As detallistaSeller
        <System.Xml.Serialization.XmlElement("shipTo")> Public Property [shipTo] As detallistaShipTo
        <System.Xml.Serialization.XmlElement("InvoiceCreator")> Public Property [InvoiceCreator] As detallistaInvoiceCreator
        ''' <summary>
        ''' Each Customs entry becomes its own element under detallista, with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Customs")> Public Property [Customs] As detallistaCustoms()
        ''' <summary>
        ''' currency repeats once per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("currency")> Public Property [currency] As detallistaCurrency()
        <System.Xml.Serialization.XmlElement("paymentTerms")> Public Property [paymentTerms] As detallistaPaymentTerms
        ''' <summary>
        ''' shipmentDetail is an ungated String attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [shipmentDetail] As String
        ''' <summary>
        ''' allowanceCharge repeats once per entry, directly under detallista.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("allowanceCharge")> Public Property [allowanceCharge] As detallistaAllowanceCharge()
        ''' <summary>
        ''' Each lineItem entry is its own element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("lineItem")> Public Property [lineItem] As detallistaLineItem()
        <System.Xml.Serialization.XmlElement("totalAmount")> Public Property [totalAmount] As detallistaTotalAmount
        ''' <summary>
        ''' TotalAllowanceCharge repeats once per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("TotalAllowanceCharge")> Public Property [TotalAllowanceCharge] As detallistaTotalAllowanceCharge()
        ''' <summary>
        ''' type, contentVersion and documentStructureVersion are ungated Strings, written when
        ''' non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [contentVersion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [documentStructureVersion] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [documentStatus] As detallistaDocumentStatus
        <System.Xml.Serialization.XmlElement("requestForPaymentIdentification")> Public Property [requestForPaymentIdentification] As detallistaRequestForPaymentIdentification
        ''' <summary>
        ''' specialInstruction repeats once per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("specialInstruction")> Public Property [specialInstruction] As detallistaSpecialInstruction()
        <System.Xml.Serialization.XmlElement("orderIdentification")> Public Property [orderIdentification] As detallistaOrderIdentification
        ''' <summary>
        ''' AdditionalInformation entries are written as elements of that name using the
        ''' detallistaReferenceIdentification type.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("AdditionalInformation")> Public Property [AdditionalInformation] As detallistaReferenceIdentification()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaAllowanceCharge
        <System.Xml.Serialization.XmlAttribute()> Public Property [allowanceChargeType] As detallistaAllowanceChargeAllowanceChargeType
        <System.Xml.Serialization.XmlAttribute()> Public Property [settlementType] As detallistaAllowanceChargeSettlementType
        ''' <summary>
        ''' sequenceNumber is held as a String and written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [sequenceNumber] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [specialServicesType] As detallistaAllowanceChargeSpecialServicesType
        ''' <summary>
        ''' specialServicesType appears only when specialServicesTypeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Public Property [specialServicesTypeSpecified] As Boolean
        ''' <summary>
        ''' monetaryAmountOrPercentage is a single optional child.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("monetaryAmountOrPercentage")> Public Property [monetaryAmountOrPercentage] As detallistaAllowanceChargeMonetaryAmountOrPercentage
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaAllowanceChargeAllowanceChargeType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaAllowanceChargeMonetaryAmountOrPercentage
        ''' <summary>
        ''' rate is written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("rate")> Public Property [rate] As detallistaAllowanceChargeMonetaryAmountOrPercentageRate
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaAllowanceChargeMonetaryAmountOrPercentageRate
        <System.Xml.Serialization.XmlAttribute()> Public Property [base] As detallistaAllowanceChargeMonetaryAmountOrPercentageRateBase
        ''' <summary>
        ''' percentage is text, written exactly as assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [percentage] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaAllowanceChargeMonetaryAmountOrPercentageRateBase
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaAllowanceChargeSettlementType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaAllowanceChargeSpecialServicesType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaBuyer
        <System.Xml.Serialization.XmlAttribute()> Public Property [gln] As String
        ''' <summary>
        ''' contactInformation nests a personOrDepartmentName element inside buyer.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("contactInformation")> Public Property [contactInformation] As detallistaBuyerContactInformation
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaBuyerContactInformation
        <System.Xml.Serialization.XmlElement("personOrDepartmentName")> Public Property [personOrDepartmentName] As detallistaBuyerContactInformationPersonOrDepartmentName
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaBuyerContactInformationPersonOrDepartmentName
        ''' <summary>
        ''' The name is carried in an attribute called text, not as element content.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [text] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaCurrency
        <System.Xml.Serialization.XmlAttribute()> Public Property [currencyISOCode] As detallistaCurrencyCurrencyISOCode
        ''' <summary>
        ''' An enum array marked as an attribute is written as one attribute holding the members'
        ''' texts separated by spaces. Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [currencyFunction] As detallistaCurrencyCurrencyFunction()
        ''' <summary>
        ''' rateOfChange is held as a String and written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [rateOfChange] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaCurrencyCurrencyFunction
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaCurrencyCurrencyISOCode
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaCustoms
        ''' <summary>
        ''' gln is the only attribute of each Customs element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [gln] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaDeliveryNote
        ''' <summary>
        ''' ReferenceDate is a String gated by ReferenceDateSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ReferenceDate] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [ReferenceDateSpecified] As Boolean
        ''' <summary>
        ''' Each string becomes its own referenceIdentification element with the string as its text
        ''' content.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("referenceIdentification")> Public Property [referenceIdentification] As String()
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaDocumentStatus
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaInvoiceCreator
        ''' <summary>
        ''' gln is an ungated String. The two children below are optional.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [gln] As String
        <System.Xml.Serialization.XmlElement("alternatePartyIdentification")> Public Property [alternatePartyIdentification] As detallistaInvoiceCreatorAlternatePartyIdentification
        <System.Xml.Serialization.XmlElement("nameAndAddress")> Public Property [nameAndAddress] As detallistaInvoiceCreatorNameAndAddress
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaInvoiceCreatorAlternatePartyIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As detallistaInvoiceCreatorAlternatePartyIdentificationType
        ''' <summary>
        ''' XmlText writes Value as the element's text content rather than as an attribute, beside
        ''' the type attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlText()> Public Property [Value] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaInvoiceCreatorAlternatePartyIdentificationType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaInvoiceCreatorNameAndAddress
        ''' <summary>
        ''' name, city, postalCode and streetAddressOne are attributes here, each dropped when
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [name] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [city] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [postalCode] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [streetAddressOne] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaLineItem
        ''' <summary>
        ''' type and number are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [number] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [tradeItemIdentification] As detallistaLineItemTradeItemIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [alternateTradeItemIdentification] As detallistaLineItemAlternateTradeItemIdentification()
        <System.Xml.Serialization.XmlAttribute()> Public Property [tradeItemDescriptionInformation] As detallistaLineItemTradeItemDescriptionInformation
        <System.Xml.Serialization.XmlAttribute()> Public Property [invoicedQuantity] As detallistaLineItemInvoicedQuantity
        <System.Xml.Serialization.XmlAttribute()> Public Property [aditionalQuantity] As detallistaLineItemAditionalQuantity()
        <System.Xml.Serialization.XmlAttribute()> Public Property [grossPrice] As detallistaLineItemGrossPrice
        <System.Xml.Serialization.XmlAttribute()> Public Property [netPrice] As detallistaLineItemNetPrice
        <System.Xml.Serialization.XmlAttribute()> Public Property [AdditionalInformation] As detallistaLineItemAdditionalInformation
        <System.Xml.Serialization.XmlAttribute()> Public Property [Customs] As detallistaLineItemCustoms()
        <System.Xml.Serialization.XmlAttribute()> Public Property [LogisticUnits] As detallistaLineItemLogisticUnits
        <System.Xml.Serialization.XmlAttribute()> Public Property [palletInformation] As detallistaLineItemPalletInformation
        <System.Xml.Serialization.XmlAttribute()> Public Property [extendedAttributes] As detallistaLineItemLotNumber()
        <System.Xml.Serialization.XmlAttribute()> Public Property [allowanceCharge] As detallistaLineItemAllowanceCharge()
        <System.Xml.Serialization.XmlAttribute()> Public Property [tradeItemTaxInformation] As detallistaLineItemTradeItemTaxInformation()
        <System.Xml.Serialization.XmlAttribute()> Public Property [totalLineAmount] As detallistaLineItemTotalLineAmount
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemAdditionalInformation
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemAditionalQuantity
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemAllowanceCharge
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemAlternateTradeItemIdentification
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemCustoms
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemGrossPrice
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemInvoicedQuantity
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemLogisticUnits
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemLotNumber
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemNetPrice
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemPalletInformation
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemTotalLineAmount
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemTradeItemDescriptionInformation
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemTradeItemIdentification
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaLineItemTradeItemTaxInformation
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaOrderIdentification
        ''' <summary>
        ''' ReferenceDate needs ReferenceDateSpecified to be True before it appears.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [ReferenceDate] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [ReferenceDateSpecified] As Boolean
        ''' <summary>
        ''' Each referenceIdentification entry becomes its own element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("referenceIdentification")> Public Property [referenceIdentification] As detallistaOrderIdentificationReferenceIdentification()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaOrderIdentificationReferenceIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As detallistaOrderIdentificationReferenceIdentificationType
        <System.Xml.Serialization.XmlAttribute()> Public Property [Value] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaOrderIdentificationReferenceIdentificationType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaPaymentTerms
        ''' <summary>
        ''' paymentTermsEvent is written only when paymentTermsEventSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [paymentTermsEvent] As detallistaPaymentTermsPaymentTermsEvent
        <System.Xml.Serialization.XmlIgnore()> Public Property [paymentTermsEventSpecified] As Boolean
        ''' <summary>
        ''' PaymentTermsRelationTime is gated by PaymentTermsRelationTimeSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [PaymentTermsRelationTime] As detallistaPaymentTermsPaymentTermsRelationTime
        <System.Xml.Serialization.XmlIgnore()> Public Property [PaymentTermsRelationTimeSpecified] As Boolean
        ''' <summary>
        ''' netPayment and discountPayment are independent optional children.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("netPayment")> Public Property [netPayment] As detallistaPaymentTermsNetPayment
        <System.Xml.Serialization.XmlElement("discountPayment")> Public Property [discountPayment] As detallistaPaymentTermsDiscountPayment
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaPaymentTermsDiscountPayment
        <System.Xml.Serialization.XmlAttribute()> Public Property [discountType] As detallistaPaymentTermsDiscountPaymentDiscountType
        ''' <summary>
        ''' percentage is text written verbatim.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [percentage] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaPaymentTermsDiscountPaymentDiscountType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaPaymentTermsNetPayment
        <System.Xml.Serialization.XmlAttribute()> Public Property [netPaymentTermsType] As detallistaPaymentTermsNetPaymentNetPaymentTermsType
        ''' <summary>
        ''' paymentTimePeriod nests timePeriodDue, and each level is written only when non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("paymentTimePeriod")> Public Property [paymentTimePeriod] As detallistaPaymentTermsNetPaymentPaymentTimePeriod
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaPaymentTermsNetPaymentNetPaymentTermsType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaPaymentTermsNetPaymentPaymentTimePeriod
        <System.Xml.Serialization.XmlElement("timePeriodDue")> Public Property [timePeriodDue] As detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDue
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDue
        <System.Xml.Serialization.XmlAttribute()> Public Property [timePeriod] As detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDueTimePeriod
        ''' <summary>
        ''' value is a String attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [value] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDueTimePeriod
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaPaymentTermsPaymentTermsEvent
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaPaymentTermsPaymentTermsRelationTime
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaReferenceIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As detallistaReferenceIdentificationType
        ''' <summary>
        ''' Value is written as an attribute named Value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Value] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaReferenceIdentificationType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaRequestForPaymentIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [entityType] As detallistaRequestForPaymentIdentificationEntityType
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaRequestForPaymentIdentificationEntityType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaSeller
        ''' <summary>
        ''' gln is an ungated String. alternatePartyIdentification is an optional child.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [gln] As String
        <System.Xml.Serialization.XmlElement("alternatePartyIdentification")> Public Property [alternatePartyIdentification] As detallistaSellerAlternatePartyIdentification
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaSellerAlternatePartyIdentification
        <System.Xml.Serialization.XmlAttribute()> Public Property [type] As detallistaSellerAlternatePartyIdentificationType
        ''' <summary>
        ''' Value here is an attribute, so it is written differently from the invoice creator's
        ''' XmlText content.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Value] As String
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaSellerAlternatePartyIdentificationType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaShipTo
        ''' <summary>
        ''' gln is an ungated String, and nameAndAddress is optional.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [gln] As String
        <System.Xml.Serialization.XmlElement("nameAndAddress")> Public Property [nameAndAddress] As detallistaShipToNameAndAddress
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaShipToNameAndAddress
        ''' <summary>
        ''' Each of the four members is a string array written as repeated elements with text
        ''' content, so two names give two name elements. This differs from InvoiceCreator's
        ''' nameAndAddress, which uses attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("name")> Public Property [name] As String()
        <System.Xml.Serialization.XmlElement("city")> Public Property [city] As String()
        <System.Xml.Serialization.XmlElement("postalCode")> Public Property [postalCode] As String()
        <System.Xml.Serialization.XmlElement("streetAddressOne")> Public Property [streetAddressOne] As String()
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaSpecialInstruction
        <System.Xml.Serialization.XmlAttribute()> Public Property [code] As detallistaSpecialInstructionCode
        ''' <summary>
        ''' Each string becomes a separate text element inside specialInstruction.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("text")> Public Property [text] As String()
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaSpecialInstructionCode
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaTotalAllowanceCharge
        <System.Xml.Serialization.XmlAttribute()> Public Property [allowanceOrChargeType] As detallistaTotalAllowanceChargeAllowanceOrChargeType
        ''' <summary>
        ''' Amount is held as a String and also needs AmountSpecified to be True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Amount] As String
        <System.Xml.Serialization.XmlIgnore()> Public Property [AmountSpecified] As Boolean
        ''' <summary>
        ''' specialServicesType is written only when specialServicesTypeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [specialServicesType] As detallistaTotalAllowanceChargeSpecialServicesType
        <System.Xml.Serialization.XmlIgnore()> Public Property [specialServicesTypeSpecified] As Boolean
    End Class

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaTotalAllowanceChargeAllowanceOrChargeType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/detallista")>
    Public Enum detallistaTotalAllowanceChargeSpecialServicesType
        <System.Xml.Serialization.XmlEnum("Item")> [Item]
    End Enum

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")>
    Partial Public Class detallistaTotalAmount
        ''' <summary>
        ''' Amount is text written verbatim whenever it is non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Amount] As String
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/iedu", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/iedu")>
    Partial Public Class instEducativas
    End Class

    <System.Xml.Serialization.XmlRoot(Namespace:="http://www.sat.gob.mx/servicioparcialconstruccion", IsNullable:=False)>
    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/servicioparcialconstruccion")>
    Partial Public Class parcialesconstruccion
        ''' <summary>
        ''' parcialesconstruccion is an XmlRoot class. NumPerLicoAut and Version are ungated
        ''' Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [NumPerLicoAut] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Version] As String
        ''' <summary>
        ''' Inmueble is a single optional child element.
        ''' </summary>
        <System.Xml.Serialization.XmlElement("Inmueble")> Public Property [Inmueble] As parcialesconstruccionInmueble
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/servicioparcialconstruccion")>
    Partial Public Class parcialesconstruccionInmueble
        ''' <summary>
        ''' All nine address attributes are ungated Strings, so a partial address writes only its
        ''' assigned parts.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [Calle] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Municipio] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Estado] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [CodigoPostal] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoExterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [NoInterior] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Colonia] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Localidad] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [Referencia] As String
    End Class

    <System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/vehiculousado")>
    Partial Public Class t_InformacionAduanera
        ''' <summary>
        ''' numero and aduana are ungated Strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute()> Public Property [numero] As String
        <System.Xml.Serialization.XmlAttribute()> Public Property [aduana] As String
        ''' <summary>
        ''' fecha is written date-only and has no flag, so an unset value writes the year-one
        ''' default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttribute(DataType:="date")> Public Property [fecha] As Date
    End Class

End Namespace

' Entity codes of the SAT's c_Estado catalogue (payroll receiver ClaveEntFed), parsed by name.
<System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/nomina12")>
Public Enum c_Estado
    ''' <summary>
    ''' With no XmlEnum attributes, each member's name is its XML text. AGU holds value 0, so an
    ''' unset field of this type without a Specified flag writes AGU.
    ''' </summary>
    AGU
    BCN
    BCS
    CAM
    CHP
    CHH
    ''' <summary>
    ''' Numeric values follow declaration order, so inserting or reordering members changes the
    ''' numbers of every member after that point.
    ''' </summary>
    CMX
    COA
    COL
    DUR
    GUA
    GRO
    HID
    JAL
    MEX
    MIC
    MOR
    NAY
    NLE
    OAX
    PUE
    QUE
    ROO
    SLP
    SIN
    SON
    TAB
    TAM
    TLA
    VER
    YUC
    ''' <summary>
    ''' ZAC is the last of 32 members, at value 31. Casting a larger integer gives a value that
    ''' cannot be serialized.
    ''' </summary>
    ZAC
End Enum
