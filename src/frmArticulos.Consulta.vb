' Lists articles from alm.Articulos in Grid according to the query filters, and switches the edit
' tab into new, modify or view mode. Load fills every lookup combo and sets the defaults.
' EstableceSql turns the filter controls into one SQL string, which RellenaGrid runs over
' Glb_cnnServer to rebuild the grid. The New, Modify and Consult handlers store 1, 2 or 3 in
' AccionArticulos before calling ActivaControles, which reads it. Each of them disables the action
' buttons and enables Aceptar/Cancela, so the list and the editor are not used at the same time.
Imports System.Data.SqlClient
Partial Public Class frmArticulos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns are looked up by their designer names, so renaming a grid column means changing
    ''' these strings as well.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns.Item("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("Colestatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns.Item("ColcClaveProdServ").DefaultCellStyle.BackColor = Color.Bisque
        Grid.Columns.Item("Colc_ClaveUnidad").DefaultCellStyle.BackColor = Color.Bisque

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Runs once when the form opens. Combos are filled before anything reads their SelectedValue.
    ''' </summary>
    Private Sub frmArticulos_Load(ByVal sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Button permissions are applied only for the "INCLUYENTE" profile, compared trimmed and
        ' upper-cased; other profiles keep the designer's enabled states.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name, Me.cmdNuevo, Me.cmdModificar, Me.cmdConsultar, Me.cmdEliminar)
        End If

        Call btnMostrar(Me.CmdRefrescar)

        Call FormateaGrid()

        ' Index 1 selects the second status item. If the status text were left empty, EstableceSql
        ' would still filter on ACTIVO.
        Me.CboEstatusConsulta.SelectedIndex = 1
        ' "Codigo" matches no named case in EstableceSql's ORDER BY switch, so it falls to Case
        ' Else and sorts by Codigo.
        Me.CboOrden.Text = "Codigo"

        Call CargaDivisiones(Me.CboDivisionConsulta, True)
        Call CargaDivisiones(Me.CmbDivision, False)

        Call CargaDepartamentos(Me.CboDeptoConsulta, "", True)
        Call CargaDepartamentos(Me.CmbDepartamento, "", False)

        Call CargaMarcas(Me.CboMarcasConsulta, "ARTICULOS", True)
        Call CargaMarcas(Me.CmbMarca, "ARTICULOS", False)

        ' CargaFamilias takes the division and department already selected, so it has to run after
        ' CargaDivisiones and CargaDepartamentos above.
        Call CargaFamilias(Me.CboFamiliaConsulta, Me.CboDivisionConsulta.SelectedValue, Me.CboDeptoConsulta.SelectedValue, True)
        Call CargaFamilias(Me.CmbFamilia, Me.CmbDivision.SelectedValue, Me.CmbDepartamento.SelectedValue, False)

        Call CargaUnidadMedida(Me.cboFiltroUnidadVenta, True)
        Call CargaUnidadMedida(Me.cboFiltroUnidadCompra, True)
        Call CargaUnidadMedida(Me.CmbUnidadVta, False)
        Call CargaUnidadMedida(Me.CmbUnidadCompra, False)
        Call CargaUnidadMedida(Me.CmbUnidadBase, False)

        ' These are default tax values for new entries; Reset sets them back to 16 and 8.
        Me.CmbIva.Value = 16 'Valor Predeterminado.
        Me.cmbIvaFron.Value = 8 ' Valor Predeterminado

    End Sub
    ''' <summary>
    ''' The tab fills the form height left by the options frame, and the grid fills the tab height
    ''' left by the filter frame, each less a 40-pixel margin. Example: form 600, FrameOpciones 100
    ''' gives SsTab 460; FrameConsultas 120 then gives Grid 300. On Error Resume Next means a failed
    ''' assignment does not stop the method.
    ''' </summary>
    Private Sub frmArticulos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        Me.SsTab.Height = Me.Height - Me.FrameOpciones.Height - 40
        Me.Grid.Height = Me.SsTab.Height - Me.FrameConsultas.Height - 40

    End Sub

    ''' <summary>
    ''' Re-enables the seven list-mode buttons that DesActivaAcciones turns off.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True
        CmdReporte.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub

    ''' <summary>
    ''' Aceptar and Cancela are the only way out of an edit or view session, so every mode handler
    ''' enables them.
    ''' </summary>
    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        CmdReporte.Enabled = False
        CmdRefrescar.Enabled = False
        BtnExportarAExcel.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the editor fields. AccionArticulos must already be set: in new mode (1) the
    ''' automatic-code box is enabled and checked, and in any other mode it is locked.
    ''' </summary>
    Private Sub ActivaControles()
        Me.TxtArticulo.Enabled = True
        Me.txtCodigoBarra.Enabled = True
        Me.TxtNombreArticulo.Enabled = True
        Me.CmbDivision.Enabled = True
        Me.BtnNuevaMarca.Enabled = True
        Me.CmbMarca.Enabled = True
        Me.BtnNuevaDivision.Enabled = True
        Me.CmbDepartamento.Enabled = True
        Me.BtnNuevoDepartamento.Enabled = True
        Me.CmbFamilia.Enabled = True
        Me.CmbEstatus.Enabled = True
        Me.txtComentarios.Enabled = True
        Me.CmbIva.Enabled = True
        Me.chkEsInventariable.Enabled = True
        Me.chkEsKIT.Enabled = True
        Me.CmbUnidadVta.Enabled = True
        Me.CmbUnidadCompra.Enabled = True
        Me.CmbUnidadBase.Enabled = True
        Me.txtGenerico1.Enabled = True
        Me.txtGenerico2.Enabled = True
        Me.txtCodigoProveedor.Enabled = True
        Me.txtCapacidadVta.Enabled = True
        Me.txtPesoUVta.Enabled = True
        Me.txtCapacidadBase.Enabled = True
        Me.btnbuscar.Enabled = True
        If AccionArticulos = 1 Then 'Nuevo
            Me.chkCodigoAut.Enabled = True
            Me.chkCodigoAut.Checked = True
        Else
            Me.chkCodigoAut.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Locks the editor fields for read-only viewing. The automatic-code box is locked whatever the
    ''' mode.
    ''' </summary>
    Private Sub DesActivaControles()
        Me.TxtArticulo.Enabled = False
        Me.txtCodigoBarra.Enabled = False
        Me.TxtNombreArticulo.Enabled = False
        Me.CmbMarca.Enabled = False
        Me.CmbDivision.Enabled = False
        Me.BtnNuevaDivision.Enabled = False
        Me.CmbDepartamento.Enabled = False
        Me.BtnNuevoDepartamento.Enabled = False
        Me.CmbFamilia.Enabled = False
        Me.CmbEstatus.Enabled = False
        Me.txtComentarios.Enabled = False
        Me.CmbIva.Enabled = False
        Me.chkEsInventariable.Enabled = False
        Me.chkEsKIT.Enabled = False
        Me.CmbUnidadVta.Enabled = False
        Me.CmbUnidadBase.Enabled = False
        Me.CmbUnidadCompra.Enabled = False
        Me.txtGenerico1.Enabled = False
        Me.txtGenerico2.Enabled = False
        Me.txtCodigoProveedor.Enabled = False
        Me.txtCapacidadVta.Enabled = False
        Me.txtCapacidadBase.Enabled = False
        Me.txtPesoUVta.Enabled = False
        Me.btnbuscar.Enabled = False
        Me.chkCodigoAut.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the editor for a new article. Division, department, family and all three units are
    ''' deselected (index -1), and both capacities go back to 1.
    ''' </summary>
    Private Sub Reset()
        Me.TxtArticulo.Text = ""
        Me.TxtNombreArticulo.Text = ""
        Me.CmbDivision.SelectedIndex = -1
        Me.CmbDepartamento.SelectedIndex = -1
        Me.CmbFamilia.SelectedIndex = -1
        Me.CmbEstatus.Text = "ACTIVO"
        Me.chkEsInventariable.Checked = True
        Me.txtComentarios.Text = ""
        Me.TxtCodigo.Text = ""
        Me.CmbIva.Value = "16"
        Me.cmbIvaFron.Value = "8"
        Me.pictureBox1.Refresh()
        Me.txtGenerico1.Text = ""
        Me.txtGenerico2.Text = ""
        Me.CmbUnidadVta.SelectedIndex = -1
        Me.CmbUnidadCompra.SelectedIndex = -1
        Me.CmbUnidadBase.SelectedIndex = -1
        Me.txtCapacidadVta.Text = "1"
        Me.txtCapacidadBase.Text = "1"
        ' CDec("0") is converted back to text when it is assigned, so the box shows "0".
        Me.txtPesoUVta.Text = CDec("0")
    End Sub

    ''' <summary>
    ''' A lighter clear than Reset. The division, department, family and unit selections, the
    ''' capacities and cmbIvaFron are kept.
    ''' </summary>
    Private Sub Reset2()
        Me.TxtArticulo.Text = ""
        Me.TxtNombreArticulo.Text = ""
        Me.CmbEstatus.Text = "ACTIVO"
        Me.txtComentarios.Text = ""
        Me.TxtCodigo.Text = ""
        Me.CmbIva.Value = "16"
        Me.txtGenerico1.Text = ""
        Me.txtGenerico2.Text = ""
    End Sub

    ''' <summary>
    ''' The function name serves as the accumulator for the SQL text. The first fixed part selects
    ''' the columns and joins, then each non-empty filter appends an And clause, and the ORDER BY is
    ''' added last.
    ''' </summary>
    Private Function EstableceSql() As String
        EstableceSql = ""
        EstableceSql = EstableceSql + "  Select Articulo as CodigoSDK, " +
                                  "  Codigo as Consecutivo, " +
                                  "a.Nombre, " +
                                  "coalesce(D.nombre,'')  as Division, " +
                                  " A.codigobarra,A.CodigoProveedor,Coalesce(A.c_ClaveProdServ,'') as c_ClaveProdServ,"
        EstableceSql = EstableceSql + " coalesce(De.nombre,'') as Depto, " +
                                 "coalesce(F.nombre,'') as familia , " +
                                 " coalesce(M.Marca,'') as Marca , " +
                                 "coalesce(A.Arancel,'') as Arancel, " +
                                 "   coalesce(A.UnidadVta,'') as UnidadVta,coalesce(A.UnidadVta,'') as PesodVta,coalesce(A.c_ClaveUnidad,'') as c_ClaveUnidad, " +
                                 "      A.Iva,     " +
                                 "      A.Estatus, " +
                                 "      A.fum,     " +
                                 "      A.id_usuario  ,A.Inventariable ,  "
        EstableceSql = EstableceSql + " A.Articulo, A.Codigo, 0 as Costo_Compra, 0 as Precio_Venta, coalesce(A.Comentarios,'') as Comentarios, " ' read by GeneraReporteArticulos
        ' Correlated subquery that counts the article's active (estatus=1) rows in
        ' Aplicaciones_Art_Maq for the current company, Glb_Id_Empresa. RellenaGrid shows the
        ' count with " ..." appended.
        EstableceSql = EstableceSql + " (Select  COUNT(Id_Aplicacion) from Aplicaciones_Art_Maq "
        EstableceSql = EstableceSql + " where id_empresa = '" + Glb_Id_Empresa + "' and estatus=1 and Articulo = A.Articulo ) as NumAplicaciones, "
        EstableceSql = EstableceSql + " coalesce(A.unidadvta,'') as unidad_venta,coalesce(A.capacidad_vta,0) as capacidad_vta,coalesce(A.peso_uvta,0) as peso_uvta,"
        EstableceSql = EstableceSql + " coalesce(A.unidad_operacion,'') as unidad_operacion,coalesce(A.capacidad_operacion,0) as capacidad_operacion "
        EstableceSql = EstableceSql + " From alm.Articulos  A "
        ' The joins are left joins, so an article with no division, department, family or brand
        ' still appears; the coalesce turns the missing name into '', and RellenaGrid paints that
        ' cell salmon.
        EstableceSql = EstableceSql + " left join  alm.Familias  F on F.Familia=A.familia and F.Division= A.Division and F.depto=A.depto"
        EstableceSql = EstableceSql + " left join  alm.Divisiones D on D.division=a.division "
        EstableceSql = EstableceSql + " left join  alm.Departamentos  De on De.depto=a.depto "
        EstableceSql = EstableceSql + " left join  Marcas  M on  M.Id_Marca  =A.Marca"
        ' This always-present condition lets every optional filter below start with "And" without
        ' tracking whether it is the first.
        EstableceSql = EstableceSql + " Where A.Articulo<>''"

        If Trim(Me.CboEstatusConsulta.Text) <> "TODOS" And Trim(Me.CboEstatusConsulta.Text).Length > 0 Then
            EstableceSql = EstableceSql + " and  A.Estatus ='" & Replace(Trim(Me.CboEstatusConsulta.Text), "'", "''") & "'"
        ElseIf Trim(Me.CboEstatusConsulta.Text).Length = 0 Then
            EstableceSql = EstableceSql + " and A.Estatus ='ACTIVO' "
        End If


        ' Name matches anywhere (%text%), while barcode below matches only as a prefix (text%).
        If Len(Trim(Me.txtFiltro.Text)) >= 1 Then
            EstableceSql = EstableceSql + " And A.Nombre Like ('%" & Replace(Trim(Me.txtFiltro.Text), "'", "''") & "%') "
        End If

        If Len(Trim(Me.TxtCodigoBarConsulta.Text)) >= 1 Then
            EstableceSql = EstableceSql + " And A.codigobarra Like ('" & Replace(Trim(Me.TxtCodigoBarConsulta.Text), "'", "''") & "%')"
        End If

        ' No wildcards are added here, so "12" matches only code 12. A user-typed pattern such as
        ' "1%" would match every code starting with 1.
        If Len(Trim(Me.TxtCodigoInternoConsulta.Text)) >= 1 Then
            EstableceSql = EstableceSql + " And A.Codigo Like '" & Replace(Trim(Me.TxtCodigoInternoConsulta.Text), "'", "''") & "'"
        End If

        If Len(Trim(Me.txtCodigoSDK.Text)) >= 1 Then
            EstableceSql = EstableceSql + " And A.articulo like '%" & Replace(Trim(Me.txtCodigoSDK.Text), "'", "''") & "%'"
        End If

        If Len(Trim(Me.txtCodigoProveedorConsulta.Text)) >= 1 Then
            EstableceSql = EstableceSql + " And A.CodigoProveedor like '%" & Replace(Trim(Me.txtCodigoProveedorConsulta.Text), "'", "''") & "%'"
        End If

        ' A SelectedValue of "0" on a consultation combo means no filter for that field.
        If Me.CboFamiliaConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And A.Familia ='" & Replace(Trim(Me.CboFamiliaConsulta.SelectedValue), "'", "''") & "'"
        End If

        If Me.CboDeptoConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And a.Depto ='" & Replace(Trim(Me.CboDeptoConsulta.SelectedValue), "'", "''") & "'"
        End If

        If Me.CboDivisionConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And A.Division ='" & Replace(Trim(Me.CboDivisionConsulta.SelectedValue), "'", "''") & "'"
        End If

        If Me.CboMarcasConsulta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And A.Marca ='" & Replace(Trim(Me.CboMarcasConsulta.SelectedValue), "'", "''") & "'"
        End If
        ' The inventory filter applies only when exactly one of the two boxes is checked. With
        ' both checked or neither checked, both kinds are listed.
        If Me.ChkInventariable.Checked = False And Me.ChkSinInv.Checked = True Then
            EstableceSql = EstableceSql + " And A.INVENTARIABLE =0"
        End If
        If Me.ChkInventariable.Checked = True And Me.ChkSinInv.Checked = False Then
            EstableceSql = EstableceSql + " And A.INVENTARIABLE =1"
        End If

        ' SelectedValue decides whether to filter, but the comparison uses the combo's display
        ' Text, against unidad_empaque here and unidadvta below.
        If Me.cboFiltroUnidadCompra.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And A.unidad_empaque ='" & Replace(Trim(Me.cboFiltroUnidadCompra.Text), "'", "''") & "'"
        End If

        If Me.cboFiltroUnidadVenta.SelectedValue <> "0" Then
            EstableceSql = EstableceSql + " And A.unidadvta ='" & Replace(Trim(Me.cboFiltroUnidadVenta.Text), "'", "''") & "'"

        End If

        ' The sort choice is matched trimmed and upper-cased. Any text not listed, including the
        ' default "Codigo", sorts by Codigo.
        Select Case Trim(UCase(Me.CboOrden.Text))
            Case "ARTICULO"
                EstableceSql = EstableceSql + " Order By Articulo, Nombre, Division "
            Case "NOMBRE"
                EstableceSql = EstableceSql + " Order By Nombre, Articulo, Division "
            Case "DIVISION"
                EstableceSql = EstableceSql + " Order By Division, Articulo "
            Case "DEPTO"
                EstableceSql = EstableceSql + " Order By Depto, Articulo "
            Case "FAMILIA"
                EstableceSql = EstableceSql + " Order By Familia, Articulo "
            Case "MARCA"
                EstableceSql = EstableceSql + " Order By Marca, Articulo "
            Case Else
                EstableceSql = EstableceSql + " Order By Codigo "
        End Select

    End Function

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from EstableceSql. It adds one row per record in column order, colours
    ''' status and missing classifications, then adds a yellow blank row at the end and shows the
    ''' count in the title. On any error it jumps to L0.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0

        Dim Cmd As New SqlCommand(EstableceSql(), Glb_cnnServer)
        Dim Dr As SqlDataReader
        Dr = Cmd.ExecuteReader

        ' Contador counts the rows added. Both the title and the progress bar depend on it.
        Contador = 0

        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        Barra.Value = 0

        If Dr.HasRows = True Then
            While Dr.Read()
                Barra.Value = Contador
                ' The values are positional, so their order must match the grid's column order
                ' exactly. Fum is formatted as day/month/year with 24-hour time.
                Grid.Rows.Add(Trim(Dr!CodigoSDK), Trim(Dr!Consecutivo), Trim(Dr!codigobarra), Trim(Dr!codigoproveedor), Trim(Dr!c_ClaveProdServ),
                              Trim(Dr!NumAplicaciones) & " ...", Trim(Dr!Nombre),
                              Trim(Dr!UnidadVta), Trim(Dr!c_ClaveUnidad), Trim(Dr!Division), Trim(Dr!Depto), Trim(Dr!Familia),
                              Trim(Dr!Marca), Trim(Dr!Iva), Trim(Dr!Estatus),
                              Format(Dr!Fum, "dd/MM/yyyy HH:mm:ss"), Trim(Dr!id_Usuario), Trim(Dr!unidad_venta), Trim(Dr!capacidad_vta), Trim(Dr!peso_uvta), Trim(Dr!unidad_operacion), Trim(Dr!capacidad_operacion))

                ' The first cell is coloured by priority: any status other than ACTIVO gives pink,
                ' otherwise inventariable=1 gives chartreuse, otherwise pale goldenrod.
                If Trim(Dr!Estatus) <> "ACTIVO" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells(0).Style.BackColor = Color.LightPink
                ElseIf Trim(Dr!Inventariable) = 1 Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells(0).Style.BackColor = Color.Chartreuse
                Else
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells(0).Style.BackColor = Color.PaleGoldenrod
                End If

                If Trim(Dr!Division) = "" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColDivision").Style.BackColor = Color.Salmon
                End If
                If Trim(Dr!Depto) = "" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColDepto").Style.BackColor = Color.Salmon
                End If
                If Trim(Dr!Familia) = "" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColFamilia").Style.BackColor = Color.Salmon
                End If
                If Trim(Dr!Marca) = "" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColMarca").Style.BackColor = Color.Salmon
                End If

                Contador = Contador + 1
                ' The total row count is not known while reading, so Maximum grows with each row.
                ' It is raised before Value because a ProgressBar rejects a Value above its
                ' Maximum. Example: after three rows, Maximum and Value are both 3.
                Me.Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1
            End While
        End If

        Me.Cursor = Cursors.Default
        ' This blank yellow row is always last. That is why the Modify and Consult handlers treat
        ' a grid with one row or fewer as having no article to pick.
        Me.Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "")

        Me.Grid.Rows.Item(Grid.Rows.Count - 1). _
                         DefaultCellStyle.BackColor = Color.Yellow

        Me.Barra.Value = Me.Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " (" & Contador & ") Articulos Encontrados "

        ' The reader is closed because a SqlConnection without MARS cannot run another command
        ' while a reader is open on it.
        Dr.Close()
        Dr = Nothing
        Cmd = Nothing

        Exit Sub

' The reader may be Nothing or still open, depending on where the failure happened, so it is
' checked before closing. The cursor is reset and the error text is shown.
L0:
        Me.Cursor = Cursors.Default
        Cmd = Nothing
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Dr = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub
    ''' <summary>
    ''' Mode 1 has to be stored before ActivaControles so that the automatic-code box comes up
    ''' enabled and checked. Reset runs after the controls are unlocked.
    ''' </summary>
    Private Sub CmdNuevo_Click(ByVal sender As System.Object, e As EventArgs) Handles cmdNuevo.Click

        AccionArticulos = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Call Reset()

        Me.SsTab.SelectedTab = Generales
        Call CargaDivisiones(Me.CmbDivision, False)
        Me.CmbEstatus.Text = "ACTIVO"
        ' The next article number is zero-padded to six digits, and TxtCodigo receives its integer
        ' form. Example: 42 gives "000042" and "42".
        Me.TxtArticulo.Text = String.Format("{0:000000}", SiguienteArticulo(Nothing))
        Me.TxtCodigo.Text = CInt(Me.TxtArticulo.Text)
        TxtArticulo.Focus()

        Me.Text = My.Application.Info.ProductName & " ( Nuevo Articulo )"

    End Sub

    ''' <summary>
    ''' Loads the selected row's article into the editor for changes. If TraerDatosArticulo returns
    ''' False, the mode buttons are left untouched.
    ''' </summary>
    Private Sub CmdModificar_Click(ByVal sender As System.Object, e As EventArgs) Handles cmdModificar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        ' Mode 2 makes ActivaControles lock the automatic-code box.
        AccionArticulos = 2
        CodArticulo = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString

        If TraerDatosArticulo(CodArticulo) = True Then
            ActivaControles()
            ' ActivaControles has just re-enabled the article key, so it is locked again here to
            ' keep the key from being edited.
            Me.TxtArticulo.Enabled = False
            Me.SsTab.SelectedTab = Generales
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Articulo )"
        Else
            MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", vbCritical, "Articulo no Localizado")
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected article read-only with mode 3. Aceptar and Cancela are still enabled so
    ''' the user can leave the view.
    ''' </summary>
    Private Sub CmdConsultar_Click(ByVal sender As System.Object, e As EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        AccionArticulos = 3
        CodArticulo = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString

        If TraerDatosArticulo(CodArticulo) = True Then
            DesActivaControles()
            Me.SsTab.SelectedTab = Generales
            ActivaOpciones()
            DesActivaAcciones()
            Me.Text = My.Application.Info.ProductName & " ( Consultando Articulo )"
        Else
            MsgBox("El Articulo Seleccionado No Ha Sido Localizado, Refresca Los Datos e Intenta de Nuevo la Funcion", vbCritical, "Articulo no Localizado")
        End If

    End Sub

End Class
