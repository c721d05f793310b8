' Sets up the order-reception form: formatting the consultation grid, defining the columns of the
' detail table `dtDetalleMovtosInv`, clearing the entry fields, filling the combo boxes on load,
' resizing the tab and grids, and switching the action buttons on and off. The load handler runs
' in a fixed order: grid formatting, date-picker formats, combo filling with `iOpcCbos` held at 0,
' and finally creation of the detail table schema. `Reset` and the button togglers share the same
' controls and tables and are meant to be called after load has built them.
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports CefSharp
Imports System.Web
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    Public WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents btnBuscaOC As System.Windows.Forms.Button
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label24 As Label
    Private WithEvents btnDesactualizar As Button


    ''' <summary>
    ''' Looks columns up by name, so each named column must already exist in `Grid` or the property
    ''' access fails on `Nothing`.
    ''' </summary>
    Private Sub FormateaGrid()
        'Alinea celdas
        Grid.Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColCantidadArt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '=========================> Ajusta el tamaño de la letra del Grid
        Grid.DefaultCellStyle.Font = New Drawing.Font("Arial", 8.25, Drawing.FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Adds 19 typed columns to the shared detail table; running it a second time on the same table
    ''' would raise a duplicate-column error, so load calls it once.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow()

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
    ''' Returns the header fields and totals to an empty state while keeping both detail tables'
    ''' column schemas, since only their rows are cleared.
    ''' </summary>
    Private Sub Reset()
        ' Value takes today's date directly; the picker's custom format handles the display.
        DpFecha.Value = Date.Today
        TxtNombreProveedor.Text = ""
        TxtConcepto.Text = ""
        TxtProovedor.Text = ""
        txtOC.Text = ""

        ' The integer 0 is converted implicitly to the text "0" for the count boxes.
        TxtTotArticulos.Text = 0
        TxtTotRenglones.Text = 0
        ' Money totals show zero as currency with two decimals, in the current culture's format.
        txtTotImporte.Text = FormatCurrency(0, 2)
        TxtTotImpIva.Text = FormatCurrency(0, 2)
        txtTotDescuentos.Text = FormatCurrency(0, 2)
        TxtTotSubTotal.Text = FormatCurrency(0, 2)
        txtFolioOrigen.Text = ""
        CboDoctoOrigen.Text = ""
        txtMovimiento.Text = ""
        txtFolio.Text = ""
        TxtProovedor.Focus()
        iPlazo = 0
        iOpcEx1 = 0
        ' `Rows.Clear` removes data only, so `CrearDtDetalleArticulos` does not need to run again
        ' after a reset.
        dtDetalleMovtosInv.Rows.Clear()
        dtDetalleMovtosInvTempo.Rows.Clear()
    End Sub

    Private Sub frmRececpionPedidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only when the trimmed, upper-cased profile equals "INCLUYENTE" are the four action
        ' buttons passed to `EvaluarAcciones`; any other profile keeps the buttons as designed.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then

            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)

        End If

        FormateaGrid()

        ' `iOpcCbos` stays 0 while combos are filled and given their first selections, and becomes
        ' 1 only once that setup is finished.
        iOpcCbos = 0
        DpFecha.Format = DateTimePickerFormat.Custom
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom
        DpFecha.CustomFormat = "dd/MM/yyyy"
        DpFechaIni.CustomFormat = "dd/MM/yyyy"
        DpFechaFin.CustomFormat = "dd/MM/yyyy"

        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Clientes)
        pubRellenarCboSucursales(cboSucursal, False, Glb_TipoSucursales_Clientes)

        ' Reads `CboSucursalConsulta.Text` right after that combo is filled, before its index is
        ' set explicitly below.
        CargaTipoMovimientosAlmacen(cboTipoMovimientoConsulta, MdiPrincipal.CboEmpresas.Text, CboSucursalConsulta.Text, "E", True, "")
        CargaUsuarios(CboUsuarios, True, "usuario")
        ' `SelectedValue` is set only when the user list has entries.
        If CboUsuarios.Items.Count > 0 Then
            CboUsuarios.SelectedValue = 0
        End If
        ' Setting `SelectedIndex` to 0 requires each of these combos to hold at least one item, or
        ' it throws.
        CboEstatusConsulta.SelectedIndex = 0
        CboSucursalConsulta.SelectedIndex = 0
        cboSucursal.SelectedIndex = 0
        cboTipoMovimientoConsulta.SelectedValue = "0"
        iOpcCbos = 1

        CrearDtDetalleArticulos()

    End Sub

    Private Sub frmRececpionPedidos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Any failing line is skipped silently, so a too-small form simply leaves that control's
        ' height unchanged. Example: a form 700 high with `FrameAcciones` at 100 gives `SSTab`
        ' 560; with `FrameConsultas` at 120 the grid gets 400.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - 30
    End Sub

    ''' <summary>
    ''' Re-enables the same six buttons that `DesActivaAcciones` disables, so the two can be called
    ''' as a pair.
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
    ''' Enables the accept and cancel buttons.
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
End Class
