''' <summary>
''' Hosts three child forms inside tabs: a list of salidas, the detail of one salida, and a form for
''' a new or edited salida. The toolbar buttons act on whichever child form a field currently holds.
''' Viewing detail or starting or editing a salida disposes that tab's child, creates a new one
''' (passing the list's selected id when there is one) and switches to the tab. Tab changes enable
''' only the buttons that belong to the shown tab. User permissions decide which buttons and tabs
''' are visible.
''' </summary>
Public Class frmSalidasPrincipal
    Private _frmIndice As frmSalidasIndice
    Private _frmDetalle As frmSalidasDetalle
    Private _frmSalidasNueva As frmSalidasNueva
    Private _utils As New RegistroReparto.Utils

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        _frmIndice = New frmSalidasIndice
        ' Each child is made non-top-level and docked before it is added, so it can live as a
        ' control that fills its tab page.
        FormateoForma(_frmIndice)
        TabIndice.Controls.Add(_frmIndice)
        _frmIndice.Show()

        _frmDetalle = New frmSalidasDetalle
        FormateoForma(_frmDetalle)
        TabDetalle.Controls.Add(_frmDetalle)
        _frmDetalle.Show()

        _frmSalidasNueva = New frmSalidasNueva
        FormateoForma(_frmSalidasNueva)
        TabManual.Controls.Add(_frmSalidasNueva)
        _frmSalidasNueva.Show()

        ' Called directly with Nothing so the button states match the tab selected at load; the
        ' handler never reads its arguments.
        TabControl1_SelectedIndexChanged(Nothing, Nothing)

        PersonalizarForma()
        ' Runs after the tab state is set; it changes only Visible and may remove the manual tab,
        ' while tab changes change only Enabled, so neither undoes the other.
        VerificaPermisosAgregarSalidas()
    End Sub

    Private Sub VerificaPermisosAgregarSalidas()
        Dim permiso = Conexiones.ChecaPermisoDeUsuario(NetVariables.Glb_Usuario, "EDITAR_SALIDAS")
        If permiso Then
            btnModificar.Visible = True
            btnNuevaSalida.Visible = True
            btnReabrirSalida.Visible = True
            TabManual.Visible = True
        Else
            btnModificar.Visible = False
            btnNuevaSalida.Visible = False
            btnReabrirSalida.Visible = False
            TabManual.Visible = False
            ' Taking the page out of TabPages means it cannot be selected at all.
            TabControl1.TabPages.Remove(TabManual)
        End If
    End Sub

    Private Sub FormateoForma(ByRef frm As Form)
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
    End Sub

    Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
        _frmIndice.Buscar()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Relies on each tab page's TabIndex matching its position in the tab strip. If no page
        ' matches, the button states are left as they were.
        If TabControl1.SelectedIndex = TabIndice.TabIndex Then
            AccionesIndice(True)
            AccionesDetalle(False)
        ElseIf TabControl1.SelectedIndex = TabDetalle.TabIndex Then
            AccionesIndice(False)
            AccionesDetalle(True)
        ElseIf TabControl1.SelectedIndex = TabManual.TabIndex Then
            AccionesIndice(False)
            AccionesDetalle(False)
        End If
    End Sub

    Private Sub AccionesIndice(activo As Boolean)
        btnVerDetalle.Enabled = activo
        btnRefrescar.Enabled = activo
        ' Modificar uses the id selected in the list, so it is active only on the list tab.
        btnModificar.Enabled = activo
    End Sub

    Private Sub AccionesDetalle(activo As Boolean)
        btnMarcarSalidaOcurre.Enabled = activo
        btnMarcarSalidaOcurre.Enabled = activo
        btnImposibleEntregar.Enabled = activo
        btnMarcarSalidaRegreso.Enabled = activo
        btnMotivoRetardo.Enabled = activo
    End Sub

    Private Sub PersonalizarForma()
        If Conexiones.ChecaPermisoDeUsuario(NetVariables.Glb_Usuario, "REPARTO_CERRAR_SALIDA") Then
            ' Stays hidden afterwards, because tab changes set only Enabled.
            btnMarcarSalidaOcurre.Visible = False
        End If
    End Sub

    Private Sub btnVerDetalle_Click(sender As Object, e As EventArgs) Handles btnVerDetalle.Click
        Dim idSalida = _frmIndice.IdSeleccionada
        ' An empty or whitespace id means no row is selected, so a warning is shown and the tab
        ' does not change.
        If String.IsNullOrWhiteSpace(idSalida) Then
            _utils.MuestraMensajeAdvertencia(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error (Muestra)")
            Exit Sub
        End If

        ' The old detail form is disposed and the tab cleared before the new one is added, so the
        ' tab holds a single child built for this id.
        _frmDetalle.Dispose()
        _frmDetalle = New frmSalidasDetalle(idSalida)
        TabDetalle.Controls.Clear()
        FormateoForma(_frmDetalle)
        TabDetalle.Controls.Add(_frmDetalle)
        _frmDetalle.Show()

        ' Changing the tab raises SelectedIndexChanged, which enables the detail buttons.
        TabControl1.SelectedTab = TabDetalle
    End Sub

    Private Sub btnMarcarSalidaOcurre_Click(sender As Object, e As EventArgs) Handles btnMarcarSalidaOcurre.Click
        ' Acts on the current detail form; until a row has been viewed, this is the one built
        ' without an id in OnLoad.
        _frmDetalle.OcurreSalida()
    End Sub

    Private Sub btnMarcarSalidaRegreso_Click(sender As Object, e As EventArgs) Handles btnMarcarSalidaRegreso.Click
        _frmDetalle.OcurreRetorno()
    End Sub

    Private Sub btnImposibleEntregar_Click(sender As Object, e As EventArgs) Handles btnImposibleEntregar.Click
        _frmDetalle.ImposibleEntregar()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnMotivoRetardo_Click(sender As Object, e As EventArgs) Handles btnMotivoRetardo.Click
        _frmDetalle.CargaMotivoEntregaRetraso()
    End Sub

    Private Sub btnReabrir_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnNuevaSalida_Click(sender As Object, e As EventArgs) Handles btnNuevaSalida.Click
        TabManual.Controls.Clear()
        _frmSalidasNueva.Dispose()
        ' Built without an id, unlike Modificar, which builds the same form from the selected id.
        _frmSalidasNueva = New frmSalidasNueva()
        FormateoForma(_frmSalidasNueva)
        TabManual.Controls.Add(_frmSalidasNueva)
        _frmSalidasNueva.Show()

        TabControl1.SelectedTab = TabManual
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Dim idSalida = _frmIndice.IdSeleccionada
        If String.IsNullOrWhiteSpace(idSalida) Then
            ' With no row selected, this returns without any message.
            Exit Sub
        End If

        TabManual.Controls.Clear()
        _frmSalidasNueva.Dispose()
        _frmSalidasNueva = New frmSalidasNueva(idSalida)
        FormateoForma(_frmSalidasNueva)
        TabManual.Controls.Add(_frmSalidasNueva)
        _frmSalidasNueva.Show()
        TabControl1.SelectedTab = TabManual
    End Sub

    Private Sub btnReabrirSalida_Click(sender As Object, e As EventArgs) Handles btnReabrirSalida.Click
        Dim idSalida = _frmIndice.IdSeleccionada
        If String.IsNullOrWhiteSpace(idSalida) Then
            Exit Sub
        End If
        ' No id is passed; the list form acts on its own selection, and the check above only stops
        ' the call when nothing is selected.
        _frmIndice.ReabrirSalida()
    End Sub
End Class
