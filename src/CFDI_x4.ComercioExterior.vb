' Builds the Divisas, Comercio Exterior 1.1 and Detallista complement data for a CFDI_x4 invoice,
' and turns the first two into XML elements. The public Agrega and CreaNodo methods fill shared
' fields and lists one call at a time. List-based helpers copy their list into an array on each
' call, and some clear a staging list once its items are attached to a parent node. The Divisas
' and Comercio Exterior objects are serialized with XmlSerializer into a temporary file, reloaded
' into an XmlDocument, stripped of the prefix declaration on the root, and returned as elements,
' optionally followed by the leyendas node. Separate helpers append each complement's
' namespace/XSD pair to the schemaLocation of a saved CFDI file.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Schema
Imports calvaTix.CFDI_x4.Pagos_1_0
Imports calvaTix.CFDI_x4.CartaPorte_3_0
Imports calvaTix.CFDI_x4.CartaPorte_3_1
Imports calvaTix.CFDI_x4.CartaPorte_2_0
Imports calvaTix.CFDI_x4.cc
Partial Public Class CFDI_x4


#Region "Complemento Divisas"

    ''' <summary>
    ''' Starts a new Divisas complement each time it is called, so any earlier cDivisas object is
    ''' discarded rather than merged.
    ''' </summary>
    Public Sub AgregaTipoOperacionDivisa(ByVal tipoOperacion As DivisasTipoOperacion)
        cDivisas = New Divisas
        With cDivisas
            ' The version is fixed here; callers only choose the operation type.
            .version = "1.0"
            .tipoOperacion = tipoOperacion
        End With
    End Sub
    ''' <summary>
    ''' Returns an array whose first element is the serialized Divisas root and whose second,
    ''' present only when mTieneLeyenda is set, is the leyendas node. This lets the caller insert
    ''' both under the complement section in one pass.
    ''' </summary>
    Private Function AgregaNodoDivisas()
        Dim xmldocument As New XmlDocument
        Try
            ' The object is written to a temporary file and read back, so the result is a real
            ' XmlElement that can be imported into the invoice document.
            Dim archivoXML As String = SerializarDivisas(cDivisas)
            xmldocument.Load(archivoXML)
            ' The temporary file is removed only after Load has read it fully.
            If IO.File.Exists(archivoXML) Then
                IO.File.Delete(archivoXML)
            End If
        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace, so the Try adds no handling of
            ' its own.
            Throw
        End Try
        ' This line only works because SerializarDivisas registers the "divisas" prefix. Only the
        ' declaration attribute is removed; the element keeps its namespace URI. If the serialize
        ' or load above fails, its exception is passed on to the caller.
        xmldocument.GetElementsByTagName("divisas:Divisas")(0).Attributes.RemoveNamedItem("xmlns:divisas")
        Dim nodos As New List(Of XmlElement)
        nodos.Add(xmldocument.DocumentElement)
        If mTieneLeyenda Then
            ' The leyendas node is appended after the Divisas element, so it comes second in the
            ' returned array.
            nodos.Add(DevuelveNodoLeyendas)
        End If
        Return nodos.ToArray
    End Function
    ''' <summary>
    ''' Same serialize, reload and strip sequence as AgregaNodoDivisas, but it returns only the
    ''' Divisas element and never adds leyendas.
    ''' </summary>
    Private Function DevuelveNodoDivisas() As XmlElement
        Dim xmlDocument As New XmlDocument
        Try
            Dim archivoXML As String = SerializarDivisas(cDivisas)
            xmlDocument.Load(archivoXML)
            If IO.File.Exists(archivoXML) Then
                IO.File.Delete(archivoXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Depends on SerializarDivisas registering the "divisas" prefix. If the element is not
        ' found, indexing (0) fails with a null reference.
        xmlDocument.GetElementsByTagName("divisas:Divisas")(0).Attributes.RemoveNamedItem("xmlns:divisas")
        Return xmlDocument.DocumentElement
    End Function
    ''' <summary>
    ''' Returns the path of a temporary file holding cDivisas serialized as UTF-8 with the "divisas"
    ''' prefix. The caller loads that file and is responsible for deleting it.
    ''' </summary>
    Private Function SerializarDivisas(divisa As Divisas) As String
        Dim mRutaApp As String = Environment.CurrentDirectory
        Dim archivoXML As String = IO.Path.GetTempFileName()
        ' GetTempFileName creates an empty file. It is deleted so that the writer below creates
        ' the file fresh.
        If IO.File.Exists(archivoXML) Then IO.File.Delete(archivoXML)
        Dim xmlWrite As New XmlTextWriter(archivoXML, System.Text.Encoding.UTF8)
        Dim xmlNS As New XmlSerializerNamespaces
        Dim serializaDivisas As XmlSerializer = Nothing
        ' Registering this prefix is what makes the element come out as "divisas:Divisas", the
        ' exact tag name the callers look up.
        xmlNS.Add("divisas", "http://www.sat.gob.mx/divisas")
        serializaDivisas = New XmlSerializer(GetType(Divisas))
        SerializaEnTemporal(serializaDivisas, xmlWrite, divisa, xmlNS, archivoXML)
        ' The writer must be closed before returning, so the content is flushed and the file is
        ' unlocked before the caller's Load reads it.
        xmlWrite.Close()
        serializaDivisas = Nothing
        xmlWrite = Nothing
        xmlNS = Nothing
        Return archivoXML
    End Function
    ''' <summary>
    ''' Rewrites an already saved CFDI file in place. Its root must carry a schemaLocation
    ''' attribute, in any namespace; otherwise xatt is Nothing and SetValue throws.
    ''' </summary>
    Private Sub AgregaSchemaLocationComercioExterior(ByVal cfdi As String)
        Dim xmlDoc As XDocument = XDocument.Load(cfdi)
        Dim xatt As XAttribute = xmlDoc.Root.Attributes().FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim Concat As String = "http://www.sat.gob.mx/ComercioExterior11 http://www.sat.gob.mx/sitio_internet/cfd/ComercioExterior11/ComercioExterior11.xsd"
        ' The pair is appended after a single space. For example, an existing value "A B" becomes
        ' "A B" followed by the Comercio Exterior namespace and XSD. Calling the method twice
        ' appends the pair twice.
        xatt.SetValue(xatt.Value + " " + Concat)
        xmlDoc.Save(cfdi)
    End Sub
#End Region

#Region "Complemento Comercio Exterior"

    ''' <summary>
    ''' Fills the emisor object in place rather than creating it, so cEmisorComercioExterior must
    ''' already exist. A second call replaces the CURP and domicile.
    ''' </summary>
    Public Sub AgregaEmisorComercioExterior(ByVal Curp As String, ByVal Calle As String, ByVal NumeroExterior As String, ByVal NumeroInterior As String, ByVal Colonia As String, ByVal Localidad As String, ByVal Referencia As String, ByVal Municipio As String, ByVal Estado As String, ByVal Pais As String, ByVal CodigoPostal As String)
        With cEmisorComercioExterior
            .Curp = Curp
            .Domicilio = New ComercioExteriorEmisorDomicilio With {
                .Calle = Calle,
                .NumeroExterior = NumeroExterior,
                .NumeroInterior = NumeroInterior,
                .Colonia = Colonia,
                .Localidad = Localidad,
                .Referencia = Referencia,
                .Municipio = Municipio,
                .Estado = Estado,
                .Pais = Pais,
                .CodigoPostal = CodigoPostal
            }
        End With
    End Sub
    ''' <summary>
    ''' Each call adds one owner. Duplicates are kept, and the array is rebuilt from the whole list
    ''' every time.
    ''' </summary>
    Public Sub AgregaPropietarioComercioExterior(ByVal NumRegIdTrib As String, ByVal ResidenciaFiscal As String)
        PropietarioCE.Add(New ComercioExteriorPropietario With {
                          .NumRegIdTrib = NumRegIdTrib,
                          .ResidenciaFiscal = ResidenciaFiscal
                      })
        ' The array is a fresh copy. Owners added after AgregaDatosComercioExterior has taken the
        ' previous array do not reach the complement.
        cPropietarioComercioExterior = PropietarioCE.ToArray
    End Sub
    ''' <summary>
    ''' Like the emisor, the receptor object is written in place and must already exist. Only one
    ''' receptor domicile is kept.
    ''' </summary>
    Public Sub AgregaReceptorComercioExterior(ByVal NumRegIdTrib As String, ByVal Calle As String, ByVal NumeroExterior As String, ByVal NumeroInterior As String, ByVal Colonia As String, ByVal Localidad As String, ByVal Referencia As String, ByVal Municipio As String, ByVal Estado As String, ByVal Pais As String, ByVal CodigoPostal As String)
        With cReceptorComercioExterior
            .NumRegIdTrib = NumRegIdTrib
            .Domicilio = New ComercioExteriorReceptorDomicilio With {
                .Calle = Calle,
                .NumeroExterior = NumeroExterior,
                .NumeroInterior = NumeroInterior,
                .Colonia = Colonia,
                .Localidad = Localidad,
                .Referencia = Referencia,
                .Municipio = Municipio,
                .Estado = Estado,
                .Pais = Pais,
                .CodigoPostal = CodigoPostal
            }
        End With
    End Sub
    ''' <summary>
    ''' Each call adds a new destinatario with exactly one domicile. Calling it again with a second
    ''' address creates a second destinatario rather than a second address.
    ''' </summary>
    Public Sub AgregaDestinatarioComercioExterior(ByVal NumRegIdTrib As String, ByVal Nombre As String, ByVal Calle As String, ByVal NumeroExterior As String, ByVal NumeroInterior As String, ByVal Colonia As String, ByVal Localidad As String, ByVal Referencia As String, ByVal Municipio As String, ByVal Estado As String, ByVal Pais As String, ByVal CodigoPostal As String)

        Dim lDirecciones As New List(Of ComercioExteriorDestinatarioDomicilio)
        lDirecciones.Add(New ComercioExteriorDestinatarioDomicilio With {
                .Calle = Calle,
                .NumeroExterior = NumeroExterior,
                .NumeroInterior = NumeroInterior,
                .Colonia = Colonia,
                .Localidad = Localidad,
                .Referencia = Referencia,
                .Municipio = Municipio,
                .Estado = Estado,
                .Pais = Pais,
                .CodigoPostal = CodigoPostal
            })

        DestinatarioCE.Add(New ComercioExteriorDestinatario With {
            .NumRegIdTrib = NumRegIdTrib,
            .Nombre = Nombre,
            .Domicilio = lDirecciones.ToArray
        })
        cDestinatarioComercioExterior = DestinatarioCE.ToArray
    End Sub
    ''' <summary>
    ''' Stages specific descriptions for the next merchandise. Only
    ''' AgregaMercanciaComercioExteriorV2 consumes and clears this list; the other two merchandise
    ''' methods ignore it.
    ''' </summary>
    Public Sub AgregaMercanciaDescripcionesComercioExterior(ByVal Marca As String, ByVal Modelo As String, ByVal SubModelo As String, ByVal NumeroSerie As String)
        CaracteristicasDeLaMercancia.Add(New ComercioExteriorMercanciaDescripcionesEspecificas With {
                .Marca = Marca,
                .Modelo = Modelo,
                .SubModelo = SubModelo,
                .NumeroSerie = NumeroSerie
            })
    End Sub
    ''' <summary>
    ''' Attaches every description staged since the previous V2 call to this merchandise and then
    ''' clears the staging list. The call order is therefore: descriptions first, then this method.
    ''' </summary>
    Public Sub AgregaMercanciaComercioExteriorV2(NoIdentificacion$, FraccionArancelaria$, CantidadAduana As Double, UnidadAduana$, ValorUnitarioAduana As Double, ValorDolares As Double)
        With MercanciaCE
            .Add(New ComercioExteriorMercancia With {
               .NoIdentificacion = NoIdentificacion,
               .FraccionArancelaria = FraccionArancelaria,
               .CantidadAduana = FormatNumber(CantidadAduana, 3),
               .CantidadAduanaSpecified = IIf(CantidadAduana > 0, True, False),
                 .UnidadAduana = UnidadAduana,
               .ValorDolares = FormatNumber(ValorDolares, 2),
               .ValorUnitarioAduana = FormatNumber(ValorUnitarioAduana, 2),
               .ValorUnitarioAduanaSpecified = True,
                   .DescripcionesEspecificas = IIf(CaracteristicasDeLaMercancia.Count = 0, Nothing, CaracteristicasDeLaMercancia.ToArray)
               })
            cMercanciasComercioExterior = MercanciaCE.ToArray
            ' Clearing after the array copy keeps these descriptions out of the next merchandise,
            ' while this one keeps its own array.
            CaracteristicasDeLaMercancia.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Builds at most one specific description from the optional arguments. It does not read or
    ''' clear the list that AgregaMercanciaDescripcionesComercioExterior stages.
    ''' </summary>
    Public Sub AgregaMercanciaComercioExterior(NoIdentificacion$, FraccionArancelaria$, CantidadAduana As Double, UnidadAduana$, ValorUnitarioAduana As Double, ValorDolares As Double, Optional Marca As String = "", Optional Modelo As String = "", Optional SubModelo As String = "", Optional NumeroSerie As String = "")

        Dim lCaracteristicasDeLaMercaderia As New List(Of ComercioExteriorMercanciaDescripcionesEspecificas)

        ' Only Marca decides whether the description is added. Modelo, SubModelo and NumeroSerie
        ' are dropped when Marca is empty.
        If Marca = "" Then
        Else
            lCaracteristicasDeLaMercaderia.Add(New ComercioExteriorMercanciaDescripcionesEspecificas With {
                    .Marca = Marca,
                    .Modelo = Modelo,
                    .SubModelo = SubModelo,
                    .NumeroSerie = NumeroSerie
                })
        End If


        With MercanciaCE
            .Add(New ComercioExteriorMercancia With {
                        .NoIdentificacion = NoIdentificacion,
                      .FraccionArancelaria = FraccionArancelaria,
                      .CantidadAduana = FormatNumber(CantidadAduana, 3),
                      .CantidadAduanaSpecified = IIf(CantidadAduana > 0, True, False),
                        .UnidadAduana = UnidadAduana,
                      .ValorDolares = FormatNumber(ValorDolares, 2),
                      .ValorUnitarioAduana = FormatNumber(ValorUnitarioAduana, 2),
                      .ValorUnitarioAduanaSpecified = IIf(ValorUnitarioAduana > 0, True, False),
                      .DescripcionesEspecificas = lCaracteristicasDeLaMercaderia.ToArray
                  })
            cMercanciasComercioExterior = MercanciaCE.ToArray
        End With

    End Sub
    ''' <summary>
    ''' Takes the amounts as already-formatted text and stores them unchanged, so the caller
    ''' controls decimals and separators.
    ''' </summary>
    Public Sub AgregaMercanciaComercioExteriorSTR(NoIdentificacion$, FraccionArancelaria$, CantidadAduana$, UnidadAduana$, ValorUnitarioAduana$, ValorDolares$, Optional Marca As String = "", Optional Modelo As String = "", Optional SubModelo As String = "", Optional NumeroSerie As String = "")

        Dim lCaracteristicasDeLaMercacia As New List(Of ComercioExteriorMercanciaDescripcionesEspecificas)

        If Marca = "" Then
        Else
            lCaracteristicasDeLaMercacia.Add(New ComercioExteriorMercanciaDescripcionesEspecificas With {
                    .Marca = Marca,
                    .Modelo = Modelo,
                    .SubModelo = SubModelo,
                    .NumeroSerie = NumeroSerie
                })
        End If

        With MercanciaCE
            .Add(New ComercioExteriorMercancia With {
                        .NoIdentificacion = NoIdentificacion,
                      .FraccionArancelaria = FraccionArancelaria,
                      .CantidadAduana = CantidadAduana,
                      .CantidadAduanaSpecified = IIf(CantidadAduana > 0, True, False),
                        .UnidadAduana = UnidadAduana,
                      .ValorDolares = ValorDolares,
                      .ValorUnitarioAduana = ValorUnitarioAduana,
                      .ValorUnitarioAduanaSpecified = IIf(ValorUnitarioAduana > 0, True, False),
                      .DescripcionesEspecificas = lCaracteristicasDeLaMercacia.ToArray
                  })
            cMercanciasComercioExterior = MercanciaCE.ToArray
        End With
    End Sub
    ''' <summary>
    ''' Assembles the complement from the parts built earlier, so it must be called after the
    ''' emisor, propietario, receptor, destinatario and merchandise calls. Later additions to the
    ''' list-backed parts create new arrays that this object never sees.
    ''' </summary>
    Public Sub AgregaDatosComercioExterior(ByVal MotivoTraslado As String, ByVal TipoOperacion As String, ByVal ClaveDePedimento As String, ByVal CertificadoOrigen As String, ByVal NumCertificadoOrigen As String, ByVal NumeroExportadorConfiable As String, ByVal Incoterm As String, ByVal Subdivision As String, ByVal Observaciones As String, ByVal TipoCambioUSD As Double, ByVal TotalUSD As Double)
        ' Sets the flag that marks the invoice as carrying this complement, and does so before any
        ' field is filled.
        mTieneComercioExterior = True
        cComercioExterior = New ComercioExterior
        With cComercioExterior
            .Version = "1.1"
            .MotivoTraslado = MotivoTraslado
            .TipoOperacion = TipoOperacion
            .ClaveDePedimento = ClaveDePedimento
            ' An empty certificate flag stores 0 and clears Specified, so the attribute is
            ' omitted. Any other text is converted to the property's type.
            .CertificadoOrigen = IIf(CertificadoOrigen = "", 0, CertificadoOrigen)
            .CertificadoOrigenSpecified = IIf(CertificadoOrigen = "", False, True)
            .NumCertificadoOrigen = NumCertificadoOrigen
            .NumeroExportadorConfiable = NumeroExportadorConfiable
            .Incoterm = Incoterm
            ' Subdivision follows the same rule: an empty value is omitted, and any other text is
            ' converted.
            .Subdivision = IIf(Subdivision = "", 0, Subdivision)
            .SubdivisionSpecified = IIf(Subdivision = "", False, True)
            .Observaciones = Observaciones
            .TipoCambioUSD = TipoCambioUSD
            ' The exchange rate is emitted only when it is above 1. For example, 19.5 is written,
            ' while 1 or 0 leaves the attribute out.
            .TipoCambioUSDSpecified = IIf(TipoCambioUSD > 1, True, False)
            ' Rounded to two decimals through FormatNumber, so 1234.567 becomes 1234.57 plus any
            ' digit grouping of the current culture. A total of zero or less is omitted.
            .TotalUSD = FormatNumber(TotalUSD, 2)
            .TotalUSDSpecified = IIf(TotalUSD > 0, True, False)
            ' Emisor and receptor are shared object references, so later in-place edits still
            ' show. The three arrays are the copies current at this call.
            .Emisor = cEmisorComercioExterior
            .Propietario = cPropietarioComercioExterior
            .Receptor = cReceptorComercioExterior
            .Destinatario = cDestinatarioComercioExterior
            .Mercancias = cMercanciasComercioExterior
        End With
    End Sub
    ''' <summary>
    ''' Mirrors AgregaNodoDivisas for Comercio Exterior. It returns the complement element and, when
    ''' mTieneLeyenda is set, the leyendas element after it.
    ''' </summary>
    Private Function AgregaNodoComercioExterior()
        Dim xmldocument As New XmlDocument
        Try
            Dim archivoXML As String = SerializarComercioExterior(cComercioExterior)
            xmldocument.Load(archivoXML)
            If IO.File.Exists(archivoXML) Then
                IO.File.Delete(archivoXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' This tag name is tied to the "cce11" prefix registered in SerializarComercioExterior. If
        ' serialization fails above, its exception is passed on to the caller.
        xmldocument.GetElementsByTagName("cce11:ComercioExterior")(0).Attributes.RemoveNamedItem("xmlns:cce11")
        Dim nodos As New List(Of XmlElement)
        nodos.Add(xmldocument.DocumentElement)
        If mTieneLeyenda Then
            nodos.Add(DevuelveNodoLeyendas)
        End If
        Return nodos.ToArray
    End Function

    ''' <summary>
    ''' Returns only the Comercio Exterior element, without leyendas, after the same serialize,
    ''' reload and prefix-strip steps.
    ''' </summary>
    Private Function DevuelveNodoComercioExterior() As XmlElement
        Dim xmlDocument As New XmlDocument
        Try
            Dim archivoXML As String = SerializarComercioExterior(cComercioExterior)
            xmlDocument.Load(archivoXML)
            If IO.File.Exists(archivoXML) Then
                IO.File.Delete(archivoXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Throws a null reference if the serialized root does not carry the "cce11" prefix.
        xmlDocument.GetElementsByTagName("cce11:ComercioExterior")(0).Attributes.RemoveNamedItem("xmlns:cce11")
        Return xmlDocument.DocumentElement
    End Function
    ''' <summary>
    ''' Same temporary-file serialization as SerializarDivisas, with the "cce11" prefix bound to the
    ''' Comercio Exterior namespace.
    ''' </summary>
    Private Function SerializarComercioExterior(comercio As ComercioExterior) As String
        Dim mRutaApp As String = Environment.CurrentDirectory
        Dim archivoXML As String = IO.Path.GetTempFileName()
        If IO.File.Exists(archivoXML) Then IO.File.Delete(archivoXML)
        Dim xmlWrite As New XmlTextWriter(archivoXML, System.Text.Encoding.UTF8)
        Dim xmlNS As New XmlSerializerNamespaces
        Dim serializaComercioExterior As XmlSerializer = Nothing
        xmlNS.Add("cce11", "http://www.sat.gob.mx/ComercioExterior11")
        serializaComercioExterior = New XmlSerializer(GetType(ComercioExterior))
        SerializaEnTemporal(serializaComercioExterior, xmlWrite, comercio, xmlNS, archivoXML)
        ' Closing flushes the UTF-8 output so the caller can load and then delete the file.
        xmlWrite.Close()
        serializaComercioExterior = Nothing
        xmlWrite = Nothing
        xmlNS = Nothing
        Return archivoXML
    End Function
#End Region

#Region "Complemento Detallista"
    ''' <summary>
    ''' Same in-place schemaLocation append as the Comercio Exterior helper, using the detallista
    ''' namespace/XSD pair. It has the same requirement that the root already carries a
    ''' schemaLocation attribute.
    ''' </summary>
    Private Sub AgregaSchemaLocationDetallista(ByVal cfdi As String)
        Dim xmlDoc As XDocument = XDocument.Load(cfdi)
        Dim xatt As XAttribute = xmlDoc.Root.Attributes().FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim Concat As String = "http://www.sat.gob.mx/detallista http://www.sat.gob.mx/sitio_internet/cfd/detallista/detallista.xsd"
        xatt.SetValue(xatt.Value + " " + Concat)
        xmlDoc.Save(cfdi)
    End Sub
    ''' <summary>
    ''' Each call adds one special instruction. The text list is copied to an array, so later
    ''' changes to the caller's list do not reach the node.
    ''' </summary>
    Public Sub Agrega_specialInstruction(code As detallistaSpecialInstructionCode, texto As List(Of String))

        Lista_specialInstruction.Add(New detallistaSpecialInstruction With {
                                         .code = code,
                                         .text = texto.ToArray
                                         })
    End Sub
    ''' <summary>
    ''' Stages one order reference. These stay pending until CreaNodo_detallista_OrderIdentification
    ''' collects them.
    ''' </summary>
    Public Sub Agrega_ReferenceIdentification(tipo As detallistaOrderIdentificationReferenceIdentificationType, valor$)
        Lista_ReferenceIdentification.Add(New detallistaOrderIdentificationReferenceIdentification With {
                                        .type = tipo,
                                        .Value = valor
                                          })
    End Sub
    ''' <summary>
    ''' Moves every staged order reference into the order identification node and clears the staging
    ''' list. A second call therefore replaces the node's references with only those added since.
    ''' </summary>
    Public Sub CreaNodo_detallista_OrderIdentification(ReferenceDate As Date, ReferenceDateSpecified As Boolean)

        Nodo_detallista_OrderIdentification.ReferenceDate = ReferenceDate
        Nodo_detallista_OrderIdentification.ReferenceDateSpecified = ReferenceDateSpecified
        Nodo_detallista_OrderIdentification.referenceIdentification = Lista_ReferenceIdentification.ToArray
        Lista_ReferenceIdentification.Clear()
    End Sub
    ''' <summary>
    ''' References added here accumulate and are never cleared in this code, so repeated invoices
    ''' built on the same instance keep the earlier entries.
    ''' </summary>
    Public Sub Agrega_referenceIdentification_AdditionalInformation(Tipo As detallistaReferenceIdentificationType, valor$)
        Dim Nodo_referenceIdentification As New detallistaReferenceIdentification
        Nodo_referenceIdentification.type = Tipo
        Nodo_referenceIdentification.Value = valor


        Lista_AdditionalInformation.Add(Nodo_referenceIdentification)
    End Sub
    ''' <summary>
    ''' Stages a delivery-note reference as plain text for CreaNodo_detallista_DeliveryNote.
    ''' </summary>
    Public Sub Agrega_referenceIdentification_DeliveryNote(referenceIdentification$)
        Lista_referenceIdentification_DeliveryNote.Add(referenceIdentification)
    End Sub
    ''' <summary>
    ''' Works like the order identification step: it copies the staged delivery-note references into
    ''' the node and clears them for the next batch.
    ''' </summary>
    Public Sub CreaNodo_detallista_DeliveryNote(ReferenceDate As Date, ReferenceDateSpecified As Boolean)

        Nodo_Detallista_DeliveryNote.ReferenceDate = ReferenceDate
        Nodo_Detallista_DeliveryNote.ReferenceDateSpecified = ReferenceDateSpecified
        Nodo_Detallista_DeliveryNote.referenceIdentification = Lista_referenceIdentification_DeliveryNote.ToArray
        Lista_referenceIdentification_DeliveryNote.Clear()
    End Sub
    ''' <summary>
    ''' Writes into the existing buyer node, which must already be instantiated. The contact text is
    ''' nested two levels down, under contactInformation and then personOrDepartmentName.
    ''' </summary>
    Public Sub CreaNodo_detallista_buyer(gln As String, textocontactocompras As String)

        Nodo_detallista_buyer.gln = gln
        Dim Nodo_contactInformation As New detallistaBuyerContactInformation
        Dim Nodo_personOrDepartmentName As New detallistaBuyerContactInformationPersonOrDepartmentName
        Nodo_personOrDepartmentName.text = textocontactocompras
        Nodo_contactInformation.personOrDepartmentName = Nodo_personOrDepartmentName

        Nodo_detallista_buyer.contactInformation = Nodo_contactInformation
    End Sub
    ''' <summary>
    ''' Overwrites the seller's GLN and its single alternate identification on each call.
    ''' </summary>
    Public Sub CreaNodo_detallista_seller(gln As String, tipo As detallistaSellerAlternatePartyIdentificationType, Valor$)
        Nodo_detallista_seller.gln = gln

        Dim Nodo_alternatePartyIdentification As New detallistaSellerAlternatePartyIdentification
        Nodo_alternatePartyIdentification.type = tipo
        Nodo_alternatePartyIdentification.Value = Valor

        Nodo_detallista_seller.alternatePartyIdentification = Nodo_alternatePartyIdentification
    End Sub

    ''' <summary>
    ''' The ship-to schema types expose name, city, postal code and street as arrays. Each value is
    ''' therefore wrapped in a one-element array, and only one entry per field is ever produced.
    ''' </summary>
    Public Sub CreaNodo_detallista_shipTo(gln As String, Name As String, city As String, postalCode As String, streetAddressOne As String)
        Nodo_detallista_shipTo.gln = gln

        Dim nodo_nameAndAddress As New detallistaShipToNameAndAddress
        Dim nameList As New List(Of String)
        nameList.Add(Name)
        Dim cityList As New List(Of String)
        cityList.Add(city)
        Dim postalCodeList As New List(Of String)
        postalCodeList.Add(postalCode)
        Dim streetAddressOneList As New List(Of String)
        streetAddressOneList.Add(streetAddressOne)
        nodo_nameAndAddress.name = nameList.ToArray
        nodo_nameAndAddress.city = cityList.ToArray
        nodo_nameAndAddress.postalCode = postalCodeList.ToArray
        nodo_nameAndAddress.streetAddressOne = streetAddressOneList.ToArray

        Nodo_detallista_shipTo.nameAndAddress = nodo_nameAndAddress
    End Sub
    ''' <summary>
    ''' Unlike ship-to, the invoice creator's name and address fields are single values and are
    ''' assigned directly.
    ''' </summary>
    Public Sub CreaNodo_detallista_InvoiceCreator(gln As String, tipo As detallistaInvoiceCreatorAlternatePartyIdentificationType, Valor$, Name As String, city As String, postalCode As String, streetAddressOne As String)
        Nodo_detallista_InvoiceCreator.gln = gln
        Dim Nodo_alternatePartyIdentification As New detallistaInvoiceCreatorAlternatePartyIdentification
        Nodo_alternatePartyIdentification.type = tipo
        Nodo_alternatePartyIdentification.Value = Valor


        Nodo_detallista_InvoiceCreator.alternatePartyIdentification = Nodo_alternatePartyIdentification
        Dim Nodo_nameAndAddress As New detallistaInvoiceCreatorNameAndAddress
        Nodo_nameAndAddress.name = Name
        Nodo_nameAndAddress.city = city
        Nodo_nameAndAddress.postalCode = postalCode
        Nodo_nameAndAddress.streetAddressOne = streetAddressOne
        Nodo_detallista_InvoiceCreator.nameAndAddress = Nodo_nameAndAddress
    End Sub
    ''' <summary>
    ''' Each call adds one customs entry carrying only a GLN.
    ''' </summary>
    Public Sub Agrega_detallista_Customs(gln$)
        Lista_gln_customs.Add(New detallistaCustoms With {.gln = gln})
    End Sub
    ''' <summary>
    ''' Each call adds one currency. Its function is wrapped in a one-element array because the type
    ''' allows several.
    ''' </summary>
    Public Sub Agrega_detallista_currency(CurrencyISOCode As detallistaCurrencyCurrencyISOCode, currencyFunction As detallistaCurrencyCurrencyFunction, rateOfChange As Decimal)
        Dim Nodo_currency As New detallistaCurrency
        Dim Lista_currencyFunction As New List(Of detallistaCurrencyCurrencyFunction)
        Lista_currencyFunction.Add(currencyFunction)
        Nodo_currency.currencyISOCode = CurrencyISOCode
        Nodo_currency.currencyFunction = Lista_currencyFunction.ToArray
        Nodo_currency.rateOfChange = rateOfChange

        Nodo_Lista_detallista_currency.Add(Nodo_currency)
    End Sub
    ''' <summary>
    ''' Always builds both the net-payment branch and the discount branch. A call therefore sets
    ''' every payment-term part at once, replacing any earlier values.
    ''' </summary>
    Public Sub CreaNodo_detallista_paymentTerms(paymentTermsEvent As detallistaPaymentTermsPaymentTermsEvent,
                                                paymentTermsEventSpecified As Boolean,
                                                PaymentTermsRelationTime As detallistaPaymentTermsPaymentTermsRelationTime,
                                                PaymentTermsRelationTimeSpecified As Boolean,
                                                netPaymentTermsType As detallistaPaymentTermsNetPaymentNetPaymentTermsType,
                                                timePeriod As detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDueTimePeriod,
                                                valor$,
                                                discountType As detallistaPaymentTermsDiscountPaymentDiscountType,
                                                percentage$)
        Nodo_detallista_paymentTerms.paymentTermsEvent = paymentTermsEvent
        Nodo_detallista_paymentTerms.paymentTermsEventSpecified = paymentTermsEventSpecified
        Nodo_detallista_paymentTerms.PaymentTermsRelationTime = PaymentTermsRelationTime
        Nodo_detallista_paymentTerms.PaymentTermsRelationTimeSpecified = PaymentTermsRelationTimeSpecified
        Dim Nodo_netPayment As New detallistaPaymentTermsNetPayment
        Nodo_netPayment.netPaymentTermsType = netPaymentTermsType
        Dim Nodo_paymentTimePeriod As New detallistaPaymentTermsNetPaymentPaymentTimePeriod
        ' The due period sits three levels deep, under netPayment, then paymentTimePeriod, then
        ' timePeriodDue, and is built from the inside out.
        Dim Nodo_timePeriodDue As New detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDue
        Nodo_timePeriodDue.timePeriod = timePeriod
        Nodo_timePeriodDue.value = valor
        Nodo_paymentTimePeriod.timePeriodDue = Nodo_timePeriodDue
        Nodo_netPayment.paymentTimePeriod = Nodo_paymentTimePeriod

        Nodo_detallista_paymentTerms.netPayment = Nodo_netPayment
        Dim Nodo_discountPayment As New detallistaPaymentTermsDiscountPayment

        Nodo_discountPayment.discountType = discountType
        Nodo_discountPayment.percentage = percentage

        Nodo_detallista_paymentTerms.discountPayment = Nodo_discountPayment
    End Sub
    ''' <summary>
    ''' Adds one allowance or charge expressed only as a percentage rate over the given base. The
    ''' monetary-amount form is not filled here.
    ''' </summary>
    Public Sub Agrega_detallista_allowanceCharge(tipo As detallistaAllowanceChargeAllowanceChargeType,
                                                 settlementType As detallistaAllowanceChargeSettlementType,
                                                 sequenceNumber$,
                                                 specialServicesType As detallistaAllowanceChargeSpecialServicesType,
                                                 specialServicesTypeSpecified As Boolean,
                                                 base As detallistaAllowanceChargeMonetaryAmountOrPercentageRateBase,
                                                 percentage As Decimal)
        Dim Nodo_allowanceCharge As New detallistaAllowanceCharge
        Nodo_allowanceCharge.allowanceChargeType = tipo
        Nodo_allowanceCharge.settlementType = settlementType
        Nodo_allowanceCharge.sequenceNumber = sequenceNumber
        Nodo_allowanceCharge.specialServicesType = specialServicesType
        Nodo_allowanceCharge.specialServicesTypeSpecified = specialServicesTypeSpecified

        Dim Nodo_monetaryAmountOrPercentage As New detallistaAllowanceChargeMonetaryAmountOrPercentage
        Dim Nodo_ratePercentage As New detallistaAllowanceChargeMonetaryAmountOrPercentageRate
        Nodo_ratePercentage.base = base
        Nodo_ratePercentage.percentage = percentage

        ' The rate object has to be attached to monetaryAmountOrPercentage before that wrapper is
        ' set on the allowance node, otherwise the percentage would not be reachable from the list
        ' entry.
        Nodo_monetaryAmountOrPercentage.rate = Nodo_ratePercentage
        Nodo_allowanceCharge.monetaryAmountOrPercentage = Nodo_monetaryAmountOrPercentage
        Lista_detallista_allowanceCharge.Add(Nodo_allowanceCharge)
    End Sub

#End Region

End Class
