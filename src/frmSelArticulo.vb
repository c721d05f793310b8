' Lets the user search the alm.Articulos table and pick one article. The pick is handed back
' through NetVariables.Glb_Articulo and Glb_NombreArticulo. Load clears both values, a grid click
' sets them, and Cancel clears them again. Refresh calls RellenaGrid, which first calls
' CuentaRegistros to size the progress bar and then reads the matching rows into the grid. Both
' queries run on the shared Conexiones.Glb_cnnServer connection.
Imports System.Data.SqlClient

Public Class frmSelArticulo
    Private Sub frmSelArticulo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the filter and rows means that, if the same form instance is shown again, it
        ' starts empty until Refresh is pressed.
        txtFiltro.Text = ""
        Grid.Rows.Clear()
    End Sub

    Private Sub frmSelArticulo_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormateaGrid()
        ' Resetting here makes a form closed without any row click return an empty selection.
        NetVariables.Glb_Articulo = ""
        NetVariables.Glb_NombreArticulo = ""
        txtFiltro.Focus()
        cmbEstatus.Text = "ACTIVO"
    End Sub

    Private Sub frmSelArticulo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        On Error Resume Next

        ' The grid fills the form height left below FrameOpciones, less a 40-pixel margin; any
        ' error from the resize is ignored.
        Grid.Height = Me.Height - FrameOpciones.Height - 40

    End Sub

    Private Sub FormateaGrid()

        On Error GoTo L0

        Grid.Columns("ColArticulo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Exit Sub

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns how many rows RellenaGrid will load. It returns 0 and shows the error if the query
    ''' fails.
    ''' </summary>
    Private Function CuentaRegistros() As Integer

        On Error GoTo L0

        Dim sSqlString As String

        sSqlString = ""

        sSqlString = sSqlString + " Select CoalEsce(Count(*),0) As Registros  "
        sSqlString = sSqlString + " From alm.Articulos A"
        ' This WHERE clause must stay the same as the one in RellenaGrid, or the count will not
        ' match the rows read.
        sSqlString = sSqlString + " Where A.Articulo <> '000000'"
        sSqlString = sSqlString + " And Coalesce(A.Es_Promocion,0) =0 "

        If Trim(txtFiltro.Text) <> "" Then

            ' The filter opens two parentheses and closes one. With filter "12" and status ACTIVO
            ' the result is And (( A.articulo Like '%12%' or A.Nombre Like '%12%' Or A.Articulo =
            ' '12' Or A.CodigoProveedor Like '%12%' ) And A.Estatus = @Estatus ). So the status
            ' test stays inside the outer group.
            sSqlString = sSqlString + " And (( A.articulo Like '%' + @Filtro + '%'"
            sSqlString = sSqlString + " or A.Nombre Like '%' + @Filtro + '%'"

            If IsNumeric(txtFiltro.Text) = True Then
                sSqlString = sSqlString + " Or A.Articulo = @Filtro"
            End If

            sSqlString = sSqlString + " Or A.CodigoProveedor Like '%' + @Filtro + '%' )"

        End If

        If Trim(cmbEstatus.Text) <> "TODOS" Then
            sSqlString = sSqlString + " And A.Estatus = @Estatus "
        End If

        ' Closes the outer parenthesis opened by the filter. With no filter, no parenthesis was
        ' opened.
        If Trim(txtFiltro.Text) <> "" Then
            sSqlString = sSqlString + " ) "
        End If

        Dim Comando As New SqlCommand(sSqlString, Conexiones.Glb_cnnServer)
        ' Both parameters are always added, taking the trimmed text, whichever clauses the query
        ' uses.
        Comando.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        Comando.Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
        CuentaRegistros = CInt(Comando.ExecuteScalar)

        Comando = Nothing

        Exit Function

L0:
        CuentaRegistros = 0
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (CuentaRegistros)")

        Exit Function

    End Function

    Private Sub RellenaGrid()

        Dim sSqlString As String

        sSqlString = ""

        sSqlString = sSqlString + " Select A.Articulo,A.Nombre,A.CodigoProveedor, "
        sSqlString = sSqlString + " A.Division,A.Depto,A.Familia,   "
        sSqlString = sSqlString + " A.Estatus    "
        sSqlString = sSqlString + " From alm.Articulos A"
        sSqlString = sSqlString + " Where A.Articulo <> '000000'"
        sSqlString = sSqlString + " And Coalesce(A.Es_Promocion,0) =0 "

        If Trim(txtFiltro.Text) <> "" Then

            sSqlString = sSqlString + " And (( A.articulo Like '%' + @Filtro + '%'"
            sSqlString = sSqlString + " or A.Nombre Like '%' + @Filtro + '%'"

            If IsNumeric(txtFiltro.Text) = True Then
                sSqlString = sSqlString + " Or A.Articulo = @Filtro"
            End If

            sSqlString = sSqlString + " Or A.CodigoProveedor Like '%' + @Filtro + '%' )"

        End If

        If Trim(cmbEstatus.Text) <> "TODOS" Then
            sSqlString = sSqlString + " And A.Estatus = @Estatus "
        End If

        If Trim(txtFiltro.Text) <> "" Then
            sSqlString = sSqlString + " ) Order By A.Nombre Asc"
        Else
            sSqlString = sSqlString + "  Order By A.Nombre Asc"
        End If

        Grid.Rows.Clear()


        Me.Cursor = Cursors.WaitCursor

        Dim nConta As Integer
        Dim tReg As Integer
        Dim Comando As SqlCommand
        Dim dr As SqlDataReader

        Grid.Rows.Clear()


        ' The count must run before ExecuteReader. While a reader is open on the shared
        ' connection, it cannot run another command.
        tReg = CuentaRegistros()
        Barra.Maximum = tReg
        Barra.Value = 0

        Comando = New SqlCommand(sSqlString, Conexiones.Glb_cnnServer)
        Comando.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        Comando.Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
        dr = Comando.ExecuteReader()
        Try

        If dr.HasRows Then

            Me.Cursor = Cursors.WaitCursor

            While dr.Read

                Grid.Rows.Add(
                    Trim(dr!Articulo),
                    Trim(dr!Nombre),
                    Trim(dr!CodigoProveedor),
                    Trim(dr!Division),
                    Trim(dr!Depto),
                    Trim(dr!Familia),
                    Trim(dr!Estatus)
                       )

                ' nConta works as the index of the row just added. This holds because the grid was
                ' cleared and rows are appended in reader order.
                If Trim(dr!Estatus) <> "ACTIVO" Then
                    Grid.Rows(nConta).DefaultCellStyle.BackColor = Color.LightPink
                End If

                nConta = nConta + 1
                ' The guard keeps Value within Maximum if more rows are read than were counted. A
                ' failed count gives a Maximum of 0.
                If nConta <= Barra.Maximum Then Barra.Value = nConta

            End While

        End If
        Finally
            ' Closing the reader here frees the shared connection even if filling the grid throws.
            dr.Close()
            Me.Cursor = Cursors.Default
        End Try

        Me.Text = nConta & " Articulos Encontradas"

        dr = Nothing
        Comando = Nothing

        Grid.Focus()

    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' The chosen article is published to NetVariables here. Aceptar, double-click and Enter
    ''' only close the form, so they return whatever row was last clicked.
    ''' </summary>
    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count >= 1 Then
            ' The row is taken from CurrentCell rather than from e.RowIndex.
            NetVariables.Glb_Articulo = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString)
            NetVariables.Glb_NombreArticulo = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombre").Value.ToString)
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString) + " - " +
                Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombre").Value.ToString)
        Else
            NetVariables.Glb_Articulo = ""
            NetVariables.Glb_NombreArticulo = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Len(Nothing) is 0 in VB, so an unset value is normalised to an empty string before
        ' closing.
        If Len(NetVariables.Glb_Articulo) = 0 Then
            NetVariables.Glb_Articulo = ""
        End If

        Me.Close()
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts the current selection in the same way as the Aceptar button.
        If e.KeyCode = Keys.Enter And Grid.Focused Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Clearing both values tells the caller that nothing was chosen.
        NetVariables.Glb_Articulo = ""
        NetVariables.Glb_NombreArticulo = ""
        Me.Close()
    End Sub
End Class
