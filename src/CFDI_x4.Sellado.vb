' Builds a CFDI 4.0 comprobante, writes it to an XML file, signs it with the issuer's key and
' certificate, and checks it against SAT schemas. AgregaConcepto, AgregaImpuestoRetenido and
' AgregaImpuestoTraslado add concepts and taxes to class-level lists and arrays (Conceptos,
' Retenciones, Traslados, cImpuestos). CreaFacturaXML builds the Comprobante through CreaXML,
' serializes it, reloads the file as an XDocument and hands it to SellarXML. SellarXML adds the
' certificate, derives the cadena original through an XSLT, signs it, and checks the signature
' against the certificate's public key. ValidaXML loads only the complement schemas whose data is
' present on the instance, and it collects the validation messages in the shared TotErrores
' builder.
Imports calvaTix.NetVariables
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.Schema
Imports System.Xml.Serialization
Partial Public Class CFDI_x4

    ''' <summary>
    ''' Appends one concept to Conceptos. Optional child nodes are built only when their inputs are
    ''' present. When Moneda is "XXX", ValorUnitario and Importe pass through FormatNumber with zero
    ''' decimals, so "150.75" is stored as "151". Any other currency stores both strings exactly as
    ''' given.
    ''' </summary>
    Public Sub AgregaConcepto(ByVal ClaveProdServ As String, Cantidad As String, ClaveUnidad As String, Unidad As String, Descripcion As String, ValorUnitario As String, Importe As String, ObjetoImp As String, Optional NoIdentificacion As String = "", Optional Descuento As String = "0", Optional b_infAduanera As Boolean = False, Optional ia_NumeroPedimento() As String = Nothing, Optional CuentaPredialNumero As String = "", Optional RfcACuentaTerceros As String = "", Optional NombreACuentaTerceros As String = "", Optional RegimenFiscalACuentaTerceros As String = "", Optional DomicilioFiscalACuentaTerceros As String = "", Optional ComplementoConcepto As ComprobanteConceptoComplementoConcepto = Nothing)
        Dim cACuentaTerceros As New ComprobanteConceptoACuentaTerceros
        Dim InformacionAduanera As New List(Of ComprobanteConceptoInformacionAduanera)
        Dim CuentaPredial As New List(Of ComprobanteConceptoCuentaPredial)

        ' When b_infAduanera is True, ia_NumeroPedimento must be supplied. Each pedimento number
        ' becomes its own InformacionAduanera entry, so three numbers give three entries.
        If b_infAduanera Then
            For Each N As String In ia_NumeroPedimento
                Dim c As New ComprobanteConceptoInformacionAduanera
                c.NumeroPedimento = N
                InformacionAduanera.Add(c)
            Next
        End If
        ' A non-empty predial number yields exactly one CuentaPredial entry. An empty number
        ' leaves the array empty.
        If CuentaPredialNumero <> "" Then
            Dim c As New ComprobanteConceptoCuentaPredial
            c.Numero = CuentaPredialNumero
            CuentaPredial.Add(c)
        End If
        ' Only the RFC decides whether third-party data is emitted. Name, regime and fiscal
        ' address are copied as given, even when they are empty.
        If RfcACuentaTerceros <> "" Then
            cACuentaTerceros.RfcACuentaTerceros = RfcACuentaTerceros
            cACuentaTerceros.NombreACuentaTerceros = NombreACuentaTerceros
            cACuentaTerceros.RegimenFiscalACuentaTerceros = RegimenFiscalACuentaTerceros
            cACuentaTerceros.DomicilioFiscalACuentaTerceros = DomicilioFiscalACuentaTerceros
        Else
            ' Setting the object to Nothing makes the XmlSerializer omit the ACuentaTerceros
            ' element entirely.
            cACuentaTerceros = Nothing
        End If

        With Conceptos
            ' DescuentoSpecified is True only when CDbl(Descuento) > 0, so the default "0" leaves
            ' the attribute out. A non-numeric Descuento makes CDbl throw. The concept's Impuestos
            ' node is attached only if cImpuestosDelProducto has retentions or transfers set.
            .Add(New ComprobanteConcepto With {
                .ClaveProdServ = ClaveProdServ,
                .NoIdentificacion = NoIdentificacion,
                .Cantidad = Cantidad,
                .ClaveUnidad = ClaveUnidad,
                .Unidad = Unidad,
                .Descripcion = Descripcion,
                .ValorUnitario = IIf(cComprobante.Moneda = "XXX", FormatNumber(ValorUnitario, 0), ValorUnitario),
                .Importe = IIf(cComprobante.Moneda = "XXX", FormatNumber(Importe, 0), Importe),
                .Descuento = Descuento,
                .DescuentoSpecified = IIf(CDbl(Descuento) > 0, True, False),
                .InformacionAduanera = InformacionAduanera.ToArray,
                .CuentaPredial = CuentaPredial.ToArray,
                .ACuentaTerceros = cACuentaTerceros,
                .ComplementoConcepto = ComplementoConcepto,
                .ObjetoImp = ObjetoImp,
                .Impuestos = IIf(cImpuestosDelProducto.Retenciones Is Nothing And cImpuestosDelProducto.Traslados Is Nothing, Nothing, cImpuestosDelProducto)
            })
        End With

        ' cConceptos is rebuilt from the whole list on every call, so it always mirrors Conceptos.
        ' The per-product tax holders are then reset, so the next concept starts with no taxes,
        ' and its taxes must be set before its own call.
        cConceptos = Conceptos.ToArray
        cImpuestosDelProducto = New ComprobanteConceptoImpuestos
        TrasladosDelProducto.Clear()
        RetencionesDelProducto.Clear()
    End Sub
    ''' <summary>
    ''' Adds one document-level retention and recomputes TotalImpuestosRetenidos over all retentions
    ''' so far. For example, retentions of 160 and 106.67 with two decimals give "266.67". The total
    ''' is flagged as specified only when it is greater than zero.
    ''' </summary>
    Public Sub AgregaImpuestoRetenido(ByVal Impuesto As String, Importe As String, Optional DecimalesTotalImpuestosRetenidos As Integer = 2)
        Retenciones.Add(New ComprobanteImpuestosRetencion With {.Impuesto = Impuesto, .Importe = Importe})

        With cImpuestos
            .Retenciones = Retenciones.ToArray
            .TotalImpuestosRetenidos = FormatNumber(Retenciones.Sum(Function(n) n.Importe), DecimalesTotalImpuestosRetenidos)
            .TotalImpuestosRetenidosSpecified = IIf(.TotalImpuestosRetenidos > 0, True, False)
        End With
    End Sub
    ''' <summary>
    ''' Adds one document-level transfer. For TipoFactor "Exento", Importe and TasaOCuota are
    ''' flagged as not specified, so they are not serialized. TasaOCuota is formatted to six
    ''' decimals, so "0.16" becomes "0.160000".
    ''' </summary>
    Public Sub AgregaImpuestoTraslado(ByVal Impuesto As String, Base As String, Importe As String, TasaOCuota As String, TipoFactor As String, Optional DecimalesTotalImpuestosTrasladados As Integer = 2)
        Dim bImpuesto As Boolean = False
        With Traslados
            Traslados.Add(New ComprobanteImpuestosTraslado With {
                          .Impuesto = Impuesto,
                          .Base = Base,
                          .Importe = Importe,
                          .ImporteSpecified = IIf(TipoFactor = "Exento", False, True),
                          .TasaOCuotaSpecified = IIf(TipoFactor = "Exento", False, True),
                          .TipoFactor = TipoFactor,
                          .TasaOCuota = FormatNumber(TasaOCuota, 6)
                          })
            With cImpuestos
                .Traslados = Traslados.ToArray
                ' The total is recomputed over every transfer added so far, rounded to
                ' DecimalesTotalImpuestosTrasladados.
                .TotalImpuestosTrasladados = FormatNumber(Traslados.Sum(Function(n) n.Importe), DecimalesTotalImpuestosTrasladados)
                ' The whole list is rescanned on each call. The total is emitted only if at least
                ' one transfer is "Tasa" or "Cuota", so a document with only exempt transfers
                ' carries no TotalImpuestosTrasladados.
                For Each Traslado In Traslados
                    If Traslado.TipoFactor = "Tasa" Or Traslado.TipoFactor = "Cuota" Then bImpuesto = True
                Next

                .TotalImpuestosTrasladadosSpecified = bImpuesto
            End With
        End With

    End Sub
    ''' <summary>
    ''' Returns True only when SellarXML returns an empty string. Errores receives its message in
    ''' every case, and NoCertificado is filled by SellarXML. CadenaOriginal is set only on success,
    ''' from the shared NetVariables.XmlCadenaOriginal.
    ''' </summary>
    Public Function CreaFacturaXML(ByVal RutaXml As String, ByVal KeyFile As String, Pass As String, ByVal CerFile As String, ByRef Errores As String, ByRef CadenaOriginal As String, ByRef NoCertificado As String, Optional RutaUbicacionXSLT As String = "") As Boolean

        Dim cTrue As Boolean = False
        Dim cc As Comprobante = CreaXML()
        Dim mPath As String
        ' Path.Combine with one argument returns the path unchanged. Any existing file is removed
        ' before the writer opens it.
        mPath = System.IO.Path.Combine(RutaXml)
        If System.IO.File.Exists(mPath) Then
            System.IO.File.Delete(mPath)
        End If
        Dim cXmlFile As New XmlTextWriter(mPath, System.Text.Encoding.UTF8)


        Dim ns As New XmlSerializerNamespaces()

        ' These namespace declarations fix the prefixes the serializer writes. The pago20 and
        ' cartaporte20 prefixes are declared only when those complements exist.
        ns.Add("cfdi", "http://www.sat.gob.mx/cfd/4")
        ns.Add("xsi", "http://www.w3.org/2001/XMLSchema-instance")

        If Not cPagos Is Nothing Then
            ns.Add("pago20", "http://www.sat.gob.mx/Pagos20")
        End If

        If Not cCartaPorte Is Nothing Then
            ns.Add("cartaporte20", "http://www.sat.gob.mx/CartaPorte20")
        End If

        Dim serializer As New XmlSerializer(GetType(Comprobante))
        serializer.Serialize(cXmlFile, cc, ns)
        ' The writer is closed before the schemaLocation helpers are given the same path, so the
        ' serialized output is fully written when they run.
        cXmlFile.Close()
        If Not cPagos Is Nothing Then
            AgregaSchemaLocationComplementoPago(mPath)
        End If
        If Not cCartaPorte Is Nothing Then
            AgregaSchemaLocationCartaPorte(mPath)
        End If

        Dim DoceXML As XDocument
        ' The document is reloaded from disk, so signing works on the serialized form, including
        ' any schemaLocation additions.
        DoceXML = XDocument.Load(mPath)
        Errores = SellarXML(KeyFile, Pass, CerFile, DoceXML, NoCertificado)
        ' On success, the signed document overwrites the same file. On failure, the file keeps the
        ' unsigned serialized version.
        If Errores = String.Empty Then cTrue = True : CadenaOriginal = NetVariables.XmlCadenaOriginal : DoceXML.Save(mPath)

            Return cTrue
    End Function
    ''' <summary>
    ''' Removes every attribute whose value is empty, except Sello, and returns the same element
    ''' after changing it in place. Attributes are walked from last to first, and the previous one
    ''' is captured before a removal so the walk survives it. For example, NoIdentificacion="" is
    ''' dropped while Unidad="PZA" stays.
    ''' </summary>
    Private Function RemoveAllemptys(ByVal el As XElement, Optional ByVal includeChildNodes As Boolean = False) As XElement
        Dim att As XAttribute = el.LastAttribute
        Dim preAtt As XAttribute
        While (att IsNot Nothing)
            preAtt = att.PreviousAttribute
            If att.Value = "" Then
                If Not att.Name = "Sello" Then
                    att.Remove()
                End If
            End If
            att = preAtt
        End While
        If (includeChildNodes) Then
            ' Descendants already yields every nested level, so each element is cleaned with
            ' includeChildNodes False and no element is visited twice.
            For Each cel As XElement In el.Descendants
                RemoveAllemptys(cel, False)
            Next
        End If
        Return el
    End Function
    ''' <summary>
    ''' Returns True unless the validation handler recorded any message. The main schema is always
    ''' read from GlbRUTA_ARCHIVOS_SAT\XSD40\cfdv40.xsd. Complement schemas come from RutaArchivos,
    ''' which is the application base directory unless RutaXSD is given.
    ''' </summary>
    Public Function ValidaXML(ByVal xml As XDocument, ByRef Errores As String, Optional ByVal xsdNameSpace As String = "", Optional ByVal RutaXSD As String = "") As Boolean
        Dim cTrue As Boolean = True

        Dim settings As XmlReaderSettings = New XmlReaderSettings()
        ' Se establece que se va a validar con un esquema 
        If String.IsNullOrEmpty(xsdNameSpace) Then
            ' An empty or missing namespace falls back to the CFDI 4.0 target namespace, so the
            ' main schema is registered under it.
            xsdNameSpace = "http://www.sat.gob.mx/cfd/4"
        End If
        'Se especifica la ruta donde estan los archivos del SAT
        Dim RutaArchivos = AppDomain.CurrentDomain.BaseDirectory

        If RutaXSD <> "" Then
            RutaArchivos = RutaXSD
        End If
        Dim RutaCFDv40, RutaImpLocal, RutaXsdIedu, RutaXsdTerceros, RutaXsdServicParcial, RutaDonat, RutaXsdNotarios, RutaXsdDivisas, RutaXsdIne, RutaXsdLeyendas, RutaXsdNomina As String
        RutaCFDv40 = ""
        RutaCFDv40 = IO.Path.Combine(NetVariables.GlbRUTA_ARCHIVOS_SAT, "XSD40\cfdv40.xsd")
        settings.Schemas.Add(xsdNameSpace, RutaCFDv40)
        settings.DtdProcessing = DtdProcessing.Ignore

        ' The local-tax schema is added if either local transfer list or local retention list has
        ' entries.
        If ImpuestosLocalesTrasladosList.Count <> 0 Or ImpuestosLocalesRetencionesList.Count <> 0 Then
            RutaImpLocal = IO.Path.Combine(RutaArchivos, "XSD40\implocal.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/implocal", RutaImpLocal)
        End If

        If mTieneEscuela Then
            RutaXsdIedu = IO.Path.Combine(RutaArchivos, "XSD40\iedu.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/iedu", RutaXsdIedu)
        End If
        If mTienePorTerceros Then
            RutaXsdTerceros = IO.Path.Combine(RutaArchivos, "XSD40\terceros11.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/terceros", RutaXsdTerceros)
        End If

        ' cServicioParcial, cDonatarias and cDatosNotario are read directly, so these objects must
        ' exist on the instance before validation.
        If cServicioParcial.NumPerLicoAut <> "" Then
            RutaXsdServicParcial = IO.Path.Combine(RutaArchivos, "XSD40\servicioparcialconstruccion.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/servicioparcialconstruccion", RutaXsdServicParcial)
        End If
        If cDonatarias.noAutorizacion <> "" Then
            RutaDonat = IO.Path.Combine(RutaArchivos, "XSD40\donat11.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/donat", RutaDonat)
        End If

        If cDatosNotario.NumNotaria <> Nothing Then
            RutaXsdNotarios = IO.Path.Combine(RutaArchivos, "XSD40\notariospublicos.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/notariospublicos", RutaXsdNotarios)
        End If
        If Not cDivisas Is Nothing Then
            RutaXsdDivisas = IO.Path.Combine(RutaArchivos, "XSD40\Divisas.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/divisas", RutaXsdDivisas)
        End If
        If mTieneINE Then
            RutaXsdIne = IO.Path.Combine(RutaArchivos, "XSD40\ine11.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/ine", RutaXsdIne)
        End If

        If mTieneLeyenda Then
            RutaXsdLeyendas = IO.Path.Combine(RutaArchivos, "XSD40\leyendasFisc.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/leyendasFiscales", RutaXsdLeyendas)
        End If

        ' Both checks are needed: the nomina schema is loaded only when NodoNominas exists and
        ' holds at least one node.
        If NodoNominas IsNot Nothing Then
            If NodoNominas.Count > 0 Then
                RutaXsdNomina = IO.Path.Combine(RutaArchivos, "XSD40\nomina12.xsd")
                settings.Schemas.Add("http://www.sat.gob.mx/nomina12", RutaXsdNomina)
            End If
        End If

        If Not cPagos Is Nothing Then
            Dim RutaComplementoPago As String
            RutaComplementoPago = IO.Path.Combine(RutaArchivos, "XSD40\Pagos20.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/Pagos20", RutaComplementoPago)
        End If

        If mTieneComercioExterior Then
            Dim RutaComercioExterior As String
            RutaComercioExterior = IO.Path.Combine(RutaArchivos, "XSD40\ComercioExterior11.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/ComercioExterior11", RutaComercioExterior)
        End If
        If Not cVehiculoUsado Is Nothing Then
            Dim RutaVehiculoUsado As String
            RutaVehiculoUsado = IO.Path.Combine(RutaArchivos, "XSD40\vehiculousado.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/vehiculousado", RutaVehiculoUsado)
        End If

        If mTieneDetallista Then
            Dim RutaDetallista As String
            RutaDetallista = IO.Path.Combine(RutaArchivos, "XSD40\detallista.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/detallista", RutaDetallista)
        End If

        If Not cCartaPorte Is Nothing Then
            Dim RutaCartaPorte As String
            RutaCartaPorte = IO.Path.Combine(RutaArchivos, "XSD40\cartaporte20.xsd")
            settings.Schemas.Add("http://www.sat.gob.mx/CartaPorte20", RutaCartaPorte)
        End If

        settings.ValidationType = ValidationType.Schema

        ' Warnings also reach the handler, and any recorded message makes the result False, so a
        ' schema warning fails validation just like an error.
        settings.ValidationFlags = (System.Xml.Schema.XmlSchemaValidationFlags.ReportValidationWarnings)

        'Manejador que se llama después de que se valida un nodo xml
        AddHandler settings.ValidationEventHandler, New System.Xml.Schema.ValidationEventHandler(AddressOf settings_ValidationEventHandler)

        ' The document is saved to a temporary file and read back through the validating reader.
        ' The empty loop only drives the reader, and the handler records each problem. The
        ' temporary file is deleted afterwards.
        Dim FiletoValidate As String = IO.Path.GetTempFileName()
        xml.Save(FiletoValidate)
        ' Se crea el XmlReader  
        Using xmlReader As XmlReader = XmlReader.Create(FiletoValidate, settings)
            While xmlReader.Read()

            End While
        End Using
        ' TotErrores is a class-level builder that is not cleared in this method. The returned
        ' text therefore includes every message appended to it so far on this instance.
        If TotErrores.ToString <> "" Then
            cTrue = False
            Errores = TotErrores.ToString
        End If
        If IO.File.Exists(FiletoValidate) Then
            IO.File.Delete(FiletoValidate)
        End If
        Return cTrue
    End Function
    ''' <summary>
    ''' Each validation message is appended on its own line, and ValidaXML reads them back from
    ''' TotErrores.
    ''' </summary>
    Private Sub settings_ValidationEventHandler(ByVal sender As Object, ByVal e As System.Xml.Schema.ValidationEventArgs)
        'Al implementar el manejador de errores se puede leer y almacenar los errores. 
        TotErrores.Append(e.Message + vbNewLine)
    End Sub

    ''' <summary>
    ''' Changes the caller's document by stripping empty attributes from the root and all
    ''' descendants, then runs the XSLT over a temporary copy and returns the full transform output
    ''' as text. Script is enabled and an XmlUrlResolver is passed, so the stylesheet may use script
    ''' blocks and resolve its includes and imports. Both temporary files are deleted after the
    ''' output is read.
    ''' </summary>
    Public Function GetCadenaOriginal(ByVal XMLstring As XDocument, ByVal fileXSLT As String) As String
        Dim s As String
        ' Se obtiene la referencia del nodo root 
        Dim root As XElement = XMLstring.Root
        'Se borran todos los nodos que se encuentran blancos 
        RemoveAllemptys(root, True)
        Dim xsrFile As String = System.IO.Path.GetTempFileName
        Dim rsrtFile As String = System.IO.Path.GetTempFileName
        root.Save(xsrFile)
        Dim myXslTransform As System.Xml.Xsl.XslCompiledTransform = New System.Xml.Xsl.XslCompiledTransform()
        Dim settings As System.Xml.Xsl.XsltSettings = New System.Xml.Xsl.XsltSettings
        settings.EnableScript = True
        myXslTransform.Load(fileXSLT, settings, New XmlUrlResolver())
        myXslTransform.Transform(xsrFile, rsrtFile)
        myXslTransform = Nothing

        Dim objReader As New IO.StreamReader(rsrtFile)
        s = objReader.ReadToEnd()
        objReader.Close()
        System.IO.File.Delete(rsrtFile)
        System.IO.File.Delete(xsrFile)
        fileXSLT = Nothing
        rsrtFile = Nothing
        xsrFile = Nothing
        myXslTransform = Nothing
        objReader.Dispose()

        Return s
    End Function

    Public Function GetCadenaOriginalNomina(ByVal XMLstring As XDocument) As String
        Dim fileXSLT As String = AppDomain.CurrentDomain.BaseDirectory
        ' Unlike SellarXML, this stylesheet path is built from the application base directory.
        fileXSLT = IO.Path.Combine(fileXSLT, "XSLT40\nomina11.xslt")
        Return GetCadenaOriginal(XMLstring, fileXSLT)
    End Function
    Public Function DevuelveXMLKeyBase64(ByVal KeyFile As String, Pass As String) As String

        Return calvaTix.JavaScience.opensslkey.DevuelveDecodeDERKey(KeyFile, Pass)

    End Function
    Public Function DevuelveLlavePrivadaBaseXML(ByVal KeyFile As String, Pass As String) As String

        Return calvaTix.JavaScience.opensslkey.DevuelveXMLDeLlavePrivada(KeyFile, Pass)

    End Function
    ''' <summary>
    ''' An empty result means the PKCS#8 key file was decrypted with the given password. Any failure
    ''' yields a fixed message, without the component's log.
    ''' </summary>
    Public Function ValidaKey(ByVal KeyFile As String, Pass As String) As String
        Dim key As New CHILKATCERTIFICATELib.privateKey

        Dim Errormsg As String = ""
        If key.LoadPkcs8EncryptedFile(KeyFile, Pass) = 0 Then
            Errormsg = "Error verifique el password y el archivo key"
        End If
        key = Nothing
        Return Errormsg
    End Function
    ''' <summary>
    ''' Returns an empty string for a loadable, unexpired certificate. The expiry check runs even
    ''' after a failed load, and when it reports True its message, which includes ValidTo, replaces
    ''' the load error.
    ''' </summary>
    Public Function ValidaCer(ByVal cerfile As String) As String
        Dim Errormsg As String = ""
        Dim cert As New CHILKATCERTIFICATELib.ChilkatCert
        If cert.LoadFromFile(cerfile) = False Then
            Errormsg = cert.LastErrorText
        End If
        If cert.Expired = True Then
            Errormsg = "El Certificado ya está Caducado: " & cert.ValidTo
        End If
        cert = Nothing

        Return Errormsg
    End Function
    ''' <summary>
    ''' If the certificate cannot be loaded, or any exception is thrown, the default Date value
    ''' (Date.MinValue) is returned. Callers can compare against it to detect failure.
    ''' </summary>
    Public Function CaducaCer(ByVal cerfile As String) As Date
        Dim valid As Date
        Try

            Dim cert As New CHILKATCERTIFICATELib.ChilkatCert
            If cert.LoadFromFile(cerfile) = False Then
                Return valid
            End If

            valid = cert.ValidTo
            cert = Nothing
        Catch ex As Exception

        End Try
        Return valid
    End Function
    ''' <summary>
    ''' Parses the component's XML log from a failed key load and empties the path and Username
    ''' nodes under LoadPkcs8EncryptedFile. RemoveAll clears their children and attributes but keeps
    ''' the elements. Input that is not valid XML returns "Error Formateado " followed by the parser
    ''' message.
    ''' </summary>
    Private Function RegresaErrorFormateado(cadena As String) As String
        Dim x As New System.Xml.XmlDocument
        Try

            x.LoadXml(cadena)
            Dim SelectListxmlns As System.Xml.XmlNodeList = x.SelectNodes(("/ChilkatLog/LoadPkcs8EncryptedFile/path"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next
            SelectListxmlns = x.SelectNodes(("/ChilkatLog/LoadPkcs8EncryptedFile/Username"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next

            Dim s As String = x.OuterXml
            x = Nothing
            RegresaErrorFormateado = s

        Catch ex As Exception
            RegresaErrorFormateado = "Error Formateado " & ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Same treatment for the certificate-load log. It additionally empties the local file path,
    ''' Windows file path and working-directory nodes under createFromFile/loadFileX.
    ''' </summary>
    Private Function RegresaErrorFormateadoCERT(ByVal cadena As String) As String
        Dim x As New System.Xml.XmlDocument
        Try

            x.LoadXml(cadena)
            Dim SelectListxmlns As System.Xml.XmlNodeList = x.SelectNodes(("/ChilkatLog/LoadFromFile/path"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next
            SelectListxmlns = x.SelectNodes(("/ChilkatLog/LoadFromFile/Username"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next
            SelectListxmlns = x.SelectNodes(("/ChilkatLog/LoadFromFile/createFromFile/loadFileX/localFilePath"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next
            SelectListxmlns = x.SelectNodes(("/ChilkatLog/LoadFromFile/createFromFile/loadFileX/currentWorkingDirectory"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next
            SelectListxmlns = x.SelectNodes(("/ChilkatLog/LoadFromFile/createFromFile/loadFileX/localWindowsFilePath"))
            For Each SelectListElementos As System.Xml.XmlNode In SelectListxmlns
                If SelectListElementos IsNot Nothing Then
                    SelectListElementos.RemoveAll()
                End If

            Next

            Dim s As String = x.OuterXml
            x = Nothing
            RegresaErrorFormateadoCERT = s

        Catch ex As Exception
            RegresaErrorFormateadoCERT = "Error Formateado " & ex.Message
        End Try
    End Function
    ' Se establece el sello de la factura obtenido de la sig. manera:
    Public Function SellarXML(ByVal KeyFile As String, Pass As String, ByVal CerFile As String, ByRef XMLstring As XDocument, ByRef Ncer As String) As String
        Dim Errores As String = String.Empty

        Errores = AgregaCertificado(CerFile, XMLstring, Ncer)
        If Errores <> String.Empty Then Return Errores

        '' Se obtiene la cadena original del XML
        Dim fileXSLT As String = AppDomain.CurrentDomain.BaseDirectory
        ' The stylesheet comes from GlbRUTA_ARCHIVOS_SAT, and the base-directory value assigned
        ' just before is replaced.
        fileXSLT = IO.Path.Combine(NetVariables.GlbRUTA_ARCHIVOS_SAT, "XSLT40\cadenaoriginal_4_0.xslt")
        Dim CadenaOriginal As String = GetCadenaOriginal(XMLstring, fileXSLT)
        ' The cadena original is stored in the shared NetVariables.XmlCadenaOriginal, which is
        ' where CreaFacturaXML reads it after a successful seal.
        NetVariables.XmlCadenaOriginal = CadenaOriginal

        '' Determinar algoritmo para el sello
        Dim mAnio As Integer
        Dim AlgoritmoFirmado As String
        AlgoritmoFirmado = "md-5"
        ' The algorithm depends on the current year: SHA-256 from 2011 onward, and "md-5" for any
        ' earlier year.
        mAnio = Year(Now)
        If mAnio >= 2011 Then AlgoritmoFirmado = "SHA-256"

        '' Se carga la llave privada del emisor que usara para sellarse el documento
        Dim key As New CHILKATCERTIFICATELib.privateKey
        ' A failed key load returns the component log with the path and user-name nodes emptied by
        ' RegresaErrorFormateado.
        If key.LoadPkcs8EncryptedFile(KeyFile, Pass) = 0 Then
            Errores = RegresaErrorFormateado(key.LastErrorXml)
            Return Errores
        End If
        ' The decrypted key is exported as XML because that is the form ImportPrivateKey accepts
        ' on the RSA object.
        Dim xmlKey As String = key.GetXml()

        '' Se carga la llave privada en RSA
        Dim rsa As New CHILKATRSALib.ChilkatRsa()

        '' Desbloquear componente.
        Dim success As Integer = rsa.UnlockComponent("CHILKAT_UNLOCK_CODE")
        ' Here, and on the next two failures, a message box is shown and the raw LastErrorText is
        ' returned, unlike the formatted key-load error.
        If (success = 0) Then
            MsgBox(rsa.LastErrorText)
            Return rsa.LastErrorText
        End If

        success = rsa.ImportPrivateKey(xmlKey)
        If (success = 0) Then
            MsgBox(rsa.LastErrorText)
            Return rsa.LastErrorText
        End If

        '' Valores default:
        rsa.Charset = "utf-8"
        rsa.EncodingMode = "base64"
        rsa.LittleEndian = 0

        '' Se obtiene el certificado del certificado publico
        Dim cert As New CHILKATCERTIFICATELib.ChilkatCert
        ' The certificate is loaded here only to extract its public key for the verification step
        ' below.
        success = cert.LoadFromFile(CerFile)
        If success = 0 Then
            MsgBox(cert.LastErrorText)
            Return cert.LastErrorText
        End If

        '' Sellar el documento
        Dim mySignature As String
        mySignature = rsa.SignStringENC(CadenaOriginal, AlgoritmoFirmado)

        '' Crear sello y agregarselo al XML
        XMLstring.Root.SetAttributeValue("Sello", mySignature)

        '' Se obtiene la referencia del nodo root 
        Dim root As XElement = XMLstring.Root
        'Se borran todos los nodos que se encuentran blancos 
        root = RemoveAllemptys(XMLstring.Root, True)

        '' Prueba de verificacion del documento sellado 
        Dim pubKey As CHILKATCERTIFICATELib.publicKey = cert.ExportPublicKey()
        Dim rsaPublicKey As New CHILKATRSALib.ChilkatRsa()
        success = rsaPublicKey.ImportPublicKey(pubKey.GetXml())
        If success = 0 Then
            Errores = rsaPublicKey.LastErrorText
            ' A failure jumps to FinSellar with non-empty Errores, so CreaFacturaXML does not save
            ' the file. Sello has already been written into the in-memory document by then.
            GoTo FinSellar
        End If

        rsaPublicKey.Charset = "utf-8"
        rsa.EncodingMode = "base64"
        rsaPublicKey.LittleEndian = 0
        ' A mismatch here means the key and certificate do not form a pair, or the cadena changed
        ' between signing and verifying.
        success = rsaPublicKey.VerifyStringENC(CadenaOriginal, AlgoritmoFirmado, mySignature)
        If success = 0 Then
            Errores = rsaPublicKey.LastErrorText
            GoTo FinSellar
        End If
        KeyFile = Nothing
        CerFile = Nothing
        Pass = Nothing
        key = Nothing
        rsa = Nothing
        rsaPublicKey = Nothing
        pubKey = Nothing
        AlgoritmoFirmado = Nothing
        root = Nothing
FinSellar:


        ' Empty only when the certificate was added, the key loaded, and the signature verified
        ' against the certificate.
        Return Errores
    End Function
End Class
