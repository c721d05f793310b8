Imports System.Data.SqlClient

''' <summary>
''' The posted purchase orders that still wait for the article in the branch (TxtArticulo,
''' txt_Id_Sucursal, set by the caller): order, date, supplier, ordered, received and pending.
''' </summary>
Public Class frmArticulosFincados

    ''' <summary>
    ''' The caller must fill TxtArticulo and txt_Id_Sucursal before the form loads, because the
    ''' query reads them here.
    ''' </summary>
    Private Sub frmArticulosFincados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RellenaGrid()
    End Sub

    Public Sub RellenaGrid()
        Dim Dt As New DataTable
        ' Only order lines still pending (CantPendiente > 0) on orders with status 'Actualizad'
        ' are listed, oldest first. A supplier missing from Proveedores shows an empty name
        ' instead of dropping the row.
        Using cmd As New SqlCommand("SELECT P.Pedido, P.Fecha, P.Proveedor, " &
                                    "COALESCE((SELECT PR.Nombre FROM Proveedores PR WHERE PR.Id_Empresa = P.Id_Empresa AND PR.Proveedor = P.Proveedor), '') AS NomProveedor, " &
                                    "D.Pedida, D.Recibida, D.CantPendiente " &
                                    "FROM PedidosDet D INNER JOIN Pedidos P ON P.Id_Empresa = D.Id_Empresa AND P.Pedido = D.Pedido " &
                                    "WHERE D.Id_Empresa = @Empresa AND D.Id_Sucursal = @Sucursal AND D.Articulo = @Articulo " &
                                    "AND D.CantPendiente > 0 AND P.Estatus = 'Actualizad' ORDER BY P.Fecha", Glb_cnnServer)
            ' The company comes from the global session value, while the branch and article come
            ' from the form's own boxes.
            cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            cmd.Parameters.AddWithValue("@Sucursal", Trim(txt_Id_Sucursal.Text))
            cmd.Parameters.AddWithValue("@Articulo", Trim(TxtArticulo.Text))
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        ' Each call binds a new table, so calling RellenaGrid again refreshes the list instead of
        ' appending to it.
        Grid.DataSource = Dt
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Close()
    End Sub

End Class
