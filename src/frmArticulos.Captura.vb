Imports CefSharp.WinForms
Imports ThoughtWorks.QRCode
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmArticulos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the delete flow: it picks the article under the grid's current cell, refuses it if it
    ''' has sales movements, and otherwise loads it read-only so the user can confirm through
    ''' CmdAceptar_Click.
    ''' </summary>
    Private Sub CmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        '------------------------------------------------------------------------------------------
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            ' Mode 4 is what sends the next CmdAceptar_Click into its delete branch.
            AccionArticulos = 4
            CodArticulo = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
            ' Articles with at least one sales movement stop here, before any data is loaded. The
            ' delete branch checks again with ArticuloSePuedeEliminar just before deleting.
            If NumMovtosArticulo(Trim(CodArticulo)) >= 1 Then
                MsgBox("El Articulo seleccionado no puede ser eliminado ya que presenta Movimientos de Ventas", MsgBoxStyle.Critical, "Articulo Con Movimientos de Ventas")
                Exit Sub
            End If
            '------------------------------------------------------------------------------------
            If TraerDatosArticulo(CodArticulo) Then
                ' Controls are disabled so the loaded data is shown for review only, and the
                ' action buttons are switched so that only accept or cancel apply.
                DesActivaControles()
                SsTab.SelectedTab = Generales
                ActivaOpciones()
                DesActivaAcciones()
                Me.Text = My.Application.Info.ProductName & " ( Eliminar Articulo )"
            Else
                MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", MsgBoxStyle.Critical, "Articulo no Localizado")
            End If


        End If

    End Sub
    ''' <summary>
    ''' Loads one article by its key into the capture controls and returns True when the query found
    ''' a row, False when it found none. Nullable text columns come back as empty strings, and the
    ''' unit, capacity and weight columns fall back to fixed defaults, so the control assignments
    ''' below never receive DBNull for those columns.
    ''' </summary>
    Function TraerDatosArticulo(Articulo As String) As Boolean

        Dim QRY As String = ""
        QRY = QRY & " Select Articulo as SDK, "
        QRY = QRY & " Nombre,          "
        QRY = QRY & " Codigo,          "
        QRY = QRY & " Division,        "
        QRY = QRY & " Depto,           "
        QRY = QRY & " Familia,           "
        QRY = QRY & " iva, IvaFron,    "
        QRY = QRY & " coalesce(generico1,'') as generico1,     "
        QRY = QRY & " coalesce(generico2,'') as generico2,     "
        QRY = QRY & " Marca,           "
        QRY = QRY & " coalesce(clasificacion,'') as Clasificacion, "
        QRY = QRY & " Inventariable,   "
        QRY = QRY & " coalesce(Comentarios,'') as Comentarios,     "
        QRY = QRY & " Es_Kit, Es_ObjetoImpuesto ,   "
        QRY = QRY & " Coalesce(codigobarra,'')codigobarra, Coalesce(CodigoProveedor,'')CodigoProveedor,   "
        QRY = QRY & " coalesce(unidadvta,'PIEZA') unidadvta ,Coalesce(capacidad_vta,1) capacidad_vta, Coalesce(peso_uvta,0) peso_uvta,"
        QRY = QRY & " coalesce(unidad_empaque,'PIEZA') unidad_empaque,coalesce(capacidad_empaque,1) capacidad_empaque, "
        QRY = QRY & " coalesce(unidad_operacion,'PIEZA') unidad_operacion,coalesce(capacidad_operacion,1) capacidad_operacion, "
        QRY = QRY & " coalesce(c_ClaveUnidad,'H87') c_ClaveUnidad, "
        QRY = QRY & " Inventariable,      "
        QRY = QRY & " coalesce(Imagen,'') as Imagen,      "
        QRY = QRY & " Estatus,         "
        QRY = QRY & " Fum,             "
        QRY = QRY & " id_Usuario       "
        QRY = QRY & " From alm.Articulos "
        ' The extra Articulo <> '' condition means a blank key can never match a row, so
        ' TraerDatosArticulo returns False for it.
        QRY = QRY & " Where Articulo <>'' and  Articulo = @Articulo"

        ' Runs on the shared connection Glb_cnnServer, which must already be open when this is
        ' called.
        Dim Cmd As New SqlCommand(QRY, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        Dim Rs As SqlDataReader = Cmd.ExecuteReader
        Dim Datos As Boolean = False
        Dim x As Integer = 0
        Try
        ' HasRows decides the return value; the loop then copies each row read into the same
        ' controls, so if more than one row came back, the last one read is what the form shows.
        If Rs.HasRows Then
            Do While Rs.Read

                TxtArticulo.Text = Trim(Rs!SDK)
                TxtCodigo.Text = Trim(UCase(Rs!Codigo))
                txtCodigoBarra.Text = Trim(UCase(Rs!CodigoBarra))
                TxtNombreArticulo.Text = Trim(UCase(Rs!Nombre))
                CmbDivision.SelectedValue = Trim(Rs!Division)
                CmbDepartamento.SelectedValue = Trim(Rs!Depto)
                ' Marca is converted with CInt, so the brand combo must be bound to integer values
                ' for this selection to match.
                CmbMarca.SelectedValue = CInt(Rs!Marca)
                ' Inventariable is compared with 1, so any other stored value leaves the box
                ' unchecked.
                chkEsInventariable.Checked = IIf(Rs!Inventariable = 1, True, False)
                chkEsObjetoImpuesto.Checked = Rs!Es_ObjetoImpuesto
                txtCodigoProveedor.Text = Trim(UCase(Rs!CodigoProveedor))
                ' The family list is reloaded with the division and department just selected, and
                ' only then is the family value assigned, so the family selection is made against
                ' that reloaded list.
                CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
                CmbFamilia.SelectedValue = Trim(UCase(Rs!Familia))
                ' The sales-unit combo is selected by its unit key (c_ClaveUnidad), while the
                ' purchase and base unit combos are set by their display text.
                CmbUnidadVta.SelectedValue = Rs!c_ClaveUnidad
                CmbUnidadCompra.Text = Rs!unidad_empaque
                CmbUnidadBase.Text = Rs!unidad_operacion
                '--------------------------------------------------------------
                txtCapacidadVta.Text = Rs!Capacidad_vta
                txtPesoUVta.Text = Rs!peso_uvta
                txtCapacidadCompra.Text = Rs!Capacidad_Empaque
                txtCapacidadBase.Text = Rs!Capacidad_Operacion
                txtComentarios.Text = Trim(Rs!Comentarios)
                CmbIva.Text = Trim(UCase(Rs!Iva))
                cmbIvaFron.Text = Trim(UCase(Rs!IvaFron))
                CmbEstatus.Text = Trim(UCase(Rs!Estatus))
                txtGenerico1.Text = Trim(UCase(Rs!Generico1))
                txtGenerico2.Text = Trim(UCase(Rs!Generico2))
                '--------------------------------------------------------
                If DirectCast(Rs!Imagen, Byte()).Length > 0 Then
                    pictureBox1.Image = ByteArrayToImage(Rs!Imagen)
                    pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                End If

                x = x + 1
                Leyenda()

            Loop
            Datos = True

        End If
        Finally
        Rs.Close()
        End Try
        Rs = Nothing
        Cmd = Nothing
        Return Datos

    End Function
    ''' <summary>
    ''' Completes whichever mode AccionArticulos holds. Modes 1 and 2 first pass a chain of checks;
    ''' each failed check shows a message, focuses the control at fault and exits, leaving the form
    ''' in capture mode.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        'Aqui Guardara 
        ' 1- Si Es Un Alta De Articulo
        ' 2- Si Es Una Modificacion de Articulo
        ' 3- Si Es Cancelar Alguna Accion
        ' 4- Si Es Eliminar Articulo
        '---------------------------------------------ALTAS
        If AccionArticulos = 1 Or AccionArticulos = 2 Then
            '-------------------------------------------------------------
            If Len(Trim(TxtNombreArticulo.Text)) <= 0 And AccionArticulos <= 2 Then
                MsgBox("El Nombre del Articulo Es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, "Nombre Proveedor Incorrecto")
                Exit Sub
            End If
            '--------------------------------------------------------Validar Articulos
            If ExisteArticulo(Trim(TxtArticulo.Text), "", Nothing) >= 1 And AccionArticulos = 1 Then
                MsgBox("El articulo con el codigo : " & Trim(TxtArticulo.Text) & ", ya existe" & Chr(13) & "Para evitar errores de informacion no puedes registrar articulos duplicados", MsgBoxStyle.Information, "El Articulo con codigo : " & Trim(TxtCodigo.Text) & " ya existe.")
                Exit Sub
            End If
            If Trim(TxtCodigoBarConsulta.Text) <> "" Then
                If ExisteArticulo(Trim(TxtCodigo.Text), "codbarra_a1", Nothing) >= 1 Then
                    MsgBox("El articulo con el CODIGO DE BARRAS : " & Trim(TxtCodigo.Text) & ", ya existe" & Chr(13) & "Para evitar Errores no puedes registrar articulos duplicados", MsgBoxStyle.Critical, "El Articulo con codigo de Barras : " & Trim(TxtCodigo.Text) & " ya existe.")
                    TxtCodigo.Focus()
                    Exit Sub
                End If
            End If
            '---------------------------------------------------------------------------------------------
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
            ' Brand is optional: it is checked only when text was entered, and an unknown brand
            ' clears the combo so the user can pick another one or leave it blank.
            If Trim(CmbMarca.Text) <> "" Then
                If ExisteMarca(Trim(CmbMarca.Text)) <= 0 Then
                    MsgBox("La Marca Especificada para el Articulo no Existe" & Chr(13) & "Si no Conoces la Marca del Articulo Puedes Omitirla.", MsgBoxStyle.Information, "Falta Marca de Articulo")
                    CmbMarca.SelectedIndex = -1
                    CmbMarca.Focus()
                    Exit Sub
                End If
            End If
            ' Comparing a trimmed string as less than or equal to the empty string is true only
            ' when the text is empty, so this check and the unit and weight checks below reject
            ' only blank fields.
            If Trim(CmbUnidadCompra.Text) <= "" Then
                MsgBox("Debes especificar la unidad de Compra para el  Articulo " & Chr(13) & "Si no localizas una unidad valida consultalo con el Admin del Sistema.", MsgBoxStyle.Information, "Falta Unidad de Compra")
                CmbUnidadCompra.SelectedIndex = -1
                CmbUnidadCompra.Focus()
                Exit Sub
            End If
            If Trim(CmbUnidadVta.Text) <= "" Then
                MsgBox("Debes especificar la unidad de Venta para el  Articulo " & Chr(13) & "Si no localizas una unidad valida consultalo con el Admin del Sistema.", MsgBoxStyle.Information, "Falta Unidad de Venta")
                CmbUnidadVta.SelectedIndex = -1
                CmbUnidadVta.Focus()
                Exit Sub
            End If
            If Trim(txtPesoUVta.Text) <= "" Then
                MsgBox("Debes especificar el peso de unidad de Venta para el  Articulo ", MsgBoxStyle.Information, "Falta Unidad de Venta")
                txtPesoUVta.Focus()
                Exit Sub
            End If
            If Trim(CmbUnidadBase.Text) <= "" Then
                MsgBox("Debes especificar la unidad Base para el  Articulo " & Chr(13) & "Si no localizas una unidad valida consultalo con el Admin del Sistema.", MsgBoxStyle.Information, "Falta Unidad Base")
                CmbUnidadBase.SelectedIndex = -1
                CmbUnidadBase.Focus()
                Exit Sub
            End If
            '---------------------------------------ACTUALIZAR TASAS DE ARTICULO--------------------------------
            If Len(Trim(CmbIva.Value)) > 0 Then
                dTasa = CmbIva.Value / 100
            Else
                dTasa = 0
            End If
            If Len(Trim(cmbIvaFron.Value)) > 0 Then
                dTasaFron = cmbIvaFron.Value / 100
            Else
                dTasaFron = 0
            End If
        End If
        '----------------------------------------------------------------------------fin altas
        If Len(Trim(TxtNombreArticulo.Text)) <= 0 And AccionArticulos <= 2 Then
            MsgBox("El Nombre del Articulo Es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, "Nombre Proveedor Incorrecto")
            TxtNombreArticulo.Focus()
            Exit Sub
        End If
        '--------------------------------- Alta o Modificacion de Articulo---------------------------------------
        Select Case AccionArticulos
            Case 1
                If InsertaXmlArticuloOri() = True Then
                    MsgBox("El Articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) & "Se Registro Correctamente en el Sistema", MsgBoxStyle.Information, "Articulo Registrado")
                    Reset()
                    SsTab.SelectedTab = Catalogo
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    RellenaGrid()
                    ' A successful insert leaves the routine here, before the window title is
                    ' restored at the end.
                    Exit Sub
                End If
            Case 2
                If ModificaXMlArticulo(Trim(TxtArticulo.Text)) = True Then
                    MsgBox("El Articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) & "Se Modifico Correctamente en el Sistema", MsgBoxStyle.Information, "Articulo Modificado")
                    Reset()
                    SsTab.SelectedTab = Catalogo
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()
                    RellenaGrid()
                End If
            ' Mode 3 discards the capture without touching the database.
            Case 3
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 4
                ' Deletion needs an explicit Yes, and then a second movement check, because
                ' movements may have been recorded after the article was loaded for deletion.
                If MsgBox("Deseas Eliminar El Articulo ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                    If ArticuloSePuedeEliminar(Trim(TxtArticulo.Text)) <> 0 Then
                        MsgBox("El Articulo : " & Trim(TxtArticulo.Text) & Chr(13) & "Tiene Movimientos de Ventas en la Base de Datos" & Chr(13) & "No Puede ser eliminado, Puedes Cambiar el Estatus a INACTIVO.", MsgBoxStyle.Information, "Articulo no Puede Ser Eliminado")
                        Exit Sub
                    End If
                    If EliminaXmlArticulo(Trim(TxtArticulo.Text)) = True Then
                        Reset()
                        SsTab.SelectedTab = Catalogo
                        ActivaAcciones()
                        DesActivaOpciones()
                        DesActivaControles()
                        RellenaGrid()
                    End If
                End If
        End Select
        ' Restores the catalog title after modify, cancel and delete, and also after a failed
        ' insert.
        Me.Text = My.Application.Info.ProductName & " Catalogo de Articulos "

    End Sub


    ''' <summary>
    ''' Inserts the form's current article as a new alm.Articulos row in one parameterized INSERT
    ''' and returns True on success. Any runtime error along the way jumps to Err_Inserta_Articulo,
    ''' which returns False.
    ''' </summary>
    Function InsertaXmlArticuloOri() As Boolean 'Inserta Los Datos de Un Articulo En El Catalogo
        On Error GoTo Err_Inserta_Articulo

        Dim Tran_Articulo As SqlTransaction = Nothing
        Dim Qry As String
        Dim Articulo As String
        Dim Codigo As Double
        Dim Img As Byte()

        ' A missing picture becomes Nothing here and is later sent as a database NULL.
        If IsNothing(pictureBox1.Image) = False Then
            Img = ImageToByteArray(Me.pictureBox1.Image)
        Else
            Img = Nothing
        End If
        Qry = " Insert Into alm.Articulos ( "
        Qry = Qry & " Articulo,     "
        Qry = Qry & " nombre,       "
        Qry = Qry & " Codigo,       "
        Qry = Qry & " codigobarra ,    "
        Qry = Qry & " codigoproveedor ,    "
        Qry = Qry & " c_ClaveProdServ ,"
        Qry = Qry & " division,     "
        Qry = Qry & " depto,        "
        Qry = Qry & " Familia,           "
        Qry = Qry & " marca,        "
        Qry = Qry & " Es_Kit,    "
        Qry = Qry & " Inventariable,   "
        Qry = Qry & " unidadVta,    "
        Qry = Qry & " capacidad_vta,    "
        Qry = Qry & " peso_uvta,          "
        Qry = Qry & " c_ClaveUnidad,    "
        Qry = Qry & " unidad_empaque,    "
        Qry = Qry & " capacidad_empaque,    "
        Qry = Qry & " unidad_operacion,    "
        Qry = Qry & " capacidad_operacion,          "
        Qry = Qry & " c_Impuesto,"
        Qry = Qry & " c_TipoFactor,          "
        Qry = Qry & " c_TasaoCuota,"
        Qry = Qry & " c_TasaoCuotaFron,"
        Qry = Qry & " Iva,          "
        Qry = Qry & " IvaFron,          "
        Qry = Qry & " Comentarios,  "
        Qry = Qry & " Estatus,      "
        Qry = Qry & " Es_ObjetoImpuesto,      "
        Qry = Qry & " Imagen,      "
        Qry = Qry & " Fum,          "
        Qry = Qry & " id_usuario) "
        Qry = Qry & " Values(  "
        Qry = Qry & " @Articulo,     "
        Qry = Qry & " @Nombre,       "
        Qry = Qry & " @Codigo,       "
        Qry = Qry & " @Codigobarra ,    "
        Qry = Qry & " @Codigoproveedor ,    "
        ' The product/service key is not taken from the form: it is copied from the chosen
        ' family's row in alm.Familias, and an empty string is stored when that family has no row
        ' there.
        Qry = Qry & " Coalesce((Select f.c_ClaveProdServ From alm.Familias f where f.familia = @Familia),''), "
        Qry = Qry & " @division,     "
        Qry = Qry & " @depto,        "
        Qry = Qry & " @Familia,           "
        Qry = Qry & " @Marca,        "
        Qry = Qry & " @Es_Kit,    "
        Qry = Qry & " @Inventariable,   "
        Qry = Qry & " @unidadVta,    "
        Qry = Qry & " @capacidad_vta,    "
        Qry = Qry & " @peso_uvta,          "
        Qry = Qry & " @c_ClaveUnidad,    "
        Qry = Qry & " @unidad_empaque,    "
        Qry = Qry & " @capacidad_empaque,    "
        Qry = Qry & " @unidad_operacion,    "
        Qry = Qry & " @capacidad_operacion,          "
        Qry = Qry & " @c_Impuesto,          "
        Qry = Qry & " @c_TipoFactor,          "
        Qry = Qry & " @c_Tasa,"
        Qry = Qry & " @c_TasaFron,"
        Qry = Qry & " @Iva,          "
        Qry = Qry & " @IvaFron,          "
        Qry = Qry & " @Comentarios,  "
        Qry = Qry & " @Estatus,      "
        Qry = Qry & " @Es_ObjetoImpuesto,      "
        Qry = Qry & " @Imagen,      "
        Qry = Qry & " @Fum,          "
        Qry = Qry & " @id_usuario)   "

        ' A new numeric code is always taken from SiguienteArticulo and saved in Codigo, whichever
        ' way the key is chosen below.
        Codigo = SiguienteArticulo(Nothing)
        ' When the box is checked the key typed in TxtArticulo is used as is; otherwise the key is
        ' the numeric code padded to six digits, for example 42 becomes "000042". A code of more
        ' than six digits, such as 1234567, keeps all of its digits.
        If chkCodigoAut.Checked Then
            Articulo = TxtArticulo.Text.Trim
        Else
            Articulo = String.Format("{0:000000}", Codigo)
        End If
        Cursor = Cursors.WaitCursor

        Dim cmd As SqlCommand

        Glb_cnnServer().Dispose()
        cmd = New SqlCommand(Qry, Glb_cnnServer, Tran_Articulo)
        cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        cmd.Parameters.AddWithValue("@nombre", Trim(Me.TxtNombreArticulo.Text))
        cmd.Parameters.AddWithValue("@Codigo", Codigo)
        cmd.Parameters.AddWithValue("@codigobarra", Trim(Me.txtCodigoBarra.Text))
        cmd.Parameters.AddWithValue("@codigoproveedor", Trim(Me.txtCodigoProveedor.Text))
        cmd.Parameters.AddWithValue("@division", Trim(Me.CmbDivision.SelectedValue))
        cmd.Parameters.AddWithValue("@depto", Trim(Me.CmbDepartamento.SelectedValue))
        cmd.Parameters.AddWithValue("@Familia", Trim(Me.CmbFamilia.SelectedValue))
        ' With no brand selected, SelectedValue is Nothing and 0 is stored as the brand.
        cmd.Parameters.AddWithValue("@marca", If(Me.CmbMarca.SelectedValue, 0))
        cmd.Parameters.AddWithValue("@Es_Kit", If(Me.chkEsKIT.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@Inventariable", IIf(Me.chkEsInventariable.Checked = True, 1, 0))
        cmd.Parameters.AddWithValue("@unidadVta", Trim(Me.CmbUnidadVta.Text))
        cmd.Parameters.AddWithValue("@capacidad_vta", IIf(Me.txtCapacidadVta.Text.Trim.Length <= 0, 0, CDec(Me.txtCapacidadVta.Text)))
        cmd.Parameters.AddWithValue("@peso_uvta", IIf(Me.txtPesoUVta.Text.Trim.Length <= 0, 0, CDec(Me.txtPesoUVta.Text)))
        ' The sales unit is saved twice: its text goes to unidadVta and its selected key goes to
        ' c_ClaveUnidad, which is the column TraerDatosArticulo uses to select the combo again.
        cmd.Parameters.AddWithValue("@c_ClaveUnidad", Trim(Me.CmbUnidadVta.SelectedValue))
        cmd.Parameters.AddWithValue("@unidad_empaque", Trim(Me.CmbUnidadCompra.Text))
        cmd.Parameters.AddWithValue("@capacidad_empaque", IIf(Me.txtCapacidadCompra.Text.Trim.Length <= 0, 0, CDec(Me.txtCapacidadCompra.Text)))
        cmd.Parameters.AddWithValue("@unidad_operacion", Trim(Me.CmbUnidadBase.Text))

        cmd.Parameters.AddWithValue("@capacidad_operacion", IIf(txtCapacidadBase.Text.Trim.Length <= 0, 0, CDec(txtCapacidadBase.Text)))
        ' Fixed tax key and factor type are written with every new article. Only the rates vary,
        ' and they come from the dTasa and dTasaFron values computed in CmdAceptar_Click.
        cmd.Parameters.AddWithValue("@c_Impuesto", "002")
        cmd.Parameters.AddWithValue("@c_TipoFactor", "Tasa")
        cmd.Parameters.AddWithValue("@c_Tasa", dTasa)
        cmd.Parameters.AddWithValue("@c_TasaFron", dTasaFron)
        ' Iva and IvaFron store the combo text as shown, while the c_Tasa columns store the
        ' fraction derived from it.
        cmd.Parameters.AddWithValue("@Iva", Me.CmbIva.Text)
        cmd.Parameters.AddWithValue("@IvaFron", Me.cmbIvaFron.Text)

        cmd.Parameters.AddWithValue("@Comentarios", Trim(Me.txtComentarios.Text))
        cmd.Parameters.AddWithValue("@Estatus", Me.CmbEstatus.Text.Trim)
        cmd.Parameters.AddWithValue("@Es_ObjetoImpuesto", IIf(chkEsObjetoImpuesto.Checked = True, 1, 0))

        ' The parameter is given an explicit Image type so that both a byte array and DBNull.Value
        ' can be sent in the same column.
        If IsNothing(Img) Then
            cmd.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            cmd.Parameters.Add("@Imagen", SqlDbType.Image).Value = Img
        End If
        ' The modification stamp is local time.
        cmd.Parameters.AddWithValue("@Fum", Now)
        ' The row is stamped with the current user from Glb_Usuario.
        cmd.Parameters.AddWithValue("@id_usuario", Glb_Usuario)
        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' Success is reported only after ExecuteNonQuery returns without error.
        InsertaXmlArticuloOri = True
        Cursor = Cursors.Default
        Exit Function


' Error handler: it restores the normal cursor, returns False so the caller keeps the form in
' capture mode, and shows the runtime error text to the user.
Err_Inserta_Articulo:

        Cursor = Cursors.Default
        InsertaXmlArticuloOri = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( Inserta XmlArticulo )")
    End Function
End Class
