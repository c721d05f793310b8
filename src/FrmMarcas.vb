' Maintains the Marcas table through one form: a grid lists the rows, and a data panel with a name
' box and six visibility checkboxes adds, edits, shows or deletes one row. Each toolbar button
' stores a mode in the shared Accion field and, except for new, loads the selected row through
' TraerDatos. It then turns the toolbar off and Aceptar/Cancela on. cmdAceptar_Click dispatches on
' Accion to Insertar, Modificar or EliminarMarca, clears the panel and reloads the grid through
' RellenaGrid, while cmdCancela_Click returns to the idle mode 0. Every query runs on the global
' Glb_cnnServer connection, which ADO.NET requires to be open.
Imports System.Data.SqlClient

Public Class FrmMarcas
    ''' <summary>
    ''' Shared, so every open instance of this form reads and writes the same selected id and mode.
    ''' </summary>
    Private Shared Id_Marca As Integer
    ''' <summary>
    ''' Mode read by cmdAceptar_Click and cmdCancela_Click: 1 new, 2 modify, 3 consult, 4 delete,
    ''' and 0 when idle.
    ''' </summary>
    Private Shared Accion As Integer

    Private Sub FormateaGrid()
        ' Any failure, such as a missing column name, jumps to L0 and shows the message instead of
        ' stopping the load.
        On Error GoTo L0

        Grid.Columns("ColIdMarca").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("Col_Usuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("Col_Fum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    Private Sub FrmMarcas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The profile check ignores case and spaces, so " incluyente " also triggers the
        ' per-button permission check.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call EvaluarAcciones(Me.Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If
        Call FormateaGrid()
    End Sub

    Private Sub FrmMarcas_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Errors from either line are skipped so that a resize never interrupts the form.
        On Error Resume Next
        ' The tab fills what the action frame leaves, and the grid fills what the filter frame
        ' leaves. For example, a 600-high form with an 80-high action frame gives a 480-high tab,
        ' and a 100-high filter frame then gives a 350-high grid.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 30
    End Sub

    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        FrmDatos.BackColor = Color.Khaki
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
        CmdSalir.Enabled = False
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False
        CmdRefrescar.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        FrmDatos.BackColor = Color.LightGray
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
        CmdSalir.Enabled = True
    End Sub

    Private Sub ActivaControles()
        TxtTipoMaquinaria.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        TxtTipoMaquinaria.Enabled = False
    End Sub

    ''' <summary>
    ''' Modes 1 and 2 unlock the name box and mode 3 locks it. Any other value changes nothing.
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
    ''' Loads one row into the data panel and returns True only if at least one row was read. With
    ''' no match the panel keeps its previous values and the result is False.
    ''' </summary>
    Public Function TraerDatos(ID As Integer) As Boolean
        On Error GoTo L0
        Dim Rs_Datos As SqlDataReader
        Dim Cmd_Datos As SqlCommand
        Dim Sql As String
        Sql = ""
        Sql = Sql & " select M.Id_Marca,M.Marca, Ver_Articulos, Ver_Herramienta ,Ver_Maquinaria ,Ver_Vehiculos ,Ver_EqComputo,Ver_Mobiliario "
        Sql = Sql & " from Marcas M "
        ' The id is concatenated into the text as a number.
        Sql = Sql & " Where M.Id_Marca = " & ID

        Cmd_Datos = New SqlCommand(Sql, Glb_cnnServer)
        Rs_Datos = Cmd_Datos.ExecuteReader
        TraerDatos = False
        Dim Contador As Integer = 0
        If Rs_Datos.HasRows Then
            ' Each row overwrites the panel, so if more than one row matched, the last one stays
            ' shown.
            Do While Rs_Datos.Read
                Contador = Contador + 1
                Txt_Id.Text = Trim(Rs_Datos.Item("Id_Marca"))
                TxtTipoMaquinaria.Text = Trim(Rs_Datos.Item("Marca"))

                ' The bit columns are assigned straight to Checked, which works through implicit
                ' conversion of the database value.
                chkArticulos.Checked = Rs_Datos.Item("Ver_Articulos")
                chkHerramienta.Checked = Rs_Datos.Item("Ver_Herramienta")
                chkMaquinaria.Checked = Rs_Datos.Item("Ver_Maquinaria")
                chkVehiculos.Checked = Rs_Datos.Item("Ver_Vehiculos")
                chkEqComputo.Checked = Rs_Datos.Item("Ver_EqComputo")
                chkMobiliario.Checked = Rs_Datos.Item("Ver_Mobiliario")
                TraerDatos = True

            Loop
            Rs_Datos.Close()

            Rs_Datos = Nothing
            Cmd_Datos = Nothing
            ' The title shows the count of rows read. The calling buttons replace it right after a
            ' True result.
            Me.Text = My.Application.Info.ProductName + " (" + CStr(Contador) + ")" + " Marcas Encontradas "
        Else
            Rs_Datos.Close()
        End If

        Exit Function
L0:
        ' Closes the reader on failure so the shared connection is not left with an open reader,
        ' which would block its next command.
        If Rs_Datos IsNot Nothing Then Rs_Datos.Close()
        Rs_Datos = Nothing
        Cmd_Datos = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error (RellenaGrid)")
        Exit Function
    End Function


    ''' <summary>
    ''' Clears the name, id and all six checkboxes. It is used before a new entry and after every
    ''' finished or cancelled action.
    ''' </summary>
    Private Sub Reset()
        TxtTipoMaquinaria.Text = ""
        Txt_Id.Text = ""
        chkArticulos.Checked = False
        chkHerramienta.Checked = False
        chkMaquinaria.Checked = False
        chkVehiculos.Checked = False
        chkEqComputo.Checked = False
        chkMobiliario.Checked = False
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        ' No row is read in this mode, so the panel starts empty after Reset.
        Accion = 1
        Call DesActivaAcciones()
        Call ActivaOpciones()
        Call ActivaControles()
        Reset()
        TxtTipoMaquinaria.Focus()
        Me.Text = " ( Nueva Marca de Maquinaria )"
    End Sub

    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles CmdModificar.Click
        ' Only an empty grid is rejected here. Otherwise the row of the current cell is used.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona una celda valida e intenta de nuevo la funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            Accion = 2
            ' The cell text is converted to Integer on assignment to Id_Marca.
            Id_Marca = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColIdMarca").Value.ToString
            If TraerDatos(Id_Marca) Then
                Call ActivaControles()
                Call ActivaOpciones()
                Call DesActivaAcciones()
                Me.Text = " ( Modificar Marca ) "
            Else
                MsgBox("El Id de la marca : " & Trim(Id_Marca) & " no ha sido localizado, refresca los datos", vbCritical, "Marca no Localizado")
            End If
        End If
    End Sub

    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona una celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")

        Else
            Accion = 3
            Id_Marca = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColIdMarca").Value.ToString
            ' Consult loads the row but keeps the name box locked. Aceptar in mode 3 only closes
            ' the panel.
            If TraerDatos(Id_Marca) Then
                Call DesActivaControles()
                Call ActivaOpciones()
                Call DesActivaAcciones()
                Me.Text = " ( Consultando Marca ) "

            Else
                MsgBox("El Id de la marca : " & Trim(Id_Marca) & " no ha sido localizado, refresca los datos", vbCritical, "Marca no Localizado")
            End If
        End If
    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona una celda valida e intenta de nuevo la funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            Accion = 4
            Id_Marca = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColIdMarca").Value.ToString
            If TraerDatos(Id_Marca) Then
                Call DesActivaControles()
                Call ActivaOpciones()
                Call DesActivaAcciones()
                ' Already disabled by ActivaOpciones.
                CmdSalir.Enabled = False
                Me.Text = " ( Eliminar Marca)"
            Else
                MsgBox("El Id de la marca " & Trim(Id_Marca) & " no ha sido Localizado, refresca los datos", MsgBoxStyle.Critical, "Marca no localizado")
            End If
        End If
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub


    ''' <summary>
    ''' Reloads the whole grid from Marcas in ascending id order, optionally filtered by name. It
    ''' sets the title to the row count and restores the cursor on both success and failure.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Rs_Datos As SqlDataReader
        Dim Cmd_Datos As SqlCommand
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select M.Id_Marca,"
        Sql = Sql & " M.Marca, Ver_Articulos, Ver_Herramienta ,Ver_Maquinaria ,Ver_Vehiculos ,Ver_EqComputo,Ver_Mobiliario,"
        ' The user name comes from a subquery on Gob_Usuarios. It is NULL when no user matches,
        ' and is then shown as an empty string.
        Sql = Sql & " (Select usuario  from Gob_Usuarios N Where N.id= M.Id_Usuario ) Usuario,    "
        Sql = Sql & " M.Fum         "
        Sql = Sql & " From Marcas M "
        ' The filter is a contains-match on the trimmed text. For example, "  cat " becomes Like
        ' '%cat%'. A blank box lists all rows.
        If Trim(TxtFiltro.Text) <> "" Then
            Sql = Sql & " Where Marca Like '%' + @Filtro + '%'"
        End If
        Sql = Sql & " Order by Id_Marca Asc "
        Cmd_Datos = New SqlCommand(Sql, Glb_cnnServer)
        ' The parameter is always added, and is simply not referenced when the Where clause was
        ' left out.
        Cmd_Datos.Parameters.AddWithValue("@Filtro", Trim(TxtFiltro.Text))
        Rs_Datos = Cmd_Datos.ExecuteReader
        Dim Contador As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' Rows are cleared before reading, so an empty result leaves an empty grid, which the
        ' modify, consult and delete buttons then reject.
        Grid.Rows.Clear()
        If Rs_Datos.HasRows Then
            Do While Rs_Datos.Read
                ' Fum is formatted with date and time to the second.
                Grid.Rows.Add(Rs_Datos.Item("Id_Marca"), Trim(Rs_Datos.Item("Marca")), Rs_Datos.Item("Ver_Articulos"), Rs_Datos.Item("Ver_Maquinaria"), Rs_Datos.Item("Ver_Vehiculos"), Rs_Datos.Item("Ver_Herramienta"), Rs_Datos.Item("Ver_EqComputo"), Rs_Datos.Item("Ver_Mobiliario"), Format(Rs_Datos.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), IIf(Rs_Datos.Item("Usuario") Is DBNull.Value, "", Trim(Rs_Datos.Item("Usuario").ToString)))
                Contador = Contador + 1
            Loop
        End If
        Me.Cursor = Cursors.Default
        Me.Text = My.Application.Info.ProductName + " (" + CStr(Contador) + ")" + " Registros Encontrados "
        Rs_Datos.Close()
        Rs_Datos = Nothing
        Cmd_Datos = Nothing

        Exit Sub
L0:
        If Rs_Datos IsNot Nothing Then Rs_Datos.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Adds a new brand with Estatus 1, the current date and time in fum, and Glb_Id_Usuario as the
    ''' user. It returns True on success; on failure it shows the message and returns False.
    ''' </summary>
    Public Function Insertar() As Boolean
        On Error GoTo L0
        Dim Cmd As SqlCommand
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Insert Into Marcas ("
        Sql = Sql & " Marca,     "
        Sql = Sql & " Ver_Articulos   , "
        Sql = Sql & " Ver_Herramienta ,"
        Sql = Sql & " Ver_Maquinaria  ,"
        Sql = Sql & " Ver_Vehiculos   ,"
        Sql = Sql & " Ver_EqComputo   ,"
        Sql = Sql & " Ver_Mobiliario  ,"
        Sql = Sql & " Estatus  ,"
        Sql = Sql & " fum             ,"
        Sql = Sql & " id_usuario      )"
        Sql = Sql & " Values ( "
        Sql = Sql & "@Marca,"
        ' Each checkbox is written as the literal 1 or 0, so only the name and the timestamp are
        ' passed as parameters.
        Sql = Sql & IIf(chkArticulos.Checked, 1, 0) & ","
        Sql = Sql & IIf(chkHerramienta.Checked, 1, 0) & ","
        Sql = Sql & IIf(chkMaquinaria.Checked, 1, 0) & ","
        Sql = Sql & IIf(chkVehiculos.Checked, 1, 0) & ","
        Sql = Sql & IIf(chkEqComputo.Checked, 1, 0) & ","
        Sql = Sql & IIf(chkMobiliario.Checked, 1, 0) & ","
        Sql = Sql & "1,"
        Sql = Sql & "@Fum, "
        Sql = Sql & "" & Trim(Glb_Id_Usuario) & ") "
        Cmd = New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Marca", TxtTipoMaquinaria.Text)
        Cmd.Parameters.AddWithValue("@Fum", Date.Now)
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        ' Returning here keeps the success path out of the L0 handler below.
        Return True
L0:
        Insertar = False
        MsgBox(Err.Description, vbCritical, "Error ( Insertar Marca )")
        Exit Function
    End Function

    ''' <summary>
    ''' On error it shows a message and returns False. The name is
    ''' trimmed before saving, and Fum gets the date only.
    ''' </summary>
    Private Function Modificar(Id As Integer) As Boolean
        ' Like Insertar, each checkbox is embedded as 1 or 0 and the user id is written as a
        ' quoted literal.
        On Error GoTo L0
        Dim Sql As String
        Sql = ""
        Sql = Sql & "Update Marcas  "
        Sql = Sql & " Set "
        Sql = Sql & " Marca= @Marca,       "
        Sql = Sql & " Ver_Articulos   =" & IIf(chkArticulos.Checked, 1, 0) & ","
        Sql = Sql & " Ver_Herramienta =" & IIf(chkHerramienta.Checked, 1, 0) & ","
        Sql = Sql & " Ver_Maquinaria  =" & IIf(chkMaquinaria.Checked, 1, 0) & ","
        Sql = Sql & " Ver_Vehiculos   =" & IIf(chkVehiculos.Checked, 1, 0) & ","
        Sql = Sql & " Ver_EqComputo   =" & IIf(chkEqComputo.Checked, 1, 0) & ","
        Sql = Sql & " Ver_Mobiliario  =" & IIf(chkMobiliario.Checked, 1, 0) & ","
        Sql = Sql & " Fum          = @Fum,"
        Sql = Sql & " Id_usuario   = '" & Glb_Id_Usuario & "'                           "
        ' The row is matched by the Id passed in. cmdAceptar_Click passes the id shown in Txt_Id,
        ' not the shared Id_Marca.
        Sql = Sql & " Where Id_Marca = @Id_Marca"

        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Marca", Trim(TxtTipoMaquinaria.Text))
        Cmd.Parameters.AddWithValue("@Id_Marca", Id)
        Cmd.Parameters.AddWithValue("@Fum", Date.Today)
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Return True
L0:
        Modificar = False
        MsgBox(Err.Description, vbCritical, "Error ( Modificar Marca )")
    End Function

    ''' <summary>
    ''' Deletes one brand inside a transaction on the global connection. It returns True after
    ''' commit, or rolls back, shows the error and returns False.
    ''' </summary>
    Private Function EliminarMarca(Id As Integer) As Boolean
        Dim Cmd As SqlCommand
        Dim Sql As String
        Dim Tran As SqlTransaction = Nothing
        Dim Ex As Exception
        Try
            Me.Cursor = Cursors.Default
            Tran = Glb_cnnServer.BeginTransaction()
            Sql = ""
            Sql = Sql & " Delete Marcas                 "
            Sql = Sql & " Where Id_Marca = '" & Id & "' "
            Cmd = New SqlCommand(Sql, Glb_cnnServer)
            Cmd.Transaction = Tran
            Cmd.ExecuteNonQuery()
            Tran.Commit()
            Me.Cursor = Cursors.Default
            Return True
        Catch Ex
            ' After a commit or a failed transaction, Connection becomes Nothing, so the rollback
            ' runs only while the transaction is still live.
            If Tran IsNot Nothing AndAlso Tran.Connection IsNot Nothing Then Tran.Rollback()
            EliminarMarca = False
            MsgBox(Err.Description, vbOKOnly, "Error ( EliminarMarca )")
        End Try

    End Function

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' The name is required only for new and modify (modes 1 and 2, and also 0). Consult and
        ' delete pass even with an empty name.
        If Len(Trim(TxtTipoMaquinaria.Text)) <= 0 And Accion <= 2 Then
            MsgBox("El Campo Marca es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, " Marca Incorrecta")
        Else
            Select Case Accion
                Case 1
                    If Insertar() Then
                        MsgBox("La Marca se Inserto Correctamente", MsgBoxStyle.Information, "Marca Insertada Correctamente")
                        Call Reset()
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                Case 2
                    ' The Txt_Id text is converted to Integer when it is passed to Modificar.
                    If MsgBox("Modificar Marca con Id : " & Trim(Txt_Id.Text) & " ?", vbQuestion + vbYesNo, "Confirmar") = vbYes Then
                        ' On failure the panel stays open with the entered data, so the user can
                        ' correct it or cancel.
                        If Modificar(Trim(Txt_Id.Text)) Then
                            MsgBox("La Marca Se Modifico Correctamente", vbInformation, "Marca Actualizada")
                            Call Reset()
                            Call ActivaAcciones()
                            Call DesActivaOpciones()
                        End If
                    End If
                Case 3
                    Call Reset()
                    Call ActivaAcciones()
                    Call DesActivaOpciones()
                Case 4 'Eliminar
                    If MsgBox("Deseas Eliminar la Marca ?", vbQuestion + vbYesNo, "Confirmar") = vbYes Then
                        ' The supervisor dialog reports approval through the global Supervisor
                        ' flag.
                        frmSupervisor.ShowDialog()
                        If Supervisor = "SI" Then
                            ' Resetting the flag right away means the next deletion has to be
                            ' approved again.
                            Supervisor = "NO"
                            If EliminarMarca(Trim(Txt_Id.Text)) Then
                                MsgBox("El Registro Se Elimino Correctamente", vbInformation, "Registro  Eliminado")
                                Call Reset()
                                Call ActivaAcciones()
                                Call DesActivaOpciones()
                            Else
                                Call Reset()
                                Call ActivaAcciones()
                                Call DesActivaOpciones()
                            End If
                        Else
                            MsgBox("No Tienes Permiso de Eliminar El Registro", vbCritical, "Permiso Denegado")
                        End If
                    End If
            End Select
            ' Runs after every mode, including cancelled confirmations and denied deletes, so the
            ' grid always reflects the table.
            Call RellenaGrid()
            Me.Text = " Catalogo Marcas de Maquinaria"
        End If
    End Sub

    Private Sub cmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Select Case Accion
            ' Mode 3 never unlocked the name box, so only the other modes lock it again here.
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Call Reset()
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()
                CmdSalir.Enabled = True
            Case 3
                Call Reset()
                Call ActivaAcciones()
                Call DesActivaOpciones()
                CmdSalir.Enabled = True
        End Select
        ' Returning to 0 means a later Aceptar click with no active mode falls through the Select
        ' without acting.
        Accion = 0
        Me.Text = My.Application.Info.ProductName & " Catalogo Marcas de Maquinaria"
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' Clears the shared mode before closing, so another instance of the form does not inherit
        ' it.
        Accion = 0
        Me.Close()
    End Sub

End Class
