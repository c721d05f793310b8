' Reads and saves workshop service orders, which are a header in PedidosTaller and lines in
' PedidosTallerdet, through the shared Glb_cnnServer connection. ModificaArticulosEntregados takes
' the quantities from the GridArti rows and checks each row's arithmetic. It then updates each
' detail line and recomputes the header totals from the summed lines, all inside one transaction.
' RellenaGridPedidos builds a filtered query from the form's filter controls, then fills
' GridPedidos with one row per order plus a totals row and colors rows and cells by invoicing
' progress, status and type. The other three functions answer yes/no existence questions for one
' order and report failures through message boxes.
Imports System.Data.SqlClient

Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every grid row passes both checks and updates at least one detail
    ''' line, and the header update touches a row; only then is the work committed. Any failed check
    ''' rolls everything back and returns False. For example, Pedida 10, Recibida 6 and Devuelta 1
    ''' require Pendiente to be 5 (10 - 6 + 1).
    ''' </summary>
    Private Function ModificaArticulosEntregados(ByVal Pedido As String) As Boolean
        Dim iRenglon As Integer
        Dim sSql As String
        Dim cmd As SqlCommand
        Dim Trans As SqlTransaction
        ' Cell values are held as Double here and converted to Decimal only when they are passed
        ' as SQL parameters.
        Dim nPendiente As Double = 0
        Dim nRecibida As Double = 0
        Dim nPedida As Double = 0
        Dim nDevuelta As Double = 0
        Dim iCantidad As Integer = 0

        ' Any runtime error from here on jumps to inf, which rolls back the transaction and shows
        ' a generic message.
        On Error GoTo inf
        ModificaArticulosEntregados = False

        Glb_cnnServer.Dispose()

        Trans = Glb_cnnServer.BeginTransaction()

        ' All rows share the one transaction, so a failure on a later row also undoes the updates
        ' already sent for earlier rows.
        For Each row As DataGridViewRow In GridArti.Rows
            iRenglon = row.Index
            ' The loop stops on reaching the grid's last row, so that row is never checked or
            ' saved.
            If iRenglon = GridArti.Rows.Count - 1 Then
                Exit For
            End If

            ' The cells are converted implicitly to Double; an empty or non-numeric cell raises an
            ' error that lands in inf.
            nRecibida = row.Cells("ColRecibida").Value
            nPedida = row.Cells("ColCantidad").Value
            nDevuelta = row.Cells("ColDevuelta").Value
            nPendiente = row.Cells("ColPendiente").Value

            If nPendiente <> nPedida - nRecibida + nDevuelta Then
                Trans.Rollback()
                MsgBox("La Cantidad Pendiente no Corresponde a la Pedida - Entregada", vbExclamation, "Cantidad Pendiente Incorrecta")
                Exit Function
            End If

            ' This is the first equation rearranged, so it rejects the same rows, except where
            ' Double rounding makes the two sides come out unequal.
            If nPedida <> nRecibida + nPendiente - nDevuelta Then
                Trans.Rollback()
                MsgBox("La Cantidad Pedida no Corresponde a la Entregada + Pendiente - Devuelta", vbExclamation, "Cantidad Pendiente Incorrecta")
                Exit Function
            End If

            sSql = ""
            ' Line amounts are recomputed on the server from @Pedida and the line's stored Costo,
            ' PrecioVenta and IVA percent; Recibida does not affect them. For example, Pedida 2,
            ' Costo 100 and IVA 16 give ImporteCosto 200, ImpIvaCosto 32 and SubtotalCosto 232.
            sSql = " Update PedidosTallerdet Set "
            sSql = sSql & " Pedida= @Pedida,     "
            sSql = sSql & " Recibida= @Recibida,     "
            sSql = sSql & " Pendiente         = @Pendiente,              "
            sSql = sSql & " devuelta         = @Devuelta,              "
            sSql = sSql & " ImpIvaCosto=(@Pedida * Costo)* (IVA/100),"
            sSql = sSql & " ImpIvaPrecioVenta=(@Pedida * PrecioVenta) * (IVA/100),"
            sSql = sSql & " ImporteCosto =@Pedida * Costo,"
            sSql = sSql & " ImportePrecioVenta = @Pedida * PrecioVenta ,"
            sSql = sSql & " SubtotalCosto=(@Pedida * Costo) +(@Pedida * Costo)* (IVA/100),"
            sSql = sSql & " SUBTOTALPRECIOVENTA = (@Pedida * PrecioVenta) + (@Pedida * PrecioVenta) * (IVA / 100),"
            sSql = sSql & " Fum           = @Fum, "
            sSql = sSql & " Id_Usuario    = @Usuario                         "
            ' The line is matched by order and article; if nothing matches, ExecuteNonQuery
            ' returns 0 and the check below rolls back the whole save.
            sSql = sSql & " Where Pedido    = @Pedido                             "
            sSql = sSql & " And Articulo = @Articulo"

            cmd = New SqlCommand(sSql, Glb_cnnServer())
            cmd.Transaction = Trans
            cmd.Parameters.AddWithValue("@Pedida", CDec(nPedida))
            cmd.Parameters.AddWithValue("@Recibida", CDec(nRecibida))
            cmd.Parameters.AddWithValue("@Pendiente", CDec(nPendiente))
            cmd.Parameters.AddWithValue("@Devuelta", CDec(nDevuelta))
            ' Fum is sent as a date and time value.
            cmd.Parameters.AddWithValue("@Fum", Date.Now)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
            ' A null article cell is sent as an empty string, so it matches only a detail line
            ' whose Articulo is empty.
            cmd.Parameters.AddWithValue("@Articulo", If(row.Cells("ColArticulo").Value, ""))
            iCantidad = cmd.ExecuteNonQuery()
            cmd = Nothing

            If iCantidad <= 0 Then
                Trans.Rollback()
                MsgBox("Ocurrió Un Error Al Actualizar los Datos", vbCritical + vbOKOnly, "Error En Proceso de Entrega Cantidad de Articulos")
                Exit Function
            End If
            cmd = Nothing
        Next

        sSql = ""
        ' Header totals are rebuilt from all of this order's lines: Cantidad sums Pedida,
        ' Renglones counts lines, Articulos counts distinct articles, and the cost and sale
        ' subtotals, taxes and totals sum the matching line columns. Because this runs in the same
        ' transaction after the line updates, it sees the new values. With the Left Join, an order
        ' that has no lines gets NULL totals.
        sSql = sSql & " uPDATE p"
        sSql = sSql & " SET "
        sSql = sSql & " P.Articulos=D.Articulos,P.Cantidad =D.Cantidad ,p.Renglones=d.renglones,"
        sSql = sSql & " p.SubtotalCosto =d.SubtotalC ,p.SubtotalPrecioVenta=d.SubtotalP,p.ImpuestosCosto =d.ImpC ,P.ImpuestosVenta=d.impP,"
        sSql = sSql & " p.TotalCosto =d.TotC ,p.TotalPrecioVenta =d.TotP "
        sSql = sSql & " From "
        sSql = sSql & " PedidosTaller P"
        sSql = sSql & " Left Join "
        sSql = sSql & " ("
        sSql = sSql & " select sum(Pedida )Cantidad,count(articulo) as Renglones,count(distinct(articulo)) as Articulos,sum(importecosto)as SubtotalC ,sum(importeprecioventa )as SubtotalP,sum(impivacosto) as ImpC,sum(ImpIvaPrecioVenta) as ImpP,"
        sSql = sSql & " sum(SubtotalCosto) as TotC,sum(SubtotalPrecioVenta) as TotP, Pedido"
        sSql = sSql & " from PedidosTallerDet   group by Pedido) D on D.Pedido=P.pedido "
        sSql = sSql & " WHERE P.PEDIDO = @Pedido"

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Transaction = Trans
        cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
        iCantidad = cmd.ExecuteNonQuery()
        cmd = Nothing
        ' A header that is not found affects no rows and is treated as a failure, undoing the line
        ' updates as well.
        If iCantidad <= 0 Then
            Trans.Rollback()
            MsgBox("Ocurrió Un Error Al Actualizar los Datos", vbCritical + vbOKOnly, "Error En Proceso de Entrega Cantidad de Articulos")
            Exit Function
        End If
        cmd = Nothing

        ' The commit happens only after every line and the header have been written.
        Trans.Commit()

        Return True
' This is the error path: it clears the result, rolls back and shows the same generic message as
' the explicit failures.
inf:
        ModificaArticulosEntregados = False
        Trans.Rollback()

        MsgBox("Ocurrió Un Error Al Actualizar los Datos", vbCritical + vbOKOnly, "Error En Proceso de Entrega Cantidad de Articulos")
        Exit Function
    End Function

    ''' <summary>
    ''' Only orders that have an authorization code, are confirmed 'SI', are not of type TRASLADO
    ''' and belong to the company selected in CboEmpresa are listed; the other filters are added
    ''' only when their controls hold a value. The data rows are followed by one totals row.
    ''' </summary>
    Private Sub RellenaGridPedidos()
        Dim cmd As SqlCommand
        Dim rs As SqlDataReader
        Dim iRegistros As Integer
        Dim sSql As String
        Dim SumaCantidad As Decimal
        Dim SumaCosto As Decimal
        Dim SumaPrecioVenta As Decimal
        Dim EstatusPedido As String
        Dim EstatusConfirmo As String
        Dim EstatusFiltro As String
        Dim ArtPendientes As Double
        Dim ArtFacturados As Double
        Dim ArtTotales As Double
        Dim Parametros As New List(Of SqlParameter)

        On Error GoTo inff
        sSql = ""
        sSql = sSql & " Select Pe.movimiento as ServicioTaller,  Pe.Fecha, Pe.Pedido,Pe.id_empresa,  Pe.id_Sucursal, Pe.GrupoGastos ,  "
        sSql = sSql & " Pe.Tipo,Pe.Tipo ,Pe.CodigoAutorizacion,Pe.Confirmo, "
        sSql = sSql & " Pe.Solicita, Pe.Estatus,    Pe.Fum,coalesce( R.concepto,'') as concepto,"
        ' An employee id of 0 or less shows 'No Especificado'; otherwise the employee's name is
        ' looked up in Nom_Empleados.
        sSql = sSql & " case when r.id_empleado <=0 then 'No Especificado ' else (select e.nombre from Nom_Empleados e where e.id_empleado=r.id_empleado) end  as mecanico ,"
        sSql = sSql & " Pe.id_Usuario,  Pe.Articulos,Pe.Cantidad, Pe.TotalCosto, Pe.ImpuestosCosto ,Pe.ImpuestosVenta  ,Pe.TotalPrecioVenta,"
        ' Art_Totales is the header's count of distinct articles for this order. The three counts
        ' below instead count lines across every order of the same service movement, so the two
        ' can differ.
        sSql = sSql & " Pe.Articulos as Art_Totales, "
        ' A line counts as pending when Pedida is above 0, it is neither Cancelado nor Eliminado,
        ' and both Cotizacion and Factura are null, blank or begin with X.
        sSql = sSql & " (select count(Articulo) from pedidostallerdet d inner join pedidostaller P on p.pedido=d.pedido  where P.movimiento =R.movimiento and d.pedida>0 and d.estatus<>'Cancelado'  and d.estatus<>'Eliminado' and (upper(d.Cotizacion) like 'X%' or d.Cotizacion is null or len(rtrim(d.Cotizacion)) =0) and (upper(d.Factura ) like 'X%' or d.Factura  is null or len(rtrim(d.Factura )) =0)) as Art_Pendientes,"
        ' This counts lines that have a non-blank Cotizacion and a Factura without FACT; a null
        ' Factura makes NOT LIKE unknown, so such lines are not counted.
        sSql = sSql & " (select count(Articulo) from pedidostallerdet d inner join pedidostaller P on p.pedido=d.pedido  where P.movimiento =R.movimiento and d.pedida>0 and d.estatus<>'Cancelado'  and d.estatus<>'Eliminado' and d.Factura not like '%FACT%' and  len(rtrim(d.Cotizacion)) >0 ) as Art_enCotizacion,"
        ' This counts invoiced lines, meaning those whose Factura contains FACT, under the same
        ' Pedida and status conditions.
        sSql = sSql & " (select count(Articulo) from pedidostallerdet d inner join pedidostaller P on p.pedido=d.pedido  where P.movimiento =R.movimiento and d.pedida>0 and d.estatus<>'Cancelado'  and d.estatus<>'Eliminado' and d.Factura like '%FACT%' ) as Art_Facturados"
        sSql = sSql & " From PedidosTaller Pe   "
        sSql = sSql & " inner join RecepcionMaquinaria R on r.movimiento = Pe.movimiento  "
        sSql = sSql & " inner join Maquinaria M on M.Id_Maquinaria = R.Id_Maquinaria "
        sSql = sSql & " inner join Clientes C on M.id_cliente=C.Id_cliente  "
        sSql = sSql & " inner join Marcas M2 on M.id_marca=M2.Id_marca"
        sSql = sSql & " inner join ModeloMaquinaria  M3 on M.Id_Modelo = M3.Id_modelo  "
        sSql = sSql & " inner join TipoMaquinaria T on T.Id_TipoMaquinaria = M3.Id_TipoMaquinaria "
        sSql = sSql & " inner join Gob_Empresas  E on E.id = R.Id_Empresa"
        sSql = sSql & " inner join (Select R.Id_Empresa,S.id,R.Clave,S.id_sucursal  "
        sSql = sSql & " From "
        sSql = sSql & " Gob_Rel_DirEmpSuc R inner join Gob_Sucursales S on R.Id_Sucursal =S.id_sucursal)SP"
        sSql = sSql & " ON SP.Id = R.Id_sucursal_Proveedor  and SP.Id_Empresa=E.Id_Empresa"
        sSql = sSql & " Where Pe.codigoAutorizacion is not null  And Pe.confirmo='SI' AND Pe.Tipo <>'TRASLADO'"
        sSql = sSql & " And  E.ID = @Empresa                    "
        ' A null company selection is sent as an empty string, which leaves the E.ID filter in
        ' place.
        Parametros.Add(New SqlParameter("@Empresa", If(CboEmpresa.SelectedValue, "")))

        If CboEstatusConsulta.Text.Trim.ToUpper <> "TODOS" And CboEstatusConsulta.Text.Trim.Length > 0 Then
            sSql = sSql & " And Pe.Estatus = @Estatus"
            Parametros.Add(New SqlParameter("@Estatus", CboEstatusConsulta.Text))
        End If

        ' The brand, type and model filters apply only when their combo value is non-zero.
        If CboMarcaFiltro.SelectedValue <> 0 And CboMarcaFiltro.SelectedValue.ToString.Trim.Length > 0 Then
            sSql = sSql & " And M2.id_marca = @Marca"
            Parametros.Add(New SqlParameter("@Marca", CboMarcaFiltro.SelectedValue))
        End If

        If CboTipoFiltro.SelectedValue <> 0 Then
            sSql = sSql & " And T.id_TipoMaquinaria = @Tipo"
            Parametros.Add(New SqlParameter("@Tipo", CboTipoFiltro.SelectedValue))
        End If

        If CboModeloFiltro.SelectedValue <> 0 Then
            sSql = sSql & " And M3.id_modelo = @Modelo"
            Parametros.Add(New SqlParameter("@Modelo", CboModeloFiltro.SelectedValue))
        End If
        If txtId_ClienteFiltro.Text.Length > 0 Then
            sSql = sSql & " And  Pe.id_cliente = @Cliente         "
            Parametros.Add(New SqlParameter("@Cliente", txtId_ClienteFiltro.Text))
        End If

        ' The search text is matched as a substring against either the service movement or the
        ' order number, depending on CboFiltrar. The text travels as a parameter, and the
        ' wildcards are concatenated on the server.
        If txtFiltrar.Text.Trim.Length > 0 Then
            If CboFiltrar.Text.Trim.ToUpper = "SERVICIOTALLER" Then
                sSql = sSql & "  AND R.movimiento like '%' + @Filtro + '%'"
            Else
                sSql = sSql & "  AND Pe.Pedido like '%' + @Filtro + '%'"
            End If
            Parametros.Add(New SqlParameter("@Filtro", txtFiltrar.Text.Trim))
        End If

        If chk_EsPropiaFiltro.Checked Then
            sSql = sSql & " AND  M.Es_Propia =1 "
        End If

        sSql = sSql & " Order By id_empresa, id_sucursal, Fecha Desc, Pedido Desc   "

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddRange(Parametros.ToArray())
        rs = cmd.ExecuteReader()
        iRegistros = 0
        Me.Cursor = Cursors.WaitCursor
        ' The grid is cleared before rows are read, so results from an earlier search never mix
        ' with the new ones.
        GridPedidos.Rows.Clear()

        If rs.HasRows Then
            While rs.Read

                ArtTotales = CDbl(rs.Item("Art_Totales"))
                ArtPendientes = CDbl(rs.Item("Art_Pendientes"))
                ArtFacturados = CDbl(rs.Item("Art_Facturados"))

                ' Only orders in CAPTURA get "Act" in the third column; every other status leaves
                ' it blank.
                EstatusPedido = UCase(Trim(rs.Item("Estatus")))
                If EstatusPedido = "CAPTURA" Then
                    EstatusFiltro = "Act"
                Else
                    EstatusFiltro = ""
                End If

                ' Each data row carries 19 values in column order. Articulos, Cantidad and both
                ' totals are formatted to 2 decimals, and dates use day/month/year.
                GridPedidos.Rows.Add(Trim(rs.Item("ServicioTaller")),
                 Trim(rs.Item("Pedido")),
                 Trim(EstatusFiltro),
                 Trim(rs.Item("id_empresa")),
                 Trim(rs.Item("id_sucursal")),
                 Format(rs.Item("fecha"), "dd/MM/yyyy"),
                 Trim(rs.Item("Tipo")),
                 Trim(rs.Item("Confirmo")),
                 Trim(rs.Item("CodigoAutorizacion")),
                 Trim(rs.Item("Estatus")),
                 FormatNumber(rs.Item("Articulos"), 2),
                 FormatNumber(rs.Item("Cantidad"), 2),
                 FormatNumber(rs.Item("TotalCosto"), 2),
                 FormatNumber(rs.Item("TotalPrecioVenta"), 2),
                 Trim(rs.Item("Concepto")),
                 Trim(rs.Item("Mecanico")),
                 Trim(rs.Item("Solicita")),
                 Format(rs.Item("fum"), "dd/MM/yyyy HH:mm:ss"),
                 Trim(rs.Item("Id_Usuario")))

                ' The sums of Cantidad, TotalCosto and TotalPrecioVenta land at positions 11 to 13
                ' of the totals row, under the same values of the order rows.
                SumaCantidad = SumaCantidad + CDec(rs.Item("Cantidad"))
                SumaCosto = SumaCosto + CDec(rs.Item("TotalCosto"))
                SumaPrecioVenta = SumaPrecioVenta + CDec(rs.Item("TotalPrecioVenta"))

                ' Row color follows invoicing progress. Examples: Art_Totales 3 with
                ' Art_Facturados 3 gives ForestGreen; 3 with 1 pending and 1 invoiced gives
                ' Orange; 3 with 3 pending and 0 invoiced gives LightYellow. Rows whose
                ' Art_Totales is 0 keep the default color.
                If ArtTotales > 0 Then
                    If ArtTotales = ArtFacturados And ArtTotales > 0 Then
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.ForestGreen
                    Else
                        If ArtPendientes > 0 And ArtFacturados > 0 Then
                            GridPedidos.Rows(GridPedidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Orange
                        Else
                            GridPedidos.Rows(GridPedidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                        End If
                    End If
                End If

                EstatusPedido = Trim(UCase(rs.Item("Estatus")))

                ' Only the Estatus cell is colored here; statuses not listed keep the row's color.
                ' A CAPTURA order is further shaded by its Confirmo value.
                Select Case EstatusPedido
                    Case "CANCELADO"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.Red

                    Case "CANCPOS"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.Red

                    Case "CAPTURA"
                        EstatusConfirmo = UCase(Trim(rs.Item("CONFIRMO")))
                        Select Case EstatusConfirmo
                            Case "SI"
                                GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.LightGreen
                            Case "NO"
                                GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.Yellow
                            Case Else
                                GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.LightGray
                        End Select
                    Case "ACTUALIZAD"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("Estatus").Style.BackColor = Color.White
                End Select

                ' EstatusConfirmo is reused to hold the order type, which sets the colors of the
                ' service and type cells.
                EstatusConfirmo = Trim(UCase(rs.Item("Tipo")))
                Select Case EstatusConfirmo
                    Case "GARANTIA"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColServicio").Style.BackColor = Color.DarkSlateGray
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColTipo").Style.BackColor = Color.DarkSlateGray
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColServicio").Style.ForeColor = Color.White
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColTipo").Style.ForeColor = Color.White
                    Case "ACOND"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColServicio").Style.BackColor = Color.Yellow
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColTipo").Style.BackColor = Color.Yellow
                    Case "TALLER", "COTIZACION"
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColServicio").Style.BackColor = Color.SaddleBrown
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColTipo").Style.BackColor = Color.SaddleBrown
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColServicio").Style.ForeColor = Color.White
                        GridPedidos.Rows(GridPedidos.Rows.Count - 1).Cells.Item("ColTipo").Style.ForeColor = Color.White
                End Select

                ' iRegistros counts data rows only; the totals row added below is not included in
                ' the count.
                iRegistros = iRegistros + 1
            End While
        End If

        ' The totals row is added even when the query returns nothing, in which case it shows
        ' zeros. It has 18 values against 19 for the data rows.
        GridPedidos.Rows.Add("", "", "", "", "", "", "", "", "", "", "",
               FormatNumber(SumaCantidad, 2),
                FormatNumber(SumaCosto, 2),
                  FormatNumber(SumaPrecioVenta, 2), "", "", "", "")
        GridPedidos.Rows(GridPedidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' The window title shows how many orders were found.
        Me.Text = My.Application.Info.ProductName & " (" & iRegistros & ") Pedido De Taller de Servicio Encontrados "
        Me.Cursor = Cursors.Default

        rs.Close()
        rs = Nothing
        cmd = Nothing
        Exit Sub
' An error can leave the grid partly filled and without its totals row; the handler only closes
' the reader, restores the cursor and shows the error text.
inff:
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        rs = Nothing
        cmd = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGridPedidos )")
    End Sub

    ''' <summary>
    ''' Returns True when movtosinvent holds at least one movement whose Pedido1 equals the trimmed
    ''' order and whose Empresa equals sEmpresa, with a null sEmpresa sent as an empty string. It
    ''' returns False when no row matches or on any error.
    ''' </summary>
    Private Function RevizarSiHayRecPed(ByVal Pedido1 As String) As Boolean
        Dim cmd As SqlCommand
        Dim rs As SqlDataReader
        Dim sSql As String

        On Error GoTo inff

        sSql = ""
        sSql = sSql & " Select   movimiento  From movtosinvent "
        sSql = sSql & " Where Pedido1 = @Pedido1 and Empresa=@Empresa"

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Pedido1", Trim(Pedido1))
        cmd.Parameters.AddWithValue("@Empresa", If(sEmpresa, ""))
        rs = cmd.ExecuteReader()


        If rs.HasRows Then
            RevizarSiHayRecPed = True
        Else
            RevizarSiHayRecPed = False
        End If

        rs.Close()
        rs = Nothing
        cmd = Nothing
        Exit Function
inff:
        ' The handler also runs when the query itself failed, so rs may still be Nothing, which is
        ' why it is checked before closing.
        If rs IsNot Nothing Then rs.Close()
        rs = Nothing
        cmd = Nothing
        RevizarSiHayRecPed = False
        MsgBox(Err.Description, vbOKOnly, "Error (RevizarSiHayRecPed)")
    End Function

    ''' <summary>
    ''' Returns True when any detail line of the order has a non-zero Pendiente, negative values
    ''' included. The loop only repeats the assignment, so the result is the same as HasRows. On an
    ''' error the message is shown and the function returns its default of False.
    ''' </summary>
    Public Function ArticulosPendientesEntregar(ByVal sPedido As String) As Boolean
        Dim cmd As SqlCommand
        Dim rs As SqlDataReader
        Dim sSql As String

        On Error GoTo inf

        sSql = ""
        sSql = sSql & " Select Articulo From PedidosTallerdet  "
        sSql = sSql & " Where Pedido = @Pedido"
        sSql = sSql & " and Pendiente <>0 "

        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Pedido", Trim(sPedido))
        rs = cmd.ExecuteReader()

        If rs.HasRows Then
            While rs.Read
                ArticulosPendientesEntregar = True
            End While

        Else
            ArticulosPendientesEntregar = False
        End If

        rs.Close()
        rs = Nothing
        cmd = Nothing
        Exit Function
inf:
        If rs IsNot Nothing Then rs.Close()
        rs = Nothing
        cmd = Nothing
        MsgBox(Err.Description, vbExclamation + vbOKOnly, "Error al Verificar articulos Entregados")
    End Function

    ''' <summary>
    ''' Returns True when any line of the order has a Factura containing 'Fact' or a non-blank
    ''' Cotizacion, so lines that are only quoted count as well. Whether 'Fact' matches regardless
    ''' of case depends on the column's collation. On an error the message is shown and the function
    ''' returns its default of False.
    ''' </summary>
    Public Function ArticulosFacturados(ByVal sPedido As String) As Boolean
        Dim cmd As SqlCommand
        Dim rs As SqlDataReader
        Dim sSql As String

        On Error GoTo inf

        sSql = ""
        sSql = sSql & " Select Articulo From PedidosTallerdet  "
        sSql = sSql & " Where Pedido = @Pedido"
        sSql = sSql & " and (Factura like '%Fact%' or (Cotizacion is not null and len(rtrim(Cotizacion)) >0) )"
        cmd = New SqlCommand(sSql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Pedido", Trim(sPedido))
        rs = cmd.ExecuteReader()

        If rs.HasRows Then
            While rs.Read
                ArticulosFacturados = True
            End While

        Else
            ArticulosFacturados = False
        End If

        rs.Close()
        rs = Nothing
        cmd = Nothing
        Exit Function
inf:
        If rs IsNot Nothing Then rs.Close()
        rs = Nothing
        cmd = Nothing
        MsgBox(Err.Description, vbExclamation + vbOKOnly, "Error al Verificar articulos Facturados")
    End Function

End Class
