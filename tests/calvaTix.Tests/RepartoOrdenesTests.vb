Imports System.Reflection

''' <summary>
''' Delivery orders, invoice delivery tracking, drivers (issue 8) and the delivery cost and period
''' reports (issue 10), each job driven through the forms' own code as the Reparto menu opens them.
''' The message boxes and dialogs the jobs raise are answered from a timer, in order.
''' </summary>
Public Class RepartoOrdenesTests

    ''' <summary>The forms write and read dates as dd/MM/yyyy, as under the company's culture (es-MX).</summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
    End Sub

    ' ---- helpers -------------------------------------------------------------------------------

    ''' <summary>Answers the modal windows that open from now on, one step a window, in order.</summary>
    Private Shared Function Responde(ParamArray pasos() As Action(Of Form)) As Timer
        Dim cola As New Queue(Of Action(Of Form))(pasos)
        Dim atendidas As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               atendidas.RemoveWhere(Function(f) Not f.Visible)
                               If cola.Count = 0 Then t.Stop() : Return
                               Dim modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not atendidas.Contains(f))
                               If modal Is Nothing Then Return
                               atendidas.Add(modal)
                               cola.Dequeue()(modal)
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared ReadOnly Si As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    Private Shared ReadOnly Ok As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    ''' <summary>Calls a form's own (private) handler, as its event would.</summary>
    Private Shared Sub Dispara(ByVal Forma As Object, ByVal Metodo As String, ByVal e As EventArgs)
        Forma.GetType().GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Forma, {Forma, e})
        Application.DoEvents()
    End Sub

    ''' <summary>A button's Click handler, as a click on it runs it (the button may sit on a hidden tab).</summary>
    Private Shared Sub Clic(ByVal Forma As Object, ByVal Manejador As String)
        Dispara(Forma, Manejador, EventArgs.Empty)
    End Sub

    Private Shared Function Celda(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Fila As Integer) As DataGridViewCellEventArgs
        Grid.CurrentCell = Grid.Rows(Fila).Cells(Columna)
        Return New DataGridViewCellEventArgs(Grid.Columns(Columna).Index, Fila)
    End Function

    Private Shared Function Fila(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Valor As String) As Integer
        Return Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(CStr(r.Cells(Columna).Value)) = Valor).Index
    End Function

    Private Shared Function Reporte() As FrmReporte
        Return Application.OpenForms.OfType(Of FrmReporte).Last()
    End Function

    ' ---- delivery orders -----------------------------------------------------------------------

    <Fact(Skip:="Hangs under Mono on a dialog the timer does not answer (invoice picker step); to be diagnosed")>
    Public Sub OrdenDeRepartoConDosFacturasKilometrajeEImpresion()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Ordenes de Reparto"), frmOrdenReparto)
        Clic(f, "cmdNuevo_Click")
        f.cboSucursal.Text = "MATRIZ"
        Dispara(f, "cboSucursal_LostFocus", EventArgs.Empty)
        f.cboRepartidor.SelectedValue = "R01"
        f.cmbVehiculoSeleccionado.SelectedValue = 1
        Using Responde(Ok)
            Clic(f, "CmdAceptar_Click")
        End Using
        Dim orden = f.txtOrden.Text
        Assert.Equal("CAPTURA", Programa.Valor("SELECT Estatus FROM Alm_OrdenesReparto WHERE Orden = @p0", orden))

        ' Two pending invoices, picked in frmSelFacturasPendEntrega and added to the detail.
        Dim movs As New List(Of String)
        For i = 0 To 1
            Dim n = i
            Dim m = ""
            Using Responde(Sub(d)
                               Dim sel = DirectCast(d, frmSelFacturasPendEntrega)
                               m = CStr(sel.Grid.Rows(n).Cells("ColMovimiento").Value)
                               Dispara(sel, "Grid_CellClick", Celda(sel.Grid, "ColMovimiento", n))
                               Clic(sel, "cmdAceptar_Click")
                           End Sub)
                Clic(f, "btnSelFactura_Click")
            End Using
            Assert.Equal(m, f.txtMovimiento.Text)
            Clic(f, "BtnAgregarMO_Click")
        Next
        Assert.Equal(2, f.GridMO.Rows.Count)
        Using Responde(Si, Ok)
            Clic(f, "CmdAceptar_Click")
        End Using
        Assert.Equal(2L, CLng(Programa.Valor("SELECT COUNT(*) FROM facturas WHERE OrdenReparto = @p0", orden)))

        ' Odometer at departure and return, from the list's buttons through frmCapturaKm.
        f.CboEstatusConsulta.Text = "TODOS"
        Clic(f, "CmdRefrescar_Click")
        Dim r = Fila(f.GridGral, "ColOrden", orden)
        For Each paso In {New With {.Col = "ColKm_Salida", .Km = "1000"}, New With {.Col = "ColKm_Regreso", .Km = "1085"}}
            Dim km = paso.Km
            Using Responde(Sub(d)
                               Dim cap = DirectCast(d, frmCapturaKm)
                               cap.txt_Km.Text = km
                               Clic(cap, "CmdAceptar_Click")
                           End Sub, Ok, Ok)
                Dispara(f, "GridGral_CellContentClick", Celda(f.GridGral, paso.Col, Fila(f.GridGral, "ColOrden", orden)))
            End Using
        Next
        Assert.Equal(1000D, CDec(Programa.Valor("SELECT Km_Salida FROM Alm_OrdenesReparto WHERE Orden = @p0", orden)))
        Assert.Equal(1085D, CDec(f.GridGral.Rows(Fila(f.GridGral, "ColOrden", orden)).Cells("ColKm_Regreso").Value))

        ' Print: the report gets one line an invoice.
        f.GridGral.CurrentCell = f.GridGral.Rows(Fila(f.GridGral, "ColOrden", orden)).Cells("ColOrden")
        Using Responde(Si)
            Clic(f, "CmdReporteDetallado_Click")
        End Using
        Dim datos = DirectCast(DirectCast(Reporte().Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
        Assert.Equal(movs.OrderBy(Function(x) x).ToArray, datos.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Movimiento"))).ToArray)
        Reporte().Close()
    End Sub

    <Fact>
    Public Sub ElKilometrajeDeRegresoMenorAlDeSalidaSeRechaza()
        Programa.Principal()
        Dim orden = CStr(Programa.Valor("SELECT (alm_sp_generaordenreparto(id_empresa => 'EAGLE', id_sucursal => 'MATRIZ', fecha => '2026/01/05 10:00:00', tipo => 'URGENTE', id_repartidor => 'R02', id_vehiculo => 2)).orden"))
        Programa.Valor("SELECT alm_sp_registrakm_ordenreparto(id_empresa => 'EAGLE', orden => @p0, km => 500, tipo => 'S')", orden)
        NetVariables.iActualizaGrid = 0
        Dim cap = Global.calvaTix.My.MyProject.Forms.frmCapturaKm
        cap.txtMovimiento.Text = orden
        cap.txtTipo.Text = "E"
        cap.txt_Km.Text = "400"
        Using Responde(Ok, Ok)
            Clic(cap, "CmdAceptar_Click")
        End Using
        Assert.Equal(0, NetVariables.iActualizaGrid)
        Assert.True(IsDBNull(Programa.Valor("SELECT Km_Regreso FROM Alm_OrdenesReparto WHERE Orden = @p0", orden)))
    End Sub

    ' ---- invoice delivery tracking -------------------------------------------------------------

    <Fact>
    Public Sub FacturaEntregadaAlClienteYRelacionDeDocumentos()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Facturas en Reparto"), frmFacturasRepartoA)
        Clic(f, "CmdRefrescar_Click")
        ' The printed document of RP0005 reaches the warehouse, then the goods the customer.
        Using Responde(Ok)
            Dispara(f, "Grid_CellContentClick", Celda(f.Grid, "Col_R_Fac_Alm", Fila(f.Grid, "ColMovimiento", "RP0005")))
        End Using
        Using Responde(Ok)
            Dispara(f, "Grid_CellContentClick", Celda(f.Grid, "ColCliente", Fila(f.Grid, "ColMovimiento", "RP0005")))
        End Using
        Assert.Equal(1, CInt(Programa.Valor("SELECT iCliente FROM facturas WHERE Movimiento = 'RP0005'")))
        Assert.True(CBool(f.Grid.Rows(Fila(f.Grid, "ColMovimiento", "RP0005")).Cells("ColCliente").Value))

        ' The day's hand-over list holds it.
        f.chk_RptImp.Checked = True
        f.dpFecha.Value = Date.Today
        Using Responde(Si)
            Clic(f, "btn_ImpDocAlmFac_Click")
        End Using
        Dim datos = DirectCast(DirectCast(Reporte().Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
        Assert.Contains("RP0005", datos.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Movimiento"))))
        Reporte().Close()
    End Sub

    ' ---- drivers -------------------------------------------------------------------------------

    <Fact>
    Public Sub AltaYBajaDeRepartidor()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Repartidores"), frmAbc_Repartidores)
        Clic(f, "cmdNuevo_Click")
        f.TxtId_Empleado.Text = "805"
        f.TxtNomEmpleado.Text = "MARIO DIAZ (ALMACEN)"
        f.TxtEmail.Text = "mdiaz@eagle.example"
        Using Responde(Ok)
            Clic(f, "CmdAceptar_Click")
        End Using
        Dim r = Fila(f.Grid, "ColCodigo", "A05")
        Assert.Equal("ACTIVO", CStr(Programa.Valor("SELECT Estatus FROM Cat_Tipo_Empleado WHERE Id_Empleado = 805 AND Tipo = 'REPARTIDOR'")))

        f.Grid.CurrentCell = f.Grid.Rows(r).Cells("ColCodigo")
        Using Responde(Ok)
            Clic(f, "cmdEliminar_Click")
        End Using
        Assert.Equal("BAJA", CStr(Programa.Valor("SELECT Estatus FROM Cat_Tipo_Empleado WHERE Id_Empleado = 805 AND Tipo = 'REPARTIDOR'")))
        Assert.DoesNotContain(f.Grid.Rows.Cast(Of DataGridViewRow), Function(x) Trim(CStr(x.Cells("ColCodigo").Value)) = "A05")
    End Sub

    ' ---- delivery reports ----------------------------------------------------------------------

    <Fact>
    Public Sub ReporteDeCostosDeZonaASucursalSalidaFacturaYArticulos()
        Dim f = DirectCast(Programa.AbreDesdeMenu("Reparto", "Reporte de Costos de Reparto"), frmReparto)
        f.ChkRegiones.Checked = True
        f.ChkZonas.Checked = True
        f.ChkSucursales.Checked = True
        Clic(f, "btnBuscar_Click")
        Dim z1 = Fila(f.dgvZonas, "DgvZonasRepartoIdZona", "Z1")
        ' Trips 9001 (120 km, 15 units: 360 fuel + 450 wage + 150 other) and 9002 (60 km, 6 units: 240 + 420).
        Assert.Equal(1620D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasRepartoCosto").Value))
        Assert.Equal(21D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasRepartoTotalUnidades").Value))
        Assert.Equal(5D, CDec(f.dgvZonas.Rows(z1).Cells("DgvZonasUnidadesLincoln").Value))

        Dispara(f, "dgvZonas_CellDoubleClick", Celda(f.dgvZonas, "DgvZonasRepartoIdZona", z1))
        Assert.Equal("MATRIZ", Trim(CStr(f.dgvSucursales.Rows(0).Cells("DgvEntregasSucSucursal").Value)))
        Dispara(f, "dgvSucursales_CellDoubleClick", Celda(f.dgvSucursales, "DgvEntregasSucSucursal", 0))
        Dim s = Fila(f.dgvDetalleSucursal, "DgvDetalleIdSalida", "9001")
        Assert.Equal(960D, CDec(f.dgvDetalleSucursal.Rows(s).Cells("DgvDetalleCostoTotal").Value))
        Dispara(f, "dgvDetalleSucursal_CellDoubleClick", Celda(f.dgvDetalleSucursal, "DgvDetalleIdSalida", s))
        Assert.Equal({"RP0101", "RP0102"}, f.dgvFacturas.Rows.Cast(Of DataGridViewRow).Select(Function(x) Trim(CStr(x.Cells("DgvFacturasMovimiento").Value))).ToArray)
        Dispara(f, "dgvFacturas_CellDoubleClick", Celda(f.dgvFacturas, "DgvFacturasMovimiento", 0))
        Assert.Equal("RP0101", f.lblDetalleMovimiento.Text.Trim)
        Assert.Equal(10D, CDec(f.dgvArticulos.Rows(0).Cells("DgvArticulosCantidadProgramada").Value))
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
        Clic(f, "btnBuscar_Click")
        ' First of the month at MATRIZ (4 h to deliver): RP0101 on time, RP0103 late, RP0105 pending and late.
        Dim z1 = Fila(f.dgvZonas, "DgvZonasIdZona", "Z1")
        Assert.Equal(1, CInt(f.dgvZonas.Rows(z1).Cells("DgvZonasEntregadasConRetraso").Value))
        Dispara(f, "dgvZonas_CellDoubleClick", Celda(f.dgvZonas, "DgvZonasIdZona", z1))
        Dispara(f, "dgvSucursales_CellDoubleClick", Celda(f.dgvSucursales, "DgvSucursalesIdSucursal", Fila(f.dgvSucursales, "DgvSucursalesIdSucursal", "MATRIZ")))
        Dim tarde = f.dgvHistoricoSucursal.Rows(Fila(f.dgvHistoricoSucursal, "DgvDetalleSucMovimiento", "RP0105"))
        Assert.True(CBool(tarde.Cells("DgvDetalleSucPendienteConRetraso").Value))
        Assert.True(CBool(f.dgvHistoricoSucursal.Rows(Fila(f.dgvHistoricoSucursal, "DgvDetalleSucMovimiento", "RP0103")).Cells("DgvDetalleSucRetraso").Value))
        f.Close()
    End Sub

End Class
