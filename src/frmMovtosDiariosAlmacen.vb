' Queries warehouse inventory movements with their detail lines for the current company and shows
' one detail line per grid row, coloured by status and by entry or exit type. From the grid the
' user can export to Excel, print a report for the selected movement, or open the accounting entry
' linked to a line. Load fills the branch and movement-type combos while iOpcCbos is 0, so the
' selection events that reach CambiaEtiqueta do nothing until it is set to 1. RellenaGrid gets
' both the SQL text and its parameter list from EstableceSql and reads the result over the shared
' Conexiones.Glb_cnnServer connection. GenerarReporte loads the report header from one query and
' its detail rows from GeneraReporteMovtoAlmacen, closing each reader before the next query runs
' on the same connection.
Imports System.Data.SqlClient

Public Class frmMovtosDiariosAlmacen
    Dim MovimientoInv As String
    Dim EstatusMovimientoInv As String
    Dim NumDocto As String
    Dim Movimiento As String
    Dim iPlazo As Integer = 0

    Dim AccionMovtosInv As Integer
    Dim AccionMovtosInvDet As Integer

    Dim Transa As SqlTransaction

    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")
    ''' <summary>
    ''' Typed table that GenerarReporte replaces with the rows returned by GeneraReporteMovtoAlmacen
    ''' and then binds to the report.
    ''' </summary>
    Dim DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable
    Dim RowTemDetalle As DataRow
    Dim rowTempCredito As DataRow
    Dim iOpcEx1 As Integer = 0
    ''' <summary>
    ''' Gate for CambiaEtiqueta. It is 0 while Load fills the combos and 1 afterwards, so labels
    ''' only change on selections made once the form is ready.
    ''' </summary>
    Dim iOpcCbos As Integer = 0

    Dim iSelectTab As Integer
    ''' <summary>
    ''' Right-aligns the amount columns, centres the status and last-modified columns, and sets the
    ''' grid font. It is called once from Load, before any rows exist.
    ''' </summary>
    Private Sub FormateaGrid()

        Grid.Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmMovtosDiariosAlmacen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The profile is compared after trimming and upper-casing. Only the "INCLUYENTE" profile
        ' passes the form name and the four action buttons to VOficina.EvaluarAcciones; any other
        ' profile leaves the buttons as designed.
        If UCase(Trim(NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Me.Name, Me.cmdNuevo, Me.cmdModificar, Me.cmdConsultar, Me.cmdEliminar)
        End If

        FormateaGrid()


        ' Combo events fired during filling reach CambiaEtiqueta, which ignores them while this
        ' flag is 0.
        iOpcCbos = 0
        Conexiones.pubRellenarCboSucursales(CboSucursal, False)
        Conexiones.pubRellenarCboSucursales(cboSucursal1, True)

        ' The four codes in this list are the same Entrada_Salida values that RellenaGrid uses to
        ' colour the type cell.
        Conexiones.CargaTipoMovimientosAlmacen(cboTipoMovimientoConsulta, MdiPrincipal.CboEmpresas.Text, CboSucursal.Text, "E','S','TS','TE", True, "")

        CboEstatusConsulta.SelectedIndex = 0
        CboSucursal.SelectedIndex = 0
        cboTipoMovimientoConsulta.SelectedValue = "0"

        ' Set the flag before the explicit CambiaEtiqueta call, so the labels match the initial
        ' movement type.
        iOpcCbos = 1

        CambiaEtiqueta()
    End Sub
    ''' <summary>
    ''' The tab takes the form height minus the action frame, and the grid takes the tab height
    ''' minus the query frame, each with a 40-pixel margin. Any error while setting these heights is
    ''' skipped by the Resume Next.
    ''' </summary>
    Private Sub frmMovtosDiariosAlmacen_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub


    ''' <summary>
    ''' Enables the list-level buttons; DesActivaAcciones below is its exact counterpart.
    ''' </summary>
    Private Sub ActivaAcciones()

        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub
    ''' <summary>
    ''' Enables the confirm/cancel pair; DesActivaOpciones is its counterpart.
    ''' </summary>
    Private Sub ActivaOpciones()

        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True

    End Sub
    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False
        BtnExportarAExcel.Enabled = False

    End Sub
    Private Sub DesActivaOpciones()

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False

    End Sub
    ''' <summary>
    ''' Runs the query again with whatever filters are currently on screen.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Returns the query text and, as a side effect, adds every parameter it references to the
    ''' caller's list; the caller must bind that list to the command. The inner joins return one row
    ''' per detail line. A movement with no detail lines, or whose article or operation type has no
    ''' match, does not appear. Filters take precedence in this order: order number, then movement
    ''' number, then the branch/date/type/provider combination. The first two ignore the date range
    ''' entirely.
    ''' </summary>
    Private Function EstableceSql(Parametros As List(Of SqlParameter)) As String
        Dim Sql As String

        Dim iNumFiltros As Integer = 0

        Sql = ""

        Sql = Sql + " SELECT M.id_sucursal, M.movimiento, coalesce(M.TipoFactura,'') as MovimientoOrigen,"
        Sql = Sql + " coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen, "
        Sql = Sql + " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        ' Takes the first provider row with that key; if none matches, the value is NULL, which
        ' RellenaGrid checks with IsDBNull.
        Sql = Sql + " (Select Top 1 nombre from proveedores where proveedor = M.proveedor) as NomProveedor,"
        Sql = Sql + " coalesce(M.coment1,'') as Concepto,"
        Sql = Sql + " coalesce(M.coment1,'') as Referencia,"
        Sql = Sql + " coalesce(M.id_sucursal1,'') as Id_Sucursal1,"
        Sql = Sql + " coalesce(M.movimiento1,'') as movimiento1,"

        Sql = Sql + " MD.renglon, "
        Sql = Sql + " A.articulo, "
        Sql = Sql + " A.nombre, "
        Sql = Sql + " A.unidadvta, MD.cantidad,"
        Sql = Sql + " coalesce(MD.costoneto,0)  as costo,"
        Sql = Sql + " coalesce(MD.costoneto,0) * MD.cantidad as Importe, "
        Sql = Sql + " MD.iva, "
        ' Tax is forced to 0 when the net cost is zero or negative, otherwise it is Importe times
        ' iva/100. For example, costoneto 10 and cantidad 3 give Importe 30, and Subtotal is that
        ' 30 plus the tax.
        Sql = Sql + " case when coalesce(MD.costoneto,0) <=0 then 0 else ((coalesce(MD.costoneto,0) * MD.cantidad) * (MD.iva/100)) end as Impuesto,"
        ' Discount columns are constant 0, so Subtotal never has a discount subtracted.
        Sql = Sql + " 0 as PorcDscto, 0 as Descuento,"
        Sql = Sql + " (coalesce(MD.costoneto,0)  * MD.cantidad)  + (case when coalesce(MD.costoneto,0) <=0 then 0 else ((coalesce(MD.costoneto,0) * MD.cantidad) * (MD.iva/100)) end)   as Subtotal,"
        Sql = Sql + " Coalesce(MD.Poliza,'') as Poliza,Coalesce(MD.CPoliza,'') as PolizaCanc,"
        Sql = Sql + " MD.fum,MD.id_usuario, "
        Sql = Sql + " O.Entrada_Salida "
        Sql = Sql + " FROM movtosinvent M"
        Sql = Sql + " INNER JOIN movtosinventdet MD on M.movimiento=MD.movimiento "
        Sql = Sql + " INNER JOIN alm.Articulos A on A.Articulo=MD.articulo "
        ' The operation type is matched within the same company and branch as the movement, and it
        ' supplies the Entrada_Salida code used for colouring.
        Sql = Sql + " INNER JOIN operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "


        Sql = Sql + " WHERE M.id_empresa = @Id_Empresa"
        ' The company filter is applied on every path, whichever other filters follow.
        Parametros.Add(New SqlParameter("@Id_Empresa", NetVariables.Glb_Id_Empresa.Trim()))

        ' A non-blank order number wins over every other filter; the movement number is used only
        ' when the order box is blank.
        If txtOcConsulta.Text.Trim.Length > 0 Then
            Sql = Sql + " And M.Pedido1= @Pedido1"
            Parametros.Add(New SqlParameter("@Pedido1", txtOcConsulta.Text.Trim()))
        ElseIf txtMovimientoConsulta.Text.Trim.Length > 0 Then
            Sql = Sql + " And M.Movimiento= @Movimiento"
            Parametros.Add(New SqlParameter("@Movimiento", txtMovimientoConsulta.Text.Trim()))
        Else
            If cboTipoMovimientoConsulta.SelectedValue = "TRAENV" Or cboTipoMovimientoConsulta.SelectedValue = "TRAREC" Then
                Sql = Sql + " And M.Id_sucursal   = @Id_Sucursal"
                Parametros.Add(New SqlParameter("@Id_Sucursal", CboSucursal.Text.Trim()))
                If cboSucursal1.Text <> "" And cboSucursal1.Text <> "TODAS" And cboSucursal1.Text <> "TODOS" Then
                    Sql = Sql + " And M.Id_sucursal1   = @Id_Sucursal1"
                    Parametros.Add(New SqlParameter("@Id_Sucursal1", cboSucursal1.Text.Trim()))
                End If
            Else
                Sql = Sql + " And M.Id_sucursal   = @Id_Sucursal"
                Parametros.Add(New SqlParameter("@Id_Sucursal", CboSucursal.Text.Trim()))
            End If
            ' The range covers whole days, from midnight of the start date up to, but not including,
            ' midnight after the end date.
            Sql = Sql + " And M.Fecha >= '" + Format(DpFechaIni.Value, "yyyy/MM/dd") + " 00:00:00'"
            Sql = Sql + " And M.Fecha < '" + Format(DpFechaFin.Value.AddDays(1), "yyyy/MM/dd") + " 00:00:00'"
            ' "All" is detected from the displayed text, but the filter uses SelectedValue.
            ' Concatenating with "" turns a Nothing value into an empty string.
            If cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODOS" And cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODAS" Then
                Sql = Sql + " And M.Tipo = @Tipo"
                Parametros.Add(New SqlParameter("@Tipo", "" & cboTipoMovimientoConsulta.SelectedValue))
            End If
            If txtProveedorConsulta.Text.Trim.Length > 0 Then
                Sql = Sql + " And M.Proveedor = @Proveedor"
                Parametros.Add(New SqlParameter("@Proveedor", txtProveedorConsulta.Text))

            End If
        End If
        ' Rows are sorted by date and then by line number, so lines of movements with the same
        ' Fecha value come out interleaved by line number.
        Sql = Sql + "  Order By M.Fecha,Md.Renglon "
        Return Sql
    End Function
    ''' <summary>
    ''' Clears and refills the grid from EstableceSql's query. On any error it jumps to L0, which
    ''' restores the cursor, closes the reader if one was opened and shows the message. Rows added
    ''' before the error stay in the grid.
    ''' </summary>
    Public Sub RellenaGrid()

        On Error GoTo L0
        Dim Sql As String = ""
        Dim iRenglones As Integer
        Dim Reg As Integer = 0
        Dim Parametros As New List(Of SqlParameter)

        Sql = EstableceSql(Parametros)

        Dim Cmd As New SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Cmd.Parameters.AddRange(Parametros.ToArray())

        ' The reader occupies the shared connection until it is closed, either at the end of this
        ' method or in L0.
        Dim Rs As SqlDataReader = Cmd.ExecuteReader

        iRenglones = 0

        Cursor = Cursors.WaitCursor

        'Limpiamos el grid
        Grid.Rows.Clear()

        ' The row count is not known in advance, so the bar grows as rows arrive. After n rows,
        ' Reg, Value and Maximum all equal n. At the top of the next pass Value is set to Reg,
        ' which never exceeds Maximum.
        Barra.Value = 0


        If Rs.HasRows Then
            While Rs.Read()

                Barra.Value = Reg

                ' Values are passed by position, so their order must match the grid's column
                ' order: 27 values for 27 columns. NomProveedor is the only value checked for
                ' DBNull, because its subquery may find no provider.
                Grid.Rows.Add(Trim(Rs!Id_Sucursal), Trim(Rs!Movimiento), Trim(Rs!Id_Sucursal1), Trim(Rs!Movimiento1), Trim(Rs!MovimientoOrigen), Trim(Rs!FolioOrigen), Trim(Rs!MovimientoAlmacen), Trim(Rs!FolioAlmacen), Trim(Rs!Estatus), Format(Rs!Fecha, "dd/MM/yyyy"), Trim(Rs!Proveedor), IIf(Not IsDBNull(Rs!NomProveedor), Rs!NomProveedor, ""), Trim(Rs!Concepto), Trim(Rs!Renglon), Trim(Rs!Articulo), Trim(Rs!Nombre), Trim(Rs!UnidadVta), FormatNumber(Rs!Cantidad, 2), FormatNumber(Rs!Costo, 2), FormatNumber(Rs!Iva, 2), FormatNumber(Rs!Impuesto, 2), FormatNumber(Rs!Importe, 2), FormatNumber(Rs!Subtotal, 2), Trim(Rs!Poliza), Trim(Rs!PolizaCanc), Format(Rs!Fum, "dd/MM/yyyy HH:mm:ss"), Trim(Rs!id_Usuario))

                ' Row colours depend on the trimmed, upper-cased status. A status other than these
                ' four keeps the grid's default style.
                If Trim(Rs!Estatus).ToString.ToUpper = "CAPTURA" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(Rs!Estatus).ToString.ToUpper = "ACTUALIZAD" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(Rs!Estatus).ToString.ToUpper = "NORMAL" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(Rs!Estatus).ToString.ToUpper = "CANCELADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Black
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                End If
                ' Only the type cell is coloured by the operation's entry/exit code; rows with
                ' other codes keep the row colour in that cell.
                If Trim(Rs!Entrada_Salida).ToString.ToUpper = "E" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightGoldenrodYellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue
                ElseIf Trim(Rs!Entrada_Salida).ToString.ToUpper = "S" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.White
                ElseIf Trim(Rs!Entrada_Salida).ToString.ToUpper = "TS" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black
                ElseIf Trim(Rs!Entrada_Salida).ToString.ToUpper = "TE" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Orange
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.White
                End If

                ' These fixed cell colours override the row colour set above, whatever the status.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.DarkBlue


                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursal").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursal").Style.ForeColor = Color.Black
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursal1").Style.BackColor = Color.LightSalmon
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursal1").Style.ForeColor = Color.Black
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento1").Style.BackColor = Color.LightSalmon
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento1").Style.ForeColor = Color.Black


                Reg = Reg + 1
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            End While
        End If
        Cursor = Cursors.Default
        ' Reg counts detail lines read, not distinct movements.
        Me.Text = My.Application.Info.ProductName + " (" + CStr(Reg) + ") Documentos Encontrados "
        Rs.Close()
        Rs = Nothing
        Cmd = Nothing
        Exit Sub
' Rs is Nothing here when the error happened before ExecuteReader returned.
L0:
        Cursor = Cursors.Default
        Cmd = Nothing
        If Not Rs Is Nothing Then Rs.Close()
        Rs = Nothing
        MsgBox(Err.Description, , "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then passes the grid as shown, filters and colours included, to
    ''' Exporta_a_Excel.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub CmdReporteResumido_Click(sender As Object, e As EventArgs) Handles CmdReporteResumido.Click

        GenerarReporte()
    End Sub
    ''' <summary>
    ''' Works on the current grid row. Only movement types RECPED and ENTRAD have a report, and both
    ''' use the same file. Header formula fields come from the EstableceSqlReporteMovtosAlmacen
    ''' query and detail rows from GeneraReporteMovtoAlmacen. The viewer is shown non-modally and
    ''' maximized.
    ''' </summary>
    Public Sub GenerarReporte()

        Dim iRenglon As Integer = 0

        Dim SqlMovto As String

        ' Guards against an empty grid or no current row, because both values below are read from
        ' that row.
        If Grid.Rows.Count < 1 OrElse Grid.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        iRenglon = Grid.CurrentRow.Index

        Dim dtMovtoReporte As DataTable


        ' CurrentCell and CurrentRow point to the same row, so strMov and the type come from the
        ' same detail line.
        Dim strMov As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim Movimiento As String


        Movimiento = Grid.Rows(iRenglon).Cells("ColTipoMovimiento").Value


        Select Case UCase(Movimiento)
            Case "RECPED"

                NombreReporteCrystal = "rptRecPed.rpt"

            Case "ENTRAD"

                NombreReporteCrystal = "rptRecPed.rpt"

            Case Else
                MsgBox("No Existe Reporte Para El Tipo de Movimiento : " + Trim(Movimiento), MsgBoxStyle.Information, "Reporte no Disponible")
                Exit Sub

        End Select


        ' Nothing is loaded or queried unless the user confirms.
        If MsgBox("Deseas Imprimir El Reporte del MOVIMIENTO : " + Trim(strMov), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de MOVIMIENTO : " + Trim(strMov)) = MsgBoxResult.Yes Then
            Dim NewFrm As New FrmReporte


            Reporte.Load(GlbRutaAccesoReportes + "\" + Glb_Modulo + "\" + NombreReporteCrystal)

            'Datos de la empresa
            DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim())
            ' Formula text must be a quoted literal, so it is wrapped in apostrophes, with any
            ' embedded apostrophes doubled where Replace is applied.
            Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
            Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"


            SqlMovto = EstableceSqlReporteMovtosAlmacen(Trim(strMov), Movimiento)

            Dim Cmd As New SqlCommand(SqlMovto, Glb_cnnServer)
            Dim rs As SqlDataReader = Cmd.ExecuteReader

            ' Each record overwrites the same fields, so with several rows the last one wins. With
            ' no rows, the fields keep what the report file defines.
            If rs.HasRows Then
                While rs.Read
                    Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Trim(rs!Tipo) & "'"

                    Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Trim(strMov) & "'"



                    Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Trim(rs!Folio) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(rs!Fecha, "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Trim(rs!Estatus) & "'"

                    Reporte.DataDefinition.FormulaFields("Pedido").Text = "'" & Trim(rs!OC) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaPedido").Text = "'" & Format((rs!FechaOC), "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("SolicitaPedido").Text = "'" & Trim(rs!SolicitaPedido) & "'"

                    Reporte.DataDefinition.FormulaFields("Comprador").Text = "'" & Trim(rs!Comprador) & "'"

                    Reporte.DataDefinition.FormulaFields("DoctoOrigen").Text = "'" & Trim(rs!DoctoOrigen) & "'"
                    Reporte.DataDefinition.FormulaFields("FolioDoctoOrigen").Text = "'" & Trim(rs!FolioDoctoOrigen) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaDoctoOrigen").Text = "'" & Trim(rs!FechaDoctoOrigen) & "'"

                    Reporte.DataDefinition.FormulaFields("Proveedor").Text = "'" & Replace(Trim(rs!Proveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("NombreProveedor").Text = "'" & Replace(Trim(rs!NombreProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("DireccionProveedor").Text = "'" & Replace(Trim(rs!DireccionProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ColoniaProveedor").Text = "'" & Replace(Trim(rs!ColoniaProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("MunicipioProveedor").Text = "'" & Replace(Trim(rs!CiudadProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("EstadoProveedor").Text = "'" & Replace(Trim(rs!EstadoProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("PaisProveedor").Text = "'" & Replace(Trim(rs!PaisProveedor), "'", "''") & "'"

                    Reporte.DataDefinition.FormulaFields("ReferenciaMovto").Text = "'" & Replace(Trim(rs!Referencia), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(rs!Coment1), "'", "''") & "'"

                    Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(rs!id_sucursal) & "'"
                    Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Trim(rs!id_Usuario) & "'"


                End While
            End If
            ' The reader must be closed before GeneraReporteMovtoAlmacen opens another one on the
            ' same shared connection.
            rs.Close()
            Cmd = Nothing
            rs = Nothing

            DtMovtoAlmacen = GeneraReporteMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Trim(strMov))

            Reporte.SetDataSource(DtMovtoAlmacen)

            NewFrm.Visor.ReportSource = Reporte
            NewFrm.WindowState = FormWindowState.Maximized
            NewFrm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Builds one typed report row per record of the detail query. Amounts are stored as text
    ''' formatted to two decimals. On any error it shows the message and returns the table emptied,
    ''' so the report still gets a data source.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(Id_Empresa As String, sMovimiento As String) As DataTable
        On Error GoTo L0
        Dim iRenglones As Integer
        Dim SqlMovto As String

        SqlMovto = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))


        Dim dtMovimiento As New dsAlmacen.RptMovtosAlmacenDataTable
        Dim Cmd As New SqlCommand(SqlMovto, Glb_cnnServer)
        Dim Rs As SqlDataReader = Cmd.ExecuteReader
        Dim Empresa As String


        ' The table is newly created, so this Clear starts it empty before any rows are added.
        dtMovimiento.Rows.Clear()
        If Rs.HasRows Then
            While Rs.Read


                ' Agregando datos del Articulo, precio y cantidad
                Dim dr As DataRow = dtMovimiento.NewRow()
                dr("TipoMovto") = Trim(Rs!Tipo)
                dr("Movimiento") = Trim(Rs!Movimiento)

                dr("Articulo") = Trim(Rs!Articulo)
                dr("Division") = Trim(Rs!Division)
                dr("Depto") = Trim(Rs!Depto)
                dr("Familia") = Trim(Rs!Familia)
                dr("Descripcion") = Trim(Rs!Nombre)
                dr("Pedida") = FormatNumber(Rs!Cantidad, 2)
                dr("Costo") = FormatNumber(Rs!Costo, 2)
                dr("SubTotal") = FormatNumber(Rs!Subtotal, 2)
                dr("Descuento") = FormatNumber(Rs!Descuento, 2)
                dr("ImpIva") = FormatNumber(Rs!Impuesto, 2)
                dr("Importe") = FormatNumber(Rs!Importe, 2)
                dr("Iva") = Trim(Rs!Iva)
                dr("PorcDescuento") = Trim(Rs!PorcDscto)

                dtMovimiento.Rows.Add(dr)
            End While
        End If
        Rs.Close()
        Cmd = Nothing
        Rs = Nothing

        Return dtMovimiento
' L0 sits after the Return, so the normal path never reaches it.
L0:
        Cmd = Nothing
        If Not Rs Is Nothing Then Rs.Close()
        Rs = Nothing
        dtMovimiento.Rows.Clear()
        MsgBox(Err.Description, , "Error ( GeneraReporteMovtoAlmacen ) ")
        Return dtMovimiento
    End Function
    ''' <summary>
    ''' Returns an empty string for every input.
    ''' </summary>
    Public Function SqlReportes(iOpt As Integer, sCveDocumento As String) As String
        Dim SqlStr As String = ""

        Return SqlStr
    End Function

    ''' <summary>
    ''' Text that is not numeric, including a blank box, clears both the key and the name. Otherwise
    ''' the name is looked up, and a provider whose global status does not start with "NORM" is
    ''' rejected: both boxes are cleared and focus returns to the key. Resume Next continues past
    ''' any error in these steps.
    ''' </summary>
    Private Sub txtProoveedorConsulta_LostFocus(sender As Object, e As EventArgs) Handles txtProveedorConsulta.LostFocus
        On Error Resume Next
        If Not IsNumeric(txtProveedorConsulta.Text) Then
            txtProveedorConsulta.Text = ""
            txtNomProveedorConsulta.Text = ""
            Exit Sub
        End If

        txtNomProveedorConsulta.Text = Conexiones.TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
        ' Hace la validación del proveedor
        If Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) <> "NORM" Then
            Beep()
            MsgBox("El Proveedor : " + Trim(txtProveedorConsulta.Text) + " - " + Trim(txtNomProveedorConsulta.Text) + " No Presenta un Estatus NORMAL", MsgBoxStyle.Critical, "Proveedor no Valido")
            txtProveedorConsulta.Text = ""
            txtNomProveedorConsulta.Text = ""
            txtProveedorConsulta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the selector modally, then copies the chosen key from Glb_Proveedor and looks up its
    ''' name. The status check runs later, when the key box loses focus.
    ''' </summary>
    Private Sub cmdBuscaProvConsulta_Click(sender As Object, e As EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        txtProveedorConsulta.Text = Glb_Proveedor
        txtNomProveedorConsulta.Text = Conexiones.TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
        txtProveedorConsulta.Focus()
    End Sub

    Private Sub cboTipoMovimientoConsulta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoMovimientoConsulta.SelectedIndexChanged

        CambiaEtiqueta()

    End Sub
    ''' <summary>
    ''' Runs only after Load has set the flag and only if the type combo has items. For TRAENV the
    ''' main branch combo is the sender and the second is the receiver; TRAREC swaps those roles.
    ''' Any other type hides the second combo, which matches EstableceSql ignoring it outside the
    ''' two transfer types.
    ''' </summary>
    Public Sub CambiaEtiqueta()
        If iOpcCbos = 1 Then
            If cboTipoMovimientoConsulta.Items.Count > 0 Then

                If cboTipoMovimientoConsulta.SelectedValue = "TRAENV" Then
                    lblSuc.Text = "Sucursal Envia"
                    lblSuc1.Text = "Sucursal Recibe"
                    cboSucursal1.Visible = True
                ElseIf cboTipoMovimientoConsulta.SelectedValue = "TRAREC" Then
                    lblSuc1.Text = "Sucursal Envia"
                    lblSuc.Text = "Sucursal Recibe"
                    cboSucursal1.Visible = True
                Else
                    lblSuc.Text = "Sucursal"
                    lblSuc1.Text = ""
                    cboSucursal1.Visible = False
                End If

            End If
        End If
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        On Error GoTo L0


        Dim iRow As Integer

        iRow = e.RowIndex

        ' A negative row index is a header click and is ignored.
        If iRow < 0 Then Exit Sub

        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then

            Dim sPoliza As String


            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If

            ' Lines with no accounting entry in the clicked column do nothing.
            If Trim(sPoliza) = "" Then Exit Sub

            ' The viewer is opened modally in query mode with the company and entry number.
            ' Afterwards its default instance is closed and set to Nothing, so the next click
            ' creates a fresh one.
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = sPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()

            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing

        End If

        Exit Sub

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error " + Err.Number.ToString)

    End Sub


    ''' <summary>
    ''' Clicking the button currently runs no code.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

    End Sub

    ''' <summary>
    ''' Clicking the button currently runs no code.
    ''' </summary>
    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

    End Sub
End Class
