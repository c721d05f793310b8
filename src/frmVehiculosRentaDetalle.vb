' Shows one rental vehicle and lets the user create or edit it: branch, plates, provider,
' employee, per-measure maximum values and skill flags. On load the branch and measure combos are
' filled first, then CargaVehiculo either sets up an empty new-vehicle view or loads the vehicle
' from the configuration controller and binds its skills and rental history grids. Edits to
' measures and skills only change the in-memory _vehiculo until Guardar sends it to the controller
' and reloads it by the returned id. Activation, deactivation and rental detail open a modal
' capture form whose OperacionExitosa event reloads the vehicle. Provider and employee lookups
' open a search form driven by events that this form handles and detaches on close.
Imports System.ComponentModel
Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion
Imports calvaTix.RegistroReparto.Reparto
Imports calvaTix.RegistroReparto.Reparto.Helpers

Public Class frmVehiculosRentaDetalle

    ''' <summary>
    ''' Stays -1 for a new vehicle; any value of zero or less is treated as new by CargaVehiculo and
    ''' ActivarVehiculo.
    ''' </summary>
    Private _id As Integer = -1
    ''' <summary>
    ''' Nothing until a saved vehicle is loaded or Guardar creates one; CargaMedida uses Nothing to
    ''' keep the value box disabled.
    ''' </summary>
    Private _vehiculo As VehiculoRenta
    Private _configuracion As ConfiguracionController
    Private _utils As Utils
    Private _catalogo As CatalogoController

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        _configuracion = New ConfiguracionController
        _utils = New Utils
        _vehiculo = Nothing
        _catalogo = New CatalogoController
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal idVeh As Integer)
        ' Chains to the parameterless constructor so the controllers exist before the id is
        ' stored.
        Me.New()
        _id = idVeh
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' The combos must be bound before CargaVehiculo assigns their SelectedValue, or the
        ' selection would have no matching item.
        PreparaForma()
        CargaVehiculo()
    End Sub

    Private Sub PreparaForma()
        Dim ds As DataSet = Nothing
        Try
            ' If this call fails the method returns with the combos unbound, and OnLoad still goes
            ' on to CargaVehiculo.
            ds = _configuracion.VehiculoRentaFiltros(Glb_Usuario, Glb_Id_Empresa)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Prepara forma)")
            Return
        End Try
        ' Branches come from table index 0 and measures from index 2 of the returned set.
        Dim dtSucursal As DataTable = ds.Tables(0)
        Dim dtMedidas As DataTable = ds.Tables(2)

        _utils.BindCombobox(cbSucursal, dtSucursal)
        _utils.BindCombobox(cbMedida, dtMedidas)
        cbxVehiculoActivo.Enabled = False
    End Sub

    Private Sub CargaVehiculo()
        If _id <= 0 Then
            'Nuevo
            lblVehiculo.Text = "Nuevo vehículo"
            btnActivar.Enabled = False
            btnDesactivar.Enabled = False
            btnDetalleHistorial.Enabled = False
            ' Assigning the placeholder value raises SelectedIndexChanged, so CargaMedida runs
            ' and, with no vehicle, clears and disables the value box.
            cbMedida.SelectedValue = "-01"
            cbMedida.Enabled = False
            dgvSkills.Enabled = False
            dgvHistorial.Enabled = False
        Else
            ' Every reload, including those after a save or a rental operation, replaces _vehiculo
            ' with a fresh object from the controller, so unsaved measure and skill edits are
            ' dropped.
            _vehiculo = _configuracion.VehiculoRentaCarga(_id)
            lblVehiculo.Text = String.Format("Vehículo {0} - Placas {1}", _vehiculo.Id, _vehiculo.Placas)
            cbSucursal.SelectedValue = _vehiculo.Sucursal
            ' Setting this text raises TextChanged, which runs ProveedorCarga and fills the
            ' provider description that Guardar later requires.
            txtIdProveedor.Text = CStr(_vehiculo.IdProveedor)
            txtPlacas.Text = _vehiculo.Placas
            cbxVehiculoActivo.Checked = _vehiculo.Activo
            cbxVehiculoActivo.Enabled = False
            dgvSkills.Enabled = True
            dgvHistorial.Enabled = True
            BindGridSkills()
            BindGridRentas()
            ' Likewise raises TextChanged, so CargarEmpleado looks up the employee name.
            txtIdEmpleado.Text = _vehiculo.IdEmpleado.ToString()
            ' Resetting to the placeholder clears any value left from the previous selection
            ' before the combo is enabled.
            cbMedida.SelectedValue = "-01"
            cbMedida.Enabled = True
            btnActivar.Enabled = True
            btnDesactivar.Enabled = True
            btnDetalleHistorial.Enabled = True
        End If
    End Sub


    Private Sub BindGridSkills()
        _utils.ConfiguraGrid(dgvSkills)
        _utils.ReadOnlyGrid(dgvSkills, True)
        ' The source is cleared before the column mappings are set, so the columns are not bound
        ' while their property names change.
        dgvSkills.DataSource = Nothing
        dgvSkills.Columns("DgvSkillId").DataPropertyName = "Renglon"
        dgvSkills.Columns("DgvSkillDescripcion").DataPropertyName = "Nombre"
        dgvSkills.Columns("DgvSkillActivo").DataPropertyName = "Activo"

        ' The BindingList wraps the vehicle's own skill list, so the grid rows are the same Skill
        ' objects that ActivarDesactivarSkill changes.
        Dim list As New BindingList(Of Configuracion.Skill)(_vehiculo.Skills)
        Dim source As New BindingSource(list, Nothing)
        dgvSkills.DataSource = source
    End Sub

    Private Sub BindGridRentas()
        _utils.ConfiguraGrid(dgvHistorial)
        _utils.ReadOnlyGrid(dgvHistorial, True)
        dgvHistorial.DataSource = Nothing
        dgvHistorial.Columns("DgvHistId").DataPropertyName = "IdRenta"
        dgvHistorial.Columns("DgvHistFechaInicio").DataPropertyName = "FechaInicioRenta"
        dgvHistorial.Columns("DgvHistFechaFin").DataPropertyName = "FechaFinRenta"
        dgvHistorial.Columns("DgvHistOrdenCompra").DataPropertyName = "OrdenCompra"

        ' Wraps the vehicle's rental periods; the DgvHistId column carries IdRenta, which
        ' DetallesPeriodoRenta reads back.
        Dim list As New BindingList(Of Configuracion.VehiculoRentaPeriodo)(_vehiculo.Rentas)
        Dim source As New BindingSource(list, Nothing)
        dgvHistorial.DataSource = source
    End Sub

    Private Sub cbMedida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMedida.SelectedIndexChanged
        CargaMedida()
    End Sub

    Private Sub CargaMedida()
        Dim medida As String = _utils.ObtenValor(cbMedida)
        ' The placeholder value or a missing vehicle leaves nothing to show, so the box is cleared
        ' and disabled.
        If medida.Equals("-01") OrElse _vehiculo Is Nothing Then
            _utils.LimpiaDesactiva(txtValor)
        Else
            _utils.LimpiaActiva(txtValor)
            ' The selected combo value is the measure's row number as text; for example "3" parses
            ' to 3 and picks the measure whose Renglon is 3.
            Dim med = _vehiculo.Medidas.FirstOrDefault(Function(x) x.Renglon.Equals(Integer.Parse(medida)))
            txtValor.Text = CStr(med.ValorMaximo)
        End If
    End Sub

    Private Sub txtValor_Leave(sender As Object, e As EventArgs) Handles txtValor.Leave
        GuardaMedida()
    End Sub
    ''' <summary>
    ''' Runs when the value box loses focus and stores the typed number as the selected measure's
    ''' maximum in memory only.
    ''' </summary>
    Private Sub GuardaMedida()

        Dim medida As String = _utils.ObtenValor(cbMedida)
        If medida.Equals("-01") Then Return
        Dim med = _vehiculo.Medidas.FirstOrDefault(Function(x) x.Renglon.Equals(Integer.Parse(medida)))
        Dim valor As String = _utils.ObtenValor(txtValor)
        Dim valorDec As Decimal = 0.0D
        ' A value that does not parse, such as "abc", shows a warning and stores 0; "12.5" is
        ' stored as 12.5.
        If Not Decimal.TryParse(valor, valorDec) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Registrar valor medida)")
            valorDec = 0.0D
        End If

        med.ValorMaximo = valorDec
    End Sub

    Private Sub btnActivar_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        ActivarDesactivarSkill(True)
    End Sub

    Private Sub btnDesactivar_Click(sender As Object, e As EventArgs) Handles btnDesactivar.Click
        ActivarDesactivarSkill(False)
    End Sub

    ''' <summary>
    ''' Toggles the skill shown in the first selected grid row and rebinds the grid so the change is
    ''' visible; the database is only updated by Guardar.
    ''' </summary>
    Private Sub ActivarDesactivarSkill(ByVal activo As Boolean)
        If dgvSkills.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Activar/Desactivar habilidad)")
            Return
        End If

        ' The DgvSkillId cell holds the skill's Renglon, mapped in BindGridSkills.
        Dim idSkill As Integer = Integer.Parse(CStr(dgvSkills.SelectedRows(0).Cells("DgvSkillId").Value))
        Dim skill As Skill = _vehiculo.Skills.FirstOrDefault(Function(x) x.Renglon = idSkill)
        skill.Activo = activo
        BindGridSkills()
    End Sub

    ''' <summary>
    ''' Saves the vehicle through the controller, creating a new one when none is loaded.
    ''' </summary>
    Public Sub Guardar()
        Dim proveedor = _utils.ObtenValor(txtDescripcionProveedor)
        ' The description box is only filled when ProveedorCarga found a description for the
        ' entered id, so an unknown or empty provider id stops the save here.
        If String.IsNullOrWhiteSpace(proveedor) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Obtener proveedor)")
            Return
        End If

        If _vehiculo Is Nothing Then
            _vehiculo = New VehiculoRenta
        End If


        _vehiculo.Sucursal = _utils.ObtenValor(cbSucursal)
        _vehiculo.Placas = _utils.ObtenValor(txtPlacas)
        ' The provider id text is parsed as an integer.
        _vehiculo.IdProveedor = Integer.Parse(_utils.ObtenValor(txtIdProveedor))
        _vehiculo.IdEmpleado = _utils.ObtenValor(txtIdEmpleado)

        Dim idVehiculoResult As Integer = 0
        Dim mensaje As String = String.Empty
        Dim actualizado As Boolean = False
        Try
            ' The controller returns a success flag and sets the resulting vehicle id and a
            ' message through the two ByRef arguments.
            actualizado = _configuracion.VehiculoRentaInsertaActualiza(_vehiculo, idVehiculoResult, mensaje)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia("Error: " & ex.Message, "Error (Guardar vehículo)")
            Return
        End Try
        ' The message is shown whether or not the save succeeded; the flag is passed along with
        ' it.
        _utils.MuestraMensaje(mensaje, "Guardar vehículo", actualizado)
        If actualizado Then
            ' For a new vehicle this switches the form to edit mode: for example a returned id of
            ' 57 makes CargaVehiculo load vehicle 57 and enable the grids and buttons.
            _id = idVehiculoResult
            CargaVehiculo()
        End If

    End Sub

    ''' <summary>
    ''' Only a saved, currently inactive vehicle can be activated; the capture form receives the
    ''' vehicle id for the new rental.
    ''' </summary>
    Public Sub ActivarVehiculo()
        If _id <= 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Activar vehículo)")
            Return
        End If

        If _vehiculo.Activo Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Activar vehículo)")
            Return
        End If

        Dim capturaOC As New frmVehiculosRentaCapturaOC(frmVehiculosRentaCapturaOC.OperacionesRenta.Activar, _configuracion, _id)
        AddHandler capturaOC.OperacionExitosa, AddressOf OperacionRentaExitosa
        ' The dialog raises OperacionExitosa on success, which reloads the vehicle so its active
        ' flag and rental history refresh.
        capturaOC.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        capturaOC.Dispose()

    End Sub

    Public Sub DesactivarVehiculo()
        If Not _vehiculo.Activo Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Desactivar vehículo)")
            Return
        End If
        ' The open rental period is taken as the first one with no purchase order; it is passed to
        ' the capture form to be closed.
        Dim periodoActual = _vehiculo.Rentas.FirstOrDefault(Function(x) String.IsNullOrWhiteSpace(x.OrdenCompra))

        Dim capturaOC As New frmVehiculosRentaCapturaOC(frmVehiculosRentaCapturaOC.OperacionesRenta.Desactivar,
                                                        periodoActual,
                                                        _configuracion)
        AddHandler capturaOC.OperacionExitosa, AddressOf OperacionRentaExitosa
        capturaOC.ShowDialog()
        capturaOC.Dispose()
    End Sub

    Private Sub DetallesPeriodoRenta()
        Dim idRenta As Integer
        If dgvHistorial.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Detalle renta)")
            Return
        End If
        ' DgvHistId holds IdRenta, used to find the matching period in the loaded vehicle.
        idRenta = Integer.Parse(CStr(dgvHistorial.SelectedRows(0).Cells("DgvHistId").Value))
        Dim periodoDetalle As VehiculoRentaPeriodo = _vehiculo.Rentas.FirstOrDefault(Function(x) x.IdRenta = idRenta)

        Dim capturaOC As New frmVehiculosRentaCapturaOC(frmVehiculosRentaCapturaOC.OperacionesRenta.ActualizarInformacion,
                                                        periodoDetalle,
                                                        _configuracion)
        AddHandler capturaOC.OperacionExitosa, AddressOf OperacionRentaExitosa
        capturaOC.ShowDialog()
        capturaOC.Dispose()
    End Sub

    ''' <summary>
    ''' Handler for the capture form's success event; reloading from the controller replaces the
    ''' vehicle with its updated state.
    ''' </summary>
    Private Sub OperacionRentaExitosa()
        CargaVehiculo()
    End Sub

    Private Sub btnDetalleHistorial_Click(sender As Object, e As EventArgs) Handles btnDetalleHistorial.Click
        DetallesPeriodoRenta()
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        AbreProveedores()
    End Sub

    ''' <summary>
    ''' The search form raises these events and this form supplies the provider-specific behaviour
    ''' for each.
    ''' </summary>
    Private Sub AbreProveedores()
        Dim formaCatalogo As New frmBusquedaRegRep
        AddHandler formaCatalogo.PersonalizaForma, AddressOf ProveedoresPersonalizaForma
        AddHandler formaCatalogo.Buscar, AddressOf ProveedoresBuscar
        AddHandler formaCatalogo.Aceptar, AddressOf ProveedoresAceptar
        AddHandler formaCatalogo.Cancelar, AddressOf ProveedoresCancelar
        AddHandler formaCatalogo.Cerrar, AddressOf ProveedoresCerrar


        formaCatalogo.ShowDialog()
        formaCatalogo.Dispose()
    End Sub

    ''' <summary>
    ''' Hides all three filter combos and their labels so the search runs on the free-text name
    ''' only.
    ''' </summary>
    Private Sub ProveedoresPersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
        filtro1.Visible = False
        lblFiltro1.Visible = False
        filtro2.Visible = False
        lblFiltro2.Visible = False
        filtro3.Visible = False
        lblFiltro3.Visible = False
        _utils.LimpiaActiva(txtSugerencia)
        lblSugerencia.Text = "Nombre/Razón social:"
    End Sub

    Private Sub ProveedoresBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
        Dim sugerencia As String = _utils.ObtenValor(txtSugerencia)
        ' Search text longer than 100 characters is rejected before querying.
        If sugerencia.Length > 100 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Búsqueda)")
            Return
        End If
        Dim dt As DataTable = Nothing
        Try
            ' The three filter arguments are passed as empty strings since the filters are hidden.
            dt = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.Proveedores, "", "", "", sugerencia)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Búsqueda)")
            dt = Nothing
            Return
        End Try
        ' The grid is configured before binding and made read-only after binding, so the setting
        ' covers the columns the table brings.
        _utils.ConfiguraGrid(grid, True)
        grid.DataSource = dt
        _utils.ReadOnlyGrid(grid, True)
    End Sub

    Private Sub ProveedoresAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
        If grid.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia("", "Error (Aceptar)")
            Return
        End If
        ' The first cell of the selected row is taken as the provider id.
        Dim idProveedor As String = grid.SelectedRows(0).Cells(0).Value.ToString

        ' Writing the id raises TextChanged, so ProveedorCarga fills the description before the
        ' search form closes.
        txtIdProveedor.Text = idProveedor
        sender.Close()
    End Sub

    Private Sub ProveedoresCancelar(ByRef sender As frmBusquedaRegRep)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches every handler added in AbreProveedores, so the disposed search form keeps no
    ''' references to this form's methods.
    ''' </summary>
    Private Sub ProveedoresCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.PersonalizaForma, AddressOf ProveedoresPersonalizaForma
        RemoveHandler sender.Buscar, AddressOf ProveedoresBuscar
        RemoveHandler sender.Aceptar, AddressOf ProveedoresAceptar
        RemoveHandler sender.Cancelar, AddressOf ProveedoresCancelar
        RemoveHandler sender.Cerrar, AddressOf ProveedoresCerrar

    End Sub

    ''' <summary>
    ''' Clears the description first, so an empty or unknown id leaves it blank and Guardar refuses
    ''' to save.
    ''' </summary>
    Private Sub ProveedorCarga()
        _utils.LimpiaDesactiva(txtDescripcionProveedor)
        Dim proveedor As String = _utils.ObtenValor(txtIdProveedor)
        If String.IsNullOrWhiteSpace(proveedor) Then
            Return
        End If
        Dim descripcion As String = String.Empty
        Try
            descripcion = _catalogo.CatalogoClaveDescripcion(Glb_Usuario, CatalogosRegistroReparto.Proveedores, proveedor)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga descripción)")
            Return
        End Try
        ' An id with no matching description shows a warning and leaves the box empty.
        If String.IsNullOrWhiteSpace(descripcion) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Carga descripción)")
            Return
        End If
        txtDescripcionProveedor.Text = descripcion
    End Sub

    Private Sub txtIdProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtIdProveedor.TextChanged
        ProveedorCarga()
    End Sub

    Private Sub txtIdEmpleado_TextChanged(sender As Object, e As EventArgs) Handles txtIdEmpleado.TextChanged
        CargarEmpleado()
    End Sub

    Private Sub btnBuscarEmpleado_Click(sender As Object, e As EventArgs) Handles btnBuscarEmpleado.Click
        AbrirEmpleado()
    End Sub

    ''' <summary>
    ''' Unlike the provider lookup, an empty description shows no warning, and Guardar does not
    ''' check the employee.
    ''' </summary>
    Private Sub CargarEmpleado()
        _utils.LimpiaDesactiva(txtDescripcionEmpleado)
        Dim empleado As String = _utils.ObtenValor(txtIdEmpleado)
        If String.IsNullOrWhiteSpace(empleado) Then
            Return
        End If
        Dim descripcion As String = String.Empty
        Try
            descripcion = _catalogo.CatalogoClaveDescripcion(Glb_Usuario, CatalogosRegistroReparto.Empleados, empleado)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Cargar empleado)")
            Return
        End Try
        txtDescripcionEmpleado.Text = descripcion
    End Sub

    Private Sub AbrirEmpleado()
        Dim formaCatalogo As New frmBusquedaRegRep
        AddHandler formaCatalogo.PersonalizaForma, AddressOf EmpleadoPersonalizaForma
        AddHandler formaCatalogo.Buscar, AddressOf EmpleadoBuscar
        AddHandler formaCatalogo.Aceptar, AddressOf EmpleadoAceptar
        AddHandler formaCatalogo.Cancelar, AddressOf EmpleadoCancelar
        AddHandler formaCatalogo.Cerrar, AddressOf EmpleadoCerrar

        formaCatalogo.ShowDialog()
        formaCatalogo.Dispose()
    End Sub

    Private Sub EmpleadoPersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
        filtro1.Visible = False
        lblFiltro1.Visible = False
        filtro2.Visible = False
        lblFiltro2.Visible = False
        filtro3.Visible = False
        lblFiltro3.Visible = False
        _utils.LimpiaActiva(txtSugerencia)
        lblSugerencia.Text = "Nombre:"
    End Sub

    ''' <summary>
    ''' Unlike the provider search, this one applies no length limit to the search text.
    ''' </summary>
    Private Sub EmpleadoBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
        Dim sugerencia As String = _utils.ObtenValor(txtSugerencia)
        Dim dt As DataTable = Nothing
        Try
            dt = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.Empleados, "", "", "", sugerencia)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Búsqueda)")
            Return
        End Try
        _utils.ConfiguraGrid(grid, True)
        grid.DataSource = dt
        _utils.ReadOnlyGrid(grid, True)
    End Sub

    Private Sub EmpleadoAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
        If grid.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Aceptar)")
            Return
        End If
        ' The first cell of the selected row is taken as the employee id; writing it runs
        ' CargarEmpleado through TextChanged.
        Dim idEmpleado As String = grid.SelectedRows(0).Cells(0).Value.ToString
        txtIdEmpleado.Text = idEmpleado
        sender.Close()
    End Sub

    Private Sub EmpleadoCancelar(ByRef sender As frmBusquedaRegRep)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches every handler added in AbrirEmpleado once the search form closes.
    ''' </summary>
    Private Sub EmpleadoCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.PersonalizaForma, AddressOf EmpleadoPersonalizaForma
        RemoveHandler sender.Buscar, AddressOf EmpleadoBuscar
        RemoveHandler sender.Aceptar, AddressOf EmpleadoAceptar
        RemoveHandler sender.Cancelar, AddressOf EmpleadoCancelar
        RemoveHandler sender.Cerrar, AddressOf EmpleadoCerrar
    End Sub


End Class
