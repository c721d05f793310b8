Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion

''' <summary>
''' Starts a rental of a vehicle, ends the open one with its purchase order, or corrects a rental
''' period. Opened by frmVehiculosRentaDetalle.
''' </summary>
Public Class frmVehiculosRentaCapturaOC
    Inherits Form

    ''' <summary>
    ''' The values 0, 1 and 2 are relied on by Choose in Construye, which adds 1 to them.
    ''' </summary>
    Public Enum OperacionesRenta
        Activar
        Desactivar
        ActualizarInformacion
    End Enum

    ''' <summary>
    ''' This is raised only after a successful operation and just before Close, so the opener can
    ''' refresh.
    ''' </summary>
    Public Event OperacionExitosa()

    Private _operacion As OperacionesRenta
    Private _controller As ConfiguracionController
    ''' <summary>
    ''' This is Nothing for Activar. The other operations edit the period passed in and send it to
    ''' the controller.
    ''' </summary>
    Private _periodo As VehiculoRentaPeriodo
    Private _idVehiculo As Integer
    Private _utils As New Utils

    Friend dtInicio As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend dtFin As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend txtOrdenCompra As New TextBox With {.Width = 150}
    Friend WithEvents btnAceptar As New Button With {.Text = "Aceptar", .AutoSize = True}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True}

    ''' <summary>Starts a rental of the vehicle.</summary>
    Public Sub New(ByVal operacion As OperacionesRenta, ByVal controller As ConfiguracionController, ByVal idVehiculo As Integer)
        ' Starting a rental needs only a start date, so the end date and the purchase order are
        ' disabled.
        Construye(operacion, controller)
        _idVehiculo = idVehiculo
        dtFin.Enabled = False
        txtOrdenCompra.Enabled = False
    End Sub

    ''' <summary>Ends or corrects the given rental period.</summary>
    Public Sub New(ByVal operacion As OperacionesRenta, ByVal periodo As VehiculoRentaPeriodo, ByVal controller As ConfiguracionController)
        Construye(operacion, controller)
        _periodo = periodo
        If periodo IsNot Nothing Then
            _idVehiculo = periodo.IdVehiculo
            ' Date.MinValue is treated as an unset date and shown as today.
            dtInicio.Value = If(periodo.FechaInicioRenta = Date.MinValue, Date.Today, periodo.FechaInicioRenta)
            dtFin.Value = If(periodo.FechaFinRenta = Date.MinValue, Date.Today, periodo.FechaFinRenta)
            txtOrdenCompra.Text = If(periodo.OrdenCompra, "")
        End If
        ' The start date can be edited only when correcting a period; ending a rental changes only
        ' the end date and the order.
        dtInicio.Enabled = (operacion = OperacionesRenta.ActualizarInformacion)
    End Sub

    Private Sub Construye(ByVal operacion As OperacionesRenta, ByVal controller As ConfiguracionController)
        _operacion = operacion
        _controller = controller
        ' Choose is 1-based: Activar (0) becomes 1 and gives "Iniciar renta", Desactivar gives
        ' "Terminar renta", and ActualizarInformacion gives "Detalle de renta".
        Text = Choose(operacion + 1, "Iniciar renta", "Terminar renta", "Detalle de renta").ToString
        Width = 380 : Height = 240
        StartPosition = FormStartPosition.CenterParent
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        For Each c As Control In {New Label With {.Text = "Inicio de renta:", .AutoSize = True}, dtInicio, New Label With {.Text = "Fin de renta:", .AutoSize = True}, dtFin,
                                  New Label With {.Text = "Orden de compra:", .AutoSize = True}, txtOrdenCompra}
            p.Controls.Add(c)
        Next
        ' With RightToLeft flow, Cancelar, added first, sits at the right edge and Aceptar sits to
        ' its left.
        Dim b As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        b.Controls.Add(btnCancelar)
        b.Controls.Add(btnAceptar)
        ' The Fill panel is added before the bottom bar so the bar docks first and keeps its
        ' strip.
        Controls.Add(p)
        Controls.Add(b)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            Select Case _operacion
                Case OperacionesRenta.Activar
                    ' The start is sent with its time of day; the other branch stores only the
                    ' dates.
                    ok = _controller.VehiculoRentaActiva(_idVehiculo, dtInicio.Value, msg)
                Case Else
                    ' Ending or correcting needs a period. Without one the form warns, stays open
                    ' and raises no event.
                    If _periodo Is Nothing Then
                        _utils.MuestraMensajeAdvertencia("No hay período de renta abierto", "Error (Renta)")
                        Return
                    End If
                    ' The period is updated from the controls before the controller call.
                    _periodo.FechaInicioRenta = dtInicio.Value.Date
                    _periodo.FechaFinRenta = dtFin.Value.Date
                    _periodo.OrdenCompra = _utils.ObtenValor(txtOrdenCompra)
                    If _operacion = OperacionesRenta.Desactivar Then
                        ok = _controller.VehiculoRentaDesactiva(_periodo, msg)
                    Else
                        ok = _controller.VehiculoRentaPeriodoActualiza(_periodo, msg)
                    End If
            End Select
        Catch ex As Exception
            ' A thrown error is shown and the form stays open; msg is not displayed in that case.
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Renta)")
            Return
        End Try
        ' On failure the form stays open so the user can correct the values and try again.
        _utils.MuestraMensaje(msg, Text, ok)
        If ok Then
            RaiseEvent OperacionExitosa()
            Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
