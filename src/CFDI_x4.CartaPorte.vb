' Collects the data for three optional parts of a CFDI_x4 document: local taxes, a
' partial-construction service and a CartaPorte 2.0 transport block. The data is kept in the
' class's shared fields. Child items are first staged in pending lists or objects. A later parent
' call copies them with ToArray and then clears the lists, so children must be added before the
' call that takes them in. Each XML node is made by serializing an object to a temporary file,
' loading that file into an XmlDocument, deleting the file and removing the prefix's xmlns
' declaration from the root. Separate routines load a saved CFDI file by path, append a
' namespace/XSD pair to its schemaLocation and save it again.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class CFDI_x4


    ''' <summary>
    ''' Adds one local withholding and then rebuilds the whole withholdings section of cImpLoc from
    ''' every entry in the list. Calling it again therefore resets the array and recalculates the
    ''' total rather than adding to the previous result. Math.Round rounds half to even, so an
    ''' amount of 0.125 is stored as "0.12".
    ''' </summary>
    Public Sub AgregaImpuestoLocalRetencion(TipoRetencion As String, Tasa As Double, ImporteRetencion As Double)
        ImpuestosLocalesRetencionesList.Add(New ImpuestosLocalesRetencionesLocales With {
                                            .ImpLocRetenido = TipoRetencion,
                                            .TasadeRetencion = Tasa,
                                            .Importe = FormatNumber(Math.Round(ImporteRetencion, 2), 2)})
        With cImpLoc
            .version = "1.0"
            ' The list always has at least the entry added just above, so this branch always runs.
            ' The total is the sum of all entries so far, for example 10.00 plus 5.50 gives
            ' "15.50".
            If ImpuestosLocalesRetencionesList.Count > 0 Then
                .RetencionesLocales = ImpuestosLocalesRetencionesList.ToArray
                .TotaldeRetenciones = FormatNumber(ImpuestosLocalesRetencionesList.Sum(Function(x) x.Importe), 2)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works exactly like AgregaImpuestoLocalRetencion, but the rate arrives as a String and is
    ''' assigned unchanged.
    ''' </summary>
    Public Sub AgregaImpuestoLocalRetencion2(TipoRetencion As String, Tasa As String, ImporteRetencion As Double)
        ImpuestosLocalesRetencionesList.Add(New ImpuestosLocalesRetencionesLocales With {
                                            .ImpLocRetenido = TipoRetencion,
                                            .TasadeRetencion = Tasa,
                                            .Importe = FormatNumber(Math.Round(ImporteRetencion, 2), 2)})
        With cImpLoc
            .version = "1.0"
            If ImpuestosLocalesRetencionesList.Count > 0 Then
                .RetencionesLocales = ImpuestosLocalesRetencionesList.ToArray
                .TotaldeRetenciones = FormatNumber(ImpuestosLocalesRetencionesList.Sum(Function(x) x.Importe), 2)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The transfer counterpart of AgregaImpuestoLocalRetencion: each call appends a transfer,
    ''' replaces TrasladosLocales with a copy of the full list and recomputes TotaldeTraslados over
    ''' all entries.
    ''' </summary>
    Public Sub AgregaImpuestoLocalTraslado(TipoTraslado As String, Tasa As Double, ImporteTraslado As Double)
        ImpuestosLocalesTrasladosList.Add(New ImpuestosLocalesTrasladosLocales With {
                                          .ImpLocTrasladado = TipoTraslado,
                                          .TasadeTraslado = Tasa,
                                          .Importe = FormatNumber(Math.Round(ImporteTraslado, 2), 2)})
        With cImpLoc
            .version = "1.0"
            If ImpuestosLocalesTrasladosList.Count > 0 Then
                .TrasladosLocales = ImpuestosLocalesTrasladosList.ToArray
                .TotaldeTraslados = FormatNumber(ImpuestosLocalesTrasladosList.Sum(Function(x) x.Importe), 2)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same as AgregaImpuestoLocalTraslado, except that the rate is passed through as a String.
    ''' </summary>
    Public Sub AgregaImpuestoLocalTraslado2(TipoTraslado As String, Tasa As String, ImporteTraslado As Double)
        ImpuestosLocalesTrasladosList.Add(New ImpuestosLocalesTrasladosLocales With {
                                          .ImpLocTrasladado = TipoTraslado,
                                          .TasadeTraslado = Tasa,
                                          .Importe = FormatNumber(Math.Round(ImporteTraslado, 2), 2)})
        With cImpLoc
            .version = "1.0"
            If ImpuestosLocalesTrasladosList.Count > 0 Then
                .TrasladosLocales = ImpuestosLocalesTrasladosList.ToArray
                .TotaldeTraslados = FormatNumber(ImpuestosLocalesTrasladosList.Sum(Function(x) x.Importe), 2)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns Nothing when there is no permit number. Otherwise it returns the permit element,
    ''' followed by the legend node when mTieneLeyenda is set. Errors from serializing or loading
    ''' are passed to the caller.
    ''' </summary>
    Private Function AgregaNodoServicioParcial()
        Dim xml As New XmlDocument
        Dim ls As List(Of XmlElement)
        Try
            With cServicioParcial
                Dim NuevoPP As String
                ' With VB's = operator a Nothing string also equals "", so an unset permit number
                ' makes the method skip the node.
                If cServicioParcial.NumPerLicoAut = "" Then
                    Return Nothing
                End If
                NuevoPP = SerializarServicioParcial(cServicioParcial)
                ' The temporary file is deleted only after it has been loaded, because the
                ' XmlDocument reads from that path.
                xml.Load(NuevoPP)
                If File.Exists(NuevoPP) Then
                    File.Delete(NuevoPP)
                End If
            End With
        Catch ex As Exception
            Throw
        End Try
        ' Assumes the serialized root is named servicioparcial:parcialesconstruccion. Index 0
        ' picks the first match, and the prefix declaration is removed from it.
        xml.GetElementsByTagName("servicioparcial:parcialesconstruccion")(0).Attributes.RemoveNamedItem("xmlns:servicioparcial")
        ls = New List(Of XmlElement)
        ls.Add(xml.DocumentElement)
        If mTieneLeyenda Then
            ls.Add(DevuelveNodoLeyendas)
        End If
        ' The function has no declared return type, so it returns an XmlElement array as Object.
        ' The caller gets either Nothing or one or two elements.
        Return ls.ToArray
    End Function

    ''' <summary>
    ''' Same serialize, load, delete and strip sequence as AgregaNodoServicioParcial, but there is
    ''' no empty-permit check and no legend. It always serializes cServicioParcial and returns only
    ''' the root element.
    ''' </summary>
    Private Function DevuelveNodoServiciosParciales() As XmlElement
        Dim xml As New XmlDocument
        Try
            Dim NuevoCP As String
            NuevoCP = SerializarServicioParcial(cServicioParcial)
            xml.Load(NuevoCP)
            If File.Exists(NuevoCP) Then
                File.Delete(NuevoCP)
            End If
        Catch ex As Exception
            Throw
        End Try

        xml.GetElementsByTagName("servicioparcial:parcialesconstruccion")(0).Attributes.RemoveNamedItem("xmlns:servicioparcial")
        Return xml.DocumentElement
    End Function

    ''' <summary>
    ''' Fills cDomicilioInmueble first, so Inmueble is given the address passed in this call.
    ''' Omitted optional address parts are stored as "".
    ''' </summary>
    Public Sub AgregaServicioParcial(Version As String, NumPerLicoAut As String, Calle As String, Municipio As String, Estado As String, CodigoPostal As String, Optional NoExterior As String = "",
                                     Optional NoInterior As String = "", Optional Colonia As String = "", Optional Localidad As String = "", Optional Referencia As String = "")
        AgregaDomicilioInmueble(Calle, Municipio, Estado, CodigoPostal, NoExterior, NoInterior, Colonia, Localidad, Referencia)
        With cServicioParcial
            .Version = Version
            .NumPerLicoAut = NumPerLicoAut
            .Inmueble = cDomicilioInmueble
        End With
    End Sub

    Private Sub AgregaDomicilioInmueble(Calle As String, Municipio As String, Estado As String, CodigoPostal As String, Optional NoExterior As String = "",
                                     Optional NoInterior As String = "", Optional Colonia As String = "", Optional Localidad As String = "", Optional Referencia As String = "")
        With cDomicilioInmueble
            .Calle = Calle
            .Municipio = Municipio
            .Estado = Estado
            .CodigoPostal = CodigoPostal
            .NoExterior = NoExterior
            .NoInterior = NoInterior
            .Colonia = Colonia
            .Localidad = Localidad
            .Referencia = Referencia
        End With
    End Sub
    ''' <summary>
    ''' Returns the path of a temporary file holding the serialized object, and the caller is
    ''' responsible for deleting it. Path.GetTempFileName creates an empty file, which is removed so
    ''' that XmlTextWriter can write a new UTF-8 file under the same unique name.
    ''' </summary>
    Private Function SerializarServicioParcial(ServicioParcial As parcialesconstruccion) As String
        Dim NomArchivo As String
        Dim _Dirtmp As String
        Dim sDirCart As String

        Dim _Tw As XmlTextWriter
        Dim Sr As XmlSerializerNamespaces
        Dim MyXml As XmlSerializer = Nothing

        _Dirtmp = Environment.CurrentDirectory
        sDirCart = Path.GetTempFileName

        NomArchivo = sDirCart

        If File.Exists(NomArchivo) Then File.Delete(NomArchivo)
        _Tw = New XmlTextWriter(NomArchivo, System.Text.Encoding.UTF8)
        Sr = New XmlSerializerNamespaces()

        ' Maps the "servicioparcial" prefix to the service namespace so that the serialized
        ' elements carry that prefix. The xmlns declaration this adds is what callers later
        ' remove.
        Sr.Add("servicioparcial", "http://www.sat.gob.mx/servicioparcialconstruccion")
        MyXml = New XmlSerializer(GetType(parcialesconstruccion))

        'GENERA EL ARCHIVO TEMPORAL CON LA INFO NUEVA
        SerializaEnTemporal(MyXml, _Tw, ServicioParcial, Sr, NomArchivo)
        ' The writer is closed before the path is returned so that the content is flushed and the
        ' file can be opened by XmlDocument.Load.
        _Tw.Close()
        MyXml = Nothing
        _Tw = Nothing
        Sr = Nothing

        SerializarServicioParcial = NomArchivo

    End Function

    ''' <summary>
    ''' Precondition: the root of the file at cfdi must already have an attribute whose local name
    ''' is schemaLocation, in any namespace. The new pair is appended after a space, and the file is
    ''' overwritten. Each call appends again, so calling it twice duplicates the pair.
    ''' </summary>
    Private Sub AgregaSchemaLocationServicioParcial(cfdi As String)
        Dim doc As XDocument = XDocument.Load(cfdi)


        Dim targetAttribute = From attribute In doc.Root.Attributes
                              Where attribute.Name.LocalName.Equals("schemaLocation")

        Dim LocationAttribute = targetAttribute.FirstOrDefault
        Dim NewLocation As String = "http://www.sat.gob.mx/servicioparcialconstruccion http://www.sat.gob.mx/sitio_internet/cfd/servicioparcialconstruccion/servicioparcialconstruccion.xsd"
        LocationAttribute.SetValue(LocationAttribute.Value & " " & NewLocation)

        doc.Save(cfdi)
    End Sub

    Private Function DevuelveNodoCartaPorte() As XmlElement
        Dim xml As New XmlDocument
        Try
            ' A non-blank Glb_CartaPorte_Jkr string is used as ready-made CartaPorte XML instead
            ' of serializing cCartaPorte. Trim and Len treat Nothing as an empty string, so an
            ' unset value falls through to the serialization branch.
            If Len(Trim(CfdiTimbrar.Glb_CartaPorte_Jkr)) > 0 Then
                xml.LoadXml(CfdiTimbrar.Glb_CartaPorte_Jkr)
            Else
                Dim NuevoCP As String
                NuevoCP = SerializarCartaPorte(cCartaPorte)
                xml.Load(NuevoCP)
                If File.Exists(NuevoCP) Then
                    File.Delete(NuevoCP)
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
        ' The xmlns:cartaporte20 declaration is removed only from the node this class serialized
        ' itself. XML supplied through Glb_CartaPorte_Jkr is returned as it was parsed.
        If Not (Len(Trim(CfdiTimbrar.Glb_CartaPorte_Jkr)) > 0) Then
            xml.GetElementsByTagName("cartaporte20:CartaPorte")(0).Attributes.RemoveNamedItem("xmlns:cartaporte20")
        End If
        Return xml.DocumentElement
    End Function

    ''' <summary>
    ''' Follows the same temp-file pattern as SerializarCartaPorte, but the serializer is built for
    ''' the XmlDocument type. The returned path must be deleted by the caller.
    ''' </summary>
    Private Function SerializarCartaPorteStr(Carta As XmlDocument) As String
        Dim NomArchivo As String
        Dim _Dirtmp As String
        Dim sDirCart As String

        Dim _Tw As XmlTextWriter
        Dim Sr As XmlSerializerNamespaces
        Dim MyXml As XmlSerializer = Nothing

        _Dirtmp = Environment.CurrentDirectory
        sDirCart = Path.GetTempFileName

        NomArchivo = sDirCart

        If File.Exists(NomArchivo) Then File.Delete(NomArchivo)
        _Tw = New XmlTextWriter(NomArchivo, System.Text.Encoding.UTF8)
        Sr = New XmlSerializerNamespaces()

        Sr.Add("cartaporte20", "http://www.sat.gob.mx/CartaPorte20")
        MyXml = New XmlSerializer(GetType(XmlDocument))

        'GENERA EL ARCHIVO TEMPORAL CON LA INFO NUEVA
        SerializaEnTemporal(MyXml, _Tw, Carta, Sr, NomArchivo)
        _Tw.Close()
        MyXml = Nothing
        _Tw = Nothing
        Sr = Nothing

        SerializarCartaPorteStr = NomArchivo

    End Function

    ''' <summary>
    ''' Serializes a CartaPorte object to a new temporary file with the cartaporte20 prefix and
    ''' returns that path. DevuelveNodoCartaPorte loads the file and then deletes it.
    ''' </summary>
    Private Function SerializarCartaPorte(Carta As CartaPorte) As String
        Dim NomArchivo As String
        Dim _Dirtmp As String
        Dim sDirCart As String

        Dim _Tw As XmlTextWriter
        Dim Sr As XmlSerializerNamespaces
        Dim MyXml As XmlSerializer = Nothing

        _Dirtmp = Environment.CurrentDirectory
        sDirCart = Path.GetTempFileName

        NomArchivo = sDirCart

        If File.Exists(NomArchivo) Then File.Delete(NomArchivo)
        _Tw = New XmlTextWriter(NomArchivo, System.Text.Encoding.UTF8)
        Sr = New XmlSerializerNamespaces()

        Sr.Add("cartaporte20", "http://www.sat.gob.mx/CartaPorte20")
        MyXml = New XmlSerializer(GetType(CartaPorte))

        'GENERA EL ARCHIVO TEMPORAL CON LA INFO NUEVA
        SerializaEnTemporal(MyXml, _Tw, Carta, Sr, NomArchivo)
        _Tw.Close()
        MyXml = Nothing
        _Tw = Nothing
        Sr = Nothing

        SerializarCartaPorte = NomArchivo

    End Function

    ''' <summary>
    ''' Same append-and-save step as AgregaSchemaLocationServicioParcial, but it adds the
    ''' CartaPorte20 namespace and XSD pair. It has the same requirement for an existing
    ''' schemaLocation attribute on the root.
    ''' </summary>
    Private Sub AgregaSchemaLocationCartaPorte(cfdi As String)
        Dim doc As XDocument = XDocument.Load(cfdi)


        Dim targetAttribute = From attribute In doc.Root.Attributes
                              Where attribute.Name.LocalName.Equals("schemaLocation")

        Dim LocationAttribute = targetAttribute.FirstOrDefault
        Dim NewLocation As String = "http://www.sat.gob.mx/CartaPorte20 http://www.sat.gob.mx/sitio_internet/cfd/CartaPorte/CartaPorte20.xsd"
        LocationAttribute.SetValue(LocationAttribute.Value & " " & NewLocation)

        doc.Save(cfdi)
    End Sub
    ''' <summary>
    ''' Creates a new address object each time. It is consumed by the next
    ''' AgregaCartaPorteUbicacion20 call, which attaches it and then clears the field, so this must
    ''' be called before that method.
    ''' </summary>
    Public Sub AgregaCartaPorteUbicacionDomicilio20(Calle As String, NumeroExterior As String, NumeroInterior As String, Colonia As String, Localidad As String, Referencia As String, Municipio As String, Estado As String, Pais As String, CodigoPostal As String)
        UbicacionDomicilio20 = New CartaPorteUbicacionDomicilio
        With UbicacionDomicilio20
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
    ''' Builds one location, attaches the pending address and adds the location to
    ''' UbicacionesCartaPorte20. Each optional value sets its Specified flag only when given,
    ''' because XmlSerializer leaves out a member whose matching Specified flag is False.
    ''' </summary>
    Public Sub AgregaCartaPorteUbicacion20(TipoUbicacion As String, IDUbicacion As String, RFCRemitenteDestinatario As String, NombreRemitenteDestinatario As String, NumRegIdTrib As String, ResidenciaFiscal As String,
                                           NumEstacion As String, NombreEstacion As String, NavegacionTrafico As String, FechaHoraSalidaLlegada As Date, TipoEstacion As String, DistanciaRecorrida As Double)
        Ubicacion20 = New CartaPorteUbicacion
        With Ubicacion20
            .Domicilio = UbicacionDomicilio20
            .TipoUbicacion = TipoUbicacion
            .IDUbicacion = IDUbicacion
            .RFCRemitenteDestinatario = RFCRemitenteDestinatario
            .NombreRemitenteDestinatario = NombreRemitenteDestinatario
            .NumRegIdTrib = NumRegIdTrib
            If Not ResidenciaFiscal = "" Then
                .ResidenciaFiscal = ResidenciaFiscal
                .ResidenciaFiscalSpecified = True
            End If
            If Not NumEstacion = "" Then
                .NumEstacion = NumEstacion
                .NumEstacionSpecified = True
            End If
            .NombreEstacion = NombreEstacion
            If Not NavegacionTrafico = "" Then
                .NavegacionTrafico = NavegacionTrafico
            End If

            ' NavegacionTrafico is assigned only when it is non-empty, and the flag follows the
            ' same test.
            .NavegacionTraficoSpecified = IIf(NavegacionTrafico = "", False, True)
            .FechaHoraSalidaLlegada = FechaHoraSalidaLlegada
            .TipoEstacion = TipoEstacion
            ' TipoEstacion is always assigned, but it is flagged for output only when it is
            ' non-empty.
            If Not TipoEstacion = "" Then
                .TipoEstacionSpecified = True
            End If
            .DistanciaRecorrida = DistanciaRecorrida
            ' A distance of exactly 0 is treated as absent, so the attribute is omitted.
            If Not DistanciaRecorrida = 0 Then .DistanciaRecorridaSpecified = True
        End With
        UbicacionesCartaPorte20.Add(Ubicacion20)
        ' Both fields are cleared so that the next location starts without this one's address. If
        ' no new address is added, the next location's Domicilio is Nothing.
        UbicacionDomicilio20 = Nothing
        Ubicacion20 = Nothing
    End Sub

    ''' <summary>
    ''' Stages one quantity row for the next AgregaCartaPorteMercancia20 call. FormatNumber with 6
    ''' decimals turns 2.5 into "2.500000". CvesTransporte is flagged for output only when it is not
    ''' blank.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciaCantidadTransporta20(Cantidad As Double, IDOrigen As String, IDDestino As String, CvesTransporte As String)
        Dim EsteItem As New CartaPorteMercanciasMercanciaCantidadTransporta
        With EsteItem
            .Cantidad = FormatNumber(Cantidad, 6)
            .IDOrigen = IDOrigen
            .IDDestino = IDDestino
            .CvesTransporte = CvesTransporte
            .CvesTransporteSpecified = IIf(CvesTransporte = "", False, True)
        End With

        MercanciaCantidadTransporta20.Add(EsteItem)
    End Sub
    ''' <summary>
    ''' Stages one identification guide. It becomes part of the next merchandise item added, after
    ''' which the list is cleared.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciaGuiasIdentificacion20(NumeroGuiaIdentificacion As String, DescripGuiaIdentificacion As String, PesoGuiaIdentificacion As Double)
        Dim EsteItem As New CartaPorteMercanciasMercanciaGuiasIdentificacion
        With EsteItem
            .NumeroGuiaIdentificacion = NumeroGuiaIdentificacion
            .DescripGuiaIdentificacion = DescripGuiaIdentificacion
            .PesoGuiaIdentificacion = PesoGuiaIdentificacion
        End With
        MercanciaGuiasIdentificacion20.Add(EsteItem)
    End Sub

    ''' <summary>
    ''' Stages one customs document number for the next merchandise item.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciaPedimentos20(Pedimento As String)
        Dim EsteItem As New CartaPorteMercanciasMercanciaPedimentos
        With EsteItem
            .Pedimento = Pedimento
        End With
        MercanciaPedimentos20.Add(EsteItem)
    End Sub
    ''' <summary>
    ''' Replaces the single pending detail object. It is not cleared when a merchandise item takes
    ''' it, so later items keep this detail until the method is called again. NumPiezas of 0 is left
    ''' out of the output.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciaDetalle20(UnidadPesoMerc As String, PesoBruto As Double, PesoNeto As Double, PesoTara As Double, NumPiezas As Integer)
        MercanciaDetalle20 = New CartaPorteMercanciasMercanciaDetalleMercancia
        With MercanciaDetalle20
            .UnidadPesoMerc = UnidadPesoMerc
            .PesoBruto = PesoBruto
            .PesoNeto = PesoNeto
            .PesoTara = PesoTara
            .NumPiezas = NumPiezas
            .NumPiezasSpecified = IIf(NumPiezas = 0, False, True)
        End With
    End Sub


    ''' <summary>
    ''' Builds one merchandise item from its arguments and the staged child data. Quantity rows,
    ''' guides and customs documents must be added beforehand. Optional strings are flagged for
    ''' output only when non-empty, while ValorMercanciaSpecified is taken directly from the caller.
    ''' </summary>
    Public Sub AgregaCartaPorteMercancia20(BienesTransp As String, ClaveSTCC As String, Descripcion As String, Cantidad As Double, ClaveUnidad As String, Unidad As String, Dimensiones As String, MaterialPeligroso As String, CveMaterialPeligroso As String, Embalaje As String, DescripEmbalaje As String, PesoEnKg As Double, ValorMercancia As String, ValorMercanciaSpecified As Boolean, Moneda As String, FraccionArancelaria As String, UUIDComercioExt As String)
        Dim EsteItem As New CartaPorteMercanciasMercancia
        With EsteItem
            .BienesTransp = BienesTransp
            .ClaveSTCC = ClaveSTCC
            .Descripcion = Descripcion
            .Cantidad = Cantidad
            .ClaveUnidad = ClaveUnidad
            .Unidad = Unidad
            .Dimensiones = Dimensiones
            If Not MaterialPeligroso = "" Then
                .MaterialPeligroso = MaterialPeligroso
                .MaterialPeligrosoSpecified = True
            End If
            If Not CveMaterialPeligroso = "" Then
                .CveMaterialPeligroso = CveMaterialPeligroso
                .CveMaterialPeligrosoSpecified = True
            End If
            If Not Embalaje = "" Then
                .Embalaje = Embalaje
                .EmbalajeSpecified = True
            End If
            .DescripEmbalaje = DescripEmbalaje
            ' Weight is formatted to three decimals, so 12.5 becomes "12.500".
            .PesoEnKg = FormatNumber(PesoEnKg, 3)
            .ValorMercancia = ValorMercancia
            .ValorMercanciaSpecified = ValorMercanciaSpecified
            If Not Moneda = "" Then
                .Moneda = Moneda
                .MonedaSpecified = True
            End If
            If Not FraccionArancelaria = "" Then
                .FraccionArancelaria = FraccionArancelaria
                .FraccionArancelariaSpecified = True
            End If

            .UUIDComercioExt = UUIDComercioExt

            .DetalleMercancia = MercanciaDetalle20

            ' ToArray copies the pending lists into this item. This is why the lists can be
            ' cleared below without emptying the item's arrays.
            .CantidadTransporta = MercanciaCantidadTransporta20.ToArray
            .Pedimentos = MercanciaPedimentos20.ToArray
            .GuiasIdentificacion = MercanciaGuiasIdentificacion20.ToArray
        End With
        MercanciaLista20.Add(EsteItem)
        ' Clearing the lists starts the next merchandise item with no staged quantity rows, guides
        ' or customs documents.
        MercanciaCantidadTransporta20.Clear()
        MercanciaGuiasIdentificacion20.Clear()
        MercanciaPedimentos20.Clear()
    End Sub



    ''' <summary>
    ''' Sets values on the existing IdentificacionVehicular20 object instead of creating a new one.
    ''' AgregaCartaPorteMercanciasAutotransporte20 attaches that object.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasAutotransporteIdentificacionVehicular20(ConfigVehicular As String, PlacaVM As String, AnioModeloVM As Integer)
        With IdentificacionVehicular20
            .ConfigVehicular = ConfigVehicular
            .AnioModeloVM = AnioModeloVM
            .PlacaVM = PlacaVM
        End With
    End Sub

    ''' <summary>
    ''' Stages one trailer for the next AgregaCartaPorteMercanciasAutotransporte20 call.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasAutotransporteRemolque20(SubTipoRem As String, Placa As String)
        Dim EsteItem As New CartaPorteMercanciasAutotransporteRemolque
        With EsteItem
            .SubTipoRem = SubTipoRem
            .Placa = Placa
        End With
        Remolques20.Add(EsteItem)
    End Sub

    ''' <summary>
    ''' Fills the existing Seguros20 object. PrimaSeguro is flagged for output only when a non-empty
    ''' value is passed, and an empty value leaves any earlier premium unchanged.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasAutotransporteSeguros20(AseguraRespCivil As String, PolizaRespCivil As String, AseguraMedAmbiente As String, PolizaMedAmbiente As String, AseguraCarga As String, PolizaCarga As String, PrimaSeguro As String)
        With Seguros20
            .AseguraRespCivil = AseguraRespCivil
            .PolizaRespCivil = PolizaRespCivil
            .AseguraMedAmbiente = AseguraMedAmbiente
            .PolizaMedAmbiente = PolizaMedAmbiente
            .AseguraCarga = AseguraCarga
            .PolizaCarga = PolizaCarga
            If Not PrimaSeguro = "" Then
                .PrimaSeguro = PrimaSeguro
                .PrimaSeguroSpecified = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds a new motor-transport object from the staged trailers, vehicle identification and
    ''' insurance. Trailers, vehicle data and insurance must therefore be set before this call.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasAutotransporte20(PermSCT As String, NumPermisoSCT As String)
        Autotransporte20 = New CartaPorteMercanciasAutotransporte
        With Autotransporte20
            ' Remolques is set only when trailers exist. With no trailers the property stays
            ' Nothing rather than becoming an empty array.
            If Not Remolques20 Is Nothing Then
                If Not (Remolques20.Count = 0) Then
                    .Remolques = Remolques20.ToArray
                End If
            End If

            .IdentificacionVehicular = IdentificacionVehicular20
            .Seguros = Seguros20
            .PermSCT = PermSCT
            .NumPermisoSCT = NumPermisoSCT
        End With
        ' Trailers were copied by ToArray above, so clearing the list leaves this object's array
        ' intact and starts the next transport with none.
        Remolques20.Clear()
    End Sub

    ''' <summary>
    ''' Adds one container to ContenedorLista20. The list is only added to in this file.
    ''' </summary>
    Public Sub AgregaCartaPorteMercanciasTransporteMaritimoContenedor20(MatriculaContenedor As String, TipoContenedor As String, NumPrecinto As String)
        Dim EsteItem As New CartaPorteMercanciasTransporteMaritimoContenedor
        With EsteItem
            .MatriculaContenedor = MatriculaContenedor
            .TipoContenedor = TipoContenedor
            .NumPrecinto = NumPrecinto
        End With
        ContenedorLista20.Add(EsteItem)
    End Sub
End Class
