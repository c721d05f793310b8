' Declares the form's working tables and counters, builds its designer controls in the
' constructor, and frees designer components when the form is disposed.
Option Strict Off
Option Explicit On
Imports Newtonsoft
Imports System.Web
Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports CrystalDecisions.[Shared]
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmTraspasos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim iPlazo As Integer = 0
    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")
    Dim DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable
    Dim iOpcEx1 As Integer = 0
    Dim iOpcCbos As Integer = 0

    Dim ColorTabSeleccionado As Color = Color.FromArgb(255, 108, 0)

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if freeing the components throws.
        Try
            ' Components are released only on explicit disposal, not from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
