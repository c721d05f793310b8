' Lets the user edit the driver (operador) of a carta porte: the record comes from
' CartaPorteController, is shown in the controls, is checked by a validator over a key/value
' dictionary, and is written back through the controller on save. The location combo boxes cascade
' from country to state, then to municipality and locality, then to postal code and colonia, and
' each change handler rebinds the next level from CatalogosController. The import button opens a
' modal search form whose events are handled here and detached again when it closes. Loading runs
' from OnLoad, binding the country and figure catalogs before the record's values are assigned to
' them.
Imports calvaTix.CreacionCartaPorte
Imports calvaTix.CreacionCartaPorte.Identificadores
Imports calvaTix.CreacionCartaPorte.Validacion
Public Class frmOperador
    ''' <summary>
    ''' Supplies the operador record, the validator, the save call and the search filters and
    ''' catalog; it is received from the caller, not created here.
    ''' </summary>
    Private _controller As CartaPorteController
    Private _catalogoController As calvaTix.CreacionCartaPorte.CatalogosController
    Private _utils As Utils
    ''' <summary>
    ''' Record last read by OperadorCarga or refilled by OperadorBindCampos; Guardar passes it to
    ''' the controller.
    ''' </summary>
    Private _operador As CreacionCartaPorte.Operador

    ''' <summary>
    ''' Only stores the collaborators; no control is filled until OnLoad runs PreparaForma.
    ''' </summary>
    Public Sub New(ByRef controller As CartaPorteController)

        ' This call is required by the designer.
        InitializeComponent()
        _controller = controller
        _catalogoController = New CatalogosController
        ' Add any initialization after the InitializeComponent() call.
        _utils = New Utils()
    End Sub

    ''' <summary>
    ''' The base OnLoad runs first, so Load handlers fire before the catalogs are bound and the
    ''' record is loaded.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        PreparaForma()
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so one click raises it twice (one button unchecks,
    ''' the other checks); ToggleDatosRfc reads the current state, so both calls reach the same
    ''' layout.
    ''' </summary>
    Private Sub rbNacionalidad_CheckedChanged(sender As Object, e As EventArgs) Handles rbOperadorMexicano.CheckedChanged, rbOperadorExtranjero.CheckedChanged
        ToggleDatosRfc()
    End Sub

    ''' <summary>
    ''' Keeps exactly one identifier box usable: Extranjero enables the tax registration box and
    ''' marks it required while the RFC box is cleared and disabled, and Mexicano does the reverse.
    ''' When neither button is checked nothing changes. The box being enabled is also cleared, so
    ''' text already in it is lost.
    ''' </summary>
    Private Sub ToggleDatosRfc()
        If rbOperadorExtranjero.Checked Then
            _utils.LimpiaDesactivaTextbox(txtRfcOperador)
            _utils.LimpiaActivaTextbox(txtNumRegIdTribFiscOperador)
            _utils.MarcaObligatorio(lblNumRegIdTrib)
            _utils.MarcaOpcional(lblRfc)
        ElseIf rbOperadorMexicano.Checked Then
            _utils.LimpiaDesactivaTextbox(txtNumRegIdTribFiscOperador)
            _utils.LimpiaActivaTextbox(txtRfcOperador)
            _utils.MarcaObligatorio(lblRfc)
            _utils.MarcaOpcional(lblNumRegIdTrib)
        End If
    End Sub

    ''' <summary>
    ''' Selecting "MEX" raises cbPaisOperador_SelectedValueChanged, which fills the state list
    ''' before OperadorCarga tries to select a state. "-01" stands for an unused filter level in
    ''' ObtenUbicacion and is also the initial figure selection. OperadorCarga runs last so its
    ''' SelectedValue assignments find bound items.
    ''' </summary>
    Private Sub PreparaForma()
        _utils.BindCombobox(cbPaisOperador, _catalogoController.ObtenUbicacion("-01", "-01", "-01", "-01", "-01", _catalogoController.OPCION_PAISES))
        cbPaisOperador.SelectedValue = "MEX"

        _utils.BindCombobox(cbTipoFiguraOperador, _catalogoController.CatalogoTipoFigura())
        cbTipoFiguraOperador.SelectedValue = "-01"

        OperadorCarga()
    End Sub

    ''' <summary>
    ''' Public entry point for saving. Validation runs on the dictionary built from the controls; on
    ''' success the record is refilled from the controls and sent to OperadorGuarda, and the user
    ''' sees either the controller's message or the accumulated validation errors.
    ''' </summary>
    Public Sub Guardar()
        Dim validador As IValidador = _controller.ObtenValidador("OPERADOR")
        Dim resultadoValidacion As New Text.StringBuilder

        ' ObtenDiccionario is called once here and its result goes to the validator, which appends
        ' its error text to resultadoValidacion and returns False when any check fails.
        If validador.Validar(ObtenDiccionario, resultadoValidacion) Then
            ' The record is only overwritten after validation passes, so a rejected form leaves
            ' _operador as it was.
            OperadorBindCampos()

            Dim _mensajeSalida As String = String.Empty
            Dim _resultadoGuarda As Boolean = False

            Dim tituloMensaje As String = String.Empty
            Dim estiloMensaje As MsgBoxStyle = MsgBoxStyle.OkOnly
            Try
                ' The message body is whatever _mensajeSalida holds after the call. The caption
                ' and icon depend only on the Boolean result.
                _resultadoGuarda = _controller.OperadorGuarda(_operador, _mensajeSalida)
                estiloMensaje = IIf(_resultadoGuarda, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
                tituloMensaje = IIf(_resultadoGuarda, "Éxito (Guarda operador)", "Error (Actualiza operador)")
                MsgBox(_mensajeSalida, estiloMensaje, tituloMensaje)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Elimina mercancía)")
            End Try
        Else
            MsgBox("Errores al validar: " & Environment.NewLine & resultadoValidacion.ToString, MsgBoxStyle.Exclamation, "Error (Validar operador)")
        End If
    End Sub

    ''' <summary>
    ''' Copies the controller's current record into the controls.
    ''' </summary>
    Private Sub OperadorCarga()
        _operador = _controller.OperadorCarga
        ' Set the nationality before the RFC and tax ID text, because changing it runs
        ' ToggleDatosRfc, which empties one of those boxes. When the flag is False Extranjero is
        ' checked instead of Mexicano.
        rbOperadorMexicano.Checked = _operador.EsTransportistaNacional
        rbOperadorExtranjero.Checked = Not _operador.EsTransportistaNacional
        txtRfcOperador.Text = _operador.Rfc
        txtNumRegIdTribFiscOperador.Text = _operador.NumRegIdTrib
        txtNombreOperador.Text = _operador.Nombre
        txtApPaternoOperador.Text = _operador.ApPaterno
        txtApMaternoOperador.Text = _operador.ApMaterno
        ' The combo boxes are assigned from country down to colonia because each selection change
        ' rebinds the list below it; assigning a lower level first would have its list replaced by
        ' the parent's handler.
        cbTipoFiguraOperador.SelectedValue = _operador.TipoFigura
        txtNumLicenciaOperador.Text = _operador.NumLicencia
        cbPaisOperador.SelectedValue = _operador.Pais
        cbEstadoOperador.SelectedValue = _operador.Estado
        cbMunicipioOperador.SelectedValue = _operador.Municipio
        cbLocalidadOperador.SelectedValue = _operador.Localidad
        cbCP.SelectedValue = _operador.CodigoPostal
        cbColoniaOperador.SelectedValue = _operador.Colonia
        txtCalleOperador.Text = _operador.Calle
        ' The check boxes go before the number text because checking one raises
        ' SinNumero_CheckedChanged, which writes "SN" and disables the box. The IIf then keeps the
        ' current text when the flag is set and writes the stored number otherwise; for example
        ' SinNumExt True with NumExt "12" leaves "SN" in a disabled box.
        cbxNoExtSn.Checked = _operador.SinNumExt
        cbxNoIntSn.Checked = _operador.SinNumInt
        txtNoExtOperador.Text = IIf(_operador.SinNumExt, txtNoExtOperador.Text, _operador.NumExt)
        txtNoIntOperador.Text = IIf(_operador.SinNumInt, txtNoIntOperador.Text, _operador.NumInt)

    End Sub

    ''' <summary>
    ''' Builds the validator's input with keys taken from Identificadores.Operador. Dictionary.Add
    ''' throws if two identifiers share a key, so each identifier used here must be distinct.
    ''' </summary>
    Private Function ObtenDiccionario() As Dictionary(Of String, String)
        Dim _datos As New Dictionary(Of String, String)
        Dim _identificador As New Identificadores.Operador

        ' Checked is a Boolean stored as a String, so the validator receives "True" or "False".
        _datos.Add(_identificador.EsOperadorExtranjero, rbOperadorExtranjero.Checked)
        _datos.Add(_identificador.EsOperadorNacional, rbOperadorMexicano.Checked)
        _datos.Add(_identificador.Rfc, _utils.ObtenValorTextbox(txtRfcOperador))
        _datos.Add(_identificador.NumRegIdTrib, _utils.ObtenValorTextbox(txtNumRegIdTribFiscOperador))
        _datos.Add(_identificador.Nombre, _utils.ObtenValorTextbox(txtNombreOperador))
        _datos.Add(_identificador.ApPaterno, _utils.ObtenValorTextbox(txtApPaternoOperador))
        _datos.Add(_identificador.ApMaterno, _utils.ObtenValorTextbox(txtApMaternoOperador))
        ' Figure values may carry a ";" and a flag after the code; only the code goes to
        ' validation, so "03;1" yields "03", while a value without ";" is passed whole.
        Dim _resultadoFigura As String = _utils.ObtenValorCombobox(cbTipoFiguraOperador)
        If _resultadoFigura.Contains(";") Then
            _datos.Add(_identificador.TipoFigura, _resultadoFigura.Split(";"c)(0))
        Else
            _datos.Add(_identificador.TipoFigura, _utils.ObtenValorCombobox(cbTipoFiguraOperador))
        End If
        _datos.Add(_identificador.Licencia, _utils.ObtenValorTextbox(txtNumLicenciaOperador))
        _datos.Add(_identificador.Pais, _utils.ObtenValorCombobox(cbPaisOperador))
        _datos.Add(_identificador.Estado, _utils.ObtenValorCombobox(cbEstadoOperador))
        _datos.Add(_identificador.Municipio, _utils.ObtenValorCombobox(cbMunicipioOperador))
        _datos.Add(_identificador.Localidad, _utils.ObtenValorCombobox(cbLocalidadOperador))
        _datos.Add(_identificador.CP, _utils.ObtenValorCombobox(cbCP))
        _datos.Add(_identificador.Colonia, _utils.ObtenValorCombobox(cbColoniaOperador))
        _datos.Add(_identificador.Calle, _utils.ObtenValorTextbox(txtCalleOperador))
        _datos.Add(_identificador.Referencia, _utils.ObtenValorTextbox(txtReferenciaOperador))
        _datos.Add(_identificador.NumeroExterior, _utils.ObtenValorTextbox(txtNoExtOperador))
        ' Each no-number flag sits next to its number text, which reads "SN" while the flag is
        ' checked.
        _datos.Add(_identificador.SinNumeroExterior, cbxNoExtSn.Checked)
        _datos.Add(_identificador.NumeroInterior, _utils.ObtenValorTextbox(txtNoIntOperador))
        _datos.Add(_identificador.SinNumeroInterior, cbxNoIntSn.Checked)
        Return _datos
    End Function


    ''' <summary>
    ''' The record is re-read from the controller before the fields are overwritten, so properties
    ''' this form does not set keep the controller's values.
    ''' </summary>
    Private Sub OperadorBindCampos()
        _operador = _controller.OperadorCarga()
        _operador.Rfc = _utils.ObtenValorTextbox(txtRfcOperador)
        _operador.NumRegIdTrib = _utils.ObtenValorTextbox(txtNumRegIdTribFiscOperador)
        _operador.Nombre = _utils.ObtenValorTextbox(txtNombreOperador)
        _operador.ApPaterno = _utils.ObtenValorTextbox(txtApPaternoOperador)
        _operador.ApMaterno = _utils.ObtenValorTextbox(txtApMaternoOperador)
        _operador.TipoFigura = _utils.ObtenValorCombobox(cbTipoFiguraOperador)
        _operador.NumLicencia = _utils.ObtenValorTextbox(txtNumLicenciaOperador)
        _operador.Pais = _utils.ObtenValorCombobox(cbPaisOperador)
        _operador.Estado = _utils.ObtenValorCombobox(cbEstadoOperador)
        _operador.Municipio = _utils.ObtenValorCombobox(cbMunicipioOperador)
        _operador.Localidad = _utils.ObtenValorCombobox(cbLocalidadOperador)
        _operador.CodigoPostal = _utils.ObtenValorCombobox(cbCP)
        _operador.Colonia = _utils.ObtenValorCombobox(cbColoniaOperador)
        _operador.Calle = _utils.ObtenValorTextbox(txtCalleOperador)
        _operador.SinNumExt = cbxNoExtSn.Checked
        _operador.SinNumInt = cbxNoIntSn.Checked
        _operador.NumExt = _utils.ObtenValorTextbox(txtNoExtOperador)
        _operador.NumInt = _utils.ObtenValorTextbox(txtNoIntOperador)
        ' With one radio button always chosen these two flags are complementary; if neither is
        ' checked both are False.
        _operador.EsTransportistaNacional = rbOperadorMexicano.Checked
        _operador.EsTransportistaExtranjero = rbOperadorExtranjero.Checked
    End Sub

    ''' <summary>
    ''' A country change rebinds only the state list; "-01" fills the unused levels and
    ''' OPCION_ESTADOS selects which catalog level ObtenUbicacion returns. Lower levels reload in
    ''' their own handlers.
    ''' </summary>
    Private Sub cbPaisOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPaisOperador.SelectedValueChanged
        Dim _pais As String = _utils.ObtenValorCombobox(cbPaisOperador)
        _utils.BindCombobox(cbEstadoOperador, _catalogoController.ObtenUbicacion(_pais, "-01", "-01", "-01", "-01", _catalogoController.OPCION_ESTADOS))
    End Sub

    ''' <summary>
    ''' Municipality and locality are both filtered only by country and state, so the locality list
    ''' does not depend on the chosen municipality.
    ''' </summary>
    Private Sub cbEstadoOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbEstadoOperador.SelectedValueChanged
        Dim _pais As String = _utils.ObtenValorCombobox(cbPaisOperador)
        Dim _estado As String = _utils.ObtenValorCombobox(cbEstadoOperador)
        _utils.BindCombobox(cbMunicipioOperador, _catalogoController.ObtenUbicacion(_pais, _estado, "-01", "-01", "-01", _catalogoController.OPCION_MUNICIPIOS))
        _utils.BindCombobox(cbLocalidadOperador, _catalogoController.ObtenUbicacion(_pais, _estado, "-01", "-01", "-01", _catalogoController.OPCION_LOCALIDADES))
    End Sub

    ''' <summary>
    ''' Municipality and locality changes run the same postal-code lookup from all four current
    ''' values, so the list reflects whichever of the two changed last.
    ''' </summary>
    Private Sub cbMunicipioOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMunicipioOperador.SelectedValueChanged
        Dim _pais As String = _utils.ObtenValorCombobox(cbPaisOperador)
        Dim _estado As String = _utils.ObtenValorCombobox(cbEstadoOperador)
        Dim _municipio As String = _utils.ObtenValorCombobox(cbMunicipioOperador)
        Dim _localidad As String = _utils.ObtenValorCombobox(cbLocalidadOperador)
        _utils.BindCombobox(cbCP, _catalogoController.ObtenUbicacion(_pais, _estado, _municipio, _localidad, "-01", _catalogoController.OPCION_CODIGO_POSTAL))
    End Sub

    ''' <summary>
    ''' Same lookup as the municipality handler, so a locality change also rebuilds the postal-code
    ''' list.
    ''' </summary>
    Private Sub cbLocalidadOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbLocalidadOperador.SelectedValueChanged
        Dim _pais As String = _utils.ObtenValorCombobox(cbPaisOperador)
        Dim _estado As String = _utils.ObtenValorCombobox(cbEstadoOperador)
        Dim _municipio As String = _utils.ObtenValorCombobox(cbMunicipioOperador)
        Dim _localidad As String = _utils.ObtenValorCombobox(cbLocalidadOperador)
        _utils.BindCombobox(cbCP, _catalogoController.ObtenUbicacion(_pais, _estado, _municipio, _localidad, "-01", _catalogoController.OPCION_CODIGO_POSTAL))
    End Sub

    ''' <summary>
    ''' The colonia list is the only level filtered by all five selections, postal code included.
    ''' </summary>
    Private Sub cbCP_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbCP.SelectedValueChanged
        Dim _pais As String = _utils.ObtenValorCombobox(cbPaisOperador)
        Dim _estado As String = _utils.ObtenValorCombobox(cbEstadoOperador)
        Dim _municipio As String = _utils.ObtenValorCombobox(cbMunicipioOperador)
        Dim _localidad As String = _utils.ObtenValorCombobox(cbLocalidadOperador)
        Dim _cp As String = _utils.ObtenValorCombobox(cbCP)
        _utils.BindCombobox(cbColoniaOperador, _catalogoController.ObtenUbicacion(_pais, _estado, _municipio, _localidad, _cp, _catalogoController.OPCION_COLONIA))
    End Sub
    Private Sub cbColoniaOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbColoniaOperador.SelectedValueChanged
    End Sub
    ''' <summary>
    ''' Shared by both check boxes; sender decides which number box changes. Checking writes "SN"
    ''' and locks the box, and unchecking clears it, so a number typed before checking is not
    ''' restored.
    ''' </summary>
    Private Sub SinNumero_CheckedChanged(sender As Object, e As EventArgs) Handles cbxNoIntSn.CheckedChanged, cbxNoExtSn.CheckedChanged
        '1. Extrae si tiene check el No exterior
        If sender Is cbxNoExtSn Then
            If cbxNoExtSn.Checked() Then
                txtNoExtOperador.Text = "SN"
                txtNoExtOperador.Enabled = False
            Else
                txtNoExtOperador.Text = String.Empty
                txtNoExtOperador.Enabled = True
            End If
        End If
        If sender Is cbxNoIntSn Then
            If cbxNoIntSn.Checked() Then
                txtNoIntOperador.Text = "SN"
                txtNoIntOperador.Enabled = False
            Else
                txtNoIntOperador.Text = String.Empty
                txtNoIntOperador.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' A value shaped "code;flag" turns the transport-part combo on when the flag is 1 and off for
    ''' any other integer; "03;1" enables it and "03;0" disables it. Without ";" its state is left
    ''' as is, and Integer.Parse throws if the text after ";" is not an integer.
    ''' </summary>
    Private Sub cbTipoFiguraOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbTipoFiguraOperador.SelectedValueChanged
        Dim _resultado As String = _utils.ObtenValorCombobox(cbTipoFiguraOperador)
        If _resultado.Contains(";") Then
            Dim _usarParte As Integer = Integer.Parse(_resultado.Split(";"c)(1))
            If _usarParte = 1 Then
                cbParteTransporteOperador.Enabled = True
            Else
                cbParteTransporteOperador.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnImportarOperador_Click(sender As Object, e As EventArgs) Handles btnImportarOperador.Click
        PrepararBusquedaOperador()
    End Sub

#Region "Eventos de la búsqueda de catálogo"
    ''' <summary>
    ''' The modal form is created for "OPERADOR" and raises events that run this form's handlers;
    ''' ShowDialog blocks until it closes, then it is disposed. OperadorCerrar removes the same
    ''' handlers.
    ''' </summary>
    Private Sub PrepararBusquedaOperador()
        Dim _modalBusqueda As New frmModalBusquedaCartaPorte("OPERADOR")
        AddHandler _modalBusqueda.FormaCargada, AddressOf OperadorFormaCargada
        AddHandler _modalBusqueda.FiltroUnoCambio, AddressOf OperadorFiltroUnoCambio
        AddHandler _modalBusqueda.Seleccionado, AddressOf OperadorSeleccionado
        AddHandler _modalBusqueda.Seleccionar, AddressOf OperadorSeleccionar
        AddHandler _modalBusqueda.Cancelar, AddressOf OperadorCancelar
        AddHandler _modalBusqueda.Busqueda, AddressOf OperadorBusqueda
        AddHandler _modalBusqueda.Cerrar, AddressOf OperadorCerrar
        Call _modalBusqueda.ShowDialog()
        _modalBusqueda.Dispose()
    End Sub

    ''' <summary>
    ''' Prepares the modal's filters: the third is hidden, the first lists the companies available
    ''' to Glb_Usuario, and the branch filter stays disabled until a company is chosen.
    ''' </summary>
    Public Sub OperadorFormaCargada(ByRef grid As DataGridView,
                                 ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox,
                                 ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox,
                                 ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox,
                                 ByRef lblSugerencia As Label, ByRef txtSugerencia As TextBox)
        '1. Ocultar los filtros no utilizados en la forma
        lblFiltro3.Visible = False : cbFiltro3.Visible = False
        '2. Actualizar los labels
        lblFiltro1.Text = "Empresa"
        '3. Cargar los filtros con opciones
        _utils.BindCombobox(cbFiltro1, _controller.FiltrosUsuario(Glb_Usuario, "-01", "-01", "-01", _controller.FILTRO_EMPRESA))
        _utils.LimpiaDesactivaCombobox(cbFiltro2)
        lblFiltro2.Text = "Sucursal"

        lblSugerencia.Text = "RFC/Nombre del operador"
        txtSugerencia.Text = String.Empty
    End Sub

    ''' <summary>
    ''' "-01" means no company, so the branch list is cleared and disabled; otherwise it lists that
    ''' company's branches for the current user.
    ''' </summary>
    Public Sub OperadorFiltroUnoCambio(ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox,
                                    ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox,
                                    ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox)
        Dim _idEmpresa As String = _utils.ObtenValorCombobox(cbFiltro1)
        If _idEmpresa.Equals("-01") Then
            _utils.LimpiaDesactivaCombobox(cbFiltro2)
        Else
            _utils.BindCombobox(cbFiltro2, _controller.FiltrosUsuario(Glb_Usuario, "-01", _idEmpresa, "-01", _controller.FILTRO_SUCURSAL))
        End If
    End Sub

    ''' <summary>
    ''' A search needs a company and a suggestion of at most 100 characters, so 101 characters is
    ''' rejected; the branch may stay "-01". Every column of the result is made read-only and
    ''' hidden, then five are shown, so these names must match columns of the returned table.
    ''' </summary>
    Public Sub OperadorBusqueda(ByRef grid As DataGridView,
                       ByRef cbFiltro1 As ComboBox, ByRef cbFiltro2 As ComboBox, ByRef cbFiltro3 As ComboBox,
                       ByRef txtSugerencia As TextBox)
        Dim _idEmpresa As String = _utils.ObtenValorCombobox(cbFiltro1)
        Dim _idSucursal As String = _utils.ObtenValorCombobox(cbFiltro2)
        Dim _sugerencia As String = _utils.ObtenValorTextbox(txtSugerencia)

        If _idEmpresa.Equals("-01") Then
            MsgBox("Es necesario que seleccione una empresa", MsgBoxStyle.Exclamation, "Error (Búsqueda operador)")
        ElseIf _sugerencia.Length > 100 Then
            MsgBox("El campo sugerencia no puede exceder de 100 caracteres", MsgBoxStyle.Exclamation, "Error (Búsqueda operador)")
        Else
            'Realizar la búsqueda
            Dim _resultado As DataTable = _controller.ObtenCatalogoOperador(Glb_Usuario, _idEmpresa, _idSucursal, _sugerencia)
            _utils.ConfiguraGrid(grid, True)
            grid.DataSource = _resultado

            For Each _columna As DataGridViewColumn In grid.Columns
                _columna.ReadOnly = True
                _columna.Visible = False
            Next
            grid.Columns("RFC").Visible = True
            grid.Columns("NombreCompleto").Visible = True
            grid.Columns("Calle").Visible = True
            grid.Columns("Empresa").Visible = True
            grid.Columns("Sucursal").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen row as "Nombre (RFC)" in the modal's text box; with no selection the box is
    ''' left untouched.
    ''' </summary>
    Public Sub OperadorSeleccionado(ByRef grid As DataGridView, ByRef txtSeleccionado As TextBox)
        If grid.SelectedRows().Count = 0 Then Exit Sub
        Dim _nombre As String = grid.SelectedRows().Item(0).Cells("NombreCompleto").Value
        Dim _RFC As String = grid.SelectedRows().Item(0).Cells("RFC").Value
        txtSeleccionado.Text = String.Format("{0} ({1})", _nombre, _RFC)
    End Sub

    ''' <summary>
    ''' Copies the selected row into the form and closes the modal; colonia, reference and the
    ''' street numbers are left as they were.
    ''' </summary>
    Public Sub OperadorSeleccionar(ByRef grid As DataGridView, ByRef sender As frmModalBusquedaCartaPorte)
        If grid.SelectedRows().Count = 0 Then
            MsgBox("No se ha seleccionado ningún operador", MsgBoxStyle.Exclamation, "Error (Importar operador)")
            Exit Sub
        End If
        '2. Extrae la propiedad a buscar y grabar en variable (ID)
        Dim _esMexicano As Boolean = grid.SelectedRows().Item(0).Cells("OperadorMexicano").Value
        Dim _rfcOperador As String = grid.SelectedRows().Item(0).Cells("RFC").Value.ToString
        Dim _numRegIdOperador As String = grid.SelectedRows().Item(0).Cells("NumRegIdTrib").Value.ToString
        Dim _nombre As String = grid.SelectedRows().Item(0).Cells("Nombre").Value.ToString
        Dim _apPaterno As String = grid.SelectedRows().Item(0).Cells("ApPaterno").Value.ToString
        Dim _apMaterno As String = grid.SelectedRows().Item(0).Cells("ApMaterno").Value.ToString
        Dim _numLicencia As String = grid.SelectedRows().Item(0).Cells("Licencia").Value.ToString
        Dim _pais As String = grid.SelectedRows().Item(0).Cells("Pais").Value.ToString
        Dim _estado As String = grid.SelectedRows().Item(0).Cells("Estado").Value.ToString
        Dim _localidad As String = grid.SelectedRows().Item(0).Cells("Localidad").Value.ToString
        Dim _municipio As String = grid.SelectedRows().Item(0).Cells("Municipio").Value.ToString
        Dim _codigoPostal As String = grid.SelectedRows().Item(0).Cells("CodigoPostal").Value.ToString
        Dim _calle As String = grid.SelectedRows().Item(0).Cells("Calle").Value.ToString
        '4. Asignar valor al control
        rbOperadorMexicano.Checked = _esMexicano
        rbOperadorExtranjero.Checked = Not _esMexicano
        txtRfcOperador.Text = _rfcOperador
        txtNumRegIdTribFiscOperador.Text = _numRegIdOperador
        txtNombreOperador.Text = _nombre
        txtApPaternoOperador.Text = _apPaterno
        txtApMaternoOperador.Text = _apMaterno
        txtNumLicenciaOperador.Text = _numLicencia
        cbPaisOperador.SelectedValue = _pais
        cbEstadoOperador.SelectedValue = _estado
        cbLocalidadOperador.SelectedValue = _localidad
        cbMunicipioOperador.SelectedValue = _municipio
        cbCP.SelectedValue = _codigoPostal
        txtCalleOperador.Text = _calle
        '5. Cerrar el formulario
        sender.Close()
    End Sub

    ''' <summary>
    ''' Closes the modal without changing any control on this form.
    ''' </summary>
    Public Sub OperadorCancelar(ByRef sender As frmModalBusquedaCartaPorte)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches all seven handlers added in PrepararBusquedaOperador, so the disposed modal keeps
    ''' no delegates pointing back to this form.
    ''' </summary>
    Public Sub OperadorCerrar(ByRef sender As frmModalBusquedaCartaPorte)
        RemoveHandler sender.FormaCargada, AddressOf OperadorFormaCargada
        RemoveHandler sender.FiltroUnoCambio, AddressOf OperadorFiltroUnoCambio
        RemoveHandler sender.Seleccionado, AddressOf OperadorSeleccionado
        RemoveHandler sender.Seleccionar, AddressOf OperadorSeleccionar
        RemoveHandler sender.Cancelar, AddressOf OperadorCancelar
        RemoveHandler sender.Busqueda, AddressOf OperadorBusqueda
        RemoveHandler sender.Cerrar, AddressOf OperadorCerrar
    End Sub
#End Region
End Class
