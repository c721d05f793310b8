' Prints the return-to-supplier movement selected in the grid, and opens the accounting policy
' linked to a grid row. GenerarReporte reads the movement key and type from the current row and
' asks for confirmation. It then loads the report file and fills its header formula fields from
' global company values and from one query. Finally it binds the detail rows that
' GeneraReporteMovtoAlmacen reads with a second query. Both queries run one after the other on the
' shared Glb_cnnServer connection, and each reader is closed before the next one opens. Clicking a
' policy cell passes its folio to frmVerCtbPoliza, which is shown modally in consult mode.
Imports System.Data.SqlClient

Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    'Reporte del Movimiento

#Region "Reporte"
    Public Sub GenerarReporte()

        ' An empty grid or a grid with no current row stops here with a message, so the row
        ' lookups below never index a missing row.
        If Grid.Rows.Count < 1 OrElse Grid.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        Dim Fila As Integer = Grid.CurrentRow.Index

        ' The movement key is kept in MovimientoDevPro because it is reused for the confirmation
        ' text, the header field and the detail query.
        MovimientoDevPro = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim TipoMovimiento As String = Grid.Rows(Fila).Cells("ColTipoMovimiento").Value

        ' The report file name depends on the global prefix, so each prefix selects its own
        ' layout, which is loaded from the reports path plus the module folder.
        NetVariables.NombreReporteCrystal = "rptDevpro_" & NetVariables.Glb_Prefijo_Reporte & ".rpt"

        If MsgBox("Deseas Imprimir El Reporte del MOVIMIENTO : " & Trim(MovimientoDevPro),
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Generar Reporte de MOVIMIENTO : " & Trim(MovimientoDevPro)) = vbNo Then
            Exit Sub
        End If


        Dim ReporteB As New FrmReporte
        Reporte.Load(NetVariables.GlbRutaAccesoReportes & "\" & NetVariables.Glb_Modulo & "\" & NetVariables.NombreReporteCrystal)

        'Saca Datos del Reporte de la Empresa
        DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim)

        ' These fields read the company globals after DatosEmpresa runs. Each text value is
        ' wrapped in single quotes with inner quotes doubled, so it becomes a formula string
        ' literal; for example A'B becomes 'A''B'.
        Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(NetVariables.GLb_NombreEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(NetVariables.Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(NetVariables.Glb_DomicilioEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(NetVariables.Glb_Rfc_Empresa) & "'"
        Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(NetVariables.Glb_TelefonoEmpresa) & "'"


        Dim Consulta As String
        ' The header query is built from the trimmed movement key and from the movement type taken
        ' from the same grid row.
        Consulta = EstableceSqlReporteMovtosAlmacen(Trim(MovimientoDevPro), TipoMovimiento)

        Dim Comando As New SqlCommand(Consulta, Glb_cnnServer)
        ' This reader is opened on the shared connection, and the Finally block closes it even if
        ' a field read fails. A SqlConnection without MARS allows only one open reader, so the
        ' detail query at 91 can run only after this close.
        Dim Dr As SqlDataReader = Comando.ExecuteReader()

        Try
        ' Every row rewrites the same formula fields, so if the query returns several rows the
        ' last one wins. If it returns none, the header fields from the query are left unset.
        If Dr.HasRows Then
            While Dr.Read
                Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Replace(Trim(Dr("Tipo")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Replace(Trim(MovimientoDevPro), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Replace(Trim(Dr("Folio")), "'", "''") & "'"
                ' Dates are sent as dd/MM/yyyy text literals rather than as date values.
                Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(Dr("Fecha"), "dd/MM/yyyy") & "'"
                Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Replace(Trim(Dr("Estatus")), "'", "''") & "'"

                Reporte.DataDefinition.FormulaFields("Pedido").Text = "'" & Replace(Trim(Dr("OC")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("FechaPedido").Text = "'" & Format(Dr("FechaOC"), "dd/MM/yyyy") & "'"
                Reporte.DataDefinition.FormulaFields("SolicitaPedido").Text = "'" & Replace(Trim(Dr("SolicitaPedido")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Comprador").Text = "'" & Replace(Trim(Dr("Comprador")), "'", "''") & "'"

                Reporte.DataDefinition.FormulaFields("DoctoOrigen").Text = "'" & Replace(Trim(Dr("DoctoOrigen")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("FolioDoctoOrigen").Text = "'" & Replace(Trim(Dr("FolioDoctoOrigen")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("FechaDoctoOrigen").Text = "'" & Replace(Trim(Dr("FechaDoctoOrigen")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("MovimientoRecPed").Text = "'" & Replace(Trim(Dr("MovimientoRecPed")), "'", "''") & "'"


                Reporte.DataDefinition.FormulaFields("Proveedor").Text = "'" & Replace(Trim(Dr("Proveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("NombreProveedor").Text = "'" & Replace(Trim(Dr("NombreProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("DireccionProveedor").Text = "'" & Replace(Trim(Dr("DireccionProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("ColoniaProveedor").Text = "'" & Replace(Trim(Dr("ColoniaProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("MunicipioProveedor").Text = "'" & Replace(Trim(Dr("CiudadProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("EstadoProveedor").Text = "'" & Replace(Trim(Dr("EstadoProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("PaisProveedor").Text = "'" & Replace(Trim(Dr("PaisProveedor")), "'", "''") & "'"

                Reporte.DataDefinition.FormulaFields("ReferenciaMovto").Text = "'" & Replace(Trim(Dr("Referencia")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(Dr("Coment1")), "'", "''") & "'"

                Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Replace(Trim(Dr("id_Usuario")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Replace(Trim(Dr("id_sucursal")), "'", "''") & "'"

            End While
        End If
        Finally
        Dr.Close()
        End Try
        Comando = Nothing
        Dr = Nothing

        ' The detail table is built only after the header reader is closed, and it is then bound
        ' as the report's data source.
        DtMovtoAlmacen = GeneraReporteMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Trim(MovimientoDevPro))

        Reporte.SetDataSource(DtMovtoAlmacen)
        ' The viewer form shows the filled report maximized and non-modally, so this method
        ' returns while the viewer stays open.
        ReporteB.Visor.ReportSource = Reporte
        ReporteB.WindowState = FormWindowState.Maximized
        ReporteB.Show()

    End Sub

    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable
        ' Any runtime error in the method jumps to L0, which returns an empty table instead of
        ' raising the error.
        On Error GoTo L0

        Dim Consulta As String
        Consulta = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))

        Dim DtMovtoAlmDetalle As New dsAlmacen.RptMovtosAlmacenDataTable

        Dim Comando As New SqlCommand(Consulta, Glb_cnnServer)
        Dim Dr As SqlDataReader = Comando.ExecuteReader()
        ' The table is cleared first, so its rows are exactly the rows this query returned.
        DtMovtoAlmDetalle.Rows.Clear()

        If Dr.HasRows Then
            While Dr.Read
                Dim Dr_MovtoAlmacen As DataRow = DtMovtoAlmDetalle.NewRow
                Dr_MovtoAlmacen("TipoMovto") = Trim(Dr("Tipo"))
                Dr_MovtoAlmacen("Movimiento") = Trim(Dr("Movimiento"))
                Dr_MovtoAlmacen("Articulo") = Trim(Dr("Articulo"))
                Dr_MovtoAlmacen("Division") = Trim(Dr("Division"))
                Dr_MovtoAlmacen("Depto") = Trim(Dr("Depto"))
                Dr_MovtoAlmacen("Familia") = Trim(Dr("Familia"))
                Dr_MovtoAlmacen("Descripcion") = Trim(Dr("nombre"))
                ' Amounts are stored as text with two decimals under the regional settings; for
                ' example 1234.5 becomes 1,234.50 with comma grouping.
                Dr_MovtoAlmacen("Pedida") = FormatNumber(Dr("Cantidad"), 2)
                Dr_MovtoAlmacen("Costo") = FormatNumber(Dr("Costo"), 2)
                Dr_MovtoAlmacen("SubTotal") = FormatNumber(Dr("SubTotal"), 2)
                Dr_MovtoAlmacen("Descuento") = FormatNumber(Dr("Descuento"), 2)
                Dr_MovtoAlmacen("ImpIva") = FormatNumber(Dr("Impuesto"), 2)
                Dr_MovtoAlmacen("Importe") = FormatNumber(Dr("Importe"), 2)
                Dr_MovtoAlmacen("Iva") = Trim(Dr("Iva"))
                Dr_MovtoAlmacen("PorcDescuento") = Trim(Dr("PorcDscto"))
                DtMovtoAlmDetalle.Rows.Add(Dr_MovtoAlmacen)
            End While
        End If
        Dr.Close()
        Comando = Nothing
        Dr = Nothing
        ' This return keeps the success path from falling into the error handler below.
        Return DtMovtoAlmDetalle
L0:
        Comando = Nothing
        ' The reader may not exist if the error came from building the query or running the
        ' command, so it is closed only when present.
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        DtMovtoAlmDetalle.Rows.Clear()
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteMovtoAlmacen ) ")

        Return DtMovtoAlmDetalle

    End Function

#End Region

#Region "Poliza"
    Private Sub Grid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick


        Dim Fila As Integer = e.RowIndex
        ' A RowIndex of -1 is the header row, which has no policy value.
        If Fila < 0 Then Exit Sub


        ' Column names are uppercased and trimmed before the match, so it is not case-sensitive;
        ' only the two policy columns react to clicks.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then
            Dim CPoliza As String

            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                ' The folio is read from the current cell's row, which the click has already moved
                ' to.
                CPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                CPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If

            ' Rows with a blank folio open nothing.
            If Trim(CPoliza) = "" Then Exit Sub
            frmVerCtbPoliza.CmbEmpresa.Text = NetVariables.Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = CPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            ' The viewer receives the company id, the folio and the consult action before it opens
            ' modally, and it is released once the dialog returns.
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If

    End Sub
#End Region


End Class
