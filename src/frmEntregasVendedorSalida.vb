Imports calvaTix.RegistroReparto

''' <summary>Creates the trip of a salesman who takes the ticked invoices himself.</summary>
Public Class frmEntregasVendedorSalida
    Inherits Form

    Private _controller As New Salida.SalidaController
    Private _utils As New Utils
    Private _sucursal As String
    Private _vendedor As String
    ''' <summary>
    ''' Passed unchanged to SalidaCreaVendedor; the list box only displays the same strings.
    ''' </summary>
    Private _movimientos As List(Of String)

    Friend txtIdVehiculo As New TextBox With {.Width = 80}
    Friend txtHoraSalida As New TextBox With {.Width = 60}
    Friend lstMovimientos As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents btnCrear As New Button With {.Text = "Crear salida", .AutoSize = True}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True}

    ''' <summary>
    ''' movimientos must not be Nothing, since ToArray is called on it below.
    ''' </summary>
    Public Sub New(ByVal sucursal As String, ByVal vendedor As String, ByVal movimientos As List(Of String))
        _sucursal = sucursal
        _vendedor = vendedor
        _movimientos = movimientos
        Text = "Salida de vendedor " & vendedor & " (" & sucursal & ")"
        Width = 520 : Height = 320
        StartPosition = FormStartPosition.CenterParent
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 36}
        barra.Controls.Add(New Label With {.Text = "Vehículo (opcional):", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
        barra.Controls.Add(txtIdVehiculo)
        barra.Controls.Add(New Label With {.Text = "Hora salida:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
        barra.Controls.Add(txtHoraSalida)
        barra.Controls.Add(btnCrear)
        barra.Controls.Add(btnCancelar)
        lstMovimientos.Items.AddRange(movimientos.ToArray())
        Controls.Add(lstMovimientos)
        Controls.Add(barra)
        ' Defaults the departure time to the current hour and minute in 24-hour text, for example
        ' 14:05. The user may overwrite it.
        txtHoraSalida.Text = Date.Now.ToString("HH:mm")
    End Sub

    Private Sub btnCrear_Click(sender As Object, e As EventArgs) Handles btnCrear.Click
        Dim idSalida As String = String.Empty
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ' The vehicle and time are passed as text exactly as typed. The controller reports
            ' success and fills idSalida and msg ByRef.
            ok = _controller.SalidaCreaVendedor(Glb_Id_Empresa, _sucursal, _vendedor, _utils.ObtenValor(txtIdVehiculo),
                                                _utils.ObtenValor(txtHoraSalida), _movimientos, Glb_Usuario, idSalida, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Crear salida vendedor)")
            Return
        End Try
        ' The message is shown in both cases.
        _utils.MuestraMensaje(msg, "Crear salida vendedor", ok)
        ' The form closes only on success, so the user can correct the vehicle or time and try
        ' again.
        If ok Then Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
