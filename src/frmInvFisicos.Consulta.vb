' Lists physical inventory counts for the current company, loads one chosen count into the header
' and detail controls, and drives the new, edit, view, delete and export buttons of the form. The
' list comes from Conexiones.ALM_SP_InvFisicos, filtered by the branch, year and month combos, and
' fills Grid. Edit, view and delete take the Movimiento from the grid's current row. Edit and view
' then call TraerDatosInvFisico, which fills the header and then calls RellenaGridDetalle to fill
' dtDetalleInvFisico and GridArti. AccionInvFisico records which action is in progress (1 new, 2
' edit, 3 view, 4 delete) for the rest of the form.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class frmInvFisicos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a header query for the company in Glb_Id_Empresa. Each correlated subquery adds
    ''' totals over that count's invfisicosdet rows: system cost, physical cost and article count.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Str As String

        Str = ""
        Str = Str + " select F.Movimiento,F.Id_Sucursal,F.Ejercicio,F.Periodo,   "
        Str = Str + " Coalesce(F.Estatus,0) as Estatus ,F.FechaApertura,coalesce(F.FechaCierre,F.FechaApertura) as FechaCierre,"

        Str = Str + " (select nombre from NombresUsuarioWeb where id=F.responsable) as Responsable,"

        Str = Str + " (select Sum(CostoPromedio * ExistenciaSistema) from invfisicosdet where movimiento= F.movimiento) as CostoTotalSistema,"
        Str = Str + " (select Sum(CostoPromedio * ExistenciaFisica) from invfisicosdet where movimiento= F.movimiento) as CostoTotalFisico,"
        Str = Str + " (select count(Articulo) from invfisicosdet where movimiento= F.movimiento) as NumArticulos,"

        Str = Str + " F.Fum, F.Id_Usuario"

        Str = Str + " From invfisicos F"
        Str = Str + " Where "

        ' Text values are inlined between quotes, so each one passes through LiteralSql to keep an
        ' apostrophe inside the value from ending the literal.
        Str = Str + " F.Id_Empresa ='" + LiteralSql(Glb_Id_Empresa.Trim) + "' "

        ' "TODAS" is matched case-insensitively after trimming; it adds no branch filter, and
        ' neither does a blank combo.
        If CboSucursalConsulta.Text.Trim.ToUpper <> "TODAS" And CboSucursalConsulta.Text.Trim.Length > 0 Then
            Str = Str + " And F.Id_Sucursal ='" + LiteralSql(CboSucursalConsulta.Text.Trim) + "' "
        End If

        If CboEjercicioConsulta.Text.Trim.Length > 0 Then
            Str = Str + " And F.Ejercicio= '" + LiteralSql(CboEjercicioConsulta.Text.Trim) + "'"
        End If

        If CboMesConsulta.Text.Trim.Length > 0 Then
            Str = Str + " And F.Periodo= '" + LiteralSql(CboMesConsulta.Text.Trim) + "'"
        End If


        Return Str
    End Function

    ''' <summary>
    ''' Doubles each apostrophe so the value stays inside a SQL string literal, for example O'Hara
    ''' becomes O''Hara. A Nothing value comes back as an empty string.
    ''' </summary>
    Private Function LiteralSql(ByVal Valor As String) As String
        If Valor Is Nothing Then Return ""
        Return Valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reloads Grid with one row per inventory header returned by the stored procedure. Open counts
    ''' (Estatus 0) are shown in yellow and green, and all others in white and maroon. The progress
    ''' bar and window title are updated as rows are read.
    ''' </summary>
    Public Sub RellenaGrid()
        ' Any runtime error jumps to L0, which restores the cursor, closes the reader if one was
        ' opened and shows the error text.
        On Error GoTo L0

        Dim dr As SqlDataReader
        Dim iRenglon As Integer
        Dim Estatus As String
        Dim Estado As String
        Dim iSucursalConsulta As String
        Dim iEjercicioConsulta As String
        Dim iMesConsulta As String

        ' A blank or "TODAS" filter is sent to the procedure as the string "0" instead of being
        ' left out.
        If CboSucursalConsulta.Text.Trim.ToUpper <> "TODAS" And CboSucursalConsulta.Text.Trim.Length > 0 Then
            iSucursalConsulta = CboSucursalConsulta.Text.Trim
        Else
            iSucursalConsulta = "0"
        End If

        If CboEjercicioConsulta.Text.Trim.Length > 0 Then
            iEjercicioConsulta = CboEjercicioConsulta.Text.Trim
        Else
            iEjercicioConsulta = "0"
        End If

        If CboMesConsulta.Text.Trim.Length > 0 Then
            iMesConsulta = CboMesConsulta.Text.Trim
        Else
            iMesConsulta = "0"
        End If

        dr = Conexiones.ALM_SP_InvFisicos(iSucursalConsulta, iEjercicioConsulta, iMesConsulta)


        iRenglon = 0

        Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()

        Estatus = ""
        Estado = ""

        Barra.Value = 0

        If dr.HasRows Then

            ' Reads the reader to the end; the loop does nothing when the procedure returns no
            ' rows.
            Do While dr.Read() = True

                ' Maximum is raised to Value + 1 before each increment further down, so Value
                ' never passes Maximum; ProgressBar throws when Value goes beyond Maximum.
                Barra.Value = iRenglon

                ' Estatus 0 means an open count. Its first cell shows "Cerrar" as the available
                ' action, while closed counts show "-----".
                If dr.Item("Estatus") = 0 Then
                    Estatus = "Cerrar"
                    Estado = "ABIERTO"
                Else
                    Estatus = "-----"
                    Estado = "CERRADO"
                End If

                'ColMovimiento   ColEstatus  ColFechaApertura   colFechaCierre
                Grid.Rows.Add(Trim(Estatus), _
                              Trim(dr.Item("movimiento")), _
                              Trim(dr.Item("Id_Sucursal")), _
                              dr.Item("Ejercicio"), _
                              dr.Item("Periodo"), _
                              Trim(Estado), _
                              Format(dr.Item("FechaApertura"), "dd/MM/yyyy"), _
                              Format(dr.Item("FechaCierre"), "dd/MM/yyyy"), _
                              Trim(dr.Item("Responsable")), _
                              FormatNumber(dr.Item("CostoTotalSistema"), 2), _
                              FormatNumber(dr.Item("CostoTotalFisico"), 2), _
                              FormatNumber(dr.Item("DifCosto"), 2), _
                              FormatNumber(dr.Item("NumArticulos"), 2), _
                              FormatNumber(dr.Item("LtosTotalSistema"), 2), _
                              FormatNumber(dr.Item("LtosTotalFisico"), 2), _
                              FormatNumber(dr.Item("DifLtos"), 2), _
                              Format(dr.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), _
                              Trim(dr.Item("id_Usuario")))



                ' Grid.Rows.Count - 1 is the row just added, so styling applies to the current
                ' record only.
                If dr.Item("Estatus") = 0 Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Green

                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LimeGreen
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                Else
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Maroon

                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.Red
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.White
                End If

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFechaApertura").Style.BackColor = Color.Lime
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFechaApertura").Style.ForeColor = Color.Black


                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFechaCierre").Style.BackColor = Color.Olive
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFechaCierre").Style.ForeColor = Color.White

                iRenglon = iRenglon + 1

                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            Loop
        End If

        Cursor = Cursors.Default

        ' After the loop iRenglon holds the number of rows loaded. For example, 12 headers give a
        ' title ending in "(12) Inventarios Fisicos Encontrados".
        Me.Text = My.Application.Info.ProductName + " (" + CStr(iRenglon) + ") Inventarios Fisicos Encontrados "

        dr.Close()
        dr = Nothing

        Exit Sub

L0:
        Cursor = Cursors.Default
        If Not dr Is Nothing Then dr.Close()
        dr = Nothing

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub

    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click

        ' Only a Yes answer runs the export; the whole of Grid, as currently filled, is passed to
        ' Exporta_a_Excel.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Close()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' Marks the form as creating a new count before the controls are enabled and the fields
        ' cleared, then places focus on the opening date.
        AccionInvFisico = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        resetArticulo()
        ResetTABS()
        DpFechaApertura.Focus()

        Me.Text = My.Application.Info.ProductName + " ( Nuevo Registro de Inventarios )"

    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click

        ' An empty grid has no current cell, so this check keeps the CurrentCell.RowIndex read
        ' below from failing.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionInvFisico = 2

        ' The form is cleared before loading, so values from an earlier record cannot remain in
        ' fields the loaded record leaves unset.
        Reset()
        resetArticulo()

        InvMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        ' The status is read again from the database, not from the grid, so a count closed after
        ' the grid was filled is still refused.
        iEstatusInvFisico = Conexiones.DameEstatusInvFisico(InvMovimiento)

        ' Only status 0 (open for capture) may be edited; any other value stops here, and
        ' AccionInvFisico stays set to 2.
        If iEstatusInvFisico <> 0 Then
            MsgBox("El Registro de Inventario Seleccionado : " + Trim(InvMovimiento) + " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        ' TraerDatosInvFisico returns True only when the header was found; it has already filled
        ' the detail grid by then.
        If TraerDatosInvFisico(InvMovimiento) = True Then
            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()

            'Modificar Columnas 
            ModificarColimnas(False)

            Me.Text = My.Application.Info.ProductName + " ( Modificar Registro de Inventarios )"

        Else
            MsgBox("El Registro de Inventarios Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Registro de Inventarios no Localizado")
        End If

    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click

        ' The same empty-grid check as edit. Viewing has no status check, so closed counts can
        ' also be opened.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionInvFisico = 3

        InvMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        If TraerDatosInvFisico(InvMovimiento) = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()

            'Modificar Columnas 
            ModificarColimnas(True)

            Me.Text = My.Application.Info.ProductName + " ( Consultando Registro de Invenatario )"

        Else
            MsgBox("El Registro de Invenatario  Seleccionado no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "Registro de Invenatario  no Localizado")
        End If

    End Sub

    ''' <summary>
    ''' Sets ReadOnly on the Faltante, Dañado, Obsoleto and Sobrante columns of GridArti. True locks
    ''' them and False allows editing.
    ''' </summary>
    Private Function ModificarColimnas(ByVal Accion As Boolean)

        GridArti.Columns.Item("Faltante").ReadOnly = Accion
        GridArti.Columns.Item("Dañado").ReadOnly = Accion
        GridArti.Columns.Item("Obsoleto").ReadOnly = Accion
        GridArti.Columns.Item("Sobrante").ReadOnly = Accion

    End Function

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        ' AccionInvFisico is set to 4 before any check, so it stays at 4 even when deletion is
        ' refused or cancelled.
        AccionInvFisico = 4
        On Error GoTo L0

        Dim iRenglon As Integer

        iRenglon = Grid.CurrentRow.Index
        If iRenglon < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        InvMovimiento = Grid.Rows(iRenglon).Cells("ColMovimiento").Value

        ' Only open counts (status 0) may be deleted; the status is read from the database at the
        ' moment of the request.
        iEstatusInvFisico = DameEstatusInvFisico(InvMovimiento)

        If iEstatusInvFisico <> 0 Then
            MsgBox("El Registro de Inventario Seleccionado : " + Trim(InvMovimiento) + " No Presenta un Estatus de Captura, no es Posible Eliminarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If


        If MsgBox("Deseas Eliminar El Registro de Inventario : " + Trim(InvMovimiento) + " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim arrParam(2) As String

        ' The procedure returns a string array. Element 0 equal to "0" is treated as success,
        ' which reloads the grid; any other value ends the handler without a message.
        arrParam = Conexiones.SP_Elimina_InventFisicos(InvMovimiento.Trim)
        If arrParam(0).ToString.Trim = "0" Then
            MsgBox("El Registro de Inventarios  " + InvMovimiento.Trim + " se ha eliminado satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
            RellenaGrid()
        End If

        Exit Sub

L0:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Cancelar Cotizacion )")
    End Sub

    ''' <summary>
    ''' Loads one inventory header by Movimiento into the edit controls and returns True when it
    ''' exists. On success it sets iOpcEx1 to 1 and fills the detail through RellenaGridDetalle;
    ''' iOpcEx1 is 0 whenever no header was loaded.
    ''' </summary>
    Public Function TraerDatosInvFisico(ByVal MovInventFisico As String) As Boolean
        On Error GoTo L0

        iOpcEx1 = 0

        Dim Str As String
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand

        Str = ""
        Str = Str + " select F.Movimiento,F.Id_Sucursal,F.Ejercicio,F.Periodo,   "
        Str = Str + " Coalesce(F.Estatus,0) as Estatus ,F.FechaApertura,"
        Str = Str + " Coalesce(F.FechaCierre, F.FechaApertura)As FechaCierre ,"

        Str = Str + " F.responsable,"

        ' Sum over no detail rows yields NULL, so Coalesce turns it into 0 and FormatNumber
        ' receives a number for a count with no articles.
        Str = Str + " Coalesce((select Sum(CostoPromedio * ExistenciaSistema) from invfisicosdet where movimiento= F.movimiento),0) As CostoTotalSistema, "
        Str = Str + " Coalesce((select Sum(CostoPromedio * ExistenciaFisica) from invfisicosdet where movimiento= F.movimiento),0) As CostoTotalFisico, "
        ' Renglones and NumArticulos use the same count expression, so both text boxes show the
        ' same value.
        Str = Str + " (Select Count(Articulo) from invfisicosdet where movimiento= F.movimiento) As Renglones,"

        Str = Str + " (Select count(Articulo) from invfisicosdet where movimiento= F.movimiento) As NumArticulos,"
        Str = Str + " F.Fum, F.Id_Usuario"

        Str = Str + " From invfisicos F"

        Str = Str + " Where "

        Str = Str + " F.Movimiento = @Movimiento"

        cmd = New SqlCommand(Str, Glb_cnnServer)
        ' The Movimiento is passed as a parameter, not inlined, so no escaping is needed; Nothing
        ' is sent as an empty string.
        cmd.Parameters.AddWithValue("@Movimiento", If(MovInventFisico, ""))
        dr = cmd.ExecuteReader()

        TraerDatosInvFisico = False
        If dr.HasRows Then

            Do While dr.Read() = True

                DpFechaApertura.Value = dr.Item("FechaApertura")

                cboSucursal.Text = Trim(dr.Item("id_sucursal"))

                txtMovimiento.Text = Trim(dr.Item("Movimiento"))
                CboEjercicio.Text = dr.Item("Ejercicio")
                CboMes.SelectedValue = dr.Item("Periodo")

                ' Only 0 (in progress) and 1 (finished) set the label; any other status leaves the
                ' previous text.
                If dr.Item("Estatus") = 0 Then
                    lblEtiqueta.Text = "Registro de Inventario Fisico en Proceso"
                ElseIf dr.Item("Estatus") = 1 Then
                    lblEtiqueta.Text = "Registro de Inventario Fisico en Finalizado"
                End If

                TxtTotRenglones.Text = Trim(dr.Item("Renglones"))
                TxtTotArticulos.Text = Trim(dr.Item("NumArticulos"))

                TxtCostoTotalSistema.Text = FormatNumber(dr.Item("CostoTotalSistema"), 2)
                txtCostoTotalFisico.Text = FormatNumber(dr.Item("CostoTotalFisico"), 2)

                ' The difference is system cost minus physical cost. For example, 1,500.00 minus
                ' 1,200.00 gives 300.00, and a positive result means the physical count is worth
                ' less than the system stock.
                txtCostoTotalDiferencia.Text = FormatNumber(dr("CostoTotalSistema"), 2) - FormatNumber(dr("CostoTotalFisico"), 2)

                CboResponsable.SelectedValue = dr.Item("Responsable")

            Loop

            ' Reached only when at least one row was read. If several rows matched, the controls
            ' keep the last one.
            TraerDatosInvFisico = True
            iOpcEx1 = 1
            ' The detail load runs after the header fields are filled and after iOpcEx1 is set to
            ' 1.
            RellenaGridDetalle(MovInventFisico)

        End If

        dr.Close()
        cmd = Nothing
        dr = Nothing

        Exit Function

L0:
        cmd = Nothing
        If Not dr Is Nothing Then dr.Close()
        dr = Nothing
        ' Any error makes the function return False, so callers show their "not found" message
        ' after this error box.
        TraerDatosInvFisico = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosInvFisico )")

    End Function

    ''' <summary>
    ''' Rebuilds dtDetalleInvFisico with the article lines of one count and binds it to GridArti.
    ''' Each line joins its article data and the current stock of the count's branch, and optional
    ''' family, department, division and article filters narrow the list.
    ''' </summary>
    Public Sub RellenaGridDetalle(ByVal MovInventFisico As String)
        On Error GoTo L0

        Dim Str As String
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Dim iRenglon As Integer

        Str = ""

        Str += " select D.Articulo,D.Descripcion,A.UnidadVta UM,D.ExistenciaSistema,d.ExistenciaFisica ,"
        Str += " coalesce(E.Existencia,0) as ExistenciaActual  ,"
        Str += " coalesce(D.costopromedio,0) as CostoPromedio,"
        Str += " coalesce(D.CostoTotalSistema,0) as CostoTotalSistema,"
        Str += " coalesce(D.CostoTotalExistenciaFisica,0) as CostoTotalExistenciaFisica,"
        ' Diferencia is system stock minus physical stock; for example, 10 in the system and 8
        ' counted gives 2.
        Str += " (D.ExistenciaSistema - d.ExistenciaFisica) as Diferencia,"
        Str += " D.AjusteEntradas,"
        Str += " D.AjusteSalidas,"
        Str += " D.Arancel "
        Str += ",coalesce(E.faltante,0)faltante,coalesce(e.dañado,0)dañado,coalesce(e.obsoleto,0)obsoleto,coalesce(e.sobrante,0)sobrante"

        Str += " From invfisicosdet D"
        Str += " inner join alm.Articulos A on D.Articulo =A.Articulo "
        ' The branch relation supplies the store key (clave) that Existencias uses in its tienda
        ' column. The left join keeps articles that have no stock row, and Coalesce then reports
        ' their current stock and the four adjustment quantities as 0.
        Str += " inner join Gob_Rel_DirEmpSuc RES on D.id_empresa =RES.id_empresa and D.Id_Sucursal =RES.id_sucursal "
        Str += " left join Existencias E on  E.id_empresa =RES.id_empresa and e.tienda=RES.clave "
        Str += " and e.articulo =d.Articulo and A.Articulo=E.Articulo "

        Str += " Where D.Movimiento = @Movimiento"

        ' A SelectedValue of "0" in a filter combo means no filter on that level.
        If CboFamiliaConsulta.SelectedValue <> "0" Then
            Str += " And A.Familia = @Familia"
        End If

        If CboDeptoConsulta.SelectedValue <> "0" Then
            Str += " And a.Depto = @Depto"
        End If

        If CboDivisionConsulta.SelectedValue <> "0" Then
            Str += " And A.Division = @Division"
        End If


        If txtCodigoSDK.Text.Trim.Length > 0 Then
            Str += " And D.Articulo = @Articulo"
        End If


        ' Rows are grouped by division, then department, then family for display.
        Str += " Order by A.division,A.Depto,A.Familia "

        cmd = New SqlCommand(Str, Glb_cnnServer)
        ' All five parameters are always added. Only the placeholders appended above filter the
        ' rows.
        cmd.Parameters.AddWithValue("@Movimiento", Trim(MovInventFisico))
        cmd.Parameters.AddWithValue("@Familia", Trim(CboFamiliaConsulta.SelectedValue))
        cmd.Parameters.AddWithValue("@Depto", Trim(CboDeptoConsulta.SelectedValue))
        cmd.Parameters.AddWithValue("@Division", Trim(CboDivisionConsulta.SelectedValue))
        cmd.Parameters.AddWithValue("@Articulo", Trim(txtCodigoSDK.Text.Trim))
        dr = cmd.ExecuteReader()

        iRenglon = 0

        Cursor = Cursors.WaitCursor

        ' The table is emptied first, so running the detail load again replaces the lines instead
        ' of adding to them.
        dtDetalleInvFisico.Rows.Clear()

        If dr.HasRows Then

            Do While dr.Read() = True

                RowTemDetalle = dtDetalleInvFisico.NewRow

                RowTemDetalle.Item("Movimiento") = MovInventFisico.Trim
                RowTemDetalle.Item("Articulo") = dr("Articulo").ToString.Trim
                RowTemDetalle.Item("Descripcion") = dr("Descripcion").ToString.Trim
                RowTemDetalle.Item("UM") = dr("UM").ToString.Trim
                RowTemDetalle.Item("ExistenciaSistema") = dr("ExistenciaSistema")
                RowTemDetalle.Item("ExistenciaFisica") = dr("ExistenciaFisica")
                RowTemDetalle.Item("Diferencia") = dr("Diferencia")
                RowTemDetalle.Item("ExistenciaActual") = dr("ExistenciaActual")
                RowTemDetalle.Item("CostoPromedio") = dr("CostoPromedio")
                RowTemDetalle.Item("CostoTotalSistema") = dr("CostoTotalSistema")
                RowTemDetalle.Item("CostoTotalExistenciaFisica") = dr("CostoTotalExistenciaFisica")
                RowTemDetalle.Item("AjusteEntradas") = dr("AjusteEntradas")
                RowTemDetalle.Item("AjusteSalidas") = dr("AjusteSalidas")
                RowTemDetalle.Item("Arancel") = dr("Arancel")
                RowTemDetalle.Item("faltante") = dr("faltante")
                RowTemDetalle.Item("dañado") = dr("dañado")
                RowTemDetalle.Item("obsoleto") = dr("obsoleto")
                RowTemDetalle.Item("sobrante") = dr("sobrante")

                dtDetalleInvFisico.Rows.Add(RowTemDetalle)

            Loop
        End If

        Cursor = Cursors.Default

        ' TotalesInFisico runs after the table is bound to GridArti.
        GridArti.DataSource = dtDetalleInvFisico

        TotalesInFisico()

        iRenglon = dtDetalleInvFisico.Rows.Count

        ' Barra.Value is set to Barra.Maximum so the bar shows as full once the detail load is
        ' done.
        Barra.Value = Barra.Maximum

        ' This title holds the line count until a caller sets its own title afterwards, as edit
        ' and view do.
        Me.Text = My.Application.Info.ProductName + " (" + CStr(iRenglon) + ") Renglones "

        dr.Close()
        cmd = Nothing
        dr = Nothing

        Exit Sub

' The error path restores the cursor and closes the reader if one was opened. GridArti keeps its
' previous binding.
L0:
        Cursor = Cursors.Default
        cmd = Nothing
        If Not dr Is Nothing Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridDetalle )")

    End Sub

End Class
