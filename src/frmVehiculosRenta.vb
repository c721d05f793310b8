Imports calvaTix.RegistroReparto

''' <summary>
''' Rented vehicles: picks one (or a new one) and hosts frmVehiculosRentaDetalle, whose public
''' Guardar, ActivarVehiculo and DesactivarVehiculo the buttons here call.
''' </summary>
Public Class frmVehiculosRenta
    Inherits Form

    Private _utils As New Utils
    ''' <summary>
    ''' The detail form is replaced on every vehicle change, so the three action buttons always act
    ''' on the one shown now.
    ''' </summary>
    Private _detalle As frmVehiculosRentaDetalle

    Friend WithEvents cbVehiculo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 220}
    Friend WithEvents btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
    Friend WithEvents btnIniciarRenta As New Button With {.Text = "Iniciar renta", .AutoSize = True}
    Friend WithEvents btnTerminarRenta As New Button With {.Text = "Terminar renta", .AutoSize = True}
    Friend WithEvents btnSalir As New Button With {.Text = "Salir", .AutoSize = True}
    Friend pnlDetalle As New Panel With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Vehículos de renta"
        Width = 900 : Height = 600
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        barra.Controls.Add(New Label With {.Text = "Vehículo:", .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
        For Each c As Control In {cbVehiculo, btnGuardar, btnIniciarRenta, btnTerminarRenta, btnSalir}
            barra.Controls.Add(c)
        Next
        ' The Fill panel is added before the top bar. Docking runs from the last-added control, so
        ' the bar takes the top strip first and the panel fills what remains.
        Controls.Add(pnlDetalle)
        Controls.Add(barra)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' "-01" is the id of the NUEVO VEHÍCULO row inserted in CargaVehiculos.
        CargaVehiculos("-01")
    End Sub

    Private Sub CargaVehiculos(ByVal seleccion As String)
        ' The id is cast to varchar so the column is text and can hold the "-01" sentinel row.
        Dim dt = RegRepDatos.Consulta("SELECT CAST(id AS varchar(10)) AS id, CAST(id AS varchar(10)) + ' - ' + placas AS descripcion FROM regrep.VehiculosRenta " &
                                      "WHERE empresa = @Empresa ORDER BY id", "@Empresa", Glb_Id_Empresa)
        Dim r = dt.NewRow()
        r("id") = "-01"
        r("descripcion") = "NUEVO VEHÍCULO"
        dt.Rows.InsertAt(r, 0)
        ' The handler is detached while binding so the intermediate selections during rebinding do
        ' not each build a detail form.
        RemoveHandler cbVehiculo.SelectedValueChanged, AddressOf cbVehiculo_SelectedValueChanged
        _utils.BindCombobox(cbVehiculo, dt)
        AddHandler cbVehiculo.SelectedValueChanged, AddressOf cbVehiculo_SelectedValueChanged
        ' When this changes the value, the re-attached handler rebuilds the detail; the explicit
        ' call below covers the case where it does not change, such as "-01" already being the
        ' first row after binding, though a change builds the detail twice.
        cbVehiculo.SelectedValue = seleccion
        MuestraDetalle()
    End Sub

    Private Sub MuestraDetalle()
        Dim id = _utils.ObtenValor(cbVehiculo)
        ' The previous detail form is removed from the panel before the new one is added.
        pnlDetalle.Controls.Clear()
        ' The "-01" row opens an empty detail form for a new vehicle; any other id is parsed with
        ' CInt and loads that vehicle.
        _detalle = If(id = "-01", New frmVehiculosRentaDetalle(), New frmVehiculosRentaDetalle(CInt(id)))
        ' TopLevel must be False for a Form to be placed inside another control's Controls.
        _detalle.TopLevel = False
        _detalle.FormBorderStyle = FormBorderStyle.None
        _detalle.Dock = DockStyle.Fill
        pnlDetalle.Controls.Add(_detalle)
        _detalle.Show()
    End Sub

    Private Sub cbVehiculo_SelectedValueChanged(sender As Object, e As EventArgs)
        MuestraDetalle()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        _detalle.Guardar()
    End Sub

    Private Sub btnIniciarRenta_Click(sender As Object, e As EventArgs) Handles btnIniciarRenta.Click
        _detalle.ActivarVehiculo()
    End Sub

    Private Sub btnTerminarRenta_Click(sender As Object, e As EventArgs) Handles btnTerminarRenta.Click
        _detalle.DesactivarVehiculo()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class
