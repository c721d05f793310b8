Imports System.Data.SqlClient

''' <summary>Supplier picker: the company's suppliers; Aceptar sets Glb_Proveedor ("" on Cancelar).</summary>
Public Class frmSelProveedor

    ''' <summary>
    ''' Glb_Proveedor is cleared first, so closing the window without Aceptar also leaves "".
    ''' </summary>
    Private Sub frmSelProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Glb_Proveedor = ""
        ' If the box still held text from an earlier opening, clearing it fires TextChanged, which
        ' already fills the grid before the explicit call below.
        txtFiltro.Text = ""
        RellenaGrid()
        txtFiltro.Focus()
    End Sub

    Public Sub RellenaGrid()
        Dim Dt As New DataTable
        ' The same @Filtro is matched against the code, the name and the RFC, so typing part of
        ' any one of them finds the supplier.
        Using cmd As New SqlCommand("SELECT Proveedor, Nombre, Rfc, Estatus FROM Proveedores WHERE Id_Empresa = @Empresa " &
                                    "AND (Proveedor LIKE '%' + @Filtro + '%' OR Nombre LIKE '%' + @Filtro + '%' OR Rfc LIKE '%' + @Filtro + '%') ORDER BY Nombre", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            cmd.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Grid.DataSource = Dt
    End Sub

    Private Sub txtFiltro_TextChanged(sender As Object, e As EventArgs) Handles txtFiltro.TextChanged
        ' There is no Visible guard here, so every keystroke runs a new query.
        RellenaGrid()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        Glb_Proveedor = Trim(Grid.CurrentRow.Cells("Proveedor").Value.ToString)
        Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Glb_Proveedor = ""
        Close()
    End Sub

End Class
