' Runs the query side of the form for articles without inventory. On load it formats the grid and
' fills two sets of lookup combos: one set for filtering and one for the edit section.
' EstableceSql turns the current filter controls into a single filtered, ordered SELECT. Two pairs
' of helpers switch between browsing (action buttons enabled) and editing (Accept/Cancel and the
' entry controls enabled), so each pair is meant to be toggled together. Reset clears the entry
' area fully, and Reset2 clears only the text fields and status.
Partial Public Class frmArticulosSinInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns are looked up by name, so ColArticulo, Colestatus and ColFum must exist on Grid
    ''' before this runs.
    ''' </summary>
    Private Sub FormateaGrid()
        Me.Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("Colestatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmArticulosSinInv_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The four action buttons go to EvaluarAcciones together with the form's name only when
        ' the trimmed, upper-cased profile type is INCLUYENTE; with any other profile they keep
        ' their designer state.
        If UCase(Trim(calvaTix.NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            calvaTix.VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

        Call FormateaGrid()
        ' Index 1 is the second status entry, and EstableceSql reads this combo's text, so the
        ' default status filter depends on the order of the combo's items.
        CboEstatusConsulta.SelectedIndex = 1
        ' "Codigo" matches none of the named cases in EstableceSql's Select Case, so the initial
        ' ordering falls through to Order By Codigo.
        CboOrden.Text = "Codigo"

        ' Each lookup is loaded twice: with True into the filter combo and with False into the
        ' matching edit combo.
        calvaTix.Conexiones.CargaDivisiones(CboDivisionConsulta, True)
        calvaTix.Conexiones.CargaDivisiones(CmbDivision, False)
        calvaTix.Conexiones.CargaDepartamentos(CboDeptoConsulta, "", True)
        calvaTix.Conexiones.CargaDepartamentos(CmbDepartamento, "", False)
        calvaTix.Conexiones.CargaMarcas(CboMarcasConsulta, "ARTICULOS", True)


        Conexiones.CargaMarcas(CmbMarca, "ARTICULOS", False)


        ' Families are loaded after divisions and departments because the SelectedValue of those
        ' combos is passed in; loading families first would pass values that are not yet set.
        calvaTix.Conexiones.CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        calvaTix.Conexiones.CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        calvaTix.Conexiones.CargaUnidadMedida(CmbUnidadUso, False)

    End Sub

    Private Sub frmArticulosSinInv_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Any error while resizing is skipped, so the grid line still runs even if the first
        ' assignment fails.
        On Error Resume Next

        ' The tab control takes the form height minus the options frame and a 40-pixel margin, and
        ' the grid then takes that minus the query frame and another 40. For example, a 600 form
        ' with an 80 frame gives a 480 tab, and a 100 query frame then leaves a 340 grid.
        SsTab.Height = Me.Height - Me.FrameOpciones.Height - 40
        Grid.Height = Me.SsTab.Height - Me.FrameConsultas.Height - 40
    End Sub

    ''' <summary>
    ''' DesActivaAcciones disables the same seven buttons, so the two must be kept in step when a
    ''' button is added.
    ''' </summary>
    Private Sub ActivaAcciones()
        Me.cmdNuevo.Enabled = True
        Me.cmdModificar.Enabled = True
        Me.cmdConsultar.Enabled = True
        Me.cmdEliminar.Enabled = True
        Me.CmdRefrescar.Enabled = True
        Me.CmdReporte.Enabled = True
        Me.BtnExportarAExcel.Enabled = True
    End Sub

    Private Sub ActivaOpciones()
        Me.CmdAceptar.Enabled = True
        Me.CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        Me.cmdNuevo.Enabled = False
        Me.cmdModificar.Enabled = False
        Me.cmdConsultar.Enabled = False
        Me.cmdEliminar.Enabled = False
        Me.CmdReporte.Enabled = False
        Me.CmdRefrescar.Enabled = False
        Me.BtnExportarAExcel.Enabled = False
    End Sub

    Private Sub DesActivaOpciones()
        Me.CmdAceptar.Enabled = False
        Me.CmdCancela.Enabled = False
    End Sub

    Private Sub ActivaControles()
        Me.TxtArticulo.Enabled = True

        Me.txtCodigoBarra.Enabled = True
        Me.TxtNombreArticulo.Enabled = True

        Me.CmbDivision.Enabled = True
        Me.CmbMarca.Enabled = True

        Me.BtnNuevaDivision.Enabled = True
        Me.CmbDepartamento.Enabled = True
        Me.BtnNuevoDepartamento.Enabled = True
        Me.CmbFamilia.Enabled = True
        Me.BtnNuevaMarca.Enabled = True
        Me.CmbEstatus.Enabled = True
        Me.BtnBuscaMaquinaria.Enabled = True
        Me.txtComentarios.Enabled = True
        Me.CmbUnidadUso.Enabled = True
        Me.txtCapacidad.Enabled = True
        Me.btnbuscar.Enabled = True


        ' When AccionArticulos is 1, the automatic-code box is enabled and pre-checked; otherwise
        ' it is only disabled and keeps whatever checked state it had.
        If NetVariables.AccionArticulos = 1 Then
            Me.chkCodigoAut.Enabled = True
            Me.chkCodigoAut.Checked = True
        Else
            Me.chkCodigoAut.Enabled = False
        End If


    End Sub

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
        Me.BtnNuevaMarca.Enabled = False
        Me.CmbEstatus.Enabled = False
        Me.BtnBuscaMaquinaria.Enabled = False
        Me.txtComentarios.Enabled = False
        Me.CmbUnidadUso.Enabled = False
        Me.txtCapacidad.Enabled = False
        Me.btnbuscar.Enabled = False
        Me.chkCodigoAut.Enabled = False

    End Sub

    ''' <summary>
    ''' Combo selections are cleared with index -1, status goes back to ACTIVO and capacity to 1;
    ''' pictureBox1 is only repainted, not cleared.
    ''' </summary>
    Private Sub Reset()
        Me.TxtArticulo.Text = ""
        Me.TxtNombreArticulo.Text = ""
        Me.CmbDivision.SelectedIndex = -1
        Me.CmbDepartamento.SelectedIndex = -1
        Me.CmbFamilia.SelectedIndex = -1
        Me.CmbEstatus.Text = "ACTIVO"

        Me.TxtId_Maquinaria_R.Text = ""
        Me.TxtMarca_R.Text = ""
        Me.TxtModelo_R.Text = ""
        Me.TxtTipoMaquinaria_R.Text = ""
        Me.TxtSerie_R.Text = ""
        Me.txtComentarios.Text = ""

        Me.TxtCodigo.Text = ""

        pictureBox1.Refresh()
        Me.CmbUnidadUso.SelectedIndex = -1
        Me.txtCapacidad.Text = "1"

    End Sub

    ''' <summary>
    ''' Unlike Reset, this leaves the combo selections, the _R fields, the unit and the capacity
    ''' untouched.
    ''' </summary>
    Private Sub Reset2()
        Me.TxtArticulo.Text = ""
        Me.TxtNombreArticulo.Text = ""
        Me.CmbEstatus.Text = "ACTIVO"
        Me.txtComentarios.Text = ""
        Me.TxtCodigo.Text = ""
    End Sub

    Private Function EstableceSql() As String
        Dim CadenaSql As String = ""

        CadenaSql += "  Select Articulo as CodigoSDK, " & _
                            "  Codigo as Consecutivo, " & _
                            "   a.Nombre, " & _
                             "coalesce(D.nombre,'') " & _
                                " as Division, " & _
                                " A.codigobarra,"
        ' coalesce turns unmatched left joins into empty strings, so an article with no family,
        ' division, department or brand still appears with blanks.
        CadenaSql += " coalesce(De.nombre,'') as Depto, " & _
                             "coalesce(F.nombre,'') as familia , " & _
                            " coalesce(M.Marca,'') as Marca , "
        CadenaSql += " coalesce(A.unidad_operacion,'') as Unidad_Operacion," & _
                             "A.Estatus,A.fum,A.id_usuario "
        ' Articulo and Codigo are selected again under their own names beside the aliased copies,
        ' and Iva, Costo_Compra and Precio_Venta are constants, so every row holds '' or 0 there.
        CadenaSql += " ,A.Articulo, A.Codigo, coalesce(A.unidad_operacion,'') as UnidadVta, '' as Iva, 0 as Costo_Compra, 0 as Precio_Venta, coalesce(A.Comentarios,'') as Comentarios " ' read by GeneraReporteArticulos

        CadenaSql += " From ArticulosSinInv  A "

        CadenaSql += " left join  Familias  F on F.Familia=A.familia "
        ' A division or department name shows only when it matches both the family's value and the
        ' article's own value; if the two differ, the column comes back empty.
        CadenaSql += " left join  Divisiones D on D.division =F.division " & _
                                                "and D.division=a.division "
        CadenaSql += " left join  Deptos  De on De.depto  =F.depto " & _
                                        "and De.depto=a.depto "

        CadenaSql += " left join  Marcas  M on M.Id_Marca  =A.Marca"

        ' A status condition always follows Where, so every later filter can safely begin with
        ' And.
        CadenaSql += " Where "

        If Trim(CboEstatusConsulta.Text) <> "TODOS" And Trim(Me.CboEstatusConsulta.Text).Length > 0 Then
            CadenaSql += " A.Estatus ='" & Trim(Me.CboEstatusConsulta.Text).Replace("'", "''") & "'"

        Else
            CadenaSql += If(Trim(CboEstatusConsulta.Text) = "TODOS", " 1=1 ", " A.Estatus ='ACTIVO' ")
        End If

        ' Blank name or SDK code text adds no filter; otherwise the trimmed text is matched as a
        ' substring with % on both sides.
        If Len(Trim(txtFiltro.Text)) >= 1 Then
            CadenaSql += " And A.Nombre Like ('%" & Trim(txtFiltro.Text).Replace("'", "''") & "%') "
        End If

        If Len(Trim(txtCodigoSDK.Text)) >= 1 Then

            CadenaSql += " And A.articulo like '%" & Trim(txtCodigoSDK.Text).Replace("'", "''") & "%'"
        End If

        ' A SelectedValue of "0" means no filter for that lookup; any other value is trimmed,
        ' quote-doubled and compared exactly.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            CadenaSql += " And A.Familia ='" & Trim(CboFamiliaConsulta.SelectedValue).Replace("'", "''") & "'"
        End If

        If CboDeptoConsulta.SelectedValue <> "0" Then
            CadenaSql += " And a.Depto ='" & Trim(CboDeptoConsulta.SelectedValue).Replace("'", "''") & "'"
        End If

        If CboDivisionConsulta.SelectedValue <> "0" Then
            CadenaSql += " And A.Division ='" & Trim(CboDivisionConsulta.SelectedValue).Replace("'", "''") & "'"
        End If

        If CboMarcasConsulta.SelectedValue <> "0" Then
            CadenaSql += " And A.Marca ='" & Trim(CboMarcasConsulta.SelectedValue).Replace("'", "''") & "'"
        End If

        ' The order text is trimmed and upper-cased before matching, so "Nombre" and "NOMBRE"
        ' behave alike. Division, Depto, Familia and Marca refer to the coalesced aliases, and any
        ' unmatched text sorts by Codigo.
        Select Case Trim(UCase(CboOrden.Text))
            Case "ARTICULO"
                CadenaSql += " Order By Articulo, Nombre, Division "
            Case "NOMBRE"
                CadenaSql += " Order By Nombre, Articulo, Division "
            Case "DIVISION"
                CadenaSql += " Order By Division, Articulo "
            Case "DEPTO"
                CadenaSql += " Order By Depto, Articulo "
            Case "FAMILIA"
                CadenaSql += " Order By Familia, Articulo "
            Case "MARCA"
                CadenaSql += " Order By Marca, Articulo "
            Case Else
                CadenaSql += " Order By Codigo "
        End Select
        Return CadenaSql
    End Function

    ''' <summary>
    ''' Refreshing does not reset the filter controls, so the grid is refilled under whatever
    ''' filters are currently set.
    ''' </summary>
    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        RellenaGrid()
    End Sub
End Class
