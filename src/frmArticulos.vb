' Declares the article form's designer controls, each WithEvents so Handles clauses can bind their
' events, plus class-level working fields that persist for the form's lifetime.
Imports System.Data.SqlClient
Imports LINQtoCSV
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Printing 'impresion
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports System.Math


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArticulos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboFiltroUnidadVenta As System.Windows.Forms.ComboBox
    Friend WithEvents cboFiltroUnidadCompra As System.Windows.Forms.ComboBox
    Friend WithEvents btnDimensiones As System.Windows.Forms.Button
    Friend WithEvents chkEsObjetoImpuesto As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes these private, and CodArticulo starts as Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim CodArticulo As String
    Dim Contador As Integer
    ''' <summary>
    ''' The typed table that GeneraReporteArticulos fills for the article report.
    ''' </summary>
    Dim DtArticulos As New dsAlmacen.dtPedidosAlmacenDataTable
    ''' <summary>
    ''' RowTemp holds Nothing until a row is assigned, so any member access before then raises
    ''' NullReferenceException.
    ''' </summary>
    Dim RowTemp As DataRow
    ''' <summary>
    ''' Both rates start at 0.0; dividing by them before assignment yields Infinity or NaN, not an
    ''' exception.
    ''' </summary>
    Dim dTasa As Double
    Dim dTasaFron As Double

End Class
