''' <summary>
''' The program's globals: the user, company and branch of the session, the choices that the
''' pickers hand back, and the settings that reports and CFDI read. Set at start by MdiPrincipal.
''' </summary>
Public Module NetVariables

    ' Session: user, company and branch (MdiPrincipal sets them at start).
    Public Glb_Usuario As String = ""
    Public Glb_Id_Usuario As Integer
    Public Glb_TipoPerfil As String = ""
    Public Glb_GrupoUsuario As String = ""
    Public Glb_Id_Empresa As String = ""
    Public Glb_Id_Sucursal As String = ""
    Public Glb_Alm_Ver_Costos As String = "SI"
    Public Glb_TipoSucursales_Almacen As String = "ALMACEN"
    Public Glb_TipoSucursales_Clientes As String = "CLIENTES"

    ' Company data (DatosEmpresa fills them).
    Public GLb_NombreEmpresa As String = ""
    Public Glb_DomicilioEmpresa As String = ""
    Public Glb_CiudadEdoPaisEmpresa As String = ""
    Public Glb_Rfc_Empresa As String = ""
    Public Glb_TelefonoEmpresa As String = ""

    ' Reports.
    Public GlbRutaAccesoReportes As String = ""
    Public GlbXmlRutaAccesoReportes As String = ""
    Public Glb_Modulo As String = ""
    Public Glb_Prefijo_Reporte As String = ""
    Public NombreReporteCrystal As String = ""

    ' Picker results.
    Public Glb_Articulo As String = ""
    Public Glb_NombreArticulo As String = ""
    Public Glb_EstatusArticulo As String = ""
    Public Glb_IdCliente As String = ""
    Public Glb_NombreCliente As String = ""
    Public Glb_Proveedor As String = ""
    Public Glb_EstatusProveedor As String = ""
    Public Glb_SelPedimento As String = ""
    Public Glb_c_ClaveProdServ As String = ""
    Public Glb_c_ClaveDescipcion As String = ""
    Public Glb_DivisionArt As String = ""
    Public Glb_DeptoArt As String = ""
    Public Glb_FamiliaArt As String = ""
    Public Glb_NomDivisionArt As String = ""
    Public Glb_NomDeptoArt As String = ""
    Public Glb_NomFamiliaArt As String = ""

    ' Supervisor override and its audit record (frmSupervisor sets them).
    Public Supervisor As String = "NO"
    Public Glb_Reg_TipoPermiso As String = ""
    Public Glb_Reg_Tabla As String = ""
    Public Glb_Reg_Forma As String = ""
    Public Glb_Reg_Razon As String = ""
    Public Glb_Reg_Supervisor As String = ""

    ' Transfers.
    Public glb_iAccionTraspasos As Integer
    Public glb_sMovimientoTraRec As String = ""

    ' CFDI and PAC.
    Public GlbRUTA_ARCHIVOS_SAT As String = ""
    Public Glb_URL_COMPROBANTES As String = ""
    Public Glb_Archivo_cer As String = ""
    Public Glb_Archivo_key As String = ""
    Public Glb_pass_Key As String = ""
    Public Glb_user_PAC As String = ""
    Public Glb_pwd_PAC As String = ""
    Public Glb_host_PAC As String = ""
    Public Glb_server_path_PAC As String = ""
    Public Glb_Url_endpoint_SAT As String = ""
    Public Glb_Rfc_E_Cfdi As String = ""
    Public Glb_Rfc_R_Cfdi As String = ""
    Public Glb_Email_E_Cfdi As String = ""
    Public Glb_Email_R_Cfdi As String = ""
    Public Glb_Total_Cfdi As Decimal
    Public Glb_Tipo_Cfdi As String = ""
    Public Glb_cMotivoCANC_CFDI As String = ""
    Public Glb_UUID_Rel_CFDI As String = ""
    Public Glb_iCFDI_Cancelado As Integer
    Public Glb_sCveDocumentoFacturaRel As String = ""
    Public Glb_sUUIDRel As String = ""

    ' Workshop orders.
    Public GlbTipoPedido As String = ""

End Module
