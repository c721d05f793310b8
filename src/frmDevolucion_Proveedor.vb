' Declares the controls and private state of the supplier-return form. The controls are query
' filters (supplier code and name, branch, user, status, start and end dates), a progress bar, a
' data grid, and a large set of grid column declarations. The private fields hold form-wide state
' that other members of the partial class share, including a SqlTransaction and two cached
' DataRows. None of them is assigned here, so each starts at its default until other code sets it.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are the query filter inputs. Because they are declared WithEvents, handlers elsewhere
    ''' in the partial class can attach to them with Handles clauses without wiring the events by
    ''' hand.
    ''' </summary>
    Friend WithEvents txtNomProveedorConsulta As System.Windows.Forms.TextBox
    Friend WithEvents txtProveedorConsulta As System.Windows.Forms.TextBox
    Friend WithEvents CboSucursalConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboUsuarios As System.Windows.Forms.ComboBox
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents CboEstatusConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The columns with RecPed and DevPro suffixes come in pairs for quantity, importe, impuesto,
    ''' subtotal, descuento and movimiento, so the two figures for each item line can sit side by
    ''' side.
    ''' </summary>
    Friend WithEvents CodigoArticulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadVta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDevuelto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporteFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporteDevPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestoRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestoDevPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPorcDscto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubtotalRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubTotalDevPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDsctoRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDsctoDevPro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoDevPro As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a second status combo, separate from CboEstatusConsulta, so the status used for
    ''' filtering and this one can hold different selections.
    ''' </summary>
    Friend WithEvents CboEstatusProveedor As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These columns describe one movement per row: branch, type, folios, origin, status, date,
    ''' supplier, totals, last-modified value and user. ColPoliza is the only button column, so it
    ''' shows a clickable button instead of editable text.
    ''' </summary>
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioAlmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoGenera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoOrigen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioOrigen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRenglones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantidadArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSubtotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImpIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' None of these fields has an initializer, so the strings, DataRows and transaction start as
    ''' Nothing and the integers start at 0.
    ''' </summary>
    Private EstatusDevPro As String
    Private MovimientoDevPro As String
    Private AccionDevoluciones As Integer
    Private AccionDevolucionesDet As Integer
    ''' <summary>
    ''' Transa is why System.Data.SqlClient is imported. A SqlTransaction belongs to one open
    ''' connection, and work done through it only becomes final after Commit or is undone by
    ''' Rollback.
    ''' </summary>
    Private Transa As SqlTransaction
    Private RowTemDetalle As DataRow
    Private rowTempCredito As DataRow
    ''' <summary>
    ''' Holds a selected tab index, which starts at 0 like the other integer fields.
    ''' </summary>
    Private iSelectTab As Integer

End Class
