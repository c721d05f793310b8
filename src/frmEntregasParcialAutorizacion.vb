' Lets a user review and decide on requests: it lists them in a grid, filtered by branch, date
' range and a pending-only flag, then authorizes or rejects the selected one and can open its
' detail. OnLoad fills the filters and prepares the grid, but rows appear only when Buscar runs
' from the refresh button. Every query and decision goes through the optimization controller, and
' each error is shown as a warning instead of being raised. After a successful authorization or
' rejection, Buscar runs again so the grid reflects the change.
Imports calvaTix.RegistroReparto

Public Class frmEntregasParcialAutorizacion
    ''' <summary>
    ''' These helpers are created once in the constructor and shared by every handler, so they are
    ''' never Nothing after construction.
    ''' </summary>
    Private _catalogo As CatalogoController
    Private _controller As Optimizacion.OptimizacionController
    Private _utils As Utils
    Public Sub New()
        InitializeComponent()
        _catalogo = New CatalogoController()
        _controller = New Optimizacion.OptimizacionController()
        _utils = New Utils()
    End Sub
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' The base OnLoad runs first, then the filters are reset, so the form opens with default
        ' filters and an empty grid.
        LimpiaFiltros()
    End Sub
    Private Sub LimpiaFiltros()
        ' The default range runs from the first day of the current month to today, so on day 17 it
        ' covers days 1 through 17.
        dtFechaInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dtFechaFin.Value = Date.Today
        cbxSoloPendientesAutorizar.Checked = True

        Dim dt As DataTable = Nothing
        Try
            ' If the branch catalog fails, the combo is cleared and the method exits early, which
            ' skips the grid setup below.
            dt = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, "", "", "", "")
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Prepara filtros)")
            _utils.LimpiaActiva(cbSucursal)
            Exit Sub
        End Try
        _utils.BindCombobox(cbSucursal, dt)

        _utils.ConfiguraGrid(dgvListadoOptimizaciones)
        _utils.ReadOnlyGrid(dgvListadoOptimizaciones, True)

    End Sub
    Private Sub Buscar()
        Dim sucursal As String = _utils.ObtenValor(cbSucursal)
        Dim fechaInicio As Date = dtFechaInicio.Value
        Dim fechaFin As Date = dtFechaFin.Value
        Dim dt As DataTable = Nothing
        Try
            ' The checkbox value is passed through, so the pending-only filter is applied by the
            ' controller.
            dt = _controller.SolicitudAbc(Glb_Id_Empresa, sucursal, fechaInicio, fechaFin, cbxSoloPendientesAutorizar.Checked, Glb_Usuario)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga información)")
            ' Setting dt to Nothing on failure makes BindGrid clear the grid rather than leave
            ' rows from the previous search.
            dt = Nothing
        End Try
        BindGrid(dt)
    End Sub
    Private Sub BindGrid(ByRef dt As DataTable)
        ' The source is detached before the columns are mapped, so the grid's predefined columns
        ' bind by these table column names when the new table is attached.
        dgvListadoOptimizaciones.DataSource = Nothing
        dgvListadoOptimizaciones.Columns("DgvSolicitudesId").DataPropertyName = "idSolicitud"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesSucursal").DataPropertyName = "sucursal"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesFecha").DataPropertyName = "fechaSalida"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesHora").DataPropertyName = "horaSalida"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesOptimizada").DataPropertyName = "optimizada"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesConvSalida").DataPropertyName = "aceptada"
        dgvListadoOptimizaciones.Columns("DgvSolicitudesEstatusAutorizacion").DataPropertyName = "estatus"
        dgvListadoOptimizaciones.DataSource = dt

    End Sub
    ''' <summary>
    ''' The buttons pass exactly one flag as True. Only the first selected row is acted on, and the
    ''' controller's message is shown whether the call succeeds or fails.
    ''' </summary>
    Private Sub AutorizaRechaza(ByVal autorizada As Boolean, ByVal rechazada As Boolean)
        If dgvListadoOptimizaciones.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje(""), "Error (Autorizar/Rechazar)")
            Return
        End If
        Dim solicitudId As String = dgvListadoOptimizaciones.SelectedRows(0).Cells("DgvSolicitudesId").Value.ToString()
        Dim resultado As Boolean = False
        Dim resultadoMessage As String = String.Empty
        Try
            resultado = _controller.SolicitudAceptaRechaza(solicitudId, autorizada, rechazada, Glb_Usuario, resultadoMessage)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Autorizar/Rechazar)")
            Exit Sub
        End Try
        _utils.MuestraMensaje(resultadoMessage, "Autorizar/Rechazar", resultado)
        If resultado Then
            Buscar()
        End If
    End Sub
    ''' <summary>
    ''' Returns an empty string when no row is selected, so callers can test for that case without a
    ''' null check.
    ''' </summary>
    Public Function OptimizacionSeleccionada() As String
        If dgvListadoOptimizaciones.SelectedRows.Count = 0 Then
            Return String.Empty
        End If
        Return dgvListadoOptimizaciones.SelectedRows(0).Cells("DgvSolicitudesId").Value.ToString()
    End Function
    Private Sub AbrirDetalle()
        If dgvListadoOptimizaciones.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje(""), "Error (Abrir detalle)")
            Exit Sub
        End If
        Dim idSolicitud As String = CStr(dgvListadoOptimizaciones.SelectedRows(0).Cells("DgvSolicitudesId").Value)
        Dim frm As New frmEntregasParcialDetalle(idSolicitud)
        ' The dialog is sized from the primary screen, so a 1920×1080 screen gives 1536×648.
        frm.Width = CInt(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width * 0.8)
        frm.Height = CInt(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 0.6)
        frm.ShowDialog()
        ' ShowDialog blocks until the detail form closes, and it is disposed explicitly because
        ' closing a modal form does not dispose it.
        frm.Dispose()
    End Sub
    Private Sub btnAutorizar_Click(sender As Object, e As EventArgs) Handles btnAutorizar.Click
        AutorizaRechaza(True, False)
    End Sub
    Private Sub btnRechazar_Click(sender As Object, e As EventArgs) Handles btnRechazar.Click
        AutorizaRechaza(False, True)
    End Sub
    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        Buscar()
    End Sub

    Private Sub btnVerDetalle_Click(sender As Object, e As EventArgs) Handles btnVerDetalle.Click
        AbrirDetalle()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
