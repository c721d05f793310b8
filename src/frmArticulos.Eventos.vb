' Holds the event handlers and data routines of the article catalog form. Edits are saved by an
' UPDATE that takes its values from the form's controls, and a delete only marks the article
' INACTIVO. The report path runs in order: GeneraReporteArticulos fills DtArticulos from
' EstableceSql's query, and CmdReporte_Click then binds that table to the Crystal report.
' AccionArticulos is the mode that CmdCancela_Click reads and then resets to 0. The LostFocus
' handlers on the division and department combos reload the family list and keep aDivision,
' aDepartamento and aFamilia in step with the combos.
Imports System.Data.SqlClient
Imports calvaTix.VOficina
Imports System.Drawing.Bitmap
Partial Public Class frmArticulos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every editable column of one article from the form controls in a single UPDATE. It
    ''' returns True once the command runs, even when no row has that Articulo. Any runtime error
    ''' jumps to L0, shows the error text and returns False. The statement runs on the connection
    ''' from Glb_cnnServer(), which must already be usable.
    ''' </summary>
    Private Function ModificaXMlArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0
        Dim imagen As Byte() = ImageToByteArray(pictureBox1.Image)

        ' When the picture box has no image, imagen is set to Nothing so that the parameter below
        ' stores NULL and clears any saved picture.
        If Not IsNothing(pictureBox1.Image) Then
            imagen = ImageToByteArray(pictureBox1.Image)
        Else
            imagen = Nothing
        End If

        Dim Sql As String = ""
        Sql += " Update A Set "
        Sql += " Nombre         = @Nombre ,"
        Sql += " Codigo         = @Codigo ,"
        Sql += " CodigoBarra    = @CodigoBarra ,"
        Sql += " division       = @division , "
        Sql += " depto          = @depto ,"
        Sql += " Familia        = @Familia , "
        Sql += " marca          = @marca ,"
        Sql += " unidadVta      = @unidadVta ,"
        Sql += " capacidad_vta      = @capacidad_vta ,"
        Sql += " peso_uvta     =@peso_uvta,"
        Sql += " c_ClaveUnidad     =@c_ClaveUnidad ,"
        Sql += " unidad_empaque      = @unidad_empaque ,"
        Sql += " capacidad_empaque     =@capacidad_empaque ,"
        Sql += " unidad_operacion      = @unidad_operacion ,"
        Sql += " capacidad_operacion     =@capacidad_operacion ,"
        ' The product/service key is copied from the row of the family being saved, not from the
        ' form. Coalesce stores '' when no family row matches.
        Sql += " c_ClaveProdServ     = Coalesce((Select f.c_ClaveProdServ From alm.familias f where f.familia = @Familia ),'') ,"
        Sql += " Inventariable     =@Inventariable , "
        Sql += " Iva            =@Iva ,"
        Sql += " IvaFron        =@IvaFron ,"
        Sql += " c_Impuesto     =@c_Impuesto ,"
        Sql += " c_TipoFactor     =@c_TipoFactor ,"
        Sql += " c_TasaoCuota     =@c_TasaCuota ,"
        Sql += " c_TasaoCuotaFron     =@c_TasaCuotaFron ,"
        Sql += " Comentarios    =@Comentarios,"
        Sql += " Generico1    =@Generico1,"
        Sql += " Generico2    =@Generico2,"
        Sql += " Estatus        =@Estatus,"
        Sql += " Fum            =@Fum ,"
        Sql += " id_usuario     =@id_usuario, "
        Sql += " Es_ObjetoImpuesto     =@Es_ObjetoImpuesto, "
        Sql += " imagen         =@imagen "
        ' T-SQL UPDATE through the alias A, so the subquery for c_ClaveProdServ can sit beside the
        ' other assignments. The WHERE on Articulo limits the update to the one article.
        Sql += " From alm.Articulos A "
        Sql += " Where Articulo =@Articulo "

        Dim cmmXml As SqlCommand
        cmmXml = New SqlCommand(Sql, Glb_cnnServer())
        cmmXml.Parameters.AddWithValue("@Nombre", Trim(TxtNombreArticulo.Text))
        cmmXml.Parameters.AddWithValue("@Codigo", Trim(TxtCodigo.Text))
        cmmXml.Parameters.AddWithValue("@CodigoBarra", Trim(txtCodigoBarra.Text))
        cmmXml.Parameters.AddWithValue("@Division", Trim(CmbDivision.SelectedValue))
        cmmXml.Parameters.AddWithValue("@Depto", Trim(CmbDepartamento.SelectedValue))
        cmmXml.Parameters.AddWithValue("@Familia", Trim(CmbFamilia.SelectedValue))
        ' When no brand is selected, SelectedValue is Nothing and the If operator sends 0 instead.
        cmmXml.Parameters.AddWithValue("@Marca", If(CmbMarca.SelectedValue, 0))
        cmmXml.Parameters.AddWithValue("@UnidadVta", Trim(CmbUnidadVta.Text))
        ' Blank or all-space text sends the number 0. Otherwise the untrimmed text is sent, and
        ' SQL Server converts it to the column type; text it can't convert raises an error that
        ' lands in L0.
        cmmXml.Parameters.AddWithValue("@Capacidad_Vta", IIf(txtCapacidadVta.Text.Trim.Length <= 0, 0, txtCapacidadVta.Text))
        cmmXml.Parameters.AddWithValue("@peso_uvta", IIf(txtPesoUVta.Text.Trim.Length <= 0, 0, txtPesoUVta.Text))
        cmmXml.Parameters.AddWithValue("@c_ClaveUnidad", Trim(Me.CmbUnidadVta.SelectedValue))
        cmmXml.Parameters.AddWithValue("@unidad_empaque", Trim(CmbUnidadCompra.Text))
        cmmXml.Parameters.AddWithValue("@unidad_operacion", Trim(CmbUnidadBase.text))
        cmmXml.Parameters.AddWithValue("@capacidad_empaque", IIf(txtCapacidadCompra.Text.Trim.Length <= 0, 0, txtCapacidadCompra.Text))
        cmmXml.Parameters.AddWithValue("@capacidad_operacion", IIf(txtCapacidadBase.Text.Trim.Length <= 0, 0, txtCapacidadBase.Text))
        ' Each checkbox is stored as 1 or 0.
        cmmXml.Parameters.AddWithValue("@Inventariable", IIf(chkEsInventariable.Checked, 1, 0))
        cmmXml.Parameters.AddWithValue("@Iva", CmbIva.Text)
        cmmXml.Parameters.AddWithValue("@IvaFron", cmbIvaFron.Text)
        ' The tax code and the factor type are the same fixed values for every article. Only the
        ' rates vary, and they come from dTasa and dTasaFron rather than from the IVA combos.
        cmmXml.Parameters.AddWithValue("@c_Impuesto", "002")
        cmmXml.Parameters.AddWithValue("@c_TipoFactor", "Tasa")
        cmmXml.Parameters.AddWithValue("@c_TasaCuota", dTasa)
        cmmXml.Parameters.AddWithValue("@c_TasaCuotaFron", dTasaFron)
        cmmXml.Parameters.AddWithValue("@Comentarios", Trim(txtComentarios.Text))
        cmmXml.Parameters.AddWithValue("@Generico1", Trim(txtGenerico1.Text))
        cmmXml.Parameters.AddWithValue("@Generico2", Trim(txtGenerico2.Text))
        cmmXml.Parameters.AddWithValue("@Estatus", Trim(CmbEstatus.Text))
        ' The modification stamp uses the client machine's local clock, not the server's.
        cmmXml.Parameters.AddWithValue("@Fum", Date.Now)
        cmmXml.Parameters.AddWithValue("@Id_usuario", Trim(Glb_Usuario))
        cmmXml.Parameters.AddWithValue("@Es_ObjetoImpuesto", IIf(chkEsObjetoImpuesto.Checked, 1, 0))

        ' The parameter is declared as Image in both branches, so DBNull and the byte array bind
        ' to the same column type; AddWithValue would have to infer a type from DBNull.
        If IsNothing(imagen) Then
            cmmXml.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            cmmXml.Parameters.Add("@Imagen", SqlDbType.Image).Value = imagen
        End If

        cmmXml.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        ' The affected-row count is ignored.
        cmmXml.ExecuteNonQuery()
        cmmXml = Nothing
        Return True

' Error handler reached only through On Error; the normal path returns before this label.
L0:

        ModificaXMlArticulo = False
        MsgBox(Err.Description, vbCritical + vbOKOnly, "Error ( ModificarXmlArticulo )")

    End Function

    ''' <summary>
    ''' A logical delete: the row stays in alm.Articulos with Estatus set to INACTIVO. It returns
    ''' True even if the key matched nothing, and False with a message on any error.
    ''' </summary>
    Private Function EliminaXmlArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0
        Dim SQLString As String = ""
        SQLString += " Update alm.Articulos  "
        SQLString += " Set Estatus='INACTIVO' "
        SQLString += " Where Articulo   = @Articulo   "

        Dim CmdEliminaXml As New SqlCommand(SQLString, Glb_cnnServer())
        CmdEliminaXml.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        CmdEliminaXml.ExecuteNonQuery()
        CmdEliminaXml = Nothing
        Return True

L0:
        EliminaXmlArticulo = False
        MsgBox(Err.Description, vbOKOnly, "Error ( EliminaXmlArticulo )")
    End Function

    Private Sub BtnExportarAExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor is restored only if Exporta_a_Excel returns normally.
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Every listed mode resets the form, returns to the Catalogo tab and restores the buttons
        ' through ActivaAcciones, DesActivaOpciones and DesActivaControles. Only mode 3 skips the
        ' cancellation message. Any other value, such as 0, matches no case and leaves the form as
        ' it is.
        Select Case AccionArticulos

            Case 1 'Nuevo
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 2 'Editar
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo

                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 3 'Consultar
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 4 ' Eliminar
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 5 ' Busquedas
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 6
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cancelar")
                Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
        End Select

        ' Back to no active mode, so a second Cancel only resets the title.
        AccionArticulos = 0
        Me.Text = My.Application.Info.ProductName & " ( Catalogo de Articulos ) "
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Reset runs before Close, so the controls are cleared while the form still exists.
        Reset()
        Me.Close()
    End Sub

    Private Sub CmdReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporte.Click
        If MsgBox("Deseas Generar El Reporte del Catalogo de Articulos : ", vbQuestion + vbYesNo, "Generar Reporte de Catalogo de Articulos") = vbYes Then
            ' The report opens only when GeneraReporteArticulos returns True, which requires at
            ' least one row. An empty result shows nothing and gives no message.
            If GeneraReporteArticulos() Then
                Dim frmRpt As New FrmReporte
                Dim Datos_Filtro As String = "Reporte del Catalogo de Articulos ( Estatus : " & Trim(CboEstatusConsulta.Text) & ") "

                NombreReporteCrystal = "rptArticulos.rpt"

                ' The .rpt file is loaded from the configured reports folder each time. A missing
                ' file raises here, and this handler has no error trap.
                Reporte.Load(GlbXmlRutaAccesoReportes & "\" & NombreReporteCrystal)
                ' Each value is wrapped in single quotes so Crystal reads it as a string literal.
                ' A quote inside the value would end that literal early, so the address has its
                ' quotes doubled.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim(Datos_Filtro) & "'"

                ' DtArticulos was just refilled by GeneraReporteArticulos, so the report shows
                ' exactly the rows of that query.
                Reporte.SetDataSource(DtArticulos)

                frmRpt.Text = "Reporte General del Catalogo de Articulos"
                frmRpt.Visor.ReportSource = Reporte
                frmRpt.WindowState = FormWindowState.Maximized
                ' Shown modeless, so the user can keep working in the catalog while the report is
                ' open.
                frmRpt.Show()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the query built by EstableceSql and copies each row, trimmed, into DtArticulos for the
    ''' report. Contador ends as the number of rows copied. It returns True only when the reader had
    ''' at least one row.
    ''' </summary>
    Private Function GeneraReporteArticulos() As Boolean
        On Error GoTo L0
        Dim SQLString As String = EstableceSql()
        ' Set after EstableceSql runs; if that call fails, L0 sets False anyway.
        GeneraReporteArticulos = False
        Dim Cmd As New SqlClient.SqlCommand(SQLString, Glb_cnnServer())
        ' If ExecuteReader fails, Dr is still Nothing, and the IsNot Nothing check in L0 covers
        ' that case.
        Dim Dr As SqlClient.SqlDataReader = Cmd.ExecuteReader

        Me.Cursor = Cursors.WaitCursor


        Contador = 0
        ' The table is cleared first, so repeated reports never pile up rows from earlier runs.
        DtArticulos.Rows.Clear()

        If Dr.HasRows Then
            Do While Dr.Read
                RowTemp = DtArticulos.NewRow
                ' Each column must be non-null. Trim of a DBNull raises a cast error, which sends
                ' control to L0 and makes the function return False.
                RowTemp("Articulo") = Trim(Dr("Articulo"))
                RowTemp("Nombre") = Trim(Dr("Nombre"))
                RowTemp("Codigo") = Trim(Dr("Codigo"))
                RowTemp("Division") = Trim(Dr("Division"))
                RowTemp("Depto") = Trim(Dr("Depto"))
                RowTemp("UnidadVta") = Trim(Dr("UnidadVta"))
                RowTemp("Marca") = Trim(Dr("Marca"))
                ' Cost and price are stored as text formatted by FormatNumber with the machine's
                ' regional settings, not as numbers.
                RowTemp("Costo_Compra") = FormatNumber(Dr("Costo_Compra"))
                RowTemp("Precio_Venta") = FormatNumber(Dr("Precio_Venta"))
                RowTemp("Iva") = Trim(Dr("Iva"))
                RowTemp("Comentarios") = Trim(Dr("Comentarios"))
                RowTemp("Estatus") = Trim(Dr("Estatus"))
                DtArticulos.Rows.Add(RowTemp)
                Contador = Contador + 1
            Loop

            GeneraReporteArticulos = True


        End If
        Me.Cursor = Cursors.Default

        Dr.Close()

        Cmd = Nothing
        Dr = Nothing
        Exit Function

L0:
        ' Closes the reader if it was opened, so the connection is free for the next command, then
        ' restores the cursor and reports failure.
        If Dr IsNot Nothing Then Dr.Close()
        Me.Cursor = Cursors.Default
        Cmd = Nothing
        Dr = Nothing
        GeneraReporteArticulos = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteArticulos )")
    End Function

    ''' <summary>
    ''' Although named for another box, this handler is wired to txtCodigoSDK. Marking Enter (char
    ''' 13) as handled stops the text box from processing that key.
    ''' </summary>
    Private Sub txtArticuloConsulta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoSDK.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnNuevaDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevaDivision.Click
        frmNuevaDivision.ShowDialog()
        ' The division list is reloaded after the modal dialog closes. The combo text is then set
        ' from aDivision so the reload doesn't leave the old selection.
        CargaDivisiones(Me.CmbDivision, False)

        Me.CmbDivision.Text = Trim(aDivision)


    End Sub

    Private Sub BtnNuevoDepartamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevoDepartamento.Click
        frmNuevoDepartamento.ShowDialog()
        ' Same reload-then-select pattern as for divisions, using aDepartamento.
        CargaDepartamentos(Me.CmbDepartamento, "", False)
        Me.CmbDepartamento.Text = Trim(aDepartamento)

    End Sub

    Private Sub BtnNuevaMarca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevaMarca.Click
        ' Opens the family dialog and reloads families for the current division and department,
        ' then selects by aMarca.
        frmNuevaFamila.ShowDialog()
        CargaFamilias(Me.CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        Me.CmbFamilia.Text = Trim(aMarca)
    End Sub

    Private Sub CboDivisionConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDivisionConsulta.LostFocus
        ' And does not short-circuit, so both counts are always evaluated. Families reload only
        ' when both lists have items.
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If
    End Sub

    ''' <summary>
    ''' Keeps aDivision and aFamilia in step with the edit combos. When either list is empty, both
    ''' are cleared, so they never keep a stale choice.
    ''' </summary>
    Private Sub CmbDivision_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDivision.LostFocus
        If CmbDivision.Items.Count > 0 And CmbDepartamento.Items.Count > 0 Then
            aDivision = Trim(CmbDivision.SelectedValue)
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
            aFamilia = CmbFamilia.SelectedValue
        Else
            aDivision = ""
            aFamilia = ""

        End If
    End Sub

    Private Sub CmbDepartamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartamento.LostFocus
        If CmbDivision.Items.Count > 0 And CmbDepartamento.Items.Count > 0 Then
            ' Unlike the division handler, aDepartamento is left unchanged when a list is empty.
            aDepartamento = (CmbDepartamento.SelectedValue)
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        End If
        ' Runs in both cases, so aFamilia always follows whatever the family combo now holds,
        ' including Nothing.
        aFamilia = CmbFamilia.SelectedValue
    End Sub

    Private Sub CboDeptoConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDeptoConsulta.LostFocus
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If

    End Sub

    ''' <summary>
    ''' Together with the handler below, this keeps at least one of the two boxes checked. For
    ''' example, with only ChkSinInv checked, unchecking it fires its handler, which finds both
    ''' false and checks ChkInventariable.
    ''' </summary>
    Private Sub ChkInventariable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkInventariable.CheckedChanged
        If ChkInventariable.Checked = False And ChkSinInv.Checked = False Then ChkSinInv.Checked = True
    End Sub
    Private Sub ChkSinInv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSinInv.CheckedChanged
        If ChkInventariable.Checked = False And ChkSinInv.Checked = False Then ChkInventariable.Checked = True
    End Sub

    Private Sub btnbuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuscar.Click
        Dim BUSCAImagen As OpenFileDialog
        BUSCAImagen = New OpenFileDialog
        ' Only JPG/JPEG and PNG files are offered.
        BUSCAImagen.Filter = "Archivo JPG|*.jpg;*.jpeg|PNG|*.png"
        BUSCAImagen.FileName = ""
        BUSCAImagen.Title = "Carga Imagen de los Articulos"
        BUSCAImagen.InitialDirectory = ""
        Dim result As DialogResult

        result = BUSCAImagen.ShowDialog()

        If result = DialogResult.OK Then
            ' Image.FromFile keeps the chosen file locked for as long as this Image object is in
            ' use.
            pictureBox1.Image = Image.FromFile(BUSCAImagen.FileName)
            pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        End If
        BUSCAImagen.Dispose()

    End Sub

    Private Sub btnNvaMarca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNvaMarca.Click
        ' The dialog is told the type ARTICULOS before it opens. The reload below asks for the
        ' same type, so a brand just created can appear in CmbMarca.
        frmNuevaMarca.txtTipo.Text = "ARTICULOS"
        frmNuevaMarca.ShowDialog()

        CargaMarcas(Me.CmbMarca, "ARTICULOS", False)
        SeleccionaMarcaNueva(CmbMarca)
    End Sub

    ''' <summary>
    ''' When checked, the article key is typed by hand and starts empty. When unchecked, the key is
    ''' copied from TxtCodigo and the box is locked. The copy happens only at the click, so later
    ''' edits to TxtCodigo are not mirrored.
    ''' </summary>
    Private Sub chkCodigoAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCodigoAut.Click
        If chkCodigoAut.Checked = True Then
            TxtArticulo.Enabled = True
            TxtArticulo.Text = ""
            TxtArticulo.Focus()
        Else
            TxtArticulo.Enabled = False
            TxtArticulo.Text = Me.TxtCodigo.Text
        End If
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

        Dim rowIndex As Integer = e.RowIndex
        ' A negative row index means the header was clicked.
        If rowIndex < 0 Then Return

        Dim Articulo As String = Grid.Rows(rowIndex).Cells("ColArticulo").Value
        Dim Nombre As String = Grid.Rows(rowIndex).Cells("ColNombre").Value

        ' The column name is trimmed and upper-cased before comparing, so the match ignores case
        ' and spaces. The Articulo and Nombre cells are read for every click, but the dialog opens
        ' only for this column.
        If Grid.Columns(e.ColumnIndex).Name.Trim.ToUpper = "COLAPLICACIONES" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then
            frmAplicacionArtMaq.lblArticulo.Text = Articulo
            frmAplicacionArtMaq.lblDescripcion.Text = Nombre
            frmAplicacionArtMaq.ShowDialog()
        End If

    End Sub

    Private Sub CmbIva_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbIva.LostFocus
        ' Only an empty or blank value is replaced. Any value the user typed is kept as is.
        If Len(Trim(CmbIva.Value)) <= 0 Then
            CmbIva.Value = 16
        End If
    End Sub

    Private Sub cmbIvaFron_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIvaFron.LostFocus
        If Len(Trim(cmbIvaFron.Value)) <= 0 Then
            cmbIvaFron.Value = 8
        End If
    End Sub

    Private Sub txtPesoUVta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPesoUVta.KeyPress
        ' Each of these three boxes sends its keystrokes through Key_NumerosyDecimal with the
        ' event args, so that helper decides which keys get through.
        Key_NumerosyDecimal(txtPesoUVta, e)
    End Sub

    Private Sub txtCapacidadBase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCapacidadBase.KeyPress
        Key_NumerosyDecimal(txtCapacidadBase, e)
    End Sub

    Private Sub txtCapacidadVta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCapacidadVta.KeyPress
        Key_NumerosyDecimal(txtCapacidadVta, e)
    End Sub

    ''' <summary>
    ''' Copies the current unit names and capacities into the legend text boxes. It runs on every
    ''' unit combo change and when a capacity box loses focus, so the legend shows the latest edit.
    ''' </summary>
    Sub Leyenda()
        txtUnidadCompra1.Text = CmbUnidadCompra.Text
        txtUnidadVenta1.Text = CmbUnidadVta.Text
        txtCapacidadVenta1.Text = txtCapacidadVta.Text
        txtUnidadVenta2.Text = CmbUnidadVta.Text
        txtCapacidadOperacion1.Text = txtCapacidadBase.Text
        txtUnidadOperacion1.Text = CmbUnidadBase.Text
    End Sub
    Private Sub CmbUnidadBase_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbUnidadBase.SelectedValueChanged
        Leyenda()
    End Sub

    Private Sub CmbUnidadCompra_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbUnidadCompra.SelectedValueChanged
        Leyenda()
    End Sub

    Private Sub CmbUnidadVta_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbUnidadVta.SelectedValueChanged
        Leyenda()
    End Sub

    Private Sub txtCapacidadBase_LostFocus(sender As Object, e As EventArgs) Handles txtCapacidadBase.LostFocus
        Leyenda()
    End Sub

    Private Sub txtCapacidadVta_LostFocus(sender As Object, e As EventArgs) Handles txtCapacidadVta.LostFocus
        Leyenda()
    End Sub

    Private Sub FrameConsultas_Enter(sender As Object, e As EventArgs) Handles FrameConsultas.Enter

    End Sub

    Private Sub btnDimensiones_Click(sender As Object, e As EventArgs) Handles btnDimensiones.Click

        Dim u As New RegistroReparto.Utils
        ' Works on the selected row, not the current cell. With no row selected, it shows the
        ' RENGLON_NO_SEL message and stops.
        If (Grid.SelectedRows.Count = 0) Then
            u.MuestraMensajeAdvertencia(RegistroReparto.Reparto.Helpers.Mensajes.ObtenerMensaje("RENGLON_NO_SEL"), "Error")
            Return
        End If
        Dim Articulo As String = Grid.SelectedRows(0).Cells("ColArticulo").Value
        Dim Nombre As String = Grid.SelectedRows(0).Cells("ColNombre").Value
        ' The dimensions dialog gets the article key, its name and the company id. Using disposes
        ' it once the modal dialog closes.
        Using frmArtDim As New frmArticulosDimensiones(Articulo, Nombre, Glb_Id_Empresa)
            frmArtDim.ShowDialog()
        End Using


    End Sub

End Class
