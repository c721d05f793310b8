''' <summary>
''' Maintains the list of employees registered with the type REPARTIDOR. It lists them in a grid
''' filtered by status, branch and a name fragment, adds new ones chosen from an employee picker,
''' and removes the selected one after a permission check. EstableceSql and AgregaParametros build a
''' query and its parameters from the same control values, and RellenaGrid runs that query to refill
''' and color the grid. Inserts and deletes go through GRAL_SP_ABC_Cat_Tipo_Empleado, whose first
''' returned element is 0 on success. The field AccionRepartidor holds the screen mode (0 when idle,
''' 1 while adding) and must be set before ActivaOpciones or CmdCancela_Click runs, since both
''' branch on it.
''' </summary>
Public Class frmAbc_Repartidores

    Private AccionRepartidor As Integer
    ''' <summary>
    ''' Id of the grid row picked for deletion; TraerDatosServicio also uses it to load one record,
    ''' and 0 means no record.
    ''' </summary>
    Private iID As Integer
    Private sOpcion, sArticulo As String
    ''' <summary>
    ''' Shared by every open instance of this form; Load holds it at 0 while the grid is formatted
    ''' and sets it to 1 afterwards.
    ''' </summary>
    Private Shared iChange As Integer

    Private Sub frmAbc_Repartidores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only a profile whose trimmed, upper-cased name is INCLUYENTE passes the new and delete
        ' buttons to EvaluarAcciones; the two middle arguments are passed as Nothing.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then Call EvaluarAcciones(Me.Name, cmdNuevo, Nothing, Nothing, cmdEliminar)
        iChange = 0
        Call FormateaGrid()
        iChange = 1
        Me.CboEstatusConsulta.Text = "ACTIVO"
        Call pubRellenarCboSucursales(CmbSucursales, True)
        iID = 0
    End Sub

    Private Sub frmAbc_Repartidores_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Any error in one sizing step is skipped and the following steps still run.
        On Error Resume Next

        ' Example: form height 600 and FrameAcciones 50 give SSTab 510; with FrameConsultas 60 the
        ' grid gets 410 and FrmDatos 415. With SSTab width 800 and FrmDatos width 250, the grid is
        ' 530 wide and FrmDatos sits at X 540, against the right edge.
        Me.SSTab.Height = Me.Height - Me.FrameAcciones.Height - 40
        Me.Grid.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 40
        Me.Grid.Width = Me.SSTab.Width - Me.FrmDatos.Width - 20
        Me.FrmDatos.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 35
        Me.FrmDatos.Location = New Point((Me.SSTab.Width) - (Me.FrmDatos.Width) - 10, 0)
    End Sub

    Private Sub FormateaGrid()
        Me.Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub ActivaControles()
        Me.FrmDatos.Enabled = True

        Me.TxtId_Empleado.Enabled = True
        Me.BtnBuscaEmpleado.Enabled = True
        Me.TxtEmail.Enabled = True
    End Sub
    Private Sub DesActivaControles()
        Me.FrmDatos.Enabled = False
        Me.TxtId_Empleado.Enabled = False
        Me.BtnBuscaEmpleado.Enabled = False
        Me.TxtEmail.Enabled = False
    End Sub
    Private Sub ActivaAcciones()
        Me.cmdNuevo.Enabled = True
        Me.cmdEliminar.Enabled = True
        Me.cmdRefrescar.Enabled = True
        Me.BtnExportarAExcel.Enabled = True
        Me.TxtFiltro.Enabled = True
        Me.CmdSalir.Visible = True
    End Sub
    Private Sub ActivaOpciones()
        ' Mode 0 hides accept and cancel behind a disabled state; any nonzero mode enables them.
        If AccionRepartidor = 0 Then
            Me.CmdSalir.Visible = True
            Me.CmdAceptar.Enabled = False
            Me.CmdCancela.Enabled = False
        Else
            Me.CmdAceptar.Enabled = True
            Me.CmdCancela.Enabled = True
        End If
    End Sub
    Private Sub DesActivaAcciones()
        Me.cmdNuevo.Enabled = False
        Me.cmdEliminar.Enabled = False
        Me.cmdRefrescar.Enabled = False
        Me.BtnExportarAExcel.Enabled = False
        Me.TxtFiltro.Enabled = False
        Me.CmdSalir.Visible = False
    End Sub
    Private Sub Reset()
        Me.TxtId_Empleado.Text = ""
        Me.TxtNomEmpleado.Text = ""
        Me.TxtEmail.Text = ""
        Me.txtId_Repartidor.Text = ""
    End Sub
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Mode 1 marks an insert, which CmdAceptar_Click and CmdCancela_Click check; it must be
        ' set before ActivaOpciones so accept and cancel are enabled.
        AccionRepartidor = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        Me.FrmDatos.Enabled = True
        Me.Text = My.Application.Info.ProductName & " (Nuevo Registro)"

    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        ' Export runs only after a Yes answer, with the wait cursor shown while Exporta_a_Excel
        ' works on the grid.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Me.Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Modes other than 1 and 2 leave buttons and fields as they are; only the title is
        ' restored.
        Select Case AccionRepartidor
            Case 1, 2
                AccionRepartidor = 0
                Reset()
                Call ActivaAcciones()
                Call ActivaOpciones()
                Call DesActivaControles()
        End Select
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        ' Any runtime error, such as reading ColId when no cell is current, jumps to L0 and is
        ' shown as a message.
        On Error GoTo L0

        If Me.Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' The key comes from the ColId cell of the row holding the current cell and is converted
        ' to Integer on assignment.
        iID = Trim(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColId").Value.ToString)

        ' Users without ELIMINA_REPARTIDOR need a supervisor to authorize through the modal
        ' frmSupervisor; the global Supervisor must read SI afterwards or the delete stops.
        If ChecaPermisoDeUsuario(Glb_Usuario, "ELIMINA_REPARTIDOR") = False Then
            frmSupervisor.txtPermisoAutorizacion.Text = "ELIMINA_REPARTIDOR"
            frmSupervisor.ShowDialog()
            If Supervisor <> "SI" Then
                MsgBox("No Tienes Permiso de Realizar Esta Operacion ", MsgBoxStyle.Critical, "Permiso Denegado")
                Exit Sub
            End If
        End If
        ' Slots 0 to 4 carry record id, employee id, type name, email and operation code; code 3
        ' selects delete here, while CmdAceptar_Click sends 1 for an insert. Numbers become
        ' strings when stored.
        Dim Parametros(7) As String
        Parametros(0) = iID
        Parametros(1) = ""
        Parametros(2) = "REPARTIDOR"
        Parametros(3) = ""
        Parametros(4) = 3
        Dim Mensaje(4) As String
        Mensaje = GRAL_SP_ABC_Cat_Tipo_Empleado(Parametros)
        ' Val of the first returned element being 0 means success; otherwise the second element
        ' holds the message shown.
        If Val(Mensaje(0)) = 0 Then
            MsgBox("El Registro Ha Sido Dado De baja Correctamente", MsgBoxStyle.Information, "")
            Call RellenaGrid()
            ' CmdCancela_Click only resets the screen when AccionRepartidor is 1 or 2, so the value
            ' is set before the call.
            AccionRepartidor = 2
            Call CmdCancela_Click(sender, e)
        Else
            MsgBox(Mensaje(1), MsgBoxStyle.Information, "")
        End If
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Registro)")

    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' ActivaControles does not enable TxtNomEmpleado, so it is filled by the employee picker
        ' or by TraerDatosServicio; requiring it rejects an id typed by hand without a lookup.
        If Me.TxtId_Empleado.Text.Trim.Length <= 0 Then
            MsgBox("Debes especificar el Empleado", MsgBoxStyle.Exclamation, "Operacion Cancelada")
            Exit Sub
        End If
        If Me.TxtNomEmpleado.Text.Trim.Length <= 0 Then
            MsgBox("Debes especificar el Empleado", MsgBoxStyle.Exclamation, "Operacion Cancelada")
            Exit Sub
        End If

        Dim Parametros(7) As String
        ' Reset does not clear txtId, so this slot holds whatever the field last contained.
        Parametros(0) = Me.txtId.Text
        Parametros(1) = Me.TxtId_Empleado.Text
        Parametros(2) = "REPARTIDOR"
        Parametros(3) = Me.TxtEmail.Text
        Dim Mensaje(4) As String
        Dim Tabla(2) As String
        Select Case AccionRepartidor
            Case 1
                Parametros(4) = 1
                Mensaje = GRAL_SP_ABC_Cat_Tipo_Empleado(Parametros)
                ' On failure the sub exits before the grid refresh, leaving mode 1 and the entered
                ' data in place for correction; on success CmdCancela_Click restores the idle
                ' screen because the mode is still 1.
                If Val(Mensaje(0)) = 0 Then
                    MsgBox("El Registro  Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "")
                    Call CmdCancela_Click(sender, e)
                Else
                    MsgBox(Mensaje(1), MsgBoxStyle.Information, "")
                    Exit Sub
                End If
            Case 2
                Parametros(4) = 2

            Case 3
                ' ActivaOpciones then enables accept and cancel, since the mode is nonzero.
                Call Reset()
                Call ActivaAcciones()
                Call ActivaOpciones()
            Case 4
        End Select
        Me.Text = My.Application.Info.ProductName
        ' Every branch that does not exit ends by restoring the title and reloading the grid so
        ' the change shows.
        Call RellenaGrid()
    End Sub

    Private Sub RellenaGrid()
        Dim sSql, sTab As String
        Dim iRow As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        ' Both helpers read the same controls with the same tests, so each placeholder in the text
        ' gets exactly one parameter; a filter changed in one must be changed in the other.
        sSql = EstableceSql()
        cmd = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        Call AgregaParametros(cmd)
        dr = cmd.ExecuteReader()
        Try
        sTab = ""
        iRow = 0
        Me.Cursor = Cursors.WaitCursor
        ' Rows are cleared before reading, so an empty result leaves an empty grid and a count of
        ' 0 in the title.
        Me.Grid.Rows.Clear()
        If dr.HasRows Then
            Do While dr.Read

                ' Values are added by position and must follow the grid's column order; Fum goes
                ' through Pub_Muestra_Fecha with 0 as its second argument.
                Me.Grid.Rows.Add(dr("Id"), dr("Id_Sucursal"), Trim(dr("s_Empleado")), Trim(dr("Nombre")), Trim(dr("Estatus")), dr("Id_usuario_Fum"), Pub_Muestra_Fecha(dr("Fum"), 0))
                iRow = iRow + 1
                ' Active rows stay white with a green status cell; any other status turns the row
                ' red with white text and a white status cell.
                If Trim(dr.Item("Estatus")).ToString.ToUpper = "ACTIVO" Then
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LightGreen
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black

                Else
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                End If
            Loop


        End If
        ' iRow counts rows added, so 12 rows give a title ending in ( 12 Combos Encontrados).
        Me.Text = My.Application.Info.ProductName & " ( " & iRow & " Combos Encontrados)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error (RellenaGrid)")
        Finally
        ' Finally restores the cursor and closes the reader even when filling fails; the shared
        ' connection cannot run another reader while this one is open.
        Me.Cursor = Cursors.Default
        dr.Close()
        End Try
        cmd = Nothing
        dr = Nothing
    End Sub

    Private Function EstableceSql(Optional ByVal Id As Integer = 0) As String
        Dim sSql As String
        sSql = ""
        sSql = sSql & " Select C.id,C.Id_Empleado,N.Id_Sucursal ,N.s_Empleado ,N.Nombre ,C.Email, "
        sSql = sSql & " C.estatus,C.id_usuario,C.id_usuario_fum,C.fum "
        sSql = sSql & " From Cat_Tipo_Empleado C "
        ' Only employees with an active relation (Estatus=1) to the same company in
        ' Nom_Rel_Emp_Emp appear.
        sSql = sSql & " Inner join Nom_Empleados N on C.Id_Empleado=N.Id_Empleado  "
        sSql = sSql & " Inner Join Nom_Rel_Emp_Emp r on C.id_empleado=r.id_empleado  "
        sSql = sSql & " and  r.id_empresa = c.id_empresa and r.Estatus=1"
        sSql = sSql & " Where C.Id_Empresa=@Id_Empresa"
        ' C.estatus is always limited to ACTIVO, while the status combo filters N.estatus, the
        ' employee's own status.
        sSql = sSql & " AND C.estatus='ACTIVO' "
        If Id > 0 Then
            sSql = sSql & " And id like " & Id
        Else
            If CboEstatusConsulta.Text <> "TODOS" Then
                sSql = sSql & " And N.estatus = @Estatus "
            End If
            If CmbSucursales.Text <> "TODAS" Then
                sSql = sSql & " And N.Id_Sucursal = @Sucursal "
            End If
            If Len(Trim(TxtFiltro.Text)) > 0 Then
                ' A substring match: a filter of JUAN finds a Nombre such as MARIA JUANA.
                sSql = sSql & " And N.Nombre Like '%' + @Filtro + '%' "
            End If
        End If
        sSql = sSql & "Order By N.s_Empleado"
        Return sSql
    End Function

    Private Sub AgregaParametros(ByVal cmd As SqlClient.SqlCommand, Optional ByVal Id As Integer = 0)
        ' If gives an empty string when Glb_Id_Empresa is Nothing, so @Id_Empresa always gets a
        ' value.
        cmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
        If Id <= 0 Then
            If CboEstatusConsulta.Text <> "TODOS" Then
                cmd.Parameters.AddWithValue("@Estatus", Trim(CboEstatusConsulta.Text))
            End If
            If CmbSucursales.Text <> "TODAS" Then
                cmd.Parameters.AddWithValue("@Sucursal", Trim(CmbSucursales.Text))
            End If
            If Len(Trim(TxtFiltro.Text)) > 0 Then
                cmd.Parameters.AddWithValue("@Filtro", Trim(TxtFiltro.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the record whose id is iID into the data fields and returns True when at least one row
    ''' came back; if several rows match, the last one read fills the fields.
    ''' </summary>
    Public Function TraerDatosServicio() As Boolean
        On Error GoTo L0
        Dim sSql As String
        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        sSql = EstableceSql(iID)
        cmd = New SqlClient.SqlCommand(sSql, Glb_cnnServer)
        Call AgregaParametros(cmd, iID)
        dr = cmd.ExecuteReader()
        TraerDatosServicio = False
        If dr.HasRows Then
            Do While dr.Read
                Me.txtId.Text = Trim(dr("Id"))
                Me.TxtId_Empleado.Text = dr("Id_Empleado")
                Me.TxtNomEmpleado.Text = Trim(dr("Nombre"))
                Me.TxtEmail.Text = Trim(dr("Email"))
                Me.txtId_Repartidor.Text = Trim(dr("s_Empleado"))
            Loop
            TraerDatosServicio = True
        End If
        dr.Close()
        cmd = Nothing
        dr = Nothing
        Exit Function
L0:
        ' The error path closes the reader if it was opened, returns False and shows the error
        ' text.
        cmd = Nothing
        If Not dr Is Nothing Then dr.Close()
        dr = Nothing
        TraerDatosServicio = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (TraerDatosServicio)")
    End Function
    Private Sub CmdCancela_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseEnter
        ' BtnCancelar is a global flag held True while the pointer is over this button and cleared
        ' when it leaves; the exit button sets it the same way.
        BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdCancela_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click

        ' Fields are cleared before the form closes.
        Call Reset()
        Me.Close()
    End Sub


    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub


    Private Sub BtnBuscaEmpleado_Click(sender As Object, e As EventArgs) Handles BtnBuscaEmpleado.Click
        On Error Resume Next
        If Trim(UCase(Me.CmbSucursales.Text)) <> "TODOS" And Trim(UCase(Me.CmbSucursales.Text)) <> "TODAS" And Len(Trim(Me.CmbSucursales.Text)) > 0 Then frmSelEmpleado.txtSucursal.Text = Trim((Me.CmbSucursales.Text))
        frmSelEmpleado.ShowDialog()
        ' After the modal picker closes, its choice is read from the globals iId_EmpleadoSel,
        ' sNombreEmpleadoSel and sClave_EmpleadoSel; with On Error Resume Next, a failure in any
        ' step is skipped.
        Me.TxtId_Empleado.Text = iId_EmpleadoSel
        Me.TxtNomEmpleado.Text = sNombreEmpleadoSel
        Me.txtId_Repartidor.Text = sClave_EmpleadoSel

        Me.TxtId_Empleado.Focus()
    End Sub
End Class
