' Declares the form's per-instance tables and zero-initialized integer options, builds designer
' controls on construction, and frees designer components before base disposal.
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Drawing2D
Imports GenCode128
Imports WinFormAnimation


Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim iPlazo As Integer = 0
    ''' <summary>
    ''' Both tables start empty with no columns; their schema is not defined here.
    ''' </summary>
    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")
    Dim DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable
    Dim iOpcEx1 As Integer = 0
    Dim iOpcCbos As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped during finalization or when the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
