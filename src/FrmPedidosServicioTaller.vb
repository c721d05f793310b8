' Windows Forms form class that declares its controls (three check boxes, two labels, the GridArti
' grid and a set of text and button grid columns) together with form-level fields that keep one
' order's details between event handlers. The DesignerGenerated attribute marks the class for the
' Windows Forms designer. Because the controls are WithEvents fields, any Handles clause refers to
' them by these field names, so renaming a field means renaming it in those clauses too.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents ColServicio As DataGridViewTextBoxColumn
    Friend WithEvents ColPedido As DataGridViewTextBoxColumn
    ''' <summary>
    ''' ColActualizar and Autorizacion are button columns, so a click in them arrives through the
    ''' grid's cell click events rather than as an edited cell value.
    ''' </summary>
    Friend WithEvents ColActualizar As DataGridViewButtonColumn
    Friend WithEvents Empresa As DataGridViewTextBoxColumn
    Friend WithEvents Almacen As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As DataGridViewTextBoxColumn
    Friend WithEvents Autorizacion As DataGridViewButtonColumn
    Friend WithEvents CodDWH As DataGridViewTextBoxColumn
    Friend WithEvents Estatus As DataGridViewTextBoxColumn
    Friend WithEvents NumArti As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents TotalCosto As DataGridViewTextBoxColumn
    Friend WithEvents ColTotalPrecioVenta As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents ColMecanico As DataGridViewTextBoxColumn
    Friend WithEvents ColSolicita As DataGridViewTextBoxColumn
    Friend WithEvents ColFum As DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As DataGridViewTextBoxColumn
    Friend WithEvents GridArti As DataGridView
    Friend WithEvents Ren As DataGridViewTextBoxColumn
    Friend WithEvents Factura As DataGridViewTextBoxColumn
    Friend WithEvents ColCotizacion As DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents ColCantidad As DataGridViewTextBoxColumn
    Friend WithEvents ColCosto As DataGridViewTextBoxColumn
    Friend WithEvents ColPrecioVta As DataGridViewTextBoxColumn
    Friend WithEvents ColRecibida As DataGridViewTextBoxColumn
    Friend WithEvents ColPendiente As DataGridViewTextBoxColumn
    Friend WithEvents ColDevuelta As DataGridViewTextBoxColumn
    Friend WithEvents ColImporteCosto As DataGridViewTextBoxColumn
    Friend WithEvents ColImportePrecioVenta As DataGridViewTextBoxColumn
    Friend WithEvents ColIva1 As DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestoCosto As DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestoPrecioVenta As DataGridViewTextBoxColumn
    Friend WithEvents ColSubtotalCosto As DataGridViewTextBoxColumn
    Friend WithEvents ColSubtotalPrecioVenta As DataGridViewTextBoxColumn

#Region "Declaraciones"
    ''' <summary>
    ''' Dim at class level makes these fields Private to each form instance. Until they are
    ''' assigned, the strings are Nothing, FechaPedido is Date.MinValue and CodDwhPedido is 0.
    ''' </summary>
    Dim sPedido As String
    Dim sEmpresa As String
    Dim sSucursal As String
    Dim TipoPedido As String
    Dim EstatusPedido As String
    Dim FechaPedido As Date
    Dim EstatusConfirmoPedido As String
    Dim EstatusImpresion As String
    Dim CodDwhPedido As Integer
    Dim EstatusPedidoSolicitud As String
    Dim ConfirmoPedidoSolicitud As String
    ''' <summary>
    ''' Each form instance creates its own empty typed table, so rows added to it stay with that
    ''' instance.
    ''' </summary>
    Dim dtTempPedidosAlmacen As New dsAlmacen.dtPedidosAlmacenDataTable
    ''' <summary>
    ''' Typed as a plain DataRow, so its columns are read by name or index and not through typed
    ''' properties.
    ''' </summary>
    Dim rowTemp As DataRow
    ''' <summary>
    ''' Shared, so one counter starting at 0 is common to every open instance of this form and keeps
    ''' its value after a form closes.
    ''' </summary>
    Dim Shared iChange As Integer
    Dim ProveedorPedido As String
#End Region

End Class
