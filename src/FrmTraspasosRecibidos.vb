' Declares one part of a designer-generated partial form class: the grid columns, combo boxes,
' text boxes, panel, labels and date picker the form holds, plus private fields for movement data,
' a SQL transaction, temporary rows and tab or option selectors. No logic lives here. The fields
' only keep state between the members that read and set them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Web
Imports Newtonsoft.Json.Linq
Imports WinFormAnimation
Imports System.Dynamic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents, swapping a reference at run time moves any Handles-bound
    ''' handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents iva As DataGridViewTextBoxColumn
    Friend WithEvents ImpIVA As DataGridViewTextBoxColumn
    Friend WithEvents Importe As DataGridViewTextBoxColumn
    Friend WithEvents PorcDscto As DataGridViewTextBoxColumn
    Friend WithEvents Dscto As DataGridViewTextBoxColumn
    Friend WithEvents subtotal As DataGridViewTextBoxColumn
    Friend WithEvents Movimientodet As DataGridViewTextBoxColumn
    Friend WithEvents cboSucursalDesConsultaR As ComboBox
    Friend WithEvents CboSucursalOriConsultaR As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMovimientoRecConsulta As TextBox
    Friend WithEvents txtMovTraEnv As TextBox
    Friend WithEvents dpFecha As DateTimePicker
    ''' <summary>
    ''' The order of these declarations does not fix the on-screen column order; each column's
    ''' DisplayIndex does.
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
    ''' Clicks on this button column's cells raise the owning grid's CellContentClick event, not an
    ''' event of the column itself.
    ''' </summary>
    Friend WithEvents ColRPoliza As DataGridViewButtonColumn
    Friend WithEvents ColRDoctoOrigen As DataGridViewTextBoxColumn
    Friend WithEvents ColRFolioDoctoOrigen As DataGridViewTextBoxColumn
    Friend WithEvents ColRFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColRConcepto As DataGridViewTextBoxColumn
    Friend WithEvents ColRRenglones As DataGridViewTextBoxColumn
    Friend WithEvents ColRCantidadArt As DataGridViewTextBoxColumn
    Friend WithEvents ColRSubtotal As DataGridViewTextBoxColumn
    Friend WithEvents ColRImpIva As DataGridViewTextBoxColumn
    Friend WithEvents ColRImporte As DataGridViewTextBoxColumn
    Friend WithEvents ColRFum As DataGridViewTextBoxColumn
    Friend WithEvents ColRId_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents ColRES As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Until assigned, the String and DataRow fields are Nothing and the Integer fields are 0.
    ''' </summary>
    Private MovimientoInv As String
    Private EstatusMovimientoInv As String
    Private NumDocto As String
    Private Movimiento As String
    Private AccionMovtosInv As Integer
    Private AccionMovtosInvDet As Integer
    ''' <summary>
    ''' A SqlTransaction belongs to the connection that began it and cannot be reused after commit
    ''' or rollback.
    ''' </summary>
    Private Transa As SqlTransaction
    Private RowTemDetalle As DataRow
    Private rowTempCredito As DataRow
    Private iSelectTab As Integer
    Private iTipoOpc As Integer

End Class
