' Lists the in-stock, inventoried articles that have no outgoing movement, with their costs,
' quoted quantities and latest entry and exit, either in a grid or as a Crystal report.
' EstableceSql turns the form's filter controls into one parameterized query. RellenaGrid runs
' that query to fill the grid and totals, and GeneraReporteExistencias runs it into DtReporte for
' CmdReporte_Click. Load must fill the filter combos before any query runs, because EstableceSql
' reads their selected values and text.
Imports System.Data.SqlClient
Public Class FrmArticulosSinMovto
    ''' <summary>
    ''' Number of rows added by the last RellenaGrid run; it drives the progress bar and the form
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
    ''' Rows of the last report query, filled by GeneraReporteExistencias and handed to the report
    ''' as its data source.
    ''' </summary>
    Dim DtReporte As DataTable

    ''' <summary>
    ''' Only styles columns by name, so the designer must define every column named here.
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

    Private Sub FrmArticulosSinMovto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        ' Index 1 chooses a starting status so the first query is filtered by status rather than
        ' showing every status.
        CboEstatusConsulta.SelectedIndex = 1
        pubRellenarCboSucursales(CmbSucursal, True)
        CargaDivisiones(CboDivisionConsulta, True)
        ' Divisions and departments are loaded before families, because the family list is built
        ' from their selected values.
        CargaDepartamentos(CboDeptoConsulta, "", True)
        CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)
        CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        CargaUbicacionesAlmacen(CboUbicacionConsulta, True)
    End Sub

    Private Sub FrmArticulosSinMovto_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' The tab control takes the form height left below the filter frame, minus a 50-pixel
        ' margin; any error from setting it is ignored.
        SSTab.Height = Me.Height - FrameConsultas.Height - 50
    End Sub

    ''' <summary>
    ''' Builds the query text and appends each value it uses to Parametros, so the caller must pass
    ''' a new list each time and add the list to the command. Base conditions are the current
    ''' company, stock above zero and inventoried articles. Optional conditions are ANDed on only
    ''' for filters the user filled in.
    ''' </summary>
    Private Function EstableceSql(Parametros As List(Of SqlParameter)) As String
        Dim Temp As String = "  SELECT S.id_Sucursal,COALESCE(A.Arancel,'') as Arancel,A.estatus, A.Articulo,A.nombre,A.codigo, "
        Temp = Temp & " Coalesce((Select Nombre From alm.Divisiones d where d.Division=A.division),'') as Division, "
        Temp = Temp & " Coalesce((Select Nombre From alm.Departamentos d where d.Depto=A.depto),'') as Depto,"
        Temp = Temp & " Coalesce((Select Nombre From alm.Familias f where f.Familia=A.Familia),'') as Familia,"
        Temp = Temp & " A.unidadvta, A.unidad_empaque, E.existencia,"
        Temp = Temp & " E.tienda, coalesce(e.costoultimo,0) as costoultimo, coalesce(e.costoprom,0) as costoprom,"
        Temp = Temp & " A.capacidad_operacion, A.unidad_operacion,"
        ' Quoted quantity is the sum of detail quantities on NORMAL COTIZACION documents for the
        ' same article, company and branch, or 0 when there are none.
        Temp = Temp & " ( select  COALESCE(SUM(d.cantidad),0) from facturasdet d"
        Temp = Temp & " inner join facturas p on d.movimiento=p.movimiento "
        Temp = Temp & " where tipodocto  = 'COTIZACION' AND P.estatus ='NORMAL' AND d.Articulo=a.articulo"
        Temp = Temp & " and p.id_empresa = E.ID_EMPRESA and p.id_sucursal =S.ID_SUCURSAL ) AS PEDIDACOTIZACION,"
        ' Style 105 in CONVERT formats the latest entry date as dd-mm-yyyy; an article with no
        ' updated entry shows dashes instead.
        Temp = Temp & " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'),'------') as FecUltEntrada, "
        ' Picks the newest updated entry by date and labels it movement-type-folio, or dashes when
        ' there is none; the exit columns below follow the same pattern with Salida.
        Temp = Temp & " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)   "
        Temp = Temp & " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento "
        Temp = Temp & " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'"
        Temp = Temp & " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        Temp = Temp & " order by M.fecha desc )"
        Temp = Temp & " ,'---------') as UltEntrada,"
        Temp = Temp & " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and d.articulo=E.articulo and salida>0 AND M.ESTATUS='Actualizad'),'------') as FecUltSalida ,"
        Temp = Temp & " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)   "
        Temp = Temp & " from MovtosInventdet D inner join movtosinvent M on M.movimiento =D.movimiento "
        Temp = Temp & " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Salida>0 AND M.ESTATUS='Actualizad'"
        Temp = Temp & " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        Temp = Temp & " order by M.fecha desc )"
        Temp = Temp & " ,'---------') as UltSalida"
        Temp = Temp & " FROM alm.Articulos A  "
        Temp = Temp & " INNER JOIN existencias E ON E.articulo = A.articulo "
        Temp = Temp & " inner join Gob_Rel_DirEmpSuc S on S.id_empresa=E.id_empresa and S.clave=E.tienda "
        ' The company value is the trimmed text of the main window's company combo.
        Temp = Temp & " Where E.id_empresa = @Empresa  and E.existencia>0 AND A.INVENTARIABLE =1 "
        Parametros.Add(New SqlParameter("@Empresa", MdiPrincipal.CboEmpresas.Text.Trim()))

        '-- //Articulos Sin Movimientos Desde su Ingreso
        Temp = Temp & " AND E.articulo NOT IN ("
        Temp = Temp & " Select MD.articulo"
        Temp = Temp & " From movtosinvent M  inner join movtosinventdet MD on M.movimiento =MD.movimiento" & vbTab & vbTab & " "
        Temp = Temp & " Where  M.ESTATUS='Actualizad' AND M.tipo in ('SALIDA' ,'TRAENV')"
        Temp = Temp & " AND M.id_empresa =S.id_empresa "
        Temp = Temp & " AND M.id_sucursal=S.id_sucursal  "
        Temp = Temp & " ) "

        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Trim(CboEstatusConsulta.Text).Length > 0 Then
            Temp = Temp & " And  A.Estatus =@Estatus"
            Parametros.Add(New SqlParameter("@Estatus", Trim(CboEstatusConsulta.Text)))
        End If


        If Len(Trim(txtFiltro.Text)) >= 1 Then
            Temp = Temp & " And A.Nombre Like (@Filtro) "
            ' Name and SDK code match anywhere in the field (wildcards on both sides), while
            ' barcode and internal code below match only as a prefix.
            Parametros.Add(New SqlParameter("@Filtro", "%" & Trim(txtFiltro.Text) & "%"))
        End If

        If Len(Trim(TxtCodigoBarConsulta.Text)) >= 1 Then
            Temp = Temp & " And A.codbarra_a1 Like (@CodigoBarra)"
            Parametros.Add(New SqlParameter("@CodigoBarra", Trim(TxtCodigoBarConsulta.Text) & "%"))
        End If

        If Len(Trim(TxtCodigoInternoConsulta.Text)) >= 1 Then
            Temp = Temp & " And A.Codigo Like (@CodigoInterno)"
            Parametros.Add(New SqlParameter("@CodigoInterno", Trim(TxtCodigoInternoConsulta.Text) & "%"))
        End If

        If Len(Trim(txtCodigoSDK.Text)) >= 1 Then
            Temp = Temp & " And A.articulo like @CodigoSDK"
            Parametros.Add(New SqlParameter("@CodigoSDK", "%" & Trim(txtCodigoSDK.Text) & "%"))
        End If

        ' A selected value of "0" adds no condition for this combo; family, department, division
        ' and brand all follow this rule.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            Temp = Temp & " And A.Familia =@Familia"
            Parametros.Add(New SqlParameter("@Familia", Trim(CboFamiliaConsulta.SelectedValue)))
        End If

        If CboDeptoConsulta.SelectedValue <> "0" Then
            Temp = Temp & " And a.Depto =@Depto"
            Parametros.Add(New SqlParameter("@Depto", Trim(CboDeptoConsulta.SelectedValue)))
        End If

        If CboDivisionConsulta.SelectedValue <> "0" Then
            Temp = Temp & " And A.Division =@Division"
            Parametros.Add(New SqlParameter("@Division", Trim(CboDivisionConsulta.SelectedValue)))
        End If

        If CboMarcasConsulta.SelectedValue <> "0" Then
            Temp = Temp & " And A.Marca =@Marca"
            Parametros.Add(New SqlParameter("@Marca", Trim(CboMarcasConsulta.SelectedValue)))
        End If

        If CboUbicacionConsulta.SelectedValue > "0" Then
            Temp = Temp & " And A.Arancel =@Ubicacion"
            ' The location filter is compared against Arancel and uses the combo's display text,
            ' not its value.
            Parametros.Add(New SqlParameter("@Ubicacion", Trim(CboUbicacionConsulta.Text)))
        End If


        If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" Then
            Temp = Temp & " And s.id_sucursal =@Sucursal"
            Parametros.Add(New SqlParameter("@Sucursal", Trim(CmbSucursal.Text)))
        End If

        ' Rows come sorted with the largest stock first.
        Temp = Temp & " ORDER BY E.existencia DESC "

        Return Temp
    End Function

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Refills the grid from the current filters and shows the number of articles found in the form
    ''' title. Any runtime error jumps to L0, which restores the cursor, closes the reader if it was
    ''' opened and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Barra.Value = 0
        Dim Parametros As New List(Of SqlParameter)
        Dim Cmd As New SqlCommand(EstableceSql(Parametros), Glb_cnnServer)
        Cmd.Parameters.AddRange(Parametros.ToArray())
        Dim Dr As SqlDataReader = Cmd.ExecuteReader
        Dim Costo As Decimal
        Dim PedidaCotizacion As Decimal

        Contador = 0
        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0

        PedidaCotizacion = 0
        Costo = 0
        UltimoCosto = 0
        TotalUltimo = 0
        TotalUltimoGen = 0
        TotalPromedioGen = 0

        If Dr.HasRows = True Then
            Do While Dr.Read
                PedidaCotizacion = CDec(Dr.Item("PedidaCotizacion"))
                ' The value shown after the quoted quantity is stock minus quoted quantity; e.g.
                ' 10 in stock with 3 quoted gives 7.
                Costo = CDec(Dr.Item("Existencia") - PedidaCotizacion)
                UltimoCosto = CDec(Dr.Item("CostoUltimo"))
                ' Inventory value at last cost is unit cost times stock; e.g. 12.50 times 4 gives
                ' 50.00, and average cost is valued the same way.
                TotalUltimo = UltimoCosto * Dr.Item("Existencia")
                CostoPromedio = CDec(Dr.Item("CostoProm"))
                TotalProm = CostoPromedio * Dr.Item("Existencia")

                ' Values are passed in grid column order, so adding or moving a designer column
                ' means changing this argument list to match.
                Grid.Rows.Add(Trim(Dr.Item("Id_Sucursal")), Dr.Item("Arancel"), Dr.Item("Codigo"), Trim(Dr.Item("Articulo")), Trim(Dr.Item("Nombre")), Trim(Dr.Item("Division")), Trim(Dr.Item("Depto")), Trim(Dr.Item("Familia")),
                              FormatNumber(Dr.Item("Existencia"), 2),
                              FormatNumber(PedidaCotizacion, 2),
                              FormatNumber(Costo, 2),
                              FormatNumber(Dr.Item("CostoUltimo"), 2),
                              FormatNumber(TotalUltimo, 2),
                              FormatNumber(Dr.Item("CostoProm"), 2),
                              FormatNumber(TotalProm, 2),
                              Trim(Dr.Item("FecUltEntrada")), Trim(Dr.Item("UltEntrada")), Trim(Dr.Item("FecUltSalida")), Trim(Dr.Item("UltSalida")))

                ' Articles whose status is not ACTIVO get a pink row.
                If Trim(Dr.Item("Estatus")) <> "ACTIVO" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                End If

                If Not CDec(Dr.Item("Existencia")) > 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral
                End If

                ' Running totals for all rows, reset before the loop.
                TotalPromedioGen = TotalPromedioGen + TotalProm
                TotalUltimoGen = TotalUltimoGen + TotalUltimo

                Contador = Contador + 1
                Barra.Value = Contador
                ' Raising Maximum to one past the count keeps it above Value, so the next row's
                ' Value assignment stays in range; e.g. after row 3, Value is 3 and Maximum is 4.
                Barra.Maximum = Contador + 1
            Loop
        End If

        Cursor = Cursors.Default

        Barra.Value = Barra.Maximum
        Text = My.Application.Info.ProductName & " (" & CStr(Contador) & ") Articulos Encontrados "
        Dr.Close()
        Dr = Nothing
        Cmd = Nothing
        Exit Sub
L0:
        Cursor = Cursors.Default
        ' Dr is Nothing here if the error came before ExecuteReader returned, hence the check
        ' before closing.
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Cmd = Nothing
        Dr = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        ' The report file is loaded from the reports folder, then the module subfolder, then this
        ' name.
        NombreReporteCrystal = "rptExistenciasCostos.rpt"

        If MsgBox("Deseas Generar El Reporte de Existencias Con Costos", vbQuestion + vbYesNo, "Generar Reporte Existencias Con Costos") = vbYes Then
            ' The report is shown only when GeneraReporteExistencias found rows; an empty result
            ' or an error opens nothing.
            If GeneraReporteExistencias() Then
                Dim Frm As New FrmReporte
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(DtReporte)
                ' Formula values are wrapped in single quotes so Crystal reads them as string
                ' literals. A quote inside the value would end the literal early, so the address has
                ' its quotes doubled.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                Frm.Text = "Reporte de Existencias Con Costos"
                Frm.Visor.ReportSource = Reporte
                Frm.WindowState = FormWindowState.Maximized
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same filtered query as the grid and keeps the result in DtReporte. Returns True
    ''' only when at least one row came back.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        On Error GoTo L0
        Dim Parametros As New List(Of SqlParameter)
        Dim sql As String = EstableceSql(Parametros)
        GeneraReporteExistencias = False
        Dim cmd As New SqlCommand(sql, Glb_cnnServer)
        cmd.Parameters.AddRange(Parametros.ToArray())
        Dim Dr As Common.DbDataReader = cmd.ExecuteReader
        ' The filtered rows are kept for the report.
        DtReporte = New DataTable
        DtReporte.Load(Dr)
        ' DataTable.Load consumes the SQL reader, so the row check below reads from the table
        ' instead.
        Dr = DtReporte.CreateDataReader

        Cursor = Cursors.WaitCursor

        TotalUltimo = 0
        If Dr.HasRows = True Then
            Do While Dr.Read
                TotalUltimo = UltimoCosto * Dr.Item("Existencia")
            Loop
            GeneraReporteExistencias = True
        End If

        Cursor = Cursors.Default
        Dr.Close()
        cmd = Nothing
        Dr = Nothing
        Exit Function
L0:
        Cursor = Cursors.Default
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        cmd = Nothing
        Dr = Nothing
        GeneraReporteExistencias = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteExistencias )")
    End Function

    Private Sub BtnExportarAExcel_Click_1(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim Indice As Integer = e.RowIndex
        If Indice < 0 Then Exit Sub

        ' Only a double click in the ColPedida column of a real row opens the detail window.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then

            ' The dialog gets the article, branch and name of the clicked row and is shown
            ' modally, so this form waits until it closes.
            frmArticulosFincados.TxtArticulo.Text = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
            frmArticulosFincados.txt_Id_Sucursal.Text = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
            frmArticulosFincados.txtNombreArticulo.Text = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
            frmArticulosFincados.ShowDialog()

        End If
    End Sub
End Class
