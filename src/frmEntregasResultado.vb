Imports calvaTix.RegistroReparto

''' <summary>
''' The routes computed for an optimisation request; CreaSalida turns the selected route into a
''' trip. Hosted by frmEntregasPrincipal (tab Rutas).
''' </summary>
Public Class frmEntregasResultado
    Inherits Form

    Private _controller As New Optimizacion.OptimizacionController
    Private _catalogo As New CatalogoController
    Private _utils As New Utils
    ''' <summary>
    ''' Set once in the constructor. Carga uses it to decide between "no request" and loading the
    ''' routes, and CreaSalida passes it to the controller.
    ''' </summary>
    Private _idOptimizacion As String

    Friend cbOperador As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 250}
    Friend lblSolicitud As New Label With {.AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}
    Friend dgvRutas As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New(ByVal idOptimizacion As String)
        ' Nothing becomes an empty string so Carga only has to test for empty.
        _idOptimizacion = If(idOptimizacion, String.Empty)
        Text = "Rutas"
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        barra.Controls.Add(lblSolicitud)
        barra.Controls.Add(New Label With {.Text = "Operador:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
        barra.Controls.Add(cbOperador)
        Controls.Add(dgvRutas)
        Controls.Add(barra)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _utils.ConfiguraGrid(dgvRutas, True)
        dgvRutas.ReadOnly = True
        Try
            ' Operators come from the Empleados catalog. If loading fails, the warning is shown
            ' and Carga still runs with the combo left unfilled.
            _utils.BindCombobox(cbOperador, _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.Empleados, "", "", "", ""))
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga operadores)")
        End Try
        Carga()
    End Sub

    Private Sub Carga()
        ' With no request the grid is unbound, so CreaSalida finds no selected row and stops at
        ' its first check.
        If String.IsNullOrEmpty(_idOptimizacion) Then
            lblSolicitud.Text = "Sin solicitud de optimización"
            dgvRutas.DataSource = Nothing
            Return
        End If
        lblSolicitud.Text = "Solicitud " & _idOptimizacion
        Try
            dgvRutas.DataSource = _controller.Rutas(_idOptimizacion)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga rutas)")
        End Try
    End Sub

    ''' <summary>Creates the trip of the selected route, driven by the chosen operator.</summary>
    Public Sub CreaSalida()
        If dgvRutas.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Crear salida)")
            Return
        End If
        Dim operador = _utils.ObtenValor(cbOperador)
        ' A value of "-01" is treated as no operator chosen, since the warning asks the user to
        ' pick one.
        If operador = "-01" Then
            _utils.MuestraMensajeAdvertencia("Seleccione el operador de la salida", "Error (Crear salida)")
            Return
        End If
        ' The selected row's ruta cell and the operator value both go through CInt, so both must
        ' be numeric.
        Dim ruta = CInt(dgvRutas.SelectedRows(0).Cells("ruta").Value)
        Dim idSalida As String = String.Empty
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ' idSalida and msg are filled ByRef. Only msg and ok are used afterwards.
            ok = _controller.RutaCreaSalida(_idOptimizacion, ruta, CInt(operador), idSalida, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Crear salida)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Crear salida", ok)
        ' Reloads the routes after every attempt that did not throw, successful or not.
        Carga()
    End Sub
End Class
