' Handles one selected workshop service order on this form: showing it, cancelling, and updating
' it. The consult and update paths first copy the order number, type, company and row index from
' the current GridPedidos row into shared form fields (sPedido, TipoPedido, sEmpresa, Fila,
' Columna), and later methods read those fields rather than taking arguments. Consulting calls
' RellenaGridPedidosArti, which fills the header controls and the detail grid from two queries.
' Updating runs Actualiza's database checks, then BtnActualiza, which calls ActualizaPedido; that
' method sets EstatusPedidoNew and RefrescaEstatusPedidoNew, which BtnActualiza reads to repaint
' row Fila.
Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers must set sPedido and TipoPedido first. The header query is filtered by both, but the
    ''' detail query uses the order number only. Any runtime error jumps to OcurrioError, which
    ''' closes an open reader, restores the cursor and shows the error text.
    ''' </summary>
    Private Sub RellenaGridPedidosArti()
        On Error GoTo OcurrioError
        Dim Query As String = ""
        Dim sComando As SqlClient.SqlCommand
        Dim iExec As SqlClient.SqlDataReader
        ' The quantity totals are Doubles and the money totals are Decimals. All start at zero and
        ' are summed over the detail rows for the closing totals row.
        Dim TotalPedida As Double
        Dim TotalRecibida As Double
        Dim TotalPendiente As Double
        Dim TotalDevuelta As Double
        Dim TotalCosto As Decimal
        Dim TotalPrecioVenta As Decimal
        Dim iNum As Integer = 0

        'RELLENA GRID
        Query = ""
        ' The subquery joining Gob_Rel_DirEmpSuc to Gob_Sucursales appears twice, as ST for the
        ' workshop branch and SP for the supplier branch. Each copy is matched on both the branch
        ' Id and the company, so a branch only matches within the order's company.
        Query &= " Select  R.movimiento,R.Id_Maquinaria,R.Folio,R.FechaRecepcion, R.Concepto,R.Comentarios,"
        Query &= " C.id_cliente,C.nombre as Cliente, ST.Id_Sucursal as Sucursal_Taller,SP.Id_Sucursal as Sucursal_Proveedor ,"
        Query &= " E.Id_Empresa as Empresa,  M2.marca,T.TipoMaquinaria,m3.modelo,M.serie,Coalesce(U.nombre,'') as Recibio, "
        Query &= " P.Pedido, P.GrupoGastos, P.Tipo, P.Fecha,"
        Query &= " P.solicita, P.Estatus,"
        Query &= " P.confirmo, r.Concepto,"
        Query &= " P.moneda, P.CodigoAutorizacion, P.Articulos, P.Cantidad,"
        Query &= " P.TotalCosto, p.TotalPrecioVenta"
        Query &= " From RecepcionMaquinaria R    "
        Query &= " inner join Maquinaria M on M.Id_Maquinaria = R.Id_Maquinaria    "
        Query &= " inner join Clientes C on M.id_cliente=C.Id_cliente     "
        Query &= " inner join Marcas M2 on M.id_marca=M2.Id_marca    "
        Query &= " inner join ModeloMaquinaria  M3 on M.Id_Modelo =M3.Id_modelo   "
        Query &= " inner join TipoMaquinaria T on T.Id_TipoMaquinaria = M3.Id_TipoMaquinaria   "
        Query &= " inner join Gob_Empresas  E on E.Id = R.Id_Empresa    "
        Query &= " inner join (Select R.Id_Empresa,S.id,R.Clave,S.id_sucursal  "
        Query &= " From "
        Query &= " Gob_Rel_DirEmpSuc R inner join Gob_Sucursales S on R.Id_Sucursal =S.id_sucursal)ST"
        Query &= " ON ST.Id  = R.Id_sucursal_Taller and ST.Id_Empresa=E.Id_empresa"
        Query &= " inner join (Select R.Id_Empresa,S.id,R.Clave,S.id_sucursal  "
        Query &= " From "
        Query &= " Gob_Rel_DirEmpSuc R inner join Gob_Sucursales S on R.Id_Sucursal =S.id_sucursal)SP"
        Query &= " ON SP.Id = R.Id_sucursal_Proveedor  and SP.Id_Empresa=E.Id_empresa"
        Query &= " inner join PedidosTaller  P on r.Movimiento  = P.Movimiento "
        ' A left join keeps the order when no receiving employee matches, and Coalesce then turns
        ' Recibio into an empty string.
        Query &= " left join Nom_Empleados U on r.id_usuario_Recibio=u.id_empleado    "
        Query &= " Where P.Pedido = @Pedido"
        Query &= " And P.Tipo     = @Tipo"

        ' Both values are trimmed and sent as parameters, so stray spaces copied from the grid
        ' cells do not break the match.
        sComando = New SqlClient.SqlCommand(Query, Glb_cnnServer())
        sComando.Parameters.AddWithValue("@Pedido", Trim(sPedido))
        sComando.Parameters.AddWithValue("@Tipo", Trim(TipoPedido))
        iExec = sComando.ExecuteReader()

        ' Each row read overwrites the same controls. If the joins return several rows, the last
        ' one read is what stays on screen.
        If iExec.HasRows = True Then
            While iExec.Read
                iNum += 1

                ' Each combo box is cleared and given the order's value as its only item, so it
                ' shows just that value.
                CmbEmpresa.Items.Clear()
                CmbEmpresa.Items.Add(Trim(iExec("Empresa")))
                CmbEmpresa.Text = Trim(iExec("empresa"))

                CmbSucursalAlmacen.Items.Clear()
                CmbSucursalAlmacen.Items.Add(Trim(iExec("Sucursal_Proveedor")))
                CmbSucursalAlmacen.Text = Trim(iExec("Sucursal_Proveedor"))

                CmbSucursalTaller.Items.Clear()
                CmbSucursalTaller.Items.Add(Trim(iExec("Sucursal_Taller")))
                CmbSucursalTaller.Text = Trim(iExec("Sucursal_Taller"))

                TxtIdCliente1.Text = Trim(iExec("Id_Cliente"))
                TxtServicioTaller.Text = Trim(iExec("Movimiento"))
                TxtCliente1.Text = Trim(iExec("Cliente"))
                TxtMarca1.Text = Trim(iExec("Marca"))
                TxtTipoMaquinaria1.Text = Trim(iExec("TipoMaquinaria"))
                TxtModelo1.Text = Trim(iExec("Modelo"))
                TxtId_Maquinaria1.Text = Trim(iExec("Id_Maquinaria"))
                TxtSerie1.Text = Trim(iExec("Serie"))
                ' Quantities are shown with 4 decimals and TotalCosto with 2. TotalPrecioVenta
                ' uses FormatNumber's default digit count.
                TxtArtPed.Text = FormatNumber(iExec("articulos"), 4) & ""
                TxtCantPed.Text = FormatNumber(iExec("cantidad"), 4) & ""
                txtTotal.Text = FormatNumber((iExec("TotalCosto")), 2) & ""
                txtTotalPrecioVta.Text = FormatNumber((iExec("TotalPrecioVenta"))) & " "
                ' The status and confirmation are kept in form fields, and the status is used in
                ' the caption built below.
                EstatusPedido = Trim(iExec("Estatus"))
                EstatusConfirmoPedido = Trim(iExec("Confirmo"))
            End While
        Else
            ' When the order is not found, the method warns, releases the reader and leaves
            ' without touching GridArti or the tabs.
            MsgBox("No se Encontro el Pedido Seleccionado", vbExclamation, "Error al Traer Datos de pedido")
            iExec.Close()
            sComando = Nothing
            iExec = Nothing
            Exit Sub
        End If

        iExec.Close()
        sComando = Nothing
        iExec = Nothing
        ' For example, order P100 with status "captura" and type "taller" gives a caption
        ' containing "PEDIDO : P100", "ESTATUS:CAPTURA" and "TIPO :TALLER". The order number
        ' itself is not uppercased.
        gboxEncabezado.Text = " -----------------  PEDIDO : " & sPedido & "  ----------------- " & "ESTATUS:" & EstatusPedido.ToUpper & " ----------------- " & "TIPO :" & TipoPedido.Trim.ToUpper & " " & ""

        ' The match is made after trimming and uppercasing, so " acond " picks the yellow style.
        ' Any type not listed keeps whatever colors the group box already had.
        Select Case TipoPedido.Trim.ToUpper
            Case "GARANTIA"
                gboxEncabezado.BackColor = Color.DarkSlateGray
                gboxEncabezado.ForeColor = Color.White
            Case "ACOND"
                gboxEncabezado.BackColor = Color.Yellow
                gboxEncabezado.ForeColor = Color.Black
                Exit Select
            Case "TALLER", "COTIZACION"
                gboxEncabezado.BackColor = Color.SaddleBrown
                gboxEncabezado.ForeColor = Color.White
        End Select

        Query = ""
        Query &= "  Select Renglon,Pd.Factura,Pd.Cotizacion, Pd.Articulo,Pd.Descripcion,Estatus,"
        Query &= " Pd.Costo, Pd.PrecioVenta, Pd.ImporteCosto, Pd.ImportePrecioVenta,"
        Query &= " Pd.Iva, Pd.ImpIvacosto, Pd.ImpIvaPrecioVenta, Pd.Pedida, Pd.Recibida, Pd.Pendiente, Pd.Devuelta,"
        Query &= " Pd.SubtotalCosto, Pd.SubtotalPrecioVenta"
        Query &= " From PedidosTallerDet PD"
        Query &= " Where Pd.Pedido= @Pedido   "
        ' Sorting by Renglon keeps the grid rows in line-number order.
        Query &= " Order By Pd.Renglon Asc   "

        ' The wait cursor is restored after the loop, and also in the error handler.
        Cursor = Cursors.WaitCursor

        sComando = New SqlClient.SqlCommand(Query, Glb_cnnServer())
        sComando.Parameters.AddWithValue("@Pedido", Trim(sPedido))
        iExec = sComando.ExecuteReader()

        ' The grid is cleared before filling so reloading an order does not duplicate lines.
        GridArti.Rows.Clear()

        If iExec.HasRows = True Then
            While iExec.Read
                GridArti.Rows.Add(Trim(iExec("Renglon")) & "",
                    Trim(iExec("Factura")) & "",
                    Trim(iExec("Cotizacion")) & "",
                    Trim(iExec("Articulo")) & "",
                    Trim(iExec("Descripcion")) & "",
                    FormatNumber(iExec("Pedida"), 4) & "",
                    FormatNumber(iExec("Costo"), 2) & "",
                    FormatNumber(iExec("PrecioVenta"), 2) & "",
                    FormatNumber(iExec("Recibida"), 4) & "",
                    FormatNumber(iExec("Pendiente"), 4) & "",
                    FormatNumber(iExec("Devuelta"), 4) & "",
                    FormatNumber(iExec("ImporteCosto"), 2) & "",
                    FormatNumber(iExec("ImportePrecioVenta"), 2) & "",
                    FormatNumber(iExec("Iva"), 2) & "",
                    FormatNumber(iExec("ImpIvacosto"), 2) & "",
                    FormatNumber(iExec("ImpIvaPrecioVenta"), 2) & "",
                    FormatNumber(iExec("SubtotalCosto"), 2) & "",
                    FormatNumber(iExec("SubtotalPrecioVenta"), 2) & "")
                ' The totals add the raw column values, not the formatted strings. A NULL in any
                ' of these columns raises an error that lands in OcurrioError.
                TotalPedida += iExec("Pedida")
                TotalRecibida += iExec("Recibida")
                TotalPendiente += iExec("Pendiente")
                TotalDevuelta += iExec("Devuelta")
                TotalCosto = TotalCosto + iExec("SubtotalCosto")
                TotalPrecioVenta = TotalPrecioVenta + iExec("SubtotalPrecioVenta")
            End While
        End If
        Cursor = Cursors.Default
        ' A totals row is always appended, even with no detail lines, in which case it shows
        ' zeros. Quantity totals go in unformatted, while money totals are formatted to 2
        ' decimals. For example, lines with Pedida 2 and 3.5 put 5.5 in the Pedida column.
        GridArti.Rows.Add("", "", "", "", "",
                          TotalPedida,
                          "", "",
                          TotalRecibida,
                          TotalPendiente,
                          TotalDevuelta,
                          "", "", "", "", "",
                          FormatNumber(TotalCosto, 2),
                          FormatNumber(TotalPrecioVenta, 2))
        ' The row just added is the last one, so this highlights the totals row.
        GridArti.Rows(GridArti.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
        iExec.Close()
        sComando = Nothing
        iExec = Nothing
        ResetTABS(1)
        Exit Sub
OcurrioError:
        ' The reader is closed only if it was opened before the failure.
        If iExec IsNot Nothing Then iExec.Close()
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error (RellenaGridPedidosArti)")
    End Sub

    ''' <summary>
    ''' Cancelling resets the form's state, flips the action and option buttons back, restores the
    ''' plain title, switches to tab set 2 and reloads the order list.
    ''' </summary>
    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        MsgBox("Accion Cancelada", vbExclamation, "Cancelar")
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        Me.Text = My.Application.Info.ProductName
        DesActivaControles()
        ResetTABS(2)
        RellenaGridPedidos()
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ResetTABS(2)
    End Sub
    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        ' With one row or fewer in GridPedidos, the method asks the user to pick a valid cell and
        ' stops.
        If GridPedidos.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        AccionPedidos = TipoAccionPedidos.Consultar
        ' These shared fields drive RellenaGridPedidosArti. Fila also records which row a later
        ' update will repaint.
        sPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColPedido").Value.ToString)
        TipoPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString)
        sEmpresa = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("Empresa").Value.ToString)
        Fila = GridPedidos.CurrentCell.RowIndex
        Columna = GridPedidos.CurrentCell.ColumnIndex
        ResetTABS(1)
        ActivaOpciones()
        DesActivaAcciones()
        Me.Text = My.Application.Info.ProductName & "( Consultando Pedido De Taller de Servicio " & Trim(sPedido) & " )"
        RellenaGridPedidosArti()
    End Sub
    ''' <summary>
    ''' Nothing happens if the user answers No. After a successful update, the Estatus cell of row
    ''' Fila is set to EstatusPedidoNew and the row is painted white, but only when
    ''' RefrescaEstatusPedidoNew was set.
    ''' </summary>
    Private Sub BtnActualiza()
        If MsgBox("Deseas Actualizar El Pedido : " & Trim(sPedido), vbQuestion + vbYesNo, "Actualizar Pedido") = MsgBoxResult.No Then
            Exit Sub
        End If
        If ActualizaPedido(Trim(sEmpresa), Trim(""), Trim(sPedido)) = True Then
            MsgBox("El Pedido '" & Trim(sPedido) & "' del Servicio '" & Trim(TxtServicioTaller.Text) & "' Se ha Actualizado, Las partidas con Cantidad 0 Fueron eliminadas del pedido ", vbInformation, "Proceso de Actualización")
            Reset()
            DesActivaOpciones()
            If RefrescaEstatusPedidoNew = True Then
                GridPedidos.Rows(Fila).Cells("Estatus").Value = "" & EstatusPedidoNew & ""
                GridPedidos.Rows(Fila).DefaultCellStyle.BackColor = System.Drawing.Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' The result depends only on sp_ActualizaPedidosTaller, which is called with the form's
    ''' sPedido. Any exception is shown in a message box and returns False.
    ''' </summary>
    Private Function ActualizaPedido(ByVal Empresa As String, ByVal Sucursal As String, ByVal Pedido As String) As Boolean
        Dim iExec As SqlClient.SqlDataReader
        Dim Query As String = ""
        Dim sComando As SqlClient.SqlCommand

        Try
            ActualizaPedido = False

            'ACTUALIZA CABECERO PEDIDO
            If sp_ActualizaPedidosTaller(sPedido) = False Then
                ActualizaPedido = False
                Exit Function
            Else
                ' This exact text is what BtnActualiza writes into the grid's Estatus cell.
                EstatusPedidoNew = "Actualizad"
                RefrescaEstatusPedidoNew = True
            End If
            ActualizaPedido = True
        Catch ex As Exception
            ActualizaPedido = False
            MsgBox(Err.Description, vbOKOnly + vbCritical, "Error ( ActualizaPedido )")
        End Try
    End Function
    Private Sub CmdActualizar_Click(sender As Object, e As EventArgs) Handles CmdActualizar.Click
        Actualiza()
    End Sub
    ''' <summary>
    ''' Three checks must all pass, in this order: no items still pending delivery, status CAPTURA,
    ''' and confirmation SI. The status and confirmation values are read fresh from the database
    ''' through DameValorPedidoTaller rather than from the grid. The first failure shows a message
    ''' and stops; the two status failures also call Reset.
    ''' </summary>
    Private Sub Actualiza()
        If GridPedidos.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        AccionPedidos = TipoAccionPedidos.Actualizar
        sPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColPedido").Value.ToString)
        TipoPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString)
        sEmpresa = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("Empresa").Value.ToString)
        Fila = GridPedidos.CurrentCell.RowIndex
        Columna = GridPedidos.CurrentCell.ColumnIndex


        If ArticulosPendientesEntregar(sPedido) = True Then
            MsgBox("Imposible Actualizar Pedido de Taller de Servicio , Aun existen articulos pendientes de entregar ", vbExclamation, "Articulos Pendientes de Entregar")
            Exit Sub
        End If

        'CHECAR QUE EL ESTATUS DEL PEDIDO SEA CAPTURA, SI NO ES CAPTURA NO SE PUEDE ACTUALIZAR
        If Trim(DameValorPedidoTaller(sPedido, "ESTATUS")).Trim.ToUpper <> "CAPTURA" Then
            Reset()
            MsgBox("El Pedido De Taller de Servicio Seleccionado : " & sPedido & " No Presenta un Estatus de Captura, no es Posible Actualizarlo", vbCritical, "Estatus Incorrecto")
            Exit Sub
        End If

        'CHECAR QUE EL ESTATUS CONFIRMO DEL PEDIDO SEA SI, SI NO ES SI NO SE PUEDE ACTUALIZAR
        If Trim(DameValorPedidoTaller(sPedido, "CONFIRMO")).Trim.ToUpper <> "SI" Then
            Reset()
            MsgBox("El Pedido De Taller de Servicio Seleccionado : " & sPedido & " No Presenta un Estatus de Confirmacion 'SI', no es Posible Actualizarlo", vbCritical, "Estatus Incorrecto")
            Exit Sub
        End If

        ' Controls are disabled only after every check has passed, right before the user is asked
        ' to confirm.
        DesActivaControles()
        Me.Text = My.Application.Info.ProductName & "(Actualizar Pedido De Taller de Servicio : " & Trim(sPedido) & " )"

        BtnActualiza()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridPedidos.CellContentClick
    End Sub
    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridPedidos.CellContentDoubleClick
    End Sub
    ''' <summary>
    ''' The Columna parameter hides the form field of the same name. The order number is uppercased,
    ''' and its confirmation and status are loaded into shared fields before dispatching. Column 2
    ''' runs the update flow and column 1 generates the report; any other column only performs these
    ''' lookups.
    ''' </summary>
    Private Sub ChecaPedido(ByVal Columna As Integer)
        NumPedido = UCase(Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColPedido").Value.ToString))
        ConfirmoPedidoSolicitud = DameValorPedidoTaller(NumPedido, "CONFIRMO")
        EstatusPedidoSolicitud = DameValorPedidoTaller(NumPedido, "ESTATUS")
        GlbTipoPedido = "TALLER"
        Select Case Columna
            Case 2
                Actualiza()
                Exit Sub
            Case 1
                GenerarReporte()
                Exit Sub
        End Select
    End Sub

End Class
