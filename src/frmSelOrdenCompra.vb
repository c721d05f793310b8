' Lists a supplier's purchase orders that are in status 'Actualizad' and still have pending lines
' for the current company and branch, and lets the user pick one. Load formats the grid and then
' fills it through RellenaGrid, which first calls CuentaRegistros to size the progress bar.
' Entering or clicking a cell stores the order number and concept in sOC_Sel and sConcepto_OC_Sel.
' Accept, double-click and Enter close the form and keep that choice, while Cancel clears it
' through Reset.
Imports System.Data.SqlClient

Public Class frmSelOrdenCompra
    ''' <summary>
    ''' Clears the filter and rows so the next showing starts empty; the selection variables are
    ''' left as they are for whoever opened the form.
    ''' </summary>
    Private Sub frmSelOrdenCompra_FormClosing(
       ByVal sender As Object,
       ByVal e As System.Windows.Forms.FormClosingEventArgs) _
       Handles Me.FormClosing
        txtFiltro.Text = ""
        Grid.Rows.Clear()
    End Sub
    Private Sub frmSelOrdenCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormateaGrid()
        RellenaGrid()
        txtFiltro.Focus()
    End Sub
    Private Sub frmSelOrdenCompra_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' For example, a form height of 600 with a 100-high options frame gives a grid height of
        ' 460; any error from the assignment is skipped.
        Grid.Height = Me.Height - FrameOpciones.Height - 40
    End Sub
    Private Sub FormateaGrid()
        ' Column 0 holds the order number.
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub cmdRefrescar_Click_1(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Uses the same FROM and WHERE as RellenaGrid, so the count matches the rows it reads; both
    ''' queries must be changed together. Returns 0 after showing the error message on failure.
    ''' </summary>
    Private Function CuentaRegistros() As Integer
        On Error GoTo L0
        Dim Sql As String = ""

        Sql = ""
        Sql = Sql & " Select Count(*) As Registros  "
        Sql = Sql & " FROM pedidos p "
        Sql = Sql & " inner Join"
        ' Only detail lines with a pending quantity are summed, so the inner join drops orders
        ' with nothing pending.
        Sql = Sql & " (Select d.Pedido,sum(d.pedida) as ArtTotales,sum(d.recibida) as ArtRecepcionados,sum(d.cantpendiente) as ArtPendientes "
        Sql = Sql & " from pedidosdet d "
        Sql = Sql & " where d.id_empresa=@empresa and d.id_sucursal=@sucursal and d.cantpendiente>0"
        Sql = Sql & " group by Pedido"
        Sql = Sql & " ) X"
        Sql = Sql & " on p.pedido=x.pedido "
        Sql = Sql & " WHERE p.id_empresa = @empresa "
        Sql = Sql & " AND   p.proveedor =@proveedor"
        Sql = Sql & " AND   p.id_sucursal = @sucursal  "
        Sql = Sql & " AND P.estatus='Actualizad'"
        If txtFiltro.Text.Trim.Length > 0 Then
            Sql = Sql & " AND P.Pedido like '%' + @filtro + '%'"
        End If
        CuentaRegistros = 0
        Dim Comando As SqlCommand = New SqlCommand(Sql, Glb_cnnServer)
        Comando.Parameters.AddWithValue("@empresa", MdiPrincipal.CboEmpresas.Text.Trim)
        Comando.Parameters.AddWithValue("@sucursal", Txt_Id_Sucursal.Text.Trim)
        Comando.Parameters.AddWithValue("@proveedor", TxtProovedor.Text)
        ' The parameter is added even when the LIKE clause is absent.
        Comando.Parameters.AddWithValue("@filtro", txtFiltro.Text)
        CuentaRegistros = Comando.ExecuteScalar()
        Comando = Nothing
        Exit Function
L0:
        CuentaRegistros = 0
        MsgBox(Err.Description, vbOKOnly, "Error (CuentaRegistros)")
    End Function
    Private Sub RellenaGrid()
        Dim Sql As String = ""
        Dim i As Integer
        Dim NuevoComando As SqlCommand
        Dim rsCursor As SqlDataReader
        Sql = ""
        Sql = Sql & " SELECT p.pedido, p.fecha,p.Observ1 as Concepto,  p.estatus  ,"
        Sql = Sql & " x.ArtTotales, x.ArtRecepcionados, x.ArtPendientes,"
        ' ArtRecCaptura is the quantity of this order already in inventory movements still in
        ' 'Captura', or 0 when there are none.
        Sql = Sql & " Coalesce((select sum(Md.cantidad) from movtosinventdet Md "
        Sql = Sql & " inner join movtosinvent M on M.Movimiento=Md.Movimiento"
        Sql = Sql & " where Md.pedido=X.Pedido and M.estatus = 'Captura'),0) as ArtRecCaptura "
        Sql = Sql & " FROM pedidos p "
        Sql = Sql & " inner Join"
        Sql = Sql & " (Select d.Pedido,sum(d.pedida) as ArtTotales,sum(d.recibida) as ArtRecepcionados,sum(d.cantpendiente) as ArtPendientes "
        Sql = Sql & " from pedidosdet d "
        Sql = Sql & " where d.id_empresa=@empresa and d.id_sucursal=@sucursal and d.cantpendiente>0"
        Sql = Sql & " group by Pedido"
        Sql = Sql & " ) X"
        Sql = Sql & " on p.pedido=x.pedido "
        Sql = Sql & " WHERE p.id_empresa = @empresa "
        Sql = Sql & " AND   p.proveedor =@proveedor"
        Sql = Sql & " AND   p.id_sucursal = @sucursal  "
        Sql = Sql & " AND P.estatus='Actualizad'"
        If txtFiltro.Text.Trim.Length > 0 Then
            Sql = Sql & " AND P.Pedido like '%' + @filtro + '%'"
        End If
        Sql = Sql & " ORDER BY p.pedido"
        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        i = 0
        ' If more rows arrive than were counted, the loop raises Maximum so Value never exceeds
        ' it.
        Barra.Maximum = CuentaRegistros()
        Barra.Value = 0
        NuevoComando = New SqlCommand(Sql, Glb_cnnServer)
        NuevoComando.Parameters.AddWithValue("@empresa", MdiPrincipal.CboEmpresas.Text.Trim)
        NuevoComando.Parameters.AddWithValue("@sucursal", Txt_Id_Sucursal.Text.Trim)
        NuevoComando.Parameters.AddWithValue("@proveedor", TxtProovedor.Text)
        NuevoComando.Parameters.AddWithValue("@filtro", txtFiltro.Text)
        rsCursor = NuevoComando.ExecuteReader()
        Try
        If rsCursor.HasRows Then
            Me.Cursor = Cursors.WaitCursor
            While rsCursor.Read
                ' Column order is order, date, concept, total, received, pending, status. Pending
                ' is ArtPendientes minus ArtRecCaptura: 10 pending with 4 in capture shows 6.
                Grid.Rows.Add(Trim(rsCursor("Pedido")), Trim(rsCursor("Fecha")), Trim(rsCursor("Concepto")), Trim(rsCursor("ArtTotales")), Trim(rsCursor("ArtRecepcionados")), Val(rsCursor("ArtPendientes") - rsCursor("ArtRecCaptura")), Trim(rsCursor("Estatus")))
                i = i + 1
                If i > Barra.Maximum Then Barra.Maximum = i
                Barra.Value = i
            End While
        End If
        Finally
            ' Closes the reader even if a row fails, since an open reader blocks further commands
            ' on the shared connection.
            rsCursor.Close()
        End Try
        ' i counts the rows added and is shown in the title.
        Me.Text = i & " Articulos Encontradas"
        Me.Cursor = Cursors.Default
        rsCursor = Nothing
        NuevoComando = Nothing
        Grid.Focus()
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs)
        RellenaGrid()
    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count >= 1 Then
            ' Reads the current cell's row, not e.RowIndex, taking the order from column 0 and the
            ' concept from column 2.
            sOC_Sel = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString)
            sConcepto_OC_Sel = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
            ' The title shows the choice as "order - concept".
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0).Value.ToString) & " - " & Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells(2).Value.ToString)
        Else
            sOC_Sel = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' With no row chosen both values are blanked, so the caller sees an empty order.
        If Len(sOC_Sel) = 0 Then
            'No Hay Nada seleccionado.
            sOC_Sel = ""
            sConcepto_OC_Sel = ""
        End If
        Me.Close()
    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A double-click accepts the current selection, which the click before it has already
        ' stored.
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Under Mono, Rows.Add(values) enters the new row before its values are set: that row is left alone.
        If Grid.Rows(e.RowIndex).Cells(0).Value Is Nothing Then Exit Sub
        Grid_CellClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts only while the grid has focus.
        If e.KeyCode = Keys.Enter And Grid.Focused Then
            'Enter 
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Public so the caller can clear the previous choice before showing the form.
    ''' </summary>
    Public Sub Reset()
        sOC_Sel = ""
        sConcepto_OC_Sel = ""
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Cancel discards any row the user clicked, so the caller gets empty values.
        Reset()
        Close()
    End Sub
End Class
