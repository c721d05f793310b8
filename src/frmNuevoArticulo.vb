''' <summary>
''' Registers a new article in the Articulos table. On load it fills the lookup combos through
''' shared loader routines and proposes the next article code from SiguienteArticulo. The accept
''' handler runs a chain of checks (name, duplicate code, duplicate barcode, division, department,
''' family, brand) that stops at the first failure, then calls InsertaXmlArticuloOri to write the
''' row in a transaction on the shared Glb_cnnServer connection. After a successful save the form
''' either clears itself for another entry or closes, leaving TxtCodigo's text in sArticuloNew.
''' </summary>
Public Class frmNuevoArticulo
    
    Private Sub ActivaControles()
        TxtArticulo.Enabled = True
        TxtNombreArticulo.Enabled = True
        CmbDivision.Enabled = True
        BtnNuevaDivision.Enabled = True
        CmbDepartamento.Enabled = True
        BtnNuevoDepartamento.Enabled = True
        CmbFamilia.Enabled = True
        BtnNuevaMarca.Enabled = True
        CmbEstatus.Enabled = True
        CmbUnidadEmpaque.Enabled = True
        txtCapacidadEmpaque.Enabled = True
        txtComentarios.Enabled = True
        CmbIva.Enabled = True
        TxtStockMinimo.Enabled = True
        TxtStockMaximo.Enabled = True
        CmbUbicacion.Enabled = True
        CmbUnidadUso.Enabled = True
        TxtCodigo.Enabled = True
        btnbuscar.Enabled = True
    End Sub
    ''' <summary>
    ''' Clears the text fields and restores defaults (status ACTIVO, Iva 16, both stock limits "0");
    ''' combo selections for division, department, family, brand and units are kept, so a follow-up
    ''' article starts with the previous lookups.
    ''' </summary>
    Private Sub Reset2()
        TxtArticulo.Text = ""
        TxtNombreArticulo.Text = ""
        CmbEstatus.Text = "ACTIVO"
        txtComentarios.Text = ""
        TxtCodigo.Text = ""
        CmbIva.Value = "16"
        TxtStockMinimo.Text = "0"
        TxtStockMaximo.Text = "0"
    End Sub


    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        Reset2()
        Me.Close()
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' The empty-name check applies only while AccionArticulos is 2 or less; for larger values
        ' an empty name passes on to the duplicate checks.
        If Len(Trim(TxtNombreArticulo.Text)) <= 0 And AccionArticulos <= 2 Then
            MsgBox("El Nombre del Articulo Es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information,
                   "Nombre Proveedor Incorrecto")
        Else
            ' ExisteArticulo takes the column to search; a count of one or more means the value is
            ' taken. This check uses the code in TxtArticulo, while the insert later fetches the
            ' code again.
            If ExisteArticulo(Trim(TxtArticulo.Text), "ARTICULO", Nothing) >= 1 Then
                MsgBox("El articulo con el codigo : " & Trim(TxtArticulo.Text) & ", ya existe" & Chr(13) &
                       "Para evitar errores de informacion no puedes registrar articulos duplicados", MsgBoxStyle.Information,
                       "El Articulo con codigo : " & Trim(TxtCodigo.Text) & " ya existe.")
            Else
                ' txtCodigoBarra mirrors TxtArticulo through its TextChanged handler, so this
                ' normally looks for the same code in the barcode column.
                If ExisteArticulo(Trim(txtCodigoBarra.Text), "codbarra_a1", Nothing) >= 1 Then
                    MsgBox("El articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) &
                           "ya existe en la base de datos, no puedes registrar articulos duplicados",
                           MsgBoxStyle.Information, "El Articulo : " & Trim(TxtNombreArticulo.Text) & " ya existe.")
                    pubResalta(TxtNombreArticulo)
                    TxtNombreArticulo.Focus()
                Else
                    ' Division and department must match an existing record; a failure focuses the
                    ' combo and saves nothing.
                    If ExisteDivisiones(Trim(CmbDivision.SelectedValue)) <= 0 Then
                        MsgBox("La Division Especificada para el Articulo no Existe" &
                               Chr(13) & "Para Continuar Selecciona la Division del Articulo.", MsgBoxStyle.Information,
                               "Falta Division de Articulo")
                        CmbDivision.Focus()
                    Else
                        If ExisteDeptos(Trim(CmbDepartamento.SelectedValue)) <= 0 Then
                            MsgBox("El Departamento Especificado para el Articulo no Existe" &
                                   Chr(13) &
                                   "Para Continuar Selecciona el Departamento del Articulo.", MsgBoxStyle.Information,
                                   "Falta Departamento de Articulo")
                            CmbDepartamento.Focus()
                        Else
                            ' The family lookup runs only when the trimmed family text is empty;
                            ' an unknown family clears the selection and leaves the handler
                            ' without saving.
                            If (Trim(CmbFamilia.Text) <= "") Then
                                If ExisteFamilia(Trim(CmbFamilia.SelectedValue)) <= 0 Then
                                    MsgBox(
                                        "La Marca Especificada para el Articulo no Existe" & Chr(13) &
                                        "Si no Conoces la Marca del Articulo Puedes Omitirla.",
                                        MsgBoxStyle.Information, "Falta Marca de Articulo")
                                    CmbFamilia.SelectedIndex = -1
                                    CmbFamilia.Focus()
                                    Exit Sub
                                End If
                            End If
                            ' The brand is optional: it is checked only when text is present, and
                            ' an unknown brand clears the selection and aborts the save.
                            If (Trim(CmbMarca.Text) > "") Then
                                If ExisteMarca(CmbMarca.SelectedValue) <= 0 Then
                                    MsgBox(
                                        "La Marca Especificada para el Articulo no Existe" & Chr(13) &
                                        "Si no Conoces la Marca del Articulo Puedes Omitirla.",
                                        MsgBoxStyle.Information, "Falta Marca de Articulo")
                                    CmbMarca.SelectedIndex = -1
                                    CmbMarca.Focus()
                                    Exit Sub
                                End If
                            End If
                            ' On False the error dialog has already been shown by
                            ' InsertaXmlArticuloOri, and the form stays open with the entered
                            ' data.
                            If InsertaXmlArticuloOri() Then
                                If MsgBox("El Articulo : " & Trim(TxtNombreArticulo.Text) & Chr(13) &
                                          "Se Registro Correctamente en el Sistema" & Chr(13) &
                                          "Deseas Registrar Otro Articulo en el Sistema ?",
                                          MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Articulo Registrado") =
                                    MsgBoxResult.Yes Then
                                    ' sArticuloNew is read before Reset2 empties TxtCodigo.
                                    sArticuloNew = TxtCodigo.Text
                                    Reset2()
                                    ' The proposal is fetched again so it counts on from the row
                                    ' just saved.
                                    TxtArticulo.Text = String.Format("{0:000000}", SiguienteArticulo(Nothing))
                                    TxtArticulo.Focus()
                                Else
                                    sArticuloNew = TxtCodigo.Text
                                    Reset2()
                                    Me.Close()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a parameterized insert, normalizes the stock text boxes, executes inside a
    ''' transaction and returns True after commit. Any runtime error jumps to the handler at the
    ''' end, which rolls back, restores the cursor, shows the error text and returns False.
    ''' </summary>
    Function InsertaXmlArticuloOri() As Boolean
        ' Every statement below, including BeginTransaction and Commit, routes its errors to the
        ' handler label.
        On Error GoTo Err_InsertaXmlArticuloOri

        Dim lcSql As String

        lcSql = " Insert Into Articulos ( "
        lcSql &= " Articulo,     "
        lcSql &= " nombre,       "
        lcSql &= " Codigo,       "
        lcSql &= " codbarra_a1 ,    "
        lcSql &= " division,     "
        lcSql &= " depto,        "
        lcSql &= " Familia,           "
        lcSql &= " marca,        "
        lcSql &= " Es_Kit,    "
        lcSql &= " Inventariable,   "
        lcSql &= " Arancel,    "
        lcSql &= " unidadVta,    "
        lcSql &= " Capacidad_Operacion,          "
        lcSql &= " unidad_empaque,          "
        lcSql &= " capacidad_empaque,          "
        lcSql &= " Iva,          "
        lcSql &= " StockMinimo,  "
        lcSql &= " StockMaximo,  "
        lcSql &= " Comentarios,  "
        lcSql &= " Estatus,      "
        lcSql &= " Imagen,      "
        lcSql &= " Fum,          "
        lcSql &= " id_usuario) "
        lcSql &= " Values(  "
        lcSql &= " @Articulo,     "
        lcSql &= " @nombre,       "
        lcSql &= " @Codigo,       "
        lcSql &= " @codbarra_a1 ,    "
        lcSql &= " @division,     "
        lcSql &= " @depto,        "
        lcSql &= " @Familia,           "
        lcSql &= " @marca,        "
        lcSql &= " @Es_Kit,    "
        lcSql &= " @Inventariable,   "
        lcSql &= " @Arancel,    "
        lcSql &= " @unidadVta,    "
        lcSql &= " @Capacidad_Operacion,          "
        lcSql &= " @unidad_empaque,          "
        lcSql &= " @capacidad_empaque,          "
        lcSql &= " @Iva,          "
        lcSql &= " @StockMinimo,  "
        lcSql &= " @StockMaximo,  "
        lcSql &= " @Comentarios,  "
        lcSql &= " @Estatus,      "
        lcSql &= " @Imagen,      "
        lcSql &= " @Fum,          "
        lcSql &= " @id_usuario)   "

        Dim lcArticuloFinal As String = ""

        ' The saved code is fetched again here from SiguienteArticulo, not read from TxtArticulo,
        ' and padded to six digits (42 becomes "000042"); its number is stored as Codigo, from
        ' which SiguienteArticulo counts on.
        lcArticuloFinal = String.Format("{0:000000}", SiguienteArticulo(Nothing))

        ' Non-numeric or negative minimum stock becomes "0" in the text box itself: "abc" and "-5"
        ' both become "0", "12" stays.
        If Not IsNumeric(TxtStockMinimo.Text) Then
            TxtStockMinimo.Text = "0"
        Else
            If (TxtStockMinimo.Text < 0) Then
                TxtStockMinimo.Text = "0"
            End If
        End If

        If Not IsNumeric(TxtStockMaximo.Text) Then
            TxtStockMaximo.Text = "0"
        Else
            If (TxtStockMaximo.Text < 0) Then
                TxtStockMaximo.Text = "0"
            End If
        End If

        Dim cmd As SqlClient.SqlCommand

        Cursor = Cursors.WaitCursor
        Dim oTrans As SqlClient.SqlTransaction
        ' BeginTransaction needs the shared connection to be open already; an exception here
        ' reaches the handler with oTrans still Nothing.
        oTrans = Glb_cnnServer.BeginTransaction

        ' The command must carry the transaction because its connection has a pending one.
        cmd = New SqlClient.SqlCommand(lcSql, Glb_cnnServer, oTrans)
        cmd.Parameters.AddWithValue("@Articulo", Trim(lcArticuloFinal))
        cmd.Parameters.AddWithValue("@nombre", Trim(TxtNombreArticulo.Text))
        ' Codigo holds the integer form of the same code: "000042" is stored as 42.
        cmd.Parameters.AddWithValue("@Codigo", CInt(lcArticuloFinal))
        ' The barcode comes from the text box, not from lcArticuloFinal, so it differs from the
        ' stored code if the next code moved since TxtArticulo was filled.
        cmd.Parameters.AddWithValue("@codbarra_a1", Trim(txtCodigoBarra.Text))


        cmd.Parameters.AddWithValue("@division", Trim(CmbDivision.SelectedValue))
        cmd.Parameters.AddWithValue("@depto", Trim(CmbDepartamento.SelectedValue))
        cmd.Parameters.AddWithValue("@Familia", Trim(CmbFamilia.SelectedValue))
        ' With no brand selected SelectedValue is Nothing and the null-coalescing If stores 0.
        cmd.Parameters.AddWithValue("@marca", If(CmbMarca.SelectedValue, 0))
        cmd.Parameters.AddWithValue("@Es_Kit", If(chkEsKIT.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@Inventariable", IIf(chkEsInventariable.Checked = True, 1, 0))

        ' The Arancel column receives the text of the location combo.
        cmd.Parameters.AddWithValue("@Arancel", Trim(CmbUbicacion.Text))
        cmd.Parameters.AddWithValue("@unidadVta", Trim(CmbUnidadUso.Text))
        ' An empty capacity stores 0; otherwise the text is passed as is and converted by the
        ' server.
        cmd.Parameters.AddWithValue("@Capacidad_Operacion", IIf(txtCapacidad.Text.Trim.Length <= 0, 0, txtCapacidad.Text))
        cmd.Parameters.AddWithValue("@unidad_empaque", CmbUnidadEmpaque.Text)
        cmd.Parameters.AddWithValue("@capacidad_empaque", IIf(txtCapacidadEmpaque.Text.Trim.Length <= 0, 0, txtCapacidadEmpaque.Text))

        cmd.Parameters.AddWithValue("@Iva", CmbIva.Value)
        cmd.Parameters.AddWithValue("@StockMinimo", IIf(TxtStockMinimo.Text.Trim.Length <= 0, 0, TxtStockMinimo.Text))
        cmd.Parameters.AddWithValue("@StockMaximo", IIf(TxtStockMaximo.Text.Trim.Length <= 0, 0, TxtStockMaximo.Text))
        cmd.Parameters.AddWithValue("@Comentarios", Trim(txtComentarios.Text))
        cmd.Parameters.AddWithValue("@Estatus", CmbEstatus.Text.Trim)
        ' The type is given explicitly because AddWithValue cannot infer a column type from
        ' DBNull.
        cmd.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        ' The modification stamp comes from the client clock.
        cmd.Parameters.AddWithValue("@Fum", Date.Now)

        cmd.Parameters.AddWithValue("@id_usuario", Glb_Usuario)

        cmd.ExecuteNonQuery()
        cmd = Nothing

        ' The result is set before Commit; if Commit throws, the handler overwrites it with False.
        InsertaXmlArticuloOri = True

        Cursor = Cursors.Default

        oTrans.Commit()
        oTrans = Nothing

        Exit Function

Err_InsertaXmlArticuloOri:
        ' oTrans is Nothing when the error happened before BeginTransaction, so the rollback is
        ' guarded.
        If oTrans IsNot Nothing Then oTrans.Rollback()
        oTrans = Nothing
        Cursor = Cursors.Default

        InsertaXmlArticuloOri = False
        MsgBox(Err.Description, vbCritical, "Error ( Inserta XmlArticulo )")
    End Function

    ''' <summary>
    ''' Families load after divisions and departments because they are filtered by those combos'
    ''' selected values.
    ''' </summary>
    Private Sub frmNuevoArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sArticuloNew = ""
        Reset()
        ActivaControles()
        CargaDivisiones(CmbDivision, False)
        CargaUbicacionesAlmacen(CmbUbicacion, False)
        CmbEstatus.Text = "ACTIVO"
        CargaDepartamentos(CmbDepartamento, "", False)
        CargaMarcas(CmbMarca, "ARTICULOS", False)
        CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        pubCargaUnidadesVenta(CmbUnidadUso, False)
        CargaUbicacionesAlmacen(CmbUbicacion, True)
        ' The proposed code is padded to six digits, e.g. 7 becomes "000007".
        TxtArticulo.Text = String.Format("{0:000000}", SiguienteArticulo(Nothing))
        TxtArticulo.Focus()
        Text = My.Application.Info.ProductName & " ( Nuevo Articulo )"
    End Sub

    ''' <summary>
    ''' Runs on every change, including programmatic ones at load and after a save, so the barcode
    ''' follows the code unless edited afterwards.
    ''' </summary>
    Private Sub TxtArticulo_TextChanged(sender As Object, e As EventArgs) Handles TxtArticulo.TextChanged
        txtCodigoBarra.Text = TxtArticulo.Text
    End Sub

    ''' <summary>
    ''' When AccionArticulos is 1, leaving the code box replaces any typed code with the next
    ''' number, so a manual code does not stick.
    ''' </summary>
    Private Sub TxtArticulo_LostFocus(sender As Object, e As EventArgs) Handles TxtArticulo.LostFocus
        If (AccionArticulos = 1) Then
            TxtArticulo.Text = String.Format("{0:000000}", SiguienteArticulo(Nothing))
        End If
    End Sub


    ''' <summary>
    ''' Families reload only when both the division and department values differ from "0"; aDivision
    ''' and aFamilia are updated on every exit from the combo.
    ''' </summary>
    Private Sub CmbDivision_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDivision.LostFocus
        aDivision = Trim(CmbDivision.SelectedValue)
        If CmbDivision.SelectedValue <> "0" Then
            If CmbDepartamento.SelectedValue <> "0" Then
                CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
            End If
        End If
        aFamilia = CmbFamilia.SelectedValue
    End Sub

    ''' <summary>
    ''' Only non-numeric text is reset here; a negative value is corrected at save time.
    ''' </summary>
    Private Sub TxtStockMinimo_LostFocus(sender As Object, e As EventArgs) Handles TxtStockMinimo.LostFocus
        If Not IsNumeric(TxtStockMinimo.Text) Then TxtStockMinimo.Text = "0"
    End Sub

    Private Sub TxtStockMaximo_LostFocus(sender As Object, e As EventArgs) Handles TxtStockMaximo.LostFocus
        If Not IsNumeric(TxtStockMaximo.Text) Then TxtStockMaximo.Text = "0"
    End Sub

    ''' <summary>
    ''' After the dialog closes the list is reloaded and aDivision reselects by text; if the dialog
    ''' leaves aDivision unchanged, the division last recorded by CmbDivision_LostFocus is chosen.
    ''' </summary>
    Private Sub BtnNuevaDivision_Click(sender As Object, e As EventArgs) Handles BtnNuevaDivision.Click
        frmNuevaDivision.ShowDialog()
        CargaDivisiones(CmbDivision, False)
        CmbDivision.Text = Trim(aDivision)
    End Sub

    ''' <summary>
    ''' Same reload-and-reselect pattern, driven by aDepartamento, which this form only reads.
    ''' </summary>
    Private Sub BtnNuevoDepartamento_Click(sender As Object, e As EventArgs) Handles BtnNuevoDepartamento.Click
        frmNuevoDepartamento.ShowDialog()
        CargaDepartamentos(CmbDepartamento, "", False)
        CmbDepartamento.Text = Trim(aDepartamento)
    End Sub

    ''' <summary>
    ''' The dialog's type box is set before showing it, and the combo is reloaded with the same
    ''' ARTICULOS filter so SeleccionaMarcaNueva can find the new brand.
    ''' </summary>
    Private Sub BtnNuevaMarca_Click(sender As Object, e As EventArgs) Handles BtnNuevaMarca.Click
        frmNuevaMarca.txtTipo.Text = "ARTICULOS"
        frmNuevaMarca.ShowDialog()
        CargaMarcas(CmbMarca, "ARTICULOS", False)
        SeleccionaMarcaNueva(CmbMarca)
    End Sub
End Class
