' Declares the designer-side members of a Windows Forms form: DataGridView text and button columns
' in several parallel sets, a group box, two radio buttons and a handful of class-level fields. No
' methods appear here. Every part of this partial class shares one copy of each field per form
' instance, and a value persists between event handlers until something reassigns it.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTraspasos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of the partial class bind to these columns through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents ColCantidadArt As DataGridViewTextBoxColumn
    Friend WithEvents ColSubtotal As DataGridViewTextBoxColumn
    Friend WithEvents ColImpIva As DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColFum As DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The ColR set and the ColE set further down declare the same column names in the same order
    ''' and differ only in prefix, so a change to one set usually needs the matching change in the
    ''' other.
    ''' </summary>
    Friend WithEvents ColRSucursalOri As DataGridViewTextBoxColumn
    Friend WithEvents ColRMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColRTipoMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColRFolioAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColRSucursalDes As DataGridViewTextBoxColumn
    Friend WithEvents colRMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColRTipoMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColRFolio1Almacen As DataGridViewTextBoxColumn
    Friend WithEvents ColREstatus As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Clicks on a button column's cells reach code through the grid's cell-click events, not
    ''' through the column itself.
    ''' </summary>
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
    Friend WithEvents GroupBox1 As GroupBox
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive, so if both sit in
    ''' GroupBox1 only one of them can be checked at a time.
    ''' </summary>
    Friend WithEvents rbSinCartaPorte As RadioButton
    Friend WithEvents rbConCartaPorte As RadioButton
    Friend WithEvents ColESucursalOri As DataGridViewTextBoxColumn
    Friend WithEvents ColEMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColETipoMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColEFolioAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColESucursalDes As DataGridViewTextBoxColumn
    Friend WithEvents colEMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColETipoMovimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents ColEFolio1Almacen As DataGridViewTextBoxColumn
    Friend WithEvents ColEEstatus As DataGridViewTextBoxColumn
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
    Friend WithEvents ColEntradaSalida As DataGridViewTextBoxColumn
    Friend WithEvents ColMovimiento_CFDI_Traslado As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike its text neighbours, this is a button column, so its cells act as clickable buttons.
    ''' </summary>
    Friend WithEvents ColCFDI_XML As DataGridViewButtonColumn
    Friend WithEvents ColXMLTraslado As DataGridViewTextBoxColumn

   'Variables Datos general Factura
   Dim MovimientoInv As String
   ''' <summary>
   ''' These fields are declared with Dim at class level, so they are private to the form. Integers
   ''' start at 0 and strings and rows start as Nothing until a handler assigns them.
   ''' </summary>
   Dim EstatusMovimientoInv As String
   Dim NumDocto As String
   Dim Movimiento As String
   Dim AccionMovtosInv As Integer
   Dim AccionMovtosInvDet As Integer
   ''' <summary>
   ''' A SqlTransaction belongs to one open connection. Any command run under it must use that
   ''' connection and have this transaction set, and the transaction must end with Commit or
   ''' Rollback.
   ''' </summary>
   Dim Transa As SqlTransaction
   Dim RowTemDetalle As DataRow
   'variables de credito
   Dim rowTempCredito As DataRow
   'Opcion extra para los tabs
   'Opcion para Tabs y Grids de remisiones

   Dim iSelectTab As Integer
   Dim iTipoOpc As Integer

   ''' <summary>
   ''' These strings start as Nothing. VB's = operator treats Nothing as equal to "", but calling a
   ''' method on one of them before it is assigned throws.
   ''' </summary>
   Dim sOrigen As String
   Dim sDestino As String
   Dim sEstatus As String
   Dim sTipoMovto As String

End Class
