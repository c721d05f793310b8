' Declares the controls and private state of a Windows Forms form, as one part of a partial class
' whose other parts hold the layout and the logic. The text boxes, combo box, date picker, group
' box, typed grid columns and back-order tab page are Friend WithEvents fields, so handlers
' anywhere in the class can attach to them with Handles clauses. The private fields below them
' keep movement text, action codes, a SQL transaction, working data rows and a tab index between
' method calls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtTotArticulos As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioOrigen As System.Windows.Forms.TextBox
    Friend WithEvents txtOcConsulta As System.Windows.Forms.TextBox
    Friend WithEvents txtMovimientoConsulta As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents CboDoctoOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents dpFechaDoctoOrigen As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each grid column is kept as its own field so code can refer to a column through the field
    ''' instead of a name or index string. A grid that holds these columns raises its own cell
    ''' events; the columns themselves raise none of the events WithEvents would expose.
    ''' </summary>
    Friend WithEvents ColRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadVta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enviada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recibida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pendiente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcDscto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dscto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents subtotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Movimientodet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSuc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSuc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCveSuc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCveSuc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of a check box column hold Boolean values, or CheckState values when the column is
    ''' three-state, so reading code must cast to match.
    ''' </summary>
    Friend WithEvents ColTieneBackOrder As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoGenera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioOrigen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioAlmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Clicks on a button column's cells are reported by the owning grid's CellContentClick and
    ''' CellClick events, not by the column.
    ''' </summary>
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
    Friend WithEvents TabBackOrder As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Dim at class level makes these fields Private; the Strings stay Nothing until some method
    ''' assigns them.
    ''' </summary>
    Dim MovimientoInv As String
    Dim EstatusMovimientoInv As String
    Dim NumDocto As String
    Dim Movimiento As String
    ''' <summary>
    ''' These Integer fields start at 0 before any assignment.
    ''' </summary>
    Dim AccionMovtosInv As Integer
    Dim AccionMovtosInvDet As Integer

    ''' <summary>
    ''' Stays Nothing until a transaction is begun. A SqlTransaction is bound to the one connection
    ''' that began it, each command run inside it must have it set as its Transaction, and it must
    ''' end in Commit or Rollback.
    ''' </summary>
    Dim Transa As SqlClient.SqlTransaction

    ''' <summary>
    ''' A DataRow belongs to a single DataTable; moving it into a different table takes ImportRow or
    ''' a copy of its values.
    ''' </summary>
    Dim RowTemDetalle As DataRow
    Dim rowTempCredito As DataRow
    Dim iSelectTab As Integer

End Class
