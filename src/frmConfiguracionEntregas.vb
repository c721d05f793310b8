' Lets the user view and edit the delivery configuration of one request. The request is identified
' by the delivery number and request id passed to the constructor. OnLoad fetches the
' configuration through the controller into _facturaInfo, fills the labels and text boxes, and
' binds two grids: skills (Necesidades) and partial-delivery articles (_ep). Skill toggles and
' partial-delivery quantities change objects inside _facturaInfo directly. Guarda validates the
' two times, copies them and the partial flag into _facturaInfo, and sends it to the controller,
' closing the form only when the save succeeds.
Imports System.ComponentModel
Imports calvaTix.RegistroReparto

Public Class frmConfiguracionEntregas
    Dim _entrega As Integer
    Dim _idSolicitud As String
    Dim _utils As Utils
    Dim _controller As RegistroReparto.Optimizacion.OptimizacionController
    Dim _facturaInfo As RegistroReparto.Factura.FacturaRepartoConfiguracion
    Dim _ep As List(Of RegistroReparto.Factura.EntregaParcial)

    Sub New(ByVal entrega As Integer, ByVal idSolicitud As String)
        InitializeComponent()

        _entrega = entrega
        _idSolicitud = idSolicitud
        _utils = New Utils
        _controller = New RegistroReparto.Optimizacion.OptimizacionController

    End Sub
    ''' <summary>
    ''' Grid setup happens before Carga so the skill grid is configured before it gets a data
    ''' source.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        _utils.ConfiguraGrid(dgvSkillsFactura)
        Carga()
        ' Setting Checked inside Carga raises CheckedChanged only when the value changes, and it
        ' fires before _ep is assigned. This explicit call makes the grid's enabled and read-only
        ' state match the checkbox once _ep is loaded.
        cbxEntregasParciales_CheckedChanged(Nothing, Nothing)
    End Sub

    Sub Carga()
        Dim cfSol As RegistroReparto.Factura.FacturaRepartoConfiguracion = Nothing

        ' If loading fails, the form shows the message and closes. Exit Sub keeps the code below
        ' from dereferencing a Nothing cfSol.
        Try
            cfSol = _controller.SolicitudDiariaCargaConfiguracion(_idSolicitud, _entrega)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga info)")
            Me.Close()
            Exit Sub
        End Try

        lblFactura.Text = cfSol.IdSolicitud
        lblCliente.Text = cfSol.NombreCliente
        lblDomicilio.Text = cfSol.Direccion
        txtService.Text = cfSol.Service
        txtSetup.Text = cfSol.Setup
        _facturaInfo = cfSol
        cbxEntregasParciales.Checked = cfSol.EsEntregaParcial
        ' _ep is the same list as _facturaInfo.Articulos, so quantity edits made in the grid are
        ' part of what Guarda sends.
        _ep = cfSol.Articulos
        BindGrid(cfSol)
        BindGridEntregasParciales()
    End Sub

    Private Sub BindGrid(ByRef factura As RegistroReparto.Factura.FacturaRepartoConfiguracion)

        ' BindingList wraps factura.Necesidades without copying it, so checkbox edits in the grid
        ' change the skills held by _facturaInfo.
        Dim skillList As BindingList(Of RegistroReparto.Configuracion.Skill) = New BindingList(Of RegistroReparto.Configuracion.Skill)(factura.Necesidades)
        Dim bindingsource As BindingSource = New BindingSource(skillList, Nothing)

        dgvSkillsFactura.Columns("DgvSkillRen").DataPropertyName = "Renglon"
        dgvSkillsFactura.Columns("DgvSkillNombre").DataPropertyName = "Nombre"
        dgvSkillsFactura.Columns("DgvSkillActivo").DataPropertyName = "Activo"

        dgvSkillsFactura.DataSource = bindingsource

    End Sub

    ''' <summary>
    ''' Both times must be non-negative integers. For example, "15" passes, while "-3" parses but is
    ''' rejected and "abc" fails TryParse. The first failure shows a warning and leaves _facturaInfo
    ''' untouched.
    ''' </summary>
    Private Sub Guarda()
        Dim sService As String = _utils.ObtenValor(txtService)
        Dim sSetup As String = _utils.ObtenValor(txtSetup)
        Dim iService As Integer = -1
        Dim iSetup As Integer = -1
        Dim errores As String
        Dim okGuardado As Boolean

        If Not Integer.TryParse(sService, iService) OrElse iService < 0 Then
            _utils.MuestraMensajeAdvertencia("Error: El dato ingresado en el campo tiempo de descarga no es válido", "Error (Guardar configuración)")
            Exit Sub
        End If
        If Not Integer.TryParse(sSetup, iSetup) OrElse iSetup < 0 Then
            _utils.MuestraMensajeAdvertencia("Error: El dato ingresado en el campo tiempo de carga no es válido", "Error (Guardar configuración)")
            Exit Sub
        End If

        errores = String.Empty
        okGuardado = False
        _facturaInfo.Setup = iSetup
        _facturaInfo.Service = iService
        _facturaInfo.EsEntregaParcial = cbxEntregasParciales.Checked

        Try
            ' The controller reports problems through the errores ByRef argument. That text is
            ' shown either way, with okGuardado selecting how it is displayed.
            okGuardado = _controller.SolicitudDiariaConfiguracionActualiza(_facturaInfo, errores)
            _utils.MuestraMensaje(errores, "Guardar configuración", okGuardado)
        Catch ex As Exception
            _utils.MuestraMensaje(ex.Message, "Error (Guardar configuración)", False)
        End Try

        ' The form stays open after a failed save or an exception, so the user can correct the
        ' values and retry.
        If okGuardado Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Guarda()
    End Sub

    ''' <summary>
    ''' Finds the skill whose Renglon matches the first selected row and sets its Activo flag. The
    ''' cell text is converted to Integer for the comparison.
    ''' </summary>
    Private Sub ActivaDesactivaSkill(ByVal valor As Boolean)
        Dim skill As RegistroReparto.Configuracion.Skill
        Dim filtraSkill As Integer

        If dgvSkillsFactura.SelectedRows.Count = 0 Then
            _utils.MuestraMensajeAdvertencia(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje(""), "Error (Activar/Desactivar  necesidad)")
            Exit Sub
        End If

        filtraSkill = dgvSkillsFactura.SelectedRows(0).Cells("DgvSkillRen").Value.ToString
        skill = _facturaInfo.Necesidades.FirstOrDefault(Function(x) x.Renglon = filtraSkill)
        skill.Activo = valor
        ' Rebinding refreshes the grid, because the skill object is changed outside the
        ' BindingList and raises no change notice.
        BindGrid(_facturaInfo)
    End Sub

    Private Sub btnActivarSkill_Click(sender As Object, e As EventArgs) Handles btnActivarSkill.Click
        ActivaDesactivaSkill(True)
    End Sub

    Private Sub btnDesactivarSkill_Click(sender As Object, e As EventArgs) Handles btnDesactivarSkill.Click
        ActivaDesactivaSkill(False)
    End Sub

    ''' <summary>
    ''' Clears the data source before reconfiguring, then makes every column read-only except the
    ''' programmed quantity. When _ep is Nothing the columns stay defined but unbound.
    ''' </summary>
    Private Sub BindGridEntregasParciales()
        dgvEntregasParciales.DataSource = Nothing
        _utils.ConfiguraGrid(dgvEntregasParciales)
        _utils.ReadOnlyGrid(dgvEntregasParciales, True)
        dgvEntregasParciales.Columns("DgvEPCantidadProgramada").ReadOnly = False

        If _ep Is Nothing Then Exit Sub

        ' Si ep es nulo dejamos las celdas definidas
        dgvEntregasParciales.Columns("DgvEPIdMovimiento").DataPropertyName = "IdMovimiento"
        dgvEntregasParciales.Columns("DgvEPRenglon").DataPropertyName = "RenglonArticulo"
        dgvEntregasParciales.Columns("DgvEPArticulo").DataPropertyName = "Articulo"
        dgvEntregasParciales.Columns("DgvEPConcepto").DataPropertyName = "Nombre"
        dgvEntregasParciales.Columns("DgvEPCantidadDisponible").DataPropertyName = "CantidadDisponible"
        dgvEntregasParciales.Columns("DgvEPUnidad").DataPropertyName = "Unidad"
        dgvEntregasParciales.Columns("DgvEPCantidadProgramada").DataPropertyName = "CantidadProgramada"

        Dim entregaList As BindingList(Of RegistroReparto.Factura.EntregaParcial) = New BindingList(Of RegistroReparto.Factura.EntregaParcial)(_ep)
        Dim bindingsource As BindingSource = New BindingSource(entregaList, Nothing)

        dgvEntregasParciales.DataSource = bindingsource

    End Sub

    ''' <summary>
    ''' Checked enables editing of programmed quantities. Unchecked resets each article's
    ''' CantidadProgramada to its CantidadDisponible, so the whole available quantity is scheduled,
    ''' and then locks the grid.
    ''' </summary>
    Private Sub ActivaInactivaEntregasParciales()
        If cbxEntregasParciales.Checked Then
            dgvEntregasParciales.Enabled = True
            dgvEntregasParciales.Columns("DgvEPCantidadProgramada").ReadOnly = False
        Else
            If _ep IsNot Nothing Then
                For ii As Integer = 0 To _ep.Count - 1

                    _ep(ii).CantidadProgramada = _ep(ii).CantidadDisponible
                Next
            End If
            dgvEntregasParciales.Enabled = False
            dgvEntregasParciales.Columns("DgvEPCantidadProgramada").ReadOnly = True
        End If
    End Sub

    Private Sub cbxEntregasParciales_CheckedChanged(sender As Object, e As EventArgs) Handles cbxEntregasParciales.CheckedChanged
        ActivaInactivaEntregasParciales()
    End Sub
End Class
