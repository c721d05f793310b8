Imports System.Data.OleDb
Public Class FrmArticulosAgrupados

    Private _consultasGestionCompras As New consultasGeneralesGestionCompras

    Public SKU As String

    Private Sub FrmArticulosAgrupados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RellenoPresentacion()
    End Sub

    Private Sub RellenoPresentacion()
        Try
            ' The grid must be unbound before Rows.Clear, which throws on a bound DataGridView.
            Me.dgv_Info.DataSource = Nothing
            dgv_Info.Rows.Clear()
            dgv_Info.Columns.Clear()

            Dim data_datos As DataTable
            ' The dictionary holds the procedure name under "nameProcedure" plus its parameters,
            ' with @iError and @msg given starting values.
            Dim dicc1 As New Dictionary(Of String, Object)
            dicc1.Add("nameProcedure", "alm.ArticulosDetalleTransito")
            dicc1.Add("@bSKU", SKU)
            dicc1.Add("@iError", 0)
            dicc1.Add("@msg", "")
            data_datos = _consultasGestionCompras.GetConsultaSP(dicc1)

            ' An empty result leaves the grid with no rows or columns.
            If data_datos.Rows.Count > 0 Then
                Me.dgv_Info.DataSource = Nothing
                dgv_Info.Rows.Clear()
                dgv_Info.Columns.Clear()
                ' Binding the DataTable lets the grid build its columns from the result's columns.
                dgv_Info.DataSource = data_datos
            Else
                Me.dgv_Info.Rows.Clear()
            End If

        Catch ex As Exception
            ' Any failure, including a Nothing result reaching Rows.Count, ends here with the grid
            ' cleared and the message shown.
            dgv_Info.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

End Class
