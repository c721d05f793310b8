Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports eShared
Imports eAlmacen.Transferencia

Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    'Declaraciones Generales
    Dim iPlazo As Integer = 0

    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")

    '>>17/Jul/2023
    Private DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable

    Dim iOpcEx1 As Integer = 0
    Dim iOpcCbos As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and are skipped when none were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
