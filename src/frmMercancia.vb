''' <summary>
''' Windows Forms screen that lists, creates, edits, deletes and imports the goods (mercancías) of
''' the document held by a CartaPorteController. The grid is bound to the controller's goods list.
''' Button clicks go through ToggleBotones, which either resets and locks the input panel (Limpiar)
''' or unlocks it (PrepararInput). A record comes from the controller (new or detail) and is bound
''' into the inputs. On save it is validated as a string dictionary, copied back from the controls
''' and sent to the controller, and the grid is rebound on success. Two modal searches reuse
''' frmModalBusquedaCartaPorte with handlers attached before ShowDialog and detached by its Cerrar
''' event: one fills article data from a company catalog, the other writes a SAT key into the box
''' that asked for it.
''' </summary>
Public Class frmMercancia
    Private _utils As CreacionCartaPorte.Utils
    Private _controller As CreacionCartaPorte.CartaPorteController
    ''' <summary>
    ''' Set by btnNuevo_Click and cleared by Limpiar. Together with _consultandoMercancia it decides
    ''' whether Limpiar and Nuevo ask before discarding the panel.
    ''' </summary>
    Private _creandoMercancia As Boolean
    ''' <summary>
    ''' Set once ConsultaDetalle has loaded a record and cleared by Limpiar. It gates the same
    ''' discard confirmation as _creandoMercancia.
    ''' </summary>
    Private _consultandoMercancia As Boolean
    ''' <summary>
    ''' Record being edited. MercanciaNueva or MercanciaDetalle replaces it, the article catalog
    ''' selection writes into it, and GuardarMercanciaBD copies the controls into it before saving.
    ''' </summary>
    Private _mercancia As CreacionCartaPorte.Mercancia
    ''' <summary>
    ''' SAT catalog code chosen by AbreSiEsEnter and read by CatalogoSATBusqueda. It stays -1 until
    ''' Enter is first pressed in a key box.
    ''' </summary>
    Private _catalogoUsado As Integer
    ''' <summary>
    ''' Key box that opened the SAT search; CatalogoSATSeleccionar writes the chosen key into it.
    ''' </summary>
    Private _textBoxDestinoInfo As TextBox
    Private _catalogoController As CreacionCartaPorte.CatalogosController
    ''' <summary>
    ''' Regex pattern from the controller, read on the first save and reused after that. Each match
    ''' is removed from the article description and unit text before saving.
    ''' </summary>
    Private _caracteresNoValidosMercancia As String

    ''' <summary>
    ''' Keeps the caller's controller, which every query and save goes through, and starts with no
    ''' edit in progress and no SAT catalog chosen.
    ''' </summary>
    Public Sub New(ByRef controller As CreacionCartaPorte.CartaPorteController)
        InitializeComponent()

        _controller = controller
        _creandoMercancia = False
        _consultandoMercancia = False
        _consultandoMercancia = False
        _catalogoUsado = -1
        _caracteresNoValidosMercancia = String.Empty

        _utils = New CreacionCartaPorte.Utils()
        _catalogoController = New CreacionCartaPorte.CatalogosController()
    End Sub

    ''' <summary>
    ''' Order matters: the SAT description boxes are locked, the grid is bound, and then the LIMPIAR
    ''' state resets the panel to its idle state.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' These four boxes are filled only by catalog lookups, and no method shown here enables
        ' them again.
        DesactivaInputSat()

        BindGrid()

        ToggleBotones("LIMPIAR")
    End Sub

    ''' <summary>
    ''' Grid columns come from the designer. With AutoGenerateColumns off, only the columns mapped
    ''' here show data. Delete, save and import call this again to refresh the list.
    ''' </summary>
    Private Sub BindGrid()
        dgvMercanciasMovimiento.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvMercanciasMovimiento.AllowUserToAddRows = False
        dgvMercanciasMovimiento.RowHeadersVisible = False
        dgvMercanciasMovimiento.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvMercanciasMovimiento.MultiSelect = False
        dgvMercanciasMovimiento.AutoGenerateColumns = False

        ' The grid is detached first, so the column mappings are set with no data bound, and the
        ' assignment at the end binds again.
        dgvMercanciasMovimiento.DataSource = Nothing

        ' The column is hidden but still bound, because Eliminar and ConsultaDetalle read the
        ' internal id from the selected row through it.
        dgvMercanciasMovimiento.Columns("ClmIdInterno").DataPropertyName = "IdInterno"
        dgvMercanciasMovimiento.Columns("ClmIdInterno").Visible = False
        dgvMercanciasMovimiento.Columns("ClmEsArticuloInterno").DataPropertyName = "EsArticuloInterno"
        dgvMercanciasMovimiento.Columns("ClmArticulo").DataPropertyName = "Articulo"
        dgvMercanciasMovimiento.Columns("ClmDescripcionArticulo").DataPropertyName = "DescripcionInterna"
        dgvMercanciasMovimiento.Columns("ClmCadProdServ").DataPropertyName = "CadProdServ"
        dgvMercanciasMovimiento.Columns("ClmFamiliaSat").DataPropertyName = "DescripcionFamiliaSat"
        dgvMercanciasMovimiento.Columns("ClmCveUnidad").DataPropertyName = "ClaveUnidad"
        dgvMercanciasMovimiento.Columns("ClmUnidad").DataPropertyName = "Unidad"
        dgvMercanciasMovimiento.Columns("ClmCantidad").DataPropertyName = "Cantidad"
        dgvMercanciasMovimiento.Columns("ClmPeso").DataPropertyName = "Peso"

        dgvMercanciasMovimiento.DataSource = _controller.MercanciasMovimiento()
    End Sub

    ''' <summary>
    ''' Small state machine for the buttons. LIMPIAR and GUARDAR give the same state, and so do
    ''' DETALLE and NUEVO. ELIMINAR leaves every button but Guardar enabled. Any other value changes
    ''' nothing. The Limpiar and PrepararInput calls set radio buttons, which raises their
    ''' CheckedChanged handlers as well.
    ''' </summary>
    Private Sub ToggleBotones(ByRef op As String)
        Select Case op
            Case "LIMPIAR"
                btnLimpiar.Enabled = False
                btnDetalle.Enabled = True
                btnNuevo.Enabled = True
                btnGuardar.Enabled = False
                btnEliminar.Enabled = True

                Limpiar()
            Case "DETALLE"
                btnLimpiar.Enabled = True
                btnDetalle.Enabled = False
                btnNuevo.Enabled = False
                btnGuardar.Enabled = True
                btnEliminar.Enabled = False

                ' PrepararInput resets the panel's radios, so callers must bind a record only
                ' after this state is set; ConsultaDetalle keeps that order.
                PrepararInput()
            Case "NUEVO"
                btnLimpiar.Enabled = True
                btnDetalle.Enabled = False
                btnNuevo.Enabled = False
                btnGuardar.Enabled = True
                btnEliminar.Enabled = False

                PrepararInput()
            Case "GUARDAR"
                btnLimpiar.Enabled = False
                btnDetalle.Enabled = True
                btnNuevo.Enabled = True
                btnGuardar.Enabled = False
                btnEliminar.Enabled = True

                Limpiar()
            Case "ELIMINAR"
                btnLimpiar.Enabled = True
                btnDetalle.Enabled = True
                btnNuevo.Enabled = True
                btnGuardar.Enabled = False
                btnEliminar.Enabled = True

                Limpiar()
        End Select
    End Sub

    ''' <summary>
    ''' Checks in order: the document is still editable, a row is selected, and the user confirms.
    ''' Then the controller deletes by internal id and returns a success flag plus a message in
    ''' mensajeBD. The message is shown either way, and the grid and panel are refreshed only on
    ''' success.
    ''' </summary>
    Private Sub Eliminar()
        Dim dtGeneral As DataTable = _controller.ObtenDatosGenerales()
        ' Needs at least one row of general data. Only the exact text "S" allows editing; any
        ' other value, including empty, blocks it.
        Dim puedeEditar As Boolean = dtGeneral.Rows(0).Item("puedeEditar").ToString.Equals("S")

        If Not puedeEditar Then
            MsgBox("Ya no es posible editar este documento", MsgBoxStyle.Exclamation, "Error (Guardar)")
            Return
        End If

        If dgvMercanciasMovimiento.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningúna mercancía", MsgBoxStyle.Exclamation, "Error (Eliminar mercancía)")
            Return
        End If

        ' The internal id comes from the hidden ClmIdInterno column and is parsed as Long.
        Dim idInterno As Long = Long.Parse(dgvMercanciasMovimiento.SelectedRows(0).Cells("ClmIdInterno").Value)
        Dim descripcion As String = dgvMercanciasMovimiento.SelectedRows(0).Cells("ClmDescripcionArticulo").Value
        Dim mensaje As String = "¿Está seguro de que desea eliminar el artículo {0} del documento actual? Esta acción no se podrá deshacer"

        ' Answering No leaves everything unchanged; only Yes goes on to the delete.
        If MsgBox(String.Format(mensaje, descripcion), MsgBoxStyle.YesNo, "Eliminar mercancía") = MsgBoxResult.No Then Return

        Dim mensajeBD As String = String.Empty
        Dim esExitoso As Boolean = False
        Dim mensajeUsuarioUi As String = String.Empty
        Dim opcionesUi As MsgBoxStyle = MsgBoxStyle.OkOnly

        Try
            esExitoso = _controller.MercanciaElimina(idInterno, mensajeBD)
            ' The flag picks both the icon and the title, so a failed delete still shows the
            ' controller's message, but as a warning.
            opcionesUi = IIf(esExitoso, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
            mensajeUsuarioUi = IIf(esExitoso, "Éxito (Elimina mercancía)", "Error (Elimina mercancía)")

            MsgBox(mensajeBD, opcionesUi, mensajeUsuarioUi)

            If esExitoso Then
                Me.BindGrid()
                ToggleBotones("ELIMINAR")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Elimina mercancía)")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected row's record from the controller into _mercancia and shows it. If the
    ''' load throws, the error is shown and the panel goes back to LIMPIAR.
    ''' </summary>
    Private Sub ConsultaDetalle()
        If dgvMercanciasMovimiento.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningúna mercancía", MsgBoxStyle.Exclamation, "Error (Consultar mercancía)")
            Return
        End If

        Dim idInterno As Long = Long.Parse(dgvMercanciasMovimiento.SelectedRows(0).Cells("ClmIdInterno").Value)

        ' Cleared first, so a failed load leaves no earlier record behind for the catalog search
        ' or a later save.
        Me._mercancia = Nothing

        Try
            Me._mercancia = _controller.MercanciaDetalle(idInterno)
            _consultandoMercancia = True

            ' This must come before BindMercancia: DETALLE runs PrepararInput, which resets the
            ' radios, and binding afterwards overwrites them with the record's values.
            ToggleBotones("DETALLE")

            BindMercancia()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Consultar mercancía)")
            ToggleBotones("LIMPIAR")
        End Try
    End Sub

    ''' <summary>
    ''' Copies _mercancia into the controls; with no record it does nothing. Each radio is set
    ''' before the boxes it controls, because its CheckedChanged handler processes those boxes and
    ''' would undo values written earlier.
    ''' </summary>
    Private Sub BindMercancia()
        If Me._mercancia Is Nothing Then Return

        ' Setting this pair raises ToggleArticuloEnCatalogo. txtEmpresa is written on the next
        ' line, so the record's company replaces the "N/A" that the non-catalog branch puts there.
        rbArticuloCatalogo.Checked = _mercancia.EsArticuloEmpresa
        rbArticuloNoEnCatalogo.Checked = Not _mercancia.EsArticuloEmpresa
        txtEmpresa.Text = _mercancia.IdEmpresa
        txtIdArticulo.Text = _mercancia.Articulo
        txtArticulo.Text = _mercancia.DescripcionArticulo
        txtClaveProdServ.Text = _mercancia.ClaveProdServ
        txtCantidad.Text = _mercancia.Cantidad
        txtClaveUnidad.Text = _mercancia.ClaveUnidad
        txtPeso.Text = _mercancia.Peso
        txtValor.Text = _mercancia.Valor

        rbDimensionesCentimetros.Checked = Not _mercancia.EsPulgadas
        rbDimensionesPulgadas.Checked = _mercancia.EsPulgadas
        Dim dimensiones As String = _mercancia.Dimensiones

        ' Dimensions are stored as width/height/length, in the form GuardarMercanciaBD writes. For
        ' example, "30/20/10" sets Anchura 30, Altura 20 and Longitud 10. Without a slash the
        ' numeric inputs keep their current values.
        If dimensiones.Contains("/") Then
            Dim splitDimensiones As String() = dimensiones.Split("/"c)
            numAnchura.Value = Integer.Parse(splitDimensiones(0))
            numAltura.Value = Integer.Parse(splitDimensiones(1))
            numLongitud.Value = Integer.Parse(splitDimensiones(2))
        End If

        ' Only the Yes radio is assigned. When the flag is False, the No radio set earlier by
        ' PrepararInput stays checked.
        rbPeligrosoSi.Checked = _mercancia.MaterialPeligroso

        ' The key boxes are filled only when the flag is set, after the toggle has run for this
        ' radio.
        If _mercancia.MaterialPeligroso Then
            txtCveMaterial.Text = _mercancia.CveMaterialPeligroso
            txtCveEmbalaje.Text = _mercancia.CveEmbalaje
        End If

        rbImportadoSi.Checked = _mercancia.Importada

        If _mercancia.Importada Then
            txtPedimento.Text = _mercancia.Pedimento
            txtFraccionArancelaria.Text = _mercancia.FraccionArancelaria
        End If
    End Sub

    ''' <summary>
    ''' Refuses when the document can no longer be edited. Otherwise it runs the controller's
    ''' "MERCANCIA" validator over the panel values, which collects messages in the StringBuilder,
    ''' and saves only when that validation passes.
    ''' </summary>
    Private Sub GuardarMercancia()
        Dim dtGeneral As DataTable = _controller.ObtenDatosGenerales()
        Dim puedeEditar As Boolean = dtGeneral.Rows(0).Item("puedeEditar").ToString.Equals("S")

        If Not puedeEditar Then
            MsgBox("Ya no es posible editar este documento", MsgBoxStyle.Exclamation, "Error (Guardar)")
            Return
        End If

        Dim validador As CreacionCartaPorte.Validacion.IValidador = _controller.ObtenValidador("MERCANCIA")
        Dim errores As New System.Text.StringBuilder()

        If validador.Validar(ObtenDiccionarioDatos(), errores) Then
            GuardarMercanciaBD()
        Else
            MsgBox("Errores al validar: " & errores.ToString, MsgBoxStyle.Exclamation, "Error (Validar mercancía)")
        End If
    End Sub

    ''' <summary>
    ''' Builds the validator input from the controls, with keys taken from an
    ''' Identificadores.Mercancia instance. Radio states become Boolean.TrueString or FalseString
    ''' ("True"/"False"). Dictionary.Add throws if two identifier properties give the same key.
    ''' </summary>
    Private Function ObtenDiccionarioDatos() As Dictionary(Of String, String)
        Dim dictionary As New Dictionary(Of String, String)
        Dim identificadoresMercancia As New CreacionCartaPorte.Identificadores.Mercancia

        dictionary.Add(identificadoresMercancia.ArticuloEnCatalogo, IIf(rbArticuloCatalogo.Checked, Boolean.TrueString, Boolean.FalseString))
        dictionary.Add(identificadoresMercancia.IdEmpresa, _utils.ObtenValorTextbox(txtEmpresa))
        dictionary.Add(identificadoresMercancia.IdArticulo, _utils.ObtenValorTextbox(txtIdArticulo))
        dictionary.Add(identificadoresMercancia.DescripcionArticulo, _utils.ObtenValorTextbox(txtArticulo))
        dictionary.Add(identificadoresMercancia.ClaveProdServ, _utils.ObtenValorTextbox(txtClaveProdServ))
        dictionary.Add(identificadoresMercancia.FamiliaSat, _utils.ObtenValorTextbox(txtFamiliaSat))
        dictionary.Add(identificadoresMercancia.Cantidad, _utils.ObtenValorTextbox(txtCantidad))
        dictionary.Add(identificadoresMercancia.ClaveUnidad, _utils.ObtenValorTextbox(txtClaveUnidad))
        dictionary.Add(identificadoresMercancia.Unidad, _utils.ObtenValorTextbox(txtUnidad))
        dictionary.Add(identificadoresMercancia.Peso, _utils.ObtenValorTextbox(txtPeso))
        dictionary.Add(identificadoresMercancia.Valor, _utils.ObtenValorTextbox(txtValor))
        dictionary.Add(identificadoresMercancia.DimensionesCentimetros, IIf(rbDimensionesCentimetros.Checked, Boolean.TrueString, Boolean.FalseString))
        dictionary.Add(identificadoresMercancia.DimensionesPulgadas, IIf(rbDimensionesPulgadas.Checked, Boolean.TrueString, Boolean.FalseString))
        ' The Decimal value of the up-down is converted to its string form; a width of 30 becomes
        ' "30".
        dictionary.Add(identificadoresMercancia.Anchura, numAnchura.Value)
        dictionary.Add(identificadoresMercancia.Altura, numAltura.Value)
        dictionary.Add(identificadoresMercancia.Longitud, numLongitud.Value)
        dictionary.Add(identificadoresMercancia.MaterialPeligroso, IIf(rbPeligrosoSi.Checked, Boolean.TrueString, Boolean.FalseString))
        dictionary.Add(identificadoresMercancia.CveMaterialPeligroso, _utils.ObtenValorTextbox(txtCveMaterial))
        dictionary.Add(identificadoresMercancia.DescripcionMaterialPeligroso, _utils.ObtenValorTextbox(txtMaterial))
        dictionary.Add(identificadoresMercancia.CveEmbalaje, _utils.ObtenValorTextbox(txtCveEmbalaje))
        dictionary.Add(identificadoresMercancia.DescripcionEmbalaje, _utils.ObtenValorTextbox(txtEmbalaje))
        dictionary.Add(identificadoresMercancia.Importado, IIf(rbImportadoSi.Checked, Boolean.TrueString, Boolean.FalseString))
        dictionary.Add(identificadoresMercancia.FraccionArancelaria, _utils.ObtenValorTextbox(txtFraccionArancelaria))
        dictionary.Add(identificadoresMercancia.Pedimento, _utils.ObtenValorTextbox(txtPedimento))

        Return dictionary
    End Function

    ''' <summary>
    ''' Runs only after validation passes. It copies every control into _mercancia, parses quantity,
    ''' weight and value as Decimal, and sends the record to the controller. The controller's
    ''' message is shown either way; an exception shows its text and stops here.
    ''' </summary>
    Private Sub GuardarMercanciaBD()
        ' The pattern is fetched only while it is blank, so the first save queries the controller
        ' and later saves reuse it.
        If String.IsNullOrWhiteSpace(_caracteresNoValidosMercancia) Then
            _caracteresNoValidosMercancia = _controller.ObtenCaracteresInvalidosMercancia()
        End If

        _mercancia.EsArticuloEmpresa = rbArticuloCatalogo.Checked
        _mercancia.IdEmpresa = _utils.ObtenValorTextbox(txtEmpresa)
        _mercancia.Articulo = _utils.ObtenValorTextbox(txtIdArticulo)
        ' Every match of the pattern is deleted. With a pattern such as "[#%]", the text "Caja #5
        ' %" would become "Caja 5 ".
        _mercancia.DescripcionArticulo = System.Text.RegularExpressions.Regex.Replace(_utils.ObtenValorTextbox(txtArticulo), _caracteresNoValidosMercancia, "")
        _mercancia.ClaveProdServ = _utils.ObtenValorTextbox(txtClaveProdServ)
        _mercancia.DescripcionFamiliaSat = _utils.ObtenValorTextbox(txtFamiliaSat)
        _mercancia.Cantidad = Decimal.Parse(_utils.ObtenValorTextbox(txtCantidad))
        _mercancia.ClaveUnidad = _utils.ObtenValorTextbox(txtClaveUnidad)
        _mercancia.Unidad = System.Text.RegularExpressions.Regex.Replace(_utils.ObtenValorTextbox(txtUnidad), _caracteresNoValidosMercancia, "")
        _mercancia.Peso = Decimal.Parse(_utils.ObtenValorTextbox(txtPeso))
        _mercancia.Valor = Decimal.Parse(_utils.ObtenValorTextbox(txtValor))
        _mercancia.EsCentimetros = rbDimensionesCentimetros.Checked
        _mercancia.EsPulgadas = rbDimensionesPulgadas.Checked
        ' Packs the three dimensions as width/height/length; 30, 20 and 10 become "30/20/10",
        ' which BindMercancia splits again.
        _mercancia.Dimensiones = String.Format("{0}/{1}/{2}", numAnchura.Value, numAltura.Value, numLongitud.Value)
        _mercancia.MaterialPeligroso = rbPeligrosoSi.Checked
        _mercancia.CveMaterialPeligroso = _utils.ObtenValorTextbox(txtCveMaterial)
        _mercancia.CveEmbalaje = _utils.ObtenValorTextbox(txtCveEmbalaje)
        _mercancia.DescEmbalaje = _utils.ObtenValorTextbox(txtEmbalaje)
        _mercancia.Importada = rbImportadoSi.Checked
        _mercancia.FraccionArancelaria = _utils.ObtenValorTextbox(txtFraccionArancelaria)
        _mercancia.Pedimento = _utils.ObtenValorTextbox(txtPedimento)

        Dim mensajeBD As String = String.Empty
        Dim esExitoso As Boolean = False
        Dim mensajeUsuarioUi As String = String.Empty
        Dim opcionesUi As MsgBoxStyle = MsgBoxStyle.OkOnly

        Try
            esExitoso = _controller.MercanciaGuarda(_mercancia, mensajeBD)
            opcionesUi = IIf(esExitoso, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
            mensajeUsuarioUi = IIf(esExitoso, "Éxito (Guarda mercancía)", "Error (Guarda mercancía)")

            MsgBox(mensajeBD, opcionesUi, mensajeUsuarioUi)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Guarda mercancía)")
            Return
        End Try

        ' Only a successful save rebinds the grid and resets the panel; after a failure the
        ' entered values stay so they can be corrected.
        If esExitoso Then
            Me.BindGrid()
            ToggleBotones("GUARDAR")
        End If
    End Sub

    ''' <summary>
    ''' Switching a radio pair raises CheckedChanged on both buttons, so the toggle can run twice.
    ''' It reads the current Checked state, so both runs end the same way.
    ''' </summary>
    Private Sub ArticulosEnCatalogoCheckedChanged(sender As Object, e As EventArgs) Handles rbArticuloCatalogo.CheckedChanged, rbArticuloNoEnCatalogo.CheckedChanged
        ToggleArticuloEnCatalogo()
    End Sub

    Private Sub MaterialesPeligrososCheckedChanged(sender As Object, e As EventArgs) Handles rbPeligrosoSi.CheckedChanged, rbPeligrosoNo.CheckedChanged
        ToggleMaterialPeligroso()
    End Sub

    Private Sub ImportadosCheckedChanged(sender As Object, e As EventArgs) Handles rbImportadoSi.CheckedChanged, rbImportadoNo.CheckedChanged
        ToggleImportado()
    End Sub

    ''' <summary>
    ''' Unlocks the panel for editing and sets defaults: article from catalog, centimetres, not
    ''' hazardous, not imported. Each Checked assignment that changes a radio also runs that pair's
    ''' toggle.
    ''' </summary>
    Private Sub PrepararInput()
        rbArticuloNoEnCatalogo.Enabled = True
        rbArticuloCatalogo.Enabled = True
        ' Coming from any idle state, the non-catalog radio is checked, so this assignment always
        ' raises ToggleArticuloEnCatalogo.
        rbArticuloCatalogo.Checked = True
        _utils.LimpiaActivaTextbox(txtCantidad)
        _utils.LimpiaActivaTextbox(txtPeso)
        _utils.LimpiaActivaTextbox(txtValor)
        _utils.LimpiaActivaTextbox(txtEmpresa)
        rbDimensionesCentimetros.Checked = True
        rbDimensionesCentimetros.Enabled = True
        rbDimensionesPulgadas.Enabled = True
        numAnchura.Enabled = True
        numAltura.Enabled = True
        numLongitud.Enabled = True
        rbPeligrosoNo.Enabled = True
        rbPeligrosoSi.Enabled = True
        rbPeligrosoNo.Checked = True
        rbImportadoNo.Enabled = True
        rbImportadoSi.Enabled = True
        rbImportadoNo.Checked = True
    End Sub

    ''' <summary>
    ''' Resets the panel to its locked idle state. Clearing both flags means the next Limpiar or
    ''' Nuevo will not ask for confirmation. Every radio pair goes to its default option and is
    ''' disabled.
    ''' </summary>
    Private Sub Limpiar()
        _creandoMercancia = False
        _consultandoMercancia = False
        ' Checking the non-catalog option raises ToggleArticuloEnCatalogo, whose non-catalog
        ' branch puts "N/A" in txtEmpresa before the LimpiaDesactivaTextbox calls below run.
        rbArticuloNoEnCatalogo.Checked = True
        rbArticuloCatalogo.Enabled = False
        rbArticuloNoEnCatalogo.Enabled = False
        _utils.LimpiaDesactivaTextbox(txtEmpresa)
        _utils.LimpiaDesactivaTextbox(txtIdArticulo)
        _utils.LimpiaDesactivaTextbox(txtArticulo)
        _utils.LimpiaDesactivaTextbox(txtClaveProdServ)
        _utils.LimpiaDesactivaTextbox(txtFamiliaSat)
        _utils.LimpiaDesactivaTextbox(txtCantidad)
        _utils.LimpiaDesactivaTextbox(txtClaveUnidad)
        _utils.LimpiaDesactivaTextbox(txtUnidad)
        _utils.LimpiaDesactivaTextbox(txtPeso)
        _utils.LimpiaDesactivaTextbox(txtValor)
        rbDimensionesCentimetros.Checked = True
        rbDimensionesCentimetros.Enabled = False
        rbDimensionesPulgadas.Enabled = False
        numAnchura.Enabled = False
        numAltura.Enabled = False
        numLongitud.Enabled = False
        rbPeligrosoNo.Checked = True
        rbPeligrosoNo.Enabled = False
        rbPeligrosoSi.Enabled = False
        rbImportadoNo.Checked = True
        rbImportadoNo.Enabled = False
        rbImportadoSi.Enabled = False
    End Sub

    Private Sub DesactivaInputSat()
        txtFamiliaSat.Enabled = False
        txtUnidad.Enabled = False
        txtMaterial.Enabled = False
        txtEmbalaje.Enabled = False
    End Sub

    ''' <summary>
    ''' Catalog mode leaves the article id as the only article box handled by LimpiaActivaTextbox,
    ''' because the other values come from the article search modal. Non-catalog mode opens the
    ''' description and the two SAT key boxes for typing instead. If neither radio is checked,
    ''' nothing happens.
    ''' </summary>
    Private Sub ToggleArticuloEnCatalogo()
        If rbArticuloCatalogo.Checked Then
            _utils.LimpiaDesactivaTextbox(txtArticulo)
            _utils.LimpiaActivaTextbox(txtIdArticulo)
            _utils.LimpiaDesactivaTextbox(txtClaveProdServ)
            _utils.LimpiaDesactivaTextbox(txtClaveUnidad)
            _utils.LimpiaDesactivaTextbox(txtEmpresa)
        ElseIf rbArticuloNoEnCatalogo.Checked Then
            _utils.LimpiaActivaTextbox(txtArticulo)
            _utils.LimpiaDesactivaTextbox(txtIdArticulo)
            _utils.LimpiaActivaTextbox(txtClaveProdServ)
            _utils.LimpiaActivaTextbox(txtClaveUnidad)
            _utils.LimpiaDesactivaTextbox(txtEmpresa)
            ' Assigned after the LimpiaDesactivaTextbox call on the same box, so "N/A" is the
            ' box's final text and is what the dictionary and the record receive as the company.
            txtEmpresa.Text = "N/A"
        End If
    End Sub

    ''' <summary>
    ''' Marks the four hazardous-material labels as required or optional and handles the two key
    ''' boxes. The description boxes are left alone here; the key boxes' TextChanged lookups fill
    ''' them.
    ''' </summary>
    Private Sub ToggleMaterialPeligroso()
        If rbPeligrosoSi.Checked Then
            _utils.MarcaObligatorio(lblCveMatPel)
            _utils.MarcaObligatorio(lblMatPel)
            _utils.MarcaObligatorio(lblCveEmbalaje)
            _utils.MarcaObligatorio(lblEmbalaje)
            _utils.LimpiaActivaTextbox(txtCveMaterial)
            _utils.LimpiaActivaTextbox(txtCveEmbalaje)
        Else
            _utils.MarcaOpcional(lblCveMatPel)
            _utils.MarcaOpcional(lblMatPel)
            _utils.MarcaOpcional(lblCveEmbalaje)
            _utils.MarcaOpcional(lblEmbalaje)
            _utils.LimpiaDesactivaTextbox(txtCveMaterial)
            _utils.LimpiaDesactivaTextbox(txtCveEmbalaje)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ToggleMaterialPeligroso, applied to the tariff fraction and customs document
    ''' (pedimento) fields.
    ''' </summary>
    Private Sub ToggleImportado()
        If rbImportadoSi.Checked Then
            _utils.MarcaObligatorio(lblFraccionArancelaria)
            _utils.MarcaObligatorio(lblPedimento)
            _utils.LimpiaActivaTextbox(txtPedimento)
            _utils.LimpiaActivaTextbox(txtFraccionArancelaria)
        Else
            _utils.MarcaOpcional(lblFraccionArancelaria)
            _utils.MarcaOpcional(lblPedimento)
            _utils.LimpiaDesactivaTextbox(txtPedimento)
            _utils.LimpiaDesactivaTextbox(txtFraccionArancelaria)
        End If
    End Sub

    ''' <summary>
    ''' The short-circuit means the question appears only while a record is being created or
    ''' consulted; otherwise the panel is reset straight away.
    ''' </summary>
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        If (_creandoMercancia OrElse _consultandoMercancia) AndAlso MsgBox("Actualmente se está editando o creando una mercancía. Si limpia el panel, se perderán sus cambios. ¿Desea continuar?", MsgBoxStyle.YesNo, "Nueva mercancía") = MsgBoxResult.No Then
            Return
        End If

        ToggleBotones("LIMPIAR")
    End Sub

    ''' <summary>
    ''' After the same discard guard, it asks the controller for a blank record and enters the NUEVO
    ''' state. It then runs the catalog toggle again so the article boxes match catalog mode.
    ''' Binding comes last, so the new record's defaults replace the panel defaults.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        If (_creandoMercancia OrElse _consultandoMercancia) AndAlso MsgBox("Actualmente se está editando o creando una mercancía. Si crea una nueva, se perderán sus cambios. ¿Desea continuar?", MsgBoxStyle.YesNo, "Nueva mercancía") = MsgBoxResult.No Then
            Return
        End If

        _creandoMercancia = True
        _consultandoMercancia = False
        Me._mercancia = _controller.MercanciaNueva()

        ToggleBotones("NUEVO")
        ToggleArticuloEnCatalogo()

        BindMercancia()
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        Eliminar()
    End Sub

    Private Sub btnDetalle_Click(sender As Object, e As EventArgs) Handles btnDetalle.Click
        ConsultaDetalle()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        GuardarMercancia()
    End Sub

    ''' <summary>
    ''' Opens the article search modal. All six handlers are attached before ShowDialog, which
    ''' blocks until the modal closes. CatalogoArticulosCerrar detaches them, and the modal is
    ''' disposed once ShowDialog returns.
    ''' </summary>
    Private Sub btnBuscarCatalogo_Click(sender As Object, e As EventArgs) Handles btnBuscarCatalogo.Click
        Dim frmModal As frmModalBusquedaCartaPorte = New frmModalBusquedaCartaPorte("ARTÍCULOS")
        AddHandler frmModal.FormaCargada, AddressOf Me.CatalogoArticulosFormaCargada
        AddHandler frmModal.Busqueda, AddressOf Me.CatalogoArticulosBusqueda
        AddHandler frmModal.Seleccionado, AddressOf Me.CatalogoArticulosSeleccionado
        AddHandler frmModal.Seleccionar, AddressOf Me.CatalogoArticulosSeleccionar
        AddHandler frmModal.Cancelar, AddressOf Me.CatalogoArticulosCancelar
        AddHandler frmModal.Cerrar, AddressOf Me.CatalogoArticulosCerrar
        frmModal.ShowDialog()
        frmModal.Dispose()
    End Sub

    ''' <summary>
    ''' Enter in this box opens the SAT search with the family catalog code, the same code its
    ''' TextChanged lookup uses.
    ''' </summary>
    Private Sub txtClaveProdServ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClaveProdServ.KeyPress
        AbreSiEsEnter(txtClaveProdServ, _catalogoController.CATALOGO_SAT_DESCRIPCION_FAMILIA, e, "Claves de producto servicio")
    End Sub

    Private Sub txtClaveUnidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClaveUnidad.KeyPress
        AbreSiEsEnter(txtClaveUnidad, _catalogoController.CATALOGO_SAT_DESCRIPCION_CLAVE_UNIDAD, e, "Claves de unidad")
    End Sub

    Private Sub txtCveMaterial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCveMaterial.KeyPress
        AbreSiEsEnter(txtCveMaterial, _catalogoController.CATALOGO_SAT_DESCRIPCION_MATERIAL_PELIGROSO, e, "Materiales peligrosos")
    End Sub

    Private Sub txtCveEmbalaje_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCveEmbalaje.KeyPress
        AbreSiEsEnter(txtCveEmbalaje, _catalogoController.CATALOGO_SAT_DESCRIPCION_EMBALAJE, e, "Claves de embalaje")
    End Sub

    ''' <summary>
    ''' Character 13 is the carriage return sent by Enter. The target box and catalog are stored in
    ''' fields before the modal opens, because the SAT modal callbacks receive neither and read them
    ''' from there.
    ''' </summary>
    Private Sub AbreSiEsEnter(ByRef txt As TextBox, ByRef catalogo As Integer, ByRef e As KeyPressEventArgs, ByRef header As String)
        If e.KeyChar.Equals(Convert.ToChar(13)) Then
            _textBoxDestinoInfo = txt
            _catalogoUsado = catalogo
            CatalogoSATAbreForma(header)
        End If
    End Sub

    ''' <summary>
    ''' Handles lookup results in the form key;flag;flag. A third field of "1" (cancelado) checks
    ''' Yes and locks the hazardous radios. Otherwise, a second field of "1" (peligroso) lets the
    ''' user choose. Any other case checks No and locks them. For "Cajas;1;0" the radios stay open
    ''' and the box shows "Cajas".
    ''' </summary>
    Private Sub txtFamiliaSat_TextChanged(sender As Object, e As EventArgs) Handles txtFamiliaSat.TextChanged
        Dim clave As String = _utils.ObtenValorTextbox(txtFamiliaSat)

        If clave.Contains(";") Then
            Dim splitClave As String() = clave.Split(";"c)
            Dim peligroso As Boolean = splitClave(1).Equals("1")
            Dim cancelado As Boolean = splitClave(2).Equals("1")

            If cancelado Then
                rbPeligrosoSi.Checked = True
                rbPeligrosoNo.Enabled = False
                rbPeligrosoSi.Enabled = False
            ElseIf peligroso Then
                rbPeligrosoSi.Enabled = True
                rbPeligrosoNo.Enabled = True
            Else
                rbPeligrosoNo.Checked = True
                rbPeligrosoNo.Enabled = False
                rbPeligrosoSi.Enabled = False
            End If

            ' Writing only the first part raises TextChanged again. On that pass there is no ";",
            ' unless the first part contains one, so the handler ends.
            txtFamiliaSat.Text = splitClave(0)
        End If
    End Sub

    ''' <summary>
    ''' Each key box change looks up the key in its catalog and writes the description into the
    ''' paired box. For the family catalog, the result then passes through
    ''' txtFamiliaSat_TextChanged.
    ''' </summary>
    Private Sub txtClaveProdServ_TextChanged(sender As Object, e As EventArgs) Handles txtClaveProdServ.TextChanged
        ConsultaCatalogo(txtFamiliaSat, _utils.ObtenValorTextbox(txtClaveProdServ), _catalogoController.CATALOGO_SAT_DESCRIPCION_FAMILIA)
    End Sub

    Private Sub txtClaveUnidad_TextChanged(sender As Object, e As EventArgs) Handles txtClaveUnidad.TextChanged
        ConsultaCatalogo(txtUnidad, _utils.ObtenValorTextbox(txtClaveUnidad), _catalogoController.CATALOGO_SAT_DESCRIPCION_CLAVE_UNIDAD)
    End Sub

    Private Sub txtCveMaterial_TextChanged(sender As Object, e As EventArgs) Handles txtCveMaterial.TextChanged
        ConsultaCatalogo(txtMaterial, _utils.ObtenValorTextbox(txtCveMaterial), _catalogoController.CATALOGO_SAT_DESCRIPCION_MATERIAL_PELIGROSO)
    End Sub

    Private Sub txtCveEmbalaje_TextChanged(sender As Object, e As EventArgs) Handles txtCveEmbalaje.TextChanged
        ConsultaCatalogo(txtEmbalaje, _utils.ObtenValorTextbox(txtCveEmbalaje), _catalogoController.CATALOGO_SAT_DESCRIPCION_EMBALAJE)
    End Sub

    Private Sub ConsultaCatalogo(ByRef txt As TextBox, ByRef clave As String, ByRef catalogo As Integer)
        txt.Text = _catalogoController.ObtenDescripcionCatalogo(clave, catalogo)
    End Sub

    ''' <summary>
    ''' Opens the import form with the same controller. FinalizarSeleccion delivers the chosen
    ''' movements, and both handlers are removed when that form starts closing.
    ''' </summary>
    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        Dim form As New frmIncorporarMercanciasMovimientos(_controller)
        AddHandler form.FinalizarSeleccion, AddressOf Me.FinalizoImportacion
        AddHandler form.FormClosing, AddressOf Me.ImportacionCerrando
        form.ShowDialog()
        form.Dispose()
    End Sub

    Private Sub ImportacionCerrando(sender As Object, e As FormClosingEventArgs)
        RemoveHandler DirectCast(sender, frmIncorporarMercanciasMovimientos).FinalizarSeleccion, AddressOf Me.FinalizoImportacion
        RemoveHandler DirectCast(sender, frmIncorporarMercanciasMovimientos).FormClosing, AddressOf Me.ImportacionCerrando
    End Sub

    ''' <summary>
    ''' Sends the chosen movement list to the controller for import and shows its message. Only the
    ''' grid is rebound on success; the input panel keeps its current state.
    ''' </summary>
    Private Sub FinalizoImportacion(ByRef movtos As List(Of String))
        Dim mensajeBD As String = String.Empty
        Dim esExitoso As Boolean = False
        Dim mensajeUsuarioUi As String = String.Empty
        Dim opcionesUi As MsgBoxStyle = MsgBoxStyle.OkOnly

        Try
            esExitoso = _controller.MovimientosRealizarImportacion(movtos, mensajeBD)
            opcionesUi = IIf(esExitoso, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
            mensajeUsuarioUi = IIf(esExitoso, "Éxito (Importar movimientos)", "Error (Importar movimientos)")

            MsgBox(mensajeBD, opcionesUi, mensajeUsuarioUi)

            If esExitoso Then BindGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Importar movimientos)")
        End Try
    End Sub

#Region "Catalogo Por Modal Articulos"
    ''' <summary>
    ''' Sets up the article search: only the first filter is shown, labelled as the company. It is
    ''' filled from the controller's company filter for the current global user, with "-01" passed
    ''' for the other three arguments.
    ''' </summary>
    Public Sub CatalogoArticulosFormaCargada(ByRef grid As DataGridView, ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox, ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox, ByRef lblSugerencia As Label, ByRef txtSugerencia As TextBox)
        lblFiltro2.Visible = False
        lblFiltro3.Visible = False
        cbFiltro2.Visible = False
        cbFiltro3.Visible = False
        lblFiltro1.Text = "Empresa"
        _utils.BindCombobox(cbFiltro1, _controller.FiltrosUsuario(NetVariables.Glb_Usuario, "-01", "-01", "-01", _controller.FILTRO_EMPRESA))
        lblSugerencia.Text = "ID o Nombre del artículo"
        txtSugerencia.Text = String.Empty
        _utils.ConfiguraGrid(grid, True)
    End Sub

    ''' <summary>
    ''' Rejects search text longer than 100 characters before querying. The catalog is then searched
    ''' for the current user, the chosen company and the text.
    ''' </summary>
    Public Sub CatalogoArticulosBusqueda(ByRef grid As DataGridView, ByRef cbFiltro1 As ComboBox, ByRef cbFiltro2 As ComboBox, ByRef cbFiltro3 As ComboBox, ByRef txtSugerencia As TextBox)
        Dim empresa As String = _utils.ObtenValorCombobox(cbFiltro1)
        Dim sugerencia As String = _utils.ObtenValorTextbox(txtSugerencia)
        If sugerencia.Length > 100 Then
            MsgBox("El campo sugerencia no puede exceder de 100 caracteres", MsgBoxStyle.Exclamation, "Error (Búsqueda artículos)")
            Return
        End If

        Dim dt = _controller.CatalogoArticulos(NetVariables.Glb_Usuario, empresa, sugerencia)
        grid.DataSource = dt
        ' These columns are hidden but stay in the table, because CatalogoArticulosSeleccionar
        ' reads them from the chosen row.
        grid.Columns("EsCentimetros").Visible = False
        grid.Columns("ReqMatPel").Visible = False
        grid.Columns("RegistradoMatPel").Visible = False
    End Sub

    ''' <summary>
    ''' Echoes the highlighted row's description into the modal's selection box; with nothing
    ''' selected it does nothing.
    ''' </summary>
    Public Sub CatalogoArticulosSeleccionado(ByRef grid As DataGridView, ByRef txtSeleccionado As TextBox)
        Dim dr = grid.SelectedRows
        If dr.Count = 0 Then Return
        Dim descripcion As String = grid.SelectedRows(0).Cells("Descripcion").Value.ToString
        txtSeleccionado.Text = descripcion
    End Sub

    ''' <summary>
    ''' Needs a selected row and a record already created or consulted. It copies the row into
    ''' _mercancia, then writes the five identifying values into the panel. The other copied values
    ''' live only on _mercancia.
    ''' </summary>
    Public Sub CatalogoArticulosSeleccionar(ByRef grid As DataGridView, ByRef sender As frmModalBusquedaCartaPorte)
        'validacion
        If grid.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningún artículo", MsgBoxStyle.Exclamation, "Error (Aceptar)")
            Return
        Else
            Dim dr = grid.SelectedRows(0)
            If Me._mercancia Is Nothing Then
                MsgBox("No se ha creado ni consultado ninguna mercancía", MsgBoxStyle.Exclamation, "Error (Aceptar)")
                Return
            End If
            Me._mercancia.EsArticuloEmpresa = True
            Me._mercancia.ClaveProdServ = dr.Cells("ClaveProdServ").Value
            Me._mercancia.DescripcionFamiliaSat = dr.Cells("FamiliaSat").Value
            Me._mercancia.IdEmpresa = dr.Cells("Empresa").Value
            Me._mercancia.Articulo = dr.Cells("Articulo").Value
            Me._mercancia.DescripcionArticulo = dr.Cells("Descripcion").Value
            Me._mercancia.ClaveUnidad = dr.Cells("ClaveUnidad").Value
            Me._mercancia.EsCentimetros = dr.Cells("EsCentimetros").Value
            Me._mercancia.Peso = Decimal.Parse(dr.Cells("PesoEnKg").Value)
            Me._mercancia.RequiereNodoMaterialPeligroso = dr.Cells("ReqMatPel").Value
            Me._mercancia.MaterialPeligroso = dr.Cells("RegistradoMatPel").Value
            Me._mercancia.Valor = Decimal.Parse(dr.Cells("Valor").Value)

            txtIdArticulo.Text = Me._mercancia.Articulo
            txtEmpresa.Text = Me._mercancia.IdEmpresa
            txtArticulo.Text = Me._mercancia.DescripcionArticulo
            ' Writing the two key boxes raises their TextChanged lookups, which fill the family
            ' and unit description boxes.
            txtClaveProdServ.Text = Me._mercancia.ClaveProdServ
            txtClaveUnidad.Text = Me._mercancia.ClaveUnidad

            ' Closing the modal ends the ShowDialog call in btnBuscarCatalogo_Click.
            sender.Close()
        End If
    End Sub

    Public Sub CatalogoArticulosCancelar(ByRef sender As frmModalBusquedaCartaPorte)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches all six handlers, so the modal keeps no references to this form's methods once it
    ''' closes.
    ''' </summary>
    Public Sub CatalogoArticulosCerrar(ByRef sender As frmModalBusquedaCartaPorte)
        RemoveHandler sender.FormaCargada, AddressOf Me.CatalogoArticulosFormaCargada
        RemoveHandler sender.Busqueda, AddressOf Me.CatalogoArticulosBusqueda
        RemoveHandler sender.Seleccionado, AddressOf Me.CatalogoArticulosSeleccionado
        RemoveHandler sender.Seleccionar, AddressOf Me.CatalogoArticulosSeleccionar
        RemoveHandler sender.Cancelar, AddressOf Me.CatalogoArticulosCancelar
        RemoveHandler sender.Cerrar, AddressOf Me.CatalogoArticulosCerrar
    End Sub
#End Region

#Region "Catalogo Sat - Modal"
    ''' <summary>
    ''' Same modal pattern as the article search, but with the SAT handlers. The header comes from
    ''' the key box's KeyPress handler.
    ''' </summary>
    Private Sub CatalogoSATAbreForma(ByRef header As String)
        Dim frmModal As frmModalBusquedaCartaPorte = New frmModalBusquedaCartaPorte(header)
        AddHandler frmModal.FormaCargada, AddressOf Me.CatalogoSATFormaCargada
        AddHandler frmModal.Busqueda, AddressOf Me.CatalogoSATBusqueda
        AddHandler frmModal.Seleccionado, AddressOf Me.CatalogoSATSeleccionado
        AddHandler frmModal.Seleccionar, AddressOf Me.CatalogoSATSeleccionar
        AddHandler frmModal.Cancelar, AddressOf Me.CatalogoSATCancelar
        AddHandler frmModal.Cerrar, AddressOf Me.CatalogoSATCerrar
        frmModal.ShowDialog()
        frmModal.Dispose()
    End Sub

    ''' <summary>
    ''' Hides all three filters, so the SAT search is by description text only.
    ''' </summary>
    Public Sub CatalogoSATFormaCargada(ByRef grid As DataGridView, ByRef lblFiltro1 As Label, ByRef cbFiltro1 As ComboBox, ByRef lblFiltro2 As Label, ByRef cbFiltro2 As ComboBox, ByRef lblFiltro3 As Label, ByRef cbFiltro3 As ComboBox, ByRef lblSugerencia As Label, ByRef txtSugerencia As TextBox)
        lblFiltro1.Visible = False
        lblFiltro2.Visible = False
        lblFiltro3.Visible = False
        cbFiltro1.Visible = False
        cbFiltro2.Visible = False
        cbFiltro3.Visible = False
        txtSugerencia.Text = String.Empty
        _utils.ConfiguraGrid(grid, True)
        lblSugerencia.Text = "Descripción: "
    End Sub

    ''' <summary>
    ''' Searches the catalog stored by AbreSiEsEnter. A query error is shown and the grid keeps its
    ''' previous data.
    ''' </summary>
    Public Sub CatalogoSATBusqueda(ByRef grid As DataGridView, ByRef cbFiltro1 As ComboBox, ByRef cbFiltro2 As ComboBox, ByRef cbFiltro3 As ComboBox, ByRef txtSugerencia As TextBox)
        Dim sugerencia As String = _utils.ObtenValorTextbox(txtSugerencia)

        If sugerencia.Length > 100 Then
            MsgBox("El campo sugerencia no puede exceder de 100 caracteres", MsgBoxStyle.Exclamation, "Error (Consulta catálogo)")
            Return
        End If

        Dim dt As DataTable = Nothing
        Try
            dt = _catalogoController.CatalogoSat(_catalogoUsado, sugerencia)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Consulta catálogo)")
            Return
        End Try
        grid.DataSource = dt
    End Sub

    ''' <summary>
    ''' Shows the highlighted row's "id" value, the key that CatalogoSATSeleccionar will place in
    ''' the target box.
    ''' </summary>
    Public Sub CatalogoSATSeleccionado(ByRef grid As DataGridView, ByRef txtSeleccionado As TextBox)
        Dim dr = grid.SelectedRows
        If dr.Count = 0 Then Return
        Dim valor As String = grid.SelectedRows(0).Cells("id").Value.ToString
        txtSeleccionado.Text = valor
    End Sub

    ''' <summary>
    ''' Refuses when no row is selected; otherwise it takes the "id" column of the first selected
    ''' row as the key.
    ''' </summary>
    Public Sub CatalogoSATSeleccionar(ByRef grid As DataGridView, ByRef sender As frmModalBusquedaCartaPorte)
        'validacion
        If grid.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ningún registro", MsgBoxStyle.Exclamation, "Error (Selecciona ítem)")
            Return
        Else
            Dim valor As String = grid.SelectedRows(0).Cells("id").Value.ToString
            ' The selected key goes into the box that opened the search. That fires the box's
            ' TextChanged lookup, which fills the matching description box.
            Me._textBoxDestinoInfo.Text = valor
            sender.Close()
        End If
    End Sub

    Public Sub CatalogoSATCancelar(ByRef sender As frmModalBusquedaCartaPorte)
        sender.Close()
    End Sub

    ''' <summary>
    ''' Detaches the six SAT handlers; CatalogoSATAbreForma disposes the modal once ShowDialog
    ''' returns.
    ''' </summary>
    Public Sub CatalogoSATCerrar(ByRef sender As frmModalBusquedaCartaPorte)
        RemoveHandler sender.FormaCargada, AddressOf Me.CatalogoSATFormaCargada
        RemoveHandler sender.Busqueda, AddressOf Me.CatalogoSATBusqueda
        RemoveHandler sender.Seleccionado, AddressOf Me.CatalogoSATSeleccionado
        RemoveHandler sender.Seleccionar, AddressOf Me.CatalogoSATSeleccionar
        RemoveHandler sender.Cancelar, AddressOf Me.CatalogoSATCancelar
        RemoveHandler sender.Cerrar, AddressOf Me.CatalogoSATCerrar
    End Sub
#End Region

End Class
