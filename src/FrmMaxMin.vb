''' <summary>
''' Builds a per-branch stock report of inventory items sold in a chosen year, showing sales,
''' returns, invoice and customer counts, stock on hand, pending orders and computed minimum and
''' maximum stock levels, and shows it in a grid, a Crystal report or an Excel export. EstableceSql
''' assembles one SQL statement from the filter controls and refills the shared ParametrosSql list.
''' RellenaGrid and GeneraReporteExistencias each call it and then bind that list to their command,
''' so the two calls must stay paired. RellenaGrid fills the grid and running cost totals.
''' GeneraReporteExistencias fills DtReporte, which CmdReporte_Click then hands to the report
''' viewer.
''' </summary>
Public Class FrmMaxMin
    ''' <summary>
    ''' Count of rows loaded by the last RellenaGrid run; it drives the progress bar and the window
    ''' title.
    ''' </summary>
    Dim Contador As Integer
    Dim UltimoCosto As Decimal
    Dim TotalUltimo As Decimal
    Dim CostoPromedio As Decimal
    Dim TotalProm As Decimal
    Dim TotalUltimoGen As Decimal
    Dim TotalManualGen As Decimal
    Dim TotalPromedioGen As Decimal
    Dim TotalVentaGen As Decimal
    Dim TotalUtilidadGen As Decimal
    Dim RowTemp As DataRow
    ''' <summary>
    ''' Holds the rows from the last GeneraReporteExistencias call until CmdReporte_Click binds them
    ''' to the report.
    ''' </summary>
    Dim DtReporte As DataTable
    ''' <summary>
    ''' Rebuilt by every EstableceSql call, so whoever calls that function must add these parameters
    ''' to a command before calling it again.
    ''' </summary>
    Dim ParametrosSql As New List(Of SqlClient.SqlParameter)

    ''' <summary>
    ''' Columns are looked up by their designer names, so renaming a grid column without updating
    ''' these strings raises an error when the form loads.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoProm").DefaultCellStyle.BackColor = Color.LemonChiffon
        Grid.Columns("ColCostoUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCostoUltimo").DefaultCellStyle.BackColor = Color.LemonChiffon
        Grid.Columns("ColMin").DefaultCellStyle.BackColor = Color.LightSalmon
        Grid.Columns("ColMax").DefaultCellStyle.BackColor = Color.LightSeaGreen


        Grid.Columns("ColDisponible").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPedida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDisponible").DefaultCellStyle.BackColor = Color.LightYellow
        Grid.Columns("ColPedida").DefaultCellStyle.BackColor = Color.LightSalmon
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub FrmMaxMin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        CboEstatusConsulta.SelectedIndex = 1
        pubRellenarCboSucursales(CmbSucursal, False, New String() {})
        CargaDivisiones(CboDivisionConsulta, False)
        CargaDepartamentos(CboDeptoConsulta, "", True)
        CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)
        ' Families depend on the division and department chosen, so the division and department
        ' combos must be filled before this line.
        CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        CargaUbicacionesAlmacen(CboUbicacionConsulta, True)
    End Sub

    Private Sub FrmMaxMin_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any error from the height assignment is skipped, so resizing never stops the form.
        On Error Resume Next
        ' The tab area takes the form height left below the filter frame, minus a 50-pixel margin.
        SSTab.Height = Me.Height - FrameConsultas.Height - 50
    End Sub

    ''' <summary>
    ''' Builds the report query. A derived table X sums invoiced quantities per company, branch and
    ''' article for the selected year. Each outer row then adds correlated subqueries for that same
    ''' company, branch and article. Optional WHERE clauses are appended from the filter controls,
    ''' and each one adds its matching parameter to ParametrosSql.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        ' A fresh list on every call stops parameters from an earlier query from being sent twice.
        ParametrosSql = New List(Of SqlClient.SqlParameter)
        Sql += " SELECT X.id_sucursal,E.Arancel, A.Codigo, X.articulo, A.Nombre , A.Division , "
        Sql += " A.Depto,A.Familia,"
        ' Received purchase quantities for the year, from updated inventory movements of type
        ' RECPED. COALESCE turns "no movements" into 0 instead of NULL.
        Sql += " coalesce((SELECT SUM(D.cantidad) FROM movtosinvent  M   "
        Sql += " INNER JOIN movtosinventdet D ON M.movimiento =D.movimiento   "
        ' The year is put into the SQL text directly, while the other filters go through
        ' parameters.
        Sql += " WHERE M.tipo ='RECPED' AND  M.estatus='Actualizad' And year(M.Fecha)=" & CmbEjercicio.Value
        Sql += " And D.articulo =X.Articulo and M.Id_Empresa =X.Id_Empresa and M.id_sucursal=X.id_sucursal),0) AS Entradas,"
        Sql += " X.CANTIDAD as Ventas,"
        Sql += " coalesce((SELECT SUM(D.cantidad) FROM facturas M   "
        Sql += " INNER JOIN Facturasdet D ON M.movimiento =D.movimiento   "
        Sql += " WHERE M.tipodocto ='DEVOLUCION' AND  M.estatus='NORMAL' And year(M.Fecha)=" & CmbEjercicio.Value
        Sql += " And D.articulo =X.articulo and M.Id_Empresa =X.Id_Empresa and M.id_sucursal=X.id_sucursal),0) AS Devoluciones,"
        ' FrecuenciaXFact counts distinct invoices that contain the article. The next subquery
        ' counts distinct customers, so one customer buying three times gives 3 and 1.
        Sql += " coalesce((SELECT COUNT(distinct(M.movimiento)) FROM facturas M   "
        Sql += " INNER JOIN Facturasdet D ON M.movimiento =D.movimiento   "
        Sql += " WHERE M.tipodocto ='FACTURA' AND  M.estatus='NORMAL' And year(M.Fecha)=" & CmbEjercicio.Value
        Sql += " And D.articulo =X.articulo and M.Id_Empresa =X.Id_Empresa and M.id_sucursal=X.id_sucursal),0) as FrecuenciaXFact,"
        Sql += " coalesce((SELECT COUNT(distinct(M.id_cliente)) FROM facturas M   "
        Sql += " INNER JOIN Facturasdet D ON M.movimiento =D.movimiento   "
        Sql += " WHERE M.tipodocto ='FACTURA' AND  M.estatus='NORMAL' And year(M.Fecha)=" & CmbEjercicio.Value
        Sql += " And D.articulo =X.articulo and M.Id_Empresa =X.Id_Empresa and M.id_sucursal=X.id_sucursal),0) as FrecuenciaXCliente,"
        Sql += " E.existencia,    "
        Sql += " X.MESES , "
        ' MESES is always 12 from X, and the CASE guards against a zero divisor. For 240 units
        ' sold, VtaxMes is 240 / 12 = 20, VtaxDia is 20 / 30 = 0.6667, and with 30 receiving days
        ' Minimo is 0.6667 * 30 = 20.
        Sql += " (X.CANTIDAD/CASE WHEN X.MESES<=0 THEN 1 ELSE X.MESES END) AS VtaxMes, "
        Sql += " ((X.CANTIDAD/CASE WHEN X.MESES<=0 THEN 1 ELSE X.MESES END))/30  AS VtaxDia, "
        Sql += " (((X.CANTIDAD/CASE WHEN X.MESES<=0 THEN 1 ELSE X.MESES END))/30)* CONVERT(DECIMAL(18,4), @DiasRecepcion)  AS Minimo, "
        ' The days come in as raw text and are converted to DECIMAL(18,4) on the server.
        ' Non-numeric input makes the query fail at execution, which the caller's error handler
        ' reports.
        ParametrosSql.Add(New SqlClient.SqlParameter("@DiasRecepcion", txtDiasRecepcion.Text))
        ' Maximo multiplies daily sales by the receiving days plus the grace days. With
        ' the numbers above and 15 grace days, it is 0.6667 * (30 + 15) = 30.
        Sql += " ((((X.CANTIDAD/CASE WHEN X.MESES<=0 THEN 1 ELSE X.MESES END))/30)*(CONVERT(DECIMAL(18,4), @DiasRecepcion) + CONVERT(DECIMAL(18,4), @DiasGracia))) AS Maximo, "
        ParametrosSql.Add(New SqlClient.SqlParameter("@DiasGracia", txtDiasGracia.Text))
        ' Quantities still in capture on workshop, reconditioning or quotation orders. RellenaGrid
        ' adds this to PEDIDACOTIZACION to get the pending quantity.
        Sql += " (select COALESCE(SUM(PEDIDA),0)  from PedidosTallerdet d inner join PedidosTaller p on d.pedido=p.pedido   "
        Sql += " where tipo in('COTIZACION','ACOND','TALLER') AND P.estatus ='Captura' AND  d.Articulo=a.articulo  "
        Sql += " and p.id_empresa=X.ID_EMPRESA and p.id_sucursal =X.id_sucursal) AS PEDIDATALLER,   "
        Sql += " (select  COALESCE(SUM(d.cantidad),0) from facturasdet d inner join facturas p on d.movimiento=p.movimiento    "
        Sql += " where tipodocto  = 'COTIZACION' AND P.estatus ='NORMAL' AND d.Articulo=a.articulo and p.id_empresa = X.ID_EMPRESA  "
        Sql += " and  p.id_sucursal =X.ID_SUCURSAL ) AS PEDIDACOTIZACION,   "
        Sql += " COALESCE(E.costoultimo,0) as CostoUltimo , COALESCE(E.costoprom,0) as CostoProm ,  "
        ' Style 105 formats the latest entry date as dd-mm-yyyy. Articles with no updated entry
        ' show dashes.
        Sql += " COALESCE((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105)  from MovtosInventdet D  "
        Sql += " inner join movtosinvent M on M.movimiento =D.movimiento   "
        Sql += " where M.id_empresa=X.id_empresa and M.id_sucursal=X.Id_Sucursal and D.articulo=E.articulo  and Entrada>0 AND "
        Sql += " M.ESTATUS='Actualizad'),'------') as FecUltEntrada,   "
        ' TOP 1 ordered by date descending returns the most recent entry movement as
        ' movement-type-folio. The GROUP BY collapses several detail lines of the same movement
        ' into one candidate.
        Sql += " COALESCE((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)      "
        Sql += " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento    "
        Sql += " where M.id_empresa=X.id_empresa and M.id_sucursal=X.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND  "
        Sql += " M.ESTATUS='Actualizad' group by M.movimiento,  M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltEntrada,  "
        Sql += " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento   "
        Sql += " where M.id_empresa=X.id_empresa and M.id_sucursal=X.Id_Sucursal and d.articulo=E.articulo and salida>0 AND M.ESTATUS='Actualizad'),'------') as FecUltSalida ,  "
        Sql += " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio) from MovtosInventdet D "
        Sql += " inner join movtosinvent M on M.movimiento =D.movimiento    "
        Sql += " where M.id_empresa = X.id_empresa And M.id_sucursal = X.Id_Sucursal And D.articulo = E.articulo And Salida > 0"
        Sql += " AND M.ESTATUS='Actualizad'  group by M.movimiento,  M.Tipo ,   convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltSalida,   "
        Sql += " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from Facturasdet D  inner join Facturas M on M.movimiento =D.movimiento   "
        Sql += " where M.id_empresa=X.id_empresa and M.id_sucursal=X.Id_Sucursal  and d.articulo=E.articulo and D.Cantidad>0 AND M.ESTATUS='Normal'),'------') as FecUltFactura,    "
        Sql += " coalesce((Select Top 1 M.movimiento+'-'+ M.tipodocto +'-' + convert(nvarchar(10),M.folio)     "
        Sql += " from Facturasdet D  inner join facturas M on M.movimiento =D.movimiento    "
        Sql += " where M.id_empresa=X.id_empresa and M.id_sucursal=X.Id_Sucursal  and D.articulo=E.articulo and d.Cantidad>0 AND M.ESTATUS='Normal' "
        Sql += " group by M.movimiento,   M.tipodocto ,   "
        Sql += " convert(nvarchar(10),M.folio) ,M.fecha   order by M.fecha desc ) ,'---------') as UltFactura "
        Sql += " FROM"
        ' Only articles with sales in the chosen year reach the result, because every other table
        ' is joined from X.
        Sql += " (SELECT M.id_empresa,M.id_sucursal,D.articulo,SUM(D.cantidad) AS CANTIDAD ,12 AS MESES FROM facturas M   "
        Sql += " INNER JOIN Facturasdet D ON M.movimiento =D.movimiento   "
        Sql += " WHERE M.tipodocto ='FACTURA' AND  M.estatus='ACTUALIZAD' And year(M.Fecha)=" & CmbEjercicio.Text
        Sql += " GROUP BY M.id_empresa,M.id_sucursal,D.articulo ) X  "
        Sql += " INNER JOIN alm.Articulos A ON A.articulo=X.articulo AND A.Inventariable=1  "
        Sql += " INNER JOIN Gob_Rel_DirEmpSuc S ON S.id_empresa=X.id_empresa and S.id_sucursal=X.id_sucursal   "
        ' Although this is a LEFT JOIN, the WHERE test on E.id_empresa drops rows that have no
        ' stock record for the company.
        Sql += " LEFT JOIN existencias E on E.articulo =X.articulo and S.clave =E.tienda "
        Sql += " Where E.id_empresa = @Empresa And A.INVENTARIABLE =1 "
        ParametrosSql.Add(New SqlClient.SqlParameter("@Empresa", MdiPrincipal.CboEmpresas.Text.Trim))
        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Trim(CboEstatusConsulta.Text).Length > 0 Then
            Sql += " And  A.Estatus = @Estatus"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Estatus", Trim(CboEstatusConsulta.Text)))
        ElseIf Trim(CboEstatusConsulta.Text) <> "TODOS" Then
            Sql += " And A.Estatus ='ACTIVO' "
        End If
        If Len(Trim(txtFiltro.Text)) >= 1 Then
            ' Name matches anywhere in the text, while barcode and internal code below match only
            ' as prefixes.
            Sql += " And A.Nombre Like ('%' + @Filtro + '%') "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Filtro", Trim(txtFiltro.Text)))
        End If
        If Len(Trim(TxtCodigoBarConsulta.Text)) >= 1 Then
            Sql += " And A.codbarra_a1 Like (@CodigoBarra + '%')"
            ParametrosSql.Add(New SqlClient.SqlParameter("@CodigoBarra", Trim(TxtCodigoBarConsulta.Text)))
        End If
        If Len(Trim(TxtCodigoInternoConsulta.Text)) >= 1 Then
            Sql += " And A.Codigo Like (@CodigoInterno + '%')"
            ParametrosSql.Add(New SqlClient.SqlParameter("@CodigoInterno", Trim(TxtCodigoInternoConsulta.Text)))
        End If
        If Len(Trim(txtCodigoSDK.Text)) >= 1 Then
            Sql += " And A.articulo like '%' + @CodigoSDK + '%'"
            ParametrosSql.Add(New SqlClient.SqlParameter("@CodigoSDK", Trim(txtCodigoSDK.Text)))
        End If
        ' A selected value of "0" means no filter. Any other value restricts the article family,
        ' and the same rule applies to department, division and brand below.
        If CboFamiliaConsulta.SelectedValue = "0" Then ' NO OP  
        Else
            Sql += " And A.Familia = @Familia"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Familia", Trim(CboFamiliaConsulta.SelectedValue)))
        End If
        If CboDeptoConsulta.SelectedValue = "0" Then ' No OP
        Else
            Sql += " And a.Depto = @Depto"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Depto", Trim(CboDeptoConsulta.SelectedValue)))
        End If
        If CboDivisionConsulta.SelectedValue = "0" Then ' No OP
        Else
            Sql += " And A.Division = @Division"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Division", Trim(CboDivisionConsulta.SelectedValue)))
        End If
        If CboMarcasConsulta.SelectedValue = "0" Then ' No OP
        Else
            Sql += " And A.Marca = @Marca"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Marca", Trim(CboMarcasConsulta.SelectedValue)))
        End If
        ' The test compares strings, and the filter value is the combo's displayed text rather
        ' than its selected value.
        If CboUbicacionConsulta.SelectedValue > "0" Then
            Sql += " And A.Arancel = @Ubicacion"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Ubicacion", Trim(CboUbicacionConsulta.Text)))
        End If
        If (CmbSucursal.Text.Trim <> "TODAS") And (CmbSucursal.Text.Trim <> "TODOS") Then
            Sql += " And s.id_sucursal = @Sucursal"
            ParametrosSql.Add(New SqlClient.SqlParameter("@Sucursal", Trim(CmbSucursal.Text)))
        End If


        ' The best-selling articles come first.
        Sql += " ORDER BY  X.cantidad DESC"

        EstableceSql = Sql
    End Function

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Runs the query from EstableceSql, refills the grid row by row, colours items with no stock,
    ''' and adds up stock value at last and average cost. Any error jumps to L0, which restores the
    ''' cursor, closes the reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Sql As String
        Dim cmdsql As SqlClient.SqlCommand
        Dim RsSql As SqlClient.SqlDataReader
        Dim Pedida As Decimal
        Dim Disponible As Decimal

        Barra.Value = 0
        Sql = EstableceSql()
        cmdsql = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' These must be the parameters produced by the EstableceSql call just above, or the
        ' query's placeholders go unbound.
        cmdsql.Parameters.AddRange(ParametrosSql.ToArray)
        RsSql = cmdsql.ExecuteReader
        Contador = 0
        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()

        Barra.Value = 0

        ' Totals are reset so a refresh does not add to the previous run's figures.
        UltimoCosto = 0
        TotalUltimo = 0
        TotalUltimoGen = 0
        TotalPromedioGen = 0

        If RsSql.HasRows Then

            While RsSql.Read()
                ' Pending quantity is workshop plus quotation demand. With 10 on hand, 3 in
                ' workshop and 2 quoted, Disponible is 10 - 5 = 5, and it can go negative.
                Pedida = RsSql!PedidaTaller + RsSql!PedidaCotizacion
                Disponible = RsSql!Existencia - Pedida

                UltimoCosto = RsSql!CostoUltimo
                ' Stock valued at last cost. For example, 4 units at 12.50 gives 50.
                TotalUltimo = UltimoCosto * RsSql!Existencia

                CostoPromedio = RsSql!CostoProm
                TotalProm = CostoPromedio * RsSql!Existencia

                ' Values are added by position, so this order must match the grid's column order.
                Grid.Rows.Add(Trim(RsSql!Id_Sucursal), RsSql!Arancel, RsSql!Codigo, Trim(RsSql!Articulo), Trim(RsSql!Nombre), Trim(RsSql!Division), Trim(RsSql!Depto), Trim(RsSql!Familia), FormatNumber(RsSql!Entradas, 2), FormatNumber(RsSql!Ventas, 2), FormatNumber(RsSql!Devoluciones, 2), FormatNumber(RsSql!FrecuenciaXFact, 2), FormatNumber(RsSql!FrecuenciaXCliente, 2), FormatNumber(RsSql!Existencia, 2), FormatNumber(Pedida, 2), FormatNumber(Disponible, 2), FormatNumber(RsSql!VtaxMes, 2), FormatNumber(RsSql!VtaxDia, 2), FormatNumber(RsSql!Minimo, 2), FormatNumber(RsSql!Maximo, 2), FormatNumber(RsSql!CostoUltimo, 2), FormatNumber(RsSql!CostoProm, 2), FormatNumber(TotalUltimo, 2), FormatNumber(TotalProm, 2), Trim(RsSql!FecUltEntrada), Trim(RsSql!UltEntrada), Trim(RsSql!FecUltSalida), Trim(RsSql!UltSalida))

                ' Zero or negative stock is highlighted in coral on the row just added.
                If CDec(RsSql!Existencia) > 0 Then
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral
                End If
                TotalPromedioGen = TotalPromedioGen + TotalProm
                TotalUltimoGen = TotalUltimoGen + TotalUltimo


                ' Value is set to the row count before Maximum is raised to one more. After row 3,
                ' Value is 3 and Maximum is 4, so the next assignment of 4 stays within range.
                Contador = Contador + 1
                Barra.Value = Contador
                Barra.Maximum = Contador + 1

            End While

        End If

        Me.Cursor = Cursors.Default
        ' Fills the bar to show the load finished, including when no rows came back.
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " (" & Contador & ") Articulos Encontrados "
        RsSql.Close()
        RsSql = Nothing
        cmdsql = Nothing
        Exit Sub
' Error path, reached from any failing statement in the method including ExecuteReader, so RsSql
' may still be Nothing here.
L0:
        Me.Cursor = Cursors.Default
        If RsSql IsNot Nothing AndAlso Not RsSql.IsClosed Then RsSql.Close()
        cmdsql = Nothing
        RsSql = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub


    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, builds DtReporte with the current filters, and only opens the viewer
    ''' when rows were found. The report file is loaded from the reports folder under the module's
    ''' subfolder.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        NombreReporteCrystal = "rptExistenciasCostos.rpt"
        If MsgBox("Deseas Generar El Reporte de Existencias Con Costos", vbQuestion + vbYesNo, "Generar Reporte Existencias Con Costos") = vbYes Then
            If GeneraReporteExistencias() Then
                Dim ChildForm As New FrmReporte
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(DtReporte)
                ' Formula fields take Crystal expressions, so text is wrapped in single quotes.
                Reporte.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                ' Single quotes in the address are doubled so the quoted formula string stays
                ' valid.
                Reporte.DataDefinition.FormulaFields.Item("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                ChildForm.Text = "Reporte de Existencias Con Costos"
                ChildForm.Visor.ReportSource = Reporte
                ChildForm.WindowState = FormWindowState.Maximized
                ChildForm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same filtered query as the grid and copies the result into DtReporte. Returns True
    ''' only when at least one row came back. Errors show a message and return False.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        On Error GoTo L0
        Dim Sql As String
        Dim cmdsql As SqlClient.SqlCommand
        Dim RsSql As Common.DbDataReader


        Sql = EstableceSql()
        GeneraReporteExistencias = False

        cmdsql = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmdsql.Parameters.AddRange(ParametrosSql.ToArray)
        RsSql = cmdsql.ExecuteReader
        ' The filtered rows are kept for the report.
        DtReporte = New DataTable
        ' Load consumes the server reader, so a new reader over the in-memory table is created to
        ' check for rows.
        DtReporte.Load(RsSql)
        RsSql = DtReporte.CreateDataReader
        Me.Cursor = Cursors.WaitCursor
        TotalUltimo = 0
        If RsSql.HasRows Then

            While RsSql.Read()
                TotalUltimo = UltimoCosto * RsSql("Existencia")
            End While
            GeneraReporteExistencias = True
        End If

        Me.Cursor = Cursors.Default
        RsSql.Close()
        cmdsql = Nothing
        RsSql = Nothing
        Exit Function
L0:
        Me.Cursor = Cursors.Default
        If RsSql IsNot Nothing AndAlso Not RsSql.IsClosed Then RsSql.Close()
        cmdsql = Nothing
        RsSql = Nothing
        GeneraReporteExistencias = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteExistencias )")
    End Function

    Private Sub BtnExportarAExcel_Click_1(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a cell in the pending-quantity column opens the order detail dialog for that
    ''' row's article, branch and name.
    ''' </summary>
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim n = e.RowIndex
        ' Header clicks arrive with row index -1 and are ignored.
        If n < 0 Then Exit Sub
        ' Clicks on any column other than the pending-quantity column do nothing.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            frmArticulosFincados.TxtArticulo.Text = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
            frmArticulosFincados.txt_Id_Sucursal.Text = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
            frmArticulosFincados.txtNombreArticulo.Text = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
            frmArticulosFincados.ShowDialog()
        End If
    End Sub

    Private Sub CmbEjercicio_ValueChanged(sender As Object, e As EventArgs) Handles CmbEjercicio.ValueChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
