' Stand-in for the outside servers the CFDI code calls, as a small HTTP server on 127.0.0.1
' (run: mono PacComercioDigital.exe [port] [xslt] [id of the process it ends with]):
' - the PAC Comercio Digital: POST /timbre4/timbrarV5 (headers usrws, pwdws, tipo, email; body the
'   sealed CFDI 4.0). It checks the seal against the certificate in the XML over the cadena
'   original (the SAT XSLT the program ships), and answers a TimbreFiscalDigital 1.1 with a new
'   UUID, the CFDI's Sello as SelloCFD and its own SelloSAT, plus the headers codigo, uuid, saldo,
'   errmsg and erremail. POST /cancela4/cancelarUuid (KEY=value lines) answers the acuse with the
'   folio's status (201 cancelled, 205 unknown UUID).
' - the SAT's CFDI status service: POST /ConsultaCFDIService.svc (SOAP Consulta), answering the
'   status of the UUIDs stamped and cancelled here.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Xml
Imports System.Xml.Xsl

Public Class ServidorPac
    Private ReadOnly mListener As New HttpListener()
    Private ReadOnly mXslt As New XslCompiledTransform()
    Private ReadOnly mLlaveSat As New RSACryptoServiceProvider(2048)
    ''' <summary>UUIDs stamped here, with their state (Vigente / Cancelado).</summary>
    Public ReadOnly Timbrados As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal puerto As Integer, ByVal rutaXslt As String)
        mXslt.Load(rutaXslt)
        mListener.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
    End Sub

    Public Sub Inicia()
        mListener.Start()
        Dim t As New Threading.Thread(AddressOf Atiende) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub Detiene()
        mListener.Stop()
    End Sub

    Private Sub Atiende()
        While mListener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = mListener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Try
                Dim cuerpo As String
                Using sr As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    cuerpo = sr.ReadToEnd()
                End Using
                Dim ruta = ctx.Request.Url.AbsolutePath.ToLowerInvariant()
                Dim respuesta As String = ""
                If ruta.EndsWith("/timbre4/timbrarv5") Then
                    respuesta = Timbra(ctx, cuerpo)
                ElseIf ruta.EndsWith("/cancela4/cancelaruuid") Then
                    respuesta = Cancela(ctx, cuerpo)
                ElseIf ruta.EndsWith("/consultacfdiservice.svc") Then
                    respuesta = Consulta(cuerpo)
                    ctx.Response.ContentType = "text/xml; charset=utf-8"
                Else
                    ctx.Response.StatusCode = 404
                End If
                Dim b = Encoding.UTF8.GetBytes(respuesta)
                ctx.Response.ContentLength64 = b.Length
                ctx.Response.OutputStream.Write(b, 0, b.Length)
            Catch ex As Exception
                ctx.Response.StatusCode = 500
            Finally
                ctx.Response.Close()
            End Try
        End While
    End Sub

    Private Shared Sub Cabeceras(ctx As HttpListenerContext, codigo As String, uuid As String, errmsg As String)
        ctx.Response.Headers.Add("codigo", codigo)
        ctx.Response.Headers.Add("uuid", uuid)
        ctx.Response.Headers.Add("saldo", "100")
        ctx.Response.Headers.Add("errmsg", errmsg)
        ctx.Response.Headers.Add("erremail", "")
    End Sub

    ''' <summary>The cadena original of a CFDI by the SAT XSLT.</summary>
    Public Function CadenaOriginal(ByVal xml As String) As String
        Using sr As New StringReader(xml), xr = XmlReader.Create(sr), sw As New StringWriter()
            mXslt.Transform(xr, Nothing, sw)
            Return sw.ToString()
        End Using
    End Function

    Private Function Timbra(ctx As HttpListenerContext, cuerpo As String) As String
        ' Any non-empty user and password pass here, where the real PAC checks them against its
        ' accounts.
        If String.IsNullOrEmpty(ctx.Request.Headers("usrws")) OrElse String.IsNullOrEmpty(ctx.Request.Headers("pwdws")) Then
            Cabeceras(ctx, "701", "", "701 Error Usuario/Password Invalido") : Return ""
        End If
        Dim doc As New XmlDocument()
        Try
            doc.LoadXml(cuerpo)
        Catch ex As XmlException
            Cabeceras(ctx, "301", "", "301 XML mal formado: " & ex.Message) : Return ""
        End Try
        Dim raiz = doc.DocumentElement
        If raiz.LocalName <> "Comprobante" OrElse raiz.NamespaceURI <> "http://www.sat.gob.mx/cfd/4" Then
            Cabeceras(ctx, "301", "", "301 No es un CFDI 4.0") : Return ""
        End If
        Dim sello = raiz.GetAttribute("Sello")
        Dim certificado = raiz.GetAttribute("Certificado")
        Dim valido As Boolean = False
        Try
            Dim cert As New X509Certificate2(Convert.FromBase64String(certificado))
            Dim rsa = CType(cert.PublicKey.Key, RSA)
            ' Only the seal is checked against the embedded certificate here; a PAC also checks
            ' that the certificate was issued by the SAT, is in force and belongs to the issuer's
            ' RFC, and validates the XML against the schema.
            valido = rsa.VerifyData(Encoding.UTF8.GetBytes(CadenaOriginal(cuerpo)), Convert.FromBase64String(sello), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
        Catch ex As Exception
            valido = False
        End Try
        If Not valido Then
            Cabeceras(ctx, "302", "", "302 Sello mal formado o invalido") : Return ""
        End If
        Dim uuid = Guid.NewGuid().ToString().ToUpperInvariant()
        Dim fecha = Date.Now.ToString("yyyy-MM-ddTHH:mm:ss")
        Dim noCertSat = "30001000000500003456"
        Dim cadenaTfd = "||1.1|" & uuid & "|" & fecha & "|SPR190613I52|" & sello & "|" & noCertSat & "||"
        ' SelloSAT is signed with an RSA key made fresh at each start and paired with a fixed
        ' NoCertificadoSAT, and no certificate for that key is published, so the seal can't be
        ' checked the way a real timbre is checked against the SAT's certificate.
        Dim selloSat = Convert.ToBase64String(mLlaveSat.SignData(Encoding.UTF8.GetBytes(cadenaTfd), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1))
        Dim tfd = "<tfd:TimbreFiscalDigital xmlns:tfd=""http://www.sat.gob.mx/TimbreFiscalDigital"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" " &
            "xsi:schemaLocation=""http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/sitio_internet/cfd/TimbreFiscalDigital/TimbreFiscalDigitalv11.xsd"" " &
            "Version=""1.1"" UUID=""" & uuid & """ FechaTimbrado=""" & fecha & """ RfcProvCertif=""SPR190613I52"" SelloCFD=""" & sello &
            """ NoCertificadoSAT=""" & noCertSat & """ SelloSAT=""" & selloSat & """/>"
        SyncLock Timbrados
            Timbrados(uuid) = "Vigente"
        End SyncLock
        Cabeceras(ctx, "0", uuid, "")
        Return tfd
    End Function

    Private Function Cancela(ctx As HttpListenerContext, cuerpo As String) As String
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each linea In cuerpo.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim i = linea.IndexOf("="c)
            If i > 0 Then v(linea.Substring(0, i)) = linea.Substring(i + 1).Trim()
        Next
        If Not v.ContainsKey("USER") OrElse Not v.ContainsKey("PWDW") OrElse Not v.ContainsKey("UUID") Then
            ctx.Response.Headers.Add("codigo", "801") : ctx.Response.Headers.Add("errmsg", "801 Faltan datos") : Return ""
        End If
        Dim estatus = "205"
        SyncLock Timbrados
            ' Here a UUID that was already cancelled gets 201 again; the SAT's acuse marks a
            ' repeat with 202.
            If Timbrados.ContainsKey(v("UUID")) Then
                Timbrados(v("UUID")) = "Cancelado" : estatus = "201"
            End If
        End SyncLock
        Dim fecha = Date.Now.ToString("yyyy-MM-ddTHH:mm:ss")
        Dim firma = Convert.ToBase64String(mLlaveSat.SignData(Encoding.UTF8.GetBytes(v("UUID") & "|" & estatus & "|" & fecha), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1))
        ctx.Response.Headers.Add("codigo", "0")
        ctx.Response.Headers.Add("errmsg", "")
        Return "<?xml version=""1.0"" encoding=""utf-8""?><Acuse Fecha=""" & fecha & """ RfcEmisor=""" & SecurityElementEscape(If(v.ContainsKey("RFCE"), v("RFCE"), "")) & """>" &
            "<Folios xmlns=""http://cancelacfd.sat.gob.mx""><UUID>" & SecurityElementEscape(v("UUID")) & "</UUID><EstatusUUID>" & estatus & "</EstatusUUID></Folios>" &
            "<Signature><SignatureValue>" & firma & "</SignatureValue></Signature></Acuse>"
    End Function

    Private Shared Function SecurityElementEscape(s As String) As String
        Return System.Security.SecurityElement.Escape(s)
    End Function

    Private Function Consulta(cuerpo As String) As String
        Dim doc As New XmlDocument()
        doc.LoadXml(cuerpo)
        Dim n = doc.SelectSingleNode("//*[local-name()='expresionImpresa']")
        Dim expr = If(n Is Nothing, "", n.InnerText.TrimStart("?"c))
        Dim uuid = ""
        For Each par In expr.Split("&"c)
            If par.StartsWith("id=", StringComparison.OrdinalIgnoreCase) Then uuid = par.Substring(3)
        Next
        Dim estado As String = Nothing
        SyncLock Timbrados
            Timbrados.TryGetValue(uuid, estado)
        End SyncLock
        Dim codigo = If(estado Is Nothing, "N - 602: Comprobante no encontrado.", "S - Comprobante obtenido satisfactoriamente.")
        ' Every Vigente comprobante reads as cancelable without acceptance here; the SAT decides
        ' that from the CFDI's type, amount and age, and may require the receiver's acceptance.
        Dim cancelable = If(estado = "Vigente", "Cancelable sin aceptación", If(estado Is Nothing, "", "No cancelable"))
        Dim estatusCanc = If(estado = "Cancelado", "Cancelado sin aceptación", "")
        Return "<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><ConsultaResponse xmlns=""http://tempuri.org/"">" &
            "<ConsultaResult xmlns:a=""http://schemas.datacontract.org/2004/07/Sat.Cfdi.Negocio.ConsultaCfdi.Servicio"">" &
            "<a:CodigoEstatus>" & codigo & "</a:CodigoEstatus><a:EsCancelable>" & cancelable & "</a:EsCancelable>" &
            "<a:Estado>" & If(estado, "No Encontrado") & "</a:Estado><a:EstatusCancelacion>" & estatusCanc & "</a:EstatusCancelacion>" &
            "<a:ValidacionEFOS>200</a:ValidacionEFOS></ConsultaResult></ConsultaResponse></s:Body></s:Envelope>"
    End Function
End Class

Public Module Programa
    Public Sub Main(args As String())
        Dim puerto = If(args.Length > 0, CInt(args(0)), 15412)
        Dim xslt = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sat", "XSLT40", "cadenaoriginal_4_0.xslt"))
        Dim s As New ServidorPac(puerto, xslt)
        s.Inicia()
        Console.WriteLine("PAC and SAT stand-in listening on 127.0.0.1:" & puerto)
        ' With the id of the process that started it (the tests), it ends when that process ends.
        Do
            Threading.Thread.Sleep(1000)
            If args.Length > 2 Then
                Try
                    If Process.GetProcessById(CInt(args(2))).HasExited Then Exit Do
                Catch ex As ArgumentException
                    Exit Do
                End Try
            End If
        Loop
    End Sub
End Module
