' A WinForms dialog that creates a Domicilio record or edits one passed in. It loads every filter
' list from DomicilioController.Filtros, fills the controls from the record, and narrows dependent
' lists as selections change: empresa to sucursal, and estado to municipio to código postal to
' colonia. When the type is CLIENTES, the client identity comes from a frmBusquedaRegRep search
' dialog that this form wires up through its events. Saving checks the coordinates, copies every
' control back into _domicilio and passes it to GuardaDomicilio.
Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion.Direccion
Imports calvaTix.RegistroReparto.Reparto.Helpers

Public Class frmModificaDomicilioAlmacen

    ''' <summary>
    ''' Nothing means a new address. Otherwise it is the object given by the caller, and saving
    ''' writes the edits into that same object.
    ''' </summary>
    Private _domicilio As RegistroReparto.Configuracion.Domicilio
    Private _domicilioController As DomicilioController
    Private _utils As Utils

    ''' <summary>
    ''' Client identity for the address. All three fields are -1, -1 and False while no client is
    ''' chosen, and they are copied into the record on save.
    ''' </summary>
    Private _indiceCliente As Integer
    Private _clavePkCliente As Integer
    Private _externoCliente As Boolean

    ''' <summary>
    ''' Me.New() runs the designer setup and creates the controller first, so the record stored here
    ''' is not overwritten by the parameterless constructor's reset of _domicilio.
    ''' </summary>
    Public Sub New(ByRef domicilio As RegistroReparto.Configuracion.Domicilio)
        Me.New()

        _domicilio = domicilio
        _utils = New Utils

    End Sub

    Public Sub New()

        ' Llamada requerida por el diseñador.
        InitializeComponent()


        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _domicilioController = New DomicilioController
        _utils = New Utils
        _domicilio = Nothing
        _indiceCliente = -1
        _externoCliente = False
        _clavePkCliente = -1

    End Sub

    ''' <summary>
    ''' Lists must be bound before CargaDatosDomicilio, because assigning SelectedValue only selects
    ''' an item that already exists in a bound combo.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)

        MyBase.OnLoad(e)

        LimpiaFiltros()

        CargaDatosDomicilio()

    End Sub

    ''' <summary>
    ''' Binds all seven combos from one Filtros call, passing "-01" for empresa, estado, municipio
    ''' and código postal. Later handlers narrow the dependent lists from these starting tables.
    ''' </summary>
    Private Sub LimpiaFiltros()

        Dim dsFiltros As DataSet

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, "-01", "-01", "-01", "-01")

        _utils.BindCombobox(cbEstado, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_ESTADO))
        _utils.BindCombobox(cbMunicipio, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_MUNICIPIO))
        _utils.BindCombobox(cbCodigoPostal, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_CODIGO_POSTAL))
        _utils.BindCombobox(cbColonia, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_COLONIA))
        _utils.BindCombobox(cbTipo, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_TIPO))
        _utils.BindCombobox(cbEmpresa, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_EMPRESA))
        _utils.BindCombobox(cbSucursal, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_SUCURSAL))

    End Sub

    ''' <summary>
    ''' Assignment order follows the cascade. Empresa comes before sucursal, and estado before
    ''' municipio before código postal, because each SelectedValue change raises a handler that
    ''' rebinds the next combo. The parent must be set first or the child value would be looked up
    ''' in the wrong list.
    ''' </summary>
    Private Sub CargaDatosDomicilio()

        If _domicilio Is Nothing Then
            Exit Sub
        End If

        cbEmpresa.SelectedValue = _domicilio.IdEmpresa
        cbSucursal.SelectedValue = _domicilio.Sucursal

        ' Tipo is set before the client fields below because choosing PERSONALIZADO raises
        ' cbTipo_SelectedValueChanged, which resets them to -1 and False. Setting them afterwards
        ' keeps the loaded values.
        cbTipo.SelectedValue = IIf(_domicilio.EsCliente, "CLIENTES", "PERSONALIZADO")

        _indiceCliente = _domicilio.IdCliente
        _externoCliente = _domicilio.Externo
        _clavePkCliente = _domicilio.ClavePk

        txtRfc.Text = _domicilio.Rfc
        txtNombre.Text = _domicilio.Nombre

        cbEstado.SelectedValue = _domicilio.Estado
        cbMunicipio.SelectedValue = _domicilio.Municipio
        cbCodigoPostal.SelectedValue = _domicilio.CodigoPostal

        ' Checking the box raises cbxDomicilioConocido_CheckedChanged, which blanks colonia and
        ' calle and marks both numbers as "SN". So only the non-conocido branch needs to load
        ' those fields.
        If _domicilio.EsDomicilioConocido Then
            cbxDomicilioConocido.Checked = True
        Else

            cbColonia.SelectedValue = _domicilio.IdColonia
            txtCalle.Text = _domicilio.Calle

            If _domicilio.SinNumeroInterior Then
                cbxSinNumeroInterior.Checked = True
            Else
                ' Unchecking raises the handler that empties txtNumInt. The Checked assignment
                ' must therefore come before the text is written, or the loaded number would be
                ' erased.
                cbxSinNumeroInterior.Checked = False
                txtNumInt.Text = _domicilio.NumeroInterior
            End If

            If _domicilio.SinNumero Then
                cbxSinNumeroExterior.Checked = True
            Else
                ' Same order as for the interior number: clear the flag first, then write the
                ' exterior number.
                cbxSinNumeroExterior.Checked = False
                txtNumExt.Text = _domicilio.Numero
            End If

        End If

        txtDescripcion.Text = _domicilio.Descripcion

        txtEntreCallesA.Text = _domicilio.EntreCalle
        txtEntreCallesB.Text = _domicilio.EntreCalleY

        txtLatitud.Text = _domicilio.Latitud
        txtLongitud.Text = _domicilio.Longitud

    End Sub

    ''' <summary>
    ''' Only the municipio list is rebuilt here, filtered by the current empresa and estado. The
    ''' lower levels are rebuilt by their own handlers when their parent selection changes.
    ''' </summary>
    Private Sub cbEstado_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbEstado.SelectedValueChanged

        Dim empresa As String
        Dim estado As String
        Dim dsFiltros As DataSet

        empresa = _utils.ObtenValor(cbEmpresa)
        estado = _utils.ObtenValor(cbEstado)

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, empresa, estado, "-01", "-01")

        _utils.BindCombobox(cbMunicipio, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_MUNICIPIO))

    End Sub

    ''' <summary>
    ''' Rebinds códigos postales for the chosen empresa, estado and municipio, passing "-01" for the
    ''' código postal itself.
    ''' </summary>
    Private Sub cbMunicipio_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMunicipio.SelectedValueChanged

        Dim estado As String
        Dim municipio As String
        Dim empresa As String
        Dim dsFiltros As DataSet

        estado = _utils.ObtenValor(cbEstado)
        municipio = _utils.ObtenValor(cbMunicipio)
        empresa = _utils.ObtenValor(cbEmpresa)

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, empresa, estado, municipio, "-01")

        _utils.BindCombobox(cbCodigoPostal, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_CODIGO_POSTAL))

    End Sub

    ''' <summary>
    ''' The deepest filter level: all four values are passed, and only the colonia list is rebound.
    ''' </summary>
    Private Sub cbCodigoPostal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbCodigoPostal.SelectedValueChanged

        Dim estado As String
        Dim municipio As String
        Dim empresa As String
        Dim codigoPostal As String
        Dim dsFiltros As DataSet

        estado = _utils.ObtenValor(cbEstado)
        municipio = _utils.ObtenValor(cbMunicipio)
        empresa = _utils.ObtenValor(cbEmpresa)
        codigoPostal = _utils.ObtenValor(cbCodigoPostal)

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, empresa, estado, municipio, codigoPostal)

        _utils.BindCombobox(cbColonia, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_COLONIA))

    End Sub

    Private Sub cbColonia_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbColonia.SelectedValueChanged


    End Sub

    ''' <summary>
    ''' Checking selects the "-01" colonia and forces both no-number boxes on, which in turn fills
    ''' the number boxes with "SN" and disables them. Unchecking only re-enables the controls and
    ''' leaves both no-number boxes checked, so the user must clear them to type numbers again.
    ''' </summary>
    Private Sub cbxDomicilioConocido_CheckedChanged(sender As Object, e As EventArgs) Handles cbxDomicilioConocido.CheckedChanged

        If cbxDomicilioConocido.Checked Then

            cbColonia.SelectedValue = "-01"
            cbColonia.Enabled = False

            txtCalle.Enabled = False
            txtCalle.Text = String.Empty

            cbxSinNumeroExterior.Checked = True
            cbxSinNumeroInterior.Checked = True

            cbxSinNumeroExterior.Enabled = False
            cbxSinNumeroInterior.Enabled = False

        Else

            cbColonia.Enabled = True
            txtCalle.Enabled = True
            cbxSinNumeroExterior.Enabled = True
            cbxSinNumeroInterior.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' "SN" is written into the textbox, so a no-number address is saved with that literal in
    ''' Numero as well as SinNumero = True.
    ''' </summary>
    Private Sub cbxSinNumeroExterior_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSinNumeroExterior.CheckedChanged

        If cbxSinNumeroExterior.Checked Then

            txtNumExt.Enabled = False
            txtNumExt.Text = "SN"

        Else
            txtNumExt.Enabled = True
            txtNumExt.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the exterior handler for NumeroInterior and SinNumeroInterior.
    ''' </summary>
    Private Sub cbxSinNumeroInterior_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSinNumeroInterior.CheckedChanged
        If cbxSinNumeroInterior.Checked Then

            txtNumInt.Enabled = False
            txtNumInt.Text = "SN"

        Else
            txtNumInt.Enabled = True
            txtNumInt.Text = String.Empty
        End If
    End Sub


    ''' <summary>
    ''' The search dialog is driven entirely by the events subscribed below. ShowDialog blocks until
    ''' it closes, and CatalogoClientesCerrar detaches the same handlers, so the dialog holds no
    ''' references to this form once it is done.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        Dim tipo As String
        Dim fCatCliente As frmBusquedaRegRep

        tipo = _utils.ObtenValor(cbTipo)

        ' The search only makes sense for client addresses. PERSONALIZADO records take RFC and
        ' name typed by hand.
        If Not tipo.Equals("CLIENTES") Then
            _utils.MuestraMensajeAdvertencia("Operación no válida: Seleccione tipo cliente", "Error (Catalogo clientes)")
            Exit Sub
        End If

        fCatCliente = New frmBusquedaRegRep

        AddHandler fCatCliente.PersonalizaForma, AddressOf CatalogoClientesPersonalizaForma
        AddHandler fCatCliente.FiltroUnoCambio, AddressOf CatalogoClientesFiltroUno
        AddHandler fCatCliente.Buscar, AddressOf CatalogoClientesBuscar
        AddHandler fCatCliente.Aceptar, AddressOf CatalogoClientesAceptar
        AddHandler fCatCliente.Cancelar, AddressOf CatalogoClientesCancelar
        AddHandler fCatCliente.Cerrar, AddressOf CatalogoClientesCerrar

        fCatCliente.ShowDialog()
        fCatCliente.Dispose()

    End Sub

    ''' <summary>
    ''' For CLIENTES, RFC and name are locked because CatalogoClientesAceptar fills them. For
    ''' PERSONALIZADO they become editable and any previously chosen client is forgotten. Any other
    ''' value changes nothing.
    ''' </summary>
    Private Sub cbTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbTipo.SelectedValueChanged

        Dim tipo As String

        tipo = _utils.ObtenValor(cbTipo)

        If tipo.Equals("CLIENTES") Then
            btnBuscar.Enabled = True
            txtRfc.Enabled = False
            txtNombre.Enabled = False
        ElseIf tipo.Equals("PERSONALIZADO") Then
            btnBuscar.Enabled = False
            txtRfc.Enabled = True
            txtNombre.Enabled = True

            _indiceCliente = -1
            _externoCliente = False
            _clavePkCliente = -1
        End If

    End Sub

    ''' <summary>
    ''' Shapes the shared search dialog for clients. The first filter is empresa, the second is
    ''' sucursal, and the third filter and its label are hidden. The grid is cleared so no earlier
    ''' results show.
    ''' </summary>
    Private Sub CatalogoClientesPersonalizaForma(ByRef dg As DataGridView, ByRef cb1 As ComboBox, ByRef lblSug1 As Label,
                                              ByRef cb2 As ComboBox, ByRef lblSug2 As Label, ByRef cb3 As ComboBox, ByRef lblSug3 As Label,
                                              ByRef txtPers As TextBox, ByRef lblSugPers As Label)

        Dim dsFiltros As DataSet

        lblSug1.Text = "Empresa"
        lblSug2.Text = "Sucursal"
        lblSug3.Visible = False
        cb3.Visible = False

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, "-01", "-01", "-01", "-01")

        _utils.BindCombobox(cb1, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_EMPRESA))
        _utils.BindCombobox(cb2, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_SUCURSAL))

        lblSugPers.Text = "Nombre/Razón social/RFC"
        txtPers.Text = String.Empty
        dg.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' Called when the dialog's first filter changes. It narrows sucursales to the chosen empresa,
    ''' as cbEmpresa_SelectedValueChanged does on this form.
    ''' </summary>
    Private Sub CatalogoClientesFiltroUno(ByRef cb1 As ComboBox, ByRef lblSug1 As Label, ByRef cb2 As ComboBox, ByRef lblSug2 As Label)

        Dim empresa As String
        Dim dsFiltros As DataSet

        empresa = _utils.ObtenValor(cb1)

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, empresa, "-01", "-01", "-01")

        _utils.BindCombobox(cb2, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_SUCURSAL))

    End Sub

    ''' <summary>
    ''' Free text is limited to 100 characters. For example, a 101-character entry shows the
    ''' EXCEDE_LONG message formatted with "SUGERENCIA" and "100", and no query runs.
    ''' </summary>
    Private Sub CatalogoClientesBuscar(ByRef filtro1 As ComboBox, ByRef filtro2 As ComboBox, ByRef filtro3 As ComboBox, ByRef txtSugerencia As TextBox, ByRef grid As DataGridView)

        Dim filtroPers As String
        Dim empresa As String
        Dim sucursal As String
        Dim dt As DataTable

        filtroPers = _utils.ObtenValor(txtSugerencia)

        If filtroPers.Length > 100 Then
            _utils.MuestraMensajeAdvertencia(String.Format(Mensajes.ObtenerMensaje("EXCEDE_LONG"), "SUGERENCIA", "100"), "Error (Búsqueda)")
            Exit Sub
        End If

        empresa = _utils.ObtenValor(filtro1)
        sucursal = _utils.ObtenValor(filtro2)

        dt = _domicilioController.CatalogoClientes(Glb_Usuario, empresa, sucursal, filtroPers)

        CatalogoClientesBindGrid(grid, dt)

    End Sub

    ''' <summary>
    ''' Requires one selected row, then reads the hidden idCliente, externo and clavePk cells by the
    ''' column names set in CatalogoClientesBindGrid. Renaming a column there would break these
    ''' lookups.
    ''' </summary>
    Private Sub CatalogoClientesAceptar(ByRef grid As DataGridView, ByRef sender As frmBusquedaRegRep)

        If grid.SelectedRows.Count = 0 Then

            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Aceptar)")

            Exit Sub

        End If

        _indiceCliente = Integer.Parse(grid.SelectedRows(0).Cells("idCliente").Value)
        _externoCliente = Boolean.Parse(grid.SelectedRows(0).Cells("externo").Value)
        _clavePkCliente = Integer.Parse(grid.SelectedRows(0).Cells("clavePk").Value)

        txtRfc.Text = grid.SelectedRows(0).Cells("rfc").Value.ToString
        txtNombre.Text = grid.SelectedRows(0).Cells("nombre").Value.ToString

        ' Closing the dialog returns control from ShowDialog in btnBuscar_Click, which then
        ' disposes it.
        sender.Close()

    End Sub

    Private Sub CatalogoClientesCancelar(ByRef sender As frmBusquedaRegRep)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Removes exactly the six handlers added in btnBuscar_Click, including this one.
    ''' </summary>
    Private Sub CatalogoClientesCerrar(ByRef sender As frmBusquedaRegRep)
        RemoveHandler sender.PersonalizaForma, AddressOf CatalogoClientesPersonalizaForma
        RemoveHandler sender.FiltroUnoCambio, AddressOf CatalogoClientesFiltroUno
        RemoveHandler sender.Buscar, AddressOf CatalogoClientesBuscar
        RemoveHandler sender.Aceptar, AddressOf CatalogoClientesAceptar
        RemoveHandler sender.Cancelar, AddressOf CatalogoClientesCancelar
        RemoveHandler sender.Cerrar, AddressOf CatalogoClientesCerrar
    End Sub

    ''' <summary>
    ''' Grid columns are rebuilt on every search. DataPropertyName maps each column to a DataTable
    ''' field, and the identity columns are hidden but still hold the values CatalogoClientesAceptar
    ''' parses.
    ''' </summary>
    Private Sub CatalogoClientesBindGrid(ByRef grid As DataGridView, ByRef dt As DataTable)

        grid.DataSource = Nothing

        If grid.Columns IsNot Nothing Then
            grid.Columns.Clear()
        End If

        If grid.Rows IsNot Nothing Then
            grid.Rows.Clear()
        End If

        _utils.ConfiguraGrid(grid)

        grid.Columns.Add("idCliente", "Id.Cli")
        grid.Columns.Add("rfc", "Rfc")
        grid.Columns.Add("nombre", "Nombre/Razón social")
        grid.Columns.Add("externo", "Ext")
        grid.Columns.Add("clavePk", "ClavePk")
        grid.Columns.Add("empresa", "Empresa")
        grid.Columns.Add("sucursal", "Sucursal")

        grid.Columns("idCliente").DataPropertyName = "idCliente"
        grid.Columns("idCliente").Visible = False

        grid.Columns("rfc").DataPropertyName = "rfc"

        grid.Columns("nombre").DataPropertyName = "nombre"

        grid.Columns("externo").DataPropertyName = "externo"
        grid.Columns("externo").Visible = False

        grid.Columns("clavepk").DataPropertyName = "clavepk"
        grid.Columns("clavepk").Visible = False

        grid.Columns("empresa").DataPropertyName = "empresa"

        grid.Columns("sucursal").DataPropertyName = "sucursal"

        ' Typed as Boolean so the externo cell value suits the Boolean.Parse in
        ' CatalogoClientesAceptar.
        grid.Columns("externo").ValueType = GetType(Boolean)

        grid.DataSource = dt

    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        Dim empresa As String
        Dim sucursal As String
        Dim tipo As String
        Dim esCliente As Boolean
        Dim esPersonalizado As Boolean
        Dim estado As String
        Dim municipio As String
        Dim codigoPostal As String
        Dim esDomicilioConocido As Boolean
        Dim idColonia As String
        Dim calle As String
        Dim numeroExt As String
        Dim sinNumeroExt As Boolean
        Dim numeroInt As String
        Dim sinNumeroInt As Boolean

        Dim rfc As String
        Dim nombre As String
        Dim descripcion As String
        Dim entreCallesA As String
        Dim entreCallesB As String
        Dim latitud As String
        Dim longitud As String
        Dim lat As Decimal
        Dim lng As Decimal

        Dim longitud_min As Decimal
        Dim longitud_max As Decimal

        Dim latitud_min As Decimal
        Dim latitud_max As Decimal

        Dim resultado As Boolean
        Dim mensaje As String

        empresa = _utils.ObtenValor(cbEmpresa)
        sucursal = _utils.ObtenValor(cbSucursal)
        tipo = _utils.ObtenValor(cbTipo)

        ' esCliente stays False unless tipo is exactly CLIENTES, so every other tipo is saved as
        ' personalised.
        If tipo.Equals("CLIENTES") Then
            esCliente = True
        End If

        esPersonalizado = Not esCliente

        estado = _utils.ObtenValor(cbEstado)
        municipio = _utils.ObtenValor(cbMunicipio)
        codigoPostal = _utils.ObtenValor(cbCodigoPostal)
        esDomicilioConocido = cbxDomicilioConocido.Checked
        idColonia = _utils.ObtenValor(cbColonia)
        calle = _utils.ObtenValor(txtCalle)
        numeroExt = _utils.ObtenValor(txtNumExt)

        sinNumeroExt = cbxSinNumeroExterior.Checked
        numeroInt = _utils.ObtenValor(txtNumInt)


        sinNumeroInt = cbxSinNumeroInterior.Checked

        rfc = _utils.ObtenValor(txtRfc)
        nombre = _utils.ObtenValor(txtNombre)

        descripcion = _utils.ObtenValor(txtDescripcion)
        entreCallesA = _utils.ObtenValor(txtEntreCallesA)
        entreCallesB = _utils.ObtenValor(txtEntreCallesB)
        latitud = _utils.ObtenValor(txtLatitud)
        longitud = _utils.ObtenValor(txtLongitud)

        lat = 0.0D
        lng = 0.0D

        ' A blank or non-decimal latitude stops the save. TryParse uses the current culture, so
        ' the decimal separator follows the machine's settings.
        If String.IsNullOrWhiteSpace(latitud) OrElse Not Decimal.TryParse(latitud, lat) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Mensajes.ObtenerMensaje("TD_DECIMAL"), "LATITUD"), "Error (Guarda domicilio)")
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(longitud) OrElse Not Decimal.TryParse(longitud, lng) Then
            _utils.MuestraMensajeAdvertencia(String.Format(Mensajes.ObtenerMensaje("TD_DECIMAL"), "LONGITUD"), "Error (Guarda domicilio)")
            Exit Sub
        End If

        ' The four bounds come from Mensajes keys and are parsed outside any Try, so a missing or
        ' non-numeric entry throws here. longitud_max and longitud_min hold the east and west
        ' longitude limits.
        longitud_max = Decimal.Parse(Mensajes.ObtenerMensaje("LONGITUD_ESTE"))
        longitud_min = Decimal.Parse(Mensajes.ObtenerMensaje("LONGITUD_OESTE"))
        latitud_max = Decimal.Parse(Mensajes.ObtenerMensaje("LATITUD_NORTE"))
        latitud_min = Decimal.Parse(Mensajes.ObtenerMensaje("LATITUD_SUR"))

        ' Both bounds are inclusive. If the bounds parsed to 10 and 20, a latitude of 20 passes
        ' and 20.5 is rejected. The message receives the maximum first and the minimum second.
        If lat < latitud_min OrElse lat > latitud_max Then
            _utils.MuestraMensajeAdvertencia(String.Format(Mensajes.ObtenerMensaje("DOM_LAT"), latitud_max, latitud_min), "Error (Guarda domicilio)")
            Exit Sub
        End If

        ' Same inclusive check for longitude, between the west and east limits read above.
        If lng > longitud_max OrElse lng < longitud_min Then
            _utils.MuestraMensajeAdvertencia(String.Format(Mensajes.ObtenerMensaje("DOM_LONG"), longitud_max, longitud_min), "Error (Guarda domicilio)")
            Exit Sub
        End If

        ' A new record is created only on the first save of a new address. It is kept in the
        ' field, so saving again updates the same object.
        If _domicilio Is Nothing Then
            _domicilio = New RegistroReparto.Configuracion.Domicilio
        End If

        _domicilio.IdEmpresa = empresa
        _domicilio.Sucursal = sucursal
        _domicilio.Usuario = Glb_Usuario
        _domicilio.EsCliente = esCliente
        _domicilio.EsPersonalizado = esPersonalizado
        ' A fixed value is written on every save, whatever the record held before.
        _domicilio.VersionSat = "2.0"
        _domicilio.Estado = estado
        _domicilio.Municipio = municipio
        _domicilio.CodigoPostal = codigoPostal
        _domicilio.EsDomicilioConocido = esDomicilioConocido
        _domicilio.IdColonia = idColonia
        _domicilio.Calle = calle
        _domicilio.Numero = numeroExt
        _domicilio.SinNumero = sinNumeroExt
        _domicilio.NumeroInterior = numeroInt
        _domicilio.SinNumeroInterior = sinNumeroInt
        ' _indiceCliente is the loaded address's client or the row accepted from the client search,
        ' and -1 for a personalised address.
        _domicilio.IdCliente = _indiceCliente
        _domicilio.Rfc = rfc
        _domicilio.Externo = _externoCliente
        _domicilio.ClavePk = _clavePkCliente
        _domicilio.Nombre = nombre
        _domicilio.Descripcion = descripcion
        _domicilio.EntreCalle = entreCallesA
        _domicilio.EntreCalleY = entreCallesB
        ' The coordinates are stored as the text the user typed, not as the parsed lat and lng
        ' values.
        _domicilio.Latitud = latitud
        _domicilio.Longitud = longitud

        resultado = False
        mensaje = String.Empty

        ' An exception from the controller is shown as a warning and the form stays open.
        ' Otherwise mensaje and resultado are shown together and the form also remains open.
        Try
            resultado = _domicilioController.GuardaDomicilio(_domicilio, mensaje)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Registra domicilio)")
            Exit Sub
        End Try

        _utils.MuestraMensaje(mensaje, "Registra domicilio", resultado)

    End Sub

    ''' <summary>
    ''' Rebinds sucursales for the chosen empresa. CargaDatosDomicilio relies on this running before
    ''' it sets cbSucursal.
    ''' </summary>
    Private Sub cbEmpresa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbEmpresa.SelectedValueChanged

        Dim empresa As String
        Dim dsFiltros As DataSet

        empresa = _utils.ObtenValor(cbEmpresa)

        dsFiltros = _domicilioController.Filtros(Glb_Usuario, empresa, "-01", "-01", "-01")

        _utils.BindCombobox(cbSucursal, dsFiltros.Tables(_domicilioController.INDICE_FILTRO_SUCURSAL))

    End Sub

    ''' <summary>
    ''' Closes without saving, but values from any earlier successful save have already been written
    ''' into _domicilio.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

End Class
