Imports System.Data.SqlClient

' CRM activities (CrmActividades, CrmActividadesDet) and cases (CrmCasos).
Partial Module Conexiones

    ''' <summary>
    ''' Goes through TraerDetallesActividadCRM, so a non-numeric id or a missing activity gives ""
    ''' instead of an error.
    ''' </summary>
    Public Function DameEstatusActividadCRM(ByVal IdActividad As String) As String
        Return TraerDetallesActividadCRM(IdActividad, "Estatus")
    End Function

    ''' <summary>One column (Estatus, TituloActividad, DescripcionActividad, RespuestaActividad) of an activity.</summary>
    Public Function TraerDetallesActividadCRM(ByVal IdActividad As String, ByVal Columna As String) As String
        ' The column name is pasted into the SQL text, so only these four names pass. The match
        ' ignores case and surrounding spaces. Any other name returns "" without querying.
        Select Case UCase(Trim(Columna))
            Case "ESTATUS", "TITULOACTIVIDAD", "DESCRIPCIONACTIVIDAD", "RESPUESTAACTIVIDAD"
            Case Else
                Return ""
        End Select
        ' A non-numeric id returns "" here, so the CInt below never meets text like "12a".
        If Not IsNumeric(Trim(IdActividad)) Then Return ""
        Using cmd As New SqlCommand("SELECT " & Columna & " FROM CrmActividades WHERE id_Actividad = @id", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@id", CInt(Trim(IdActividad)))
            Dim v = cmd.ExecuteScalar()
            ' Both a missing row (Nothing) and a NULL column come back as "".
            Return If(v Is Nothing OrElse IsDBNull(v), "", Trim(v.ToString))
        End Using
    End Function

    ''' <summary>
    ''' A non-numeric id counts as 0 without querying; otherwise the result is the number of rows
    ''' with that id.
    ''' </summary>
    Public Function ExisteActividadCRM(ByVal IdActividad As String) As Integer
        If Not IsNumeric(Trim(IdActividad)) Then Return 0
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM CrmActividades WHERE id_Actividad = @id", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@id", CInt(Trim(IdActividad)))
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Sets an activity's status inside the caller's transaction, with the answer when one is given;
    ''' the board repaints from the refresh globals.
    ''' </summary>
    Public Function CambiaEstatusActividadCRM(ByVal IdActividad As String, ByVal Estatus As String, ByVal Transaccion As SqlTransaction, Optional ByVal Respuesta As String = Nothing) As Boolean
        Try
            ' The command runs on Transaccion.Connection, so the caller must pass a live
            ' transaction and later commit or roll it back. Passing Nothing throws inside the Try,
            ' which shows a message and returns False. The answer column is only written when
            ' Respuesta is not Nothing, so an empty string clears the answer while omitting it
            ' leaves it as it is.
            Using cmd As New SqlCommand("UPDATE CrmActividades SET Estatus = @Estatus, Fum = @Fum" & If(Respuesta Is Nothing, "", ", RespuestaActividad = @Respuesta") & " WHERE id_Actividad = @id", Transaccion.Connection, Transaccion)
                cmd.Parameters.AddWithValue("@Estatus", Trim(Estatus))
                If Respuesta IsNot Nothing Then cmd.Parameters.AddWithValue("@Respuesta", Trim(Respuesta))
                cmd.Parameters.AddWithValue("@Fum", Now)
                cmd.Parameters.AddWithValue("@id", CInt(Trim(IdActividad)))
                ' If no row or more than one row is updated, the function returns False without a
                ' message and without touching the refresh globals.
                If cmd.ExecuteNonQuery() <> 1 Then Return False
            End Using
            ' These globals are set only after the single-row update succeeds. They reflect the
            ' new status even though the caller's transaction is still uncommitted.
            RefrescaEstatusActividadNew = True
            EstatusActividadNew = Trim(Estatus)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error (CambiaEstatusActividadCRM)")
            Return False
        End Try
    End Function

    ''' <summary>Marks as read the comments that other users left on the activity.</summary>
    Public Function MarcarComentariosCRMLeidos(ByVal IdActividad As String, ByVal Usuario As String) As Boolean
        ' Only PENDIENTE comments written by someone other than Usuario become LEIDO; the user's
        ' own comments keep their status. Database errors are not caught here.
        Using cmd As New SqlCommand("UPDATE CrmActividadesDet SET Estatus = 'LEIDO' WHERE id_Actividad = @id AND Estatus = 'PENDIENTE' AND id_Usuario <> @Usuario", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@id", CInt(Trim(IdActividad)))
            cmd.Parameters.AddWithValue("@Usuario", Trim(Usuario))
            cmd.ExecuteNonQuery()
        End Using
        Return True
    End Function

    ' The counts are the board's own (frmActividadesUsuario's Com, CL and CNL columns).
    Private Function CuentaComentariosCRM(ByVal IdActividad As String, ByVal Condicion As String) As Integer()
        ' Returns one row with three counts: all comments, then read ones, then pending ones. The
        ' last two skip comments by the activity's creator (A.id_Usuario) and are narrowed by
        ' Condicion, which is appended raw and must start with " AND".
        Dim Sql = "SELECT (SELECT COUNT(*) FROM CrmActividadesDet WHERE A.id_Actividad = id_Actividad), " &
                  "(SELECT COUNT(*) FROM CrmActividadesDet WHERE A.id_Actividad = id_Actividad AND Estatus = 'LEIDO' AND A.id_Usuario <> id_Usuario" & Condicion & "), " &
                  "(SELECT COUNT(*) FROM CrmActividadesDet WHERE A.id_Actividad = id_Actividad AND Estatus = 'PENDIENTE' AND A.id_Usuario <> id_Usuario" & Condicion & ") " &
                  "FROM CrmActividades A WHERE A.id_Actividad = @id"
        Using cmd As New SqlCommand(Sql, Glb_cnnServer)
            cmd.Parameters.AddWithValue("@id", CInt(Trim(IdActividad)))
            Using dr = cmd.ExecuteReader()
                ' When the activity does not exist, all three counts are 0.
                If Not dr.Read() Then Return {0, 0, 0}
                Return {CInt(dr(0)), CInt(dr(1)), CInt(dr(2))}
            End Using
        End Using
    End Function

    Public Sub DameDetallesComentariosActividadesCRM(ByVal IdActividad As String)
        ' Limits the read and unread counts to activities whose AsignadoA is the creator's
        ' Gob_Usuarios id; the total stays unfiltered.
        Dim c = CuentaComentariosCRM(IdActividad, " AND A.AsignadoA = (SELECT id FROM Gob_Usuarios WHERE Usuario = A.id_Usuario)")
        ComActTot = c(0) : ComActLeidos = c(1) : ComActNOLeidos = c(2)
    End Sub

    Public Sub DameDetallesComentariosEncargosCRM(ByVal IdActividad As String)
        ' With no extra condition, the counts cover every activity regardless of who it is
        ' assigned to.
        Dim c = CuentaComentariosCRM(IdActividad, "")
        ComEncTot = c(0) : ComEncLeidos = c(1) : ComEncNOLeidos = c(2)
    End Sub

    ''' <summary>Lists the given folio first, then the customer's cases (ABIERTOS: not finished or cancelled).</summary>
    Public Sub CargaCasosCliente(ByVal Cbo As ComboBox, ByVal IdCliente As String, ByVal Tipo As String, ByVal Folio As String)
        ' The parentheses keep the ABIERTOS filter on the customer branch only. OR FolioCaso =
        ' @Folio always brings the given folio, even when it is closed or belongs to another
        ' customer, and the ORDER BY key 0 puts it first.
        Dim Sql = "SELECT FolioCaso, TituloCaso FROM CrmCasos WHERE (id_Cliente = @Cliente"
        If UCase(Trim(Tipo)) = "ABIERTOS" Then Sql &= " AND EstatusCaso NOT IN ('FINALIZADO','CANCELADO')"
        Sql &= ") OR FolioCaso = @Folio ORDER BY CASE WHEN FolioCaso = @Folio THEN 0 ELSE 1 END, FolioCaso"
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(Sql, Glb_cnnServer)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", Trim(IdCliente))
            da.SelectCommand.Parameters.AddWithValue("@Folio", Trim(Folio))
            da.Fill(dt)
        End Using
        Cbo.DataSource = dt
        ' Both the value and the shown text are the folio.
        Cbo.ValueMember = "FolioCaso"
        Cbo.DisplayMember = "FolioCaso"
    End Sub

    Public Function DameEstatusCaso(ByVal Folio As String) As String
        Using cmd As New SqlCommand("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = @Folio", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Folio", Trim(Folio))
            Dim v = cmd.ExecuteScalar()
            ' The result is also kept in the EstatusCaso global; an unknown folio leaves it as "".
            EstatusCaso = If(v Is Nothing OrElse IsDBNull(v), "", Trim(v.ToString))
            Return EstatusCaso
        End Using
    End Function

    ''' <summary>Sets a case's status with the reason.</summary>
    Public Function SP_UpdateEstatusCasos(ByVal Folio As String, ByVal Estatus As String, ByVal Motivo As String) As Boolean
        Using cmd As New SqlCommand("UPDATE CrmCasos SET EstatusCaso = @Estatus, RazonEstatus = @Motivo, Fum = @Fum WHERE FolioCaso = @Folio", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Estatus", Trim(Estatus))
            cmd.Parameters.AddWithValue("@Motivo", Trim(Motivo))
            cmd.Parameters.AddWithValue("@Fum", Now)
            cmd.Parameters.AddWithValue("@Folio", Trim(Folio))
            ' True only when exactly one case row changed; an unknown folio gives False.
            Return cmd.ExecuteNonQuery() = 1
        End Using
    End Function

End Module
