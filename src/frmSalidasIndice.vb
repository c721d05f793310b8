Imports calvaTix.RegistroReparto

''' <summary>The list of trips (salidas), hosted by frmSalidasPrincipal (tab Índice).</summary>
Public Class frmSalidasIndice
    Inherits Form

    Private _controller As New Salida.SalidaController
    Private _utils As New Utils

    ''' <summary>
    ''' Friend so other forms of the assembly can reach the filters and the grid.
    ''' </summary>
    Friend cbSucursal As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 130}
    Friend cbEstatus As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110}
    Friend dtInicio As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend dtFin As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend dgvSalidas As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Salidas"
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
        For Each c As Control In {New Label With {.Text = "Sucursal:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, cbSucursal,
                                  New Label With {.Text = "Del:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, dtInicio,
                                  New Label With {.Text = "Al:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, dtFin,
                                  New Label With {.Text = "Estatus:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)}, cbEstatus}
            barra.Controls.Add(c)
        Next
        ' The grid is added before the bar so the top bar docks first and the grid fills the rest.
        Controls.Add(dgvSalidas)
        Controls.Add(barra)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _utils.ConfiguraGrid(dgvSalidas, True)
        dgvSalidas.ReadOnly = True
        ' The default range runs from the first of the current month to a week ahead; on the 15th,
        ' that is the 1st through the 22nd.
        dtInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dtFin.Value = Date.Today.AddDays(7)
        Try
            Dim ds = _controller.Filtros(Glb_Id_Empresa, Glb_Usuario)
            ' Both combos come from one controller call; the controller's index constants pick
            ' which table of the returned set feeds each.
            _utils.BindCombobox(cbSucursal, ds.Tables(_controller.INDICE_SUCURSALES))
            _utils.BindCombobox(cbEstatus, ds.Tables(_controller.INDICE_ESTADOS))
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Filtros salidas)")
        End Try
        ' Buscar runs even when the filters failed to load, passing whatever the unbound combos
        ' yield.
        Buscar()
    End Sub

    ''' <summary>
    ''' Public so callers can refresh the list; it reads the filters as they are at call time, with
    ''' sucursal and estatus taken as the combos' selected values, and it replaces the grid's data
    ''' source only when the search succeeds.
    ''' </summary>
    Public Sub Buscar()
        Try
            dgvSalidas.DataSource = _controller.SalidasBusca(Glb_Id_Empresa, _utils.ObtenValor(cbSucursal), dtInicio.Value, dtFin.Value, _utils.ObtenValor(cbEstatus))
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Buscar salidas)")
        End Try
    End Sub

    ''' <summary>The id of the selected trip, or "" when none is selected.</summary>
    Public Function IdSeleccionada() As String
        ' When several rows are selected, only the first in SelectedRows counts; the grid must
        ' carry an idSalida column.
        If dgvSalidas.SelectedRows.Count = 0 Then Return String.Empty
        Return CStr(dgvSalidas.SelectedRows(0).Cells("idSalida").Value)
    End Function

    ''' <summary>Reopens the selected closed trip.</summary>
    Public Sub ReabrirSalida()
        Dim id = IdSeleccionada()
        ' With no selection, the action ends without any message.
        If String.IsNullOrEmpty(id) Then Return
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.SalidaReabre(id, Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Reabrir salida)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Reabrir salida", ok)
        ' The list is searched again only on success, so the grid reflects the reopened trip.
        If ok Then Buscar()
    End Sub
End Class
