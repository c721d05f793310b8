''' <summary>
''' Shows one CRM activity together with its case and client, lists the comments recorded against
''' it, and lets the user add new ones. On load the grid is formatted, the activity is read using
''' the id already placed in TxtIdActividad, and then the comment grid is filled, so that id must be
''' set before the form loads. Every query runs on the shared Glb_cnnServer connection, which must
''' already be open. A new comment is inserted as PENDIENTE and appended to the grid in place,
''' without reloading it. When the form is left through the return button, comments are marked as
''' read unless the activity is cancelled or finished.
''' </summary>
Public Class FrmComentariosActividadCRM

#Region " Declaraciones "
    ''' <summary>
    ''' Columns follow the order RellenaGrid adds values (user, date, comment, time, status), so
    ''' every column except the comment text is centred.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Loads the activity row, joined to its case and client, into the form's fields by the given
    ''' id.
    ''' </summary>
    Private Sub TraerDatosActividad(ByVal id_Actividad As String)
        On Error GoTo Error1
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim lsql As String = ""

        lsql = lsql & "  Select Casos.FolioCaso, Casos.id_Cliente,C.nombre As NomCliente,FechaCreacion,"
        lsql = lsql & " A.id_Actividad, FechaActividad, DescripcionActividad, A.Estatus,"
        lsql = lsql & " A.Fum, A.id_Usuario,"
        lsql = lsql & " Casos.TipoCaso, Casos.descripcion,"
        lsql = lsql & " Casos.EstatusCaso"

        lsql = lsql & " From Clientes C"
        lsql = lsql & " inner join CrmCasos Casos on Casos.Id_Cliente = C.id_Cliente "
        lsql = lsql & " inner join CrmActividades A on A.FolioCaso =Casos.FolioCaso  "
        lsql = lsql & " Left Join Gob_Usuarios N         "
        lsql = lsql & " On Casos.asignadoA = N.id   "

        lsql = lsql & " Where id_Actividad = @id_Actividad"

        cmd = New SqlClient.SqlCommand(lsql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_Actividad", Trim(id_Actividad))
        dr = cmd.ExecuteReader
        Dim Filas As Integer = 0
        If dr.HasRows = True Then
            ' If more than one row matched, each Read overwrites the fields, so the last row read
            ' is what remains shown.
            Do While dr.Read

                txtTarea.Text = Trim(dr("DescripcionActividad"))
                DpFecha.Value = CDate(dr("FechaActividad")).Date
                CmbEstatusTarea.Text = Trim(dr("Estatus"))
                TxtFum.Text = Trim(dr("Fum"))
                TxtIdUsuario.Text = Trim(dr("id_Usuario"))

                TxtFolioCaso.Text = dr("FolioCaso")
                TxtIdCliente.Text = dr("Id_cliente")
                TxtNombreCliente.Text = dr("NomCliente")
                txtFechaCaso.Text = Format(dr("FechaCreacion"), "dd/MM/yyyy")
                lblEstatusCaso.Text = Trim(dr("EstatusCaso"))
                lblTipoCaso.Text = Trim(dr("TipoCaso"))
                txtAsuntoCaso.Text = Trim(dr("Descripcion"))

                ' The comparison is exact after Trim, so a status of CANCELADO or FINALIZADO locks
                ' comment entry and tints the frame green, while any other value, including an
                ' empty one, unlocks it.
                If Trim(dr("Estatus")) = "CANCELADO" Or Trim(dr("Estatus")) = "FINALIZADO" Then
                    cmdAceptar.Enabled = False
                    FrameDetalles.BackColor = System.Drawing.Color.LightGreen
                Else
                    cmdAceptar.Enabled = True
                    FrameDetalles.BackColor = System.Drawing.Color.White
                End If

            Loop
        Else
            ' With no matching row, the fields are cleared and the controls restored before the
            ' form is closed, and the message still names the id taken from TxtIdActividad.
            Reset()
            cmdAceptar.Enabled = True
            FrameDetalles.BackColor = System.Drawing.Color.White
            Me.Close()
            MsgBox("La Actividad Con el Id : " & Trim(TxtIdActividad.Text) & " No Se Localizo en la Base de Datos", MsgBoxStyle.Critical, "Actividad No Localizada")
        End If
        dr.Close()
        cmd = Nothing
        dr = Nothing
        Exit Sub
' The reader is closed only when it exists and is open, because the failure may come before or
' during ExecuteReader.
Error1:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        cmd = Nothing
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosComentario )")
    End Sub
    ''' <summary>
    ''' Only the activity fields are cleared; the case and client fields keep their values.
    ''' </summary>
    Private Sub Reset()
        txtTarea.Text = ""
        DpFecha.Value = Date.Today
        CmbEstatusTarea.Text = ""
        TxtFum.Text = ""
        TxtIdUsuario.Text = ""
    End Sub
#End Region

    Private Sub FrmComentariosActividadCRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        ' The activity is read before the grid is filled, so the enabled state of cmdAceptar is
        ' settled first.
        TraerDatosActividad(Trim(TxtIdActividad.Text))
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the activity's comments, oldest first by Fum. Rows that another user
    ''' left PENDIENTE are painted yellow and counted, so for example 5 rows, 2 of them pending from
    ''' others, gives the title "5 Comentarios Encontrados, 2 Comentarios No Leidos". A blank green
    ''' row is always added last, and cmdAceptar relies on it being the final row.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo Err_Renamed
        Dim Sql As String = ""
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Sql = ""
        Sql = Sql & " Select id_Actividad,  "
        Sql = Sql & " Fecha,                "
        Sql = Sql & " Comentario,           "
        Sql = Sql & " Estatus,              "
        Sql = Sql & " Fum,                  "
        Sql = Sql & " id_Usuario            "
        Sql = Sql & " From CrmActividadesDet"
        Sql = Sql & " Where id_Actividad    = @id_Actividad"
        Sql = Sql & " Order By Fum Asc      "

        cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@id_Actividad", Trim(TxtIdActividad.Text))
        dr = cmd.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        Dim Filas As Integer = 0
        Dim Pendientes As Integer = 0
        ' Clearing first keeps a refresh from duplicating rows.
        Grid.Rows.Clear()
        If dr.HasRows Then
            Do While dr.Read
                ' The Fum column shows only the time of day, on a 24-hour clock.
                Grid.Rows.Add(Trim(dr("id_usuario")), Format(dr("Fecha"), "dd/MM/yyyy"), Trim(dr("Comentario")), Format(dr("Fum"), "HH:mm:ss"), Trim(dr("Estatus")))
                Filas = Filas + 1
                ' Only the value read from the database is trimmed here, while Glb_Usuario is
                ' compared exactly as it stands.
                If Trim(dr("id_usuario")) <> Glb_Usuario And Trim(dr("Estatus")) = "PENDIENTE" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
                    Pendientes = Pendientes + 1
                End If
            Loop
        End If
        Me.Text = Filas & " Comentarios Encontrados, " & Pendientes & " Comentarios No Leidos"
        Me.Cursor = Cursors.Default
        ' The blank green row marks the end of the thread and is where the view is scrolled to.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
        dr.Close()

        cmd = Nothing
        dr = Nothing
        Grid.FirstDisplayedScrollingRowIndex = Grid.RowCount - 1
        Grid.Rows(Grid.RowCount - 1).Selected = True
        Exit Sub
Err_Renamed:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        cmd = Nothing
        dr = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub
    Private Sub cmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub


    ''' <summary>
    ''' Inserts one comment for the current activity, always with the status PENDIENTE, Fecha
    ''' holding the date alone, and Fum holding the full timestamp. It returns True once the insert
    ''' runs; on any error it shows the message and returns False.
    ''' </summary>
    Private Function InsertaComentario() As Boolean
        On Error GoTo Err_Renamed
        Dim Sql As String = ""
        Dim Cmd As SqlClient.SqlCommand

        Sql = ""
        Sql = Sql & " Insert Into CrmActividadesDet                             "
        Sql = Sql & " (id_Actividad,                                            "
        Sql = Sql & " Fecha,                                                    "
        Sql = Sql & " Comentario,                                               "
        Sql = Sql & " Estatus,                                                  "
        Sql = Sql & " Fum,                                                      "
        Sql = Sql & " Id_Usuario)                                               "
        Sql = Sql & " Values                                                    "
        Sql = Sql & " (@id_Actividad,                     "
        Sql = Sql & " @Fecha,  "
        Sql = Sql & " @Comentario,                  "
        Sql = Sql & " 'PENDIENTE',                                              "
        Sql = Sql & " @Fum,        "
        Sql = Sql & " @Id_Usuario)"

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@id_Actividad", Trim(TxtIdActividad.Text))
        Cmd.Parameters.AddWithValue("@Fecha", Now.Date)
        Cmd.Parameters.AddWithValue("@Comentario", Trim(TxtNuevoComentario.Text))
        ' RellenaGrid orders by Fum, so the stored value must carry both date and time.
        Cmd.Parameters.AddWithValue("@Fum", System.DateTime.Now)
        Cmd.Parameters.AddWithValue("@Id_Usuario", Trim(Glb_Usuario))
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Return True
Err_Renamed:
        Cmd = Nothing
        InsertaComentario = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( InsertaComentario )")
    End Function
    ''' <summary>
    ''' A comment made up only of spaces counts as empty and is rejected before anything is written.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Trim(TxtNuevoComentario.Text) = "" Then
            MsgBox("El Comentario No Puede Estar Vacio", MsgBoxStyle.Information, "Comentario Incorrecto")
            Exit Sub
        End If
        If InsertaComentario() Then
            ' The trailing green row is removed and then added back after the new comment, so the
            ' grid matches what a reload would show without running the query again.
            Grid.Rows.RemoveAt(Grid.Rows.Count - 1)
            ' The own user's new row is left unhighlighted, just as RellenaGrid would leave it,
            ' but the counts in the title are not recalculated.
            Grid.Rows.Add(Trim(Glb_Usuario), Format(Date.Now(), "dd/MM/yyyy"), Trim(TxtNuevoComentario.Text), Format(Date.Now(), "HH:mm:ss"), "PENDIENTE")
            TxtNuevoComentario.Text = ""

            Grid.Rows.Add("")
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen


            Grid.Rows(Grid.Rows.Count - 1).Selected = True

            MsgBox("El Comentario Sobre la Actividad se Registro Correctamente", MsgBoxStyle.Information, "Comentario Registrado")

            Grid.FirstDisplayedScrollingRowIndex = Grid.RowCount - 1
            Grid.Rows(Grid.RowCount - 1).Selected = True

        End If
    End Sub

    ''' <summary>
    ''' Clears the activity fields, tells the user the action was cancelled, then closes and
    ''' disposes the form.
    ''' </summary>
    Private Sub cmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Reset()
        MsgBox("Accion Cancelada", MsgBoxStyle.Critical, "Accion Cancelada")
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cmdRegresar_Click(sender As Object, e As EventArgs) Handles cmdRegresar.Click
        ' Status is compared trimmed and upper-cased here, unlike the exact comparison used when
        ' the activity was loaded.
        If CmbEstatusTarea.Text.Trim.ToUpper <> "CANCELADO" And CmbEstatusTarea.Text.Trim.ToUpper <> "FINALIZADO" Then
            'AQUI SE MARCAN TODOS LOS COMENTARIOS DE LA ACTIVIDAD QUE SE LEYERON CON FECHA ACTUAL
            If Not MarcarComentariosCRMLeidos(Trim(TxtIdActividad.Text), Trim(NetVariables.Glb_Usuario)) Then
                ' Err.Description is shown when the marking call reports failure, and the form
                ' closes regardless.
                MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( MarcarLeidos )")
            End If
            Reset()
        End If
        Me.Close()
    End Sub

End Class
