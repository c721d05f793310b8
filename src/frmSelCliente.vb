' Searches client records by a text filter and a status, lists them in a grid and lets the user
' pick one, handing the chosen id back through the shared Glb_IdCliente. RellenaGrid first calls
' CuentaRegistros, which uses the same WHERE conditions, to size the progress bar, then reads the
' rows into the grid. As the current cell moves, the row's id is copied into Glb_IdCliente.
' Aceptar, a double-click or Enter close the form keeping that id, while Cancelar sets it to 0.
' Closing the form also clears the filter, the status and the grid.
Imports System.Data.SqlClient
Public Class frmSelCliente

    Private Sub frmSelCliente_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtFiltro.Text = ""
        cmbEstatus.Text = "TODOS"
        Grid.Rows.Clear()
    End Sub

   
    Private Sub frmSelCliente_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call FormateaGrid()
        cmbEstatus.SelectedIndex = 0
        txtFiltro.Focus()
    End Sub

    Private Sub frmSelCliente_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Keeps the grid filling the height above the options frame, with 40 pixels to spare. Any
        ' error raised while resizing is ignored.
        Grid.Height = Me.Height - FrameOpciones.Height - 40
    End Sub

    Private Sub FormateaGrid()
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Counts the rows RellenaGrid will load. Its WHERE clause must stay identical to the one in
    ''' RellenaGrid, or the count will no longer match the rows the progress bar is stepped through.
    ''' </summary>
    Private Function CuentaRegistros() As Integer
        Dim Sql As String = ""
        Sql &= " Select Count(*) As Registros  "
        Sql &= " From Clientes              "
        ' The client with id '999999' is always left out of the list.
        Sql &= " Where Id_Cliente <> '999999'   "

        ' An empty or blank filter adds no text condition, so every client matching the status is
        ' counted.
        If Trim(txtFiltro.Text) <> "" Then
            Sql = Sql & " And (nombre Like '%' + @Filtro + '%'"
            ' The exact id match is added only for numeric input. For example, "123" also matches
            ' Id_cliente = 123, while "ABC" searches only name and RFC.
            If IsNumeric(Trim(txtFiltro.Text)) Then
                Sql = Sql & " Or Id_cliente = @Filtro"
            End If
            Sql = Sql & " Or RFC Like '%' + @Filtro + '%')"
        End If
        If Trim(cmbEstatus.Text) <> "TODOS" Then
            Sql = Sql & " And Estatus = @Estatus "
        End If

        Dim ComandoSQL = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' Both parameters are always added, even when the query text does not use them.
        ComandoSQL.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        ComandoSQL.Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
        ' ExecuteScalar runs on the shared Glb_cnnServer, which has to be open already.
        Dim intRegs As Integer = ComandoSQL.ExecuteScalar
        ComandoSQL = Nothing

        Return intRegs
    End Function
    Private Sub RellenaGrid()
        Dim Fila As Integer
        ' Any error jumps to Err_RellenaGrid, which restores the cursor, closes the reader if one
        ' was opened and reports the message.
        On Error GoTo Err_RellenaGrid
        Dim Sql As String = ""
        Sql &= " Select Id_Cliente,nombre,Rfc,coalesce(Telefono,'')Telefono,Coalesce(Estatus,'')Estatus,Coalesce(Email ,'')Email "
        Sql &= " From Clientes                    "
        Sql &= " Where id_cliente <> '999999' "
        If Trim(txtFiltro.Text) <> "" Then
            Sql = Sql & " And (nombre Like '%' + @Filtro + '%'"

            If IsNumeric(Trim(txtFiltro.Text)) Then
                Sql = Sql & " Or Id_cliente = @Filtro"
            End If
            Sql = Sql & " Or RFC Like '%' + @Filtro + '%')"
        End If
        If Trim(cmbEstatus.Text) <> "TODOS" Then
            Sql = Sql & " And Estatus = @Estatus "
        End If
        Sql = Sql & " Order By Id_cliente Asc"
        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        ' The count is taken before reading so the progress bar's Maximum and the window title are
        ' set ahead of the rows.
        Dim intReg As Integer = CuentaRegistros()
        Barra.Maximum = intReg
        Barra.Value = 0
        Me.Text = intReg & " Clientes Encontradas"

        Dim ComandoSql = New SqlCommand(Sql, Glb_cnnServer)
        ComandoSql.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        ComandoSql.Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
        Dim RegistrosSQL As SqlDataReader = ComandoSql.ExecuteReader
        If RegistrosSQL.HasRows Then
            Me.Cursor = Cursors.WaitCursor
            Do While RegistrosSQL.Read = True
                ' Values go into the grid columns in this order: id, name, RFC, phone, email,
                ' status. Phone, status and email are coalesced to '' in the query, so Trim never
                ' receives a null for them.
                Grid.Rows.Add(Trim(RegistrosSQL.Item("Id_Cliente")), Trim(RegistrosSQL.Item("nombre")), Trim(RegistrosSQL.Item("RFC")), Trim(RegistrosSQL.Item("Telefono")), Trim(RegistrosSQL.Item("Email")), Trim(RegistrosSQL.Item("Estatus")))
                ' Any status other than NORMAL tints the row pink. Fila is the index of the row
                ' just added, because the grid was cleared before loading.
                If Trim(RegistrosSQL.Item("Estatus")) <> "NORMAL" Then
                    Grid.Rows(Fila).DefaultCellStyle.BackColor = Color.LightPink
                End If
                Fila = Fila + 1
                Barra.Value = Fila
            Loop
        End If

        Me.Cursor = Cursors.Default
        RegistrosSQL.Close()
        RegistrosSQL = Nothing
        ComandoSql = Nothing
        Grid.Focus()
        Exit Sub

Err_RellenaGrid:
        Me.Cursor = Cursors.Default
        If Not RegistrosSQL Is Nothing Then RegistrosSQL.Close()
        RegistrosSQL = Nothing
        ComandoSql = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (RellenaGrid)")
    End Sub

    Private Sub cmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellClick
        If (Grid.Rows.Count() >= 1) Then

            ' Glb_IdCliente is set on every cell entry; Cancel clears it again.
            Glb_IdCliente = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString)
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString) & " - " & Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString)
        Else
            ' With no rows in the grid, the selection is reset to 0.
            Glb_IdCliente = 0
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' An empty id is turned into 0, so the caller always receives a value.
        If Len(Glb_IdCliente) = 0 Then Glb_IdCliente = 0
        Me.Close()
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        Call cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        Call Grid_CellClick(sender, e)
    End Sub

   
    Private Sub Grid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts only while the grid has focus.
        If e.KeyCode = Keys.Enter And Grid.Focused = True Then
            Call cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Reset()
        ' Zero tells the caller that no client was chosen.
        Glb_IdCliente = 0
        Me.Close()
    End Sub
End Class
