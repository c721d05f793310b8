' Windows form for capturing or editing one location of a carta porte, whose type code is "OR",
' "DE" or "DI". On load it resets the controls, binds the catalogue combos, reads date and
' distance limits from the controller for types other than "OR", and then fills the controls from
' a new or stored Ubicacion. The country, state, municipality, locality, postal code and colony
' combos form a cascade: each selection change rebinds the next level from the current values of
' all six. A search modal can copy a stored address into the controls. Guardar validates a
' dictionary built from the controls, copies the controls into _ubicacion, saves through the
' controller and raises ModificacionExitosa on success.
Imports System.Text

Imports calvaTix.CreacionCartaPorte
Imports calvaTix.CreacionCartaPorte.Validacion

Public Class frmUbicacion
    ' Propiedades
    Private _controller As CartaPorteController
    ''' <summary>
    ''' Catalogue source for the country-to-colony lists and the fiscal regime description; each
    ''' form creates its own.
    ''' </summary>
    Private _catalogoSat As CatalogosController
    ''' <summary>
    ''' Type code compared against "OR", "DE" and "DI". It picks the limits loaded in PreparaForma
    ''' and the extra keys added in PreparaDiccionario, and it sets EsOrigen and EsDestino on save.
    ''' </summary>
    Private _tipoUbicacion As String
    ''' <summary>
    ''' Entity being edited. CargaForma replaces it, the search import writes its client, company
    ''' and branch ids, and GuardarInformacion copies every control into it before saving.
    ''' </summary>
    Private _ubicacion As Ubicacion
    Private _utils As Utils
    ''' <summary>
    ''' Empty when capturing a new location; otherwise it is passed to the controller to load the
    ''' stored location and its limits.
    ''' </summary>
    Private _idUbicacion As String
    ''' <summary>
    ''' When True, CargaForma loads from the controller even if _idUbicacion is blank.
    ''' </summary>
    Private _di As Boolean ' Bandera para determinar si se modifica el destino inicial

    ' Metodos
    Sub New(controller As CartaPorteController, tipoUbicacion As String, idUbicacion As String, di As Boolean)
        ' Chains to the three-argument constructor, which chains to the two-argument one, so
        ' InitializeComponent runs once on every path. _di is assigned last because the chained
        ' constructors reset it to False.
        Me.New(controller, tipoUbicacion, idUbicacion)
        _controller = controller
        _tipoUbicacion = tipoUbicacion
        _idUbicacion = idUbicacion
        _di = di
    End Sub

    Sub New(ByRef controller As CartaPorteController, ByRef tipoUbi As String, ByRef idUbicacion As String)

        ' Inicialización
        Me.New(controller, tipoUbi)
        ' Edit path: keeps the given id so that PreparaForma and CargaForma load the stored
        ' location and its limits.
        _idUbicacion = idUbicacion
        _di = False
    End Sub

    ''' <summary>
    ''' Base constructor: builds the controls and starts with an empty id, which CargaForma treats
    ''' as a new location unless _di is set.
    ''' </summary>
    Sub New(ByRef controller As CartaPorteController, ByRef tipoUbi As String)
        ' Inicialización
        InitializeComponent()

        ' Propiedades
        _controller = controller
        _tipoUbicacion = tipoUbi
        _catalogoSat = New CatalogosController
        _idUbicacion = String.Empty
        _utils = New Utils
        _di = False
    End Sub

    ''' <summary>
    ''' Activar must run before PreparaForma. Activar enables and clears every control; PreparaForma
    ''' then disables the regime description, sets the limits and loads the values, which Activar
    ''' would otherwise wipe.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Activar()
        PreparaForma()
    End Sub

    Private Sub PreparaForma()
        BindUbicacion(_catalogoSat.OPCION_PAISES, cbPais)
        ' Rebinding the countries and selecting "MEX" fires cbPais_SelectedValueChanged, which
        ' starts the cascade that fills the state list.
        cbPais.SelectedValue = "MEX"
        nupKmRecorridos.Minimum = 1
        txtDescripcionRegimenFiscal.Enabled = False

        ' For "OR" the distance box is hidden. CargaForma still writes 1 into it for an origin,
        ' which is the minimum set just above.
        If _tipoUbicacion.Equals("OR") Then
            lblKmRecorridos.Visible = False
            nupKmRecorridos.Visible = False
        Else
            lblKmRecorridos.Visible = True
            nupKmRecorridos.Visible = True
        End If

        ' Configura fechas desde hasta
        If Not _tipoUbicacion.Equals("OR") Then
            Dim ds As DataSet = Nothing
            ' Without an id, the limits are requested by carta porte key alone; when editing, the
            ' id is passed as well.
            If (String.IsNullOrWhiteSpace(_idUbicacion)) Then
                ds = _controller.UbicacionLimites(_controller.LlaveGeneradaCartaPorte)
            Else
                ds = _controller.UbicacionLimites(_controller.LlaveGeneradaCartaPorte, _idUbicacion)
            End If

            ' Only the first row of each table is read. Example: for "DI", table 0 sets MinDate,
            ' table 1 sets MaxDate and table 2 caps the distance, so an available distance of 120
            ' lets the box accept 1 to 120. "DE" sets only the lower date and a fixed cap of 3000.
            Dim dt As DataTable = ds.Tables(0)
            If _tipoUbicacion.Equals("DE") Then
                dtFechaLlegadaSalida.MinDate = Date.Parse(dt.Rows(0)("FechaSalidaLlegada"))
                nupKmRecorridos.Maximum = 3000
            ElseIf _tipoUbicacion.Equals("DI") Then
                dtFechaLlegadaSalida.MinDate = Date.Parse(dt.Rows(0)("FechaSalidaLlegada"))
                dtFechaLlegadaSalida.MaxDate = Date.Parse(ds.Tables(1).Rows(0)("FechaSalidaLlegada"))
                nupKmRecorridos.Maximum = CDec(ds.Tables(2).Rows(0)("distanciaDisponible"))
            End If
        End If
        ' Loading comes last so that the date and distance ranges are already in place when stored
        ' values are assigned. A stored date or distance outside those ranges makes the control
        ' assignment throw.
        CargaForma(_idUbicacion)
    End Sub

    ''' <summary>
    ''' With a blank id and _di False, a fresh entity comes from ObtenNuevaUbicacion. Otherwise the
    ''' stored entity is loaded by carta porte key and the _idUbicacion field, and its fields are
    ''' pushed into the controls.
    ''' </summary>
    Public Sub CargaForma(ByRef idUbicacion As String)
        If String.IsNullOrWhiteSpace(idUbicacion) And _di = False Then
            ' Mostrar el formulario de captura
            _ubicacion = CType(_controller.ObtenNuevaUbicacion(_tipoUbicacion), Ubicacion)
        Else
            ' Mostrar el formulario de modificación
            _ubicacion = _controller.UbicacionCarga(_controller.LlaveGeneradaCartaPorte, _idUbicacion)
        End If

        ' The radio buttons are set first because their CheckedChanged handlers run ToggleImportar
        ' and TogglePersona. TogglePersona clears the surname boxes, so the text assignments must
        ' follow it.
        rbCliente.Checked = _ubicacion.EsCliente
        rbSucursal.Checked = _ubicacion.EsSucursal
        rbPersonalizado.Checked = _ubicacion.EsPersonalizado

        rbPersonaFisica.Checked = _ubicacion.EsPersonaFisica
        rbPersonaMoral.Checked = _ubicacion.EsPersonaMoral
        rbExtranjero.Checked = _ubicacion.EsExtranjero

        txtRfc.Text = _ubicacion.Rfc
        txtNombre.Text = _ubicacion.NombreRazonSocial
        txtApPaterno.Text = _ubicacion.ApellidoPaterno
        txtApMaterno.Text = _ubicacion.ApellidoMaterno

        txtRegimenFiscal.Text = _ubicacion.RegimenFiscal
        txtNumRegidTrib.Text = _ubicacion.NumRegIdTrib
        txtCPDomicilioFiscal.Text = _ubicacion.CodigoPostalResidenciaFiscal
        cbResidenciaFiscal.SelectedValue = _ubicacion.ResidenciaFiscal
        dtFechaLlegadaSalida.Value = _ubicacion.FechaSalidaLlegada
        txtHoraLlegadaSalida.Text = _ubicacion.HoraSalidaLlegada
        ' An origin always shows 1, the box minimum. Other types show the stored distance, which
        ' must fall within the range set in PreparaForma.
        nupKmRecorridos.Value = IIf(_ubicacion.EsOrigen, 1, _ubicacion.DistanciaRecorrida)
        ' Values are set from country down to colony. Each assignment fires the handler that
        ' rebinds the next combo, so each level's list exists before its value is selected.
        ' Locality is set after municipality, and both rebind the postal code list before its
        ' value is chosen.
        cbPais.SelectedValue = _ubicacion.Pais
        cbEstado.SelectedValue = _ubicacion.Estado
        cbMunicipio.SelectedValue = _ubicacion.Municipio
        cbLocalidad.SelectedValue = _ubicacion.Localidad
        cbCodigoPostal.SelectedValue = _ubicacion.CodigoPostal
        cbColonia.SelectedValue = _ubicacion.Colonia
        ' When a no-number box is checked, its handler has already written "SN", so the current
        ' text is kept; otherwise the stored number is shown.
        snNoExt.Checked = _ubicacion.SinNumExt
        snNoInt.Checked = _ubicacion.SinNumInt
        txtNoExt.Text = CStr(IIf(snNoExt.Checked, txtNoExt.Text, _ubicacion.NumExt))
        txtNoInt.Text = CStr(IIf(snNoInt.Checked, txtNoInt.Text, _ubicacion.NumInt))
        txtCalle.Text = _ubicacion.Calle
        txtReferencia.Text = _ubicacion.Referencia
    End Sub

    ''' <summary>
    ''' Search is only available for client or branch locations; a custom location is typed by hand.
    ''' </summary>
    Private Sub ToggleImportar()
        If rbPersonalizado.Checked Then
            btnBuscarUbicacion.Enabled = False
        Else
            btnBuscarUbicacion.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets required or optional labels and enables fields by person type. Physical and moral
    ''' persons clear and disable the tax id number and fix fiscal residence to a disabled "MEX".
    ''' Foreigners get both fields enabled and required, with residence preset to "MEX". Each branch
    ''' clears the surname boxes, so surnames loaded before a person-type change are lost.
    ''' </summary>
    Private Sub TogglePersona()
        If rbPersonaFisica.Checked Then
            ' Apellido paterno: Obligatorio
            _utils.MarcaObligatorio(lblApPaterno)
            ' Apellido materno: Obligatorio
            _utils.MarcaObligatorio(lblApMaterno)
            ' Limpia y activa apellido paterno y materno
            _utils.LimpiaActivaTextbox(txtApPaterno)
            _utils.LimpiaActivaTextbox(txtApMaterno)
            ' Numemro de registro de identidad fiscal: Opcional
            _utils.MarcaOpcional(lblNumRegIdTrib)
            ' Limpia y desactiva el número de registro de identidad fiscal
            _utils.LimpiaDesactivaTextbox(txtNumRegidTrib)
            ' Residencia fiscal: Opcional
            _utils.MarcaOpcional(lblResidenciaFiscal)
            ' Preselecciona residencia fiscal 
            cbResidenciaFiscal.SelectedValue = "MEX"
            ' Desactiva campo
            cbResidenciaFiscal.Enabled = False
        ElseIf rbPersonaMoral.Checked Then
            ' Apellido paterno: Opcional
            _utils.MarcaOpcional(lblApPaterno)
            ' Apellido materno: Opcional
            _utils.MarcaOpcional(lblApMaterno)
            ' Limpia y desactiva apellido paterno y materno
            _utils.LimpiaDesactivaTextbox(txtApPaterno)
            _utils.LimpiaDesactivaTextbox(txtApMaterno)
            ' Numemro de registro de identidad fiscal: Opcional
            _utils.MarcaOpcional(lblNumRegIdTrib)
            ' Limpia y desactiva el número de registro de identidad fiscal
            _utils.LimpiaDesactivaTextbox(txtNumRegidTrib)
            ' Residencia fiscal: Opcional
            _utils.MarcaOpcional(lblResidenciaFiscal)
            ' Preselecciona residencia fiscal 
            cbResidenciaFiscal.SelectedValue = "MEX"
            ' Desactiva campo
            cbResidenciaFiscal.Enabled = False
        ElseIf rbExtranjero.Checked Then
            ' Apellido paterno: Obligatorio
            _utils.MarcaObligatorio(lblApPaterno)
            ' Apellido materno: Obligatorio
            _utils.MarcaObligatorio(lblApMaterno)
            ' Limpia y activa apellido paterno y materno
            _utils.LimpiaActivaTextbox(txtApPaterno)
            _utils.LimpiaActivaTextbox(txtApMaterno)
            ' Numemro de registro de identidad fiscal: Obligatorio
            _utils.MarcaObligatorio(lblNumRegIdTrib)
            ' Limpia y activa el número de registro de identidad fiscal
            _utils.LimpiaActivaTextbox(txtNumRegidTrib)
            ' Residencia fiscal: Obligatorio
            _utils.MarcaObligatorio(lblResidenciaFiscal)
            ' Preselecciona residencia fiscal 
            cbResidenciaFiscal.SelectedValue = "MEX"
            ' Activa campo
            cbResidenciaFiscal.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the current values of all six location combos, asks the catalogue for the list chosen
    ''' by opcion, and binds that list to cb. Because every level is passed, the returned list
    ''' depends on the parents selected above it.
    ''' </summary>
    Private Sub BindUbicacion(ByRef opcion As Integer, ByRef cb As ComboBox)
        Dim pais As String = _utils.ObtenValorCombobox(cbPais)
        Dim estado As String = _utils.ObtenValorCombobox(cbEstado)
        Dim municipio As String = _utils.ObtenValorCombobox(cbMunicipio)
        Dim localidad As String = _utils.ObtenValorCombobox(cbLocalidad)
        Dim cp As String = _utils.ObtenValorCombobox(cbCodigoPostal)
        Dim colonia As String = _utils.ObtenValorCombobox(cbColonia)

        Dim dt As DataTable = _catalogoSat.ObtenUbicacion(pais, estado, municipio, localidad, cp, opcion)
        _utils.BindCombobox(cb, dt)
    End Sub

    ''' <summary>
    ''' The three source radios share ToggleImportar. CheckedChanged fires for both the button
    ''' losing the check and the one gaining it; the toggle reads the current state, so the repeat
    ''' call changes nothing.
    ''' </summary>
    Private Sub rbCliente_CheckedChanged(sender As Object, e As EventArgs) Handles rbCliente.CheckedChanged
        ToggleImportar()
    End Sub

    Private Sub rbSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles rbSucursal.CheckedChanged
        ToggleImportar()
    End Sub

    Private Sub rbPersonalizado_CheckedChanged(sender As Object, e As EventArgs) Handles rbPersonalizado.CheckedChanged
        ToggleImportar()
    End Sub

    ''' <summary>
    ''' One handler serves the three person radios. It also fires for the button that is being
    ''' unchecked, and TogglePersona acts only on the one now checked.
    ''' </summary>
    Private Sub TipoPersonaCheckedChanged(sender As Object, e As EventArgs) Handles rbPersonaFisica.CheckedChanged, rbPersonaMoral.CheckedChanged, rbExtranjero.CheckedChanged
        TogglePersona()
    End Sub

    ''' <summary>
    ''' Cascade step: a country change reloads the states.
    ''' </summary>
    Private Sub cbPais_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPais.SelectedValueChanged
        BindUbicacion(_catalogoSat.OPCION_ESTADOS, cbEstado)
    End Sub

    ''' <summary>
    ''' A state change reloads both municipalities and localities, since each list is filtered by
    ''' the state.
    ''' </summary>
    Private Sub cbEstado_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbEstado.SelectedValueChanged
        BindUbicacion(_catalogoSat.OPCION_MUNICIPIOS, cbMunicipio)
        BindUbicacion(_catalogoSat.OPCION_LOCALIDADES, cbLocalidad)
    End Sub

    ''' <summary>
    ''' Municipality and locality changes both reload the postal codes with all current values
    ''' passed, so the list reflects whichever of the two changed last.
    ''' </summary>
    Private Sub cbMunicipio_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMunicipio.SelectedValueChanged
        BindUbicacion(_catalogoSat.OPCION_CODIGO_POSTAL, cbCodigoPostal)
    End Sub

    Private Sub cbLocalidad_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbLocalidad.SelectedValueChanged
        BindUbicacion(_catalogoSat.OPCION_CODIGO_POSTAL, cbCodigoPostal)
    End Sub

    ''' <summary>
    ''' A postal code change reloads the colonies. Colony is the last level, so its handler below
    ''' does nothing.
    ''' </summary>
    Private Sub cbCodigoPostal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbCodigoPostal.SelectedValueChanged
        BindUbicacion(_catalogoSat.OPCION_COLONIA, cbColonia)
    End Sub

    Private Sub cbColonia_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbColonia.SelectedValueChanged
    End Sub

    ''' <summary>
    ''' Opens the shared search modal in "UBICACIONES" mode and routes its events to the handlers
    ''' below. ShowDialog blocks until the modal closes, so Dispose runs only after a selection or
    ''' cancel has finished.
    ''' </summary>
    Private Sub btnBuscarUbicacion_Click(sender As Object, e As EventArgs) Handles btnBuscarUbicacion.Click
        ' Bsuca ubicaciones
        ' Muesta el modal
        Dim modal As frmModalBusquedaCartaPorte = New frmModalBusquedaCartaPorte("UBICACIONES")
        AddHandler modal.FormaCargada, AddressOf UbicacionesFormaCargada
        AddHandler modal.FiltroUnoCambio, AddressOf UbicacionesFiltroUnoCambio
        AddHandler modal.FiltroDosCambio, AddressOf UbicacionesFiltroDosCambio
        AddHandler modal.Seleccionar, AddressOf UbicacionesSeleccionar
        AddHandler modal.Cancelar, AddressOf UbicacionesCancelar
        AddHandler modal.Cerrar, AddressOf UbicacionesCerrar
        AddHandler modal.Busqueda, AddressOf UbicacionesBusqueda
        AddHandler modal.Seleccionado, AddressOf UbicacionesSeleccionado
        ' Abre el modalResult
        modal.ShowDialog()
        modal.Dispose()
    End Sub

#Region "Buscar ubicación"

    ''' <summary>
    ''' Modal setup: labels the three filters and loads filters one and two for the current user,
    ''' passing "-01" for the unset parameters. The branch filter starts cleared and disabled.
    ''' Filter one is preselected from the form: "SUCURSAL" when the branch radio is checked,
    ''' otherwise "CLIENTE".
    ''' </summary>
    Public Sub UbicacionesFormaCargada(ByRef grid As DataGridView, ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox,
                                    ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox,
                                    ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox,
                                    ByRef lblSugerencia As Label, ByRef txtSugerencia As TextBox)
        lblFiltro1.Text = "Tipo"
        lblFiltro2.Text = "Empresa"
        lblFiltro3.Text = "Sucursal"
        _utils.LimpiaDesactivaCombobox(cbFiltro3)
        ' Configura el filtro 1
        Dim dt As DataTable = _controller.FiltrosUsuario(NetVariables.Glb_Usuario, "-01", "-01", "-01", _controller.FILTRO_TIPO_DOMICILIO)
        _utils.BindCombobox(cbFiltro1, dt)
        ' Configura el filtro 2
        dt = _controller.FiltrosUsuario(NetVariables.Glb_Usuario, "-01", "-01", "-01", _controller.FILTRO_EMPRESA)
        _utils.BindCombobox(cbFiltro2, dt)

        cbFiltro1.SelectedValue = IIf(rbSucursal.Checked, "SUCURSAL", "CLIENTE")

        lblSugerencia.Text = "Nombre/Razón social/RFC"
        txtSugerencia.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Filter three depends only on filter two, so a change in filter one runs the same refresh as
    ''' UbicacionesFiltroDosCambio. With "-01" in filter two the branch list is cleared and
    ''' disabled; otherwise it is reloaded for the selected company.
    ''' </summary>
    Public Sub UbicacionesFiltroUnoCambio(ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox, ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox)
        Dim valorFiltroDos As String = _utils.ObtenValorCombobox(cbFiltro2)
        If valorFiltroDos.Equals("-01") Then
            _utils.LimpiaDesactivaCombobox(cbFiltro3)
        Else
            ' Configura el filtro 3
            Dim dtFiltroTres As DataTable = _controller.FiltrosUsuario(NetVariables.Glb_Usuario, "-01", valorFiltroDos, "-01", _controller.FILTRO_SUCURSAL)
            _utils.BindCombobox(cbFiltro3, dtFiltroTres)
        End If
    End Sub

    Public Sub UbicacionesFiltroDosCambio(ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox)
        Dim valorFiltroDos As String = _utils.ObtenValorCombobox(cbFiltro2)
        If valorFiltroDos.Equals("-01") Then
            _utils.LimpiaDesactivaCombobox(cbFiltro3)
        Else
            ' Configura el filtro 3
            Dim dtFiltroTres As DataTable = _controller.FiltrosUsuario(NetVariables.Glb_Usuario, "-01", valorFiltroDos, "-01", _controller.FILTRO_SUCURSAL)
            _utils.BindCombobox(cbFiltro3, dtFiltroTres)
        End If
    End Sub

    ''' <summary>
    ''' Runs the search with the three filter values and the suggestion text, then rebinds the grid
    ''' with the result.
    ''' </summary>
    Public Sub UbicacionesBusqueda(ByRef grid As DataGridView, ByRef cbFiltro1 As ComboBox, ByRef cbFiltro2 As ComboBox, ByRef cbFiltro3 As ComboBox, ByRef txtSugerencia As TextBox)
        ' Obtener la sugerencia 
        Dim sugerencia As String = _utils.ObtenValorTextbox(txtSugerencia)

        ' Valida la sugerencia
        If sugerencia.Length > 100 Then
            MsgBox("El texto de sugerencia no puede exceder los 100 caracteres de longitud", MsgBoxStyle.Exclamation, "Error (Búsqueda)")
            Return
        End If

        ' Obtiene los parámetros del formulario
        Dim filtroUno As String = _utils.ObtenValorCombobox(cbFiltro1)
        Dim filtroDos As String = _utils.ObtenValorCombobox(cbFiltro2)
        Dim filtroTres As String = _utils.ObtenValorCombobox(cbFiltro3)

        ' Obtiene las ubicaciones
        Dim domicilios As DataTable = _controller.DomiciliosCatalogo(NetVariables.Glb_Usuario, filtroUno, filtroDos, filtroTres, sugerencia)

        ' Remueve las columnas del grid
        grid.DataSource = Nothing
        _utils.ConfiguraGrid(grid)
        grid.AutoGenerateColumns = True

        ' Agrega los datos al grid
        grid.DataSource = domicilios

        ' Se ocultan las columnas
        For Each column As DataGridViewColumn In grid.Columns
            column.Visible = False
            column.ReadOnly = True
        Next column

        ' Se definen las columnas a mostrar
        grid.Columns("rfc").Visible = True
        grid.Columns("nombreRazonSocial").Visible = True
        grid.Columns("apPaterno").Visible = True
        grid.Columns("apMaterno").Visible = True
        grid.Columns("calle").Visible = True
        grid.Columns("codigoPostal").Visible = True
        grid.Columns("sucursal").Visible = True
    End Sub

    ''' <summary>
    ''' Select button: requires a selected row, copies that row into the form and closes the modal.
    ''' With no row selected, the modal stays open.
    ''' </summary>
    Private Sub UbicacionesSeleccionar(ByRef grid As DataGridView, ByRef sender As frmModalBusquedaCartaPorte)
        ' Validaciones
        If grid.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningún elemento", MsgBoxStyle.Exclamation, "Error (Selecciona elemento)")
            Return
        End If

        ' Importar el datagrid
        UbicacionesImportar(grid)

        ' Cerrar el modal
        sender.Close()
    End Sub

    ''' <summary>
    ''' Copies the first selected row into the controls and into _ubicacion. Every cell is converted
    ''' with CType, so each named column must be present in the search result.
    ''' </summary>
    Private Sub UbicacionesImportar(ByRef grid As DataGridView)
        ' Obtiene el rglon seleecionado
        Dim dgvr As DataGridViewRow = grid.SelectedRows(0)
        ' Columnas para seleccionar
        Dim esPersonaFisica As Boolean = CType(dgvr.Cells("esPersonaFisica").Value, Boolean)
        Dim esPersonaMoral As Boolean = CType(dgvr.Cells("esPersonaMoral").Value, Boolean)
        Dim esExtranjero As Boolean = CType(dgvr.Cells("esExtranjero").Value, Boolean)
        Dim rfc As String = CType(dgvr.Cells("rfc").Value, String)
        Dim nombreRazonSocial As String = CType(dgvr.Cells("nombreRazonSocial").Value, String)
        Dim apPaterno As String = CType(dgvr.Cells("apPaterno").Value, String)
        Dim apMaterno As String = CType(dgvr.Cells("apMaterno").Value, String)
        Dim regimenFiscal As String = CType(dgvr.Cells("regimenFiscal").Value, String)
        Dim codigoPostalResidenciaFiscal As String = CType(dgvr.Cells("codigoPostalResidenciaFiscal").Value, String)
        Dim residenciaFiscal As String = CType(dgvr.Cells("residenciaFiscal").Value, String)
        Dim esTerritorioExtranjero As Boolean = CType(dgvr.Cells("esTerritorioExtranjero").Value, Boolean)
        Dim esTerritorioNacional As Boolean = CType(dgvr.Cells("esTerritorioNacional").Value, Boolean)
        Dim esCliente As Boolean = CType(dgvr.Cells("esCliente").Value, Boolean)
        Dim esSucursal As Boolean = CType(dgvr.Cells("esSucursal").Value, Boolean)
        Dim idCliente As Integer = CType(dgvr.Cells("idCliente").Value, Integer)
        Dim calle As String = CType(dgvr.Cells("calle").Value, String)
        Dim numeroExterior As String = CType(dgvr.Cells("numeroExterior").Value, String)
        Dim sinNumeroExterior As Boolean = CType(dgvr.Cells("sinNumeroExterior").Value, Boolean)
        Dim numeroInterior As String = CType(dgvr.Cells("numeroInterior").Value, String)
        Dim sinNumeroInterior As Boolean = CType(dgvr.Cells("sinNumeroInterior").Value, Boolean)
        Dim colonia As String = CType(dgvr.Cells("colonia").Value, String)
        Dim localidad As String = CType(dgvr.Cells("localidad").Value, String)
        Dim municipio As String = CType(dgvr.Cells("municipio").Value, String)
        Dim estado As String = CType(dgvr.Cells("estado").Value, String)
        Dim pais As String = CType(dgvr.Cells("pais").Value, String)
        Dim referencia As String = CType(dgvr.Cells("referencia").Value, String)
        Dim codigoPostal As String = CType(dgvr.Cells("codigoPostal").Value, String)
        Dim empresa As String = CType(dgvr.Cells("empresa").Value, String)
        Dim sucursal As String = CType(dgvr.Cells("sucursal").Value, String)

        ' Selecciona contenido

        rbPersonaFisica.Checked = esPersonaFisica
        rbPersonaMoral.Checked = esPersonaMoral
        rbExtranjero.Checked = esExtranjero
        txtRfc.Text = rfc
        txtNombre.Text = nombreRazonSocial
        txtApPaterno.Text = apPaterno
        txtApMaterno.Text = apMaterno
        txtRegimenFiscal.Text = regimenFiscal
        txtCPDomicilioFiscal.Text = codigoPostalResidenciaFiscal
        cbResidenciaFiscal.SelectedValue = residenciaFiscal
        rbCliente.Checked = esCliente
        rbSucursal.Checked = esSucursal
        txtCalle.Text = calle
        ' The no-number checks come before the numbers. A checked box's handler writes "SN", and
        ' the number is written only when its box is unchecked.
        snNoExt.Checked = sinNumeroExterior
        snNoInt.Checked = sinNumeroInterior
        If Not sinNumeroExterior Then
            txtNoExt.Text = numeroExterior
        End If
        If Not sinNumeroInterior Then
            txtNoInt.Text = numeroInterior
        End If
        ' Country through colony are set in cascade order, so each list is rebound before its
        ' value is picked.
        cbPais.SelectedValue = pais
        cbEstado.SelectedValue = estado
        cbMunicipio.SelectedValue = municipio
        cbLocalidad.SelectedValue = localidad
        cbCodigoPostal.SelectedValue = codigoPostal
        cbColonia.SelectedValue = colonia
        txtReferencia.Text = referencia

        ' Llaves adicionales
        _ubicacion.IdCliente = idCliente
        _ubicacion.IdEmpresa = empresa
        _ubicacion.IdSucursal = sucursal
    End Sub

    ''' <summary>
    ''' Cancel only closes the modal; the form keeps its current values.
    ''' </summary>
    Private Sub UbicacionesCancelar(ByRef sender As frmModalBusquedaCartaPorte)
        sender.Close()
    End Sub


    ''' <summary>
    ''' Detaches this form's handlers from the modal when it closes.
    ''' </summary>
    Private Sub UbicacionesCerrar(ByRef sender As frmModalBusquedaCartaPorte)
        RemoveHandler sender.FormaCargada, AddressOf UbicacionesFormaCargada
        RemoveHandler sender.FiltroUnoCambio, AddressOf UbicacionesFiltroUnoCambio
        RemoveHandler sender.FiltroDosCambio, AddressOf UbicacionesFiltroDosCambio
        RemoveHandler sender.Seleccionar, AddressOf UbicacionesSeleccionar
        RemoveHandler sender.Cancelar, AddressOf UbicacionesCancelar
        RemoveHandler sender.Cerrar, AddressOf UbicacionesCerrar
        RemoveHandler sender.Seleccionado, AddressOf UbicacionesSeleccionado
    End Sub

    ''' <summary>
    ''' Fills the modal's selection box. A moral person shows only the name; any other row shows the
    ''' name followed by both surnames, separated by spaces. With no selection the box is emptied.
    ''' </summary>
    Private Sub UbicacionesSeleccionado(ByRef grid As DataGridView, ByRef txtSeleccionado As TextBox)

        If grid.SelectedRows.Count = 0 Then
            ' Vaciar el seleccionado
            txtSeleccionado.Text = String.Empty
        Else
            Dim row As DataGridViewRow = grid.SelectedRows(0)
            Dim esPersonaFisica As Boolean = CType(row.Cells("esPersonaFisica").Value, Boolean)
            Dim esPersonaMoral As Boolean = CType(row.Cells("esPersonaMoral").Value, Boolean)
            If esPersonaFisica Then
                txtSeleccionado.Text = String.Format("{0} {1} {2}", row.Cells("nombreRazonSocial").Value.ToString(), row.Cells("apPaterno").Value.ToString(), row.Cells("apMaterno").Value.ToString())
            ElseIf esPersonaMoral Then
                txtSeleccionado.Text = row.Cells("nombreRazonSocial").Value.ToString()
            Else
                txtSeleccionado.Text = String.Format("{0} {1} {2}", row.Cells("nombreRazonSocial").Value.ToString(), row.Cells("apPaterno").Value.ToString(), row.Cells("apMaterno").Value.ToString())
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' When checked, the number box is cleared and disabled first and "SN" is written afterward,
    ''' since clearing after the write would erase it. When unchecked, the box is cleared and
    ''' enabled for typing.
    ''' </summary>
    Private Sub snNoInt_CheckedChanged(sender As Object, e As EventArgs) Handles snNoInt.CheckedChanged
        If snNoInt.Checked Then
            _utils.LimpiaDesactivaTextbox(txtNoInt)
            txtNoInt.Text = "SN"
        Else
            _utils.LimpiaActivaTextbox(txtNoInt)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the interior number, applied to the exterior number.
    ''' </summary>
    Private Sub snNoExt_CheckedChanged(sender As Object, e As EventArgs) Handles snNoExt.CheckedChanged
        If snNoExt.Checked Then
            _utils.LimpiaDesactivaTextbox(txtNoExt)
            txtNoExt.Text = "SN"
        Else
            _utils.LimpiaActivaTextbox(txtNoExt)
        End If
    End Sub

    ''' <summary>
    ''' Public save entry point. The validator for "UBICACION" checks the dictionary and appends its
    ''' messages to sb. Only when it returns True is anything copied into _ubicacion and saved;
    ''' otherwise all messages are shown together.
    ''' </summary>
    Public Sub Guardar()
        Dim diccionario As Dictionary(Of String, String) = PreparaDiccionario()
        Dim sb As New StringBuilder()
        Dim validador As IValidador = _controller.ObtenValidador("UBICACION")

        If validador.Validar(diccionario, sb) Then
            ' Solo se guarda el contenido
            GuardarInformacion()
        Else
            MsgBox("Se encontraron los siguientes errores al validar: " & Environment.NewLine & sb.ToString(), MsgBoxStyle.Exclamation, "Error (Validar datos)")
        End If
    End Sub

    ''' <summary>
    ''' Builds the string map the validator reads, keyed by the names in Identificadores.Ubicacion.
    ''' Booleans become "True" or "False", the date follows the current culture's short format, and
    ''' the distance is the decimal's text. Dictionary.Add throws on a repeated key, so each key
    ''' name must be distinct.
    ''' </summary>
    Private Function PreparaDiccionario() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Dim llaves As New Identificadores.Ubicacion

        result.Add(llaves.EsPersonaFisica, IIf(rbPersonaFisica.Checked, Boolean.TrueString, Boolean.FalseString))
        result.Add(llaves.EsPersonaMoral, IIf(rbPersonaMoral.Checked, Boolean.TrueString, Boolean.FalseString))
        result.Add(llaves.EsExtranjero, IIf(rbExtranjero.Checked, Boolean.TrueString, Boolean.FalseString))

        result.Add(llaves.RFC, _utils.ObtenValorTextbox(txtRfc))
        result.Add(llaves.NombreRazonSocial, _utils.ObtenValorTextbox(txtNombre))
        result.Add(llaves.ApellidoPaterno, _utils.ObtenValorTextbox(txtApPaterno))
        result.Add(llaves.ApellidoMaterno, _utils.ObtenValorTextbox(txtApMaterno))

        result.Add(llaves.RegimenFiscal, _utils.ObtenValorTextbox(txtRegimenFiscal))
        result.Add(llaves.DescripcionRegimenFiscal, _utils.ObtenValorTextbox(txtDescripcionRegimenFiscal))
        result.Add(llaves.NumRegIdTrib, _utils.ObtenValorTextbox(txtNumRegidTrib))
        result.Add(llaves.DomicilioFiscal, _utils.ObtenValorTextbox(txtCPDomicilioFiscal))
        result.Add(llaves.ResFis, _utils.ObtenValorCombobox(cbResidenciaFiscal))
        result.Add(llaves.FechaLlegadaSalida, dtFechaLlegadaSalida.Value.ToShortDateString())
        result.Add(llaves.KmRecorridos, nupKmRecorridos.Value.ToString())
        result.Add(llaves.HoraLlegadaSalida, txtHoraLlegadaSalida.Text)

        result.Add(llaves.LlaveCartaPorte, _controller.LlaveGeneradaCartaPorte)
        result.Add(llaves.LlaveTraslado, _controller.LlaveGeneradaTraslado)


        result.Add(llaves.Pais, _utils.ObtenValorCombobox(cbPais))
        result.Add(llaves.Estado, _utils.ObtenValorCombobox(cbEstado))
        result.Add(llaves.Municipio, _utils.ObtenValorCombobox(cbMunicipio))
        result.Add(llaves.Localidad, _utils.ObtenValorCombobox(cbLocalidad))
        result.Add(llaves.CP, _utils.ObtenValorCombobox(cbCodigoPostal))
        result.Add(llaves.Colonia, _utils.ObtenValorCombobox(cbColonia))
        result.Add(llaves.noExt, _utils.ObtenValorTextbox(txtNoExt))
        result.Add(llaves.noInt, _utils.ObtenValorTextbox(txtNoInt))
        result.Add(llaves.SNExt, CStr(IIf(snNoExt.Checked, Boolean.TrueString, Boolean.FalseString)))
        result.Add(llaves.SNInt, CStr(IIf(snNoInt.Checked, Boolean.TrueString, Boolean.FalseString)))
        result.Add(llaves.Calle, _utils.ObtenValorTextbox(txtCalle))
        result.Add(llaves.Referencia, _utils.ObtenValorTextbox(txtReferencia))
        result.Add(llaves.Tipo, _tipoUbicacion)

        ' Opcionales
        Dim ds As DataSet = _controller.UbicacionLimites(_controller.LlaveGeneradaCartaPorte, _ubicacion.IdUbicacion)
        Dim primerTramo As DataTable = ds.Tables(0)
        If _tipoUbicacion.Equals("DE") Then
            result.Add(llaves.FechaInicio, primerTramo.Rows(0)("FechaSalidaLlegada"))
            result.Add(llaves.HoraInicio, primerTramo.Rows(0)("HoraSalidaLlegada"))
        End If
        If _tipoUbicacion.Equals("DI") Then
            Dim segundoTramo As DataTable = ds.Tables(1)
            Dim tercerTramo As DataTable = ds.Tables(2)
            result.Add(llaves.FechaInicio, primerTramo.Rows(0)("FechaSalidaLlegada"))
            result.Add(llaves.HoraInicio, primerTramo.Rows(0)("HoraSalidaLlegada"))
            result.Add(llaves.FechaFin, segundoTramo.Rows(0)("FechaSalidaLlegada"))
            result.Add(llaves.HoraFin, segundoTramo.Rows(0)("HoraSalidaLlegada"))
            result.Add(llaves.KmDisponible, tercerTramo.Rows(0)("distanciaDisponible"))
        End If
        Return result
    End Function

    ''' <summary>
    ''' Copies every control into _ubicacion, then saves it and reports the result.
    ''' </summary>
    Private Sub GuardarInformacion()
        ' Guarda la información
        _ubicacion.LlaveGeneradaTraslado = _controller.LlaveGeneradaTraslado
        _ubicacion.LlaveGeneradaCartaPorte = _controller.LlaveGeneradaCartaPorte
        ' EsOrigen and EsDestino come from the type code, so "DI" leaves both False.
        _ubicacion.EsOrigen = _tipoUbicacion.Equals("OR")
        _ubicacion.EsDestino = _tipoUbicacion.Equals("DE")
        _ubicacion.EsPersonaFisica = rbPersonaFisica.Checked
        _ubicacion.EsPersonaMoral = rbPersonaMoral.Checked
        _ubicacion.EsExtranjero = rbExtranjero.Checked

        _ubicacion.Rfc = _utils.ObtenValorTextbox(txtRfc)
        _ubicacion.NumRegIdTrib = _utils.ObtenValorTextbox(txtNumRegidTrib)
        _ubicacion.NombreRazonSocial = _utils.ObtenValorTextbox(txtNombre)
        _ubicacion.ApellidoPaterno = _utils.ObtenValorTextbox(txtApPaterno)
        _ubicacion.ApellidoMaterno = _utils.ObtenValorTextbox(txtApMaterno)
        _ubicacion.CodigoPostalResidenciaFiscal = _utils.ObtenValorTextbox(txtCPDomicilioFiscal)
        _ubicacion.ResidenciaFiscal = _utils.ObtenValorCombobox(cbResidenciaFiscal)
        _ubicacion.RegimenFiscal = _utils.ObtenValorTextbox(txtRegimenFiscal)

        _ubicacion.FechaSalidaLlegada = dtFechaLlegadaSalida.Value
        _ubicacion.HoraSalidaLlegada = txtHoraLlegadaSalida.Text
        _ubicacion.DistanciaRecorrida = nupKmRecorridos.Value
        ' Territory follows the foreigner radio alone: foreign when checked, national otherwise.
        _ubicacion.EsTerritorioExtranjero = rbExtranjero.Checked
        _ubicacion.EsTerritorioNacional = Not rbExtranjero.Checked
        _ubicacion.EsCliente = rbCliente.Checked
        _ubicacion.EsSucursal = rbSucursal.Checked
        _ubicacion.EsPersonalizado = rbPersonalizado.Checked
        ' A custom location takes the session company and branch, replacing any ids left by an
        ' import. A non-client location carries -1 as its client id.
        If _ubicacion.EsPersonalizado Then
            _ubicacion.IdEmpresa = NetVariables.Glb_Id_Empresa
            _ubicacion.IdSucursal = NetVariables.Glb_Id_Sucursal
        End If
        If Not _ubicacion.EsCliente Then
            _ubicacion.IdCliente = -1
        End If

        ' Filled only when blank, so a stored type text is kept. "OR" yields "Origen"; any other
        ' code yields "Destino".
        If String.IsNullOrWhiteSpace(_ubicacion.TipoUbicacion) Then
            Dim tipoUbicacion As String = "Origen"
            If Not _ubicacion.EsOrigen Then
                tipoUbicacion = "Destino"
            End If
            _ubicacion.TipoUbicacion = tipoUbicacion
        End If

        _ubicacion.Calle = _utils.ObtenValorTextbox(txtCalle)
        _ubicacion.NumExt = _utils.ObtenValorTextbox(txtNoExt)
        _ubicacion.NumInt = _utils.ObtenValorTextbox(txtNoInt)
        _ubicacion.SinNumExt = snNoExt.Checked
        _ubicacion.SinNumInt = snNoInt.Checked
        _ubicacion.Colonia = _utils.ObtenValorCombobox(cbColonia)
        _ubicacion.Localidad = _utils.ObtenValorCombobox(cbLocalidad)
        _ubicacion.Municipio = _utils.ObtenValorCombobox(cbMunicipio)
        _ubicacion.Estado = _utils.ObtenValorCombobox(cbEstado)
        _ubicacion.Pais = _utils.ObtenValorCombobox(cbPais)
        _ubicacion.Referencia = _utils.ObtenValorTextbox(txtReferencia)
        _ubicacion.CodigoPostal = _utils.ObtenValorCombobox(cbCodigoPostal)

        ' Llama al metodo para guardar
        Dim msg As String = String.Empty
        Dim ok As Boolean = False
        Dim style As MsgBoxStyle = MsgBoxStyle.OkOnly
        Dim titulo As String = String.Empty

        ' The controller returns success and fills msg through its last argument. The message is
        ' shown in both cases, with the icon and title chosen by the result. ModificacionExitosa
        ' is raised only on success, and any exception is reported without raising it.
        Try
            ok = _controller.GuardaUbicacion(_ubicacion, NetVariables.Glb_Usuario, NetVariables.Glb_Id_Empresa, "", msg)
            style = CType(IIf(ok, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), MsgBoxStyle)
            titulo = CStr(IIf(ok, "Éxito (Guarda ubicacion)", "Error (Guarda ubicacion)"))
            MsgBox(msg, style, titulo)

            If ok Then
                ' Genera el evento
                RaiseEvent ModificacionExitosa(_controller.LlaveGeneradaTraslado, _controller.LlaveGeneradaCartaPorte)
            End If
        Catch ex As Exception
            MsgBox("Ha ocurrido un error: " & ex.Message, MsgBoxStyle.Exclamation, "Error (Guarda ubicación)")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the regime description on every text change, including the clearing done by Activar
    ''' and Limpiar. The description box is display-only once PreparaForma disables it.
    ''' </summary>
    Private Sub txtRegimenFiscal_TextChanged(sender As Object, e As EventArgs) Handles txtRegimenFiscal.TextChanged
        Dim regimenFiscal As String = _utils.ObtenValorTextbox(txtRegimenFiscal)
        txtDescripcionRegimenFiscal.Text = _catalogoSat.ObtenDescripcionCatalogo(regimenFiscal, _catalogoSat.CATALOGO_SAT_DESCRIPCION_REGFIS)
    End Sub

    ''' <summary>
    ''' Resets the form to an editable blank state: custom source, physical person, today's date,
    ''' hour "00:00" and 1 km. Both no-number boxes end up checked, which through their handlers
    ''' leaves "SN" in the disabled number boxes.
    ''' </summary>
    Public Sub Activar()
        rbPersonalizado.Checked = True
        rbPersonalizado.Enabled = True
        rbCliente.Enabled = True
        rbSucursal.Enabled = True

        rbPersonaFisica.Checked = True
        rbPersonaFisica.Enabled = True
        rbPersonaMoral.Enabled = True
        rbExtranjero.Enabled = True

        _utils.LimpiaActivaTextbox(txtRfc)
        _utils.LimpiaActivaTextbox(txtNombre)
        _utils.LimpiaActivaTextbox(txtApPaterno)
        _utils.LimpiaActivaTextbox(txtApMaterno)

        _utils.LimpiaActivaTextbox(txtRegimenFiscal)
        _utils.LimpiaActivaTextbox(txtDescripcionRegimenFiscal)

        _utils.LimpiaActivaTextbox(txtNumRegidTrib)
        _utils.LimpiaActivaTextbox(txtNoExt)
        _utils.LimpiaActivaTextbox(txtNoInt)

        dtFechaLlegadaSalida.Enabled = True
        dtFechaLlegadaSalida.Value = Date.Today
        txtHoraLlegadaSalida.Text = "00:00"
        nupKmRecorridos.Value = 1

        ' Configura países, estado, municipio, localidad, codigo postal, colonia 
        Dim dt As DataTable = _catalogoSat.ObtenUbicacion("-01", "-01", "-01", "-01", "-01", _catalogoSat.OPCION_PAISES)
        _utils.BindCombobox(cbPais, dt)
        _utils.BindCombobox(cbResidenciaFiscal, dt)

        ' Check para sin numero interior y exterior
        snNoExt.Checked = True
        snNoInt.Checked = True

        ' Activa checks
        snNoExt.Enabled = True
        snNoInt.Enabled = True
    End Sub

    ''' <summary>
    ''' Counterpart of Activar: clears every field and disables all input, leaving the same
    ''' defaults.
    ''' </summary>
    Public Sub Limpiar()
        rbPersonalizado.Checked = True
        rbPersonalizado.Enabled = False
        rbCliente.Enabled = False
        rbSucursal.Enabled = False

        rbPersonaFisica.Checked = True
        rbPersonaFisica.Enabled = False
        rbPersonaMoral.Enabled = False
        rbExtranjero.Enabled = False

        ' The text boxes are cleared and disabled after the radios because checking the physical
        ' person radio can run TogglePersona, which enables the surname boxes.
        _utils.LimpiaDesactivaTextbox(txtRfc)
        _utils.LimpiaDesactivaTextbox(txtNombre)
        _utils.LimpiaDesactivaTextbox(txtApPaterno)
        _utils.LimpiaDesactivaTextbox(txtApMaterno)

        _utils.LimpiaDesactivaTextbox(txtRegimenFiscal)
        _utils.LimpiaDesactivaTextbox(txtDescripcionRegimenFiscal)

        _utils.LimpiaDesactivaTextbox(txtNumRegidTrib)
        _utils.LimpiaDesactivaTextbox(txtNoExt)
        _utils.LimpiaDesactivaTextbox(txtNoInt)

        dtFechaLlegadaSalida.Enabled = False
        dtFechaLlegadaSalida.Value = Date.Today
        txtHoraLlegadaSalida.Text = "00:00"
        nupKmRecorridos.Value = 1

        ' Configura países, estado, municipio, localidad, codigo postal, colonia 
        _utils.LimpiaDesactivaCombobox(cbPais)
        _utils.LimpiaDesactivaCombobox(cbEstado)
        _utils.LimpiaDesactivaCombobox(cbMunicipio)
        _utils.LimpiaDesactivaCombobox(cbLocalidad)
        _utils.LimpiaDesactivaCombobox(cbCodigoPostal)
        _utils.LimpiaDesactivaCombobox(cbColonia)
        _utils.LimpiaDesactivaCombobox(cbResidenciaFiscal)

        ' Check para sin numero interior y exterior
        snNoExt.Checked = True
        snNoInt.Checked = True

        ' Activa checks
        snNoExt.Enabled = False
        snNoInt.Enabled = False
    End Sub

    ''' <summary>
    ''' Raised after a successful save, carrying the controller's traslado and carta porte keys to
    ''' whoever hosts the form.
    ''' </summary>
    Public Event ModificacionExitosa(llaveTraslado As String, llaveCartaPorte As String)
End Class
