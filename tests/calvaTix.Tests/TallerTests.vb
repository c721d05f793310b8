''' <summary>
''' Tests for the workshop and warehouse screens that drive the real forms through Programa: a
''' screen is opened from its menu, buttons are clicked and handlers invoked, and the results are
''' checked against the database with Programa.Valor. Message boxes are answered by the words queued
''' with Programa.Responde before the click that raises them, consumed in order. Dialogs opened
''' along the way are worked by the Programa.AlMostrar callback. The first test runs one order,
''' PT-1, through consult, delivery, post, unpost and print, so its steps depend on each other's
''' saved status.
''' </summary>
Public Class TallerTests

    ''' <summary>
    ''' Every action in the PT-1 test starts from this form, with PT-1 already chosen.
    ''' </summary>
    Private Shared Function Pedidos() As FrmPedidosServicioTaller
        Dim f = CType(Programa.AbreDesdeMenu("Taller", "Pedidos de servicio de taller"), FrmPedidosServicioTaller)
        EligePT1(f)
        Return f
    End Function

    ''' <summary>The list refreshed, with the seed's order PT-1 as its current row.</summary>
    Private Shared Sub EligePT1(ByVal f As FrmPedidosServicioTaller)
        ' The refresh is needed each time the status filter changes, or the grid still shows the
        ' old list; First throws if PT-1 is absent, so the test fails rather than acting on
        ' another order.
        Programa.Clic(f, "CmdRefrescar")
        f.GridPedidos.CurrentCell = f.GridPedidos.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColPedido").Value) = "PT-1").Cells("ColPedido")
    End Sub

    ''' <summary>
    ''' Reads the saved status from the table, not from the grid, so a screen that only changes its
    ''' display does not pass.
    ''' </summary>
    Private Shared Function Estatus() As String
        Return CStr(Programa.Valor("SELECT Estatus FROM PedidosTaller WHERE Pedido = 'PT-1'"))
    End Function

    <Fact>
    Public Sub UnPedidoDeTallerSeConsultaSeEntregaSeActualizaSeDesactualizaYSeImprime()
        Dim f = Pedidos()
        Programa.Clic(f, "CmdConsultar")
        ' The totals row sums each quantity under its own column.
        Dim Totales = f.GridArti.Rows(f.GridArti.Rows.Count - 1)
        ' The last row of GridArti is the totals row, so its pending cell must equal the table's
        ' sum over PT-1's lines.
        Assert.Equal(CDec(Programa.Valor("SELECT SUM(Pendiente) FROM PedidosTallerDet WHERE Pedido = 'PT-1'")), CDec(Totales.Cells("ColPendiente").Value))
        ' The delivered quantities are typed in the lines' grid, as a user edits the cells.
        For Each r In f.GridArti.Rows.Cast(Of DataGridViewRow).Where(Function(x) CStr(x.Cells("ColArticulo").Value) <> "").ToList
            r.Cells("ColRecibida").Value = 2
            ' Setting Value from code does not raise CellEndEdit, so the handler is invoked by
            ' hand for each edited cell.
            Programa.Invoca(f, "GridArti_CellEndEdit", f.GridArti, New DataGridViewCellEventArgs(f.GridArti.Columns("ColRecibida").Index, r.Index))
        Next
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        ' A count of zero means every line was saved with 2 received and none left pending.
        Assert.Equal(0, CInt(Programa.Valor("SELECT COUNT(*) FROM PedidosTallerDet WHERE Pedido = 'PT-1' AND (Recibida <> 2 OR Pendiente <> 0)")))

        ' Post: asked and confirmed.
        EligePT1(f)
        ' "Yes" answers the confirmation and "OK" the message that follows, in that order.
        Programa.Responde("Yes", "OK")
        Programa.Clic(f, "CmdActualizar")
        Assert.Equal("ACTUALIZAD", Estatus())

        ' Unpost: the supervisor grants it and a reason is given.
        f.CboEstatusConsulta.Text = "ACTUALIZAD"
        ' PT-1 now has status ACTUALIZAD, so it is listed only once the filter shows that status.
        EligePT1(f)
        Programa.Responde("OK", "Yes", "OK")
        ' The supervisor dialog is authorized through Programa; any other dialog is the reason
        ' prompt, whose first TextBox gets the reason before its AcceptButton is clicked.
        Programa.AlMostrar = Sub(d)
                                 If TypeOf d Is frmSupervisor Then
                                     Programa.AutorizaSupervisor(d)
                                 Else
                                     d.Controls.OfType(Of TextBox).First().Text = "Faltó cotizar una pieza"
                                     d.AcceptButton.PerformClick()
                                 End If
                             End Sub
        Programa.Clic(f, "CmdDesActualizar")
        Assert.Equal("CAPTURA", Estatus())
        ' The unpost leaves a permission record naming SUPER as the granting supervisor for PT-1.
        Assert.Equal("SUPER", Programa.Valor("SELECT Supervisor FROM Gob_RegistroPermisos WHERE Registro = 'PT-1' AND TipoPermiso = 'DESACTUALIZA_PEDIDOTALLER'"))

        ' Print: the report shows the order's lines and the order is marked printed.
        f.CboEstatusConsulta.Text = "CAPTURA"
        EligePT1(f)
        Programa.Responde("Yes")
        Programa.Clic(f, "CmdReporte")
        ' Last takes the report form opened by this click; the grid of rows is the first control
        ' of its first tab.
        Dim Visor = Application.OpenForms.OfType(Of FrmReporte).Last().Visor
        Dim Renglones = CType(Visor.Tabs.TabPages(0).Controls(0), DataGridView)
        ' PT-1 must show both of its lines in the report.
        Assert.Equal(2, Renglones.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("Pedido").Value) = "PT-1"))
        Assert.Equal("IMPRESO", Programa.Valor("SELECT EstatusImpresion FROM PedidosTaller WHERE Pedido = 'PT-1'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub LaCantidadEntregadaDeUnArticuloDeRegaloSeCambia()
        ' Starts from 1 delivered and 2 pending whatever earlier runs left.
        Programa.Valor("UPDATE alm.ArticulosRegalo SET Entregada = 1, Pendiente = 2 WHERE Factura = 'FAC-500'")
        Dim f = CType(Programa.AbreDesdeMenu("Taller", "Artículos de regalo"), FrmEntregaArtRegalo)
        Programa.Clic(f, "CmdConsultar")
        ' The second cell of each row holds the invoice.
        Dim fila = f.dgv_Detalle.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "FAC-500").Index
        Programa.Responde("OK")
        Programa.AlMostrar = Sub(d)
                                 Dim m = CType(d, Frm_ModArtRegalo)
                                 m.NupEntregado.Value = 3
                                 Programa.Clic(m, "CmdAceptar")
                             End Sub
        ' The double-click opens the edit dialog, which AlMostrar sets to 3 delivered and accepts.
        Programa.Invoca(f, "dgv_Detalle_CellDoubleClick", f.dgv_Detalle, New DataGridViewCellEventArgs(1, fila))
        Assert.Equal(3, CInt(Programa.Valor("SELECT Entregada FROM alm.ArticulosRegalo WHERE Factura = 'FAC-500'")))
        ' Delivered goes from 1 to 3, so the 2 pending drop to 0.
        Assert.Equal(0, CInt(Programa.Valor("SELECT Pendiente FROM alm.ArticulosRegalo WHERE Factura = 'FAC-500'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElReporteDeOperacionesPorEstructuraMuestraLosMovimientos()
        Dim f = CType(Programa.AbreDesdeMenu("Almacén", "Operaciones por estructura"), frmOperPorEstructura)
        f.DpFechaIni.Value = New Date(2000, 1, 1)
        f.DpFechaFin.Value = Date.Today.AddYears(1)
        f.Cbo_Id_Sucursal.Text = "TODAS"
        f.Cbo_Operacion.Text = "TODAS"
        f.Cbo_Estatus.Text = "TODOS"
        Programa.Responde()
        Programa.Clic(f, "Cmd_Reporte")
        ' No message box may have been shown.
        Assert.Empty(Programa.Mensajes)
        Dim Renglones = CType(Application.OpenForms.OfType(Of FrmReporte).Last().Visor.Tabs.TabPages(0).Controls(0), DataGridView)
        ' Counts the company's movement lines that join to an article and its division, department
        ' and family.
        Dim Esperados = CInt(Programa.Valor("SELECT COUNT(*) FROM MovtosInvent MI, MovtosInventDet MID, Articulos A, Divisiones Div, Deptos D, Familias F " &
                                           "WHERE MI.movimiento = MID.movimiento AND MI.id_empresa = 'EAGLE' AND A.articulo = MID.Articulo " &
                                           "AND Div.division = A.Division AND D.depto = A.Depto AND F.familia = A.Familia"))
        ' Guards against a pass where the table and the report are both empty.
        Assert.True(Esperados > 0)
        Assert.Equal(Esperados, Renglones.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        f.Close()
    End Sub

    <Fact>
    Public Sub LaListaDeArticulosDeProduccionMuestraTodasLasListasDeMateriales()
        ' The deletion lets both articles be added again on every run.
        Programa.Valor("DELETE FROM articulos_prod WHERE articulo_final IN ('CAB-10', 'ELEC-1')")
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos de Produccion")
        For Each Articulo In {"CAB-10", "ELEC-1"}
            ' For each article the picker is filtered by it, refreshed and its row clicked and
            ' accepted, then the article is added.
            Programa.Responde()
            Programa.AlMostrar = Sub(d)
                                     Programa.Ctl(Of TextBox)(d, "txtFiltro").Text = Articulo
                                     Programa.Clic(d, "cmdRefrescar")
                                     Dim s = Programa.Ctl(Of DataGridView)(d, "Grid")
                                     Programa.ClicCelda(s, "CellClick", "ColArticulo", Programa.Fila(s, "ColArticulo", Articulo))
                                     Programa.Clic(d, "cmdAceptar")
                                 End Sub
            Programa.Clic(f, "CmdArticuloFiltro")
            Programa.Clic(f, "CmdAgregarArtProd")
        Next
        ' Adding the second one still lists the first.
        Dim g = Programa.Ctl(Of DataGridView)(f, "Grid")
        ' Trim drops padding; sorting makes the check ignore grid order, and the exact list means
        ' each article appears once.
        Assert.Equal({"CAB-10", "ELEC-1"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("articulofinal").Value))).Where(Function(x) x = "CAB-10" Or x = "ELEC-1").OrderBy(Function(x) x))
        f.Close()
    End Sub

    ''' <summary>Opens a picker, refreshes it, clicks the row whose Columna holds Valor and closes it with Boton, or with the close box when Boton is empty.</summary>
    Private Shared Sub EligeEnSelector(ByVal Selector As Form, ByVal Columna As String, ByVal Valor As String, ByVal Boton As String)
        Programa.Responde()
        ' The callback runs when ShowDialog below shows the picker, and ShowDialog returns once
        ' the callback closes it.
        Programa.AlMostrar = Sub(d)
                                 Programa.Clic(d, "cmdRefrescar")
                                 Dim s = Programa.Ctl(Of DataGridView)(d, "Grid")
                                 Programa.ClicCelda(s, "CellClick", Columna, Programa.Fila(s, Columna, Valor))
                                 ' An empty Boton closes the form without clicking any of its
                                 ' buttons.
                                 If Boton = "" Then d.Close() Else Programa.Clic(d, Boton)
                             End Sub
        Selector.ShowDialog()
    End Sub

    <Fact>
    Public Sub ElSelectorDeServiciosCerradoSinAceptarNoDevuelveServicio()
        ' The reception row is kept if present; its detail is rebuilt so RM-200 has exactly one
        ' line, PS-200.
        Programa.Valor("INSERT INTO RecepcionMaquinaria (Movimiento, Id_Maquinaria, Estatus) VALUES ('RM-200', 1, 'SERVICIO') ON CONFLICT DO NOTHING")
        Programa.Valor("DELETE FROM MovtosTallerDet WHERE Movimiento = 'RM-200'")
        Programa.Valor("INSERT INTO MovtosTallerDet (Movimiento, Pedido, Articulo, Descripcion) VALUES ('RM-200', 'PS-200', 'MO', 'MANO DE OBRA')")
        ' The same form instance serves both rounds; the choice is read back from NetVariables.
        Dim Selector = Global.calvaTix.My.MyProject.Forms.frmSelServicioTaller
        EligeEnSelector(Selector, "ColPedido", "PS-200", "cmdAceptar")
        Assert.Equal("PS-200", NetVariables.sPedidoServicioTaller)
        ' Closed with the window's close box: nothing was chosen.
        EligeEnSelector(Selector, "ColPedido", "PS-200", "")
        ' The earlier round left PS-200, so this checks that closing resets it to "".
        Assert.Equal("", NetVariables.sPedidoServicioTaller)
    End Sub

    <Fact>
    Public Sub ElSelectorDeMaquinariaCerradoSinAceptarNoDevuelveMaquina()
        Dim Selector = Global.calvaTix.My.MyProject.Forms.frmSelMaquinaria
        ' The status filter is set before each round so the U1234567 machine is listed whatever
        ' its workshop status.
        Selector.TxtEstatusTaller.Text = "TODOS"
        EligeEnSelector(Selector, "ColSerie", "U1234567", "cmdAceptar")
        Assert.Equal(1, NetVariables.iId_MaquinariaSel)
        ' Closed with the window's close box: nothing was chosen.
        Selector.TxtEstatusTaller.Text = "TODOS"
        EligeEnSelector(Selector, "ColSerie", "U1234567", "")
        ' The earlier round left 1, so this checks that closing resets it to 0.
        Assert.Equal(0, NetVariables.iId_MaquinariaSel)
    End Sub

End Class
