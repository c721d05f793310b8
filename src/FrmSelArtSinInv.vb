''' <summary>
''' Lists articles from the ArticulosSinInv table so the user can pick one, and passes the choice
''' back through the shared globals Glb_Articulo and Glb_NombreArticulo. RellenaGrid builds the
''' query from the article and name filter boxes, fills the grid, and marks rows whose status is not
''' ACTIVO. Clicking, entering or double-clicking a row sets both globals. Accept closes the form
''' and keeps the selection; Cancel clears it first. Clicking the applications column opens
''' frmAplicacionArtMaq as a dialog for the selected article.
''' </summary>
Public Class FrmSelArtSinInv
    Public Sub Limpiar()
        ' Clears the selection globals as well as the filters and grid, so an empty selection
        ' means nothing was chosen.
        Glb_Articulo = ""
        Glb_NombreArticulo = ""
        txtFiltro.Text = ""
        TxtArticulo.Text = ""
        Grid.Rows.Clear()
    End Sub
    Private Sub FrmSelArtTaldedex_Load(sender As Object, e As EventArgs) Handles Me.Load


        FormateaGrid()

        Limpiar()

        TxtArticulo.Focus()

    End Sub
    Private Sub FrmSelArtTaldedex_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        On Error Resume Next

        ' Leaves room for FrameOpciones plus a 40-pixel margin; any error during resizing is
        ' ignored.
        Grid.Height = (Me.Height - FrameOpciones.Height) - 40

    End Sub
    Private Sub FormateaGrid()

        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub
    Private Sub RellenaGrid()


        Dim strSQL As String = ""

        ' A non-empty txtBandera limits the result to the first 100 articles.
        If txtBandera.Text <> "" Then
            strSQL = "Select TOP(100) a.Articulo, a.nombre,a.Division,a.Depto,a.Familia, a.estatus, "
        Else
            strSQL = "Select a.Articulo, a.nombre,a.Division,a.Depto,a.Familia, a.estatus, "
        End If

        ' The subquery describes the article's machine as brand, type, model and serial; Coalesce
        ' turns a missing machine into an empty string.
        strSQL = strSQL & " Coalesce((Select  "
        strSQL = strSQL & " M1.Marca+ ' ' + M3.TipoMaquinaria + ' ' + M2.Modelo + ' ' + M.Serie From Maquinaria M "
        strSQL = strSQL & " inner join Marcas M1 on M.id_Marca=M1.id_Marca "
        strSQL = strSQL & " inner join ModeloMAquinaria M2 on M2.id_modelo = M.Id_Modelo "
        strSQL = strSQL & " inner join TipoMaquinaria M3 on M3.Id_TipoMaquinaria = M2.Id_TipoMaquinaria "
        strSQL = strSQL & " Where M.Id_MAquinaria = A.Id_Maquinaria ),'' ) as PerteneceA"
        strSQL = strSQL & " From ArticulosSinInv A  "
        ' This always-present condition lets each filter below start with AND.
        strSQL = strSQL & " Where A.Articulo <>'' "

        Dim Filtro As String = ""

        ' Both filters are substring matches and combine with AND, so an article must match every
        ' box that is filled in.
        If TxtArticulo.Text.Trim <> "" Then
            Filtro = Filtro & " AND a.articulo Like '%' + @Articulo + '%'"
        End If

        If txtFiltro.Text.Trim <> "" Then
            Filtro = Filtro & " And a.nombre like '%' + @Nombre + '%'"
        End If

        strSQL = strSQL & Filtro & " Order By a.articulo Asc "


        Grid.Rows.Clear()

        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()

        Barra.Maximum = 100

        Barra.Value = 0

        Dim i As Integer

        Dim cmd As New SqlClient.SqlCommand(strSQL, Conexiones.Glb_cnnServer())
        ' Both parameters are always added, even when the query does not use them.
        cmd.Parameters.AddWithValue("@Articulo", Trim(TxtArticulo.Text))
        cmd.Parameters.AddWithValue("@Nombre", Trim(txtFiltro.Text))

        Dim rs As SqlClient.SqlDataReader

        rs = cmd.ExecuteReader
        Try

        If rs.HasRows Then
            Me.Cursor = Cursors.WaitCursor
            Do While rs.Read
                ' The bar shows only three states (0, 50 and 100), not real progress.
                Barra.Value = 50

                Grid.Rows.Add(Trim(rs!Articulo), Trim(rs!Nombre), Trim(rs!Division), Trim(rs!Depto), Trim(rs!Familia), Trim(rs!PerteneceA), Trim(rs!Estatus))

                ' The grid was cleared before the loop, so i equals the index of the row just
                ' added, and that row is coloured.
                If Trim(rs!Estatus) <> "ACTIVO" Then

                    Grid.Rows(i).DefaultCellStyle.BackColor = Color.LightPink

                End If

                i = i + 1
            Loop
        End If
        Finally
            rs.Close()
        End Try

        Barra.Value = 100

        ' The title shows how many rows were loaded, for example "100 Articulos Encontrados" when
        ' the TOP(100) limit applies.
        Me.Text = i & " Articulos Encontrados"

        Me.Cursor = Cursors.Default
        rs = Nothing
        cmd = Nothing

        Grid.Focus()
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click

        RellenaGrid()

    End Sub
    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        Dim row As Integer

        row = e.RowIndex

        ' A click on the header row clears the selection.
        If row < 0 Then
            Glb_Articulo = ""
            Glb_NombreArticulo = ""
            Exit Sub
        End If

        Glb_Articulo = Grid.Rows(row).Cells("ColArticulo").Value

        Glb_NombreArticulo = Grid.Rows(row).Cells("ColNombre").Value

        ' Only a click in the COLAPLICACIONES column opens the applications dialog. Any other
        ' column just selects the row.
        If Grid.Columns(e.ColumnIndex).Name.Trim.ToUpper = "COLAPLICACIONES" And Grid.CurrentCell.RowIndex <= Grid.Rows.Count - 1 And Grid.Rows.Count >= 1 Then

            frmAplicacionArtMaq.lblArticulo.Text = Trim(Glb_Articulo)
            frmAplicacionArtMaq.lblDescripcion.Text = Trim(Glb_NombreArticulo)
            frmAplicacionArtMaq.ShowDialog()

        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' With no selection, callers get 0 instead of an empty value.
        If Len(Glb_Articulo) = 0 Then
            Glb_Articulo = 0
        End If
        Me.Close()

    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub
    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        ' Entering the header row clears the selection. Otherwise the row just entered becomes the
        ' selection, so keyboard moves update it too.
        If e.RowIndex < 0 Then
            Glb_Articulo = ""
            Glb_NombreArticulo = ""
        Else
            Glb_Articulo = Grid.Rows(e.RowIndex).Cells("ColArticulo").Value
            Glb_NombreArticulo = Grid.Rows(e.RowIndex).Cells("ColNombre").Value
        End If
    End Sub
    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter in the grid accepts the current selection, the same as a double-click.
        If e.KeyCode = Keys.Enter And Grid.Focused Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        Reset()
        ' Clearing the globals before closing makes a cancel look like no selection to the caller.
        Limpiar()
        Me.Close()

    End Sub

    Private Sub FrameOpciones_Enter(sender As Object, e As EventArgs) Handles FrameOpciones.Enter

    End Sub
End Class
