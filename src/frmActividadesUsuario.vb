' Lists CRM tasks of type TAREA in two grids: GridActividades shows tasks whose AsignadoA is the
' selected responsible user, and GridEncargos shows tasks created by that user. Each grid has a
' builder that turns the filter controls into SQL text plus a parameter list, and a fill method
' that runs it on Glb_cnnServer, adds one row per record and colors the row by status. Clicking an
' action cell changes the task's status inside a transaction and repaints the current row.
' Clicking a comment cell opens the comments dialog and reloads that row's counters.
' RellenaGridEncargos writes a title with both row counters, so RellenaGridActividades must run
' before it for the first count to be current.
Imports System.Data.SqlClient
Public Class frmActividadesUsuario
    ''' <summary>
    ''' When set to 1 before the form loads, the Load handler fills GridActividades right away; any
    ''' other value leaves both grids empty until Refresh is clicked.
    ''' </summary>
    Public iOpcExterna As Integer
    ''' <summary>
    ''' Id of the row acted on by FinalizarCaso or ActividadRealizada, read from the grid's current
    ''' row.
    ''' </summary>
    Private id_Actividad As String
    ''' <summary>
    ''' Holds the status returned by DameEstatusActividadCRM before any change is made; it is used
    ''' only to refuse tasks that are CANCELADO or FINALIZADO.
    ''' </summary>
    Private NuevoEstatus As String
    ''' <summary>
    ''' Row counts of the last fill of each grid, reset at the start of that fill; both are written
    ''' into the window title.
    ''' </summary>
    Private ContadorActividades As Integer
    Private ContadorEncargos As Integer
    ''' <summary>
    ''' Per-row scratch values shared by both fill methods; each is reset before a fill and
    ''' rewritten for every record read.
    ''' </summary>
    Private Asignado As String
    Private Solicitante As String
    Private ImagenOrigen As Image
    Private Texto As String
    Private Comentar As String
    ''' <summary>
    ''' Centers columns by position, not by name, in both grids, so both must share one column
    ''' layout. Going by the value order used by Rows.Add in the fill methods, indexes 0 to 6, 8 and
    ''' 11 are the id, action label, comment link, the three comment counts, priority, description
    ''' and due date. Adding or moving a designer column changes which columns end up centered.
    ''' </summary>
    Private Sub FormateaGrid()
        '
        Me.GridActividades.Columns(0).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(1).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(2).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(3).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(4).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(5).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(6).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(8).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.Columns(11).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridActividades.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        '
        Me.GridEncargos.Columns(0).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(1).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(2).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(3).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(4).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(5).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(6).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(8).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.Columns(11).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridEncargos.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Returns the SELECT text for the assigned-tasks grid and appends every @-parameter it uses to
    ''' the caller's list, so the caller must add that same list to its command. Com counts all
    ''' comment rows of the task. CL and CNL count LEIDO and PENDIENTE comments written by someone
    ''' other than the creator, but here they also require AsignadoA to be the creator's own
    ''' Gob_Usuarios id, so for a task assigned to another user both come out 0. The comma join with
    ''' CrmCasos drops tasks whose FolioCaso has no case row.
    ''' </summary>
    Private Function EstableceSqlActividades(Parametros As List(Of SqlParameter), Optional FolioCaso As String = "") As String
        Dim Sql As String = ""
        '
        Sql &= "  Select id_Actividad,"
        Sql &= " A.FolioCaso,FechaActividad,"
        Sql &= " DescripcionActividad,"
        Sql &= " PrioridadActividad,ChecarVence,"
        Sql &= " FechaVenceActividad,A.Estatus,A.Fum,     "
        Sql &= " (Select Coalesce (Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad) As Com,               "
        Sql &= " (Select Coalesce(Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad "
        Sql &= " And Estatus = 'LEIDO' And A.id_Usuario <> id_usuario And A.AsignadoA = "
        Sql &= " (Select id From Gob_Usuarios Where usuario = A.id_Usuario)) As CL,         "
        Sql &= " (Select Coalesce(Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad                                                         "
        Sql &= " And Estatus = 'PENDIENTE' And A.id_Usuario <> id_usuario "
        Sql &= " And A.AsignadoA = (Select id From Gob_Usuarios Where Usuario = A.id_Usuario)) As CNL,    "
        Sql &= " (Select Nombre From Gob_Usuarios Where A.AsignadoA = id) As Responsable,                                          "
        Sql &= " (Select Nombre From Gob_Usuarios Where A.id_usuario = Usuario) As Solicitante                                     "
        Sql &= " From CrmActividades A, CrmCasos As Casos       "
        ' Rows whose id is '0' are excluded in both the folio mode and the filter mode.
        Sql &= " Where id_Actividad <> '0'                      "
        Sql &= " And Casos.FolioCaso = A.FolioCaso"

        ' A non-blank folio selects only that case's tasks and skips every other filter, including
        ' the TAREA type and the status restriction.
        If Trim(FolioCaso) <> "" Then
            Sql &= " And A.FolioCaso = @FolioCaso"
            Parametros.Add(New SqlParameter("@FolioCaso", Trim(FolioCaso)))
        Else
            ' Both bounds are inclusive and are inlined as text literals in yyyy/MM/dd form, which
            ' carries no time part, so each bound compares against midnight of the chosen day.
            If Me.chkPorFechas.Checked Then
                Sql &= " And A.FechaActividad >= '" & Format(Me.DpFechaIni.Value, "yyyy/MM/dd") & "'"
                Sql &= " And A.FechaActividad <= '" & Format(Me.DpFechaFin.Value, "yyyy/MM/dd") & "'"
            End If
            '
            If Trim(Me.TxtFiltro.Text) <> "" Then
                ' Substring match; because the typed text is bound as a parameter, any % or _ it
                ' contains still acts as a LIKE wildcard.
                Sql &= " AND  A.DescripcionActividad  Like ('%' + @Filtro + '%') "
                Parametros.Add(New SqlParameter("@Filtro", Trim(Me.TxtFiltro.Text)))
            End If
            '
            Sql &= " And A.TipoActividad ='TAREA' "
            ' Outside folio mode this grid always limits rows to TAREA tasks in ACTIVO or
            ' REALIZADO, unlike the requested-tasks query, where the status restriction depends on
            ' CboEstatusConsulta.
            Sql &= " And A.Estatus in ('ACTIVO','REALIZADO')"
            '
            If Me.CboResponsable.Text.Trim.Length > 0 Then
                ' Presence is judged by the combo's text, but the value sent is SelectedValue. If
                ' text shows with no item selected, CStr(Nothing) gives "" and the query then
                ' matches only AsignadoA = ''. After the supervisor button sets SelectedIndex to
                ' -1 the text is empty, so this filter is dropped and every user's tasks are
                ' listed.
                Sql &= " And A.AsignadoA = @Responsable"
                Parametros.Add(New SqlParameter("@Responsable", Trim(CStr(Me.CboResponsable.SelectedValue))))
            End If
            '
            If Trim(Me.CboPrioridadConsulta.Text) <> "" And Trim(Me.CboPrioridadConsulta.Text) <> "TODOS" And Trim(Me.CboPrioridadConsulta.Text) <> "TODAS" Then
                Sql &= " And A.PrioridadActividad = @Prioridad"
                Parametros.Add(New SqlParameter("@Prioridad", Trim(Me.CboPrioridadConsulta.Text)))
            End If
        End If
        '
        Sql &= " Order By A.FechaActividad Desc "
        '
        Debug.Print(Sql)
        '
        Return Sql
    End Function

    ''' <summary>
    ''' Same shape as the assigned-tasks query, but the responsible filter selects tasks created by
    ''' the chosen user, matched through the Usuario login name found for that Gob_Usuarios id. CL
    ''' and CNL here count other users' LEIDO and PENDIENTE comments without the self-assignment
    ''' condition. The fill method reads columns by name, so their order in this SELECT does not
    ''' matter.
    ''' </summary>
    Private Function EstableceSqlEncargos(Parametros As List(Of SqlParameter), Optional FolioCaso As String = "") As String
        Dim Sql As String = ""
        '
        Sql &= " Select id_Actividad,A.FolioCaso,FechaActividad,"
        Sql &= " DescripcionActividad,PrioridadActividad,"
        Sql &= " ChecarVence,FechaVenceActividad,A.Estatus, A.fum,A.id_Usuario, A.AsignadoA,  "
        Sql &= " (Select Coalesce(Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad) As Com,    "
        Sql &= " (Select Coalesce(Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad And Estatus = 'LEIDO' And A.id_Usuario <> id_Usuario) As CL,             "
        Sql &= " (Select Coalesce(Count(*),0) Nombre From CrmActividadesDet Where A.id_Actividad = id_Actividad             And Estatus = 'PENDIENTE' And A.id_Usuario <> id_Usuario) As CNL,        "
        Sql &= " (Select Nombre From Gob_Usuarios Where A.id_usuario = Usuario) As Solicitante,    "
        Sql &= " (Select Nombre From Gob_Usuarios Where A.AsignadoA = id) As Responsable           "
        Sql &= " From CrmActividades A, CrmCasos As Casos       "
        ' Same exclusion of id '0' and same join to CrmCasos as the assigned-tasks query.
        Sql &= " Where id_Actividad <> '0'     "
        Sql &= " And Casos.FolioCaso = A.FolioCaso              "
        '
        If Trim(FolioCaso) <> "" Then
            Sql &= " And A.FolioCaso = @FolioCaso"
            Parametros.Add(New SqlParameter("@FolioCaso", Trim(FolioCaso)))
        Else
            If Me.chkPorFechas.Checked Then
                Sql &= " And A.FechaActividad >= '" & Format(Me.DpFechaIni.Value, "yyyy/MM/dd") & "'          "
                Sql &= " And A.FechaActividad <= '" & Format(Me.DpFechaFin.Value, "yyyy/MM/dd") & "'          "
            End If
            '
            If Trim(Me.TxtFiltro.Text) <> "" Then
                Sql &= " And  "
                Sql &= " A.DescripcionActividad  Like '%' + @Filtro + '%'"
                Parametros.Add(New SqlParameter("@Filtro", Trim(Me.TxtFiltro.Text)))
            End If
            '
            Sql &= " And A.TipoActividad ='TAREA' "
            '
            If Trim(Me.CboEstatusConsulta.Text) <> "" Then
                If Me.CboEstatusConsulta.Text <> "TODOS" Then
                    If Me.CboEstatusConsulta.Text <> "TODAS" Then
                        Sql &= " And A.Estatus IN ('ACTIVO','REALIZADO')"
                    End If
                End If
            End If
            '
            If Me.CboResponsable.Text.Trim.Length > 0 Then
                ' If no Gob_Usuarios row has that Id, the subquery yields NULL, the comparison is
                ' never true and the grid comes back empty.
                Sql &= " And A.id_Usuario = (Select Usuario From Gob_Usuarios Where Id = @Responsable)"
                Parametros.Add(New SqlParameter("@Responsable", Trim(CStr(Me.CboResponsable.SelectedValue))))
            End If
            '
            If Trim(Me.CboPrioridadConsulta.Text) <> "" Then
                If Trim(Me.CboPrioridadConsulta.Text) <> "TODOS" Then
                    If Trim(Me.CboPrioridadConsulta.Text) <> "TODAS" Then
                        Sql &= " And A.PrioridadActividad = @Prioridad"
                        Parametros.Add(New SqlParameter("@Prioridad", Trim(Me.CboPrioridadConsulta.Text)))
                    End If
                End If
            End If
        End If
        ' Newest activity date first, the same order as the assigned-tasks grid.
        Sql &= " Order By A.FechaActividad Desc    "
        '
        Return Sql
    End Function

    ''' <summary>
    ''' Order matters: RellenaGridEncargos writes the title using ContadorActividades, so the
    ''' assigned-tasks grid is filled first.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGridActividades()
        RellenaGridEncargos()
    End Sub

    ''' <summary>
    ''' Runs the assigned-tasks query and rebuilds GridActividades from the reader. The reader stays
    ''' open on the shared Glb_cnnServer until every row is added, so that connection must already
    ''' be open. Any runtime error jumps to Falla_local, which reports it and leaves in place
    ''' whatever rows were added before the failure.
    ''' </summary>
    Private Sub RellenaGridActividades()
        On Error GoTo Falla_local
        '
        Dim Parametros As New List(Of SqlParameter)
        Dim Sql As String = Me.EstableceSqlActividades(Parametros)
        '
        Dim Rs As SqlDataReader
        Dim ComandoSql As SqlCommand
        '
        Me.Cursor = Cursors.WaitCursor
        '
        ComandoSql = New SqlCommand(Sql, Glb_cnnServer)
        ComandoSql.Parameters.AddRange(Parametros.ToArray())
        Rs = ComandoSql.ExecuteReader
        ' The counter, the bar and the grid are all reset before reading, so repeated refreshes
        ' replace the rows instead of appending, and the count covers only this run.
        ContadorActividades = 0
        Barra.Value = 0
        '
        Me.GridActividades.Rows.Clear()
        Asignado = ""
        Solicitante = ""
        Texto = ""
        Comentar = ""
        ' With no rows the grid stays cleared and ContadorActividades stays 0.
        If Rs.HasRows Then
            While Rs.Read()
                ' Responsable is NULL when AsignadoA matches no Gob_Usuarios id, and Solicitante
                ' is NULL when id_Usuario matches no login name; both then get placeholder text.
                If IsDBNull(Rs("Responsable")) Then
                    Asignado = "SIN ASIGNAR"
                Else
                    Asignado = Trim(Rs("Responsable"))
                End If
                If IsDBNull(Rs("Solicitante")) Then
                    Solicitante = "SIN SOLICITANTE"
                Else
                    Solicitante = Trim(Rs("Solicitante"))
                End If
                ' Sets the action label REALIZADA and the comment link text for ACTIVO or
                ' REALIZADO tasks. This test is trimmed but case-sensitive, unlike the color
                ' Select below, so a status stored as "activo" gets a green row but blank labels.
                If Trim(Rs("Estatus")) = "ACTIVO" Or Trim(Rs("Estatus")) = "REALIZADO" Then
                    Texto = "REALIZADA"
                    Comentar = "Com"
                Else
                    Texto = ""
                    Comentar = ""
                End If
                ' Values are positional and must follow the designer column order: id, action
                ' label, comment link, Com, CL, CNL, priority, date, description, status,
                ' ChecarVence, due date, requester, responsible, fum. Dates are stored as
                ' dd/MM/yyyy text, so sorting a date column orders by day of month first.
                Me.GridActividades.Rows.Add(Trim(Rs("Id_Actividad")), Trim(Texto), Trim(Comentar), Trim(Rs("Com")), Trim(Rs("CL")), Trim(Rs("CNL")), Trim(Rs("PrioridadActividad")), Format(Rs("FechaActividad"), "dd/MM/yyyy"), Trim(Rs("DescripcionActividad")), Trim(Rs("Estatus")), Trim(Rs("ChecarVence")), Format(Rs("FechaVenceActividad"), "dd/MM/yyyy"), Trim(Solicitante), Trim(Asignado), Format(Rs("fum"), "dd/MM/yyyy HH:mm:ss"))
                '
                Select Case Trim(UCase(Rs("Estatus")))
                    ' Color is chosen from the trimmed, uppercased status, and Rows.Count - 1 is
                    ' taken as the row Rows.Add just appended. FinalizarCaso and
                    ' ActividadRealizada repeat this mapping, so a new status color has to be
                    ' added in all four places.
                    Case "CANCELADO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                    Case "ACTIVO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LimeGreen
                    Case "DETENIDO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
                    Case "RECHAZADO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                    Case "REALIZADO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Teal
                    Case "FINALIZADO"
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                    Case Else
                        Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                End Select
                '
                If Rs("CNL") >= 1 Then
                    ' Index 5 is counted in designer order (IdAct = 0). Adding a column ahead of
                    ' it moves this highlight.
                    Me.GridActividades.Rows(Me.GridActividades.Rows.Count - 1).Cells(5).Style.BackColor = Color.Violet
                End If
                '
                Me.ContadorActividades += 1
            End While
        End If
        Me.Cursor = Cursors.Default
        '
        Rs.Close()
        Rs = Nothing
        ComandoSql = Nothing
        Exit Sub
        '
Falla_local:
        ' Rs is Nothing when the failure happens before ExecuteReader, hence the check. Closing an
        ' open reader frees the connection for the next command. The bar is filled and the cursor
        ' restored so the form does not stay in a busy state.
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        ComandoSql = Nothing
        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridActividades )")
    End Sub

    ''' <summary>
    ''' Same steps as RellenaGridActividades, applied to GridEncargos with FINALIZAR as the action
    ''' label. On success it also writes both counters into the window title.
    ''' </summary>
    Private Sub RellenaGridEncargos()
        On Error GoTo Falla_local
        '
        Dim Parametros As New List(Of SqlParameter)
        Dim Sql As String = Me.EstableceSqlEncargos(Parametros)
        '
        Dim Rs As SqlDataReader
        Dim ComandoSql As SqlCommand
        '
        Me.Cursor = Cursors.WaitCursor
        '
        ComandoSql = New SqlCommand(Sql, Glb_cnnServer)
        ComandoSql.Parameters.AddRange(Parametros.ToArray())
        Rs = ComandoSql.ExecuteReader
        ContadorEncargos = 0
        Barra.Value = 0
        '
        Me.GridEncargos.Rows.Clear()
        Asignado = ""
        Solicitante = ""
        Texto = ""
        Comentar = ""
        If Rs.HasRows Then
            While Rs.Read()
                If IsDBNull(Rs("Responsable")) Then
                    Asignado = "SIN ASIGNAR"
                Else
                    Asignado = Trim(Rs("Responsable"))
                End If
                If IsDBNull(Rs("Solicitante")) Then
                    Solicitante = "SIN SOLICITANTE"
                Else
                    Solicitante = Trim(Rs("Solicitante"))
                End If
                If Trim(Rs("Estatus")) = "ACTIVO" Or Trim(Rs("Estatus")) = "REALIZADO" Then
                    Texto = "FINALIZAR"
                    Comentar = "Com"
                Else
                    Texto = ""
                    Comentar = ""
                End If
                Me.GridEncargos.Rows.Add(Trim(Rs("Id_Actividad")), Trim(Texto), Trim(Comentar), Trim(Rs("Com")), Trim(Rs("CL")), Trim(Rs("CNL")), Trim(Rs("PrioridadActividad")), Format(Rs("FechaActividad"), "dd/MM/yyyy"), Trim(Rs("DescripcionActividad")), Trim(Rs("Estatus")), Trim(Rs("ChecarVence")), Format(Rs("FechaVenceActividad"), "dd/MM/yyyy"), Trim(Solicitante), Trim(Asignado), Format(Rs("fum"), "dd/MM/yyyy HH:mm:ss"))
                '
                Select Case Trim(UCase(Rs("Estatus")))
                    Case "CANCELADO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                    Case "ACTIVO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LimeGreen
                    Case "DETENIDO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
                    Case "RECHAZADO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                    Case "REALIZADO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Teal
                    Case "FINALIZADO"
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                    Case Else
                        Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                End Select
                '
                If Rs("CNL") >= 1 Then
                    ' Column 5 is CNL here as well; the violet cell flags comments from other
                    ' users that are still PENDIENTE.
                    Me.GridEncargos.Rows(Me.GridEncargos.Rows.Count - 1).Cells(5).Style.BackColor = Color.Violet
                End If
                '
                Me.ContadorEncargos += 1
            End While
        End If
        ' With 3 assigned and 5 requested rows the title reads "<ProductName> (3) Actividades y (
        ' 5) Encontradas ". The error path skips this line, so the title keeps the previous
        ' counts.
        Me.Text = My.Application.Info.ProductName & " (" & ContadorActividades & ") Actividades y ( " & Trim(ContadorEncargos) & ") Encontradas "
        '
        Me.Cursor = Cursors.Default
        '
        Rs.Close()
        Rs = Nothing
        ComandoSql = Nothing
        Exit Sub
        '
Falla_local:
        ' Mirrors the cleanup in RellenaGridActividades.
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        ComandoSql = Nothing
        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridEncargos )")
    End Sub

    ''' <summary>
    ''' Sets Enterado to 0 for one task. Failures are shown in a message box and are not passed on,
    ''' so the caller carries on either way.
    ''' </summary>
    Public Sub ActualizaTareaEnterado(ByVal iId_Actividad As Integer)
        On Error GoTo Falla_Local
        '
        Dim Sql As String = ""
        Sql &= " Update CrmActividades     "
        Sql &= " Set Enterado = 0 "
        ' The id is an Integer, so concatenating it yields a bare numeric literal in the
        ' statement.
        Sql &= " Where Id_Actividad= " & iId_Actividad
        '
        Dim ComandoSql As SqlClient.SqlCommand
        ComandoSql = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ComandoSql.ExecuteNonQuery()
        ComandoSql = Nothing
        '
        Exit Sub
Falla_Local:
        ComandoSql = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (ActualizaTareaEnterado)")
    End Sub

    ''' <summary>
    ''' Formats the grids first because FormateaGrid indexes designer columns. It then sets the
    ''' default filters and locks the responsible combo to the current user.
    ''' </summary>
    Private Sub frmActividadesUsuario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        '
        Me.DpFechaIni.Value = CDate(Format(DateAdd(DateInterval.Day, -60, Date.Today), ""))
        CargaEmpleados(Me.CboResponsable, True, "", "")
        ' Selects the logged-in user only when the combo holds at least two entries; with fewer,
        ' whatever CargaEmpleados left selected stays. The combo is then disabled, so only
        ' BtnTodosUsuarios can unlock it.
        If Trim(Me.CboResponsable.Items.Count) >= 2 Then
            Me.CboResponsable.SelectedValue = Glb_Id_Usuario
        End If
        Me.CboResponsable.Enabled = False
        ' These first entries are what the builders read on the first query.
        Me.CboEstatusConsulta.SelectedIndex = 0
        Me.CboPrioridadConsulta.SelectedIndex = 0
        '
        If Me.iOpcExterna = 1 Then
            ' Only the assigned-tasks grid is filled here, so GridEncargos stays empty and the
            ' title stays unchanged until Refresh.
            Me.RellenaGridActividades()
        End If
    End Sub

    ''' <summary>
    ''' Gives the tab control the form height minus 40 and splits what remains below the filter
    ''' frame and divider equally between the grids. For example, a form of 840 gives a tab of 800,
    ''' and with a 100-pixel filter frame and a 20-pixel divider, (800 − 100 − 40 − 20) / 2 = 320
    ''' for each grid. On Error Resume Next ignores any failure in these assignments.
    ''' </summary>
    Private Sub frmActividadesUsuario_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - 40
        Me.GridActividades.Height = ((SSTab.Height) - Me.FrameConsultas.Height - 40 - Me.FrameDivisor.Height) / 2
        GridEncargos.Height = ((SSTab.Height) - Me.FrameConsultas.Height - 40 - Me.FrameDivisor.Height) / 2
    End Sub

    ''' <summary>
    ''' Always shows the warning first, then opens the supervisor dialog modally. Afterwards the
    ''' shared Supervisor value decides whether the responsible combo is unlocked.
    ''' </summary>
    Private Sub BtnTodosUsuarios_Click(sender As Object, e As EventArgs) Handles BtnTodosUsuarios.Click
        Dim Respuesta As Integer
        '
        Respuesta = MsgBox("No Tienes Permiso de Revisar Las Actividades de los Demas Usuarios," & vbCr & "Para Consultar Todas Las Actividades, Ingresa la Clave de SuperVisor", MsgBoxStyle.Critical, "Estatus Incorrecto")
        '
        frmSupervisor.ShowDialog()
        '
        If Supervisor <> "SI" Then
            Me.CboResponsable.Enabled = False
            Respuesta = MsgBox("No Tienes Permiso de Reactivar Casos de Seguimiento del Sistema de CRM) ", MsgBoxStyle.Critical, "Permiso Denegado")
        Else
            ' "SI" enables the combo and clears its selection. That empties its text, so both
            ' queries drop the responsible filter until a user is picked.
            Me.CboResponsable.Enabled = True
            Me.CboResponsable.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Marks the selected requested task FINALIZADO. It reads the id from the current row and
    ''' refuses tasks that are CANCELADO or FINALIZADO. It then calls CambiaEstatusActividadCRM
    ''' inside a transaction on Glb_cnnServer, committing only when that call returns True and
    ''' rolling back otherwise.
    ''' </summary>
    Private Sub FinalizarCaso(ByVal Estatus As String)
        If Me.GridEncargos.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' The id is read from the column named ColIdActEncargo, so it does not depend on column
        ' position.
        id_Actividad = Trim(Me.GridEncargos.Rows.Item(Me.GridEncargos.CurrentCell.RowIndex).Cells("ColIdActEncargo").Value.ToString)
        Fila = Me.GridEncargos.CurrentCell.RowIndex
        Columna = Me.GridEncargos.CurrentCell.ColumnIndex
        ' Only CANCELADO and FINALIZADO are refused; ACTIVO, REALIZADO, DETENIDO, RECHAZADO and
        ' any other status pass this check.
        NuevoEstatus = DameEstatusActividadCRM(Trim(id_Actividad))
        '
        If Trim(NuevoEstatus) = "CANCELADO" Or Trim(NuevoEstatus) = "FINALIZADO" Then
            MsgBox("El id de la Actividad Seleccionada : " & Trim(id_Actividad) & " No Presenta un Estatus de ('ACTIVO','REALIZADO'), no es Posible Modificarla" & vbCr & "Para Activar de Nuevo la Actividad, Ingresa la Clave de SuperVisor", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        Glb_cnnServer.Dispose()
        Dim TranBd As SqlTransaction
        ' The transaction is handed to CambiaEstatusActividadCRM so its work can be committed or
        ' rolled back as one unit.
        TranBd = Glb_cnnServer.BeginTransaction
        If CambiaEstatusActividadCRM(id_Actividad, "FINALIZADO", TranBd) Then
            MsgBox("El estatus de la tarea asignada ha sido actualizado a FINALIZADO", MsgBoxStyle.Information, "Tarea Finalizada")
            TranBd.Commit()
        Else
            TranBd.Rollback()
        End If
        ' The click handler sets RefrescaEstatusActividadNew to False before calling here, so the
        ' row is repainted only if the flag becomes True during this call. The row index is read
        ' from NetVariables.Fila and the new status from EstatusActividadNew.
        If RefrescaEstatusActividadNew Then
            Me.GridEncargos.Rows.Item(NetVariables.Fila).Cells("ColEstatusEncargos").Value = If(EstatusActividadNew, "")
            ' Blanking the action label removes the FINALIZAR text from the repainted row.
            Me.GridEncargos.Rows.Item(NetVariables.Fila).Cells("ColFinalizarActividad").Value = ""
            '
            Select Case Trim(EstatusActividadNew)
                ' Same status-to-color mapping as in the fill method.
                Case "CANCELADO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.LightPink
                Case "ACTIVO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.LimeGreen
                Case "DETENIDO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Yellow
                Case "RECHAZADO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Red
                Case "FINALIZADO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.White
                Case "REALIZADO"
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Teal
                Case Else
                    Me.GridEncargos.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.White
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Same flow as FinalizarCaso, applied to GridActividades and setting REALIZADO. A task that is
    ''' already REALIZADO passes the status check and is set to REALIZADO again.
    ''' </summary>
    Private Sub ActividadRealizada(ByVal Estatus As String)
        If Me.GridActividades.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' The id is read from the column named ColIdActividad, so it does not depend on column
        ' position.
        id_Actividad = Trim(Me.GridActividades.Rows.Item(Me.GridActividades.CurrentCell.RowIndex).Cells("ColIdActividad").Value.ToString)
        Fila = Me.GridActividades.CurrentCell.RowIndex
        Columna = Me.GridActividades.CurrentCell.ColumnIndex
        NuevoEstatus = DameEstatusActividadCRM(Trim(id_Actividad))
        '
        If Trim(NuevoEstatus) = "CANCELADO" Or Trim(NuevoEstatus) = "FINALIZADO" Then
            MsgBox("El id de la Actividad Seleccionada : " & Trim(id_Actividad) & " No Presenta un Estatus de ('ACTIVO','REALIZADO'), no es Posible Modificarla" & vbCr & "Para Activar de Nuevo la Actividad, Ingresa la Clave de SuperVisor", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        Glb_cnnServer.Dispose()
        Dim TranBd As SqlTransaction
        TranBd = Glb_cnnServer.BeginTransaction
        If CambiaEstatusActividadCRM(id_Actividad, "REALIZADO", TranBd) Then
            MsgBox("El estatus de la tarea asignada ha sido actualizado a REALIZADO", MsgBoxStyle.Information, "Tarea Realizada")
            TranBd.Commit()
        Else
            TranBd.Rollback()
        End If
        ' Repaint follows FinalizarCaso, using the ColEstatusActividad and ColFinalizar cells of
        ' the assigned-tasks grid.
        If RefrescaEstatusActividadNew Then
            Me.GridActividades.Rows.Item(NetVariables.Fila).Cells("ColEstatusActividad").Value = If(EstatusActividadNew, "")
            Me.GridActividades.Rows.Item(NetVariables.Fila).Cells("ColFinalizar").Value = ""
            '
            Select Case Trim(EstatusActividadNew)
                Case "CANCELADO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.LightPink
                Case "ACTIVO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.LimeGreen
                Case "DETENIDO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Yellow
                Case "RECHAZADO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Red
                Case "FINALIZADO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.White
                Case "REALIZADO"
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.Teal
                Case Else
                    Me.GridActividades.Rows.Item(NetVariables.Fila).DefaultCellStyle.BackColor = Color.White
            End Select
        End If

    End Sub

    ''' <summary>
    ''' CellContentClick fires for clicks on a cell's content, such as a button or link, and this
    ''' handler dispatches by column name. The finish column calls FinalizarCaso, and the comment
    ''' column opens the comments dialog for the row's id.
    ''' </summary>
    Private Sub GridEncargos_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridEncargos.CellContentClick
        Dim FrmDetalle As FrmComentariosActividadCRM
        '
        idEnc = UCase(Trim(Me.GridEncargos.Rows.Item(Me.GridEncargos.CurrentCell.RowIndex).Cells("ColidActEncargo").Value.ToString))
        Fila = Me.GridEncargos.CurrentCell.RowIndex
        ' Cleared here so FinalizarCaso repaints the row only when the status change sets the flag
        ' again.
        RefrescaEstatusActividadNew = False
        If Me.GridEncargos.RowCount <= 0 Then
            Exit Sub
        End If
        '
        If GridEncargos.Columns(e.ColumnIndex).Name = "ColFinalizarActividad" Then
            FinalizarCaso("FINALIZADO")
            '
        End If
        '
        If GridEncargos.Columns(e.ColumnIndex).Name = "ColComentarEncargos" Then
            '
            If Not IsNumeric(idEnc) Then
                ' For example, a blank id cell fails IsNumeric, so the dialog never opens with an
                ' empty id.
                MsgBox("El Codigo del Encargo es Incorrecto, Refresca los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Error ( idActividad Incorrecto )")
                Exit Sub
            End If
            ' A new dialog is created for each click and disposed after it closes.
            FrmDetalle = New FrmComentariosActividadCRM
            FrmDetalle.Text = "Agregar Comentarios al Encargo Con Folio :" & Trim(idEnc)
            FrmDetalle.TxtIdActividad.Text = Trim(idEnc)
            ' The dialog is modal, so the counters below are reloaded only after it closes and
            ' include comments added in it.
            FrmDetalle.ShowDialog()
            FrmDetalle.Dispose()
            ' After this call, ComEncTot, ComEncLeidos and ComEncNOLeidos are copied into the
            ' row's three count cells.
            DameDetallesComentariosEncargosCRM(Trim(idEnc))
            Me.GridEncargos.Rows.Item(Fila).Cells("ColComEncargos").Value = If(CStr(ComEncTot), "")
            Me.GridEncargos.Rows.Item(Fila).Cells("ColComEncLeidos").Value = If(CStr(ComEncLeidos), "")
            Me.GridEncargos.Rows.Item(Fila).Cells("ColComEncargosNL").Value = If(CStr(ComEncNOLeidos), "")
            If ComEncNOLeidos >= 1 Then
                Me.GridEncargos.Rows.Item(Fila).Cells("ColComEncargosNL").Style.BackColor = Color.Violet
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same dispatch for the assigned-tasks grid: the finish column calls ActividadRealizada. After
    ''' the comment dialog, the task's Enterado flag is also reset through ActualizaTareaEnterado.
    ''' </summary>
    Private Sub GridActividades_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridActividades.CellContentClick
        Dim FrmDetalle As FrmComentariosActividadCRM
        '
        idAct = UCase(Trim(Me.GridActividades.Rows.Item(Me.GridActividades.CurrentCell.RowIndex).Cells("ColidActividad").Value.ToString))
        Fila = Me.GridActividades.CurrentCell.RowIndex
        RefrescaEstatusActividadNew = False
        If Me.GridActividades.RowCount <= 0 Then
            Exit Sub
        End If
        '
        If GridActividades.Columns(e.ColumnIndex).Name = "ColFinalizar" Then
            ActividadRealizada("REALIZADO")
            '
        End If
        '
        If GridActividades.Columns(e.ColumnIndex).Name = "ColComentarActividades" Then
            '
            If Not IsNumeric(idAct) Then
                MsgBox("El Codigo del Encargo es Incorrecto, Refresca los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Error ( idActividad Incorrecto )")
                Exit Sub
            End If
            FrmDetalle = New FrmComentariosActividadCRM
            FrmDetalle.Text = "Agregar Comentarios a la Actividad Con Folio :" & Trim(idAct)
            FrmDetalle.TxtIdActividad.Text = Trim(idAct)
            FrmDetalle.ShowDialog()
            FrmDetalle.Dispose()
            DameDetallesComentariosActividadesCRM(Trim(idAct))
            Me.GridActividades.Rows.Item(Fila).Cells("ColComActividades").Value = If(CStr(ComActTot), "")
            Me.GridActividades.Rows.Item(Fila).Cells("ColComActividadesLeidos").Value = If(CStr(ComActLeidos), "")
            Me.GridActividades.Rows.Item(Fila).Cells("ColComAtividadesNL").Value = If(CStr(ComActNOLeidos), "")
            ' This point is reached only after IsNumeric has passed; a fractional id would be
            ' rounded, for example "12.5" becomes 12.
            ActualizaTareaEnterado(CInt(idAct))
            If ComActNOLeidos >= 1 Then
                Me.GridActividades.Rows.Item(Fila).Cells("ColComAtividadesNL").Style.BackColor = Color.Violet
            End If
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
End Class
