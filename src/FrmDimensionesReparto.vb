' A dialog that loads one delivery vehicle by id through the configuration controller and edits
' that object in place: branch, yield, delivery flag, per-measure maximum values, skill activation
' and time windows. OnLoad first fills the combos and sets up the grids, then copies the vehicle's
' values into the controls. Grids are rebound from the vehicle's collections after each change to
' them. Guardar copies the remaining control values into the vehicle and hands it to the
' controller, closing the form when the save succeeds.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Public Class FrmDimensionesReparto
    Private _controller As New calvaTix.RegistroReparto.Configuracion.ConfiguracionController
    ''' <summary>
    ''' The vehicle being edited; every handler changes this object, and nothing is persisted until
    ''' Guardar.
    ''' </summary>
    Private _vr As RegistroReparto.Configuracion.VehiculoReparto
    Private _utils As New RegistroReparto.Utils

    Sub New(idAct As Integer)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _controller = New RegistroReparto.Configuracion.ConfiguracionController
        ' Loaded here, before OnLoad runs, so BindVehiculo has data to show.
        _vr = _controller.VehiculoCarga(idAct)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' The combos must be filled before BindVehiculo sets SelectedValue, or the branch
        ' selection would have no matching item.
        PreparaForma()
        BindVehiculo()
    End Sub

    Private Sub PreparaForma()
        Dim ds As DataSet = Nothing
        Dim dt As DataTable
        Dim dtMedida As DataTable
        Try
            ds = _controller.VehiculoFiltros(Glb_Usuario, Glb_Id_Empresa)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga filtros)")
            Me.Close()
            Exit Sub
        End Try
        ' The filter query is expected to return branches in the first table and measure types in
        ' the second.
        dt = ds.Tables(0)
        dtMedida = ds.Tables(1)
        _utils.BindCombobox(cbSucursal, dt)
        _utils.BindCombobox(cbMedida, dtMedida)

        _utils.LimpiaActiva(txtHoraInicio)
        _utils.LimpiaActiva(txtHoraFin)

        _utils.ConfiguraGrid(dgvGridSkills)
        _utils.ConfiguraGrid(dgvHorarios)
    End Sub

    Private Sub BindVehiculo()
        cbxEsVehiculoReparto.Checked = _vr.EsVehiculoReparto
        cbSucursal.SelectedValue = _vr.IdDomicilio
        txtRendimiento.SelectedText = _vr.Rendimiento.ToString

        BindGridSkills()
        BindGridHorarios()
    End Sub

    Private Sub CargaValorMedida()
        Dim idTipoMedida As Integer
        Dim valor = _utils.ObtenValor(cbMedida)
        ' "-01" is the no-selection value; the value box is cleared and disabled rather than
        ' showing a measure.
        If valor.Equals("-01") Then
            _utils.LimpiaDesactiva(txtValor)
        Else
            idTipoMedida = Integer.Parse(valor)
            _utils.LimpiaActiva(txtValor)
            ' Shows the stored maximum for the chosen measure type.
            txtValor.Text = _vr.ObtenMedida(idTipoMedida).ValorMaximo
        End If
    End Sub

    Private Sub GuardaValorMedida()
        Dim idTipoMedida As Integer
        Dim med As RegistroReparto.Configuracion.Medida
        Dim valor = _utils.ObtenValor(cbMedida)
        ' With no measure chosen there is no object to write into.
        If valor.Equals("-01") Then Exit Sub
        idTipoMedida = Integer.Parse(valor)
        med = _vr.ObtenMedida(idTipoMedida)
        ' An empty or non-numeric value is stored as 0, as the yield is in Guardar.
        If Not Decimal.TryParse(txtValor.Text, med.ValorMaximo) Then med.ValorMaximo = 0
        ' Stamps the user and time of the change on the measure itself.
        med.Usuario = Glb_Usuario
        med.Fum = Date.Now
    End Sub

    Private Sub ActivarDesactivarSkill(activo As Boolean)
        If dgvGridSkills.SelectedRows.Count = 0 Then Exit Sub
        ' The Renglon value bound to this column is used as the skill's id.
        Dim idSkill As Integer = dgvGridSkills.SelectedRows(0).Cells("DgvSkillsRen").Value
        Dim skill As RegistroReparto.Configuracion.Skill = _vr.ObtenSkill(idSkill)
        skill.Fum = Date.Now
        skill.Usuario = Glb_Usuario
        skill.Activo = activo
    End Sub

    Private Sub AnadeHorario()
        Dim horaInicio As String = _utils.ObtenValor(txtHoraInicio)
        Dim horaFin As String = _utils.ObtenValor(txtHoraFin)
        ' Accepts 24-hour HH:mm only, 00:00 to 23:59; "07:30" passes, while "7:30" and "24:00"
        ' fail.
        Dim pattern = "^(0[0-9]{1}|1[0-9]{1}|2[0-3]{1}):(0[0-9]{1}|[1-5]{1}[0-9]{1})$"
        If Not Regex.IsMatch(horaInicio, pattern) Then
            ' The message names which field failed, and the pattern is shown as the box's title.
            _utils.MuestraMensajeAdvertencia(String.Format(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje("TD_HORA"), "HORA INICIO"), pattern)
            Exit Sub
        End If
        If Not Regex.IsMatch(horaFin, pattern) Then
            _utils.MuestraMensajeAdvertencia(String.Format(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje("TD_HORA"), "HORA FIN"), pattern)
            Exit Sub
        End If
        Dim ventana As New RegistroReparto.Configuracion.VentanaTiempo(horaInicio, horaFin)
        _vr.AnadeHorario(ventana)
        BindGridHorarios()
    End Sub

    Private Sub EliminaHorario()
        If dgvHorarios.SelectedRows.Count = 0 Then Exit Sub
        Dim horaInicio As String = dgvHorarios.SelectedRows(0).Cells("DgvHorariosInicio").Value.ToString
        Dim horaFin As String = dgvHorarios.SelectedRows(0).Cells("DgvHorariosFin").Value.ToString
        Dim ventana As New RegistroReparto.Configuracion.VentanaTiempo(horaInicio, horaFin)
        ' A new window is built from the selected row's hours and passed to Remove, so whether an
        ' entry is removed depends on how VentanaTiempo defines equality.
        _vr.Horarios.Remove(ventana)
        BindGridHorarios()
    End Sub

    Private Sub Guardar()
        Dim rendimiento As Decimal = 0
        Dim valor = _utils.ObtenValor(txtRendimiento)
        ' An empty or non-numeric yield is saved as 0.
        If Not Decimal.TryParse(valor, rendimiento) Then rendimiento = 0
        ' The branch id comes from the combo's selected value, not its text.
        _vr.IdDomicilio = _utils.ObtenValor(cbSucursal)
        _vr.Rendimiento = rendimiento
        _vr.EsVehiculoReparto = cbxEsVehiculoReparto.Checked
        Dim result As Boolean = False
        Dim msg As String = String.Empty
        Try
            ' The returned flag picks the icon of the following message and decides whether the
            ' form closes.
            result = _controller.VehiculoActualiza(_vr, msg)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Ha habido un error al guardar")
            Exit Sub
        End Try
        MsgBox(msg, IIf(result, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), "Guardar configuración vehículo")
        ' Reuses the exit handler to close the form only after a successful save.
        If result Then btnSalir_Click(Nothing, Nothing)
    End Sub

    Private Sub BindGridSkills()
        dgvGridSkills.Columns("DgvSkillsRen").DataPropertyName = "Renglon"
        dgvGridSkills.Columns("DgvSkillsNombre").DataPropertyName = "Nombre"
        dgvGridSkills.Columns("DgvSkillsActivo").DataPropertyName = "Activo"

        ' BindingList wraps the vehicle's own list, so the grid shows the same skill objects that
        ' ActivarDesactivarSkill changes.
        Dim bds As New BindingList(Of RegistroReparto.Configuracion.Skill)(_vr.Skills)
        Dim bs As New BindingSource(bds, Nothing)
        dgvGridSkills.DataSource = bs
    End Sub

    Private Sub BindGridHorarios()
        dgvHorarios.Columns("DgvHorariosInicio").DataPropertyName = "HoraInicio"
        dgvHorarios.Columns("DgvHorariosFin").DataPropertyName = "HoraFin"

        ' Binding is rebuilt on each call so the grid reflects windows added or removed since the
        ' last bind.
        Dim bds As New BindingList(Of RegistroReparto.Configuracion.VentanaTiempo)(_vr.Horarios)
        Dim bs As New BindingSource(bds, Nothing)
        dgvHorarios.DataSource = bs
    End Sub

    Private Sub btnActivar_Click(sender As Object, e As EventArgs) Handles btnActivar.Click
        ActivarDesactivarSkill(True)
    End Sub

    Private Sub btnDesactivar_Click(sender As Object, e As EventArgs) Handles btnDesactivar.Click
        ActivarDesactivarSkill(False)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Guardar()
    End Sub

    Private Sub txtValor_Leave(sender As Object, e As EventArgs) Handles txtValor.Leave
        ' When focus moves from the value box to the measure combo, Leave fires before the
        ' selection changes, so the typed value is stored on the previously selected measure.
        GuardaValorMedida()
    End Sub

    Private Sub cbMedida_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMedida.SelectedValueChanged
        CargaValorMedida()
    End Sub

    Private Sub btnAnadeHorario_Click(sender As Object, e As EventArgs) Handles btnAnadeHorario.Click
        AnadeHorario()
    End Sub

    Private Sub btnEliminaHorario_Click(sender As Object, e As EventArgs) Handles btnEliminaHorario.Click
        EliminaHorario()
    End Sub
End Class
