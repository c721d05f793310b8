' Lists workshop detail lines that are not yet in the bitacora so the user can pick one service,
' with matching machine, brand, model and client. RellenaGrid builds and runs the query and fills
' the grid. Clicking a row or moving onto it copies the row's pedido, description and article code
' into the shared variables sPedidoServicioTaller, sDesripcionMO and sCodigoArticuloMO. Aceptar, a
' double-click or Enter sets Aceptado and closes the form. FormClosing keeps those values only
' when Aceptado is set, and resets the filter, status and grid so the form reopens empty.
Imports System.Data.SqlClient

Public Class frmSelServicioTaller
    ''' <summary>
    ''' Set only while the Close call inside cmdAceptar_Click runs, so FormClosing can tell an
    ''' accepted close from any other close.
    ''' </summary>
    Dim Aceptado As Boolean

    Private Sub frmSelServicioTaller_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only Aceptar hands the row back; closing the window any other way, Cancelar included, clears it.
        If Not Aceptado Then
            sPedidoServicioTaller = ""
            sDesripcionMO = ""
            sCodigoArticuloMO = ""
        End If
        txtFiltro.Text = ""
        cmbEstatus.Text = "ACTIVO"
        Grid.Rows.Clear()
    End Sub

    Private Sub frmSelServicioTaller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
        cmbEstatus.SelectedIndex = 0
        txtFiltro.Focus()
    End Sub

    Private Sub frmSelServicioTaller_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        On Error Resume Next

        ' The grid takes the height left below FrameOpciones, less a 40-pixel margin.
        Grid.Height = Me.Height - FrameOpciones.Height - 40

    End Sub

    Private Sub FormateaGrid()
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub cmdRefrescar_Click_1(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub



    Private Sub RellenaGrid()
        'Se agrego el campo Estatus amarrado a la tabla recepcion de maquinaria
        Dim myCmd As SqlCommand
        Dim MyDR As SqlDataReader
        Dim sSql As String = ""
        Dim Cont As Integer

        sSql = ""
        sSql = sSql & "select d.movimiento,d.Pedido,d.articulo, d.Descripcion,q.serie,ma.marca,mo.modelo ,c.nombre as cliente,d.Estatus   "
        sSql = sSql & " From"
        sSql = sSql & " MovtosTallerDet D"
        sSql = sSql & " INNER JOIN RecepcionMaquinaria  R ON R.Movimiento =D.Movimiento "
        sSql = sSql & " INNER JOIN Maquinaria Q ON Q.Id_Maquinaria = R.Id_Maquinaria "
        sSql = sSql & " INNER JOIN MARCAS MA ON MA.ID_MARCA= Q.Id_Marca "
        sSql = sSql & " INNER JOIN ModeloMaquinaria  MO ON MO.Id_Modelo  = Q.Id_Modelo "
        sSql = sSql & " INNER JOIN clientes C ON C.id_cliente = Q.Id_cliente "
        ' Only lines with article MO or MP and detail status 1 are listed, and pedidos already in
        ' bitacora are left out; the reception status comes from @Estatus.
        sSql = sSql & " WHERE D.Articulo IN ('MO','MP') and D.Estatus = 1 "
        sSql = sSql & " And R.Estatus = @Estatus "
        sSql = sSql & " And D.Pedido not in (select servicio from bitacora)"

        ' The text filter applies only when the trimmed text is not empty and one of the four
        ' option buttons is checked. The value is wrapped in wildcards, so "ab" matches any name,
        ' description, serial or model containing "ab".
        If Trim(txtFiltro.Text) <> "" Then
            If rbtnOpcBuscar.Checked = True Then
                sSql = sSql & " And c.nombre Like '%' + @Filtro + '%'"
            ElseIf rbtnOpcBuscar2.Checked = True Then
                sSql = sSql & " And d.descripcion Like '%' + @Filtro + '%'"
            ElseIf rbtnOpcBuscar3.Checked = True Then
                sSql = sSql & " And q.Serie Like '%' + @Filtro + '%'"
            ElseIf rbtnOpcBuscar4.Checked = True Then
                sSql = sSql & " And mo.modelo Like '%' + @Filtro + '%'"
            End If

        End If
        sSql = sSql & " Order By d.Movimiento,d.pedido"


        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        ' Maximum is kept one above Cont so Value never passes it. After 3 rows Maximum is 4 and
        ' Value is 3, and the final Value of Cont + 1 (4) fills the bar.
        Barra.Maximum = 1
        Barra.Value = 0

        Cont = 0
        myCmd = New SqlCommand(sSql, Conexiones.Glb_cnnServer())
        myCmd.Parameters.AddWithValue("@Estatus", Trim(cmbEstatus.Text))
        ' @Filtro is always bound, even when the query text does not use it.
        myCmd.Parameters.AddWithValue("@Filtro", Trim(txtFiltro.Text))
        Try
        MyDR = myCmd.ExecuteReader
        If MyDR.HasRows = True Then
            Me.Cursor = Cursors.WaitCursor

            While MyDR.Read
                Grid.Rows.Add(Trim(MyDR!Movimiento), Trim(MyDR!Pedido), Trim(MyDR!Articulo), Trim(MyDR!Descripcion), Trim(MyDR!Serie), Trim(MyDR!Marca), Trim(MyDR!Modelo), Trim(MyDR!Cliente), Trim(MyDR!Estatus))

                Cont = Cont + 1

                Barra.Maximum = Cont + 1
                Barra.Value = Cont

            End While

            Barra.Value = Cont + 1

        End If
        ' The title shows the count even when no row matched, for example "0 Articulos
        ' Encontradas".
        Me.Text = Cont & " Articulos Encontradas"
        Finally
        Me.Cursor = Cursors.Default
        If MyDR IsNot Nothing Then MyDR.Close()
        End Try
        MyDR = Nothing
        myCmd = Nothing

        Grid.Focus()

    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs)
        RellenaGrid()
    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count >= 1 Then

            ' Cells 1, 3 and 2 hold pedido, description and article, in the order RellenaGrid adds
            ' them. The row is read from CurrentCell rather than from e.RowIndex.
            sPedidoServicioTaller = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString)
            sDesripcionMO = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(3).Value.ToString)
            sCodigoArticuloMO = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(1).Value.ToString) & " - " & Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(3).Value.ToString)

        Else

            sPedidoServicioTaller = ""
            sDesripcionMO = ""
            sCodigoArticuloMO = ""

        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Len(sPedidoServicioTaller) = 0 Then sPedidoServicioTaller = ""

        Aceptado = True
        Me.Close()
        ' Cleared after Close returns, so a later close without Aceptar clears the shared values
        ' again.
        Aceptado = False
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        Grid_CellClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts the current selection only while the grid itself has focus.
        If e.KeyCode = Keys.Enter And Grid.Focused = True Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Closing without Aceptar clears the values, so the caller sees no selection after a cancel.
        Me.Close()
    End Sub

End Class
