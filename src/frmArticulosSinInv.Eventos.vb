' Handles the events of the catalog form for items kept outside inventory. It edits and
' soft-deletes rows of ArticulosSinInv with parameterized SQL on the shared connection
' Glb_cnnServer, fills DtArticulos for a Crystal report and exports the grid to Excel. Lookup
' dialogs are opened modally, and their results are read back after ShowDialog returns, through
' shared variables such as ADivision, AMarca and iId_MaquinariaSel. The family lists depend on
' both division and department, so they are reloaded whenever either combo loses focus. The three
' database helpers catch their own errors: each shows a message box and returns False instead of
' raising.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmArticulosSinInv
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes every editable field from the form controls into the row whose Articulo equals the
    ''' trimmed argument, stamping Fum with the current time and id_usuario with Glb_Usuario. The
    ''' row is matched on Articulo alone. It returns True once ExecuteNonQuery finishes, even when
    ''' no row matched, and False after showing the error.
    ''' </summary>
    Private Function ModificaXMlArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo Errores

        Dim objcmm As SqlClient.SqlCommand
        Dim sSent As String
        Dim aImagen As Byte() = ImageToByteArray(pictureBox1.Image)

        ' The image bytes are kept only while the picture box holds an image; otherwise Nothing
        ' leads to DBNull below, which clears the stored image.
        If Not IsNothing(pictureBox1.Image) Then
            aImagen = ImageToByteArray(pictureBox1.Image)
        Else
            aImagen = Nothing
        End If


        sSent = ""
        sSent += " Update A Set "
        sSent += " Nombre         = @Nombre ,"
        sSent += " Codigo         = @Codigo ,"
        sSent += " CodigoBarra    = @CodigoBarra ,"
        sSent += " division       = @division , "
        sSent += " depto          = @depto ,"
        sSent += " Familia        = @Familia , "
        sSent += " marca          = @marca ,"
        sSent += " Unidad_operacion      = @Unidad_operacion ,"
        sSent += " Capacidad_Operacion      =@Capacidad_Operacion ,"
        sSent += " Comentarios    =@Comentarios,"
        sSent += " Estatus        =@Estatus,"
        sSent += " Id_Maquinaria        =@Id_Maquinaria,"
        sSent += " Fum            =@Fum ,"
        sSent += " id_usuario     =@id_usuario, "
        sSent += " imagen         =@imagen "
        ' This is the UPDATE ... FROM alias form, so A in the first line names the ArticulosSinInv
        ' row that the WHERE clause selects.
        sSent += " From ArticulosSinInv A "
        sSent += " Where Articulo =@Articulo "

        objcmm = New SqlClient.SqlCommand(sSent, Glb_cnnServer)
        objcmm.Parameters.AddWithValue("@Nombre", Trim(TxtNombreArticulo.Text))
        objcmm.Parameters.AddWithValue("@Codigo", Trim(TxtCodigo.Text))
        objcmm.Parameters.AddWithValue("@CodigoBarra", Trim(txtCodigoBarra.Text))
        objcmm.Parameters.AddWithValue("@Division", Trim(CmbDivision.SelectedValue))
        objcmm.Parameters.AddWithValue("@Depto", Trim(CmbDepartamento.SelectedValue))
        objcmm.Parameters.AddWithValue("@Familia", Trim(CmbFamilia.SelectedValue))
        ' When no brand is selected, SelectedValue is Nothing and 0 is sent instead.
        objcmm.Parameters.AddWithValue("@Marca", If(CmbMarca.SelectedValue, 0))
        objcmm.Parameters.AddWithValue("@Unidad_operacion", Trim(CmbUnidadUso.Text))
        ' A blank or all-space capacity sends 0. Any other text is passed as typed and left for
        ' the server to convert: "  " gives 0, "12.5" gives "12.5".
        objcmm.Parameters.AddWithValue("@Capacidad_Operacion", IIf(txtCapacidad.Text.Trim.Length <= 0, 0, txtCapacidad.Text))
        objcmm.Parameters.AddWithValue("@Comentarios", Trim(txtComentarios.Text))
        objcmm.Parameters.AddWithValue("@Estatus", Trim(CmbEstatus.Text))
        ' This is sent untrimmed. It is the empty string when the machine search returned no
        ' selection, because BtnBuscaMaquinaria_Click then blanks this box.
        objcmm.Parameters.AddWithValue("@Id_Maquinaria", TxtId_Maquinaria_R.Text)
        ' The timestamp is sent as a typed datetime, so the server does not convert text.
        objcmm.Parameters.AddWithValue("@Fum", Now)
        objcmm.Parameters.AddWithValue("@Id_usuario", Glb_Usuario)
        ' The parameter is added with an explicit SqlDbType.Image, so the DBNull case still
        ' carries the image column type.
        If IsNothing(aImagen) Then
            objcmm.Parameters.Add("@Imagen", SqlDbType.Image).Value = DBNull.Value
        Else
            objcmm.Parameters.Add("@Imagen", SqlDbType.Image).Value = aImagen
        End If
        objcmm.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        objcmm.ExecuteNonQuery()
        objcmm = Nothing

        ModificaXMlArticulo = True

        Exit Function
Errores:
        ModificaXMlArticulo = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificarXmlArticulo )")
    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting Estatus to 'Eliminado' rather than removing it, limited to
    ''' the current company Glb_Id_Empresa. It returns True even if no row matched, and False after
    ''' showing the error.
    ''' </summary>
    Private Function EliminaXmlArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo Errores

        Dim sSent As String
        Dim objcmm As SqlClient.SqlCommand

        sSent = ""
        sSent += " Update ArticulosSinInv  set Estatus='Eliminado' "
        sSent += " Where Articulo   = @Articulo   "
        sSent += " And   id_empresa = @id_empresa "

        objcmm = New SqlClient.SqlCommand(sSent, Glb_cnnServer)
        objcmm.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        objcmm.Parameters.AddWithValue("@id_empresa", Trim(Glb_Id_Empresa))
        objcmm.ExecuteNonQuery()
        objcmm = Nothing

        EliminaXmlArticulo = True
        Exit Function

Errores:
        EliminaXmlArticulo = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaXmlArticulo )")
    End Function

    ''' <summary>
    ''' Exports exactly what Grid currently shows, after a yes/no confirmation, with a wait cursor
    ''' while Exporta_a_Excel runs.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Actions 1, 2 and 4 to 7 announce the cancellation before resetting; action 3 resets silently
    ''' with the same steps. Any other value skips the reset, but the action is still cleared and
    ''' the title is still restored.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click

        Select Case AccionArticulos
            Case 1, 2, 4, 5, 6, 7

                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Call Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()

            Case 3

                Call Reset()
                SsTab.SelectedTab = Catalogo
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()

        End Select

        ' AccionArticulos goes back to 0 on every path.
        AccionArticulos = 0
        Me.Text = My.Application.Info.ProductName & " ( Catalogo de Articulos ) "

    End Sub

    ''' <summary>
    ''' Calls Reset before closing, so the form's state is cleared on exit as it is on cancel.
    ''' </summary>
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Call Reset()
        Me.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, refills DtArticulos. The report is loaded and shown only when
    ''' GeneraReporteArticulos returns True, which means at least one row was read.
    ''' </summary>
    Private Sub CmdReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporte.Click

        If MsgBox("Deseas Generar El Reporte del Catalogo de Articulos : ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Catalogo de Articulos") = MsgBoxResult.Yes Then
            If GeneraReporteArticulos() Then
                Dim mFrmReporte As New FrmReporte
                Dim sFiltro As String
                ' The filter caption reports the status currently chosen in CboEstatusConsulta.
                sFiltro = "Reporte del Catalogo de Articulos ( Estatus : " & Trim(CboEstatusConsulta.Text) & ") "

                NombreReporteCrystal = "rptArticulos.rpt"

                Reporte.Load(GlbXmlRutaAccesoReportes & "\" & NombreReporteCrystal)
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(Glb_Id_Empresa) & "'"
                ' Formula text must be a Crystal string literal, so the address is wrapped in
                ' single quotes and each embedded quote is doubled: D'Este becomes 'D''Este'.
                Reporte.DataDefinition.FormulaFields("DetallesEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("Filtro").Text = "'" & Trim(sFiltro) & "'"
                ' DtArticulos was just refilled by GeneraReporteArticulos, so the report shows the
                ' current query result.
                Reporte.SetDataSource(DtArticulos)
                mFrmReporte.Text = "Reporte General del Catalogo de Articulos"
                mFrmReporte.Visor.ReportSource = Reporte
                mFrmReporte.WindowState = FormWindowState.Maximized
                mFrmReporte.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the query built by EstableceSql and copies each row into DtArticulos, trimming text and
    ''' formatting the two money columns, while Contador counts the rows. The function returns True
    ''' only when the reader had rows. An empty result leaves DtArticulos empty and returns False,
    ''' so no report opens.
    ''' </summary>
    Private Function GeneraReporteArticulos() As Boolean
        On Error GoTo Errores

        Dim cmmConsulta As SqlClient.SqlCommand
        Dim drConsulta As SqlClient.SqlDataReader
        Dim sSent As String

        sSent = EstableceSql()

        ' The result is set to False before the query runs, so the no-rows path falls through as
        ' False.
        GeneraReporteArticulos = False

        cmmConsulta = New SqlClient.SqlCommand(sSent, Glb_cnnServer)
        drConsulta = cmmConsulta.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        Contador = 0
        ' Old rows are cleared so that repeated reports do not pile up.
        DtArticulos.Rows.Clear()

        If drConsulta.HasRows Then

            Do While drConsulta.Read = True

                RowTemp = DtArticulos.NewRow

                RowTemp.Item("Articulo") = Trim(drConsulta.Item("Articulo"))
                RowTemp.Item("Nombre") = Trim(drConsulta.Item("Nombre"))
                RowTemp.Item("Codigo") = Trim(drConsulta.Item("Codigo"))
                RowTemp.Item("Division") = Trim(drConsulta.Item("Division"))
                RowTemp.Item("Depto") = Trim(drConsulta.Item("Depto"))
                RowTemp.Item("UnidadVta") = Trim(drConsulta.Item("UnidadVta"))
                RowTemp.Item("Marca") = Trim(drConsulta.Item("Marca"))
                ' FormatNumber uses the default two decimals and the regional settings: with en-US
                ' settings, 1234.5 becomes "1,234.50".
                RowTemp.Item("Costo_Compra") = FormatNumber(drConsulta.Item("Costo_Compra"))
                RowTemp.Item("Precio_Venta") = FormatNumber(drConsulta.Item("Precio_Venta"))
                RowTemp.Item("Iva") = Trim(drConsulta.Item("Iva"))
                RowTemp.Item("Comentarios") = Trim(drConsulta.Item("Comentarios"))
                RowTemp.Item("Estatus") = Trim(drConsulta.Item("Estatus"))

                DtArticulos.Rows.Add(RowTemp)

                Contador = Contador + 1

            Loop

            GeneraReporteArticulos = True

        End If

        Me.Cursor = Cursors.Default
        drConsulta.Close()
        cmmConsulta = Nothing
        drConsulta = Nothing


        Exit Function
' The reader is closed on failure too, because an open reader blocks further commands on the same
' SqlConnection unless multiple active result sets is enabled.
Errores:
        Me.Cursor = Cursors.Default
        If Not IsNothing(drConsulta) Then drConsulta.Close()
        cmmConsulta = Nothing
        drConsulta = Nothing

        GeneraReporteArticulos = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteArticulos )")
    End Function

    ''' <summary>
    ''' Marks Enter (character 13) as handled, so the key press goes no further.
    ''' </summary>
    Private Sub txtArticuloConsulta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' After the dialog closes, the division list is reloaded and the entry matching the text in
    ''' ADivision is shown.
    ''' </summary>
    Private Sub BtnNuevaDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevaDivision.Click
        frmNuevaDivision.ShowDialog()
        CargaDivisiones(CmbDivision, False)
        CmbDivision.Text = Trim(ADivision)
    End Sub

    ''' <summary>
    ''' Same pattern as for divisions: the departments are reloaded and ADepartamento's text is
    ''' selected.
    ''' </summary>
    Private Sub BtnNuevoDepartamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevoDepartamento.Click
        frmNuevoDepartamento.ShowDialog()
        Call CargaDepartamentos(CmbDepartamento, "", False)
        CmbDepartamento.Text = Trim(ADepartamento)
    End Sub

    ''' <summary>
    ''' Opens frmNuevaFamila, reloads the families filtered by the current division and department,
    ''' and then sets the text from AMarca.
    ''' </summary>
    Private Sub BtnNuevaMarca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevaMarca.Click
        frmNuevaFamila.ShowDialog()
        CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        CmbFamilia.Text = Trim(AMarca)
    End Sub

    ''' <summary>
    ''' The families for the query combo are reloaded only when both the division list and the
    ''' department list have items.
    ''' </summary>
    Private Sub CboDivisionConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDivisionConsulta.LostFocus
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If
    End Sub

    ''' <summary>
    ''' On the edit side, the chosen division and the first family after the reload are also
    ''' recorded in ADivision and AFamilia; both are blanked when either list is empty.
    ''' </summary>
    Private Sub CmbDivision_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDivision.LostFocus
        If CmbDivision.Items.Count > 0 And CmbDepartamento.Items.Count > 0 Then
            ADivision = Trim(CmbDivision.SelectedValue)
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
            AFamilia = CmbFamilia.SelectedValue
        Else
            ADivision = ""
            AFamilia = ""
        End If
    End Sub

    ''' <summary>
    ''' Unlike the division handler, AFamilia is refreshed from CmbFamilia even when the lists are
    ''' empty.
    ''' </summary>
    Private Sub CmbDepartamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartamento.LostFocus
        If CmbDivision.Items.Count > 0 And CmbDepartamento.Items.Count > 0 Then
            ADepartamento = CmbDepartamento.SelectedValue
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        End If
        AFamilia = CmbFamilia.SelectedValue
    End Sub

    Private Sub CboDeptoConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDeptoConsulta.LostFocus
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If
    End Sub


    ''' <summary>
    ''' The chosen JPG becomes the image that ModificaXMlArticulo turns into bytes for the imagen
    ''' column; stretching changes only how it is shown.
    ''' </summary>
    Private Sub btnbuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuscar.Click
        Dim opf As OpenFileDialog = New OpenFileDialog()
        opf.Filter = "Archivo JPG|*.jpg"
        If opf.ShowDialog() = DialogResult.OK Then
            pictureBox1.Image = System.Drawing.Image.FromFile(opf.FileName)
            pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        End If
        opf.Dispose()
    End Sub

    ''' <summary>
    ''' txtTipo is set to "ARTICULOS" before the dialog opens. The brands of that type are then
    ''' reloaded, and SeleccionaMarcaNueva picks the new one.
    ''' </summary>
    Private Sub btnNvaMarca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNvaMarca.Click
        frmNuevaMarca.txtTipo.Text = "ARTICULOS" : frmNuevaMarca.ShowDialog()
        CargaMarcas(CmbMarca, "ARTICULOS", False)
        SeleccionaMarcaNueva(CmbMarca)
    End Sub

    ''' <summary>
    ''' When checked, the article key is typed by hand in an empty box. When unchecked, the key is
    ''' copied from TxtCodigo and the box is locked.
    ''' </summary>
    Private Sub chkCodigoAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCodigoAut.Click
        If chkCodigoAut.Checked Then
            TxtArticulo.Enabled = True
            TxtArticulo.Text = ""
            TxtArticulo.Focus()
        Else
            TxtArticulo.Enabled = False
            TxtArticulo.Text = TxtCodigo.Text
        End If
    End Sub

    ''' <summary>
    ''' Header clicks arrive with RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

        Dim rowIndex As Integer = e.RowIndex
        If rowIndex < 0 Then
            Exit Sub
        End If

        Dim sArticulo As String = CStr(Grid.Rows(rowIndex).Cells("ColArticulo").Value)
        Dim sDesc As String = CStr(Grid.Rows(rowIndex).Cells("ColNombre").Value)


        ' Only the Aplicaciones button column (named ColDependencia) opens the dialog, compared
        ' without case or surrounding spaces.
        If Grid.Columns(e.ColumnIndex).Name.Trim.ToUpper = "COLDEPENDENCIA" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then

            ' The labels are filled before ShowDialog, so the dialog opens on the clicked article.
            frmAplicacionArtMaq.lblArticulo.Text = sArticulo
            frmAplicacionArtMaq.lblDescripcion.Text = sDesc
            frmAplicacionArtMaq.ShowDialog()


        End If
    End Sub

    Private Sub CmbUnidadUso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnidadUso.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets any failure in the dialog or in the copies pass silently. An
    ''' iId_MaquinariaSel of 0 means no machine was chosen and leaves the id blank, while brand,
    ''' model, serial and type are copied in either case.
    ''' </summary>
    Private Sub BtnBuscaMaquinaria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscaMaquinaria.Click
        On Error Resume Next
        frmSelMaquinaria.TxtEstatusTaller.Text = "TODOS"
        frmSelMaquinaria.ShowDialog()
        If iId_MaquinariaSel = 0 Then
            TxtId_Maquinaria_R.Text = ""
        Else
            TxtId_Maquinaria_R.Text = iId_MaquinariaSel
        End If
        TxtMarca_R.Text = sMarca
        TxtModelo_R.Text = sModelo
        TxtSerie_R.Text = sSerieMaquinaria
        TxtTipoMaquinaria_R.Text = sTipoMaquinaria
        TxtId_Maquinaria_R.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as BtnBuscaMaquinaria_Click, but it fills the machine filter fields on the query
    ''' side.
    ''' </summary>
    Private Sub btnBuscaMaqConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscaMaqConsulta.Click
        On Error Resume Next
        frmSelMaquinaria.TxtEstatusTaller.Text = "TODOS"
        frmSelMaquinaria.ShowDialog()
        If iId_MaquinariaSel = 0 Then
            txtIdMaqConsulta.Text = ""
        Else
            txtIdMaqConsulta.Text = iId_MaquinariaSel
        End If
        txtMarcaMaqConsulta.Text = sMarca
        txtModeloMaqConsulta.Text = sModelo
        txtSerieMaqConsulta.Text = sSerieMaquinaria
        txtTipoMaqConsulta.Text = sTipoMaquinaria
        txtIdMaqConsulta.Focus()
    End Sub
End Class
