Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Drawing2D
Partial Public Class frmInvFisicos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim iPlazo As Integer = 0 'Para almacenar opcion 0 = dias, 1 = Semana, 2 = Quincena, 3 = Mes
    Dim dtDetalleInvFisico As New DataTable("dtDetalleInvFisico")
    Dim iOpGpoCredito As Integer = 0 'Para almacenar opcion del grupo de credito
    Dim iOpcEx1 As Integer = 0
    Dim iOpcCbos As Integer = 0
    Dim Control As Integer = 0
    Dim NomHoja As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
