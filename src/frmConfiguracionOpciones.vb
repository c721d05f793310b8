Imports System.ComponentModel
Imports calvaTix.RegistroReparto.Reparto.Helpers
Imports calvaTix.RegistroReparto.Configuracion

''' <summary>
''' Settings form with four tabs that share one row of buttons. Each click handler dispatches on the
''' selected tab. AdministraBotones enables only the buttons that the tab supports.
''' </summary>
Public Class frmConfiguracionOpciones

    Private _controller As ConfiguracionController
    Private _utils As RegistroReparto.Utils

    'Para el manejo de hora de entregas
    Private _periodos As List(Of PeriodoEntrega)

    'Para el manejo de motivos de entrega urgente
    Private _motivosEntregaUrgente As List(Of MotivoEntregaUrgente)
    ''' <summary>
    ''' Holds the one open motivo editor, or Nothing when none is open.
    ''' </summary>
    Private _frmMotivosUrgente As frmConfiguracionMotivosEntregaUrgente

    Public Sub New()
        InitializeComponent()
        _controller = New ConfiguracionController
        _utils = New calvaTix.RegistroReparto.Utils
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        _utils.LimpiaActiva(txtNombre)

        cbxInactivos.Enabled = True
        cbxInactivos.Checked = False

        _utils.ConfiguraGrid(dgvMedidas)
        _utils.ConfiguraGrid(dgvSkills)
        _utils.ConfiguraGrid(dgvEmpresaSucursalHorario)
        _utils.ConfiguraGrid(dgvUrgentes)

        'En el load se mandan a cargar Medidas y Skill 
        Dim lista = _controller.AbcSkillsMedidas("MEDIDA", String.Empty, False)
        ' Only Medida and Skill are loaded here. Entregas and Motivos load each time their tab is
        ' selected, through AdministraBotones.
        BindGridMedidas(lista)
        lista = _controller.AbcSkillsMedidas("SKILL", String.Empty, False)
        BindGridSkills(lista)
    End Sub
    ''' <summary>
    ''' Carga la tabla de medidas
    ''' </summary>
    Private Sub BindGridMedidas(ByRef lista As DataTable)

        'Configurar el grid para que se muestre dependiendo lo que se necesita en la BD
        dgvMedidas.Columns("DgvMedidasRenglon").DataPropertyName = "renglon"
        dgvMedidas.Columns("DgvMedidasNombre").DataPropertyName = "nombre"
        dgvMedidas.Columns("DgvMedidasActivo").DataPropertyName = "activo"
        dgvMedidas.Columns("DgvMedidasIncluirSiempre").DataPropertyName = "incluirSiempre"
        dgvMedidas.Columns("DgvMedidasDescripcion").DataPropertyName = "descripcion"
        dgvMedidas.Columns("DgvMedidasUsuario").DataPropertyName = "usuario"
        dgvMedidas.Columns("DgvMedidasFum").DataPropertyName = "Fum"
        dgvMedidas.Columns("DgvMedidasConversion").DataPropertyName = "puedeConversion"

        dgvMedidas.DataSource = lista

    End Sub
    ''' <summary>
    ''' Carga la tabla Skills (Habilidades)
    ''' </summary>
    Private Sub BindGridSkills(ByRef lista As DataTable)

        'Configurar el grid para que se muestre dependiendo lo que se necesita en la BD
        dgvSkills.Columns("DgvSkillsRenglon").DataPropertyName = "renglon"
        dgvSkills.Columns("DgvSkillsNombre").DataPropertyName = "nombre"
        dgvSkills.Columns("DgvSkillsActivo").DataPropertyName = "activo"
        dgvSkills.Columns("DgvSkillsDescripcion").DataPropertyName = "descripcion"
        dgvSkills.Columns("DgvSkillsUsuario").DataPropertyName = "usuario"
        dgvSkills.Columns("DgvSkillsFum").DataPropertyName = "Fum"

        dgvSkills.DataSource = lista

    End Sub
    ''' <summary>
    ''' Muestra el renglón seleccionado que depende de la TAB que esta seleccionada (Medida o Skill)
    ''' </summary>
    Private Function GetRenglonSelectedTab() As String
        Dim columnNam As String = String.Empty
        Dim dgv As DataGridView = Nothing

        ' dgv stays Nothing on any other tab, so callers must run only while Medida or Skill is
        ' selected. Estatus, Eliminar and Modificar rely on AdministraBotones disabling their
        ' buttons elsewhere.
        If TabMedidasSkill.SelectedTab Is TabMedida Then
            columnNam = "DgvMedidasRenglon"
            dgv = dgvMedidas
        ElseIf TabMedidasSkill.SelectedTab Is TabSkill Then
            columnNam = "DgvSkillsRenglon"
            dgv = dgvSkills
        End If

        ' An empty string means no row is selected. Callers check for it before converting the
        ' value with CInt.
        If dgv.SelectedRows.Count = 0 Then Return String.Empty

        ' Renglon is the key passed to the controller and to the edit dialogs. On the Medida tab
        ' its column is hidden but still bound.
        Return dgv.SelectedRows(0).Cells(columnNam).Value.ToString

    End Function
    ''' <summary>
    ''' Refresca el Grid dependiendo del TAB que está seleccionado 
    ''' </summary>
    Private Sub Refrescar()
        Dim nombre = _utils.ObtenValor(txtNombre)
        Dim mostrarInactivos = cbxInactivos.Checked

        Dim lista As DataTable

        ' Any tab other than Medida reloads Skill, so this must be called only from the Medida or
        ' Skill tab.
        If TabMedidasSkill.SelectedTab Is TabMedida Then
            lista = _controller.AbcSkillsMedidas("MEDIDA", nombre, mostrarInactivos)
            BindGridMedidas(lista)
        Else
            lista = _controller.AbcSkillsMedidas("SKILL", nombre, mostrarInactivos)
            BindGridSkills(lista)
        End If

    End Sub
    ''' <summary>
    ''' Activa o Desactiva según se necesite 
    ''' </summary>
    Private Sub Estatus(ByVal activo As Boolean)
        Dim renglon = GetRenglonSelectedTab()
        If [String].IsNullOrWhiteSpace(renglon) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error")
            Exit Sub
        End If

        Dim medidas As Boolean = (TabMedidasSkill.SelectedTab Is TabMedida)
        Dim status As Boolean = False
        Dim msg As String = String.Empty

        Try
            If medidas Then
                ' The controller reports the outcome through status and fills msg by reference.
                ' msg is shown on both success and failure.
                status = _controller.MedidaActivaDesactiva(CInt(renglon), Glb_Usuario, activo, msg)
            Else
                status = _controller.SkillActivaDesactiva(CInt(renglon), Glb_Usuario, activo, msg)
            End If
            _utils.MuestraMensaje(msg, "Cambiar estatus", status)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia([ex].Message, "Cambiar estatus")
            ' On exception the grid keeps its current rows; it is reloaded only after a reported
            ' success.
            Exit Sub
        End Try

        'Si se hizo el Abc entonces se tiene que salvar en estatus TRUE y refrescar la información
        '  de lo contrario no se debe salvar en estatus TRUE
        If status Then
            Refrescar()
        End If
    End Sub
    ''' <summary>
    ''' llama al ABC MEDIDA/SKILLS y les manda a eliminar
    ''' </summary>
    Private Sub Eliminar()
        Dim ren = GetRenglonSelectedTab()
        If [String].IsNullOrWhiteSpace(ren) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error")
            Exit Sub
        End If

        Dim medidas As Boolean = (TabMedidasSkill.SelectedTab Is TabMedida)
        Dim status As Boolean = False
        Dim msgError As String = String.Empty

        Try
            If medidas Then
                status = _controller.MedidaElimina(CInt(ren), Glb_Usuario, msgError)
            Else
                status = _controller.SkillElimina(CInt(ren), Glb_Usuario, msgError)
            End If
            ' When the controller throws, status stays False and the grid is not reloaded.
            _utils.MuestraMensaje([msgError], "Eliminar registro", status)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia([ex].Message, "Eliminar registro")
        End Try

        'Actualiza el status
        If status Then
            Refrescar()
        End If
    End Sub
    ''' <summary>
    ''' Manda a llamar el Formulario de Medida o Skill para dar de Alta un registro
    ''' </summary>
    Private Sub Nuevo()
        Dim medidas As Boolean = (TabMedidasSkill.SelectedTab Is TabMedida)

        If medidas Then
            Dim frmNew As New frmConfiguracionDimensiones()
            ' The dialog is modal. The grid is not reloaded after it closes, so a new row appears
            ' only after Refrescar.
            frmNew.ShowDialog()
            frmNew.Dispose()
        Else
            Dim frmNew As New frmConfiguracionSkills()
            frmNew.ShowDialog()
            frmNew.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Manda a llamar el Formulario de Medida o Skill para Modificar un registro
    ''' </summary>
    Private Sub Modificar()
        Dim ren = GetRenglonSelectedTab()
        Dim medidas As Boolean = (TabMedidasSkill.SelectedTab Is TabMedida)
        'Revisa si hay alguno seleccionado
        If [String].IsNullOrWhiteSpace(ren) Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error")
            Exit Sub
        End If
        'Verifica si son Medidas o Skill si son Medidas se imprimen la forma de medidas o la forma de la habilidades
        If medidas Then
            ' The dialog receives the renglon as text, the same string read from the hidden
            ' column.
            Dim frmEdit As New frmConfiguracionDimensiones(ren)
            frmEdit.ShowDialog()
            frmEdit.Dispose()
        Else
            Dim frmEdit As New frmConfiguracionSkills(ren)
            frmEdit.ShowDialog()
            frmEdit.Dispose()
        End If
    End Sub

    '--------------- Operaciones para los períodos de entrega ---------------------------------------------------------------------

    ''' <summary>
    ''' Carga (o recarga) la información de períodos de entrega
    ''' </summary>
    Private Sub CargaGridEntrega()

        Try
            ' On failure _periodos becomes Nothing and the grid is left unbound.
            _periodos = _controller.PeriodosEntrega(Glb_Id_Empresa, Glb_Usuario)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga períodos)")
            _periodos = Nothing
        End Try

        BindGridPeriodos()

    End Sub
    ''' <summary>
    ''' Ata la información del grid que corresponde a los períodos de entrega
    ''' </summary>
    Private Sub BindGridPeriodos()

        dgvEmpresaSucursalHorario.DataSource = Nothing

        'Configurar el grid para que se muestre dependiendo lo que se necesita en la BD
        dgvEmpresaSucursalHorario.Columns("DgvESHSucursal").DataPropertyName = "IdSucursal"
        dgvEmpresaSucursalHorario.Columns("DgvESHPeriodo").DataPropertyName = "CantidadHoras"
        dgvEmpresaSucursalHorario.Columns("DgvESHUsuario").DataPropertyName = "Usuario"
        dgvEmpresaSucursalHorario.Columns("DgvESHFum").DataPropertyName = "Fum"

        If _periodos IsNot Nothing Then

            ' The BindingList wraps _periodos without copying it, so the grid rows are the same
            ' PeriodoEntrega objects that GuardaPeriodos sends.
            Dim bindingList = New BindingList(Of PeriodoEntrega)(_periodos)
            Dim source = New BindingSource(bindingList, Nothing)
            dgvEmpresaSucursalHorario.DataSource = source
        Else
            dgvEmpresaSucursalHorario.DataSource = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Ata a la lista de negocio la información que se editó en el grid de períodos de entrega
    ''' </summary>
    Private Sub RegistraEdicion(ByVal e As DataGridViewCellEventArgs)

        ' The row is matched to its period by comparing IdSucursal with the cell text. Every grid
        ' row comes from _periodos, so a match is expected.
        Dim periodo = _periodos.FirstOrDefault(Function(x) x.IdSucursal.Equals(dgvEmpresaSucursalHorario.Rows(e.RowIndex).Cells("DgvESHSucursal").Value.ToString()))
        ' Only edited periods get the current user and local time; untouched ones keep the values
        ' they were loaded with.
        periodo.Usuario = Glb_Usuario
        periodo.Fum = Date.Now
        ' Integer.Parse throws for empty or non-numeric text, and nothing in this path catches it.
        ' For example, "24" stores 24 hours.
        periodo.CantidadHoras = Integer.Parse(CStr(dgvEmpresaSucursalHorario.Rows(e.RowIndex).Cells("DgvESHPeriodo").Value))

    End Sub
    ''' <summary>
    ''' Guarda la información que corresponde a los períodos de entrega
    ''' </summary>
    Private Sub GuardaPeriodos()

        Dim status As Boolean = False
        Dim msg = String.Empty

        Try
            ' The whole list is sent, edited or not. Nothing is reloaded afterwards, so the grid
            ' keeps the locally stamped Fum values.
            status = _controller.PeriodosEntregaGuarda(_periodos, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Guarda períodos)")
            Exit Sub
        End Try

        _utils.MuestraMensaje(msg, "Guarda períodos", status)

    End Sub

    Private Sub OperacionesMedidasSkill(ByVal activo As Boolean)

        ' btnGuardar is not handled here; the other two Operaciones methods set it.
        btnRefrescar.Enabled = activo
        btnNuevo.Enabled = activo
        btnModificar.Enabled = activo
        btnActivar.Enabled = activo
        btnDesactivar.Enabled = activo
        btnEliminar.Enabled = activo
        cbxInactivos.Enabled = activo

        If activo Then
            txtNombre.Enabled = activo
        Else
            _utils.LimpiaDesactiva(txtNombre)
        End If
    End Sub

    '---------------- Operaciones para los motivos de entrega urgente -----------------------------------------------------------------------

    ''' <summary>
    ''' Carga (o recarga) la información de motivos de entrega urgentes
    ''' </summary>
    Private Sub CargaGridMotivosEntrega()
        ' The list is cleared first, so a failed load leaves the grid unbound instead of showing
        ' the previous list.
        _motivosEntregaUrgente = Nothing

        Try
            _motivosEntregaUrgente = _controller.MotivosEntrega(False)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Cargar motivos entrega urgente)")
            _motivosEntregaUrgente = Nothing
        End Try

        BindGridMotivosEntrega()
    End Sub
    ''' <summary>
    ''' Ata la información del grid que corresponde a los motivos de entrega
    ''' </summary>
    Private Sub BindGridMotivosEntrega()
        If _motivosEntregaUrgente Is Nothing Then
            dgvUrgentes.DataSource = Nothing
        Else
            'Configurar el grid para que se muestre dependiendo lo que se necesita en la BD
            dgvUrgentes.Columns("DgvMotivosId").DataPropertyName = "Id"
            dgvUrgentes.Columns("DgvMotivosDescripcion").DataPropertyName = "Descripcion"
            dgvUrgentes.Columns("DgvMotivosActivo").DataPropertyName = "Activo"
            dgvUrgentes.Columns("DgvMotivosUsuario").DataPropertyName = "Usuario"
            dgvUrgentes.Columns("DgvMotivosFum").DataPropertyName = "Fum"

            Dim bindingList = New BindingList(Of MotivoEntregaUrgente)(_motivosEntregaUrgente)
            Dim source = New BindingSource(bindingList, Nothing)
            dgvUrgentes.DataSource = source
        End If
    End Sub
    ''' <summary>
    ''' Activa o desactiva un motivo de entrega urgente dado su estatus
    ''' </summary>
    ''' <param name="activo">Si es verdadero activar; desactivar de lo contrario</param>
    Private Sub ActivarDesactivarMotivoEntrega(ByVal activo As Boolean)
        If dgvUrgentes.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Activar/desactivar motivo entrega urgente)")
            Exit Sub
        End If

        ' The Id comes from the hidden DgvMotivosId column, which is bound to the Id property.
        Dim idSeleccion = CInt(dgvUrgentes.SelectedRows(0).Cells("DgvMotivosId").Value)

        Dim motivoUrgente = _motivosEntregaUrgente.FirstOrDefault(Function(x) x.Id = idSeleccion)
        ' The cached object is changed before the save. If the save throws or reports failure, the
        ' list is not reloaded, so the cached object keeps the new Activo value until the next
        ' load.
        motivoUrgente.Activo = activo

        Dim msg As String = String.Empty
        Dim status As Boolean = False

        Try
            status = _controller.MotivoEntregaGuarda(motivoUrgente, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Activar/desactivar motivo entrega urgente)")
            Exit Sub
        End Try

        _utils.MuestraMensaje(msg, "Activar/desactivar motivo entrega urgente", status)

        If status Then
            'Si es exitoso el evento el objetivo es vacear nuevamente y mostrar nuevamente
            '  los datos en el grid
            CargaGridMotivosEntrega()
        End If
    End Sub
    ''' <summary>
    ''' Habilita o deshabilita las opciones dentro de la configuración de motivos de entrega
    ''' </summary>
    ''' <param name="activo">Si es verdadero activar; desactivar de lo contrario</param>
    Private Sub OperacionesMotivoEntregaUrgente(ByRef activo As Boolean)
        btnRefrescar.Enabled = activo
        btnNuevo.Enabled = activo
        btnModificar.Enabled = activo
        btnActivar.Enabled = activo
        btnDesactivar.Enabled = activo
        ' Saving on this tab forwards to the open editor form, so btnGuardar is enabled together
        ' with the other buttons.
        btnGuardar.Enabled = activo

        ' Por ahora nunca será posible eliminar
        btnEliminar.Enabled = False
    End Sub
    ''' <summary>
    ''' Solicita un nuevo registro de motivo de entrega
    ''' </summary>
    Private Sub MotivoEntregaUrgenteNuevo()

        ' Only one editor may be open at a time. The field is reset to Nothing only by
        ' MotivoEntregaUrgenteCerrado.
        If _frmMotivosUrgente IsNot Nothing Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Nuevo motivo entrega urgente)")
            Exit Sub
        End If

        _frmMotivosUrgente = New frmConfiguracionMotivosEntregaUrgente()
        AddHandler _frmMotivosUrgente.ModificacionExitosa, AddressOf MotivoEntregaUrgenteModificacionExitosa
        AddHandler _frmMotivosUrgente.CerrandoForma, AddressOf MotivoEntregaUrgenteCerrado
        ' Show is modeless, so this form stays usable while the editor is open, and btnGuardar
        ' forwards to the editor through MotivoEntregaUrgenteGuardar.
        _frmMotivosUrgente.Show()

    End Sub
    ''' <summary>
    ''' Solicita la edición de un motivo de entrega urgente
    ''' </summary>
    Private Sub MotivoEntregaUrgenteEditar()

        If _frmMotivosUrgente IsNot Nothing Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Nuevo motivo entrega urgente)")
            Exit Sub
        End If

        If dgvUrgentes.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Nuevo motivo entrega urgente)")
            Exit Sub
        End If

        Dim idSelected = CInt(dgvUrgentes.SelectedRows(0).Cells("DgvMotivosId").Value)

        Dim motivoAEditar = _motivosEntregaUrgente.FirstOrDefault(Function(x) x.Id = idSelected)

        _frmMotivosUrgente = New frmConfiguracionMotivosEntregaUrgente(motivoAEditar)
        AddHandler _frmMotivosUrgente.ModificacionExitosa, AddressOf MotivoEntregaUrgenteModificacionExitosa
        AddHandler _frmMotivosUrgente.CerrandoForma, AddressOf MotivoEntregaUrgenteCerrado
        _frmMotivosUrgente.Show()

    End Sub
    Private Sub MotivoEntregaUrgenteGuardar()
        If _frmMotivosUrgente Is Nothing Then
            _utils.MuestraMensajeAdvertencia(Mensajes.ObtenerMensaje(""), "Error (Nuevo motivo entrega urgente)")
            Exit Sub
        End If

        ' Saving happens in the editor. Its ModificacionExitosa event closes the editor and
        ' reloads the grid.
        _frmMotivosUrgente.Guardar()
    End Sub
    ''' <summary>
    ''' Se ejecuta al cerrarse el formulario de motivos entrega urgente
    ''' </summary>
    Private Sub MotivoEntregaUrgenteCerrado()
        ' Handlers are removed before the field is cleared, since afterwards there is no reference
        ' left to detach them from.
        RemoveHandler _frmMotivosUrgente.ModificacionExitosa, AddressOf MotivoEntregaUrgenteModificacionExitosa
        RemoveHandler _frmMotivosUrgente.CerrandoForma, AddressOf MotivoEntregaUrgenteCerrado
        _frmMotivosUrgente = Nothing
    End Sub
    ''' <summary>
    ''' Se ejecuta al modificar exitosamente un motivo de entrega urgente
    ''' </summary>
    Private Sub MotivoEntregaUrgenteModificacionExitosa()
        _frmMotivosUrgente.Close()
        CargaGridMotivosEntrega()
    End Sub

    Private Sub OperacionesPeriodos(ByVal activo As Boolean)
        btnGuardar.Enabled = activo
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        Dim indice As Integer = TabMedidasSkill.SelectedIndex
        ' SelectedIndex is compared with each page's TabIndex. This works only because the
        ' designer gives the pages TabIndex 0 to 3 in the same order they are added to the tab
        ' control. Reordering the pages or changing a TabIndex breaks every dispatch of this kind.
        If indice = TabMedida.TabIndex OrElse indice = TabSkill.TabIndex Then
            Refrescar()
        ElseIf indice = TabMotivosEntregaUrgente.TabIndex Then
            ' There is no Entregas branch; the button is disabled on that tab.
            CargaGridMotivosEntrega()
        End If
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Dim indice As Integer = TabMedidasSkill.SelectedIndex
        If indice = TabMedida.TabIndex OrElse indice = TabSkill.TabIndex Then
            Nuevo()
        ElseIf indice = TabMotivosEntregaUrgente.TabIndex Then
            MotivoEntregaUrgenteNuevo()
        End If
    End Sub
    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Dim indice As Integer = TabMedidasSkill.SelectedIndex
        If indice = TabMedida.TabIndex OrElse indice = TabSkill.TabIndex Then
            Modificar()
        ElseIf indice = TabMotivosEntregaUrgente.TabIndex Then
            MotivoEntregaUrgenteEditar()
        End If
    End Sub

    Private Sub btnActivar_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        Dim indice As Integer = TabMedidasSkill.SelectedIndex
        If indice = TabMedida.TabIndex OrElse indice = TabSkill.TabIndex Then
            Estatus(True)
        ElseIf indice = TabMotivosEntregaUrgente.TabIndex Then
            ActivarDesactivarMotivoEntrega(True)
        End If
    End Sub

    Private Sub btnDesactivar_Click(sender As Object, e As EventArgs) Handles btnDesactivar.Click
        Dim indice As Integer = TabMedidasSkill.SelectedIndex
        If indice = TabMedida.TabIndex OrElse indice = TabSkill.TabIndex Then
            Estatus(False)
        ElseIf indice = TabMotivosEntregaUrgente.TabIndex Then
            ActivarDesactivarMotivoEntrega(False)
        End If
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        ' This handler does not dispatch by tab. AdministraBotones disables the button on every
        ' tab except Medida and Skill, which Eliminar needs.
        Eliminar()
    End Sub

    Private Sub dgvEmpresaSucursalHorario_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpresaSucursalHorario.CellEndEdit
        RegistraEdicion(e)
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Medida and Skill have no save here, because their changes go through the dialogs.
        Select Case TabMedidasSkill.SelectedIndex
            Case TabPeriodosEntrega.TabIndex
                GuardaPeriodos()
            Case TabMotivosEntregaUrgente.TabIndex
                MotivoEntregaUrgenteGuardar()
        End Select
    End Sub

    Private Sub AdministraBotones()

        ' Order inside each branch matters, because the method run last re-enables the buttons the
        ' earlier ones shared. For example, OperacionesMotivoEntregaUrgente(False) disables
        ' btnGuardar and OperacionesPeriodos(True) turns it back on. In the last branch,
        ' OperacionesMedidasSkill(True) re-enables btnEliminar after the motivos call forced it
        ' off.
        If TabMedidasSkill.SelectedIndex = TabPeriodosEntrega.TabIndex Then

            OperacionesMedidasSkill(False)
            OperacionesMotivoEntregaUrgente(False)
            OperacionesPeriodos(True)
            ' The list is reloaded on every visit to the tab, which discards hour edits that were
            ' not saved.
            CargaGridEntrega()

        ElseIf TabMedidasSkill.SelectedIndex = TabMotivosEntregaUrgente.TabIndex Then

            OperacionesMedidasSkill(False)
            OperacionesPeriodos(False)
            OperacionesMotivoEntregaUrgente(True)
            CargaGridMotivosEntrega()

        Else
            OperacionesMotivoEntregaUrgente(False)
            OperacionesPeriodos(False)
            OperacionesMedidasSkill(True)

        End If
    End Sub

    Private Sub TabMedidasSkill_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabMedidasSkill.SelectedIndexChanged
        AdministraBotones()
    End Sub

End Class
