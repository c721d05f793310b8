' Builds an in-memory CFDI 4.0 Comprobante object graph that callers fill piece by piece and that
' CreaXML assembles for output. The public methods store header data, issuer, recipient, groups of
' related UUIDs and per-concept taxes in private fields and lists, usually rebuilding an array
' from a growing list on every call. CreaXML copies those fields onto cComprobante and drops the
' Impuestos node when it holds no taxes. It then gathers one XmlElement per active complement,
' triggered either by a non-Nothing object, a filled key field or an mTiene flag. Call Comprobante
' first, because it replaces cImpuestos, and make each group's AgregaCFDIRelacionado calls before
' the CFDIRelacionados call that closes that group.
Imports lib_r
Imports eReglas.classComprobante.Schemma

<ComClass(CFDI_x4.ClassId, CFDI_x4.InterfaceId, CFDI_x4.EventsId)>
Partial Public Class CFDI_x4
#Region "Declaraciones"
    ''' <summary>
    ''' Root object that Comprobante fills and CreaXML completes and returns; CreaXML writes into
    ''' this same instance, so calling it again overwrites the earlier Emisor, Receptor, Conceptos
    ''' and Complemento.
    ''' </summary>
    Private cComprobante As New Comprobante
    ''' <summary>
    ''' Stays Nothing until InformacionGlobal is called, and CreaXML attaches it only when set, so a
    ''' document without global information omits the node.
    ''' </summary>
    Private cInformacionGlobal As ComprobanteInformacionGlobal
    Private cEmisor As New ComprobanteEmisor
    ''' <summary>
    ''' Array copy of _CFDIRelacionados, rebuilt by each CFDIRelacionados call; while it is Nothing,
    ''' CreaXML leaves CfdiRelacionados untouched.
    ''' </summary>
    Private cCFDIRelacionados As ComprobanteCfdiRelacionados()
    ''' <summary>
    ''' UUIDs of the group still being built; CFDIRelacionados stores this array reference in the
    ''' new group.
    ''' </summary>
    Private cCFDIRelacionado As ComprobanteCfdiRelacionadosCfdiRelacionado()
    Private cReceptor As New ComprobanteReceptor
    Private cConceptos As ComprobanteConcepto()
    ''' <summary>
    ''' One shared tax holder for concepts, whose Traslados and Retenciones arrays are replaced from
    ''' TrasladosDelProducto and RetencionesDelProducto on every Agrega...DelProducto call.
    ''' </summary>
    Private cImpuestosDelProducto As New ComprobanteConceptoImpuestos
    ''' <summary>
    ''' Replaced by a fresh instance on every Comprobante call; CreaXML emits it only when its
    ''' Traslados or Retenciones array is set.
    ''' </summary>
    Private cImpuestos As New ComprobanteImpuestos
    Private cComplemento As New ComprobanteComplemento
    Private cSchemma As String
    Private Tasa As Double

    Private cImpLoc As New ImpuestosLocales
    ''' <summary>
    ''' These complement objects exist from construction, so CreaXML decides whether to emit them by
    ''' a key field (NumPerLicoAut, noAutorizacion, NumNotaria) rather than by a Nothing check.
    ''' </summary>
    Private cDonatarias As New Donatarias
    Private cServicioParcial As New parcialesconstruccion
    Private cDomicilioInmueble As New parcialesconstruccionInmueble
    Private cNotarios As New NotariosPublicos
    Private cDescInmuebles As NotariosPublicosDescInmueble()
    Private cDatosNotario As New NotariosPublicosDatosNotario
    Private cDatosOperacion As New NotariosPublicosDatosOperacion
    Private cDatosEnajenante As New NotariosPublicosDatosEnajenante
    Private cDatosAdquiriente As New NotariosPublicosDatosAdquiriente
    Private cDivisas As Divisas
    Private cINE As INE
    Private cEntidadINE As INEEntidad()
    Private cContabilidadINE As INEEntidadContabilidad()
    ''' <summary>
    ''' CreaXML uses these flags as the only trigger for the INE, ComercioExterior, Leyendas and
    ''' Detallista complements; filling the matching objects without setting the flag emits nothing.
    ''' </summary>
    Private mTieneINE As Boolean = False
    Private mTieneEscuela As Boolean = False
    Private mTienePorTerceros As Boolean = False
    Private cLeyendaFiscal As LeyendasFiscales
    Private cLeyendas As LeyendasFiscalesLeyenda()
    Private mTieneLeyenda As Boolean = False
    Private mTieneVentaVehiculo As Boolean = False
    Private cNomina As Nomina
    Private cEmisorNomina As New NominaEmisor
    Private cReceptorNomina As New NominaReceptor
    Private cNominaEmisorEntidadSNCF As New NominaEmisorEntidadSNCF
    Private cPercepcionesNomina As New NominaPercepciones
    Private cDeduccionesNomina As New NominaDeducciones
    Private cPagos As Pagos
    Private cVehiculoUsado As VehiculoUsado
    Private cComercioExterior As ComercioExterior
    Private cEmisorComercioExterior As New ComercioExteriorEmisor
    Private cPropietarioComercioExterior As ComercioExteriorPropietario()
    Private cReceptorComercioExterior As New ComercioExteriorReceptor
    Private cDestinatarioComercioExterior As ComercioExteriorDestinatario()
    Private cMercanciasComercioExterior As ComercioExteriorMercancia()
    Private mTieneComercioExterior As Boolean = False
    Private mTieneDetallista As Boolean = False
    Private cDetallistas As detallista
    Private cCartaPorte As CartaPorte


    ''' <summary>
    ''' Working list for the related-UUID group currently being built; CFDIRelacionados empties it
    ''' once the group is stored.
    ''' </summary>
    Private _CFDIRelacionado As New List(Of ComprobanteCfdiRelacionadosCfdiRelacionado)
    Private _CFDIRelacionados As New List(Of ComprobanteCfdiRelacionados)
    ''' <summary>
    ''' Accumulated concept traslados and retenciones; each Agrega...DelProducto call republishes
    ''' the whole list as an array.
    ''' </summary>
    Private TrasladosDelProducto As New List(Of ComprobanteConceptoImpuestosTraslado)
    Private RetencionesDelProducto As New List(Of ComprobanteConceptoImpuestosRetencion)
    Private Conceptos As New List(Of ComprobanteConcepto)
    Private Traslados As New List(Of ComprobanteImpuestosTraslado)
    Private Retenciones As New List(Of ComprobanteImpuestosRetencion)
    Private TotErrores As New System.Text.StringBuilder
    Private Percepcion As New List(Of NominaPercepcionesPercepcion)
    Private OtrosPagos As New List(Of NominaOtroPago)
    Private deduccion As New List(Of NominaDeduccionesDeduccion)
    Private Incapacidades As New List(Of NominaIncapacidad)
    ''' <summary>
    ''' CreaXML adds one complement node per entry, in list order; an empty list adds none.
    ''' </summary>
    Private NodoNominas As New List(Of Nomina)
    Private PagosTotal As New PagosTotales
    Private PagosImpuestosDR As New PagosPagoDoctoRelacionadoImpuestosDR
    Private PagosImpuestosDRTrasladoDR As New List(Of PagosPagoDoctoRelacionadoImpuestosDRTrasladoDR)
    Private PagosImpuestosDRRetencionDR As New List(Of PagosPagoDoctoRelacionadoImpuestosDRRetencionDR)
    Private PagosImpuestosDoctoRelacionado As New List(Of PagosPagoDoctoRelacionado)
    Private PagosImpuestosP As New PagosPagoImpuestosP
    Private PagosImpuestosTrasladosP As New List(Of PagosPagoImpuestosPTrasladoP)
    Private PagosImpuestosRetencionesP As New List(Of PagosPagoImpuestosPRetencionP)
    Private Pagos As New List(Of PagosPago)

    Private _CadPago As String
    Private _SelloPago As String
    Private _comprobantecomplemento As New ComprobanteComplemento
    'Implementacion de impuestos locales
    Private ImpuestosLocalesRetencionesList As New List(Of ImpuestosLocalesRetencionesLocales)
    Private ImpuestosLocalesTrasladosList As New List(Of ImpuestosLocalesTrasladosLocales)

    Private UbicacionDomicilio20 As CartaPorteUbicacionDomicilio
    Private Ubicacion20 As CartaPorteUbicacion
    Private UbicacionesCartaPorte20 As New List(Of CartaPorteUbicacion)
    Private MercanciaCantidadTransporta20 As New List(Of CartaPorteMercanciasMercanciaCantidadTransporta)
    Private MercanciaGuiasIdentificacion20 As New List(Of CartaPorteMercanciasMercanciaGuiasIdentificacion)
    Private MercanciaPedimentos20 As New List(Of CartaPorteMercanciasMercanciaPedimentos)
    Private MercanciaDetalle20 As CartaPorteMercanciasMercanciaDetalleMercancia
    Private MercanciaLista20 As New List(Of CartaPorteMercanciasMercancia)
    Private IdentificacionVehicular20 As New CartaPorteMercanciasAutotransporteIdentificacionVehicular
    Private Remolques20 As New List(Of CartaPorteMercanciasAutotransporteRemolque)
    Private Seguros20 As New CartaPorteMercanciasAutotransporteSeguros
    Private Autotransporte20 As CartaPorteMercanciasAutotransporte
    Private ContenedorLista20 As New List(Of CartaPorteMercanciasTransporteMaritimoContenedor)
    Private TransporteMaritimo20 As CartaPorteMercanciasTransporteMaritimo
    Private TransporteAereo20 As CartaPorteMercanciasTransporteAereo
    Private DerechosPaso20 As New List(Of CartaPorteMercanciasTransporteFerroviarioDerechosDePaso)
    Private ContenedorCarroLista20 As New List(Of CartaPorteMercanciasTransporteFerroviarioCarroContenedor)
    Private CarroLista20 As New List(Of CartaPorteMercanciasTransporteFerroviarioCarro)
    Private TransporteFerroviario20 As CartaPorteMercanciasTransporteFerroviario
    Private Mercancias20 As New CartaPorteMercancias
    Private DomicilioFiguraTransporte20 As CartaPorteTiposFiguraDomicilio
    Private ParteFiguraTransporte20 As New List(Of CartaPorteTiposFiguraPartesTransporte)
    Private ListaTiposDeFiguraTransporte20 As New List(Of CartaPorteTiposFigura)
    Private Inmuebles As New List(Of NotariosPublicosDescInmueble)
    Private Enajenante As New NotariosPublicosDatosEnajenanteDatosEnajenantesCopSC
    Private EnajenanteHijo As New List(Of NotariosPublicosDatosEnajenanteDatosEnajenantesCopSCDatosEnajenanteCopSC)
    Private AdquirienteHijo As New List(Of NotariosPublicosDatosAdquirienteDatosAdquirientesCopSCDatosAdquirienteCopSC)
    Private Adquiriente As New NotariosPublicosDatosAdquirienteDatosAdquirientesCopSC
    Private PropietarioCE As New List(Of ComercioExteriorPropietario)
    Private DestinatarioCE As New List(Of ComercioExteriorDestinatario)
    Private CaracteristicasDeLaMercancia As New List(Of ComercioExteriorMercanciaDescripcionesEspecificas)
    Private MercanciaCE As New List(Of ComercioExteriorMercancia)

    Private Lista_specialInstruction As New List(Of detallistaSpecialInstruction)
    Private Nodo_detallista_OrderIdentification As New detallistaOrderIdentification
    Private Lista_ReferenceIdentification As New List(Of detallistaOrderIdentificationReferenceIdentification)
    Private Lista_AdditionalInformation As New List(Of detallistaReferenceIdentification)
    Private Nodo_Detallista_DeliveryNote As New detallistaDeliveryNote
    Private Lista_referenceIdentification_DeliveryNote As New List(Of String)

    Private Nodo_detallista_buyer As New detallistaBuyer
    Private Nodo_detallista_seller As New detallistaSeller
    Private Nodo_detallista_shipTo As New detallistaShipTo
    Private Nodo_detallista_InvoiceCreator As New detallistaInvoiceCreator
    Private Lista_gln_customs As New List(Of detallistaCustoms)
    Private Nodo_Lista_detallista_currency As New List(Of detallistaCurrency)
    Private Nodo_detallista_paymentTerms As New detallistaPaymentTerms
    Private Lista_detallista_allowanceCharge As New List(Of detallistaAllowanceCharge)
    Private Lista_detallista_lineItem As New List(Of detallistaLineItem)
    Private Nodo_Detallista_totalAmount As New detallistaTotalAmount
    Private Nodo_Detallista_TotalAllowanceCharge As New List(Of detallistaTotalAllowanceCharge)
    Private ContabilidadINE As New List(Of INEEntidadContabilidad)
    Private EntidadINE As New List(Of INEEntidad)
    Private Leyenda As New List(Of LeyendasFiscalesLeyenda)
    Private VehiculoUsadoInformacionAduanera As New List(Of t_InformacionAduanera)
    Private ListadoUUIDPendientes As String()

#End Region

    ''' <summary>
    ''' Fixed COM identifiers referenced by the ComClass attribute; changing them gives the class a
    ''' new COM identity that clients registered against the old values will not find.
    ''' </summary>
    Public Const ClassId As String = "c6063a4e-56b0-40d4-992e-b5dd1f763abe"
        Public Const InterfaceId As String = "04cc3ec1-3819-420a-b179-e7753da2d878"
        Public Const EventsId As String = "3d01bdcd-f762-4ea3-abff-8b71c490d867"


    ''' <summary>
    ''' Returns a new Hashtable on every read; the "CFDv40" value is the space-separated namespace
    ''' and XSD location pair that Comprobante writes to SchemaLocation.
    ''' </summary>
    Public ReadOnly Property Schemma As System.Collections.Hashtable
        Get
            Dim sc As New System.Collections.Hashtable
            sc.Add("CFDv40", "http://www.sat.gob.mx/cfd/4 http://www.sat.gob.mx/sitio_internet/cfd/4/cfdv40.xsd")
            Return sc
        End Get
    End Property
    ''' <summary>
    ''' c and cComprobante are the same reference, so the assignments below change the field itself,
    ''' and that field is what gets returned.
    ''' </summary>
    Private Function CreaXML() As Comprobante
        Dim c As Comprobante = cComprobante
        'Validaciones
        With c
            If Not cCFDIRelacionados Is Nothing Then .CfdiRelacionados = cCFDIRelacionados
            .Emisor = cEmisor
            .Receptor = cReceptor
            .Conceptos = cConceptos
            If Not cInformacionGlobal Is Nothing Then .InformacionGlobal = cInformacionGlobal
            ' When both tax arrays are Nothing, Impuestos is set to Nothing so no empty node is
            ' produced; IIf evaluates both branches, which is harmless here because they are plain
            ' field reads.
            .Impuestos = IIf((cImpuestos.Retenciones Is Nothing) And (cImpuestos.Traslados Is Nothing), Nothing, cImpuestos)
            ' The order of the Add calls below fixes the order of the elements in Complemento.Any.
            Dim nodosComplemento As New List(Of System.Xml.XmlElement)
            ' VB string comparison treats Nothing as equal to "", so a NumPerLicoAut or
            ' noAutorizacion that was never set also skips its node.
            If cServicioParcial.NumPerLicoAut <> "" Then nodosComplemento.Add(DevuelveNodoServiciosParciales)
            If cDonatarias.noAutorizacion <> "" Then nodosComplemento.Add(DevuelveNodoDonatarias)
            If cDatosNotario.NumNotaria <> Nothing Then nodosComplemento.Add(DevuelveNodoNotarios)
            If Not cDivisas Is Nothing Then nodosComplemento.Add(DevuelveNodoDivisas)
            If Not NodoNominas Is Nothing Then
                For Each nNomina As Nomina In NodoNominas
                    nodosComplemento.Add(DevuelveNodoNominas(nNomina))
                Next
            End If
            If mTieneINE Then nodosComplemento.Add(DevuelveNodoINE)
            ' Either list being non-empty is enough; the node itself is built from both lists.
            If ImpuestosLocalesTrasladosList.Count <> 0 Or ImpuestosLocalesRetencionesList.Count <> 0 Then nodosComplemento.Add(DevuelveNodoImpuestosLocales)
            If Not cPagos Is Nothing Then nodosComplemento.Add(DevuelveNodoPagos)
            If mTieneComercioExterior Then nodosComplemento.Add(DevuelveNodoComercioExterior)
            If Not cVehiculoUsado Is Nothing Then nodosComplemento.Add(DevuelveNodoVehiculoUsado)
            If mTieneLeyenda Then nodosComplemento.Add(DevuelveNodoLeyendas)
            If mTieneDetallista Then nodosComplemento.Add(DevuelveNodoDETALLISTA)
            If Not cCartaPorte Is Nothing Then nodosComplemento.Add(DevuelveNodoCartaPorte)
            ' Complemento is always replaced, with an empty array when no complement applies.
            .Complemento = New ComprobanteComplemento With {.Any = nodosComplemento.ToArray}
        End With
        Return cComprobante
    End Function
    ''' <summary>
    ''' Sets the header fields; other parts (emitter, receptor, concepts) are left as they are, but
    ''' cImpuestos is reset, so tax totals must be added after this call.
    ''' </summary>
    Public Sub Comprobante(ByVal serie As String, ByVal folio As String, ByVal fecha As Date, ByVal FormaPago As String, ByVal SubTotal As Double, ByVal Total As Double, ByVal tipoDeComprobante As String, ByVal MetodoPago As String, ByVal LugarDeExpedicion As String, Optional ByVal Exportacion As String = "01", Optional ByVal TipoDeCambio As Double = Nothing, Optional ByVal condicionesDePago As String = "", Optional ByVal descuento As Double = Nothing, Optional ByVal Moneda As String = "MXN", Optional ByVal Confirmacion As String = "")
        cImpuestos = New ComprobanteImpuestos
        With cComprobante
            .Version = "4.0"
            .SchemaLocation = Schemma("CFDv40")
            .Serie = serie
            .Folio = folio
            .Fecha = fecha
            .Sello = ""
            ' Following the XmlSerializer Specified convention, an empty FormaPago marks the
            ' attribute as unspecified, although the empty string is still assigned.
            .FormaPagoSpecified = IIf(FormaPago = "", False, True)
            .FormaPago = FormaPago
            .NoCertificado = ""
            .Certificado = ""
            .CondicionesDePago = condicionesDePago
            ' Currency "XXX" uses whole numbers, so SubTotal 100.456 becomes 100, while MXN gives
            ' 100.46; Total below follows the same rule.
            .SubTotal = IIf(Moneda = "XXX", FormatNumber(SubTotal, 0), FormatNumber(SubTotal, 2))
            ' The Optional default Nothing is 0 for a Double, so Descuento stays unspecified
            ' unless a positive value is passed.
            If descuento > 0 Then
                .DescuentoSpecified = True
                .Descuento = FormatNumber(descuento, 2)
            End If
            .Moneda = Moneda
            ' This reads cComprobante.Moneda, which was assigned on the previous line, so the two
            ' lines must keep this order; MXN yields 1, while another currency with 17.1234567
            ' yields 17.123457.
            .TipoCambio = IIf(cComprobante.Moneda = "MXN", FormatNumber(1, 0), FormatNumber(TipoDeCambio, 6))
            ' For MXN with the default TipoDeCambio of 0, the value 1 is stored but
            ' TipoCambioSpecified stays False.
            If TipoDeCambio > 0 Then .TipoCambioSpecified = True
            .Total = IIf(Moneda = "XXX", FormatNumber(Total, 0), FormatNumber(Total, 2))
            .TipoDeComprobante = tipoDeComprobante
            .Exportacion = Exportacion
            .MetodoPagoSpecified = IIf(MetodoPago = "", False, True)
            .MetodoPago = MetodoPago
            .LugarExpedicion = LugarDeExpedicion
            .Confirmacion = Confirmacion
        End With
    End Sub
    ''' <summary>
    ''' Replaces any earlier InformacionGlobal; Anio is stored in the Año property.
    ''' </summary>
    Public Sub InformacionGlobal(ByVal Periodicidad As String, ByVal Meses As String, ByVal Anio As Integer)
        cInformacionGlobal = New ComprobanteInformacionGlobal
        With cInformacionGlobal
            .Periodicidad = Periodicidad
            .Meses = Meses
            .Año = Anio
        End With
    End Sub
    ''' <summary>
    ''' Appends the UUID and re-copies the list, so the next CFDIRelacionados call sees every UUID
    ''' added since the previous group; for example, adding A and B and then calling
    ''' CFDIRelacionados("04") yields one group 04 holding A and B.
    ''' </summary>
    Public Sub AgregaCFDIRelacionado(ByVal UUID As String)
        _CFDIRelacionado.Add(New ComprobanteCfdiRelacionadosCfdiRelacionado With {
                             .UUID = UUID})
        cCFDIRelacionado = _CFDIRelacionado.ToArray()
    End Sub
    ''' <summary>
    ''' Closes the current UUID group under TipoRelacion and appends it to the list of groups.
    ''' </summary>
    Public Sub CFDIRelacionados(ByVal TipoRelacion As String)
        _CFDIRelacionados.Add(New ComprobanteCfdiRelacionados With {
                              .TipoRelacion = TipoRelacion,
                              .CfdiRelacionado = cCFDIRelacionado})
        cCFDIRelacionados = _CFDIRelacionados.ToArray()
        ' Clearing the list leaves the stored group intact, because ToArray in
        ' AgregaCFDIRelacionado made a separate array.
        _CFDIRelacionado.Clear()
    End Sub
    ''' <summary>
    ''' Overwrites the fields of the single cEmisor instance, so the last call wins; an omitted
    ''' FacAtrAdquirente is stored as "".
    ''' </summary>
    Public Sub AgregaEmisor(ByVal RFC As String, ByVal Nombre As String, ByVal RegimenFiscal As String, _
    Optional ByVal FacAtrAdquirente As String = "")
        With cEmisor
            .Rfc = RFC
            .Nombre = Nombre
            .RegimenFiscal = RegimenFiscal
            .FacAtrAdquirente = FacAtrAdquirente
        End With
    End Sub
    ''' <summary>
    ''' ResidenciaFiscal is marked specified only when it is non-empty, while NumRegIdTrib is
    ''' assigned even when it is empty.
    ''' </summary>
    Public Sub AgregaReceptor(ByVal UsoCFDI As String, ByVal RFC As String, ByVal Nombre As String, ByVal DomicilioFiscalReceptor As String, ByVal RegimenFiscalReceptor As String, Optional ByVal NumRegIdTrib As String = "", Optional ByVal ResidenciaFiscal As String = "")
        With cReceptor
            .Rfc = RFC
            .Nombre = Nombre
            .DomicilioFiscalReceptor = DomicilioFiscalReceptor
            .RegimenFiscalReceptor = RegimenFiscalReceptor
            If ResidenciaFiscal <> "" Then
                .ResidenciaFiscal = ResidenciaFiscal
                .ResidenciaFiscalSpecified = True
            End If
            .NumRegIdTrib = NumRegIdTrib
            .UsoCFDI = UsoCFDI
        End With
    End Sub
    ''' <summary>
    ''' Each call appends one traslado and republishes the full array on cImpuestosDelProducto, so
    ''' that array holds every traslado added so far.
    ''' </summary>
    Public Sub AgregaImpuestoTrasladoDelProducto(ByVal Impuesto As String, ByVal Base As String, ByVal Importe As String, ByVal TasaOCuota As Double, ByVal TipoFactor As String)
        With TrasladosDelProducto
            .Add(New ComprobanteConceptoImpuestosTraslado With {
                .Impuesto = Impuesto,
                 .ImporteSpecified = IIf(TipoFactor = "Exento", False, True),
                 .Importe = Importe,
                  .Base = Base,
                       .TipoFactor = TipoFactor,
                  .TasaOCuotaSpecified = IIf(TipoFactor = "Exento", False, True),
                        .TasaOCuota = FormatNumber(TasaOCuota, 6)
        })
        End With
        With cImpuestosDelProducto

            .Traslados = TrasladosDelProducto.ToArray
        End With
    End Sub

    ''' <summary>
    ''' Works the same way as the traslado method, but it sets no Specified flags and stores
    ''' TipoFactor without checking it.
    ''' </summary>
    Public Sub AgregaImpuestoRetenidoDelProducto(ByVal Impuesto As String, ByVal Base As String, ByVal Importe As String, ByVal TasaOCuota As Double, ByVal TipoFactor As String)
        With RetencionesDelProducto
            .Add(New ComprobanteConceptoImpuestosRetencion With {
                 .Impuesto = Impuesto,
                 .Importe = Importe,
                  .TipoFactor = TipoFactor,
                 .TasaOCuota = FormatNumber(TasaOCuota, 6),
                .Base = Base
                 })
        End With
        With cImpuestosDelProducto
            ' The whole accumulated retention list replaces the previous array on every call.
            .Retenciones = RetencionesDelProducto.ToArray
        End With
    End Sub

End Class
