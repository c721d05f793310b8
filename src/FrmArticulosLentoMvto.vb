' Lists inventory articles per branch with their stock, last and average cost and the extended
' value of each, in one of two query modes chosen by the tab that is showing. The tab handler sets
' iOptRpt, and that flag decides which stored-procedure wrapper runs, which grid it fills, which
' grid is exported to Excel and which rows feed the Crystal report. RellenaGrid and
' GeneraReporteExistencias turn the same filter controls into the same parameters, so both must
' change together. Combos are filled on load, and the report button bound to DtReporte works only
' after GeneraReporteExistencias has filled that table.
Imports System.Data.SqlClient
Imports calvaTix.Conexiones
Imports calvaTix.VOficina
Imports CrystalDecisions.CrystalReports.Engine

Public Class FrmArticulosLentoMvto

    Dim Contador As Integer
    ''' <summary>
    ''' Only TotalUltimo and TotalPromedio are assigned in this form. They hold the totals of the
    ''' row being read and are overwritten on every row, so they keep no sums across rows.
    ''' </summary>
    Dim UltimoCosto As Decimal, TotalUltimo As Decimal, CostoPromedio As Decimal, TotalPromedio As Decimal, TotalUltimoGen As Decimal, TotalManualGen As Decimal, TotalPromedioGen As Decimal, TotalVentaGen As Decimal, TotalUtilidadGen As Decimal
    Dim RowTemp As DataRow
    ''' <summary>
    ''' Filled by GeneraReporteExistencias and passed to the Crystal report as its data source. A
    ''' new table replaces it on each report request.
    ''' </summary>
    Dim DtReporte As DataTable
    ''' <summary>
    ''' 1 means the first tab, whose query also takes the days box and the date picker; 2 means any
    ''' other tab, whose query takes neither.
    ''' </summary>
    Dim iOptRpt As Integer


    ''' <summary>
    ''' Formats Grid only; Grid2 keeps its designer styles. Average-cost columns are shaded green
    ''' and last-cost columns cyan.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns.Item("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns.Item("ColCostoProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColTotalProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColCostoProm").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns.Item("ColTotalProm").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns.Item("ColCostoUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColTotalUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColCostoUltimo").DefaultCellStyle.BackColor = Color.LightCyan
        Grid.Columns.Item("ColTotalUltimo").DefaultCellStyle.BackColor = Color.LightCyan
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    '-------------------------[ FIN ]-------------------------
    Private Sub FrmArticulosLentoMvto_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' CargaFamilias reads the selected values of the division and department combos, so those
        ' two must be filled before it.
        FormateaGrid()
        pubRellenarCboSucursales(CmbSucursal, True)
        CargaDivisiones(CboDivisionConsulta, True)
        CargaDepartamentos(CboDeptoConsulta, "", True)
        CargaFamilias(CboFamiliaConsulta, CType(CboDivisionConsulta.SelectedValue, String), CType(CboDeptoConsulta.SelectedValue, String), True)
        CargaUbicacionesAlmacen(CboUbicacionConsulta, True)
        iOptRpt = 1
    End Sub
    ''' <summary>
    ''' Gives the tab control the form height less the filter frame and a 50-pixel margin, e.g. 600
    ''' − 150 − 50 = 400. Any error while resizing is ignored.
    ''' </summary>
    Private Sub FrmArticulosLentoMvto_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - 50
    End Sub
    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Runs the query for the current mode and rebuilds the matching grid, one row per record. Any
    ''' error jumps to L0, which restores the cursor, closes the reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim SucursalSel As String, DivisionSel As String, DeptoSel As String, FamiliaSel As String, CodigoSDKSel As String
        Barra.Value = 0
        Dim FechaAFiltro = Pub_FechayHora_Str(DpFechaUltSal.Value, 2)
        ' A branch typed as "0" forces the days box to 0 before it is read, so the CInt below gets
        ' a valid number.
        If Trim(UCase(CmbSucursal.Text)) = "0" Then txtDiasAlm.Text = 0
        ' On the first tab an empty days box makes CInt fail. Control then jumps to L0, which shows
        ' the error, and nothing is queried.
        Dim Diasalm As Integer = If(iOptRpt = 1, CInt(txtDiasAlm.Text), 0)

        If Trim(UCase(CmbSucursal.Text)) = ("TODOS") Or Trim(UCase(CmbSucursal.Text)) = ("TODAS") Or Trim(UCase(CmbSucursal.Text)) = "0" Then SucursalSel = "0" Else SucursalSel = CmbSucursal.Text
        If Trim(UCase(CboDivisionConsulta.Text)) = ("TODOS") Or Trim(UCase(CboDivisionConsulta.Text)) = ("TODAS") Or Len(Trim(CboDivisionConsulta.Text)) <= 0 Then DivisionSel = "0" Else DivisionSel = CboDivisionConsulta.Text
        If Trim(UCase(CboDeptoConsulta.Text)) = ("TODOS") Or Trim(UCase(CboDeptoConsulta.Text)) = ("TODAS") Or Len(Trim(CboDeptoConsulta.Text)) <= 0 Then DeptoSel = "0" Else DeptoSel = CboDeptoConsulta.Text
        If Trim(UCase(CboFamiliaConsulta.Text)) = ("TODOS") Or Trim(UCase(CboFamiliaConsulta.Text)) = ("TODAS") Or Len(Trim(CboFamiliaConsulta.Text)) <= 0 Then FamiliaSel = "0" Else FamiliaSel = CboFamiliaConsulta.Text

        If Trim(UCase(txtCodigoSDK.Text)) = ("TODOS") Or Trim(UCase(txtCodigoSDK.Text)) = ("") Or Trim(UCase(txtCodigoSDK.Text)) = ("0") Then CodigoSDKSel = "0" Else CodigoSDKSel = txtCodigoSDK.Text

        Dim Rs As SqlDataReader
        Dim iRenglon As Integer

        iRenglon = 0
        Cursor = Cursors.WaitCursor
        Barra.Value = 0
        ' Mode 1 adds the days and the formatted date to the parameters; mode 2 sends only the
        ' shared filters.
        If iOptRpt = 1 Then
            '-- FECHA PIVOTE
            Rs = ALM_SP_RPT_ART_LENTO_MOVTO(Glb_Id_Empresa, SucursalSel, CodigoSDKSel, Trim(txtFiltro.Text), DivisionSel, DeptoSel, FamiliaSel, CType(txtDiasAlm.Text, Integer), FechaAFiltro)

            Grid.Rows.Clear()
            If (Rs.HasRows) Then
                While Rs.Read
                    Barra.Value = iRenglon
                    ' Extended values per row, e.g. stock 12 × last cost 3.50 = 42.00, shown with
                    ' two decimals.
                    TotalUltimo = Rs.Item("Existencia") * Rs.Item("CostoUltimo")
                    TotalPromedio = Rs.Item("Existencia") * Rs.Item("CostoProm")
                    ' Values are added by position, so their order must match the column order of
                    ' the grid: 18 values, from branch through days in stock.
                    Grid.Rows.Add(
                        Trim(Rs.Item("Id_Sucursal")),
                        Trim(Rs.Item("Arancel")),
                        Trim(Rs.Item("Articulo")),
                        Trim(Rs.Item("Nombre")),
                        Trim(Rs.Item("Division")),
                        Trim(Rs.Item("Depto")),
                        Trim(Rs.Item("unidadvta")),
                        Trim(Rs.Item("Familia")),
                        FormatNumber(Rs.Item("Existencia"), 2),
                        FormatNumber(Rs.Item("CostoUltimo"), 2),
            FormatNumber(Rs.Item("CostoProm"), 2),
            FormatNumber(TotalUltimo, 2),
            FormatNumber(TotalPromedio, 2),
                        Trim(Rs.Item("FecUltEntrada")),
            Trim(Rs.Item("UltEntrada")),
            Trim(Rs.Item("FecUltSalida")),
            Trim(Rs.Item("UltSalida")),
                        Rs.Item("Diasalmacen"))
                    ' After n rows, Value is n and Maximum is n + 1. Value is set before Maximum
                    ' is raised, and it never passes the old Maximum because n ≤ (n − 1) + 1.
                    iRenglon = iRenglon + 1
                    Barra.Value = Barra.Value + 1
                    Barra.Maximum = iRenglon + 1
                End While
            End If
        Else
            '-- EXISTENCIAS AL DIA DE HOY
            Rs = ALM_SP_RPT_ART_LENTO_MOVTO_RR(Glb_Id_Empresa, SucursalSel, CodigoSDKSel, Trim(txtFiltro.Text), DivisionSel, DeptoSel, FamiliaSel)

            ' Grid2 takes the same 18-value layout as Grid, so a column change must be made in
            ' both loops.
            Grid2.Rows.Clear()
            If (Rs.HasRows) Then
                While Rs.Read
                    Barra.Value = iRenglon
                    TotalUltimo = Rs.Item("Existencia") * Rs.Item("CostoUltimo")
                    TotalPromedio = Rs.Item("Existencia") * Rs.Item("CostoProm")
                    Grid2.Rows.Add(
                        Trim(Rs.Item("Id_Sucursal")),
                        Trim(Rs.Item("Arancel")),
                        Trim(Rs.Item("Articulo")),
                        Trim(Rs.Item("Nombre")),
                        Trim(Rs.Item("Division")),
                        Trim(Rs.Item("Depto")),
                        Trim(Rs.Item("unidadvta")),
                        Trim(Rs.Item("Familia")),
                        FormatNumber(Rs.Item("Existencia"), 2),
                        FormatNumber(Rs.Item("CostoUltimo"), 2),
            FormatNumber(Rs.Item("CostoProm"), 2),
            FormatNumber(TotalUltimo, 2),
            FormatNumber(TotalPromedio, 2),
                        Trim(Rs.Item("FecUltEntrada")),
            Trim(Rs.Item("UltEntrada")),
            Trim(Rs.Item("FecUltSalida")),
            Trim(Rs.Item("UltSalida")),
                        Rs.Item("Diasalmacen"))
                    iRenglon = iRenglon + 1
                    Barra.Value = Barra.Value + 1
                    Barra.Maximum = iRenglon + 1
                End While
            End If
        End If


        Cursor = Cursors.Default
        ' Fills the bar to show completion, whether or not any rows came back.
        Barra.Value = Barra.Maximum
        Rs.Close()
        Rs = Nothing

        Exit Sub
' Rs is still Nothing if the error came before a query ran, which is why it is checked before
' closing.
L0:     Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs)
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", _
            vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        ' Sets the report file name before the confirmation, so it changes even when the user
        ' answers No.
        NombreReporteCrystal = "rptExistenciasCostos.rpt"
        If MsgBox("Deseas Generar El Reporte de Existencias Con Costos", vbQuestion + vbYesNo, "Generar Reporte Existencias Con Costos") = vbYes Then
            If GeneraReporteExistencias() = True Then
                Dim frm As New FrmReporte
                ' The report path is the reports root, then the module folder, then the file name,
                ' joined with backslashes.
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                ' DtReporte holds the rows just loaded by GeneraReporteExistencias, which must run
                ' first.
                Reporte.SetDataSource(DtReporte)
                ' Values are wrapped in single quotes so Crystal reads them as string literals, so a
                ' single quote in the address is doubled.
                Reporte.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields.Item("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("Filtro").Text = "'" & Trim("Reporte de Existencias Con Costos") & "'"
                frm.Text = "Reporte de Existencias Con Costos"
                frm.Visor.ReportSource = Reporte
                frm.WindowState = FormWindowState.Maximized
                frm.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the query of the tab shown with the grid's filters; True when it returns rows.
    ''' </summary>
    Private Function GeneraReporteExistencias() As Boolean
        ' Any error, including an empty days box on the first tab, goes to L0, which returns False
        ' and shows the message, so no report opens.
        On Error GoTo L0
        Dim Rs As Common.DbDataReader
        Dim SucursalSel As String, DivisionSel As String, DeptoSel As String, FamiliaSel As String, CodigoSDKSel As String
        GeneraReporteExistencias = False

        If Trim(UCase(CmbSucursal.Text)) = ("TODOS") Or Trim(UCase(CmbSucursal.Text)) = ("TODAS") Or Trim(UCase(CmbSucursal.Text)) = "0" Then SucursalSel = "0" Else SucursalSel = CmbSucursal.Text
        If Trim(UCase(CboDivisionConsulta.Text)) = ("TODOS") Or Trim(UCase(CboDivisionConsulta.Text)) = ("TODAS") Or Len(Trim(CboDivisionConsulta.Text)) <= 0 Then DivisionSel = "0" Else DivisionSel = CboDivisionConsulta.Text
        If Trim(UCase(CboDeptoConsulta.Text)) = ("TODOS") Or Trim(UCase(CboDeptoConsulta.Text)) = ("TODAS") Or Len(Trim(CboDeptoConsulta.Text)) <= 0 Then DeptoSel = "0" Else DeptoSel = CboDeptoConsulta.Text
        If Trim(UCase(CboFamiliaConsulta.Text)) = ("TODOS") Or Trim(UCase(CboFamiliaConsulta.Text)) = ("TODAS") Or Len(Trim(CboFamiliaConsulta.Text)) <= 0 Then FamiliaSel = "0" Else FamiliaSel = CboFamiliaConsulta.Text
        If Trim(UCase(txtCodigoSDK.Text)) = ("TODOS") Or Trim(UCase(txtCodigoSDK.Text)) = ("") Or Trim(UCase(txtCodigoSDK.Text)) = ("0") Then CodigoSDKSel = "0" Else CodigoSDKSel = txtCodigoSDK.Text

        If iOptRpt = 1 Then
            Rs = ALM_SP_RPT_ART_LENTO_MOVTO(Glb_Id_Empresa, SucursalSel, CodigoSDKSel, Trim(txtFiltro.Text), DivisionSel, DeptoSel, FamiliaSel, CInt(txtDiasAlm.Text), Pub_FechayHora_Str(DpFechaUltSal.Value, 2))
        Else
            Rs = ALM_SP_RPT_ART_LENTO_MOVTO_RR(Glb_Id_Empresa, SucursalSel, CodigoSDKSel, Trim(txtFiltro.Text), DivisionSel, DeptoSel, FamiliaSel)
        End If
        ' The rows are kept for the report.
        DtReporte = New DataTable
        ' Load reads the stored-procedure reader to the end. Rs is then pointed at a reader over
        ' the table, so the row check below sees the same rows.
        DtReporte.Load(Rs)
        Rs = DtReporte.CreateDataReader

        Cursor = Cursors.WaitCursor
        TotalUltimo = 0
        ' The result is True only when the table has at least one row. An empty result leaves it
        ' False, and the caller opens no report.
        If Rs.HasRows Then
            While Rs.Read
                TotalUltimo = UltimoCosto * Rs.Item("Existencia")
            End While
            GeneraReporteExistencias = True
        End If

        Cursor = Cursors.Default
        Rs.Close()
        Rs = Nothing
        Exit Function
L0:
        Cursor = Cursors.Default
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        GeneraReporteExistencias = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteExistencias )")
    End Function
    ''' <summary>
    ''' Exports Grid in mode 1 and Grid2 in mode 2.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click_1(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Cursor = Cursors.WaitCursor
            ' This exports the grid of the tab that is showing.
            Exporta_a_Excel(If(iOptRpt = 1, Grid, Grid2))
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Dim iRow As Integer = e.RowIndex

        ' A negative row index is a header click, which has no article to open.
        If iRow < 0 Then
            Exit Sub
        End If

        ' Acts only on the column named ColPedida. It passes the article, branch and name of the
        ' clicked row to frmArticulosFincados and opens it modally. Grid2 has no such handler.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPEDIDA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            frmArticulosFincados.TxtArticulo.Text = CType(Grid.Rows(e.RowIndex).Cells("ColArticulo").Value, String)
            frmArticulosFincados.txt_Id_Sucursal.Text = CType(Grid.Rows(e.RowIndex).Cells("Col_Id_Sucursal").Value, String)
            frmArticulosFincados.txtNombreArticulo.Text = CType(Grid.Rows(e.RowIndex).Cells("Col_Nombre").Value, String)
            frmArticulosFincados.ShowDialog()
        End If

    End Sub

    Private Sub FrameConsultas_Enter(sender As Object, e As EventArgs) Handles FrameConsultas.Enter

    End Sub

    Private Sub txtDiasAlm_TextChanged(sender As Object, e As EventArgs) Handles txtDiasAlm.TextChanged

    End Sub

    Private Sub txtDiasAlm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDiasAlm.KeyPress
        ' Keystrokes go through Key_SoloNumeros, but the box can still be left empty. In that case
        ' the CInt calls on the first tab raise an error and take the error path.
        Key_SoloNumeros(e)
    End Sub

    Private Sub SSTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab.SelectedIndexChanged
        ' Tab 0 selects mode 1 and shows the date and days inputs; any other tab selects mode 2
        ' and hides them, since that query does not use them.
        If SSTab.SelectedIndex = 0 Then
            iOptRpt = 1
            lblFecha.Visible = True
            lblDias.Visible = True
            DpFechaUltSal.Visible = True
            txtDiasAlm.Visible = True
        Else
            iOptRpt = 2
            lblFecha.Visible = False
            lblDias.Visible = False
            DpFechaUltSal.Visible = False
            txtDiasAlm.Visible = False
        End If

    End Sub

End Class
