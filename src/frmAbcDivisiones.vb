' Maintains the alm.Divisiones catalogue from one form: a grid lists the divisions, a side panel
' edits one record, and a second grid lists the departments linked to a division through
' alm.Familias. The shared AccionDivisiones value (declared outside this class) carries the chosen
' mode between clicks: 1 new, 2 modify, 3 consult, 4 delete. The action buttons set that mode,
' load the record with TraerDatos and unlock the panel, and cmdAceptar then dispatches on the mode
' to insert, update or delete. Every SQL call runs on the connection returned by Glb_cnnServer(),
' and RellenaGrid rebuilds the list after each confirm.
Imports System.Data.SqlClient
Public Class frmAbcDivisiones
    ''' <summary>
    ''' Key of the row last picked by the modify, consult, delete or double-click handlers; the
    ''' parameters named Division in TraerDatos and RellenaDeptosDet shadow this field.
    ''' </summary>
    Dim Division As String
    Private Sub FormateaGrid()

        ' If a named column is missing from the grid, the error jumps to L0 and the remaining
        ' formatting lines are skipped.
        On Error GoTo L0

        Me.Grid.Columns("ColDivision").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColUsuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Me.GridDeptosDet.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)


        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmAbcDivisiones_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The same EvaluarAcciones call, given the four action buttons, is repeated after the grid
        ' is filled, so its settings on those buttons come last.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Me.Name, Me.cmdNuevo, Me.CmdModificar, Me.CmdConsultar, Me.CmdEliminar)
        End If

        Call VOficina.btnMostrar(Me.CmdRefrescar)
        Call FormateaGrid()
        Call RellenaGrid()
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Me.Name, Me.cmdNuevo, Me.CmdModificar, Me.CmdConsultar, Me.CmdEliminar)
        End If

    End Sub

    Private Sub frmAbcDivisiones_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        ' Any exception raised while resizing is ignored and the next line still runs.
        On Error Resume Next

        ' Sizes cascade from the form height: a 600-high form with a 60-high FrameAcciones gives
        ' SSTab 500, and with a 50-high FrameConsultas the grid gets 410, GridDeptosDet 290 and
        ' FrmDatos 415.
        Me.SSTab.Height = Me.Height - Me.FrameAcciones.Height - 40
        Me.Grid.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 40
        Me.Grid.Width = Me.SSTab.Width - Me.FrmDatos.Width - 20
        Me.GridDeptosDet.Height = Me.Grid.Height - 120

        Me.FrmDatos.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 35
        ' Pins the data panel to the right edge of the tab, 10 units in, beside the grid's new
        ' width.
        Me.FrmDatos.Location = New Point(Me.SSTab.Width - Me.FrmDatos.Width - 10, 0)

    End Sub

    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        ' The panel colour marks the mode: khaki while a record is open, light gray when idle.
        Me.FrmDatos.BackColor = Color.Khaki
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False
        CmdRefrescar.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        Me.FrmDatos.BackColor = Color.LightGray
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    Private Sub ActivaControles()
        TxtDescripcion.Enabled = True
        ' Only the description is editable here; cmdNuevo re-enables TxtDivision afterwards, so
        ' the key can be typed only for a new record and never changed for an existing one.
        TxtDivision.Enabled = False
    End Sub

    Private Sub DesActivaControles()
        TxtDescripcion.Enabled = False
        TxtDivision.Enabled = False
    End Sub

    ''' <summary>
    ''' Mode 1 or 2 enables editing and mode 3 locks the fields; any other value leaves them
    ''' unchanged.
    ''' </summary>
    Private Sub Activar(Opcion As Integer)

        Select Case Opcion
            Case 1
                ActivaControles()
            Case 2
                ActivaControles()
            Case 3
                DesActivaControles()
        End Select

    End Sub

    ''' <summary>
    ''' Fills the panel from the row whose Division matches the trimmed key and returns True if at
    ''' least one row was read. If several rows match, the last one read stays in the text boxes and
    ''' the count in the title shows how many there were.
    ''' </summary>
    Function TraerDatos(Division As String) As Boolean
        On Error GoTo L0

        Dim Sql As String = ""
        Dim Resultado As Boolean
        Dim Cnt_Encontrada As Integer

        Sql = Sql & " Select Division,      "
        Sql = Sql & " Nombre,               "
        ' Coalesce gives an empty user and the server's current time when those columns are null,
        ' so Trim and Format never receive DBNull.
        Sql = Sql & " Coalesce(IdUsuario,'') As IdUsuario,    "
        Sql = Sql & " coalesce(Fum,getdate()) As Fum            "
        Sql = Sql & " From alm.Divisiones       "
        Sql = Sql & " Where Division = @Division "

        Dim Cmd2 As New SqlCommand(Sql, Glb_cnnServer())
        Cmd2.Parameters.AddWithValue("@Division", Trim(Division))
        Dim Dr2 As SqlDataReader = Cmd2.ExecuteReader
        Resultado = False
        Cnt_Encontrada = 0
        If (Dr2.HasRows) Then
            Do While Dr2.Read
                Cnt_Encontrada = Cnt_Encontrada + 1
                TxtDivision.Text = Trim(Dr2.Item("Division"))
                TxtDescripcion.Text = Trim(Dr2.Item("Nombre"))
                TxtFum.Text = Format((Dr2.Item("Fum")), "dd/MM/yyyy HH:mm:ss")
                TxtUsuario.Text = Trim(Dr2.Item("IdUsuario"))

                Resultado = True
            Loop
        End If

        Dr2.Close()
        Dr2 = Nothing
        Cmd2 = Nothing
        ' Success ends at this Return, so the L0 block below runs only after an error, and then
        ' returns False.
        Me.Text = My.Application.Info.ProductName & " (" & Cnt_Encontrada & ") Divisiones Encontradas "
        Return Resultado

L0:
        If Dr2 IsNot Nothing Then Dr2.Close()
        Dr2 = Nothing
        Cmd2 = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
        Return Resultado

    End Function

    Private Sub Reset()
        TxtDescripcion.Text = ""
        TxtDivision.Text = ""
        TxtFum.Text = ""
        TxtUsuario.Text = ""
    End Sub

    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click
        ' AccionDivisiones = 1 tells cmdAceptar and TxtDivision_LostFocus that a new record is
        ' being entered.
        AccionDivisiones = 1
        Reset()
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Me.Text = " Nueva Division de Articulos "
        ' Must follow ActivaControles, which disables the key box.
        TxtDivision.Enabled = True
        TxtUsuario.Text = Glb_Usuario
        ' Only a display value; InsertarDivision takes its own Date.Now when saving.
        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        TxtDivision.Focus()

    End Sub

    Private Sub cmdModificar_Click(sender As System.Object, e As System.EventArgs) Handles CmdModificar.Click

        ' RellenaGrid always appends one blank row, so a count of one or less means no data rows.
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbOKOnly + vbInformation, "Celda Invalida")
            Exit Sub
        End If

        AccionDivisiones = 2
        ' Takes the key from the current cell's row; the blank last row yields an empty key, which
        ' TraerDatos reports as not found.
        Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString()

        If TraerDatos(Division) Then

            ActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = " ( Modificar Division ) "

        Else
            MsgBox("La Division : " & Trim(Division) & " No Ha Sido Localizada, Refresca Los Datos", vbCritical, "Division no Localizado")
        End If

    End Sub


    Private Sub cmdConsultar_Click(sender As System.Object, e As System.EventArgs) Handles CmdConsultar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbOKOnly + vbInformation, "Celda Invalida")
            Exit Sub
        End If

        AccionDivisiones = 3
        Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString()

        If TraerDatos(Division) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = " ( Consultando Division ) "

        Else
            MsgBox("La Division : " & Trim(Division) & " No Ha Sido Localizada, Refresca Los Datos", vbCritical, "Division no Localizado")
        End If
    End Sub

    Private Sub cmdEliminar_Click(sender As System.Object, e As System.EventArgs) Handles CmdEliminar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbOKOnly + vbInformation, "Celda Invalida")
            Exit Sub
        End If

        ' Only loads and shows the record; the delete happens in cmdAceptar after confirmation.
        AccionDivisiones = 4

        Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString()

        If TraerDatos(Division) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = " ( Eliminar Division )"
        Else
            MsgBox("La Division : " & Trim(Division) & " No Ha Sido Localizada, Refresca Los Datos", vbCritical, "Division no Localizado")
        End If

    End Sub

    Private Sub cmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from alm.Divisiones, skipping empty keys, sorted by key, with an optional
    ''' name filter, then adds the yellow blank row.
    ''' </summary>
    Private Sub RellenaGrid()

        On Error GoTo L0

        Dim Sql As String = ""
        Dim Cnt As Integer

        Sql = Sql & " Select Division,  "
        Sql = Sql & " Nombre,           "
        Sql = Sql & " CoalEsce (IdUsuario,'' ) As IdUsuario, "
        Sql = Sql & " CoalEsce (Fum,GetDate() ) As Fum          "
        Sql = Sql & " From alm.Divisiones   Where division<>''"

        ' The name filter is added only when the filter box is not blank; the @Filtro parameter is
        ' added in both cases, and without the clause the query simply does not refer to it.
        If Trim(Me.TxtFiltro.Text) <> "" Then
            ' The value is concatenated inside SQL between % signs, so names containing the typed
            ' text anywhere are matched.
            Sql = Sql & " and Nombre Like '%' + @Filtro + '%'"
        End If

        Sql = Sql & " Order By Division Asc "

        Dim Cmd2 As New SqlCommand(Sql, Glb_cnnServer())
        Cmd2.Parameters.AddWithValue("@Filtro", Trim(Me.TxtFiltro.Text))
        Dim Dr2 As SqlDataReader = Cmd2.ExecuteReader

        Cnt = 0

        Me.Cursor = Cursors.WaitCursor
        Me.Grid.Rows.Clear()
        If (Dr2.HasRows) Then

            Do While Dr2.Read
                Grid.Rows.Add(Trim(Dr2.Item("Division")), Trim(Dr2.Item("Nombre")), Format((Dr2.Item("Fum")), "dd/MM/yyyy HH:mm:ss"), Trim(Dr2.Item("IdUsuario")))
                Cnt = Cnt + 1
            Loop
        End If

        Dr2.Close()
        Dr2 = Nothing
        Cmd2 = Nothing
        Me.Cursor = Cursors.Default

        ' The blank row is not counted: three divisions give four grid rows and the title " (3)
        ' Divisiones Encontradas ".
        Me.Grid.Rows.Add("", "", "", "")
        Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Me.Text = " (" & Cnt & ") Divisiones Encontradas "

        Exit Sub

L0:
        If Dr2 IsNot Nothing Then Dr2.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")


    End Sub

    ''' <summary>
    ''' Returns False without inserting when ExisteDivisiones reports the key already present, even
    ''' though cmdAceptar checks the same thing before calling.
    ''' </summary>
    Function InsertarDivision() As Boolean

        On Error GoTo L0
        Dim Resultado As Boolean = False
        Dim Sql As String = ""

        If ExisteDivisiones(Trim$(Me.TxtDivision.Text)) >= 1 Then

            MsgBox("La Division : " & Trim(Me.TxtDivision.Text) & " ya existe en la Base de Datos, Verifica ", vbCritical, "La Division ya Existe en el Sistema")
            Exit Function

        End If

        Sql = Sql & " Insert Into   "
        Sql = Sql & " alm.Divisiones (  "
        Sql = Sql & " Division,     "
        Sql = Sql & " Nombre,       "
        Sql = Sql & " Fum,          "
        Sql = Sql & " IdUsuario )  "
        Sql = Sql & " Values     (  "
        Sql = Sql & "@Division,      "
        Sql = Sql & "@Nombre,   "
        ' The timestamp comes from the client clock, not from the server's getdate().
        Sql = Sql & "@Fum, "
        Sql = Sql & "@IdUsuario) "

        Dim cmd As New SqlCommand(Sql, Glb_cnnServer())
        ' Parameters are matched by name, so the order of these AddWithValue calls need not follow
        ' the column list.
        cmd.Parameters.AddWithValue("@Division", Trim$(Me.TxtDivision.Text))
        cmd.Parameters.AddWithValue("@Nombre", Trim(Me.TxtDescripcion.Text))
        cmd.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        cmd.Parameters.AddWithValue("@Fum", Date.Now)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        Return (True)

L0:
        Resultado = False
        MsgBox(Err.Description, vbCritical, "Error ( InsertarDivision )")
        Return Resultado

    End Function

    ''' <summary>
    ''' The row is found by the key in TxtDivision, which stays read-only in modify mode. The
    ''' affected-row count is not checked, so it returns True even if the row no longer exists.
    ''' </summary>
    Private Function ModificarDivision() As Boolean

        On Error GoTo L0

        Dim Sql As String = ""

        Sql = Sql & " Update alm.Divisiones Set "
        Sql = Sql & " Nombre    = @Nombre,"
        Sql = Sql & " Fum       = @Fum,"
        Sql = Sql & " IdUsuario     = @IdUsuario"
        Sql = Sql & " Where Division = @Division"

        Dim cmd As New SqlCommand(Sql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Nombre", Trim(Me.TxtDescripcion.Text))
        cmd.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        cmd.Parameters.AddWithValue("@Division", Trim(Me.TxtDivision.Text))
        cmd.Parameters.AddWithValue("@Fum", Date.Now)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        Return True

L0:
        MsgBox(Err.Description, vbCritical, "Error ( ModificarDivision )")
        Return False
    End Function

    ''' <summary>
    ''' Deletes inside a transaction started on the shared connection; on any exception it shows the
    ''' message, rolls back and returns False.
    ''' </summary>
    Private Function EliminarDivision(sDivision As String) As Boolean
        Dim TR As SqlTransaction = Nothing
        Try

            Me.Cursor = Cursors.Default

            TR = Glb_cnnServer.BeginTransaction
            Dim sSql As String = ""
            sSql = sSql & " Delete alm.Divisiones                 "
            sSql = sSql & " Where Division= @Division "

            Dim Cmd1 As New SqlCommand(sSql, Glb_cnnServer())
            Cmd1.Parameters.AddWithValue("@Division", sDivision)
            ' SqlClient requires a command on a connection with an open local transaction to be
            ' enlisted in it, otherwise ExecuteNonQuery throws.
            Cmd1.Transaction = TR
            Cmd1.ExecuteNonQuery()

            TR.Commit()
            Me.Cursor = Cursors.Default

            Return (True)
        Catch ex As Exception
            MsgBox(Err.Description, vbOKOnly, "Error ( EliminarDivision )")
            If TR IsNot Nothing Then
                ' Connection is Nothing once the transaction has completed or the connection is
                ' lost, and Rollback would then throw.
                If TR.Connection IsNot Nothing Then TR.Rollback()
                TR.Dispose()
            End If
            Return (False)
        End Try
    End Function

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles CmdAceptar.Click

        ' A non-empty description is required only for new and modify; consult and delete skip
        ' this check.
        If Len(Trim(Me.TxtDescripcion.Text)) <= 0 And AccionDivisiones <= 2 Then
            MsgBox("El Campo Division es Obligatorio, Verifica la informacion ", vbInformation, "Division Incorrecta")
            Exit Sub
        End If

        If AccionDivisiones = 1 Then

            ' Re-checks for duplicates at save time, since the LostFocus check may not have run
            ' after the last edit.
            If ExisteDivisiones(Trim$(Me.TxtDivision.Text)) >= 1 Then

                MsgBox("La Division : " & Trim(Me.TxtDivision.Text) & " ya existe en la Base de Datos, Verifica ", vbCritical, "La Division ya Existe en el Sistema")
                Exit Sub

            End If

        End If


        Select Case AccionDivisiones

            Case 1 'Nuevo
                If InsertarDivision() Then
                    Call Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                End If

            Case 2 'Modificar
                If MsgBox("Modificar Division: " & Trim(Me.TxtDivision.Text) & " ?", vbQuestion + vbYesNo, "Confirmar") = vbYes Then
                    If ModificarDivision() Then
                        Call Reset()
                        ActivaAcciones()
                        DesActivaOpciones()
                    End If
                End If
            Case 3 'Consultar
                Call Reset()
                ActivaAcciones()
                DesActivaOpciones()
            Case 4 'Eliminar
                ' Declining either question leaves the form in delete mode with Aceptar still
                ' enabled.
                If MsgBox("Deseas Eliminar la Division ?", vbQuestion + vbYesNo, "Confirmar") = vbYes Then
                    'Validar superUsuario
                    frmSupervisor.ShowDialog()
                    If Supervisor = "SI" Then
                        ' Resets the approval at once so it serves a single delete.
                        Supervisor = "NO"
                        ' Success and failure both return the form to idle; a failure has already
                        ' been reported inside EliminarDivision.
                        If EliminarDivision(Trim$(Me.TxtDivision.Text)) Then
                            Call Reset()
                            ActivaAcciones()
                            DesActivaOpciones()
                        Else
                            Call Reset()
                            ActivaAcciones()
                            DesActivaOpciones()
                        End If
                    Else
                        MsgBox("No Tienes Permiso de Eliminar la Division", vbCritical, "Permiso Denegado")
                    End If
                End If
        End Select

        ' Runs after every branch, including failed or declined ones, so the list always reflects
        ' the database; the title set inside RellenaGrid is then replaced.
        Call RellenaGrid()
        Me.Text = " Catalogo General de Divisiones de Articulos"

    End Sub

    Private Sub cmdCancela_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancela.Click

        Select Case AccionDivisiones

            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", vbOKOnly + vbExclamation, "Cancelar")
                Call Reset()
                ActivaAcciones()
                DesActivaOpciones()
                ' Consult mode already locked the fields, so only these other modes need
                ' DesActivaControles.
                DesActivaControles()
            Case 3
                Call Reset()
                ActivaAcciones()
                DesActivaOpciones()
        End Select
        ' Clearing the mode here and in cmdSalir keeps a later confirm, or another form reading
        ' this shared value, from acting on a stale mode.
        AccionDivisiones = 0
        Me.Text = " Catalogo General de Divisiones de Articulos"

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalir.Click
        AccionDivisiones = 0
        Me.Close()
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbOKOnly + vbInformation, "Celda Invalida")
            Exit Sub
        End If

        ' The key is uppercased here, unlike in the button handlers, before the detail query.
        Division = Trim(UCase(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString()))

        ' Loads departments only for a double-click in the key column on a data row; the last row
        ' is the blank one added by RellenaGrid.
        If UCase(Trim(Grid.Columns(e.ColumnIndex).Name)) = "COLDIVISION" _
       And Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            Call RellenaDeptosDet(Division)
        End If

    End Sub

    ''' <summary>
    ''' Lists the departments used by the families of one division; GROUP BY gives one row per
    ''' department even when several families share it.
    ''' </summary>
    Private Sub RellenaDeptosDet(Division As String)

        Dim sSql As String = ""
        sSql = sSql & " Select    "
        sSql = sSql & " F.Division, "
        sSql = sSql & " D.Depto,    "
        sSql = sSql & " D.Nombre    "
        sSql = sSql & " From alm.Familias F inner join alm.Departamentos D on F.Depto=D.Depto   "
        sSql = sSql & " Where F.Division = @Division "
        sSql = sSql & " Group by  F.Division,D.Depto,D.Nombre "

        Dim Cmd1 As New SqlCommand(sSql, Glb_cnnServer())
        Cmd1.Parameters.AddWithValue("@Division", Trim(Division))
        Dim Dr1 As SqlDataReader = Cmd1.ExecuteReader

        ' Cleared only after the query has run, so a failed query leaves the previous detail rows
        ' on screen.
        GridDeptosDet.Rows.Clear()
        If (Dr1.HasRows) Then
            Do While Dr1.Read
                Me.GridDeptosDet.Rows.Add(Trim(Dr1.Item("Division")), Trim(Dr1.Item("Depto")), Trim(Dr1.Item("Nombre")))
            Loop

        End If

        Dr1.Close()
        Dr1 = Nothing
        Cmd1 = Nothing


    End Sub

    Private Sub TxtDivision_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtDivision.LostFocus

        ' The duplicate check runs only in new mode; in other modes the key box is disabled
        ' anyway.
        If AccionDivisiones = 1 Then

            If ExisteDivisiones(Trim$(Me.TxtDivision.Text)) >= 1 Then

                MsgBox("La Division : " & Trim(Me.TxtDivision.Text) & " ya existe en la Base de Datos, Verifica ", vbCritical, "La Division ya Existe en el Sistema")
                ' Selects the whole key and returns focus so the user can retype it at once.
                Me.TxtDivision.SelectionStart = 0
                Me.TxtDivision.SelectionLength = Len(Me.TxtDivision.Text)
                Me.TxtDivision.Focus()
                Exit Sub
            End If

        Else
            Exit Sub

        End If

    End Sub

End Class
