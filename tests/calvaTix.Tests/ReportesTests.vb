''' <summary>
''' Stock reports, kardex, stock maintenance, dashboards and purchasing, driven
''' through the forms as the main menu opens them, on the seed of db/40_reportes.sql.
''' </summary>
Public Class ReportesTests

    ''' <summary>
    ''' Opens the form the main menu would open for this menu and entry. The NotNull check makes a
    ''' test stop at the menu lookup when the entry yields no form, instead of failing later on a
    ''' null reference.
    ''' </summary>
    Private Shared Function Abre(ByVal Menu As String, ByVal Entrada As String) As Form
        Dim f = Programa.AbreDesdeMenu(Menu, Entrada)
        Assert.NotNull(f)
        Return f
    End Function

    ''' <summary>
    ''' Chooses every region, zone and branch in a dashboard's lists (the hidden company list holds the
    ''' session's) and looks up March 2024 as a date range.
    ''' </summary>
    Private Shared Sub BuscaMarzo2024(ByVal F As Form)
        ' The three lists are walked in this order, and every item of each is selected.
        ' Application.DoEvents runs after each list, so messages queued by the selections are
        ' handled before the next list's items are counted.
        For Each n In {"lb3", "lb4", "lb2"}
            Dim lb = Ctl(Of ListBox)(F, n)
            For i = 0 To lb.Items.Count - 1
                lb.SetSelected(i, True)
            Next
            Application.DoEvents()
        Next
        ' The range option is set before the two dates, and the search runs only after both are
        ' set. The range is 1 to 31 March 2024, both ends inclusive in the pickers.
        Ctl(Of RadioButton)(F, "rbRango").Checked = True
        Ctl(Of DateTimePicker)(F, "DtInicicio").Value = New Date(2024, 3, 1)
        Ctl(Of DateTimePicker)(F, "DTFin").Value = New Date(2024, 3, 31)
        Clic(F, "btnBuscar")
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string rather than throwing. Trim
    ''' drops the padding of fixed-width columns, so comparisons with "900001" or "MATRIZ" work on
    ''' padded values.
    ''' </summary>
    Private Shared Function Celda(ByVal Grid As DataGridView, ByVal Fila As Integer, ByVal Columna As String) As String
        Return Convert.ToString(Grid.Rows(Fila).Cells(Columna).Value).Trim
    End Function

    ''' <summary>A kardex form on article 900001 at the branch, day by day through 2024, refreshed.</summary>
    Private Shared Sub Kardex2024(ByVal F As Form, ByVal Sucursal As String)
        ' Leaving ChkMensual off makes the two date pickers, not the year and period combos, set
        ' the span. The branch is chosen by typing the combo's text, so the value must match an
        ' item such as MATRIZ or TODAS.
        Ctl(Of TextBox)(F, "txt_Articulo").Text = "900001"
        Ctl(Of ComboBox)(F, "Cbo_Id_Sucursal").Text = Sucursal
        Ctl(Of CheckBox)(F, "ChkMensual").Checked = False
        Ctl(Of DateTimePicker)(F, "DpFechaIni").Value = New Date(2024, 1, 1)
        Ctl(Of DateTimePicker)(F, "DpFechaFin").Value = New Date(2024, 12, 31)
        Clic(F, "CmdRefrescar")
    End Sub

    ''' <summary>Answers Yes to a form's Reporte and returns the rows of the report window it opens, closing it.</summary>
    Private Shared Function Reporte(ByVal F As Form) As DataTable
        ' The number of FrmReporte windows already open is counted first, so the assertion below
        ' proves the click opened exactly one more.
        Dim Antes = Application.OpenForms.OfType(Of FrmReporte).Count
        Programa.Responde("Yes")
        Clic(F, "CmdReporte")
        Assert.Equal(Antes + 1, Application.OpenForms.OfType(Of FrmReporte).Count)
        Dim r = Application.OpenForms.OfType(Of FrmReporte).Last()
        ' The rows come from the tables the Crystal ReportDocument behind the viewer was given.
        ' Only the first table is returned, and an empty DataTable stands in when there is none.
        ' The viewer is closed before returning, so report windows do not pile up between calls.
        Dim Datos = CType(r.Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Tablas()
        r.Close()
        Return If(Datos.Count > 0, Datos(0), New DataTable)
    End Function

    ''' <summary>The form's report holds the articles its grid shows, in the same order.</summary>
    Private Shared Sub ReporteTraeLaRejilla(ByVal F As Form)
        ' Assert.Equal on the two sequences compares them element by element. The report must
        ' therefore have the same count of rows as the grid and the same article codes in the same
        ' order, both sides trimmed.
        Dim g = Ctl(Of DataGridView)(F, "Grid")
        Assert.Equal(Enumerable.Range(0, g.Rows.Count).Select(Function(i) Celda(g, i, "ColArticulo")), Reporte(F).Rows.Cast(Of DataRow).Select(Function(x) Trim(CStr(x("Articulo")))))
    End Sub

    ''' <summary>The rows of the modal dialog a click on the form's button opens (its grid), closing it.</summary>
    Private Shared Function Modal(ByVal F As Form, ByVal Boton As String, ByVal Grid As String) As DataGridView
        ' AlMostrar is called with the dialog when it is shown: the callback keeps its grid and
        ' closes it, so the click returns. The hook is reset afterwards so later forms are not
        ' caught. If no dialog appears, the result stays Nothing.
        Dim g As DataGridView = Nothing
        Programa.Responde()
        Programa.AlMostrar = Sub(m)
                                 g = Ctl(Of DataGridView)(m, Grid)
                                 m.Close()
                             End Sub
        Clic(F, Boton)
        Programa.AlMostrar = Nothing
        Return g
    End Function

    ' ---------------------------------------------------------------- stock reports and kardex

    <Fact>
    Public Sub KardexValorizadoLlevaExistenciaYCostoPromedio()
        ' Seed trace for 900001 at MATRIZ: a receipt of 10 at 100, then 10 more at 120, gives 20
        ' at (10×100 + 10×120) / 20 = 110. An exit of 5 leaves 15, and a transfer of 3 leaves 12.
        ' 12 × 110 = 1320 is the closing value checked on row 4.
        Dim f = CType(Abre("Reportes", "Kardex valorizado del artículo"), frmKardexPorArticulo)
        Kardex2024(f, "MATRIZ")
        Dim g = f.GridKardex
        ' With the span starting on 1 January, row 0 is the opening SALINI row, and the four
        ' seeded movements follow as rows 1 to 4.
        Assert.Equal("SALINI", Celda(g, 0, "ColTipoMovto"))
        Assert.Equal({"RECPED", "RECPED", "SALIDA", "TRAENV"}, Enumerable.Range(1, 4).Select(Function(i) Celda(g, i, "ColTipoMovto")))
        Assert.Equal({10D, 20D, 15D, 12D}, Enumerable.Range(1, 4).Select(Function(i) CDec(Celda(g, i, "ColExistencia"))))
        Assert.Equal({100D, 110D, 110D, 110D}, Enumerable.Range(1, 4).Select(Function(i) CDec(Celda(g, i, "ColCostoProm"))))
        Assert.Equal(1320D, CDec(Celda(g, 4, "ColCosto_Act")))
        ' The report from February opens with the stock and cost left by January's entry.
        f.DpFechaIni.Value = New Date(2024, 2, 1)
        ' From 1 February, January's receipt of 10 at 100 folds into the opening row: Existencia
        ' 10, Saldo 10 × 100 = 1000. Row 3 then ends at the same 12 as the daily grid.
        Dim r = Reporte(f)
        Assert.Equal({"SALINI", "RECPED", "SALIDA", "TRAENV"}, r.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Tipo"))))
        Assert.Equal({10D, 1000D, 12D}, {CDec(r.Rows(0)("Existencia")), CDec(r.Rows(0)("Saldo")), CDec(r.Rows(3)("Existencia"))})
        ' Monthly, March 2024 opens with the 20 in stock before March 1, whatever Fecha Inicial says.
        f.ChkMensual.Checked = True
        ' With ChkMensual on, the year and period combos choose the month and the date pickers no
        ' longer bound the rows.
        f.CmbEjercicio.Value = 2024
        f.CmbPeriodo.Text = "MARZO"
        Clic(f, "CmdRefrescar")
        ' Row 0 is March's opening of 20, then the exit to 15 and the transfer to 12. Both
        ' receipts therefore fall before March, and 20 × 110 gives the 2200 checked next.
        Assert.Equal({20D, 15D, 12D}, Enumerable.Range(0, 3).Select(Function(i) CDec(Celda(g, i, "ColExistencia"))))
        ' Its opening value is those 20 at the cost of 110, and the first movement starts from it.
        Assert.Equal({2200D, 2200D}, {CDec(Celda(g, 0, "ColCosto_Act")), CDec(Celda(g, 1, "ColCostoAnt"))})
        ' The monthly report of January opens on the last day of the December before.
        f.CmbPeriodo.Text = "ENERO"
        ' The period is switched to ENERO without a refresh, so the report reads the combos as
        ' they stand. The first row's date comes back as the text yyyy/MM/dd.
        Assert.Equal("2023/12/31", CStr(Reporte(f).Rows(0)("Fecha")))
        f.Close()
    End Sub

    <Fact>
    Public Sub KardexValorizadoRecalculaElCostoEnTodasLasSucursales()
        ' Both later movements of the article lose their average cost before the form opens. The
        ' double-click must then rebuild them from RPK0000002, whose receipt set the average at
        ' 110.
        Programa.Valor("UPDATE MovtosInventDet SET CostoProm = 0 WHERE Movimiento IN ('RPK0000003', 'RPK0000004')")
        Dim f = CType(Abre("Reportes", "Kardex valorizado del artículo"), frmKardexPorArticulo)
        Kardex2024(f, "TODAS")
        Dim g = f.GridKardex
        ' First throws if RPK0000002 is missing from the TODAS grid, which ends the test there.
        ' The row index found here is the one the double-click targets.
        Dim fila = Enumerable.Range(0, g.Rows.Count).First(Function(i) Celda(g, i, "ColMovimiento") = "RPK0000002")
        ' The Yes answer is queued ahead of the double-click for the confirmation it raises.
        ' Without it, the recalculation would not be confirmed and both costs would stay at 0.
        Programa.Responde("Yes")
        ' The user's double-click on the cell (Mono raises CellDoubleClick, never CellContentDoubleClick).
        ClicCelda(g, "CellDoubleClick", "ColCostoProm", fila)
        Assert.Equal(110D, CDec(Programa.Valor("SELECT CostoProm FROM MovtosInventDet WHERE Movimiento = 'RPK0000003'")))
        Assert.Equal(110D, CDec(Programa.Valor("SELECT CostoProm FROM MovtosInventDet WHERE Movimiento = 'RPK0000004'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub KardexDelArticuloListaEntradasYSalidas()
        Dim f = CType(Abre("Reportes", "Kardex del artículo"), frmKardex)
        ' The article is searched among the stock articles and picked with a click.
        Programa.Responde()
        ' The search dialog is driven from inside AlMostrar: filter by ACEITE, refresh, click the
        ' 900001 row, accept. This happens before the click below returns.
        Programa.AlMostrar = Sub(d)
                                 Ctl(Of TextBox)(d, "txtFiltro").Text = "ACEITE"
                                 Clic(d, "cmdRefrescar")
                                 Dim s = Ctl(Of DataGridView)(d, "Grid")
                                 ClicCelda(s, "CellClick", "ColArticulo", Fila(s, "ColArticulo", "900001"))
                                 Clic(d, "cmdAceptar")
                             End Sub
        Clic(f, "BtnBuscArticuloConsulta")
        ' The messages shown during the search are joined into the failure text, so a failed
        ' lookup shows why the name stayed empty.
        Assert.True(f.txtNombreArticulo.Text = "ACEITE HIDRAULICO 19L", String.Join(" / ", Programa.Mensajes))
        Kardex2024(f, "MATRIZ")
        Dim g = f.GridKardex
        ' Only movements starting with RPK are kept, which drops any opening or other non-movement
        ' rows. Four remain, in date order.
        Dim movs = Enumerable.Range(0, g.Rows.Count).Select(Function(i) Celda(g, i, "Col_Movimiento")).Where(Function(m) m.StartsWith("RPK")).ToList
        Assert.Equal({"RPK0000001", "RPK0000002", "RPK0000003", "RPK0000004"}, movs)
        Dim r = Reporte(f)
        ' The last report row carries the closing stock of 12 from the seed trace.
        Assert.Equal(12D, CDec(r.Rows(r.Rows.Count - 1)("Existencia")))
        ' Each row carries its movement's cost.
        Assert.Equal({100D, 120D, 110D, 110D}, r.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("Costo"))).Take(4))
        ' The per-row costs, 100, 120, 110, 110, are each movement's own cost rather than the
        ' running average shown in the valued kardex.
        f.Close()
    End Sub

    <Fact>
    Public Sub KardexPorPedimentoTraeElArticuloDeLaEmpresaYSuReporte()
        Dim f = CType(Abre("Reportes", "Kardex por pedimento"), frmKardexPedimentoArticulo)
        f.txt_Articulo.Text = "900001"
        Programa.Responde()
        ' The LostFocus handler is invoked by name with the text box as sender. This is what fills
        ' the article's name from code 900001, and no message may be raised while doing so.
        Invoca(f, "txtArticulo_LostFocus", f.txt_Articulo, EventArgs.Empty)
        Assert.Empty(Programa.Mensajes)
        Assert.Equal("ACEITE HIDRAULICO 19L", f.txtNombreArticulo.Text)
        f.txtPedimento.Text = "24-47-3001-4000123"
        Kardex2024(f, "MATRIZ")
        ' With the pedimento filter, only that pedimento's quantities count, which gives 5 on row
        ' 2.
        Assert.Equal(5D, CDec(Celda(f.GridKardex, 2, "ColExistencia")))
        f.DpFechaIni.Value = New Date(2024, 2, 1)
        Dim r = Reporte(f)
        Assert.Equal("SALINI", CStr(r.Rows(0)("Tipo")))
        ' From 1 February, the opening row carries the 10 that January's entry of this pedimento
        ' left.
        Assert.Equal(10D, CDec(r.Rows(0)("Existencia")))
        ' Monthly, January 2024 opens empty, so its entry of 10 leaves 10.
        f.ChkMensual.Checked = True
        f.CmbEjercicio.Value = 2024
        f.CmbPeriodo.Text = "ENERO"
        Clic(f, "CmdRefrescar")
        ' Row 0 is the empty January opening, so row 1, the entry of 10, shows 10.
        Assert.Equal(10D, CDec(Celda(f.GridKardex, 1, "ColExistencia")))
        ' Its report opens on the last day of the December before.
        Assert.Equal("2023/12/31", CStr(Reporte(f).Rows(0)("Fecha")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExistenciasPorPedimentoConLosNombresDelCatalogo()
        Dim f = CType(Abre("Reportes", "Existencias por pedimento"), frmExistenciasxPedimento)
        Programa.Responde()
        ' A refresh with no filter set must raise no message. The grid is then searched for the
        ' full pedimento number.
        Clic(f, "CmdRefrescar")
        Assert.Empty(Programa.Mensajes)
        Dim g = f.Grid
        Dim fila = Enumerable.Range(0, g.Rows.Count).First(Function(i) Celda(g, i, "ColPedimento") = "24-47-3001-4000123")
        Assert.Equal("900001", Celda(g, fila, "ColArticulo"))
        ' The division, department and family columns hold catalog names, not codes.
        Assert.Equal({"LUBRICANTES", "ACEITES", "HIDRAULICOS"}, {Celda(g, fila, "Col_Division"), Celda(g, fila, "Col_Depto"), Celda(g, fila, "Col_Familia")})
        ' The report holds the rows of the grid's filters.
        f.txtPedimento.Text = "4000123"
        ' Only the tail of the pedimento number is typed. The Contains check below shows that a
        ' partial text still matches the full number, and that the report follows the filtered
        ' grid row for row.
        Clic(f, "CmdRefrescar")
        Dim r = Reporte(f)
        Assert.Equal(Enumerable.Range(0, g.Rows.Count).Select(Function(i) Celda(g, i, "ColPedimento")), r.Rows.Cast(Of DataRow).Select(Function(x) Trim(CStr(x("Pedimento")))))
        Assert.Contains("24-47-3001-4000123", r.Rows.Cast(Of DataRow).Select(Function(x) Trim(CStr(x("Pedimento")))))
        f.Close()
    End Sub

    <Fact>
    Public Sub LentoMovimientoMuestraLoQueNoSaleDesdeHaceMeses()
        Dim f = CType(Abre("Reportes", "Artículos de lento movimiento"), FrmArticulosLentoMvto)
        f.CmbSucursal.Text = "MATRIZ"
        ' The span is the last exit date of 30 June 2024 with 180 days. 900002 must be listed and
        ' 900001, which had an exit in 2024, must not.
        f.DpFechaUltSal.Value = New Date(2024, 6, 30)
        f.txtDiasAlm.Text = "180"
        Clic(f, "CmdRefrescar")
        Dim arts = Enumerable.Range(0, f.Grid.Rows.Count).Select(Function(i) Celda(f.Grid, i, "ColArticulo")).ToList
        Assert.Contains("900002", arts)
        Assert.DoesNotContain("900001", arts)
        ReporteTraeLaRejilla(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub SinMovimientoMuestraLoQueNuncaSalio()
        Dim f = CType(Abre("Reportes", "Artículos sin movimiento"), FrmArticulosSinMovto)
        f.CmbSucursal.Text = "MATRIZ"
        ' Only the branch is set here, with no dates. 900003 must be listed and 900001, which had
        ' an exit, must not.
        Clic(f, "CmdRefrescar")
        Dim arts = Enumerable.Range(0, f.Grid.Rows.Count).Select(Function(i) Celda(f.Grid, i, "ColArticulo")).ToList
        Assert.Contains("900003", arts)
        Assert.DoesNotContain("900001", arts)
        ReporteTraeLaRejilla(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub MaximosYMinimosSumaLasVentasDelAnio()
        Dim f = CType(Abre("Reportes", "Máximos y mínimos"), FrmMaxMin)
        f.CmbEjercicio.Value = 2024
        f.CmbSucursal.Text = "MATRIZ"
        ' The division combo has no TODOS here: the seeded articles are in division D90.
        Ctl(Of ComboBox)(f, "CboDivisionConsulta").SelectedValue = "D90"
        f.txtDiasGracia.Text = "30"
        Clic(f, "CmdRefrescar")
        Dim fila = Enumerable.Range(0, f.Grid.Rows.Count).First(Function(i) Celda(f.Grid, i, "ColArticulo") = "900001")
        ' 900001 sold 5 units in 2024, the single exit of the seed.
        Assert.Equal(5D, CDec(Celda(f.Grid, fila, "ColVentas")))
        ' Maximo is the daily sale (5 / 12 / 30) times 30 receiving days plus 30 grace days.
        Assert.Equal(0.83D, CDec(Celda(f.Grid, fila, "ColMax")))
        ReporteTraeLaRejilla(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub ExistenciasSinInventarioCambiaElArancelQueMuestra()
        Dim f = CType(Abre("Reportes", "Existencias de artículos sin inventario"), frmExistenciasSinInv)
        f.CmbSucursal.Text = "MATRIZ"
        Programa.Responde()
        Clic(f, "CmdRefrescar")
        Assert.Empty(Programa.Mensajes)
        ' Fila returns the row index of SI0001, which the double-click below targets.
        Dim Renglon = Fila(f.Grid, "ColArticulo", "SI0001")
        Assert.Equal("C-01", Celda(f.Grid, Renglon, "ColArancel"))
        ReporteTraeLaRejilla(f)
        ' The user double-clicks the Arancel, confirms and types the new one: the grid shows it.
        Programa.Responde("Yes", "OK")
        ' Inside the dialog, the first TextBox gets the new Arancel and the dialog's AcceptButton
        ' is clicked. The Yes and OK answers queued before cover the confirmation and the notice
        ' around it.
        Programa.AlMostrar = Sub(d)
                                 d.Controls.OfType(Of TextBox).First().Text = "C-02"
                                 d.AcceptButton.PerformClick()
                             End Sub
        ClicCelda(f.Grid, "CellDoubleClick", "ColArancel", Renglon)
        Programa.AlMostrar = Nothing
        ' The row is looked up again rather than reusing Renglon, since the grid may have been
        ' reloaded after saving. The database check then proves the change was stored, not only
        ' shown.
        Assert.Equal("C-02", Celda(f.Grid, Fila(f.Grid, "ColArticulo", "SI0001"), "ColArancel"))
        Assert.Equal("C-02", CStr(Programa.Valor("SELECT Arancel FROM ExistenciasSinInv WHERE Id_Empresa = 'EAGLE' AND Id_Sucursal = 'MATRIZ' AND Articulo = 'SI0001'")))
        ' The seed value is put back so other tests find C-01.
        Programa.Valor("UPDATE ExistenciasSinInv SET Arancel = 'C-01' WHERE Articulo = 'SI0001'")
        f.Close()
    End Sub

    <Fact>
    Public Sub ExistenciasPorSucursalReportaLoQueMuestra()
        Dim f = CType(Abre("Reportes", "Existencias por sucursal"), frmExistenciasxSucxPedimento)
        f.CmbSucursal.Text = "MATRIZ"
        Programa.Responde()
        ' A refresh filtered to MATRIZ must raise no message. The report is then compared row for
        ' row with the grid.
        Clic(f, "CmdRefrescar")
        Assert.Empty(Programa.Mensajes)
        Dim arts = Enumerable.Range(0, f.Grid.Rows.Count).Select(Function(i) Celda(f.Grid, i, "ColArticulo")).ToList
        Assert.Contains("900001", arts)
        ReporteTraeLaRejilla(f)
        f.Close()
    End Sub

    <Fact>
    Public Sub ArticulosEnTransitoMuestraElEnvioSinRecibir()
        Dim f = CType(Abre("Reportes", "Artículos en tránsito"), FrmArticulosEnTransito)
        Clic(f, "cmdRefrescar")
        ' RPK0000004, the transfer of 3 units to SALTILLO, is the first row, because it was sent
        ' and not yet received.
        Assert.Equal("RPK0000004", Celda(f.Grid, 0, "ColMovimiento"))
        Assert.Equal("SALTILLO", Celda(f.Grid, 0, "ColSucursalDes"))
        f.Close()
    End Sub

    <Fact>
    Public Sub MonitorDeCostosComparaExistenciasYKardex()
        Dim f = CType(Abre("Reportes", "Monitor de costos"), frmMonitorCostos)
        f.txt_Articulo.Text = "900001"
        Clic(f, "CmdRefrescar")
        ' The grid must hold at least the four seeded movements. The report then has exactly as
        ' many rows as the grid.
        Assert.True(f.GridKardex.Rows.Count >= 4)
        Dim r = Reporte(f)
        Assert.Equal(f.GridKardex.Rows.Count, r.Rows.Count)
        ' Row 3 holds Saldo 1320, the same 12 × 110 as the valued kardex.
        Assert.Equal(1320D, CDec(r.Rows(3)("Saldo")))
        f.Close()
    End Sub

    <Fact>
    Public Sub RecalcularSaldosRehaceLaExistencia()
        ' The stored stock is spoiled to 99 first. The recalculation for EAGLE and 2024 must
        ' rebuild it from the movements: 10 + 10 − 5 − 3 = 12.
        Programa.Valor("UPDATE Existencias SET Existencia = 99 WHERE Articulo = '900001' AND Tienda = 'MTY'")
        Dim f = CType(Abre("Reportes", "Recalcular saldos de inventario"), FrmRecalculaSaldosInv)
        f.Cbo_id_Empresa.Text = "EAGLE"
        f.Msk_Ejercicio.Text = "2024"
        Programa.Responde()
        Clic(f, "Cmd_Recalcular")
        Assert.Equal(12D, CDec(Programa.Valor("SELECT Existencia FROM Existencias WHERE Articulo = '900001' AND Tienda = 'MTY'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ReprocesoDeExistenciasCuentaElUltimoDiaDelMes()
        ' The entry of 900003 (7 units) moved to the afternoon of January's last day.
        Programa.Valor("UPDATE MovtosInvent SET Fecha = '2024-01-31 15:00' WHERE Movimiento = 'RPK0000007'")
        ' The Finally block puts back the movement's date and the stock of 900003 whatever the
        ' outcome, so later tests see the seed.
        Try
            Dim f = CType(Abre("Reportes", "Reproceso de existencias"), frmReprocesoExistencias)
            f.Cbo_id_Empresa.Text = "EAGLE"
            f.Msk_Ejercicio.Text = "2024"
            f.Msk_Periodo.Text = "ENERO"
            f.Txt_Articulo.Text = "900003"
            Programa.Responde()
            Clic(f, "Cmd_Recalcular")
            ' Moved to 15:00 on 31 January, the entry of 7 still counts in January. A cut-off
            ' taken at midnight of that day would leave it out.
            Assert.Equal(7D, CDec(Programa.Valor("SELECT Existencia FROM Existencias WHERE Articulo = '900003' AND Tienda = 'MTY'")))
            f.Close()
        Finally
            ' The date goes back to its seed value of 20 January, and Existencia and Disponible
            ' both go back to 7.
            Programa.Valor("UPDATE MovtosInvent SET Fecha = '2024-01-20 10:00' WHERE Movimiento = 'RPK0000007'")
            Programa.Valor("UPDATE Existencias SET Existencia = 7, Disponible = 7 WHERE Articulo = '900003' AND Tienda = 'MTY'")
        End Try
    End Sub

    <Fact>
    Public Sub RecalcularCostoDeUnMovimientoInformaElMovimientoQueNoExiste()
        ' The wrapper is called directly, without a form. Its first returned value is a code:
        ' non-zero for an unknown movement, "0" on success. Val turns any non-numeric text into 0,
        ' so a text answer would fail the first check.
        Dim r = Conexiones.ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO("MATRIZ", "NOEXISTE")
        Assert.NotEqual(0, CInt(Val(r(0))))
        r = Conexiones.ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO("MATRIZ", "RPK0000002")
        Assert.Equal("0", r(0))
        ' After recalculating from RPK0000002, the later movement RPK0000003 carries the 110
        ' average.
        Assert.Equal(110D, CDec(Programa.Valor("SELECT CostoProm FROM MovtosInventDet WHERE Movimiento = 'RPK0000003'")))
    End Sub

    <Fact>
    Public Sub BitacoraDePipasGuardaLaFotoYSeEliminaConSupervisor()
        ' The form writes and reads its dates as dd/MM/yyyy, the Mexican format it is used in.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        ' No cast is done here. Every control is reached by name through Ctl.
        Dim f = Abre("Reportes", "Bitácora de pipas")
        Clic(f, "CmdNuevo")
        Ctl(Of TextBox)(f, "TxtArticulo").Text = "900001"
        Ctl(Of TextBox)(f, "txtRecPed").Text = "RPK0000002"
        ' An 8×8 bitmap is set, so the width read back from the viewer later proves the stored
        ' photo was returned.
        Ctl(Of PictureBox)(f, "pictureBox1").Image = New Drawing.Bitmap(8, 8)
        ' The boxes' text as the form formats it, thousands separators included.
        Ctl(Of TextBox)(f, "txtLtsFactura").Text = "35,000.00"
        ' 35,000 invoiced and 33,500 calculated give a difference of 33,500 − 35,000 = −1,500,
        ' saved as −1500 in DifCalvsFac.
        Ctl(Of TextBox)(f, "txtLtsCalculados").Text = "33,500.00"
        Ctl(Of TextBox)(f, "txtDifCalcvdFact").Text = "-1,500.000"
        Programa.Responde()
        Clic(f, "CmdAceptar")
        ' The record just saved is taken as the highest Id_Bitacora for RPK0000002 with a photo
        ' and Estatus 1.
        Dim id = CInt(Programa.Valor("SELECT MAX(Id_Bitacora) FROM BitacoraPipas WHERE RecPed = 'RPK0000002' AND Imagen IS NOT NULL AND Estatus = 1"))
        Assert.Equal(-1500D, CDec(Programa.Valor("SELECT DifCalvsFac FROM BitacoraPipas WHERE Id_Bitacora = @p0 AND LtsFactura = 35000", id)))
        Dim g = Ctl(Of DataGridView)(f, "Grid")
        ' Column 0 of the grid holds Id_Bitacora, which is how the saved record's row is found.
        Dim fila = Enumerable.Range(0, g.Rows.Count).First(Function(i) CInt(g.Rows(i).Cells(0).Value) = id)
        ' Ver Foto opens the photo in FrmSelImagen.
        g.CurrentCell = g.Rows(fila).Cells("ColVerFoto")
        Dim Foto As Drawing.Image = Nothing
        Programa.AlMostrar = Sub(m)
                                 Foto = Ctl(Of PictureBox)(m, "pBox").Image
                                 m.Close()
                             End Sub
        ' The content-click handler is invoked directly with the ColVerFoto column index. The
        ' viewer's image is captured in AlMostrar and the viewer is closed so the handler returns.
        Invoca(f, "Grid_CellContentClick", g, New DataGridViewCellEventArgs(g.Columns("ColVerFoto").Index, fila))
        Assert.Equal(8, Foto.Width)
        ' The current cell goes back to column 0 before deleting, so the deletion starts from the
        ' record's row on its id cell.
        g.CurrentCell = g.Rows(fila).Cells(0)
        ' The supervisor SUPER (profile 2, ELIMINAR_BITACORAPIPAS) authorises the deletion.
        Programa.Responde("Yes")
        Programa.AlMostrar = AddressOf AutorizaSupervisor
        Clic(f, "CmdEliminar")
        Programa.AlMostrar = Nothing
        ' Deleting keeps the record and sets its Estatus to 0.
        Assert.Equal(0, CInt(Programa.Valor("SELECT Estatus FROM BitacoraPipas WHERE Id_Bitacora = @p0", id)))
        ' The next new record, saved without a photo, does not take the last one's.
        Clic(f, "CmdNuevo")
        Ctl(Of TextBox)(f, "TxtArticulo").Text = "900001"
        Ctl(Of TextBox)(f, "txtRecPed").Text = "RPK0000002"
        Programa.Responde()
        Clic(f, "CmdAceptar")
        ' The new record is taken to be the highest Id_Bitacora, and its Imagen must be NULL. A
        ' photo left over from the previous record would fail this count.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM BitacoraPipas WHERE Id_Bitacora = (SELECT MAX(Id_Bitacora) FROM BitacoraPipas) AND Imagen IS NULL")))
        f.Close()
    End Sub

    <Fact>
    Public Sub BitacoraDePipasSeModificaConSusCantidades()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f = Abre("Reportes", "Bitácora de pipas")
        Clic(f, "CmdRefrescar")
        Dim g = Ctl(Of DataGridView)(f, "Grid")
        ' First selects the row whose id is 1; it throws if the seed has no such record.
        g.CurrentCell = g.Rows(Enumerable.Range(0, g.Rows.Count).First(Function(i) CInt(g.Rows(i).Cells(0).Value) = 1)).Cells(0)
        Programa.Responde()
        Programa.AlMostrar = AddressOf AutorizaSupervisor
        ' The supervisor's authorisation is given inside AlMostrar for the modify action, and the
        ' hook is reset once it returns.
        Clic(f, "CmdModificar")
        Programa.AlMostrar = Nothing
        ' The record comes back as "30,000.00"; the physical litres are typed anew.
        Ctl(Of TextBox)(f, "txtLtosFisicos").Text = "29,950.50"
        ' The Yes answer confirms the save. The check below shows LtsFactura stays 30000 parsed
        ' from "30,000.00" and LtsFisicos becomes 29950.5.
        Programa.Responde("Yes")
        Clic(f, "CmdAceptar")
        Assert.Equal({30000D, 29950.5D}, {CDec(Programa.Valor("SELECT LtsFactura FROM BitacoraPipas WHERE Id_Bitacora = 1")), CDec(Programa.Valor("SELECT LtsFisicos FROM BitacoraPipas WHERE Id_Bitacora = 1"))})
        f.Close()
    End Sub

    ' ---------------------------------------------------------------- service dashboards, purchasing, transit and SLA

    <Fact>
    Public Sub DashboardGlobalDaNeSeFillRateYOtifDelSeed()
        Dim f = Abre("Servicio y compras", "Dashboard global")
        BuscaMarzo2024(f)
        ' 4 invoices: 3 on time, 3 complete, 2 both.
        Assert.Equal((75).ToString("N2") & "%", Ctl(Of Label)(f, "lbl_NeSe").Text)
        ' With 4 invoices, 3 on time and 3 complete each give 3 / 4 = 75%. The expected text is
        ' formatted with N2 under the same thread culture as the form's labels.
        Assert.Equal((75).ToString("N2") & "%", Ctl(Of Label)(f, "lbl_FillRate").Text)
        ' Only 2 of the 4 invoices are both on time and complete, giving 2 / 4 = 50%.
        Assert.Equal((50).ToString("N2") & "%", Ctl(Of Label)(f, "lbl_otif").Text)
        ' DETALLE PEDIDO: one row a line of the 4 invoices.
        Dim d = Modal(f, "ExportarTodos", "dgv_Cabecera")
        ' The detail has one row for each invoice line, so Distinct reduces it to the four
        ' invoices.
        Assert.Equal({"RPF0000001", "RPF0000003", "RPF0000004", "RPF0000005"}, d.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("Movimiento").Value)).Distinct())
        f.Close()
    End Sub

    <Fact>
    Public Sub DashboardPorSucursalDaUnRenglonPorSucursal()
        Dim f = Abre("Servicio y compras", "Dashboard por sucursal")
        BuscaMarzo2024(f)
        Dim g = Ctl(Of DataGridView)(f, "dgv_Cabecera")
        ' March's search gives exactly two branches. Row 1 is SALTILLO at 100 NeSe, and the
        ' Button2 detail spans four distinct movements.
        Assert.Equal(2, g.Rows.Count)
        Assert.Equal("SALTILLO", Convert.ToString(g.Rows(1).Cells("Sucursal").Value))
        Assert.Equal(100D, CDec(g.Rows(1).Cells("NeSe").Value))
        Assert.Equal(4, Modal(f, "Button2", "dgv_Cabecera").Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells("Movimiento").Value).Distinct().Count())
        f.Close()
    End Sub

    <Fact>
    Public Sub SlaPorSucursalYSuDetalle()
        Dim f = Abre("Servicio y compras", "SLA de logística")
        BuscaMarzo2024(f)
        Dim g = Ctl(Of DataGridView)(f, "dgv_Cabecera")
        Assert.Equal(2, g.Rows.Count)
        ' The header's double-click handler is invoked on row 1. It fills Dgv_Detalle with that
        ' branch's invoices, RPF0000004 and RPF0000005.
        Invoca(f, "dgv_Cabecera_CellDoubleClick", g, New DataGridViewCellEventArgs(0, 1))
        Dim d = Ctl(Of DataGridView)(f, "Dgv_Detalle")
        Assert.Equal({"RPF0000004", "RPF0000005"}, Enumerable.Range(0, d.Rows.Count).Select(Function(i) Convert.ToString(d.Rows(i).Cells("Movimiento").Value)))
        ' The invoice's fill-rate modal: 8 of 10 served.
        Dim Surtida As Object = Nothing
        Programa.Responde()
        Programa.AlMostrar = Sub(m)
                                 Surtida = Ctl(Of DataGridView)(m, "dgv_Detalle").Rows(0).Cells("Surtida").Value
                                 m.Close()
                             End Sub
        ' A double-click on the first detail row opens the fill-rate dialog. Its first Surtida
        ' value, 8 of the 10 ordered, is kept in AlMostrar before the dialog is closed.
        Invoca(f, "Dgv_Detalle_CellDoubleClick", d, New DataGridViewCellEventArgs(0, 0))
        Programa.AlMostrar = Nothing
        Assert.Equal(8D, CDec(Surtida))
        f.Close()
    End Sub

    <Fact>
    Public Sub GestionDeComprasListaLosSkuYGuardaDiasDeTransito()
        Dim f = Abre("Servicio y compras", "Gestión de compras")
        Clic(f, "btnBuscar")
        Dim g = Ctl(Of DataGridView)(f, "dgv_Info")
        Dim skus = Enumerable.Range(0, g.Rows.Count).Select(Function(i) Convert.ToString(g.Rows(i).Cells(0).Value)).ToList
        ' The search lists the three seeded SKUs, in this order.
        Assert.Equal({"900001", "900002", "900003"}, skus)
        ' Column 14 is read by index; on the second SKU's row it holds MTO.
        Assert.Equal("MTO", Convert.ToString(g.Rows(1).Cells(14).Value))
        ' TIEMPO REV: the days are saved as every SKU's review time, not as its transit days.
        Dim Transito = Programa.Valor("SELECT DiasTransito FROM alm.ParametrosSKU WHERE Id_Sucursal = '' AND SKU = '900003'")
        ' The dialog opened by Button2 gets 9 in its NumericUpDown and is accepted from within
        ' AlMostrar.
        Programa.Responde()
        Programa.AlMostrar = Sub(m)
                                 Ctl(Of NumericUpDown)(m, "NumericUpDown1").Value = 9
                                 Clic(m, "CmdAceptar")
                             End Sub
        Clic(f, "Button2")
        Programa.AlMostrar = Nothing
        ' The 9 lands in TiempoRev of the row with an empty Id_Sucursal. DiasTransito is compared
        ' with the value read before the dialog, so it must be unchanged.
        Assert.Equal(9, CInt(Programa.Valor("SELECT TiempoRev FROM alm.ParametrosSKU WHERE Id_Sucursal = '' AND SKU = '900003'")))
        Assert.Equal(Transito, Programa.Valor("SELECT DiasTransito FROM alm.ParametrosSKU WHERE Id_Sucursal = '' AND SKU = '900003'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExistenciasVsObjetivoPorSucursal()
        Dim f = Abre("Servicio y compras", "Existencias vs objetivo")
        ' The week is picked by a date in it. Adding class B to the search brings in 900003.
        Ctl(Of DateTimePicker)(f, "dtp_Semana").Value = New Date(2024, 12, 28)
        ' Classes A and B: MATRIZ holds 12 of 900001 (A) and 7 of 900003 (B).
        Ctl(Of CheckBox)(f, "chk_B").Checked = True
        Clic(f, "btnBuscar")
        Dim g = Ctl(Of DataGridView)(f, "dgv_Sucursales")
        Assert.Equal("MATRIZ", Convert.ToString(g.Rows(0).Cells("Sucursal").Value))
        ' MATRIZ totals 12 of 900001 plus 7 of 900003 = 19.
        Assert.Equal(19D, CDec(g.Rows(0).Cells("Existencias").Value))
        f.Close()
    End Sub

    <Fact>
    Public Sub KardexDeTransitoYSeguimientoDePedidos()
        Dim f = Abre("Servicio y compras", "Kardex de tránsito")
        Ctl(Of DateTimePicker)(f, "DpFechaIni").Value = New Date(2024, 1, 1)
        Ctl(Of DateTimePicker)(f, "DpFechaFin").Value = New Date(2024, 12, 31)
        Clic(f, "CmdRefrescar")
        Dim g = Ctl(Of DataGridView)(f, "GridKardex")
        ' Over all of 2024, exactly three kardex rows belong to orders whose Pedido starts with
        ' RPO.
        Assert.Equal(3, g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Convert.ToString(r.Cells("Pedido").Value).StartsWith("RPO")))
        f.Close()
        Dim s = Abre("Servicio y compras", "Seguimiento de pedidos")
        Ctl(Of DateTimePicker)(s, "dtp_Inicio").Value = New Date(2024, 1, 1)
        Ctl(Of DateTimePicker)(s, "dtp_Fin").Value = New Date(2024, 12, 31)
        Clic(s, "CmdRefrescar")
        Dim p = Ctl(Of DataGridView)(s, "dgv_TPedidos")
        ' Column 0 holds the tracking number; two orders are listed, TRK-001 then TRK-002.
        Assert.Equal({"TRK-001", "TRK-002"}, Enumerable.Range(0, p.Rows.Count).Select(Function(i) Convert.ToString(p.Rows(i).Cells(0).Value)))
        ' Received with no estimated arrival: the bar runs the 5 days from order to reception.
        Programa.Valor("UPDATE Pedidos SET FechaEstimada = NULL WHERE Rastreo = 'TRK-001'")
        Clic(s, "CmdRefrescar")
        ' The row click, invoked directly on row 0, is what sets the arrival progress bar. The
        ' estimated date is restored right after the click, before the assertion, so the seed is
        ' back even if the check fails.
        Invoca(s, "dgv_TPedidos_CellClick", p, New DataGridViewCellEventArgs(0, 0))
        Programa.Valor("UPDATE Pedidos SET FechaEstimada = '2024-01-08' WHERE Rastreo = 'TRK-001'")
        Assert.Equal(5, Ctl(Of ProgressBar)(s, "pgbar_llegada").Value)
        s.Close()
    End Sub

    <Fact>
    Public Sub ImportarParametrosRechazaElRenglonMaloYCargaLosBuenos()
        Dim f = Abre("Servicio y compras", "Importar parámetros de inventario")
        ' Every FrmSKUIncorrectos window shown during an import is collected here for the checks
        ' after it.
        Dim Rechazos As New List(Of Form)
        ' Importar: the workbook is picked in the form's file dialog and read from its first sheet.
        Dim Importa = Sub(Renglones As Object()())
                          Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), "calvatix_parametros.xlsx")
                          ' Any earlier workbook is deleted first. ExcelPackage opens an existing
                          ' file, and adding Hoja1 to it again would fail on the duplicate sheet
                          ' name.
                          If IO.File.Exists(Archivo) Then IO.File.Delete(Archivo)
                          Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Archivo))
                              Dim Hoja = Paquete.Workbook.Worksheets.Add("Hoja1")
                              ' The header row is written at A1 with the same six titles the
                              ' import reads, followed by the given rows.
                              Hoja.Cells(1, 1).LoadFromArrays({New Object() {"SUCURSAL", "SKU", "NUEVA ASIGNACION", "ESTATUS ASIGNACION", "INV MINIMO", "ESTATUS INV MIN"}}.Concat(Renglones))
                              Paquete.Save()
                          End Using
                          Programa.Responde()
                          ' The rejection window is kept and closed. Any other form shown is taken
                          ' as the file dialog, which EligeArchivo points at the new workbook.
                          Programa.AlMostrar = Sub(m)
                                                   If TypeOf m Is FrmSKUIncorrectos Then
                                                       Rechazos.Add(m)
                                                       m.Close()
                                                   Else
                                                       EligeArchivo(m, Archivo)
                                                   End If
                                               End Sub
                          Clic(f, "cmdImportar")
                          Programa.AlMostrar = Nothing
                      End Sub
        ' One valid row and one with the unknown SKU 999999 are loaded together.
        Importa({New Object() {"SALTILLO", "900003", "B", "ACTIVO", 3, "ACTIVO"}, New Object() {"SALTILLO", "999999", "A", "ACTIVO", 1, "ACTIVO"}})
        Assert.Contains("Se encontraron ->SKU<- incorrectos.", Programa.Mensajes)
        ' Single requires exactly one rejection window, whose first reason is SKU NO EXISTE.
        Assert.Equal("SKU NO EXISTE", CType(Rechazos.Single(), FrmSKUIncorrectos).DT.Rows(0)("Motivo"))
        ' A second import with only the valid row is then checked and loaded. InvMinimo for
        ' SALTILLO and 900003 becomes 3.
        Importa({New Object() {"SALTILLO", "900003", "B", "ACTIVO", 3, "ACTIVO"}})
        Programa.Responde()
        Clic(f, "CmdRevisar")
        Assert.Contains("Se realizo la carga correctamente.", Programa.Mensajes)
        Assert.Equal(3D, CDec(Programa.Valor("SELECT InvMinimo FROM alm.ParametrosSKU WHERE Id_Sucursal = 'SALTILLO' AND SKU = '900003'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub LaValidacionDeParametrosRechazaLaSucursalQueNoExiste()
        ' Every column is text, as read from a sheet, including INV MINIMO.
        Dim t As New DataTable
        For Each c In {"SUCURSAL", "SKU", "NUEVA ASIGNACION", "ESTATUS ASIGNACION", "INV MINIMO", "ESTATUS INV MIN"}
            t.Columns.Add(c)
        Next
        t.Rows.Add("MATRIZ", "900001", "A", "ACTIVO", "5", "ACTIVO")
        t.Rows.Add("CHIHUAHUA", "900003", "B", "ACTIVO", "2", "ACTIVO")
        ' The procedure alm.ValidarParametrosSKU is called directly with the table as @Table, @opc
        ' 2, and @iError and @msg starting at 0 and an empty string. The rows it returns are the
        ' rejected ones.
        Dim r = New GeneralNivelesInventario().GetConsultaSP(New Dictionary(Of String, Object) From {
            {"nameProcedure", "alm.ValidarParametrosSKU"}, {"@Table", t}, {"@opc", 2}, {"@iError", 0}, {"@msg", ""}})
        ' Only the CHIHUAHUA row comes back; the MATRIZ row with the seeded SKU 900001 passes.
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal("CHIHUAHUA", Convert.ToString(r.Rows(0)("SUCURSAL")))
    End Sub

End Class
