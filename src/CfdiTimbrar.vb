''' <summary>
''' Builds, signs, stamps, cancels and records Mexican electronic invoices (CFDI) for invoices,
''' single ledger documents and payment receipts. Each GeneraXML_* function reads a document from
''' SQL Server through the shared Glb_cnnServer connection and collects an error line for every
''' catalog key that reads as the placeholder X. It then feeds a CFDI_x4 builder, writes a signed
''' XML file, calls TimbrarXmlv40 to stamp it, and calls GuardarInfoCFDI to store it through a
''' stored procedure. CancelacionFiscalV4 sends a cancellation signed with the company certificate,
''' saves the acknowledgement and hands it to GuardarInfoCFDI, which also queries SAT status through
''' ActualizaEstatusFiscalDeFactura. Configuration travels through NetVariables globals and module
''' fields, so whatever sets them must run before the calls that read them.
''' </summary>
Module CfdiTimbrar
    ''' <summary>
    ''' Module-level document that GuardarInfoCFDI replaces on every call with the file it loads, so
    ''' after a call it still holds the last file read by that function.
    ''' </summary>
    Dim Xml As System.Xml.XmlDocument 'Doc XML
    Dim Psi As New System.Diagnostics.ProcessStartInfo

    ''' <summary>
    ''' Read only by the test branch of TimbrarXmlv40, where they become the rfc and pwd values in
    ''' server_path; the stamping call in that branch receives its own local user and password
    ''' instead.
    ''' </summary>
    Public User As String = "AAA010101AAA"
    Public Pwd As String = "PWD"
    ''' <summary>
    ''' Host handed to the timbrarV52 call by both stamping functions. Each function assigns it
    ''' before the call, except the test branch of TimbrarXmlv33, which keeps whatever value an
    ''' earlier call stored.
    ''' </summary>
    Public HostWebServices As String
    ''' <summary>
    ''' Request path with rfc and pwd in its query string, rebuilt by each stamping call for the
    ''' environment chosen by its Pruebas argument.
    ''' </summary>
    Public server_path As String = ""
    Public UrlWebServices As String = ""
    Public Glb_CartaPorte_Jkr As String = ""
    Public statusDescription As String

    ''' <summary>
    ''' Stamps the CFDI file at RutaXml and returns the stamp XML text, or an empty string when the
    ''' service reports an error. The file is read as text and sent with the company RFC and PAC
    ''' password from NetVariables. On success the returned stamp is written back into the same
    ''' file, so later readers such as GuardarInfoCFDI see the stamped document. Every outcome is
    ''' also shown in a message box.
    ''' </summary>
    Public Function TimbrarXmlv33(ByVal Pruebas As Boolean, ByVal RutaXml As String) As String
        ' These locals collect the results of the timbrarV52 call. iCodigoError starts at 0, a
        ' value that the success test after the call also accepts.
        Dim iCodigoError As Integer = 0
        Dim sMensajeError As String = ""
        Dim sArchivo As String = ""
        Dim sExtra As String = ""
        Dim sXml As String
        Dim iContador As Integer = 0
        Dim sIdtransaccion As String = ""
        Dim dFechaTimbrado As Date
        Dim sOpcionalUsuario3 As String = ""
        Dim sOpcionalUsuario4 As String = ""
        Dim sOpcionalUsuario5 As String = ""

        'PRUEBAS
        If Pruebas = True Then
            ' Test mode takes a transaction id from CLI_SP_UUID_Temp and presets the result code
            ' to 200; the call below still runs, and the values read after it decide the outcome.
            sIdtransaccion = CLI_SP_UUID_Temp()
            iCodigoError = 200
            sOpcionalUsuario3 = ""
            sOpcionalUsuario4 = ""
        Else
            ' Production mode sets the live host and builds the query-string path from the company
            ' RFC and PAC password held in NetVariables.
            HostWebServices = "ws.comercio-digital.mx"
            server_path = String.Format("/timbre/timbrarV5.aspx?rfc={0}&pwd={1}", NetVariables.Glb_Rfc_Empresa, NetVariables.Glb_pwd_PAC)
        End If

        ' The whole file is sent as text. ReadAllText throws when the path does not exist, and
        ' nothing in this function catches that exception, so it reaches the caller.
        sXml = System.IO.File.ReadAllText(RutaXml)

        ' The call receives the XML text, the credentials and the fixed operation name TIMBRE.
        ' Afterwards iCodigoError, sMensajeError and sArchivo are read as its results, with
        ' sArchivo holding the stamp fragment on success.
        ComercioDigitalCFDIv4.timbrarV52(HostWebServices, NetVariables.Glb_Rfc_Empresa, NetVariables.Glb_pwd_PAC, "TIMBRE", sXml, "facturacion@empresa.example", iCodigoError, sMensajeError, sArchivo, sExtra, iContador, sIdtransaccion, dFechaTimbrado, sOpcionalUsuario3, sOpcionalUsuario4, sOpcionalUsuario5)

        ' Codes 200 and 0 both count as success. Any other code is reported in a message box; for
        ' example 307 shows "(307) CFDI contiene timbre previo" followed by the service's own
        ' message text.
        If iCodigoError = 200 Or iCodigoError = 0 Then
            TimbrarXmlv33 = sArchivo
            ' The file is reopened and the stamp fragment is appended to the root's last child
            ' element. GuardarInfoCFDI looks for tfd:TimbreFiscalDigital only inside a
            ' cfdi:Complemento child of the comprobante, so the stamp is found only when that
            ' element is the root's last child. XElement.Parse throws on a non-XML response, and
            ' Last throws when the root has no child elements.
            Dim documentoPrueba1 = XDocument.Load(RutaXml)
            Dim element1 = documentoPrueba1.Root.Elements().Last
            element1.Add(XElement.Parse(sArchivo))
            documentoPrueba1.Save(RutaXml)

            MsgBox("Se Genero el Timbre Correctamente :" + sArchivo)
        Else
            TimbrarXmlv33 = ""
            ' Trim turns the integer code into text for the title, and Mensajestimbrado receives
            ' the integer converted to a string, so 301 selects the "301" case and an unlisted
            ' code selects the generic incorrect-code message.
            MsgBox("(" + Trim(iCodigoError) + ") " + Mensajestimbrado(iCodigoError) + sMensajeError, MsgBoxStyle.Information, "El Timbre Fiscal Digital no pudo ser generado")
        End If

    End Function
    ''' <summary>
    ''' Same flow as TimbrarXmlv33, but host and credentials depend on the environment. Test mode
    ''' uses Glb_Host_TimbradoPruebas and local test credentials, while production uses
    ''' Glb_Host_Timbrado, the company RFC as user and the PAC password. The return value is the
    ''' stamp text or an empty string. The GeneraXML_* functions display it and then call
    ''' GuardarInfoCFDI whatever it was.
    ''' </summary>
    Public Function TimbrarXmlv40(ByVal Pruebas As Boolean, ByVal RutaXml As String) As String
        Dim iCodigoError As Integer = 0
        Dim sMensajeError As String = ""
        Dim sArchivo As String = ""
        Dim sExtra As String = ""
        Dim sXml As String
        Dim iContador As Integer = 0
        Dim sIdtransaccion As String = ""
        Dim dFechaTimbrado As Date
        Dim sOpcionalUsuario3 As String = ""
        Dim sOpcionalUsuario4 As String = ""
        Dim sOpcionalUsuario5 As String = ""

        Dim sUsuario As String = ""
        Dim sPassword As String = ""

        'PRUEBAS
        If Pruebas = True Then
            sUsuario = "AAA010101AAA"
            sPassword = "PWD"
            ' The preset 200 matters only if the call leaves iCodigoError unchanged; otherwise the
            ' call's own code decides success.
            iCodigoError = 200
            sOpcionalUsuario3 = ""
            sOpcionalUsuario4 = ""
            HostWebServices = NetVariables.Glb_Host_TimbradoPruebas
            server_path = String.Format("/timbre/timbrarV5.aspx?rfc={0}&pwd={1}", User, Pwd)
        Else
            ' Production overwrites the shared NetVariables.Glb_user_PAC with the company RFC
            ' before using it. Any later reader of that global therefore sees the RFC, and
            ' CancelacionFiscalV4 performs the same overwrite.
            NetVariables.Glb_user_PAC = NetVariables.Glb_Rfc_Empresa
            sUsuario = NetVariables.Glb_user_PAC
            sPassword = NetVariables.Glb_pwd_PAC
            HostWebServices = NetVariables.Glb_Host_Timbrado
            server_path = String.Format("/timbre4/timbrarV5.aspx?rfc={0}&pwd={1}", sUsuario, sPassword)
        End If

        ' In this module the file comes from CreaFacturaXML in the generator functions, which
        ' receives the company key, key password and certificate before the file is stamped here.
        sXml = System.IO.File.ReadAllText(RutaXml)

        ' Unlike TimbrarXmlv33, the user and password passed to the service are the
        ' branch-specific locals rather than the NetVariables values directly.
        ComercioDigitalCFDIv4.timbrarV52(HostWebServices, sUsuario, sPassword, "TIMBRE", sXml, "facturacion@empresa.example", iCodigoError, sMensajeError, sArchivo, sExtra, iContador, sIdtransaccion, dFechaTimbrado, sOpcionalUsuario3, sOpcionalUsuario4, sOpcionalUsuario5)

        ' Success appends the returned fragment into the root's last child and saves the file, the
        ' same placement that GuardarInfoCFDI relies on when it searches for the UUID.
        If iCodigoError = 200 Or iCodigoError = 0 Then
            TimbrarXmlv40 = sArchivo
            Dim documentoPrueba1 = XDocument.Load(RutaXml)
            Dim element1 = documentoPrueba1.Root.Elements().Last
            element1.Add(XElement.Parse(sArchivo))
            documentoPrueba1.Save(RutaXml)
            MsgBox("Se Genero el Timbre Correctamente :" + sArchivo)
        Else
            ' On failure the file is left unstamped. For a freshly generated file, GuardarInfoCFDI
            ' then finds no TimbreFiscalDigital, keeps sUUID empty and returns False without
            ' touching the database.
            TimbrarXmlv40 = ""
            MsgBox("(" + Trim(iCodigoError) + ") " + Mensajestimbrado(iCodigoError) + sMensajeError, MsgBoxStyle.Information, "El Timbre Fiscal Digital no pudo ser generado")
        End If

    End Function

    ''' <summary>
    ''' Maps a service result code to a Spanish message. Most cases call Replace on a literal that
    ''' begins with the code and a space, with start position 1 and no count. Every occurrence of
    ''' that prefix is therefore removed, so "202" yields "Folio Fiscal previamente cancelado".
    ''' Literals that do not begin with the code and a space come back unchanged, including any
    ''' trailing spaces and tab. Examples are the colon-separated 701 and 703 texts and the texts
    ''' from 123 onward.
    ''' </summary>
    Public Function Mensajestimbrado(ByVal Codigo As String) As String

        ' Cases compare whole strings, so a code with surrounding spaces, such as " 200", does not
        ' match its case and falls to Case Else.
        Select Case Codigo
            ' The 200 and 201 texts are returned directly, without the Replace step the other
            ' cases use.
            Case "200"
                Mensajestimbrado = "El Timbre Fiscal Digital fue Generado Correctamente"
            Case "201"
                Mensajestimbrado = "Folio Fiscal cancelado Satisfactoriamente"
            Case "202"
                Mensajestimbrado = Replace("202 Folio Fiscal previamente cancelado", Codigo & " ", "", 1)
            Case "203"
                Mensajestimbrado = Replace("203 Folio Fiscal no fue emitido por el RFC que solicito la cancelacion", Codigo & " ", "", 1)
            Case "204"
                Mensajestimbrado = Replace("204 No aplica cancelacion", Codigo & " ", "", 1)
            Case "205"
                Mensajestimbrado = Replace("205 Folio Fiscal inexistente", Codigo & " ", "", 1)
            Case "301"
                Mensajestimbrado = Replace("301 XML mal formado", Codigo & " ", "", 1)
            Case "302"
                Mensajestimbrado = Replace("302 Sello mal formado o Invalido", Codigo & " ", "", 1)
            Case "303"
                Mensajestimbrado = Replace("303 Sello no corresponde al emisor", Codigo & " ", "", 1)
            Case "304"
                Mensajestimbrado = Replace("304 Certificado revocado o caduco", Codigo & " ", "", 1)
            Case "305"
                Mensajestimbrado = Replace("305 Fecha emision no esta dentro de vigencia CSD emisor", Codigo & " ", "", 1)
            Case "306"
                Mensajestimbrado = Replace("306 Certificado no es tipo CSD ( puede ser FIEL )", Codigo & " ", "", 1)
            Case "307"
                Mensajestimbrado = Replace("307 CFDI contiene timbre previo", Codigo & " ", "", 1)
            Case "308"
                Mensajestimbrado = Replace("308 Certificado no expedido por SAT", Codigo & " ", "", 1)
            Case "401"
                ' The code prefix appears only once in each of these texts, so Replace removes
                ' just the leading code and space; for example "401" returns the text that follows
                ' "401 ".
                Mensajestimbrado = Replace("401 Fecha y hora de generacion fuera de rango (72 horas)", Codigo & " ", "", 1)
            Case "402"
                Mensajestimbrado = Replace("402 RFC emisor no se encuentra en regimen contribuyentes", Codigo & " ", "", 1)
            Case "403"
                Mensajestimbrado = Replace("403 Fecha emision no es posterior a 2011-01-01", Codigo & " ", "", 1)
            Case "404"
                Mensajestimbrado = Replace("404 La pagina del servicio web no esta disponible", Codigo & " ", "", 1)
            Case "500"
                Mensajestimbrado = Replace("500 Error interno en el servicio.", Codigo & " ", "", 1)
            Case "700"
                Mensajestimbrado = Replace("700 Error en autorizacion del usuario", Codigo & " ", "", 1)
            Case "701"
                ' The literal has a colon after 701 instead of a space, so the search for "701 "
                ' finds nothing and the colon and padding spaces stay in the message.
                Mensajestimbrado = Replace("701:            No autorizado", Codigo & " ", "", 1)
            Case "702"
                Mensajestimbrado = Replace("702 Combinacion de usuario/contraseña invalida", Codigo & " ", "", 1)
            Case "703"
                Mensajestimbrado = Replace("703:            Saldo insuficiente", Codigo & " ", "", 1)
            Case "704"
                Mensajestimbrado = Replace("704 Usuario distinto del RFC emisor (no aplica para usuarios de tipo agencia)", Codigo & " ", "", 1)
            Case "801"
                Mensajestimbrado = Replace("801 Version del comprobante en la fecha de emision es invalida", Codigo & " ", "", 1)
            Case "802"
                Mensajestimbrado = Replace("802 Version 3.0 del CFDi es obsoleta", Codigo & " ", "", 1)
            Case "803"
                Mensajestimbrado = Replace("803 RFC no tiene validez de obligaciones para emitir CFDIs", Codigo & " ", "", 1)
            Case "901"
                Mensajestimbrado = Replace("901 Solicitud demasiado grande", Codigo & " ", "", 1)
            Case "902"
                Mensajestimbrado = Replace("902 Solicitud contiene caracteres ilegales", Codigo & " ", "", 1)
            Case "903"
                Mensajestimbrado = Replace("903 Solicitud no contiene los parametros requeridos", Codigo & " ", "", 1)
            Case ""
                ' With an empty code the searched text is a single space, so Replace strips every
                ' space and this case returns "904:Solicitudvacia".
                Mensajestimbrado = Replace("904:            Solicitud vacia", Codigo & " ", "", 1)
            Case "905"
                Mensajestimbrado = Replace("905 Metodo de HTTP no permitido", Codigo & " ", "", 1)
            Case "906"
                Mensajestimbrado = Replace("906 Content-Type no permitido", Codigo & " ", "", 1)
            Case "907"
                Mensajestimbrado = Replace("907 Encoding no permitido", Codigo & " ", "", 1)
            Case "908"
                Mensajestimbrado = Replace("908 Content-Length no coincide con el tamano de la solicitud recibida", Codigo & " ", "", 1)
            Case "922"
                Mensajestimbrado = Replace("922 Factura timbrada previamente", Codigo & " ", "", 1)
            Case "123"
                ' From this case onward the literals do not start with the code, so Replace leaves
                ' them whole, ending with spaces and a tab character.
                Mensajestimbrado = Replace("CSD no está en la Lista de Contribuyentes con Obligación (LCO)    " & vbTab, Codigo & " ", "", 1)
            Case "140"
                Mensajestimbrado = Replace("El valor del atributo Version no es 3.2  " & vbTab, Codigo & " ", "", 1)
            ' Reached only when the code is "301" followed by a tab character; a plain "301" is
            ' taken by the earlier case.
            Case "301" & vbTab
                Mensajestimbrado = Replace("XML mal formado o no cumple con la validación del XSD del SAT ( algún campo invalido ) " & vbTab, Codigo & " ", "", 1)
            Case "501"
                Mensajestimbrado = Replace("Error interno SCD  " & vbTab, Codigo & " ", "", 1)
            ' Reached by the literal "904"; the empty-code case above is a different branch with
            ' different text.
            Case "904"
                Mensajestimbrado = Replace("Solicitud vacía  " & vbTab, Codigo & " ", "", 1)
            Case "909"
                Mensajestimbrado = Replace("Núm. Certificado no es numérico  " & vbTab, Codigo & " ", "", 1)
            Case "910"
                Mensajestimbrado = Replace("No hay base de datos  " & vbTab, Codigo & " ", "", 1)
            Case "921"
                Mensajestimbrado = Replace("Contiene Complemento bancario  " & vbTab, Codigo & " ", "", 1)
            Case "923"
                Mensajestimbrado = Replace("Complemento Acreditamiento de IEPS no vigente.   " & vbTab, Codigo & " ", "", 1)
            ' Validation codes with the CFDI33 prefix return texts that end with a tab; since none
            ' of the texts starts with the code, Replace returns them intact.
            Case "CFDI33101"
                Mensajestimbrado = Replace("El campo Fecha no cumple con el patrón requerido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33102"
                Mensajestimbrado = Replace("El resultado de la digestión debe ser igual al resultado de la desencripción del sello." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33103"
                Mensajestimbrado = Replace("Si existe el complemento para recepción de pagos el campo FormaPago no debe existir." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33104"
                Mensajestimbrado = Replace("El campo FormaPago no contiene un valor del catálogo c_FormaPago.  " & vbTab, Codigo & " ", "", 1)
            Case "CFDI33105"
                Mensajestimbrado = Replace("EL certificado no cumple con alguno de los valores permitidos." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33106"
                Mensajestimbrado = Replace("El valor de este campo SubTotal excede la cantidad de decimales que soporta la moneda." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33107"
                Mensajestimbrado = Replace("El TipoDeComprobante es I,E o N, el importe registrado en el campo no es igual a la suma de los importes de los conceptos registrados." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33108"
                Mensajestimbrado = Replace("El TipoDeComprobante es T o P y el importe no es igual a 0, o cero con decimales." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33109"
                Mensajestimbrado = Replace("El valor registrado en el campo Descuento no es menor o igual que el campo Subtotal." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33110"
                Mensajestimbrado = Replace("El TipoDeComprobante no es I,E o N, y un concepto incluye el campo descuento.  " & vbTab, Codigo & " ", "", 1)
            Case "CFDI33111"
                Mensajestimbrado = Replace("El valor del campo Descuento excede la cantidad de decimales que soporta la moneda." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33112"
                Mensajestimbrado = Replace("El campo Moneda no contiene un valor del catálogo c_Moneda.  " & vbTab, Codigo & " ", "", 1)
            Case "CFDI33113"
                Mensajestimbrado = Replace("El campo TipoCambio no tiene el valor '1' y la moneda indicada es MXN." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33114"
                Mensajestimbrado = Replace("El campo TipoCambio se debe registrar cuando el campo Moneda tiene un valor distinto de MXN y XXX.  " & vbTab, Codigo & " ", "", 1)
            Case "CFDI33115"
                Mensajestimbrado = Replace("El campo TipoCambio no se debe registrar cuando el campo Moneda tiene el valor XXX." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33116"
                Mensajestimbrado = Replace("El campo TipoCambio no cumple con el patrón requerido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33117"
                Mensajestimbrado = Replace("Cuando el valor del campo TipoCambio se encuentre fuera de los límites establecidos, debe existir el campo Confirmacion." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33118"
                ' The texts are returned exactly as written, so any caller showing them gets the
                ' full sentence plus the trailing tab.
                Mensajestimbrado = Replace("El campo Total no corresponde con la suma del subtotal, menos los descuentos aplicables, más las contribuciones recibidas (impuestos trasladados - federales o locales, derechos, productos, aprovechamientos, aportaciones de seguridad social, contribuciones de mejoras) menos los impuestos retenidos." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33119"
                Mensajestimbrado = Replace("Cuando el valor del campo Total se encuentre fuera de los límites establecidos, debe existir el campo Confirmacion." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33120"
                Mensajestimbrado = Replace("El campo TipoDeComprobante, no contiene un valor del catálogo c_TipoDeComprobante." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33121"
                Mensajestimbrado = Replace("El campo MetodoPago, no contiene un valor del catálogo c_MetodoPago." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33122"
                Mensajestimbrado = Replace("Cuando se tiene el valor PIP en el campo MetodoPago y el valor en el campo TipoDeComprobante es I ó E, el CFDI debe contener un complemento de recibo de pago." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33123"
                Mensajestimbrado = Replace("Se debe omitir el campo MetodoPago cuando el TipoDeComprobante es T o P." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33124"
                Mensajestimbrado = Replace("Si existe el complemento para recepción de pagos en este CFDI el campo MetodoPago no debe existir." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33125"
                Mensajestimbrado = Replace("El campo LugarExpedicion, no contiene un valor del catálogo c_CodigoPostal." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33126"
                Mensajestimbrado = Replace("El campo Confirmacion no debe existir cuando los atributos TipoCambio y/o Total están dentro del rango permitido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33127"
                Mensajestimbrado = Replace("Número de confirmación inválido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33128"
                Mensajestimbrado = Replace("Número de confirmación utilizado previamente." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33129"
                Mensajestimbrado = Replace("El campo TipoRelacion, no contiene un valor del catálogo c_TipoRelacion." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33130"
                Mensajestimbrado = Replace("El campo RegimenFiscal, no contiene un valor del catálogo c_RegimenFiscal." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33131"
                Mensajestimbrado = Replace("La clave del campo RegimenFiscal debe corresponder con el tipo de persona (fisica o moral)." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33132"
                Mensajestimbrado = Replace("Este RFC del receptor no existe en la lista de RFC inscritos no cancelados del SAT." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33133"
                Mensajestimbrado = Replace("El campo ResidenciaFiscal, no contiene un valor del catálogo c_Pais." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33134"
                Mensajestimbrado = Replace("El RFC del receptor es de un RFC registrado en el SAT o un RFC genérico nacional y existe el campo ResidenciaFiscal." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33135"
                Mensajestimbrado = Replace("El valor del campo ResidenciaFiscal no puede ser MEX." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33136"
                Mensajestimbrado = Replace("Se debe registrar un valor de acuerdo al catálogo c_Pais en en el campo ResidenciaFiscal, cuando en el en el campo NumRegIdTrib se registre información." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33137"
                Mensajestimbrado = Replace("El valor del campo es un RFC inscrito no cancelado en el SAT o un RFC genérico nacional, y se registró el campo NumRegIdTrib." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33138"
                Mensajestimbrado = Replace("Para registrar el campo NumRegIdTrib, el CFDI debe contener el complemento de comercio exterior y el RFC del receptor debe ser un RFC genérico extranjero." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33139"
                Mensajestimbrado = Replace("El campo NumRegIdTrib no cumple con el patrón correspondiente.  " & vbTab, Codigo & " ", "", 1)
            Case "CFDI33140"
                Mensajestimbrado = Replace("El campo UsoCFDI, no contiene un valor del catálogo c_UsoCFDI." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33141"
                Mensajestimbrado = Replace("La clave del campo UsoCFDI debe corresponder con el tipo de persona (fisica o moral)." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33142"
                Mensajestimbrado = Replace("El campo ClaveProdServ, no contiene un valor del catálogo c_ClaveProdServ." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33143"
                Mensajestimbrado = Replace("No existe el complemento requerido para el valor de ClaveProdServ." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33144"
                Mensajestimbrado = Replace("No está declarado el impuesto relacionado con el valor de ClaveProdServ." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33145"
                Mensajestimbrado = Replace("El campo ClaveUnidad no contiene un valor del catálogo c_ClaveUnidad." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33147"
                Mensajestimbrado = Replace("El valor valor del campo ValorUnitario debe ser mayor que cero (0) cuando el tipo de comprobante es Ingreso, Egreso o Nomina." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33149"
                Mensajestimbrado = Replace("El valor del campo Importe no se encuentra entre el limite inferior y superior permitido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33150"
                Mensajestimbrado = Replace("El valor del campo Descuento debe tener hasta la cantidad de decimales que tenga registrado el atributo importe del concepto." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33151"
                Mensajestimbrado = Replace("El valor del campo Descuento es mayor que el campo Importe." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33152"
                Mensajestimbrado = Replace("En caso de utilizar el nodo Impuestos en un concepto, se deben incluir impuestos  de traslado y/o retenciones." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33154"
                Mensajestimbrado = Replace("El valor del campo Base que corresponde a Traslado debe ser mayor que cero." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33155"
                Mensajestimbrado = Replace("El valor del campo Impuesto que corresponde a Traslado no contiene un valor del catálogo c_Impuesto." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33156"
                Mensajestimbrado = Replace("El valor del campo TipoFactor que corresponde a Traslado no contiene un valor del catálogo c_TipoFactor." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33157"
                Mensajestimbrado = Replace("Si el valor registrado en el campo TipoFactor que corresponde a Traslado es Exento no se deben registrar los campos TasaOCuota ni Importe." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33158"
                Mensajestimbrado = Replace("Si el valor registrado en el campo TipoFactor que corresponde a Traslado es Tasa o Cuota, se deben registrar los campos TasaOCuota e Importe." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33159"
                Mensajestimbrado = Replace("El valor del campo TasaOCuota que corresponde a Traslado no contiene un valor del catálogo c_TasaOcuota o se encuentra fuera de rango." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33161"
                Mensajestimbrado = Replace("El valor del campo Importe o que corresponde a Traslado no se encuentra entre el limite inferior y superior permitido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33163"
                Mensajestimbrado = Replace("El valor del campo Base que corresponde a Retención debe ser mayor que cero." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33164"
                Mensajestimbrado = Replace("El valor del campo Impuesto que corresponde a Retención no contiene un valor del catálogo c_Impuesto." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33165"
                Mensajestimbrado = Replace("El valor del campo TipoFactor que corresponde a Retención no contiene un valor del catálogo c_TipoFactor." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33166"
                Mensajestimbrado = Replace("Si el valor registrado en el campo TipoFactor que corresponde a Retención debe ser distinto de Exento." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33167"
                Mensajestimbrado = Replace("El valor del campo TasaOCuota que corresponde a Retención, no contiene un valor del catálogo c_TasaOcuota o se encuentra fuera de rango." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33169"
                Mensajestimbrado = Replace("El valor del campo Importe que corresponde a Retención no se encuentra entre el limite inferior y superior permitido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33170"
                Mensajestimbrado = Replace("El número de pedimento es inválido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33171"
                Mensajestimbrado = Replace("El NumeroPedimento no debe existir si se incluye el complemento de comercio exterior." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33172"
                Mensajestimbrado = Replace("El campo ClaveProdServ, no contiene un valor del catálogo c_ClaveProdServ." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33176"
                Mensajestimbrado = Replace("El valor del campo Importe no se encuentra entre el limite inferior y superior permitido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33177"
                Mensajestimbrado = Replace("El número de pedimento es inválido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33178"
                Mensajestimbrado = Replace("El NumeroPedimento no debe existir si se incluye el complemento de comercio exterior." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33179"
                Mensajestimbrado = Replace("Cuando el TipoDeComprobante sea T o P, el elemento Impuestos no debe existir." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33180"
                Mensajestimbrado = Replace("El valor del campo TotalImpuestosRetenidos debe tener hasta la cantidad de decimales que soporte la moneda." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33181"
                Mensajestimbrado = Replace("El valor del campo TotalImpuestosRetenidos debe ser igual a la suma de los importes registrados en el elemento hijo Retencion." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33182"
                Mensajestimbrado = Replace("El valor del campo TotalImpuestosTrasladados debe tener hasta la cantidad de decimales que soporte la moneda." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33183"
                Mensajestimbrado = Replace("El valor del campo TotalImpuestosTrasladados no es igual a la suma de los importes registrados en el elemento hijo Traslado." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33184"
                Mensajestimbrado = Replace("Debe existir el campo TotalImpuestosRetenidos." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33185"
                Mensajestimbrado = Replace("El campo Impuesto no contiene un valor del catálogo c_Impuesto." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33186"
                Mensajestimbrado = Replace("Debe haber sólo un registro por cada tipo de impuesto retenido." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33187"
                Mensajestimbrado = Replace("Debe existir el campo TotalImpuestosRetenidos." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33189"
                Mensajestimbrado = Replace("El campo Importe correspondiente a Retención no es igual a la suma de los importes de los impuestos retenidos registrados en los conceptos donde el impuesto sea igual al campo impuesto de este elemento." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33190"
                Mensajestimbrado = Replace("Debe existir el campo TotalImpuestosTrasladados." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33191"
                Mensajestimbrado = Replace("El campo Impuesto no contiene un valor del catálogo c_Impuesto." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33192"
                Mensajestimbrado = Replace("Debe haber sólo un registro con la misma combinación de impuesto, factor y tasa por cada traslado." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33193"
                Mensajestimbrado = Replace("El valor seleccionado debe corresponder a un valor del catalogo donde la columna impuesto corresponda con el campo impuesto y la columna factor corresponda con el campo TipoFactor." & vbTab, Codigo & " ", "", 1)
            Case "CFDI33195"
                Mensajestimbrado = Replace("El campo Importe correspondiente a Traslado no es igual a la suma de los importes de los impuestos trasladados registrados en los conceptos donde el impuesto del concepto sea igual al campo impuesto de este elemento y la TasaOCuota del concepto sea igual al campo TasaOCuota de este elemento." & vbTab, Codigo & " ", "", 1)
            ' Every unlisted code, including codes such as 0 that the stamping functions treat as
            ' success, produces this generic text.
            Case Else
                Mensajestimbrado = "Codigo Incorrecto Recibido como Respuesta"
        End Select

    End Function

    ''' <summary>
    ''' Writes the UUID, the XML and the four SAT status fields onto the CLI_EdoCta row whose
    ''' Cve_Documento matches. Every string input is trimmed, and sXML is converted with ToString,
    ''' so a Nothing argument raises an exception. Glb_cnnServer must already be open. Any database
    ''' error propagates to the caller.
    ''' </summary>
    Public Function ActualizaDatosFiscalesDeFactura(ByVal sCve_Documento As String, ByVal sUUID As String, ByVal sXML As Object, ByVal sat_CodigoEstatus As String, ByVal sat_EsCancelable As String, ByVal sat_Estado As String, ByVal sat_EstatusCancelacion As String) As Boolean
        Dim cmd As SqlClient.SqlCommand
        Dim Sql As String

        ' Each fragment starts with a space, so the concatenated keywords and column assignments
        ' stay separated in the final statement.
        Sql = ""
        Sql = Sql & " Update CLI_EdoCta            "
        Sql = Sql & " Set CFDI_UUID    = @CFDI_UUID,   "
        Sql = Sql & " CFDI_XML         = @CFDI_XML,"
        Sql = Sql & " sat_CodigoEstatus         = @sat_CodigoEstatus,"
        Sql = Sql & " sat_EsCancelable          = @sat_EsCancelable,"
        Sql = Sql & " sat_Estado                = @sat_Estado,"
        Sql = Sql & " sat_EstatusCancelacion    = @sat_EstatusCancelacion"
        Sql = Sql & " Where Cve_Documento = @Cve_Documento"
        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@CFDI_UUID", Trim(sUUID))
        cmd.Parameters.AddWithValue("@CFDI_XML", sXML.ToString)
        cmd.Parameters.AddWithValue("@sat_CodigoEstatus", Trim(sat_CodigoEstatus))
        cmd.Parameters.AddWithValue("@sat_EsCancelable", Trim(sat_EsCancelable))
        cmd.Parameters.AddWithValue("@sat_Estado", Trim(sat_Estado))
        cmd.Parameters.AddWithValue("@sat_EstatusCancelacion", Trim(sat_EstatusCancelacion))
        cmd.Parameters.AddWithValue("@Cve_Documento", Trim(sCve_Documento))
        ' The affected-row count is discarded, so a Cve_Documento that matches no row still leads
        ' to a True result.
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ActualizaDatosFiscalesDeFactura = True
    End Function
    ''' <summary>
    ''' Asks SAT for the status of one CFDI identified by UUID, issuer RFC, receiver RFC and total.
    ''' When the query reports 200, the four status fields are copied onto the matching CLI_EdoCta
    ''' row. The SAT result is returned in every case, so callers such as GuardarInfoCFDI can
    ''' forward its fields whether or not the row was updated.
    ''' </summary>
    Public Function ActualizaEstatusFiscalDeFactura(ByVal sCve_Documento As String, ByVal sUUID As String, ByVal sRFCE As String, ByVal sRFCR As String, ByVal dTotal As Double) As SAT_ConsultaResult
        Dim SAT_Consulta As SAT_ConsultaResult = Nothing
        Dim strCadena As String
        Dim sql As String
        Dim cmd As SqlClient.SqlCommand

        strCadena = ""
        ' Each value is trimmed before being joined into the id, re, rr and tt pairs.
        ' dTotal.ToString follows the current culture, so the decimal separator in tt matches the
        ' machine's regional settings.
        strCadena = strCadena + "id=" + Trim(sUUID)
        strCadena = strCadena + "&re=" + Trim(sRFCE)
        strCadena = strCadena + "&rr=" + Trim(sRFCR)
        strCadena = strCadena + "&tt=" + Trim(dTotal.ToString)
        'Ejemplo de Cadena para realizar consulta
        '"id=8fe3dd61-4354-430d-4354-c9e47a659f04&re=AAA010101AAA&rr=AAA010101AAA&tt=113373.69"
        SAT_Consulta = SAT_WSDL.ConsultarEstatusCFDI(strCadena)

        ' Only a ValidacionEFOS of "200" triggers the database update; any other value leaves
        ' CLI_EdoCta untouched, while the caller still receives the full SAT result.
        If SAT_Consulta.ValidacionEFOS = "200" Then
            '   POST ACTUALIZACION
            '---------------------------------------------

            sql = ""
            sql = sql & " Update CLI_EdoCta            "
            sql = sql & " Set "
            sql = sql & " sat_CodigoEstatus         = @sat_CodigoEstatus,"
            sql = sql & " sat_EsCancelable          = @sat_EsCancelable,"
            sql = sql & " sat_Estado                = @sat_Estado,"
            sql = sql & " sat_EstatusCancelacion    = @sat_EstatusCancelacion"
            sql = sql & " Where Cve_Documento = @Cve_Documento"
            ' Only the four status columns change here; the UUID and XML columns keep whatever
            ' they held.
            cmd = New SqlClient.SqlCommand(sql, Glb_cnnServer)
            cmd.Parameters.AddWithValue("@sat_CodigoEstatus", Trim(SAT_Consulta.CodigoEstatus))
            cmd.Parameters.AddWithValue("@sat_EsCancelable", Trim(SAT_Consulta.EsCancelable))
            cmd.Parameters.AddWithValue("@sat_Estado", Trim(SAT_Consulta.Estado))
            cmd.Parameters.AddWithValue("@sat_EstatusCancelacion", Trim(SAT_Consulta.EstatusCancelacion))
            cmd.Parameters.AddWithValue("@Cve_Documento", Trim(sCve_Documento))
            cmd.ExecuteNonQuery()
            cmd = Nothing
        End If

        ActualizaEstatusFiscalDeFactura = SAT_Consulta
    End Function

    ''' <summary>
    ''' Cancels a stamped CFDI with the company certificate and private key. In production it then
    ''' saves the acknowledgement and records it through GuardarInfoCFDI. It returns True only when
    ''' the service answers 200 or 0 and the acknowledgement contains a cancela:Folios element;
    ''' every other path keeps the initial False. Receiver RFC, emails, total, document type,
    ''' cancellation reason and related UUID are read from NetVariables globals, so the caller must
    ''' set them first.
    ''' </summary>
    Public Function CancelacionFiscalV4(ByVal Pruebas As Boolean, ByVal Cve_Documento As String, sUUID As String) As Boolean
        Dim UUID As String = ""

        Dim Cer_b64 As String = ""
        Dim Key_b64 As String = ""
        Dim RutaArchivos As String = NetVariables.GlbRUTA_ARCHIVOS_SAT ' Path de archivos .cer y .key
        Dim KeyPassword As String = ""
        Dim sUsuario As String = ""
        Dim sPassword As String = ""

        CancelacionFiscalV4 = False

        ' Test mode ignores sUUID and uses a fixed test issuer, UUID and key password, with
        ' certificate files named after the test RFC directly in GlbRUTA_ARCHIVOS_SAT.
        If Pruebas = True Then
            NetVariables.Glb_host_PAC = " https://pruebas.comercio-digital.mx/cancela4/cancelarUuid HTTP/1.1"

            sUsuario = "AAA010101AAA"
            sPassword = "PWD"

            NetVariables.Glb_Rfc_E_Cfdi = "XAXX010101000"
            UUID = "51ABA1C4-722A-4058-AED8-06BA0F2CF854"
            KeyPassword = "12345678a"
            ' Certificate and key travel as Base64 text of the raw file bytes. A missing file
            ' makes ReadAllBytes throw, and that exception is not caught in this function.
            Cer_b64 = Convert.ToBase64String(System.IO.File.ReadAllBytes(System.IO.Path.Combine(RutaArchivos, "AAA010101AAA.cer")))
            Key_b64 = Convert.ToBase64String(System.IO.File.ReadAllBytes(System.IO.Path.Combine(RutaArchivos, "AAA010101AAA.key")))
        Else
            ' Production values come from NetVariables with surrounding spaces trimmed. The shared
            ' Glb_user_PAC and Glb_Rfc_E_Cfdi are overwritten with the company RFC, and the
            ' cancellation call and GuardarInfoCFDI below read Glb_Rfc_E_Cfdi.
            NetVariables.Glb_host_PAC = NetVariables.Glb_Host_Cancelacion
            NetVariables.Glb_user_PAC = NetVariables.Glb_Rfc_Empresa.Trim
            sUsuario = NetVariables.Glb_user_PAC.Trim
            sPassword = NetVariables.Glb_pwd_PAC.Trim

            NetVariables.Glb_Rfc_E_Cfdi = NetVariables.Glb_Rfc_Empresa.Trim
            UUID = sUUID.Trim
            KeyPassword = NetVariables.Glb_pass_Key.Trim
            ' Production certificate files live in a per-company subfolder,
            ' GlbRUTA_ARCHIVOS_SAT\Glb_Id_Empresa, combined with the configured .cer and .key file
            ' names.
            RutaArchivos = RutaArchivos.Trim + "\" + NetVariables.Glb_Id_Empresa.Trim
            Cer_b64 = Convert.ToBase64String(System.IO.File.ReadAllBytes(System.IO.Path.Combine(RutaArchivos, NetVariables.Glb_Archivo_cer)))
            Key_b64 = Convert.ToBase64String(System.IO.File.ReadAllBytes(System.IO.Path.Combine(RutaArchivos, NetVariables.Glb_Archivo_key)))

        End If

        NetVariables.Glb_server_path_PAC = "/cancela/uuid.aspx"
        NetVariables.Glb_Url_endpoint_SAT = NetVariables.Glb_host_PAC + NetVariables.Glb_server_path_PAC ' HTTPS con SOAP 1.2 y WS-Security

        Dim iCodigoError As Integer ' Codigo de respuesta del web service
        Dim sMensajeError As String ' Mensajes generados, difententes de 200
        Dim sArchivo As String '   Archivo XML de la respuesta sin timbre

        '''' FUNCIÓN PARA LLAMAR EL CONSUMO DEL SERVICIO, LOS ÚLTIMOS 3 PARAMETROS POR REFERENCIA SON LOS QUE REGRESAN DATOS
        ComercioDigitalCFDIv4.cancelarPorUUIDconCSD_V4("cfdi", sUsuario, sPassword, NetVariables.Glb_Rfc_E_Cfdi, UUID, KeyPassword,
                                         Key_b64, Cer_b64, NetVariables.Glb_Email_E_Cfdi, NetVariables.Glb_Email_R_Cfdi,
                                         NetVariables.Glb_Rfc_R_Cfdi,
                                         NetVariables.Glb_Total_Cfdi,
                                         NetVariables.Glb_Tipo_Cfdi,
                                         NetVariables.Glb_cMotivoCANC_CFDI,
                                         NetVariables.Glb_UUID_Rel_CFDI,
                                         iCodigoError, sMensajeError, sArchivo)

        ' Codes 200 and 0 mean the service returned an acknowledgement in sArchivo, which is
        ' parsed next; any other code skips parsing and only shows sMensajeError.
        If iCodigoError = 200 Or iCodigoError = 0 Then
            ' Formación XML respuesta

            Dim xmlAcuse As New System.Xml.XmlDocument()
            Try
                ' LoadXml throws XmlException on malformed text, which the Catch below turns into
                ' a message showing the raw response, leaving the result False.
                xmlAcuse.LoadXml(sArchivo)
                Dim nsManager As System.Xml.XmlNamespaceManager = New System.Xml.XmlNamespaceManager(xmlAcuse.NameTable)
                nsManager.AddNamespace("cancela", "http://cancelacfd.sat.gob.mx")
                ' Folios, UUID and EstatusUUID are in the acuse's cancellation namespace, so they
                ' are looked up through the "cancela" prefix registered above.
                Dim folios As System.Xml.XmlNodeList = xmlAcuse.DocumentElement.SelectNodes("//cancela:Folios", nsManager)

                ' An acknowledgement without Folios is only written to the console, not shown to
                ' the user, and the function returns False.
                If folios.Count = 0 Then
                    Console.WriteLine("El acuse de cancelacion se encuentra incompleto")
                Else
                    ' Only the first Folios element is read, so an acknowledgement with several
                    ' folios reports just the first UUID and status.
                    Dim folio As System.Xml.XmlNode = folios.Item(0)
                    Dim UUIDcancelar As String = folio.SelectSingleNode("cancela:UUID", nsManager).InnerXml
                    ' EstatusUUID carries a service code; for example 201 becomes "Folio Fiscal
                    ' cancelado Satisfactoriamente" in the final message.
                    Dim codigoRespuesta As String = folio.SelectSingleNode("cancela:EstatusUUID", nsManager).InnerXml

                    '' GUARDAR EN ARCHIVO EL ACUSE DE CANCELACIÓN
                    If Pruebas = False Then
                        Dim V_url_xml As String
                        ' The acknowledgement goes under
                        ' Glb_URL_COMPROBANTES\V4\<company>\<year>\<month>\<day> for today. Month
                        ' and day are not zero-padded, so the fifth of March ends in ...\3\5. The
                        ' folder is created when missing.
                        V_url_xml = NetVariables.Glb_URL_COMPROBANTES + "\V4\" + NetVariables.Glb_Id_Empresa + "\" + CStr(Date.Now.Year) + "\" + CStr(Date.Now.Month) + "\" + CStr(Date.Now.Day)
                        If IO.Directory.Exists(V_url_xml) = False Then IO.Directory.CreateDirectory(V_url_xml)

                        Dim V_NOM_ARCHIVO As String
                        Dim sXml_PorGuardar As System.Xml.XmlDocument = New System.Xml.XmlDocument()
                        ' The response is parsed again from the trimmed text and written through
                        ' XmlDocument.Save, so the file holds the serialized document rather than
                        ' the raw response string.
                        sXml_PorGuardar.LoadXml(sArchivo.Trim)
                        ' The name is ACUSE_CANC followed by the document key, so a second
                        ' cancellation of the same document on the same day overwrites the earlier
                        ' file.
                        V_NOM_ARCHIVO = "ACUSE_CANC" + Cve_Documento + ".XML"

                        sXml_PorGuardar.Save(V_url_xml + "\" + V_NOM_ARCHIVO)

                        ' iOpc 0 makes GuardarInfoCFDI look for the Acuse element and its
                        ' SignatureValue, then run the cancellation update with this UUID and
                        ' Glb_Total_Cfdi; its Boolean result is not checked here.
                        GuardarInfoCFDI(V_url_xml + "\" + V_NOM_ARCHIVO, Cve_Documento, 0, NetVariables.Glb_Rfc_E_Cfdi, NetVariables.Glb_Rfc_R_Cfdi, UUID, NetVariables.Glb_Total_Cfdi)

                    End If

                    ' The cancellation flag and the True result are set whatever EstatusUUID says,
                    ' which is only displayed; the test path reaches here too, without saving any
                    ' file.
                    NetVariables.Glb_iCFDI_Cancelado = 1
                    CancelacionFiscalV4 = True
                    MsgBox(Mensajestimbrado(codigoRespuesta))

                End If
            Catch ex As System.Xml.XmlException
                Dim Cve_Doc As String = ""
                Dim N_Banco_ As String = ""
                ' Only XML parse errors land here; other exceptions raised inside the Try block
                ' pass to the caller.
                MsgBox("El servicio encontro un error al cancelar el comprobante: " + sArchivo)
            End Try
        Else
            ' Any other code shows only sMensajeError; the numeric code is neither displayed nor
            ' translated through Mensajestimbrado here.
            MsgBox("Error interno en el servicio, por favor intente de nuevo, " + sMensajeError)
        End If

    End Function
    Public Function GuardarInfoCFDI(ByVal ArchivoXml As String, ByVal sCve_Documento As String, ByVal iOpc As Integer, ByVal sRFCE As String, ByVal sRFCR As String, ByVal sUUID As String, ByVal dTOTAL As Double) As Boolean
        ' Any runtime error in the body jumps to Err_Recordar, which shows the error text and
        ' returns False. This includes a failed file load and failed conversions of attribute
        ' text.
        On Error GoTo Err_Recordar
        Dim cmd As SqlClient.SqlCommand
        Dim xmlReader As System.Xml.XmlTextReader
        Dim sqlXML As System.Data.SqlTypes.SqlXml
        Dim Doc_oXml As System.Xml.XmlElement
        Dim sVersion As String
        Dim sSerie As String
        Dim sFolio As String
        Dim sfecha As Date
        Dim sSello As String = ""
        Dim sMoneda As String
        Dim dTipoCambio As Double
        Dim sFormaPago As String
        Dim sTipoComprobante As String
        Dim sMetodoPago As String
        Dim iContador As Integer = 0
        Dim iContador2 As Integer = 0
        Dim iContador3 As Integer = 0
        Dim iContador4 As Integer = 0
        Dim iError As Integer
        Dim sMsg As String
        Dim dFechatimbrado As Date

        Dim t As SAT_ConsultaResult


        GuardarInfoCFDI = False
        ' The loaded document replaces the module-level Xml field. The walk below visits the
        ' document's top-level nodes, which include the XML declaration as well as the root
        ' element.
        Xml = New System.Xml.XmlDocument()
        Xml.Load(Trim(ArchivoXml))
        Doc_oXml = Xml.DocumentElement

        ' Only top-level nodes are tested, so the comprobante or the acuse must be the document
        ' element itself, not an element nested under another wrapper.
        While iContador < Xml.ChildNodes.Count
            If iOpc = 1 Then
                '    TIMBRE    '
                If Xml.ChildNodes(iContador).Name.Trim.ToUpper = "CFDI:COMPROBANTE" Then
                    While iContador2 < Xml.ChildNodes(iContador).Attributes.Count
                        If Xml.ChildNodes(iContador).Attributes.Item(iContador2).Name.Trim.ToUpper = "FECHA" Then
                            ' A Fecha, TipoCambio or Total value that VB cannot convert to Date or
                            ' Double raises an error that lands in Err_Recordar and aborts the
                            ' save with False.
                            sfecha = Xml.ChildNodes(iContador).Attributes.Item(iContador2).Value
                        End If
                        If Xml.ChildNodes(iContador).Attributes.Item(iContador2).Name.Trim.ToUpper = "TIPOCAMBIO" Then
                            dTipoCambio = Xml.ChildNodes(iContador).Attributes.Item(iContador2).Value
                        End If
                        If Xml.ChildNodes(iContador).Attributes.Item(iContador2).Name.Trim.ToUpper = "TOTAL" Then
                            dTOTAL = Xml.ChildNodes(iContador).Attributes.Item(iContador2).Value
                        End If
                        iContador2 = iContador2 + 1
                    End While


                    ' iContador4 is reset for each child of the comprobante, so the Emisor and
                    ' Receptor attribute scans each start from the first attribute of their own
                    ' node.
                    While iContador3 < Xml.ChildNodes(iContador).ChildNodes.Count
                        iContador4 = 0

                        If Xml.ChildNodes(iContador).ChildNodes(iContador3).Name.ToUpper.Trim = "CFDI:EMISOR" Then
                            While iContador4 < Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Count
                                If Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Item(iContador4).Name.ToUpper.Trim = "RFC" Then
                                    sRFCE = Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Item(iContador4).Value
                                End If
                                iContador4 = iContador4 + 1
                            End While
                        End If

                        If Xml.ChildNodes(iContador).ChildNodes(iContador3).Name.ToUpper.Trim = "CFDI:RECEPTOR" Then
                            While iContador4 < Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Count
                                If Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Item(iContador4).Name.ToUpper.Trim = "RFC" Then
                                    sRFCR = Xml.ChildNodes(iContador).ChildNodes(iContador3).Attributes.Item(iContador4).Value
                                End If
                                iContador4 = iContador4 + 1
                            End While
                        End If

                        ' Only a direct child of cfdi:Complemento named exactly
                        ' tfd:TimbreFiscalDigital supplies UUID and FechaTimbrado. This comparison
                        ' is case-sensitive, unlike the other name checks. TimbrarXmlv40 places
                        ' the stamp there when the complement is the comprobante's last child.
                        If Xml.ChildNodes(iContador).ChildNodes(iContador3).Name.ToUpper.Trim = "CFDI:COMPLEMENTO" Then
                            iContador4 = 0
                            While iContador4 < Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes.Count
                                If Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4).Name = "tfd:TimbreFiscalDigital" Then
                                    Doc_oXml = Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4)
                                    ' HasAttribute guards each read, so a stamp without UUID
                                    ' leaves sUUID empty and the iOpc 1 save is skipped;
                                    ' FechaTimbrado text goes through implicit conversion to Date.
                                    If Doc_oXml.HasAttribute("UUID") Then sUUID = Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4).Attributes("UUID").InnerText
                                    If Doc_oXml.HasAttribute("FechaTimbrado") Then dFechatimbrado = Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4).Attributes("FechaTimbrado").InnerText
                                End If
                                iContador4 = iContador4 + 1
                            End While
                        End If

                        iContador3 = iContador3 + 1
                    End While
                End If
            End If

            If iOpc = 0 Then
                '    CANCELACIÓN    '
                If Xml.ChildNodes(iContador).Name.Trim.ToUpper = "ACUSE" Then
                    iContador3 = 0
                    iContador4 = 0
                    dFechatimbrado = Date.Now
                    While iContador3 < Xml.ChildNodes(iContador).ChildNodes.Count
                        ' Signature is searched among Acuse's direct children and SignatureValue
                        ' among Signature's children; the inner text of SignatureValue becomes the
                        ' value sent as @sAcuseCANC.
                        If Xml.ChildNodes(iContador).ChildNodes(iContador3).Name.Trim.ToUpper = "SIGNATURE" Then

                            While iContador4 < Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes.Count

                                If Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4).Name.Trim.ToUpper = "SIGNATUREVALUE" Then
                                    sSello = Xml.ChildNodes(iContador).ChildNodes(iContador3).ChildNodes(iContador4).InnerText
                                    ' Switching iOpc to 2 marks that a signature was found.
                                    ' Without one, iOpc stays 0, neither save block runs and the
                                    ' function returns False with no message.
                                    iOpc = 2
                                End If
                                iContador4 = iContador4 + 1
                            End While

                        End If
                        iContador3 = iContador3 + 1
                    End While
                End If
            End If


            iContador = iContador + 1
        End While
        cmd = Nothing
        t = New SAT_ConsultaResult
        ' Stamp save: it runs only when a UUID was found in the file; otherwise the function
        ' returns False silently.
        If iOpc = 1 Then
            If Len(Trim(sUUID)) > 0 Then
                '   ACTUALIZACION
                '--------------------------------------------
                t.CodigoEstatus = "S - Comprobante obtenido "
                ' The status values are fixed for a freshly stamped document rather than queried
                ' from SAT, and the two cancellation fields go as empty strings.
                t.Estado = "Vigente"
                t.EsCancelable = ""
                t.EstatusCancelacion = ""
                ' The file is read a second time through an XmlTextReader wrapped in SqlXml. With
                ' XmlResolver cleared, the reader does not fetch external resources such as DTDs
                ' while the parameter is sent.
                xmlReader = New System.Xml.XmlTextReader(ArchivoXml)
                xmlReader.XmlResolver = Nothing
                sqlXML = New System.Data.SqlTypes.SqlXml(xmlReader)

                ' Both save blocks send the same parameter set to this procedure; @iOpc, 1 here
                ' and 2 in the cancellation block, tells it which case applies.
                cmd = New SqlClient.SqlCommand("CLI_SP_SetInfo_FiscalBD", Glb_cnnServer)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@iOpc", SqlDbType.Int)
                cmd.Parameters("@iOpc").Value = iOpc
                cmd.Parameters("@iOpc").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sCve_Documento", SqlDbType.NVarChar, 60)
                cmd.Parameters("@sCve_Documento").Value = sCve_Documento
                cmd.Parameters("@sCve_Documento").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sXml", SqlDbType.Xml)
                cmd.Parameters("@sXml").Value = sqlXML
                cmd.Parameters("@sXml").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@dFechaTimbrado", SqlDbType.DateTime)
                cmd.Parameters("@dFechaTimbrado").Value = dFechatimbrado
                cmd.Parameters("@dFechaTimbrado").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sUUID", SqlDbType.NVarChar, 60)
                cmd.Parameters("@sUUID").Value = sUUID
                cmd.Parameters("@sUUID").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sAcuseCANC", SqlDbType.NVarChar, 500)
                ' For stamping, sSello is still empty, because it is filled only while scanning an
                ' acknowledgement.
                cmd.Parameters("@sAcuseCANC").Value = sSello
                cmd.Parameters("@sAcuseCANC").Direction = ParameterDirection.Input

                '      STATUS        '
                ' ESTATUS SAT Información
                cmd.Parameters.Add("@sat_CodigoEstatus", SqlDbType.NVarChar, 25)
                cmd.Parameters("@sat_CodigoEstatus").Value = t.CodigoEstatus
                cmd.Parameters("@sat_CodigoEstatus").Direction = ParameterDirection.Input
                '
                ' IndicadorCancelable:
                '       Cancelable sin aceptación (procede cancelación de CFDI con aceptación si han transcurrido 72 horas sin aceptación o rechazo de la misma)
                '       Cancelable con aceptación (procede cancelación de CFDI con aceptación)
                '       No cancelable
                cmd.Parameters.Add("@sat_EsCancelable", SqlDbType.NVarChar, 25)
                cmd.Parameters("@sat_EsCancelable").Value = t.EsCancelable
                cmd.Parameters("@sat_EsCancelable").Direction = ParameterDirection.Input
                '
                ' ESTADO CFDI:
                '         Cancelado
                '         Expirado
                '         Vigente
                '         N/D (cuando se utiliza otro tipo de verificador de CFDI)
                cmd.Parameters.Add("@sat_Estado", SqlDbType.NVarChar, 50)
                cmd.Parameters("@sat_Estado").Value = t.Estado
                cmd.Parameters("@sat_Estado").Direction = ParameterDirection.Input
                '
                ' EstatusCancelación:
                '       Cancelado sin aceptación
                '       Cancelado con aceptación plazo vencido
                '       Cancelado con aceptación
                '       No cancelado plazo vencido
                cmd.Parameters.Add("@sat_EstatusCancelacion", SqlDbType.NVarChar, 100)
                cmd.Parameters("@sat_EstatusCancelacion").Value = t.EstatusCancelacion
                cmd.Parameters("@sat_EstatusCancelacion").Direction = ParameterDirection.Input


                ' @iError and @msg are outputs filled by the procedure; a non-zero @iError is
                ' reported with @msg and turns the result to False.
                cmd.Parameters.Add("@iError", SqlDbType.Int)
                cmd.Parameters("@iError").Direction = ParameterDirection.Output
                cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 250)
                cmd.Parameters("@msg").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                ' The reader stays open until after ExecuteNonQuery, because the SqlXml parameter
                ' value is built on it.
                xmlReader.Close()
                If cmd.Parameters("@iError").Value <> 0 Then
                    MsgBox("Error al Intentar Guardar informacion  [" + cmd.Parameters("@msg").Value + "]", MsgBoxStyle.Exclamation, "SP_Aplicar_Teso")
                    GuardarInfoCFDI = False
                Else

                    GuardarInfoCFDI = True

                End If

                cmd = Nothing
            End If
        End If

        ' Reaching here requires iOpc 2, so a SignatureValue element was found. The length check
        ' then passes when either the passed UUID or the signature text is non-empty.
        If iOpc = 2 Then
            If Len(Trim(sUUID)) > 0 Or Len(Trim(sSello)) > 0 Then
                '    CANCELACIÓN    '
                t = ActualizaEstatusFiscalDeFactura(Trim(sCve_Documento), Trim(sUUID), Trim(sRFCE), Trim(sRFCR), dTOTAL)
                ' ActualizaEstatusFiscalDeFactura has just queried SAT and possibly updated
                ' CLI_EdoCta; its result t supplies the four status parameters below. The
                ' acknowledgement file is then streamed as xml, as in the stamping block.
                xmlReader = New System.Xml.XmlTextReader(ArchivoXml)
                xmlReader.XmlResolver = Nothing
                sqlXML = New System.Data.SqlTypes.SqlXml(xmlReader)

                cmd = New SqlClient.SqlCommand("CLI_SP_SetInfo_FiscalBD", Glb_cnnServer)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@iOpc", SqlDbType.Int)
                cmd.Parameters("@iOpc").Value = iOpc
                cmd.Parameters("@iOpc").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sCve_Documento", SqlDbType.NVarChar, 60)
                cmd.Parameters("@sCve_Documento").Value = sCve_Documento
                cmd.Parameters("@sCve_Documento").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sXml", SqlDbType.Xml)
                cmd.Parameters("@sXml").Value = sqlXML
                cmd.Parameters("@sXml").Direction = ParameterDirection.Input

                ' For cancellations, dFechatimbrado holds the moment this function found the Acuse
                ' element, not a stamping date.
                cmd.Parameters.Add("@dFechaTimbrado", SqlDbType.DateTime)
                cmd.Parameters("@dFechaTimbrado").Value = dFechatimbrado
                cmd.Parameters("@dFechaTimbrado").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sUUID", SqlDbType.NVarChar, 60)
                cmd.Parameters("@sUUID").Value = sUUID
                cmd.Parameters("@sUUID").Direction = ParameterDirection.Input

                cmd.Parameters.Add("@sAcuseCANC", SqlDbType.NVarChar, 500)
                cmd.Parameters("@sAcuseCANC").Value = sSello
                cmd.Parameters("@sAcuseCANC").Direction = ParameterDirection.Input

                '      STATUS        '
                ' ESTATUS SAT Información
                cmd.Parameters.Add("@sat_CodigoEstatus", SqlDbType.NVarChar, 25)
                ' These status values are the SAT answer, so the procedure stores whatever SAT
                ' reported at cancellation time.
                cmd.Parameters("@sat_CodigoEstatus").Value = t.CodigoEstatus
                cmd.Parameters("@sat_CodigoEstatus").Direction = ParameterDirection.Input
                '
                ' IndicadorCancelable:
                '       Cancelable sin aceptación (procede cancelación de CFDI con aceptación si han transcurrido 72 horas sin aceptación o rechazo de la misma)
                '       Cancelable con aceptación (procede cancelación de CFDI con aceptación)
                '       No cancelable
                cmd.Parameters.Add("@sat_EsCancelable", SqlDbType.NVarChar, 25)
                cmd.Parameters("@sat_EsCancelable").Value = t.EsCancelable
                cmd.Parameters("@sat_EsCancelable").Direction = ParameterDirection.Input
                '
                ' ESTADO CFDI:
                '         Cancelado
                '         Expirado
                '         Vigente
                '         N/D (cuando se utiliza otro tipo de verificador de CFDI)
                cmd.Parameters.Add("@sat_Estado", SqlDbType.NVarChar, 50)
                cmd.Parameters("@sat_Estado").Value = t.Estado
                cmd.Parameters("@sat_Estado").Direction = ParameterDirection.Input
                '
                ' EstatusCancelación:
                '       Cancelado sin aceptación
                '       Cancelado con aceptación plazo vencido
                '       Cancelado con aceptación
                '       No cancelado plazo vencido
                cmd.Parameters.Add("@sat_EstatusCancelacion", SqlDbType.NVarChar, 100)
                cmd.Parameters("@sat_EstatusCancelacion").Value = t.EstatusCancelacion
                cmd.Parameters("@sat_EstatusCancelacion").Direction = ParameterDirection.Input


                cmd.Parameters.Add("@iError", SqlDbType.Int)
                cmd.Parameters("@iError").Direction = ParameterDirection.Output
                cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 250)
                cmd.Parameters("@msg").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                xmlReader.Close()
                If cmd.Parameters("@iError").Value <> 0 Then
                    MsgBox("Error al Intentar Guardar informacion  [" + cmd.Parameters("@msg").Value + "]", MsgBoxStyle.Exclamation, "SP_Aplicar_Teso")
                    GuardarInfoCFDI = False
                Else
                    GuardarInfoCFDI = True
                End If
                cmd = Nothing
            End If
        End If

        ' Exit Function keeps the normal path from falling into the error handler below it.
        Exit Function
Err_Recordar:
        ' Every error in the body ends here with a message showing Err.Description; the caller
        ' sees only a False result.
        cmd = Nothing
        MsgBox("Error: " + Err.Description, MsgBoxStyle.Exclamation, "GuardarInfoCFDI")
        GuardarInfoCFDI = False
    End Function
    ''' <summary>
    ''' Fetches the stored XML for a document key through SP_GetXML and returns it as text. A NULL
    ''' stored value returns an empty string and shows a warning.
    ''' </summary>
    Public Function DescargarXML(ByVal sCve_Documento As String) As String
        Dim cmd As SqlClient.SqlCommand
        Dim sqlXML As New System.Data.SqlTypes.SqlXml
        Dim sXML As String

        cmd = New SqlClient.SqlCommand("SP_GetXML", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@sCve_Documento", SqlDbType.NVarChar, 60)
        cmd.Parameters("@sCve_Documento").Value = sCve_Documento
        cmd.Parameters("@sCve_Documento").Direction = ParameterDirection.Input
        ' Size -1 declares NVARCHAR(MAX), so the output parameter can carry a document of any
        ' length.
        cmd.Parameters.Add("@sXml", SqlDbType.NVarChar, -1)
        cmd.Parameters("@sXml").Direction = ParameterDirection.Output
        cmd.Parameters.Add("@iError", SqlDbType.Int)
        cmd.Parameters("@iError").Direction = ParameterDirection.Output
        cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 250)
        cmd.Parameters("@msg").Direction = ParameterDirection.Output
        cmd.ExecuteNonQuery()
        If cmd.Parameters("@iError").Value <> 0 Then
            MsgBox("Error al Intentar Guardar informacion  [" + cmd.Parameters("@msg").Value + "]", MsgBoxStyle.Exclamation, "SP_Aplicar_Teso")
            ' The Boolean False is assigned to the String result, so on a procedure error the
            ' caller receives the text "False".
            DescargarXML = False
        Else

            ' A NULL output arrives as DBNull.Value, which cannot be converted to String, so it is
            ' tested before the assignment.
            If IsDBNull(cmd.Parameters("@sXml").Value) Then
                DescargarXML = ""
                MsgBox("El xml no existe en la BD ", MsgBoxStyle.Exclamation, "Informacion no encontrada")
            Else
                sXML = cmd.Parameters("@sXml").Value
                DescargarXML = sXML
            End If
        End If
        cmd = Nothing

    End Function

    Public Function ReGeneraXML(ByVal iOpc As Integer, ByVal sMovmiento As String, ByVal sCliente As String) As Boolean

    End Function
    ''' <summary>
    ''' Builds a payment-receipt CFDI for a payment movement. Header and concept come from
    ''' CFDI_SP_ReporteCFDI_PAGOS, and related UUIDs from Cli_CFDI_Relacionados. Paid documents and
    ''' their taxes come from the _DR, _IMP_DRxDoc and _Imp_P readers. The data goes to a CFDI_x4
    ''' builder, the file is signed and written, then stamped and stored. The function returns False
    ''' on missing catalog keys, a builder failure or any non-PPD paid invoice. Otherwise it returns
    ''' True, even when stamping or storing fails.
    ''' </summary>
    Public Function GeneraXML_Pagos_v40(ByVal sMovmiento As String, ByVal sCliente As String, ByVal bPruebas As Boolean) As Boolean
        Dim Sql As String
        Dim drX As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim cRuta As String = NetVariables.GlbRUTA_ARCHIVOS_SAT ' Path de archivos .cer y .key
        Dim cArchivoCert As String = ""
        Dim cArchivoKey As String = ""
        Dim cPassKey As String = ""
        Dim cMsgError As String = ""
        Dim cErrores As String = ""
        Dim cRutaLlave As String = ""
        Dim Cve_Documento As String = ""
        Dim Cve_FacturaV4 As String = ""
        Dim FechaGenerado, Fecha_Pagos As Date
        Dim V_FormaDePago As String = ""
        Dim SubTotal_ As Double = 0
        Dim Total_ As Double = 0
        Dim ICTReaunoPago_ As String = ""
        Dim dTotal_pago As Double = 0
        Dim c_Moneda As String = ""
        Dim iComprobante As Integer = 0
        Dim TipoDeComprobante_ As String
        Dim c_MetodoPago As String = ""
        Dim V_MetodoPago As String = ""
        Dim c_LugarDeExpedicion As String = ""
        Dim SerieFiscal As String = ""
        Dim V_TCambio As String = ""
        Dim V_Descuento As String = ""
        Dim V_DescuentoArt As Double = 0
        Dim V_DctoEspecial As String = ""
        Dim c_MonedaCFDI As String = ""
        Dim V_TCambioCFDI As String = ""
        Dim V_RFCBancoOrigen, V_CtaOrdenante, V_NombreBancoOrdenante, V_CtaDestino, V_RfcBancoDestino As String
        Dim V_NoCtaPago As String = ""
        Dim V_ClaveLecturaSAT As String = ""
        Dim FChacreacion As Nullable(Of Date) = Nothing
        Dim v_RFC_E As String = ""
        Dim v_RazonSocial_E As String = ""
        Dim v_c_Regimenfiscal As String = ""
        Dim v_RFC_Cliente As String = ""
        Dim v_RazonSocial_Cliente As String = ""
        Dim v_UsoCFDI_R As String = ""
        Dim c_CPostal_R As String = ""
        Dim c_RegimenFiscal_R As String = ""
        Dim ArchivoXML As String
        Dim v_codigopostal_exp As String = ""
        Dim dCantidad As Decimal = 0
        Dim v_UnidadVta As String = ""
        Dim v_c_ClaveUnidad As String
        Dim v_Concepto As String = ""
        Dim v_c_ClaveProdServ As String
        Dim v_SubTotal As Double = 0
        Dim v_Importe As Double = 0
        Dim v_Articulo As String = ""
        Dim bAplicaTras_art As Boolean
        Dim v_impuesto_art As Double
        Dim c_tipofactor_art, c_tasa_art As String
        Dim c_impuesto_art As String = "002"
        Dim ImporteArticulo As Double
        Dim b_Ret_art As Boolean
        Dim iimp_ret_art As Double
        Dim c_tipofactorR_art, c_tasaR_art As String
        Dim c_impuestoR_art As String = "001"
        Dim ImporteArticuloR As Double
        Dim bAplica As Boolean
        Dim c_Exportacion As String = "01"
        Dim bCFDI_Rel As Boolean
        Dim V_c_ObjImpuesto As String = ""
        Dim sConceptoExtra1 As String = ""
        Dim sConceptoExtra2 As String = ""
        Dim sConceptoExtra3 As String = ""
        Dim sConceptoExtra4 As String = ""
        Dim sConceptoExtra5 As String = ""
        Dim V_TotalRetencionesIVAPago As Double = 0
        Dim V_TotalRetencionesISRPago As Double = 0
        Dim V_TotalRetencionesIEPSPago As Double = 0
        Dim V_TotalTrasladosBaseIVA16Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA16Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA8Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA8Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA0Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA0Pago As Double = 0
        Dim V_TotalTrasladosBaseIVAExentoPago As Double = 0
        Dim V_ImporteTotal As Double = 0
        Dim cErroresTotal As String = ""
        Dim cErroresFinal As String = ""
        Dim Error_al_Timbrar1 As String = ""
        Dim nCreaCFDI As New CFDI_x4()
        Dim D_Pedimentos() As String
        Dim cUUID_Rel As String() = {}
        Dim sFacturasPUE As String = ""
        Dim iErroresPagos As Integer = 0
        Dim iErroresPagosImp As Integer = 0

        ' Base folder for the generated file; each header row appends its anio, mes and dia values
        ' as three more folder levels.
        ArchivoXML = NetVariables.Glb_URL_COMPROBANTES.Trim + "\V4\" + NetVariables.Glb_Id_Empresa
        '       ACTUALIZA EL LUGAR DONDE SE GUARDA       '
        drX = CFDI_SP_ReporteCFDI_PAGOS(Trim(sMovmiento))
        ' Values from the last row read stay in the locals and are what the builder receives;
        ' every row can add lines to cErroresFinal.
        If drX.HasRows Then

            While drX.Read
                ArchivoXML = ArchivoXML & "\" & drX.Item("anio") & "\" & drX.Item("mes") & "\" & drX.Item("dia")
                Cve_Documento = Trim(drX.Item("Cve_Documento"))
                Cve_FacturaV4 = drX.Item("folio").ToString.Trim
                ' FormatDateTime returns text, which VB converts back to Date; the payment date
                ' comes from the row, while the generation time is the current moment.
                Fecha_Pagos = FormatDateTime(drX.Item("Fecha"), DateFormat.GeneralDate)
                FechaGenerado = FormatDateTime(Date.Now, DateFormat.GeneralDate)
                V_FormaDePago = drX.Item("c_FormaPago").ToString.Trim

                c_MetodoPago = ""
                SubTotal_ = 0
                Total_ = 0

                dTotal_pago = drX.Item("Total")
                TipoDeComprobante_ = drX.Item("c_TipoDeComprobante").ToString.Trim
                c_LugarDeExpedicion = drX.Item("c_LugarDeExpedicion").ToString.Trim
                SerieFiscal = drX.Item("SerieFiscal").ToString.Trim
                V_TCambio = drX.Item("tcambio")
                ' The comprobante of a payment receipt carries currency XXX, exchange rate "0", an
                ' empty payment form, and subtotal and total of 0. The real amount and currency go
                ' to AgregaPago below.
                V_TCambioCFDI = "0"

                V_Descuento = ""
                V_DescuentoArt = 0
                V_DctoEspecial = ""
                c_MonedaCFDI = "XXX"

                ' Payment form 01 gets no destination bank data; any other form takes the
                ' destination account and bank RFC from the row.
                If V_FormaDePago = "01" Then
                    V_RfcBancoDestino = ""
                    V_CtaDestino = ""
                Else
                    V_CtaDestino = drX.Item("CtaDestino").ToString
                    V_RfcBancoDestino = drX.Item("RfcBancoDestino").ToString
                End If
                c_Moneda = drX.Item("c_Moneda").ToString.Trim
                ' iComprobante is 1 for payments in MXN and 0 otherwise; the related-document loop
                ' below recomputes it for each document.
                If c_Moneda = "MXN" Then iComprobante = 1 Else iComprobante = 0

                V_CtaOrdenante = drX.Item("CtaOrdenante").ToString
                V_RFCBancoOrigen = drX.Item("RFCBancoOrdenante").ToString

                V_c_ObjImpuesto = drX.Item("c_ObjImpuesto").ToString
                V_NoCtaPago = ""
                V_ClaveLecturaSAT = ""

                '   --------------------------------------------------------------'
                v_RFC_E = drX.Item("RFC_E").ToString.Trim
                ' Both names pass through VOficina.RazonSocialV4 before they reach the Emisor and
                ' Receptor nodes.
                v_RazonSocial_E = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_E")))

                v_c_Regimenfiscal = drX.Item("c_RegimenFiscal").ToString.Trim
                v_RFC_Cliente = drX.Item("RFC_R").ToString.Trim
                v_RazonSocial_Cliente = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_R")))

                c_RegimenFiscal_R = drX.Item("c_RegimenFiscal_R").ToString.Trim
                c_CPostal_R = drX.Item("c_CPostal_R")
                v_UsoCFDI_R = drX.Item("c_UsoCFDI").ToString.Trim
                '       TOTALES SOBRE IMPUESTOS         '
                V_TotalRetencionesIVAPago = drX.Item("TotalRetencionesIVAPago")
                V_TotalRetencionesISRPago = drX.Item("TotalRetencionesISRPago")
                V_TotalRetencionesIEPSPago = drX.Item("TotalRetencionesIEPSPago")
                V_TotalTrasladosBaseIVA16Pago = drX.Item("TotalTrasladosBaseIVA16Pago")
                V_TotalTrasladosImpuestoIVA16Pago = drX.Item("TotalTrasladosImpuestoIVA16Pago")
                V_TotalTrasladosBaseIVA8Pago = drX.Item("TotalTrasladosBaseIVA8Pago")
                V_TotalTrasladosImpuestoIVA8Pago = drX.Item("TotalTrasladosImpuestoIVA8Pago")
                V_TotalTrasladosBaseIVA0Pago = drX.Item("TotalTrasladosBaseIVA0Pago")
                V_TotalTrasladosImpuestoIVA0Pago = drX.Item("TotalTrasladosImpuestoIVA0Pago")
                V_TotalTrasladosBaseIVAExentoPago = drX.Item("TotalTrasladosBaseIVAExentoPago")
                V_ImporteTotal = drX.Item("t_Total")

                ' A value of X marks a missing catalog key, and each one adds a bullet line. For
                ' example, c_FormaPago equal to X adds " * El CFDI  no especifica c_FormaPago *".
                ' Any non-empty cErroresFinal suppresses the guarded builder calls and makes the
                ' function stop before writing the file.
                If UCase(Trim(TipoDeComprobante_)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TipoDeComprobante *" & vbLf
                If UCase(Trim(V_FormaDePago)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_FormaPago *" & vbLf
                If UCase(Trim(c_LugarDeExpedicion)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_LugarDeExpedicion *" & vbLf
                If UCase(Trim(v_c_Regimenfiscal)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_RegimenFiscal *" & vbLf
                If UCase(Trim(v_UsoCFDI_R)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_UsoCFDI *" & vbLf

                '       DETALLE         '
                dCantidad = drX.Item("Cantidad")
                v_c_ClaveUnidad = drX.Item("c_ClaveUnidad").ToString.Trim
                v_UnidadVta = drX.Item("unidadvta").ToString.Trim
                v_Concepto = drX.Item("concepto").ToString.Trim
                v_c_ClaveProdServ = drX.Item("c_ClaveProdServ").ToString.Trim
                v_SubTotal = drX.Item("ImporteArticulo")
                v_Articulo = drX.Item("Articulo").ToString.Trim
                v_Importe = drX.Item("ImporteArticulo")

                ' b_t_Impuesto and b_r_Impuesto decide which tax fields are validated. When a flag
                ' is False, its factor, rate and tax fields are blanked and its amount is zeroed,
                ' so their X values are not reported.
                bAplicaTras_art = drX.Item("b_t_Impuesto")
                v_impuesto_art = drX.Item("impuesto")
                c_tipofactor_art = drX.Item("c_TipoFactor")
                c_tasa_art = drX.Item("c_Tasa")
                c_impuesto_art = drX.Item("c_Impuesto")
                ImporteArticulo = drX.Item("ImporteArticulo")

                b_Ret_art = drX.Item("b_r_Impuesto")
                iimp_ret_art = drX.Item("impRetencion")
                c_tipofactorR_art = drX.Item("c_TipoFactorR")
                c_tasaR_art = drX.Item("c_TasaR")
                c_impuestoR_art = drX.Item("c_ImpuestoR")
                ImporteArticuloR = drX.Item("ImporteArticulo")

                If UCase(Trim(v_c_ClaveProdServ)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_ClaveProdServ *" & vbLf
                If UCase(Trim(v_c_ClaveUnidad)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_ClaveUnidad *" & vbLf
                ' Only taxes that apply are checked for the X placeholder; each finding names the
                ' article in its message.
                If bAplicaTras_art = False Then
                    c_tipofactor_art = ""
                    c_tasa_art = ""
                    c_impuesto_art = ""
                    ImporteArticulo = 0
                Else
                    If UCase(Trim(c_tipofactor_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                    If UCase(Trim(c_tasa_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                    If UCase(Trim(c_impuesto_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Impuesto *" & vbLf
                End If

                If b_Ret_art = False Then
                    c_tipofactorR_art = ""
                    c_tasaR_art = ""
                    c_impuestoR_art = ""
                    ImporteArticuloR = 0
                Else
                    If UCase(Trim(c_tipofactorR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor Retencion *" & vbLf
                    If UCase(Trim(c_tasaR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Tasa Retencion  *" & vbLf
                    If UCase(Trim(c_impuestoR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Impuesto Retencion *" & vbLf
                End If

            End While
        End If

        ' The date folder is created before the builder runs, so the path later given to
        ' CreaFacturaXML points to an existing folder.
        If System.IO.Directory.Exists(ArchivoXML) = False Then System.IO.Directory.CreateDirectory(ArchivoXML)
        '   DATOS COMPROBANTE   '
        With nCreaCFDI

            FechaGenerado = FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' The header is added only when no errors were collected. FechaGenerado was just reset
            ' to now, so the document date is the generation time, not the payment date.
            If Len(Trim(cErroresFinal)) <= 0 Then .Comprobante(SerieFiscal, Cve_FacturaV4, FechaGenerado, "",
                                                               SubTotal_, Total_, TipoDeComprobante_, c_MetodoPago, c_LugarDeExpedicion,
                                                               c_Exportacion, V_TCambioCFDI, V_Descuento, V_DescuentoArt,
                                                               c_MonedaCFDI, ICTReaunoPago_)

            '   PREGUNTA SI EXISTEN CFDi relacionados  '
            Sql = "  Select Coalesce(UUID_Rel,'X') as UUID_Rel,Coalesce(c_TipoRelacion,'X') as c_TipoRelacion,"
            ' Related CFDIs are matched by prefix: LIKE with a trailing % returns rows whose
            ' Cve_Documento starts with this key. Num counts only the rows whose key is exactly
            ' equal to that row's own key.
            Sql = Sql & "  Coalesce((Select Count(c_TipoRelacion)From Cli_CFDI_Relacionados x where x.Cve_Documento=R.Cve_Documento ),0) as Num  "
            Sql = Sql & " From Cli_CFDI_Relacionados R "
            Sql = Sql & " Where R.Cve_Documento like @Cve_Documento + '%'"

            Dim CmdCR As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            CmdCR.Parameters.AddWithValue("@Cve_Documento", Trim(Cve_Documento))
            Dim drCR As SqlClient.SqlDataReader = CmdCR.ExecuteReader
            bCFDI_Rel = False
            Dim iControl As Integer = 0
            Dim cTipoRel As String = ""
            Dim cErroresCFDI_Rel As String = ""

            cUUID_Rel = {}
            If drCR.HasRows Then
                While drCR.Read
                    ' The array is sized once from the first row's Num, so Num 3 gives slots 0 to
                    ' 2, and iControl fills them in read order.
                    If iControl = 0 Then ReDim cUUID_Rel(drCR.Item("Num") - 1)
                    ' X placeholders for UUID or relation type collect in cErroresCFDI_Rel; they
                    ' block the relation calls to the builder but do not enter cErroresFinal or
                    ' cErroresTotal.
                    If UCase(Trim(drCR.Item("UUID_Rel"))) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin UUID *" & vbLf

                    ' Only the first row's c_TipoRelacion is kept, so every related UUID goes out
                    ' under that single relation type.
                    If bCFDI_Rel = False Then
                        bCFDI_Rel = True
                        cTipoRel = drCR.Item("c_TipoRelacion")
                        If UCase(Trim(cTipoRel)) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin c_TipoRelacion *" & vbLf
                    End If

                    cUUID_Rel(iControl) = Trim(drCR.Item("UUID_Rel"))
                    ' Each UUID is handed to the builder during the loop, and CFDIRelacionados
                    ' receives the relation type only after the loop ends.
                    If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .AgregaCFDIRelacionado(cUUID_Rel(iControl))
                    iControl = iControl + 1
                End While
                If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .CFDIRelacionados(cTipoRel)
            End If
            ' The related-CFDI reader and its command are released as soon as the loop ends.
            drCR.Close()
            CmdCR = Nothing
            drCR = Nothing

            If Len(Trim(cErroresFinal)) <= 0 Then
                ' Emisor and Receptor are added only when no header errors exist; the Receptor
                ' gets use, RFC, name, postal code and regime from the last header row.
                .AgregaEmisor(v_RFC_E, v_RazonSocial_E, v_c_Regimenfiscal, "")
                .AgregaReceptor(v_UsoCFDI_R, v_RFC_Cliente, v_RazonSocial_Cliente, c_CPostal_R, c_RegimenFiscal_R, "", "")
            End If

            Dim v_TipoCadPago, V_CertPago, V_CadPago, V_SelloPago As String

            If Len(Trim(cErroresFinal)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then
                ' The concept is taken from the last header row, so the builder receives one
                ' concept for the payment receipt.
                .AgregaConcepto(v_c_ClaveProdServ, dCantidad, v_c_ClaveUnidad, v_UnidadVta, v_Concepto,
                                v_SubTotal, v_Importe, V_c_ObjImpuesto, v_Articulo, V_DescuentoArt, False, D_Pedimentos,
                                sConceptoExtra1, sConceptoExtra2, sConceptoExtra3, sConceptoExtra4, sConceptoExtra5, Nothing)

                ' Payment totals per tax and rate come straight from the report row and reach the
                ' builder before any related document.
                .AgregaPagoTotales(V_TotalRetencionesIVAPago, V_TotalRetencionesISRPago, V_TotalRetencionesIEPSPago,
                                   V_TotalTrasladosBaseIVA16Pago, V_TotalTrasladosImpuestoIVA16Pago,
                                   V_TotalTrasladosBaseIVA8Pago, V_TotalTrasladosImpuestoIVA8Pago,
                                   V_TotalTrasladosBaseIVA0Pago, V_TotalTrasladosImpuestoIVA0Pago,
                                   V_TotalTrasladosBaseIVAExentoPago, V_ImporteTotal)

                Dim sSerieDR As String = ""
                Dim sBaseDR As String = ""
                Dim sImporteDR As String = ""
                Dim dSaldoDR As Double = 0
                Dim sFolioDR As String = ""
                Dim Cve_DocumentoDR As String = ""
                Dim dTCambioDR As Double

                '   DOCUMENTOS RELACIONADOS DEL PAGO   '
                Dim drDR As SqlClient.SqlDataReader = CFDI_SP_ReporteCFDI_PAGOS_DR(sMovmiento.Trim)
                Dim sImporteP As String
                Dim drImpP As SqlClient.SqlDataReader
                ' Each paid document increments iErroresPagosImp. After the file is created, this
                ' count and the non-PPD count decide whether stamping is refused.
                While drDR.Read
                    iErroresPagosImp = iErroresPagosImp + 1
                    dTCambioDR = drDR.Item("tCambioP")
                    Cve_DocumentoDR = drDR.Item("Cve_Documento")
                    V_MetodoPago = drDR.Item("metodoDePago_Fact")
                    sSerieDR = ""
                    sBaseDR = ""
                    sImporteDR = ""
                    dSaldoDR = 0
                    sFolioDR = ""
                    ' When the paid document uses the payment's currency, its exchange rate
                    ' becomes 1; otherwise the row's tCambioP is kept.
                    If c_Moneda = drDR.Item("c_MonedaFac") Then
                        dTCambioDR = 1
                        iComprobante = 1
                    Else
                        iComprobante = 0
                    End If

                    ' A separate reader lists each document's tax lines and is closed before the
                    ' next document is read.
                    Dim drImpDR As SqlClient.SqlDataReader = CFDI_SP_ReporteCFDI_PAGOS_IMP_DRxDoc(sMovmiento.Trim, Cve_DocumentoDR.Trim)
                    While drImpDR.Read
                        Dim dImporteDR As Double = drImpDR.Item("ImporteDr")
                        Dim dBaseDR As Double = drImpDR.Item("BaseDR")
                        ' Amounts are sent as text. A value that differs from
                        ' VOficina.RoundToEven(value, 2) by more than 0.001 keeps its full
                        ' ToString text; otherwise it gets exactly two decimals. For example, if
                        ' RoundToEven gives 1.23 for 1.23456, the gap 0.00456 keeps "1.23456",
                        ' while 16 gives "16.00".
                        If Math.Abs(dImporteDR - VOficina.RoundToEven(dImporteDR, 2)) > 0.001 Then
                            sImporteDR = dImporteDR.ToString
                        Else
                            sImporteDR = dImporteDR.ToString("0.00")
                        End If
                        If Math.Abs(dBaseDR - VOficina.RoundToEven(dBaseDR, 2)) > 0.001 Then
                            sBaseDR = dBaseDR
                        Else
                            sBaseDR = dBaseDR.ToString("0.00")
                        End If
                        ' Each tax line carries its type, tax key, base, amount, rate and factor,
                        ' all trimmed except the rate.
                        .AgregaPagoImpuestoDR(Trim(drImpDR.Item("Tipo")), Trim(drImpDR.Item("c_Impuesto")), sBaseDR, sImporteDR, drImpDR.Item("c_Tasa"), Trim(drImpDR.Item("c_TipoFactor")))
                    End While
                    drImpDR.Close()

                    ' The document's tax lines reach the builder before this call registers the
                    ' document with its UUID, series, folio, currency, rate, installment and
                    ' balances.
                    .AgregaPagoImpuestoDoctoRelacionado(Trim(drDR.Item("CFDI_UUID")), Trim(drDR.Item("SerieFac")), drDR.Item("FolioFac"), drDR.Item("c_MonedaFac"),
                                                        dTCambioDR, drDR.Item("parcialidad"), drDR.Item("saldoant_Fact"), drDR.Item("abono_Fact"),
                                                        drDR.Item("saldoact_Fact"), drDR.Item("ObjImpDR"))

                    ' Any paid invoice whose method is not PPD is listed as [series+folio], for
                    ' example [A120], and counted. Once the file is created, any such entry stops
                    ' the process before stamping.
                    If UCase(Trim(V_MetodoPago)) <> "PPD" Then
                        sFacturasPUE = sFacturasPUE & "[" + Trim(drDR.Item("SerieFac")) & drDR.Item("FolioFac") & "]"
                        iErroresPagos = iErroresPagos + 1
                    End If
                End While
                drDR.Close()

                '   IMPUESTOS DEL PAGO   '
                drImpP = CFDI_SP_ReporteCFDI_PAGOS_Imp_P(sMovmiento.Trim)
                ' Payment-level taxes: TRASLADO adds a transfer with base, amount, rate and
                ' factor, and RETENCION adds a retention with its amount only. Any other Tipo is
                ' ignored, and both amounts follow the same 0.001 text rule as above.
                While drImpP.Read
                    Dim dImporteP As Double = drImpP.Item("ImporteDr")
                    Dim dBaseP As Double = drImpP.Item("BaseDR")
                    If Math.Abs(dImporteP - VOficina.RoundToEven(dImporteP, 2)) > 0.001 Then
                        sImporteP = dImporteP.ToString
                    Else
                        sImporteP = dImporteP.ToString("0.00")
                    End If
                    If Math.Abs(dBaseP - VOficina.RoundToEven(dBaseP, 2)) > 0.001 Then
                        sBaseDR = dBaseP.ToString
                    Else
                        sBaseDR = dBaseP.ToString("0.00")
                    End If
                    If Trim(UCase(drImpP.Item("Tipo"))) = "TRASLADO" Then .AgregaPagoImpuestoTrasladoP(drImpP.Item("c_Impuesto"), sBaseDR, sImporteP, drImpP.Item("c_Tasa"), drImpP.Item("c_TipoFactor"))
                    If Trim(UCase(drImpP.Item("Tipo"))) = "RETENCION" Then .AgregaPagoImpuestoRetencionP(drImpP.Item("c_Impuesto"), sImporteP)
                End While
                drImpP.Close()
            End If

            ' The payment's chain type, certificate, chain and seal are all sent as empty strings.
            v_TipoCadPago = ""
            V_CertPago = ""
            V_CadPago = ""
            V_SelloPago = ""

            ' AgregaPago runs outside the error guard, so it is called even when errors were
            ' collected; those errors still stop the function before the file is written.
            .AgregaPago(Fecha_Pagos, V_FormaDePago, c_Moneda, V_TCambio, dTotal_pago, 1,
                        V_RFCBancoOrigen, V_CtaOrdenante, V_RfcBancoDestino, V_CtaDestino, V_NombreBancoOrdenante,
                        v_TipoCadPago, V_CadPago, V_SelloPago, "")

        End With

        '           CONFIRMACIÓN, DIRECTORIOS, ETC.         '
        cRuta = cRuta.Trim + "\" + NetVariables.Glb_Id_Empresa.Trim
        ' Key and certificate are expected in GlbRUTA_ARCHIVOS_SAT\<Glb_Id_Empresa> under the
        ' configured file names, with Glb_pass_Key as the key password.
        cArchivoCert = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_cer)
        cArchivoKey = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_key)
        cPassKey = NetVariables.Glb_pass_Key

        ' Header, concept and tax placeholder errors are shown together in one message, which ends
        ' the function before any file is written.
        cErroresTotal = cErroresFinal + Error_al_Timbrar1
        If Len(Trim(cErroresTotal)) > 0 Then
            MsgBox(cErroresTotal, MsgBoxStyle.Exclamation, "Se detectaron los siguientes errores :")
            Return False
        Else

            ' The signed XML is written as <movement>.XML in the date folder; a False result shows
            ' the builder's cMsgError and ends the function.
            If nCreaCFDI.CreaFacturaXML(ArchivoXML + "\" + sMovmiento.Trim + ".XML", cArchivoKey, cPassKey, cArchivoCert,
                                        cMsgError, "", "", "") = False Then
                MsgBox("Se encontraron los siguientes Errores:" + vbCrLf + cMsgError, MsgBoxStyle.Exclamation)

                Return False

            Else
                MsgBox("Se genero el Xml Correctamente, Se procedera a Timbrar el Archivo", MsgBoxStyle.Information)

                ' Stamping is refused when any related document is not PPD, and the XML file
                ' already written stays on disk unstamped.
                If iErroresPagos > 0 And iErroresPagosImp > 0 Then
                    MsgBox("Las Siguientes Facturas tienen metodo de pago PUE,el registro de pago no puede ser timbrado ", MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                    MsgBox(sFacturasPUE, MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                    Return False
                Else
                    ' The return value of TimbrarXmlv40, the stamp text or an empty string, is
                    ' only displayed. GuardarInfoCFDI then reads the same file, and for an
                    ' unstamped file it finds no UUID and returns False.
                    MsgBox(TimbrarXmlv40(bPruebas, ArchivoXML + "\" + sMovmiento.Trim + ".XML"))

                    ' The trimmed movement alone serves as the document key here, unlike the
                    ' invoice function, which appends the client.
                    If GuardarInfoCFDI(ArchivoXML + "\" + sMovmiento.Trim + ".XML", sMovmiento.Trim, 1, "", "", "", 0) = False Then MsgBox("No se pudo Enviar informacion del timbrado a la BD,Revicelo con su administrador del sistema", MsgBoxStyle.Exclamation, "GuardarInfoCFDI ")
                    Return True
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Builds an invoice CFDI from the facturas header, the facturasdet lines with their
    ''' pedimentos, related CFDIs and grouped tax totals. The file is signed and written, stamped
    ''' with TimbrarXmlv40, and recorded through GuardarInfoCFDI under movement plus client as key.
    ''' Returns False on missing catalog keys or a builder failure. Otherwise it returns True once
    ''' the file is written, whatever the stamping result.
    ''' </summary>
    Public Function GeneraXML_Factura_v40(ByVal sMovmiento As String, ByVal sCliente As String, ByVal bPruebas As Boolean) As Boolean
        Dim Sql As String
        Dim drX As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim cRuta As String = NetVariables.GlbRUTA_ARCHIVOS_SAT ' Path de archivos .cer y .key
        Dim cArchivoCert As String = ""
        Dim cArchivoKey As String = ""
        Dim cPassKey As String = ""
        Dim cMsgError As String = ""
        Dim cErrores As String = ""
        Dim cRutaCer As String = ""
        Dim Cve_Documento As String = ""
        Dim Cve_Factura As String = ""
        Dim FechaGenerado As Date
        Dim V_FormaDePago As String = ""
        Dim c_TipoDeComprobante As String = ""
        Dim SubTotal_ As Double = 0
        Dim Total_ As Double = 0
        Dim ICTReaunoPago_ As String = ""
        Dim dTotal_pago As Double = 0
        Dim eMail_ As String = ""
        Dim TipoDeComprobante_ As String
        Dim c_MetodoPago As String = ""
        Dim V_MetodoPago As String = ""
        Dim c_LugarDeExpedicion As String = ""
        Dim SerieFiscal As String = ""
        Dim V_TCambio As String = ""
        Dim V_Descuento As String = ""
        Dim V_DescuentoArt As Double = 0
        Dim V_DctoEspecial As String = ""
        Dim c_Moneda As String = ""
        Dim V_RFCBancoOrigen As String = ""
        Dim V_CtaOrdenante As String = ""
        Dim FChacreacion As Nullable(Of Date) = Nothing
        Dim v_RFC_E As String = ""
        Dim v_RazonSocial_E As String = ""
        Dim v_c_Regimenfiscal As String = ""
        Dim v_RFC_Cliente As String = ""
        Dim v_RazonSocial_Cliente As String = ""
        Dim v_UsoCFDI_R As String = ""
        Dim c_CPostal_R As String = ""
        Dim c_RegimenFiscal_R As String = ""
        Dim ArchivoXML As String
        Dim v_codigopostal_exp As String = ""
        Dim dCantidad As Decimal = 0
        Dim v_UnidadVta As String = ""
        Dim v_c_ClaveUnidad As String
        Dim v_Concepto As String = ""
        Dim v_c_ClaveProdServ As String
        Dim V_ImporteAbono As Double = 0
        Dim v_Importe As Double = 0
        Dim v_Articulo As String = ""
        Dim bAplicaTras_art As Boolean
        Dim v_impuesto_art As Double
        Dim c_tipofactor_art, c_tasa_art As String
        Dim c_impuesto_art As String = "002"
        Dim ImporteArticulo As Double
        Dim b_Ret_art As Boolean
        Dim iimp_ret_art As Double
        Dim c_tipofactorR_art, c_tasaR_art As String
        Dim c_impuestoR_art As String = "001"
        Dim ImporteArticuloR As Double
        Dim bPeds As Boolean
        Dim c_Exportacion As String = "01"
        Dim bCFDI_Rel As Boolean
        Dim ICT_ObjImpDR As String = ""
        Dim sConceptoExtra1 As String = ""
        Dim sConceptoExtra2 As String = ""
        Dim sConceptoExtra3 As String = ""
        Dim sConceptoExtra4 As String = ""
        Dim sConceptoExtra5 As String = ""
        Dim V_TotalRetencionesIVAPago As Double = 0
        Dim V_TotalRetencionesISRPago As Double = 0
        Dim V_TotalRetencionesIEPSPago As Double = 0
        Dim V_TotalTrasladosBaseIVA16Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA16Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA8Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA8Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA0Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA0Pago As Double = 0
        Dim V_TotalTrasladosBaseIVAExentoPago As Double = 0
        Dim V_ImporteTotal As Double = 0
        Dim cErroresTotal As String = ""
        Dim cErroresFinal As String = ""
        Dim cErroresArticulos As String = ""
        Dim nCreaCFDI As New CFDI_x4()
        Dim D_Pedimentos() As String
        Dim cUUID_Rel As String() = {}
        Dim Ecabezado_Error As String = ""
        Dim iErroresPagos As Integer = 0
        Dim iErroresPagosImp As Integer = 0

        ArchivoXML = NetVariables.Glb_URL_COMPROBANTES.Trim + "\V4\" + NetVariables.Glb_Id_Empresa

        '   TOMAR SÓLO FACTURAS         '
        Sql = " select  rtrim(F.movimiento) + rtrim(F.id_Cliente) Cve_Documento , "
        ' Cve_Documento is the trimmed movement joined to the trimmed client id, matching the key
        ' passed to GuardarInfoCFDI at the end. Missing catalog keys come back as X through
        ' Coalesce.
        Sql = Sql & " Coalesce((select Distinct(c_TipoComprobante) from Cli_TipoDoctos D Where D.tipo= F.tipoDocto And D.id_empresa = F.id_empresa),'X') as c_TipoDeComprobante, "
        Sql = Sql & " f.folio ,f.fecha,"
        Sql = Sql & " coalesce(f.c_FormaPago,'X') as c_FormaPago,coalesce(f.c_MetodoPago,'X') as c_MetodoPago  ,"
        Sql = Sql & " f.subtotal,f.total,f.tipodocto, f.NoCtaPago   ,"
        Sql = Sql & " S.cpostal as c_LugarDeExpedicion,"
        Sql = Sql & " coalesce(E.c_RegimenFiscal,'X') as c_RegimenFiscal,"
        Sql = Sql & " F.SerieFiscal ,F.tcambio,coalesce(F.c_Moneda,'X') as c_Moneda,"
        Sql = Sql & " E.rfc  as RFC_E    ,"
        Sql = Sql & " RTRIM(E.EMPRESA) as Nombre_E ,"
        Sql = Sql & " RTRIM(F.rfc) as RFC_R, RTRIM(F.c_RegimenFiscal) as c_RegimenFiscal_R,"
        Sql = Sql & " RTRIM(f.nomfac)  as Nombre_R, coalesce(F.c_UsoCFDI,'X') as c_UsoCFDI ,"
        Sql = Sql & " Coalesce(f.CPostal_Fiscal,'') as c_CPostal_R, "
        ' The date parts come back as integers, so the folder for the fifth of March ends in
        ' ...\3\5 with no zero padding.
        Sql = Sql & " year(f.fecha) as anio,month(f.fecha) as mes,day(f.fecha) as dia , descuentoart"
        Sql = Sql & " From"
        Sql = Sql & " facturas F"
        Sql = Sql & " inner join Gob_empresas  E on E.id_empresa=F.id_empresa"
        Sql = Sql & " inner join Gob_Rel_DirEmpSuc  S on S.id_empresa=E.id_empresa and S.id_sucursal=F.id_sucursal"
        Sql = Sql & " Where F.movimiento =@movimiento"

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@movimiento", sMovmiento.Trim)
        drX = Cmd.ExecuteReader
        If drX.HasRows Then

            While drX.Read

                ' Each header row appends its date folders, and its values overwrite the locals,
                ' so the last row read is the one the builder receives.
                ArchivoXML = ArchivoXML & "\" & drX.Item("anio") & "\" & drX.Item("mes") & "\" & drX.Item("dia")
                Cve_Documento = Trim(drX.Item("Cve_Documento"))
                Cve_Factura = drX.Item("folio").ToString.Trim
                FechaGenerado = FormatDateTime(drX.Item("Fecha"), DateFormat.GeneralDate)
                V_FormaDePago = drX.Item("c_FormaPago").ToString.Trim
                c_MetodoPago = drX.Item("c_MetodoPago").ToString.Trim
                SubTotal_ = drX.Item("subtotal")
                Total_ = drX.Item("Total")
                TipoDeComprobante_ = drX.Item("c_TipoDeComprobante").ToString.Trim
                c_LugarDeExpedicion = drX.Item("c_LugarDeExpedicion").ToString.Trim
                SerieFiscal = drX.Item("SerieFiscal").ToString.Trim
                V_TCambio = drX.Item("tcambio")
                V_Descuento = ""
                V_DescuentoArt = drX.Item("descuentoart")
                V_DctoEspecial = ""
                c_Moneda = drX.Item("c_Moneda").ToString.Trim
                V_RFCBancoOrigen = ""
                V_CtaOrdenante = ""
                '   --------------------------------------------------------------'
                v_RFC_E = drX.Item("RFC_E").ToString.Trim
                v_RazonSocial_E = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_E")))

                v_c_Regimenfiscal = drX.Item("c_RegimenFiscal").ToString.Trim
                v_RFC_Cliente = drX.Item("RFC_R").ToString.Trim
                v_RazonSocial_Cliente = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_R")))

                v_UsoCFDI_R = drX.Item("c_UsoCFDI").ToString.Trim
                c_RegimenFiscal_R = drX.Item("c_RegimenFiscal_R").ToString.Trim
                c_CPostal_R = drX.Item("c_CPostal_R").ToString.Trim

                If UCase(Trim(TipoDeComprobante_)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TipoDeComprobante *" & vbLf
                If UCase(Trim(V_FormaDePago)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_FormaPago *" & vbLf
                If UCase(Trim(c_MetodoPago)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_MetodoPago *" & vbLf
                If UCase(Trim(c_LugarDeExpedicion)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_LugarDeExpedicion *" & vbLf
                If UCase(Trim(c_Moneda)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_Moneda *" & vbLf
                If UCase(Trim(v_c_Regimenfiscal)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_RegimenFiscal para el Emisor*" & vbLf
                ' The receiver's fiscal regime is rejected when it reads X or XXX; the other
                ' header keys are rejected only on X.
                If UCase(Trim(c_RegimenFiscal_R)) = "X" Or UCase(Trim(c_RegimenFiscal_R)) = "XXX" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_RegimenFiscal para el Receptor*" & vbLf
                If UCase(Trim(v_UsoCFDI_R)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_UsoCFDI *" & vbLf

            End While
        End If
        ' The header reader is closed before the next queries open readers on the same connection.
        drX.Close()
        Cmd = Nothing
        drX = Nothing

        If System.IO.Directory.Exists(ArchivoXML) = False Then System.IO.Directory.CreateDirectory(ArchivoXML)
        '   DATOS COMPROBANTE   '
        With nCreaCFDI
            FechaGenerado = FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' Unlike the payment function, the header carries the invoice's real payment form,
            ' subtotal, total, currency, exchange rate and header discount.
            If Len(Trim(cErroresFinal)) <= 0 Then .Comprobante(SerieFiscal, Cve_Factura, FechaGenerado, V_FormaDePago,
                                                               SubTotal_, Total_, TipoDeComprobante_, c_MetodoPago, c_LugarDeExpedicion,
                                                               c_Exportacion, V_TCambio, V_Descuento, V_DescuentoArt,
                                                               c_Moneda, ICTReaunoPago_)

            '   PREGUNTA SI EXISTEN CFDi relacionados  '
            Sql = "  Select Coalesce(UUID_Rel,'X') as UUID_Rel,Coalesce(c_TipoRelacion,'X') as c_TipoRelacion,"
            ' Related CFDIs are found with the same prefix match and first-row relation type as in
            ' the payment function.
            Sql = Sql & "  Coalesce((Select Count(c_TipoRelacion)From Cli_CFDI_Relacionados x where x.Cve_Documento=R.Cve_Documento ),0) as Num  "
            Sql = Sql & " From Cli_CFDI_Relacionados R "
            Sql = Sql & " Where R.Cve_Documento like @Cve_Documento + '%'"

            Dim CmdCR As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            CmdCR.Parameters.AddWithValue("@Cve_Documento", Trim(Cve_Documento))
            Dim drCR As SqlClient.SqlDataReader = CmdCR.ExecuteReader
            bCFDI_Rel = False
            Dim iControl As Integer = 0
            Dim cTipoRel As String = ""
            Dim cErroresCFDI_Rel As String = ""
            cUUID_Rel = {}
            If drCR.HasRows Then
                While drCR.Read
                    If iControl = 0 Then ReDim cUUID_Rel(drCR.Item("Num") - 1)
                    If UCase(Trim(drCR.Item("UUID_Rel"))) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin UUID *" & vbLf

                    If bCFDI_Rel = False Then
                        bCFDI_Rel = True
                        cTipoRel = drCR.Item("c_TipoRelacion")
                        If UCase(Trim(cTipoRel)) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin c_TipoRelacion *" & vbLf
                    End If

                    cUUID_Rel(iControl) = Trim(drCR.Item("UUID_Rel"))
                    If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .AgregaCFDIRelacionado(cUUID_Rel(iControl))
                    iControl = iControl + 1
                End While
                If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .CFDIRelacionados(cTipoRel)
            End If
            drCR.Close()
            CmdCR = Nothing
            drCR = Nothing

            If Len(Trim(cErroresFinal)) <= 0 Then
                .AgregaEmisor(v_RFC_E, v_RazonSocial_E, v_c_Regimenfiscal, "")

                .AgregaReceptor(v_UsoCFDI_R, v_RFC_Cliente, v_RazonSocial_Cliente, c_CPostal_R, c_RegimenFiscal_R, "", "")
            End If

            '    DETALLE    '
            Sql = "  Select  Coalesce(D.descuento, 0)descuento, D.articulo,cantidad,D.concepto,D.unidadvta,D.precioventa,coalesce(D.c_ClaveUnidad,'X') as c_ClaveUnidad , "
            Sql = Sql & " coalesce(D.c_ClaveProdServ,'X') as c_ClaveProdServ , "
            Sql = Sql & " D.importe  As Importe  ,"
            '   b_t_impuesto             '
            Sql = Sql & " Case When A.Es_ObjetoImpuesto =1 Then "
            Sql = Sql & " Case  When D.impuesto <> 0  then 'TRUE'  "
            Sql = Sql & " When D.importe - Coalesce(D.descuento, 0) <> 0  then 'TRUE'  "
            Sql = Sql & " Else 'FALSE' END "
            Sql = Sql & " Else 'FALSE' END AS   b_t_Impuesto,"
            Sql = Sql & " D.impuesto , coalesce(D.c_TipoFactor,'X') as c_TipoFactor,"
            ' Retention applies when the retention column is non-zero; rates default to 0 and
            ' catalog keys to X.
            Sql = Sql & " coalesce(D.c_Tasa, 0) As c_Tasa , coalesce(D.c_Impuesto,'X') as c_Impuesto, case When D.retencion <> 0 then 'TRUE' else 'FALSE' end as  b_r_Impuesto, "
            Sql = Sql & " D.impretencion, coalesce(D.c_TipoFactorR,'X') as c_TipoFactorR,coalesce(D.c_TasaR,0) as c_TasaR, coalesce(D.c_ImpuestoR,'X') as c_ImpuestoR  "
            Sql = Sql & " From facturasdet  D"
            Sql = Sql & " inner Join alm.Articulos A on D.articulo =A.Articulo "
            Sql = Sql & " Where movimiento =@movimiento"
            Sql = Sql & " order by renglon "
            Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@movimiento", sMovmiento.Trim)
            drX = Cmd.ExecuteReader
            If drX.HasRows Then
                While drX.Read
                    ' The TRUE and FALSE texts from the query become Boolean values when assigned
                    ' to the flag locals.
                    dCantidad = drX.Item("Cantidad")
                    v_c_ClaveUnidad = drX.Item("c_ClaveUnidad").ToString.Trim
                    v_UnidadVta = drX.Item("unidadvta").ToString.Trim
                    v_Concepto = drX.Item("concepto").ToString.Trim
                    v_c_ClaveProdServ = drX.Item("c_ClaveProdServ").ToString.Trim
                    ' precioventa becomes the concept's unit value and Importe its line amount in
                    ' the AgregaConcepto call below.
                    V_ImporteAbono = drX.Item("precioventa")
                    v_Articulo = drX.Item("Articulo").ToString.Trim
                    v_Importe = drX.Item("Importe")
                    bAplicaTras_art = drX.Item("b_t_Impuesto")
                    v_impuesto_art = drX.Item("impuesto")
                    c_tipofactor_art = drX.Item("c_TipoFactor")
                    c_tasa_art = drX.Item("c_Tasa")
                    c_impuesto_art = drX.Item("c_Impuesto")
                    ImporteArticulo = drX.Item("Importe")

                    b_Ret_art = drX.Item("b_r_Impuesto")
                    iimp_ret_art = drX.Item("impRetencion")
                    c_tipofactorR_art = drX.Item("c_TipoFactorR")
                    c_tasaR_art = drX.Item("c_TasaR")
                    c_impuestoR_art = drX.Item("c_ImpuestoR")
                    ImporteArticuloR = drX.Item("Importe")

                    ' The line discount replaces the header's descuentoart, so each concept
                    ' receives its own discount.
                    V_DescuentoArt = drX.Item("descuento")

                    If UCase(Trim(v_c_ClaveProdServ)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_ClaveProdServ *" & vbLf
                    If UCase(Trim(v_c_ClaveUnidad)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_ClaveUnidad *" & vbLf
                    If bAplicaTras_art = False Then
                        v_impuesto_art = 0
                        c_tipofactor_art = ""
                        c_tasa_art = ""
                        c_impuesto_art = ""
                        ImporteArticulo = 0
                    Else
                        If UCase(Trim(c_tipofactor_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                        If UCase(Trim(c_tasa_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                        If UCase(Trim(c_impuesto_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_Impuesto *" & vbLf
                    End If
                    ' The transfer and retention calls for a line run before AgregaConcepto for
                    ' that same line, and they are not blocked by collected errors.
                    If bAplicaTras_art = True Then .AgregaImpuestoTrasladoDelProducto(c_impuesto_art, ImporteArticulo, v_impuesto_art, c_tasa_art, c_tipofactor_art)

                    If b_Ret_art = False Then
                        iimp_ret_art = 0
                        c_tipofactorR_art = ""
                        c_tasaR_art = ""
                        c_impuestoR_art = ""
                        ImporteArticuloR = 0
                    Else
                        If UCase(Trim(c_tipofactorR_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_TipoFactor Retencion *" & vbLf
                        If UCase(Trim(c_tasaR_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_Tasa Retencion  *" & vbLf
                        If UCase(Trim(c_impuestoR_art)) = "X" Then cErroresArticulos = cErroresArticulos & " * Articulo " + v_Articulo + " sin c_Impuesto Retencion *" & vbLf
                    End If

                    If b_Ret_art = True Then .AgregaImpuestoRetenidoDelProducto(c_impuestoR_art, ImporteArticuloR, iimp_ret_art, c_tasaR_art, c_tipofactorR_art)

                    '   AQUI SE OBTIENEN LOS PEDIMENTOS       '
                    Sql = "  Select P.Pedimento, "
                    ' Num counts the pedimentos of this article within the movement; the query
                    ' filters by both movement and article.
                    Sql = Sql & " (select count(*) from MovtosArticulosPedimento M where M.MOVIMIENTO = P.Movimiento "
                    Sql = Sql & " and Articulo=P.Articulo) as Num"
                    Sql = Sql & " From MovtosArticulosPedimento P "
                    Sql = Sql & " Where P.movimiento =@movimiento"
                    Sql = Sql & " and P.Articulo =@articulo"

                    Dim CmdPeds As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
                    CmdPeds.Parameters.AddWithValue("@movimiento", Trim(sMovmiento))
                    CmdPeds.Parameters.AddWithValue("@articulo", Trim(v_Articulo))
                    Dim drPeds As SqlClient.SqlDataReader = CmdPeds.ExecuteReader

                    bPeds = False
                    Dim iNumPeds As Integer = 0
                    ' The array is reset for every line, so pedimentos from one article do not
                    ' carry into the next.
                    D_Pedimentos = {}
                    If drPeds.HasRows Then
                        While drPeds.Read
                            If bPeds = False Then
                                bPeds = True
                                ' ReDim with Num gives Num+1 slots, so two pedimentos fill slots 0
                                ' and 1 and slot 2 stays Nothing.
                                ReDim D_Pedimentos(drPeds.Item("Num"))
                            End If
                            D_Pedimentos(iNumPeds) = Trim(drPeds.Item("pedimento"))
                            iNumPeds = iNumPeds + 1
                        End While
                    End If
                    drPeds.Close()
                    CmdPeds = Nothing
                    drPeds = Nothing

                    ' A line is added only while no header or article errors exist; after the
                    ' first bad article, later lines are still checked but none are added.
                    If Len(Trim(cErroresArticulos)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then

                        ' ObjetoImp is 02 when the line has any transfer or retention, otherwise
                        ' 01.
                        If bAplicaTras_art = True Or b_Ret_art = True Then
                            ICT_ObjImpDR = "02"
                        Else
                            ICT_ObjImpDR = "01"
                        End If

                        .AgregaConcepto(v_c_ClaveProdServ, dCantidad, v_c_ClaveUnidad, v_UnidadVta, v_Concepto,
                                        V_ImporteAbono, v_Importe, ICT_ObjImpDR, v_Articulo, V_DescuentoArt, False, D_Pedimentos,
                                        sConceptoExtra1, sConceptoExtra2, sConceptoExtra3, sConceptoExtra4, sConceptoExtra5, Nothing)

                    End If

                End While
            End If
            drX.Close()
            Cmd = Nothing
            drX = Nothing

            '   TOTALES DE IMPUESTOS   '
            Sql = "     SELECT 'T' as Tipo,coalesce(c_Impuesto,'X') as c_Impuesto ,Sum(D.importe) Importebase,"
            ' Transfer totals are grouped by tax, rate and factor over every line of the movement,
            ' and retention totals over lines with retention above zero; the union tags them T and
            ' R so one reader serves both.
            Sql = Sql & " SUM(D.impuesto)  as impuesto,coalesce(d.c_Tasa,0) as c_Tasa,coalesce(d.c_TipoFactor,'X') as c_TipoFactor, "
            Sql = Sql & " SUM(D.descuento) As Descto "
            Sql = Sql & " FROM facturasdet D "
            Sql = Sql & " Where movimiento =@movimiento"
            Sql = Sql & " group by c_Impuesto ,d.c_Tasa ,d.c_TipoFactor"
            Sql = Sql & " Union "
            Sql = Sql & " SELECT 'R' as Tipo,coalesce(c_ImpuestoR,'X') as c_Impuesto,Sum(D.importe) Importebase,"
            Sql = Sql & "  SUM(D.impRetencion) impuesto,coalesce(d.c_TasaR,0) As c_Tasa,coalesce(d.c_TipoFactorR,'X') as c_TipoFactor,"
            Sql = Sql & " SUM(D.descuento) as Descto"
            Sql = Sql & " FROM facturasdet D "
            Sql = Sql & " Where D.movimiento =@movimiento"
            Sql = Sql & " And D.retencion >0 "
            Sql = Sql & " group by c_ImpuestoR ,d.c_TasaR ,d.c_TipoFactorR"

            Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@movimiento", sMovmiento.Trim)
            drX = Cmd.ExecuteReader
            If drX.HasRows Then

                While drX.Read
                    If UCase(Trim(drX.Item("Tipo"))) = "T" Then
                        c_impuesto_art = Trim(drX.Item("c_Impuesto"))
                        ' The group's base is its amount sum minus its discount sum through Val,
                        ' so lines of 100 and 50 with a total discount of 10 give 140.
                        ImporteArticulo = Val(drX.Item("Importebase")) - Val(drX.Item("Descto"))
                        v_impuesto_art = drX.Item("Impuesto")
                        c_tasa_art = drX.Item("c_Tasa")
                        c_tipofactor_art = drX.Item("c_TipoFactor")

                        If UCase(Trim(drX.Item("c_Impuesto"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_Impuesto *" & vbLf
                        If UCase(Trim(drX.Item("c_Tasa"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_Tasa *" & vbLf
                        If UCase(Trim(drX.Item("c_TipoFactor"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TipoFactor *" & vbLf

                        ' A transfer group is added only when its tax total is non-zero, so a
                        ' zero-rate group adds no document-level transfer. Base and tax go as
                        ' FormatNumber text with two decimals and culture digit grouping, e.g.
                        ' 1234.5 as "1,234.50" where commas group digits.
                        If Len(Trim(cErroresFinal)) <= 0 And drX.Item("Impuesto") <> 0 Then .AgregaImpuestoTraslado(c_impuesto_art, FormatNumber(ImporteArticulo, 2), FormatNumber(v_impuesto_art, 2), c_tasa_art, c_tipofactor_art, 2)
                    End If

                    If UCase(Trim(drX.Item("Tipo"))) = "R" Then
                        c_impuestoR_art = Trim(drX.Item("c_Impuesto"))
                        iimp_ret_art = drX.Item("Impuesto")

                        If UCase(Trim(drX.Item("c_Impuesto"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_ImpuestoR *" & vbLf
                        If UCase(Trim(drX.Item("c_Tasa"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TasaR *" & vbLf
                        If UCase(Trim(drX.Item("c_TipoFactor"))) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TipoFactorR *" & vbLf

                        ' A retention group is added with its amount only, formatted the same way,
                        ' and only when that amount is non-zero.
                        If Len(Trim(cErroresFinal)) <= 0 And drX.Item("Impuesto") <> 0 Then .AgregaImpuestoRetenido(c_impuestoR_art, FormatNumber(iimp_ret_art, 2), 2)
                    End If

                End While

            End If
            drX.Close()
            Cmd = Nothing
            drX = Nothing

        End With

        ' Certificate and key are expected in the per-company subfolder of GlbRUTA_ARCHIVOS_SAT,
        ' with Glb_pass_Key as the key password.
        cRuta = cRuta.Trim + "\" + NetVariables.Glb_Id_Empresa.Trim
        cArchivoCert = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_cer)
        cArchivoKey = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_key)
        cPassKey = NetVariables.Glb_pass_Key

        ' Header, totals and article errors are combined, and any of them ends the function with
        ' one message before the file is written.
        cErroresTotal = cErroresFinal + cErroresArticulos
        If Len(Trim(cErroresTotal)) > 0 Then
            MsgBox(cErroresTotal, MsgBoxStyle.Exclamation, "Se detectaron los siguientes errores :")
            Return False
        Else

            If iErroresPagos > 0 And iErroresPagosImp = 1 Then
                MsgBox("El registro de pago no puede ser timbrado ya que la unica Facturaa tiene metodo de pago PUE ", MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                Return False
            Else
                If iErroresPagos > 0 And iErroresPagosImp > 1 Then
                    MsgBox("Las Siguientes Facturas tienen metodo de pago PUE y no seran incluidas en el complemento de Pago", MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                    MsgBox(Ecabezado_Error, MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                End If

                ' The file is written as <movement>.XML in the folder of the invoice date;
                ' stamping and saving follow only after it succeeds.
                If nCreaCFDI.CreaFacturaXML(ArchivoXML + "\" + sMovmiento.Trim + ".XML", cArchivoKey, cPassKey, cArchivoCert,
                                            cMsgError, "", "", "") = False Then
                    MsgBox("Se encontraron los siguientes Errores:" + vbCrLf + cMsgError, MsgBoxStyle.Exclamation)

                    Return False
                Else
                    MsgBox("Se genero el Xml Correctamente, Se procedera a Timbrar el Archivo", MsgBoxStyle.Information)

                    ' The stamping result is only displayed. GuardarInfoCFDI then reads the same
                    ' file, and for an unstamped file it finds no UUID, returns False and triggers
                    ' the warning.
                    MsgBox(TimbrarXmlv40(bPruebas, ArchivoXML + "\" + sMovmiento.Trim + ".XML"))
                    '   FINALMENTE GUARDA EN BD '
                    If GuardarInfoCFDI(ArchivoXML + "\" + sMovmiento.Trim + ".XML", sMovmiento.Trim + sCliente.Trim, 1, "", "", "", 0) = False Then MsgBox("No se pudo Enviar informacion del timbrado a la BD,Revicelo con su administrador del sistema", MsgBoxStyle.Exclamation, "GuardarInfoCFDI ")
                    Return True
                End If
            End If

        End If

    End Function
    ''' <summary>
    ''' Builds a CFDI for one CLI_EdoCta document whose only concept is generated in the same query,
    ''' with article 000000, quantity 1 and unit ACTIVIDAD. Tax flags come from iva and the
    ''' retention rate, and the document-level taxes repeat that single concept. The file is signed,
    ''' stamped with TimbrarXmlv40 and stored under the document key passed in. Returns False on
    ''' placeholder errors or a builder failure, and True once the file is written.
    ''' </summary>
    Public Function GeneraXML_NCR_NCAv40(ByVal sMovmiento As String, ByVal sCliente As String, ByVal bPruebas As Boolean) As Boolean
        Dim Sql As String
        Dim drX As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand
        Dim cRuta As String = NetVariables.GlbRUTA_ARCHIVOS_SAT ' Path de archivos .cer y .key
        Dim cArchivoCert As String = ""
        Dim cArchivoKey As String = ""
        Dim cPassKey As String = ""
        Dim cMsgError As String = ""
        Dim cErrores As String = ""
        Dim cRutaCer As String = ""
        Dim Cve_Documento As String = ""
        Dim Cve_Factura As String = ""
        Dim FechaGenerado As Date
        Dim V_FormaDePago As String = ""
        Dim c_TipoDeComprobante As String = ""
        Dim SubTotal_ As Double = 0
        Dim Total_ As Double = 0
        Dim ICTReaunoPago_ As String = ""
        Dim dTotal_pago As Double = 0
        Dim eMail_ As String = ""
        Dim TipoDeComprobante_ As String
        Dim c_MetodoPago As String = ""
        Dim V_MetodoPago As String = ""
        Dim c_LugarDeExpedicion As String = ""
        Dim SerieFiscal As String = ""
        Dim V_TCambio As String = ""
        Dim V_Descuento As String = ""
        Dim V_DescuentoArt As Double = 0
        Dim V_DctoEspecial As String = ""
        Dim c_Moneda As String = ""
        Dim V_RFCBancoOrigen As String = ""
        Dim V_CtaOrdenante As String = ""
        Dim FChacreacion As Nullable(Of Date) = Nothing
        Dim v_RFC_E As String = ""
        Dim v_RazonSocial_E As String = ""
        Dim v_c_Regimenfiscal As String = ""
        Dim v_RFC_Cliente As String = ""
        Dim v_RazonSocial_Cliente As String = ""
        Dim v_UsoCFDI_R As String = ""
        Dim c_CPostal_R As String = ""
        Dim c_RegimenFiscal_R As String = ""
        Dim ArchivoXML As String
        Dim v_codigopostal_exp As String = ""
        Dim dCantidad As Decimal = 0
        Dim v_UnidadVta As String = ""
        Dim v_c_ClaveUnidad As String
        Dim v_Concepto As String = ""
        Dim v_c_ClaveProdServ As String
        Dim V_ImporteAbono As Double = 0
        Dim v_Importe As Double = 0
        Dim v_Articulo As String = ""
        Dim bAplicaTras_art As Boolean
        Dim v_impuesto_art As Double
        Dim c_tipofactor_art, c_tasa_art As String
        Dim c_impuesto_art As String = "002"
        Dim ImporteArticulo As Double
        Dim b_Ret_art As Boolean
        Dim iimp_ret_art As Double
        Dim c_tipofactorR_art, c_tasaR_art As String
        Dim c_impuestoR_art As String = "001"
        Dim ImporteArticuloR As Double
        Dim bPeds As Boolean
        Dim c_Exportacion As String = "01"
        Dim bCFDI_Rel As Boolean
        Dim V_c_ObjImpuesto As String = ""
        Dim sConceptoExtra1 As String = ""
        Dim sConceptoExtra2 As String = ""
        Dim sConceptoExtra3 As String = ""
        Dim sConceptoExtra4 As String = ""
        Dim sConceptoExtra5 As String = ""
        Dim V_TotalRetencionesIVAPago As Double = 0
        Dim V_TotalRetencionesISRPago As Double = 0
        Dim V_TotalRetencionesIEPSPago As Double = 0
        Dim V_TotalTrasladosBaseIVA16Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA16Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA8Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA8Pago As Double = 0
        Dim V_TotalTrasladosBaseIVA0Pago As Double = 0
        Dim V_TotalTrasladosImpuestoIVA0Pago As Double = 0
        Dim V_TotalTrasladosBaseIVAExentoPago As Double = 0
        Dim V_ImporteTotal As Double = 0
        Dim cErroresTotal As String = ""
        Dim cErroresFinal As String = ""
        Dim Error_al_Timbrar1 As String = ""
        Dim nCreaCFDI As New CFDI_x4()
        Dim D_Pedimentos() As String
        Dim cUUID_Rel As String() = {}
        Dim Ecabezado_Error As String = ""
        Dim iErroresPagos As Integer = 0
        Dim iErroresPagosImp As Integer = 0

        ArchivoXML = NetVariables.Glb_URL_COMPROBANTES.Trim + "\V4\" + NetVariables.Glb_Id_Empresa

        '       TOMAR SÓLO EL DOCUMENTO         '
        Sql = "   select  F.Cve_Documento , Coalesce((select c_TipoComprobante from Cli_TipoDoctos D Where D.tipo= F.tipoDoc and D.id_empresa=F.id_empresa ),'X') as c_TipoDeComprobante,  f.numero as folio ,f.fecha, "
        Sql = Sql & " coalesce(f.c_FormaPago,'X') as c_FormaPago,coalesce(f.c_MetodoPago,'X') as c_MetodoPago  , f.importe as subtotal,f.total,f.tipodoc  as tipodocto, Coalesce(f.NoCtaPago,'')as NoCtaPago   , "
        Sql = Sql & " S.cpostal as c_LugarDeExpedicion, coalesce(E.c_RegimenFiscal,'X') as c_RegimenFiscal, F.SerieFiscal ,F.tcambio,coalesce(F.c_Moneda,'X') as c_Moneda, "
        Sql = Sql & " E.rfc  as RFC_E    , RTRIM(E.EMPRESA) as Nombre_E , RTRIM(F.rfc) as RFC_R, RTRIM(f.Nombre)  as Nombre_R,RTRIM(Coalesce(F.c_RegimenFiscal,'')) as c_RegimenFiscal_R, coalesce(F.c_UsoCFDI,'X') as c_UsoCFDI , "
        Sql = Sql & " Coalesce(f.CPostal_Fiscal,'') as c_CPostal_R,"
        Sql = Sql & " year(f.fecha) as anio,month(f.fecha) as mes,day(f.fecha) as dia   ,"

        '    DETALLE    '
        Sql = Sql & " '000000' articulo,1 as cantidad,concepto,'ACTIVIDAD' AS unidadvta,0 AS precioventa,coalesce(c_ClaveUnidad,'X') as c_ClaveUnidad , "
        ' For documents whose CveTipoDocto is PAGO the concept amount is 0, otherwise the
        ' document's importe. A transfer applies when iva is non-zero, and a retention when the
        ' rate c_TasaR is non-zero rather than the amount.
        Sql = Sql & " coalesce(c_ClaveProdServ,'X') as c_ClaveProdServ ,Case When F.CveTipoDocto ='PAGO' THEN  0 ELSE importe END  ImporteArticulo, case When iva <> 0 then 'TRUE' else 'FALSE' end as  b_t_Impuesto,"
        Sql = Sql & " iva as impuesto, coalesce(c_TipoFactor,'X') as c_TipoFactor,coalesce(c_Tasa,0) as c_Tasa ,coalesce(c_Impuesto,'X') as c_Impuesto, "
        Sql = Sql & " case When c_TasaR <> 0 then 'TRUE' else 'FALSE' end  as  b_r_Impuesto,retencion as impretencion, coalesce(c_TipoFactorR,'X') as c_TipoFactorR,"
        Sql = Sql & " coalesce(c_TasaR,0) as c_TasaR, coalesce(c_ImpuestoR,'X') as c_ImpuestoR ,"
        ' ObjetoImp starts as 01 and is raised to 02 further down when either tax applies.
        Sql = Sql & " '01' c_ObjImpuesto "
        Sql = Sql & " From CLI_EdoCta F inner join Gob_empresas  E on E.id_empresa=F.id_empresa "
        Sql = Sql & " inner join Gob_Rel_DirEmpSuc S on S.id_empresa=E.id_empresa and S.id_sucursal=F.id_sucursal"
        Sql = Sql & " Where F.cve_documento=@cve_documento"

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' The argument is the CLI_EdoCta document key itself; the same value later names the file
        ' and is the key given to GuardarInfoCFDI.
        Cmd.Parameters.AddWithValue("@cve_documento", sMovmiento.Trim)
        drX = Cmd.ExecuteReader
        If drX.HasRows Then

            While drX.Read

                ArchivoXML = ArchivoXML & "\" & drX.Item("anio") & "\" & drX.Item("mes") & "\" & drX.Item("dia")
                Cve_Documento = Trim(drX.Item("Cve_Documento"))
                Cve_Factura = drX.Item("folio").ToString.Trim
                FechaGenerado = FormatDateTime(drX.Item("Fecha"), DateFormat.GeneralDate)
                V_FormaDePago = drX.Item("c_FormaPago").ToString.Trim
                c_MetodoPago = drX.Item("c_MetodoPago").ToString.Trim
                SubTotal_ = drX.Item("subtotal")
                Total_ = drX.Item("Total")
                TipoDeComprobante_ = drX.Item("c_TipoDeComprobante").ToString.Trim
                c_LugarDeExpedicion = drX.Item("c_LugarDeExpedicion").ToString.Trim
                SerieFiscal = drX.Item("SerieFiscal").ToString.Trim
                V_TCambio = drX.Item("tcambio")
                V_Descuento = ""
                V_DescuentoArt = 0
                V_DctoEspecial = ""
                c_Moneda = drX.Item("c_Moneda").ToString.Trim
                V_RFCBancoOrigen = ""
                V_CtaOrdenante = ""

                '   --------------------------------------------------------------   '
                v_RFC_E = drX.Item("RFC_E").ToString.Trim
                v_RazonSocial_E = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_E")))
                v_c_Regimenfiscal = drX.Item("c_RegimenFiscal").ToString.Trim
                v_RFC_Cliente = drX.Item("RFC_R").ToString.Trim
                v_RazonSocial_Cliente = VOficina.RazonSocialV4(Trim(drX.Item("Nombre_R")))

                c_RegimenFiscal_R = drX.Item("c_RegimenFiscal_R").ToString.Trim
                c_CPostal_R = drX.Item("c_CPostal_R").ToString.Trim
                v_UsoCFDI_R = drX.Item("c_UsoCFDI").ToString.Trim

                V_c_ObjImpuesto = drX.Item("c_ObjImpuesto").ToString

                If UCase(Trim(TipoDeComprobante_)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI no especifica c_TipoDeComprobante *" & vbLf
                If UCase(Trim(V_FormaDePago)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_FormaPago *" & vbLf
                If UCase(Trim(c_MetodoPago)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_MetodoPago *" & vbLf
                If UCase(Trim(c_LugarDeExpedicion)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_LugarDeExpedicion *" & vbLf
                If UCase(Trim(c_Moneda)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_Moneda *" & vbLf
                If UCase(Trim(v_c_Regimenfiscal)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_RegimenFiscal *" & vbLf
                If UCase(Trim(c_RegimenFiscal_R)) = "X" Or UCase(Trim(c_RegimenFiscal_R)) = "XXX" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_RegimenFiscal para el Receptor*" & vbLf
                If UCase(Trim(v_UsoCFDI_R)) = "X" Then cErroresFinal = cErroresFinal & " * El CFDI  no especifica c_UsoCFDI *" & vbLf

                '       DETALLE         '
                dCantidad = drX.Item("Cantidad")
                v_c_ClaveUnidad = drX.Item("c_ClaveUnidad").ToString.Trim
                v_UnidadVta = drX.Item("unidadvta").ToString.Trim
                v_Concepto = drX.Item("concepto").ToString.Trim
                v_c_ClaveProdServ = drX.Item("c_ClaveProdServ").ToString.Trim
                ' The concept's unit value is the document subtotal, while its amount is
                ' ImporteArticulo, which is 0 for PAGO documents.
                V_ImporteAbono = drX.Item("subtotal")
                v_Articulo = drX.Item("Articulo").ToString.Trim
                v_Importe = drX.Item("ImporteArticulo")

                bAplicaTras_art = drX.Item("b_t_Impuesto")
                v_impuesto_art = drX.Item("impuesto")
                c_tipofactor_art = drX.Item("c_TipoFactor")
                c_tasa_art = drX.Item("c_Tasa")
                c_impuesto_art = drX.Item("c_Impuesto")
                ImporteArticulo = drX.Item("ImporteArticulo")

                b_Ret_art = drX.Item("b_r_Impuesto")
                iimp_ret_art = drX.Item("impRetencion")
                c_tipofactorR_art = drX.Item("c_TipoFactorR")
                c_tasaR_art = drX.Item("c_TasaR")
                c_impuestoR_art = drX.Item("c_ImpuestoR")
                ImporteArticuloR = drX.Item("ImporteArticulo")

                If UCase(Trim(v_c_ClaveProdServ)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_ClaveProdServ *" & vbLf
                If UCase(Trim(v_c_ClaveUnidad)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_ClaveUnidad *" & vbLf
                If bAplicaTras_art = False Then
                    v_impuesto_art = 0
                    c_tipofactor_art = ""
                    c_tasa_art = ""
                    c_impuesto_art = ""
                    ImporteArticulo = 0
                Else
                    If UCase(Trim(c_tipofactor_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                    If UCase(Trim(c_tasa_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor *" & vbLf
                    If UCase(Trim(c_impuesto_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Impuesto *" & vbLf
                End If

                If b_Ret_art = False Then
                    iimp_ret_art = 0
                    c_tipofactorR_art = ""
                    c_tasaR_art = ""
                    c_impuestoR_art = ""
                    ImporteArticuloR = 0
                Else
                    If UCase(Trim(c_tipofactorR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_TipoFactor Retencion *" & vbLf
                    If UCase(Trim(c_tasaR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Tasa Retencion  *" & vbLf
                    If UCase(Trim(c_impuestoR_art)) = "X" Then cErroresFinal = cErroresFinal & " * Articulo " + v_Articulo + " sin c_Impuesto Retencion *" & vbLf
                End If

            End While
        End If

        If System.IO.Directory.Exists(ArchivoXML) = False Then System.IO.Directory.CreateDirectory(ArchivoXML)
        '   DATOS COMPROBANTE   '
        With nCreaCFDI
            FechaGenerado = FormatDateTime(Date.Now, DateFormat.GeneralDate)
            If Len(Trim(cErroresFinal)) <= 0 Then .Comprobante(SerieFiscal, Cve_Factura, FechaGenerado, V_FormaDePago,
                                                               SubTotal_, Total_, TipoDeComprobante_, c_MetodoPago, c_LugarDeExpedicion,
                                                               c_Exportacion, V_TCambio, V_Descuento, V_DescuentoArt,
                                                               c_Moneda, ICTReaunoPago_)

            '   PREGUNTA SI EXISTEN CFDi relacionados  '
            Sql = "  Select Coalesce(UUID_Rel,'X') as UUID_Rel,Coalesce(c_TipoRelacion,'X') as c_TipoRelacion,"
            Sql = Sql & "  Coalesce((Select Count(c_TipoRelacion)From Cli_CFDI_Relacionados x where x.Cve_Documento=R.Cve_Documento ),0) as Num  "
            Sql = Sql & " From Cli_CFDI_Relacionados R "
            Sql = Sql & " Where R.Cve_Documento like @Cve_Documento + '%'"

            Dim CmdCR As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            CmdCR.Parameters.AddWithValue("@Cve_Documento", Trim(Cve_Documento))
            ' Related CFDIs follow the same prefix match, first-row relation type and error
            ' handling as in the other two generator functions.
            Dim drCR As SqlClient.SqlDataReader = CmdCR.ExecuteReader
            bCFDI_Rel = False
            Dim iControl As Integer = 0
            Dim cTipoRel As String = ""
            Dim cErroresCFDI_Rel As String = ""
            cUUID_Rel = {}
            If drCR.HasRows Then
                While drCR.Read
                    If iControl = 0 Then ReDim cUUID_Rel(drCR.Item("Num") - 1)
                    If UCase(Trim(drCR.Item("UUID_Rel"))) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin UUID *" & vbLf

                    If bCFDI_Rel = False Then
                        bCFDI_Rel = True
                        cTipoRel = drCR.Item("c_TipoRelacion")
                        If UCase(Trim(cTipoRel)) = "X" Then cErroresCFDI_Rel = cErroresCFDI_Rel + " * CFDI Relacionado " + Trim(drCR.Item("UUID_Rel")) + " sin c_TipoRelacion *" & vbLf
                    End If

                    cUUID_Rel(iControl) = Trim(drCR.Item("UUID_Rel"))
                    If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .AgregaCFDIRelacionado(cUUID_Rel(iControl))
                    iControl = iControl + 1
                End While
                If Len(Trim(cErroresCFDI_Rel)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then .CFDIRelacionados(cTipoRel)
            End If
            drCR.Close()
            CmdCR = Nothing
            drCR = Nothing

            '   EMISOR RECEPTOR    '
            If Len(Trim(cErroresFinal)) <= 0 Then
                .AgregaEmisor(v_RFC_E, v_RazonSocial_E, v_c_Regimenfiscal, "")

                .AgregaReceptor(v_UsoCFDI_R, v_RFC_Cliente, v_RazonSocial_Cliente, c_CPostal_R, c_RegimenFiscal_R, "", "")
            End If

            If Len(Trim(cErroresFinal)) <= 0 And Len(Trim(cErroresFinal)) <= 0 Then

                ' The taxes for the single concept reach the builder before the one AgregaConcepto
                ' call for this document.
                If bAplicaTras_art = True Or b_Ret_art = True Then V_c_ObjImpuesto = "02"

                If bAplicaTras_art = True Then .AgregaImpuestoTrasladoDelProducto(c_impuesto_art, ImporteArticulo, v_impuesto_art, c_tasa_art, c_tipofactor_art)

                If b_Ret_art = True Then .AgregaImpuestoRetenidoDelProducto(c_impuestoR_art, ImporteArticuloR, iimp_ret_art, c_tasaR_art, c_tipofactorR_art)

                .AgregaConcepto(v_c_ClaveProdServ, dCantidad, v_c_ClaveUnidad, v_UnidadVta, v_Concepto,
                                V_ImporteAbono, v_Importe, V_c_ObjImpuesto, v_Articulo, V_DescuentoArt, False, D_Pedimentos,
                                sConceptoExtra1, sConceptoExtra2, sConceptoExtra3, sConceptoExtra4, sConceptoExtra5, Nothing)

            End If

            ' The document-level totals repeat the concept's own tax: the transfer base and
            ' amount, or the retention amount, are rounded to two decimals through FormatNumber
            ' and converted back to Double before being added.
            If bAplicaTras_art = True Then
                '   Dejar sólo dos decimales para el total de los impuestos
                v_Importe = FormatNumber(v_Importe, 2)
                v_impuesto_art = FormatNumber(v_impuesto_art, 2)
                .AgregaImpuestoTraslado(c_impuesto_art, v_Importe, v_impuesto_art, c_tasa_art, c_tipofactor_art, 2)
            End If

            If b_Ret_art = True Then
                '   Dejar sólo dos decimales para el total de los impuestos
                iimp_ret_art = FormatNumber(iimp_ret_art, 2)
                .AgregaImpuestoRetenido(c_impuestoR_art, iimp_ret_art, 2)
            End If

        End With

        '           CONFIRMACIÓN, DIRECTORIOS, ETC.         '
        cRuta = cRuta.Trim + "\" + NetVariables.Glb_Id_Empresa.Trim
        cArchivoCert = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_cer)
        cArchivoKey = IO.Path.Combine(cRuta, NetVariables.Glb_Archivo_key)
        cPassKey = NetVariables.Glb_pass_Key

        '            !!!            ERRORES CONSIDERADOS FINALES         !!!         '
        cErroresTotal = cErroresFinal + Error_al_Timbrar1
        ' Any collected error ends the function with one message before the file is written.
        If Len(Trim(cErroresTotal)) > 0 Then
            MsgBox(cErroresTotal, MsgBoxStyle.Exclamation, "Se detectaron los siguientes errores :")
            Return False
        Else
            If iErroresPagos > 0 And iErroresPagosImp = 1 Then
                MsgBox("El registro de pago no puede ser timbrado ya que la unica Factura tiene metodo de pago PUE ", MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                Return False
            Else
                If iErroresPagos > 0 And iErroresPagosImp > 1 Then
                    MsgBox("Las Siguientes Facturas tienen metodo de pago PUE y no seran incluidas en el complemento de Pago", MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                    MsgBox(Ecabezado_Error, MsgBoxStyle.Exclamation, "Informacion de Registro Pago")
                End If
                If nCreaCFDI.CreaFacturaXML(ArchivoXML + "\" + sMovmiento.Trim + ".XML", cArchivoKey, cPassKey, cArchivoCert,
                                            cMsgError, "", "", "") = False Then
                    MsgBox("Se encontraron los siguientes Errores:" + vbCrLf + cMsgError, MsgBoxStyle.Exclamation)
                    Return False
                Else
                    MsgBox("Se genero el Xml Correctamente, Se procedera a Timbrar el Archivo", MsgBoxStyle.Information)

                    ' The stamping result is only displayed. GuardarInfoCFDI then reads the same
                    ' file under the document key, and a missing UUID makes it return False and
                    ' show the warning.
                    MsgBox(TimbrarXmlv40(bPruebas, ArchivoXML + "\" + sMovmiento.Trim + ".XML"))
                    '   FINALMENTE GUARDA EN BD '
                    If GuardarInfoCFDI(ArchivoXML + "\" + sMovmiento.Trim + ".XML", sMovmiento.Trim, 1, "", "", "", 0) = False Then MsgBox("No se pudo Enviar informacion del timbrado a la BD,Revicelo con su administrador del sistema", MsgBoxStyle.Exclamation, "GuardarInfoCFDI ")
                    Return True
                End If
            End If
        End If

    End Function
End Module
