' Lists received-order inventory movements (type RECPED, status 'Actualizad', on entry operations)
' for the current company and lets the user pick one. On load the branch combo is filled before
' the grid, because the query reads the combo's selection. EstableceSql builds the SQL text and
' attaches its parameters to the command that RellenaGrid then runs. Clicking a row stores its
' movement and concept in selMovtoRecPed and selConceptoRecPed. Accept closes only when a movement
' is stored, and Cancel clears it before closing.
Imports System.Data.SqlClient

Public Class frmSelRecPed

    Private Sub frmSelRecPed_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtRecPed.Text = ""
        txtConcepto.text = ""
        ' The branch combo must be filled before RellenaGrid, since the branch filter in
        ' EstableceSql reads its selected value.
        Call pubRellenarCboSucursales(cboSucursal, True, New String() {})
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds the text and adds its parameters to the caller's command as it goes, so the returned
    ''' SQL only works with that same command.
    ''' </summary>
    Private Function EstableceSql(ByVal cmd As SqlCommand) As String

        Dim strSql As String = ""

        strSql &= " Select M.Movimiento,M.id_sucursal,coalesce(M.Pedido1,'') as OC,M.Folio as FolioAlmacen,  "
        strSql &= " M.Tipo as TipoMovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        ' The supplier name is looked up within the movement's own company, because supplier codes
        ' are matched together with id_empresa.
        strSql &= " (Select nombre from proveedores where proveedor = M.proveedor and id_empresa=M.id_empresa) as NomProveedor,"
        strSql &= " coalesce(M.coment1,'') as Concepto,"
        strSql &= " coalesce(M.coment2,'') as Comentarios,"
        strSql &= " coalesce(M.renglones,0) as Renglones,"
        strSql &= " coalesce(M.cantart,0) as CantArt ,"
        strSql &= " coalesce(M.costo,0)  as Subtotal,"
        strSql &= " coalesce(M.ivacosto,0) as ImpIva,"
        strSql &= " 0 as Descuento,"
        ' Importe is cost plus VAT, with no discount; for example a cost of 100 and VAT of 16 give
        ' 116.
        strSql &= " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        strSql &= " M.fum,"
        strSql &= " M.id_usuario, "
        strSql &= " O.Entrada_Salida "
        strSql &= " From  movtosinvent M"
        strSql &= " inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "
        strSql &= " Where "
        strSql &= "  M.Id_Empresa = @IdEmpresa "
        cmd.Parameters.AddWithValue("@IdEmpresa", Glb_Id_Empresa.Trim)
        strSql &= " And M.Tipo = 'RECPED'"
        strSql &= " And M.estatus = 'Actualizad'"
        ' The branch filter is skipped when the selected value is zero, but the parameter itself
        ' takes the combo's text.
        If cboSucursal.SelectedValue <> 0 Then
            strSql &= " And M.Id_sucursal   = @IdSucursal"
            cmd.Parameters.AddWithValue("@IdSucursal", cboSucursal.Text.Trim)
        End If
        If txtProveedor.Text.Trim.Length > 0 Then
            strSql &= " And M.Proveedor = @Proveedor"
            cmd.Parameters.AddWithValue("@Proveedor", txtProveedor.Text)
        End If
        strSql &= " And O.Entrada_Salida = 'E'"

        strSql &= "  Order By M.Fecha ,M.Tipo Asc "

        Return strSql

    End Function

    Sub RellenaGrid()

        ' lector is still Nothing if the failure happens before ExecuteReader, so the handler
        ' checks it before closing it.
        On Error GoTo L0

        Dim varSql As String = ""

        Dim cmd As New SqlCommand("", Glb_cnnServer)

        varSql = EstableceSql(cmd)

        cmd.CommandText = varSql

        Dim lector As SqlDataReader = cmd.ExecuteReader()

        ' Counts the rows added, for the window title.
        Dim x As Integer = 0

        Cursor = Cursors.WaitCursor : Grid.Rows.Clear()

        If lector.HasRows Then
            While lector.Read
                x = x + 1
                Grid.Rows.Add(Format(lector("Fecha"), "dd/MM/yyyy"), Trim(lector("Movimiento")),
                                Trim(lector("TipoMovimientoAlmacen")),
                                Trim(lector("FolioAlmacen")),
                                Trim(lector("OC")),
                                Trim(lector("Concepto")),
                                Trim(lector("Renglones")),
                                Trim(lector("CantArt")),
                                FormatNumber(lector("SubTotal"), 2),
                                FormatNumber(lector("ImpIva"), 2),
                                FormatNumber(lector("Descuento"), 2),
                                FormatNumber(lector("Importe"), 2),
                                Format(lector("Fum"), "dd/MM/yyyy HH:mm:ss"),
                                Trim(lector("id_Usuario")))

                ' Highlights the total cell of the row just added, which is always the last row.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColTotal").Style.BackColor = Color.LightGreen

            End While

        End If

        Cursor = Cursors.Default
        Me.Text = My.Application.Info.ProductName & " (" & x & ") Documentos Encontrados "

        lector.Close() : lector = Nothing : cmd = Nothing

        Exit Sub
L0:
        If lector IsNot Nothing AndAlso Not lector.IsClosed Then lector.Close()
        Cursor = Cursors.Default : cmd = Nothing : lector = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If selMovtoRecPed.ToString.Trim.Length <= 0 Then
            MsgBox("Debes Seleccionar una Recepcion de Pedido para Continuar", vbExclamation + vbOKOnly, "Documento no Especificado")
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        selMovtoRecPed = ""

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads from the current cell's row rather than from e, so it takes whichever row the grid has
    ''' made current.
    ''' </summary>
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick

        ' With an empty grid, both selections are cleared, so Accept will refuse to close.
        If Grid.Rows.Count < 1 Then
            selMovtoRecPed = ""
            selConceptoRecPed = ""
            Exit Sub
        End If


        selMovtoRecPed = Trim(Me.Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString)
        selConceptoRecPed = Trim(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColConcepto").Value.ToString)

        txtConcepto.Text = selConceptoRecPed
        ' Shows type and folio joined by a dash, for example "RECPED-15".
        txtRecPed.Text = Trim(Me.Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColTipoMovimiento").Value.ToString) & "-" & Me.Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFolio").Value.ToString

    End Sub

    ''' <summary>
    ''' Re-runs the query with the current branch and supplier filters.
    ''' </summary>
    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click

        Call RellenaGrid()

    End Sub
End Class
