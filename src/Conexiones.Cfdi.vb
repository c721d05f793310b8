Imports System.Data.SqlClient

''' <summary>
''' CFDI data access: the readers of the payment-complement procedures, the temporary UUID of the
''' test mode, and the CFDI de traslado of a transfer (its record and its XML).
''' </summary>
Partial Public Module Conexiones

    Private Function LectorCfdi(ByVal Sp As String, ParamArray Valores() As Object) As SqlDataReader
        Dim cmd As New SqlCommand(Sp, Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        Dim nombres() As String = {"@Cve_Documento", "@Cve_DocumentoDR"}
        For i = 0 To Valores.Length - 1
            cmd.Parameters.AddWithValue(nombres(i), Valores(i))
        Next
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>Header and concept of a payment (CFDI_SP_ReporteCFDI_PAGOS).</summary>
    Public Function CFDI_SP_ReporteCFDI_PAGOS(ByVal sMovimiento As String) As SqlDataReader
        Return LectorCfdi("CFDI_SP_ReporteCFDI_PAGOS", sMovimiento)
    End Function

    ''' <summary>The documents a payment settles.</summary>
    Public Function CFDI_SP_ReporteCFDI_PAGOS_DR(ByVal sMovimiento As String) As SqlDataReader
        Return LectorCfdi("CFDI_SP_ReporteCFDI_PAGOS_DR", sMovimiento)
    End Function

    ''' <summary>The taxes of one settled document.</summary>
    Public Function CFDI_SP_ReporteCFDI_PAGOS_IMP_DRxDoc(ByVal sMovimiento As String, ByVal sCve_DocumentoDR As String) As SqlDataReader
        Return LectorCfdi("CFDI_SP_ReporteCFDI_PAGOS_IMP_DRxDoc", sMovimiento, sCve_DocumentoDR)
    End Function

    ''' <summary>The taxes of the whole payment.</summary>
    Public Function CFDI_SP_ReporteCFDI_PAGOS_Imp_P(ByVal sMovimiento As String) As SqlDataReader
        Return LectorCfdi("CFDI_SP_ReporteCFDI_PAGOS_Imp_P", sMovimiento)
    End Function

    ''' <summary>A new UUID for the test mode (CLI_SP_UUID_Temp).</summary>
    Public Function CLI_SP_UUID_Temp() As String
        Using cmd As New SqlCommand("CLI_SP_UUID_Temp", Glb_cnnServer)
            cmd.CommandType = CommandType.StoredProcedure
            Return cmd.ExecuteScalar().ToString
        End Using
    End Function

    ''' <summary>
    ''' Creates the CFDI de traslado record of a posted movement (iOpc 0 without Carta Porte, 1 with
    ''' the data FrmTrasladoCartaPorte saved) and links it to the movement (movtosinvent.
    ''' CFDI_Traslado). The open transfers grid that shows the movement gets the new key in its
    ''' current row, so that building its XML right after finds it.
    ''' </summary>
    Public Function CFDI_INSERTAR_TRASLADO(ByVal sCliente As String, ByVal sMovimiento As String, ByVal iOpc As Integer, ByVal sTipo As String) As Boolean
        Dim sMovimientoCfdi As String
        Try
            Using cmd As New SqlCommand("CFDI_SP_Insertar_Traslado", Glb_cnnServer)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
                cmd.Parameters.AddWithValue("@Movimiento", Trim(sMovimiento))
                cmd.Parameters.AddWithValue("@Id_Cliente", Trim(sCliente))
                cmd.Parameters.AddWithValue("@iOpc", iOpc)
                cmd.Parameters.AddWithValue("@Tipo", Trim(sTipo))
                cmd.Parameters.AddWithValue("@Id_Usuario", Glb_Usuario)
                sMovimientoCfdi = cmd.ExecuteScalar().ToString
            End Using
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( CFDI_INSERTAR_TRASLADO )")
            Return False
        End Try
        For Each f As Form In Application.OpenForms
            For Each c In f.Controls.Find("GridEnviados", True)
                Dim g = DirectCast(c, DataGridView)
                If g.CurrentRow IsNot Nothing AndAlso g.Columns.Contains("ColMovimiento_CFDI_Traslado") AndAlso
                   Trim(g.CurrentRow.Cells("ColEMovimiento").Value) = Trim(sMovimiento) Then
                    g.CurrentRow.Cells("ColMovimiento_CFDI_Traslado").Value = sMovimientoCfdi
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Builds the CFDI de traslado (type T, currency XXX, the company as issuer and receiver, one
    ''' concept a line of the movement, and the Carta Porte 2.0 complement when the record has it),
    ''' seals it with the company's CSD, stamps it with the PAC and stores the stamped XML in the
    ''' record and in the movement. The file goes to Glb_URL_COMPROBANTES\V4\empresa\traslados.
    ''' </summary>
    Public Function CFDI_CREAR_XML_TCP(ByVal sMovimientoCfdi As String) As Boolean
        Dim cfdi As New CFDI_x4()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("CFDI_SP_Traslado_Datos", Glb_cnnServer)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@Movimiento_CFDI", Trim(sMovimientoCfdi))
            da.Fill(dt)
        End Using
        If dt.Rows.Count = 0 Then
            MsgBox("No existe el registro de traslado " & sMovimientoCfdi, MsgBoxStyle.Exclamation, "CFDI Traslado")
            Return False
        End If
        Dim r = dt.Rows(0)
        cfdi.Comprobante(r("Serie").ToString, r("Folio").ToString, r("Fecha"), "", 0, 0, "T", "", r("CPostal").ToString, "01", 0, "", 0, "XXX")
        cfdi.AgregaEmisor(r("Rfc").ToString, VOficina.RazonSocialV4(r("Nombre").ToString), r("c_RegimenFiscal").ToString)
        cfdi.AgregaReceptor("S01", r("Rfc").ToString, VOficina.RazonSocialV4(r("Nombre").ToString), r("CPostal").ToString, r("c_RegimenFiscal").ToString)
        For Each d As DataRow In dt.Rows
            cfdi.AgregaConcepto(d("c_ClaveProdServ").ToString, d("Cantidad").ToString, d("c_ClaveUnidad").ToString, d("UnidadVta").ToString,
                                d("Descripcion").ToString, "0", "0", "01", d("Articulo").ToString)
        Next
        If CBool(r("ConCartaPorte")) Then AgregaCartaPorteTraslado(cfdi, dt)

        Dim ruta = IO.Path.Combine(Glb_URL_COMPROBANTES, "V4", Glb_Id_Empresa, "traslados")
        IO.Directory.CreateDirectory(ruta)
        ruta = IO.Path.Combine(ruta, Trim(sMovimientoCfdi) & ".xml")
        Dim rutaCsd = IO.Path.Combine(GlbRUTA_ARCHIVOS_SAT, Glb_Id_Empresa)
        Dim errores As String = ""
        If Not cfdi.CreaFacturaXML(ruta, IO.Path.Combine(rutaCsd, Glb_Archivo_key), Glb_pass_Key, IO.Path.Combine(rutaCsd, Glb_Archivo_cer), errores, "", "") Then
            MsgBox("No se pudo sellar el CFDI de traslado:" & vbCrLf & errores, MsgBoxStyle.Exclamation, "CFDI Traslado")
            Return False
        End If
        If TimbrarXmlv40(False, ruta) = "" Then Return False
        Return GuardaXmlTraslado(sMovimientoCfdi, ruta)
    End Function

    ''' <summary>Stores a stamped traslado XML in its record and movement, and in the CFDI store.</summary>
    Public Function GuardaXmlTraslado(ByVal sMovimientoCfdi As String, ByVal Ruta As String) As Boolean
        Using cmd As New SqlCommand("CFDI_SP_Guarda_XML_Traslado", Glb_cnnServer)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@Movimiento_CFDI", Trim(sMovimientoCfdi))
            cmd.Parameters.AddWithValue("@XML", IO.File.ReadAllText(Ruta))
            cmd.ExecuteNonQuery()
        End Using
        Return GuardarInfoCFDI(Ruta, Trim(sMovimientoCfdi), 1, "", "", "", 0)
    End Function

    ''' <summary>The Carta Porte 2.0 complement of a traslado: origin and destination branch, goods, truck and driver.</summary>
    Private Sub AgregaCartaPorteTraslado(ByVal cfdi As CFDI_x4, ByVal dt As DataTable)
        Dim r = dt.Rows(0)
        Dim salida As Date = r("Fecha")
        cfdi.AgregaCartaPorteUbicacionDomicilio20("", "", "", "", "", "", "", "", "MEX", r("CPostal").ToString)
        cfdi.AgregaCartaPorteUbicacion20("Origen", "OR000001", r("Rfc").ToString, "", "", "", "", "", "", salida, "", 0)
        cfdi.AgregaCartaPorteUbicacionDomicilio20("", "", "", "", "", "", "", "", "MEX", r("CPostalDestino").ToString)
        cfdi.AgregaCartaPorteUbicacion20("Destino", "DE000001", r("Rfc").ToString, "", "", "", "", "", "", salida.AddDays(1), "", CDbl(r("DistanciaRecorrida")))
        Dim peso As Double = 0
        For Each d As DataRow In dt.Rows
            cfdi.AgregaCartaPorteMercancia20(d("c_ClaveProdServ").ToString, "", d("Descripcion").ToString, CDbl(d("Cantidad")), d("c_ClaveUnidad").ToString,
                                             d("UnidadVta").ToString, "", "", "", "", "", CDbl(d("PesoEnKg")), "0", False, "", "", "")
            peso += CDbl(d("PesoEnKg"))
        Next
        cfdi.AgregaCartaPorteMercanciasAutotransporteIdentificacionVehicular20(r("ConfigVehicular").ToString, r("PlacaVM").ToString, CInt(r("AnioModeloVM")))
        cfdi.AgregaCartaPorteMercanciasAutotransporteSeguros20(r("AseguraRespCivil").ToString, r("PolizaRespCivil").ToString, "", "", "", "", "")
        cfdi.AgregaCartaPorteMercanciasAutotransporte20(r("PermSCT").ToString, r("NumPermisoSCT").ToString)
        cfdi.AgregaCartaPorteMercancias20(peso, "KGM", 0, dt.Rows.Count, 0)
        cfdi.AgregaCartaPorteTiposFigura20("01", r("RFCOperador").ToString, r("NumLicencia").ToString, r("NombreOperador").ToString, "", "")
        cfdi.CartaPorte20("No", "", "", "", CDbl(r("DistanciaRecorrida")))
    End Sub

    ''' <summary>Saves the Carta Porte data of a traslado record (FrmTrasladoCartaPorte).</summary>
    Public Sub GuardaCartaPorteTraslado(ByVal sMovimiento As String, ByVal Datos As Dictionary(Of String, Object))
        Using cmd As New SqlCommand("CFDI_SP_Guarda_CartaPorte_Traslado", Glb_cnnServer)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@Movimiento", Trim(sMovimiento))
            For Each kv In Datos
                cmd.Parameters.AddWithValue("@" & kv.Key, kv.Value)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Module
