Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' The main window: the companies in CboEmpresas (the current one is Glb_Id_Empresa) and a menu
''' that opens each form of the program as an MDI child.
''' </summary>
Public Class MdiPrincipal

    Private Sub MdiPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniciaSesion()
        AgregaMenus()
    End Sub

    ''' <summary>
    ''' Sets the user, company and branch of the session from the program's settings and the
    ''' database, and lists the companies.
    ''' </summary>
    Public Sub IniciaSesion()
        ' Missing settings (Nothing) fall back to the defaults, but a setting present with an
        ' empty value stays empty: no Usuario key gives "ADMIN", while an empty Usuario value
        ' gives "".
        Glb_Usuario = If(ConfigurationManager.AppSettings("Usuario"), "ADMIN")
        Glb_Id_Sucursal = If(ConfigurationManager.AppSettings("Sucursal"), "MATRIZ")
        GlbRutaAccesoReportes = If(ConfigurationManager.AppSettings("RutaReportes"), "Reportes")
        ' The XML reports read the same folder as the other reports, so changing RutaReportes
        ' moves both.
        GlbXmlRutaAccesoReportes = GlbRutaAccesoReportes
        ' Glb_cnnServer must already be open, because ExecuteReader does not open the connection;
        ' the user's profile type comes from Gob_Perfiles through the user's Id_Perfil.
        Using cmd As New SqlCommand("SELECT U.Id, P.Tipo, U.Grupo, U.Alm_Ver_Costos FROM Gob_Usuarios U " &
                                    "INNER JOIN Gob_Perfiles P ON P.Id = U.Id_Perfil WHERE U.Usuario = @Usuario", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Glb_Usuario)
            Using dr = cmd.ExecuteReader()
                ' Only the first matching row is read. When the user is not found, the session
                ' globals keep the values they had, which at start are their declared defaults, so
                ' Glb_Alm_Ver_Costos stays "SI".
                If dr.Read() Then
                    Glb_Id_Usuario = CInt(dr("Id"))
                    Glb_TipoPerfil = Trim(dr("Tipo").ToString)
                    Glb_GrupoUsuario = Trim(dr("Grupo").ToString)
                    Glb_Alm_Ver_Costos = Trim(dr("Alm_Ver_Costos").ToString)
                End If
            End Using
        End Using
        ' The company must be chosen only after the combo is filled, because the next lines pick
        ' from its Items.
        pubRellenarCboEmpresas(CboEmpresas, False)
        Dim empresa = If(ConfigurationManager.AppSettings("Empresa"), "")
        ' The Empresa setting wins when it is one of the listed companies, otherwise the first
        ' listed one is used, and an empty combo gives "". Setting Text to a listed item selects
        ' it, which raises SelectedIndexChanged and so sets the session company.
        CboEmpresas.Text = If(CboEmpresas.Items.Contains(empresa), empresa, If(CboEmpresas.Items.Count > 0, CboEmpresas.Items(0).ToString, ""))
        LblUsuario.Text = "Usuario: " & Glb_Usuario & "  Sucursal: " & Glb_Id_Sucursal
    End Sub

    Private Sub CboEmpresas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboEmpresas.SelectedIndexChanged
        ' Forms opened afterwards read Glb_Id_Empresa, so each change of the combo switches the
        ' company for every later query that uses it, including the supplier catalogues of
        ' CatalogoController.
        Glb_Id_Empresa = CboEmpresas.Text
        DatosEmpresa(Glb_Id_Empresa)
    End Sub

    ''' <summary>Shows a form as an MDI child, or brings it to the front when it is open.</summary>
    Public Sub AbreForma(ByVal Forma As Form)
        ' The parent is set only on a form that is not showing yet. An open child keeps its
        ' parent, and the rest of the method just brings it forward.
        If Not Forma.Visible Then Forma.MdiParent = Me
        ' A form that closes itself in its own Load (after its message) is closed once shown: Mono's
        ' MDI window fails on a child closed while it is being created.
        Dim Cerrar = False
        ' While the handler is attached, any attempt to close the form is cancelled and remembered
        ' in Cerrar instead.
        Dim Aplaza As FormClosingEventHandler = Sub(s, e)
                                                    e.Cancel = True
                                                    Cerrar = True
                                                End Sub
        AddHandler Forma.FormClosing, Aplaza
        ' Show runs the form's Load before returning, so a Close called inside Load reaches the
        ' handler above.
        Forma.Show()
        ' The handler is removed right after Show, so later closes by the user or by the form
        ' itself are not cancelled.
        RemoveHandler Forma.FormClosing, Aplaza
        If Cerrar Then Forma.Close() Else Forma.BringToFront()
    End Sub

    Private Sub Agrega(ByVal Menu As ToolStripMenuItem, ByVal Texto As String, ByVal Abre As Action)
        ' Abre runs on every click, not once when the menu is built. An entry whose lambda uses
        ' New therefore gets a fresh form each time.
        Menu.DropDownItems.Add(Texto, Nothing, Sub() Abre())
    End Sub

    ''' <summary>
    ''' Opens a dialog that its callers fill before showing it: the user types the key into the
    ''' dialog's box. A case's dialog also gets the case's customer and creator.
    ''' </summary>
    Private Sub AbreConClave(ByVal Forma As Form, ByVal Caja As String, ByVal Titulo As String)
        ' InputBox returns "" when the user cancels, so cancelling and typing only spaces both end
        ' here without opening the form.
        Dim Clave = Trim(InputBox(Titulo, Forma.Text))
        If Clave = "" Then Exit Sub
        ' The form must contain a control named Caja. Find searches nested containers too, and the
        ' first match receives the typed key before the form's Load runs.
        Forma.Controls.Find(Caja, True)(0).Text = Clave
        ' Only the case-status dialog gets the extra lookup. The other dialogs are opened with
        ' just the key in their box.
        If TypeOf Forma Is frmCerrarCasoCRM Then
            ' The LEFT JOIN keeps the case when its creator is not in Gob_Users. The creator's Id
            ' is then DBNull, and ToString writes "" into both creator boxes.
            Using cmd As New SqlCommand("SELECT C.id_Cliente, U.Id FROM CrmCasos C LEFT JOIN Gob_Usuarios U ON U.Usuario = C.id_Usuario WHERE C.FolioCaso = @Folio", Glb_cnnServer)
                cmd.Parameters.AddWithValue("@Folio", Clave)
                Using dr = cmd.ExecuteReader()
                    If dr.Read() Then
                        ' When the folio matches no case, these boxes stay as the dialog left
                        ' them, and the dialog still opens with the typed folio.
                        CType(Forma, frmCerrarCasoCRM).txtIdCliente.Text = dr(0).ToString
                        CType(Forma, frmCerrarCasoCRM).txtId_Genera.Text = dr(1).ToString
                        CType(Forma, frmCerrarCasoCRM).txtGeneraCaso.Text = dr(1).ToString
                    End If
                End Using
            End Using
        End If
        ' The dialog goes through AbreForma like any other child, so a dialog that closes itself
        ' in Load after rejecting the key is closed once shown.
        AbreForma(Forma)
    End Sub

    ''' <summary>One entry a form, grouped by part.</summary>
    Private Sub AgregaMenus()
        ' articles and catalogues
        Agrega(MnuCatalogos, "Articulos", Sub() AbreForma(frmArticulos))
        ' Entries without New use the form's default instance. A second click finds it visible and
        ' only brings it forward, and after it is closed the next click gets a new default
        ' instance.
        Agrega(MnuCatalogos, "Articulos sin Inventario", Sub() AbreForma(frmArticulosSinInv))
        Agrega(MnuCatalogos, "Articulos de Produccion", Sub() AbreForma(frmArticulosProd))
        ' This one is modal and owned by the main window rather than an MDI child, so the menu
        ' waits until it is closed.
        Agrega(MnuCatalogos, "Nuevo Articulo Rapido", Sub() frmNuevoArticulo.ShowDialog(Me))
        Agrega(MnuCatalogos, "Marcas", Sub() AbreForma(FrmMarcas))
        Agrega(MnuCatalogos, "Divisiones", Sub() AbreForma(frmAbcDivisiones))
        Agrega(MnuCatalogos, "Departamentos", Sub() AbreForma(frmAbcDeptos))
        Agrega(MnuCatalogos, "Familias", Sub() AbreForma(frmAbcFamilias))
        ' transfers
        Agrega(MnuAlmacen, "Traspasos entre Almacenes", Sub() AbreForma(FrmTraspasos))
        Agrega(MnuAlmacen, "Traspasos (Todo Tipo de Sucursal)", Sub() AbreForma(FrmTraspasosTodoTipoSuc))
        Agrega(MnuAlmacen, "Traspasos Recibidos", Sub() AbreForma(FrmTraspasosRecibidos))
        ' receipts, adjustments, returns, counts
        Agrega(MnuAlmacen, "Recepcion de Ordenes de Compra", Sub() AbreForma(frmRececpionPedidos))
        Agrega(MnuAlmacen, "Entradas por Ajuste", Sub() AbreForma(frmEntradaPorAjuste))
        Agrega(MnuAlmacen, "Devoluciones a Proveedor", Sub() AbreForma(frmDevolucion_Proveedor))
        Agrega(MnuAlmacen, "Salidas de Almacen", Sub() AbreForma(FrmSalidas))
        Agrega(MnuAlmacen, "Movimientos Diarios de Almacen", Sub() AbreForma(frmMovtosDiariosAlmacen))
        Agrega(MnuAlmacen, "Inventarios Fisicos vs Sistema", Sub() AbreForma(frmInvFisicos))
        ' delivery orders
        Agrega(MnuReparto, "Ordenes de Reparto", Sub() AbreForma(frmOrdenReparto))
        Agrega(MnuReparto, "Facturas en Reparto", Sub() AbreForma(frmFacturasRepartoA))
        Agrega(MnuReparto, "Repartidores", Sub() AbreForma(frmAbc_Repartidores))
        ' deliveries, trips, delivery settings
        Agrega(MnuReparto, "Entregas del día", Sub() AbreForma(New frmEntregasPrincipal))
        Agrega(MnuReparto, "Nueva solicitud de optimización", Sub() AbreForma(New frmEntregasNueva))
        Agrega(MnuReparto, "Autorización de solicitudes", Sub() AbreForma(New frmEntregasParcialAutorizacion))
        Agrega(MnuReparto, "Salidas", Sub() AbreForma(New frmSalidasPrincipal))
        Agrega(MnuReparto, "Configuración de reparto", Sub() AbreForma(New frmConfiguracionOpciones))
        Agrega(MnuReparto, "Vehículos de renta", Sub() AbreForma(New frmVehiculosRenta))
        Agrega(MnuReparto, "Vehículo de reparto", Sub()
                                                       ' Cancelling gives "" and non-numeric text opens
                                                       ' nothing. IsNumeric accepts decimals, which CInt
                                                       ' rounds with banker's rounding: "12.5" opens
                                                       ' vehicle 12 and "13.5" opens vehicle 14.
                                                       Dim id = InputBox("Número del vehículo (activo fijo)", "Vehículo de reparto")
                                                       If IsNumeric(id) Then AbreForma(New FrmDimensionesReparto(CInt(id)))
                                                   End Sub)
        Agrega(MnuReparto, "Domicilio de almacén", Sub() AbreForma(New frmModificaDomicilioAlmacen))
        ' delivery reports
        Agrega(MnuReparto, "Reporte de Costos de Reparto", Sub() AbreForma(frmReparto))
        Agrega(MnuReparto, "Reporte de Periodos de Entrega", Sub() AbreForma(frmReportePeriodosEntrega))
        ' Carta Porte
        Agrega(MnuCartaPorte, "Carta Porte", Sub() AbreForma(frmAbcCartaPorte))
        ' CFDI
        ' stock reports and kardex
        Agrega(MnuReportes, "Análisis de inventarios", Sub() AbreForma(FrmAnalisisInventarios))
        Agrega(MnuReportes, "Artículos en tránsito", Sub() AbreForma(FrmArticulosEnTransito))
        Agrega(MnuReportes, "Artículos de lento movimiento", Sub() AbreForma(FrmArticulosLentoMvto))
        Agrega(MnuReportes, "Artículos sin movimiento", Sub() AbreForma(FrmArticulosSinMovto))
        Agrega(MnuReportes, "Máximos y mínimos", Sub() AbreForma(FrmMaxMin))
        Agrega(MnuReportes, "Existencias de artículos sin inventario", Sub() AbreForma(frmExistenciasSinInv))
        Agrega(MnuReportes, "Existencias por pedimento", Sub() AbreForma(frmExistenciasxPedimento))
        Agrega(MnuReportes, "Existencias por sucursal", Sub() AbreForma(frmExistenciasxSucxPedimento))
        Agrega(MnuReportes, "Artículos de pedidos rezagados", Sub() AbreForma(frmInvArtPedResagados))
        Agrega(MnuReportes, "Kardex del artículo", Sub() AbreForma(frmKardex))
        Agrega(MnuReportes, "Kardex valorizado del artículo", Sub() AbreForma(frmKardexPorArticulo))
        Agrega(MnuReportes, "Kardex por pedimento", Sub() AbreForma(frmKardexPedimentoArticulo))
        Agrega(MnuReportes, "Monitor de costos", Sub() AbreForma(frmMonitorCostos))
        Agrega(MnuReportes, "Bitácora de pipas", Sub() AbreForma(FrmBitacoraPipas))
        Agrega(MnuReportes, "Recalcular saldos de inventario", Sub() AbreForma(FrmRecalculaSaldosInv))
        Agrega(MnuReportes, "Reproceso de existencias", Sub() AbreForma(frmReprocesoExistencias))
        ' dashboards and purchasing
        Agrega(MnuServicio, "Dashboard global", Sub() AbreForma(FrmDashboardGlobal))
        Agrega(MnuServicio, "Dashboard por sucursal", Sub() AbreForma(FrmDashboardxSucursal))
        Agrega(MnuServicio, "SLA de logística", Sub() AbreForma(FrmSLAReporte))
        Agrega(MnuServicio, "Gestión de compras", Sub() AbreForma(FrmGestionCompras))
        Agrega(MnuServicio, "Existencias vs objetivo", Sub() AbreForma(FrmExistenciasvsObjetivo))
        Agrega(MnuServicio, "Kardex de tránsito", Sub() AbreForma(FrmKardexTransito))
        Agrega(MnuServicio, "Seguimiento de pedidos", Sub() AbreForma(FrmSeguimiento_Pedidos))
        Agrega(MnuServicio, "Importar parámetros de inventario", Sub() AbreForma(frmImportaProyeccionVta))
        ' CRM
        Agrega(MnuCrm, "Actividades y encargos", Sub() AbreForma(frmActividadesUsuario))
        ' Each dialog names its own key box, and the name given here must match the control's Name
        ' in that dialog.
        Agrega(MnuCrm, "Responder actividad", Sub() AbreConClave(New frmResponderActividadCRM, "txtIdActividad", "Id de la actividad"))
        Agrega(MnuCrm, "Cerrar actividad", Sub() AbreConClave(New frmCerrarActividadCRM, "txtIdActividad", "Id de la actividad"))
        Agrega(MnuCrm, "Estatus de un caso", Sub() AbreConClave(New frmCerrarCasoCRM, "txtFolioCaso", "Folio del caso"))
        Agrega(MnuCrm, "Bitácora de un caso", Sub() AbreConClave(New frmVerBitacora, "TxtFolioCaso", "Folio del caso"))
        Agrega(MnuCrm, "Artículos pedidos de un caso", Sub() AbreConClave(New frmVerArticulosPedido, "TxtFolioCaso", "Folio del caso"))
        ' workshop, gifts, document control
        Agrega(MnuTaller, "Pedidos de servicio de taller", Sub() AbreForma(FrmPedidosServicioTaller))
        Agrega(MnuTaller, "Artículos de regalo", Sub() AbreForma(FrmEntregaArtRegalo))
        ' These are added last, so they appear at the end of their menus, after the groups above.
        Agrega(MnuReparto, "Control de documentos", Sub() AbreForma(frmDocumentoControl))
        Agrega(MnuAlmacen, "Operaciones por estructura", Sub() AbreForma(frmOperPorEstructura))
        ' A top menu that received no entries in this method is hidden, while MnuVentanas stays
        ' visible whatever it holds.
        For Each m As ToolStripMenuItem In MenuPrincipal.Items
            m.Visible = m Is MnuVentanas OrElse m.DropDownItems.Count > 0
        Next
    End Sub

End Class
