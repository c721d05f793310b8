''' <summary>
''' Maintains the catalogue of article families in alm.Familias: it lists them in a filtered grid
''' and adds, edits, views or deletes one record through the side data panel. The New, Modify,
''' Consult and Delete buttons set the shared mode flag AccionFamilias, and that flag decides what
''' Aceptar does; only Cancel and Exit reset it to 0. Modify, Consult and Delete take the key from
''' the current grid row, load the record with TraerDatos, and lock the action buttons until Aceptar
''' or Cancel restores them. EstableceSql builds one filtered query that both the grid refresh and
''' the Crystal report use. Every statement runs on the shared connection Glb_cnnServer, which must
''' already be open when a command executes.
''' </summary>
Public Class frmAbcFamilias
    ''' <summary>
    ''' Division, Depto and Familia hold the key read from the current grid row by the Modify,
    ''' Consult and Delete handlers before TraerDatos is called.
    ''' </summary>
    Dim Division As String
    Dim Depto As String
    Dim Familia As String

    '************************************( Reporte )********************************
    Dim dtFamilias As New dsAlmacen.rptFamiliasDataTable
    ''' <summary>
    ''' Scratch row reused by GeneraReporteFamilias; each pass gets a fresh NewRow from dtFamilias
    ''' and then adds it to that table.
    ''' </summary>
    Dim rowTemp As DataRow
    '*******************************************************************************

    Private Sub FormateaGrid()
        ' Any failure here shows one message and skips the rest of the styling, for example a
        ' column name that does not exist in the grid.
        On Error GoTo L0
        Grid.Columns("ColIdUsuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColClaveProdServ").DefaultCellStyle.BackColor = Color.Bisque
        Grid.Columns("ColDescripcion").DefaultCellStyle.BackColor = Color.Bisque
        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub
    Private Sub frmAbcFamilias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Runs only for the INCLUYENTE profile and sets the four CRUD buttons through VOficina.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If

        btnMostrar(CmdRefrescar)
        FormateaGrid()
        CargaDivisiones(CmbDivision)
        CargaDivisiones(CboDivisionConsulta, True)
        CargaDepartamentos(CmbDepartamento)
        pubRellenarCboEmpresas(CboEmpresaConsulta)
        ' Preselects the current company in the report's company combo, or leaves the combo with
        ' no selection when there are no companies.
        If CboEmpresaConsulta.Items.Count >= 1 Then
            CboEmpresaConsulta.Text = Glb_Id_Empresa
        Else
            CboEmpresaConsulta.SelectedIndex = -1
        End If

        ' The value "0" is the one cmdNuevo_Click treats as no division chosen in the consult
        ' filter.
        CboDivisionConsulta.SelectedValue = "0"
        CboDepartamentoConsulta.Items.Add("TODOS")
        CboDepartamentoConsulta.Text = "TODOS"
        ' Lays out the controls once at load, because the Resize event may not fire before the
        ' form first shows.
        Call frmAbcFamilias_Resize(sender, e)

        ' Repeated after the combos and layout are set up, so this profile check is the last thing
        ' applied to the action buttons.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Name, cmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If
    End Sub
    Private Sub frmAbcFamilias_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any failed assignment is ignored so the later sizing steps still run.
        On Error Resume Next
        ' For example, with a form height of 600, FrameAcciones at 60 and FrameConsultas at 80,
        ' SSTab gets 500, Grid gets 380 and FrmDatos gets 385, while FrmDatos stays docked at the
        ' right edge of the tab.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        SSTab.Width = Me.Width - 10
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        Grid.Width = SSTab.Width - FrmDatos.Width - 15
        FrmDatos.Height = SSTab.Height - FrameConsultas.Height - 35
        FrmDatos.Location = New System.Drawing.Point(SSTab.Width - FrmDatos.Width - 10, 0)
    End Sub
    ''' <summary>
    ''' Enabling the action buttons and disabling the Aceptar/Cancel pair are used together to
    ''' return the form to browse mode; their opposites put it into edit mode.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        CmdRefrescar.Enabled = True
    End Sub
    Private Sub ActivaOpciones()
        ' Khaki marks the data panel as active, and DesActivaOpciones sets it back to LightGray.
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
    Private Sub ActivaControles()
        CmbDepartamento.Enabled = True
        CmbDivision.Enabled = True
        TxtFamilia.Enabled = True
        TxtDescripcion.Enabled = True
        BtnBusca_cClave.Enabled = True

    End Sub
    Private Sub DesActivaControles()
        CmbDepartamento.Enabled = False
        CmbDivision.Enabled = False
        TxtFamilia.Enabled = False
        TxtDescripcion.Enabled = False
        BtnBusca_cClave.Enabled = False
    End Sub
    ''' <summary>
    ''' Options 1 and 2 enable the data controls, option 3 disables them, and any other value leaves
    ''' them unchanged.
    ''' </summary>
    Private Sub Activar(ByVal Opcion As Integer)
        Select Case Opcion
            Case 1
                ActivaControles()
            Case 2
                ActivaControles()
            Case 3
                DesActivaControles()
        End Select
    End Sub
    ''' <summary>
    ''' Only Familia is used in the WHERE clause, so the lookup rests on the family code alone.
    ''' </summary>
    Public Function TraerDatos(ByVal Division As String, ByVal Depto As String, ByVal Familia As String) As Boolean
        Dim Sql As String
        Dim cmdConsulta As SqlClient.SqlCommand
        Dim dtrDatos As SqlClient.SqlDataReader
        Dim Hay As Boolean
        Dim Existe As Integer
        On Error GoTo L0
        Sql = ""
        Sql = Sql & " Select f.Division,"
        Sql = Sql & " f.Depto,    "
        Sql = Sql & " f.Familia,  "
        Sql = Sql & " f.Nombre,   "
        ' Brings the SAT description from sat.c_ClaveProdServ in the same query and turns a
        ' missing key or a missing match into an empty string.
        Sql = Sql & " Coalesce(f.c_ClaveProdServ,'') as c_ClaveProdServ, Coalesce((Select a.Descripcion From sat.c_ClaveProdServ a Where a.c_ClaveProdServ = F.c_ClaveProdServ ),'') as  DescripcionSAT,"
        Sql = Sql & " Coalesce(f.IdUsuario,'') As IdUsuario,"
        Sql = Sql & " Coalesce(f.Fum,getdate()) As Fum    "
        Sql = Sql & " From  alm.Familias f"
        Sql = Sql & " Where f.Familia = @Familia"
        cmdConsulta = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' The family code is sent as a parameter, trimmed the same way the grid value was trimmed
        ' when it was displayed.
        cmdConsulta.Parameters.AddWithValue("@Familia", Trim(Familia))
        dtrDatos = cmdConsulta.ExecuteReader
        Hay = False
        Existe = 0
        ' Each row read overwrites the panel fields, so if several rows match, the last one is
        ' what remains, and Existe counts them for the caption.
        If dtrDatos.HasRows = True Then
            Do While dtrDatos.Read
                Existe = Existe + 1
                ' The division is set first, and its departments are reloaded before the
                ' department value is assigned, so that value can be found in the combo's list.
                CmbDivision.SelectedValue = Trim(dtrDatos.Item("Division"))
                CargaDepartamentos(CmbDepartamento, Trim(CmbDivision.SelectedValue))
                CmbDepartamento.SelectedValue = Trim(dtrDatos.Item("Depto"))
                TxtFamilia.Text = Trim(dtrDatos.Item("Familia"))
                TxtDescripcion.Text = Trim(dtrDatos.Item("Nombre"))
                txtDescripcion_SAT.Text = Trim(dtrDatos.Item("DescripcionSAT"))
                Txtc_ClaveProdServ.Text = Trim(dtrDatos.Item("c_ClaveProdServ"))
                Hay = True
            Loop
            dtrDatos.Close()
            dtrDatos = Nothing
            cmdConsulta = Nothing
            Me.Text = My.Application.Info.ProductName & " (" & Existe & ") Familias Encontradas "
        Else
            dtrDatos.Close()
        End If
        ' Returns True only if at least one row was read; on an error the message is shown and the
        ' function returns whatever Hay held at that point.
        TraerDatos = Hay
        Exit Function
L0:
        If dtrDatos IsNot Nothing AndAlso Not dtrDatos.IsClosed Then dtrDatos.Close()
        dtrDatos = Nothing
        cmdConsulta = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (RellenaGrid)")
        TraerDatos = Hay
    End Function
    Private Sub Reset()
        ' Clears only the text fields; the division and department combos keep their selection.
        TxtDescripcion.Text = ""
        TxtFamilia.Text = ""
        Txtc_ClaveProdServ.Text = ""
        txtDescripcion_SAT.Text = ""
    End Sub
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Mode 1 is new. The action buttons are locked and Aceptar and Cancel are enabled until
        ' one of them ends the mode.
        AccionFamilias = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        CargaDivisiones(CmbDivision)
        ' DataSource must be cleared before Items.Clear, because WinForms does not allow clearing
        ' the items of a data-bound combo.
        CmbDepartamento.DataSource = Nothing
        CmbDepartamento.Items.Clear()
        FrameConsultas.Enabled = False
        Me.Text = " ( Nueva Familia de Articulos )"
        ' Carries the division chosen in the consult filter into the new record, unless that
        ' filter is at its "0" value.
        If CboDivisionConsulta.SelectedValue <> "0" Then
            CmbDivision.SelectedValue = CboDivisionConsulta.SelectedValue
        End If
        CmbDivision.Focus()
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModificar.Click
        ' RellenaGrid always appends a blank yellow row, so a count of 1 or less means there are
        ' no data rows to pick from.
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            ' Mode 2 is modify. Only the description and the SAT key stay editable, which matches
            ' the columns that ModificaFamilia updates.
            AccionFamilias = 2
            Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
            Depto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
            Familia = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
            If TraerDatos(Division, Depto, Familia) = True Then
                ActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                ' The key fields are locked after ActivaControles has enabled them, so the WHERE
                ' value used by ModificaFamilia cannot be edited.
                CmbDivision.Enabled = False
                CmbDepartamento.Enabled = False
                TxtFamilia.Enabled = False
                FrameConsultas.Enabled = False
                Me.Text = " ( Modificar Familia )"
            Else
                MsgBox("La Familia : " & Trim(Familia) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Familia no Localizado")
            End If
        End If
    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConsultar.Click
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            ' Mode 3 is view only: the record loads with all data controls disabled, and Aceptar
            ' simply returns to browse mode.
            AccionFamilias = 3
            Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
            Depto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
            Familia = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
            If TraerDatos(Division, Depto, Familia) = True Then
                DesActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                FrameConsultas.Enabled = False
                Me.Text = " ( Consultando Familia )"
            Else
                MsgBox("La Familia : " & Trim(Familia) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Familia no Localizado")
            End If
        End If
    End Sub
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEliminar.Click
        If Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
        Else
            ' Mode 4 is delete. The record is shown read-only, and the deletion itself happens in
            ' Aceptar after a confirmation and supervisor approval.
            AccionFamilias = 4
            Division = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
            Depto = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
            Familia = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
            If TraerDatos(Division, Depto, Familia) = True Then
                DesActivaControles()
                ActivaOpciones()
                DesActivaAcciones()
                FrameConsultas.Enabled = False
                Me.Text = " ( Eliminar Familia ) "
            Else
                MsgBox("La Familia : " & Trim(Familia) & " No Ha Sido Localizada, Refresca Los Datos", MsgBoxStyle.Critical, "Familia no Localizada")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the listing query used by both RellenaGrid and GeneraReporteFamilias. The Articulos
    ''' column is the number of articles that point to each family.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String

        Sql = ""
        Sql = Sql & " Select Fam.Division,"
        Sql = Sql & " Coalesce((select Nombre From alm.Divisiones where division =Fam.division ),'')  As NomDivision, "
        Sql = Sql & " Fam.Depto, "
        Sql = Sql & " Coalesce((select Nombre From alm.Departamentos where depto =Fam.depto ),'')  As NomDepto, "
        Sql = Sql & " Fam.Familia,   Fam.Nombre As NomFamilia,  "
        Sql = Sql & " (Select CoalEsce(Count(*),0) From alm.Articulos    "
        Sql = Sql & " Where Familia  = Fam.Familia) As Articulos, Coalesce(Fam.IdUsuario,'') As IdUsuario ,"
        Sql = Sql & " Coalesce(fam.c_ClaveProdServ,'') as c_ClaveProdServ, Coalesce((Select a.Descripcion From sat.c_ClaveProdServ a Where a.c_ClaveProdServ = Fam.c_ClaveProdServ ),'') as  DescripcionSAT,"
        Sql = Sql & " Coalesce(Fam.Fum,GetDate()) As Fum, Coalesce(Fam.Id_CuentaCtb,'') As Id_CuentaCtb"
        Sql = Sql & " From alm.Familias Fam      "
        ' Rows with an empty family code are always excluded, and every filter below is appended
        ' with And.
        Sql = Sql & " Where FAM.FAMILIA <>'' "

        If Trim(TxtFiltro.Text) <> "" Then
            ' Single quotes are doubled so the text stays inside the SQL literal; for example, a
            ' filter of "Tub" adds " And Fam.Nombre Like '%Tub%'".
            Sql = Sql & " And Fam.Nombre Like '%" & Replace(Trim(TxtFiltro.Text), "'", "''") & "%'"
        End If

        If (Trim(UCase(CboDivisionConsulta.Text)) <> "") And (Trim(UCase(CboDivisionConsulta.Text)) <> "TODOS") And (Trim(UCase(CboDivisionConsulta.Text)) <> "TODAS") Then
            Sql = Sql & " And Fam.Division = '" & Replace(Trim(CboDivisionConsulta.SelectedValue), "'", "''") & "'"
        End If

        If (Trim(UCase(CboDepartamentoConsulta.Text)) <> "") And (Trim(UCase(CboDepartamentoConsulta.Text)) <> "TODOS") And (Trim(UCase(CboDepartamentoConsulta.Text)) <> "TODAS") Then
            Sql = Sql & " And Fam.Depto = '" & Replace(Trim(CboDepartamentoConsulta.SelectedValue), "'", "''") & "'"
        End If

        ' OptConCuentas keeps families that have at least one article and OptSinCuentas keeps
        ' those with none; when neither is checked, the count is not filtered.
        If OptConCuentas.Checked = True Then
            Sql = Sql & " And (Select CoalEsce(Count(articulo),0) From Articulos   "
            Sql = Sql & " Where Familia  = Fam.Familia) >0 "
        End If

        If OptSinCuentas.Checked = True Then
            Sql = Sql & " And (Select CoalEsce(Count(articulo),0) From Articulos   "
            Sql = Sql & " Where Familia  = Fam.Familia) <=0 "
        End If

        ' The sort order is the same as the grid's grouping by division and department.
        Sql = Sql & " Order By Division, Depto, Familia Asc "
        Return Sql
    End Function
    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub
    Private Sub RellenaGrid()
        Dim Sql As String
        Dim dtrDatos As SqlClient.SqlDataReader
        Dim cmdConsulta As SqlClient.SqlCommand
        Dim Existe As Integer
        Dim Contador As Integer
        Dim NomCtb As String
        On Error GoTo L0

        ' The reader is opened before the grid is cleared, so a failing query leaves the previous
        ' rows on screen.
        Sql = EstableceSql()
        Contador = 0
        cmdConsulta = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        dtrDatos = cmdConsulta.ExecuteReader
        Existe = 0
        NomCtb = ""

        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()
        Barra.Value = 0

        If dtrDatos.HasRows = True Then
            Do While dtrDatos.Read
                ' The 11 values must follow the grid's column order; Fum is formatted as text
                ' because the grid column holds strings.
                Grid.Rows.Add(Trim(dtrDatos.Item("Division")), Trim(dtrDatos.Item("NomDivision")), _
                Trim(dtrDatos.Item("Depto")), Trim(dtrDatos.Item("NomDepto")), _
                Trim(dtrDatos.Item("Familia")), Trim(dtrDatos.Item("NomFamilia")), Trim(dtrDatos.Item("Articulos")), Trim(dtrDatos.Item("c_ClaveProdServ")), Trim(dtrDatos.Item("DescripcionSAT")), _
                Format(dtrDatos.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(dtrDatos.Item("IdUsuario")))
                ' The count arrives as a string and is compared as a number, so a count of "0"
                ' shades the row LightYellow to mark a family with no articles.
                If Trim(dtrDatos.Item("Articulos")) <= 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                End If
                Existe = Existe + 1
                Contador = Contador + 1
                ' Maximum is raised one step ahead before Value is incremented, because a
                ' ProgressBar throws if Value goes past Maximum; after 3 rows, both are 3.
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1
            Loop
        End If
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        dtrDatos.Close()
        dtrDatos = Nothing
        cmdConsulta = Nothing
        ' The blank yellow trailing row marks the end of the list, and the Modify, Consult and
        ' Delete handlers rely on it through their Rows.Count <= 1 checks.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Me.Text = " (" & Existe & ") Familias Encontradas "
        Exit Sub
L0:
        ' On an error the grid may be partly filled; the reader is closed and the cursor is
        ' restored before the message appears.
        If dtrDatos IsNot Nothing AndAlso Not dtrDatos.IsClosed Then dtrDatos.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub
    Public Function InsertaFamilia() As Boolean
        Dim Sql As String
        Dim Clave As String
        Dim CmdInsert As SqlClient.SqlCommand

        On Error GoTo L0
        ' The stored Familia combines the keys; for example, division "01", department "05" and
        ' text "12" give "01-05-12". Division and Depto are also stored in their own columns.
        Clave = Trim(CmbDivision.SelectedValue) & "-" & Trim(CmbDepartamento.SelectedValue) & "-" & Trim(TxtFamilia.Text)
        ' Starts as False so that any exit before ExecuteNonQuery completes reports failure to
        ' cmdAceptar_Click.
        InsertaFamilia = False
        Sql = ""
        Sql = Sql & " Insert Into   "
        Sql = Sql & " alm.Familias (    "
        Sql = Sql & " Division,     "
        Sql = Sql & " Depto,        "
        Sql = Sql & " Familia,      "
        Sql = Sql & " Nombre,       "
        Sql = Sql & " c_ClaveProdServ,          "
        Sql = Sql & " Fum,          "
        Sql = Sql & " IdUsuario )  "
        Sql = Sql & " Values     (  "
        Sql = Sql & "@Division, "
        Sql = Sql & "@Depto, "
        Sql = Sql & "@Familia,          "
        Sql = Sql & "@Nombre,       "
        Sql = Sql & "@ClaveProdServ,       "
        ' Fum comes from the client machine's clock.
        Sql = Sql & "@Fum, "
        Sql = Sql & "@IdUsuario) "
        CmdInsert = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        CmdInsert.Parameters.AddWithValue("@Division", Trim(CmbDivision.SelectedValue))
        CmdInsert.Parameters.AddWithValue("@Depto", Trim(CmbDepartamento.SelectedValue))
        CmdInsert.Parameters.AddWithValue("@Familia", Trim(Clave))
        CmdInsert.Parameters.AddWithValue("@Nombre", Trim(TxtDescripcion.Text))
        CmdInsert.Parameters.AddWithValue("@ClaveProdServ", Trim(Txtc_ClaveProdServ.Text))
        CmdInsert.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        CmdInsert.Parameters.AddWithValue("@Fum", Date.Now)
        CmdInsert.ExecuteNonQuery()
        CmdInsert = Nothing
        InsertaFamilia = True
        Exit Function
L0:
        InsertaFamilia = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( InsertaFamilia )")
    End Function
    Private Function ModificaFamilia() As Boolean
        Dim Sql As String
        Dim cmdUpdate As SqlClient.SqlCommand
        On Error GoTo L0

        Sql = ""
        Sql = Sql & " Update alm.Familias Set "
        Sql = Sql & " Nombre        = @Nombre,       "
        Sql = Sql & " Fum           = @Fum,     "
        Sql = Sql & " c_ClaveProdServ = @ClaveProdServ,     "
        Sql = Sql & " IdUsuario    = @IdUsuario        "
        ' Matches on Familia alone. TxtFamilia holds the stored code that TraerDatos loaded, which
        ' is the combined key in the case of rows added by InsertaFamilia.
        Sql = Sql & " Where Familia = @Familia  "

        cmdUpdate = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cmdUpdate.Parameters.AddWithValue("@Nombre", Trim(TxtDescripcion.Text))
        cmdUpdate.Parameters.AddWithValue("@ClaveProdServ", Trim(Txtc_ClaveProdServ.Text))
        cmdUpdate.Parameters.AddWithValue("@IdUsuario", Trim(Glb_Usuario))
        cmdUpdate.Parameters.AddWithValue("@Familia", Trim(TxtFamilia.Text))
        ' The user and timestamp are refreshed on each edit, so the grid's Fum and IdUsuario
        ' columns show the last change.
        cmdUpdate.Parameters.AddWithValue("@Fum", Date.Now)
        cmdUpdate.ExecuteNonQuery()
        cmdUpdate = Nothing
        ModificaFamilia = True
        Exit Function
L0:
        ModificaFamilia = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ModificaFamilia )")
    End Function

    Private Function EliminarFamilia(ByVal Division As String, ByVal Depto As String, ByVal Familia As String) As Boolean
        Dim Sql As String
        Dim cmdDelete As SqlClient.SqlCommand
        Try
            ' The cursor is set to Default both before and after the delete, so it never stays in
            ' the wait state.
            Me.Cursor = Cursors.Default
            Sql = ""
            Sql = Sql & " Delete alm.Familias   "
            ' Requires all three key columns to match, using the combo values and the family text
            ' that TraerDatos loaded.
            Sql = Sql & " Where Division    = @Division  "
            Sql = Sql & " And Depto         = @Depto     "
            Sql = Sql & " And Familia       = @Familia   "
            cmdDelete = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            cmdDelete.Parameters.AddWithValue("@Division", Trim(Division))
            cmdDelete.Parameters.AddWithValue("@Depto", Trim(Depto))
            cmdDelete.Parameters.AddWithValue("@Familia", Trim(Familia))
            cmdDelete.ExecuteNonQuery()
            cmdDelete = Nothing

            Me.Cursor = Cursors.Default
            EliminarFamilia = True
        Catch ex As Exception
            EliminarFamilia = False
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaFamilia )")
        End Try
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' The description is required only when inserting or modifying; for view or delete mode (3
        ' or 4), an empty description passes.
        If Len(Trim(TxtDescripcion.Text)) <= 0 And AccionFamilias <= 2 Then
            MsgBox("El Campo Familia es Obligatorio, Verifica la informacion ", MsgBoxStyle.Information, " Familia Incorrecta")
            Exit Sub
        Else
            If AccionFamilias = 1 Then
                ' Repeated at save time so a duplicate code is refused even if the LostFocus check
                ' was passed.
                If ExisteFamilia(Trim(TxtFamilia.Text)) >= 1 Then
                    MsgBox("La Familia : " & Trim(TxtFamilia.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "La Familia ya Existe en el Sistema")
                    Exit Sub
                End If
            End If
            Select Case AccionFamilias

                Case 1
                    ' If the insert fails, the form stays in mode 1 with Aceptar enabled, so the
                    ' user can correct the data and retry or cancel.
                    If InsertaFamilia() = True Then
                        MsgBox("La Familia se Inserto Correctamente", MsgBoxStyle.Information, "Familia Insertada Correctamente")
                        Reset()
                        ActivaAcciones()
                        DesActivaOpciones()
                        DesActivaControles()
                    End If

                Case 2
                    If MsgBox("Modificar Familia: " & Trim(TxtFamilia.Text) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                        If ModificaFamilia() = True Then
                            Reset()
                            ActivaAcciones()
                            DesActivaOpciones()
                            DesActivaControles()
                        End If
                    End If
                Case 3
                    ' View mode has nothing to save and only returns the form to browse mode.
                    Reset()
                    ActivaAcciones()
                    DesActivaOpciones()
                    DesActivaControles()

                Case 4
                    If MsgBox("Deseas Eliminar la Familia : " & Trim(TxtFamilia.Text) & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.Yes Then
                        ' The supervisor dialog reports approval through the global Supervisor; it
                        ' is set back to "NO" right away so the next deletion needs a new
                        ' approval.
                        frmSupervisor.ShowDialog()
                        If Supervisor = "SI" Then
                            Supervisor = "NO"
                            ' The data controls are already disabled from delete mode, so
                            ' DesActivaControles is not called again on success.
                            If EliminarFamilia(CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, TxtFamilia.Text) = True Then
                                Reset()
                                ActivaAcciones()
                                DesActivaOpciones()
                            End If
                        Else
                            MsgBox("No Tienes Permiso de Eliminar la Familia", MsgBoxStyle.Critical, "Permiso Denegado")
                        End If
                    End If
            End Select
            ' The grid is refreshed and the consult frame re-enabled after every branch, including
            ' a declined confirmation; AccionFamilias keeps its value here.
            Call RellenaGrid()
            FrameConsultas.Enabled = True
            Me.Text = " Catalogo General de Familia de Articulos"
        End If
    End Sub

    Private Sub cmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        Select Case AccionFamilias
            ' Modes 5 to 7 are handled like the editing modes: they show a message and return to
            ' browse mode. View mode returns quietly, and mode 0 only resets the frame and
            ' caption.
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", MsgBoxStyle.Exclamation, "Cancelar")
                Reset()
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            Case 3
                Reset()
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
        End Select
        ' Clearing the mode here means a later Aceptar cannot act on a cancelled operation.
        AccionFamilias = 0
        FrameConsultas.Enabled = True
        Me.Text = " Catalogo General de Familias de Articulos"
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' AccionFamilias is shared state, so it is cleared before closing.
        AccionFamilias = 0
        Me.Close()
    End Sub
    Private Sub CboDivisionConsulta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDivisionConsulta.LostFocus
        ' Reloads the consult department combo for the chosen division and selects the item whose
        ' value is 0; with no divisions loaded, the department combo is left without a selection.
        If CboDivisionConsulta.Items.Count >= 1 Then
            CargaDepartamentos(CboDepartamentoConsulta, CboDivisionConsulta.SelectedValue, True)
            CboDepartamentoConsulta.SelectedValue = 0
        Else
            CboDepartamentoConsulta.SelectedIndex = -1
        End If
    End Sub
    Private Sub CmbDivision_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDivision.LostFocus
        If CmbDivision.Items.Count >= 1 Then
            ' Same as the consult version, but it loads the editing department combo with False as
            ' the third argument.
            CargaDepartamentos(CmbDepartamento, CmbDivision.SelectedValue, False)
            CmbDepartamento.SelectedValue = 0
        Else
            CmbDepartamento.SelectedIndex = -1
        End If
    End Sub
    Private Sub Txt_Familia_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFamilia.LostFocus
        ' Runs only in new mode. On a duplicate code, it selects all the text and takes the focus
        ' back so the user retypes it.
        If AccionFamilias = 1 Then
            If ExisteFamilia(Trim(TxtFamilia.Text)) >= 1 Then
                MsgBox("La Familia : " & Trim(TxtFamilia.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "La Familia ya Existe en el Sistema")
                TxtFamilia.SelectionStart = 0
                TxtFamilia.SelectionLength = Len(TxtFamilia.Text)
                TxtFamilia.Focus()
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BtnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReporte.Click
        ' The report is shown only when GeneraReporteFamilias returns True, which means the query
        ' returned at least one row.
        If MsgBox("Deseas Generar El Reporte de Familias de Articulos en Almacen : ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de Familias") = vbYes Then
            If GeneraReporteFamilias() = True Then
                Dim Pantalla As New FrmReporte
                ' The caption includes the company chosen in CboEmpresaConsulta, the same company
                ' used to look up account names.
                Pantalla.Text = "Reporte de Familias de Articulos en Almacen Con Cuenta Contable De : " & Trim(CboEmpresaConsulta.Text)

                NombreReporteCrystal = "rptFamilias.rpt"
                ' The report file path is built from the report root, the module folder and the
                ' file name.
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                Reporte.SetDataSource(dtFamilias)
                ' Wrapped in single quotes so the Crystal formula receives the caption as a string
                ' literal.
                Reporte.DataDefinition.FormulaFields("DetalleReporte").Text = "'" & Pantalla.Text & "'"

                Pantalla.Visor.ReportSource = Reporte
                Pantalla.WindowState = FormWindowState.Maximized
                Pantalla.Show()
                Exit Sub
            End If
        End If
    End Sub

    Private Function GeneraReporteFamilias() As Boolean
        Dim Sql As String
        Dim dtrDatos As SqlClient.SqlDataReader
        Dim cmdConsulta As SqlClient.SqlCommand
        Dim Existe As Integer
        Dim NomCtb As String
        On Error GoTo L0

        ' Uses the same filters as the grid, so the report lists exactly what the current filter
        ' settings select.
        Sql = EstableceSql()
        cmdConsulta = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        dtrDatos = cmdConsulta.ExecuteReader
        Existe = 0
        NomCtb = ""

        Me.Cursor = Cursors.WaitCursor

        ' dtFamilias lives at form level and is reused by each report, so it is emptied first; the
        ' report reads it through SetDataSource.
        dtFamilias.Rows.Clear()
        GeneraReporteFamilias = False
        If dtrDatos.HasRows = True Then
            Do While dtrDatos.Read

                ' The account name is looked up only when the family has an account; otherwise
                ' NomCtb is cleared so no value carries over from the previous row.
                If Trim(dtrDatos.Item("Id_CuentaCtb")) <> "" Then
                    NomCtb = TraeNomCuentaCtb(CboEmpresaConsulta.Text, dtrDatos.Item("Id_CuentaCtb"))
                Else
                    NomCtb = ""
                End If

                rowTemp = dtFamilias.NewRow
                rowTemp("Division") = Trim(dtrDatos.Item("Division")) '*************( Division 
                rowTemp("NomDivision") = Trim(dtrDatos.Item("NomDivision")) '***********( Nom Division 
                rowTemp("Depto") = Trim(dtrDatos.Item("Depto")) '***************( Depto 
                rowTemp("NomDepto") = Trim(dtrDatos.Item("NomDepto")) '*************( Nom Depto 
                rowTemp("Familia") = Trim(dtrDatos.Item("Familia")) '*************( Familia 
                rowTemp("NomFamilia") = Trim(dtrDatos.Item("NomFamilia")) '***********( Nom Familia 
                rowTemp("Articulos") = Trim(dtrDatos.Item("Articulos")) '************( Num Articulos

                rowTemp("Id_CuentaCtb") = Trim(dtrDatos.Item("Id_CuentaCtb")) '**************( Cuenta contable 
                rowTemp("NombreCuentaCtb") = Trim(NomCtb) '**********************************( Nom Cuenta contable )

                dtFamilias.Rows.Add(rowTemp)

                Existe = Existe + 1
            Loop
            ' Set only when rows were read, so an empty result returns False and no report window
            ' opens.
            GeneraReporteFamilias = True
        End If
        Me.Cursor = Cursors.Default
        dtrDatos.Close()
        dtrDatos = Nothing
        cmdConsulta = Nothing
        Exit Function
L0:
        ' An error returns False, because the result was already set to False before the read loop
        ' or left at its default value.
        If dtrDatos IsNot Nothing AndAlso Not dtrDatos.IsClosed Then dtrDatos.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( GeneraReporteFamilias )")
    End Function

    ''' <summary>
    ''' Cargamos el Catálogo de Claves de los Productos y Servicios
    ''' </summary>
    Private Sub BtnBusca_cClave_Click(sender As Object, e As EventArgs) Handles BtnBusca_cClave.Click
        ' Errors from the dialog or the assignments are silently ignored. The selector returns its
        ' choice through Glb_c_ClaveProdServ and Glb_c_ClaveDescipcion, and when the key is blank,
        ' both fields keep their current text.
        On Error Resume Next
        FrmSelc_ClaveProdServ.ShowDialog()
        If Trim(Glb_c_ClaveProdServ) <> "" Then
            Txtc_ClaveProdServ.Text = Glb_c_ClaveProdServ
            txtDescripcion_SAT.Text = Glb_c_ClaveDescipcion
        End If
    End Sub


End Class
