Imports System.Reflection

''' <summary>
''' Warehouse movements, driven through the forms as the menu opens them: the
''' transfer workflow (request, accept, send, receive short, post, unpost), the purchase-order
''' receipt and the return to the supplier, the physical count, and the faults they must refuse.
''' </summary>
Public Class AlmacenTests

    ' ---------------------------------------------------------------- helpers

    Private Const Banderas As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase

    ''' <summary>A member (control or field) of a form, public or not.</summary>
    Private Shared Function C(ByVal Obj As Object, ByVal Nombre As String) As Object
        Dim t = Obj.GetType()
        While t IsNot Nothing
            Dim p = t.GetProperty(Nombre, Banderas Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return p.GetValue(Obj)
            Dim f = t.GetField(Nombre, Banderas Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(Obj)
            t = t.BaseType
        End While
        Throw New MissingMemberException(Obj.GetType().Name, Nombre)
    End Function

    Private Shared Function Existencia(ByVal Sucursal As String, ByVal Articulo As String) As Decimal
        Return CDec(If(Programa.Valor("SELECT COALESCE(SUM(Existencia), 0) FROM Existencias WHERE Id_Empresa = 'EAGLE' AND Tienda = @p0 AND Articulo = @p1", Sucursal, Articulo), 0))
    End Function

    Private Shared Function Selecciona(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Valor As String) As Boolean
        Mensajes.Add("[" & Grid.Name & " " & Grid.Rows.Count & " renglones: " & String.Join("; ", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(Columna).Value))) & "]")
        For Each r As DataGridViewRow In Grid.Rows
            If Trim(CStr(r.Cells(Columna).Value)) = Valor Then
                Grid.CurrentCell = r.Cells(Columna)
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared ErrorDeForma As Exception

    ''' <summary>Opens the menu entry; an exception the form's code throws (which would end the program) fails the test.</summary>
    Private Shared Function Abre(ByVal Entrada As String) As Form
        ' The forms write dates as dd/MM/yyyy text and read them back (DpFecha.Value = Format(...)),
        ' as under the Mexican regional settings they were written for.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Programa.Principal()
        NetVariables.Glb_Usuario = "ADMIN"
        Static unido As Boolean
        If Not unido Then
            AddHandler Application.ThreadException, Sub(o, e) ErrorDeForma = e.Exception
            unido = True
        End If
        ErrorDeForma = Nothing
        Dim f = Programa.AbreDesdeMenu("Almacén", Entrada)
        If ErrorDeForma IsNot Nothing Then Throw New Exception("Al abrir " & Entrada, ErrorDeForma)
        Return f
    End Function

    ''' <summary>Prints the movement of the form's current row (answering Yes) and gives the viewer's lines; the viewer is closed.</summary>
    Private Shared Function Reporte(ByVal Forma As Form) As DataTable
        Responde("Yes")
        Clic(Forma, "CmdReporteResumido")
        Dim v = Application.OpenForms.OfType(Of FrmReporte).LastOrDefault()
        Assert.True(v IsNot Nothing, String.Join(" / ", Mensajes))
        Dim datos = CType(CType(v.Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
        v.Close()
        Return datos
    End Function

    ' ---------------------------------------------------------------- transfers

    ''' <summary>
    ''' A new transfer request captured in the transfer form's detail dialog (origin MATRIZ, the
    ''' articles and quantities in pairs): gives its key.
    ''' </summary>
    Private Shared Function Solicitud(ByVal f As Form, ByVal Destino As String, ByVal Concepto As String, ByVal ParamArray Lineas() As String) As String
        Dim mov = ""
        Responde()
        AlMostrar = Sub(d)
                        Dim det = CType(d, FrmTraspasosDet)
                        det.txtSucOrigen.Text = "MATRIZ" : det.txtSucDestino.Text = Destino : det.txtConcepto.Text = Concepto
                        For i = 0 To Lineas.Length - 1 Step 2
                            det.TxtArticulo.Text = Lineas(i) : det.TxtCantidad.Text = Lineas(i + 1) : det.BtnAgregar.PerformClick()
                        Next
                        det.CmdAceptar.PerformClick()
                        mov = det.txtMovimiento.Text
                    End Sub
        Clic(f, "cmdNuevo")
        Return mov
    End Function

    ''' <summary>
    ''' The transfer form's captured request, requested from the list, accepted on the sent tab
    ''' (receiving branch Destino) as its detail dialog gives it, and sent: gives the posted TRAENV.
    ''' </summary>
    Private Shared Function SolicitaAceptaYEnvia(ByVal f As Form, ByVal mov As String, ByVal Destino As String) As String
        Clic(f, "cmdRefrescar")
        Dim grid = CType(C(f, "Grid"), DataGridView)
        Assert.True(Selecciona(grid, "ColMovimiento", mov), String.Join(" / ", Mensajes))
        Responde() : Clic(f, "BtnSolicitar")
        Assert.Equal("PENDIENTE", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", mov))))

        Clic(f, "btnTabTraEnv")
        CType(C(f, "CboSucursalOriConsultaE"), ComboBox).Text = Destino
        Clic(f, "cmdRefrescar")
        Dim gridE = CType(C(f, "GridEnviados"), DataGridView)
        Assert.True(Selecciona(gridE, "ColEMovimiento", mov), String.Join(" / ", Mensajes))
        Responde()
        AlMostrar = Sub(d) CType(d, FrmTraspasosDet).CmdAceptar.PerformClick()
        Clic(f, "btnAceptarSol")
        Assert.Equal("ACEPTADO", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", mov))))

        Assert.True(Selecciona(gridE, "ColEMovimiento", mov), String.Join(" / ", Mensajes))
        Responde() : Clic(f, "btnEnviar")
        Dim env = Trim(CStr(Programa.Valor("SELECT movimiento1 FROM movtosinvent WHERE Movimiento = @p0", mov)))
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", env))))
        Return env
    End Function

    ''' <summary>The sent transfer received on the transfer form's received tab (sending branch MATRIZ): gives the TRAREC it captures.</summary>
    Private Shared Function Recibe(ByVal f As Form, ByVal env As String) As String
        Clic(f, "btnTabTraRec")
        CType(C(f, "CboSucursalOriConsultaE"), ComboBox).Text = "MATRIZ"
        Clic(f, "cmdRefrescar")
        Dim gridR = CType(C(f, "GridRecibidos"), DataGridView)
        Assert.True(Selecciona(gridR, "ColRMovimiento", env), String.Join(" / ", Mensajes))
        Responde()
        AlMostrar = Sub(d) d.Close()
        Clic(f, "btnRecibir")
        Return NetVariables.glb_sMovimientoTraRec
    End Function

    ''' <summary>Request of two articles MATRIZ -> SALTILLO, request, accept, send, receive one short, post, unpost; a posted receipt can't be deleted.</summary>
    <Fact>
    Public Sub TraspasoSolicitadoEnviadoYRecibidoMueveLasExistencias()
        Dim f = Abre("Traspasos entre Almacenes")
        Assert.IsType(Of FrmTraspasos)(f)
        Dim m1 = Existencia("MATRIZ", "ALM-001"), m2 = Existencia("MATRIZ", "ALM-002")
        Dim s1 = Existencia("SALTILLO", "ALM-001"), s2 = Existencia("SALTILLO", "ALM-002")

        ' New request in the detail dialog.
        Dim mov = Solicitud(f, "SALTILLO", "PRUEBA TRASPASO", "ALM-001", "5", "ALM-002", "3")
        Assert.NotEqual("", mov)
        Assert.Equal("CAPTURA", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", mov))))

        ' Requested, accepted sending 5 and 3, and sent: the stock leaves MATRIZ.
        Dim env = SolicitaAceptaYEnvia(f, mov, "SALTILLO")
        Assert.Equal(m1 - 5, Existencia("MATRIZ", "ALM-001"))
        Assert.Equal(m2 - 3, Existencia("MATRIZ", "ALM-002"))

        ' Received: a TRAREC in CAPTURA at SALTILLO.
        Dim rec = Recibe(f, env)
        Assert.Equal("SALTILLO", Trim(CStr(Programa.Valor("SELECT id_sucursal FROM movtosinvent WHERE Movimiento = @p0 AND Tipo = 'TRAREC'", rec))))

        ' Received quantities: one ALM-002 short, captured in the detail dialog that a double click
        ' on the receipt opens.
        Clic(f, "cmdRefrescar")
        Dim gridR = CType(C(f, "GridRecibidos"), DataGridView)
        Assert.True(Selecciona(gridR, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Responde()
        AlMostrar = Sub(d)
                        Dim det = CType(d, FrmTraspasosDet)
                        det.dtDetalle.Select("Articulo = 'ALM-002'").Single()("recibida") = 2D
                        det.CmdAceptar.PerformClick()
                    End Sub
        Invoca(f, "GridRecibidos_CellDoubleClick", gridR, New DataGridViewCellEventArgs(gridR.CurrentCell.ColumnIndex, gridR.CurrentCell.RowIndex))
        Assert.Equal(2D, CDec(Programa.Valor("SELECT cantidad FROM movtosinventdet WHERE movimiento = @p0 AND articulo = 'ALM-002'", rec)))

        ' Posted from FrmTraspasosRecibidos: the stock enters SALTILLO.
        Dim r = Abre("Traspasos Recibidos")
        Assert.IsType(Of FrmTraspasosRecibidos)(r)
        CType(C(r, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Dim gridRec = CType(C(r, "GridRecibidos"), DataGridView)
        Clic(r, "cmdRefrescar")
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Responde() : Clic(r, "BtnActualizar")
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", rec))))
        Assert.Equal(s1 + 5, Existencia("SALTILLO", "ALM-001"))
        Assert.Equal(s2 + 2, Existencia("SALTILLO", "ALM-002"))
        Assert.Equal(1D, CDec(Programa.Valor("SELECT SUM(pendiente) FROM movtosinventdet WHERE movimiento = @p0", env)))

        ' Its report lists the received lines (the key fits the report's table; the lines carry the discount columns).
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Dim lineas = Reporte(r)
        Assert.Equal({"ALM-001", "ALM-002"}, lineas.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Articulo"))).ToArray())
        Assert.Equal(rec, CStr(lineas.Rows(0)("Movimiento")))

        ' A posted receipt is not deleted.
        Clic(r, "cmdRefrescar")
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Responde() : Clic(r, "cmdEliminar")
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", rec))))

        ' Unposting moves the stock back.
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Responde() : Clic(r, "btnDesactualizar")
        Assert.Equal("CAPTURA", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", rec))))
        Assert.Equal(s1, Existencia("SALTILLO", "ALM-001"))
        Assert.Equal(s2, Existencia("SALTILLO", "ALM-002"))
        Assert.Equal(8D, CDec(Programa.Valor("SELECT SUM(pendiente) FROM movtosinventdet WHERE movimiento = @p0", env)))
        r.Close() : f.Close()
    End Sub

    ''' <summary>Modificar with the request list empty asks for a row instead of failing.</summary>
    <Fact>
    Public Sub ModificarConLaListaDeSolicitudesVaciaPideUnRenglon()
        Dim f = Abre("Traspasos entre Almacenes")
        CType(C(f, "txtMovimientoConsulta"), TextBox).Text = "NO-EXISTE"
        Clic(f, "cmdRefrescar")
        Responde() : Clic(f, "cmdModificar")
        Assert.Contains(Mensajes, Function(m) m.StartsWith("Selecciona Una Celda"))
        f.Close()
    End Sub

    ''' <summary>
    ''' The all-branch form: a request of 4 ALM-001 from MATRIZ to TIENDA (a customers' branch, which
    ''' the other transfer form does not list) requested, accepted, sent (posted: the stock leaves MATRIZ)
    ''' and received at TIENDA, where its receipt is captured.
    ''' </summary>
    <Fact>
    Public Sub TraspasoEntreTodoTipoDeSucursal()
        Dim f = Abre("Traspasos (Todo Tipo de Sucursal)")
        Assert.IsType(Of FrmTraspasosTodoTipoSuc)(f)
        Dim m1 = Existencia("MATRIZ", "ALM-001")
        Dim mov = Solicitud(f, "TIENDA", "PRUEBA TODO TIPO", "ALM-001", "4")
        Assert.True(mov <> "", String.Join(" / ", Mensajes))

        Dim env = SolicitaAceptaYEnvia(f, mov, "TIENDA")
        Assert.Equal(m1 - 4, Existencia("MATRIZ", "ALM-001"))

        Dim rec = Recibe(f, env)
        Assert.Equal("TIENDA", Trim(CStr(Programa.Valor("SELECT id_sucursal FROM movtosinvent WHERE Movimiento = @p0 AND Tipo = 'TRAREC' AND movimiento1 = @p1", rec, env))))
        Assert.Equal(4D, CDec(Programa.Valor("SELECT cantidad FROM movtosinventdet WHERE movimiento = @p0", rec)))
        f.Close()
    End Sub

    ''' <summary>Traspasos Recibidos' search: the sent transfer env picked in frmSelTraEnv, the message boxes answered with Botones.</summary>
    Private Shared Sub EligeTraspasoEnviado(ByVal r As Form, ByVal env As String, ByVal ParamArray Botones() As String)
        Responde(Botones)
        AlMostrar = Sub(d)
                        Dim s = CType(d, frmSelTraEnv)
                        ClicCelda(s.Grid, "CellClick", 0, Fila(s.Grid, "Movimiento", env))
                        Clic(s, "cmdAceptar")
                    End Sub
        Clic(r, "btnBuscaOC")
    End Sub

    ''' <summary>
    ''' A two-article transfer sent from MATRIZ to SALTILLO, received with Recepcionar on Traspasos
    ''' Recibidos (picked in frmSelTraEnv), saved at SALTILLO, posted (its stock rises) and printed.
    ''' </summary>
    <Fact>
    Public Sub RecepcionarUnTraspasoEnviadoSeGuardaYActualizaEnLaSucursalQueRecibe()
        Dim f = Abre("Traspasos entre Almacenes")
        Dim mov = Solicitud(f, "SALTILLO", "PRUEBA RECEPCIONAR", "ALM-001", "2", "ALM-002", "1")
        Dim env = SolicitaAceptaYEnvia(f, mov, "SALTILLO")
        f.Close() : f = Abre("Traspasos entre Almacenes")
        Dim otro = SolicitaAceptaYEnvia(f, Solicitud(f, "SALTILLO", "PRUEBA RECEPCIONAR OTRO", "ALM-001", "1"), "SALTILLO")
        f.Close()
        Dim s1 = Existencia("SALTILLO", "ALM-001"), s2 = Existencia("SALTILLO", "ALM-002")

        Dim r = CType(Abre("Traspasos Recibidos"), FrmTraspasosRecibidos)
        Clic(r, "btnRecepcionar")
        r.cboOrigen.Text = "MATRIZ" : r.cboDestino.Text = "SALTILLO"
        EligeTraspasoEnviado(r, env)
        Assert.Equal(env, r.txtMovTraEnv.Text)
        ' Another transfer picked, and the change declined: the loaded one stays in the header.
        EligeTraspasoEnviado(r, otro, "No")
        Assert.Equal(env, r.txtMovTraEnv.Text)
        Responde() : Clic(r, "CmdAceptar")
        Dim rec = Trim(CStr(Programa.Valor("SELECT movimiento1 FROM movtosinvent WHERE Movimiento = @p0", env)))
        Assert.True(rec.StartsWith("SAL-TRAREC-"), rec & " / " & String.Join(" / ", Mensajes))

        Dim gridRec = CType(C(r, "GridRecibidos"), DataGridView)
        Clic(r, "cmdRefrescar")
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Responde() : Clic(r, "BtnActualizar")
        Assert.Equal(s1 + 2, Existencia("SALTILLO", "ALM-001"))
        Assert.Equal(s2 + 1, Existencia("SALTILLO", "ALM-002"))
        Assert.True(Selecciona(gridRec, "ColRMovimiento1", rec), String.Join(" / ", Mensajes))
        Assert.Equal(2, Reporte(r).Rows.Count)

        ' Received and posted, it is no longer offered to receive.
        Clic(r, "btnRecepcionar")
        r.cboOrigen.Text = "MATRIZ" : r.cboDestino.Text = "SALTILLO"
        Dim Listados As String() = Nothing
        Responde()
        AlMostrar = Sub(d)
                        Dim s = CType(d, frmSelTraEnv)
                        Listados = s.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(x) Trim(CStr(x.Cells("Movimiento").Value))).ToArray()
                        Clic(s, "cmdCancelar")
                    End Sub
        Clic(r, "btnBuscaOC")
        Assert.DoesNotContain(env, Listados)
        r.Close()
    End Sub

    ''' <summary>The wrappers refuse what the statuses don't allow.</summary>
    <Fact>
    Public Sub UnMovimientoActualizadoNoSeEliminaNiSeVuelveAActualizar()
        Programa.Principal()
        Dim dt As New DataTable
        dt.Columns.Add("Articulo") : dt.Columns.Add("recibida", GetType(Decimal))
        dt.Rows.Add("ALM-003", 4D)
        Dim res = Conexiones.ALM_SP_Insertar_MovtosInvent_RecPed({"EAGLE", "MATRIZ", "", Pub_FechayHora_Str(Now, 0), "300", "EAJ", "AJUSTE PRUEBA", "", "", "", "", "", ""}, dt)
        Assert.Equal("0", res(2))
        Dim antes = Existencia("MATRIZ", "ALM-003")
        Responde()
        Assert.True(Conexiones.ALM_SP_Actualizar_MovtosInvent("EAGLE", "MATRIZ", res(0)))
        Assert.False(Conexiones.ALM_SP_Actualizar_MovtosInvent("EAGLE", "MATRIZ", res(0)))
        Assert.False(Conexiones.SP_EliminarMovtoInvent("EAGLE", "MATRIZ", res(0)))
        Assert.Equal(antes + 4, Existencia("MATRIZ", "ALM-003"))
        Assert.Equal(2, Mensajes.Count)
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", res(0)))))
    End Sub

    ' ---------------------------------------------------------------- receipts, returns, counts

    ''' <summary>Looks for the supplier's pending orders with btnBuscaOC and picks OC-ALM-0001 in the picker (frmSelOrdenCompra) by clicking its concept.</summary>
    Private Shared Sub EligeOrden(ByVal f As Form)
        Responde("Yes")
        AlMostrar = Sub(d)
                        Dim g = CType(C(CType(d, frmSelOrdenCompra), "Grid"), DataGridView)
                        For Each r As DataGridViewRow In g.Rows
                            If CStr(r.Cells(0).Value) = "OC-ALM-0001" Then g.CurrentCell = r.Cells(2)
                        Next
                        Clic(d, "cmdAceptar")
                    End Sub
        Clic(f, "btnBuscaOC")
        Assert.True(ErrorDeForma Is Nothing, If(ErrorDeForma Is Nothing, "", ErrorDeForma.ToString()))
    End Sub

    ''' <summary>
    ''' The seeded order OC-ALM-0001 (50 ALM-001, 30 ALM-002) received partly (20 and 30) and posted:
    ''' the stock rises and the order's pending falls; then 5 ALM-001 of that receipt go back to the
    ''' supplier and, posted, leave the stock.
    ''' </summary>
    <Fact>
    Public Sub RecepcionParcialDeOrdenYDevolucionAlProveedor()
        Dim f = Abre("Recepcion de Ordenes de Compra")
        Assert.IsType(Of frmRececpionPedidos)(f)
        Programa.Valor("UPDATE PedidosDet SET CantPendiente = Pedida, Recibida = 0 WHERE Pedido = 'OC-ALM-0001'")
        Dim e1 = Existencia("TIENDA", "ALM-001"), e2 = Existencia("TIENDA", "ALM-002")
        Dim p1 = CDec(Programa.Valor("SELECT CantPendiente FROM PedidosDet WHERE Pedido = 'OC-ALM-0001' AND Articulo = 'ALM-001'"))

        Clic(f, "cmdNuevo")
        CType(C(f, "cboSucursal"), ComboBox).Text = "TIENDA"
        CType(C(f, "TxtProovedor"), TextBox).Text = "300"
        EligeOrden(f)
        Assert.Equal("OC-ALM-0001", CType(C(f, "txtOC"), TextBox).Text)
        Dim dt = CType(C(f, "dtDetalleMovtosInv"), DataTable)
        Assert.True(dt.Select("Articulo = 'ALM-001'").Length = 1, String.Join(" / ", Mensajes) & " err=" & If(ErrorDeForma Is Nothing, "", ErrorDeForma.ToString()))
        Dim linea = dt.Select("Articulo = 'ALM-001'").Single()
        linea("recibida") = 20D
        Responde() : Clic(f, "CmdAceptar")
        Dim rec = CType(C(f, "txtMovimiento"), TextBox).Text
        Assert.NotEqual("", rec)
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", rec))))
        Assert.Equal(e1 + 20, Existencia("TIENDA", "ALM-001"))
        Assert.Equal(e2 + 30, Existencia("TIENDA", "ALM-002"))
        Assert.Equal(p1 - 20, CDec(Programa.Valor("SELECT CantPendiente FROM PedidosDet WHERE Pedido = 'OC-ALM-0001' AND Articulo = 'ALM-001'")))

        ' Its report, from the list: the receipt's two lines.
        Clic(f, "CmdCancela")
        CType(C(f, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Clic(f, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(f, "Grid"), DataGridView), "ColMovimiento", rec), String.Join(" / ", Mensajes))
        Assert.Equal(2, Reporte(f).Select("Movimiento = '" & rec & "'").Length)

        ' Return 5 ALM-001 of the receipt.
        Dim d2 = Abre("Devoluciones a Proveedor")
        Assert.IsType(Of frmDevolucion_Proveedor)(d2)
        Clic(d2, "cmdNuevo")
        CType(C(d2, "TxtProovedor"), TextBox).Text = "300"
        Responde()
        AlMostrar = Sub(d)
                        Dim g = CType(C(CType(d, frmSelRecPed), "Grid"), DataGridView)
                        For Each r As DataGridViewRow In g.Rows
                            If Trim(CStr(r.Cells("ColMovimiento").Value)) = rec Then
                                g.CurrentCell = r.Cells("ColMovimiento")
                                Invoca(d, "Grid_CellClick", g, New DataGridViewCellEventArgs(r.Cells("ColMovimiento").ColumnIndex, r.Index))
                            End If
                        Next
                        Clic(d, "cmdAceptar")
                    End Sub
        Clic(d2, "btnSelRecPed")
        Assert.Equal(rec, CType(C(d2, "txtMovimientoRecPed"), TextBox).Text)
        Dim dev = CType(C(d2, "dtDetalleDevolucion"), DataTable)
        For Each r As DataRow In dev.Rows
            r("CantDevPro") = If(Trim(CStr(r("articulo"))) = "ALM-001", -5.0, 0.0)
        Next
        CType(C(d2, "TxtConcepto"), TextBox).Text = "DEVOLUCION PRUEBA"
        Responde() : Clic(d2, "CmdAceptar")
        Assert.True(CInt(Programa.Valor("SELECT COUNT(*) FROM movtosinvent WHERE Tipo = 'DEVPRO' AND movimiento1 = @p0", rec)) = 1, String.Join(" / ", Mensajes) & " err=" & If(ErrorDeForma Is Nothing, "", ErrorDeForma.ToString()))
        Dim devpro = Trim(CStr(Programa.Valor("SELECT MAX(Movimiento) FROM movtosinvent WHERE Tipo = 'DEVPRO' AND movimiento1 = @p0", rec)))
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM movtosinventdet WHERE movimiento = @p0", devpro)))

        CType(C(d2, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Clic(d2, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(d2, "Grid"), DataGridView), "ColMovimiento", devpro), String.Join(" / ", Mensajes))
        Responde() : Clic(d2, "BtnActualizar")
        Assert.Equal("ACTUALIZAD", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", devpro))))
        Assert.Equal(e1 + 15, Existencia("TIENDA", "ALM-001"))
        Assert.True(Selecciona(CType(C(d2, "Grid"), DataGridView), "ColMovimiento", devpro), String.Join(" / ", Mensajes))
        Assert.Equal(1, Reporte(d2).Select("Movimiento = '" & devpro & "'").Length)
        d2.Close() : f.Close()
    End Sub

    ''' <summary>A receipt with one article on two lines, both partly returned: the return opens for modification with its two lines.</summary>
    <Fact>
    Public Sub DevolucionDeUnArticuloEnDosRenglonesSeAbreConSusDosRenglones()
        Dim d2 = Abre("Devoluciones a Proveedor")
        Dim dt As New DataTable
        dt.Columns.Add("Articulo") : dt.Columns.Add("recibida", GetType(Decimal)) : dt.Columns.Add("costo", GetType(Decimal))
        dt.Rows.Add("ALM-003", 2D, 10D) : dt.Rows.Add("ALM-003", 3D, 10D)
        Dim rec = Conexiones.ALM_SP_Insertar_MovtosInvent_RecPed({"EAGLE", "TIENDA", "", Pub_FechayHora_Str(Now, 0), "300", "RECPED", "DOS RENGLONES", "", "", "", "", "", ""}, dt)(0)
        Responde()
        Assert.True(Conexiones.ALM_SP_Actualizar_MovtosInvent("EAGLE", "TIENDA", rec))
        Dim lineas As New DataTable
        lineas.Columns.Add("articulo") : lineas.Columns.Add("CantDevPro", GetType(Decimal)) : lineas.Columns.Add("CantRecPed", GetType(Decimal))
        lineas.Rows.Add("ALM-003", -1D, 2D) : lineas.Rows.Add("ALM-003", -1D, 3D)
        Dim devpro = Conexiones.ALM_SP_Genera_DevPro(lineas, rec, "DEVOLUCION DE DOS", Pub_FechayHora_Str(Now, 0))(2)
        CType(C(d2, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Clic(d2, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(d2, "Grid"), DataGridView), "ColMovimiento", devpro), String.Join(" / ", Mensajes))
        Responde() : Clic(d2, "cmdModificar")
        Assert.Equal(2, CType(C(d2, "dtDetalleDevolucion"), DataTable).Rows.Count)
        d2.Close()
    End Sub

    ''' <summary>In Articulos de Produccion a bill of materials is made for a stock article picked in the stock articles' search (Nuevo, Aceptar), a component is added to it there and another after Modificar, and it is listed with both.</summary>
    <Fact>
    Public Sub ArticulosDeProduccionListaLaListaDeMaterialesConSusComponentes()
        Programa.Valor("DELETE FROM articulos_prod_det WHERE id_artprod IN (SELECT id_artprod FROM articulos_prod WHERE articulo_final = 'SOLD-100')")
        Programa.Valor("DELETE FROM articulos_prod WHERE articulo_final = 'SOLD-100'")
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos de Produccion")
        Responde()
        Dim Busca = Sub(Boton As String, Articulo As String)
                        AlMostrar = Sub(d)
                                        CType(C(d, "txtFiltro"), TextBox).Text = Articulo
                                        Clic(d, "cmdRefrescar")
                                        Dim s = CType(C(d, "Grid"), DataGridView)
                                        ClicCelda(s, "CellClick", "ColArticulo", Fila(s, "ColArticulo", Articulo))
                                        Clic(d, "cmdAceptar")
                                    End Sub
                        Clic(f, Boton)
                    End Sub
        Dim Agrega = Sub(Articulo As String)
                         Busca("cmdBuscaArtiConsulta", Articulo)
                         CType(C(f, "TxtCantidad"), TextBox).Text = "2"
                         Clic(f, "BtnAgregar")
                         Clic(f, "BtnRegresar")
                         Clic(f, "cmdRefrescar")
                     End Sub
        Busca("CmdArticuloFiltro", "SOLD-100")
        Clic(f, "cmdNuevo")
        Clic(f, "CmdAceptar")
        Agrega("CAB-10")
        Dim g = CType(C(f, "Grid"), DataGridView)
        Assert.True(Selecciona(g, "articulofinal", "SOLD-100"), String.Join(" / ", Mensajes))
        Clic(f, "cmdModificar")
        Agrega("ELEC-1")
        Assert.True(Selecciona(g, "articulofinal", "SOLD-100"), String.Join(" / ", Mensajes))
        Clic(f, "cmdConsultar")
        Dim d2 = CType(C(f, "GridArticulos"), DataGridView)
        Assert.Equal({"CAB-10", "ELEC-1"}, d2.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("Col_Id_R").Value))).OrderBy(Function(x) x))
        f.Close()
    End Sub

    ''' <summary>A cancelled receipt is deleted only with the supervisor's authorisation; without it, it stays.</summary>
    <Fact>
    Public Sub BorrarUnaRecepcionCanceladaSinSupervisorSeRechaza()
        Dim f = Abre("Recepcion de Ordenes de Compra")
        Clic(f, "CmdCancela")
        Dim dt As New DataTable
        dt.Columns.Add("Articulo") : dt.Columns.Add("recibida", GetType(Decimal))
        dt.Rows.Add("ALM-003", 1D)
        Dim res = Conexiones.ALM_SP_Insertar_MovtosInvent_RecPed({"EAGLE", "TIENDA", "", Pub_FechayHora_Str(Now, 0), "300", "RECPED", "PARA BORRAR", "", "", "", "", "", ""}, dt)
        Dim grid = CType(C(f, "Grid"), DataGridView)
        CType(C(f, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Clic(f, "cmdRefrescar")
        Assert.True(Selecciona(grid, "ColMovimiento", res(0)), String.Join(" / ", Mensajes))
        Responde() : Clic(f, "cmdEliminar")
        Assert.Equal("CANCELADO", Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", res(0)))))

        NetVariables.Supervisor = "NO"
        Assert.True(Selecciona(grid, "ColMovimiento", res(0)), String.Join(" / ", Mensajes))
        Responde()
        AlMostrar = Sub(d) d.Close()
        Clic(f, "cmdEliminar")
        AlMostrar = Nothing
        Assert.Contains(Mensajes, Function(m) m.StartsWith("No Tienes Permiso"))
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM movtosinvent WHERE Movimiento = @p0", res(0))))
        f.Close()
    End Sub

    ''' <summary>A count of SALTILLO is opened with the branch's stock, an article's physical quantity is captured, and the count is closed.</summary>
    <Fact>
    Public Sub InventarioFisicoSeAbreCapturaYCierra()
        Dim f = Abre("Inventarios Fisicos vs Sistema")
        Assert.IsType(Of frmInvFisicos)(f)
        Programa.Valor("DELETE FROM invfisicosdet WHERE Movimiento IN (SELECT Movimiento FROM invfisicos WHERE Id_Sucursal = 'SALTILLO' AND Ejercicio = 2026 AND Periodo = 1)")
        Programa.Valor("DELETE FROM invfisicos WHERE Id_Sucursal = 'SALTILLO' AND Ejercicio = 2026 AND Periodo = 1")
        Clic(f, "cmdNuevo")
        CType(C(f, "cboSucursal"), ComboBox).Text = "SALTILLO"
        CType(C(f, "CboEjercicio"), ComboBox).Text = "2026"
        CType(C(f, "CboMes"), ComboBox).Text = "01"
        Dim resp = CType(C(f, "CboResponsable"), ComboBox)
        If resp.Items.Count > 0 Then resp.SelectedIndex = 0
        Responde() : Clic(f, "CmdAceptar")
        Dim mov = Trim(CStr(Programa.Valor("SELECT Movimiento FROM invfisicos WHERE Id_Sucursal = 'SALTILLO' AND Ejercicio = 2026 AND Periodo = 1")))
        Assert.NotEqual("", mov)
        Assert.Equal(CInt(Programa.Valor("SELECT COUNT(*) FROM Existencias WHERE Id_Empresa = 'EAGLE' AND Tienda = 'SALTILLO'")),
                     CInt(Programa.Valor("SELECT COUNT(*) FROM invfisicosdet WHERE Movimiento = @p0", mov)))

        ' Imported from a workbook whose sheet is named as the count: article in A, physical
        ' quantity in E, and the missing, damaged, obsolete and surplus cells (H to K) left empty.
        Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), "calvatix_invfisico.xlsx")
        If IO.File.Exists(Archivo) Then IO.File.Delete(Archivo)
        Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Archivo))
            Dim Hoja = Paquete.Workbook.Worksheets.Add(mov)
            Hoja.Cells(1, 1).Value = "ALM-002" : Hoja.Cells(1, 5).Value = 4
            Paquete.Save()
        End Using
        Responde()
        AlMostrar = Sub(m) EligeArchivo(m, Archivo)
        Invoca(f, "BtnImportarExcel_Click", Nothing, EventArgs.Empty)
        Assert.Equal(4D, CDec(Programa.Valor("SELECT ExistenciaFisica FROM invfisicosdet WHERE Movimiento = @p0 AND Articulo = 'ALM-002'", mov)))

        ' The count stays open on its lines: the physical quantity is captured and saved.
        Dim det = CType(C(f, "dtDetalleInvFisico"), DataTable)
        det.Select("Articulo = 'ALM-001'").Single()("ExistenciaFisica") = 7D
        Responde() : Clic(f, "CmdAceptar")
        Assert.Equal(7D, CDec(Programa.Valor("SELECT ExistenciaFisica FROM invfisicosdet WHERE Movimiento = @p0 AND Articulo = 'ALM-001'", mov)))

        CType(C(f, "CboSucursalConsulta"), ComboBox).Text = "SALTILLO"
        CType(C(f, "CboEjercicioConsulta"), ComboBox).Text = "2026"
        CType(C(f, "CboMesConsulta"), ComboBox).Text = "01"
        Clic(f, "cmdRefrescar")
        Dim grid = CType(C(f, "Grid"), DataGridView)
        Assert.True(Selecciona(grid, "ColMovimiento", mov), String.Join(" / ", Mensajes))
        Dim col = grid.Columns("ColAccion").Index
        Responde() : Invoca(f, "Grid_CellContentClick", grid, New DataGridViewCellEventArgs(col, grid.CurrentCell.RowIndex))
        Assert.Equal(1, CInt(Programa.Valor("SELECT Estatus FROM invfisicos WHERE Movimiento = @p0", mov)))
        ' A closed count takes no more quantities.
        Assert.Equal("1", Conexiones.SP_UpdateInventFisicosDetXArticulo({mov, "ALM-002", "1", "0", "3"})(0))
        f.Close()
    End Sub

    ''' <summary>The exits list and the daily line-level list show the seeded posted exit.</summary>
    <Fact>
    Public Sub SalidasYMovimientosDiariosListanLaSalidaSembrada()
        Dim f = Abre("Salidas de Almacen")
        Assert.IsType(Of FrmSalidas)(f)
        Clic(f, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(f, "Grid"), DataGridView), "ColMovimiento", "MATRIZ-SALIDA-000001"), String.Join(" / ", Mensajes))
        Assert.Equal(1, Reporte(f).Select("Movimiento = 'MATRIZ-SALIDA-000001'").Length)

        Dim d = Abre("Movimientos Diarios de Almacen")
        Assert.IsType(Of frmMovtosDiariosAlmacen)(d)
        Clic(d, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(d, "Grid"), DataGridView), "ColMovimiento", "MATRIZ-SALIDA-000001"), String.Join(" / ", Mensajes))
        d.Close() : f.Close()
    End Sub

    ''' <summary>An adjustment entry tied to the seeded order, saved and posted from its form: the stock rises.</summary>
    <Fact>
    Public Sub EntradaPorAjusteSeGuardaYActualizaLaExistencia()
        Programa.Principal()
        Programa.Valor("UPDATE PedidosDet SET CantPendiente = Pedida, Recibida = 0 WHERE Pedido = 'OC-ALM-0001'")
        Dim f = Abre("Entradas por Ajuste")
        Assert.IsType(Of frmEntradaPorAjuste)(f)
        Dim antes = Existencia("TIENDA", "ALM-001")
        Clic(f, "cmdNuevo")
        CType(C(f, "cboSucursal"), ComboBox).Text = "TIENDA"
        CType(C(f, "TxtProovedor"), TextBox).Text = "300"
        EligeOrden(f)
        CType(C(f, "TxtConcepto"), TextBox).Text = "AJUSTE DE ENTRADA"
        Dim dt = CType(C(f, "dtDetalleMovtosInv"), DataTable)
        Assert.True(dt.Rows.Count = 2, String.Join(" / ", Mensajes))
        For Each r As DataRow In dt.Rows
            r("recibida") = If(Trim(CStr(r("Articulo"))) = "ALM-001", 3D, 0D)
        Next
        Responde() : Clic(f, "CmdAceptar")
        Dim mov = Trim(CStr(Programa.Valor("SELECT MAX(Movimiento) FROM movtosinvent WHERE Tipo = 'EAJ' AND Id_Sucursal = 'TIENDA'")))
        Assert.True(Trim(CStr(Programa.Valor("SELECT estatus FROM movtosinvent WHERE Movimiento = @p0", mov))) = "ACTUALIZAD", String.Join(" / ", Mensajes))
        Assert.Equal(antes + 3, Existencia("TIENDA", "ALM-001"))
        Clic(f, "CmdCancela")
        CType(C(f, "DpFechaIni"), DateTimePicker).Value = Date.Today.AddDays(-1)
        Clic(f, "cmdRefrescar")
        Assert.True(Selecciona(CType(C(f, "Grid"), DataGridView), "ColMovimiento", mov), String.Join(" / ", Mensajes))
        Assert.Equal(2, Reporte(f).Select("Movimiento = '" & mov & "'").Length)
        f.Close()
    End Sub

End Class
