' Declares the controls and private state of a Windows Forms form that derives from Form: text
' boxes, a combo box and many DataGridView columns, one of them a button column, plus fields for
' movement identifiers, status, a document number, two action codes, a SQL Server transaction, two
' scratch data rows and a tab index. Because the class is Partial, these members merge with every
' other Partial declaration of frmEntradaPorAjuste into one form type. The imports bring ADO.NET
' SQL Server types and the Crystal Reports engine into scope for that type.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods of the class bind their events through
    ''' Handles clauses, and Friend scope lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents TxtTotArticulos As System.Windows.Forms.TextBox
    Friend WithEvents txtOcConsulta As System.Windows.Forms.TextBox
    Friend WithEvents txtMovimientoConsulta As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents CboDoctoOrigen As System.Windows.Forms.ComboBox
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
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoGenera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioOrigen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolioAlmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the other columns, this one draws its cells as buttons, so a click on one arrives
    ''' through the owning grid's CellContentClick event rather than as an edit of the cell's text.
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

    ''' <summary>
    ''' These four strings start as Nothing until assigned, so any read before then must allow for
    ''' Nothing.
    ''' </summary>
    Private MovimientoInv As String
    Private EstatusMovimientoInv As String
    Private NumDocto As String
    Private Movimiento As String

    ''' <summary>
    ''' Both action codes start at zero until assigned.
    ''' </summary>
    Private AccionMovtosInv As Int32
    Private AccionMovtosInvDet As Int32

    ''' <summary>
    ''' A SqlTransaction belongs to a single connection: each command run inside it needs that
    ''' connection and this transaction set on it, and the object cannot be reused once committed or
    ''' rolled back.
    ''' </summary>
    Private Transa As SqlTransaction

    ''' <summary>
    ''' Both rows start as Nothing, so their members can only be accessed after a DataRow is
    ''' assigned.
    ''' </summary>
    Private RowTemDetalle As DataRow
    Private rowTempCredito As DataRow

    ''' <summary>
    ''' Starts at zero until assigned.
    ''' </summary>
    Private iSelectTab As Int32
End Class
