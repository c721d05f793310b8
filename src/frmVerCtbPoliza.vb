Imports System.Data.SqlClient

''' <summary>
''' Shows an accounting policy (TxtPoliza of the company in CmbEmpresa, set by the caller): its
''' date and concept, and its lines with their debits and credits. TxtAccion is "CONSULTA".
''' </summary>
Public Class frmVerCtbPoliza

    Private Sub frmVerCtbPoliza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFecha.Text = ""
        txtConcepto.Text = ""
        Using cmd As New SqlCommand("SELECT Fecha, Concepto FROM Ctb_Polizas WHERE Id_Empresa = @Empresa AND Poliza = @Poliza", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(CmbEmpresa.Text))
            cmd.Parameters.AddWithValue("@Poliza", Trim(TxtPoliza.Text))
            Using dr = cmd.ExecuteReader()
                If dr.Read() Then
                    txtFecha.Text = Format(dr("Fecha"), "dd/MM/yyyy")
                    txtConcepto.Text = Trim(dr("Concepto").ToString)
                End If
            End Using
        End Using
        Dim Dt As New DataTable
        Using cmd As New SqlCommand("SELECT Renglon, Cuenta, Nombre, Concepto, Debe, Haber FROM Ctb_PolizasDet " &
                                    "WHERE Id_Empresa = @Empresa AND Poliza = @Poliza ORDER BY Renglon", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(CmbEmpresa.Text))
            cmd.Parameters.AddWithValue("@Poliza", Trim(TxtPoliza.Text))
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Grid.DataSource = Dt
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Close()
    End Sub

End Class
