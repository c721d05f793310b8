' Sets up the screen for workshop service orders: grid formatting, which buttons and header fields
' are enabled, clearing of the current order's state, and resizing. On load, the filter combos are
' filled, the tabs are reset, the accept/cancel mode is switched off and then the grids are
' formatted. ActivaOpciones and DesActivaOpciones form a matched pair that switches between an
' editing mode, where only Aceptar and Cancela are usable, and a browsing mode, where Reporte,
' Refrescar and Salir are usable. Reset clears both the visible fields and the shared order fields
' that other parts of the class read.
Imports calvaTix.CConexion

Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    REM ----------------------------------------------
    REM FORMATEA GRID
    REM ----------------------------------------------
    Private Sub FormateaGrid()

        ' Columns are addressed by position, so GridArti must already have at least 11 columns (0
        ' to 10). Column 2 keeps its default alignment.
        GridArti.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridArti.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridArti.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.DefaultCellStyle.Font = New Font("Arial", 8.25F, FontStyle.Regular)

        ' GridPedidos must have at least 19 columns. The positions that are not listed keep their
        ' default alignment.
        GridPedidos.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridPedidos.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridPedidos.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridPedidos.DefaultCellStyle.Font = New Font("Arial", 8.25F, FontStyle.Regular)


    End Sub


    REM ----------------------------------------------
    REM HABILITA CONTROLES BOTONES
    REM ----------------------------------------------
    Private Sub ActivaAcciones()
        'enables
        CmdConsultar.Enabled = True
        ' Reporte and Refrescar are also switched back on here, so calling this after
        ' ActivaOpciones undoes part of that editing mode.
        CmdActualizar.Enabled = True
        CmdDesActualizar.Enabled = True
        CmdRefrescar.Enabled = True
        CmdReporte.Enabled = True

    End Sub
    Private Sub ActivaOpciones()
        'enable
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
        'disables
        CmdSalir.Enabled = False
        CmdReporte.Enabled = False
        CmdRefrescar.Enabled = False
    End Sub
    Private Sub DesActivaAcciones()
        'disables
        CmdConsultar.Enabled = False
        CmdActualizar.Enabled = False
        CmdDesActualizar.Enabled = False
    End Sub
    Private Sub DesActivaOpciones()
        'disables
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
        'enables
        CmdReporte.Enabled = True
        CmdRefrescar.Enabled = True
        CmdSalir.Enabled = True

    End Sub


    REM ----------------------------------------------
    REM LIMPIA DATOS DEL PEDIDO
    REM ----------------------------------------------
    Private Sub Reset()

        ' The article lines go first, before the header fields are emptied, so no rows survive
        ' from the previous order.
        GridArti.Rows.Clear()

        TxtArtPed.Text = ""
        TxtCantPed.Text = ""
        txtTotalPrecioVta.Text = ""
        txtTotal.Text = ""

        sPedido = ""
        sEmpresa = ""
        sSucursal = ""
        TipoPedido = ""
        EstatusPedido = ""
        EstatusConfirmoPedido = ""
        EstatusImpresion = ""

        'LIMPIA COTIZACION,PEDIDO,REMISION Y FACTURA ALTERNOS
        CodDwhPedido = 0
        EstatusPedidoSolicitud = ""
        ConfirmoPedidoSolicitud = ""
    End Sub


    Private Sub ActivaControles(ByVal Opcion As String)
        ' This re-enables exactly the ten header controls that DesActivaControles disables.
        CmbEmpresa.Enabled = True
        CmbSucursalAlmacen.Enabled = True
        TxtCliente1.Enabled = True
        TxtIdCliente1.Enabled = True
        TxtServicioTaller.Enabled = True
        TxtId_Maquinaria1.Enabled = True
        TxtMarca1.Enabled = True
        TxtModelo1.Enabled = True
        TxtTipoMaquinaria1.Enabled = True
        TxtSerie1.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        CmbEmpresa.Enabled = False
        CmbSucursalAlmacen.Enabled = False
        TxtCliente1.Enabled = False
        TxtIdCliente1.Enabled = False
        TxtServicioTaller.Enabled = False
        TxtId_Maquinaria1.Enabled = False
        TxtMarca1.Enabled = False
        TxtModelo1.Enabled = False
        TxtTipoMaquinaria1.Enabled = False
        TxtSerie1.Enabled = False
    End Sub

    Private Sub FrmPedidosServicioTaller_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'inicializamos la bandera de registros leidos desde la base de datos

        iChange = 0

        ' iChange stays 0 while every combo below is filled and becomes 1 only after the form is
        ' set up, so it marks the end of loading.
        Conexiones.CargaMarcas(CboMarcaFiltro, "MAQUINARIA", True)
        Conexiones.CargaTiposMaquinaria(CboTipoFiltro, True)
        Conexiones.pubRellenarCboEmpresas(CboEmpresa, False)
        Conexiones.pubRellenarCboSucursales(CboTallerFiltro, True)
        ' This must run after the type and brand combos are filled, because their SelectedValue
        ' filters the models that get loaded.
        Conexiones.CargaModelosMaquinaria(CboModeloFiltro, CStr(CboTipoFiltro.SelectedValue), CStr(CboMarcaFiltro.SelectedValue), True)
        ' The status filter starts at the text CAPTURA.
        CboEstatusConsulta.Text = "CAPTURA"
        ResetTABS(0)
        DesActivaOpciones()
        iChange = 1

        FormateaGrid()

    End Sub

    Private Sub FrmPedidosServicioTaller_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any failing line is skipped so the remaining heights are still set. Worked example: with
        ' a form Height of 700 and a FrameOpciones of 100, SSTab becomes 560. With a
        ' FrameConsultas of 80, GridPedidos becomes 440, and with a gboxEncabezado of 150,
        ' GridArti becomes 350.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameOpciones.Height - 40
        GridPedidos.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - gboxEncabezado.Height - 60

    End Sub
End Class
