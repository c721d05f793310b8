' Declares, for the Windows Forms window frmReportePeriodosEntrega, the grid column controls and
' form-level data fields that every partial declaration of this class shares.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports CefSharp
Imports calvaTix.RegistroReparto.Reporte

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReportePeriodosEntrega
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Text columns carrying the DgvSucursales prefix; WithEvents lets any part of this partial
    ''' class attach handlers to them with Handles clauses.
    ''' </summary>
    Friend WithEvents DgvSucursalesIdSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesTotalFacturas As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesEntregada As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesPendiente As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesEnregadasTiempo As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesEntregadasConRetraso As DataGridViewTextBoxColumn
    Friend WithEvents DgvSucursalesPendientesConRetraso As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleSucMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleSucEstado As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleSucFechaEntrega As DataGridViewTextBoxColumn
    Friend WithEvents DgvDetalleSucFechaLlegada As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box columns, so each of these DgvDetalleSuc values shows as a true or false mark
    ''' rather than text.
    ''' </summary>
    Friend WithEvents DgvDetalleSucEntregada As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDetalleSucPendiente As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDetalleSucEntregadaTiempo As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDetalleSucRetraso As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDetalleSucPendienteConRetraso As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Dim at class level makes these private instance fields, so the tables, connection holder and
    ''' opcion live as long as the form instance.
    ''' </summary>
    Dim dtRegiones As DataTable
    Dim dtZonas As DataTable
    Dim dtSucursales As DataTable
    Dim _conexiones As RegistroRepartoConexiones
    Dim opcion As Integer


End Class
