' Declares the designer-generated controls of a Windows Forms window and the class-level state its
' code works with. The controls are three query combo boxes, text boxes, a data grid with its
' button and text columns, a fourth combo box and a file-open dialog. The state is an id and
' status string, two action codes, a SQL transaction, two data rows, a tab index, Excel interop
' references and a directory path. Every field declared with Dim is private to the class and
' shared by all of its members.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInvFisicos
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of the class bind to these controls' events through a Handles
    ''' clause, and Friend exposes each control to the rest of the assembly.
    ''' </summary>
    Friend WithEvents CboDeptoConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboFamiliaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoSDK As System.Windows.Forms.TextBox
    Friend WithEvents txtExFisica As System.Windows.Forms.TextBox
    Friend WithEvents txtArancel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button and text columns below belong to this grid; a click on a button cell raises the
    ''' grid's CellContentClick event, not an event on the column.
    ''' </summary>
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' The column fields are separate references to the same objects held in the grid's Columns
    ''' collection, so either can be used to read or change a column.
    ''' </summary>
    Friend WithEvents ColAccion As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEjercicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPeriodo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFechaApertura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFechaCierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColResponsable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalCostoSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalCostoFisico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDifCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNumArticulos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLtsFisico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLtsSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDifLtos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExistenciaSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExistenciaFisica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExistenciaActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCostoPromedio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCostoTotalSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCostoTotalFisico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AjusteEntradas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AjusteSalidas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arancel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MovimientoDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Faltante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dañado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obsoleto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sobrante As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' In VB.NET the comma form gives both names the type String, and both start as Nothing.
    ''' </summary>
    Dim InvMovimiento, iEstatusInvFisico As String

    ''' <summary>
    ''' Both action codes are Integer and read 0 until they are assigned.
    ''' </summary>
    Dim AccionInvFisico, AccionInvFisicoDet As Integer

    ''' <summary>
    ''' Transa stays Nothing until a transaction is begun on an open SqlConnection; commands that
    ''' run under it must use that same connection.
    ''' </summary>
    Dim Transa As SqlTransaction

    Dim RowTemDetalle As DataRow
    Dim rowTempCredito As DataRow

    ''' <summary>
    ''' The tab index starts at 0, the first tab.
    ''' </summary>
    Dim iSelectTab As Integer

    ''' <summary>
    ''' These three are COM interop references into an Excel process that runs separately, and they
    ''' remain Nothing until assigned.
    ''' </summary>
    Dim XlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

    ''' <summary>
    ''' TxtDirectorio is a plain String field, not a TextBox control, and starts as Nothing.
    ''' </summary>
    Dim TxtDirectorio As String

End Class
