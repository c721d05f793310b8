''' <summary>
''' Delivery orders, invoice delivery tracking, drivers and the delivery cost and period
''' reports, each job driven through the forms' own code as the Reparto menu opens them.
''' The message boxes and dialogs the jobs raise are answered by Programa's timer.
''' </summary>
Public Class RepartoOrdenesTests
    Implements IDisposable

    ''' <summary>The forms write and read dates as dd/MM/yyyy, as under the company's culture (es-MX).</summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Programa.Principal()
        ' The company id is set after Programa.Principal so that it replaces whatever Principal
        ' leaves there, and the forms opened by the test read EAGLE.
        NetVariables.Glb_Id_Empresa = "EAGLE"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test, so every test starts with no windows left open;
        ' Reporte's Last() depends on that.
        Programa.CierraVentanas()
    End Sub

    ' ---- helpers -------------------------------------------------------------------------------

    Private Shared Function Reporte() As FrmReporte
        ' Returns the most recently opened report window. Last() throws InvalidOperationException
        ' when none is open, so this is called only right after the print button has raised one.
        Return Application.OpenForms.OfType(Of FrmReporte).Last()
    End Function

    ' ---- delivery orders -----------------------------------------------------------------------

    <Fact>
    Public Sub OrdenDeRepartoConDosFacturasKilometrajeEntregaEImpresion()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Ordenes de Reparto"), frmOrdenReparto)
        Programa.Clic(f, "cmdNuevo")
        f.cboSucursal.Text = "MATRIZ"
        Dispara(f.cboSucursal, "LostFocus", EventArgs.Empty)
        f.cboRepartidor.SelectedValue = "R01"
        f.cmbVehiculoSeleccionado.SelectedValue = 1
        ' The answer is queued before the click because the message box is modal: the click does
        ' not return until Programa's timer answers it.
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        ' The order number exists only once CmdAceptar has saved the order; it keys every later
        ' query and grid lookup.
        Dim orden = f.txtOrden.Text
        Assert.Equal("CAPTURA", Programa.Valor("SELECT Estatus FROM Alm_OrdenesReparto WHERE Orden = @p0", orden))

        ' Two pending invoices, picked in frmSelFacturasPendEntrega and added to the detail.
        Dim movs As New List(Of String)
        For i = 0 To 1
            ' n copies i for each pass, so each lambda sees its own pass's row rather than the
            ' shared loop variable.
            Dim n = i
            ' AlMostrar handles the next form shown. Here it clicks row n of the pending list,
            ' records that movement and accepts, so the first pass takes row 0 and the second
            ' takes row 1.
            Programa.AlMostrar = Sub(d)
                                     Dim sel = DirectCast(d, frmSelFacturasPendEntrega)
                                     ClicCelda(sel.Grid, "CellClick", "ColMovimiento", n)
                                     movs.Add(CStr(sel.Grid.Rows(n).Cells("ColMovimiento").Value))
                                     Programa.Clic(sel, "cmdAceptar")
                                 End Sub
            Programa.Clic(f, "btnSelFactura")
            ' The picked movement must reach txtMovimiento before BtnAgregarMO moves it into
            ' GridMO.
            Assert.Equal(movs.Last, f.txtMovimiento.Text)
            Programa.Clic(f, "BtnAgregarMO")
        Next
        Assert.Equal(2, f.GridMO.Rows.Count)
        ' Sorted by movement so that the second invoice shows first, the selected one is removed; then added back.
        f.GridMO.Sort(f.GridMO.Columns("ColMovimientoDet"), If(String.Compare(movs(1), movs(0)) > 0, ComponentModel.ListSortDirection.Descending, ComponentModel.ListSortDirection.Ascending))
        f.GridMO.CurrentCell = f.GridMO.Rows(0).Cells("ColMovimientoDet")
        ' BtnEliminarMO removes the current row, which is movs(1), so only movs(0) remains.
        Programa.Clic(f, "BtnEliminarMO")
        Assert.Equal({movs(0)}, f.GridMO.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("ColMovimientoDet").Value)).ToArray)
        Programa.AlMostrar = Sub(d)
                                 Dim sel = DirectCast(d, frmSelFacturasPendEntrega)
                                 ' This time the row is found by its movement value rather than by
                                 ' position.
                                 ClicCelda(sel.Grid, "CellClick", "ColMovimiento", Fila(sel.Grid, "ColMovimiento", movs(1)))
                                 Programa.Clic(sel, "cmdAceptar")
                             End Sub
        Programa.Clic(f, "btnSelFactura")
        Programa.Clic(f, "BtnAgregarMO")
        Assert.Equal(2, f.GridMO.Rows.Count)
        ' Two message boxes are expected in this order when saving the detail.
        Programa.Responde("Yes", "OK")
        Programa.Clic(f, "CmdAceptar")
        ' Saving links both invoices to the order through facturas.OrdenReparto.
        Assert.Equal(2L, CLng(Programa.Valor("SELECT COUNT(*) FROM facturas WHERE OrdenReparto = @p0", orden)))

        ' Odometer at departure, sent out (ColAccion), odometer at return, delivered (ColAccion):
        ' the list's buttons, the odometer through frmCapturaKm.
        f.CboEstatusConsulta.Text = "TODOS"
        Programa.Clic(f, "cmdRefrescar")
        ' Each step is "column:value" and the order matters: departure km, then send, then return
        ' km, then finish.
        For Each paso In {"ColKm_Salida:1000", "ColAccion:ENVIAR", "ColKm_Regreso:1085", "ColAccion:FINALIZAR"}
            Dim col = paso.Split(":"c)(0), valor = paso.Split(":"c)(1)
            ' The row is looked up again on each step rather than kept from an earlier one.
            Dim r = Fila(f.GridGral, "ColOrden", orden)
            If col = "ColAccion" Then
                ' For action steps, the button cell must first show the expected action, ENVIAR
                ' and then FINALIZAR, and a single Yes confirms it.
                Assert.Equal(valor, CStr(f.GridGral.Rows(r).Cells(col).Value))
                Programa.Responde("Yes")
            Else
                ' For odometer steps, frmCapturaKm is filled with the value and accepted, and two
                ' OK answers are queued for the messages that follow.
                Programa.Responde("OK", "OK")
                Programa.AlMostrar = Sub(d)
                                         Dim cap = DirectCast(d, frmCapturaKm)
                                         cap.txt_Km.Text = valor
                                         Programa.Clic(cap, "CmdAceptar")
                                     End Sub
            End If
            ClicCelda(f.GridGral, "CellContentClick", col, r)
            ' Programa.Mensajes collects the texts of the answered message boxes; none may begin
            ' with Error.
            Assert.DoesNotContain(Programa.Mensajes, Function(m) m.StartsWith("Error"))
        Next
        Assert.Equal(1000D, CDec(Programa.Valor("SELECT Km_Salida FROM Alm_OrdenesReparto WHERE Orden = @p0", orden)))
        Assert.Equal(1085D, CDec(f.GridGral.Rows(Fila(f.GridGral, "ColOrden", orden)).Cells("ColKm_Regreso").Value))
        Assert.Equal("FINALIZADO", Programa.Valor("SELECT Estatus FROM Alm_OrdenesReparto WHERE Orden = @p0", orden))
        ' Finishing the order marks its invoices ENTREGADA; movs(0) is checked as one of them.
        Assert.Equal("ENTREGADA", Programa.Valor("SELECT Estatus_Reparto FROM facturas WHERE Movimiento = @p0", movs(0)))

        ' Print: the report gets one line an invoice.
        f.GridGral.CurrentCell = f.GridGral.Rows(Fila(f.GridGral, "ColOrden", orden)).Cells("ColOrden")
        ' Yes answers the question the detailed print raises before the report opens.
        Programa.Responde("Yes")
        Programa.Clic(f, "CmdReporteDetallado")
        ' The rows behind the Crystal ReportDocument are read directly. Both invoices must appear,
        ' sorted by movement, one row each.
        Dim datos = DirectCast(DirectCast(Reporte().Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
        Assert.Equal(movs.OrderBy(Function(x) x).ToArray, datos.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Movimiento"))).ToArray)
        Reporte().Close()
    End Sub

    <Fact>
    Public Sub ElKilometrajeDeRegresoMenorAlDeSalidaSeRechaza()
        ' The order is created through the stored function instead of the form, so the test only
        ' needs frmCapturaKm.
        Dim orden = CStr(Programa.Valor("SELECT (alm_sp_generaordenreparto(id_empresa => 'EAGLE', id_sucursal => 'MATRIZ', fecha => '2026/01/05 10:00:00', tipo => 'URGENTE', id_repartidor => 'R02', id_vehiculo => 2)).orden"))
        ' Departure km 500 is recorded with type 'S'; the return below must not go under it.
        Programa.Valor("SELECT alm_sp_registrakm_ordenreparto(id_empresa => 'EAGLE', orden => @p0, km => 500, tipo => 'S')", orden)
        ' Reset to 0, so a 0 afterwards shows the capture form did not flag the grid for refresh.
        NetVariables.iActualizaGrid = 0
        ' This is the My.Forms default instance, shown directly rather than opened from the menu.
        Dim cap = Global.calvaTix.My.MyProject.Forms.frmCapturaKm
        cap.Show()
        cap.txtMovimiento.Text = orden
        cap.txtTipo.Text = "E"
        ' 400 is less than the 500 departure, so the capture must be refused.
        cap.txt_Km.Text = "400"
        Programa.Responde("OK", "OK")
        Programa.Clic(cap, "CmdAceptar")
        Assert.Equal(0, NetVariables.iActualizaGrid)
        Assert.Contains(Programa.Mensajes, Function(m) m.Contains("No fue posible"))
        ' Km_Regreso stays NULL: nothing was saved.
        Assert.True(IsDBNull(Programa.Valor("SELECT Km_Regreso FROM Alm_OrdenesReparto WHERE Orden = @p0", orden)))
        cap.Close()
    End Sub

    ' ---- invoice delivery tracking -------------------------------------------------------------

    <Fact>
    Public Sub FacturaEntregadaAlClienteYRelacionDeDocumentos()
        ' RP0005 is reset first so the test does not depend on what earlier tests left on that
        ' invoice.
        Programa.Valor("UPDATE facturas SET iCliente = 0, iR_Fac_Alm = 0, Estatus_Reparto = 'PROCESO' WHERE Movimiento = 'RP0005'")
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Facturas en Reparto"), frmFacturasRepartoA)
        ' While the goods are on the delivery route, the printed document's receipt is refused.
        Programa.Valor("UPDATE facturas SET iReparto = 1 WHERE Movimiento = 'RP0005'")
        Programa.Clic(f, "cmdRefrescar")
        Programa.Responde("OK", "OK")
        ClicCelda(f.Grid, "CellContentClick", "Col_R_Fac_Alm", Fila(f.Grid, "ColMovimiento", "RP0005"))
        Assert.Contains(Programa.Mensajes, Function(m) m.Contains("una vez en Reparto"))
        Assert.Equal(0, CInt(Programa.Valor("SELECT iR_Fac_Alm FROM facturas WHERE Movimiento = 'RP0005'")))
        ' The flag is cleared and the grid refreshed, so the next receipt click is accepted.
        Programa.Valor("UPDATE facturas SET iReparto = 0 WHERE Movimiento = 'RP0005'")
        Programa.Clic(f, "cmdRefrescar")
        ' The printed document of RP0005 reaches the warehouse, then the goods the customer.
        Programa.Responde("OK")
        ClicCelda(f.Grid, "CellContentClick", "Col_R_Fac_Alm", Fila(f.Grid, "ColMovimiento", "RP0005"))
        Programa.Responde("OK")
        ClicCelda(f.Grid, "CellContentClick", "ColCliente", Fila(f.Grid, "ColMovimiento", "RP0005"))
        ' Both the table and the grid cell must show the customer delivery.
        Assert.Equal(1, CInt(Programa.Valor("SELECT iCliente FROM facturas WHERE Movimiento = 'RP0005'")))
        Assert.True(CBool(f.Grid.Rows(Fila(f.Grid, "ColMovimiento", "RP0005")).Cells("ColCliente").Value))

        ' The day's hand-over list holds it.
        f.chk_RptImp.Checked = True
        f.dpFecha.Value = Date.Today
        Programa.Responde("Yes")
        Programa.Clic(f, "btn_ImpDocAlmFac")
        Dim datos = DirectCast(DirectCast(Reporte().Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
        Assert.Contains("RP0005", datos.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Movimiento"))))
        Reporte().Close()
    End Sub

    <Fact>
    Public Sub FacturaEntregadaSeDesmarcaConAutorizacionDelSupervisor()
        ' The invoice starts as already delivered, so the click below unmarks it.
        Programa.Valor("UPDATE facturas SET iCliente = 1, Estatus_Reparto = 'ENTREGADA' WHERE Movimiento = 'RP0005'")
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Facturas en Reparto"), frmFacturasRepartoA)
        Programa.Clic(f, "cmdRefrescar")
        Programa.Responde("OK", "OK")
        ' The form shown on unmarking is handled by AutorizaSupervisor.
        Programa.AlMostrar = AddressOf AutorizaSupervisor
        ClicCelda(f.Grid, "CellContentClick", "ColCliente", Fila(f.Grid, "ColMovimiento", "RP0005"))
        Assert.Equal(0, CInt(Programa.Valor("SELECT iCliente FROM facturas WHERE Movimiento = 'RP0005'")))
        Assert.False(CBool(f.Grid.Rows(Fila(f.Grid, "ColMovimiento", "RP0005")).Cells("ColCliente").Value))
    End Sub

    <Fact>
    Public Sub RefrescarLasFacturasEnRepartoNoDejaSuLecturaAbierta()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Facturas en Reparto"), frmFacturasRepartoA)
        Programa.Clic(f, "cmdRefrescar")
        ' The branch chosen after the refresh gives the driver list its own drivers only.
        f.CboSucursalConsulta.Text = "SALTILLO"
        Assert.Equal({"TODOS", "PEDRO RUIZ (REPARTO)"}, f.CboRepartidor.Items.Cast(Of Object).Select(Function(x) f.CboRepartidor.GetItemText(x)).ToArray)
        ' The connection's own list of the readers still open on it.
        Dim interna = GetType(SqlClient.SqlConnection).GetProperty("InnerConnection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Conexiones.Glb_cnnServer)
        Assert.Null(interna.GetType().GetMethod("FindLiveReader", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(interna, {Nothing}))
    End Sub

    ' ---- drivers -------------------------------------------------------------------------------

    <Fact>
    Public Sub AltaYBajaDeRepartidor()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Repartidores"), frmAbc_Repartidores)
        Programa.Clic(f, "cmdNuevo")
        f.TxtId_Empleado.Text = "805"
        f.TxtNomEmpleado.Text = "MARIO DIAZ (ALMACEN)"
        f.TxtEmail.Text = "mdiaz@eagle.example"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        ' The new driver's code A05 is found in the grid right after saving, and r keeps that row
        ' for the deletion.
        Dim r = Fila(f.Grid, "ColCodigo", "A05")
        ' Saving records employee 805 as an ACTIVO REPARTIDOR in Cat_Tipo_Empleado.
        Assert.Equal(1L, CLng(Programa.Valor("SELECT COUNT(*) FROM Cat_Tipo_Empleado WHERE Id_Empleado = 805 AND Tipo = 'REPARTIDOR' AND Estatus = 'ACTIVO'")))

        f.Grid.CurrentCell = f.Grid.Rows(r).Cells("ColCodigo")
        Programa.Responde("OK")
        ' Deleting leaves no active REPARTIDOR row for 805, and A05 disappears from the grid.
        Programa.Clic(f, "cmdEliminar")
        Assert.Equal(0L, CLng(Programa.Valor("SELECT COUNT(*) FROM Cat_Tipo_Empleado WHERE Id_Empleado = 805 AND Tipo = 'REPARTIDOR' AND Estatus = 'ACTIVO'")))
        ' Codes are trimmed before comparison.
        Assert.DoesNotContain(f.Grid.Rows.Cast(Of DataGridViewRow), Function(x) Trim(CStr(x.Cells("ColCodigo").Value)) = "A05")
    End Sub

    ' ---- delivery reports ----------------------------------------------------------------------

    <Fact>
    Public Sub ReporteDeCostosDeZonaASucursalSalidaFacturaYArticulos()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Reporte de Costos de Reparto"), frmReparto)
        f.ChkRegiones.Checked = True
        f.ChkZonas.Checked = True
        f.ChkSucursales.Checked = True
        ' The seeded trips' day only: the other tests' trips of today stay out of the sums.
        f.dtFechaInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' Start and end are the same day, the first of the month.
        f.dtFechaFin.Value = f.dtFechaInicio.Value
        ' The form's buttons have no names: Buscar is found by its caption.
        CType(f.FrameAcciones.Controls.Cast(Of Control).First(Function(c) c.Text = "&Buscar"), IButtonControl).PerformClick()
        ' DoEvents lets the messages queued by the search be processed before the grids are read.
        Application.DoEvents()
        Dim z1 = Fila(f.dgvZonas, "DgvZonasRepartoIdZona", "Z1")
        ' Trips 9001 (120 km, 15 units: 360 fuel + 450 wage + 150 other) and 9002 (60 km, 6 units: 240 + 420).
        Assert.Equal(1620D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasRepartoCosto").Value))
        Assert.Equal(21D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasRepartoTotalUnidades").Value))
        Assert.Equal(5D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasUnidadesLincoln").Value))

        ' The double-clicks drill down one level each: zone, branch, trip, invoice.
        ClicCelda(f.dgvZonas, "CellDoubleClick", "DgvZonasRepartoIdZona", z1)
        Assert.Equal("MATRIZ", Trim(CStr(f.dgvSucursales.Rows(0).Cells("DgvEntregasSucSucursal").Value)))
        ClicCelda(f.dgvSucursales, "CellDoubleClick", "DgvEntregasSucSucursal", 0)
        Dim s = Fila(f.dgvDetalleSucursal, "DgvDetalleIdSalida", "9001")
        ' 960 is trip 9001's share of the zone total worked out above.
        Assert.Equal(960D, CDec(f.dgvDetalleSucursal.Rows(s).Cells("DgvDetalleCostoTotal").Value))
        ClicCelda(f.dgvDetalleSucursal, "CellDoubleClick", "DgvDetalleIdSalida", s)
        Assert.Equal({"RP0101", "RP0102"}, f.dgvFacturas.Rows.Cast(Of DataGridViewRow).Select(Function(x) Trim(CStr(x.Cells("DgvFacturasMovimiento").Value))).ToArray)
        ClicCelda(f.dgvFacturas, "CellDoubleClick", "DgvFacturasMovimiento", 0)
        Assert.Equal("RP0101", f.lblDetalleMovimiento.Text.Trim)
        Assert.Equal(10D, CDec(f.dgvArticulos.Rows(0).Cells("DgvArticulosCantidadProgramada").Value))
        ' Opening an invoice's articles also switches SSTab to the invoice-detail tab.
        Assert.Same(f.TabDetalleFacturaSalida, f.SSTab.SelectedTab)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReporteDePeriodosDeEntregaMarcaLasFacturasTarde()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Reporte de Periodos de Entrega"), frmReportePeriodosEntrega)
        f.ChkRegiones.Checked = True
        f.ChkZonas.Checked = True
        f.ChkSucursales.Checked = True
        f.dtFechaInicio.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        f.dtFechaFin.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' Unlike frmReparto, this form's search button has a name, so Programa.Clic can reach it.
        Programa.Clic(f, "btnBuscar")
        ' First of the month at MATRIZ (4 h to deliver): RP0101 on time, RP0103 late, RP0105 pending and late.
        Dim z1 = Fila(f.dgvZonas, "DgvZonasIdZona", "Z1")
        ' Only RP0103 counts as delivered late; RP0105 is still pending, so it is not counted
        ' here.
        Assert.Equal(1, CInt(f.dgvZonas.Rows(z1).Cells("DgvZonasEntregadasConRetraso").Value))
        ClicCelda(f.dgvZonas, "CellDoubleClick", "DgvZonasIdZona", z1)
        ClicCelda(f.dgvSucursales, "CellDoubleClick", "DgvSucursalesIdSucursal", Fila(f.dgvSucursales, "DgvSucursalesIdSucursal", "MATRIZ"))
        Dim tarde = f.dgvHistoricoSucursal.Rows(Fila(f.dgvHistoricoSucursal, "DgvDetalleSucMovimiento", "RP0105"))
        ' RP0105 is flagged in the pending-and-late column rather than the late-delivery one.
        Assert.True(CBool(tarde.Cells("DgvDetalleSucPendienteConRetraso").Value))
        Assert.True(CBool(f.dgvHistoricoSucursal.Rows(Fila(f.dgvHistoricoSucursal, "DgvDetalleSucMovimiento", "RP0103")).Cells("DgvDetalleSucRetraso").Value))
        f.Close()
    End Sub

End Class
