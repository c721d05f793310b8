' Builds and edits parts of a CFDI invoice for the partial CFDI_x4 class: it writes the stamp node
' and certificate data into an invoice, produces the donee complement, and fills the payroll
' objects that are serialized later. Most XML helpers load a file or string, change it, and save
' it back. They report errors by returning the message as a string, with an empty string meaning
' success. The payroll methods only fill shared fields such as cEmisorNomina, cReceptorNomina,
' cPercepcionesNomina, Percepcion and OtrosPagos, so the order of calls matters:
' AgregaNominaEmisorEntidadSNCF must run before AgregaEmisorNomina, and each percepción call adds
' to running totals.
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Collections.Generic
Imports System.Text
Imports System.IO
Imports System.Xml.Schema
Imports System.Xml.Linq
Imports System.Linq
Imports calvaTix.c_Estado
Imports calvaTix.CFDI_x4

Partial Public Class CFDI_x4

    ''' <summary>
    ''' Appends the first child of Nodo to the first element whose qualified name is
    ''' cfdi:Complemento and saves the file in place. If no such element exists, the indexer yields
    ''' Nothing, the append throws, and the exception message is returned instead of an empty
    ''' string.
    ''' </summary>
    Public Function AgregaNodoTimbreFiscal(Nodo As XmlNode, RutaArchivoXML As String) As String
        Dim strError As String
        Try
            strError = ""
            Dim xmlDoc As New XmlDocument()
            xmlDoc.Load(RutaArchivoXML)
            Dim lCFDI As XmlNode = xmlDoc.GetElementsByTagName("cfdi:Complemento")(0)
            lCFDI.AppendChild(xmlDoc.ImportNode(Nodo.FirstChild, True))
            xmlDoc.Save(RutaArchivoXML)
        Catch ex As Exception
            strError = ex.Message
        End Try
        Return strError
    End Function
    ''' <summary>
    ''' Works like AgregaNodoTimbreFiscal, but the stamp arrives as text.
    ''' </summary>
    Public Function AgregaNodoTimbreFiscalString(strNodoTimbre As String, RutaArchivoXML As String) As String
        Dim strError As String
        Try
            strError = ""
            Dim xmlDoc As New XmlDocument()
            xmlDoc.Load(RutaArchivoXML)
            ' The parser context declares the xsi prefix in advance, so the fragment may use xsi:
            ' attributes without declaring the namespace itself. Fragment conformance lets the
            ' reader accept text that is not a full document.
            Dim nt As New NameTable
            Dim nsmgr As New XmlNamespaceManager(nt)
            nsmgr.AddNamespace("xsi", "http://www.w3.org/2001/XMLSchema-instance")
            Dim xmlctx As New XmlParserContext(Nothing, nsmgr, "", XmlSpace.None)
            Dim frag As System.Xml.XmlReaderSettings = New XmlReaderSettings
            frag.ConformanceLevel = ConformanceLevel.Fragment
            Dim xr As System.Xml.XmlReader = Xml.XmlReader.Create(New System.IO.StringReader(strNodoTimbre), frag, xmlctx)
            Dim xNode As New XmlDocument
            xNode.Load(xr)
            Dim lCFDI As XmlNode = xmlDoc.GetElementsByTagName("cfdi:Complemento")(0)
            ' ImportNode with deep copy is required because a node from xNode cannot be appended
            ' to a different XmlDocument directly.
            lCFDI.AppendChild(xmlDoc.ImportNode(xNode.FirstChild, True))
            xmlDoc.Save(RutaArchivoXML)
            xNode = Nothing
            xmlDoc = Nothing
        Catch ex As Exception
            strError = ex.Message
        End Try
        Return strError
    End Function
    ''' <summary>
    ''' Returns the parsed XmlDocument itself, which is an XmlNode. Input made only of whitespace is
    ''' rejected with ArgumentNullException before parsing starts.
    ''' </summary>
    Public Shared Function XmlStringToXmlNode(xmlInputString As String) As XmlNode
        If String.IsNullOrEmpty(xmlInputString.Trim()) Then Throw (New System.ArgumentNullException("xmlInputString"))
        Dim xmlOutputDoc As XmlDocument = New XmlDocument

        Using stream As StringReader = New StringReader(xmlInputString)
            xmlOutputDoc.Load(stream)
        End Using

        Return xmlOutputDoc
    End Function
    ''' <summary>
    ''' Loads the certificate, then writes NoCertificado and Certificado onto the root of XMLstring
    ''' and also returns the number through NoCer. Returns the library's LastErrorText on a load
    ''' failure, an exception message on any other error, or an empty string on success.
    ''' </summary>
    Private Function AgregaCertificado(CerFile As String, ByRef XMLstring As XDocument, ByRef NoCer As String) As String
        Dim cert As CHILKATCERTIFICATELib.ChilkatCert = New CHILKATCERTIFICATELib.ChilkatCert
        Dim strError As String = String.Empty

        Try
            Dim success As Long

            success = cert.LoadFromFile(CerFile)
            If (success = 0) Then
                strError = cert.LastErrorText
                Return strError
            End If

            Dim strSN As String, strDatoConvertido As String, strNoCert As String
            strSN = cert.SerialNumber
            strDatoConvertido = ""
            strNoCert = ""
            ' Each pair of hex digits in the serial becomes one character. For example, "3330"
            ' gives Chr(&h33) and Chr(&h30), which is "30". With an odd length, the last Mid
            ' returns a single digit.
            For I = 1 To Len(strSN) Step 2
                strDatoConvertido = Chr(Val("&h" & Mid(strSN, I, 2)))
                strNoCert &= strDatoConvertido
            Next
            strSN = strNoCert
            NoCer = strNoCert
            XMLstring.Root.SetAttributeValue("NoCertificado", strNoCert)
            ' The encoded certificate is stored with its CRLF line breaks removed, so the
            ' attribute value is one continuous line.
            XMLstring.Root.SetAttributeValue("Certificado", cert.GetEncoded.Replace(vbCrLf, ""))
            strSN = Nothing
            strDatoConvertido = Nothing
            strNoCert = Nothing
        Catch ex As Exception
            strError = ex.Message
        End Try
        Return strError
    End Function
    ''' <summary>
    ''' Returns either the encoded certificate without CRLFs or, if loading fails, the library's
    ''' error text, so callers cannot tell the two apart by type alone.
    ''' </summary>
    Public Function DevuelveCertificado(CerFile As String) As String
        Dim cert As CHILKATCERTIFICATELib.ChilkatCert = New CHILKATCERTIFICATELib.ChilkatCert
        DevuelveCertificado = String.Empty

        Dim success As Long

        success = cert.LoadFromFile(CerFile)
        If (success = 0) Then
            DevuelveCertificado = cert.LastErrorText
        Else
            DevuelveCertificado = cert.GetEncoded.Replace(vbCrLf, "")
        End If
    End Function
    ''' <summary>
    ''' Returns one of three results: the literal "error" if loading fails, an expiry message if the
    ''' certificate has expired, or otherwise the certificate number decoded the same way as in
    ''' AgregaCertificado.
    ''' </summary>
    Public Function DevuelveNoCertificado(cerFile As String) As String
        Dim cert As CHILKATCERTIFICATELib.ChilkatCert = New CHILKATCERTIFICATELib.ChilkatCert
        Dim strError As String = String.Empty

        Dim success As Long

        success = cert.LoadFromFile(cerFile)
        ' The GoTo jumps straight to the assignment at label 10, skipping the expiry check.
        If (success = 0) Then strError = "error" : GoTo 10

        ' The COM object reports true as -1, so this branch is taken only for an expired
        ' certificate.
        If cert.Expired = -1 Then
            strError = "Error: El Certificado ya está Caducado: " & cert.ValidTo
        Else
            Dim strSN As String, strDatoConvertido As String, strNoCert As String
            strSN = cert.SerialNumber
            strDatoConvertido = ""
            strNoCert = ""
            For I = 1 To Len(strSN) Step 2
                strDatoConvertido = Chr(Val("&h" & Mid(strSN, I, 2)))
                strNoCert &= strDatoConvertido
            Next

            strSN = strNoCert
            strError = strNoCert

            strSN = Nothing
            strDatoConvertido = Nothing
            strNoCert = Nothing
        End If
10:     DevuelveNoCertificado = strError
    End Function
    ''' <summary>
    ''' Only stores the data in cDonatarias with version 1.1. The XML is produced later by
    ''' AgregaNodoDonatarias or DevuelveNodoDonatarias.
    ''' </summary>
    Public Sub AgregaComplementoDonataria(noAutorizacion As String, fechaAutorizacion As Date, leyenda As String)
        With cDonatarias
            .version = "1.1"
            .noAutorizacion = noAutorizacion
            .fechaAutorizacion = fechaAutorizacion
            .leyenda = leyenda
        End With
    End Sub
    ''' <summary>
    ''' Returns Nothing when no authorization number has been set. Otherwise it returns an array
    ''' holding the Donatarias element and, when mTieneLeyenda is set, the leyendas element as well.
    ''' </summary>
    Private Function AgregaNodoDonatarias()
        Dim xmlDoc As XmlDocument = New XmlDocument
        Try
            With cDonatarias
                If .noAutorizacion = "" Then Return Nothing
                Dim xmlNodoDonatarias As String = SerializarDonataria(cDonatarias)
                xmlDoc.Load(xmlNodoDonatarias)
                ' The temporary file written by SerializarDonataria has already been read into
                ' memory, so it is deleted here.
                If IO.File.Exists(xmlNodoDonatarias) Then IO.File.Delete(xmlNodoDonatarias)
            End With
        Catch ex As Exception
            Throw

        End Try
        ' Removing the local xmlns:donat declaration makes the element depend on the donat prefix
        ' being declared in the document it is inserted into.
        xmlDoc.GetElementsByTagName("donat:Donatarias")(0).Attributes.RemoveNamedItem("xmlns:donat")
        Dim nodos As New List(Of XmlElement)
        nodos.Add(xmlDoc.DocumentElement)
        If mTieneLeyenda = True Then nodos.Add(DevuelveNodoLeyendas())
        Return nodos.ToArray
    End Function
    ''' <summary>
    ''' Same serialization and namespace stripping as AgregaNodoDonatarias, but it has no
    ''' empty-authorization check and no leyendas element.
    ''' </summary>
    Private Function DevuelveNodoDonatarias() As XmlElement
        Dim xmlDoc As XmlDocument = New XmlDocument
        Try
            Dim xmlNodoDonatarias As String = SerializarDonataria(cDonatarias)
            xmlDoc.Load(xmlNodoDonatarias)
            If IO.File.Exists(xmlNodoDonatarias) Then IO.File.Delete(xmlNodoDonatarias)
        Catch ex As Exception
            Throw

        End Try
        xmlDoc.GetElementsByTagName("donat:Donatarias")(0).Attributes.RemoveNamedItem("xmlns:donat")
        Return xmlDoc.DocumentElement
    End Function
    ''' <summary>
    ''' Returns the path of a temporary file that holds the serialized object, with donat bound to
    ''' the SAT donat namespace. The caller must delete that file.
    ''' </summary>
    Private Function SerializarDonataria(donataria As Donatarias) As String
        Dim CurDir As String = System.Environment.CurrentDirectory
        Dim tempFileName As String = IO.Path.GetTempFileName()
        ' GetTempFileName creates an empty file, so it is deleted here and XmlTextWriter then
        ' creates it again under the same unique name.
        If IO.File.Exists(tempFileName) Then IO.File.Delete(tempFileName)

        Dim xmlWriter As XmlTextWriter = New XmlTextWriter(tempFileName, Encoding.UTF8)
        Dim ns As XmlSerializerNamespaces = New XmlSerializerNamespaces()
        Dim xmlSerializer As XmlSerializer = Nothing

        ns.Add("donat", "http://www.sat.gob.mx/donat")
        xmlSerializer = New XmlSerializer(GetType(Donatarias))
        SerializaEnTemporal(xmlSerializer, xmlWriter, donataria, ns, tempFileName)
        xmlWriter.Close()

        xmlSerializer = Nothing
        xmlWriter = Nothing
        ns = Nothing
        Return tempFileName
    End Function
    ''' <summary>
    ''' Serializes o through w into the temporary file archivo. If serializing fails, the writer is
    ''' closed and the file deleted before the error is passed on to the caller.
    ''' </summary>
    Private Sub SerializaEnTemporal(s As XmlSerializer, w As XmlWriter, o As Object, ns As XmlSerializerNamespaces, archivo As String)
        Try
            s.Serialize(w, o, ns)
        Catch
            w.Close()
            If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Appends the donat namespace and its XSD location to the existing schemaLocation value on the
    ''' root and saves the file. The root must already carry a schemaLocation attribute, otherwise
    ''' schem is Nothing. Each call appends the pair again.
    ''' </summary>
    Private Sub AgregaSchemaLocationDonatarias(cfdi As String)
        Dim xmlDoc = XDocument.Load(cfdi)
        Dim schem = xmlDoc.Root.Attributes.FirstOrDefault(Function(x) x.Name.LocalName.Equals("schemaLocation"))
        Dim schemaDonataria = "http://www.sat.gob.mx/donat http://www.sat.gob.mx/sitio_internet/cfd/donat/donat11.xsd"
        schem.SetValue(schem.Value & " " & schemaDonataria)
        xmlDoc.Save(cfdi)
    End Sub
    ''' <summary>
    ''' Finds the enum member whose XmlEnum name matches value, ignoring case, and throws
    ''' ArgumentException when no member matches. This is how catalog codes in text are turned into
    ''' enum values.
    ''' </summary>
    Private Function DevuelveCodigoDeListaEnumerable(Of T)(value As String) As T
        For Each en As Object In [Enum].GetValues(GetType(T))
            Dim codigo As T = en
            If GetXmlAttrNameFromEnumValue(codigo).Equals(value, StringComparison.OrdinalIgnoreCase) Then
                Return en
            End If
        Next
        Throw New ArgumentException("No code exists for type " + GetType(T).ToString() + " corresponding to value of " + value)
    End Function

    ''' <summary>
    ''' Every member of T must carry an XmlEnumAttribute; if one does not, indexing the empty
    ''' attribute array throws.
    ''' </summary>
    Private Function GetXmlAttrNameFromEnumValue(Of T)(pEnumVal As T) As String
        Dim enumType = pEnumVal.GetType()
        Dim v As System.Reflection.FieldInfo = enumType.GetField([Enum].GetName(GetType(T), pEnumVal))
        Dim att As XmlEnumAttribute = v.GetCustomAttributes(GetType(XmlEnumAttribute), False)(0)
        Return att.Name
    End Function
    Public Sub AgregaNominaEmisorEntidadSNCF(MontoRecursoPropio As Double, OrigenRecurso As Integer)
        cNominaEmisorEntidadSNCF.MontoRecursoPropio = MontoRecursoPropio
        ' MontoRecursoPropio is serialized only when it is positive.
        cNominaEmisorEntidadSNCF.MontoRecursoPropioSpecified = IIf(MontoRecursoPropio > 0, True, False)
        cNominaEmisorEntidadSNCF.OrigenRecurso = OrigenRecurso
    End Sub
    Public Sub AgregaEmisorNomina(RegistroPatronal As String, Curp As String, RfcPatronOrigen As String)
        With cEmisorNomina
            .RegistroPatronal = RegistroPatronal
            .Curp = Curp
            ' EntidadSNCF is attached only if AgregaNominaEmisorEntidadSNCF already set a positive
            ' amount.
            If cNominaEmisorEntidadSNCF.MontoRecursoPropio > 0 Then .EntidadSNCF = cNominaEmisorEntidadSNCF
            .RfcPatronOrigen = RfcPatronOrigen
        End With
    End Sub
    Public Sub AgregaEmisorNominaV2(RegistroPatronal As String, Curp As String, RfcPatronOrigen As String, EntidadSNCFD As Boolean)
        With cEmisorNomina
            .RegistroPatronal = RegistroPatronal
            .Curp = Curp
            ' In this version the caller decides explicitly, so EntidadSNCF can be attached even
            ' when the amount is zero.
            If EntidadSNCFD = True Then .EntidadSNCF = cNominaEmisorEntidadSNCF
            .RfcPatronOrigen = RfcPatronOrigen
        End With
    End Sub

    Public Sub AgregaReceptorNomina(Curp As String, NumSeguridadSocial As String, FechaInicioRelLaboral As String, Antiguedad As String, TipoContrato As String, Sindicalizado As Boolean, TipoJornada As String,
                                    TipoRegimen As String, NumEmpleado As String, Departamento As String, Puesto As String, RiesgoPuesto As String, PeriodicidadPago As String, CuentaBancaria As String,
                                    Banco As String, SalarioBaseCotApor As Double, SalarioDiarioIntegrado As Double, ClaveEntFed As String, Optional RfcLabora1 As String = "", Optional PorcentajeTiempo1 As Double = 0,
                                    Optional RfcLabora2 As String = "", Optional PorcentajeTiempo2 As Double = 0, Optional RfcLabora3 As String = "", Optional PorcentajeTiempo3 As Double = 0)
        With cReceptorNomina
            .Curp = Curp
            .NumSeguridadSocial = NumSeguridadSocial
            ' In a single-line If, both statements after Then depend on the condition, so the
            ' start date and its Specified flag are set only when a social security number is
            ' present.
            If NumSeguridadSocial <> "" Then .FechaInicioRelLaboral = FechaInicioRelLaboral : .FechaInicioRelLaboralSpecified = True
            .Antigüedad = Antiguedad
            .TipoContrato = DevuelveCodigoDeListaEnumerable(Of c_TipoContrato)(TipoContrato)
            .Sindicalizado = IIf(Sindicalizado = True, NominaReceptorSindicalizado.Sí, NominaReceptorSindicalizado.No)
            .SindicalizadoSpecified = True
            If TipoJornada <> "" Then
                .TipoJornada = DevuelveCodigoDeListaEnumerable(Of c_TipoJornada)(TipoJornada)
                .TipoJornadaSpecified = True
            End If
            .TipoRegimen = TipoRegimen
            .NumEmpleado = NumEmpleado
            .Departamento = Departamento
            .Puesto = Puesto
            If RiesgoPuesto <> "" Then
                .RiesgoPuesto = DevuelveCodigoDeListaEnumerable(Of c_RiesgoPuesto)(RiesgoPuesto)
                .RiesgoPuestoSpecified = True
            End If
            .PeriodicidadPago = DevuelveCodigoDeListaEnumerable(Of c_PeriodicidadPago)(PeriodicidadPago)
            If CuentaBancaria <> "" Then
                .CuentaBancaria = CuentaBancaria
                ' The bank is looked up and written only when the account does not have exactly 18
                ' characters. An 18-character account leaves Banco unspecified.
                If .CuentaBancaria.Length <> 18 Then
                    .Banco = DevuelveCodigoDeListaEnumerable(Of c_Banco)(Banco)
                    .BancoSpecified = True
                End If
            End If
            If SalarioBaseCotApor > 0 Then
                .SalarioBaseCotApor = FormatCurrency(SalarioBaseCotApor, 2) : .SalarioBaseCotAporSpecified = True
            End If
            If SalarioDiarioIntegrado > 0 Then
                .SalarioDiarioIntegrado = FormatCurrency(SalarioDiarioIntegrado, 2) : .SalarioDiarioIntegradoSpecified = True
            End If
            ' Enum.Parse matches ClaveEntFed against member names of c_Estado, not against XmlEnum
            ' names, and throws for an unknown value.
            .ClaveEntFed = [Enum].Parse(GetType(c_Estado), ClaveEntFed)
            ' Up to three subcontracting entries are built, one for each non-empty RFC. If all
            ' three RFCs are empty, SubContratacion is Nothing.
            If RfcLabora1 <> "" Or RfcLabora2 <> "" Or RfcLabora3 <> "" Then
                Dim Labora As New List(Of NominaReceptorSubContratacion)
                If RfcLabora1 <> "" Then Labora.Add(New NominaReceptorSubContratacion With {.RfcLabora = RfcLabora1, .PorcentajeTiempo = PorcentajeTiempo1})
                If RfcLabora2 <> "" Then Labora.Add(New NominaReceptorSubContratacion With {.RfcLabora = RfcLabora2, .PorcentajeTiempo = PorcentajeTiempo2})
                If RfcLabora3 <> "" Then Labora.Add(New NominaReceptorSubContratacion With {.RfcLabora = RfcLabora3, .PorcentajeTiempo = PorcentajeTiempo3})
                .SubContratacion = Labora.ToArray
            Else
                .SubContratacion = Nothing
            End If
        End With
    End Sub
    Public Sub AgregaPercepcionNomina(Clave As String, Concepto As String, TipoPercepcion As String, ImporteGravado As Double,
                                      ImporteExento As Double, TipoHoras As String, Dias As Integer, HorasExtra As Integer, ImportePagado As Double)
        Dim lnod As New List(Of NominaPercepcionesPercepcionHorasExtra)
        ' A HorasExtra child is created only when HorasExtra is positive. Otherwise HorasExtra is
        ' Nothing and TipoHoras is never looked up.
        If HorasExtra > 0 Then
            lnod.Add(New NominaPercepcionesPercepcionHorasExtra With {
                     .TipoHoras = DevuelveCodigoDeListaEnumerable(Of c_TipoHoras)(TipoHoras),
                     .Dias = Dias,
                     .HorasExtra = HorasExtra,
                     .ImportePagado = FormatCurrency(ImportePagado, 2)})
            Percepcion.Add(New NominaPercepcionesPercepcion With {
                    .Clave = Clave,
                    .Concepto = Concepto,
                    .TipoPercepcion = TipoPercepcion,
                    .ImporteGravado = FormatCurrency(ImporteGravado, 2),
                    .ImporteExento = FormatCurrency(ImporteExento, 2),
                    .HorasExtra = lnod.ToArray,
                    .AccionesOTitulos = Nothing
                    })
        Else
            Percepcion.Add(New NominaPercepcionesPercepcion With {
                    .Clave = Clave,
                    .Concepto = Concepto,
                    .TipoPercepcion = TipoPercepcion,
                    .ImporteGravado = FormatCurrency(ImporteGravado, 2),
                    .ImporteExento = FormatCurrency(ImporteExento, 2),
                    .HorasExtra = Nothing,
                    .AccionesOTitulos = Nothing
                    })
        End If
        ' The array and both totals are rebuilt from the whole Percepcion list on every call.
        ' TotalSueldos, by contrast, grows one call at a time.
        cPercepcionesNomina.Percepcion = Percepcion.ToArray
        cPercepcionesNomina.TotalGravado = Percepcion.Sum(Function(x) x.ImporteGravado)
        cPercepcionesNomina.TotalExento = Percepcion.Sum(Function(x) x.ImporteExento)
        ' Percepciones with the five listed type codes are left out of TotalSueldos. For example,
        ' two calls with 100 gravado and 50 exento under a type not in the list add up to 300.
        If TipoPercepcion <> "022" And TipoPercepcion <> "023" And TipoPercepcion <> "025" And TipoPercepcion <> "039" And TipoPercepcion <> "044" Then
            cPercepcionesNomina.TotalSueldos += ImporteExento + ImporteGravado
        End If
        If cPercepcionesNomina.TotalSueldos > 0 Then cPercepcionesNomina.TotalSueldosSpecified = True
    End Sub
    ''' <summary>
    ''' A SubsidioAlEmpleo node is created only when SubsidioCausado is positive. A
    ''' CompensacionSaldosAFavor node is created only when SaldoAFavor plus Remanente is positive;
    ''' otherwise each is Nothing and left out.
    ''' </summary>
    Public Sub AgregaOtrosPagosNomina(Clave As String, Concepto As String, Importe As Double, TipoOtroPago As String, SubsidioCausado As Double, SaldoAFavor As Double, Remanente As Double, Anio As Integer)
        Dim cSubsidioEmpleo As New NominaOtroPagoSubsidioAlEmpleo
        If SubsidioCausado > 0 Then cSubsidioEmpleo.SubsidioCausado = FormatCurrency(SubsidioCausado, 2) Else cSubsidioEmpleo = Nothing
        Dim cCompensacionSaldosAFavor As New NominaOtroPagoCompensacionSaldosAFavor
        If SaldoAFavor + Remanente > 0 Then
            cCompensacionSaldosAFavor.SaldoAFavor = SaldoAFavor
            cCompensacionSaldosAFavor.RemanenteSalFav = Remanente
            cCompensacionSaldosAFavor.Año = Anio
        Else
            cCompensacionSaldosAFavor = Nothing
        End If
        OtrosPagos.Add(New NominaOtroPago With {.Clave = Clave, .Concepto = Concepto, .Importe = FormatCurrency(Importe, 2), .TipoOtroPago = DevuelveCodigoDeListaEnumerable(Of c_TipoOtroPago)(TipoOtroPago), .SubsidioAlEmpleo = cSubsidioEmpleo, .CompensacionSaldosAFavor = cCompensacionSaldosAFavor})
    End Sub
    ''' <summary>
    ''' Unlike AgregaOtrosPagosNomina, the subsidy node depends on MostrarSubsidioCausado and not on
    ''' the amount, so a subsidy of zero can still be written.
    ''' </summary>
    Public Sub AgregaOtrosPagosNominaV2(Clave As String, Concepto As String, Importe As Double, TipoOtroPago As String, SubsidioCausado As Double, SaldoAFavor As Double, Remanente As Double, Anio As Integer, MostrarSubsidioCausado As Boolean)
        Dim cSubsidioEmpleo As New NominaOtroPagoSubsidioAlEmpleo
        If MostrarSubsidioCausado = True Then cSubsidioEmpleo.SubsidioCausado = FormatCurrency(SubsidioCausado, 2) Else cSubsidioEmpleo = Nothing
        Dim cCompensacionSaldosAFavor As New NominaOtroPagoCompensacionSaldosAFavor
        If SaldoAFavor + Remanente > 0 Then
            cCompensacionSaldosAFavor.SaldoAFavor = SaldoAFavor
            cCompensacionSaldosAFavor.RemanenteSalFav = Remanente
            cCompensacionSaldosAFavor.Año = Anio
        Else
            cCompensacionSaldosAFavor = Nothing
        End If
        OtrosPagos.Add(New NominaOtroPago With {.Clave = Clave, .Concepto = Concepto, .Importe = FormatCurrency(Importe, 2), .TipoOtroPago = DevuelveCodigoDeListaEnumerable(Of c_TipoOtroPago)(TipoOtroPago), .SubsidioAlEmpleo = cSubsidioEmpleo, .CompensacionSaldosAFavor = cCompensacionSaldosAFavor})
    End Sub
End Class
