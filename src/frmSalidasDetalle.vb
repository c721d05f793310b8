Imports calvaTix.RegistroReparto

''' <summary>
''' One trip: header, invoices, departure and return (time and odometer), impossible deliveries
''' and late-delivery reasons. Hosted by frmSalidasPrincipal (tab Detalle).
''' </summary>
Public Class frmSalidasDetalle
    Inherits Form

    Private _controller As New Salida.SalidaController
    Private _configuracion As New Configuracion.ConfiguracionController
    Private _utils As New Utils
    ''' <summary>
    ''' Empty means no trip was given; Carga then only shows a prompt and leaves the fields and grid
    ''' untouched.
    ''' </summary>
    Private _idSalida As String = String.Empty
    ''' <summary>
    ''' Stays Nothing until a load succeeds; SalidaCargada blocks every action while it is Nothing,
    ''' and OcurreSalida and OcurreRetorno write the typed values into this same object before
    ''' sending it.
    ''' </summary>
    Private _salida As Salida.Salida

    ''' <summary>
    ''' Friend so other forms of the assembly can read and set these controls directly.
    ''' </summary>
    Friend lblSalida As New Label With {.AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}
    Friend txtHoraSalida As New TextBox With {.Width = 50}
    Friend txtKmSalida As New TextBox With {.Width = 70}
    Friend txtHoraRegreso As New TextBox With {.Width = 50}
    Friend txtKmRegreso As New TextBox With {.Width = 70}
    Friend txtMotivo As New TextBox With {.Width = 220}
    Friend cbMotivoRetraso As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 220}
    Friend dgvFacturas As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Detalle de salida"
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 64}
        For Each c As Control In {lblSalida, Etiqueta("Hora salida:"), txtHoraSalida, Etiqueta("Km salida:"), txtKmSalida,
                                  Etiqueta("Hora regreso:"), txtHoraRegreso, Etiqueta("Km regreso:"), txtKmRegreso,
                                  Etiqueta("Motivo imposible entregar:"), txtMotivo, Etiqueta("Motivo de retraso:"), cbMotivoRetraso}
            barra.Controls.Add(c)
        Next
        ' The grid is added before the bar because WinForms docks the last-added control first, so
        ' the bar takes the top 64 pixels and the grid fills what is left.
        Controls.Add(dgvFacturas)
        Controls.Add(barra)
    End Sub

    ''' <summary>
    ''' Builds the layout through the parameterless constructor and only stores the id; nothing is
    ''' read until OnLoad calls Carga.
    ''' </summary>
    Public Sub New(ByVal idSalida As String)
        Me.New()
        _idSalida = idSalida
    End Sub

    Private Shared Function Etiqueta(ByVal texto As String) As Label
        Return New Label With {.Text = texto, .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _utils.ConfiguraGrid(dgvFacturas, True)
        dgvFacturas.ReadOnly = True
        Try
            Dim motivos As New DataTable
            motivos.Columns.Add("id")
            motivos.Columns.Add("descripcion")
            ' The "-01" row is a placeholder that CargaMotivoEntregaRetraso rejects, so a reason
            ' must be picked explicitly; real ids are stored as text so both kinds of row fit the
            ' same column.
            motivos.Rows.Add("-01", "SELECCIONE")
            For Each m In _configuracion.MotivosEntrega(True)
                motivos.Rows.Add(CStr(m.Id), m.Descripcion)
            Next
            _utils.BindCombobox(cbMotivoRetraso, motivos)
        Catch ex As Exception
            ' A failure here only warns; Carga still runs, and the combo is left without the
            ' reason list.
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga motivos)")
        End Try
        Carga()
    End Sub

    ''' <summary>
    ''' Fills the header label, the four time and odometer boxes and the invoice grid from the
    ''' controller; Resultado calls it again after each successful action so the form shows the
    ''' stored state.
    ''' </summary>
    Private Sub Carga()
        If String.IsNullOrWhiteSpace(_idSalida) Then
            lblSalida.Text = "Seleccione una salida en el índice"
            Return
        End If
        Try
            _salida = _controller.SalidaCarga(_idSalida)
            ' {2:d} prints the trip date in the current culture's short date form, with no time
            ' part.
            lblSalida.Text = String.Format("Salida {0}  Sucursal {1}  Fecha {2:d}  Estatus {3}", _salida.IdSalida, _salida.Sucursal, _salida.FechaSalida, _salida.Estatus)
            txtHoraSalida.Text = _salida.HoraSalida
            txtKmSalida.Text = CStr(_salida.KmPrevio)
            txtHoraRegreso.Text = _salida.HoraLlegada
            txtKmRegreso.Text = CStr(_salida.KmFinal)
            dgvFacturas.DataSource = _controller.SalidaCargaDetalle(_idSalida)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga salida)")
        End Try
    End Sub

    ''' <summary>
    ''' Guard shared by every action: it warns under the caller's title and returns False when no
    ''' trip is loaded.
    ''' </summary>
    Private Function SalidaCargada(ByVal titulo As String) As Boolean
        If _salida Is Nothing Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), titulo)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the idMovimiento of the first selected grid row, or "" after a warning; callers test
    ''' for "" and stop.
    ''' </summary>
    Private Function FacturaSeleccionada(ByVal titulo As String) As String
        If Not SalidaCargada(titulo) Then Return String.Empty
        If dgvFacturas.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia("Seleccione una factura de la salida", titulo)
            Return String.Empty
        End If
        Return CStr(dgvFacturas.SelectedRows(0).Cells("idMovimiento").Value)
    End Function

    ''' <summary>
    ''' Shows the controller's message together with ok; only success reloads, so after a rejection
    ''' the typed values stay on screen for correction.
    ''' </summary>
    Private Sub Resultado(ByVal ok As Boolean, ByVal msg As String, ByVal titulo As String)
        _utils.MuestraMensaje(msg, titulo, ok)
        If ok Then Carga()
    End Sub

    ''' <summary>Registers the departure with its time and odometer.</summary>
    Public Sub OcurreSalida()
        If Not SalidaCargada("Error (Indicar salida)") Then Return
        Dim km As Decimal
        ' The odometer is parsed with the current culture before anything is written to _salida,
        ' so bad input such as "12a" leaves the object unchanged; "1250.5" becomes 1250.5 where
        ' the decimal separator is a point.
        If Not Decimal.TryParse(_utils.ObtenValor(txtKmSalida), km) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("TD_DECIMAL"), "KILOMETRAJE DE SALIDA"), "Error (Indicar salida)")
            Return
        End If
        ' The time goes through as typed; no format is checked here.
        _salida.HoraSalida = _utils.ObtenValor(txtHoraSalida)
        _salida.KmPrevio = km
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ' Any exception ends the action with a warning and no reload.
            ok = _controller.RegistraOcurrioSalida(_salida, Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Indicar salida)")
            Return
        End Try
        Resultado(ok, msg, "Indicar salida")
    End Sub

    ''' <summary>Registers the return with its time and odometer; the delivered invoices close.</summary>
    Public Sub OcurreRetorno()
        If Not SalidaCargada("Error (Indicar retorno)") Then Return
        Dim km As Decimal
        ' Same order as OcurreSalida: the return odometer is validated first, and only then are
        ' the time and km written onto the loaded trip.
        If Not Decimal.TryParse(_utils.ObtenValor(txtKmRegreso), km) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("TD_DECIMAL"), "KILOMETRAJE AL REGRESAR"), "Error (Indicar retorno)")
            Return
        End If
        _salida.HoraLlegada = _utils.ObtenValor(txtHoraRegreso)
        _salida.KmFinal = km
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.RegistraOcurrioRetorno(_salida, Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Indicar retorno)")
            Return
        End Try
        Resultado(ok, msg, "Indicar retorno")
    End Sub

    ''' <summary>Marks the selected invoice as impossible to deliver, with the reason typed.</summary>
    Public Sub ImposibleEntregar()
        ' Both invoice actions identify the trip by _idSalida, the id the form was opened with,
        ' not by a field of _salida.
        Dim factura = FacturaSeleccionada("Error (Imposible entregar)")
        If String.IsNullOrEmpty(factura) Then Return
        Dim motivo = _utils.ObtenValor(txtMotivo)
        ' Whitespace-only text counts as empty, so a reason must contain visible characters.
        If String.IsNullOrWhiteSpace(motivo) Then
            _utils.MuestraMensajeAdvertencia("Capture el motivo por el que no se pudo entregar", "Error (Imposible entregar)")
            Return
        End If
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.SalidaImposibleEntregar(_idSalida, factura, motivo, Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Imposible entregar)")
            Return
        End Try
        Resultado(ok, msg, "Imposible entregar")
    End Sub

    ''' <summary>Records the chosen late-delivery reason on the selected invoice.</summary>
    Public Sub CargaMotivoEntregaRetraso()
        Dim factura = FacturaSeleccionada("Error (Motivo de retraso)")
        If String.IsNullOrEmpty(factura) Then Return
        Dim motivo = _utils.ObtenValor(cbMotivoRetraso)
        ' The placeholder id means nothing was chosen; any other value is a reason id converted
        ' back with CInt below, e.g. "3" becomes 3.
        If motivo = "-01" Then
            _utils.MuestraMensajeAdvertencia("Seleccione el motivo de retraso", "Error (Motivo de retraso)")
            Return
        End If
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.SalidaMotivoRetraso(_idSalida, factura, CInt(motivo), Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Motivo de retraso)")
            Return
        End Try
        Resultado(ok, msg, "Motivo de retraso")
    End Sub
End Class
