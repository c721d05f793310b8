' Maintains the alm.Departamentos catalogue: Grid lists every department with its family and
' division counts, and double-clicking a row lists that department's families in GridFamiliasDet.
' Each action button checks that a department row exists, sets the shared AccionDeptosArticulos
' code (1 new, 2 modify, 3 consult, 4 delete), loads the record into the text boxes through
' TraerDatos, then locks the action buttons and enables Aceptar/Cancelar. Aceptar runs the insert,
' update or delete chosen by that code and reloads the grid, while Cancelar resets the form and
' returns the code to 0. Every query runs on the shared Glb_cnnServer connection, which this form
' never opens, so it must already be open. RellenaGrid always appends a yellow totals row, so Grid
' holds at least one row after any successful load.
Imports System.Data.SqlClient
Public Class frmAbcDeptos
    ''' <summary>
    ''' Depto holds the key of the row last picked by an action button or by a double-click on Grid.
    ''' </summary>
    Private Division, Depto As String

    ''' <summary>
    ''' Sets column alignment and fonts. The column names must match the designer grids; if one is
    ''' missing, the handler shows the message and skips every remaining line.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0
        Dim i As Integer
        'Alineamos las Columnas de la Grid
        Me.Grid.Columns("ColDepto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColUsuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridFamiliasDet.Columns("ColArticulos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Establecemos los tamaños de las columnas
        Me.Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Me.GridFamiliasDet.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' Button permissions are evaluated only when the global profile, trimmed and upper-cased,
    ''' equals "INCLUYENTE". The call is made again after the grid is filled, so its settings on the
    ''' four buttons are the last ones applied.
    ''' </summary>
    Private Sub FrmAbcDeptos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If UCase((Trim(Glb_TipoPerfil))) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Me.Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If

        Call btnMostrar(Me.CmdRefrescar)
        Call FormateaGrid()
        Call RellenaGrid()

        If UCase((Trim(Glb_TipoPerfil))) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Me.Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If
    End Sub

    ''' <summary>
    ''' Places the controls from the form size, and any assignment that fails is skipped while the
    ''' rest still run. Example: form height 600 with FrameAcciones 60 and FrameConsultas 50 gives
    ''' SSTab 500, Grid 410, GridFamiliasDet 265 and FrmDatos 415. A width of 900 for SSTab with
    ''' FrmDatos 300 gives a Grid width of 580, with FrmDatos placed at x 590.
    ''' </summary>
    Private Sub frmAbcDeptos_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        Grid.Width = SSTab.Width - FrmDatos.Width - 20
        GridFamiliasDet.Height = Grid.Height - 145
        FrmDatos.Height = SSTab.Height - FrameConsultas.Height - 35
        FrmDatos.Location = New Point(SSTab.Width - FrmDatos.Width - 10, 0)

    End Sub

    ''' <summary>
    ''' The action buttons and the Aceptar/Cancelar pair are always switched in opposite directions.
    ''' Edit mode means actions off and options on, and idle mode is the reverse.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True
    End Sub

    ''' <summary>
    ''' The khaki background marks the data panel as being in edit mode, and DesActivaOpciones
    ''' restores it to light gray.
    ''' </summary>
    Private Sub ActivaOpciones()
        FrmDatos.BackColor = Color.Khaki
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
        FrmDatos.BackColor = Color.LightGray
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables only the description. The key box TxtDepto is enabled separately by cmdNuevo_Click
    ''' and stays locked for every other action.
    ''' </summary>
    Private Sub ActivaControles()
        TxtDescripcion.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        TxtDepto.Enabled = False
        TxtDescripcion.Enabled = False
    End Sub


    ''' <summary>
    ''' The codes match AccionDeptosArticulos values 1 to 3. Any other value changes nothing.
    ''' </summary>
    Private Sub Activar(ByVal Opcion As Integer)
        Select Case Opcion
            Case 1 '1-NUEVO
                Call ActivaControles()

            Case 2 '2-MODIFICAR
                Call ActivaControles()

            Case 3 '3-CONSULTAR
                Call DesActivaControles()

        End Select
    End Sub

    ''' <summary>
    ''' Reads one department by its trimmed key into the four text boxes. Returns True when found,
    ''' and False when no row exists or on error, after showing the message.
    ''' </summary>
    Public Function TraerDatos(Depto As String) As Boolean
        On Error GoTo L0
        Dim Sql As String = ""
        Sql = Sql & " Select "
        Sql = Sql & " Dep.Depto,    "
        Sql = Sql & " Dep.Nombre,   "
        ' COALESCE turns a null user into an empty string and a null Fum into the server's current
        ' time, so the Trim and Format calls below never receive DBNull.
        Sql = Sql & " CoalEsce(Dep.IdUsuario,'') As IdUsuario,"
        Sql = Sql & " CoalEsce(Dep.Fum,GetDate()) As Fum    "
        Sql = Sql & " From alm.Departamentos Dep "
        Sql = Sql & " Where "
        Sql = Sql & "  Dep.Depto         = @Depto     "
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Depto", Trim(Depto))
        Dim Dr As SqlDataReader
        ' The reader is closed on every exit path, because by default a SqlConnection allows only
        ' one open reader, and later commands reuse Glb_cnnServer.
        Dr = Cmd.ExecuteReader
        TraerDatos = False
        Dim i As Integer = 0
        If Dr.HasRows Then
            Dr.Read()
            i = i + 1
            TxtDepto.Text = Trim(Dr("Depto"))
            TxtDescripcion.Text = Trim(Dr("Nombre"))
            TxtFum.Text = Format(Dr("Fum"), "dd/MM/yyyy HH:mm:ss")
            TxtUsuario.Text = Trim(Dr("IdUsuario"))
            TraerDatos = True
            Dr.Close()
            Dr = Nothing
            Cmd = Nothing
            ' Only the first row is read, so the title always reports a count of 1 here.
            Me.Text = " (" & i & ") Departamentos Encontrados "
            Exit Function
        End If
        Dr.Close()
        Exit Function
L0:
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        Cmd = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (RellenaGrid)")
        Exit Function
    End Function

    Private Sub Reset()
        TxtDescripcion.Text = ""
        TxtDepto.Text = ""
        TxtFum.Text = ""
        TxtUsuario.Text = ""
    End Sub

    ''' <summary>
    ''' Enters insert mode with code 1 and clears the boxes. The user and time shown are for display
    ''' only: InsertaDepto takes Glb_Usuario and Date.Now again when it saves.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        AccionDeptosArticulos = 1
        Call DesActivaAcciones()
        Call ActivaOpciones()
        Call ActivaControles()
        Call Reset()
        Me.Text = " ( Nuevo Departamento ) "
        TxtDepto.Enabled = True
        TxtUsuario.Text = Glb_Usuario
        FrameConsultas.Enabled = False
        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdModificar.Click
        ' A count of 1 or less means only the totals row (or nothing) is present, so there is no
        ' real department to modify.
        If Me.Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDeptosArticulos = 2
        ' The key comes from the current row, but TraerDatos re-reads it from the database. A
        ' department deleted since the last refresh therefore produces the not-found message
        ' instead of stale data.
        Depto = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        If TraerDatos(Depto) = True Then
            'Activamos Los Controles
            Call ActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            TxtDepto.Enabled = False
            FrameConsultas.Enabled = False
            Me.Text = " ( Modificar Departamento ) "
        Else
            MsgBox("El Departamento : " & Trim(Depto) & " No Ha Sido Localizado, Refresca Los Datos", MsgBoxStyle.Critical, "Departamento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Consult mode (code 3) locks both text boxes. For this code, Aceptar only resets the form.
    ''' </summary>
    Private Sub cmdConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click
        If Me.Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDeptosArticulos = 3
        Depto = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        If TraerDatos(Depto) = True Then
            'Activamos Los Controles
            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            FrameConsultas.Enabled = False
            Me.Text = " ( Consultando Departamento )"
        Else
            MsgBox("El Departamento : " & Trim(Depto) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Departamento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Code 4 only loads the record for confirmation. The row is deleted in cmdAceptar_Click, after
    ''' the user confirms and the supervisor dialog approves.
    ''' </summary>
    Private Sub cmdEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        If Me.Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionDeptosArticulos = 4
        Depto = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        If TraerDatos(Depto) = True Then
            'Activamos Los Controles
            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            FrameConsultas.Enabled = False
            Me.Text = " ( Eliminar Departamento )"
        Else
            MsgBox("El Departamento : " & Trim(Depto) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Departamento no Localizado")
        End If
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds the list query. NumFamilias counts distinct families in the department. NumDivisiones
    ''' counts distinct divisions that both own one of those families and exist in alm.Divisiones.
    ''' Rows with an empty key are excluded.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select "
        Sql = Sql & " Dep.Depto,    "
        Sql = Sql & " Dep.Nombre,   "
        Sql = Sql & "  coalesce((Select count(Distinct(Familia))From alm.Familias    "
        Sql = Sql & " Where Depto =Dep.Depto),0) As NumFamilias,  "
        Sql = Sql & " coalesce((Select count(distinct(d.Division)) From alm.Familias F inner join alm.Divisiones D on D.division=F.Division "
        Sql = Sql & " Where Depto =Dep.Depto),0) As NumDivisiones,  "
        Sql = Sql & " CoalEsce(Dep.IdUsuario,'')  As IdUsuario ,  "
        Sql = Sql & " CoalEsce(Dep.Fum,Getdate())  As Fum           "
        Sql = Sql & " From alm.Departamentos Dep "
        Sql = Sql & " Where Dep.Depto <>'' "
        ' The filter clause is added only when TxtFiltro is not blank. RellenaGrid must add
        ' @Filtro under exactly the same test, or SQL Server rejects the undeclared parameter.
        If Trim(TxtFiltro.Text) <> "" Then
            Sql = Sql & " And Nombre Like @Filtro"
        End If
        Sql = Sql & " Order By Dep.Depto Asc, Dep.Nombre Asc      "
        Return Sql
    End Function

    ''' <summary>
    ''' Rebuilds Grid from scratch and appends a totals row. Cont, TotDepto and TotDeptos all end up
    ''' equal to the number of departments read. Example: 3 departments give 4 grid rows, the last
    ''' one reading 3 and "Deptos Total".
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Sql As String = EstableceSql()
        Dim SerieA, SerieB As String
        Dim Cont As Integer = 0
        Dim TotDepto As Integer = 0
        Dim TotDeptos As Integer = 0

        Cursor = Cursors.WaitCursor
        Me.Grid.Rows.Clear()
        SerieA = ""
        SerieB = ""

        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        If Trim(TxtFiltro.Text) <> "" Then
            ' The percent signs turn LIKE into a contains match, so the filter "ropa" becomes
            ' "%ropa%".
            Cmd.Parameters.AddWithValue("@Filtro", "%" & Trim(TxtFiltro.Text) & "%")
        End If
        Dim Dr As SqlDataReader
        Dr = Cmd.ExecuteReader
        If Dr.HasRows Then
            Do While Dr.Read
                ' Values are added in grid column order: key, name, family count, division count,
                ' formatted Fum, then user.
                Grid.Rows.Add(Trim(Dr("Depto")), Trim(Dr("Nombre")), Trim(Dr("NumFamilias")), Trim(Dr("NumDivisiones")), Format(Dr("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(Dr("IdUsuario")))
                Cont = Cont + 1
                TotDepto = TotDepto + 1
                TotDeptos = TotDeptos + 1
            Loop
        End If
        Cursor = Cursors.Default
        Dr.Close()
        Dr = Nothing
        Cmd = Nothing
        ' The totals row fills only the first four cells and is always the last row. The
        ' Rows.Count checks in the action handlers rely on this.
        Grid.Rows.Add(TotDeptos, "Deptos Total", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Me.Text = " (" & Cont & ") Departamentos Encontrados "
        Exit Sub
L0:
        ' The cursor is restored on the error path as well, so a failed query does not leave the
        ' wait cursor showing.
        If Dr IsNot Nothing Then Dr.Close()
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lists the families of one department with their article counts. The unqualified names in the
    ''' subquery bind to alm.Articulos columns where that table has them, while the Fam prefix
    ''' refers to the outer family row. A family with zero articles is shaded light pink.
    ''' </summary>
    Private Sub RellenaFamiliasDet(ByVal Depto As String)
        Dim Sql As String
        Sql = ""
        Sql = Sql & " Select    "
        Sql = Sql & " Division, "
        Sql = Sql & " Depto,    "
        Sql = Sql & " Familia,  "
        Sql = Sql & " Nombre ,  "
        Sql = Sql & " (Select CoalEsce(Count(*),0) From alm.Articulos   "
        Sql = Sql & " Where Fam.Division = Division     "
        Sql = Sql & " And   Fam.Depto    = Depto        "
        Sql = Sql & " And   Fam.Familia  = Familia) As Articulos   "
        Sql = Sql & " From alm.Familias Fam    "
        Sql = Sql & " Where Depto    = @Depto    "
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Depto", Trim(Depto))
        Dim Dr As SqlDataReader
        Dr = Cmd.ExecuteReader
        GridFamiliasDet.Rows.Clear()
        If Dr.HasRows Then
            While Dr.Read
                GridFamiliasDet.Rows.Add(Trim(Dr("Depto")), Trim(Dr("Familia")), Trim(Dr("Nombre")), Trim(Dr("Articulos")))
                If CDbl(Trim(Dr("Articulos"))) <= 0 Then
                    GridFamiliasDet.Rows(GridFamiliasDet.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                End If
            End While
        End If
        Dr.Close()
        Dr = Nothing
        Cmd = Nothing
    End Sub

    ''' <summary>
    ''' Inserts the trimmed key and name, the global user and the client clock time. The caller must
    ''' check for duplicates first through ExisteDeptos. A database error, such as a key that
    ''' already exists, shows the message and returns False.
    ''' </summary>
    Public Function InsertaDepto() As Boolean
        On Error GoTo L0
        InsertaDepto = False
        Dim Sql As String = ""
        Dim Cmd As SqlCommand
        Sql = Sql & " Insert Into   "
        Sql = Sql & " alm.Departamentos     (  "
        Sql = Sql & " Depto,        "
        Sql = Sql & " Nombre,       "
        Sql = Sql & " Fum,          "
        Sql = Sql & " IdUsuario )  "
        Sql = Sql & " Values     (  "
        Sql = Sql & " @Depto,         "
        Sql = Sql & " @Nombre,   "
        Sql = Sql & " @Fum, "
        Sql = Sql & " @IdUsuario) "
        Cmd = New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Depto", Trim(TxtDepto.Text))
        Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtDescripcion.Text))
        Cmd.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        Cmd.Parameters.AddWithValue("@Fum", Date.Now)
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Return True
L0:
        InsertaDepto = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( InsertarDepto )")
        Exit Function
    End Function

    ''' <summary>
    ''' Updates name, timestamp and user for the key held in TxtDepto. That box is locked in modify
    ''' mode, so it still holds the key loaded by TraerDatos.
    ''' </summary>
    Private Function ModificarDepto(ByVal Depto As String) As Boolean
        On Error GoTo L0
        ModificarDepto = False
        Dim Sql As String = ""
        Dim Cmd As SqlCommand
        Sql = Sql & " Update alm.Departamentos Set "
        Sql = Sql & " Nombre        = @Nombre,  "
        Sql = Sql & " Fum           = @Fum,    "
        Sql = Sql & " IdUsUario    = @IdUsuario            "
        Sql = Sql & " Where Depto   = @Depto"
        Cmd = New SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtDescripcion.Text))
        Cmd.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        Cmd.Parameters.AddWithValue("@Depto", Trim(TxtDepto.Text))
        Cmd.Parameters.AddWithValue("@Fum", Date.Now)
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Return True
L0:
        ModificarDepto = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificarDepto )")
        Exit Function
    End Function

    ''' <summary>
    ''' Deletes the department by its trimmed key. Any exception shows the message and returns False
    ''' instead of propagating.
    ''' </summary>
    Private Function EliminarDepto(ByVal Depto As String) As Boolean
        Try
            Cursor = Cursors.Default
            Dim Sql As String = ""
            Dim Cmd As SqlCommand
            Sql = Sql & " Delete alm.Departamentos"
            Sql = Sql & " Where Depto         = @Depto"
            Cmd = New SqlCommand(Sql, Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@Depto", Trim(Depto))
            Cmd.ExecuteNonQuery()
            Cmd = New SqlCommand(Sql, Glb_cnnServer)
            Cmd.Parameters.AddWithValue("@Depto", Trim(Depto))
            Cmd.ExecuteNonQuery()
            Cursor = Cursors.Default
            EliminarDepto = True
        Catch ex As Exception
            EliminarDepto = False
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminarDepto )")
        End Try
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' The description is required for insert and modify (codes 1 and 2). Consult and delete
        ' skip this check.
        If Len(Trim(TxtDescripcion.Text)) <= 0 And AccionDeptosArticulos <= 2 Then
            MsgBox("El Campo Depto es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, " Departamento Incorrecto")
            Exit Sub
        End If
        If AccionDeptosArticulos = 1 Then
            If Len(Trim(TxtDepto.Text)) <= 0 Then
                MsgBox("El Campo Depto es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, " Departamento Incorrecto")
                Exit Sub
            End If
            ' A count of 1 or more means the key is taken. TxtDepto_LostFocus makes the same check
            ' earlier, but this one still blocks the insert if focus never left the box.
            If ExisteDeptos(Trim(TxtDepto.Text)) >= 1 Then
                MsgBox("El Departamento : " & Trim(TxtDepto.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "El Departamento ya Existe en el Sistema")
                Exit Sub
            End If
        End If
        Select Case AccionDeptosArticulos
            Case 1 'Nuevo
                If Me.InsertaDepto() Then
                    MsgBox("El Departamento se Inserto Correctamente", MsgBoxStyle.Information, "Departamento Insertado Correctamente")
                    Call Reset()
                    Call ActivaAcciones()
                    Call DesActivaOpciones()
                End If
            Case 2 'Modificar
                If MsgBox("Modificar Departamento: " & Trim(TxtDepto.Text) & " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.Yes Then
                    If ModificarDepto(Trim(TxtDepto.Text)) Then
                        Call Reset()
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                End If
            Case 3 'Consultar
                Call Reset()
                Call ActivaAcciones()
                Call DesActivaOpciones()
            Case 4 'Eliminar
                If MsgBox("Deseas Eliminar el Departamento ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.Yes Then
                    ' The modal dialog reports approval through the shared Supervisor value. It is
                    ' put back to "NO" at once, so each approval covers a single deletion.
                    frmSupervisor.ShowDialog()
                    If Supervisor = "SI" Then
                        Supervisor = "NO"
                        ' Both branches reset the form the same way. On failure, EliminarDepto has
                        ' already shown the error.
                        If Me.EliminarDepto(Trim(TxtDepto.Text)) Then
                            Call Reset()
                            Call ActivaAcciones()
                            Call DesActivaOpciones()
                        Else
                            Call Reset()
                            Call ActivaAcciones()
                            Call DesActivaOpciones()
                        End If
                    Else
                        MsgBox("No Tienes Permiso de Eliminar El Registro", MsgBoxStyle.Critical, "Permiso Denegado")
                    End If
                End If
        End Select
        ' These steps run for every code, including when a confirmation is declined. In that case,
        ' the action buttons stay disabled until Cancelar is pressed.
        FrameConsultas.Enabled = True
        Call RellenaGrid()
        Me.Text = " Catalogo General de Departamentos de Articulos"

    End Sub

    Private Sub cmdCancela_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Codes 1, 2 and 4 show the cancel notice and lock the inputs. Consult mode resets without
        ' a message. The code then returns to 0 in every case.
        Select Case AccionDeptosArticulos
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar") 'Si el Usuario Cancela
                Call Reset()
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()
            Case 3
                Call Reset()
                Call ActivaAcciones()
                Call DesActivaOpciones()
        End Select
        AccionDeptosArticulos = 0
        FrameConsultas.Enabled = True
        Me.Text = "Catalogo General de Departamentos de Articulos"
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Clears the shared action code before the form closes.
        AccionDeptosArticulos = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' In insert mode, a key that already exists is selected and focus returns to the box, so the
    ''' user overwrites it.
    ''' </summary>
    Private Sub TxtDepto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDepto.LostFocus
        If AccionDeptosArticulos = 1 Then
            If ExisteDeptos(Trim(TxtDepto.Text)) >= 1 Then
                TxtDepto.SelectionStart = 0
                TxtDepto.SelectionLength = Len(TxtDepto.Text)
                TxtDepto.Focus()
            End If
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' The key is trimmed and upper-cased before the family list is loaded. The result is also
        ' stored in Depto.
        Depto = Trim(UCase(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString))
        RellenaFamiliasDet(Depto)
    End Sub

End Class
