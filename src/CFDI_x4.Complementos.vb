Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Web
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Org.BouncyCastle
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Security
Imports System.Xml.Schema
Imports GenCode128
Imports Newtonsoft.Json

Partial Public Class CFDI_x4

#Region "CREACION DEL NODO INE"
#End Region
#Region "CREACION DEL NODO DE LEYENDAS FISCALES"
#End Region
#Region "CREACION DEL NODO VENTA DE VEHICULOS"
#End Region
#Region "CREACION DEL NODO VEHICULO USADO"
#End Region
#Region "CREACION DEL NODO DETALLISTAS"
#End Region

    ''' <summary>
    ''' Appends one line item. The number is stored as text, e.g. 3 becomes "3".
    ''' </summary>
    Public Sub Agrega_detallista_lineItem(ByVal tipo As String, ByVal number As Integer, ByVal tradeItemIdentification As detallistaLineItemTradeItemIdentification, ByVal alternateTradeItemIdentification As List(Of detallistaLineItemAlternateTradeItemIdentification), ByVal tradeItemDescriptionInformation As detallistaLineItemTradeItemDescriptionInformation, ByVal invoicedQuantity As detallistaLineItemInvoicedQuantity, ByVal aditionalQuantity As List(Of detallistaLineItemAditionalQuantity), ByVal grossPrice As detallistaLineItemGrossPrice, ByVal netPrice As detallistaLineItemNetPrice, ByVal AdditionalInformation As detallistaLineItemAdditionalInformation, ByVal Customs As List(Of detallistaLineItemCustoms), ByVal LogisticUnits As detallistaLineItemLogisticUnits, ByVal palletInformation As detallistaLineItemPalletInformation, ByVal extendedAttributes As List(Of detallistaLineItemLotNumber), ByVal allowanceCharge As List(Of detallistaLineItemAllowanceCharge), ByVal tradeItemTaxInformation As List(Of detallistaLineItemTradeItemTaxInformation), ByVal totalLineAmount As detallistaLineItemTotalLineAmount)
        Dim cdetallistaLineItem As New detallistaLineItem
        cdetallistaLineItem.type = tipo
        cdetallistaLineItem.number = CStr(number)
        cdetallistaLineItem.tradeItemIdentification = tradeItemIdentification
        ' ToArray is called on every list argument, so passing Nothing throws
        ' NullReferenceException. Pass an empty list to leave a collection empty.
        cdetallistaLineItem.alternateTradeItemIdentification = alternateTradeItemIdentification.ToArray
        cdetallistaLineItem.tradeItemDescriptionInformation = tradeItemDescriptionInformation
        cdetallistaLineItem.invoicedQuantity = invoicedQuantity
        cdetallistaLineItem.aditionalQuantity = aditionalQuantity.ToArray
        cdetallistaLineItem.grossPrice = grossPrice
        cdetallistaLineItem.netPrice = netPrice
        cdetallistaLineItem.AdditionalInformation = AdditionalInformation
        cdetallistaLineItem.Customs = Customs.ToArray
        cdetallistaLineItem.LogisticUnits = LogisticUnits
        cdetallistaLineItem.palletInformation = palletInformation
        cdetallistaLineItem.extendedAttributes = extendedAttributes.ToArray
        cdetallistaLineItem.allowanceCharge = allowanceCharge.ToArray
        cdetallistaLineItem.tradeItemTaxInformation = tradeItemTaxInformation.ToArray
        cdetallistaLineItem.totalLineAmount = totalLineAmount
        Lista_detallista_lineItem.Add(cdetallistaLineItem)
    End Sub
    Public Sub CreaNodo_Detallista_totalAmount(ByVal Amount As Decimal)
        ' Only sets the amount. Nodo_Detallista_totalAmount must already exist, or this throws
        ' NullReferenceException.
        Me.Nodo_Detallista_totalAmount.Amount = Amount
    End Sub
    Public Sub Agrega_Detallista_TotalAllowanceCharge(ByVal allowanceOrChargeType As detallistaTotalAllowanceChargeAllowanceOrChargeType,
                ByVal Amount As Decimal, ByVal AmountSpecified As Boolean, ByVal specialServicesType As detallistaTotalAllowanceChargeSpecialServicesType, ByVal specialServicesTypeSpecified As Boolean)
        Dim cNodo_Detallista_TotalAllowanceCharge As New detallistaTotalAllowanceCharge
        cNodo_Detallista_TotalAllowanceCharge.allowanceOrChargeType = allowanceOrChargeType
        cNodo_Detallista_TotalAllowanceCharge.Amount = Amount
        ' Under the XmlSerializer ...Specified convention, False leaves Amount out of the output
        ' even when it holds a value. specialServicesTypeSpecified works the same way.
        cNodo_Detallista_TotalAllowanceCharge.AmountSpecified = AmountSpecified
        cNodo_Detallista_TotalAllowanceCharge.specialServicesType = specialServicesType
        cNodo_Detallista_TotalAllowanceCharge.specialServicesTypeSpecified = specialServicesTypeSpecified
        Me.Nodo_Detallista_TotalAllowanceCharge.Add(cNodo_Detallista_TotalAllowanceCharge)
    End Sub
    ''' <summary>
    ''' Builds cDetallistas from the collected nodes and marks the invoice as carrying this
    ''' complement.
    ''' </summary>
    Public Sub CreaNodo_ComplementoDetallista(ByVal tipo As String,
                                              ByVal contentVersion As String,
                                              ByVal documentStructureVersion As String,
                                              ByVal documentStatus As detallistaDocumentStatus,
                                              ByVal entityType As detallistaRequestForPaymentIdentificationEntityType)
        mTieneDetallista = True
        cDetallistas = New detallista
        With cDetallistas
            .type = tipo 'ORDERType --> DocumentFunction
            .contentVersion = contentVersion
            .documentStructureVersion = documentStructureVersion
            .documentStatus = documentStatus

            Dim cRequestForPaymentIdentification As New detallistaRequestForPaymentIdentification
            cRequestForPaymentIdentification.entityType = entityType '  ORDERType --> DocumentType
            .requestForPaymentIdentification = cRequestForPaymentIdentification

            ' Each list is copied with ToArray at this moment, so line items, allowances and other
            ' entries added after this call never reach cDetallistas. Fill every list first. Each
            ' list field must be non-Nothing here, or ToArray throws.
            .specialInstruction = Me.Lista_specialInstruction.ToArray '  specialInstruction()
            .orderIdentification = Me.Nodo_detallista_OrderIdentification 'orderIdentification
            .AdditionalInformation = Me.Lista_AdditionalInformation.ToArray

            .DeliveryNote = Me.Nodo_Detallista_DeliveryNote
            .buyer = Me.Nodo_detallista_buyer
            .seller = Me.Nodo_detallista_seller
            .shipTo = Me.Nodo_detallista_shipTo
            .InvoiceCreator = Nodo_detallista_InvoiceCreator
            .Customs = Me.Lista_gln_customs.ToArray
            .currency = Me.Nodo_Lista_detallista_currency.ToArray
            .paymentTerms = Me.Nodo_detallista_paymentTerms

            ' shipmentDetail is always cleared, so no value can be supplied for it through this
            ' class.
            .shipmentDetail = Nothing

            .allowanceCharge = Me.Lista_detallista_allowanceCharge.ToArray
            .lineItem = Me.Lista_detallista_lineItem.ToArray
            .totalAmount = Me.Nodo_Detallista_totalAmount

            .TotalAllowanceCharge = Me.Nodo_Detallista_TotalAllowanceCharge.ToArray
        End With
    End Sub
    Private Function AgregaNodoDETALLISTA()
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarDetallista(Me.cDetallistas)
            ' The temporary file is deleted only after a successful Load. If Load throws, the
            ' catch skips the deletion and the file stays in the temp folder.
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Removes only the xmlns:detallista declaration attribute. The element keeps its namespace
        ' URI, so once it is imported into another document the prefix must be declared in scope
        ' there. If serialization fails above, its exception is passed on to the caller.
        xmlDoc.GetElementsByTagName("detallista:detallista").Item(0).Attributes.RemoveNamedItem("xmlns:detallista")
        Dim cNodo As New List(Of XmlElement)
        cNodo.Add(xmlDoc.DocumentElement)
        ' The order is fixed: the complement element comes first, then the fiscal legends element
        ' if AgregaDatosLeyendaFiscal has run. The function is untyped and returns an XmlElement()
        ' as Object.
        If Me.mTieneLeyenda Then
            cNodo.Add(Me.DevuelveNodoLeyendas)
        End If
        Return cNodo.ToArray
    End Function
    Private Function DevuelveNodoDETALLISTA() As XmlElement
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarDetallista(Me.cDetallistas)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Same rule as in AgregaNodoDETALLISTA: only the declaration goes.
        xmlDoc.GetElementsByTagName("detallista:detallista").Item(0).Attributes.RemoveNamedItem("xmlns:detallista")
        Return xmlDoc.DocumentElement
    End Function
    Private Function SerializarDetallista(ByVal _detallista As detallista) As String
        Dim carpeta As String = System.Environment.CurrentDirectory
        ' GetTempFileName creates an empty file to reserve a unique name. It is deleted here and
        ' the writer recreates it. Callers delete the file after loading it.
        Dim Fichero As String = System.IO.Path.GetTempFileName
        If File.Exists(Fichero) Then
            File.Delete(Fichero)
        End If
        ' Crear un objeto de la clase "XmlTextWriter", el cual se encarga 
        ' de escribir los datos del objeto serializado en el archivo físico. 
        Dim xmlWrite As New XmlTextWriter(Fichero, System.Text.Encoding.UTF8)

        ' Crear un objeto de la clase "XmlSerializerNamespaces", el cual se 
        ' encarga de escribir los datos del objeto serializado en el archivo 
        ' físico. 
        Dim nameSp As New XmlSerializerNamespaces()
        Dim serializador As XmlSerializer = Nothing
        ' The prefix registered here decides the qualified name "detallista:detallista" that
        ' AgregaNodoDETALLISTA and DevuelveNodoDETALLISTA look up. Change them together.
        nameSp.Add("detallista", "http://www.sat.gob.mx/detallista")

        serializador = New XmlSerializer(GetType(detallista))
        ' Serializar el objeto en la ruta del archivo en donde se va a 
        ' guardar el archivo XML. 
        SerializaEnTemporal(serializador, xmlWrite, _detallista, nameSp, Fichero)
        xmlWrite.Close()
        serializador = Nothing
        xmlWrite = Nothing
        nameSp = Nothing
        Return Fichero
    End Function
    Private Sub AgregaSchemaLocationINE(ByVal cfdi As String)
        Dim docXML As System.Xml.Linq.XDocument
        docXML = System.Xml.Linq.XDocument.Load(cfdi)

        Dim SchemaLocationVal As System.Xml.Linq.XAttribute
        Dim AttributeVal = docXML.Root.Attributes()

        ' Matches schemaLocation by local name only, whatever its prefix. If the root has no such
        ' attribute, SchemaLocationVal is Nothing and SetValue throws.
        SchemaLocationVal = AttributeVal.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))

        Dim textoSchemaLocation As String = "http://www.sat.gob.mx/ine http://www.sat.gob.mx/sitio_internet/cfd/ine/ine11.xsd"
        SchemaLocationVal.SetValue(SchemaLocationVal.Value & " " & textoSchemaLocation)

        docXML.Save(cfdi)
    End Sub
    Public Sub AgregaIdContabilidadINE(ByVal IdContabilidad As Integer)
        Me.ContabilidadINE.Add(New INEEntidadContabilidad With {
            .IdContabilidad = IdContabilidad
        })
        ' The array is rebuilt after every add, so cContabilidadINE mirrors the list until it is
        ' cleared.
        Me.cContabilidadINE = Me.ContabilidadINE.ToArray
    End Sub
    Public Sub LimpiarIdContabilidadINE()
        Me.ContabilidadINE.Clear()
        Me.cContabilidadINE = Nothing
    End Sub
    Public Sub AgregaEntidadINE(ByVal ClaveEntidad As String, ByVal Ambito As INEEntidadAmbito, ByVal AmbitoSpecified As Boolean)
        ' Contabilidad takes cContabilidadINE as it stands now, so add this entity's
        ' IdContabilidad values first. Call LimpiarIdContabilidadINE before the next entity unless
        ' it should share them. After a clear, the entity gets Nothing.
        Me.EntidadINE.Add(New INEEntidad With {
            .ClaveEntidad = ClaveEntidad,
            .Ambito = Ambito,
            .AmbitoSpecified = AmbitoSpecified,
            .Contabilidad = Me.cContabilidadINE
        })
        Me.cEntidadINE = Me.EntidadINE.ToArray
    End Sub
    Public Sub AgregaDatosINE(ByVal TipoProceso As INETipoProceso, ByVal TipoComite As INETipoComite, ByVal TipoComiteSpecified As Boolean,
                               ByVal IdContabilidad As Integer, ByVal IdContabilidadSpecified As Boolean)
        Me.mTieneINE = True
        cINE = New INE
        With cINE
            ' Version "1.1" pairs with the ine11.xsd location registered in
            ' AgregaSchemaLocationINE. Change both together.
            .Version = "1.1"
            .TipoProceso = TipoProceso
            .TipoComite = TipoComite
            .TipoComiteSpecified = TipoComiteSpecified
            .IdContabilidad = IdContabilidad
            .IdContabilidadSpecified = IdContabilidadSpecified
            ' Entidad captures only the entities added so far. Entities added after AgregaDatosINE
            ' do not reach cINE unless it is called again.
            .Entidad = Me.cEntidadINE
        End With
    End Sub
    Private Function AgregaNodoINE()
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarINE(Me.cINE)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Removes the xmlns:ine declaration but keeps the namespace URI. If serialization fails,
        ' its exception is passed on to the caller.
        xmlDoc.GetElementsByTagName("ine:INE").Item(0).Attributes.RemoveNamedItem("xmlns:ine")
        Dim cNodo As New List(Of XmlElement)
        cNodo.Add(xmlDoc.DocumentElement)
        ' Same order as for detallista: INE first, then the legends when mTieneLeyenda is set.
        If Me.mTieneLeyenda Then
            cNodo.Add(Me.DevuelveNodoLeyendas)
        End If
        Return cNodo.ToArray
    End Function
    Private Function DevuelveNodoINE() As XmlElement
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarINE(Me.cINE)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' Same as AgregaNodoINE: a failed serialization is passed on to the caller.
        xmlDoc.GetElementsByTagName("ine:INE").Item(0).Attributes.RemoveNamedItem("xmlns:ine")
        Return xmlDoc.DocumentElement
    End Function
    Private Function SerializarINE(ByVal datosINE As INE) As String
        Dim carpeta As String = System.Environment.CurrentDirectory
        Dim Fichero As String = System.IO.Path.GetTempFileName
        If File.Exists(Fichero) Then
            File.Delete(Fichero)
        End If
        ' Crear un objeto de la clase "XmlTextWriter", el cual se encarga 
        ' de escribir los datos del objeto serializado en el archivo físico. 
        Dim xmlWrite As New XmlTextWriter(Fichero, System.Text.Encoding.UTF8)

        ' Crear un objeto de la clase "XmlSerializerNamespaces", el cual se 
        ' encarga de escribir los datos del objeto serializado en el archivo 
        ' físico. 
        Dim nameSp As New XmlSerializerNamespaces()
        Dim serializador As XmlSerializer = Nothing
        ' This prefix fixes the name "ine:INE" looked up by AgregaNodoINE and DevuelveNodoINE.
        nameSp.Add("ine", "http://www.sat.gob.mx/ine")

        serializador = New XmlSerializer(GetType(INE))
        ' Serializar el objeto en la ruta del archivo en donde se va a 
        ' guardar el archivo XML. 
        SerializaEnTemporal(serializador, xmlWrite, datosINE, nameSp, Fichero)
        xmlWrite.Close()
        serializador = Nothing
        xmlWrite = Nothing
        nameSp = Nothing
        Return Fichero
    End Function
    Private Sub AgregaSchemaLocationLeyendasFiscales(ByVal cfdi As String)
        Dim docXML As System.Xml.Linq.XDocument
        docXML = System.Xml.Linq.XDocument.Load(cfdi)

        Dim SchemaLocationVal As System.Xml.Linq.XAttribute
        Dim AttributeVal = docXML.Root.Attributes()

        SchemaLocationVal = AttributeVal.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))

        Dim textoSchemaLocation As String = "http://www.sat.gob.mx/leyendasFiscales http://www.sat.gob.mx/sitio_internet/cfd/leyendasFiscales/leyendasFisc.xsd"
        ' Same append rule as for INE: one call per file, and the root must already carry
        ' schemaLocation.
        SchemaLocationVal.SetValue(SchemaLocationVal.Value & " " & textoSchemaLocation)

        docXML.Save(cfdi)
    End Sub
    Public Sub AgregaLeyenda(ByVal disposicionFiscal As String, ByVal norma As String, ByVal textoLeyenda As String)
        ' Only disposicionFiscal is upper-cased. norma and textoLeyenda are stored as given.
        Me.Leyenda.Add(New LeyendasFiscalesLeyenda With {
                       .disposicionFiscal = disposicionFiscal.ToUpper(),
                       .norma = norma,
                       .textoLeyenda = textoLeyenda
        })
        Me.cLeyendas = Me.Leyenda.ToArray
    End Sub
    Public Sub AgregaDatosLeyendaFiscal()
        Me.mTieneLeyenda = True
        cLeyendaFiscal = New LeyendasFiscales
        With cLeyendaFiscal
            .version = "1.0"
            ' Takes the legends added so far. Later AgregaLeyenda calls do not reach
            ' cLeyendaFiscal until this runs again.
            .Leyenda = Me.cLeyendas
        End With
    End Sub
    Private Function DevuelveNodoLeyendas() As XmlElement
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarLeyenda(Me.cLeyendaFiscal)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' The qualified name searched here depends on the "leyendasFisc" prefix registered in
        ' SerializarLeyenda.
        xmlDoc.GetElementsByTagName("leyendasFisc:LeyendasFiscales").Item(0).Attributes.RemoveNamedItem("xmlns:leyendasFisc")
        Return xmlDoc.DocumentElement
    End Function
    Private Function SerializarLeyenda(ByVal leyendaFiscal As LeyendasFiscales) As String
        Dim carpeta As String = System.Environment.CurrentDirectory
        Dim Fichero As String = System.IO.Path.GetTempFileName
        If File.Exists(Fichero) Then
            File.Delete(Fichero)
        End If
        ' Crear un objeto de la clase "XmlTextWriter", el cual se encarga 
        ' de escribir los datos del objeto serializado en el archivo físico. 
        Dim xmlWrite As New XmlTextWriter(Fichero, System.Text.Encoding.UTF8)

        ' Crear un objeto de la clase "XmlSerializerNamespaces", el cual se 
        ' encarga de escribir los datos del objeto serializado en el archivo 
        ' físico. 
        Dim nameSp As New XmlSerializerNamespaces()
        Dim serializador As XmlSerializer = Nothing
        ' This prefix fixes the name "leyendasFisc:LeyendasFiscales" looked up by
        ' DevuelveNodoLeyendas.
        nameSp.Add("leyendasFisc", "http://www.sat.gob.mx/leyendasFiscales")

        serializador = New XmlSerializer(GetType(LeyendasFiscales))
        ' Serializar el objeto en la ruta del archivo en donde se va a 
        ' guardar el archivo XML. 
        SerializaEnTemporal(serializador, xmlWrite, leyendaFiscal, nameSp, Fichero)
        xmlWrite.Close()
        serializador = Nothing
        xmlWrite = Nothing
        nameSp = Nothing
        Return Fichero
    End Function
    Public Sub AgregaVehiculoUsadoInformacionAduanera(ByVal fecha As Date, ByVal numero As String, ByVal aduana As String)
        Try
            ' Any exception is swallowed, so if the list is Nothing the customs entry is dropped
            ' with no signal.
            Me.VehiculoUsadoInformacionAduanera.Add(New t_InformacionAduanera With {.fecha = fecha, .numero = numero, .aduana = aduana})
        Catch ex As Exception

        End Try
    End Sub
    Public Sub AgregaVehiculoUsuado(ByVal montoAdquisicion As Double, ByVal montoEnajenacion As Double, ByVal claveVehicular As String, ByVal marca As String, ByVal tipo As String,
                                     ByVal modelo As String, ByVal numeroMotor As String, ByVal numeroSerie As String, ByVal NIV As String, ByVal valor As Double)
        Try
            Dim InformacionAduanera As t_InformacionAduanera() = Nothing
            ' With no customs entries, InformacionAduanera stays Nothing rather than an empty
            ' array.
            If Me.VehiculoUsadoInformacionAduanera.Count = 0 Then
                InformacionAduanera = Nothing
            Else
                ' The customs list is not cleared here, so its entries carry over into the next
                ' vehicle built on this instance.
                InformacionAduanera = Me.VehiculoUsadoInformacionAduanera.ToArray
            End If
            cVehiculoUsado = New VehiculoUsado
            cVehiculoUsado.Version = "1.0"
            ' Converting Double to Decimal keeps at most 15 significant digits, e.g. 0.1 + 0.2
            ' (0.30000000000000004 as Double) becomes 0.3. A value outside the Decimal range
            ' throws OverflowException. The catch swallows it and leaves cVehiculoUsado partly
            ' filled.
            cVehiculoUsado.montoAdquisicion = CDec(montoAdquisicion)
            cVehiculoUsado.montoEnajenacion = CDec(montoEnajenacion)
            cVehiculoUsado.claveVehicular = claveVehicular
            cVehiculoUsado.marca = marca
            cVehiculoUsado.tipo = tipo
            cVehiculoUsado.modelo = modelo
            cVehiculoUsado.numeroMotor = numeroMotor
            cVehiculoUsado.numeroSerie = numeroSerie
            cVehiculoUsado.NIV = NIV
            cVehiculoUsado.valor = CDec(valor)
            cVehiculoUsado.InformacionAduanera = InformacionAduanera
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AgregaSchemaLocationComplementoVehiculoUsado(ByVal cfdi As String)
        Dim docXML As System.Xml.Linq.XDocument
        docXML = System.Xml.Linq.XDocument.Load(cfdi)

        Dim SchemaLocationVal As System.Xml.Linq.XAttribute
        Dim AttributeVal = docXML.Root.Attributes()

        SchemaLocationVal = AttributeVal.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))

        Dim textoSchemaLocation As String = "http://www.sat.gob.mx/vehiculousado http://www.sat.gob.mx/sitio_internet/cfd/vehiculousado/vehiculousado.xsd"
        ' Same append rule: one call per file, and the root must already carry schemaLocation.
        SchemaLocationVal.SetValue(SchemaLocationVal.Value & " " & textoSchemaLocation)

        docXML.Save(cfdi)
    End Sub
    Private Function DevuelveNodoVehiculoUsado() As XmlElement
        Dim xmlDoc As New XmlDocument
        Try
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarComplementoVehiculoUsuado(Me.cVehiculoUsado)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' The qualified name searched here depends on the "vehiculousado" prefix registered in
        ' SerializarComplementoVehiculoUsuado.
        xmlDoc.GetElementsByTagName("vehiculousado:VehiculoUsado").Item(0).Attributes.RemoveNamedItem("xmlns:vehiculousado")
        Return xmlDoc.DocumentElement
    End Function
    Private Function SerializarComplementoVehiculoUsuado(ByVal vehiculo As VehiculoUsado) As String
        Dim carpeta As String = System.Environment.CurrentDirectory
        Dim Fichero As String = System.IO.Path.GetTempFileName
        If File.Exists(Fichero) Then
            File.Delete(Fichero)
        End If
        ' Crear un objeto de la clase "XmlTextWriter", el cual se encarga 
        ' de escribir los datos del objeto serializado en el archivo físico. 
        Dim xmlWrite As New XmlTextWriter(Fichero, System.Text.Encoding.UTF8)

        ' Crear un objeto de la clase "XmlSerializerNamespaces", el cual se 
        ' encarga de escribir los datos del objeto serializado en el archivo 
        ' físico. 
        Dim nameSp As New XmlSerializerNamespaces()
        Dim serializador As XmlSerializer = Nothing
        ' This prefix fixes the name "vehiculousado:VehiculoUsado" looked up by
        ' DevuelveNodoVehiculoUsado.
        nameSp.Add("vehiculousado", "http://www.sat.gob.mx/vehiculousado")

        serializador = New XmlSerializer(GetType(VehiculoUsado))
        ' Serializar el objeto en la ruta del archivo en donde se va a 
        ' guardar el archivo XML. 
        SerializaEnTemporal(serializador, xmlWrite, vehiculo, nameSp, Fichero)
        xmlWrite.Close()
        serializador = Nothing
        xmlWrite = Nothing
        nameSp = Nothing
        Return Fichero
    End Function
    Private Sub AgregaSchemaLocationVentaVehiculo(ByVal cfdi As String)
        Dim docXML As System.Xml.Linq.XDocument
        docXML = System.Xml.Linq.XDocument.Load(cfdi)

        Dim SchemaLocationVal As System.Xml.Linq.XAttribute
        Dim AttributeVal = docXML.Root.Attributes()

        SchemaLocationVal = AttributeVal.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))

        Dim textoSchemaLocation As String = "http://www.sat.gob.mx/ventavehiculos http://www.sat.gob.mx/sitio_internet/cfd/ventavehiculos/ventavehiculos11.xsd"
        ' Same append rule: one call per file, and the root must already carry schemaLocation.
        SchemaLocationVal.SetValue(SchemaLocationVal.Value & " " & textoSchemaLocation)

        docXML.Save(cfdi)
    End Sub
    Public Function DevuelveNodoVentaVehiculos(ByVal vehiculo As VentaVehiculos)
        Dim xmlDoc As New XmlDocument
        Try
            ' The flag is set before serializing, so it stays True even when serialization fails.
            mTieneVentaVehiculo = True
            ' Serializar el objeto en la ruta del archivo en donde se va a 
            ' guardar el archivo XML. 
            Dim CFDXML As String = SerializarVentaVehiculo(vehiculo)
            xmlDoc.Load(CFDXML)
            If System.IO.File.Exists(CFDXML) Then
                System.IO.File.Delete(CFDXML)
            End If
        Catch ex As Exception
            Throw
        End Try
        ' The qualified name searched here depends on the "ventavehiculos" prefix registered in
        ' SerializarVentaVehiculo.
        xmlDoc.GetElementsByTagName("ventavehiculos:VentaVehiculos").Item(0).Attributes.RemoveNamedItem("xmlns:ventavehiculos")
        Dim cNodo As New List(Of XmlElement)
        cNodo.Add(xmlDoc.DocumentElement)
        ' Returns a one-element XmlElement() as Object, the same shape AgregaNodoINE returns
        ' without legends.
        Return cNodo.ToArray
    End Function
    Private Function SerializarVentaVehiculo(ByVal vehiculo As VentaVehiculos) As String
        Dim carpeta As String = System.Environment.CurrentDirectory
        Dim Fichero As String = System.IO.Path.GetTempFileName
        If File.Exists(Fichero) Then
            File.Delete(Fichero)
        End If
        ' Crear un objeto de la clase "XmlTextWriter", el cual se encarga 
        ' de escribir los datos del objeto serializado en el archivo físico. 
        Dim xmlWrite As New XmlTextWriter(Fichero, System.Text.Encoding.UTF8)

        ' Crear un objeto de la clase "XmlSerializerNamespaces", el cual se 
        ' encarga de escribir los datos del objeto serializado en el archivo 
        ' físico. 
        Dim nameSp As New XmlSerializerNamespaces()
        Dim serializador As XmlSerializer = Nothing
        ' This prefix fixes the name "ventavehiculos:VentaVehiculos" looked up by
        ' DevuelveNodoVentaVehiculos.
        nameSp.Add("ventavehiculos", "http://www.sat.gob.mx/ventavehiculos")

        serializador = New XmlSerializer(GetType(VentaVehiculos))
        ' Serializar el objeto en la ruta del archivo en donde se va a 
        ' guardar el archivo XML. 
        SerializaEnTemporal(serializador, xmlWrite, vehiculo, nameSp, Fichero)
        xmlWrite.Close()
        serializador = Nothing
        xmlWrite = Nothing
        nameSp = Nothing
        Return Fichero
    End Function

    Public Function DevuelveUUIDPendienteFINKOK(ByVal Posicion As Integer) As String
        Dim ResUUIDRelac As String
        Try
            ' An out-of-range position or a Nothing array yields "" instead of an exception.
            ResUUIDRelac = Me.ListadoUUIDPendientes(Posicion)
        Catch ex As Exception
            ResUUIDRelac = ""
        End Try
        Return ResUUIDRelac
    End Function
    Private Sub CertPEM(ByVal sFileFrom As String, ByVal sFileTo As String)
        If System.IO.File.Exists(sFileTo & "pem") Then
            System.IO.File.Delete(sFileTo & "pem")
        End If

        Dim cert As System.IO.Stream = System.IO.File.OpenRead(sFileFrom) 'archivo cer
        Dim certX509 As New Org.BouncyCastle.X509.X509CertificateParser()
        ' X509CertificateParser reads the certificate in DER or PEM form.
        Dim crt As Object
        Try
            crt = certX509.ReadCertificate(cert)
        Finally
            cert.Close()
        End Try
        Dim Llave_Publica As Object = crt.GetPublicKey
        crt.GetPublicKey()

        Dim archivoPem As TextWriter = New StreamWriter(sFileTo & ".pem")

        Dim pemWriter As New Org.BouncyCastle.OpenSsl.PemWriter(archivoPem)
        ' Writes a CERTIFICATE block. StreamWriter overwrites any existing file at sFileTo &
        ' ".pem".
        pemWriter.WriteObject(crt)
        archivoPem.Close()
    End Sub
    Private Sub KeyPEM(ByVal sFileFrom As String, ByVal sFileTo As String, ByVal passCSDoFiel As String, ByVal pass As String, ByVal passphrase As String)
        If System.IO.File.Exists(sFileTo & "key.pem") Then
            System.IO.File.Delete(sFileTo & "key.pem")
        End If

        Dim Archivo As String = sFileFrom 'ruta archivo .key
        ' The .key bytes are next decrypted as an encrypted PKCS#8 key with passCSDoFiel. A wrong
        ' password makes BouncyCastle throw, and nothing here catches it.
        Dim bytesDeArchivo As Byte() = System.IO.File.ReadAllBytes(Archivo) 'llave privada del archivo .key

        'Obtiene llave privada
        Dim extractedKey As AsymmetricKeyParameter = PrivateKeyFactory.DecryptKey(passCSDoFiel.ToCharArray(), bytesDeArchivo)

        'Obtiene llave en formato pem
        Dim mso As New MemoryStream()
        Dim tw As TextWriter = New StreamWriter(mso)
        Dim archivoPem As TextWriter = New StreamWriter(sFileTo & ".pem")
        Dim pemWriter As New Org.BouncyCastle.OpenSsl.PemWriter(archivoPem)
        ' PemWriter takes the second argument, here passphrase, as the encryption algorithm name
        ' and pass as the password. The key is written encrypted, so passphrase must name an
        ' algorithm the PEM writer supports.
        pemWriter.WriteObject(extractedKey, passphrase, CType(pass, Char()), New SecureRandom())
        archivoPem.Close()
    End Sub
    Private Sub KeyPEMv2(ByVal sFileFrom As String, ByVal sFileTo As String, ByVal passCSDoFiel As String)
        If System.IO.File.Exists(sFileTo & "key.pem") Then
            System.IO.File.Delete(sFileTo & "key.pem")
        End If

        Dim Archivo As String = sFileFrom 'ruta archivo .key
        ' Same decryption as KeyPEM: a wrong passCSDoFiel throws to the caller.
        Dim bytesDeArchivo As Byte() = System.IO.File.ReadAllBytes(Archivo) 'llave privada del archivo .key

        'Obtiene llave privada
        Dim extractedKey As AsymmetricKeyParameter = PrivateKeyFactory.DecryptKey(passCSDoFiel.ToCharArray(), bytesDeArchivo)

        'Obtiene llave en formato pem
        Dim mso As New MemoryStream()
        Dim tw As TextWriter = New StreamWriter(mso)
        Dim archivoPem As TextWriter = New StreamWriter(sFileTo & ".pem")
        Dim pemWriter As New Org.BouncyCastle.OpenSsl.PemWriter(archivoPem)
        ' Writes the private key without any encryption.
        pemWriter.WriteObject(extractedKey)
        archivoPem.Close()
    End Sub
    Public Function DevuelveSelloDigitalCancelacion(ByVal RutaAcuse As String) As String
        Dim Sello As String
        Try
            Dim Doc As New XmlDocument
            Doc.Load(RutaAcuse)
            ' Takes the first SignatureValue element anywhere in the receipt. A missing file, bad
            ' XML or no such element all return "".
            Sello = Doc.GetElementsByTagName("SignatureValue").Item(0).InnerText
            Doc = Nothing
        Catch ex As Exception
            Sello = ""
        End Try
        Return Sello
    End Function
    Public Function DevuelveFechaHoraCancelacion(ByVal RutaAcuse As String) As String
        Dim FechaHora As String
        Try
            Dim Doc As New XmlDocument
            Doc.Load(RutaAcuse)
            ' Returns the Fecha attribute of the first CancelaCFDResult as raw, unparsed text. Any
            ' failure returns "".
            FechaHora = Doc.GetElementsByTagName("CancelaCFDResult").Item(0).Attributes.GetNamedItem("Fecha").Value
            Doc = Nothing
        Catch ex As Exception
            FechaHora = ""
        End Try
        Return FechaHora
    End Function
    Public Function stringToBase64ByteArray(ByVal input As String) As Byte()
        Dim asciiArray As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
        Dim base64 As String = System.Convert.ToBase64String(asciiArray)
        ' The round trip leaves the bytes unchanged, so the result equals the UTF-8 bytes of
        ' input. Nothing input throws.
        asciiArray = System.Convert.FromBase64String(base64)
        Return asciiArray
    End Function
    Private Function ByteArrayToBase64String(ByVal bytes As Byte()) As String
        ' A Nothing array throws on bytes.Length.
        Return _
        System.Convert.ToBase64String(bytes, 0, bytes.Length)
    End Function
    Public Function DecodeBase64ToString(ByVal valor As String) As String
        ' Invalid Base64 throws FormatException to the caller. The decoded bytes are read as
        ' UTF-8.
        Dim den_b() As Byte = Convert.FromBase64String(valor)
        Return System.Text.Encoding.UTF8.GetString(den_b)
    End Function
    Public Function EncodeStrToBase64(ByVal valor As String) As String
        ' Every 3 bytes become 4 characters, with = padding at the end, e.g. "Hola" (4 bytes)
        ' gives "SG9sYQ==".
        Dim den_b() As Byte = System.Text.Encoding.UTF8.GetBytes(valor)
        Return System.Convert.ToBase64String(den_b)
    End Function
End Class
