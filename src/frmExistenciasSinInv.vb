''' <summary>
''' Shows article stock per branch from ExistenciasSinInv in a grid and can feed the same rows to a
''' Crystal report. EstableceSql turns the filter controls into one parameterized query and rebuilds
''' ParametrosSql on each call, so RellenaGrid and GeneraReporteExistencias attach that list to
''' their command right after calling it. RellenaGrid reads the rows straight into the grid.
''' GeneraReporteExistencias loads them into DtReporte, which CmdReporte_Click then binds to the
''' report. Double-clicking the Arancel column writes a new value to ExistenciasSinInv and reloads
''' the grid.
''' </summary>
Public Class frmExistenciasSinInv
    Private Contador As Integer
    Private UltimoCosto As Decimal
    Private TotalUltimo As Decimal
    Private CostoPromedio As Decimal
    Private TotalProm As Decimal
    Private TotalUltimoGen As Decimal
    Private TotalManualGen As Decimal
    Private TotalPromedioGen As Decimal
    Private TotalVentaGen As Decimal
    Private TotalUtilidadGen As Decimal
    Private RowTemp As DataRow
    ''' <summary>
    ''' Holds the rows of the last report query; CmdReporte_Click uses it as the report's data
    ''' source.
    ''' </summary>
    Private DtReporte As DataTable
    ''' <summary>
    ''' Parameters for the query text that EstableceSql last built; their names only make sense with
    ''' that text, so the two must be used together.
    ''' </summary>
    Private ParametrosSql As New List(Of SqlClient.SqlParameter)

    ''' <summary>
    ''' Looks columns up by name, so ColArticulo and ColExistencia must exist in the grid's design.
    ''' </summary>
    Private Sub FormateaGrid()


        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' CargaFamilias reads the division and department combos' selected values, so those two must
    ''' be filled before it.
    ''' </summary>
    Private Sub frmExistenciasSinInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        CboEstatusConsulta.SelectedIndex = 1

        pubRellenarCboSucursales(CmbSucursal, Glb_Id_Empresa, {Glb_GrupoUsuario, True})
        CboOrden.Text = "Codigo"
        CargaDivisiones(CboDivisionConsulta, True)
        CargaDepartamentos(CboDeptoConsulta, "", True)
        CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)
        CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        CargaUbicacionesAlmacen(CboUbicacionConsulta, True)

    End Sub

    Private Sub frmExistenciasSinInv_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors raised while resizing are ignored, and the tab then keeps its previous height.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 50

    End Sub

    Private Function ParametroSql(ByVal Valor As Object) As String
        Dim Nombre As String = "@p" & ParametrosSql.Count
        If Valor Is Nothing Then Valor = ""
        ParametrosSql.Add(New SqlClient.SqlParameter(Nombre, Valor))
        Return Nombre
    End Function

    Private Function EstableceSql() As String

        Dim Sql As String
        ' Starting a new list makes the numbering begin again at @p0 on every build.
        ParametrosSql = New List(Of SqlClient.SqlParameter)
        Sql = " Select Y.* From ( "
        Sql = Sql & " SELECT S.id_Sucursal,E.Arancel,A.estatus, A.Articulo,A.nombre,A.codigo,A.Marca, "
        Sql = Sql & " coalesce((Select Nombre From divisiones where Division=A.division),'') as Division,  "
        Sql = Sql & " coalesce((Select Nombre From Deptos where Depto=A.depto),'') as Depto, "
        Sql = Sql & " coalesce((Select Nombre From Familias where Familia=A.Familia),'') as Familia, "
        Sql = Sql & " A.unidad_operacion, E.existencia,  A.capacidad_operacion, "

        ' Latest entry date among movements with ESTATUS 'Actualizad', as text in style 105
        ' (day-month-year). The dashes stand in when the article has no such entry in that branch.
        Sql = Sql & " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosSinInvDet D inner join MovtosSinInv M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'),'------') as FecUltEntrada,  "
        ' Group By folds the detail lines of one movement into a single row, and Top 1 by date
        ' descending keeps the newest. Its text is movement, type and folio joined by hyphens,
        ' e.g. ENT, A and 15 give "ENT-A-15".
        Sql = Sql & " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio) "
        Sql = Sql & "   from MovtosSinInvDet D inner join MovtosSinInv M on M.movimiento =D.movimiento "
        Sql = Sql & " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Entrada>0 AND M.ESTATUS='Actualizad'"
        Sql = Sql & " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        Sql = Sql & " order by M.fecha desc ) ,'---------') as UltEntrada, "

        ' Same as the entry columns, but counting only detail lines with Salida greater than zero.
        Sql = Sql & " coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) from MovtosSinInvDet D inner join MovtosSinInv M on M.movimiento =D.movimiento where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and d.articulo=E.articulo and salida>0 AND M.ESTATUS='Actualizad'),'------') as FecUltSalida , "
        Sql = Sql & " coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio) "
        Sql = Sql & "   from MovtosSinInvDet D inner join MovtosSinInv M on M.movimiento =D.movimiento "
        Sql = Sql & " where M.id_empresa=E.id_empresa and M.id_sucursal=S.Id_Sucursal and D.articulo=E.articulo and Salida>0 AND M.ESTATUS='Actualizad'"
        Sql = Sql & " group by M.movimiento, M.Tipo , convert(nvarchar(10),M.folio) ,M.fecha  "
        Sql = Sql & " order by M.fecha desc ) ,'---------') as UltSalida "

        Sql = Sql & " FROM ArticulosSinInv A "
        Sql = Sql & " inner join  ExistenciasSinInv E  on E.articulo = A.articulo  "
        Sql = Sql & " inner join Sucursales S on S.id_empresa=e.id_empresa and S.id_sucursal=e.Id_Sucursal"
        ' Every value typed or picked by the user reaches the query as a parameter from
        ' ParametroSql, never as literal text.
        Sql = Sql & " Where E.id_empresa = " & ParametroSql(Glb_Id_Empresa)

        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Len(Trim(CboEstatusConsulta.Text)) > 0 Then
            Sql = Sql & " And  A.Estatus =" & ParametroSql(Trim(CboEstatusConsulta.Text))
        ElseIf Trim(CboEstatusConsulta.Text) <> "TODOS" Then
            Sql = Sql & " And A.Estatus ='ACTIVO' "
        End If

        If Len(Trim(txtFiltro.Text)) >= 1 Then
            ' The text is matched anywhere in the name because '%' is added on both sides.
            Sql = Sql & " And A.Nombre Like ('%' + " & ParametroSql(Trim(txtFiltro.Text)) & " + '%') "
        End If

        If Len(Trim(txtCodigoSDK.Text)) >= 1 Then
            Sql = Sql & " And A.articulo like '%' + " & ParametroSql(Trim(txtCodigoSDK.Text)) & " + '%'"
        End If


        ' A selected value of "0" means no filter for this combo and the three below.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            Sql = Sql & " And A.Familia =" & ParametroSql(Trim(CboFamiliaConsulta.SelectedValue))
        End If

        If CboDeptoConsulta.SelectedValue <> "0" Then
            Sql = Sql & " And a.Depto =" & ParametroSql(Trim(CboDeptoConsulta.SelectedValue))
        End If

        If CboDivisionConsulta.SelectedValue <> "0" Then
            Sql = Sql & " And A.Division =" & ParametroSql(Trim(CboDivisionConsulta.SelectedValue))
        End If
        If CboMarcasConsulta.SelectedValue <> "0" Then
            Sql = Sql & " And A.Marca =" & ParametroSql(Trim(CboMarcasConsulta.SelectedValue))
        End If
        ' This filter fires on a selected value above "0", but the value compared with Arancel is
        ' the combo's display text.
        If CboUbicacionConsulta.SelectedValue > "0" Then
            Sql = Sql & " And A.Arancel =" & ParametroSql(Trim(CboUbicacionConsulta.Text))
        End If
        If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
            Sql = Sql & " And s.id_sucursal =" & ParametroSql(Trim(CmbSucursal.Text))
        End If
        ' The existence options each add their own condition. When none is checked, zero, positive
        ' and negative stock all show.
        If OptExistenciaDif.Checked = True Then
            Sql = Sql & " And E.existencia <> 0   "
        End If
        If OptExistenciaMay.Checked = True Then
            Sql = Sql & " And E.existencia > 0   "
        End If
        If OptExistenciaMen.Checked = True Then
            Sql = Sql & " And E.existencia < 0   "
        End If
        Sql = Sql & " ) Y"

        If OptUltimaEntrada.Checked Then

            Sql = Sql & " Inner Join"
            Sql = Sql & " ("
            Sql = Sql & " SELECT Fecha,id_sucursal,"
            Sql = Sql & " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            Sql = Sql & " Articulo "
            Sql = Sql & " FROM ("
            Sql = Sql & " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            ' DENSE_RANK gives rank 1 to every movement on an article's latest date in each branch. Rankk < 2
            ' therefore keeps all of them, and the Group By makes them one row, so a Y row joins
            ' once even when several movements share that date.
            Sql = Sql & " DENSE_Rank() over (Partition BY M.id_sucursal, Articulo order by M.Fecha desc) AS Rankk"
            Sql = Sql & " from MovtosSinInvdet D "
            Sql = Sql & " Inner Join MovtosSinInv M on M.movimiento =D.movimiento  "
            ' The company for this subquery is taken from the main window's company combo text.
            Sql = Sql & " Where M.id_empresa=" & ParametroSql(MdiPrincipal.CboEmpresas.Text) & " and Entrada>0 AND M.ESTATUS='Actualizad' "

            If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                Sql = Sql & " And M.id_sucursal =" & ParametroSql(Trim(CmbSucursal.Text))
            End If
            Sql = Sql & " )RS"
            Sql = Sql & " Where Rankk < 2"
            Sql = Sql & " Group By Fecha,id_sucursal,Articulo"
            ' Keeps an article only when its latest entry date is strictly before the chosen day,
            ' passed as a yyyy/MM/dd string. An entry on or after that day removes the article.
            Sql = Sql & " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha<" & ParametroSql(Format(DpFechaUltEn.Value, "yyyy/MM/dd"))

        End If
        ' Mirror of the entry filter, using Salida and the exit date picker.
        If OptUltimaSalida.Checked Then

            Sql = Sql & " Inner Join"
            Sql = Sql & " ("
            Sql = Sql & " SELECT Fecha,id_sucursal,"
            Sql = Sql & " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            Sql = Sql & " Articulo "
            Sql = Sql & " FROM ("
            Sql = Sql & " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            Sql = Sql & " DENSE_Rank() over (Partition BY M.id_sucursal, Articulo order by M.Fecha desc) AS Rankk"
            Sql = Sql & " from MovtosSinInvdet D "
            Sql = Sql & " Inner Join MovtosSinInv M on M.movimiento =D.movimiento  "
            Sql = Sql & " Where M.id_empresa=" & ParametroSql(MdiPrincipal.CboEmpresas.Text) & " and Salida>0 AND M.ESTATUS='Actualizad' "

            If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                Sql = Sql & " And M.id_sucursal =" & ParametroSql(Trim(CmbSucursal.Text))
            End If
            Sql = Sql & " )RS"
            Sql = Sql & " Where Rankk < 2"
            Sql = Sql & " Group By Fecha,id_sucursal,Articulo"
            Sql = Sql & " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha<" & ParametroSql(Format(DpFechaUltSal.Value, "yyyy/MM/dd"))

        End If

        ' The comparison is case-insensitive. Any unlisted text, including the "Codigo" set at
        ' load, sorts by Codigo.
        Select Case Trim(UCase(CboOrden.Text))
            Case "ARTICULO" : Sql = Sql & " Order By Articulo, Nombre, Division "
            Case "NOMBRE" : Sql = Sql & " Order By Nombre, Articulo, Division "
            Case "DIVISION" : Sql = Sql & " Order By Division, Articulo "
            Case "DEPTO" : Sql = Sql & " Order By Depto, Articulo "
            Case "FAMILIA" : Sql = Sql & " Order By Familia, Articulo "
            Case "MARCA" : Sql = Sql & " Order By Marca, Articulo "
            Case Else : Sql = Sql & " Order By Codigo "
        End Select
        ' Branch is always the last sort key. For example, NOMBRE gives "Order By Nombre,
        ' Articulo, Division , Id_sucursal".
        Sql = Sql & " , Id_sucursal"
        Return Sql

    End Function

    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Any error jumps to L0, which restores the cursor, closes the reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Sql As String
        Dim DeliveryTimeoutTime As Integer
        Dim Comando As SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader


        Barra.Value = 0
        Sql = EstableceSql()

        ' Ten minutes, in seconds, for the command timeout.
        DeliveryTimeoutTime = 600
        Comando = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' Must follow EstableceSql directly, since its placeholders match only this list.
        Comando.Parameters.AddRange(ParametrosSql.ToArray())
        Comando.CommandTimeout = DeliveryTimeoutTime
        Rs = Comando.ExecuteReader
        Contador = 0
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0

        Dim Existencia As Decimal
        Dim CostoUltimo As Decimal
        Dim TotalManual As Decimal

        Existencia = 0
        CostoUltimo = 0
        TotalUltimo = 0

        TotalUltimoGen = 0
        TotalManualGen = 0
        TotalPromedioGen = 0
        TotalVentaGen = 0
        TotalUtilidadGen = 0
        CostoPromedio = 0
        TotalProm = 0


        TotalManual = 0
        If Rs.HasRows Then
            While Rs.Read

                ' Values are passed by position, so their order must match the grid's column
                ' order.
                Grid.Rows.Add(
                Trim(Rs!Id_Sucursal),
                Rs!Arancel,
                Rs!Codigo,
                Trim(Rs!Articulo), Trim(Rs!Nombre),
                Trim(Rs!Division), Trim(Rs!Depto),
                Trim(Rs!Familia),
                FormatNumber(Rs!Existencia, 4),
                   Trim(Rs!FecUltEntrada), Trim(Rs!UltEntrada), Trim(Rs!FecUltSalida), Trim(Rs!UltSalida))

                ' Rows whose status is not ACTIVO are shaded pink as a whole.
                If Trim(Rs!Estatus) <> "ACTIVO" Then Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink

                ' Zero counts here as well as negative stock, because the test is "not greater
                ' than zero".
                If Not CDec(Rs!Existencia) > 0 Then Grid.Rows(Grid.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral

                Contador = Contador + 1
                Barra.Value = Contador
                ' Raising Maximum after each row keeps it equal to the next Value. After row 2,
                ' Maximum is 3, so row 3 sets Value to 3 within range.
                Barra.Maximum = Contador + 1

            End While
        End If
        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & "" & " (" & Contador & ") Articulos Encontrados "
        ' The reader is closed on both the normal and the error path, so the shared connection can
        ' run the next command.
        Rs.Close()
        Rs = Nothing
        Comando = Nothing
        Exit Sub


L0:     Me.Cursor = Cursors.Default
        Comando = Nothing
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")

    End Sub

    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The report name is set before the question, so it changes even when the user answers No.
    ''' </summary>
    Private Sub CmdReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporte.Click
        NombreReporteCrystal = "rptExistenciasCostos.rpt"
        If MsgBox("Deseas Generar El Reporte de Existencias Con Costos", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte Existencias Con Costos") = MsgBoxResult.Yes Then

            ' The report opens only when the query returned at least one row.
            If GeneraReporteExistencias() = True Then

                Dim frm As New FrmReporte
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(DtReporte)
                ' Each value is wrapped in single quotes so Crystal reads it as a string literal.
                ' A quote inside the value would end that literal early, so the address has its
                ' quotes doubled.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                frm.Text = "Reporte de Existencias Con Costos"
                frm.Visor.ReportSource = Reporte
                frm.WindowState = FormWindowState.Maximized
                frm.Show()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the same filtered query as the grid. It returns True only when rows came back, and
    ''' False when none did or an error occurred.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        On Error GoTo L0

        Dim Sql As String
        Sql = EstableceSql()
        GeneraReporteExistencias = False
        Dim Comando As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' Must follow EstableceSql directly, as in RellenaGrid.
        Comando.Parameters.AddRange(ParametrosSql.ToArray())
        Comando.CommandTimeout = 600
        Dim Rs As Common.DbDataReader = Comando.ExecuteReader
        ' The filtered rows are kept for the report.
        DtReporte = New DataTable
        DtReporte.Load(Rs)
        ' After loading, Rs is swapped for a reader over the in-memory table, so the loop below
        ' reads DtReporte and not the server.
        Rs = DtReporte.CreateDataReader
        Me.Cursor = Cursors.WaitCursor
        TotalUltimo = 0

        If Rs.HasRows Then
            While Rs.Read

                TotalUltimo = UltimoCosto * Rs!Existencia

            End While
            GeneraReporteExistencias = True
        End If

        Me.Cursor = Cursors.Default
        Rs.Close()
        Comando = Nothing
        Rs = Nothing
        Exit Function

L0:     Me.Cursor = Cursors.Default
        Comando = Nothing
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        GeneraReporteExistencias = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteExistencias )")

    End Function




    ''' <summary>
    ''' Exports the grid as the last refresh left it; no query is run again.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim Fila As Integer = e.RowIndex
        ' The header row gives RowIndex -1 and is skipped.
        If Fila >= 0 Then
            Dim Articulo As String = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
            Dim Sucursal As String = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
            Dim Nombre As String = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
            Dim CveSuc As String
            CveSuc = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value

            ' A double-click on ColPedida opens frmArticulosFincados as a modal dialog for the
            ' row's article, branch and name.
            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
                With frmArticulosFincados
                    .TxtArticulo.Text = Articulo
                    .txt_Id_Sucursal.Text = Sucursal
                    .txtNombreArticulo.Text = Nombre
                    .ShowDialog()
                End With
            End If

            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLARANCEL" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
                frmArticulosFincados.txtNombreArticulo.Text = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
                If MsgBox("Deseas Editar el Arancel para el Articulo [ " & Trim(Grid.Rows(e.RowIndex).Cells("ColArticulo").Value) & "] Sucursal [" & Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value & "]", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = vbNo Then Exit Sub

                Dim Arancel As String
                Arancel = InputBox("Arancel:", "Actualizacion de Arancel: ")
                ' InputBox returns an empty string on Cancel, so a blank entry and Cancel both end
                ' here.
                If Arancel.Trim.Length = 0 Then
                    MsgBox("La operacion solicitada ha sido cancelada ", vbInformation, "Actualizacion de Arancel")
                    Exit Sub
                End If
                ' Entries longer than 200 characters are refused before any update.
                If Arancel.Trim.Length > 200 Then
                    MsgBox("El Arancel  es demasiado extensa, intente nuevamente ", vbInformation, "Actualizacion de Arancel")
                    Exit Sub
                End If

                On Error GoTo L0
                Dim Sql As String
                Sql = ""
                Sql = Sql & " Update ExistenciasSinInv "
                Sql = Sql & " set Arancel = @Arancel"
                Sql = Sql & " where articulo = @Articulo"
                Sql = Sql & " and Id_Empresa = @Empresa"
                Sql = Sql & " and Id_Sucursal = @Tienda"
                ' The update is keyed on article, company and branch, so only this row's stock
                ' record changes. If() sends an empty string in place of Nothing.
                Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
                Cmd.Parameters.AddWithValue("@Arancel", Arancel)
                Cmd.Parameters.AddWithValue("@Articulo", If(Articulo, ""))
                Cmd.Parameters.AddWithValue("@Empresa", If(Glb_Id_Empresa, ""))
                Cmd.Parameters.AddWithValue("@Tienda", If(CveSuc, ""))
                Cmd.ExecuteNonQuery()
                MsgBox("El Arancel  se actualizo satisfactoriamente", vbInformation, "Actualizacion de Arancel")
                ' Reloads the grid so the new Arancel value shows; the reload runs the current
                ' filters again.
                RellenaGrid()

                Exit Sub
L0:             MsgBox("Error al intentar actualizar domicilio fiscal en Clientes  ", vbCritical, "Error en Actualizacion ")
            End If

        End If


    End Sub

    Private Sub Grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick


    End Sub
End Class
