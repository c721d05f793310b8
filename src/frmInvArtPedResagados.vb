' Lists in-stock articles whose Arancel starts with E, by branch and optionally by article, and
' can export them to Excel. The load handler fills the branch and responsible-person filter
' combos. The refresh button runs RellenaGrid, which gets its query from EstableceSql and fills
' the grid row by row while advancing a progress bar. The article filter box is checked against
' the database when it loses focus, and the search button fills it from a picker dialog.
Imports System.Data.SqlClient

Public Class frmInvArtPedResagados

    Private InvMovimiento As String
    Private iEstatusInvFisico As String
    Private iPlazo As Integer = 0
    ''' <summary>
    ''' cmdNuevo sets this to 1.
    ''' </summary>
    Private AccionInvArtPedResagados As Integer
    Private Transa As SqlTransaction
    Private RowTemDetalle As DataRow
    Private rowTempCredito As DataRow
    Private iOpGpoCredito As Integer = 0
    Private iOpcEx1 As Integer = 0
    Private iOpcCbos As Integer = 0
    Private iSelectTab As Integer
    Private Sub FormateaGrid()
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' BtnCancelar is reset to False here so the article box's LostFocus check is active from the
    ''' start.
    ''' </summary>
    Private Sub frmInvArtPedResagados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnCancelar = False
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If
        FormateaGrid()

        ' iOpcCbos is 0 while the combos are being filled and is set to 1 once their initial
        ' selections are made.
        iOpcCbos = 0
        pubRellenarCboSucursales(CboSucursalConsulta, True)
        pubRellenarCbos(CboResponsableConsulta, "Gob_Usuarios", "id", "Nombre", True, True)
        If CboResponsableConsulta.Items.Count > 0 Then CboResponsableConsulta.SelectedValue = 0
        CboSucursalConsulta.SelectedIndex = 0
        iOpcCbos = 1
    End Sub

    Private Sub frmInvArtPedResagados_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' If either height assignment raises an error, it is skipped and the handler carries on.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub

    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False
        BtnExportarAExcel.Enabled = False
    End Sub


    Private Sub CmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds the listing query from the current filters. Only rows with a positive existence for
    ''' the current company are included, and rows are sorted by division, department and family.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim SqlStr As String = ""
        SqlStr &= " Select S.id_sucursal ,E.Articulo,A.Nombre,"
        ' CostoTotal is the average cost times the existence. For example, 3 units at 12.50 gives
        ' 37.50. NULLs count as 0.
        SqlStr &= " coalesce(E.Existencia,0) as ExistenciaActual,coalesce(E.CostoProm,0)as Costo,(coalesce(E.CostoProm,0) * coalesce(E.Existencia,0)) as CostoTotal, E.Arancel,"
        ' Comentarios describes the most recent order by date with status 'Actualizad' that
        ' contains the article. If there is no such order, or any concatenated column is NULL, the
        ' value becomes an empty string.
        SqlStr &= " Coalesce((Select top 1 ' OC: ' + P.Pedido + '  Fecha OC: '+ convert(nvarchar(10), P.Fecha,101) + ' Cantidad Pedida :' + cast (D.pedida as nvarchar(10)) "
        SqlStr &= " + ' Observaciones :' + P.observ1 + ' Servicio Taller :' +P.ServicioTaller  "
        SqlStr &= " From pedidos P inner join pedidosdet D on P.pedido =D.pedido "
        SqlStr &= " Where D.id_empresa =P.Id_Empresa and D.Articulo=E.Articulo and P.estatus ='Actualizad' order by P.Fecha desc"
        SqlStr &= " ),'') as Comentarios"
        SqlStr &= " From Existencias E "
        SqlStr &= " Inner join alm.Articulos A on E.Articulo =A.Articulo  "
        SqlStr &= " Inner join Gob_Rel_DirEmpSuc S on E.id_empresa =s.id_empresa and E.tienda =s.clave"
        SqlStr &= " Where E.Arancel like'E%' and  coalesce(E.Existencia,0) >0"
        SqlStr &= " and E.id_empresa=@Id_Empresa "
        ' A branch filter is added only when the combo text is neither empty nor "TODAS", so
        ' either of those means all branches.
        If CboSucursalConsulta.Text.Trim.ToUpper <> "TODAS" And CboSucursalConsulta.Text.Trim.Length > 0 Then
            SqlStr &= " And S.Id_Sucursal =@Id_Sucursal "
        End If
        If Len(Trim(txt_ArticuloConsulta.Text)) > 0 Then
            SqlStr &= " And A.Articulo =@Articulo "
        End If
        SqlStr &= " Order by A.division,A.Depto,A.Familia "
        EstableceSql = SqlStr
    End Function

    ''' <summary>
    ''' Runs the EstableceSql query and rebuilds the grid. The row count goes into the form title.
    ''' On any error, the handler at L0 restores the cursor, closes an open reader and shows the
    ''' message.
    ''' </summary>
    Sub RellenaGrid()
        On Error GoTo L0
        Dim Sql As String = ""
        Dim Velocidad As Integer

        Sql = EstableceSql()

        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer())
        ' All three parameters are always bound. The query refers to @Id_Sucursal and @Articulo
        ' only when EstableceSql added their clauses. The branch value is the combo's displayed
        ' text.
        Cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim)
        Cmd.Parameters.AddWithValue("@Id_Sucursal", CboSucursalConsulta.Text.Trim)
        Cmd.Parameters.AddWithValue("@Articulo", txt_ArticuloConsulta.Text)
        Dim rdr As SqlDataReader
        Dim Aceptadas As Integer = 0

        rdr = Cmd.ExecuteReader()
        Cursor = Cursors.WaitCursor
        ' Existing rows are cleared first, so each refresh replaces the grid contents instead of
        ' adding to them.
        Grid.Rows.Clear()
        Dim Folio As String = ""
        Dim FechaAcep As String = ""
        Barra.Value = 0

        If rdr.HasRows Then
            While rdr.Read
                ' The total row count is not known from a reader, so the bar's Maximum is kept one
                ' step ahead. For the first row, Value is 0, then Maximum becomes 1 and Value 1.
                ' For the second row, Maximum becomes 2 and Value 2.
                Barra.Value = Aceptadas
                Grid.Rows.Add(Trim(rdr.Item("Id_Sucursal")),
                          Trim(rdr.Item("Articulo")),
                          Trim(rdr.Item("Nombre")),
                          rdr.Item("ExistenciaActual"),
                          FormatNumber(rdr.Item("Costo"), 2),
                          FormatNumber(rdr.Item("CostoTotal"), 2),
                          Trim(rdr.Item("Arancel")),
                          Trim(rdr.Item("Comentarios")))
                ' The newly added row is always the last one, so its article cell is styled
                ' through index Count - 1.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColArticulo").Style.BackColor = Color.LightYellow
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColArticulo").Style.ForeColor = Color.Black
                Aceptadas = Aceptadas + 1
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1
            End While
        End If
        Cursor = Cursors.Default
        Text = My.Application.Info.ProductName + " (" & Aceptadas & ") Inventarios Fisicos Encontrados "
        rdr.Close()
        rdr = Nothing
        Cmd = Nothing
        Exit Sub
L0:
        Cursor = Cursors.Default
        Cmd = Nothing
        If rdr IsNot Nothing AndAlso Not rdr.IsClosed Then rdr.Close()
        rdr = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Buttons disabled here come back only when ActivaAcciones runs.
        AccionInvArtPedResagados = 1
        DesActivaAcciones()
        Me.Text = My.Application.Info.ProductName + " ( Nuevo Registro de Inventarios )"
    End Sub

    Private Sub BtnBuscArticuloConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscArticuloConsulta.Click
        On Error Resume Next
        ' After the picker closes, the chosen code is read from Glb_Articulo and its name is
        ' looked up. Errors are ignored.
        frmSelArticulo.ShowDialog()
        txt_ArticuloConsulta.Text = Glb_Articulo
        txtNombreArticuloConsulta.Text = TraeArticulo(txt_ArticuloConsulta.Text, "")
    End Sub

    Private Sub txt_ArticuloConsulta_LostFocus(sender As Object, e As EventArgs) Handles txt_ArticuloConsulta.LostFocus
        ' Validation is skipped while BtnCancelar is True.
        If BtnCancelar = False Then
            If Len(Trim(txt_ArticuloConsulta.Text)) > 0 Then
                ' A result of zero or less counts as not found. The text is selected and focus
                ' moves to the search button so another code can be chosen. Otherwise the name is
                ' filled in and focus moves to refresh.
                If ExisteArticulo(Trim(txt_ArticuloConsulta.Text), "ARTICULO", Nothing) <= 0 Then
                    MsgBox("El Artículo : " + Trim(txt_ArticuloConsulta.Text) + " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
                    txt_ArticuloConsulta.SelectionStart = 0
                    txt_ArticuloConsulta.SelectionLength = Len(txt_ArticuloConsulta.Text)
                    BtnBuscArticuloConsulta.Focus()
                Else
                    txtNombreArticuloConsulta.Text = TraeArticulo(txt_ArticuloConsulta.Text, "")
                    cmdRefrescar.Focus()
                End If
            End If
        End If
    End Sub

End Class
