' Lists stock per article and per branch, with last and average cost, the quantities committed in
' captured workshop orders and normal quotations, and the latest inventory entry and exit,
' filtered by the controls on the form. EstableceSql turns the filters into one SQL text and
' refills the shared ParametrosSql list. RellenaGrid and GeneraReporteExistencias each call it and
' then attach that list to their own command, so the two must be used together and in that order.
' RellenaGrid fills the grid row by row and computes totals. The report path loads the same query
' into DtReporte. Double-clicking the committed or tariff column opens a detail form or updates
' the stored tariff and reloads the grid.
Imports System.Data.SqlClient
Public Class frmExistenciasxSucxPedimento
    ''' <summary>
    ''' Number of rows read by RellenaGrid; it drives the progress bar and the count shown in the
    ''' form title.
    ''' </summary>
    Dim Contador As Integer
    ''' <summary>
    ''' Per-row values set inside the RellenaGrid loop; each row overwrites the values from the
    ''' previous one.
    ''' </summary>
    Dim UltimoCosto As Decimal
    Dim TotalUltimo As Decimal
    Dim CostoPromedio As Decimal
    Dim TotalProm As Decimal
    ''' <summary>
    ''' Running sums of row totals over the whole query, reset at the start of each RellenaGrid.
    ''' </summary>
    Dim TotalUltimoGen As Decimal
    Dim TotalManualGen As Decimal
    Dim TotalPromedioGen As Decimal
    Dim TotalVentaGen As Decimal
    Dim TotalUtilidadGen As Decimal
    Dim RowTemp As DataRow
    ''' <summary>
    ''' Rows loaded by GeneraReporteExistencias and bound by CmdReporte_Click as the report's data
    ''' source.
    ''' </summary>
    Dim DtReporte As DataTable
    ''' <summary>
    ''' Parameters that match the placeholders in the last SQL built by EstableceSql, which clears
    ''' the list on every call; a command must take them right after that call.
    ''' </summary>
    Dim ParametrosSql As New List(Of SqlParameter)

    ''' <summary>
    ''' Groups the columns by colour: average cost green, last cost cyan, available yellow,
    ''' committed salmon, with numbers right-aligned. Each name must match a column defined on the
    ''' grid.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotalProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoProm").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColTotalProm").DefaultCellStyle.BackColor = Color.LightGreen

        Grid.Columns("ColCostoUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotalUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoUltimo").DefaultCellStyle.BackColor = Color.LightCyan
        Grid.Columns("ColTotalUltimo").DefaultCellStyle.BackColor = Color.LightCyan

        Grid.Columns("ColDisponible").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPedida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDisponible").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColPedida").DefaultCellStyle.BackColor = Color.LightSalmon


        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Styles the grid, then fills the filter combos and picks their defaults; nothing is queried
    ''' until the user refreshes.
    ''' </summary>
    Private Sub frmExistenciasxSucxPedimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormateaGrid()
        CboEstatusConsulta.SelectedIndex = 1
        Conexiones.pubRellenarCboSucursales(CmbSucursal, Glb_Id_Empresa, {Glb_GrupoUsuario, True})
        CboOrden.Text = "Codigo"
        Conexiones.CargaDivisiones(CboDivisionConsulta, True)
        Conexiones.CargaDepartamentos(CboDeptoConsulta, "", True)
        Conexiones.CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)
        ' Families are loaded last because they take the division and department already selected
        ' as their filter.
        Conexiones.CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        Conexiones.CargaUbicacionesAlmacen(CboUbicacionConsulta, True)
    End Sub

    ''' <summary>
    ''' Lets the tab fill the height left below the filter frame, less a fixed margin; any error
    ''' from the assignment is ignored, so the tab then keeps its old height.
    ''' </summary>
    Private Sub frmExistenciasxSucxPedimento_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 50
    End Sub
    ''' <summary>
    ''' Builds a derived table Y with one row per stock record (article, store, branch) and its
    ''' correlated subqueries, adds filters only for the controls that are set, optionally joins the
    ''' latest-movement table, and appends the sort order.
    ''' </summary>
    Private Function EstableceSql() As String
        ParametrosSql.Clear()
        EstableceSql = " Select Y.* From ( "
        EstableceSql += " SELECT S.id_Sucursal,E.Arancel,A.estatus, A.Articulo,A.nombre,A.codigo,A.Marca,"
        ' Name lookups fall back to an empty string so that Trim in RellenaGrid never receives
        ' DBNull.
        EstableceSql += " coalesce((Select Nombre From divisiones where Division=A.division),'') as Division, "
        EstableceSql += " coalesce((Select Nombre From Deptos where Depto=A.depto),'') as Depto,"
        EstableceSql += " coalesce((Select Nombre From Familias where Familia=A.Familia),'') as Familia,"
        EstableceSql += " A.unidadvta, A.unidad_empaque, E.existencia, "
        EstableceSql += " E.tienda, coalesce(e.costoultimo,0) as costoultimo, coalesce(e.costoprom,0) as costoprom,"
        EstableceSql += " A.capacidad_operacion, A.unidad_operacion,"
        ' Committed quantity from workshop orders: PEDIDA summed over captured orders of type
        ' COTIZACION, ACOND or TALLER for this article, company and branch, or 0 when there are
        ' none.
        EstableceSql += " ("
        EstableceSql += " select  COALESCE(SUM(PEDIDA),0) from PedidosTallerdet d"
        EstableceSql += " inner join PedidosTaller p on d.pedido=p.pedido "
        EstableceSql += " where tipo in('COTIZACION','ACOND','TALLER') AND P.estatus ='Captura' AND d.Articulo=a.articulo"
        EstableceSql += " and p.id_empresa=E.ID_EMPRESA and p.id_sucursal =S.id_sucursal) AS PEDIDATALLER,"


        ' Committed quantity from quotations: detail quantities of invoices with document type
        ' COTIZACION and status NORMAL for the same article, company and branch.
        EstableceSql += " ( select  COALESCE(SUM(d.cantidad),0) from facturasdet d"
        EstableceSql += " inner join facturas p on d.movimiento=p.movimiento "
        EstableceSql += " where tipodocto  = 'COTIZACION' AND P.estatus ='NORMAL' AND d.Articulo=a.articulo"
        EstableceSql += " and p.id_empresa = E.ID_EMPRESA and p.id_sucursal =S.ID_SUCURSAL ) AS PEDIDACOTIZACION,"
        ' Date of the latest updated movement with an entry for this article and branch, formatted
        ' with style 105 (dd-mm-yyyy), or '------' when there is none.
        EstableceSql += " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'),'------') as FecUltEntrada, "
        ' Movement, type and folio of the most recent entry, joined with hyphens. When several
        ' movements share the latest date, SQL Server does not fix which one TOP 1 returns.
        EstableceSql += " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)   "
        EstableceSql += " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento "
        EstableceSql += " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'"
        EstableceSql += " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        EstableceSql += " order by M.fecha desc )"
        EstableceSql += " ,'---------') as UltEntrada,"

        ' The same date and movement lookups, now for exits (Salida > 0).
        EstableceSql += " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and d.articulo=E.articulo and salida>0 AND M.ESTATUS='Actualizad'),'------') as FecUltSalida ,"

        EstableceSql += " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)   "
        EstableceSql += " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento "
        EstableceSql += " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Salida>0 AND M.ESTATUS='Actualizad'"
        EstableceSql += " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        EstableceSql += " order by M.fecha desc )"
        EstableceSql += " ,'---------') as UltSalida"

        ' Sucursales is joined on its clave matching the stock's tienda, which supplies the
        ' id_sucursal that the subqueries and filters use.
        EstableceSql += " FROM articulos A inner join  existencias E "
        EstableceSql += " on E.articulo = A.articulo "
        EstableceSql += " inner join Sucursales S on S.id_empresa=e.id_empresa and S.clave=e.tienda "
        EstableceSql += " Where E.id_empresa = @Empresa"
        ' The company comes from the main form's company combo text; @Empresa is used again in the
        ' latest-movement joins below.
        ParametrosSql.Add(New SqlParameter("@Empresa", MdiPrincipal.CboEmpresas.Text))

        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Trim(CboEstatusConsulta.Text).Length > 0 Then
            EstableceSql += " And  A.Estatus = @Estatus"
            ParametrosSql.Add(New SqlParameter("@Estatus", Trim(CboEstatusConsulta.Text)))
        ElseIf Trim(CboEstatusConsulta.Text) <> "TODOS" Then
            EstableceSql += " And A.Estatus ='ACTIVO' "
        End If

        ' Text filters are sent as parameters, with wildcards added in SQL: name and article match
        ' anywhere, barcode and code match as a prefix.
        If Len(Trim(txtFiltro.Text)) >= 1 Then
            EstableceSql += " And A.Nombre Like ('%' + @Filtro + '%') "
            ParametrosSql.Add(New SqlParameter("@Filtro", Trim(txtFiltro.Text)))
        End If
        If Len(Trim(TxtCodigoBarConsulta.Text)) >= 1 Then
            EstableceSql += " And A.codbarra_a1 Like (@CodigoBarra + '%')"
            ParametrosSql.Add(New SqlParameter("@CodigoBarra", Trim(TxtCodigoBarConsulta.Text)))
        End If
        If Len(Trim(TxtCodigoInternoConsulta.Text)) >= 1 Then
            EstableceSql += " And A.Codigo Like (@Codigo + '%')"
            ParametrosSql.Add(New SqlParameter("@Codigo", Trim(TxtCodigoInternoConsulta.Text)))
        End If
        If Len(Trim(txtCodigoSDK.Text)) >= 1 Then
            EstableceSql += " And A.articulo like '%' + @Articulo + '%'"
            ParametrosSql.Add(New SqlParameter("@Articulo", Trim(txtCodigoSDK.Text)))
        End If
        ' A SelectedValue of "0" skips the filter for that combo.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            EstableceSql += " And A.Familia = @Familia"
            ParametrosSql.Add(New SqlParameter("@Familia", Trim(CboFamiliaConsulta.SelectedValue)))
        End If
        If CboDeptoConsulta.SelectedValue <> "0" Then
            EstableceSql += " And a.Depto = @Depto"
            ParametrosSql.Add(New SqlParameter("@Depto", Trim(CboDeptoConsulta.SelectedValue)))
        End If
        If CboDivisionConsulta.SelectedValue <> "0" Then
            EstableceSql += " And A.Division = @Division"
            ParametrosSql.Add(New SqlParameter("@Division", Trim(CboDivisionConsulta.SelectedValue)))
        End If
        If CboMarcasConsulta.SelectedValue <> "0" Then
            EstableceSql += " And A.Marca = @Marca"
            ParametrosSql.Add(New SqlParameter("@Marca", Trim(CboMarcasConsulta.SelectedValue)))
        End If
        ' This filter uses > rather than <>, and it matches the combo's displayed text, not its
        ' value, against A.Arancel.
        If CboUbicacionConsulta.SelectedValue > "0" Then
            EstableceSql += " And A.Arancel = @Ubicacion"
            ParametrosSql.Add(New SqlParameter("@Ubicacion", Trim(CboUbicacionConsulta.Text)))
        End If

        If CmbSucursal.Text.Trim() <> "TODAS" And CmbSucursal.Text.Trim() <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
            EstableceSql += " And s.id_sucursal = @Sucursal"
            ParametrosSql.Add(New SqlParameter("@Sucursal", Trim(CmbSucursal.Text)))
        End If
        EstableceSql += " And A.INVENTARIABLE =1"

        ' The stock options add at most one sign test on existencia; if none is checked, every
        ' sign is kept.
        If OptExistenciaDif.Checked Then
            EstableceSql += " And E.existencia <> 0   "
        End If
        If OptExistenciaMay.Checked Then
            EstableceSql += " And E.existencia > 0   "
        End If
        If OptExistenciaMen.Checked Then
            EstableceSql += " And E.existencia < 0   "
        End If
        ' Closes Y. The optional joins that follow keep only rows whose latest movement of the
        ' chosen kind falls before the chosen date.
        EstableceSql += " ) Y"
        ' DENSE_RANK numbers each article's entry movements per branch by date, newest first, and
        ' Rankk < 2 keeps every movement on the latest date. The GROUP BY then folds them into one
        ' row with the highest movement. For ranks 1, 1 and 2 the two rank-1 rows become one, so Y
        ' rows are not duplicated. Because the join is inner, articles with no entries at all drop
        ' out.
        If OptUltimaEntrada.Checked Then
            EstableceSql += " Inner Join"
            EstableceSql += " ("
            EstableceSql += " SELECT Fecha,id_sucursal,"
            EstableceSql += " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            EstableceSql += " Articulo "
            EstableceSql += " FROM ("
            EstableceSql += " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            EstableceSql += " DENSE_Rank() over (Partition BY Articulo, M.id_sucursal order by M.Fecha desc) AS Rankk"
            EstableceSql += " from MovtosInventdet D "
            EstableceSql += " Inner Join movtosinvent M on M.movimiento =D.movimiento  "
            EstableceSql += " Where M.id_empresa=@Empresa and Entrada>0 AND M.ESTATUS='Actualizad' "
            ' Uses the same test as the main branch filter, so @Sucursal has always been added
            ' whenever this line refers to it.
            If CmbSucursal.Text.Trim() <> "TODAS" And CmbSucursal.Text.Trim() <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                EstableceSql += " And M.id_sucursal = @Sucursal"
            End If

            EstableceSql += " )RS"
            EstableceSql += " Where Rankk < 2"
            EstableceSql += " Group By Fecha,id_sucursal,Articulo"
            ' The date is inserted as a yyyy/MM/dd literal, and < keeps only latest dates strictly
            ' before that day.
            EstableceSql += " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha<'" & Format(DpFechaUltEn.Value, "yyyy/MM/dd") & "'"
        End If
        ' Same as the entry block, but it ranks exit movements and compares against the exit date
        ' picker.
        If OptUltimaSalida.Checked Then
            EstableceSql += " Inner Join"
            EstableceSql += " ("
            EstableceSql += " SELECT Fecha,id_sucursal,"
            EstableceSql += " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            EstableceSql += " Articulo "
            EstableceSql += " FROM ("
            EstableceSql += " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            EstableceSql += " DENSE_Rank() over (Partition BY Articulo, M.id_sucursal order by M.Fecha desc) AS Rankk"
            EstableceSql += " from MovtosInventdet D "
            EstableceSql += " Inner Join movtosinvent M on M.movimiento =D.movimiento  "
            EstableceSql += " Where M.id_empresa=@Empresa and Salida>0 AND M.ESTATUS='Actualizad' "

            If CmbSucursal.Text.Trim() <> "TODAS" And CmbSucursal.Text.Trim() <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                EstableceSql += " And M.id_sucursal = @Sucursal"
            End If

            EstableceSql += " )RS"
            EstableceSql += " Where Rankk < 2"
            EstableceSql += " Group By Fecha,id_sucursal,Articulo"
            EstableceSql += " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha<'" & Format(DpFechaUltSal.Value, "yyyy/MM/dd") & "'"
        End If
        ' Any text not listed, including the "Codigo" set at load, sorts by Codigo.
        Dim sOrder As String = Trim(UCase(CboOrden.Text))
        Select Case sOrder

            Case "ARTICULO"
                EstableceSql += " Order By Articulo, Nombre, Division "

            Case "NOMBRE"
                EstableceSql += " Order By Nombre, Articulo, Division "
            Case "DIVISION"
                EstableceSql += " Order By Division, Articulo "
            Case "DEPTO"
                EstableceSql += " Order By Depto, Articulo "

            Case "FAMILIA"
                EstableceSql += " Order By Familia, Articulo "

            Case "MARCA"
                EstableceSql += " Order By Marca, Articulo "

            Case Else
                EstableceSql += " Order By Codigo "

        End Select

        ' Branch is always the last sort key, so an article's branches stay in a stable order.
        EstableceSql += " , Id_sucursal"

        Return EstableceSql
    End Function
    ''' <summary>
    ''' Runs the query with the current filters and refills the grid.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub
    ''' <summary>
    ''' Runs the query with a 600-second timeout on the shared connection, clears the grid, and adds
    ''' one row per result, computing committed, available and cost totals.
    ''' </summary>
    Private Sub RellenaGrid()
        ' Any error jumps to L0, which closes the reader and shows the message; rows already added
        ' stay in the grid.
        On Error GoTo L0
        Dim Sql As String
        Dim iArticulosPedidos As Decimal
        Dim iExistenciaSinPedido As Decimal
        Barra.Value = 0
        Sql = EstableceSql()
        Dim dRdo As SqlDataReader
        Dim iTimeOutReportes As Integer
        Dim Sqlcmd As SqlCommand
        iTimeOutReportes = 600
        Sqlcmd = New SqlCommand(Sql, Conexiones.Glb_cnnServer)
        ' The parameters are attached after EstableceSql has rebuilt ParametrosSql, so they match
        ' this SQL text.
        Sqlcmd.Parameters.AddRange(ParametrosSql.ToArray())
        Sqlcmd.CommandTimeout = iTimeOutReportes
        dRdo = Sqlcmd.ExecuteReader
        Contador = 0
        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0
        iArticulosPedidos = 0
        iExistenciaSinPedido = 0
        UltimoCosto = 0
        TotalUltimo = 0
        TotalUltimoGen = 0
        TotalPromedioGen = 0
        If dRdo.HasRows Then
            Do While dRdo.Read
                ' Committed is the sum of workshop and quotation quantities, and available is
                ' stock minus committed. For example, stock 10 with 3 and 2 committed gives 5
                ' committed and 5 available; a last cost of 12.50 then gives a last-cost total of
                ' 125.
                iArticulosPedidos = dRdo.Item("PedidaTaller") + dRdo.Item("PedidaCotizacion")
                iExistenciaSinPedido = (dRdo.Item("Existencia") - iArticulosPedidos)
                UltimoCosto = dRdo.Item("CostoUltimo")
                TotalUltimo = UltimoCosto * dRdo.Item("Existencia")
                CostoPromedio = dRdo.Item("CostoProm")
                TotalProm = CostoPromedio * dRdo.Item("Existencia")

                ' The values must follow the grid's column order: store key, branch, an empty
                ' cell, tariff, code and so on. Quantities use 4 decimals and money uses 2.
                Grid.Rows.Add(New Object() {Trim(dRdo.Item("tienda")), Trim(dRdo.Item("Id_Sucursal")), "", dRdo.Item("Arancel"), dRdo.Item("Codigo"), Trim(dRdo.Item("Articulo")), Trim(dRdo.Item("Nombre")), Trim(dRdo.Item("Division")), Trim(dRdo.Item("Depto")), Trim(dRdo.Item("Familia")),
                                            FormatNumber(dRdo.Item("Existencia"), 4), FormatNumber(iArticulosPedidos, 4), FormatNumber(iExistenciaSinPedido, 4), FormatNumber(dRdo.Item("CostoUltimo"), 2), FormatNumber(TotalUltimo, 2), FormatNumber(dRdo.Item("CostoProm"), 2), FormatNumber(TotalProm, 2),
                                            Trim(dRdo.Item("FecUltEntrada")), Trim(dRdo.Item("UltEntrada")), Trim(dRdo.Item("FecUltSalida")), Trim(dRdo.Item("UltSalida"))})
                ' Inactive articles get a pink row; zero or negative stock also gets a coral cell.
                If Trim(dRdo.Item("Estatus")) <> "ACTIVO" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                End If

                If CDec(dRdo.Item("Existencia")) <= 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral
                End If

                TotalPromedioGen = TotalPromedioGen + TotalProm
                TotalUltimoGen = TotalUltimoGen + TotalUltimo
                Contador = Contador + 1
                ' Maximum is kept one above the count, so the next row's Value always stays within
                ' range.
                Barra.Value = Contador
                Barra.Maximum = Contador + 1
            Loop
        End If
        Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        ' The form title shows the product name and the number of articles found.
        Text = My.Application.Info.ProductName + " (" & CStr(Contador) & ") Articulos Encontrados "
        dRdo.Close()
        dRdo = Nothing
        Sqlcmd = Nothing
        Exit Sub
' Error path: restores the cursor and closes the reader only when it is still open.
L0:
        Cursor = Cursors.Default
        If dRdo IsNot Nothing AndAlso Not dRdo.IsClosed Then dRdo.Close()
        Sqlcmd = Nothing
        dRdo = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Conexiones.Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, builds the data with the current filters and shows the report
    ''' maximized only when at least one row came back.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As System.Object, e As System.EventArgs) Handles CmdReporte.Click
        NombreReporteCrystal = "rptExistenciasCostos.rpt"
        If MsgBox("Deseas Generar El Reporte de Existencias Con Costos", vbQuestion + vbYesNo, "Generar Reporte Existencias Con Costos") = vbYes Then
            If GeneraReporteExistencias() Then

                Dim frm As New FrmReporte
                ' The report file is looked up in the reports folder, under a subfolder for the
                ' current module.
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(DtReporte)
                ' Formula fields take quoted string literals; the address has its single quotes
                ' doubled so that an apostrophe cannot end the literal.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(GLB_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                frm.Text = "Reporte de Existencias Con Costos"
                frm.Visor.ReportSource = Reporte
                frm.WindowState = FormWindowState.Maximized
                frm.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same query as the grid, built again from the current filters, so it reflects any
    ''' filter changes since the last refresh. Returns True only when rows were found.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        On Error GoTo L0
        Dim Sql As String
        Dim dRdo As Common.DbDataReader
        Dim Sqlcmd As SqlCommand
        ' Starts as False, so an empty result or an error leaves the report unshown.
        GeneraReporteExistencias = False
        Sql = EstableceSql()
        Sqlcmd = New SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Sqlcmd.Parameters.AddRange(ParametrosSql.ToArray())
        Sqlcmd.CommandTimeout = 600
        dRdo = Sqlcmd.ExecuteReader
        ' The filtered rows are kept for the report.
        DtReporte = New DataTable
        DtReporte.Load(dRdo)
        ' Load has used up the command's reader, so the rows are read again from the table.
        dRdo = DtReporte.CreateDataReader
        Cursor = Cursors.WaitCursor
        TotalUltimo = 0
        If dRdo.HasRows Then
            Do While dRdo.Read
                TotalUltimo = UltimoCosto * dRdo.Item("Existencia")

            Loop
            GeneraReporteExistencias = True
        End If

        Cursor = Cursors.Default
        dRdo.Close()
        Sqlcmd = Nothing
        dRdo = Nothing
        Exit Function
L0:
        Cursor = Cursors.Default
        ' Error path: closes the reader if still open, returns False and shows the message.
        If dRdo IsNot Nothing AndAlso Not dRdo.IsClosed Then dRdo.Close()
        Sqlcmd = Nothing
        dRdo = Nothing
        GeneraReporteExistencias = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteExistencias )")
    End Function


    ''' <summary>
    ''' Asks for confirmation, then hands the grid to Conexiones.Exporta_a_Excel, showing a wait
    ''' cursor during the export.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click_1(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Conexiones.Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the committed column opens the committed-orders form for that article and
    ''' branch; double-clicking the tariff column edits the stored tariff.
    ''' </summary>
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim iRow As Integer
        Dim Articulo As String
        Dim Descripcion As String
        Dim Clave As String
        Dim IdSucursal As String


        iRow = e.RowIndex
        ' A header double-click gives row index -1 and is ignored.
        If iRow < 0 Then
            Exit Sub
        End If
        Articulo = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
        IdSucursal = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
        Descripcion = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
        ' ColCveSuc holds the store key, which identifies the stock record in the update below.
        Clave = Grid.Rows(e.RowIndex).Cells("ColCveSuc").Value

        ' Passes the article, branch and name through the form's text boxes, then shows it
        ' modally.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then

            frmArticulosFincados.TxtArticulo.Text = Articulo
            frmArticulosFincados.txt_Id_Sucursal.Text = IdSucursal
            frmArticulosFincados.txtNombreArticulo.Text = Descripcion
            frmArticulosFincados.ShowDialog()

        End If

        ' Asks for confirmation and then the new value. An empty input, which is also what Cancel
        ' returns, aborts, and so does a value longer than 200 characters.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLARANCEL" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            Dim ArancelFiscal As String
            frmArticulosFincados.txtNombreArticulo.Text = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
            If MsgBox("Deseas Editar el Arancel para el Articulo [ " & Trim(Grid.Rows(e.RowIndex).Cells("ColArticulo").Value) & "] Sucursal [" & Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value & "]",
                        vbQuestion + vbYesNo, "Confirmar") = vbNo Then
                Exit Sub
            End If
            ArancelFiscal = InputBox("Arancel:", "Actualizacion de Arancel: ")
            If ArancelFiscal.Trim.Length = 0 Then
                MsgBox("La operacion solicitada ha sido cancelada ", vbInformation, "Actualizacion de Arancel")
                Exit Sub
            End If
            If ArancelFiscal.Trim.Length > 200 Then
                MsgBox("El Arancel  es demasiado extensa, intente nuevamente ", vbInformation, "Actualizacion de Arancel")
                Exit Sub
            End If
            On Error GoTo L0
            Dim Sql As String
            Dim SqlCmd As SqlClient.SqlCommand
            Sql = ""
            ' Updates only the stock record for this article, company and store key.
            Sql &= " Update Existencias "
            Sql &= " set Arancel = @Arancel"
            Sql &= " where articulo = @Articulo"
            Sql &= " and Id_Empresa = @Id_Empresa"
            Sql &= " and tienda = @Tienda"
            SqlCmd = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
            SqlCmd.Parameters.AddWithValue("@Arancel", ArancelFiscal)
            ' If(x, "") sends an empty string in place of Nothing.
            SqlCmd.Parameters.AddWithValue("@Articulo", If(Articulo, ""))
            SqlCmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
            SqlCmd.Parameters.AddWithValue("@Tienda", If(Clave, ""))
            SqlCmd.ExecuteNonQuery()
            MsgBox("El Arancel  se actualizo satisfactoriamente", vbInformation, "Actualizacion de Arancel")
            ' Reloads the grid so the new tariff appears.
            RellenaGrid()
            Exit Sub
L0:
            MsgBox("Error al intentar actualizar domicilio fiscal en Clientes  ", vbCritical, "Error en Actualizacion ")
        End If
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub
End Class
