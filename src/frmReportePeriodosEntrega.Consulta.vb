' Shows a delivery-period report in three drill-down levels: zones, then the branches of one zone,
' then the history of one branch. The region, zone and branch lists feed each other through
' RegistroRepartoCargaFiltros, and each list's selection is copied into a one-column "VAL" table.
' Search runs option 1. Double-clicking a zone row runs option 2, and double-clicking a branch row
' runs option 3, each moving to the next tab. ConsultaInfo validates the input and fetches the
' data under a modal wait, BindGrid fills the matching grid and its summary labels, and every tab
' change re-runs CambiosVisuales to lock or unlock the filters.
Imports calvaTix.RegistroReparto.Reporte

Partial Public Class frmReportePeriodosEntrega
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report queries go through the _conexiones instance created here, while the filter lists are
    ''' loaded through Conexiones.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _conexiones = New RegistroRepartoConexiones()
    End Sub
    ''' <summary>
    ''' The company id must be set before CargaRegiones, because it is passed to the filter query.
    ''' The final call fills the branch list from the current zone selection without waiting for a
    ''' user event.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As System.EventArgs)
        MyBase.OnLoad(e)
        Glb_Id_Empresa = "EAGLE"
        CargaRegiones()
        ' The default range runs from the 1st of the current month to today, so on the 17th it
        ' covers 17 days.
        dtFechaInicio.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1)
        dtFechaFin.Value = DateTime.Today
        lbZona_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private _sucursal As String = String.Empty
    ''' <summary>
    ''' A single modal instance is opened and closed around each report query in ConsultaInfo.
    ''' </summary>
    Private miBackWorker As New miBackWorker()

    ''' <summary>
    ''' ByRef lets the caller's table variable be replaced by a new, empty table with one "VAL"
    ''' column. Without it, the new table would be lost and old rows would pile up.
    ''' </summary>
    Private Sub InicializaTabla(ByRef dt As DataTable)
        dt = Nothing
        dt = New DataTable()
        dt.Columns.Add("VAL", GetType(String))
    End Sub

    ''' <summary>
    ''' DataSource is detached before the members are changed so the old source is not re-read. The
    ''' bound table must expose "id" and "descripcion" columns.
    ''' </summary>
    Private Sub BindListBox(ByRef lb As ListBox, ByRef dt As DataTable)
        lb.DataSource = Nothing
        lb.ValueMember = "id"
        lb.DisplayMember = "descripcion"
        lb.DataSource = dt
    End Sub

    ''' <summary>
    ''' Each SetSelected call can raise SelectedIndexChanged, so selecting a whole region or zone
    ''' list can re-run the dependent filter query once per item.
    ''' </summary>
    Private Sub SeleccionarTodo(ByRef lista As ListBox)
        For index As Integer = 0 To lista.Items.Count - 1
            lista.SetSelected(index, True)
        Next
    End Sub

    ''' <summary>
    ''' Only the code before the first dash is kept from each selected item's text. For example, "12
    ''' - Norte" splits into "12 " and " Norte", and Trim leaves "12". Text with no dash is kept
    ''' whole, trimmed.
    ''' </summary>
    Private Sub InfoATabla(ByRef lb As ListBox, ByRef dt As DataTable)
        Dim dr As DataRow = Nothing
        Dim val As String = String.Empty

        For i As Integer = 0 To lb.SelectedItems.Count - 1
            dr = dt.NewRow
            val = Trim(lb.GetItemText(lb.SelectedItems(i)).Split("-"c)(0))
            dr("VAL") = val
            dt.Rows.Add(dr)
        Next
    End Sub

    Private Sub ConfiguraGrid(ByRef dgv As DataGridView)
        dgv.AutoGenerateColumns = False
        dgv.AllowUserToAddRows = False
    End Sub

    ''' <summary>
    ''' Option 2 asks for the branches of one zone; the zone id goes in and the branch argument
    ''' stays blank.
    ''' </summary>
    Private Sub ConsultaZona(ByRef zona As String)
        opcion = 2
        ConsultaInfo(opcion, zona, "")
    End Sub

    ''' <summary>
    ''' Option 3 asks for the history of one branch; the zone argument stays blank.
    ''' </summary>
    Private Sub ConsultaSucursal(ByRef sucursal As String)
        opcion = 3
        ConsultaInfo(opcion, "", sucursal)
    End Sub

    ''' <summary>
    ''' All three selection tables are rebuilt from the lists on every call, so drill-down queries
    ''' carry the same filters as the last search.
    ''' </summary>
    Private Sub ConsultaInfo(opcion As Integer, ByRef zonaEspecifica As String, ByRef sucursalEspecifica As String)
        InicializaTabla(dtRegiones)
        InfoATabla(lbRegion, dtRegiones)
        InicializaTabla(dtZonas)
        InfoATabla(lbZona, dtZonas)
        InicializaTabla(dtSucursales)
        InfoATabla(lbSucursal, dtSucursales)

        Dim fechaInicio As DateTime = dtFechaInicio.Value
        Dim fechaFin As DateTime = dtFechaFin.Value

        If fechaFin < fechaInicio Then
            MsgBox("Error: Verifique las fechas", MsgBoxStyle.Exclamation, "Error (Reporte reparto)")
            Exit Sub
        End If

        ' Every option, including the drill-downs, stops here if no zone is selected.
        If dtZonas.Rows.Count = 0 Then
            MsgBox("Error: Verifique que haya al menos una zona seleccionada", MsgBoxStyle.Exclamation, "Error (Reporte reparto)")
            Exit Sub
        End If

        Dim ds As DataSet = Nothing

        ' The modal is closed on both the failure path and the success path, and on failure it
        ' closes before the message box appears.
        miBackWorker.IniciarModal(2)
        Try
            ds = _conexiones.ReportePeriodosRepartoCorregido(opcion, fechaInicio, fechaFin, dtZonas, dtSucursales, zonaEspecifica, sucursalEspecifica)
        Catch ex As Exception
            miBackWorker.CancelarModal()
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "Error (Reporte reparto)")
            Exit Sub
        End Try
        miBackWorker.CancelarModal()

        ' Empty results clear all three grids and charts, not only the current level.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("No se ha encontrado información con los filtros especificados", MsgBoxStyle.Exclamation, "Reporte reparto")
            Limpiar()
        Else
            BindGrid(opcion, ds)
        End If
    End Sub

    ''' <summary>
    ''' Each case detaches the grid, maps the designer columns to the result columns, and then
    ''' rebinds. Turning AutoGenerateColumns off means only the mapped designer columns are shown.
    ''' </summary>
    Private Sub BindGrid(opcion As Integer, ByRef ds As DataSet)
        Dim dt As DataTable = ds.Tables(0)
        Select Case opcion
            Case 1
                dgvZonas.DataSource = Nothing
                dgvZonas.Columns("DgvZonasIdZona").DataPropertyName = "Id_Zona"
                dgvZonas.Columns("DgvZonasZona").DataPropertyName = "Zona"
                dgvZonas.Columns("DgvZonasTotalFacturas").DataPropertyName = "totalFacturas"
                dgvZonas.Columns("DgvZonasEntregada").DataPropertyName = "entregada"
                dgvZonas.Columns("DgvZonasPendiente").DataPropertyName = "pendiente"
                dgvZonas.Columns("DgvZonasEntregadaTiempo").DataPropertyName = "entregadaTiempo"
                dgvZonas.Columns("DgvZonasEntregadasConRetraso").DataPropertyName = "entregadaRetraso"
                dgvZonas.Columns("DgvZonasPendienteRetraso").DataPropertyName = "pendienteConRetraso"

                Call ConfiguraGrid(dgvZonas)

                dgvZonas.DataSource = dt

                dgvZonas.ClearSelection()

                ' The zone total is the sum of totalFacturas over all returned zones.
                lblZonaEntregaTotal.Text = Integer.Parse(ds.Tables(0).Compute("SUM(totalFacturas)", "")).ToString & " facturas"

                ' The row with the lowest pendienteConRetraso is found by taking MIN and then
                ' filtering on that value, and the first match wins on ties. With values 3, 0 and
                ' 5, MIN is 0 and the zone of the row holding 0 is shown, while MAX gives 5.
                lblZonaMenosRetardo.Text = ds.Tables(0).Select("pendienteConRetraso = " & ds.Tables(0).Compute("MIN(pendienteConRetraso)", ""))(0)("Zona")
                labelTotalZonaMenosRetardo.Text = Integer.Parse(ds.Tables(0).Compute("MIN(pendienteConRetraso)", "")).ToString & " facturas"

                lblZonaMasRetardos.Text = ds.Tables(0).Select("pendienteConRetraso = " & ds.Tables(0).Compute("MAX(pendienteConRetraso)", ""))(0)("Zona")
                labelTotalZonaMasRetardo.Text = Integer.Parse(ds.Tables(0).Compute("MAX(pendienteConRetraso)", "")).ToString & " facturas"
            Case 2
                dgvSucursales.DataSource = Nothing
                dgvSucursales.Columns("DgvSucursalesIdSucursal").DataPropertyName = "idSucursal"
                dgvSucursales.Columns("DgvSucursalesTotalFacturas").DataPropertyName = "totalFacturas"
                dgvSucursales.Columns("DgvSucursalesEntregada").DataPropertyName = "entregada"
                dgvSucursales.Columns("DgvSucursalesPendiente").DataPropertyName = "pendiente"
                dgvSucursales.Columns("DgvSucursalesEnregadasTiempo").DataPropertyName = "entregadaTiempo"
                dgvSucursales.Columns("DgvSucursalesEntregadasConRetraso").DataPropertyName = "entregadaRetraso"
                dgvSucursales.Columns("DgvSucursalesPendientesConRetraso").DataPropertyName = "pendienteConRetraso"

                Call ConfiguraGrid(dgvSucursales)

                dgvSucursales.DataSource = dt

                dgvSucursales.ClearSelection()

                ' The same sum, minimum and maximum logic as the zone level is used, but keyed on
                ' idSucursal instead of Zona.
                lblSucursalEntregasTotales.Text = Integer.Parse(ds.Tables(0).Compute("SUM(totalFacturas)", "")).ToString & " facturas"

                lblSucursalMenosRetardos.Text = ds.Tables(0).Select("pendienteConRetraso = " & ds.Tables(0).Compute("MIN(pendienteConRetraso)", ""))(0)("idSucursal")
                lblSucursalTotalMenosRetardos.Text = Integer.Parse(ds.Tables(0).Compute("MIN(pendienteConRetraso)", "")).ToString & " facturas"

                lblSucursalMasRetardos.Text = ds.Tables(0).Select("pendienteConRetraso = " & ds.Tables(0).Compute("MAX(pendienteConRetraso)", ""))(0)("idSucursal")
                lblSucursalTotalMasRetardos.Text = Integer.Parse(ds.Tables(0).Compute("MAX(pendienteConRetraso)", "")).ToString & " facturas"
            Case 3
                dgvHistoricoSucursal.DataSource = Nothing
                dgvHistoricoSucursal.Columns("DgvDetalleSucMovimiento").DataPropertyName = "movimiento"
                dgvHistoricoSucursal.Columns("DgvDetalleSucEstado").DataPropertyName = "estado"
                dgvHistoricoSucursal.Columns("DgvDetalleSucFechaEntrega").DataPropertyName = "fechaEntrega"
                dgvHistoricoSucursal.Columns("DgvDetalleSucFechaLlegada").DataPropertyName = "fechaLlegada"
                dgvHistoricoSucursal.Columns("DgvDetalleSucEntregada").DataPropertyName = "entregada"
                dgvHistoricoSucursal.Columns("DgvDetalleSucPendiente").DataPropertyName = "pendiente"
                dgvHistoricoSucursal.Columns("DgvDetalleSucEntregadaTiempo").DataPropertyName = "entregadaTiempo"
                dgvHistoricoSucursal.Columns("DgvDetalleSucRetraso").DataPropertyName = "entregadaRetraso"
                dgvHistoricoSucursal.Columns("DgvDetalleSucPendienteConRetraso").DataPropertyName = "pendienteConRetraso"

                Call ConfiguraGrid(dgvHistoricoSucursal)

                dgvHistoricoSucursal.DataSource = dt

                dgvHistoricoSucursal.ClearSelection()

                ' At the history level the total is the number of rows, whereas the on-time and
                ' late counts are sums of those columns.
                lblDetalleEntregasSucursal.Text = ds.Tables(0).Rows.Count.ToString & " facturas"
                lblEntregadasTiempo.Text = Integer.Parse(ds.Tables(0).Compute("SUM(entregadaTiempo)", "")).ToString & " facturas"
                lblEntregadasRetardo.Text = Integer.Parse(ds.Tables(0).Compute("SUM(entregadaRetraso)", "")).ToString & " facturas"
        End Select
    End Sub

    ''' <summary>
    ''' Charts are emptied here by removing their series; the grids are unbound.
    ''' </summary>
    Private Sub Limpiar()
        dgvHistoricoSucursal.DataSource = Nothing
        dgvSucursales.DataSource = Nothing
        dgvZonas.DataSource = Nothing

        GraficaZonas.Series.Clear()
        GraficaSucursal.Series.Clear()
        GraficaHistoricoSucursal.Series.Clear()
    End Sub

    ''' <summary>
    ''' A negative row index means the header was clicked, so nothing happens. The id is read from
    ''' the clicked row, the next level's query runs, and then the tab switches, which raises
    ''' SelectedIndexChanged and so CambiosVisuales.
    ''' </summary>
    Private Sub CambiarTab(e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim tab As TabPage = Nothing
        If SSTab.SelectedTab.Name.Equals("TabZonas") Then
            Call ConsultaZona(dgvZonas.Rows(e.RowIndex).Cells("DgvZonasIdZona").Value.ToString)
            tab = TabSucursales
        ElseIf SSTab.SelectedTab.Name.Equals("TabSucursales") Then
            Call ConsultaSucursal(dgvSucursales.Rows(e.RowIndex).Cells("DgvSucursalesIdSucursal").Value.ToString)
            tab = TabHistoricoSucursales
        Else
            Exit Sub
        End If

        SSTab.SelectedTab = tab
    End Sub

    ''' <summary>
    ''' Filters, dates and Search are editable only on the zone tab. On the other tabs only the back
    ''' button is enabled, and the active tab's marker panel turns MidnightBlue.
    ''' </summary>
    Private Sub CambiosVisuales()
        Select Case SSTab.SelectedTab.Name
            Case "TabZonas"
                PanelSelectedZonas.BackColor = Color.MidnightBlue
                PanelSelectedSucursales.BackColor = Color.White
                PanelSelectedHistorico.BackColor = Color.White

                lbSucursal.Enabled = True
                lbRegion.Enabled = True
                lbZona.Enabled = True

                ChkRegiones.Enabled = True
                ChkZonas.Enabled = True
                ChkSucursales.Enabled = True

                btnAnterior.Enabled = False
                btnBuscar.Enabled = True

                dtFechaInicio.Enabled = True
                dtFechaFin.Enabled = True
            Case "TabSucursales"
                PanelSelectedZonas.BackColor = Color.White
                PanelSelectedSucursales.BackColor = Color.MidnightBlue
                PanelSelectedHistorico.BackColor = Color.White

                lbSucursal.Enabled = False
                lbRegion.Enabled = False
                lbZona.Enabled = False

                ChkRegiones.Enabled = False
                ChkZonas.Enabled = False
                ChkSucursales.Enabled = False

                btnAnterior.Enabled = True
                btnBuscar.Enabled = False

                dtFechaInicio.Enabled = False
                dtFechaFin.Enabled = False
            Case "TabHistoricoSucursales"
                PanelSelectedZonas.BackColor = Color.White
                PanelSelectedSucursales.BackColor = Color.White
                PanelSelectedHistorico.BackColor = Color.MidnightBlue

                lbSucursal.Enabled = True
                lbRegion.Enabled = True
                lbZona.Enabled = True

                ChkRegiones.Enabled = True
                ChkZonas.Enabled = True
                ChkSucursales.Enabled = True


                lbSucursal.Enabled = False
                lbRegion.Enabled = False
                lbZona.Enabled = False

                ChkRegiones.Enabled = False
                ChkZonas.Enabled = False
                ChkSucursales.Enabled = False

                btnAnterior.Enabled = True
                btnBuscar.Enabled = False

                dtFechaInicio.Enabled = False
                dtFechaFin.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Checking a box selects every item in its list, and unchecking it clears the selection.
    ''' </summary>
    Private Sub ChkRegiones_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRegiones.CheckedChanged
        If ChkRegiones.Checked Then SeleccionarTodo(lbRegion) Else lbRegion.ClearSelected()
    End Sub

    Private Sub ChkZonas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkZonas.CheckedChanged
        If ChkZonas.Checked Then SeleccionarTodo(lbZona) Else lbZona.ClearSelected()
    End Sub

    Private Sub ChkSucursales_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSucursales.CheckedChanged
        If ChkSucursales.Checked Then SeleccionarTodo(lbSucursal) Else lbSucursal.ClearSelected()
    End Sub

    ''' <summary>
    ''' Table 0 of the filter result holds the regions. Tables 1 and 2 are used by the list handlers
    ''' below.
    ''' </summary>
    Private Sub CargaRegiones()
        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)

        Call BindListBox(lbRegion, ds.Tables(0))
    End Sub

    ''' <summary>
    ''' Changing the region selection rebuilds dtRegiones and reloads the zone list from table 1.
    ''' </summary>
    Private Sub lbRegion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbRegion.SelectedIndexChanged
        InicializaTabla(dtRegiones)
        InfoATabla(lbRegion, dtRegiones)

        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)
        Call BindListBox(lbZona, ds.Tables(1))
    End Sub

    ''' <summary>
    ''' Changing the zone selection rebuilds dtZonas and reloads the branch list from table 2.
    ''' </summary>
    Private Sub lbZona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbZona.SelectedIndexChanged
        InicializaTabla(dtZonas)
        InfoATabla(lbZona, dtZonas)

        Dim ds As DataSet = Conexiones.RegistroRepartoCargaFiltros(Glb_Id_Empresa, dtRegiones, dtZonas)
        Call BindListBox(lbSucursal, ds.Tables(2))
    End Sub

    ''' <summary>
    ''' Option 1 is the top-level zone summary and has no specific zone or branch.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ConsultaInfo(1, "", "")
    End Sub

    Private Sub dgvZonas_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZonas.CellContentDoubleClick
    End Sub

    Private Sub dgvSucursales_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSucursales.CellDoubleClick
        CambiarTab(e)
    End Sub

    Private Sub dgvZonas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZonas.CellDoubleClick
        CambiarTab(e)
    End Sub

    ''' <summary>
    ''' Rows delivered late are painted LightYellow, and rows pending with delay that are not
    ''' delivered are painted IndianRed. Other rows keep their current color.
    ''' </summary>
    Private Sub dgvHistoricoSucursal_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvHistoricoSucursal.RowPrePaint
        Dim _row As DataGridViewRow = dgvHistoricoSucursal.Rows(e.RowIndex)

        If CBool(_row.Cells("DgvDetalleSucRetraso").Value) AndAlso CBool(_row.Cells("DgvDetalleSucEntregada").Value) Then
            dgvHistoricoSucursal.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromName("LightYellow")
        ElseIf CBool(_row.Cells("DgvDetalleSucPendienteConRetraso").Value) AndAlso Not CBool(_row.Cells("DgvDetalleSucEntregada").Value) Then
            dgvHistoricoSucursal.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.FromName("IndianRed")
        End If
    End Sub

    Private Sub SSTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab.SelectedIndexChanged
        CambiosVisuales()
    End Sub

    ''' <summary>
    ''' Moves back one level; on the zone tab it does nothing.
    ''' </summary>
    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        Dim tab As TabPage = Nothing
        If SSTab.SelectedTab.Name.Equals("TabZonas") Then
            Exit Sub
        ElseIf SSTab.SelectedTab.Name.Equals("TabSucursales") Then
            tab = TabZonas
        ElseIf SSTab.SelectedTab.Name.Equals("TabHistoricoSucursales") Then
            tab = TabSucursales
        End If

        SSTab.SelectedTab = tab
    End Sub

    ''' <summary>
    ''' The two checkboxes exclude each other. Checking ChkGrid unchecks ChkGrafica, whose handler
    ''' runs and expands SplitContainer2.Panel1, and then SplitContainer1.Panel1 is collapsed.
    ''' </summary>
    Private Sub ChkGrid_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGrid.CheckedChanged
        If ChkGrid.Checked Then ChkGrafica.Checked = False
        SplitContainer1.Panel1Collapsed = ChkGrid.Checked
    End Sub

    ''' <summary>
    ''' This mirrors ChkGrid_CheckedChanged: checking ChkGrafica collapses SplitContainer2.Panel1
    ''' and re-expands SplitContainer1.Panel1 through the other handler.
    ''' </summary>
    Private Sub ChkGrafica_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGrafica.CheckedChanged
        If ChkGrafica.Checked Then ChkGrid.Checked = False
        SplitContainer2.Panel1Collapsed = ChkGrafica.Checked
    End Sub
End Class
