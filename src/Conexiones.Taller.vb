Imports System.Data.SqlClient

' Workshop orders (PedidosTaller, PedidosTallerDet).
Partial Module Conexiones

    ''' <summary>The inventory operations (operacionesinv) by their type.</summary>
    Public Sub pubRellenarOperacionesInvOFI(ByVal Cbo As Object, ByVal Todas As Boolean, ByVal Tipo As String, ByVal Filtro As String)
        ' The same Tipo value fills both columns, so each entry shows and carries the operation
        ' type itself, sorted alphabetically.
        Dim Dt = TablaCatalogo("SELECT DISTINCT Tipo, Tipo AS Nombre FROM operacionesinv ORDER BY Tipo", False)
        If Todas Then
            ' With Todas, a TODAS row is inserted at position 0, so it stays first, ahead of the
            ' sorted types.
            Dim r = Dt.NewRow() : r(0) = "TODAS" : r(1) = "TODAS" : Dt.Rows.InsertAt(r, 0)
        End If
        LlenaCombo(Cbo, Dt, "Nombre", "Valor")
    End Sub

    ''' <summary>One column of a workshop order: ESTATUS or CONFIRMO ("" when there is no order).</summary>
    Public Function DameValorPedidoTaller(ByVal Pedido As String, ByVal Campo As String) As String
        ' Any Campo other than CONFIRMO (compared trimmed and upper-cased) reads Estatus, so only
        ' one of these two fixed column names ever reaches the SQL text.
        Dim Columna = If(UCase(Trim(Campo)) = "CONFIRMO", "Confirmo", "Estatus")
        Dim Dt = LeeTabla("SELECT " & Columna & " FROM PedidosTaller WHERE Pedido = @Pedido", New SqlParameter("@Pedido", Trim(Pedido)))
        ' No matching order gives "", and only the first row's value is returned.
        Return If(Dt.Rows.Count = 0, "", Trim(Dt.Rows(0)(0).ToString))
    End Function

    ''' <summary>Posts a workshop order: its lines with nothing ordered go, the order becomes ACTUALIZAD.</summary>
    Public Function sp_ActualizaPedidosTaller(ByVal Pedido As String) As Boolean
        Glb_cnnServer.Dispose()
        Dim Tran = Glb_cnnServer.BeginTransaction
        Try
            ' Lines with nothing ordered (Pedida = 0) are deleted inside the same transaction as
            ' the status change, so a rollback below also brings them back.
            Using cmd As New SqlCommand("DELETE FROM PedidosTallerDet WHERE Pedido = @Pedido AND Pedida = 0", Tran.Connection, Tran)
                cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE PedidosTaller SET Estatus = 'ACTUALIZAD', Fum = @Fum, id_Usuario = @Usuario WHERE Pedido = @Pedido AND Estatus = 'CAPTURA'", Tran.Connection, Tran)
                cmd.Parameters.AddWithValue("@Fum", Now)
                cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
                ' The update only matches an order still in CAPTURA. Posting the same order a
                ' second time finds ACTUALIZAD, changes 0 rows, and rolls back, so no lines are
                ' deleted and the result is False.
                If cmd.ExecuteNonQuery() <> 1 Then
                    Tran.Rollback()
                    Return False
                End If
            End Using
            Tran.Commit()
            Return True
        Catch ex As Exception
            ' Any database error undoes both steps and is rethrown to the caller rather than
            ' turned into False.
            Tran.Rollback()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Takes a posted workshop order back to CAPTURA and records who authorised it and why in the
    ''' supervisor log (Gob_RegistroPermisos).
    ''' </summary>
    Public Function sp_DesactualizaPedidosTaller(ByVal Pedido As String, ByVal TipoPermiso As String, ByVal Supervisor As String,
                                                 ByVal Razon As String, ByVal Tabla As String, ByVal Forma As String) As Boolean
        Glb_cnnServer.Dispose()
        Dim Tran = Glb_cnnServer.BeginTransaction
        Try
            ' Only an order in ACTUALIZAD goes back to CAPTURA. Lines deleted when it was posted
            ' are not restored here.
            Using cmd As New SqlCommand("UPDATE PedidosTaller SET Estatus = 'CAPTURA', Fum = @Fum, id_Usuario = @Usuario WHERE Pedido = @Pedido AND Estatus = 'ACTUALIZAD'", Tran.Connection, Tran)
                cmd.Parameters.AddWithValue("@Fum", Now)
                cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
                ' When the order is missing or not posted, nothing is written to the permission
                ' log and the result is False.
                If cmd.ExecuteNonQuery() <> 1 Then
                    Tran.Rollback()
                    Return False
                End If
            End Using
            ' The log row shares the transaction with the status change, so the status cannot be
            ' committed without its authorisation record.
            Using cmd As New SqlCommand("INSERT INTO Gob_RegistroPermisos (TipoPermiso, Tabla, Forma, Registro, Razon, Supervisor, Usuario, Fecha) " &
                                        "VALUES (@TipoPermiso, @Tabla, @Forma, @Registro, @Razon, @Supervisor, @Usuario, @Fecha)", Tran.Connection, Tran)
                cmd.Parameters.AddWithValue("@TipoPermiso", Trim(TipoPermiso))
                cmd.Parameters.AddWithValue("@Tabla", Trim(Tabla))
                cmd.Parameters.AddWithValue("@Forma", Trim(Forma))
                cmd.Parameters.AddWithValue("@Registro", Trim(Pedido))
                cmd.Parameters.AddWithValue("@Razon", Trim(Razon))
                cmd.Parameters.AddWithValue("@Supervisor", Trim(Supervisor))
                cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                cmd.Parameters.AddWithValue("@Fecha", Now)
                cmd.ExecuteNonQuery()
            End Using
            Tran.Commit()
            ' These module-level values are set only after the commit succeeds, so they never
            ' report CAPTURA for a change that was rolled back.
            RefrescaEstatusPedidoNew = True
            EstatusPedidoNew = "CAPTURA"
            Return True
        Catch ex As Exception
            Tran.Rollback()
            Throw
        End Try
    End Function

    ''' <summary>Marks a workshop order as printed.</summary>
    Public Function ActualizaEstatusImpresionPedido(ByVal Pedido As String) As Boolean
        Using cmd As New SqlCommand("UPDATE PedidosTaller SET EstatusImpresion = 'IMPRESO' WHERE Pedido = @Pedido", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Pedido", Trim(Pedido))
            ' This runs outside any transaction. The result is True when exactly one order row
            ' matched, including one already marked IMPRESO, and False when the order does not
            ' exist.
            Return cmd.ExecuteNonQuery() = 1
        End Using
    End Function

End Module
