''' <summary>
''' Deliveries, trips and delivery settings: each job through the forms as the menu opens
''' them. Message boxes and dialogs are answered by Programa's timer.
''' </summary>
Public Class RepartoEntregasTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It starts the
    ''' session once and sets the company and branch that the forms read.
    ''' </summary>
    Public Sub New()
        Programa.Principal()
        ' The company and branch are set directly each time, so a test that changed them does not
        ' carry its values into the next.
        NetVariables.Glb_Id_Empresa = "EAGLE"
        NetVariables.Glb_Id_Sucursal = "MATRIZ"
        ' Message boxes get their default button (Yes / OK); their texts are kept in Mensajes.
        Programa.Responde()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test. CierraVentanas stops answering dialogs and closes the
    ''' MDI children the test left open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Programa.CierraVentanas()
    End Sub

    ''' <summary>
    ''' Selects the first row whose cell in the column, as text, equals the value, then makes that
    ''' row current. Forms that act on the selected or current row then find it.
    ''' </summary>
    Private Shared Sub Selecciona(ByVal dgv As DataGridView, ByVal columna As String, ByVal valor As Object)
        For Each r As DataGridViewRow In dgv.Rows
            ' Null cells are skipped, and both sides go through ToString, so an integer id matches
            ' a value given as a number or as text.
            If r.Cells(columna).Value IsNot Nothing AndAlso r.Cells(columna).Value.ToString = valor.ToString Then
                dgv.ClearSelection()
                r.Selected = True
                ' DataGridView refuses a hidden cell as current, so the first visible cell of the
                ' row is used.
                dgv.CurrentCell = r.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                Return
            End If
        Next
        ' With no match, the test stops with the column and value, instead of acting on whatever
        ' row was current.
        Throw New Exception("No hay renglón " & columna & "=" & valor.ToString)
    End Sub

    Private Shared Sub Espera()
        ' Five rounds of DoEvents with 20 ms pauses take about 100 ms. That is enough for work the
        ' forms queued, and for at least one tick of the 50 ms answering timer.
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>The seed's invoices RE0001-RE0004 back to waiting, on no trip, request or delivery order (the orders' test takes pending invoices too).</summary>
    Private Shared Sub Reinicia()
        ' Routes, then request invoices, then the requests themselves are deleted, so every
        ' optimisation request starts empty.
        Programa.Valor("DELETE FROM regrep.SolicitudRutas")
        Programa.Valor("DELETE FROM regrep.SolicitudFacturas")
        Programa.Valor("DELETE FROM regrep.SolicitudesOptimizacion")
        ' Only the trip links of invoices whose ids start with RE are removed. Links of other
        ' invoices stay.
        Programa.Valor("DELETE FROM regrep.SalidasFacturas WHERE idMovimiento LIKE 'RE%'")
        ' Each delivery column of those invoices is reset: Estatus_Reparto to PROCESO, iCliente
        ' and iReparto to 0, and Fecha_Entrega and OrdenReparto to NULL.
        Programa.Valor("UPDATE facturas SET Estatus_Reparto = 'PROCESO', iCliente = 0, Fecha_Entrega = NULL, OrdenReparto = NULL, iReparto = 0 WHERE Movimiento LIKE 'RE%'")
    End Sub

    ''' <summary>The seed's invoices back to waiting (Reinicia), and the trips window opened from the menu.</summary>
    Private Shared Function AbreSalidas() As frmSalidasPrincipal
        Reinicia()
        ' The reset runs before the trips window opens, so the window loads the invoices already
        ' back to waiting.
        Dim principal = CType(Programa.AbreDesdeMenu("Reparto", "Salidas"), frmSalidasPrincipal)
        Espera()
        Return principal
    End Function

    ''' <summary>Opens the trips window on a new manual trip and saves its header.</summary>
    Private Function NuevaSalida(ByVal principal As frmSalidasPrincipal) As Integer
        ' btnNuevaSalida places one frmSalidasNueva in the manual tab. Single fails if another was
        ' left there.
        principal.btnNuevaSalida.PerformClick()
        Espera()
        Dim nueva = principal.TabManual.Controls.OfType(Of frmSalidasNueva).Single
        ' Branch MATRIZ, operator 901, vehicle 12 and a 09:00 start are the header values filled
        ' before saving.
        nueva.cbSucursal.SelectedValue = "MATRIZ"
        nueva.cbOperador.SelectedValue = "901"
        nueva.txtIdVehiculo.Text = "12"
        nueva.txtHoraInicio.Text = "09:00"
        nueva.btnGuardarModificaciones.PerformClick()
        Espera()
        ' The new trip's id is taken as the largest idSalida below 9000, so trips numbered 9000
        ' and up are never taken for it. A 0 means nothing was saved. Tests run one at a time, so
        ' no other writer can raise the maximum.
        Return CInt(Programa.Valor("SELECT COALESCE(MAX(idSalida), 0) FROM regrep.Salidas WHERE idSalida < 9000"))
    End Function

    ''' <summary>Shows the trip in the detail tab through the index.</summary>
    Private Function VerDetalle(ByVal principal As frmSalidasPrincipal, ByVal idSalida As Integer) As frmSalidasDetalle
        ' The index tab is selected and refreshed, so the trip just saved is listed before
        ' Selecciona looks for it.
        principal.TabControl1.SelectedTab = principal.TabIndice
        principal.btnRefrescar.PerformClick()
        Dim indice = principal.TabIndice.Controls.OfType(Of frmSalidasIndice).Single
        Selecciona(indice.dgvSalidas, "idSalida", idSalida)
        principal.btnVerDetalle.PerformClick()
        Espera()
        ' After btnVerDetalle, the detail tab holds one detail form for the selected trip.
        Return principal.TabDetalle.Controls.OfType(Of frmSalidasDetalle).Single
    End Function

    Private Shared Function EstatusSalida(ByVal id As Integer) As String
        ' ToString is applied to the scalar, so a trip that does not exist throws here instead of
        ' returning a status.
        Return Programa.Valor("SELECT estatus FROM regrep.Salidas WHERE idSalida = @p0", id).ToString
    End Function

    <Fact>
    Public Sub SalidaManualConDosFacturasSaleYRegresa()
        Dim principal = AbreSalidas()
        ' A vehicle id typed digit by digit (no vehicle 4) warns of nothing and loads vehicle 40 on leaving the box.
        Programa.Valor("INSERT INTO ActFijos_Vehiculo (Id_Vehiculo, Id_Empresa, Sucursal, Marca, Modelo, Matricula) VALUES (40, 'EAGLE', 'TIENDA', 'HINO', '300', 'RE-040') ON CONFLICT DO NOTHING")
        Programa.Valor("INSERT INTO regrep.VehiculoReparto (id_vehiculo, esVehiculoReparto, idDomicilio, rendimiento) VALUES (40, true, 'TIENDA', 8) ON CONFLICT DO NOTHING")
        principal.btnNuevaSalida.PerformClick()
        Espera()
        Dim tecleo = principal.TabManual.Controls.OfType(Of frmSalidasNueva).Single
        tecleo.txtIdVehiculo.Focus()
        ' The text passes through "4" before "40". A lookup on each text change would find no
        ' vehicle 4 and warn.
        tecleo.txtIdVehiculo.Text = "4"
        tecleo.txtIdVehiculo.Text = "40"
        ' Moving the focus to the hour box makes the vehicle box lose focus. Espera lets the
        ' lookup finish before it is checked.
        tecleo.txtHoraInicio.Focus()
        Espera()
        Assert.DoesNotContain(Mensajes, Function(m) m.Contains("no encontrado"))
        Assert.Contains("RE-040", tecleo.txtDescripcionVehiculo.Text)
        ' NuevaSalida then saves the trip with vehicle 12, over the typed 40, which the stored
        ' idVehiculo of 12 confirms.
        Dim id = NuevaSalida(principal)
        ' If no trip was saved, the assertion shows the answered message texts, which say why.
        Assert.True(id > 0, String.Join(" | ", Mensajes))
        Assert.Equal(12, CInt(Programa.Valor("SELECT idVehiculo FROM regrep.Salidas WHERE idSalida = @p0", id)))

        ' The invoice search is answered with the company and branch filters, a search, two
        ' invoices ticked with the mouse, and Aceptar.
        Programa.AlMostrar = Sub(f)
                              Dim b = CType(f, frmBusquedaRegRep)
                              b.cbFiltro1.SelectedValue = "EAGLE"
                              b.cbFiltro2.SelectedValue = "MATRIZ"
                              b.btnBuscar.PerformClick()
                              ' Ticked with the mouse, as the user does: the grid must let column 0 be ticked.
                              ClicCelda(b.Grid, "CellContentClick", 0, Fila(b.Grid, "movimiento", "RE0001"))
                              ClicCelda(b.Grid, "CellContentClick", 0, Fila(b.Grid, "movimiento", "RE0002"))
                              ' The click on Aceptar takes the focus from the grid, which keeps the last tick.
                              b.btnAceptar.Select()
                              b.btnAceptar.PerformClick()
                              ' If Aceptar left the search open, it is closed, so the modal call
                              ' returns and the test can continue.
                              If b.Visible Then b.Close()
                          End Sub
        Dim nueva = principal.TabManual.Controls.OfType(Of frmSalidasNueva).Single
        ' btnAnadirFactura opens the search modally, and the timer answers it with the action
        ' above.
        nueva.btnAnadirFactura.PerformClick()
        Espera()
        ' Two stored links and two grid rows show that the tick on RE0002 was kept as well as the
        ' one on RE0001.
        Assert.Equal(2, CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SalidasFacturas WHERE idSalida = @p0", id)))
        Assert.Equal(2, nueva.dgvFacturas.Rows.Count)

        Dim detalle = VerDetalle(principal, id)
        detalle.txtHoraSalida.Text = "09:15"
        detalle.txtKmSalida.Text = "1000"
        ' The departure takes the hour and km typed in the detail. The trip becomes EN RUTA, and
        ' its invoices become TRANSITO.
        principal.btnMarcarSalidaOcurre.PerformClick()
        Espera()
        Assert.Equal("EN RUTA", EstatusSalida(id))
        Assert.Equal("TRANSITO", Programa.Valor("SELECT Estatus_Reparto FROM facturas WHERE Movimiento = 'RE0001'").ToString)

        ' The return at 1085 km from a departure at 1000 km covers 85 km. A return below the
        ' departure km is refused, as ElRetornoConMenosKilometrosQueLaSalidaSeRechaza shows.
        detalle.txtHoraRegreso.Text = "15:00"
        detalle.txtKmRegreso.Text = "1085"
        principal.btnMarcarSalidaRegreso.PerformClick()
        Espera()
        ' Once it has returned, the trip is CERRADA with kmFinal 1085, and its invoices read
        ' ENTREGADA in the table.
        Assert.Equal("CERRADA", EstatusSalida(id))
        Assert.Equal(1085D, CDec(Programa.Valor("SELECT kmFinal FROM regrep.Salidas WHERE idSalida = @p0", id)))
        Assert.Equal("ENTREGADA", Programa.Valor("SELECT Estatus_Reparto FROM facturas WHERE Movimiento = 'RE0002'").ToString)
        ' Both of the detail grid's rows must read ENTREGADA without reopening the trip.
        Assert.Equal(2, detalle.dgvFacturas.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("estatus").Value.ToString = "ENTREGADA"))

        ' The delivery period report counts them delivered to the customer, on the day of the return.
        Dim reporte = CType(Programa.AbreDesdeMenu("Reparto", "Reporte de Periodos de Entrega"), frmReportePeriodosEntrega)
        ' All three levels are checked, so the search fills the region, zone and branch grids.
        reporte.ChkRegiones.Checked = True
        reporte.ChkZonas.Checked = True
        reporte.ChkSucursales.Checked = True
        ' The period runs from yesterday to today, so a return made today falls inside it.
        reporte.dtFechaInicio.Value = Date.Today.AddDays(-1)
        reporte.dtFechaFin.Value = Date.Today
        Programa.Clic(reporte, "btnBuscar")
        ' A double click on zone Z1 leads to its branches, and a double click on MATRIZ leads to
        ' that branch's invoice history.
        ClicCelda(reporte.dgvZonas, "CellDoubleClick", 0, Fila(reporte.dgvZonas, "DgvZonasIdZona", "Z1"))
        ClicCelda(reporte.dgvSucursales, "CellDoubleClick", 0, Fila(reporte.dgvSucursales, "DgvSucursalesIdSucursal", "MATRIZ"))
        For Each m In {"RE0001", "RE0002"}
            Dim r = reporte.dgvHistoricoSucursal.Rows(Fila(reporte.dgvHistoricoSucursal, "DgvDetalleSucMovimiento", m))
            Assert.Equal("ENTREGADA", r.Cells("DgvDetalleSucEstado").Value.ToString)
            ' Only the date part of the arrival is compared, so the time of day of the return does
            ' not matter.
            Assert.Equal(Date.Today, CDate(r.Cells("DgvDetalleSucFechaLlegada").Value).Date)
        Next

        ' Modified once closed, the trip is refused, and the user is told so.
        principal.TabControl1.SelectedTab = principal.TabIndice
        ' The closed trip is listed again and opened for modification in the manual tab.
        principal.btnRefrescar.PerformClick()
        Selecciona(principal.TabIndice.Controls.OfType(Of frmSalidasIndice).Single.dgvSalidas, "idSalida", id)
        principal.btnModificar.PerformClick()
        Espera()
        ' Saving the reopened capture is the step checked. The refusal is read back from Mensajes.
        principal.TabManual.Controls.OfType(Of frmSalidasNueva).Single.btnGuardarModificaciones.PerformClick()
        Espera()
        Assert.Contains(Mensajes, Function(m) m.Contains("está cerrada"))
    End Sub

    <Fact>
    Public Sub EnConfiguracionSeAgregaUnaHabilidadYUnPeriodoDeEntrega()
        ' Skill GRUA and SALTILLO's delivery period are removed first, so every run adds them
        ' anew.
        Programa.Valor("DELETE FROM regrep.Skills WHERE nombre = 'GRUA'")
        Programa.Valor("DELETE FROM regrep.PeriodosEntrega WHERE id_empresa = 'EAGLE' AND id_sucursal = 'SALTILLO'")
        Dim opciones = CType(Programa.AbreDesdeMenu("Reparto", "Configuración de reparto"), frmConfiguracionOpciones)
        Espera()
        ' With the skills tab selected, btnNuevo opens the skill dialog, which the action below
        ' fills and saves.
        opciones.TabMedidasSkill.SelectedTab = opciones.TabSkill
        Programa.AlMostrar = Sub(f)
                              Dim k = CType(f, frmConfiguracionSkills)
                              k.txtNombre.Text = "GRUA"
                              k.txtDescripcion.Text = "Camión con grúa"
                              k.btnGuardar.PerformClick()
                          End Sub
        opciones.btnNuevo.PerformClick()
        Espera()
        ' The refresh reloads the skills grid, which must now list GRUA.
        opciones.btnRefrescar.PerformClick()
        Assert.Contains(opciones.dgvSkills.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("DgvSkillsNombre").Value.ToString = "GRUA")
        ' A count of exactly 1 also shows that GRUA was saved only once and is active.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.Skills WHERE nombre = 'GRUA' AND activo")))

        opciones.TabMedidasSkill.SelectedTab = opciones.TabPeriodosEntrega
        Espera()
        Dim dgv = opciones.dgvEmpresaSucursalHorario
        ' SALTILLO's row in the branch schedule grid. First throws if the branch is not listed.
        Dim fila = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("DgvESHSucursal").Value.ToString = "SALTILLO")
        dgv.CurrentCell = fila.Cells("DgvESHPeriodo")
        ' The cell is edited through its editing control, as typing does. EndEdit commits 24 to
        ' the cell before btnGuardar reads the grid.
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = "24"
        dgv.EndEdit()
        opciones.btnGuardar.PerformClick()
        Espera()
        ' The period of 24 is stored, in hours, for EAGLE and SALTILLO.
        Assert.Equal(24, CInt(Programa.Valor("SELECT cantidadHoras FROM regrep.PeriodosEntrega WHERE id_empresa = 'EAGLE' AND id_sucursal = 'SALTILLO'")))
    End Sub

    <Fact>
    Public Sub EnConfiguracionSeRefrescaConElFiltroDeNombreYLosInactivos()
        ' LARGO starts active whatever an earlier run left, so btnDesactivar has something to
        ' deactivate.
        Programa.Valor("UPDATE regrep.Medidas SET activo = true WHERE nombre = 'LARGO'")
        Dim opciones = CType(Programa.AbreDesdeMenu("Reparto", "Configuración de reparto"), frmConfiguracionOpciones)
        Espera()
        Selecciona(opciones.dgvMedidas, "DgvMedidasNombre", "LARGO")
        opciones.btnDesactivar.PerformClick()
        ' Filtered by name with inactive ones included, the refresh must list the deactivated
        ' LARGO and nothing else.
        opciones.txtNombre.Text = "LARGO"
        opciones.cbxInactivos.Checked = True
        opciones.btnRefrescar.PerformClick()
        ' The names are copied before the cleanup below changes the table.
        Dim nombres = opciones.dgvMedidas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("DgvMedidasNombre").Value.ToString).ToArray
        ' LARGO is made active again before asserting, so a failed assertion does not leave it
        ' inactive for other tests.
        Programa.Valor("UPDATE regrep.Medidas SET activo = true WHERE nombre = 'LARGO'")
        Assert.Equal({"LARGO"}, nombres)
    End Sub

    <Fact>
    Public Sub EnLaCapturaManualLosBotonesDelDetalleNoActuan()
        Dim principal = AbreSalidas()
        Dim id = NuevaSalida(principal)
        ' RE0003 is linked straight in the table, so the trip has an invoice without going through
        ' the search dialog.
        Programa.Valor("INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento) VALUES (@p0, 'RE0003')", id)
        Dim detalle = VerDetalle(principal, id)
        detalle.txtHoraSalida.Text = "09:15"
        detalle.txtKmSalida.Text = "1000"
        ' btnNuevaSalida switches to a new manual capture. While that capture is shown, marking
        ' the departure must not act on the trip in the detail.
        principal.btnNuevaSalida.PerformClick()
        Espera()
        principal.btnMarcarSalidaOcurre.PerformClick()
        Espera()
        ' The trip stays PROGRAMADA, since the departure was not marked.
        Assert.Equal("PROGRAMADA", EstatusSalida(id))
    End Sub

    <Fact>
    Public Sub UnaSalidaSinFacturasNoSale()
        Dim principal = AbreSalidas()
        Dim id = NuevaSalida(principal)
        Dim detalle = VerDetalle(principal, id)
        ' Only the km is filled, and no invoice is linked. The departure must be refused, and the
        ' trip must stay PROGRAMADA.
        detalle.txtKmSalida.Text = "500"
        principal.btnMarcarSalidaOcurre.PerformClick()
        Espera()
        Assert.Equal("PROGRAMADA", EstatusSalida(id))
        Assert.Contains(Mensajes, Function(m) m.Contains("no tiene facturas"))
    End Sub

    <Fact>
    Public Sub ElRetornoConMenosKilometrosQueLaSalidaSeRechaza()
        Dim principal = AbreSalidas()
        Dim id = NuevaSalida(principal)
        Programa.Valor("INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento) VALUES (@p0, 'RE0003')", id)
        Dim detalle = VerDetalle(principal, id)
        ' A departure at 2000 km and a return at 1990 km is 10 km less, so the return is refused.
        ' The trip stays EN RUTA, and its invoice stays TRANSITO.
        detalle.txtKmSalida.Text = "2000"
        principal.btnMarcarSalidaOcurre.PerformClick()
        Espera()
        detalle.txtKmRegreso.Text = "1990"
        principal.btnMarcarSalidaRegreso.PerformClick()
        Espera()
        Assert.Equal("EN RUTA", EstatusSalida(id))
        Assert.Equal("TRANSITO", Programa.Valor("SELECT Estatus_Reparto FROM facturas WHERE Movimiento = 'RE0003'").ToString)
        Assert.Contains(Mensajes, Function(m) m.Contains("es menor al de salida"))
    End Sub

    <Fact>
    Public Sub UnaFacturaQueYaVaEnOtraSalidaNoSeAgrega()
        Dim principal = AbreSalidas()
        Dim otra = NuevaSalida(principal)
        ' The first trip takes RE0004 through the table. The second trip, created next, is the one
        ' that tries to add invoices.
        Programa.Valor("INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento) VALUES (@p0, 'RE0004')", otra)
        Dim id = NuevaSalida(principal)
        Dim nueva = principal.TabManual.Controls.OfType(Of frmSalidasNueva).Single
        Dim listadas As New List(Of String)
        Programa.AlMostrar = Sub(f)
                              Dim b = CType(f, frmBusquedaRegRep)
                              b.cbFiltro1.SelectedValue = "EAGLE"
                              b.cbFiltro2.SelectedValue = "MATRIZ"
                              b.btnBuscar.PerformClick()
                              ' Column 1's texts are recorded, and the search is cancelled, so
                              ' nothing is added to the trip.
                              listadas.AddRange(b.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString))
                              b.btnCancelar.PerformClick()
                          End Sub
        nueva.btnAnadirFactura.PerformClick()
        Espera()
        ' RE0004, already on the other trip, must not be offered. RE0001, waiting, must be.
        Assert.DoesNotContain("RE0004", listadas)
        Assert.Contains("RE0001", listadas)
        ' Chosen anyway (as from a list loaded before the other trip took it), it is refused.
        Dim msg As String = String.Empty
        Dim controller As New RegistroReparto.Salida.SalidaController
        ' SalidaCarga loads the second trip by its id as text. SalidaModificaManual returns False
        ' and fills msg when it refuses the list.
        Dim salida = controller.SalidaCarga(CStr(id))
        Assert.False(controller.SalidaModificaManual(salida, New List(Of String) From {"RE0004"}, True, msg))
        ' The message names the trip that already holds the invoice, and no link is stored for the
        ' second trip.
        Assert.Contains("ya está en la salida " & otra, msg)
        Assert.Equal(0, CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SalidasFacturas WHERE idSalida = @p0", id)))
    End Sub

    <Fact>
    Public Sub UnaSegundaSolicitudDelMismoDiaSeRechazaYUnaRechazadaNoSeAutoriza()
        ' Reinicia also empties the requests, so the day starts with none.
        Reinicia()
        Dim nueva = CType(Programa.AbreDesdeMenu("Reparto", "Nueva solicitud de optimización"), frmEntregasNueva)
        nueva.txtHoraSalida.Text = "07:00"
        nueva.btnNuevaSalida.PerformClick()
        Espera()
        ' A second form on the same day, at another hour, tries a second request for the same
        ' branch.
        nueva = CType(Programa.AbreDesdeMenu("Reparto", "Nueva solicitud de optimización"), frmEntregasNueva)
        nueva.txtHoraSalida.Text = "11:00"
        nueva.btnNuevaSalida.PerformClick()
        Espera()
        ' Only one request exists, the message names branch MATRIZ, and the refused form stays
        ' open.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SolicitudesOptimizacion")))
        Assert.Contains(Mensajes, Function(m) m.Contains("Ya existe una solicitud de MATRIZ"))
        Assert.True(nueva.Visible)

        ' The single request's id is the largest one.
        Dim id = CInt(Programa.Valor("SELECT MAX(idSolicitud) FROM regrep.SolicitudesOptimizacion"))
        Dim aut = CType(Programa.AbreDesdeMenu("Reparto", "Autorización de solicitudes"), frmEntregasParcialAutorizacion)
        ' Unchecking pending-only lists requests in every status, so the rejected request can
        ' still be selected.
        aut.cbxSoloPendientesAutorizar.Checked = False
        aut.btnRefrescar.PerformClick()
        Selecciona(aut.dgvListadoOptimizaciones, "DgvSolicitudesId", id)
        aut.btnRechazar.PerformClick()
        Espera()
        ' The same request is selected again and authorised. It must stay RECHAZADA, and the
        ' message must say so.
        Selecciona(aut.dgvListadoOptimizaciones, "DgvSolicitudesId", id)
        aut.btnAutorizar.PerformClick()
        Espera()
        Assert.Equal("RECHAZADA", Programa.Valor("SELECT estatus FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id).ToString)
        Assert.Contains(Mensajes, Function(m) m.Contains("ya está RECHAZADA"))
    End Sub

    <Fact>
    Public Sub ElVehiculoDeRepartoGuardaHabilidadYHorario()
        ' Vehicle 12's skills of type P and its schedules are cleared, so each run adds one of
        ' each.
        Programa.Valor("DELETE FROM regrep.VehiculoSkills WHERE tipo = 'P' AND id_vehiculo = 12")
        Programa.Valor("DELETE FROM regrep.VehiculoHorarios WHERE id_vehiculo = 12")
        Dim forma As New FrmDimensionesReparto(12)
        Programa.Principal().AbreForma(forma)
        Espera()
        ' The branch combo must show MATRIZ, vehicle 12's branch, once the form has loaded.
        Assert.Equal("MATRIZ", forma.cbSucursal.SelectedValue.ToString)
        ' RAMPA is activated, an 08:00 to 14:00 schedule is added, and btnGuardar saves both.
        Selecciona(forma.dgvGridSkills, "DgvSkillsNombre", "RAMPA")
        forma.btnActivar.PerformClick()
        forma.txtHoraInicio.Text = "08:00"
        forma.txtHoraFin.Text = "14:00"
        forma.btnAnadeHorario.PerformClick()
        forma.btnGuardar.PerformClick()
        Espera()
        ' Exactly one active RAMPA row for vehicle 12, matched to the skill's name through
        ' renglon.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.VehiculoSkills V JOIN regrep.Skills K ON K.renglon = V.renglon " &
                                            "WHERE V.tipo = 'P' AND V.id_vehiculo = 12 AND K.nombre = 'RAMPA' AND V.activo")))
        Assert.Equal("14:00", Programa.Valor("SELECT horaFin FROM regrep.VehiculoHorarios WHERE id_vehiculo = 12 AND horaInicio = '08:00'").ToString)
        ' After saving, the form is no longer visible.
        Assert.False(forma.Visible)
    End Sub

    <Fact>
    Public Sub ElHorarioAnadidoYQuitadoSeVeEnLaLista()
        Programa.Valor("DELETE FROM regrep.VehiculoHorarios WHERE id_vehiculo = 12")
        Dim forma As New FrmDimensionesReparto(12)
        Programa.Principal().AbreForma(forma)
        Espera()
        forma.txtHoraInicio.Text = "08:00"
        forma.txtHoraFin.Text = "14:00"
        forma.btnAnadeHorario.PerformClick()
        ' The grid shows the added schedule at once, before any save, and it empties when the
        ' schedule is removed.
        Assert.Equal(1, forma.dgvHorarios.Rows.Count)
        Selecciona(forma.dgvHorarios, "DgvHorariosInicio", "08:00")
        forma.btnEliminaHorario.PerformClick()
        Assert.Equal(0, forma.dgvHorarios.Rows.Count)
    End Sub

    <Fact>
    Public Sub UnValorDeMedidaBorradoSeGuardaEnCero()
        Dim forma As New FrmDimensionesReparto(12)
        Programa.Principal().AbreForma(forma)
        Espera()
        ' Measure "1" is chosen. Its value is typed as 7 and then erased, each time followed by
        ' Leave, as when the user leaves the box.
        forma.cbMedida.SelectedValue = "1"
        For Each texto In {"7", ""}
            forma.txtValor.Text = texto
            Dispara(forma.txtValor, "Leave", EventArgs.Empty)
        Next
        forma.btnGuardar.PerformClick()
        Espera()
        ' The erased value is saved as 0, not as the 7 typed before it.
        Assert.Equal(0D, CDec(Programa.Valor("SELECT valorMaximo FROM regrep.VehiculoMedidas WHERE tipo = 'P' AND id_vehiculo = 12 AND renglon = 1")))
    End Sub

    <Fact>
    Public Sub UnVehiculoDeRentaSeGuardaYSeIniciaSuRenta()
        ' Any earlier RNT-777 is deleted, so the new id found below belongs to this run.
        Programa.Valor("DELETE FROM regrep.VehiculosRenta WHERE placas = 'RNT-777'")
        Dim renta = CType(Programa.AbreDesdeMenu("Reparto", "Vehículos de renta"), frmVehiculosRenta)
        Espera()
        ' The fields live in the detail form inside the window's panel. The window's own buttons
        ' save and start the rent.
        Dim detalle = renta.pnlDetalle.Controls.OfType(Of frmVehiculosRentaDetalle).Single
        detalle.cbSucursal.SelectedValue = "MATRIZ"
        detalle.txtIdProveedor.Text = "100"
        detalle.txtPlacas.Text = "RNT-777"
        detalle.txtIdEmpleado.Text = "901"
        renta.btnGuardar.PerformClick()
        Espera()
        ' COALESCE makes a missing row 0, and the next assertion then shows the answered messages.
        Dim id = CInt(Programa.Valor("SELECT COALESCE(MAX(id), 0) FROM regrep.VehiculosRenta WHERE placas = 'RNT-777'"))
        Assert.True(id > 0, String.Join(" | ", Mensajes))
        Assert.Equal(100, CInt(Programa.Valor("SELECT idProveedor FROM regrep.VehiculosRenta WHERE id = @p0", id)))
        ' The purchase order capture dialog is accepted as shown.
        Programa.AlMostrar = Sub(f) CType(f, frmVehiculosRentaCapturaOC).btnAceptar.PerformClick()
        renta.btnIniciarRenta.PerformClick()
        Espera()
        ' After the rent starts, the vehicle is active and its history lists one row.
        Assert.Equal(True, Programa.Valor("SELECT activo FROM regrep.VehiculosRenta WHERE id = @p0", id))
        Assert.Equal(1, detalle.dgvHistorial.Rows.Count)
    End Sub

    <Fact>
    Public Sub ElDomicilioDelAlmacenSeRegistra()
        ' Any earlier address with this name is removed, so the saved one is the only match for
        ' the queries below.
        Programa.Valor("DELETE FROM regrep.Domicilios WHERE nombre = 'ALMACEN CENTRO'")
        Dim dom = CType(Programa.AbreDesdeMenu("Reparto", "Domicilio de almacén"), frmModificaDomicilioAlmacen)
        Espera()
        dom.cbEmpresa.SelectedValue = "EAGLE"
        dom.cbSucursal.SelectedValue = "MATRIZ"
        dom.cbTipo.SelectedValue = "PERSONALIZADO"
        dom.txtRfc.Text = "EEQ010101AB1"
        dom.txtNombre.Text = "ALMACEN CENTRO"
        ' State, municipality, postal code and neighbourhood are set by value, from the largest to
        ' the smallest.
        dom.cbEstado.SelectedValue = "NLE"
        dom.cbMunicipio.SelectedValue = "039"
        dom.cbCodigoPostal.SelectedValue = "64000"
        dom.cbColonia.SelectedValue = "0001"
        dom.txtCalle.Text = "Av. Juárez"
        dom.cbxSinNumeroInterior.Checked = True
        dom.txtNumExt.Text = "100"
        dom.txtLatitud.Text = "25.67"
        dom.txtLongitud.Text = "-100.31"
        dom.btnGuardar.PerformClick()
        Espera()
        ' The ?. keeps a missing row from throwing here, so the assertion fails showing Nothing
        ' instead.
        Assert.Equal("64000", Programa.Valor("SELECT codigoPostal FROM regrep.Domicilios WHERE nombre = 'ALMACEN CENTRO'")?.ToString)
        Assert.Equal("0001", Programa.Valor("SELECT idColonia FROM regrep.Domicilios WHERE nombre = 'ALMACEN CENTRO'").ToString)
    End Sub

    <Fact>
    Public Sub UnaNecesidadEspecialLlevaLaFacturaAlVehiculoQueLaTiene()
        Reinicia()
        Dim nueva = CType(Programa.AbreDesdeMenu("Reparto", "Nueva solicitud de optimización"), frmEntregasNueva)
        nueva.txtHoraSalida.Text = "08:00"
        nueva.btnNuevaSalida.PerformClick()
        Espera()
        Dim id = CInt(Programa.Valor("SELECT MAX(idSolicitud) FROM regrep.SolicitudesOptimizacion"))
        ' The request is marked AUTORIZADA directly, so the day's form works on it without the
        ' authorisation form.
        Programa.Valor("UPDATE regrep.SolicitudesOptimizacion SET estatus = 'AUTORIZADA' WHERE idSolicitud = @p0", id)
        Dim principal = CType(Programa.AbreDesdeMenu("Reparto", "Entregas del día"), frmEntregasPrincipal)
        Espera()
        Dim dia = principal.TabEntregas.Controls.OfType(Of frmEntregasDia).Single
        ' RE0003 is the invoice whose special need is configured.
        Selecciona(dia.dgvEntregas, "idMovimiento", "RE0003")
        ' The configuration dialog activates MONTACARGAS for the invoice and sets a service of 25
        ' before saving.
        Programa.AlMostrar = Sub(f)
                              Dim c = CType(f, frmConfiguracionEntregas)
                              Selecciona(c.dgvSkillsFactura, "DgvSkillNombre", "MONTACARGAS")
                              c.btnActivarSkill.PerformClick()
                              c.txtService.Text = "25"
                              c.btnGuardar.PerformClick()
                          End Sub
        principal.btnNecesidadesEspeciales.PerformClick()
        Espera()
        ' The service is stored on the invoice's row of the request.
        Assert.Equal(25, CInt(Programa.Valor("SELECT service FROM regrep.SolicitudFacturas WHERE idSolicitud = @p0 AND idMovimiento = 'RE0003'", id)))
        principal.btnCalcularRutas.PerformClick()
        Espera()
        ' RE0003's route is matched to its vehicle through the request and the delivery number. It
        ' must be vehicle 11, the vehicle with the skill.
        Assert.Equal(11, CInt(Programa.Valor("SELECT R.idVehiculo FROM regrep.SolicitudRutas R JOIN regrep.SolicitudFacturas Q ON Q.idSolicitud = R.idSolicitud " &
                                             "AND Q.entrega = R.entrega WHERE R.idSolicitud = @p0 AND Q.idMovimiento = 'RE0003'", id)))
        ' The rest are spread one a vehicle over the branch's delivery vehicles (other parts seed some too).
        Dim vehiculos = CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.VehiculoReparto R JOIN ActFijos_Vehiculo V ON V.Id_Vehiculo = R.id_vehiculo " &
                                            "WHERE R.esVehiculoReparto AND R.idDomicilio = 'MATRIZ'"))
        Dim facturas = CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SolicitudFacturas WHERE idSolicitud = @p0", id))
        ' Each invoice takes a vehicle until the vehicles run out. For example, 3 vehicles and 5
        ' invoices give 3 distinct vehicles, and 4 vehicles and 2 invoices give 2.
        Assert.Equal(Math.Min(vehiculos, facturas), CInt(Programa.Valor("SELECT COUNT(DISTINCT idVehiculo) FROM regrep.SolicitudRutas WHERE idSolicitud = @p0", id)))
    End Sub

    <Fact>
    Public Sub ElVendedorSeLlevaSusFacturasEnUnaSalida()
        Reinicia()
        Dim principal = CType(Programa.AbreDesdeMenu("Reparto", "Entregas del día"), frmEntregasPrincipal)
        Espera()
        principal.TabControl.SelectedTab = principal.TabEntregasVendedor
        Espera()
        Dim vendedor = principal.TabEntregasVendedor.Controls.OfType(Of frmEntregasVendedor).Single
        Selecciona(vendedor.dgvEntregaVendedor, "DgvVendedorMovimiento", "RE0005")
        ' The pick-up cell of the selected row is set to True directly.
        vendedor.dgvEntregaVendedor.SelectedRows(0).Cells("DgvVendedorRecoge").Value = True
        ' The trip dialog is accepted with btnCrear as shown.
        Programa.AlMostrar = Sub(f) CType(f, frmEntregasVendedorSalida).btnCrear.PerformClick()
        principal.btnCrearSalida.PerformClick()
        Espera()
        ' MAX over RE0005's links is DBNull when no trip took it, which the next assertion
        ' rejects.
        Dim id = Programa.Valor("SELECT MAX(idSalida) FROM regrep.SalidasFacturas WHERE idMovimiento = 'RE0005'")
        Assert.NotEqual(DBNull.Value, id)
        ' The trip must belong to employee 902 and carry esVendedor, or the query returns nothing
        ' and CInt fails.
        Assert.Equal(902, CInt(Programa.Valor("SELECT idEmpleado FROM regrep.Salidas WHERE idSalida = @p0 AND esVendedor", id)))
        ' Back on the day's tab, it holds one form only: the one its buttons act on.
        principal.TabControl.SelectedTab = principal.TabEntregas
        Espera()
        Assert.Single(principal.TabEntregas.Controls.OfType(Of frmEntregasDia))
    End Sub

    <Fact>
    Public Sub ElMenuDeRepartoAbreCadaForma()
        ' Each entry must open a visible form. The final Assert.Empty requires that none of them
        ' showed a message box.
        For Each entrada In {"Entregas del día", "Nueva solicitud de optimización", "Autorización de solicitudes", "Salidas",
                             "Configuración de reparto", "Vehículos de renta", "Domicilio de almacén"}
            Dim f = Programa.AbreDesdeMenu("Reparto", entrada)
            Espera()
            Assert.NotNull(f)
            ' The entry's text is the assertion message, so a failure names the form that did not
            ' show.
            Assert.True(f.Visible, entrada)
            f.Close()
        Next
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub SolicitudSeCreaAutorizaYSusRutasSeVuelvenSalida()
        ' Only the requests are emptied here, so every waiting invoice can join the new request.
        Programa.Valor("DELETE FROM regrep.SolicitudRutas")
        Programa.Valor("DELETE FROM regrep.SolicitudFacturas")
        Programa.Valor("DELETE FROM regrep.SolicitudesOptimizacion")
        Dim nueva = CType(Programa.AbreDesdeMenu("Reparto", "Nueva solicitud de optimización"), frmEntregasNueva)
        nueva.txtHoraSalida.Text = "08:30"
        nueva.btnNuevaSalida.PerformClick()
        Espera()
        ' Requests of MATRIZ only. A 0 means none was saved, and the messages are shown.
        Dim id = CInt(Programa.Valor("SELECT COALESCE(MAX(idSolicitud), 0) FROM regrep.SolicitudesOptimizacion WHERE sucursal = 'MATRIZ'"))
        Assert.True(id > 0, String.Join(" | ", Mensajes))
        Assert.Equal("PENDIENTE", Programa.Valor("SELECT estatus FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id).ToString)
        ' The request must take at least two invoices.
        Assert.True(CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SolicitudFacturas WHERE idSolicitud = @p0", id)) >= 2)

        Dim aut = CType(Programa.AbreDesdeMenu("Reparto", "Autorización de solicitudes"), frmEntregasParcialAutorizacion)
        aut.btnRefrescar.PerformClick()
        Selecciona(aut.dgvListadoOptimizaciones, "DgvSolicitudesId", id)
        aut.btnAutorizar.PerformClick()
        Espera()
        Assert.Equal("AUTORIZADA", Programa.Valor("SELECT estatus FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id).ToString)

        Dim principal = CType(Programa.AbreDesdeMenu("Reparto", "Entregas del día"), frmEntregasPrincipal)
        Espera()
        ' Calculating the routes of the authorised request must mark it optimizada.
        principal.btnCalcularRutas.PerformClick()
        Espera()
        Assert.Equal(True, Programa.Valor("SELECT optimizada FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @p0", id))
        principal.TabControl.SelectedTab = principal.TabRutas
        Espera()
        Dim resultado = principal.TabRutas.Controls.OfType(Of frmEntregasResultado).Single
        ' Operator 901 and route 1 are chosen before the trip is created from the route.
        resultado.cbOperador.SelectedValue = "901"
        Selecciona(resultado.dgvRutas, "ruta", 1)
        principal.btnCrearSalida.PerformClick()
        Espera()
        ' MAX is DBNull when no trip carries this request, so both Nothing and DBNull are
        ' rejected.
        Dim salida = Programa.Valor("SELECT MAX(idSalida) FROM regrep.Salidas WHERE idSolicitud = @p0", id)
        Assert.NotNull(salida)
        Assert.NotEqual(DBNull.Value, salida)
        Assert.Equal(901, CInt(Programa.Valor("SELECT idEmpleado FROM regrep.Salidas WHERE idSalida = @p0", salida)))
        Assert.True(CInt(Programa.Valor("SELECT COUNT(*) FROM regrep.SalidasFacturas WHERE idSalida = @p0", salida)) >= 1)
        ' The creation is also announced with a box containing "Se creó la salida".
        Assert.Contains(Mensajes, Function(m) m.Contains("Se creó la salida"))
    End Sub

    <Fact>
    Public Sub EnControlDeDocumentosSeMarcaQueLaFacturaLlegoAlAlmacen()
        Reinicia()
        ' RE0001's control row is removed, so the row read below comes from the tick.
        Programa.Valor("DELETE FROM regrep.FacturaDocumentoControl WHERE movimiento = 'RE0001'")
        ' A PROGRAMADA trip dated today is inserted under user DOCTOS, and RE0001 is linked to the
        ' latest trip of that user.
        Programa.Valor("INSERT INTO regrep.Salidas (empresa, sucursal, fechaSalida, estatus, usuario) VALUES ('EAGLE', 'MATRIZ', @p0, 'PROGRAMADA', 'DOCTOS')", Date.Today)
        Programa.Valor("INSERT INTO regrep.SalidasFacturas (idSalida, idMovimiento) SELECT MAX(idSalida), 'RE0001' FROM regrep.Salidas WHERE usuario = 'DOCTOS'")
        Dim f = CType(Programa.AbreDesdeMenu("Reparto", "Control de documentos"), frmDocumentoControl)
        Espera()
        ' State value "0" must show as PROGRAMADA in the combo.
        f.cbEstado.SelectedValue = "0"
        Assert.Equal("PROGRAMADA", f.cbEstado.Text)
        f.btnRefrescar.PerformClick()
        Dim dgv = f.dgvDoctosControl
        Dim movs = dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DgvDoctosMovimiento").Value)).ToList
        Assert.Contains("RE0001", movs)
        ' RE0002 is on no trip after Reinicia, so it must not be listed.
        Assert.DoesNotContain("RE0002", movs)
        ' The cell's value is set before the event is raised, so the handler reads the tick that a
        ' click would have made.
        dgv.Rows(movs.IndexOf("RE0001")).Cells("DgvDoctosEFactRAlm").Value = True
        ClicCelda(dgv, "CellContentClick", "DgvDoctosEFactRAlm", movs.IndexOf("RE0001"))
        ' An eFactAlm of 1 shows that the tick was stored.
        Assert.Equal(1, CInt(Programa.Valor("SELECT eFactAlm FROM regrep.FacturaDocumentoControl WHERE movimiento = 'RE0001'")))
        ' Looked up again, the step shows ticked.
        f.btnRefrescar.PerformClick()
        ' After a new refresh, the same row reads True from the database.
        Assert.Equal(True, dgv.Rows(movs.IndexOf("RE0001")).Cells("DgvDoctosEFactRAlm").Value)
        Assert.Empty(Mensajes)
    End Sub

End Class
