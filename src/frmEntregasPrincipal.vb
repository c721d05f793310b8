' Hosts child forms inside the tab pages of one main form. Selecting a tab disposes the previous
' contents, embeds a fresh child form (TopLevel False, docked to fill) and enables only the
' toolbar buttons that apply to it. Each toolbar button forwards to the child form of the current
' tab. TabControl_Selecting runs before the tab change and saves the active optimization id from
' the daily-deliveries form, so the results tab can be built with it. Any company id other than
' the authorised one closes the form.
#Region "Imports"
Imports calvaTix.RegistroReparto.Reparto.Helpers
#End Region
''' <summary>
''' Formulario principal de entregas
''' </summary>
Public Class frmEntregasPrincipal

#Region "Atributtes"
    ''' <summary>
    ''' Formulario de autorización de entregas parciales
    ''' </summary>
    Private _frmAbc As frmEntregasParcialAutorizacion

    ''' <summary>
    ''' Formulario diario
    ''' </summary>
    Private _frmDiaria As frmEntregasDia

    ''' <summary>
    ''' Formulario resultado
    ''' </summary>
    Private _frmResultado As frmEntregasResultado

    ''' <summary>
    ''' Seller-deliveries child form, rebuilt each time its tab is selected; refresh and create-exit
    ''' read it.
    ''' </summary>
    Private _frmVendedor As frmEntregasVendedor

    ''' <summary>
    ''' Filled by TabControl_Selecting from the daily form and passed to the results form; stays
    ''' Nothing if no daily form existed when a tab was left.
    ''' </summary>
    Private _idOptimizacionActiva As String

#End Region

#Region "Methods"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The tab-change handler is called directly so the initially selected tab gets its child form
    ''' and button states; it ignores sender and e. Selecting does not run here, so the optimization
    ''' id is still Nothing.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' Carga inicial de la pestaña seleccionada
        TabControl_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Módulo que controla el cambio de pestaña
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged

        ' Si la empresa no es la autorizada cerramos el formulario
        If (Glb_Id_Empresa <> "EAGLE") Then

            MsgBox(Mensajes.ObtenerMensaje("EMP_NOEAGLE"), MsgBoxStyle.Exclamation, "Error (Carga entregas día)")
            ' Closing is queued with BeginInvoke so it happens after the current load or
            ' tab-change event finishes, not inside it.
            Me.BeginInvoke(CType(Sub() Me.Close(), MethodInvoker))
            Exit Sub

        End If

        ' Comparing SelectedIndex with a page's TabIndex only works while each page's TabIndex
        ' equals its position in the tab control.
        If (TabControl.SelectedIndex = TabRutas.TabIndex) Then

            ' Cargamos los resultados
            LiberaPestana(TabEntregas)
            ' The results page is cleared too, so selecting it again replaces the previous results
            ' form instead of stacking a second one.
            LiberaPestana(TabRutas)

            ' Its form was just disposed with TabEntregas; clearing the reference makes
            ' TabControl_Selecting skip it and keep the saved id.
            _frmDiaria = Nothing

            _frmResultado = New frmEntregasResultado(_idOptimizacionActiva)
            _frmResultado.Dock = DockStyle.Fill
            _frmResultado.TopLevel = False
            TabRutas.Controls.Add(_frmResultado)
            _frmResultado.Show()

            ' Botones
            btnCalcularRutas.Enabled = False
            btnCrearSalida.Enabled = True
            btnNecesidadesEspeciales.Enabled = False
            btnNuevaOptimizacion.Enabled = False
            btnRefrescar.Enabled = False

        ElseIf (TabControl.SelectedIndex = TabEntregas.TabIndex) Then

            ' Cargamos las entregas del día
            LiberaPestana(TabRutas)
            LiberaPestana(TabEntregas)
            _frmResultado = Nothing
            ' A new daily form each time, so it reloads its data on every visit to the tab.
            _frmDiaria = New frmEntregasDia
            _frmDiaria.Dock = DockStyle.Fill
            _frmDiaria.TopLevel = False
            TabEntregas.Controls.Add(_frmDiaria)
            _frmDiaria.Show()

            ' Botones
            btnCalcularRutas.Enabled = True
            btnCrearSalida.Enabled = False
            btnNecesidadesEspeciales.Enabled = True
            btnNuevaOptimizacion.Enabled = True
            btnRefrescar.Enabled = True

        ElseIf (TabControl.SelectedIndex = TabEntregasVendedor.TabIndex) Then

            ' Cargamos las entregas del vendedor
            LiberaPestana(TabEntregasVendedor)
            ' Other pages are left untouched here, so a daily form built earlier still exists and
            ' its id is still read when this tab is left.
            _frmVendedor = Nothing
            _frmVendedor = New frmEntregasVendedor
            _frmVendedor.Dock = DockStyle.Fill
            _frmVendedor.TopLevel = False
            TabEntregasVendedor.Controls.Add(_frmVendedor)
            _frmVendedor.Show()

            ' Botones
            btnCalcularRutas.Enabled = False
            btnCrearSalida.Enabled = True
            btnNecesidadesEspeciales.Enabled = False
            btnNuevaOptimizacion.Enabled = False
            btnRefrescar.Enabled = True

        End If

    End Sub

    Private Sub CrearSalidaVendedor()

        Dim lstMovimientos As List(Of String) = _frmVendedor.ObtenMovimientos()

        ' An empty selection stops before the dialog is opened.
        If (lstMovimientos.Count = 0) Then

            MsgBox("No se ha seleccionado ningún movimiento", MsgBoxStyle.Exclamation, "Error (Crear salida vendedor)")
            Exit Sub

        End If

        Dim sucursal As String = _frmVendedor.ObtenSucursal()
        Dim vendedor As String = _frmVendedor.ObtenVendedor()

        ' The Using block disposes the modal dialog once it closes.
        Using Form As New frmEntregasVendedorSalida(sucursal, vendedor, lstMovimientos)
            Form.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Quita y libera los controles de una pestaña
    ''' </summary>
    Private Sub LiberaPestana(tab As TabPage)
        ' With Count 0 the upper bound is -1, giving an empty array. Controls are copied first
        ' because disposing a control removes it from the collection being walked.
        Dim ctls(tab.Controls.Count - 1) As Control
        tab.Controls.CopyTo(ctls, 0)
        tab.Controls.Clear()
        For Each ctl As Control In ctls
            ctl.Dispose()
        Next
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Botón para refrescar información
    ''' </summary>
    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click

        ' The results tab has no refresh branch; the button is disabled there.
        If (TabControl.SelectedIndex = TabEntregas.TabIndex) Then
            ' Cargamos las entregas del día
            _frmDiaria.Refrescar()

        ElseIf (TabControl.SelectedIndex = TabEntregasVendedor.TabIndex) Then

            ' Cargamos las entregas del vendedor
            _frmVendedor.Recarga()

        End If

    End Sub

    ''' <summary>
    ''' Botón para calcular rutas
    ''' </summary>
    Private Sub btnCalcularRutas_Click(sender As Object, e As EventArgs) Handles btnCalcularRutas.Click
        ' This button is enabled only on the daily tab, where _frmDiaria has just been created.
        _frmDiaria.CalculaRutas()
    End Sub

    Private Sub btnNecesidadesEspeciales_Click(sender As Object, e As EventArgs) Handles btnNecesidadesEspeciales.Click
        _frmDiaria.AbreConfiguracion()
    End Sub

    Private Sub btnNuevaOptimizacion_Click(sender As Object, e As EventArgs) Handles btnNuevaOptimizacion.Click
        _frmDiaria.NuevaOptimizacion()
    End Sub

    ''' <summary>
    ''' Botón para generar salidas de traslado.
    ''' </summary>
    Private Sub btnCrearSalida_Click(sender As Object, e As EventArgs) Handles btnCrearSalida.Click

        ' Unlike the other handlers, this one matches the page by its designer Name string.
        If (TabControl.SelectedTab.Name.Equals("TabRutas")) Then

            _frmResultado.CreaSalida()

        ElseIf (TabControl.SelectedTab.Name.Equals("TabEntregasVendedor")) Then

            CrearSalidaVendedor()

        End If

    End Sub


    ''' <summary>
    ''' Selecting fires before the page changes, while the daily form still exists, so its active
    ''' request id is saved before the change handler disposes it.
    ''' </summary>
    Private Sub TabControl_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl.Selecting

        If (_frmDiaria IsNot Nothing) Then
            _idOptimizacionActiva = _frmDiaria.ObtenIdSolicitudActiva()
        End If

    End Sub

    Private Sub frmEntregasPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnVerDetalleSolicitud_Click(sender As Object, e As EventArgs)

    End Sub

#End Region

End Class
