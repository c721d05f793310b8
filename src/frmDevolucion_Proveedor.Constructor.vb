' Holds the form's working tables and two integer options, and builds and disposes the form,
' releasing designer components before the base form.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports CefSharp
Imports CefSharp.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports GenCode128

Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table is given an explicit TableName, so it is identifiable, for example when
    ''' serialized.
    ''' </summary>
    Private dtDetalleDevolucion As New DataTable() With {.TableName = "DetalleDevolucion"}

    Private DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable

    Private iOpGpoCredito As Integer = 0
    Private iOpcEx1 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally, so the base form is still disposed when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
