Imports calvaTix.RegistroReparto

''' <summary>
''' Screen that lists invoiced documents and records each handoff step when a checkbox column of the
''' grid is clicked.
''' </summary>
Public Class frmDocumentoControl
    Private _utils As New Utils
    Private _controller As New DocumentoControl.FacturaDocumentoControlController
    Private _salidaController As New Salida.SalidaController
    Private _catalogo As New CatalogoController

    ''' <summary>
    ''' Evento que carga los filtros de combobox
    ''' </summary>
    ''' <param name="e">Los argumentos del evento</param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' A single call returns the branch, driver and status lists as separate tables, picked out
        ' by the controller's index constants.
        Dim ds As DataSet = _salidaController.Filtros(Glb_Id_Empresa, Glb_Usuario)
        _utils.BindCombobox(cbSucursal, ds.Tables(_salidaController.INDICE_SUCURSALES))
        _utils.BindCombobox(cbRepartidor, ds.Tables(_salidaController.INDICE_OPERADORES))
        _utils.BindCombobox(cbEstado, ds.Tables(_salidaController.INDICE_ESTADOS))

        PreparaFiltros()

        ' Only the designer columns are shown. BindGrid maps them to the data by name, so this has
        ' to be set before any DataSource is assigned.
        dgvDoctosControl.AutoGenerateColumns = False

        ' A user of branch CORPORATIVO starts filtered on MATRIZ; any other user starts on their
        ' own branch. This runs after cbSucursal is bound, so the value can be matched against the
        ' list items.
        cbSucursal.SelectedValue = IIf(Glb_Id_Sucursal.Equals("CORPORATIVO"), "MATRIZ", Glb_Id_Sucursal)
    End Sub

    ''' <summary>
    ''' Inicializa los filtros en su estado original
    ''' </summary>
    Private Sub PreparaFiltros()
        _utils.LimpiaDesactiva(txtNombreCliente)
        ' The invoice range starts on the first day of the current month. For example, run on the
        ' 17th, it covers the 1st through the 17th.
        dtFechaBusquedaFacturaInicio.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1)
        dtFechaBusquedaFacturaFin.Value = DateTime.Today

        ' The trip range starts on the same day as the invoice range.
        dtFechaBusquedaSalidaInicio.Value = dtFechaBusquedaFacturaInicio.Value
        dtFechaBusquedaSalidaFin.Value = DateTime.Today
    End Sub

    ''' <summary>
    ''' Ejecuta la búsqueda de movimientos según los filtros capturados por el usuario
    ''' </summary>
    Private Sub Busca()
        Dim sucursal As String = _utils.ObtenValor(cbSucursal)
        Dim factura As String = _utils.ObtenValor(txtFactura)
        ' The invoice filter is limited to 15 characters. The message receives the field name and
        ' that limit.
        If factura.Length > 15 Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("EXCEDE_LONG"), "FACTURA", "15"), "Error (Búsqueda)")
            Return
        End If

        ' The status and driver lists must hold integer values, because both are parsed here
        ' before the query runs.
        Dim estado As Integer = Integer.Parse(_utils.ObtenValor(cbEstado))
        Dim idCliente As String = _utils.ObtenValor(txtIdCliente)
        Dim nombreCliente As String = _utils.ObtenValor(txtNombreCliente)
        ' The client id is sent only when the TextChanged lookup found a name for it. An id with
        ' no matching name therefore searches without a client filter.
        If String.IsNullOrWhiteSpace(nombreCliente) Then
            idCliente = String.Empty
        End If
        Dim fechaBusquedaFacturaInicio As Date = dtFechaBusquedaFacturaInicio.Value
        Dim fechaBusquedaFacturaFin As Date = dtFechaBusquedaFacturaFin.Value
        Dim fechaBusquedaSalidaInicio As Date = dtFechaBusquedaSalidaInicio.Value
        Dim fechaBusquedaSalidaFin As Date = dtFechaBusquedaSalidaFin.Value
        Dim usarFiltrosFactura As Boolean = cbxUsarFiltrosFactura.Checked
        Dim usarFiltrosMovimiento As Boolean = cbxUsarfiltrosMovimiento.Checked
        Dim idOperador As Integer = Integer.Parse(_utils.ObtenValor(cbRepartidor))

        ' If the query throws, dt stays Nothing and BindGrid still runs, so the grid ends up empty
        ' rather than showing the previous results.
        Dim dt As DataTable = Nothing
        Try
            dt = _controller.Abc(Glb_Id_Empresa, Glb_Usuario, sucursal, usarFiltrosFactura, factura, estado, idCliente, fechaBusquedaFacturaInicio, fechaBusquedaFacturaFin, usarFiltrosMovimiento, idOperador, fechaBusquedaSalidaInicio, fechaBusquedaSalidaFin)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga info)")
        End Try

        BindGrid(dt)
    End Sub

    ''' <summary>
    ''' Liga los resultados con el grid
    ''' </summary>
    ''' <param name="dt">Información por ligar con el grid</param>
    Private Sub BindGrid(ByRef dt As DataTable)
        ' These names must match the columns of the table that the controller returns. A column
        ' whose name does not match stays blank.
        dgvDoctosControl.Columns("DgvDoctosEstado").DataPropertyName = "estado"
        dgvDoctosControl.Columns("DgvDoctosSucursal").DataPropertyName = "idSucursal"
        dgvDoctosControl.Columns("DgvDoctosFechaFact").DataPropertyName = "fechaFacturacion"
        dgvDoctosControl.Columns("DgvDoctosMovimiento").DataPropertyName = "movimiento"
        dgvDoctosControl.Columns("DgvDoctosEFactRAlm").DataPropertyName = "eFactAlm"
        dgvDoctosControl.Columns("DgvDoctosRFactAlm").DataPropertyName = "rFactAlm"
        dgvDoctosControl.Columns("DgvDoctosEAlmReparto").DataPropertyName = "eAlmReparto"
        dgvDoctosControl.Columns("DgvDoctosRCliente").DataPropertyName = "eRepCliente"
        dgvDoctosControl.Columns("DgvDoctosEAlmFact").DataPropertyName = "eAlmFact"
        dgvDoctosControl.Columns("DgvDoctosRFact").DataPropertyName = "rAlmFact"
        dgvDoctosControl.Columns("DgvDoctosNombreCliente").DataPropertyName = "nombreCliente"
        dgvDoctosControl.Columns("DgvDoctosVendedor").DataPropertyName = "nombreVendedor"

        dgvDoctosControl.DataSource = dt
    End Sub

    ''' <summary>
    ''' Determina el tipo operación a realizar segun la columna del grid que fué modificada por el usuario
    ''' </summary>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub RealizaOperacion(ByRef e As DataGridViewCellEventArgs)
        Dim operacion As DocumentoControl.DocumentoControlOperaciones = DocumentoControl.DocumentoControlOperaciones.EntregaFacturaAlmacen

        ' Only the six checkbox columns start an operation, and clicks on any other column return
        ' here. The operation depends on the column alone and not on the checked state, so
        ' clearing a tick sends the same operation as setting it.
        If dgvDoctosControl.Columns("DgvDoctosEFactRAlm").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.EntregaFacturaAlmacen
        ElseIf dgvDoctosControl.Columns("DgvDoctosRFactAlm").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.RecibeFacturaAlmacen
        ElseIf dgvDoctosControl.Columns("DgvDoctosEAlmReparto").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.EntregaReparto
        ElseIf dgvDoctosControl.Columns("DgvDoctosRCliente").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.RecibeCliente
        ElseIf dgvDoctosControl.Columns("DgvDoctosEAlmFact").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.EntregaAlmacenFactura
        ElseIf dgvDoctosControl.Columns("DgvDoctosRFact").Index = e.ColumnIndex Then
            operacion = DocumentoControl.DocumentoControlOperaciones.RecibeAlmacenFactura
        Else
            Return
        End If

        If e.RowIndex < 0 Then
            Return
        End If

        ' The movement shown in the clicked row identifies the document to the controller.
        Dim movimiento As String = CStr(dgvDoctosControl.Rows(e.RowIndex).Cells("DgvDoctosMovimiento").Value)
        Dim resultado As Boolean = False
        Try
            resultado = _controller.RealizaOperacion(movimiento, operacion, Glb_Usuario)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Cambio estatus)")
            ' When the operation fails, the clicked box is reset to unchecked.
            dgvDoctosControl.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
        End Try
    End Sub


    ''' <summary>
    ''' Ejecuta la búsqueda de movimiento
    ''' </summary>
    ''' <param name="sender">El objeto que generó el evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        Busca()
    End Sub

    ''' <summary>
    ''' Ejecuta una operación al cambiar el parámetro de una celda del grid
    ''' </summary>
    ''' <param name="sender">El objeto que generó el evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub dgvDoctosControl_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDoctosControl.CellContentClick
        RealizaOperacion(e)
    End Sub

    ''' <summary>
    ''' Ejecuta el modal de busqueda de clientes
    ''' </summary>
    ''' <param name="sender">El objeto que generó el evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub btnAbreCatalogoClientes_Click(sender As Object, e As EventArgs) Handles btnAbreCatalogoClientes.Click
        AbreClientes()
    End Sub

    ''' <summary>
    ''' Ejecuta el modal de clientes
    ''' </summary>
    Private Sub AbreClientes()
        Dim frm As New frmBusquedaRegRep
        ' Each dialog gets its own handlers, and ClienteCerrar removes them when that dialog
        ' closes.
        AddHandler frm.Buscar, AddressOf ClienteBuscar
        AddHandler frm.Aceptar, AddressOf ClienteAceptar
        AddHandler frm.Cancelar, AddressOf ClienteCancelar
        AddHandler frm.Cerrar, AddressOf ClienteCerrar

        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Personaliza la forma para busqueda de clientes
    ''' </summary>
    ''' <param name="grid">El grid de resultados</param>
    ''' <param name="filtro1">El comboBox del filtro 1</param>
    ''' <param name="lblFiltro1">La etiqueta del comboBox del filtro 1</param>
    ''' <param name="filtro2">El comboBox del filtro 2</param>
    ''' <param name="lblFiltro2">La etiqueta del comboBox del filtro 2</param>
    ''' <param name="filtro3">El comboBox del filtro 3</param>
    ''' <param name="lblFiltro3">La etiqueta del comboBox del filtro 3</param>
    ''' <param name="txtSugerencia">El text box de texto a buscar</param>
    ''' <param name="lblSugerencia">La etiqueta del textBox de texto a buscar</param>
    Private Sub ClientePersonalizaForma(ByRef grid As DataGridView, ByRef filtro1 As ComboBox, ByRef lblFiltro1 As Label, ByRef filtro2 As ComboBox, ByRef lblFiltro2 As Label, ByRef filtro3 As ComboBox, ByRef lblFiltro3 As Label, ByRef txtSugerencia As TextBox, ByRef lblSugerencia As Label)
        _utils.ConfiguraGrid(grid, True)

        ' The catalogue call takes a fixed set of arguments, and the ones this catalogue does not
        ' use are passed as empty strings.
        Dim dt As DataTable = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, "", "", "", "")
        _utils.BindCombobox(filtro1, dt)
        lblFiltro1.Text = "Sucursal"

        filtro2.Visible = False
        lblFiltro2.Visible = False

        filtro3.Visible = False
        lblFiltro3.Visible = False

        _utils.LimpiaActiva(txtSugerencia)
        lblSugerencia.Text = "Nombre o razón social del cliente"
    End Sub

    ''' <summary>
    ''' Busca los clientes de acuerdo a los filtros establecidos
    ''' </summary>
    ''' <param name="filtro1">El comboBox del filtro 1</param>
    ''' <param name="filtro2">El comboBox del filtro 2</param>
    ''' <param name="filtro3">El comboBox del filtro 3</param>
    ''' <param name="txtSugerencia">El text box de texto a buscar</param>
    ''' <param name="grid">El grid de resultados</param>
    Private Sub ClienteBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)
        Dim sucursal As String = _utils.ObtenValor(filtro1)
        Dim txtSug As String = _utils.ObtenValor(txtSugerencia)
        ' The search text is limited to 100 characters.
        If txtSug.Length > 100 Then
            _utils.MuestraMensajeAdvertencia(String.Format(Reparto.Helpers.Mensajes.ObtenerMensaje("EXCEDE_LONG"), "SUGERENCIA", "100"), "Error (Búsqueda)")
            Return
        End If

        Dim dt As DataTable = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.Clientes, sucursal, Glb_Id_Empresa, "", txtSug)
        grid.DataSource = dt
    End Sub

    ''' <summary>
    ''' Devuelve los resultados de la búsqueda
    ''' </summary>
    ''' <param name="grid">El grid de resultados</param>
    ''' <param name="sender">La forma del modal que generó el evento</param>
    Private Sub ClienteAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)
        If grid.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Aceptar)")
            Return
        End If

        ' The client id is taken from the first cell of the selected row. Setting the text fires
        ' txtIdCliente_TextChanged, which fills in the client name.
        txtIdCliente.Text = grid.SelectedRows(0).Cells(0).Value.ToString
        sender.Close()
    End Sub

    ''' <summary>
    ''' Cancela la captura y cierra el modal
    ''' </summary>
    ''' <param name="sender">La forma del modal que generó el evento</param>
    Private Sub ClienteCancelar(ByRef sender As frmBusquedaRegRep)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Cierra la forma del modal
    ''' </summary>
    ''' <param name="sender">La forma del modal que generó el evento</param>
    Private Sub ClienteCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.Buscar, AddressOf ClienteBuscar
        RemoveHandler sender.Aceptar, AddressOf ClienteAceptar
        RemoveHandler sender.Cancelar, AddressOf ClienteCancelar
        RemoveHandler sender.Cerrar, AddressOf ClienteCerrar
    End Sub

    ''' <summary>
    ''' Evento que busca el nombre del cliente después de cambiar el texto del id del cliente
    ''' </summary>
    ''' <param name="sender">El objeto que generó el evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub txtIdCliente_TextChanged(sender As Object, e As EventArgs) Handles txtIdCliente.TextChanged
        ' The name is cleared first so it never stays paired with a different id. An empty id
        ' leaves the name blank.
        _utils.LimpiaDesactiva(txtNombreCliente)
        Dim idCliente As String = _utils.ObtenValor(txtIdCliente)
        If String.IsNullOrWhiteSpace(idCliente) Then
            Return
        End If

        Dim nombreCliente As String = _catalogo.CatalogoClaveDescripcion(Glb_Usuario, CatalogosRegistroReparto.Clientes, idCliente)
        txtNombreCliente.Text = nombreCliente
    End Sub

    ''' <summary>
    ''' Evento que cierra la forma
    ''' </summary>
    ''' <param name="sender">El objeto que generó el evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub
End Class
