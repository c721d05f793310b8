''' <summary>
''' Windows form that builds and shows an inventory-movements report, with each line joined to its
''' header, its article and the article's division, department and family names. The report button
''' assembles a SQL statement and a parameter list together, adding a condition only for each filter
''' the user has set. It loads the results into a DataTable and binds it to the report shown in the
''' viewer form. The search buttons open selection dialogs and copy the values those dialogs leave
''' in global variables into the filter boxes. The load event fills the company, branch and
''' operation lists first.
''' </summary>
Public Class frmOperPorEstructura
    ''' <summary>
    ''' Form-level query text, rebuilt from scratch on every report click.
    ''' </summary>
    Dim Sql As String

    Private Sub Cmd_Reporte_Click(sender As Object, e As EventArgs) Handles Cmd_Reporte.Click
        Me.Cursor = Cursors.Default
        ' Every @name placeholder appended to Sql must get a matching entry here, or the command
        ' fails when executed.
        Dim Parametros As New List(Of SqlClient.SqlParameter)
        ' Crea el select a la consulta 
        Sql = "Select MID.*,"
        ' Besides every detail column, the query brings header data, article codes and the three
        ' structure names through aliases.
        Sql = Sql & " MI.id_sucursal1,  " &
                    " MI.cve_sucursal1, " &
                    " MI.movimiento1,   " &
                    " MI.coment1,       " &
                    " MI.coment2,       " &
                    " A.nombre,         " &
                    " A.codigoref,      " &
                    " A.division,       " &
                    " A.depto,          " &
                    " A.familia,        " &
                    " Div.Nombre As NomDivision,  " &
                    " D.Nombre As NomDepto,     " &
                    " F.Nombre As NomFamilia,   " &
                    " MI.TCambio        " &
        " From MovtosInvent MI, MovtosInventDet MID," &
        " Articulos A, Divisiones Div, Deptos D, Familias F"
        ' Tables are listed with commas, so all join conditions live in the WHERE clause; the
        ' article and structure joins are appended later, which is fine because every condition is
        ' ANDed.
        Sql = Sql & " Where MI.movimiento = MID.movimiento"
        ' Agrega Rango de Fechas
        Sql = Sql & " And MI.Fecha >= @FechaIni"
        ' Dates are sent as text in yyyy/MM/dd form, and both ends of the range are inclusive.
        Parametros.Add(New SqlClient.SqlParameter("@FechaIni", Format(DpFechaIni.Value, "yyyy/MM/dd")))
        Sql = Sql & " And MI.Fecha <= @FechaFin"
        Parametros.Add(New SqlClient.SqlParameter("@FechaFin", Format(DpFechaFin.Value, "yyyy/MM/dd")))

        'Empresa
        Sql = Sql & " And MI.id_empresa = @Empresa"
        Parametros.Add(New SqlClient.SqlParameter("@Empresa", Trim(Cbo_id_Empresa.Text)))

        ' Sucursal
        If Trim(Cbo_Id_Sucursal.Text) <> "TODAS" Then
            Sql = Sql & " And MI.Id_Sucursal = @Sucursal "
            Parametros.Add(New SqlClient.SqlParameter("@Sucursal", Cbo_Id_Sucursal.Text))
        End If


        ' Agrega filtro para mostrar solo operaciones validas
        Sql = Sql & " And A.articulo    = MID.Articulo  " &
                    " And Div.division  = A.Division    " &
                    " And D.depto       = A.Depto       " &
                    " And F.familia     = A.Familia     "

        ' Verifica si se filtra por tipo de operacion
        If Cbo_Operacion.Text <> "TODAS" Then
            Sql = Sql & " And MI.Tipo = @Tipo"
            Parametros.Add(New SqlClient.SqlParameter("@Tipo", Trim(Cbo_Operacion.Text)))
        End If

        ' Verifica Si se filtra por Estatus u Observaciones
        If Cbo_Estatus.Text <> "TODOS" Then
            Sql = Sql & " And MI.Estatus = @Estatus"
            Parametros.Add(New SqlClient.SqlParameter("@Estatus", Trim(Cbo_Estatus.Text)))
        End If

        ' Mascara de Estructura
        If Len(Trim(TxtDivision.Text)) >= 1 Then
            Sql = Sql & " And A.Division  = @Division    "
            Parametros.Add(New SqlClient.SqlParameter("@Division", Trim(TxtDivision.Text)))
        End If
        If Len(Trim(TxtDepto.Text)) >= 1 Then
            Sql = Sql & " And A.Depto     = @Depto       "
            Parametros.Add(New SqlClient.SqlParameter("@Depto", Trim(TxtDepto.Text)))
        End If
        If Len(Trim(TxtFamilia.Text)) >= 1 Then
            Sql = Sql & " And A.Familia   = @Familia     "
            Parametros.Add(New SqlClient.SqlParameter("@Familia", Trim(TxtFamilia.Text)))
        End If

        ' Filtro por Articulo
        If Trim(Txt_Articulo.Text) <> "" Then
            Sql = Sql & " And A.articulo = @Articulo"
            Parametros.Add(New SqlClient.SqlParameter("@Articulo", Trim(Txt_Articulo.Text)))
        End If

        ' Sorted by date, then movement, then type.
        Sql = Sql & " Order By Fecha Asc, Movimiento Asc, Tipo Asc  "

        '  Hace una consulta en la base de datos y obtiene los rubros requeridos
        Dim cmd As New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer())
        cmd.Parameters.AddRange(Parametros.ToArray())
        Dim rec As SqlClient.SqlDataReader = cmd.ExecuteReader

        ' With no rows, the reader is closed, a message is shown and no report opens.
        If rec.HasRows = False Then

            rec.Close()
            rec = Nothing
            cmd = Nothing

            Me.Cursor = Cursors.Default
            MsgBox("No se encontraron Movimientos en Inventario de acuerdo a los parámetros especificados", vbInformation, "Reporte")
            Return
        End If

        ' Recorre todos los campos obtenidos del Select
        Dim dt As New DataTable
        ' Load reads the whole result set, so the reader can be closed before the report is bound.
        dt.Load(rec)

        rec.Close()
        rec = Nothing
        cmd = Nothing

        Me.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
        ' The report object receives the table and is then handed to the viewer form.
        Reporte.SetDataSource(dt)
        FrmReporte.Visor.ReportSource = Reporte
        FrmReporte.Show()
    End Sub

    Private Sub CmdFiltroEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFiltroEstructura.Click
        ' ShowDialog blocks until the selector closes, and only then are the globals it sets read
        ' back.
        frmSelEst.ShowDialog()
        Me.TxtDivision.Text = Glb_DivisionArt
        Me.TxtDepto.Text = Glb_DeptoArt
        Me.TxtFamilia.Text = Glb_FamiliaArt
    End Sub

    Private Sub Cmd_BuscaArt_Click(sender As Object, e As EventArgs) Handles Cmd_BuscaArt.Click
        On Error Resume Next
        frmSelArticulo.ShowDialog()
        Txt_Articulo.Text = Glb_Articulo

        ' Trae el art.
        Txt_NombreArticulo.Text = Conexiones.TraeArticulo(Txt_Articulo.Text, "")
        Txt_Articulo.Focus()
    End Sub

    Private Sub Txt_Articulo_LostFocus(sender As Object, e As EventArgs) Handles Txt_Articulo.LostFocus
        On Error Resume Next
        ' An empty code clears the name; otherwise the trimmed code is looked up again.
        If Len(Txt_Articulo.Text) <= 0 Then
            Txt_NombreArticulo.Text = ""
        Else
            Txt_NombreArticulo.Text = Conexiones.TraeArticulo(Trim(Txt_Articulo.Text), "")
        End If

    End Sub

    Private Sub Cmd_Salir_Click(sender As Object, e As EventArgs) Handles Cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub frmOperPorEstructura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rellena las empresas
        pubRellenarCboEmpresas(Cbo_id_Empresa, False)
        ' The global company is applied only when the list has more than one entry.
        If Cbo_id_Empresa.Items.Count > 1 Then
            Cbo_id_Empresa.Text = Glb_Id_Empresa
        End If

        ' Branches are filled for the company selected above, so this call must follow it.
        pubRellenarCboSucursales(Cbo_Id_Sucursal, Trim(Cbo_id_Empresa.Text), {Glb_GrupoUsuario, True})

        ' Rellena las Operaciones
        pubRellenarOperacionesInvOFI(Cbo_Operacion, True, "", "")

        ' The global branch is applied the same way, only when more than one branch is listed.
        If Cbo_Id_Sucursal.Items.Count > 1 Then
            Cbo_Id_Sucursal.Text = Glb_Id_Sucursal
        End If
    End Sub
End Class
