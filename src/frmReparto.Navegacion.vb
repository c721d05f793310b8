' Drives a report form that drills down through five tab pages in a fixed order: zones, branches,
' branch history, a shipment's detail, and one invoice line. The search button checks the filters
' and loads the first level. A double-click on a grid row reads that row's key, loads the next
' level and moves forward one tab. The back button moves one tab back without reloading. The
' shared _cambiando flag marks tab changes made by code, so that SSTab_Selecting can cancel any
' tab change the user makes directly.
Partial Public Class frmReparto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the filters in order (region, zone, then branch only when opcion is 2, then dates)
    ''' and stops at the first failure with a warning, so the query never runs on an incomplete
    ''' selection.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        If lbRegion.SelectedItems.Count = 0 Then
            MsgBox("Error: Es necesario que seleccione al menos una región",
                    MsgBoxStyle.Exclamation,
                    "Error (Reporte reparto)")
            Exit Sub
        End If
        If lbZona.SelectedItems.Count = 0 Then
            MsgBox("Error: Es necesario que seleccione al menos una zona",
                    MsgBoxStyle.Exclamation,
                    "Error (Reporte reparto)")
            Exit Sub
        End If
        ' Branch selection is required only for opcion 2, so with any other opcion an empty branch
        ' list still passes.
        If opcion = 2 Then
            If lbSucursal.SelectedItems.Count = 0 Then
                MsgBox("Error: Es necesario que seleccione al menos una sucursal",
                    MsgBoxStyle.Exclamation,
                    "Error (Reporte reparto)")
                Exit Sub
            End If
        End If
        Dim FechaInicial As Date = dtFechaInicio.Value
        Dim FechaFinal As Date = dtFechaFin.Value
        ' Equal dates pass; only an end strictly before the start is rejected, for example a start
        ' one day after the end.
        If FechaFinal < FechaInicial Then
            MsgBox("Error: Verifique las fechas",
                    MsgBoxStyle.Exclamation,
                    "Error (Reporte reparto)")
            Exit Sub
        End If

        ' Loads the top level for the current opcion, passing fixed default values for the
        ' remaining arguments.
        ConsultaInfo(opcion, "", "", "", 0)

    End Sub

    ''' <summary>
    ''' Fires for code-driven switches as well, because SSTab_Selecting cancels user attempts, so
    ''' the controls are restyled after every drill-down or step back.
    ''' </summary>
    Private Sub SSTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab.SelectedIndexChanged
        CambiosVisuales()
    End Sub

    ''' <summary>
    ''' Moves one level deeper. It reads the key cell of the clicked row in the grid for the current
    ''' tab, has the matching Consulta method load the next level, and then selects the next tab.
    ''' Because the query runs before SelectTab, the next tab already holds its data when it
    ''' appears.
    ''' </summary>
    Private Sub CambiarTab(ByVal e As DataGridViewCellEventArgs)
        ' A click on a header row gives a row index of -1, which has no data row to read.
        If e.RowIndex < 0 Then Exit Sub
        ' The flag must be set before SelectTab, otherwise SSTab_Selecting would cancel the
        ' switch.
        _cambiando = True
        Dim NuevoTab As TabPage = Nothing
        ' The only branch is Case Else, so every value of opcion follows the same drill-down path.
        Select Case opcion
            Case Else
                Dim LLave
                Dim LLaveTexto As String
                If SSTab.SelectedTab.Name.Equals(TabZonas.Name) Then
                    LLave = dgvZonas.Rows(e.RowIndex).Cells("DgvZonasRepartoIdZona").Value
                    LLaveTexto = LLave
                    ConsultaZona(LLaveTexto)
                    LLave = LLaveTexto

                    NuevoTab = TabSucursales
                ElseIf SSTab.SelectedTab.Name.Equals(TabSucursales.Name) Then
                    LLave = dgvSucursales.Rows(e.RowIndex).Cells("DgvEntregasSucSucursal").Value
                    LLaveTexto = LLave
                    ConsultaSucursal(LLaveTexto)
                    LLave = LLaveTexto

                    NuevoTab = TabHistoricoSucursales
                ElseIf SSTab.SelectedTab.Name.Equals(TabHistoricoSucursales.Name) Then
                    LLave = dgvDetalleSucursal.Rows(e.RowIndex).Cells("DgvDetalleIdSalida").Value
                    LLaveTexto = LLave
                    ConsultaSalida(LLaveTexto)
                    LLave = LLaveTexto

                    NuevoTab = TabDetalleSalida
                ElseIf SSTab.SelectedTab.Name.Equals(TabDetalleSalida.Name) Then
                    ' An invoice line is identified by two keys, its shipment id and its movement
                    ' line number, and both come from the same clicked row.
                    Dim LLaveFacturasRenglonMovto
                    Dim LLaveFacturasIdSalidaTexto As String
                    LLaveFacturasRenglonMovto = dgvFacturas.Rows(e.RowIndex).Cells("DgvFacturasRenglonMovto").Value
                    Dim LLaveFacturasIdSalida
                    LLaveFacturasIdSalida = dgvFacturas.Rows(e.RowIndex).Cells("DgvFacturasIdSalida").Value

                    NuevoTab = TabDetalleFacturaSalida
                    LLaveFacturasIdSalidaTexto = LLaveFacturasIdSalida

                    ConsultaMovimiento(LLaveFacturasIdSalidaTexto, LLaveFacturasRenglonMovto)

                    LLaveFacturasIdSalida = LLaveFacturasIdSalidaTexto
                End If
        End Select
        ' With _cambiando now cleared, any later tab change that does not come from these routines
        ' is cancelled again.
        SSTab.SelectTab(NuevoTab)
        _cambiando = False
    End Sub

    ''' <summary>
    ''' Mirrors CambiarTab in reverse, one tab at a time, and queries nothing because the earlier
    ''' tabs still hold their grids.
    ''' </summary>
    Private Sub RetrocederTab()
        _cambiando = True
        Dim NuevoTab As TabPage = Nothing
        Select Case opcion
            Case Else
                If SSTab.SelectedTab.Name.Equals(TabSucursales.Name) Then
                    NuevoTab = TabZonas
                ElseIf SSTab.SelectedTab.Name.Equals(TabHistoricoSucursales.Name) Then
                    NuevoTab = TabSucursales
                ElseIf SSTab.SelectedTab.Name.Equals(TabDetalleSalida.Name) Then
                    NuevoTab = TabHistoricoSucursales
                ElseIf SSTab.SelectedTab.Name.Equals(TabDetalleFacturaSalida.Name) Then
                    NuevoTab = TabDetalleSalida
                End If
        End Select
        SSTab.SelectTab(NuevoTab)
        _cambiando = False
    End Sub

    ''' <summary>
    ''' Every control is first locked and every marker panel set to white, then only what suits the
    ''' current tab is switched back on, so nothing stays enabled from the tab that was shown
    ''' before.
    ''' </summary>
    Private Sub CambiosVisuales()

        'Bloqueando objetos
        dtFechaInicio.Enabled = False
        dtFechaFin.Enabled = False
        lbRegion.Enabled = False
        lbZona.Enabled = False
        lbSucursal.Enabled = False

        btnAnterior.Enabled = False
        btnBuscar.Enabled = False

        PanelSelectedZonas.BackColor = Color.White
        PanelSelectedSucursales.BackColor = Color.White
        PanelSelectedHistoricoSucursal.BackColor = Color.White
        PanelSelectedSalida.BackColor = Color.White
        PanelSelectedFactura.BackColor = Color.White


        btnVerGraficos.Enabled = True
        btnBuscar.Enabled = False
        btnVerIndicadores.Enabled = True

        ' The filters and the search button are unlocked only on the first tab, so a new search
        ' always starts from the top level.
        If SSTab.SelectedTab.Name.Equals(TabZonas.Name) Then
            PanelSelectedZonas.BackColor = Color.MidnightBlue

            btnBuscar.Enabled = True
            'Desbloqueando objetos
            lbRegion.Enabled = True
            lbZona.Enabled = True
            lbSucursal.Enabled = True
            dtFechaInicio.Enabled = True
            dtFechaFin.Enabled = True
            btnBuscar.Enabled = True
        ElseIf SSTab.SelectedTab.Name.Equals(TabSucursales.Name) Then
            PanelSelectedSucursales.BackColor = Color.MidnightBlue

            btnAnterior.Enabled = True
        ElseIf SSTab.SelectedTab.Name.Equals(TabHistoricoSucursales.Name) Then
            PanelSelectedHistoricoSucursal.BackColor = Color.MidnightBlue

            btnAnterior.Enabled = True
        ElseIf SSTab.SelectedTab.Name.Equals(TabDetalleSalida.Name) Then
            PanelSelectedSalida.BackColor = Color.MidnightBlue

            btnAnterior.Enabled = True
            ' Charts and indicators are disabled on the two deepest tabs. As a result,
            ' CambiaIndicadores and CambiaGrafico are reached only from the three tabs they
            ' handle.
            btnVerGraficos.Enabled = False
            btnVerIndicadores.Enabled = False
        ElseIf SSTab.SelectedTab.Name.Equals(TabDetalleFacturaSalida.Name) Then
            PanelSelectedFactura.BackColor = Color.MidnightBlue

            btnAnterior.Enabled = True
            btnVerGraficos.Enabled = False
            btnVerIndicadores.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Picks the indicators page inside the inner tab control that belongs to the current top-level
    ''' tab.
    ''' </summary>
    Private Sub CambiaIndicadores()
        Dim TabActivado As TabPage = Nothing
        Dim TabIndicadores As TabControl = Nothing

        ' These branches compare against literal tab names, so they depend on the tab pages
        ' keeping exactly these Name values.
        If SSTab.SelectedTab.Name.Equals("TabZonas") Then
            TabActivado = TabZonaIndicadores
            TabIndicadores = TabZonasIndicadoresGrafica
        ElseIf SSTab.SelectedTab.Name.Equals("TabSucursales") Then
            TabActivado = TabSucursalIndicadores
            TabIndicadores = TabSucursalesIndicadoresGrafica
        ElseIf SSTab.SelectedTab.Name.Equals("TabHistoricoSucursales") Then
            TabActivado = TabDetalleIndicadores
            TabIndicadores = TabDetalleSucursalIndicadoresGrafico
        End If
        TabIndicadores.SelectedTab = TabActivado
    End Sub
    ''' <summary>
    ''' Same mapping as CambiaIndicadores, but it selects the charts page of each inner tab control.
    ''' </summary>
    Private Sub CambiaGrafico()
        Dim TabActivado As TabPage = Nothing
        Dim TabIndicadores As TabControl = Nothing

        If SSTab.SelectedTab.Name.Equals("TabZonas") Then
            TabActivado = TabZonaGraficos
            TabIndicadores = TabZonasIndicadoresGrafica
        ElseIf SSTab.SelectedTab.Name.Equals("TabSucursales") Then
            TabActivado = TabSucursalGraficos
            TabIndicadores = TabSucursalesIndicadoresGrafica
        ElseIf SSTab.SelectedTab.Name.Equals("TabHistoricoSucursales") Then
            TabActivado = TabDetalleGraficos
            TabIndicadores = TabDetalleSucursalIndicadoresGrafico
        End If
        TabIndicadores.SelectedTab = TabActivado
    End Sub

    Private Sub dgvZonas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZonas.CellClick
        CambiarTab(e)
    End Sub

    Private Sub dgvSucursales_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSucursales.CellClick
    End Sub

    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        RetrocederTab()
    End Sub

    ''' <summary>
    ''' Zone rows open on a single click (CellClick) as well as on a double-click. The other grids
    ''' open only on a double-click.
    ''' </summary>
    Private Sub dgvZonas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZonas.CellDoubleClick
        CambiarTab(e)
    End Sub

    Private Sub dgvSucursales_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSucursales.CellDoubleClick
        CambiarTab(e)
    End Sub

    Private Sub dgvDetalleSucursal_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalleSucursal.CellDoubleClick
        CambiarTab(e)
    End Sub

    Private Sub dgvFacturas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFacturas.CellDoubleClick
        CambiarTab(e)
    End Sub

    ''' <summary>
    ''' Cancels every tab change unless CambiarTab or RetrocederTab is making it, so the user cannot
    ''' skip levels by clicking tab headers.
    ''' </summary>
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting
        If _cambiando Then Exit Sub
        e.Cancel = True
    End Sub

    Private Sub btnVerIndicadores_Click(sender As Object, e As EventArgs) Handles btnVerIndicadores.Click
        CambiaIndicadores()
    End Sub

    Private Sub btnVerGraficos_Click(sender As Object, e As EventArgs) Handles btnVerGraficos.Click
        CambiaGrafico()
    End Sub

End Class
