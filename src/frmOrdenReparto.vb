' Declares the controls and private state of a Windows Forms form as one part of a partial class,
' so the other parts of the class, which hold its logic, share these members. The designer's
' initialization code fills in the control fields, and the private fields keep values between
' event handlers for the life of one form instance.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdenReparto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of the class with a Handles clause on one of these controls
    ''' receive its events, and assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label2 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtOrdenC As TextBox
    Friend WithEvents cboRepartidor As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents GridGral As DataGridView
    Friend WithEvents txtConcepto As TextBox
    Friend WithEvents txt_Id_Cliente As TextBox
    Friend WithEvents txt_NomCliente As TextBox
    Friend WithEvents ColMovimientoDet As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaDet As DataGridViewTextBoxColumn
    Friend WithEvents ColId_ClienteDet As DataGridViewTextBoxColumn
    Friend WithEvents ColClienteDet As DataGridViewTextBoxColumn
    Friend WithEvents ColSerieDet As DataGridViewTextBoxColumn
    Friend WithEvents ColFolioDet As DataGridViewTextBoxColumn
    Friend WithEvents ColUUID As DataGridViewTextBoxColumn
    Friend WithEvents ColRenglonesDet As DataGridViewTextBoxColumn
    Friend WithEvents ColTotalDet As DataGridViewTextBoxColumn
    Friend WithEvents ColOrdenDet As DataGridViewTextBoxColumn
    Friend WithEvents PanelInformacion As Panel
    Friend WithEvents Label77 As Label
    Friend WithEvents cmbVehiculoSeleccionado As ComboBox
    ''' <summary>
    ''' A button column shows a clickable button in each cell, and the owning grid's cell events
    ''' report the click, not the column itself.
    ''' </summary>
    Friend WithEvents ColAccion As DataGridViewButtonColumn
    Friend WithEvents ColTipo As DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColId_Repartidor As DataGridViewTextBoxColumn
    Friend WithEvents ColRepartidor As DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As DataGridViewTextBoxColumn
    Friend WithEvents Col_Id_Vehiculo As DataGridViewTextBoxColumn
    Friend WithEvents ColVehiculo As DataGridViewTextBoxColumn
    Friend WithEvents ColKm_Salida As DataGridViewButtonColumn
    Friend WithEvents ColKm_Regreso As DataGridViewButtonColumn
    Friend WithEvents ColNomCliente As DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents ColFum As DataGridViewTextBoxColumn

    Private sOrden As String
    Private sEstatusOrden As String
    Private Movimiento As String
    Private AccionOS As Integer
    Private AccionOSDet As Integer
    ''' <summary>
    ''' Held as a field so one transaction can span several methods, and it stays Nothing until code
    ''' assigns it.
    ''' </summary>
    Private Transa As SqlTransaction
    ''' <summary>
    ''' Created empty, with no columns, when the form is built.
    ''' </summary>
    Private dtDetallePedidoMO As New DataTable
    Private dtOrdenServicio As New dsAlmacen.dtOrdenRepartoDataTable
    Private RowTemDetalle As DataRow
    Private sEmpresa As String
    Private iOpcEx1 As Integer
    Private iSelectTab As Integer
    Private iSelRow As Integer
    ''' <summary>
    ''' This one declaration gives all three variables the TimeSpan type, and each starts at zero.
    ''' </summary>
    Private hrIni, hrFin, nHrsMO As TimeSpan
    Private iCbo As Integer
End Class
