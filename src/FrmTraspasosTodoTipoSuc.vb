' Declares part of a Windows Forms form class. It holds the DataGridView column fields, exposed
' WithEvents, and a region of private fields for data tables, a SQL transaction and selection
' state. Because the class is Partial, these declarations merge with the other parts of
' FrmTraspasosTodoTipoSuc into one type, so every member here is visible to all parts and no name
' may be declared twice.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports calvaTix.dsAlmacen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTraspasosTodoTipoSuc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these columns' events. These
    ''' six unprefixed columns repeat the last six fields of the ColE and ColR groups below, in the
    ''' same order.
    ''' </summary>
    Friend WithEvents ColCantidadArt As DataGridViewTextBoxColumn
    Friend WithEvents ColSubtotal As DataGridViewTextBoxColumn
    Friend WithEvents ColImpIva As DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColFum As DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The ColE columns and the ColR columns starting below list the same nineteen fields in the
    ''' same order, so a change to one group should be mirrored in the other to keep them parallel.
    ''' </summary>
    Friend WithEvents ColESucursalOri As DataGridViewTextBoxColumn
    Friend WithEvents ColEMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColETipoMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColEFolioAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColESucursalDes As DataGridViewTextBoxColumn
    Friend WithEvents colEMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColETipoMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColEFolio1Almacen As DataGridViewTextBoxColumn
    Friend WithEvents ColEEstatus As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Poliza is the only button column in each group. Its clicks are raised by the owning grid's
    ''' CellContentClick event, not by the column object.
    ''' </summary>
    Friend WithEvents ColEPoliza As DataGridViewButtonColumn
    Friend WithEvents ColEFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColEConcepto As DataGridViewTextBoxColumn
    Friend WithEvents ColERenglones As DataGridViewTextBoxColumn
    Friend WithEvents ColECantidadArt As DataGridViewTextBoxColumn
    Friend WithEvents ColESubtotal As DataGridViewTextBoxColumn
    Friend WithEvents ColEImpIva As DataGridViewTextBoxColumn
    Friend WithEvents ColEImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColEFum As DataGridViewTextBoxColumn
    Friend WithEvents ColEId_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents ColRSucursalOri As DataGridViewTextBoxColumn
    Friend WithEvents ColRMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColRTipoMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColRFolioAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColRSucursalDes As DataGridViewTextBoxColumn
    Friend WithEvents colRMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColRTipoMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColRFolio1Almacen As DataGridViewTextBoxColumn
    Friend WithEvents ColREstatus As DataGridViewTextBoxColumn
    Friend WithEvents ColRPoliza As DataGridViewButtonColumn
    Friend WithEvents ColRFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColRConcepto As DataGridViewTextBoxColumn
    Friend WithEvents ColRRenglones As DataGridViewTextBoxColumn
    Friend WithEvents ColRCantidadArt As DataGridViewTextBoxColumn
    Friend WithEvents ColRSubtotal As DataGridViewTextBoxColumn
    Friend WithEvents ColRImpIva As DataGridViewTextBoxColumn
    Friend WithEvents ColRImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColRFum As DataGridViewTextBoxColumn
    Friend WithEvents ColRId_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents ColES As DataGridViewTextBoxColumn
    Friend WithEvents ColEntradaSalida As DataGridViewTextBoxColumn

#Region " Programa "

    Private MovimientoInv As String
    Private EstatusMovimientoInv As String
    Private NumDocto As String
    Private Movimiento As String
    Private iPlazo As Integer
    Private AccionMovtosInv As Integer
    Private AccionMovtosInvDet As Integer

    ''' <summary>
    ''' A single shared transaction. Any SqlCommand enlisted in it must use the same open
    ''' connection, and after Commit or Rollback it can't be reused, so a new one is needed for the
    ''' next unit of work.
    ''' </summary>
    Private Transa As SqlTransaction

    ''' <summary>
    ''' Both tables are built when the form is constructed and start with no columns or rows. The
    ''' strings passed are their TableName values.
    ''' </summary>
    Private dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Private dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")

    ''' <summary>
    ''' This typed table from dsAlmacen is not created here, so it stays Nothing until assigned,
    ''' unlike the two tables above.
    ''' </summary>
    Private DtMovtoAlmacen As RptMovtosAlmacenDataTable

    ''' <summary>
    ''' This row reference and the one below are Nothing until assigned.
    ''' </summary>
    Private RowTemDetalle As DataRow

    Private rowTempCredito As DataRow

    Private iOpcEx1 As Integer

    Private iOpcCbos As Integer

    Private iSelectTab As Integer
    Private iTipoOpc As Integer
    ''' <summary>
    ''' This field holds Color.Empty until a value is set.
    ''' </summary>
    Private ColorTabSeleccionado As Color
    Private sOrigen As String
    Private sDestino As String
    Private sEstatus As String
    Private sTipoMovto As String
#End Region
End Class
