' Prepares a form that captures stock movement entries and lists existing ones in a grid. Load
' formats the grid, fills and preselects the combos while iOpcCbos is 0, sets it to 1, and then
' builds the columns of the in-memory detail table. Reset empties the capture fields and both
' detail tables, and the enable and disable helpers switch the buttons and the capture frame
' between browsing and editing. Resizing stretches the tab and both grids to the form height, and
' Refresh reloads the grid through RellenaGrid.
Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    Private WithEvents btnBuscaOC As System.Windows.Forms.Button
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents btnDesactualizar As System.Windows.Forms.Button
    Public WithEvents Label3 As Label

    ''' <summary>
    ''' Columns are looked up by name, so every listed column must already exist in Grid or the
    ''' lookup fails. Quantity and money columns are right-aligned, and the row, status and ColFum
    ''' columns are centred.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidadArt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Columns.Add throws on a duplicate column name, so this may run only once per table. Load
    ''' calls it as its last step.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow
        dtDetalleMovtosInv.Columns.Add("Renglon", GetType(Integer))
        dtDetalleMovtosInv.Columns.Add("Cve_sucursal", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Cve_sucursal1", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Id_Sucursal", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Id_Sucursal1", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Articulo", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Descripcion", GetType(String))
        dtDetalleMovtosInv.Columns.Add("unidadvta", GetType(String))
        dtDetalleMovtosInv.Columns.Add("enviada", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("recibida", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("pendiente", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("costo", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("importe", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("iva", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("impiva", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("porcdscto", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("dscto", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("subtotal", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("Movimiento", GetType(String))
    End Sub
    ''' <summary>
    ''' Rows.Clear keeps the column schema, so the detail tables are reusable without rebuilding
    ''' them. The totals are shown as zero using the current culture's currency format with two
    ''' decimals.
    ''' </summary>
    Private Sub Reset()
        ' The result is today's date with no time part.
        DpFecha.Value = DateTime.Today
        TxtNombreProveedor.Text = ""
        TxtConcepto.Text = ""
        TxtProovedor.Text = ""
        txtOC.Text = ""
        TxtTotArticulos.Text = 0
        TxtTotRenglones.Text = 0
        txtTotImporte.Text = FormatCurrency(0, 2)
        TxtTotImpIva.Text = FormatCurrency(0, 2)
        txtTotDescuentos.Text = FormatCurrency(0, 2)
        TxtTotSubTotal.Text = FormatCurrency(0, 2)
        CboDoctoOrigen.Text = ""
        txtMovimiento.Text = ""
        txtFolio.Text = ""
        TxtProovedor.Focus()
        iPlazo = 0
        iOpcEx1 = 0
        dtDetalleMovtosInv.Rows.Clear()
        dtDetalleMovtosInvTempo.Rows.Clear()
    End Sub
    Private Sub frmEntradaPorAjuste_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The four action buttons are passed to EvaluarAcciones only when the profile is
        ' "INCLUYENTE", ignoring case and surrounding spaces. For other profiles they keep their
        ' designer state.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then Call EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        Call FormateaGrid()
        ' iOpcCbos stays 0 while the combos are filled and preselected, and it is set to 1 once
        ' they are ready.
        iOpcCbos = 0
        DpFecha.Format = DateTimePickerFormat.Custom
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom
        DpFecha.CustomFormat = "dd/MM/yyyy"
        DpFechaIni.CustomFormat = "dd/MM/yyyy"
        DpFechaFin.CustomFormat = "dd/MM/yyyy"
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Clientes)
        pubRellenarCboSucursales(cboSucursal, False, Glb_TipoSucursales_Clientes)
        ' Movement types are loaded for the company selected in the main window and for the
        ' consultation branch as it stands right after filling, with "E" as the filter argument.
        CargaTipoMovimientosAlmacen(cboTipoMovimientoConsulta,
                                    MdiPrincipal.CboEmpresas.Text,
                                    CboSucursalConsulta.Text, "E", True, "")
        CargaUsuarios(CboUsuarios, True, "usuario")
        ' SelectedValue is set only when the list has items.
        If CboUsuarios.Items.Count > 0 Then CboUsuarios.SelectedValue = 0

        ' Setting SelectedIndex to 0 fails on an empty combo, so each of these relies on its fill
        ' call having added at least one item.
        CboEstatusConsulta.SelectedIndex = 0
        CboSucursalConsulta.SelectedIndex = 0
        cboSucursal.SelectedIndex = 0
        cboTipoMovimientoConsulta.SelectedValue = "0"

        iOpcCbos = 1

        Call CrearDtDetalleArticulos()
    End Sub
    Private Sub frmEntradaPorAjuste_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ' Any error in these assignments is skipped and the next line still runs. For example, a
        ' form height of 600 with an 80-high FrameAcciones gives a tab height of 480, and a
        ' 100-high FrameConsultas then gives a grid height of 340.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - 30
    End Sub
    ''' <summary>
    ''' ActivaAcciones and DesActivaAcciones switch the same six browse buttons on and off, and the
    ''' Opciones pair does the same for Aceptar and Cancela.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub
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
    ''' With AccionMovtosInv at 1, only the branch combo is enabled besides the frame. At 2, the
    ''' branch and OC fields are locked and the concept, comments and supplier controls are opened.
    ''' Any other value enables only the frame.
    ''' </summary>
    Private Sub ActivaControles()
        FrameVenta.Enabled = True
        If AccionMovtosInv = 1 Then
            cboSucursal.Enabled = True
        ElseIf AccionMovtosInv = 2 Then
            TxtConcepto.Enabled = True
            txtComentarios.Enabled = True
            txtOC.Enabled = False
            cboSucursal.Enabled = False
            BtnBuscarProveedor.Enabled = True
            TxtProovedor.Enabled = True
            TxtProovedor.Enabled = True
            BtnBuscarProveedor.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Only the frame is disabled, so the individual control states set in ActivaControles stay as
    ''' they were.
    ''' </summary>
    Private Sub DesActivaControles()
        FrameVenta.Enabled = False
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

End Class
