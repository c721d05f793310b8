' Builds two complements for the comprobante: the payments complement (version "2.0") and the
' local-taxes complement. Both are assembled from shared class-level lists and objects, then
' turned into XML elements. Calls for one payment go bottom-up. First come the tax lines of a
' related document (AgregaPagoImpuestoDR), then that document
' (AgregaPagoImpuestoDoctoRelacionado), then the payment-level taxes
' (AgregaPagoImpuestoTrasladoP/RetencionP), and last AgregaPago, which gathers whatever is pending
' into one PagosPago and clears the lists for the next payment. Each complement is serialized to a
' temporary file with a fixed prefix, reloaded into an XmlDocument and stripped of its own
' namespace declaration before being returned as an element.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Web
Imports System.Xml
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Partial Public Class CFDI_x4

    'pagospagototales

    'pagospagodoctorelacionadoimpuestosdr
    'pagospagodoctorelacionadoimpuestosdrtrasladodr
    'pagospagodoctorelacionadoimpuestosdrretenciondr
    'pagosdoctorelacionado

    'pagosimpuestosp
    'pagosimpuestostrasladosp
    'pagosimpuestosretencionesp
    'pagos

    Public Sub AgregaPagoTotales(ByVal TotalRetencionesIVA As Double, ByVal TotalRetencionesISR As Double, ByVal TotalRetencionesIEPS As Double, ByVal TotalTrasladosBaseIVA16 As Double,
                                ByVal TotalTrasladosImpuestoIVA16 As Double, ByVal TotalTrasladosBaseIVA8 As Double, ByVal TotalTrasladosImpuestoIVA8 As Double, ByVal TotalTrasladosBaseIVA0 As Double,
                                ByVal TotalTrasladosImpuestoIVA0 As Double, ByVal TotalTrasladosBaseIVAExento As Double, ByVal MontoTotalPagos As Double)
        ' Each amount goes through FormatNumber, which returns a string rounded to two decimals
        ' (12.3 gives "12.30") that is then converted to the property's type. Its Specified flag
        ' tells XmlSerializer whether to write the optional attribute at all, so a total of zero
        ' or less is left out of the XML.
        With PagosTotal
            .TotalRetencionesIVA = FormatNumber(TotalRetencionesIVA, 2)
            .TotalRetencionesIVASpecified = IIf(TotalRetencionesIVA > 0, True, False)

            .TotalRetencionesISR = FormatNumber(TotalRetencionesISR, 2)
            .TotalRetencionesISRSpecified = IIf(TotalRetencionesISR > 0, True, False)

            .TotalRetencionesIEPS = FormatNumber(TotalRetencionesIEPS, 2)
            .TotalRetencionesIEPSSpecified = IIf(TotalRetencionesIEPS > 0, True, False)

            .TotalTrasladosBaseIVA16 = FormatNumber(TotalTrasladosBaseIVA16, 2)
            .TotalTrasladosBaseIVA16Specified = IIf(TotalTrasladosBaseIVA16 > 0, True, False)

            .TotalTrasladosImpuestoIVA16 = FormatNumber(TotalTrasladosImpuestoIVA16, 2)
            .TotalTrasladosImpuestoIVA16Specified = IIf(TotalTrasladosImpuestoIVA16 > 0, True, False)

            .TotalTrasladosBaseIVA8 = FormatNumber(TotalTrasladosBaseIVA8, 2)
            .TotalTrasladosBaseIVA8Specified = IIf(TotalTrasladosBaseIVA8 > 0, True, False)

            .TotalTrasladosImpuestoIVA8 = FormatNumber(TotalTrasladosImpuestoIVA8, 2)
            .TotalTrasladosImpuestoIVA8Specified = IIf(TotalTrasladosImpuestoIVA8 > 0, True, False)

            .TotalTrasladosBaseIVA0 = FormatNumber(TotalTrasladosBaseIVA0, 2)
            .TotalTrasladosBaseIVA0Specified = IIf(TotalTrasladosBaseIVA0 > 0, True, False)

            .TotalTrasladosImpuestoIVA0 = FormatNumber(TotalTrasladosImpuestoIVA0, 2)
            .TotalTrasladosImpuestoIVA0Specified = IIf(TotalTrasladosBaseIVA0 > 0, True, False)

            .TotalTrasladosBaseIVAExento = FormatNumber(TotalTrasladosBaseIVAExento, 2)
            .TotalTrasladosBaseIVAExentoSpecified = IIf(TotalTrasladosBaseIVAExento > 0, True, False)

            ' MontoTotalPagos has no Specified flag here, so it is written even when it is zero.
            .MontoTotalPagos = FormatNumber(MontoTotalPagos, 2)

        End With

    End Sub

    ''' <summary>
    ''' Tipo must be exactly "Traslado" or "Retencion"; any other value adds nothing. Each call
    ''' appends to its list and rebuilds the array from the whole list, so PagosImpuestosDR holds
    ''' every line added since the last related document was closed.
    ''' </summary>
    Public Sub AgregaPagoImpuestoDR(ByVal Tipo As String, ByVal ImpuestoDR As String, ByVal BaseDR As String, ByVal ImporteDR As String, ByVal TasaOCuotaDR As Double, ByVal TipoFactorDR As String)

        If Tipo = "Traslado" Then
            With PagosImpuestosDRTrasladoDR
                Dim objTrasladoDR As New PagosPagoDoctoRelacionadoImpuestosDRTrasladoDR
                objTrasladoDR.BaseDR = BaseDR
                objTrasladoDR.ImporteDR = ImporteDR
                ' For an "Exento" factor the serializer omits ImporteDR and TasaOCuotaDR; every
                ' other factor writes both.
                objTrasladoDR.ImporteDRSpecified = IIf(TipoFactorDR = "Exento", False, True)
                objTrasladoDR.ImpuestoDR = ImpuestoDR
                objTrasladoDR.TipoFactorDR = TipoFactorDR
                ' The rate keeps six decimals, so 0.16 becomes "0.160000".
                objTrasladoDR.TasaOCuotaDR = FormatNumber(TasaOCuotaDR, 6)
                objTrasladoDR.TasaOCuotaDRSpecified = IIf(TipoFactorDR = "Exento", False, True)
                .Add(objTrasladoDR)
                PagosImpuestosDR.TrasladosDR = PagosImpuestosDRTrasladoDR.ToArray
            End With

        ElseIf Tipo = "Retencion" Then
            With PagosImpuestosDRRetencionDR
                Dim objRetencionDR As New PagosPagoDoctoRelacionadoImpuestosDRRetencionDR
                objRetencionDR.BaseDR = BaseDR
                objRetencionDR.ImporteDR = ImporteDR
                objRetencionDR.ImpuestoDR = ImpuestoDR
                objRetencionDR.TipoFactorDR = TipoFactorDR
                objRetencionDR.TasaOCuotaDR = FormatNumber(TasaOCuotaDR, 6)
                .Add(objRetencionDR)
                PagosImpuestosDR.RetencionesDR = PagosImpuestosDRRetencionDR.ToArray
            End With
        End If

    End Sub

    ''' <summary>
    ''' Closes one related document. It takes the tax lines gathered by AgregaPagoImpuestoDR,
    ''' attaches them to a new PagosPagoDoctoRelacionado and queues it for the next AgregaPago.
    ''' </summary>
    Public Sub AgregaPagoImpuestoDoctoRelacionado(ByVal IdDocumento As String, ByVal Serie As String, ByVal Folio As String,
                                                  ByVal MonedaDR As String, ByVal EquivalenciaDR As Double,
                                                  ByVal NumParcialidad As String, ByVal ImpSaldoAnt As String, ByVal ImpPagado As String, ByVal ImpSaldoInsoluto As String, ByVal ObjetoImpDR As String)
        Try
            ' With no traslados and no retenciones, the holder is set to Nothing, so the document
            ' is serialized without an ImpuestosDR element.
            If PagosImpuestosDR.TrasladosDR Is Nothing And PagosImpuestosDR.RetencionesDR Is Nothing Then
                PagosImpuestosDR = Nothing
            End If

            ' The amounts arrive as strings and are parsed by FormatNumber, so a non-numeric value
            ' throws here, before anything is added.
            ImpSaldoAnt = FormatNumber(ImpSaldoAnt, 2)
            ImpPagado = FormatNumber(ImpPagado, 2)
            ImpSaldoInsoluto = FormatNumber(ImpSaldoInsoluto, 2)

            With PagosImpuestosDoctoRelacionado
                Dim docrob As New PagosPagoDoctoRelacionado
                docrob.IdDocumento = IdDocumento
                docrob.Serie = Serie
                docrob.Folio = Folio
                docrob.MonedaDR = MonedaDR
                ' An equivalence of exactly 1 is written as "1"; any other value keeps six
                ' decimals, so 20.5 gives "20.500000".
                docrob.EquivalenciaDR = IIf(EquivalenciaDR <> 1, FormatNumber(EquivalenciaDR, 6), FormatNumber(EquivalenciaDR, 0))
                docrob.EquivalenciaDRSpecified = True '1 de agosto de 2018
                docrob.NumParcialidad = NumParcialidad
                docrob.ImpSaldoAnt = ImpSaldoAnt
                docrob.ImpPagado = ImpPagado
                docrob.ImpSaldoInsoluto = ImpSaldoInsoluto
                docrob.ImpuestosDR = PagosImpuestosDR
                docrob.ObjetoImpDR = ObjetoImpDR
                .Add(docrob)

                ' The previous holder now belongs to docrob, so a new one is created. Both
                ' tax-line lists are emptied so the next document starts with none.
                PagosImpuestosDR = New PagosPagoDoctoRelacionadoImpuestosDR
                PagosImpuestosDRTrasladoDR.Clear()
                PagosImpuestosDRRetencionDR.Clear()
            End With
        Catch ex As Exception
            ' On failure a holder is restored so that later AgregaPagoImpuestoDR calls don't meet
            ' Nothing, and the exception is rethrown. The tax-line lists are not cleared in this
            ' path, so their lines stay pending.
            If PagosImpuestosDR Is Nothing Then
                PagosImpuestosDR = New PagosPagoDoctoRelacionadoImpuestosDR
            End If
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Adds a payment-level retention. ImporteP is stored as given, without rounding, and the array
    ''' is rebuilt from the full list.
    ''' </summary>
    Public Sub AgregaPagoImpuestoRetencionP(ByVal ImpuestoP As String, ByVal ImporteP As String)
        PagosImpuestosRetencionesP.Add(New PagosPagoImpuestosPRetencionP With {
            .ImpuestoP = ImpuestoP, .ImporteP = ImporteP
        })
        PagosImpuestosP.RetencionesP = PagosImpuestosRetencionesP.ToArray
    End Sub

    ''' <summary>
    ''' Payment-level traslado: BaseP and TasaOCuotaP keep six decimals. For "Exento" the serializer
    ''' omits ImporteP and TasaOCuotaP, in the same way as the document-level lines.
    ''' </summary>
    Public Sub AgregaPagoImpuestoTrasladoP(ByVal ImpuestoP As String, ByVal BaseP As Double, ByVal ImporteP As String, ByVal TasaOCuotaP As Double, ByVal TipoFactorP As String)
        With PagosImpuestosTrasladosP
            Dim obj As New PagosPagoImpuestosPTrasladoP
            obj.ImpuestoP = ImpuestoP
            obj.BaseP = FormatNumber(BaseP, 6)
            obj.ImporteP = ImporteP
            obj.ImportePSpecified = IIf(TipoFactorP = "Exento", False, True)
            obj.TipoFactorP = TipoFactorP
            obj.TasaOCuotaP = FormatNumber(TasaOCuotaP, 6)
            obj.TasaOCuotaPSpecified = IIf(TipoFactorP = "Exento", False, True)
            .Add(obj)
            PagosImpuestosP.TrasladosP = PagosImpuestosTrasladosP.ToArray
        End With


    End Sub

    ''' <summary>
    ''' Closes one payment from everything queued since the previous call. It then rebuilds cPagos
    ''' from all payments so far, so cPagos always reflects every AgregaPago call made up to that
    ''' point.
    ''' </summary>
    Public Sub AgregaPago(ByVal FechaPago As Date, ByVal FormaDePagoP As String, ByVal MonedaP As String, ByVal TipoCambioP As Double, ByVal Monto As Double, ByVal NumOperacion As String,
                          ByVal RfcEmisorCtaOrd As String, ByVal CtaOrdenante As String, ByVal RfcEmisorCtaBen As String, ByVal CtaBeneficiario As String, Optional ByVal NomBancoOrdExt As String = "",
                          Optional ByVal TipoCadPago As String = "", Optional CertPago As String = "", Optional ByVal CadPago As String = "", Optional ByVal SelloPago As String = "")
        Try
            ' With no payment-level taxes queued, ImpuestosP is set to Nothing and the element is
            ' omitted.
            If PagosImpuestosP.RetencionesP Is Nothing And PagosImpuestosP.TrasladosP Is Nothing Then
                PagosImpuestosP = Nothing
            End If

            Dim DoctoRelacionado() As PagosPagoDoctoRelacionado
            ' An empty list becomes Nothing rather than an empty array, so no DoctoRelacionado
            ' element is written.
            If PagosImpuestosDoctoRelacionado.Count = 0 Then
                DoctoRelacionado = Nothing
            Else
                DoctoRelacionado = PagosImpuestosDoctoRelacionado.ToArray
            End If
            With Pagos
                Dim obj As New PagosPago
                obj.FechaPago = FechaPago
                obj.FormaDePagoP = FormaDePagoP
                obj.MonedaP = MonedaP
                ' For "MXN" the rate is forced to "1" whatever was passed; other currencies keep
                ' four decimals, so 17.5 gives "17.5000". TipoCambioPSpecified is always True, so
                ' the attribute is always written.
                obj.TipoCambioP = IIf(MonedaP = "MXN", FormatNumber(1, 0), FormatNumber(TipoCambioP, 4))
                obj.TipoCambioPSpecified = True
                obj.Monto = FormatNumber(Monto, 2)
                obj.NumOperacion = NumOperacion
                obj.RfcEmisorCtaOrd = RfcEmisorCtaOrd
                obj.NomBancoOrdExt = NomBancoOrdExt
                obj.CtaOrdenante = CtaOrdenante
                obj.RfcEmisorCtaBen = RfcEmisorCtaBen
                obj.CtaBeneficiario = CtaBeneficiario

                obj.TipoCadPago = TipoCadPago
                ' The payment-chain type is written only when a non-empty value is given.
                obj.TipoCadPagoSpecified = IIf(TipoCadPago <> "", True, False)
                obj.CertPago = CertPago
                ' The chain is kept as given; the serializer escapes what XML needs, and its
                ' pipes are written as they are.
                obj.CadPago = CadPago
                obj.SelloPago = SelloPago

                obj.ImpuestosP = PagosImpuestosP

                obj.DoctoRelacionado = DoctoRelacionado

                .Add(obj)
                ' A new Pagos object is built each time with the version and the current
                ' PagosTotal, so AgregaPagoTotales values set before this call are the ones
                ' included.
                cPagos = New Pagos
                cPagos.Version = "2.0"
                cPagos.Pago = Pagos.ToArray
                cPagos.Totales = PagosTotal


                ' All pending lists are emptied and a new ImpuestosP holder is created, so the
                ' next payment starts with nothing queued.
                PagosImpuestosDRTrasladoDR.Clear()
                PagosImpuestosDRRetencionDR.Clear()
                PagosImpuestosDoctoRelacionado.Clear()
                PagosImpuestosTrasladosP.Clear()
                PagosImpuestosRetencionesP.Clear()
                PagosImpuestosP = New PagosPagoImpuestosP
            End With

        Catch ex As Exception
            ' As in AgregaPagoImpuestoDoctoRelacionado, a holder is restored before rethrowing,
            ' and the queued lists are kept.
            If PagosImpuestosP Is Nothing Then
                PagosImpuestosP = New PagosPagoImpuestosP
            End If
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Joins the three parts of the chain and of the seal in order. In VB string concatenation a
    ''' Nothing part counts as empty.
    ''' </summary>
    Public Sub AgregaCadenaYSelloDePago(ByVal CadPago As String, ByVal CadPago2 As String, ByVal CadPago3 As String, ByVal SelloPago As String, ByVal SelloPago2 As String, ByVal SelloPago3 As String)
        _CadPago = CadPago + CadPago2 + CadPago3
        _SelloPago = SelloPago + SelloPago2 + SelloPago3
    End Sub

    ''' <summary>
    ''' Loads the saved file and appends the payments namespace and schema pair to the root's
    ''' schemaLocation, matched by local name whatever its prefix, with a space separator. It then
    ''' writes the file back to the same path. If the root has no such attribute, FirstOrDefault
    ''' gives Nothing and SetValue throws.
    ''' </summary>
    Private Sub AgregaSchemaLocationComplementoPago(cfdi As String)
        Dim xdoc As XDocument = XDocument.Load(cfdi)
        Dim schemaLocationAttribute As XAttribute = xdoc.Root.Attributes().FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim valorSchemaLocation As String
        valorSchemaLocation = "http://www.sat.gob.mx/Pagos20 http://www.sat.gob.mx/sitio_internet/cfd/Pagos/Pagos20.xsd"
        schemaLocationAttribute.SetValue(schemaLocationAttribute.Value & " " & valorSchemaLocation)
        xdoc.Save(cfdi)
    End Sub

    ''' <summary>
    ''' Serializes cPagos and returns an array of elements: the Pagos element first and, when
    ''' mTieneLeyenda is True, the node from DevuelveNodoLeyendas second.
    ''' </summary>
    Private Function AgregaNodoComplementoPago()
        Dim xdoc As New XmlDocument
        Dim ArchivoComplemento As String = Nothing
        Try
            ArchivoComplemento = SerializarComplementoPago(cPagos)
            xdoc.Load(ArchivoComplemento)
        Catch ex As Exception
            Throw
        Finally
            ' The Finally block removes the temporary file whether the load succeeded or not.
            If ArchivoComplemento IsNot Nothing AndAlso File.Exists(ArchivoComplemento) Then
                File.Delete(ArchivoComplemento)
            End If
        End Try

        ' Only the xmlns:pago20 declaration attribute is dropped. The element keeps its namespace,
        ' so the prefix is expected to be declared on the comprobante root once the node is placed
        ' there. If serialization fails, its exception is passed on to the caller.
        xdoc.GetElementsByTagName("pago20:Pagos")(0).Attributes.RemoveNamedItem("xmlns:pago20")

        'Comprobante con Leyendas de estados
        '28 de octubre de 2019
        Dim MyNodes As New List(Of XmlElement)
        MyNodes.Add(xdoc.DocumentElement)
        If mTieneLeyenda = True Then
            MyNodes.Add(DevuelveNodoLeyendas)
        End If

        Return MyNodes.ToArray

    End Function

    ''' <summary>
    ''' Returns only the Pagos element without any leyendas node. It uses the same serialize, reload
    ''' and strip sequence as AgregaNodoComplementoPago.
    ''' </summary>
    Private Function DevuelveNodoPagos() As XmlElement
        Dim xdoc As New XmlDocument
        Try
            Dim ArchivoComplemento = SerializarComplementoPago(cPagos)
            xdoc.Load(ArchivoComplemento)
            If File.Exists(ArchivoComplemento) Then
                File.Delete(ArchivoComplemento)
            End If
        Catch ex As Exception
            Throw
        End Try

        xdoc.GetElementsByTagName("pago20:Pagos")(0).Attributes.RemoveNamedItem("xmlns:pago20")
        Return xdoc.DocumentElement

    End Function

    ''' <summary>
    ''' GetTempFileName creates an empty file. It is deleted so the XmlTextWriter creates it fresh,
    ''' and the path is returned for the caller to load and delete.
    ''' </summary>
    Private Function SerializarComplementoPago(pago As Pagos) As String
        Dim nombreActual As String = Environment.CurrentDirectory
        Dim nombreArchivo As String = Path.GetTempFileName

        If File.Exists(nombreArchivo) Then File.Delete(nombreArchivo)

        Dim Serializador As New System.Xml.XmlTextWriter(nombreArchivo, System.Text.Encoding.UTF8)
        Dim Namespaces As New XmlSerializerNamespaces
        Dim x As XmlSerializer = Nothing

        ' The "pago20" prefix must match the tag names "pago20:Pagos" and "xmlns:pago20" that the
        ' callers look up after reloading.
        Namespaces.Add("pago20", "http://www.sat.gob.mx/Pagos20")

        x = New XmlSerializer(GetType(Pagos))

        SerializaEnTemporal(x, Serializador, pago, Namespaces, nombreArchivo)
        ' Closing the writer flushes it and releases the file so that callers can load it right
        ' away.
        Serializador.Close()
        x = Nothing
        Serializador = Nothing
        Namespaces = Nothing

        Return nombreArchivo

    End Function

    ''' <summary>
    ''' Uses the same temporary-file sequence as SerializarComplementoPago for the local-taxes
    ''' object, with the "implocal" prefix that the lookups for "implocal:ImpuestosLocales" rely on.
    ''' </summary>
    Private Function SerializarImpuestosLocales(_ImpLocal As ImpuestosLocales) As String
        Dim nombreActual As String = Environment.CurrentDirectory
        Dim nombreArchivo As String = Path.GetTempFileName

        If File.Exists(nombreArchivo) Then File.Delete(nombreArchivo)

        Dim Serializador As New System.Xml.XmlTextWriter(nombreArchivo, System.Text.Encoding.UTF8)
        Dim Namespaces As New XmlSerializerNamespaces
        Dim x As XmlSerializer = Nothing

        Namespaces.Add("implocal", "http://www.sat.gob.mx/implocal")

        x = New XmlSerializer(GetType(ImpuestosLocales))

        SerializaEnTemporal(x, Serializador, _ImpLocal, Namespaces, nombreArchivo)
        Serializador.Close()
        x = Nothing
        Serializador = Nothing
        Namespaces = Nothing


        Return nombreArchivo
    End Function

    ''' <summary>
    ''' Loads an XML file and sets its root as the only element of the comprobante complement.
    ''' Anything already in Any is replaced, not appended.
    ''' </summary>
    Private Sub AgregaComplemento(xmlComplem As String)
        Dim MyXML As New XmlDocument
        MyXML.Load(xmlComplem)
        Dim MyNodes As New List(Of XmlElement)
        MyNodes.Add(MyXML.DocumentElement)
        _comprobantecomplemento.Any = MyNodes.ToArray
        MyXML = Nothing
    End Sub

    ''' <summary>
    ''' Appends the local-taxes namespace and schema pair to the root's schemaLocation. It works
    ''' like AgregaSchemaLocationComplementoPago and also throws if that attribute is missing.
    ''' </summary>
    Private Sub AgregaSchemaLocationImpuestosLocales(cfdi As String)
        Dim xdoc As XDocument = XDocument.Load(cfdi)
        Dim schemaLocationAttribute As XAttribute = xdoc.Root.Attributes().FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim valorSchemaLocation As String
        valorSchemaLocation = "http://www.sat.gob.mx/implocal http://www.sat.gob.mx/sitio_internet/cfd/implocal/implocal.xsd"
        schemaLocationAttribute.SetValue(schemaLocationAttribute.Value & " " & valorSchemaLocation)
        xdoc.Save(cfdi)
    End Sub

    ''' <summary>
    ''' Fills cImpLoc from the local retention and traslado lists, serializes it and returns the
    ''' element array, with the leyendas node added when mTieneLeyenda is True.
    ''' </summary>
    Private Function AgregaImpuestosLocales(_version As String)
        Dim xdoc As New XmlDocument
        Try
            With cImpLoc
                ' A null or empty version falls back to "1.0". This is set before the empty check,
                ' so it stays on cImpLoc even when Nothing is returned.
                .version = IIf(String.IsNullOrEmpty(_version), "1.0", _version)
                ' With both lists empty, Nothing is returned and no file is written.
                If ImpuestosLocalesTrasladosList.Count = 0 AndAlso ImpuestosLocalesRetencionesList.Count = 0 Then
                    Return Nothing
                End If
                If ImpuestosLocalesRetencionesList.Count > 0 Then
                    .RetencionesLocales = ImpuestosLocalesRetencionesList.ToArray
                    ' Each total is the sum of its list's Importe values, so retentions of 10.5
                    ' and 4.5 give a TotaldeRetenciones of 15.
                    .TotaldeRetenciones = ImpuestosLocalesRetencionesList.Sum(Function(x) x.Importe)
                End If
                If ImpuestosLocalesTrasladosList.Count > 0 Then
                    .TrasladosLocales = ImpuestosLocalesTrasladosList.ToArray
                    .TotaldeTraslados = ImpuestosLocalesTrasladosList.Sum(Function(x) x.Importe)
                End If

                Dim ArchivoComplemento = SerializarImpuestosLocales(cImpLoc)
                xdoc.Load(ArchivoComplemento)
                If File.Exists(ArchivoComplemento) Then
                    File.Delete(ArchivoComplemento)
                End If


            End With
        Catch ex As Exception
            ' Errors in this block are shown in a message box and are not rethrown.
            MsgBox(ex.Message)
        End Try


        xdoc.GetElementsByTagName("implocal:ImpuestosLocales")(0).Attributes.RemoveNamedItem("xmlns:implocal")

        'Comprobante con Leyendas de estados
        '28 de octubre de 2019
        Dim MyNodes As New List(Of XmlElement)
        MyNodes.Add(xdoc.DocumentElement)
        If mTieneLeyenda = True Then
            MyNodes.Add(DevuelveNodoLeyendas)
        End If

        Return MyNodes.ToArray
    End Function

    ''' <summary>
    ''' Serializes cImpLoc as it stands, without filling it from the lists or setting totals, and
    ''' returns only its root element.
    ''' </summary>
    Private Function DevuelveNodoImpuestosLocales() As XmlElement
        Dim xdoc As New XmlDocument
        Try
            Dim ArchivoComplemento = SerializarImpuestosLocales(cImpLoc)
            xdoc.Load(ArchivoComplemento)
            If File.Exists(ArchivoComplemento) Then
                File.Delete(ArchivoComplemento)
            End If
        Catch ex As Exception
            Throw
        End Try

        xdoc.GetElementsByTagName("implocal:ImpuestosLocales")(0).Attributes.RemoveNamedItem("xmlns:implocal")
        Return xdoc.DocumentElement
    End Function


End Class
