' Builds the in-memory parts of a CFDI transport-waybill (CartaPorte 2.0) complement and a
' public-notary complement, and adds complement namespaces to finished CFDI files. The waybill
' methods work from the bottom up through shared class-level lists: containers, rail cars, rights
' of way, goods and figure parts are added one call at a time. A parent method then copies the
' pending list into an array on its object and clears the list, so the next parent starts empty.
' Complement nodes are made by serializing an object with a fixed prefix to a temporary file,
' loading that file into an XmlDocument, deleting it, and stripping the prefix's namespace
' declaration from the root. Separate routines reopen a saved CFDI file and append a complement's
' namespace and XSD pair to the root schemaLocation attribute.
Imports System.Drawing.Image
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Text
Imports BouncyCastle.Math
Imports System.Web
Imports System.Linq
Imports System.Xml.Linq
Imports calvaTix.GlobalClaseCartaPorteV30
Imports System.Drawing

Partial Public Class CFDI_x4


#Region "Namespace Cartas Porte 2.0"

    ''' <summary>
    ''' Each call creates a new maritime transport and replaces any earlier one. Containers must
    ''' already be in ContenedorLista20, because they are copied here and the list is then cleared.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteMaritimo20(PermSCT As String, NumPermisoSCT As String, NombreAseg As String, NumPolizaSeguro As String, TipoEmbarcacion As String, Matricula As String, NumeroOMI As String, AnioEmbarcacion As Integer, NombreEmbarc As String, NacionalidadEmbarc As String, UnidadesDeArqBruto As Double, TipoCarga As String, NumCertITC As String, Eslora As Double, Manga As Double, Calado As Double, LineaNaviera As String, NombreAgenteNaviero As String, NumAutorizacionNaviero As String, NumViaje As String, NumConocEmbarc As String)

        TransporteMaritimo20 = New CartaPorteMercanciasTransporteMaritimo

        With TransporteMaritimo20
            ' In a single-line If, both statements after Then are conditional. VB's = treats
            ' Nothing as equal to "", so an empty or Nothing permit type leaves PermSCTSpecified
            ' False and XmlSerializer omits the attribute.
            If Not PermSCT = "" Then .PermSCT = PermSCT : .PermSCTSpecified = True
            .NumPermisoSCT = NumPermisoSCT
            .NombreAseg = NombreAseg
            .NumPolizaSeguro = NumPolizaSeguro
            .TipoEmbarcacion = TipoEmbarcacion
            .Matricula = Matricula
            .NumeroOMI = NumeroOMI
            ' For an Integer, Nothing is 0, so a year of 0 leaves the attribute unspecified.
            If Not AnioEmbarcacion = Nothing Then .AnioEmbarcacion = AnioEmbarcacion : .AnioEmbarcacionSpecified = True
            .NombreEmbarc = NombreEmbarc
            .NacionalidadEmbarc = NacionalidadEmbarc
            ' FormatNumber rounds to three decimals, e.g. 12.3456 becomes 12.346.
            .UnidadesDeArqBruto = FormatNumber(UnidadesDeArqBruto, 3)
            .TipoCarga = TipoCarga
            .NumCertITC = NumCertITC
            ' A dimension of zero or less keeps its Specified flag False, so it is left out.
            If Eslora > 0 Then .Eslora = FormatNumber(Eslora, 2) : .EsloraSpecified = True
            If Manga > 0 Then .Manga = FormatNumber(Manga, 2) : .MangaSpecified = True
            If Calado > 0 Then .Calado = FormatNumber(Calado, 2) : .CaladoSpecified = True
            .LineaNaviera = LineaNaviera
            .NombreAgenteNaviero = NombreAgenteNaviero
            .NumAutorizacionNaviero = NumAutorizacionNaviero
            .NumViaje = NumViaje
            .NumConocEmbarc = NumConocEmbarc
            ' ToArray takes a snapshot, so the Clear below does not empty Contenedor. It only
            ' readies the list for the next vessel.
            .Contenedor = ContenedorLista20.ToArray
        End With

        ContenedorLista20.Clear()

    End Sub


    ''' <summary>
    ''' Replaces any earlier air transport. PermSCT is assigned here without a Specified check; only
    ''' the shipper's tax residence is conditional.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteAereo20(PermSCT As String, NumPermisoSCT As String, MatriculaAeronave As String,
                                            NombreAseg As String, NumPolizaSeguro As String, NumeroGuia As String,
                                            LugarContrato As String, CodigoTransportista As String, RFCEmbarcador As String,
                                            NumRegIdTribEmbarc As String, ResidenciaFiscalEmbarc As String, NombreEmbarcador As String)

        TransporteAereo20 = New CartaPorteMercanciasTransporteAereo

        With TransporteAereo20
            .PermSCT = PermSCT
            .NumPermisoSCT = NumPermisoSCT
            .MatriculaAeronave = MatriculaAeronave
            .NombreAseg = NombreAseg
            .NumPolizaSeguro = NumPolizaSeguro
            .NumeroGuia = NumeroGuia
            .LugarContrato = LugarContrato
            .CodigoTransportista = CodigoTransportista
            .RFCEmbarcador = RFCEmbarcador
            .NumRegIdTribEmbarc = NumRegIdTribEmbarc
            ' An empty residence skips both the value and its Specified flag.
            If Not ResidenciaFiscalEmbarc = "" Then .ResidenciaFiscalEmbarc = ResidenciaFiscalEmbarc : .ResidenciaFiscalEmbarcSpecified = True
            .NombreEmbarcador = NombreEmbarcador
        End With

    End Sub

    ''' <summary>
    ''' Adds one right-of-way entry to DerechosPaso20. Entries accumulate until
    ''' AgregaCartaPorteMercanciasTransporteFerroviario20 copies the list and clears it.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteFerroviarioDerechosDePaso20(KilometrajePagado As Double, TipoDerechoDePaso As String)

        Dim _dp As New CartaPorteMercanciasTransporteFerroviarioDerechosDePaso

        With _dp
            ' Paid kilometres are rounded to two decimals, e.g. 15.678 becomes 15.68.
            .KilometrajePagado = FormatNumber(KilometrajePagado, 2)
            .TipoDerechoDePaso = TipoDerechoDePaso
        End With

        DerechosPaso20.Add(_dp)

    End Sub

    ''' <summary>
    ''' Queues a container for the next rail car. It belongs to whichever car
    ''' AgregaCartaPorteMercanciasTransporteFerroviarioCarro20 adds next.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteFerroviarioCarroContenedor20(TipoContenedor As String, PesoContenedorVacio As Double, PesoNetoMercancia As Double)

        Dim _cc As New CartaPorteMercanciasTransporteFerroviarioCarroContenedor

        With _cc
            ' Both weights are rounded to three decimals.
            .PesoContenedorVacio = FormatNumber(PesoContenedorVacio, 3)
            .TipoContenedor = TipoContenedor
            .PesoNetoMercancia = FormatNumber(PesoNetoMercancia, 3)
        End With
        ContenedorCarroLista20.Add(_cc)

    End Sub


    ''' <summary>
    ''' Call this after adding the car's containers. The car takes every pending container, so a car
    ''' with none pending gets an empty array.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteFerroviarioCarro20(TipoCarro As String, MatriculaCarro As String, GuiaCarro As String, ToneladasNetasCarro As Double)

        Dim _c As New CartaPorteMercanciasTransporteFerroviarioCarro

        With _c
            .Contenedor = ContenedorCarroLista20.ToArray
            .TipoCarro = TipoCarro
            .MatriculaCarro = MatriculaCarro
            .GuiaCarro = GuiaCarro
            .ToneladasNetasCarro = FormatNumber(ToneladasNetasCarro, 3)
        End With
        CarroLista20.Add(_c)
        ' Clearing here means containers added later go to the next car, not this one.
        ContenedorCarroLista20.Clear()

    End Sub


    ''' <summary>
    ''' Closes the rail section by taking every car and right of way added since the last call. The
    ''' expected order is containers, then their car, repeated per car, with rights of way added at
    ''' any point before this call.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteFerroviario20(TipoDeServicio As String, TipoDeTrafico As String,
                                                    NombreAseg As String, NumPolizaSeguro As String)

        TransporteFerroviario20 = New CartaPorteMercanciasTransporteFerroviario

        With TransporteFerroviario20

            .Carro = CarroLista20.ToArray
            ' With no rights of way, DerechosDePaso is left unassigned rather than set to an empty
            ' array.
            If DerechosPaso20.Count > 0 Then .DerechosDePaso = DerechosPaso20.ToArray
            .TipoDeServicio = TipoDeServicio
            .TipoDeTrafico = TipoDeTrafico
            .NombreAseg = NombreAseg
            .NumPolizaSeguro = NumPolizaSeguro

        End With

        ' Both lists are emptied so a later rail section starts fresh.
        CarroLista20.Clear()
        DerechosPaso20.Clear()

    End Sub


    ''' <summary>
    ''' Fills the existing Mercancias20 object in place rather than creating one. Its transport
    ''' fields take whatever maritime, air, road and rail objects the fields hold at this moment, so
    ''' build those transports and the goods list first.
    ''' </summary>
    Public Sub AgregaCartaPorteMercancias20(PesoBrutoTotal As Double, UnidadPeso As String, PesoNetoTotal As Double, NumTotalMercancias As Integer, CargoPorTasacion As Double)

        With Mercancias20
            .Mercancia = MercanciaLista20.ToArray
            .Autotransporte = Autotransporte20
            .TransporteMaritimo = TransporteMaritimo20
            .TransporteAereo = TransporteAereo20
            .TransporteFerroviario = TransporteFerroviario20
            .PesoBrutoTotal = FormatNumber(PesoBrutoTotal, 3)
            .UnidadPeso = UnidadPeso
            .PesoNetoTotal = FormatNumber(PesoNetoTotal, 3)
            ' A net weight of 0 is still formatted and assigned, but its Specified flag is False,
            ' so the attribute is not written.
            .PesoNetoTotalSpecified = IIf(PesoNetoTotal > 0, True, False)
            .NumTotalMercancias = NumTotalMercancias
            ' CargoPorTasacion is stored unrounded, unlike the weights, and it is flagged only
            ' when above zero.
            .CargoPorTasacion = CargoPorTasacion
            .CargoPorTasacionSpecified = IIf(CargoPorTasacion > 0, True, False)
        End With

        ' Only the goods list is cleared; the transport fields built earlier keep their objects.
        MercanciaLista20.Clear()

    End Sub


    ''' <summary>
    ''' Replaces DomicilioFiguraTransporte20 with a new address. The next
    ''' AgregaCartaPorteTiposFigura20 call picks it up.
    ''' </summary>
    Public Sub AgregaCartaPorteTiposFiguraPartesTransporteDomicilio20(Calle As String, NumeroExterior As String,
                                                     NumeroInterior As String,
                                                     Colonia As String, Localidad As String, Referencia As String, Municipio As String, Estado As String,
                                                     Pais As String, CodigoPostal As String)

        DomicilioFiguraTransporte20 = New CartaPorteTiposFiguraDomicilio

        With DomicilioFiguraTransporte20
            .Calle = Calle
            .NumeroExterior = NumeroExterior
            .NumeroInterior = NumeroInterior
            .Colonia = Colonia
            .Localidad = Localidad
            .Referencia = Referencia
            .Municipio = Municipio
            .Estado = Estado
            .Pais = Pais
            .CodigoPostal = CodigoPostal
        End With

    End Sub

    ''' <summary>
    ''' Sets exactly the same field and values as
    ''' AgregaCartaPorteTiposFiguraPartesTransporteDomicilio20, so either method can supply the
    ''' figure's address.
    ''' </summary>
    Public Sub AgregaCartaPorteTiposFiguraDomicilio20(Calle As String, NumeroExterior As String,
                                                       NumeroInterior As String,
                                                       Colonia As String, Localidad As String, Referencia As String, Municipio As String, Estado As String,
                                                       Pais As String, CodigoPostal As String)

        DomicilioFiguraTransporte20 = New CartaPorteTiposFiguraDomicilio

        With DomicilioFiguraTransporte20
            .Calle = Calle
            .NumeroExterior = NumeroExterior
            .NumeroInterior = NumeroInterior
            .Colonia = Colonia
            .Localidad = Localidad
            .Referencia = Referencia
            .Municipio = Municipio
            .Estado = Estado
            .Pais = Pais
            .CodigoPostal = CodigoPostal
        End With

    End Sub

    ''' <summary>
    ''' Queues one transport part for the next figure; parts accumulate in ParteFiguraTransporte20.
    ''' </summary>
    Public Sub AgregaCartaPorteTiposFiguraPartesTransporte20(ParteTransporte As String)

        Dim _catpar As New CartaPorteTiposFiguraPartesTransporte

        With _catpar
            .ParteTransporte = ParteTransporte
        End With

        ParteFiguraTransporte20.Add(_catpar)

    End Sub

    ''' <summary>
    ''' Call this after the figure's parts and address are set. It takes all pending parts and the
    ''' current address object.
    ''' </summary>
    Public Sub AgregaCartaPorteTiposFigura20(TipoFigura As String, RFCFigura As String, NumLicencia As String,
                                           NombreFigura As String, NumRegIdTribFigura As String, ResidenciaFiscalFigura As String)

        Dim _tpfig As New CartaPorteTiposFigura

        With _tpfig
            .TipoFigura = TipoFigura
            .RFCFigura = RFCFigura
            .NumLicencia = NumLicencia
            .NombreFigura = NombreFigura
            .NumRegIdTribFigura = NumRegIdTribFigura
            .ResidenciaFiscalFigura = ResidenciaFiscalFigura
            ' The residence value is assigned even when empty; only its Specified flag depends on
            ' it being non-empty.
            If Not ResidenciaFiscalFigura = "" Then .ResidenciaFiscalFiguraSpecified = True
            .PartesTransporte = ParteFiguraTransporte20.ToArray
            ' The address is referenced, not cleared, so a following figure reuses it unless a new
            ' address is set first.
            .Domicilio = DomicilioFiguraTransporte20
        End With

        ListaTiposDeFiguraTransporte20.Add(_tpfig)
        ' Clearing the parts keeps them from carrying over to the next figure.
        ParteFiguraTransporte20.Clear()

    End Sub


    ''' <summary>
    ''' Final step of the waybill: creates a new CartaPorte and wires in the locations, goods and
    ''' figures built by earlier calls, so those must be complete first.
    ''' </summary>
    Public Sub CartaPorte20(TranspInternac As String, EntradaSalidaMerc As String, PaisOrigenDestino As String, ViaEntradaSalida As String, TotalDistRec As Double)

        cCartaPorte = New CartaPorte

        With cCartaPorte
            .Version = "2.0"
            ' Only the exact text "Si" is rewritten to the accented "Sí"; any other value, such as
            ' "No", passes through unchanged.
            .TranspInternac = IIf(TranspInternac = "Si", "Sí", TranspInternac)
            If Not EntradaSalidaMerc = "" Then .EntradaSalidaMerc = EntradaSalidaMerc : .EntradaSalidaMercSpecified = True
            If Not PaisOrigenDestino = "" Then .PaisOrigenDestino = PaisOrigenDestino : .PaisOrigenDestinoSpecified = True
            If Not ViaEntradaSalida = "" Then .ViaEntradaSalida = ViaEntradaSalida : .ViaEntradaSalidaSpecified = True
            .TotalDistRec = TotalDistRec
            ' A distance of 0 is assigned but not marked as specified.
            If TotalDistRec > 0 Then .TotalDistRecSpecified = True
            ' The location and figure lists are copied here but not cleared.
            .Ubicaciones = UbicacionesCartaPorte20.ToArray
            .Mercancias = Mercancias20
            .FiguraTransporte = ListaTiposDeFiguraTransporte20.ToArray
        End With

    End Sub

#End Region

#Region "Dominios Impuestos"

    ''' <summary>
    ''' Agregar schemalocation al nodo de notarios publicos y devuelve la cadena 
    ''' </summary>
    ''' <param name="cfdi"></param>
    ''' <remarks></remarks>
    Private Sub AgregaSchemaLocationNotariosPublicos(cfdi As String)
        ' Loads the whole file, appends the notary namespace and XSD pair, and saves over the same
        ' path.
        Dim doc As XDocument = XDocument.Load(cfdi)

        ' Matches on local name, so any prefix works. The root must already carry a schemaLocation
        ' attribute; otherwise y is Nothing and SetValue throws.
        Dim y = doc.Root.Attributes.FirstOrDefault(Function(x)
                                                       Return x.Name.LocalName.Equals("schemaLocation")
                                                   End Function)
        Dim nodonotarios As String = "http://www.sat.gob.mx/notariospublicos " + "http://www.sat.gob.mx/sitio_internet/cfd/notariospublicos/notariospublicos.xsd"
        ' Appends with a single space separator, so calling this twice adds the pair twice.
        y.SetValue(y.Value + " " + nodonotarios)
        doc.Save(cfdi)
    End Sub

    ''' <summary>
    ''' Assembles cNotarios from the notary, operation, property, acquirer and seller parts set by
    ''' the Agrega methods, and serializes it through a temp file. It returns an array holding the
    ''' notary element, followed by the legends element when mTieneLeyenda is set.
    ''' </summary>
    Private Function AgregaNodoNotariosPublicos()

        Dim _doc As New XmlDocument

        Try
            With cNotarios
                .Version = "1.0"
                .DatosNotario = cDatosNotario
                .DatosOperacion = cDatosOperacion
                .DescInmuebles = cDescInmuebles
                .DatosAdquiriente = cDatosAdquiriente
                .DatosEnajenante = cDatosEnajenante
                Dim xmlAgregar As String = SerializarNotarios(cNotarios)
                ' The temp file is read fully into memory before it is deleted.
                _doc.Load(xmlAgregar)
                If System.IO.File.Exists(xmlAgregar) Then System.IO.File.Delete(xmlAgregar)
            End With

        Catch ex As Exception
            Throw
        End Try

        ' The lookup by prefixed name relies on the notariospublicos prefix registered in
        ' SerializarNotarios. It throws if no such element exists.
        _doc.GetElementsByTagName("notariospublicos:NotariosPublicos")(0).Attributes.RemoveNamedItem("xmlns:notariospublicos")
        Dim tmpArr As New List(Of XmlElement)
        tmpArr.Add(_doc.DocumentElement)

        If mTieneLeyenda Then
            tmpArr.Add(DevuelveNodoLeyendas)
        End If
        Return tmpArr.ToArray
    End Function


    ''' <summary>
    ''' Performs the same build and serialization as AgregaNodoNotariosPublicos, but returns only
    ''' the notary element, without legends.
    ''' </summary>
    Private Function DevuelveNodoNotarios() As XmlElement

        Dim _doc As New XmlDocument

        Try
            With cNotarios
                .Version = "1.0"
                .DatosNotario = cDatosNotario
                .DatosOperacion = cDatosOperacion
                .DescInmuebles = cDescInmuebles
                .DatosAdquiriente = cDatosAdquiriente
                .DatosEnajenante = cDatosEnajenante
                Dim xmlAgregar As String = SerializarNotarios(cNotarios)
                _doc.Load(xmlAgregar)
                If System.IO.File.Exists(xmlAgregar) Then System.IO.File.Delete(xmlAgregar)
            End With

        Catch ex As Exception
            Throw
        End Try

        _doc.GetElementsByTagName("notariospublicos:NotariosPublicos")(0).Attributes.RemoveNamedItem("xmlns:notariospublicos")

        Return _doc.DocumentElement

    End Function

    ''' <summary>
    ''' Returns the path of a temp file holding the serialized notary complement; the caller loads
    ''' that file and deletes it.
    ''' </summary>
    Private Function SerializarNotarios(notario As NotariosPublicos) As String
        Dim w As XmlTextWriter
        Dim s As XmlSerializer = Nothing
        Dim s_NS As XmlSerializerNamespaces ' namespaces

        Dim cur_dir As String = Environment.CurrentDirectory
        ' GetTempFileName creates an empty file. It is removed so the writer below creates the
        ' file anew at that path.
        Dim doc_dir As String = System.IO.Path.GetTempFileName
        If System.IO.File.Exists(doc_dir) Then System.IO.File.Delete(doc_dir)

        w = New XmlTextWriter(doc_dir, System.Text.Encoding.UTF8)

        s_NS = New XmlSerializerNamespaces()
        ' Registering the prefix makes elements serialize as notariospublicos:..., and the
        ' tag-name lookups in the callers depend on that.
        s_NS.Add("notariospublicos", "http://www.sat.gob.mx/notariospublicos")
        s = New XmlSerializer(GetType(NotariosPublicos))

        SerializaEnTemporal(s, w, notario, s_NS, doc_dir)
        ' Closing flushes the UTF-8 output before the caller loads the file.
        w.Close()

        s = Nothing
        w = Nothing
        s_NS = Nothing

        Return doc_dir
    End Function

    ''' <summary>
    ''' Writes into the existing cDatosNotario, so repeated calls overwrite the values rather than
    ''' add to them.
    ''' </summary>
    Public Sub AgregaNotario(NumNotaria As String, CURP As String, EntidadFederativa As String, Adscripcion As String)

        With cDatosNotario
            .NumNotaria = NumNotaria
            .CURP = CURP
            .EntidadFederativa = EntidadFederativa
            .Adscripcion = Adscripcion
        End With


    End Sub

    ''' <summary>
    ''' The amounts are stored as given, without rounding, and the date is kept as the text passed
    ''' in.
    ''' </summary>
    Public Sub AgregaDatosDeOperacion(NumInstrumentoNotarial As String, FechaInstNotarial As String, Subtotal As Double, IVA As Double, MontoOperacion As Double)
        With cDatosOperacion
            .NumInstrumentoNotarial = NumInstrumentoNotarial
            .FechaInstNotarial = FechaInstNotarial
            .Subtotal = Subtotal
            .IVA = IVA
            .MontoOperacion = MontoOperacion
        End With
    End Sub

    ''' <summary>
    ''' Each call appends to Inmuebles and replaces cDescInmuebles with a fresh array of all
    ''' properties so far; after three calls it holds three entries.
    ''' </summary>
    Public Sub AgregaInmueble(TipoInmueble As String, Calle As String, NoInterior As String, NoExterior As String, Colonia As String, Localidad As String, Referencia As String, Municipio As String, Estado As String, Pais As String, CodigoPostal As String)
        Inmuebles.Add(New NotariosPublicosDescInmueble() _
                          With {.TipoInmueble = TipoInmueble,
                                .Calle = Calle,
                                .NoInterior = NoInterior,
                                .NoExterior = NoExterior,
                                .Colonia = Colonia,
                                .Localidad = Localidad,
                                .Referencia = Referencia,
                                .Municipio = Municipio,
                                .Estado = Estado,
                                .Pais = Pais,
                                .CodigoPostal = CodigoPostal})
        cDescInmuebles = Inmuebles.ToArray
    End Sub

    ''' <summary>
    ''' Adds a seller co-owner and refreshes Enajenante's array with every entry so far. Porcentaje
    ''' is kept as text.
    ''' </summary>
    Public Sub AgregaDatosEnajenanteCopSC(RFC As String, CURP As String, Nombre As String, ApellidoPaterno As String, ApellidoMaterno As String, Porcentaje As String)
        EnajenanteHijo.Add(New NotariosPublicosDatosEnajenanteDatosEnajenantesCopSCDatosEnajenanteCopSC _
                               With {.RFC = RFC,
                                     .CURP = CURP,
                                     .Nombre = Nombre,
                                     .ApellidoPaterno = ApellidoPaterno,
                                     .ApellidoMaterno = ApellidoMaterno,
                                     .Porcentaje = Porcentaje})
        Enajenante.DatosEnajenanteCopSC = EnajenanteHijo.ToArray
    End Sub

    ''' <summary>
    ''' Sets the seller's Item choice to the co-owner object built by AgregaDatosEnajenanteCopSC.
    ''' </summary>
    Public Sub AgregaDatosEnajenanteVarios(CoproSocConyugalE As NotariosPublicosDatosEnajenanteCoproSocConyugalE)
        cDatosEnajenante.CoproSocConyugalE = CoproSocConyugalE
        cDatosEnajenante.Item = Enajenante
    End Sub

    ''' <summary>
    ''' Lets the caller supply any object for Item, as an alternative to the co-owner list.
    ''' </summary>
    Public Sub AgregaDatosEnajenante(CoproSocConyugalE As NotariosPublicosDatosEnajenanteCoproSocConyugalE, Obj As Object)
        cDatosEnajenante.CoproSocConyugalE = CoproSocConyugalE
        cDatosEnajenante.Item = Obj
    End Sub

    ''' <summary>
    ''' Mirrors the seller version: appends an acquirer co-owner and refreshes Adquiriente's array.
    ''' </summary>
    Public Sub AgregaDatosAdquirientesCopSC(RFC As String, CURP As String, Nombre As String, ApellidoPaterno As String, ApellidoMaterno As String, Porcentaje As String)
        AdquirienteHijo.Add(New NotariosPublicosDatosAdquirienteDatosAdquirientesCopSCDatosAdquirienteCopSC _
                                With {.RFC = RFC,
                                      .CURP = CURP,
                                      .Nombre = Nombre,
                                      .ApellidoPaterno = ApellidoPaterno,
                                      .ApellidoMaterno = ApellidoMaterno,
                                      .Porcentaje = Porcentaje})
        Adquiriente.DatosAdquirienteCopSC = AdquirienteHijo.ToArray
    End Sub

    ''' <summary>
    ''' Sets the acquirer's Item choice to the co-owner object built by
    ''' AgregaDatosAdquirientesCopSC.
    ''' </summary>
    Public Sub AgregaDatosAdquirienteVarios(CoproSocConyugalE As NotariosPublicosDatosAdquirienteCoproSocConyugalE)
        cDatosAdquiriente.CoproSocConyugalE = CoproSocConyugalE
        cDatosAdquiriente.Item = Adquiriente
    End Sub

    ''' <summary>
    ''' Lets the caller supply any object for the acquirer's Item.
    ''' </summary>
    Public Sub AgregaDatosAdquiriente(CoproSocConyugalE As NotariosPublicosDatosAdquirienteCoproSocConyugalE, Obj As Object)
        cDatosAdquiriente.CoproSocConyugalE = CoproSocConyugalE
        cDatosAdquiriente.Item = Obj
    End Sub

    ''' <summary>
    ''' Uses the same temp-file serialization as SerializarNotarios but with the iedu prefix, which
    ''' the tag lookup in DevuelveNodoIEDU needs.
    ''' </summary>
    Private Function SerializarIEDU(Escuela As instEducativas) As String
        Dim w As XmlTextWriter
        Dim s As XmlSerializer = Nothing
        Dim s_NS As XmlSerializerNamespaces ' namespaces

        Dim cur_dir As String = Environment.CurrentDirectory
        Dim doc_dir As String = System.IO.Path.GetTempFileName
        If System.IO.File.Exists(doc_dir) Then System.IO.File.Delete(doc_dir)

        w = New XmlTextWriter(doc_dir, System.Text.Encoding.UTF8)

        s_NS = New XmlSerializerNamespaces()
        s_NS.Add("iedu", "http://www.sat.gob.mx/iedu")
        s = New XmlSerializer(GetType(instEducativas))

        SerializaEnTemporal(s, w, Escuela, s_NS, doc_dir)
        w.Close()

        s = Nothing
        w = Nothing
        s_NS = Nothing

        Return doc_dir
    End Function


    ''' <summary>
    ''' Returns a one-element XmlElement array holding the school complement with its prefix
    ''' declaration removed.
    ''' </summary>
    Public Function DevuelveNodoIEDU(Escuela As instEducativas)

        Dim _doc As New XmlDocument
        Try
            ' The flag is set only after the serialized complement loads.
            Dim xmlAgregar As String = SerializarIEDU(Escuela)
            _doc.Load(xmlAgregar)
            mTieneEscuela = True
            If System.IO.File.Exists(xmlAgregar) Then System.IO.File.Delete(xmlAgregar)

        Catch ex As Exception
            Throw
        End Try
        ' Failures are rethrown above, so this lookup runs only on a loaded document.
        _doc.GetElementsByTagName("iedu:instEducativas")(0).Attributes.RemoveNamedItem("xmlns:iedu")
        Dim tmpArr As New List(Of XmlElement)
        tmpArr.Add(_doc.DocumentElement)
        Return tmpArr.ToArray

    End Function

    ''' <summary>
    ''' Appends the iedu namespace and XSD pair to the root schemaLocation and saves in place. As in
    ''' the notary version, the attribute must already exist.
    ''' </summary>
    Private Sub AgregaSchemaLocationEscuela(cfdi As String)

        Dim doc As XDocument = XDocument.Load(cfdi)

        Dim y = doc.Root.Attributes.FirstOrDefault(
                Function(x)
                    Return x.Name.LocalName.Equals("schemaLocation")
                End Function
            )

        Dim nodoescuela As String = "http://www.sat.gob.mx/iedu " +
                    "http://www.sat.gob.mx/sitio_internet/cfd/iedu/iedu.xsd"
        y.SetValue(y.Value + " " + nodoescuela)

        doc.Save(cfdi)

    End Sub

#End Region
#Region "PorCuentadeTerceros"
    ''' <summary>
    ''' Agregar schemalocation al nodo de porcuenta de terceros y devuelve la cadena
    ''' </summary>
    ''' <param name="cfdi"></param>
    ''' <remarks></remarks>
    Private Sub AgregaSchemaLocationTerceros11(cfdi As String)
        ' Appends the third-party namespace and version 1.1 XSD pair. A missing schemaLocation
        ' attribute makes y Nothing, and SetValue then throws.
        Dim doc As XDocument = XDocument.Load(cfdi)

        Dim y = doc.Root.Attributes.FirstOrDefault(
            Function(x)
                Return x.Name.LocalName.Equals("schemaLocation")
            End Function)

        Dim nodoterceros As String = "http://www.sat.gob.mx/terceros " + "http://www.sat.gob.mx/sitio_internet/cfd/terceros/terceros11.xsd"
        y.SetValue(y.Value + " " + nodoterceros)

        doc.Save(cfdi)
    End Sub

    ''' <summary>
    ''' Uses the same temp-file serialization with the terceros prefix; the caller deletes the
    ''' returned file.
    ''' </summary>
    Private Function SerializarPorTerceros(PorTerceros As PorCuentadeTerceros) As String
        Dim w As XmlTextWriter
        Dim s As XmlSerializer = Nothing
        Dim s_NS As XmlSerializerNamespaces ' namespaces

        Dim cur_dir As String = Environment.CurrentDirectory
        Dim doc_dir As String = System.IO.Path.GetTempFileName
        If System.IO.File.Exists(doc_dir) Then System.IO.File.Delete(doc_dir)

        w = New XmlTextWriter(doc_dir, System.Text.Encoding.UTF8)

        s_NS = New XmlSerializerNamespaces()
        s_NS.Add("terceros", "http://www.sat.gob.mx/terceros")
        s = New XmlSerializer(GetType(PorCuentadeTerceros))

        SerializaEnTemporal(s, w, PorTerceros, s_NS, doc_dir)
        w.Close()

        s = Nothing
        w = Nothing
        s_NS = Nothing

        Return doc_dir
    End Function

    ''' <summary>
    ''' Sets mTienePorTerceros once the complement loads, and returns a one-element XmlElement array
    ''' holding it.
    ''' </summary>
    Public Function DevuelveNodoPorTerceros(PorTerceros As PorCuentadeTerceros)

        Dim _doc As New XmlDocument
        Try
            ' Set only after the serialized complement loads.
            Dim xmlAgregar As String = SerializarPorTerceros(PorTerceros)
            _doc.Load(xmlAgregar)
            mTienePorTerceros = True
            If System.IO.File.Exists(xmlAgregar) Then System.IO.File.Delete(xmlAgregar)

        Catch ex As Exception
            Throw
        End Try
        ' Failures are rethrown above, so this lookup runs only on a loaded document.
        _doc.GetElementsByTagName("terceros:PorCuentadeTerceros")(0).Attributes.RemoveNamedItem("xmlns:terceros")
        Dim tmpArr As New List(Of XmlElement)
        tmpArr.Add(_doc.DocumentElement)
        Return tmpArr.ToArray

    End Function


#End Region

#Region "Divisas"
    ''' <summary>
    ''' Appends the currency complement's namespace and XSD pair to the root schemaLocation and
    ''' saves the file in place; the root must already have that attribute.
    ''' </summary>
    Private Sub AgregaSchemaLocationDivisas(cfdi As String)
        Dim doc As XDocument = XDocument.Load(cfdi)

        Dim y = doc.Root.Attributes.FirstOrDefault(
            Function(x)
                Return x.Name.LocalName.Equals("schemaLocation")
            End Function)

        Dim nododivisas As String = "http://www.sat.gob.mx/divisas " + "http://www.sat.gob.mx/sitio_internet/cfd/divisas/divisas.xsd"
        y.SetValue(y.Value + " " + nododivisas)

        doc.Save(cfdi)
    End Sub
#End Region

End Class
