' Declares the controls and private state of a Windows Forms form for articles. The controls are
' grid columns for an article list and two parallel sets of machinery fields, each with an ID box,
' a search button, and brand, type, model and series boxes. Because every control is declared
' WithEvents, handlers can attach to them through Handles clauses.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArticulosSinInv
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkCodigoAut As CheckBox
    Friend WithEvents Label26 As Label
    Friend WithEvents lblcUnidadMedida As Label
    Friend WithEvents ColArticulo As DataGridViewTextBoxColumn
    Friend WithEvents ColCodigoInterno As DataGridViewTextBoxColumn
    Friend WithEvents ColCodigoBarras As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A button column raises the grid's CellContentClick event when its button is clicked, not the
    ''' Click event of a standalone button.
    ''' </summary>
    Friend WithEvents ColDependencia As DataGridViewButtonColumn
    Friend WithEvents ColNombre As DataGridViewTextBoxColumn
    Friend WithEvents UOperacion As DataGridViewTextBoxColumn
    Friend WithEvents ColDivision As DataGridViewTextBoxColumn
    Friend WithEvents ColDepto As DataGridViewTextBoxColumn
    Friend WithEvents ColFamilia As DataGridViewTextBoxColumn
    Friend WithEvents ColMarca As DataGridViewTextBoxColumn
    Friend WithEvents Colestatus As DataGridViewTextBoxColumn
    Friend WithEvents ColFum As DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As GroupBox
    ''' <summary>
    ''' This set of machinery fields, with the _R suffix, mirrors the Consulta set declared from
    ''' txtIdMaqConsulta onward.
    ''' </summary>
    Friend WithEvents TxtId_Maquinaria_R As TextBox
    Friend WithEvents BtnBuscaMaquinaria As Button
    Friend WithEvents TxtMarca_R As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtTipoMaquinaria_R As TextBox
    Friend WithEvents TxtModelo_R As TextBox
    Friend WithEvents TxtSerie_R As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents txtIdMaqConsulta As TextBox
    Friend WithEvents btnBuscaMaqConsulta As Button
    Friend WithEvents txtMarcaMaqConsulta As TextBox
    Friend WithEvents txtTipoMaqConsulta As TextBox
    Friend WithEvents txtModeloMaqConsulta As TextBox
    Friend WithEvents txtSerieMaqConsulta As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label

    ''' <summary>
    ''' Starts as Nothing until some code assigns an article code to it.
    ''' </summary>
    Private CodArticulo As String
    ''' <summary>
    ''' As an Integer field, it starts at 0 on each new form instance.
    ''' </summary>
    Private Contador As Integer
    ''' <summary>
    ''' The typed table that GeneraReporteArticulos fills for the article report.
    ''' </summary>
    Private DtArticulos As New dsAlmacen.dtPedidosAlmacenDataTable
    ''' <summary>
    ''' Starts as Nothing, so any code that reads it must first check that a row has been assigned.
    ''' </summary>
    Private RowTemp As DataRow
End Class
