' Creates or edits a dispatch record that ties a branch, an operator, a vehicle, departure and
' return dates, hours and odometer readings to a list of invoices. On load, PreparaForma fills the
' branch and operator combos, then either resets the controls for a new record or locks the
' identity fields and loads the stored record and its invoice grid. _idSalida decides the mode: it
' is empty for a new record and receives the id returned by SalidaCreaManual, after which
' PreparaForma runs again in edit mode. The invoice and vehicle lookups share the
' frmBusquedaRegRep dialog, driven by handler sets that are attached before ShowDialog and
' detached in each set's Cerrar handler.
Imports System.ComponentModel
Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Salida

Public Class frmSalidasNueva
    ''' <summary>
    ''' Shared by every catalog lookup on this form and by the two lookup dialogs' handlers.
    ''' </summary>
    Private _catalogo As New CatalogoController
    Private _controller As SalidaController
    Private _utils As New Utils
    ''' <summary>
    ''' Stays Nothing until CargaDetallesSalida loads a record, so in new mode GuardaModelo does
    ''' nothing and the km check in OcurreSalida and OcurreRetorno is skipped.
    ''' </summary>
    Private _salida As RegistroReparto.Salida.Salida
    ''' <summary>
    ''' An empty or blank id puts the form in new-record mode; any other value is the id of the
    ''' record to load and edit.
    ''' </summary>
    Private _idSalida As String = String.Empty

    Public Sub New()
        InitializeComponent()
        _controller = New SalidaController()
    End Sub

    Public Sub New(ByVal idSalida As String)
        ' Chaining to the parameterless constructor runs InitializeComponent and creates the
        ' controller before the id is stored.
        Me.New()
        _idSalida = idSalida
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' The base call raises Load first; PreparaForma then fills the controls.
        MyBase.OnLoad(e)
        PreparaForma()
    End Sub

    Private Sub PreparaForma()
        Dim sucursales As DataTable = Nothing
        Dim empleados As DataTable = Nothing

        ' If either catalog query throws, both combos fall back to the default table, even when
        ' the first query had already succeeded.
        Try
            sucursales = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, NetVariables.Glb_Id_Empresa, "", "", "")
            empleados = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.Empleados, "", "", "", "")
        Catch ex As Exception
            empleados = _utils.TablaDefecto
            sucursales = _utils.TablaDefecto
        End Try

        _utils.BindCombobox(cbSucursal, sucursales)
        _utils.BindCombobox(cbOperador, empleados)

        ' PreparaForma also runs after a create, an invoice add or an invoice removal, so this
        ' branch re-decides the mode each time.
        If String.IsNullOrWhiteSpace(_idSalida) Then
            NuevaSalida()
        Else
            ' Control states are set before CargaDetallesSalida writes the stored values into
            ' them.
            SalidaExistente()
            CargaDetallesSalida()
        End If
    End Sub

    Private Sub CargaDetallesSalida()
        Dim entregas As DataTable
        Try
            ' Each call replaces _salida with a fresh copy from the controller, so values set on
            ' the previous object and never saved are dropped.
            _salida = _controller.SalidaCarga(_idSalida)
            entregas = _controller.SalidaCargaDetalle(_idSalida)

            cbSucursal.SelectedValue = _salida.Sucursal
            cbOperador.SelectedValue = _salida.IdEmpleado.ToString()
            ' Setting the text while the box is unfocused raises TextChanged, which runs
            ' CargaDetalleVehiculo and fills the vehicle description.
            txtIdVehiculo.Text = _salida.IdVehiculo.ToString()
            dtFechaSalida.Value = _salida.FechaSalida
            dtFechaRegreso.Value = _salida.FechaLlegada
            txtHoraInicio.Text = _salida.HoraSalida
            txtHoraFin.Text = _salida.HoraLlegada
            txtKmAntes.Text = CStr(_salida.KmPrevio)
            txtKmFinal.Text = CStr(_salida.KmFinal)

            ' Binds grid columns by field name; DgvEntregaFactura holds idMovimiento, which
            ' EliminaFactura and AbreEntregasParciales read back as the invoice key.
            _utils.ConfiguraGrid(dgvFacturas)
            dgvFacturas.Columns("DgvEntregaFactura").DataPropertyName = "idMovimiento"
            dgvFacturas.Columns("DgvEntregaFolio").DataPropertyName = "folio"
            dgvFacturas.Columns("DgvEntregaCliente").DataPropertyName = "cliente"
            dgvFacturas.Columns("DgvEntregaDestino").DataPropertyName = "destino"
            dgvFacturas.Columns("DgvEntregaVendedor").DataPropertyName = "vendedor"
            dgvFacturas.DataSource = entregas
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Carga salida")
        End Try
    End Sub

    Private Sub NuevaSalida()
        ' Both combos are placed on the entry whose value is "-01".
        cbSucursal.SelectedValue = "-01"
        cbOperador.SelectedValue = "-01"
        _utils.LimpiaActiva(txtIdVehiculo)
        _utils.LimpiaDesactiva(txtDescripcionVehiculo)
        _utils.LimpiaDesactiva(txtKmAntes)
        _utils.LimpiaDesactiva(txtKmFinal)
        _utils.LimpiaActiva(txtHoraInicio)
        _utils.LimpiaDesactiva(txtHoraFin)

        ' Invoice actions stay disabled in new mode because there is no record id yet to attach
        ' invoices to.
        btnAnadirFactura.Enabled = False
        btnEliminarFactura.Enabled = False
        btnConfigurarDetalle.Enabled = False

        dtFechaRegreso.Value = Date.Today
        dtFechaSalida.Value = Date.Today
    End Sub

    Private Sub SalidaExistente()
        ' Branch, operator and vehicle are locked in edit mode, so Guardar sends back the values
        ' loaded from the record.
        cbSucursal.Enabled = False
        cbOperador.Enabled = False
        txtIdVehiculo.Enabled = False
        _utils.LimpiaActiva(txtHoraFin)

        _utils.LimpiaActiva(txtHoraFin)
        _utils.LimpiaActiva(txtHoraInicio)
        _utils.LimpiaActiva(txtHoraFin)

        btnAnadirFactura.Enabled = True
        btnEliminarFactura.Enabled = True
        btnConfigurarDetalle.Enabled = True
        btnGuardarModificaciones.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies odometer readings and hours from the text boxes into _salida. Both readings must
    ''' parse as Decimal before anything is written. Example: with "1500" in txtKmAntes and a blank
    ''' txtKmFinal, the first parse passes, the second fails, the warning names KILOMETRAJE AL
    ''' REGRESAR and no field of _salida changes.
    ''' </summary>
    Private Sub GuardaModelo()
        If _salida Is Nothing Then Return

        Dim kmPrevio As String = _utils.ObtenValor(txtKmAntes)
        Dim kmRegreso As String = _utils.ObtenValor(txtKmFinal)
        ' Assigning Nothing to a Decimal gives 0; TryParse overwrites it either way.
        Dim decKmPrevio As Decimal = Nothing
        Dim decKmRegreso As Decimal = Nothing

        If Not Decimal.TryParse(kmPrevio, decKmPrevio) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("TD_DECIMAL"), "KILOMETRAJE PREVIO"), "Error (Guardar)")
            Return
        End If

        If Not Decimal.TryParse(kmRegreso, decKmRegreso) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("TD_DECIMAL"), "KILOMETRAJE AL REGRESAR"), "Error (Guardar)")
            Return
        End If

        _salida.KmPrevio = decKmPrevio
        _salida.KmFinal = decKmRegreso
        _salida.HoraSalida = _utils.ObtenValor(txtHoraInicio)
        _salida.HoraLlegada = _utils.ObtenValor(txtHoraFin)
    End Sub

    ''' <summary>
    ''' Repeats the parses in GuardaModelo so callers can tell whether GuardaModelo stopped early;
    ''' one output variable is reused because only success matters.
    ''' </summary>
    Private Function KmValidos() As Boolean
        Dim valor As Decimal
        Return Decimal.TryParse(_utils.ObtenValor(txtKmAntes), valor) AndAlso Decimal.TryParse(_utils.ObtenValor(txtKmFinal), valor)
    End Function

    Public Sub OcurreSalida()
        GuardaModelo()
        ' Stops here when GuardaModelo already warned about a reading; with no loaded record the
        ' check is skipped and the call goes on.
        If _salida IsNot Nothing AndAlso Not KmValidos() Then Return

        Dim resultado As Boolean = False
        Dim msg As String = String.Empty
        Try
            ' The controller fills msg through the ByRef argument, and resultado selects how
            ' MuestraMensaje presents it.
            resultado = _controller.RegistraOcurrioSalida(_salida, NetVariables.Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Indicar salida)")
            Return
        End Try

        _utils.MuestraMensaje(msg, "Indicar salida", resultado)
    End Sub

    Public Sub OcurreRetorno()
        ' Asks for confirmation before anything is copied into the model or sent.
        If _utils.MsgDialogYesNo(Reparto.Helpers.Mensajes.ObtenerMensaje("PREGUNTA_RETORNO"), "Indicar retorno") = MsgBoxResult.No Then
            Return
        End If

        GuardaModelo()
        If _salida IsNot Nothing AndAlso Not KmValidos() Then Return

        Dim resultado As Boolean = False
        Dim msg As String = String.Empty
        Try
            resultado = _controller.RegistraOcurrioRetorno(_salida, NetVariables.Glb_Usuario, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Indicar retorno)")
            Return
        End Try

        _utils.MuestraMensaje(msg, "Indicar retorno", resultado)
    End Sub

    ''' <summary>
    ''' Handlers are attached before the modal ShowDialog and detached by FacturasCerrar; the dialog
    ''' is disposed once it returns.
    ''' </summary>
    Private Sub AbreCatalogoFacturas()
        Dim formaCatalogo As New frmBusquedaRegRep

        AddHandler formaCatalogo.PersonalizaForma, AddressOf FacturasPersonalizaForma
        AddHandler formaCatalogo.Buscar, AddressOf FacturasBuscar
        AddHandler formaCatalogo.Aceptar, AddressOf FacturasAceptar
        AddHandler formaCatalogo.Cancelar, AddressOf FacturasCancelar
        AddHandler formaCatalogo.Cerrar, AddressOf FacturasCerrar
        AddHandler formaCatalogo.FiltroUnoCambio, AddressOf FacturasFiltroUnoCambio
        formaCatalogo.ShowDialog()
        formaCatalogo.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a record when _idSalida is empty, otherwise updates the loaded one.
    ''' </summary>
    Private Sub Guardar()
        Dim resultado As Boolean = False
        Dim mensaje As String = String.Empty
        Dim idSalida As String = String.Empty
        Dim idEmpresa As String = NetVariables.Glb_Id_Empresa
        Dim sucursal As String = _utils.ObtenValor(cbSucursal)
        Dim empleado As String = _utils.ObtenValor(cbOperador)
        Dim vehiculo As String = _utils.ObtenValor(txtIdVehiculo)
        Dim horaSalida As String = _utils.ObtenValor(txtHoraInicio)
        Dim fechaSalida As Date = dtFechaSalida.Value
        Dim fechaLLegada As Date = dtFechaRegreso.Value

        If String.IsNullOrWhiteSpace(_idSalida) Then
            Try
                ' On success the controller returns the new id through idSalida and a text result
                ' through mensaje.
                resultado = _controller.SalidaCreaManual(idEmpresa,
                                                         sucursal,
                                                         empleado,
                                                         vehiculo,
                                                         horaSalida,
                                                         fechaSalida,
                                                         fechaLLegada,
                                                         NetVariables.Glb_Usuario,
                                                         idSalida,
                                                         mensaje)

                If resultado Then
                    ' The new id is stored before PreparaForma so the reload switches to edit mode
                    ' and loads the created record.
                    _idSalida = idSalida
                    _utils.MuestraMensaje(mensaje, "Crea salida", resultado)
                    PreparaForma()
                Else
                    _utils.MuestraMensaje(mensaje, "Crea salida", resultado)
                End If
            Catch ex As Exception
                _utils.MuestraMensajeAdvertencia(ex.Message, "Crea salida")
            End Try
        Else
            ' Only operator, vehicle and dates are copied here; odometer readings and hours reach
            ' _salida through GuardaModelo.
            _salida.IdEmpleado = CInt(empleado)
            _salida.IdVehiculo = CInt(vehiculo)
            _salida.FechaSalida = fechaSalida
            _salida.FechaLlegada = fechaLLegada
            Try
                ' Same controller call that FacturasAceptar makes, here with no invoice list and
                ' the flag set to False.
                resultado = _controller.SalidaModificaManual(_salida, Nothing, False, mensaje)
                _utils.MuestraMensaje(mensaje, "Modifica salida", resultado)

                ' Reloads the record and grid so the form shows what the controller stored.
                CargaDetallesSalida()
            Catch ex As Exception
                _utils.MuestraMensajeAdvertencia(ex.Message, "Crea salida")
            End Try
        End If
    End Sub

#Region "Catalogo de facturas"
    ''' <summary>
    ''' Adapts the shared dialog for invoices: filter one lists companies, filter two starts with
    ''' the default table until a company is chosen, and the third filter and the suggestion box are
    ''' hidden.
    ''' </summary>
    Private Sub FacturasPersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
        Dim empresas As DataTable = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.EmpresasCombo, "", "", "", "")
        Dim sucursales As DataTable = _utils.TablaDefecto()

        _utils.BindCombobox(filtro1, empresas)
        _utils.BindCombobox(filtro2, sucursales)

        lblFiltro1.Text = "Empresa"
        lblFiltro2.Text = "Sucursal"
        lblFiltro3.Visible = False
        filtro3.Visible = False
        txtSugerencia.Visible = False
        lblSugerencia.Visible = False
    End Sub

    Private Sub FacturasBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
        Dim empresa As String = _utils.ObtenValor(filtro1)
        Dim sucursal As String = _utils.ObtenValor(filtro2)
        ' Pending invoices are filtered by the chosen company and branch.
        Dim facturasPendientes As DataTable = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.FacturasPendientesEntrega, empresa, sucursal, "", "")

        _utils.ConfiguraGrid(grid, True)
        grid.DataSource = facturasPendientes
        ' Every column is made read-only, then the first is reopened so it can be ticked;
        ' FacturasAceptar reads the selection from it.
        _utils.ReadOnlyGrid(grid, True)
        grid.Columns(0).ReadOnly = False
    End Sub

    Private Sub FacturasAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
        Dim facturasSeleccionadas As New List(Of String)
        ' Collects the second cell of each row whose first cell is true. Example: with rows 0 and
        ' 2 ticked out of three, two invoice ids are sent.
        For i As Integer = 0 To grid.Rows.Count - 1
            If CBool(grid.Rows(i).Cells(0).Value) Then
                facturasSeleccionadas.Add(grid.Rows(i).Cells(1).Value.ToString)
            End If
        Next

        Dim resultado As Boolean = False
        Dim mensaje As String = String.Empty
        ' Sends the loaded record with the chosen invoices and the flag set to True.
        resultado = _controller.SalidaModificaManual(_salida, facturasSeleccionadas, True, mensaje)
        _utils.MuestraMensaje(mensaje, "Crea salida", resultado)
        If resultado Then
            ' The dialog closes only on success, so after a failure the user can change the
            ' selection and accept again.
            sender.Close()
            PreparaForma()
        End If
    End Sub

    Private Sub FacturasCancelar(ByRef sender As frmBusquedaRegRep)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches the whole handler set so the dialog no longer calls back into this form.
    ''' </summary>
    Private Sub FacturasCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.PersonalizaForma, AddressOf FacturasPersonalizaForma
        RemoveHandler sender.Buscar, AddressOf FacturasBuscar
        RemoveHandler sender.Aceptar, AddressOf FacturasAceptar
        RemoveHandler sender.Cancelar, AddressOf FacturasCancelar
        RemoveHandler sender.Cerrar, AddressOf FacturasCerrar
        RemoveHandler sender.FiltroUnoCambio, AddressOf FacturasFiltroUnoCambio
    End Sub

    ''' <summary>
    ''' Rebinds the branch filter to the branches of the company just selected.
    ''' </summary>
    Private Sub FacturasFiltroUnoCambio(ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label)
        Dim empresa As String = _utils.ObtenValor(filtro1)
        Dim sucursales As DataTable = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, empresa, "", "", "")
        _utils.BindCombobox(filtro2, sucursales)
    End Sub

    Private Sub EliminaFactura()
        ' The action needs a selected grid row to know which invoice to remove.
        If dgvFacturas.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia("Es necesario que seleccione una factura para eliminar", "Error (Eliminar factura)")
            Return
        End If

        Dim factura As String = CStr(dgvFacturas.SelectedRows(0).Cells("DgvEntregaFactura").Value)
        Dim resultado As Boolean = False
        Dim msg As String = String.Empty
        Try
            resultado = _controller.SalidaEliminaFactura(_idSalida, factura, msg)
            _utils.MuestraMensaje(msg, "Eliminar factura", resultado)
            ' The form reloads whatever the controller returned, so the grid shows the stored
            ' invoices.
            PreparaForma()
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Eliminar factura)")
        End Try
    End Sub
#End Region

#Region "Catalogo de vehículos"
    ''' <summary>
    ''' No FiltroUnoCambio handler is attached here, so changing filter one in the vehicle dialog
    ''' does not rebind filter two.
    ''' </summary>
    Private Sub AbreCatalogoVehiculo()
        Dim formaCatalogo As New frmBusquedaRegRep

        AddHandler formaCatalogo.PersonalizaForma, AddressOf VehiculoPersonalizaForma
        AddHandler formaCatalogo.Buscar, AddressOf VehiculoBuscar
        AddHandler formaCatalogo.Aceptar, AddressOf VehiculoAceptar
        AddHandler formaCatalogo.Cancelar, AddressOf VehiculoCancelar
        AddHandler formaCatalogo.Cerrar, AddressOf VehiculoCerrar
        formaCatalogo.ShowDialog()
        formaCatalogo.Dispose()
    End Sub

    Private Sub VehiculoPersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
        Dim sucursales As DataTable = Nothing
        Try
            ' The branch list is requested with a fixed first filter value rather than the
            ' session's company; on failure filter one stays unbound but the dialog setup below
            ' still runs.
            sucursales = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, "EAGLE", "", "", "")
            _utils.BindCombobox(filtro1, sucursales)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga sucursales vehículo)")
        End Try

        lblFiltro1.Text = "Sucursal"

        filtro2.Visible = False
        lblFiltro2.Visible = False

        filtro3.Visible = False
        lblFiltro3.Visible = False

        txtSugerencia.Text = String.Empty
        lblSugerencia.Text = "Placas: "

        ' The grid starts empty until the first search.
        grid.DataSource = Nothing
    End Sub

    Private Sub VehiculoBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
        Dim sucursal As String = _utils.ObtenValor(filtro1)
        Dim vehiculos As DataTable = Nothing

        Try
            ' On failure vehiculos stays Nothing, so the grid below is bound to no data.
            vehiculos = _catalogo.Catalogo(NetVariables.Glb_Usuario, CatalogosRegistroReparto.VehiculosOptimizacion, sucursal, "", "", "")
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga sucursales vehículo)")
        End Try

        _utils.ConfiguraGrid(grid, True)
        grid.DataSource = vehiculos
    End Sub

    Private Sub VehiculoAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
        If grid.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia("No se ha seleccionado ningún vehículo", "Error (Carga sucursales vehículo)")
            Return
        End If

        ' The first cell of the selected row is the vehicle id; setting the text while focus is in
        ' the dialog triggers the description lookup through TextChanged.
        Dim idVehiculo As String = grid.SelectedRows(0).Cells(0).Value.ToString()
        txtIdVehiculo.Text = idVehiculo

        sender.Close()
    End Sub

    Private Sub VehiculoCancelar(ByRef sender As frmBusquedaRegRep)
        ' Cancelling clears any vehicle id, which through TextChanged also clears the description.
        _utils.LimpiaActiva(txtIdVehiculo)
        sender.Close()
    End Sub

    Private Sub VehiculoCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.PersonalizaForma, AddressOf VehiculoPersonalizaForma
        RemoveHandler sender.Buscar, AddressOf VehiculoBuscar
        RemoveHandler sender.Aceptar, AddressOf VehiculoAceptar
        RemoveHandler sender.Cancelar, AddressOf VehiculoCancelar
        RemoveHandler sender.Cerrar, AddressOf VehiculoCerrar
    End Sub
#End Region

    ''' <summary>
    ''' Runs when the code sets the vehicle id and when the user leaves the box after typing it, so
    ''' no lookup is made at each keystroke. An empty id clears the description without a lookup.
    ''' </summary>
    Private Sub CargaDetalleVehiculo()
        Dim idVehiculo As String = _utils.ObtenValor(txtIdVehiculo)
        Dim descripcion As String

        If String.IsNullOrWhiteSpace(idVehiculo) Then
            _utils.LimpiaDesactiva(txtDescripcionVehiculo)
            Return
        End If

        ' A blank description from the catalog is treated as an unknown vehicle.
        descripcion = _catalogo.CatalogoClaveDescripcion(NetVariables.Glb_Usuario, CatalogosRegistroReparto.VehiculosOptimizacion, idVehiculo)
        If String.IsNullOrWhiteSpace(descripcion) Then
            _utils.LimpiaDesactiva(txtDescripcionVehiculo)
            _utils.MuestraMensajeAdvertencia("Vehículo no encontrado en el registro", "Error (Catalogo vehículos)")
            Return
        End If

        txtDescripcionVehiculo.Text = descripcion
    End Sub

    Private Sub btnAnadirFactura_Click(sender As Object, e As EventArgs) Handles btnAnadirFactura.Click
        AbreCatalogoFacturas()
    End Sub

    Private Sub AbreEntregasParciales()
        If dgvFacturas.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia("Es necesario seleccionar primero una factura", "Error (Entrega parcial)")
            Return
        End If

        Dim factura As String = CStr(dgvFacturas.SelectedRows(0).Cells("DgvEntregaFactura").Value)
        ' Opens the partial-delivery detail of the selected invoice within this record as a modal
        ' dialog, disposed once it closes.
        Dim forma As New frmSalidasDetalleFactura(_idSalida, factura)
        forma.ShowDialog()
        forma.Dispose()
    End Sub

    Private Sub btnEliminarFactura_Click(sender As Object, e As EventArgs) Handles btnEliminarFactura.Click
        EliminaFactura()
    End Sub

    Private Sub btnBuscarVehiculo_Click(sender As Object, e As EventArgs) Handles btnBuscarVehiculo.Click
        AbreCatalogoVehiculo()
    End Sub

    Private Sub btnConfigurarDetalle_Click(sender As Object, e As EventArgs) Handles btnConfigurarDetalle.Click
        AbreEntregasParciales()
    End Sub

    Private Sub txtIdVehiculo_TextChanged(sender As Object, e As EventArgs) Handles txtIdVehiculo.TextChanged
        ' Unfocused changes come from CargaDetallesSalida, VehiculoAceptar or VehiculoCancelar.
        If Not txtIdVehiculo.Focused Then CargaDetalleVehiculo()
    End Sub

    Private Sub btnGuardarModificaciones_Click(sender As Object, e As EventArgs) Handles btnGuardarModificaciones.Click
        Guardar()
    End Sub

    Private Sub txtIdVehiculo_Leave(sender As Object, e As EventArgs) Handles txtIdVehiculo.Leave
        CargaDetalleVehiculo()
    End Sub
End Class
