' Maintains the BitacoraPipas log, where each record holds invoice litres, two weighings, net
' weight, API degrees, gravity, calculated and physical litres, their two differences, transport,
' a receipt reference and an optional photo. The grid on the general tab lists active records
' through RellenaGrid. The toolbar buttons set the shared mode iAccion (1 new, 2 modify, 3
' consult, 4 delete), switch which buttons and inputs are enabled, and move to the data tab.
' CmdAceptar then validates the inputs and dispatches on iAccion to InsertarBitacoraPipas,
' Modificar or Eliminar, after which it resets the form and reloads the grid. All SQL runs on the
' global connection Glb_cnnServer, and protected actions read the global Supervisor flag that
' frmSupervisor sets.
Imports System.Data
Imports System.Data.SqlClient

Public Class FrmBitacoraPipas

    ''' <summary>
    ''' Current mode: 0 idle, 1 new, 2 modify, 3 consult, 4 delete. It is Shared, so every instance
    ''' of the form sees the same value, which is why CmdSalir and CmdCancela put it back to 0.
    ''' </summary>
    Private Shared iAccion As Integer
    ''' <summary>
    ''' Id of the grid row picked for modify, consult or delete. It is assigned from the cell's
    ''' string, which VB converts to Integer implicitly.
    ''' </summary>
    Private Shared il_Id_Bitacora As Integer
    ''' <summary>
    ''' Set to 0 while Load formats the grid and to 1 afterwards.
    ''' </summary>
    Private Shared iChange As Integer

    ''' <summary>
    ''' Column lookups are by designer name. Renaming a column makes Grid.Columns return Nothing,
    ''' and the style assignment then throws inside Load, which has no error handler. Numeric
    ''' columns are right-aligned, the four measured input columns are tinted blue, and the two
    ''' difference columns are green with maroon text.
    ''' </summary>
    Private Sub FormateaGrid()
        'Formateos la columnas de la Grid
        Grid.Columns("ColLtsFactura").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPesada1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPesada2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColPesoNto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGradosApi").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColGravedad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColLtsCalculados").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColLtsFisicos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDifCalvsFac").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDifCalvsFis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTransporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Cambio de color Para las Columnas de Ingresos
        Grid.Columns("ColPesada1").DefaultCellStyle.BackColor = Color.LightSteelBlue
        Grid.Columns("ColPesada2").DefaultCellStyle.BackColor = Color.LightSteelBlue
        Grid.Columns("ColGradosApi").DefaultCellStyle.BackColor = Color.LightSteelBlue
        Grid.Columns("ColLtsFisicos").DefaultCellStyle.BackColor = Color.LightSteelBlue

        'Cambio de color Para las Columnas de Egresos
        Grid.Columns("ColDifCalvsFac").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColDifCalvsFis").DefaultCellStyle.BackColor = Color.LightGreen
        Grid.Columns("ColDifCalvsFac").DefaultCellStyle.ForeColor = Color.Maroon
        Grid.Columns("ColDifCalvsFis").DefaultCellStyle.ForeColor = Color.Maroon

        ' Applies to every cell that has no font of its own.
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Enables the record-level toolbar. Callers pair it with DesActivaOpciones whenever the form
    ''' returns to the list.
    ''' </summary>
    Private Sub ActivaAcciones()

        CmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True

    End Sub
    ''' <summary>
    ''' Enabled while a record is open on the data tab, so the user can confirm or cancel.
    ''' </summary>
    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
        CmdSalir.Enabled = True
    End Sub
    Private Sub DesActivaAcciones()

        CmdNuevo.Enabled = False
        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False
        CmdRefrescar.Enabled = False
    End Sub
    ''' <summary>
    ''' CmdSalir is left alone here, so the form can still be closed while no record is open.
    ''' </summary>
    Private Sub DesActivaOpciones()

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False

    End Sub
    ''' <summary>
    ''' Clears the inputs to blank or formatted zeros. The two differences use 3 decimals to match
    ''' CalcularDifLts and the grid. DpFecha, TxtNomArticulo and TxtId_Bitacora are not touched, so
    ''' callers that need them set them afterwards.
    ''' </summary>
    Private Sub Reset()

        TxtArticulo.Text = ""
        txtRecPed.Text = ""
        ' FormatNumber("0", 2) renders zero with two decimals in the current culture, so the box
        ' starts out holding numeric text.
        txtLtsFactura.Text = FormatNumber("0", 2)
        txtPesada1.Text = FormatNumber("0", 2)
        txtPesada2.Text = FormatNumber("0", 2)
        txtPesoNto.Text = FormatNumber("0", 2)
        TxtGradosAPI.Text = FormatNumber("0", 2)
        txtGravedad.Text = FormatNumber("0", 2)
        txtLtsCalculados.Text = FormatNumber("0", 2)
        txtLtosFisicos.Text = FormatNumber("0", 2)
        txtDifCalcvdFact.Text = FormatNumber("0", 3)
        txtDifCalcvdFis.Text = FormatNumber("0", 3)
        txtTransporte.Text = ""
        ' Removing the image means a later save sends NULL for the photo column.
        pictureBox1.Image = Nothing

    End Sub

    ''' <summary>
    ''' Only in new mode (iAccion 1) are the article and RecPed editable; when modifying, those
    ''' identifying fields stay locked and only the measurements and transport can change. The two
    ''' difference boxes are not enabled here because CalcularDifLts fills them.
    ''' </summary>
    Private Sub ActivaControles()

        If iAccion = 1 Then
            TxtArticulo.Enabled = True
            BtnBuscaArticulo.Enabled = True
            txtRecPed.Enabled = True
        Else
            TxtArticulo.Enabled = False
            BtnBuscaArticulo.Enabled = False
            txtRecPed.Enabled = False

        End If

        txtLtsFactura.Enabled = True
        txtPesada1.Enabled = True
        txtPesada2.Enabled = True
        txtPesoNto.Enabled = True
        TxtGradosAPI.Enabled = True
        txtGravedad.Enabled = True
        txtLtsCalculados.Enabled = True
        txtLtosFisicos.Enabled = True
        txtTransporte.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks every input. It is used after a save and for the read-only consult view.
    ''' </summary>
    Private Sub DesActivaControles()

        TxtArticulo.Enabled = False
        BtnBuscaArticulo.Enabled = False
        txtRecPed.Enabled = False
        txtLtsFactura.Enabled = False
        txtPesada1.Enabled = False
        txtPesada2.Enabled = False
        txtPesoNto.Enabled = False
        TxtGradosAPI.Enabled = False
        txtGravedad.Enabled = False
        txtLtsCalculados.Enabled = False
        txtLtosFisicos.Enabled = False
        txtTransporte.Enabled = False

    End Sub

    ''' <summary>
    ''' The grid is not filled on load; records appear only after Refrescar or after a save triggers
    ''' RellenaGrid.
    ''' </summary>
    Private Sub FrmBitacoraPipas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Si Tiene acceso incluyente, Acitiva Opciones Para el Menu de Operaciones
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name, CmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If

        iChange = 0
        FormateaGrid()
        iChange = 1

    End Sub

    ''' <summary>
    ''' Any error raised while recomputing the layout is ignored, so resizing never interrupts the
    ''' user.
    ''' </summary>
    Private Sub FrmBitacoraPipas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next

        ' Example: form height 600 with FrameOpciones height 80 gives a tab height of 480; with
        ' FrameConsultas at 100 the grid gets 340.
        SSTab.Height = Me.Height - FrameOpciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40

    End Sub

    ''' <summary>
    ''' Rewrites every editable column and the photo of one record inside a transaction, keyed by
    ''' company and by the Id in TxtId_Bitacora rather than by the IdBitacora argument. It returns
    ''' True only when at least one row was updated and committed. Zero affected rows, or any error
    ''' through L0, rolls back, shows a message and returns False.
    ''' </summary>
    Private Function Modificar(ByVal IdBitacora As Integer) As Boolean
        On Error GoTo L0
        Dim sSql As String
        Dim iReg As Integer
        Dim imgBytes() As Byte
        Dim TxI As SqlTransaction
        Glb_cnnServer.Dispose()
        TxI = Glb_cnnServer.BeginTransaction()

        'convert to an image byte matrix
        'Guardo la imagen en la Base de Datos
        If Not IsNothing(pictureBox1.Image) Then
            imgBytes = ImageToByteArray(pictureBox1.Image)
        Else
            imgBytes = Nothing
        End If

        Modificar = False
        sSql = ""

        sSql = sSql & " Update  BitacoraPipas Set "
        sSql = sSql & " Fecha    = @Fecha ,"
        sSql = sSql & " Articulo     = @Articulo ,"
        sSql = sSql & " Descripcion     =@Descripcion ,"
        sSql = sSql & " LtsFactura  =@LtsFactura ,"
        sSql = sSql & " Pesada1  =@Pesada1 ,"
        sSql = sSql & " Pesada2  =@Pesada2 ,"
        sSql = sSql & " PesadoNeto  =@PesadaNeto ,"
        sSql = sSql & " GradosAPI  =@GradosAPI ,"
        sSql = sSql & " Gravedad  =@Gravedad ,"
        sSql = sSql & " LtsCalculados  =@LtsCalculados ,"
        sSql = sSql & " LtsFisicos  =@LtsFisicos ,"
        sSql = sSql & " DifCalvsFac  =@DifCalvsFac ,"
        sSql = sSql & " DifCalvsFis  =@DifCalvsFis ,"
        sSql = sSql & " RecPed =@RecPed ,"
        sSql = sSql & " Transporte =@Transporte ,"
        sSql = sSql & " imagen         =@imagen ,"
        sSql = sSql & " Id_usuario    = @Id_usuario, "
        sSql = sSql & " Fum         =@Fum "
        sSql = sSql & " Where Id_Empresa =@Id_Empresa "
        sSql = sSql & " and Id_Bitacora =@Id_Bitacora "

        Dim da As SqlCommand
        da = New SqlCommand(sSql, Glb_cnnServer)

        ' The date goes as the string built by Pub_FechayHora_Str. The measurements go as trimmed
        ' textbox text, and SQL Server converts them to the column types.
        da.Parameters.AddWithValue("@Fecha", Pub_FechayHora_Str(DpFecha.Value, 0))
        da.Parameters.AddWithValue("@Articulo", Trim(TxtArticulo.Text))
        da.Parameters.AddWithValue("@Descripcion", Trim(TxtNomArticulo.Text))
        da.Parameters.AddWithValue("@LtsFactura", Trim(txtLtsFactura.Text))
        da.Parameters.AddWithValue("@Pesada1", Trim(txtPesada1.Text))
        da.Parameters.AddWithValue("@Pesada2", Trim(txtPesada2.Text))
        da.Parameters.AddWithValue("@PesadaNeto", Trim(txtPesoNto.Text))
        da.Parameters.AddWithValue("@GradosAPI", Trim(TxtGradosAPI.Text))
        da.Parameters.AddWithValue("@Gravedad", Trim(txtGravedad.Text))
        da.Parameters.AddWithValue("@LtsCalculados", Trim(txtLtsCalculados.Text))
        da.Parameters.AddWithValue("@LtsFisicos", Trim(txtLtosFisicos.Text))
        da.Parameters.AddWithValue("@DifCalvsFac", Trim(txtDifCalcvdFact.Text))
        da.Parameters.AddWithValue("@DifCalvsFis", Trim(txtDifCalcvdFis.Text))
        da.Parameters.AddWithValue("@RecPed", Trim(txtRecPed.Text))
        da.Parameters.AddWithValue("@Transporte", Trim(txtTransporte.Text))
        ' The parameter is typed as Image explicitly so that a NULL is still sent as a binary
        ' value, which a value-inferred type would not give.
        If IsNothing(imgBytes) Then
            da.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            da.Parameters.Add("@Imagen", SqlDbType.Image).Value = imgBytes
        End If

        da.Parameters.AddWithValue("@Id_usuario", Trim(Glb_Id_Usuario))
        da.Parameters.AddWithValue("@fum", Date.Now)
        da.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        da.Parameters.AddWithValue("@Id_Bitacora", Trim(TxtId_Bitacora.Text))

        da.Transaction = TxI
        iReg = da.ExecuteNonQuery

        ' No affected row means no record matched this company and Id, so nothing is kept.
        If iReg <= 0 Then
            TxI.Rollback()
            MsgBox("Ocurrió Un Error Al Actualizar los Datos", MsgBoxStyle.Critical, "Error En Proceso de Actualización")
            Exit Function
        Else
            'Todo salió bien y la información pudo ser grabado
            iReg = 0
            Call TxI.Commit()
            Modificar = True
        End If

        Exit Function
' Reached on any runtime error after the transaction began. It restores the cursor and undoes the
' partial work before reporting False.
L0:
        Me.Cursor = Cursors.Default
        TxI.Rollback()
        Modificar = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ActualizaBitacora )")
    End Function

    ''' <summary>
    ''' Soft delete: Estatus becomes 0 and the row stays in the table, but it drops out of the grid
    ''' because RellenaGrid lists only Estatus = 1. It runs without a transaction and returns False,
    ''' with a message, when no row matched or an exception occurs.
    ''' </summary>
    Private Function Eliminar(ByVal Id As Integer) As Boolean
        Dim iReg As Integer
        Dim xSql As String

        Try
            xSql = " Update  BitacoraPipas set estatus = 0 "
            xSql = xSql & " Where Id_empresa = @Id_Empresa "
            xSql = xSql & " and Id_Bitacora = @Id_Bitacora "
            Dim da As New SqlCommand(xSql, Glb_cnnServer)
            ' Concatenating with "" makes the parameter a string even when the global holds
            ' Nothing.
            da.Parameters.AddWithValue("@Id_Empresa", "" & Glb_Id_Empresa)
            da.Parameters.AddWithValue("@Id_Bitacora", Id)
            iReg = da.ExecuteNonQuery
            da = Nothing

            ' Zero rows means the Id/company pair no longer exists.
            If iReg <= 0 Then
                MsgBox("No Se Pudo Eliminar El Registro ", MsgBoxStyle.Critical, "Eliminar Registro")
                Eliminar = False
                Exit Function
            End If

            Eliminar = True
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( Eliminar Registro )")
            Eliminar = False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch with every active record (Estatus = 1 and Id not 0), ordered
    ''' by date and then RecPed. Values go to Rows.Add by position, so their order must match the
    ''' designer's column order: Id, photo, link text, RecPed, date, and so on. The window title
    ''' shows the count; for example, 12 rows give "(12) Registros Encontrados".
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim sSql As String
        Dim iReg As Integer
        sSql = ""
        sSql = sSql & " Select  "
        sSql = sSql & " Id_Bitacora"
        sSql = sSql & " ,Id_Empresa"
        sSql = sSql & " ,Fecha"
        sSql = sSql & " ,Articulo"
        sSql = sSql & " ,Descripcion"
        sSql = sSql & " ,LtsFactura"
        sSql = sSql & " ,Pesada1"
        sSql = sSql & " ,Pesada2"
        sSql = sSql & " ,PesadoNeto"
        sSql = sSql & " ,GradosApi"
        sSql = sSql & " ,Gravedad"
        sSql = sSql & " ,LtsCalculados"
        sSql = sSql & " ,LtsFisicos"
        sSql = sSql & " ,DifCalvsFac"
        sSql = sSql & " ,DifCalvsFis"
        sSql = sSql & " ,Imagen"
        sSql = sSql & " ,RecPed"
        sSql = sSql & " ,Transporte"
        sSql = sSql & " ,Estatus"
        sSql = sSql & " ,Fum "
        sSql = sSql & " ,Id_Usuario "
        sSql = sSql & " From BitacoraPipas B     "
        sSql = sSql & " Where B.Id_Bitacora <> 0    AND "
        sSql = sSql & " B.Estatus = 1  "
        sSql = sSql & " Order By B.Fecha,B.Recped "

        Dim cmd As SqlCommand
        Dim DtR As SqlDataReader
        Dim imagenstr As String
        Dim imagen As Object

        cmd = New SqlCommand(sSql, Glb_cnnServer)
        DtR = cmd.ExecuteReader

        iReg = 0

        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        If (DtR.HasRows()) Then

            Do While (DtR.Read())

                ' Rows with a photo get the text "Ver Foto", which Grid_CellContentClick checks
                ' before opening the viewer. The decoded image is stored in the row itself.
                If IsDBNull(DtR("Imagen")) Then
                    imagenstr = ""
                    imagen = Nothing
                Else
                    imagenstr = "Ver Foto"
                    imagen = ByteArrayToImage(DtR("Imagen"))
                End If

                'Agrego Articulos
                Grid.Rows.Add(Convert.ToInt32(DtR("Id_Bitacora")), imagen, imagenstr, _
                    Trim(DtR("RecPed")), _
                    Format(DtR("Fecha"), "dd/MM/yyyy"), _
                    Trim(DtR("Articulo")), _
                    Trim(DtR("Descripcion")), _
                    FormatNumber(DtR("LtsFactura"), -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("Pesada1"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("Pesada2"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("PesadoNeto"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("GradosApi"), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("Gravedad"), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("LtsCalculados"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("LtsFisicos"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("DifCalvsFac"), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    FormatNumber(DtR("DifCalvsFis"), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), _
                    Trim(DtR("Transporte")), _
                    Trim(DtR("Id_Usuario")), _
                    Format(DtR("fum"), "dd/MM/yyyy HH:mm:ss"))

                iReg = iReg + 1

            Loop

        End If

        ' The wait cursor set earlier, including the one left by InsertarBitacoraPipas, is cleared
        ' here.
        Me.Text = My.Application.Info.ProductName & " (" & iReg & ") Registros Encontrados "
        Me.Cursor = Cursors.Default
        DtR.Close()
        DtR = Nothing
        cmd = Nothing
        Exit Sub
' The reader must be closed on failure too: while a reader is open on the shared connection, that
' connection cannot run another command.
L0:

        If DtR IsNot Nothing Then DtR.Close()
        DtR = Nothing
        cmd = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")

    End Sub

    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Enters new mode. Setting iAccion before ActivaControles is what unlocks the article and
    ''' RecPed boxes.
    ''' </summary>
    Private Sub CmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNuevo.Click

        iAccion = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()

        SSTab.SelectedTab = TabDatos

        DpFecha.Value = Date.Now
        Me.Text = My.Application.Info.ProductName & " ( Nuevo Regsitro  )"
        TxtArticulo.Focus()

    End Sub

    ''' <summary>
    ''' A blank article code also clears its description. Otherwise the description is looked up by
    ''' code. If the lookup raises an error, the assignment is skipped and the previous description
    ''' stays.
    ''' </summary>
    Private Sub TxtArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticulo.LostFocus

        On Error Resume Next

        If Not TxtArticulo.Text.Trim.Length > 0 Then
            TxtArticulo.Text = ""
            TxtNomArticulo.Text = ""
            Exit Sub
        End If

        TxtNomArticulo.Text = TraeArticuloDescripcion(Trim(TxtArticulo.Text))

    End Sub

    ''' <summary>
    ''' The selection dialog is modal and hands back the chosen code through Glb_Articulo.
    ''' </summary>
    Private Sub BtnBuscaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaArticulo.Click
        On Error Resume Next

        frmSelArticulo.ShowDialog()
        frmSelArticulo.cmbEstatus.Text = "ACTIVO"
        TxtArticulo.Text = Glb_Articulo
        TxtNomArticulo.Text = TraeArticulo(TxtArticulo.Text, "")
        ' Repeats the lookup with TraeArticuloDescripcion, so that result is the one that stays in
        ' TxtNomArticulo.
        TxtArticulo_LostFocus(sender, e)

    End Sub

    ''' <summary>
    ''' Loads one record by Id, with no company or status filter, into the data-tab controls. It
    ''' returns True when a row was found, and False when none was found or an error occurred.
    ''' Numbers are formatted here, and that formatted text is what Modificar later sends back.
    ''' </summary>
    Private Function TraerDatos(ByVal IdBitacora As Integer) As Boolean
        On Error GoTo L0
        Dim sSql As String
        Dim iReg As Integer

        sSql = ""
        sSql = sSql & " Select  "
        sSql = sSql & " Id_Bitacora"
        sSql = sSql & " ,Id_Empresa"
        sSql = sSql & " ,Fecha"
        sSql = sSql & " ,Articulo"
        sSql = sSql & " ,Descripcion"
        sSql = sSql & " ,LtsFactura"
        sSql = sSql & " ,Pesada1"
        sSql = sSql & " ,Pesada2"
        sSql = sSql & " ,PesadoNeto"
        sSql = sSql & " ,GradosApi"
        sSql = sSql & " ,Gravedad"
        sSql = sSql & " ,LtsCalculados"
        sSql = sSql & " ,LtsFisicos"
        sSql = sSql & " ,DifCalvsFac"
        sSql = sSql & " ,DifCalvsFis"
        sSql = sSql & " ,Imagen"
        sSql = sSql & " ,RecPed"
        sSql = sSql & " ,Transporte"
        sSql = sSql & " ,Estatus"
        sSql = sSql & " ,Fum "
        sSql = sSql & " ,Id_Usuario "
        sSql = sSql & " From BitacoraPipas B     "
        sSql = sSql & " Where B.Id_Bitacora  = @Id_Bitacora                      "

        Dim da As New SqlCommand(sSql, Glb_cnnServer)
        da.Parameters.AddWithValue("@Id_Bitacora", IdBitacora)
        Dim DtR As SqlDataReader

        DtR = da.ExecuteReader
        iReg = 0

        If DtR.HasRows Then
            Do While DtR.Read
                iReg = iReg + 1
                ' Only the date part is kept in the picker.
                DpFecha.Value = CDate(DtR("Fecha")).Date
                TxtArticulo.Text = Trim(DtR("Articulo"))
                TxtNomArticulo.Text = Trim(DtR("Descripcion"))
                txtRecPed.Text = Trim(DtR("Recped"))
                ' Modificar's WHERE clause and the confirmation message both read the Id back from
                ' this box.
                TxtId_Bitacora.Text = DtR("Id_Bitacora")
                txtLtsFactura.Text = FormatNumber(DtR("LtsFactura"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtPesada1.Text = FormatNumber(DtR("Pesada1"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtPesada2.Text = FormatNumber(DtR("Pesada2"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtPesoNto.Text = FormatNumber(DtR("PesadoNeto"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                TxtGradosAPI.Text = FormatNumber(DtR("GradosApi"), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtGravedad.Text = FormatNumber(DtR("Gravedad"), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtLtsCalculados.Text = FormatNumber(DtR("LtsCalculados"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtLtosFisicos.Text = FormatNumber(DtR("LtsFisicos"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtDifCalcvdFact.Text = FormatNumber(DtR("DifCalvsFac"), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtDifCalcvdFis.Text = FormatNumber(DtR("DifCalvsFis"), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtTransporte.Text = Trim(DtR("Transporte"))

                'recupero la imagen guardada en base de datos si existe
                If DtR("Imagen").ToString.Trim.Length > 0 Then
                    pictureBox1.Image = ByteArrayToImage(DtR("Imagen"))
                    pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                End If

            Loop
            TraerDatos = True
        Else
            TraerDatos = False
        End If

        DtR.Close()
        da = Nothing
        DtR = Nothing
        Exit Function
L0:
        If DtR IsNot Nothing Then DtR.Close()
        da = Nothing
        DtR = Nothing
        TraerDatos = False
        MsgBox(Err.Description, vbOKOnly, "Error ( TraerDatos )")

    End Function

    ''' <summary>
    ''' Inserts a new active record (Estatus 1) with an Id taken from SiguienteBitacoraPipas rather
    ''' than generated by the table. It returns True once ExecuteNonQuery completes, whatever the
    ''' row count, and False after an error, which is shown in a message.
    ''' </summary>
    Private Function InsertarBitacoraPipas() As Boolean
        On Error GoTo L0
        Dim imgBytes() As Byte
        Dim sSql As String
        Dim iReg As Integer
        Dim TxI As SqlTransaction
        Dim iId As Integer

        'Guardo la imagen en la Base de Datos
        If Not IsNothing(pictureBox1.Image) Then
            imgBytes = ImageToByteArray(pictureBox1.Image)
        End If

        InsertarBitacoraPipas = False
        sSql = ""
        sSql = sSql & " Insert into BitacoraPipas        "
        sSql = sSql & " ( "
        sSql = sSql & " Id_Bitacora"
        sSql = sSql & " ,Id_Empresa"
        sSql = sSql & " ,Fecha"
        sSql = sSql & " ,Articulo"
        sSql = sSql & " ,Descripcion"
        sSql = sSql & " ,LtsFactura"
        sSql = sSql & " ,Pesada1"
        sSql = sSql & " ,Pesada2"
        sSql = sSql & " ,PesadoNeto"
        sSql = sSql & " ,GradosApi"
        sSql = sSql & " ,Gravedad"
        sSql = sSql & " ,LtsCalculados"
        sSql = sSql & " ,LtsFisicos"
        sSql = sSql & " ,DifCalvsFac"
        sSql = sSql & " ,DifCalvsFis"
        sSql = sSql & " ,Imagen"
        sSql = sSql & " ,RecPed"
        sSql = sSql & " ,Transporte"
        sSql = sSql & " ,Estatus"
        sSql = sSql & " ,Fum "
        sSql = sSql & " ,Id_Usuario "
        sSql = sSql & " )                  "
        sSql = sSql & " Values     (                  "
        sSql = sSql & " @Id_Bitacora"
        sSql = sSql & " ,@Id_Empresa"
        sSql = sSql & " ,@Fecha"
        sSql = sSql & " ,@Articulo"
        sSql = sSql & " ,@Descripcion"
        sSql = sSql & " ,@LtsFactura"
        sSql = sSql & " ,@Pesada1"
        sSql = sSql & " ,@Pesada2"
        sSql = sSql & " ,@PesadoNeto"
        sSql = sSql & " ,@GradosApi"
        sSql = sSql & " ,@Gravedad"
        sSql = sSql & " ,@LtsCalculados"
        sSql = sSql & " ,@LtsFisicos"
        sSql = sSql & " ,@DifCalvsFac"
        sSql = sSql & " ,@DifCalvsFis"
        sSql = sSql & " ,@Imagen"
        sSql = sSql & " ,@RecPed"
        sSql = sSql & " ,@Transporte"
        sSql = sSql & " ,@Estatus"
        sSql = sSql & " ,@Fum "
        sSql = sSql & " ,@Id_Usuario "
        sSql = sSql & " )"

        ' The Id is fetched before the command is built, so the insert supplies it explicitly.
        iId = SiguienteBitacoraPipas(Nothing)

        ' On success the wait cursor stays until CmdAceptar's call to RellenaGrid restores it.
        Me.Cursor = Cursors.WaitCursor
        Glb_cnnServer.Dispose()
        Dim da As New SqlCommand(sSql, Glb_cnnServer, TxI)

        da.Parameters.AddWithValue("@Id_Bitacora", iId)
        da.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        da.Parameters.AddWithValue("@Fecha", Pub_FechayHora_Str(DpFecha.Value, 0))
        da.Parameters.AddWithValue("@Articulo", Trim(TxtArticulo.Text))
        da.Parameters.AddWithValue("@Descripcion", Trim(TxtNomArticulo.Text))
        da.Parameters.AddWithValue("@LtsFactura", Trim(txtLtsFactura.Text))
        da.Parameters.AddWithValue("@Pesada1", Trim(txtPesada1.Text))
        da.Parameters.AddWithValue("@Pesada2", Trim(txtPesada2.Text))
        da.Parameters.AddWithValue("@PesadoNeto", Trim(txtPesoNto.Text))
        da.Parameters.AddWithValue("@GradosAPI", Trim(TxtGradosAPI.Text))
        da.Parameters.AddWithValue("@Gravedad", Trim(txtGravedad.Text))
        da.Parameters.AddWithValue("@LtsCalculados", Trim(txtLtsCalculados.Text))
        da.Parameters.AddWithValue("@LtsFisicos", Trim(txtLtosFisicos.Text))
        da.Parameters.AddWithValue("@DifCalvsFac", Trim(txtDifCalcvdFact.Text))
        da.Parameters.AddWithValue("@DifCalvsFis", Trim(txtDifCalcvdFis.Text))
        da.Parameters.AddWithValue("@RecPed", Trim(txtRecPed.Text))
        da.Parameters.AddWithValue("@Transporte", Trim(txtTransporte.Text))
        ' 1 marks the record active so RellenaGrid lists it.
        da.Parameters.AddWithValue("@Estatus", 1)
        If IsNothing(imgBytes) Then
            da.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            da.Parameters.Add("@Imagen", SqlDbType.Image).Value = imgBytes
        End If

        da.Parameters.AddWithValue("@Id_usuario", Trim(Glb_Id_Usuario))
        da.Parameters.AddWithValue("@fum", Date.Now)

        iReg = da.ExecuteNonQuery

        da = Nothing

        InsertarBitacoraPipas = True

        Exit Function
L0:
        Me.Cursor = Cursors.Default
        InsertarBitacoraPipas = False
        MsgBox(Err.Description, vbOKOnly, "Error ( InsertarBitacoraPipas )")
    End Function

    ''' <summary>
    ''' Modifying needs a non-empty grid and supervisor approval for the permission key
    ''' MODIFICA_BITACORAPIPAS. The dialog reports its verdict through the global Supervisor.
    ''' </summary>
    Private Sub CmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModificar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        frmSupervisor.txtPermisoAutorizacion.Text = "MODIFICA_BITACORAPIPAS"
        frmSupervisor.ShowDialog()
        If Supervisor <> "SI" Then
            MsgBox("No Tienes Permiso de Realizar Esta Operacion ( Moficiar Registro ) ", MsgBoxStyle.Critical, "Permiso Denegado")
            Exit Sub
        End If
        ' Reset so the next protected action has to ask for authorization again.
        Supervisor = "NO"

        iAccion = 2
        ' Cell 0 is the Id placed there by RellenaGrid; the string converts implicitly to Integer.
        il_Id_Bitacora = Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString

        ' Inputs are unlocked only after the record loads, so a missing record leaves the form in
        ' list mode.
        If TraerDatos(il_Id_Bitacora) = True Then
            ActivaControles()
            SSTab.SelectedTab = TabDatos
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = My.Application.Info.ProductName & "( Modificar Bitacora : " & il_Id_Bitacora & " )"
        Else
            MsgBox("El Registro de la Bitacora : " & il_Id_Bitacora & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Registro no Localizado")
        End If

    End Sub


    ''' <summary>
    ''' Single confirmation point for every mode. New and modify are validated first; consult just
    ''' returns to the list; delete is reached directly from CmdEliminar_Click. On a failed insert
    ''' or update the form stays in edit mode, so the user can correct the data and retry.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        If iAccion = 1 Or iAccion = 2 Then

            ' The article and the warehouse receipt are the only required fields.
            If Not Len(Trim(TxtArticulo.Text)) > 0 Then
                MsgBox("El Articulo es obligatorio Para Realizar el alta, Verifica la informacion", MsgBoxStyle.Information, "Articulo Incorrecta")
                Exit Sub
            End If

            If Not Len(Trim(txtRecPed.Text)) > 0 Then
                MsgBox("El movimiento de Recepcion de Almacen  es obligatorio Para Realizar el alta, Verifica la informacion", MsgBoxStyle.Information, "Recepcion Almacen Incorrecto")
                Exit Sub
            End If

            ' Blank measurement boxes are filled with the integer 0, which becomes the text "0",
            ' so every numeric parameter receives a number.
            If Not Len(Trim(txtLtsFactura.Text)) > 0 Then
                txtLtsFactura.Text = 0
            End If

            If Not Len(Trim(txtPesada1.Text)) > 0 Then
                txtPesada1.Text = 0
            End If

            If Not Len(Trim(txtPesada2.Text)) > 0 Then
                txtPesada2.Text = 0
            End If

            If Not Len(Trim(txtPesoNto.Text)) > 0 Then
                txtPesoNto.Text = 0
            End If

            If Not Len(Trim(TxtGradosAPI.Text)) > 0 Then
                TxtGradosAPI.Text = 0
            End If

            If Not Len(Trim(txtGravedad.Text)) > 0 Then
                txtGravedad.Text = 0
            End If

            If Not Len(Trim(txtLtsCalculados.Text)) > 0 Then
                txtLtsCalculados.Text = 0
            End If

            If Not Len(Trim(txtLtosFisicos.Text)) > 0 Then
                txtLtosFisicos.Text = 0
            End If

            If Not Len(Trim(txtDifCalcvdFact.Text)) > 0 Then
                txtDifCalcvdFact.Text = 0
            End If

            If Not Len(Trim(txtDifCalcvdFis.Text)) > 0 Then
                txtDifCalcvdFis.Text = 0
            End If

        End If


        Select Case iAccion

            Case 1 'Nuevo Ingreso
                If InsertarBitacoraPipas() Then
                    MsgBox("El Registro  Ha Sido Dado De Alta Satisfactoriamente", MsgBoxStyle.Information, "Alta de Bitacora")
                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    SSTab.SelectedTab = TabGeneral
                    RellenaGrid()
                End If

            Case 2 'Actualiza Registro
                ' Answering No leaves the record open for further editing.
                If MsgBox("Deseas Modificar registro  con ID: " & TxtId_Bitacora.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Modificar reads the Id from TxtId_Bitacora itself; the argument here is the same
                ' text converted to Integer.
                If Modificar(Trim(TxtId_Bitacora.Text)) = True Then
                    MsgBox("Los Datos se Actualizaron Satisfactoriamente ", MsgBoxStyle.Information, "Actualizacion de Registro ")
                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    SSTab.SelectedTab = TabGeneral
                    ' Reloading shows the saved values in the list.
                    RellenaGrid()
                End If

            Case 3 'Consulta
                ' Consult changes nothing, so confirming only returns to the list.
                Reset()
                SSTab.SelectedTab = TabGeneral
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
                RellenaGrid()

            Case 4 'Eliminar Registro
                ' Deletion needs its own supervisor permission, ELIMINAR_BITACORAPIPAS, which is
                ' checked here at confirmation time and not when the button was pressed.
                frmSupervisor.txtPermisoAutorizacion.Text = "ELIMINAR_BITACORAPIPAS"
                frmSupervisor.ShowDialog()
                If Supervisor <> "SI" Then
                    MsgBox("No Tienes Permiso de Realizar Esta Operacion ( Eliminar Registro ) ", MsgBoxStyle.Critical, "Permiso Denegado")
                    Exit Sub
                End If
                Supervisor = "NO"

                ' Uses the Id captured from the grid by CmdEliminar_Click, because no record was
                ' loaded into the data tab.
                If Eliminar(il_Id_Bitacora) = True Then
                    MsgBox("El Registro Bitacora con ID : " & il_Id_Bitacora & " Ha Sido Eliminado Correctamente", _
                           MsgBoxStyle.Information, "Registro Eliminado")
                    Reset()
                    SSTab.SelectedTab = TabGeneral
                    DesActivaControles()
                    ActivaAcciones()
                    DesActivaOpciones()
                    RellenaGrid()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' iAccion is reset because, being Shared, it would otherwise carry over into the next instance
    ''' of the form.
    ''' </summary>
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        iAccion = 0
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the record read-only. Both Aceptar and Cancelar then return to the list.
    ''' </summary>
    Private Sub CmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo ", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        iAccion = 3
        il_Id_Bitacora = Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString

        If TraerDatos(il_Id_Bitacora) = True Then
            DesActivaControles()
            SSTab.SelectedTab = TabDatos
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = My.Application.Info.ProductName & "( Consultando Bitacora " & Trim(il_Id_Bitacora) & " )"
        Else
            MsgBox("El Registro de la il_Id_Bitacora ID : " & Trim(il_Id_Bitacora) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Registro no Localizado")
        End If

    End Sub

    ''' <summary>
    ''' Deletion skips the data tab: after the Yes/No confirmation it calls CmdAceptar_Click
    ''' directly with iAccion 4.
    ''' </summary>
    Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        iAccion = 4
        il_Id_Bitacora = Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString

        'Dado de baja
        If MsgBox("Desea Eliminar el Registro de la Bitacora ID: " & il_Id_Bitacora & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar el Registro '" & Trim(il_Id_Bitacora) & "'") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Text = My.Application.Info.ProductName & "( Eliminar Resgistro Maquinaria ID : " & Trim(il_Id_Bitacora) & " )"
        CmdAceptar_Click(sender, e)

    End Sub

    Private Sub GenerarReporte()

        If Grid.Rows.Count <= 1 Then
            Exit Sub
        End If

    End Sub

    Private Function EstableceSqlReporte() As String
        Dim Sql As String
        Sql = ""
        Return Sql
    End Function

    ''' <summary>
    ''' Returns to the list without saving. Consult mode skips DesActivaControles because its inputs
    ''' were never unlocked.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        Select Case iAccion
            Case 1, 2, 4 'Alta, Modificacion o Eliminacion
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
                CmdSalir.Enabled = True

            Case 3 'Consulta
                Reset()
                ActivaAcciones()
                DesActivaOpciones()
                CmdSalir.Enabled = True

        End Select

        iAccion = 0
        SSTab.SelectedTab = TabGeneral

    End Sub

    Private Sub BtnBuscaArticuloC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuscaArticuloC.Click
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Non-numeric text is wiped; numeric text is kept as typed.
    ''' </summary>
    Private Sub TxtArticuloC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticuloC.LostFocus
        If Not IsNumeric(TxtArticuloC.Text) Then
            TxtArticuloC.Text = ""
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Image.FromFile keeps the file open for as long as the loaded image object lives. The photo
    ''' is only saved when the record is confirmed.
    ''' </summary>
    Private Sub btnbuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnbuscar.Click
        Dim et As New OpenFileDialog
        et.Filter = "Image (*.jpg) |*.jpg;*.jpeg|(*.png) |*.png|(*.*) |*.* "
        If et.ShowDialog = DialogResult.OK Then
            pictureBox1.Image = Image.FromFile(et.FileName)
            pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        End If
        et.Dispose()
    End Sub

    ''' <summary>
    ''' The next save of this record stores NULL as its photo.
    ''' </summary>
    Private Sub btnBorrarImg_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrarImg.Click
        pictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Header clicks arrive with row -1 and are ignored. Only the ColVerFoto cell showing "Ver
    ''' Foto" opens the viewer, and the image is passed to it through the global selImagen from the
    ''' row's ColImagen cell.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim iRow As Integer
        iRow = e.RowIndex

        If iRow < 0 Then Exit Sub

        If Grid.Columns(e.ColumnIndex).Name = "ColVerFoto" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then

            If Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColVerFoto").Value = "Ver Foto" Then
                selImagen = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColImagen").Value
                FrmSelImagen.ShowDialog()

            End If
        End If
    End Sub

    Public Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The Focused check limits recalculation to the user's own typing, so text set by Reset or
    ''' TraerDatos does not overwrite the stored differences.
    ''' </summary>
    Private Sub txtLtsFactura_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLtsFactura.TextChanged
        If txtLtsFactura.Focused Then CalcularDifLts()
    End Sub

    ''' <summary>
    ''' Derives the two differences: calculated minus invoice, and physical minus calculated, with 3
    ''' decimals. Example: invoice 10000, calculated 9950.5 and physical 9940 give -49.500 and
    ''' -10.500.
    ''' </summary>
    Sub CalcularDifLts()
        Dim dLtsCalvsFac As Double
        Dim dLtsCalvsFis As Double

        ' Blank text, or text that isn't a number, counts as 0.
        Dim dLtsFactura As Double = IIf(Not IsNumeric(txtLtsFactura.Text), 0, txtLtsFactura.Text)
        Dim dLtsCalculados As Double = IIf(Not IsNumeric(txtLtsCalculados.Text), 0, txtLtsCalculados.Text)
        Dim dLtosFisicos As Double = IIf(Not IsNumeric(txtLtosFisicos.Text), 0, txtLtosFisicos.Text)

        dLtsCalvsFac = dLtsCalculados - dLtsFactura
        dLtsCalvsFis = dLtosFisicos - dLtsCalculados
        txtDifCalcvdFact.Text = FormatNumber(dLtsCalvsFac, 3)
        txtDifCalcvdFis.Text = FormatNumber(dLtsCalvsFis, 3)

    End Sub

    ''' <summary>
    ''' Same focus rule as the invoice box, so changes to calculated litres update both differences.
    ''' </summary>
    Private Sub txtLtsCalculados_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLtsCalculados.TextChanged
        If txtLtsCalculados.Focused Then CalcularDifLts()

    End Sub

    ''' <summary>
    ''' Physical litres affect only the second difference, but the shared routine recomputes both.
    ''' </summary>
    Private Sub txtLtosFisicos_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLtosFisicos.TextChanged
        If txtLtosFisicos.Focused Then CalcularDifLts()

    End Sub

End Class
