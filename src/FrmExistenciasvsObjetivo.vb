' Compares stock on hand with critical and suggested inventory levels for a chosen week, shown in
' a grid and a three-series chart, with a drill-down from branches to SKUs and an export to Excel.
' Every query sends the same stored procedure name, week and type flags through
' GeneralNivelesInventario.GetConsultaSP; the three calls differ only in @Sucursal ("NA" for the
' branch search, a branch value for the drill-down, "T" for export). The field nivel is shared
' between search and double-click: btnBuscar_Click sets it to 0, and a double-click drills down
' only while it is 0.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class FrmExistenciasvsObjetivo
    ''' <summary>
    ''' 0 while the grid lists branches, 1 after a drill-down into SKUs; further double-clicks do
    ''' nothing until a new branch search resets it.
    ''' </summary>
    Dim nivel As Integer = 0
    ''' <summary>
    ''' One helper instance serves all three queries and the Excel export.
    ''' </summary>
    Private _consultasNivelesInventario As New GeneralNivelesInventario()

    Private Sub FrmExistenciasvsObjetivo_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub dtp_Semana_ValueChanged(sender As Object, e As EventArgs) Handles dtp_Semana.ValueChanged
        ' Moves any chosen date forward to the next Saturday, so @SemanaSeleccionada is always a
        ' Saturday; picking a Wednesday adds one day three times.
        If dtp_Semana.Value.DayOfWeek <> DayOfWeek.Saturday Then
            Dim fechaAjustada As Date = dtp_Semana.Value
            While fechaAjustada.DayOfWeek <> DayOfWeek.Saturday

                fechaAjustada = fechaAjustada.AddDays(1)

            End While

            ' Setting Value raises ValueChanged again, but the date is now a Saturday, so the If
            ' is skipped and the handler does not recurse further.
            dtp_Semana.Value = fechaAjustada
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        Try


            ' Variables
            Dim Consulta As Dictionary(Of String, Object)
            Dim dt As DataTable

            ' Returns to branch level, so double-click can drill down again after this search.
            nivel = 0
            ' The grid is emptied before querying, so no earlier rows remain if the query fails or
            ' returns nothing.
            Me.dgv_Sucursales.DataSource = Nothing
            Me.dgv_Sucursales.Rows.Clear()


            ' Parámetros del procedimiento
            Consulta = New Dictionary(Of String, Object)
            Consulta.Add("nameProcedure", "dbo.spr_reporteInventariosMinimo")
            Consulta.Add("@SemanaSeleccionada", dtp_Semana.Value)
            ' Each ABC type sends its letter when its box is checked and "-" otherwise, so all
            ' three parameters are always present.
            Consulta.Add("@TipoA", IIf(chk_A.Checked, "A", "-"))
            Consulta.Add("@TipoB", IIf(chk_B.Checked, "B", "-"))
            Consulta.Add("@TipoC", IIf(chk_C.Checked, "C", "-"))
            Consulta.Add("@Sucursal", "NA")

            dt = _consultasNivelesInventario.GetConsultaSP(Consulta)

            ' Binding the table raises DataBindingComplete, which formats the columns and resizes
            ' the split panel.
            If dt.Rows.Count > 0 Then
                Me.dgv_Sucursales.DataSource = dt
                ' Points are cleared first, so each search replaces the chart instead of adding to
                ' it.
                Me.chart_DashBorad.Series("Existencias").Points.Clear()
                Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
                Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()

                For Each row As DataRow In dt.Rows
                    Dim sucursal As String = row("Sucursal").ToString()
                    Dim existencias As Double = Convert.ToDouble(row("Existencias"))
                    Dim invCritico As Double = Convert.ToDouble(row("Inventario Critico"))
                    Dim invSugerido As Double = Convert.ToDouble(row("Inventario Sugerido"))

                    chart_DashBorad.Series("Existencias").Points.AddXY(sucursal, existencias)
                    chart_DashBorad.Series("Inv Critico").Points.AddXY(sucursal, invCritico)
                    chart_DashBorad.Series("Inv Sugerido").Points.AddXY(sucursal, invSugerido)
                Next

                ' Tooltips de las series
                chart_DashBorad.Series("Existencias").ToolTip = "Sucursal: #AXISLABEL\nExistencias: #VALY{N2}"
                ' #AXISLABEL and #VALY{N2} are chart keywords filled in per point with the
                ' category label and the Y value to two decimals.
                chart_DashBorad.Series("Inv Critico").ToolTip = "Sucursal: #AXISLABEL\nInv. Critico: #VALY{N2}"
                chart_DashBorad.Series("Inv Sugerido").ToolTip = "Sucursal: #AXISLABEL\nInv. Sugerido: #VALY{N2}"
                ' Ajustes adicionales para mejorar visualización:
                Dim area = chart_DashBorad.ChartAreas(0)

                area.AxisX.Interval = 1     ' Mostrar cada punto
                ' An interval of 1 gives every branch its own label, and the vertical angle keeps
                ' long names from overlapping.
                area.AxisX.LabelStyle.Angle = -90
                area.AxisX.MajorGrid.Enabled = False
                area.AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Else
                ' Sin datos
                Me.dgv_Sucursales.DataSource = Nothing
                ' An empty result leaves both the grid and the chart blank rather than showing the
                ' previous search.
                Me.dgv_Sucursales.Rows.Clear()
                Me.chart_DashBorad.Series("Existencias").Points.Clear()
                Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
                Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()
            End If
        Catch ex As Exception
            ' Manejo de errores
            Me.chart_DashBorad.Series("Existencias").Points.Clear()
            Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
            Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()
            Me.dgv_Sucursales.DataSource = Nothing
            Me.dgv_Sucursales.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try

    End Sub

    ' Formatea las columnas y ajusta el divisor al ancho de la tabla
    Private Sub dgv_Sucursales_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgv_Sucursales.DataBindingComplete
        ' Binding to Nothing also raises this event with no columns; exiting here keeps the
        ' lookups below from running on an empty grid.
        If Me.dgv_Sucursales.Columns.Count = 0 Then Exit Sub
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' The branch search and the drill-down both rebind this grid, so both results need these
        ' column names.
        dgv.Columns("Existencias").DefaultCellStyle.Format = "N0"
        dgv.Columns("Inventario Sugerido").DefaultCellStyle.Format = "N0"
        ' The backslash makes % a literal sign, so the value is not multiplied by 100: 45.3 shows
        ' as "45%".
        dgv.Columns("% Sugerido").DefaultCellStyle.Format = "#,##0\%"
        dgv.Columns("Inventario Critico").DefaultCellStyle.Format = "N0"
        dgv.Columns("% Critico").DefaultCellStyle.Format = "#,##0\%"

        ' Calcular el ancho total de las columnas visibles
        Dim totalwidth As Integer = Me.dgv_Sucursales.RowHeadersWidth  ' Inicializar con el ancho del encabezado de fila

        For Each cell As DataGridViewColumn In Me.dgv_Sucursales.Columns
            If cell.Visible Then
                totalwidth += cell.Width
            End If
        Next

        ' The splitter is placed 20 pixels short of the visible width; for example, a 41-pixel row
        ' header plus columns of 100 and 80 gives 221, so the distance becomes 201.
        totalwidth -= 20

        Me.SplitContainer1.SplitterDistance = totalwidth
    End Sub

    ''' <summary>
    ''' Reruns the branch search, which also brings the grid back from the SKU view.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The handler never reads its sender or event arguments, so passing Nothing is enough.
        Call btnBuscar_Click(Nothing, Nothing)
    End Sub

    Private Sub dgv_Sucursales_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Sucursales.CellDoubleClick
        ' Clicks on the column header have a RowIndex of -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If nivel = 0 Then
            ' Reads the branch from the first cell of the row, so the branch column is expected to
            ' come first in the summary result.
            nivelASKU(Me.dgv_Sucursales.Rows(e.RowIndex).Cells(0).Value.ToString())
            nivel = 1
        End If


    End Sub


    ''' <summary>
    ''' Repeats the branch search for a single branch, charting by the "SKU" column instead of
    ''' "Sucursal". It leaves nivel unchanged; the caller sets it.
    ''' </summary>
    Private Sub nivelASKU(Sucursal As String)
        Try
            ' Variables
            Dim Consulta As Dictionary(Of String, Object)
            Dim dt As DataTable

            Me.dgv_Sucursales.DataSource = Nothing
            Me.dgv_Sucursales.Rows.Clear()

            ' Parámetros del procedimiento
            Consulta = New Dictionary(Of String, Object)
            Consulta.Add("nameProcedure", "dbo.spr_reporteInventariosMinimo")
            Consulta.Add("@SemanaSeleccionada", dtp_Semana.Value)
            Consulta.Add("@TipoA", IIf(chk_A.Checked, "A", "-"))
            Consulta.Add("@TipoB", IIf(chk_B.Checked, "B", "-"))
            Consulta.Add("@TipoC", IIf(chk_C.Checked, "C", "-"))
            ' The only parameter that differs from the branch search is the branch taken from the
            ' double-clicked row.
            Consulta.Add("@Sucursal", Sucursal)

            dt = _consultasNivelesInventario.GetConsultaSP(Consulta)

            If dt.Rows.Count > 0 Then
                Me.dgv_Sucursales.DataSource = dt
                Me.chart_DashBorad.Series("Existencias").Points.Clear()
                Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
                Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()

                For Each row As DataRow In dt.Rows
                    ' SKUs become the X-axis categories, so each SKU gets one point in every
                    ' series.
                    Dim sku As String = row("SKU").ToString()
                    Dim existencias As Double = Convert.ToDouble(row("Existencias"))
                    Dim invCritico As Double = Convert.ToDouble(row("Inventario Critico"))
                    Dim invSugerido As Double = Convert.ToDouble(row("Inventario Sugerido"))

                    chart_DashBorad.Series("Existencias").Points.AddXY(sku, existencias)
                    chart_DashBorad.Series("Inv Critico").Points.AddXY(sku, invCritico)
                    chart_DashBorad.Series("Inv Sugerido").Points.AddXY(sku, invSugerido)
                Next

                ' Tooltips de las series
                chart_DashBorad.Series("Existencias").ToolTip = "SKU: #AXISLABEL\nExistencias: #VALY{N2}"
                chart_DashBorad.Series("Inv Critico").ToolTip = "SKU: #AXISLABEL\nInv. Critico: #VALY{N2}"
                chart_DashBorad.Series("Inv Sugerido").ToolTip = "SKU: #AXISLABEL\nInv. Sugerido: #VALY{N2}"

                ' Ajustes adicionales para mejorar visualización:
                Dim area = chart_DashBorad.ChartAreas(0)

                area.AxisX.Interval = 1     ' Mostrar cada punto
                area.AxisX.LabelStyle.Angle = -90
                area.AxisX.MajorGrid.Enabled = False
                area.AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Else
                ' Sin datos
                Me.dgv_Sucursales.DataSource = Nothing
                Me.dgv_Sucursales.Rows.Clear()
                Me.chart_DashBorad.Series("Existencias").Points.Clear()
                Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
                Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()
            End If
        Catch ex As Exception
            ' Manejo de errores
            Me.chart_DashBorad.Series("Existencias").Points.Clear()
            Me.chart_DashBorad.Series("Inv Critico").Points.Clear()
            Me.chart_DashBorad.Series("Inv Sugerido").Points.Clear()
            Me.dgv_Sucursales.DataSource = Nothing
            Me.dgv_Sucursales.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try


            ' Variables
            Dim Consulta As Dictionary(Of String, Object)
            Dim dt As DataTable

            Me.dgv_Exportar.DataSource = Nothing
            Me.dgv_Exportar.Rows.Clear()


            ' Parámetros del procedimiento
            Consulta = New Dictionary(Of String, Object)
            Consulta.Add("nameProcedure", "dbo.spr_reporteInventariosMinimo")
            Consulta.Add("@SemanaSeleccionada", dtp_Semana.Value)
            Consulta.Add("@TipoA", IIf(chk_A.Checked, "A", "-"))
            Consulta.Add("@TipoB", IIf(chk_B.Checked, "B", "-"))
            Consulta.Add("@TipoC", IIf(chk_C.Checked, "C", "-"))
            Consulta.Add("@Sucursal", "T")

            dt = _consultasNivelesInventario.GetConsultaSP(Consulta)

            If dt.Rows.Count > 0 Then
                Me.dgv_Exportar.DataSource = dt

                ' The export works from the bound grid and only runs when at least one row came
                ' back.
                _consultasNivelesInventario.ExportarGridAExcelConFormaTabla(Me.dgv_Exportar)
            Else
                ' Sin datos
                MsgBox("No se encontraron datos para la semana seleccionada.")
            End If
        Catch ex As Exception
            ' Manejo de errores
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub
End Class
