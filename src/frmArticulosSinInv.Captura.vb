' Lists the articles without inventory in a grid and drives the form's add, modify, view and
' delete modes, keeping the chosen mode in AccionArticulos for CmdAceptar_Click to act on later.
' RellenaGrid rebuilds the grid from the query EstableceSql returns, colours status and blank
' classification cells, and always appends a yellow blank row. The modify, view and delete buttons
' take the article code from the current grid row, load it into the edit controls with
' TraerDatosArticulo, which also looks up the linked machine's details, and switch to the
' Generales tab. CmdAceptar_Click validates, saves through InsertaXmlArticuloOri,
' ModificaXMlArticulo or EliminaXmlArticulo, and returns to the Catalogo tab with the grid
' reloaded.
Partial Public Class frmArticulosSinInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch, one row per record, and counts the rows in Contador for the
    ''' window title. Any runtime error jumps to the handler, which restores the cursor, closes the
    ''' reader and shows the message.
    ''' </summary>
    Private Sub RellenaGrid()
        'Lista los articulos en el grid
        On Error GoTo Err_RellenaGrid

        ' The command runs on the shared Glb_cnnServer, so that connection must already be open.
        ' The reader is opened before the grid is cleared, so a failing query jumps to the handler
        ' and leaves the previous rows on screen.
        Dim CmdA As New SqlClient.SqlCommand(EstableceSql(), Glb_cnnServer)
        Dim DrA As SqlClient.SqlDataReader = CmdA.ExecuteReader
        Contador = 0

        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0
        If DrA.HasRows Then
            Do While DrA.Read
                Barra.Value = Contador
                ' The fourth column always gets the fixed text " ..." rather than data. Fum is
                ' shown day first with a 24-hour clock, e.g. 05/03/2024 14:07:09.
                Grid.Rows.Add(Trim(DrA("CodigoSDK")), Trim(DrA("Consecutivo")), Trim(DrA("codigobarra")), " ...", Trim(DrA("Nombre")), Trim(DrA("Unidad_Operacion")), Trim(DrA("Division")), Trim(DrA("Depto")), Trim(DrA("Familia")), Trim(DrA("Marca")), Trim(DrA("Estatus")), Format(DrA("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(DrA("id_Usuario")))
                ' The code cell turns pink for any status other than exactly "ACTIVO" after
                ' trimming, so an inactive or misspelled status stands out. Otherwise it turns
                ' pale gold.
                If Trim(DrA("Estatus")) <> "ACTIVO" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells(0).Style.BackColor = Color.LightPink
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells(0).Style.BackColor = Color.PaleGoldenrod
                End If
                ' Each of the four classification columns turns salmon when its trimmed value is
                ' blank, flagging articles that lack a division, department, family or brand.
                If Trim(DrA("Division")) = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColDivision").Style.BackColor = Color.Salmon
                End If

                If Trim(DrA("Depto")) = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColDepto").Style.BackColor = Color.Salmon
                End If
                If Trim(DrA("Familia")) = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColFamilia").Style.BackColor = Color.Salmon
                End If
                If Trim(DrA("Marca")) = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColMarca").Style.BackColor = Color.Salmon
                End If

                Contador = Contador + 1
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            Loop

        End If
        Cursor = Cursors.Default
        ' This blank row is added even when the query returns nothing. That is why the action
        ' buttons treat a grid with one row or fewer as empty.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Barra.Value = Barra.Maximum

        ' The title carries the count, e.g. "(25) Articulos Encontrados" after the product name.
        Text = My.Application.Info.ProductName & " (" & Contador & ") Articulos Encontrados "
        DrA.Close() : DrA = Nothing
        CmdA = Nothing
        Exit Sub
' The error path clears the command and closes the reader only if it was opened. The grid may be
' left partly filled.
Err_RellenaGrid:
        Cursor = Cursors.Default
        CmdA = Nothing
        If Not DrA Is Nothing Then DrA.Close()
        DrA = Nothing
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Mode 1 means add. The action buttons are disabled, the option buttons and edit controls
    ''' enabled, divisions loaded and the status defaulted to ACTIVO.
    ''' </summary>
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click


        AccionArticulos = 1

        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()

        SsTab.SelectedTab = Generales
        CargaDivisiones(CmbDivision, False)
        CmbEstatus.Text = "ACTIVO"
        ' TxtCodigo takes the next consecutive number. The article code is "TAC" plus that number
        ' left-padded to six digits, e.g. 42 gives "TAC000042". InsertaXmlArticuloOri asks for the
        ' number again when saving.
        TxtCodigo.Text = SiguienteArticuloSinInv(Nothing)
        TxtArticulo.Text = "TAC" & Trim(TxtCodigo.Text).PadLeft(6, "0")
        TxtArticulo.Focus()
        Text = My.Application.Info.ProductName & " ( Nuevo Articulo )"

    End Sub

    Private Sub CmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click

        ' One row or fewer means only the trailing blank row is present, so there is no article to
        ' act on.
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionArticulos = 2
        ' The code is read from the ColArticulo cell of the current cell's row. It is kept in
        ' CodArticulo as the key for loading the article.
        CodArticulo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        If TraerDatosArticulo(CodArticulo) Then
            ActivaControles()
            ' In modify mode the article code stays locked because ModificaXMlArticulo receives it
            ' as the key of the row to update.
            TxtArticulo.Enabled = False
            SsTab.SelectedTab = Generales
            ActivaOpciones()
            DesActivaAcciones()
            Text = My.Application.Info.ProductName & " ( Modificar Articulo )"
        Else
            MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Articulo no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Mode 3 shows the article with its controls disabled. Accepting it only resets the form and
    ''' returns to the catalogue.
    ''' </summary>
    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionArticulos = 3

        CodArticulo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        If TraerDatosArticulo(CodArticulo) Then
            DesActivaControles()
            SsTab.SelectedTab = Generales
            ActivaOpciones()
            DesActivaAcciones()
            Text = My.Application.Info.ProductName & " ( Consultando Articulo )"
        Else
            MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Articulo no Localizado")
        End If
    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionArticulos = 4
        CodArticulo = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        ' Deletion is refused before anything is loaded when NumMovtosArticulo reports one or more
        ' sales movements for the trimmed code.
        If NumMovtosArticulo(Trim(CodArticulo)) >= 1 Then
            MsgBox("El Articulo seleccionado no puede ser eliminado ya que presenta Movimientos de Ventas", MsgBoxStyle.Critical, "Articulo Con Movimientos de Ventas")
            Exit Sub
        End If


        If TraerDatosArticulo(CodArticulo) Then
            DesActivaControles()
            SsTab.SelectedTab = Generales
            ActivaOpciones()
            DesActivaAcciones()
            Text = My.Application.Info.ProductName & " ( Eliminar Articulo )"
        Else
            MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Articulo no Localizado")
        End If

    End Sub
    ''' <summary>
    ''' Loads one article by its trimmed code into the edit controls. It returns True only when at
    ''' least one row matched. It then fills the machine boxes in either case. There is no error
    ''' handler here, so a failure reaches the caller.
    ''' </summary>
    Public Function TraerDatosArticulo(Articulo As String) As Boolean
        Dim StrSql As String = ""


        StrSql = StrSql & " Select Articulo as SDK, "
        StrSql = StrSql & " Nombre,          "
        StrSql = StrSql & " Codigo,          "
        StrSql = StrSql & " Division,        "
        StrSql = StrSql & " Depto,           "
        StrSql = StrSql & " Familia,           "
        StrSql = StrSql & " Marca,           "
        StrSql = StrSql & " coalesce(clasificacion,'') as Clasificacion, "
        StrSql = StrSql & " coalesce(Comentarios,'') as Comentarios,     "
        StrSql = StrSql & " codigobarra,    "
        StrSql = StrSql & " unidad_operacion,       "
        StrSql = StrSql & " capacidad_operacion,       "
        StrSql = StrSql & " coalesce(Imagen,'') as Imagen,      "
        StrSql = StrSql & " Estatus,         "
        StrSql = StrSql & " Id_Maquinaria,   "
        StrSql = StrSql & " Fum,             "
        StrSql = StrSql & " id_Usuario       "
        StrSql = StrSql & " From ArticulosSinInv "
        StrSql = StrSql & " Where Articulo = @Articulo"
        Dim Cmd As New SqlClient.SqlCommand(StrSql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader
        ' Stays False unless the reader returns rows, and the callers then show the "not found"
        ' message.
        TraerDatosArticulo = False
        Dim Primero As Integer = 0
        If Dr.HasRows Then
            Do While Dr.Read
                TxtArticulo.Text = Trim(Dr("SDK"))
                TxtCodigo.Text = Trim(UCase(Dr("Codigo")))
                txtCodigoBarra.Text = Trim(UCase(Dr("CodigoBarra")))
                TxtNombreArticulo.Text = Trim(UCase(Dr("Nombre")))
                ' The family list is built by CargaFamilias from the division and department just
                ' selected. Those two must therefore be set before the family is selected.
                CmbDivision.SelectedValue = Trim(Dr("Division"))
                CmbDepartamento.SelectedValue = Trim(Dr("Depto"))
                ' Brand values are converted to Integer, so the brand combo is expected to hold
                ' integer keys.
                CmbMarca.SelectedValue = CInt(Dr("Marca"))
                CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
                CmbFamilia.SelectedValue = Trim(UCase(Dr("Familia")))
                CmbUnidadUso.Text = Dr("unidad_operacion")
                txtCapacidad.Text = Dr("Capacidad_Operacion")
                txtComentarios.Text = Trim(Dr("Comentarios"))
                CmbEstatus.Text = Trim(UCase(Dr("Estatus")))
                ' Machine 0 means none, and it shows as blank, as the machine search leaves it.
                TxtId_Maquinaria_R.Text = If(CInt(Dr("Id_Maquinaria")) = 0, "", Dr("Id_Maquinaria").ToString)
                ' Imagen is coalesced to empty in the query, so an article with no image skips
                ' decoding. The picture box then keeps whatever image it already showed.
                If Dr("Imagen").ToString.Trim.Length > 0 Then
                    pictureBox1.Image = ByteArrayToImage(Dr("Imagen"))
                    pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                End If

                Primero = Primero + 1
            Loop
            TraerDatosArticulo = True

        End If
        Dr.Close() : Dr = Nothing
        Cmd = Nothing
        ' The machine's brand, model, series and type, as the machine search fills them.
        Dim CmdMaq As New SqlClient.SqlCommand("Select M2.Marca, M3.Modelo, M1.Serie, M4.TipoMaquinaria From Maquinaria M1 " &
            "inner join Marcas M2 on M1.Id_Marca = M2.Id_Marca inner join ModeloMaquinaria M3 on M1.Id_Modelo = M3.Id_Modelo " &
            "inner join TipoMaquinaria M4 on M3.Id_TipoMaquinaria = M4.Id_TipoMaquinaria Where M1.Id_Maquinaria = @Id_Maquinaria", Glb_cnnServer)
        ' Val turns a blank box into 0, so an article with no machine looks up id 0.
        CmdMaq.Parameters.AddWithValue("@Id_Maquinaria", Val(TxtId_Maquinaria_R.Text))
        Using DrMaq = CmdMaq.ExecuteReader
            ' Only the first row is read. When none matches, all four boxes are cleared, so an
            ' earlier article's machine data does not carry over.
            Dim Hay As Boolean = DrMaq.Read
            TxtMarca_R.Text = If(Hay, Trim(DrMaq("Marca")), "")
            TxtModelo_R.Text = If(Hay, Trim(DrMaq("Modelo")), "")
            TxtSerie_R.Text = If(Hay, Trim(DrMaq("Serie")), "")
            TxtTipoMaquinaria_R.Text = If(Hay, Trim(DrMaq("TipoMaquinaria")), "")
        End Using
    End Function

    ''' <summary>
    ''' Acts on the mode set by the button that opened the form. The catalogue checks below run only
    ''' when adding.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If AccionArticulos = 1 Then
            ' Inside mode 1 the AccionArticulos <= 2 test is always true, so only the blank name
            ' matters here.
            If Len(Trim(TxtNombreArticulo.Text)) <= 0 And AccionArticulos <= 2 Then
                MsgBox("El Nombre del Articulo Es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, "Nombre Proveedor Incorrecto")
                Exit Sub
            End If
            ' The duplicate check uses the code as it stands in TxtArticulo. A count of one or
            ' more blocks the save.
            If ExisteArticulo(Trim(TxtArticulo.Text), "", Nothing) >= 1 Then
                MsgBox("El articulo con el codigo : " & Trim(TxtArticulo.Text) & ", ya existe" & Chr(13) & "Para evitar errores de informacion no puedes registrar articulos duplicados", MsgBoxStyle.Information, "El Articulo con codigo : " & Trim(TxtCodigo.Text) & " ya existe.")
                Exit Sub
            End If

            ' Division, department and family must each exist in their catalogues. A family that
            ' fails the check is also cleared from the combo.
            If ExisteDivisiones(Trim(CmbDivision.SelectedValue)) <= 0 Then
                MsgBox("La Division Especificada para el Articulo no Existe" & Chr(13) & "Para Continuar Selecciona la Division del Articulo.", MsgBoxStyle.Information, "Falta Division de Articulo")
                CmbDivision.Focus()
                Exit Sub
            End If

            If ExisteDeptos(Trim(CmbDepartamento.SelectedValue)) <= 0 Then
                MsgBox("El Departamento Especificado para el Articulo no Existe" & Chr(13) & "Para Continuar Selecciona el Departamento del Articulo.", MsgBoxStyle.Information, "Falta Departamento de Articulo")
                CmbDepartamento.Focus()
                Exit Sub
            End If

            If ExisteFamilia(Trim(CmbFamilia.SelectedValue)) <= 0 Then
                MsgBox("La Familia Especificada para el Articulo no Existe" & Chr(13) & "Para Continuar Selecciona el Departamento del Articulo.", MsgBoxStyle.Information, "Falta Familia de Articulo")
                CmbFamilia.SelectedIndex = -1
                CmbFamilia.Focus()
                Exit Sub
            End If


            ' Brand is optional, so it is only validated when text is present. A blank brand
            ' passes, and the insert then sends 0 if nothing is selected.
            If Trim(CmbMarca.Text) > "" Then
                If ExisteMarca(Trim(CmbMarca.Text)) <= 0 Then
                    MsgBox("La Marca Especificada para el Articulo no Existe" & Chr(13) & "Si no Conoces la Marca del Articulo Puedes Omitirla.", MsgBoxStyle.Information, "Falta Marca de Articulo")
                    CmbMarca.SelectedIndex = -1
                    CmbMarca.Focus()
                    Exit Sub
                End If
            End If
            ' A trimmed string is <= "" only when it is empty, so this demands a non-blank sale
            ' unit.
            If Trim(CmbUnidadUso.Text) <= "" Then
                MsgBox("Debes especificar la unidad de Venta para el  Articulo " & Chr(13) & "Si no localizas una unidad valida consultalo con el Admin del Sistema.", MsgBoxStyle.Information, "Falta Unidad de Venta")
                CmbUnidadUso.SelectedIndex = -1
                CmbUnidadUso.Focus()
                Exit Sub
            End If


        End If

        ' Name check shared by add and modify. It is skipped for view (3) and delete (4).
        If Len(Trim(TxtNombreArticulo.Text)) <= 0 And AccionArticulos <= 2 Then
            MsgBox("El Nombre del Articulo Es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, "Nombre Proveedor Incorrecto")
            TxtNombreArticulo.Focus()
            Exit Sub
        End If
        Select Case AccionArticulos

            Case 1 'Agregar
                ' After a successful insert the method exits early, so the count title set by
                ' RellenaGrid is not overwritten by the catalogue title at the end. A failed
                ' insert leaves the form in add mode with its data.
                If InsertaXmlArticuloOri() Then
                    MsgBox("El Articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) & "Se Registro Correctamente en el Sistema", MsgBoxStyle.Information, "Articulo Registrado")
                    Reset()
                    SsTab.SelectedTab = Catalogo
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    RellenaGrid()
                    Exit Sub
                End If

            Case 2 'Modificar
                If ModificaXMlArticulo(Trim(TxtArticulo.Text)) Then
                    MsgBox("El Articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) & "Se Modifico Correctamente en el Sistema", MsgBoxStyle.Information, "Articulo Modificado")
                    Reset()
                    SsTab.SelectedTab = Catalogo
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    RellenaGrid()
                End If

            ' View saves nothing and only returns the form to the catalogue.
            Case 3 'Consultar
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()

            Case 4 'Eliminar
                ' Deletion needs a Yes. A True result from ArticuloSePuedeEliminar then stops it
                ' with the sales-movements message and suggests setting the status to INACTIVO.
                If MsgBox("Deseas Eliminar El Articulo ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If ArticuloSePuedeEliminar(Trim(TxtArticulo.Text)) Then
                        MsgBox("El Articulo : " & Trim(TxtArticulo.Text) & Chr(13) & "Tiene Movimientos de Ventas en la Base de Datos" & Chr(13) & "No Puede ser eliminado, Puedes Cambiar el Estatus a INACTIVO.", MsgBoxStyle.Information, "Articulo no Puede Ser Eliminado")
                        Exit Sub
                    End If
                    If EliminaXmlArticulo(Trim(TxtArticulo.Text)) Then
                        Reset()
                        SsTab.SelectedTab = Catalogo
                        ActivaAcciones()
                        DesActivaOpciones()
                        DesActivaControles()
                        RellenaGrid()

                    End If
                End If
        End Select
        Text = My.Application.Info.ProductName & " Catalogo de Articulos "
    End Sub

    ''' <summary>
    ''' Inserts the form's article as a new ArticulosSinInv row through a parameterised command,
    ''' stamping company, date and user. It returns True on success. Any error shows its message and
    ''' returns False.
    ''' </summary>
    Public Function InsertaXmlArticuloOri() As Boolean
        On Error GoTo Err_InsertaXml

        Dim StrSql As String
        Dim trans As SqlClient.SqlTransaction
        Dim Consecutivo As Double
        Dim ProductoStr As String
        Dim imageBytes() As Byte

        ' With no picture, imageBytes stays Nothing and the column later receives DBNull.
        If Not IsNothing(pictureBox1.Image) Then
            imageBytes = ImageToByteArray(pictureBox1.Image)
        Else
            imageBytes = Nothing
        End If


        ' The column list and the Values list hold the same 17 entries in the same order, so each
        ' parameter lands in its column.
        StrSql = " Insert Into ArticulosSinInv ( "
        StrSql = StrSql & " Id_Empresa,     "
        StrSql = StrSql & " Articulo,     "
        StrSql = StrSql & " nombre,       "
        StrSql = StrSql & " Codigo,       "
        StrSql = StrSql & " codigobarra ,    "
        StrSql = StrSql & " division,     "
        StrSql = StrSql & " depto,        "
        StrSql = StrSql & " Familia,           "
        StrSql = StrSql & " marca,        "
        StrSql = StrSql & " unidad_operacion,    "
        StrSql = StrSql & " Capacidad_Operacion,          "
        StrSql = StrSql & " Comentarios,  "
        StrSql = StrSql & " Estatus,      "
        StrSql = StrSql & " Imagen,      "
        StrSql = StrSql & " Id_Maquinaria,      "
        StrSql = StrSql & " Fum,          "
        StrSql = StrSql & " id_usuario) "
        StrSql = StrSql & " Values(  "
        StrSql = StrSql & " @Id_Empresa,     "
        StrSql = StrSql & " @Articulo,     "
        StrSql = StrSql & " @Nombre,       "
        StrSql = StrSql & " @Codigo,       "
        StrSql = StrSql & " @Codigobarra ,    "
        StrSql = StrSql & " @division,     "
        StrSql = StrSql & " @depto,        "
        StrSql = StrSql & " @Familia,           "
        StrSql = StrSql & " @Marca,        "
        StrSql = StrSql & " @unidad_operacion,    "
        StrSql = StrSql & " @Capacidad_Operacion,          "
        StrSql = StrSql & " @Comentarios,  "
        StrSql = StrSql & " @Estatus,      "
        StrSql = StrSql & " @Imagen,      "
        StrSql = StrSql & " @Id_Maquinaria,      "
        StrSql = StrSql & " @Fum,          "
        StrSql = StrSql & " @id_usuario)   "

        ' The consecutive number is requested again at save time and stored in Codigo. With the
        ' automatic-code box unchecked, Articulo is built from this same number.
        Consecutivo = SiguienteArticuloSinInv(Nothing)
        ' Checked means TxtArticulo is saved as typed. Unchecked rebuilds the code from Consecutivo
        ' with the same "TAC" plus six-digit padding used when a new article is started.
        If chkCodigoAut.Checked = True Then
            ProductoStr = TxtArticulo.Text.Trim
        Else
            ProductoStr = "TAC" & CStr(Consecutivo).PadLeft(6, "0")
        End If
        ' The wait cursor is restored on both the success and the error paths.
        Cursor = Cursors.WaitCursor

        Glb_cnnServer.Dispose()
        Dim Cmd As New SqlClient.SqlCommand(StrSql, Glb_cnnServer, trans)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Articulo", Trim(ProductoStr))
        Cmd.Parameters.AddWithValue("@nombre", Trim(TxtNombreArticulo.Text))
        Cmd.Parameters.AddWithValue("@Codigo", Consecutivo)
        Cmd.Parameters.AddWithValue("@codigobarra", Trim(txtCodigoBarra.Text))
        Cmd.Parameters.AddWithValue("@division", Trim(CmbDivision.SelectedValue))
        Cmd.Parameters.AddWithValue("@depto", Trim(CmbDepartamento.SelectedValue))
        Cmd.Parameters.AddWithValue("@Familia", Trim(CmbFamilia.SelectedValue))
        ' An unselected brand sends 0 rather than a null.
        Cmd.Parameters.AddWithValue("@marca", If(CmbMarca.SelectedValue, 0))
        Cmd.Parameters.AddWithValue("@unidad_operacion", Trim(CmbUnidadUso.Text))
        ' Blank capacity is stored as 0. Any other text goes through CDec, so non-numeric text
        ' raises an error that reaches the handler and makes the insert return False.
        Cmd.Parameters.AddWithValue("@Capacidad_Operacion", If(txtCapacidad.Text.Trim.Length <= 0, 0D, CDec(txtCapacidad.Text)))
        Cmd.Parameters.AddWithValue("@Comentarios", Trim(txtComentarios.Text))
        Cmd.Parameters.AddWithValue("@Estatus", CmbEstatus.Text.Trim)
        ' The parameter type is set explicitly, so both a null and a byte array map to the image
        ' column.
        If IsNothing(imageBytes) Then
            Cmd.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            Cmd.Parameters.Add("@Imagen", SqlDbType.Image).Value = imageBytes
        End If

        ' The machine id is sent as the box's text, which is blank when no machine is linked.
        Cmd.Parameters.AddWithValue("@Id_Maquinaria", Me.TxtId_Maquinaria_R.Text)
        ' Fum is sent as a DateTime value, not as text.
        Cmd.Parameters.AddWithValue("@Fum", Date.Now)
        Cmd.Parameters.AddWithValue("@id_usuario", Glb_Usuario)
        Cmd.ExecuteNonQuery() : Cmd = Nothing
        InsertaXmlArticuloOri = True
        Cursor = Cursors.Default
        Exit Function
Err_InsertaXml:

        Cursor = Cursors.Default
        ' On failure nothing has been inserted by this call. CmdAceptar_Click then keeps the form
        ' in add mode.
        InsertaXmlArticuloOri = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( Inserta XmlArticulo )")

    End Function
End Class
