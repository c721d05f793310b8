Imports calvaTix.RegistroReparto

''' <summary>
''' The day's deliveries of the branch: the optimisation request for the chosen day and its
''' invoices. Hosted by frmEntregasPrincipal (tab Entregas).
''' </summary>
Public Class frmEntregasDia
    Inherits Form

    Private _controller As New Optimizacion.OptimizacionController
    Private _utils As New Utils
    ''' <summary>
    ''' Holds the request found by the last Refrescar. Empty means the chosen day has none, and
    ''' CalculaRutas and AbreConfiguracion then refuse to act. ObtenIdSolicitudActiva hands this
    ''' value to callers.
    ''' </summary>
    Private _idSolicitud As String = String.Empty

    ''' <summary>
    ''' Declared WithEvents so dtFecha_ValueChanged can reload the grid whenever the day changes.
    ''' </summary>
    Friend WithEvents dtFecha As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend lblSolicitud As New Label With {.AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}
    Friend dgvEntregas As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Entregas del día"
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        barra.Controls.Add(New Label With {.Text = "Fecha de salida:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
        barra.Controls.Add(dtFecha)
        barra.Controls.Add(lblSolicitud)
        ' The Fill grid is added before the Top bar because WinForms docks the last-added control
        ' first. This lets the bar take its strip and the grid take the rest.
        Controls.Add(dgvEntregas)
        Controls.Add(barra)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' The first Refrescar runs here rather than in the constructor, once the form has a
        ' handle. Date changes made before that point are skipped by dtFecha_ValueChanged.
        _utils.ConfiguraGrid(dgvEntregas, True)
        _utils.ReadOnlyGrid(dgvEntregas, True)
        dgvEntregas.ReadOnly = True
        Refrescar()
    End Sub

    ''' <summary>Loads the branch's request for the chosen day and its invoices.</summary>
    Public Sub Refrescar()
        Try
            ' If SolicitudActiva throws, the old request id is kept. If a later step throws,
            ' _idSolicitud already holds the new id while the label and grid still show the
            ' previous data.
            _idSolicitud = _controller.SolicitudActiva(Glb_Id_Empresa, Glb_Id_Sucursal, dtFecha.Value)
            ' Nothing and empty both mean no request. The grid is unbound so rows from a previous
            ' day do not stay on screen.
            If String.IsNullOrEmpty(_idSolicitud) Then
                lblSolicitud.Text = "Sin solicitud de optimización para " & Glb_Id_Sucursal & " en esta fecha"
                dgvEntregas.DataSource = Nothing
                Return
            End If
            ' Only the first row is read, and it must have the columns sucursal, horaSalida,
            ' estatus and optimizada. An empty result or a DBNull optimizada throws, and the Catch
            ' reports it.
            Dim s = _controller.SolicitudCarga(_idSolicitud).Rows(0)
            lblSolicitud.Text = String.Format("Solicitud {0}  Sucursal {1}  Hora {2}  Estatus {3}  Optimizada {4}", _idSolicitud, s("sucursal"),
                                              s("horaSalida"), s("estatus"), If(CBool(s("optimizada")), "SI", "NO"))
            dgvEntregas.DataSource = _controller.SolicitudDiariaCarga(_idSolicitud)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga entregas día)")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the request of the last successful lookup, or an empty string when the chosen day
    ''' has none.
    ''' </summary>
    Public Function ObtenIdSolicitudActiva() As String
        Return _idSolicitud
    End Function

    ''' <summary>Computes the routes of the (approved) request.</summary>
    Public Sub CalculaRutas()
        If String.IsNullOrEmpty(_idSolicitud) Then
            _utils.MuestraMensajeAdvertencia("No hay solicitud de optimización para calcular rutas", "Error (Calcular rutas)")
            Return
        End If
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ' The controller fills msg ByRef, and msg is shown whether ok is true or false. An
            ' exception skips both the message and the refresh.
            ok = _controller.CalculaRutas(_idSolicitud, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Calcular rutas)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Calcular rutas", ok)
        ' Reloads the header and grid so the status and optimizada flag shown match the state
        ' after the calculation.
        Refrescar()
    End Sub

    ''' <summary>Special needs: the delivery configuration of the selected invoice.</summary>
    Public Sub AbreConfiguracion()
        ' Needs both a selected row and a loaded request, and shows the same generic message when
        ' either is missing.
        If dgvEntregas.SelectedRows.Count = 0 OrElse String.IsNullOrEmpty(_idSolicitud) Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Necesidades especiales)")
            Return
        End If
        ' CInt requires the entrega cell of the selected row to hold a numeric value.
        Dim entrega = CInt(dgvEntregas.SelectedRows(0).Cells("entrega").Value)
        Using frm As New frmConfiguracionEntregas(entrega, _idSolicitud)
            frm.ShowDialog()
        End Using
        ' Reloads after the dialog closes, whatever the user did in it.
        Refrescar()
    End Sub

    Public Sub NuevaOptimizacion()
        Using frm As New frmEntregasNueva
            ' Refrescar is run through the dialog's SolicitudCreada event, so the grid reloads
            ' while the dialog is still open. Using disposes the dialog once it closes.
            AddHandler frm.SolicitudCreada, AddressOf Refrescar
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub dtFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtFecha.ValueChanged
        ' Skips changes that arrive before the handle exists; OnLoad performs the first load.
        If IsHandleCreated Then Refrescar()
    End Sub
End Class
