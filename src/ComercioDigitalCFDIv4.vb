' Client for a remote CFDI stamping service over HTTP. It sends unstamped XML to be stamped,
' cancels by UUID, fetches stamped documents by UUID or by XML, and reads the account balance.
' Most routines reset their ByRef outputs, check credentials and input locally, send a text/plain
' request, then read the result from the body and from the codigo, errmsg, uuid and saldo response
' headers. timbrarV52 wraps timbrarV5Xml52 and cross-checks the stamp, getCfdiPorXML chains
' getUUID into getCfdiPorUUID, which goes through getTodo, and cancellation posts through ws2_V4.
' Results come back as numeric codes and messages rather than exceptions from the service.
Imports lib_q.Q
Imports lib_r.R
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Web

Public Class ComercioDigitalCFDIv4
    ''' <summary>
    ''' Shared state, reassigned from the trimmed NetVariables.Glb_host_PAC on every cancellation
    ''' call. It is the URL prefix for the cancel endpoint, so it needs a scheme for
    ''' WebRequest.Create to accept it.
    ''' </summary>
    Public Shared c_host As String
    ''' <summary>
    ''' Base URL for getSaldo, getUUID and getTodo; those routines never use a per-call host, unlike
    ''' timbrarV5Xml52.
    ''' </summary>
    Public Shared g_host As String = "https://app2.comercio-digital.mx"
    ''' <summary>
    ''' Stamps an XML string and unpacks the stamp. The Sello of the input is read before sending so
    ''' it can be compared afterwards. The stamped XML is parsed for UUID, FechaTimbrado, SelloSAT
    ''' and NoCertificadoSAT, and gen_cadena_tim builds cadena from them.
    ''' </summary>
    Public Shared Sub timbrarV52(host As String, usr_ws As String, pwd_ws As String, tipo2 As String, xml1 As String, email As String, ByRef codigo As Integer, ByRef errMsg As String, ByRef xml_tim As String, ByRef cadena As String, ByRef saldo As Integer, ByRef uuid As String, ByRef fecha_timbre As Date, ByRef sello_sat As String, ByRef serie_sat As String, ByRef errEmail As String)
        ' Assigning ServicePointManager.SecurityProtocol is process-wide, so it affects every
        ' later request in the process, not just this one.
        ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        xml_tim = ""
        cadena = ""
        saldo = 0
        uuid = ""
        ' Callers see 1900-01-01 whenever stamping stops before FechaTimbrado is parsed.
        fecha_timbre = New Date(1900, 1, 1)
        sello_sat = ""
        serie_sat = ""
        codigo = 999
        errMsg = ""
        errEmail = ""

        Dim b() As Byte
        Dim t1, str_sello, uuidx As String
        str_sello = get_xml(xml1, "Sello")


        ' The string goes out as UTF-8 bytes, and the inner call returns 711 if they number fewer
        ' than 200.
        b = System.Text.Encoding.UTF8.GetBytes(xml1)
        ' uuidx receives the uuid response header, which is compared below with the UUID parsed
        ' from the stamped XML.
        uuidx = ""
        timbrarV5Xml52(host, usr_ws, pwd_ws, tipo2, (b), email, codigo, errMsg, xml_tim, uuidx, saldo, errEmail)
        If codigo <> 0 Then Exit Sub   '700's son validaciones

        uuid = get_xml(xml_tim, "UUID")
        fecha_timbre = str_dt(get_xml(xml_tim, "FechaTimbrado"))
        sello_sat = get_xml(xml_tim, "SelloSAT")
        serie_sat = get_xml(xml_tim, "NoCertificadoSAT")

        ' cadena is built before the UUID comparison, so it is already filled even when 766 is
        ' returned.
        cadena = gen_cadena_tim(uuid, fecha_timbre, str_sello, serie_sat)

        ' The service may report code 0 and still yield 766 here if its uuid header differs from
        ' the UUID attribute in the XML. If that header was absent, uuidx stays empty and any
        ' parsed UUID fails the comparison.
        If uuid <> uuidx Then
            codigo = 766
            errMsg = "766 UUID recibida es distina a " & uuidx
            Exit Sub
        End If

        'validar que equivalga con el archivo enviado a timbrar
        If tipo2 = "TIMBRE" Then
            ' Only tipo2 TIMBRE compares SelloCFD in the stamp with the Sello read from the
            ' submitted XML; every other tipo2 returns after the UUID check.
            t1 = get_xml(xml_tim, "SelloCFD")
            If t1 <> str_sello Then
                codigo = 767
                errMsg = "765 Sello Original en CFDI es distinto al Sello Original del Timbre"
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Posts the raw bytes to /timbre4/timbrarV5 on host, with credentials, tipo2 and an optional
    ''' email as headers, and returns the body in xml_tim. The local checks run in the order user,
    ''' password, content, email, so the first one that fails decides the code. The uuid, saldo,
    ''' errmsg and erremail headers are copied when present.
    ''' </summary>
    Public Shared Sub timbrarV5Xml52(host As String, usr_ws As String, pwd_ws As String, tipo2 As String, cfdi_sin_timbrar() As Byte, email As String, ByRef codigo As Integer, ByRef errMsg As String, ByRef xml_tim As String, ByRef uuid As String, ByRef saldo As Integer, ByRef errEmail As String)
        ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        codigo = 999
        errMsg = ""
        xml_tim = ""
        uuid = ""
        saldo = 0
        errEmail = ""

        ' The user must be 12 or 13 characters and not flagged by checkForSQLInjection. Or
        ' evaluates every operand, and this line sits outside the Try, so a Nothing usr_ws raises
        ' NullReferenceException.
        If usr_ws.Length < 12 Or usr_ws.Length > 13 Or checkForSQLInjection(usr_ws) Then
            codigo = 701
            errMsg = "701  Error Usuario/Password Invalido"
            Exit Sub
        End If
        If pwd_ws = "" Then
            codigo = 702
            errMsg = "702  Error usuario/password invalido"
            Exit Sub
        End If


        ' Nothing or fewer than 200 bytes both count as empty (711); OrElse stops Length being
        ' read on Nothing.
        If cfdi_sin_timbrar Is Nothing OrElse cfdi_sin_timbrar.Length < 200 Then
            codigo = 711
            errMsg = "711 Contenido XML vacio"
            Exit Sub
        End If

        ' Email is optional. A given email must pass valida_email and checkForSQLInjection,
        ' otherwise the code is 771, and it is lowercased before sending.
        If email <> "" Then
            If valida_email(email) = False Or checkForSQLInjection(email) Then
                codigo = 771
                errMsg = "771  Error email Invalido"
                Exit Sub
            End If
        End If

        ' An empty host selects the test host.
        If host = "" Then host = "pruebas.comercio-digital.mx"

        Dim r1 As HttpWebRequest = Nothing
        Dim r2 As HttpWebResponse = Nothing
        Dim http_status As HttpStatusCode
        Dim link As String = "https://"
        If host.Contains("10.1.1.") OrElse host.StartsWith("127.0.0.1") Then
            link = "http://"
        Else
            If Not host.Contains("comercio-digital.mx") Then host = host & ".comercio-digital.mx"
        End If
        link = link & host & "/timbre4/timbrarV5"

        Try
            r1 = WebRequest.Create(link)
            r1.Method = "POST"
            r1.ContentType = "text/plain"
            ' The timeout is 15 seconds; a timeout raises an exception and is reported as 833.
            r1.Timeout = 15000

            ' ContentLength must match the bytes written below, or the write to the request stream
            ' fails.
            r1.ContentLength = cfdi_sin_timbrar.Length
            r1.Headers.Add("usrws", usr_ws)
            r1.Headers.Add("pwdws", pwd_ws)
            r1.Headers.Add("tipo", tipo2)
            If email <> "" Then
                email = LCase(email)
                r1.Headers.Add("email", email)
            End If

            Dim sw As Stream = r1.GetRequestStream
            sw.Write(cfdi_sin_timbrar, 0, cfdi_sin_timbrar.Length)

            sw.Close()
            ' GetResponse throws WebException for 4xx and 5xx statuses. Those land in the Catch as
            ' 833, so the 998 branch only sees other non-OK statuses.
            r2 = r1.GetResponse

            http_status = r2.StatusCode

            If http_status <> HttpStatusCode.OK Then
                codigo = 998
                errMsg = "998 Error HTTP " & http_status.ToString
                Exit Sub
            End If

            Dim sr1 As New StreamReader(r2.GetResponseStream())
            xml_tim = sr1.ReadToEnd()
            sr1.Close()

            Dim s1 As String = ""
            ' Is Nothing = False reads as IsNot Nothing. Each header is copied only when sent, and
            ' an absent header keeps its reset value.
            If r2.GetResponseHeader("saldo") Is Nothing = False Then
                s1 = r2.GetResponseHeader("saldo")
                saldo = toi(s1)
            End If

            If r2.GetResponseHeader("uuid") Is Nothing = False Then uuid = r2.GetResponseHeader("uuid")

            If r2.GetResponseHeader("errmsg") Is Nothing = False Then errMsg = r2.GetResponseHeader("errmsg")
            If r2.GetResponseHeader("erremail") Is Nothing = False Then errEmail = r2.GetResponseHeader("erremail")

            ' A response without an erremail header yields 991, although xml_tim, saldo, uuid and
            ' errMsg have already been filled.
            If r2.GetResponseHeader("erremail") Is Nothing Then
                codigo = 991
                Exit Sub
            End If

            ' The service's codigo header becomes the result; timbrarV52 treats only 0 as success.
            s1 = r2.GetResponseHeader("codigo")
            codigo = toi(s1)

        Catch ex As Exception
            ' Closes any error response so its connection is released, then reports 833 with the
            ' URL and the exception text.
            CierraRespuesta(ex)
            codigo = 833
            errMsg = "833 Error TXM " & link & "   err=" & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Cancels a stamped document by uuid, sending the issuer's key, certificate and key password
    ''' inline. The host comes from NetVariables.Glb_host_PAC, not a parameter. tipo2 must be
    ''' exactly cfdi or reten, since Equals is case-sensitive here; otherwise GoTo reaches FIN and
    ''' the code is 4.
    ''' </summary>
    Public Shared Sub cancelarPorUUIDconCSD_V4(tipo2 As String, usr_ws As String, pwd_ws As String, rfcEmisor As String, uuid As String, pve As String, b64Key As String, b64Cert As String, emailE As String, emailR As String, rfcR As String, total As String, tipoC As String, motivo As String, uuidRel As String, ByRef codigo As Integer, ByRef mensaje As String, ByRef acuse As String)
        ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        c_host = Trim(NetVariables.Glb_host_PAC)
        codigo = 999
        mensaje = ""
        acuse = ""

        Dim cod As String = Nothing

        ' The user check sets codigo 801 and the password check sets 702.
        If usr_ws.Length < 12 OrElse usr_ws.Length > 13 OrElse checkForSQLInjection(usr_ws) Then
            codigo = 801
            mensaje = "701  Error Usuario/Password Invalido"
            Exit Sub
        End If
        If Equals(pwd_ws, "") Then
            codigo = 702
            mensaje = "802  Error usuario/password invalido"
            Exit Sub
        End If

        If IsNothing(tipo2) Then GoTo FIN
        If (Equals(tipo2, "cfdi") = False AndAlso Equals(tipo2, "reten") = False) Then
            GoTo FIN
        End If

        Dim t1 As String
        ' Fields are sent as NAME=value lines, each ending in LF, including the last. For example,
        ' motivo m with only rfcR X set ends the body with MOTIVO=m, ACUS=SI and RFCR=X lines.
        Dim boun As String = vbLf
        t1 = "USER=" & usr_ws & boun & "PWDW=" & pwd_ws & boun &
            "RFCE=" & rfcEmisor & boun & "UUID=" & uuid & boun &
            "PWDK=" & pve & boun & "KEYF=" & b64Key & boun & "CERT=" & b64Cert & boun &
            "TIPO1=" & tipo2 & boun &
             "MOTIVO=" & motivo & boun & "ACUS=SI" & boun

        ' Optional fields are added only when not equal to the empty string. Equals(Nothing, "")
        ' is False, so a Nothing value still adds its key with an empty value.
        If Equals(uuidRel, "") = False Then t1 = t1 & "UUIDREL=" & uuidRel & boun
        If Equals(emailE, "") = False Then t1 = t1 & "EMAILE=" & emailE & boun
        If Equals(emailR, "") = False Then t1 = t1 & "EMAILR=" & emailR & boun

        If Equals(rfcR, "") = False Then t1 = t1 & "RFCR=" & rfcR & boun
        If Equals(total, "") = False Then t1 = t1 & "TOTAL=" & total & boun
        If Equals(tipoC, "") = False Then t1 = t1 & "TIPOC=" & tipoC & boun

        ' ws2_V4 returns True only when its codigo header maps to 0. On False, its string code
        ' (991, 998, 003 or the service's own) is passed through toi.
        If ws2_V4(c_host & "/cancela4/cancelarUuid",
               t1, cod, mensaje, acuse) = False Then
            codigo = toi(cod)
            Exit Sub
        End If
        ' Exit Sub keeps success from falling through into FIN.
        codigo = 0
        Exit Sub

' Reached only through the two GoTo jumps, for a Nothing or unsupported tipo2.
FIN:
        codigo = 4
        mensaje = "004  tipo no es cfdi o reten"
    End Sub
    ''' <summary>
    ''' Posts txt as UTF-8 to url1 with a 60-second timeout and returns True only when the codigo
    ''' header maps to 0 through toi. The body stays in acuse whatever the code, and errmsg is
    ''' copied when present. The code is 991 when the codigo header is missing, 998 for a non-OK
    ''' status, and 003 for any exception, which also clears acuse.
    ''' </summary>
    Public Shared Function ws2_V4(url1 As String, txt As String, ByRef codigo As String, ByRef errMsg As String, ByRef acuse As String) As Boolean
        ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        codigo = "999"
        errMsg = ""
        acuse = ""

        Console.WriteLine(url1)
        Try
            Dim bx() As Byte
            bx = System.Text.Encoding.UTF8.GetBytes(txt)

            Dim r1 As HttpWebRequest = WebRequest.Create(url1)
            r1.Method = "POST"
            r1.ContentType = "text/plain"
            r1.Timeout = 60000
            r1.ContentLength = bx.Length

            Dim sw As Stream = r1.GetRequestStream
            sw.Write(bx, 0, bx.Length)
            sw.Close()

            Dim r2 As HttpWebResponse = r1.GetResponse
            Dim stat As HttpStatusCode = r2.StatusCode

            If stat <> HttpStatusCode.OK Then
                codigo = "998"
                ' Concatenating the enum with & gives its numeric value, such as Error HTTP 202;
                ' elsewhere ToString gives the name instead.
                errMsg = "Error HTTP " & stat
                Return False
            End If

            Dim sr1 As New StreamReader(r2.GetResponseStream)
            acuse = sr1.ReadToEnd()
            sr1.Close()

            If r2.GetResponseHeader("codigo") Is Nothing Then codigo = "991" Else codigo = r2.GetResponseHeader("codigo")
            If r2.GetResponseHeader("errmsg") Is Nothing = False Then errMsg = r2.GetResponseHeader("errmsg")

            If toi(codigo) = 0 Then Return True
            Return False
        Catch ex As System.Exception
            CierraRespuesta(ex)
            codigo = "003"
            errMsg = "Error CANC TXM " & url1 & "   err=" & ex.Message
            acuse = ""
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fetches a stamped document through getTodo with ARCH=XML and returns it as UTF-8 bytes. It
    ''' has no checks of its own, so getTodo's 701, 799 and 798 and its transport codes reach codigo
    ''' through toi. On failure mensaje holds getTodo's error text and cfdi_timbrado stays Nothing.
    ''' </summary>
    Public Shared Sub getCfdiPorUUID(usr_ws As String, pwd_ws As String, rfcEmisor As String, uuid As String, ByRef codigo As Integer, ByRef mensaje As String, ByRef cfdi_timbrado() As Byte)
        codigo = 999
        mensaje = ""
        cfdi_timbrado = Nothing

        Dim cfdi1 As String = ""
        Dim codi As String = ""
        Dim q1 As Boolean
        q1 = getTodo(usr_ws, pwd_ws, rfcEmisor, uuid, "XML", codi, mensaje, cfdi1)
        If q1 = True Then
            codigo = 0
            mensaje = "OK"
            cfdi_timbrado = System.Text.Encoding.UTF8.GetBytes(cfdi1)
            Exit Sub
        End If

        codigo = toi(codi)
    End Sub
    ''' <summary>
    ''' Reads the balance with a GET on /x3/saldo, with user and password URL-encoded in the query
    ''' string. The body is the balance text, returned in mensaje and, through toi, in saldo.
    ''' </summary>
    Public Shared Sub getSaldo(usr_ws As String, pwd_ws As String, ByRef codigo As Integer, ByRef mensaje As String, ByRef saldo As Integer)
        codigo = 999
        mensaje = ""
        saldo = 0
        If usr_ws.Length < 12 Or usr_ws.Length > 13 Or checkForSQLInjection(usr_ws) Then
            codigo = 701
            mensaje = "701  Error Usuario/Password Invalido"
            Exit Sub
        End If
        If pwd_ws = "" Then
            codigo = 702
            mensaje = "702  Error usuario/password invalido"
            Exit Sub
        End If

        Dim r1 As HttpWebRequest = Nothing
        Dim r2 As HttpWebResponse = Nothing
        Dim http_status As HttpStatusCode
        Dim link As String

        link = g_host & "/x3/saldo"

        ' Only the user is upper-cased, after encoding; percent-escapes stay valid because their
        ' hex digits are case-insensitive.
        usr_ws = HttpUtility.UrlEncode(usr_ws).ToUpper
        pwd_ws = HttpUtility.UrlEncode(pwd_ws)

        link = link & "?usr=" & usr_ws & "&pwd=" & pwd_ws
        Try
            r1 = WebRequest.Create(link)
            r1.Method = "GET"
            r1.ContentType = "text/plain"
            r1.Timeout = 9000
            r1.ContentLength = 0

            r2 = r1.GetResponse
            http_status = r2.StatusCode

            If http_status <> HttpStatusCode.OK Then
                codigo = 998
                mensaje = "Error HTTP " & http_status.ToString
                Exit Sub
            End If

            Dim sr1 As New StreamReader(r2.GetResponseStream())
            mensaje = sr1.ReadToEnd()
            sr1.Close()

            ' A missing codigo header gives 991 and replaces the body in mensaje with a fixed
            ' text.
            If r2.GetResponseHeader("codigo") Is Nothing Then
                codigo = 991
                mensaje = "No viene codigo error"
                Exit Sub
            End If

            ' saldo is parsed from the body before the code is examined, so it is set even when
            ' the code is not 000.
            saldo = toi(mensaje)

            Dim ctx As String = r2.GetResponseHeader("codigo")
            ' The exact text 000 means success. Text for which es_num returns False gives 994, and
            ' any other text becomes the code through toi.
            If (ctx = "000") Then
                codigo = 0
                Exit Sub
            End If

            If es_num(ctx) = False Then
                codigo = 994
                Exit Sub
            End If

            codigo = toi(ctx)

        Catch ex As Exception
            CierraRespuesta(ex)
            ' Exceptions give the integer code 3, and the message carries the URL and the
            ' exception text.
            codigo = 3
            mensaje = "Error CANC TXM " & link & "   err=" & ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Asks the service for the issuer RFC and UUID of an XML document by posting its bytes to
    ''' /x3/getUuid, with credentials in the query. rfc and uuid are copied only when codigo is
    ''' exactly 000. Other results map as in getSaldo: 991 for a missing header, 994 for non-numeric
    ''' text, otherwise toi.
    ''' </summary>
    Public Shared Sub getUUID(usr_ws As String, pwd_ws As String, cfdi_sin_timbrar() As Byte, ByRef codigo As Integer, ByRef mensaje As String, ByRef rfcEmisor As String, ByRef uuid As String)
        codigo = 999
        mensaje = ""
        rfcEmisor = ""
        uuid = ""

        If usr_ws.Length < 12 OrElse usr_ws.Length > 13 OrElse checkForSQLInjection(usr_ws) Then
            codigo = 701
            mensaje = "701  Error Usuario/Password Invalido"
            Exit Sub
        End If
        If pwd_ws = "" Then
            codigo = 702
            mensaje = "702  Error usuario/password invalido"
            Exit Sub
        End If

        If cfdi_sin_timbrar Is Nothing OrElse cfdi_sin_timbrar.Length < 200 Then
            codigo = 711
            mensaje = "Contenido XML vacio"
            Exit Sub
        End If

        Dim r1 As HttpWebRequest = Nothing
        Dim r2 As HttpWebResponse = Nothing
        Dim http_status As HttpStatusCode
        Dim link As String

        link = g_host & "/x3/getUuid"

        usr_ws = HttpUtility.UrlEncode(usr_ws).ToUpper
        pwd_ws = HttpUtility.UrlEncode(pwd_ws)

        link = link & "?usr=" & usr_ws & "&pwd=" & pwd_ws
        Try
            r1 = WebRequest.Create(link)
            r1.Method = "POST"
            r1.ContentType = "text/plain"
            r1.Timeout = 9000

            r1.ContentLength = cfdi_sin_timbrar.Length

            Dim sw As Stream = r1.GetRequestStream
            sw.Write(cfdi_sin_timbrar, 0, cfdi_sin_timbrar.Length)

            sw.Close()
            r2 = r1.GetResponse

            http_status = r2.StatusCode

            If http_status <> HttpStatusCode.OK Then
                codigo = 998
                mensaje = "Error HTTP " & http_status.ToString
                Exit Sub
            End If

            Dim sr1 As New StreamReader(r2.GetResponseStream())
            mensaje = sr1.ReadToEnd()
            sr1.Close()

            If r2.GetResponseHeader("codigo") Is Nothing Then
                codigo = 991
                mensaje = "No viene codigo error"
                Exit Sub
            End If

            Dim ctx As String = r2.GetResponseHeader("codigo")
            If (ctx = "000") Then
                If r2.GetResponseHeader("rfc") Is Nothing = False Then rfcEmisor = r2.GetResponseHeader("rfc")
                If r2.GetResponseHeader("uuid") Is Nothing = False Then uuid = r2.GetResponseHeader("uuid")
                codigo = 0
                Exit Sub
            End If
            If es_num(ctx) = False Then
                codigo = 994
                Exit Sub
            End If

            codigo = toi(ctx)

        Catch ex As Exception
            CierraRespuesta(ex)
            codigo = 3
            mensaje = "Error CANC TXM " & link & "   err=" & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Two-step lookup: getUUID identifies the document, then getCfdiPorUUID downloads its stamped
    ''' version. Credentials are checked here and again inside each step. A nonzero code from
    ''' getUUID stops before the second request, leaving cfdi_timbrado Nothing.
    ''' </summary>
    Public Shared Sub getCfdiPorXML(usr_ws As String, pwd_ws As String, cfdi_sin_timbrar() As Byte, ByRef codigo As Integer, ByRef mensaje As String, ByRef cfdi_timbrado() As Byte)

        codigo = 999
        mensaje = ""
        cfdi_timbrado = Nothing

        If usr_ws.Length < 12 OrElse usr_ws.Length > 13 OrElse checkForSQLInjection(usr_ws) Then
            codigo = 701
            mensaje = "701  Error Usuario/Password Invalido"
            Exit Sub
        End If
        If pwd_ws = "" Then
            codigo = 702
            mensaje = "702  Error usuario/password invalido"
            Exit Sub
        End If

        Dim uuid As String = ""
        Dim rfcEmisor As String = ""
        getUUID(usr_ws, pwd_ws, cfdi_sin_timbrar, codigo, mensaje, rfcEmisor, uuid)
        If codigo <> 0 Then Exit Sub

        getCfdiPorUUID(usr_ws, pwd_ws, rfcEmisor, uuid, codigo, mensaje, cfdi_timbrado)
    End Sub
    ''' <summary>
    ''' Posts one USRW, PWDW, RFCE, UUID and ARCH line each to /x3/getTodo with a 90-second timeout.
    ''' It returns True with the body in acuse only when the body is non-empty and codigo maps to 0.
    ''' On a nonzero code the body moves into desc_err and acuse is cleared.
    ''' </summary>
    Public Shared Function getTodo(usr As String, pwd As String, rfc As String, uuid As String, tipo As String, ByRef codigo As String, ByRef desc_err As String, ByRef acuse As String) As Boolean
        codigo = ""
        desc_err = ""
        acuse = ""
        ' The user and password checks share code 701 here, and checkForSQLInjection is not
        ' called.
        If usr.Length < 12 OrElse usr.Length > 13 OrElse pwd = "" Then
            codigo = "701"
            desc_err = "usuario/password invalido"
            Return False
        End If

        ' An empty rfc is allowed and sent as a blank RFCE; otherwise it must be 12 or 13
        ' characters.
        If rfc <> "" Then
            If rfc.Length < 12 OrElse rfc.Length > 13 Then
                codigo = "799"
                desc_err = "799 RFC invalido"
                Return False
            End If
        End If

        ' uuid must be exactly 36 characters, the hyphenated UUID form, and a Nothing uuid throws
        ' here.
        If uuid.Length <> 36 Then
            codigo = "798"
            desc_err = "798 UUID invalida"
            Return False
        End If

        Dim r1 As HttpWebRequest = Nothing
        Dim r2 As HttpWebResponse = Nothing
        Dim http_status As HttpStatusCode
        Dim link As String = g_host & "/x3/getTodo"

        Dim cont As String = "USRW=" & usr & vbLf & "PWDW=" & pwd & vbLf & "RFCE=" & rfc & vbLf &
            "UUID=" & uuid & vbLf &
        "ARCH=" & tipo & vbLf

        Try
            Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(cont)
            r1 = HttpWebRequest.Create(link)
            r1.Method = "POST"
            r1.ContentType = "text/plain"
            r1.Timeout = 90000
            r1.ContentLength = b.Length

            Dim sw As Stream = r1.GetRequestStream
            sw.Write(b, 0, b.Length)
            sw.Close()

            r2 = r1.GetResponse
            http_status = r2.StatusCode

            If http_status <> HttpStatusCode.OK Then
                codigo = "998"
                desc_err = "Error HTTP " & http_status.ToString
                Return False
            End If

            Dim sr1 As New StreamReader(r2.GetResponseStream())
            acuse = sr1.ReadToEnd()
            sr1.Close()

            If r2.GetResponseHeader("codigo") Is Nothing Then codigo = "991" Else codigo = r2.GetResponseHeader("codigo")

            ' An empty body fails even when codigo is 0, leaving codigo as received.
            If acuse = "" Then
                desc_err = "@@Error Respuesta vacia"
                Return False
            End If

            If toi(codigo) = 0 Then
                Return True
            End If

            desc_err = acuse
            acuse = ""
            Return False

        Catch ex As Exception
            CierraRespuesta(ex)
            codigo = "003"
            desc_err = "Error TXM " & link & "   err=" & ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Closes the error response a WebException carries, so its pooled connection is released.
    ''' </summary>
    Private Shared Sub CierraRespuesta(ex As Exception)
        If TypeOf ex Is WebException AndAlso CType(ex, WebException).Response IsNot Nothing Then CType(ex, WebException).Response.Close()
    End Sub

End Class
