''' <summary>
''' Lets the user pick one machine from a filtered list and hands the choice back through shared
''' variables (iId_MaquinariaSel, sMarca, sModelo, sSerieMaquinaria, sTipoMaquinaria). Load fills
''' the brand, type and model filter combos. Refrescar builds a parameterised query from the filters
''' and fills the grid. Entering or clicking a row copies its five cells into the shared variables.
''' Aceptar closes the window with Aceptado set, so FormClosing keeps that selection; any other way
''' of closing runs Reset and clears it.
''' </summary>
Public Class frmSelMaquinaria
    ''' <summary>
    ''' True only while cmdAceptar_Click is running Me.Close. FormClosing reads it to decide whether
    ''' the selection survives.
    ''' </summary>
    Dim Aceptado As Boolean

    ''' <summary>
    ''' The filter text and the rows are cleared on close, and so is the selection unless Aceptar
    ''' closed the window.
    ''' </summary>
    Private Sub frmSelMaquinaria_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not Aceptado Then Me.Reset()
        txtFiltro.Text = ""
        Me.Grid.Rows.Clear()
    End Sub

    Private Sub frmSelMaquinaria_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormateaGrid()
        Call CargaMarcasMaquinaria(Me.CboMarcaFiltro, True)
        Call CargaTiposMaquinaria(Me.CboTipoFiltro, True)
        ' The model list depends on the selected type and brand, so those two combos must be
        ' loaded first.
        Call CargaModelosMaquinaria(Me.CboModeloFiltro, Me.CboTipoFiltro.SelectedValue, CboMarcaFiltro.SelectedValue, True)
        txtFiltro.Focus()
    End Sub

    Private Sub frmSelMaquinaria_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Keeps the grid below the options frame with a 40-pixel margin as the window resizes.
        ' Errors during resizing are ignored.
        Me.Grid.Height = Me.Height - Me.FrameOpciones.Height - 40
    End Sub

    Private Sub FormateaGrid()
        ' Column 0 holds Id_Maquinaria.
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub cmdRefrescar_Click_1(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub RellenaGrid()
        Dim Cont As Integer
        On Error GoTo Err_RellenaGrid

        Dim Sql As String = ""
        Dim Params As New List(Of SqlClient.SqlParameter)

        Sql = Sql & " Select  M1.Id_Maquinaria, "
        Sql = Sql & " M1.Serie,                 "
        Sql = Sql & " M3.Modelo,                "
        Sql = Sql & " M4.TipoMaquinaria,        "
        Sql = Sql & " M2.Marca                  "
        Sql = Sql & " From  Maquinaria M1       "
        Sql = Sql & " inner join Marcas M2 on M1.id_marca                       =   M2.id_marca         "
        Sql = Sql & " inner join ModeloMaquinaria M3 on M1.Id_Modelo            =   M3.Id_Modelo        "
        Sql = Sql & " inner join TipoMaquinaria   M4 on M3.Id_TipoMaquinaria    =   M4.Id_TipoMaquinaria"
        Sql = Sql & " Where M1.id_Maquinaria <> 0                                                       "

        If Trim(txtEstatusTaller.Text) <> "TODOS" Then
            Sql = Sql & " And  m1.id_maquinaria not in                                                      "
            Sql = Sql & " (Select id_maquinaria from RecepcionMaquinaria where Estatus='SERVICIO')          "

            Sql = Sql & " And M1.id_cliente = @id_cliente                            "
            Params.Add(New SqlClient.SqlParameter("@id_cliente", Trim(txtID_Cliente.Text)))
        End If

        ' A SelectedValue of 0 leaves this filter off. The same rule applies to the type and model
        ' combos below.
        If CboMarcaFiltro.SelectedValue <> 0 And CboMarcaFiltro.SelectedValue.ToString.Trim.Length > 0 Then
            Sql = Sql & " And M1.id_marca = @id_marca"
            Params.Add(New SqlClient.SqlParameter("@id_marca", CboMarcaFiltro.SelectedValue))
        End If

        If CboTipoFiltro.SelectedValue <> 0 Then
            Sql = Sql & " And M4.id_TipoMaquinaria = @id_TipoMaquinaria"
            Params.Add(New SqlClient.SqlParameter("@id_TipoMaquinaria", CboTipoFiltro.SelectedValue))
        End If

        If CboModeloFiltro.SelectedValue <> 0 Then
            Sql = Sql & " And M3.id_modelo = @id_modelo"
            Params.Add(New SqlClient.SqlParameter("@id_modelo", CboModeloFiltro.SelectedValue))
        End If


        ' Matches the series anywhere in the text. For example, "AB1" becomes the pattern "%AB1%".
        If Trim(txtFiltro.Text) <> "" Then
            Sql = Sql & " And Serie Like @serie"
            Params.Add(New SqlClient.SqlParameter("@serie", "%" & Trim(txtFiltro.Text) & "%"))
        End If

        Sql = Sql & " Order By M1.id_maquinaria"


        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Me.Grid.Rows.Clear()
        Me.Barra.Value = 0
        ' Glb_cnnServer must already be open, because ExecuteReader fails on a closed connection.
        Dim mCmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        mCmd.Parameters.AddRange(Params.ToArray)
        Dim mDr As SqlClient.SqlDataReader = mCmd.ExecuteReader

        If mDr.HasRows Then
            Me.Cursor = Cursors.WaitCursor
            While mDr.Read
                ' The value order here must match the grid columns and the Cells(0) to Cells(4)
                ' indices read in Grid_CellClick.
                Me.Grid.Rows.Add(Convert.ToInt32(mDr.Item("Id_Maquinaria")), Trim(mDr.Item("Marca")), Trim(mDr.Item("Modelo")), Trim(mDr.Item("Serie")), Trim(mDr.Item("TipoMaquinaria")))
                Cont = Cont + 1
                ' Maximum stays one above Cont so that setting Value to Cont is always in range.
                ' For example, after three rows Maximum is 4 and Value is 3.
                Me.Barra.Maximum = Cont + 1
                Me.Barra.Value = Cont
            End While
        End If
        ' The title shows the row count, which is 0 when nothing matches.
        Me.Text = Cont & " Maquinas Encontradas"
        Me.Cursor = Cursors.Default
        mDr.Close()
        mDr = Nothing
        mCmd = Nothing

        Grid.Focus()
        Exit Sub
Err_RellenaGrid:
        ' Closes the reader on failure so the shared connection is not left with an open reader.
        If mDr IsNot Nothing Then mDr.Close()
        Me.Cursor = Cursors.Default
        mDr = Nothing
        mCmd = Nothing
        MsgBox(Err.Description, , "Error (RellenaGrid)")
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs)
        RellenaGrid()

    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick

        If Grid.Rows.Count >= 1 Then
            ' Reads from the current cell's row rather than e.RowIndex, so the same code also
            ' works when called from CellEnter.
            iId_MaquinariaSel = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString)
            sMarca = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString)
            sModelo = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
            sSerieMaquinaria = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(3).Value.ToString)
            sTipoMaquinaria = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(4).Value.ToString)
            ' The title shows the Id and brand, for example "15 - Marca".
            Me.Text = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString) & " - " & Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString)


        Else
            ' With an empty grid, the selection is cleared to the same values Reset uses.
            iId_MaquinariaSel = 0
            sMarca = ""
            sModelo = ""
            sSerieMaquinaria = ""
            sTipoMaquinaria = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Aceptado = True
        ' Close raises FormClosing right away, which still sees Aceptado as True and so skips
        ' Reset.
        Me.Close()
        ' Cleared afterwards so that a later close of this instance resets the selection unless
        ' Aceptar is pressed again.
        Aceptado = False
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        ' Moving between rows with the keyboard updates the selection just as a click does.
        Grid_CellClick(sender, e)

    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts the row last entered, the same as double-clicking it.
        If e.KeyCode = Keys.Enter And Grid.Focused = True Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancelar clears the selection through FormClosing, as closing the window does. Only Aceptar
    ''' keeps the last row entered.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears every shared selection variable. FormClosing calls this whenever the window closes
    ''' without Aceptar.
    ''' </summary>
    Sub Reset()
        iId_MaquinariaSel = 0
        sMarca = ""
        sModelo = ""
        sSerieMaquinaria = ""
        sTipoMaquinaria = ""
    End Sub

End Class
