' Lists stock per pedimento, article and branch from ExistenciasxPedimento, filtered by the form's
' controls, and shows it in the grid; the same rows can feed a Crystal report or go to Excel.
' EstableceSql builds the SQL text from the current control state and AsignaParametros binds its
' parameters; RellenaGrid and GeneraReporteExistencias each call them in that order and run the
' command on the shared connection Glb_cnnServer. Load fills the filter combos while iOpc is 0 and
' sets it to 1 at the end, so the warehouse-type handler refills branches only after start-up.
' Double-clicking the grid opens a pending-orders dialog or edits an Arancel and then reloads the
' grid.
Imports System.Data.SqlClient
Imports System.Math

Public Class frmExistenciasxPedimento

    ''' <summary>
    ''' Rows added by the last RellenaGrid run; it drives the progress bar and the form title.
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
    ''' <summary>
    ''' DtReporte holds the rows read by GeneraReporteExistencias and becomes the report's data
    ''' source in CmdReporte_Click.
    ''' </summary>
    Dim RowTemp As DataRow
    Dim DtReporte As DataTable
    ''' <summary>
    ''' 0 while Load fills the combos and 1 afterwards; cboTipoAlmacen_SelectedValueChanged checks
    ''' it.
    ''' </summary>
    Dim iOpc As Integer


    ''' <summary>
    ''' Column names must match the designer grid, because Columns("name") with an unknown name
    ''' yields Nothing and the property access then fails.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' The order matters here: warehouse types load before branches, and division and department
    ''' load before families, because each later list is filled from the earlier combo's selected
    ''' value.
    ''' </summary>
    Private Sub frmExistenciasxPedimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        iOpc = 0
        ' Index 1 is the second status entry, so the first query filters by whatever text that
        ' entry holds.
        CboEstatusConsulta.SelectedIndex = 1
        pubRellenarCboTipoSucursalTodas(cboTipoAlmacen)
        ' With no warehouse types, branches are loaded for an empty type instead of reading
        ' SelectedValue from an empty combo.
        If cboTipoAlmacen.Items.Count > 0 Then
            pubRellenarCboSucursalesTodas(CmbSucursal, cboTipoAlmacen.SelectedValue)
        Else
            pubRellenarCboSucursalesTodas(CmbSucursal, "")
        End If
        ' "Codigo" matches no named Case in EstableceSql, so the first query falls to Case Else
        ' and orders by Codigo.
        CboOrden.Text = "Codigo"
        CargaDivisiones(CboDivisionConsulta, True)
        CargaDepartamentos(CboDeptoConsulta, "", True)
        CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)
        CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        ' Code, division, department and family columns start hidden; ChkOcultarCols shows them
        ' again.
        MostrarOcultarCols(False)
        iOpc = 1
    End Sub

    Private Sub frmExistenciasxPedimento_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any error from setting the tab height is ignored, so resizing the form never raises a
        ' message.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 50
    End Sub
    Private Function EstableceSql() As String
        EstableceSql = " Select Y.* From ( "
        EstableceSql = EstableceSql & " Select E.Pedimento,S.id_Sucursal,A.estatus, A.Articulo,A.nombre,A.codigo, "
        EstableceSql = EstableceSql & " coalesce((Select Nombre "
        EstableceSql = EstableceSql & " From divisiones "
        EstableceSql = EstableceSql & " Where Division = A.division And ID_EMPRESA = E.ID_EMPRESA),'') as Division,  "
        EstableceSql = EstableceSql & " coalesce((Select Nombre "
        EstableceSql = EstableceSql & " From Deptos "
        EstableceSql = EstableceSql & " Where Depto = A.depto And ID_EMPRESA = E.ID_EMPRESA),'') as Depto, "
        EstableceSql = EstableceSql & " coalesce((Select Nombre "
        EstableceSql = EstableceSql & " From Familias "
        EstableceSql = EstableceSql & " Where Familia = A.Familia And ID_EMPRESA = E.ID_EMPRESA),'') as Familia, "
        EstableceSql = EstableceSql & " A.unidadvta, A.unidad_empaque, A.Marca, "
        ' CONVERT style 1 on MONEY gives text with thousands separators and two decimals, so
        ' 1234.5 returns as "1,234.50"; existencia, capacidad_operacion and litros all reach the
        ' client as strings.
        EstableceSql = EstableceSql & " Convert(VARCHAR(50), CAST(COALESCE(E.existencia, 0) As MONEY ), 1) As existencia, "
        EstableceSql = EstableceSql & " Convert(VARCHAR(50), CAST(COALESCE(A.capacidad_operacion, 0) As MONEY ), 1) As capacidad_operacion, "
        ' litros is capacity times stock, so 20 × 3 gives "60.00"; only capacity is coalesced, so
        ' a null existencia gives a null litros.
        EstableceSql = EstableceSql & " Convert(VARCHAR(50), CAST((COALESCE(A.capacidad_operacion, 0) * e.existencia) As MONEY ), 1) As litros, "
        EstableceSql = EstableceSql & " coalesce(e.costoultimo, 0) As costoultimo, "
        EstableceSql = EstableceSql & " A.unidad_operacion, '' AS PEDIDATALLER, "
        ' Adds the quantities on accepted SOLTRA movements for this article, company and branch,
        ' and returns 0 when none exist.
        EstableceSql = EstableceSql & " Coalesce(( select  SUM(d.cantidad) "
        EstableceSql = EstableceSql & " From movtosinventdet d "
        EstableceSql = EstableceSql & " inner Join movtosinvent m on d.movimiento=m.movimiento  "
        EstableceSql = EstableceSql & " where m.tipo = 'SOLTRA' AND m.estatus ='ACEPTADO' AND d.Articulo=a.articulo "
        EstableceSql = EstableceSql & " And m.id_empresa = E.ID_EMPRESA And m.id_sucursal = S.ID_SUCURSAL ),0) AS PedidaSolTra, "
        ' Adds the quantities on COTIZACION documents with status NORMAL for the same article,
        ' company and branch; COALESCE sits inside the SUM subquery, so the result is 0 when there
        ' are no lines.
        EstableceSql = EstableceSql & " (select  COALESCE(SUM(d.cantidad),0) "
        EstableceSql = EstableceSql & " From facturasdet d "
        EstableceSql = EstableceSql & " inner Join facturas p on d.movimiento=p.movimiento  "
        EstableceSql = EstableceSql & " where tipodocto = 'COTIZACION' AND P.estatus ='NORMAL' AND d.Articulo=a.articulo and p.id_empresa = E.ID_EMPRESA and p.id_sucursal =S.ID_SUCURSAL ) AS PEDIDACOTIZACION, "
        ' Latest date of an 'Actualizad' movement with Entrada > 0, formatted with style 105 as
        ' dd-mm-yyyy; '------' when there is none.
        EstableceSql = EstableceSql & " Coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) "
        EstableceSql = EstableceSql & " From MovtosInventdet D "
        EstableceSql = EstableceSql & " inner Join movtosinvent M on M.movimiento =D.movimiento "
        EstableceSql = EstableceSql & " where M.id_empresa = E.id_empresa And M.id_sucursal = S.Id_Sucursal And D.articulo = E.articulo "
        EstableceSql = EstableceSql & " And Entrada>0 And M.ESTATUS='Actualizad'),'------') as FecUltEntrada,  "
        ' Builds movimiento-tipo-folio for the newest such entry; when two movements share the
        ' newest date, TOP 1 may return either one.
        EstableceSql = EstableceSql & " Coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio)    "
        EstableceSql = EstableceSql & " From MovtosInventdet D "
        EstableceSql = EstableceSql & " inner Join movtosinvent M on M.movimiento =D.movimiento  "
        EstableceSql = EstableceSql & " where M.id_empresa = E.id_empresa And M.id_sucursal = S.Id_Sucursal "
        EstableceSql = EstableceSql & " And D.articulo=E.articulo And Entrada>0 And M.ESTATUS='Actualizad' "
        EstableceSql = EstableceSql & " group by M.movimiento, M.Tipo, Convert(nvarchar(10), M.folio), M.fecha "
        EstableceSql = EstableceSql & "   order by M.fecha desc ) ,'---------') as UltEntrada, "
        ' The same pair of columns as for entries, but for movements with Salida > 0.
        EstableceSql = EstableceSql & " Coalesce((Select CONVERT(NVARCHAR(15), Max(M.Fecha), 105) "
        EstableceSql = EstableceSql & " From MovtosInventdet D "
        EstableceSql = EstableceSql & " inner Join movtosinvent M on M.movimiento =D.movimiento "
        EstableceSql = EstableceSql & " where M.id_empresa = E.id_empresa And M.id_sucursal = S.Id_Sucursal And "
        EstableceSql = EstableceSql & " d.articulo = E.articulo And salida > 0 And M.ESTATUS ='Actualizad'),'------') as FecUltSalida , "
        EstableceSql = EstableceSql & " Coalesce((Select Top 1 M.movimiento+'-'+ M.tipo +'-' + convert(nvarchar(10),M.folio) "
        EstableceSql = EstableceSql & " From MovtosInventdet D "
        EstableceSql = EstableceSql & " inner Join movtosinvent M on M.movimiento =D.movimiento  "
        EstableceSql = EstableceSql & " where M.id_empresa = E.id_empresa And M.id_sucursal = S.Id_Sucursal And D.articulo = E.articulo And Salida > 0 And M.ESTATUS ='Actualizad' "
        EstableceSql = EstableceSql & " group by M.movimiento, M.Tipo, Convert(nvarchar(10), M.folio), M.fecha   order by M.fecha desc ) ,'---------') as UltSalida "
        EstableceSql = EstableceSql & " FROM articulos A "
        EstableceSql = EstableceSql & " inner join ExistenciasxPedimento E "
        EstableceSql = EstableceSql & " on E.articulo = A.articulo  and A.Id_Empresa= E.id_empresa"
        EstableceSql = EstableceSql & " inner join Gob_Rel_DirEmpSuc S on S.id_empresa=e.id_empresa and S.Id_Sucursal=E.Id_Sucursal"
        ' Every query is scoped to the current company.
        EstableceSql = EstableceSql & " Where E.id_empresa = @Id_Empresa"
        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Len(Trim(CboEstatusConsulta.Text)) > 0 Then
            EstableceSql = EstableceSql & " And  A.Estatus = @Estatus"
        ElseIf Len(Trim(CboEstatusConsulta.Text)) = 0 Then
            EstableceSql = EstableceSql & " And A.Estatus ='ACTIVO' "
        End If
        ' Name, pedimento and article match anywhere in the value, while the internal code matches
        ' only as a prefix; for example, "AB" finds "AB12" but not "XAB".
        If Not Len(Trim(txtFiltro.Text)) < 1 Then
            EstableceSql = EstableceSql & " And A.Nombre Like ('%' + @Filtro + '%') "
        End If
        If Not Len(Trim(txtPedimento.Text)) < 1 Then
            EstableceSql = EstableceSql & " And E.Pedimento Like ('%' + @Pedimento + '%')"
        End If
        If Not Len(Trim(TxtCodigoInternoConsulta.Text)) < 1 Then
            EstableceSql = EstableceSql & " And A.Codigo Like (@Codigo + '%')"
        End If
        If Not Len(Trim(txtCodigoSDK.Text)) < 1 Then
            EstableceSql = EstableceSql & " And A.articulo like '%' + @CodigoSDK + '%'"
        End If
        ' A selected value of "0" in division, department, family or brand means no filter on that
        ' field.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Familia = @Familia"
        End If
        If CboDeptoConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And a.Depto = @Depto"
        End If
        If CboDivisionConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Division = @Division"
        End If
        If CboMarcasConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql & " And A.Marca = @Marca"
        End If
        If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
            EstableceSql = EstableceSql & " And s.id_sucursal = @Sucursal"
        End If
        ' The warehouse-type filter goes through Gob_Sucursales.Cve_Tipo; when both combos are
        ' set, both conditions must hold.
        If cboTipoAlmacen.Text.Trim <> "TODAS" And cboTipoAlmacen.Text.Trim <> "TODOS" And Len(Trim(cboTipoAlmacen.Text)) > 0 Then
            EstableceSql = EstableceSql & " And s.id_sucursal in( Select Id_Sucursal From Gob_Sucursales where Cve_Tipo = @TipoAlmacen)"

        End If
        ' Only inventoried articles are listed, whatever the other filters.
        EstableceSql = EstableceSql & " And A.INVENTARIABLE =1"
        ' The stock option buttons choose nonzero, positive or negative stock; when none is
        ' checked, rows with zero stock stay in.
        If OptExistenciaDif.Checked = True Then
            EstableceSql = EstableceSql & " And E.existencia <> 0   "
        End If
        If OptExistenciaMay.Checked = True Then
            EstableceSql = EstableceSql & " And E.existencia > 0   "
        End If
        If OptExistenciaMen.Checked = True Then
            EstableceSql = EstableceSql & " And E.existencia < 0   "
        End If
        ' Closing Y lets the optional joins and the ORDER BY refer to its columns without
        ' repeating the correlated subqueries.
        EstableceSql = EstableceSql & " ) Y"
        ' Keeps only article/branch pairs whose latest entry date falls before the picker date.
        ' For example, a last entry on day 5 with the picker on day 10 is kept, and one on day 12
        ' is dropped. Because the join is inner, articles with no qualifying entry disappear from
        ' the list.
        If OptUltimaEntrada.Checked = True Then
            EstableceSql = EstableceSql & " Inner Join"
            EstableceSql = EstableceSql & " ("
            EstableceSql = EstableceSql & " SELECT Fecha,id_sucursal,"
            EstableceSql = EstableceSql & " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            EstableceSql = EstableceSql & " Articulo "
            EstableceSql = EstableceSql & " FROM ("
            EstableceSql = EstableceSql & " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            ' The ranking is per article and branch. DENSE_RANK with Rankk < 2 keeps every
            ' movement that shares the latest date, not just one; the Group By makes them one row.
            EstableceSql = EstableceSql & " DENSE_Rank() over (Partition BY M.id_sucursal, Articulo order by M.Fecha desc) AS Rankk"
            EstableceSql = EstableceSql & " from MovtosInventdet D "
            EstableceSql = EstableceSql & " Inner Join movtosinvent M on M.movimiento =D.movimiento  "
            EstableceSql = EstableceSql & " Where M.id_empresa = @Id_Empresa_Mov and Entrada>0 AND M.ESTATUS='Actualizad' "
            ' Repeating the branch condition inside the ranked set limits the ranking to that
            ' branch's movements.
            If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                EstableceSql = EstableceSql & " And M.id_sucursal = @Sucursal"
            End If
            EstableceSql = EstableceSql & " )RS"
            EstableceSql = EstableceSql & " Where Rankk < 2"
            EstableceSql = EstableceSql & " Group By Fecha,id_sucursal,Articulo"
            ' The comparison is strict, so movements dated on the chosen day itself do not count
            ' as older than it.
            EstableceSql = EstableceSql & " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha < @FechaUltEn"
        End If
        ' Mirrors the entry join for exits (Salida > 0), using its own picker date @FechaUltSal.
        If OptUltimaSalida.Checked = True Then
            EstableceSql = EstableceSql & " Inner Join"
            EstableceSql = EstableceSql & " ("
            EstableceSql = EstableceSql & " SELECT Fecha,id_sucursal,"
            EstableceSql = EstableceSql & " MAX(MOVIMIENTO) AS MOVIMIENTO,"
            EstableceSql = EstableceSql & " Articulo "
            EstableceSql = EstableceSql & " FROM ("
            EstableceSql = EstableceSql & " SELECT M.fecha ,M.id_sucursal,D.movimiento ,D.articulo  ,"
            EstableceSql = EstableceSql & " DENSE_Rank() over (Partition BY M.id_sucursal, Articulo order by M.Fecha desc) AS Rankk"
            EstableceSql = EstableceSql & " from MovtosInventdet D "
            EstableceSql = EstableceSql & " Inner Join movtosinvent M on M.movimiento =D.movimiento  "
            EstableceSql = EstableceSql & " Where M.id_empresa = @Id_Empresa_Mov and Salida>0 AND M.ESTATUS='Actualizad' "
            If CmbSucursal.Text.Trim <> "TODAS" And CmbSucursal.Text.Trim <> "TODOS" And Len(Trim(CmbSucursal.Text)) > 0 Then
                EstableceSql = EstableceSql & " And M.id_sucursal = @Sucursal"
            End If
            EstableceSql = EstableceSql & " )RS"
            EstableceSql = EstableceSql & " Where Rankk < 2"
            EstableceSql = EstableceSql & " Group By Fecha,id_sucursal,Articulo"
            EstableceSql = EstableceSql & " )I on I.articulo=Y.articulo and i.id_sucursal=Y.id_sucursal and i.fecha < @FechaUltSal"
        End If

        ' Every ordering ends with Id_sucursal, added after the Select, so each article's branches
        ' stay together in a stable order.
        Select Case Trim(UCase(CboOrden.Text))
            Case "ARTICULO"
                EstableceSql = EstableceSql & " Order By Articulo, Nombre, Division "
            Case "NOMBRE"
                EstableceSql = EstableceSql & " Order By Nombre, Articulo, Division "
            Case "DIVISION"
                EstableceSql = EstableceSql & " Order By Division, Articulo "
            Case "DEPTO"
                EstableceSql = EstableceSql & " Order By Depto, Articulo "
            Case "FAMILIA"
                EstableceSql = EstableceSql & " Order By Familia, Articulo "
            Case "MARCA"
                EstableceSql = EstableceSql & " Order By Marca, Articulo "
            Case Else
                EstableceSql = EstableceSql & " Order By Codigo "
        End Select
        EstableceSql = EstableceSql & " , Id_sucursal"
    End Function

    ''' <summary>
    ''' AddWithValue takes each parameter's type from its value, so every value here, dates
    ''' included, is sent as text.
    ''' </summary>
    Private Sub AsignaParametros(Cmb As SqlCommand)
        ' If(...,"") sends an empty string instead of Nothing when the company is unset; the
        ' movement subqueries get the trimmed value under a separate name.
        Cmb.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
        Cmb.Parameters.AddWithValue("@Id_Empresa_Mov", Trim(Glb_Id_Empresa))
        Cmb.Parameters.AddWithValue("@Estatus", Trim(CboEstatusConsulta.Text))
        Cmb.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        Cmb.Parameters.AddWithValue("@Pedimento", Trim(txtPedimento.Text))
        Cmb.Parameters.AddWithValue("@Codigo", Trim(TxtCodigoInternoConsulta.Text))
        Cmb.Parameters.AddWithValue("@CodigoSDK", Trim(txtCodigoSDK.Text))
        Cmb.Parameters.AddWithValue("@Familia", Trim(CboFamiliaConsulta.SelectedValue))
        Cmb.Parameters.AddWithValue("@Depto", Trim(CboDeptoConsulta.SelectedValue))
        Cmb.Parameters.AddWithValue("@Division", Trim(CboDivisionConsulta.SelectedValue))
        Cmb.Parameters.AddWithValue("@Marca", Trim(CboMarcasConsulta.SelectedValue))
        Cmb.Parameters.AddWithValue("@Sucursal", Trim(CmbSucursal.Text))
        Cmb.Parameters.AddWithValue("@TipoAlmacen", Trim(cboTipoAlmacen.SelectedValue))
        ' The dates go as yyyy/MM/dd strings, which SQL Server converts when it compares them with
        ' M.Fecha.
        Cmb.Parameters.AddWithValue("@FechaUltEn", Format(DpFechaUltEn.Value, "yyyy/MM/dd"))
        Cmb.Parameters.AddWithValue("@FechaUltSal", Format(DpFechaUltSal.Value, "yyyy/MM/dd"))
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Runs the filtered query and rebuilds the grid, one row per record, coloring inactive
    ''' articles and non-positive stock, then shows the count in the title. Any error jumps to L0,
    ''' which restores the cursor, closes the reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Dr As SqlDataReader
        Dim Buscar_Sql As String
        Dim Cmb As SqlCommand
        ' The timeout allows up to 600 seconds, since every row runs several correlated
        ' subqueries.
        Dim nTimeOutSegundos As Integer = 600
        Barra.Value = 0
        Buscar_Sql = EstableceSql()
        Cmb = New SqlClient.SqlCommand(Buscar_Sql, Glb_cnnServer)
        AsignaParametros(Cmb)
        Cmb.CommandTimeout = nTimeOutSegundos
        ' The query runs before Grid.Rows.Clear, so a failing query jumps to L0 and leaves the
        ' previous rows on screen.
        Dr = Cmb.ExecuteReader()
        Contador = 0
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0
        If Dr.HasRows = True Then
            While Dr.Read = True
                ' The values are positional: they must follow the designer's column order, 15 in
                ' all. Codigo is the only one passed without Trim.
                Grid.Rows.Add(Trim(Dr.Item("Id_Sucursal")),
                              Trim(Dr.Item("Pedimento")),
                              Dr.Item("Codigo"),
                              Trim(Dr.Item("Articulo")),
                              Trim(Dr.Item("Nombre")),
                              Trim(Dr.Item("unidadvta")),
                              Trim(Dr.Item("capacidad_operacion")),
                              Trim(Dr.Item("Division")),
                              Trim(Dr.Item("Depto")),
                              Trim(Dr.Item("Familia")),
                              Trim(Dr.Item("Existencia")),
                              Trim(Dr.Item("FecUltEntrada")),
                              Trim(Dr.Item("UltEntrada")),
                              Trim(Dr.Item("FecUltSalida")),
                              Trim(Dr.Item("UltSalida")))
                If Trim(Dr.Item("Estatus")) <> "ACTIVO" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                End If
                ' CDec parses the formatted stock text such as "1,234.50" under the current
                ' culture; zero and negative stock are both colored.
                If Not CDec(Dr.Item("Existencia")) > 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColExistencia").Style.BackColor = Color.LightCoral
                End If
                ' Maximum is kept one above the count, so Value never exceeds it; on row 3, Value
                ' becomes 3 while Maximum is still 3 from row 2, and then Maximum rises to 4.
                Contador = Contador + 1
                Barra.Value = Contador
                Barra.Maximum = Contador + 1
            End While
        End If

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        Text = My.Application.Info.ProductName & " (" & Contador & ") Articulos Encontrados "
        ' The reader must be closed because the connection is shared, and a SqlConnection allows
        ' only one open reader at a time unless MARS is enabled.
        Dr.Close()
        Dr = Nothing
        Cmb = Nothing
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        Cmb = Nothing
        ' Dr is Nothing when ExecuteReader itself failed, hence the check before closing.
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Dr = Nothing
        Call MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then passes the grid as displayed to Exporta_a_Excel under a wait
    ''' cursor.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs)
        Dim Rta As Integer
        Rta = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel")
        If Rta = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report file name is set before the prompt. The viewer opens only when
    ''' GeneraReporteExistencias returns True, which means DtReporte holds at least one row.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        Dim Rta As Integer
        NombreReporteCrystal = "rptExistenciasCostos.rpt"
        Rta = MsgBox("Deseas Generar El Reporte de Existencias Con Costos", vbQuestion + vbYesNo, "Generar Reporte Existencias Con Costos")
        If Rta = vbYes Then
            If GeneraReporteExistencias() Then
                Dim f As New FrmReporte
                ' The report path is built from GlbRutaAccesoReportes, the module folder
                ' Glb_Modulo and the file name.
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(DtReporte)
                ' Formula field text is a Crystal expression, so each value is wrapped in single
                ' quotes; in the address, each quote is doubled so an apostrophe does not end the
                ' literal.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                f.Text = "Reporte de Existencias Con Costos"
                f.Visor.ReportSource = Reporte
                f.WindowState = FormWindowState.Maximized
                ' Show is non-modal, so several report windows can be open at once.
                f.Show()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs the same query and parameters as RellenaGrid, but with the command's default timeout
    ''' instead of 600 seconds. Returns True only when at least one row came back; errors go to L0,
    ''' which returns False and shows a message.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        On Error GoTo L0
        Dim Dr As Common.DbDataReader
        Dim Cmb As SqlCommand
        Dim Buscar_Sql As String
        Buscar_Sql = EstableceSql()
        GeneraReporteExistencias = False
        Cmb = New SqlClient.SqlCommand(Buscar_Sql, Glb_cnnServer)
        AsignaParametros(Cmb)
        Dr = Cmb.ExecuteReader()
        ' The filtered rows are kept for the report.
        DtReporte = New DataTable
        DtReporte.Load(Dr)
        ' From here Dr reads the in-memory DataTable, not the database.
        Dr = DtReporte.CreateDataReader
        Me.Cursor = Cursors.WaitCursor
        TotalUltimo = 0
        ' An empty result leaves the function False, so CmdReporte_Click opens no report.
        If Dr.HasRows = True Then
            While Dr.Read = True
                TotalUltimo = UltimoCosto * Dr.Item("Existencia")
            End While
            GeneraReporteExistencias = True
        End If
        Me.Cursor = Cursors.Default
        Dr.Close()
        Cmb = Nothing
        Dr = Nothing
        Exit Function
L0:
        Me.Cursor = Cursors.Default
        Cmb = Nothing
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Dr = Nothing
        GeneraReporteExistencias = False
        Call MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteExistencias )")
    End Function

    ''' <summary>
    ''' The handler wired to the export button; it asks for confirmation and then exports the grid
    ''' as displayed.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click_1(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        Dim Rta As Integer
        Rta = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel")
        If Rta = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The action depends on the clicked column: COLPEDIDA opens the pending-orders dialog and
    ''' COLARANCEL edits the Arancel and then reloads the grid.
    ''' </summary>
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim iRenglon As Integer
        Dim sArtic As String
        Dim sIdSucursal As String
        Dim sCveSuc As String = ""
        Dim Nombre_Art As String
        iRenglon = e.RowIndex
        ' A negative row index means the header was double-clicked, so nothing happens.
        If iRenglon < 0 Then Exit Sub
        sArtic = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
        sIdSucursal = Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value
        Nombre_Art = Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value
        ' ColCveSuc may be missing from the grid; then sCveSuc stays "" and the update is sent
        ' with an empty @Tienda.
        If Grid.Columns.Contains("ColCveSuc") Then
            sCveSuc = Grid.Rows(e.RowIndex).Cells("ColCveSuc").Value
        End If
        ' The default instance of frmArticulosFincados is filled through its text boxes before
        ' ShowDialog, so those values must be set before the dialog opens.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            frmArticulosFincados.TxtArticulo.Text = sArtic
            frmArticulosFincados.txt_Id_Sucursal.Text = sIdSucursal
            frmArticulosFincados.txtNombreArticulo.Text = Nombre_Art
            frmArticulosFincados.ShowDialog()
        End If
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLARANCEL" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            frmArticulosFincados.txtNombreArticulo.Text = CStr(Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value)
            ' Choosing No exits before any input is requested.
            If MsgBox("Deseas Editar el Arancel para el Articulo [ " & Trim(Grid.Rows(e.RowIndex).Cells("ColArticulo").Value) & "] Sucursal [" & Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value & "]", vbYesNo + vbQuestion, "Confirmar") = vbNo Then Exit Sub
            Dim miArancel As String = InputBox("Arancel:", "Actualizacion de Arancel: ")
            ' A blank or whitespace-only answer counts as a cancel, and one over 200 characters is
            ' rejected; either way nothing is written.
            If miArancel.Trim.Length = 0 Then
                MsgBox("La operacion solicitada ha sido cancelada ", vbInformation, "Actualizacion de Arancel")
                Exit Sub
            End If
            If miArancel.Trim.Length > 200 Then
                MsgBox("El Arancel  es demasiado extensa, intente nuevamente ", vbInformation, "Actualizacion de Arancel")
                Exit Sub
            End If
            ' The error handler is set only here, so failures earlier in this method are not
            ' caught by L0.
            On Error GoTo L0
            Dim Actualiza As String = ""
            ' The update targets Existencias, keyed by article, company and tienda.
            Actualiza = Actualiza & " Update Existencias "
            Actualiza = Actualiza & " set Arancel = @Arancel"
            Actualiza = Actualiza & " where articulo = @Articulo"
            Actualiza = Actualiza & " and Id_Empresa = @Id_Empresa"
            Actualiza = Actualiza & " and tienda = @Tienda"
            Dim Cmd As New SqlClient.SqlCommand(Actualiza, Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@Arancel", miArancel)
            Cmd.Parameters.AddWithValue("@Articulo", If(sArtic, ""))
            Cmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tienda", If(sCveSuc, ""))
            Cmd.ExecuteNonQuery()
            MsgBox("El Arancel  se actualizo satisfactoriamente", vbInformation, "Actualizacion de Arancel")
            ' Re-runs the whole query so the grid reflects the database after the update.
            RellenaGrid()
        End If
        Exit Sub
L0:
        MsgBox("Error al intentar actualizar domicilio fiscal en Clientes  ", vbOKOnly + vbCritical, "Error en Actualizacion ")
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub cboTipoAlmacen_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipoAlmacen.SelectedValueChanged
        ' Branches are refilled only after Load has finished; during Load, Load fills the branch
        ' combo itself right after the warehouse types.
        If iOpc = 1 Then pubRellenarCboSucursalesTodas(CmbSucursal, cboTipoAlmacen.SelectedValue)

    End Sub

    Private Sub ChkOcultarCols_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOcultarCols.CheckedChanged
        MostrarOcultarCols(ChkOcultarCols.Checked)
    End Sub
    ''' <summary>
    ''' True shows the code, division, department and family columns, and False hides them; Load
    ''' starts with False.
    ''' </summary>
    Sub MostrarOcultarCols(chk As Boolean)
        Grid.Columns("Col_Codigo").Visible = chk
        Grid.Columns("Col_Division").Visible = chk
        Grid.Columns("Col_Depto").Visible = chk
        Grid.Columns("Col_Familia").Visible = chk
    End Sub

    ''' <summary>
    ''' The selection comes back through Glb_SelPedimento after the modal dialog closes; a blank
    ''' value leaves the current pedimento text unchanged.
    ''' </summary>
    Private Sub btnBuscarPedimento_Click(sender As Object, e As EventArgs) Handles btnBuscarPedimento.Click
        frmSelPedimento.ShowDialog()
        If Len(Trim(Glb_SelPedimento)) > 0 Then
            txtPedimento.Text = Glb_SelPedimento
        End If
    End Sub
End Class
