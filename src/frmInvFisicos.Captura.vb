' Handles the capture screen for physical inventory counts: validating and inserting the header,
' entering counted quantities per article, closing a count from the list grid, exporting to Excel
' and importing from it, and keeping the cost totals. Header and detail changes go through the
' Conexiones wrappers, while closing a count runs a parameterized UPDATE directly on
' Glb_cnnServer. State is shared through AccionInvFisico, which picks the Accept path and the tab
' to show, and through dtDetalleInvFisico, the detail table that the grid, TotalesInFisico, the
' import and the update call all read or change. Tab switches go through ResetTABS, which sets
' iSelectTab before switching so that SSTab_Selecting lets the change through.
Imports System.Data.SqlClient

Partial Public Class frmInvFisicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accept works in two stages: with AccionInvFisico = 1 it inserts the header and moves the
    ''' form to mode 2, and with mode 2 it saves the whole detail table. Only the mode 2 path, or
    ''' any other mode, reaches the reset block at the end.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        '-----------Rutina Basalca para el grabado/edicion del encabezado
        Dim Resultado(), Mensaje() As String

        ' Header fields are checked only in modes 1 and 2. Any other mode skips these checks but
        ' still builds Resultado and falls through to the reset block.
        If AccionInvFisico = 1 Or AccionInvFisico = 2 Then

            If NetVariables.Glb_Id_Empresa.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la Empresa, Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If

            If cboSucursal.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la sucursal, Favor de Verificar", MsgBoxStyle.Critical, "Sucursal Incorrecta")
                cboSucursal.Focus()
                Exit Sub
            End If

            If CboResponsable.Text.Trim.Length <= 0 Then
                MsgBox("Debes especificar un Responsable ", MsgBoxStyle.Critical, "Responsable de Inventarios")
                CboResponsable.Focus()
                Exit Sub
            End If
            If CboEjercicio.Text.Trim.Length <= 0 Then
                MsgBox("Debes especificar el Ejercicio del Inventario", MsgBoxStyle.Critical, "Ejercico de Registro de Inventarios")
                CboEjercicio.Focus()
                Exit Sub
            End If

            If CboMes.Text.Trim.Length <= 0 Then
                MsgBox("Debes especificar el Periodo del Inventario", MsgBoxStyle.Critical, "Periodo de Registro de Inventarios")
                CboMes.Focus()
                Exit Sub
            End If

        End If
        ' Resultado gets six slots and only indexes 0 to 4 are filled. Mensaje is replaced by the
        ' array that the insert call returns in case 1.
        ReDim Resultado(5), Mensaje(3)
        Resultado(0) = NetVariables.Glb_Id_Empresa.Trim
        Resultado(1) = cboSucursal.Text.Trim
        Resultado(2) = CboEjercicio.Text
        Resultado(3) = CboMes.Text
        ' This takes the combo's SelectedValue, the bound key, rather than its display text as the
        ' other fields do.
        Resultado(4) = CboResponsable.SelectedValue

        Select Case AccionInvFisico
            Case 1
                '--------Realiza el grabado del encabezado
                Mensaje = Conexiones.SP_InsertaInvFisico(Resultado)

                'Mensaje(0) = Movimiento creado
                'Mesaje(1) = Codigo de error (0 = todo va bien)
                'Mensaje(2) = Mensaje de error
                If Val(Mensaje(1)) = 0 Then
                    ' The new movement number returned at Mensaje(0) is shown here, and the rest
                    ' of the form uses txtMovimiento as the key for detail entry, filtering and
                    ' import.
                    txtMovimiento.Text = Mensaje(0)
                    MsgBox("El Registro de Inventarios " & Trim(txtMovimiento.Text) & "   Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Registro Inventarios")
                    Me.Cursor = Cursors.Default
                    FrameArticulos.Enabled = True

                    '-----Carga la informacion del Grid
                    RellenaGridDetalle(Mensaje(0))

                    ' Switching to mode 2 and exiting early skips the reset block, so the form
                    ' stays in capture and the next Accept click saves the detail instead of
                    ' inserting another header.
                    AccionInvFisico = 2
                    Exit Sub
                Else
                    ' On failure the mode stays at 1, so the user can correct the data and press
                    ' Accept again.
                    MsgBox("El Registro de Inventarios no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Registro Inventarios")
                    Exit Sub
                End If

            Case 2
                ' The whole dtDetalleInvFisico table is sent, including edits made in the grid or
                ' brought in by the Excel import. Whatever the result, the code then runs the
                ' reset block below.
                If Conexiones.SP_UpdateInventFisicosDet(dtDetalleInvFisico) = True Then
                    MsgBox("Se actualizo la información  Satisfactoriamente", MsgBoxStyle.Information, "Actializacion InvFisico")
                    TotalesInFisico()
                Else
                    MsgBox("Error al intentar Actualizar la informacion, intente nuevamente", MsgBoxStyle.Exclamation, "Actializacion InvFisico")
                End If

        End Select
        ' Returns the form to idle: the mode is cleared and ResetTABS, now seeing mode 0, moves
        ' back to the consult tab when AccionClientes is 0.
        AccionInvFisico = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()

    End Sub

    ''' <summary>
    ''' Cancel reloads the list grid, clears the header and the article inputs, and re-enables Exit
    ''' without saving anything pending in the detail table.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        RellenaGrid()
        AccionInvFisico = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        resetArticulo()
        ResetTABS()
        CmdSalir.Enabled = True
        Me.Text = My.Application.Info.ProductName & " Consulta de Documentos de Clientes "
    End Sub

    ''' <summary>
    ''' Looks up the typed code and fills the name. The code then reads the status and the division,
    ''' department and family globals, so it relies on the lookup having set them for this article.
    ''' </summary>
    Private Sub TxtCodigoArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigoArticulo.LostFocus

        '-----Esta rutina se realiza para recomendar si se quiere utilizar la descripcion del articulo
        On Error GoTo L0
        TxtNombreArticulo.Text = Conexiones.TraeArticulo(TxtCodigoArticulo.Text.Trim, "")

        If TxtNombreArticulo.Text.Trim.Length > 0 Then
            ' The status check runs only when Glb_Articulo is not empty. An inactive article
            ' clears both text boxes and then copies the now empty code into Glb_Articulo.
            If Len(Trim(NetVariables.Glb_Articulo)) > 0 And NetVariables.Glb_EstatusArticulo <> "ACTIVO" Then
                MsgBox("El Articulo no tiene estatus ACTIVO")
                TxtNombreArticulo.Text = ""
                TxtCodigoArticulo.Text = ""
                NetVariables.Glb_Articulo = (TxtCodigoArticulo.Text)
                Exit Sub
            End If
            txtDivision.Text = NetVariables.Glb_DivisionArt
            txtDepto.Text = NetVariables.Glb_DeptoArt
            txtFamilia.Text = NetVariables.Glb_FamiliaArt
        Else
            ' An unknown code returns an empty name, so the category fields are cleared too and no
            ' stale values remain.
            txtDivision.Text = ""
            txtDepto.Text = ""
            txtFamilia.Text = ""
        End If
        Exit Sub

' Any error in the lookup clears the code and puts focus back on it so it can be typed again.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Str(Err.Number) & "Al traer articulo")
        TxtCodigoArticulo.Text = ""
        TxtCodigoArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Adds or updates a single article line through SP_UpdateInventFisicosDetXArticulo, using the
    ''' current movement, the code, the counted quantity and the tariff field. The fixed 3 in
    ''' params(4) is converted to the string "3". Success is read from retorno(0) = 0, while the
    ''' header insert reads its code from Mensaje(1).
    ''' </summary>
    Private Sub cmdAgregaaArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregaaArt.Click
        On Error GoTo L0
        Dim Sinexistencia As Double
        Sinexistencia = 0
        If TxtCodigoArticulo.Text.Trim.Length <= 0 Then
            '-----El codigo del articulo es obligatorio
            MsgBox("Debes especificar el Articulo a Agregar", MsgBoxStyle.Exclamation, "Agregando Articulo ")
            Exit Sub
        End If
        If txtExFisica.Text.Trim.Length <= 0 Then
            '-----La existencia fisica del articulo es obligatoria
            MsgBox("Debes especificar la Existencia Fisica del Articulo ", MsgBoxStyle.Exclamation, "Agregando Articulo ")
            txtExFisica.Focus()
            Exit Sub
        End If
        Dim iReglon As Integer = 0
        Dim params(5), retorno(3) As String
        params(0) = txtMovimiento.Text.Trim
        params(1) = TxtCodigoArticulo.Text.Trim
        params(2) = txtExFisica.Text
        params(3) = txtArancel.Text.Trim
        params(4) = 3
        retorno = Conexiones.SP_UpdateInventFisicosDetXArticulo(params)
        ' On success the totals are computed from the current table, then the detail grid is
        ' reloaded from the movement, the inputs are cleared and focus goes back to the code so
        ' the next article can be typed.
        If Val(retorno(0)) = 0 Then '----Si el batcn se guarda correctamete
            TotalesInFisico()

            '----Refresca de nuevo el Grid con informacion
            RellenaGridDetalle(txtMovimiento.Text.Trim)
            resetArticulo()
            TxtCodigoArticulo.Focus()
        Else
            ' retorno(2) holds the message returned by the call and is added to the text shown to
            ' the user.
            MsgBox("El Registro del Articulo No Pudo Registrarse Correctamente , " & retorno(2), MsgBoxStyle.Information, "Registro Detalle Inventarios")
        End If



        Exit Sub
L0:

        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error al intentar agregar articulo")
    End Sub

    Private Sub cmdQuitarArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuitarArt.Click
        On Error GoTo L0

        ' With no rows in the article grid, it shows a message and stops.
        If GridArti.Rows.Count < 1 Then
            '-----Si no hay articulo en el Grid
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevamente", MsgBoxStyle.Information, "No ahi Articulo seleccinado")
            Exit Sub
        End If
        '-----Actualiza el Grid


        GridArti.DataSource = dtDetalleInvFisico
        ' Rebinds the grid to dtDetalleInvFisico and recomputes the totals from it.
        TotalesInFisico()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error al intentar agregar articulo")
    End Sub

    ''' <summary>
    ''' Clicking a cell in the COLACCION column closes the inventory of that row. Header rows, where
    ''' RowIndex is -1, are ignored.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        On Error GoTo L0
        Dim iIndex As Integer = e.RowIndex
        Dim sSql As String
        If iIndex < 0 Then Exit Sub

        If Grid.Columns.Item(e.ColumnIndex).Name.ToUpper.Trim = "COLACCION" Then
            '--- para obtener el Movimiento de Inventario
            '--- seleccionado en el Grid
            InvMovimiento = Grid.Rows(iIndex).Cells!ColMovimiento.Value
        End If
        If Grid.Columns.Item(e.ColumnIndex).Name.ToUpper.Trim = "COLACCION" Then
            ' DameEstatusInvFisico must return 0, which this code treats as open for capture. Any
            ' other value blocks the close.
            iEstatusInvFisico = Conexiones.DameEstatusInvFisico(InvMovimiento)
            If iEstatusInvFisico <> 0 Then
                MsgBox("El Registro de Inventario Seleccionado : " & Trim(InvMovimiento) & " No Presenta un Estatus Abierto de Captura, no es Posible Cerrarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
                Exit Sub
            End If
            ' Sets ESTATUS to 1 and stamps FechaCierre and fum with the server's Getdate(),
            ' together with the current user. The values are passed as parameters rather than
            ' joined into the SQL text.
            sSql = ""
            sSql = sSql & " Update INVFISICOS     "
            sSql = sSql & " Set ESTATUS = 1 ,"
            sSql = sSql & " FechaCierre =Getdate(),"
            sSql = sSql & " id_usuario=@IdUsuario,"
            sSql = sSql & " fum=Getdate()"
            sSql = sSql & " Where MOVIMIENTO = @Movimiento "
            Dim cmdDoctoVta As New SqlCommand(sSql, Glb_cnnServer)
            cmdDoctoVta.Parameters.AddWithValue("@IdUsuario", Glb_Id_Usuario)
            cmdDoctoVta.Parameters.AddWithValue("@Movimiento", Trim(InvMovimiento))
            cmdDoctoVta.ExecuteNonQuery()
            cmdDoctoVta = Nothing
            MsgBox("El Estatus del registro de Inventario Fisico ha sido Cerrado satisfactoriamemnte ", MsgBoxStyle.Information, "Cierre Inventario ")

        End If
        Exit Sub
L0:

        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number.ToString)
    End Sub

    ''' <summary>
    ''' Opens the article selector fixed to ACTIVO status, copies the chosen code and name from the
    ''' globals, then runs the LostFocus routine so the status check and the category fields are
    ''' applied as if the code were typed. On Error Resume Next ignores any error along the way.
    ''' </summary>
    Private Sub BtnBuscarArticulo_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuscarArticulo.Click
        '-----Escoge el Codigo del Articulo ------
        On Error Resume Next

        frmSelArticulo.cmbEstatus.Text = "ACTIVO"
        frmSelArticulo.cmbEstatus.Enabled = False
        frmSelArticulo.ShowDialog()

        TxtCodigoArticulo.Text = NetVariables.Glb_Articulo
        TxtNombreArticulo.Text = NetVariables.Glb_NombreArticulo
        TxtCodigoArticulo_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' count(Articulo) counts only rows with a non-null Articulo, while the row total counts every
    ''' row, so the two can differ.
    ''' </summary>
    Public Sub TotalesInFisico()


        If dtDetalleInvFisico.Rows.Count > 0 Then

            TxtTotArticulos.Text = FormatNumber(dtDetalleInvFisico.Compute("count(Articulo)", ""), 0)

            TxtTotRenglones.Text = FormatNumber(dtDetalleInvFisico.Rows.Count, 0)
            txtCostoTotalFisico.Text = FormatNumber(dtDetalleInvFisico.Compute("sum(CostoTotalExistenciaFisica)", ""), 2)
            TxtCostoTotalSistema.Text = FormatNumber(dtDetalleInvFisico.Compute("sum(CostoTotalSistema)", ""), 2)
            ' The difference is system cost minus physical cost, parsed back from the formatted
            ' boxes. Example: system 1,250.50 and physical 1,000.00 give 250.50. A negative result
            ' means more was counted than the system records.
            txtCostoTotalDiferencia.Text = FormatNumber(CDbl(TxtCostoTotalSistema.Text) - CDbl(txtCostoTotalFisico.Text), 2)

        Else
            ' With an empty table every total is shown as 0, and Compute is not called.
            TxtTotArticulos.Text = 0
            txtCostoTotalDiferencia.Text = 0
            txtCostoTotalFisico.Text = 0
            TxtTotRenglones.Text = 0
            TxtCostoTotalSistema.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Every switch made by code sets iSelectTab to 1 first, because SSTab_Selecting cancels any
    ''' tab change made while it is 0. Modes 1 to 4 go to the capture tab. Otherwise the consult tab
    ''' is forced only when AccionClientes is 0, and if not, the tab is left as it is.
    ''' </summary>
    Public Sub ResetTABS()
        '-----Rutina para controlar la pestaña inicial
        If AccionInvFisico = 1 Or AccionInvFisico = 2 Or AccionInvFisico = 3 Or AccionInvFisico = 4 Then
            '----si ececuto una accion , fuerza eñ proceso de captura
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)

        Else
            If AccionClientes = 0 Then
                '-----Si No se ha hecho una Actualizacion, fuerza a la primera pestaña
                iSelectTab = 1
                SSTab.SelectTab(TabConsulta)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts as a one-time pass: a change allowed by iSelectTab = 1 resets the flag to 0, so clicks
    ''' on the tabs by the user are cancelled.
    ''' </summary>
    Private Sub SSTab_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles SSTab.Selecting
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub CboDeptoConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDeptoConsulta.LostFocus
        ' Both combos must have items before the family list is reloaded from their selected
        ' values. The same call runs when either combo loses focus, so the families follow
        ' whichever was changed last.
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If
    End Sub

    Private Sub CboDivisionConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDivisionConsulta.LostFocus
        If CboDivisionConsulta.Items.Count > 0 And CboDeptoConsulta.Items.Count > 0 Then
            CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)
        End If
    End Sub

    ''' <summary>
    ''' Filtering reloads the detail grid for the movement currently shown.
    ''' </summary>
    Private Sub btnFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrar.Click
        RellenaGridDetalle(txtMovimiento.Text.Trim)
    End Sub

    Private Sub GridArti_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellContentClick

    End Sub

    Private Sub btnExportarDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarDet.Click
        ' The export runs only after a Yes answer, and the wait cursor covers the Exporta_a_Excel
        ' call.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(GridArti)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Imports counted quantities from an Excel sheet whose name must equal the movement number. It
    ''' updates only rows already in dtDetalleInvFisico, never adds any, and then saves the whole
    ''' table.
    ''' </summary>
    Private Sub BtnImportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImportarExcel.Click
        On Error GoTo L0
        Dim iExiste As Integer = 0
        Dim Contad As Integer = 0
        Dim sArticulo As String
        Dim dExistenciaFisica As Decimal
        Dim iReglon As Integer

        '----Selecciona el nombre de la hoja dee xcel
        NomHoja = txtMovimiento.Text

        XlApp = New Microsoft.Office.Interop.Excel.Application
        With OpenDialog
            .Title = "Selecciona Archivo .xlsx Para Importar al Servidor "
            ' TxtDirectorio is reused to keep the full path of the file that was picked. The
            ' dialog opens there only when that path exists as a directory, and otherwise on the
            ' Desktop.
            If System.IO.Directory.Exists(Trim(TxtDirectorio)) = True Then
                .InitialDirectory = Trim(TxtDirectorio)
            Else
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If

            .ValidateNames = True
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = ".xlsx"
            .FileName = ""
            .DefaultExt = ".xlsx"
            .Filter = "File Excel 2007-2013 |*.xlsx|File Excel 2000-2003 |*.xls"
            .ShowDialog()
        End With
        If Not OpenDialog.FileName = "" Then
            TxtDirectorio = Trim(OpenDialog.FileName)
        Else
            TxtDirectorio = ""
        End If
        ' A cancelled dialog or a file that does not exist closes Excel and releases it before
        ' leaving.
        If System.IO.File.Exists(TxtDirectorio) = False Then
            TxtDirectorio = ""
            XlApp.Quit()
            releaseObject()
            Exit Sub
        End If
        '----Abre el libro dentro de la Ruta especificada------
        xlWorkBook = XlApp.Workbooks.Open(Trim(TxtDirectorio), False, False)


        '-----Valida si existe la hoja especificaada

        XlApp.ScreenUpdating = False
        ' Checks every sheet for an exact match to NomHoja before any data is read.
        iExiste = 0
        For Each Hoja In xlWorkBook.Sheets
            If NomHoja = Hoja.name Then
                iExiste = 1
            End If
        Next
        If iExiste = 0 Then
            MsgBox("La hoja  " & Trim(NomHoja) & " para el inventaro actual no existe en el Archivo de Excel")
            releaseObject()
            Exit Sub
        End If


        '------Abre la hoja indicada dentro del libro---()
        '-----Abre de nuevo un libro , pero solo para imorta datos existentes
        releaseObject()
        XlApp = New Microsoft.Office.Interop.Excel.Application

        ' Maximum is kept 10 above Value on every pass, so the bar moves but never fills and shows
        ' activity rather than progress.
        Barra.Minimum = 0
        Barra.Value = 0
        xlWorkBook = XlApp.Workbooks.Open(Trim(TxtDirectorio), False, True)

        XlApp.ScreenUpdating = False
        xlWorkSheet = xlWorkBook.Worksheets(NomHoja)
        xlWorkSheet.Select()

        Contad = 0
        iReglon = 1
        ' Reads from row 1 downward and stops after 16 rows in a row where column 1 or column 5 is
        ' blank. Example: with data through row 120 the count reaches 16 at row 136 and the loop
        ' ends. Any filled row resets the count.
        While Contad <= 15
            '-----Condicion para detectar que la hoja se acabe
            If Len(Trim(xlWorkSheet.Cells(iReglon, 1).Value)) > 0 And Len(Trim(xlWorkSheet.Cells(iReglon, 5).Value)) > 0 Then
                Contad = 0
                ' The code from column 1 is trimmed and every ChrW(160) character is removed so
                ' that it matches the Articulo values in the table.
                sArticulo = Replace(Trim(xlWorkSheet.Cells(iReglon, 1).Value), ChrW(160), "")

                ' Column 5 must be numeric, so a text header in row 1 is skipped. A non-numeric
                ' row still resets the blank count.
                If IsNumeric(xlWorkSheet.Cells(iReglon, 5).Value) = True Then
                    dExistenciaFisica = xlWorkSheet.Cells(iReglon, 5).Value
                    '------Selecciona el registro de el articulo
                    Dim rRenglones() As DataRow = dtDetalleInvFisico.Select("Articulo='" & sArticulo & "'")  'es muty importante la convinacion de comills simples en el criterio de busqueda

                    '------Si existe, lo edita-----(
                    If rRenglones.Length > 0 Then 'si encontro alguno, lo edita
                        ' Only the first matching row is updated. Codes that are not in the detail
                        ' table are ignored.
                        rRenglones(0)!ExistenciaFisica = dExistenciaFisica
                        ' Columns 8 to 11 go to Faltante, Dañado, Obsoleto and Sobrante. An empty
                        ' cell gives Nothing, which If() turns into DBNull.
                        rRenglones(0)("Faltante") = If(xlWorkSheet.Cells(iReglon, 8).Value, DBNull.Value)
                        rRenglones(0)("Dañado") = If(xlWorkSheet.Cells(iReglon, 9).Value, DBNull.Value)
                        rRenglones(0)("Obsoleto") = If(xlWorkSheet.Cells(iReglon, 10).Value, DBNull.Value)
                        rRenglones(0)("Sobrante") = If(xlWorkSheet.Cells(iReglon, 11).Value, DBNull.Value)
                    End If '----Termina de buscar el renglon que coincide


                End If


            Else
                Contad = Contad + 1
            End If
            iReglon = iReglon + 1 '--se incrementa el ciclo
            Barra.Maximum = Barra.Value + 10
            Barra.Value = Barra.Value + 1
        End While

        ' Saves through the same call as Accept in mode 2. On success the grid is rebound and the
        ' totals are recomputed.
        If Conexiones.SP_UpdateInventFisicosDet(dtDetalleInvFisico) = True Then
            MsgBox("La Importacin del Inventario Fisico se ha Cargado Satisfactoriamente", MsgBoxStyle.Information, "Importacion InvFisico")
            GridArti.DataSource = dtDetalleInvFisico
            TotalesInFisico()
        Else
            MsgBox("Error al intentar Cargar la informacion, intente nuevamente", MsgBoxStyle.Exclamation, "Importacion InvFisico")
        End If

        '----------Esta Rutina es obligatoria para desbloquear el libro--
        If xlWorkBook Is Nothing Then
        Else
            releaseObject()
        End If
        Exit Sub

' Any error shows the COM message and number and then releases Excel so the file is not left
' locked.
L0:

        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
        releaseObject()
    End Sub

    ''' <summary>
    ''' Closes the workbook without saving, quits Excel, releases each COM object and clears the
    ''' fields. If any step throws, the fields are only set to Nothing. GC.Collect runs in every
    ''' case to finish the release.
    ''' </summary>
    Private Sub releaseObject()
        Try

            xlWorkBook.Close(False)
            XlApp.Quit()
            If Not xlWorkSheet Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkSheet)
            End If
            If Not xlWorkBook Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkBook)
            End If
            If Not XlApp Is Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(XlApp)
            End If
            xlWorkBook = Nothing
            XlApp = Nothing
            xlWorkSheet = Nothing
        Catch ex As Exception
            xlWorkBook = Nothing
            XlApp = Nothing
            xlWorkSheet = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub TxtCodigoArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodigoArticulo.TextChanged

    End Sub
End Class
