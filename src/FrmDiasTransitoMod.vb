Imports System.Data.OleDb
Public Class FrmDiasTransitoMod

    ''' <summary>
    ''' The load handler is empty, so opening this form runs no code of its own.
    ''' </summary>
    Private Sub FrmDiasTransitoMod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
