' Shows a grid of movements of tipo 'TRAENV' with status 'Actualizad' that still have pending
' quantity, for the company and the origin and destination branches typed on the form. Rows can be
' narrowed by a substring of the movement id. Clicking or entering a row copies its movement,
' concept and date into shared variables that the caller reads after the form closes. Accept,
' Enter or a double-click closes the form and keeps that selection, while Cancel clears it first.
Imports System.Data.SqlClient

Public Class frmSelTraEnv

    Private Sub frmSelTraEnv_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The grid is left empty on close, and Load fills it again the next time the form is
        ' shown.
        txtFiltro.Text = ""
        Grid.Rows.Clear()
    End Sub

    Private Sub frmSelTraEnv_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormateaGrid()
        RellenaGrid()
        txtFiltro.Focus()
    End Sub

    Private Sub frmSelTraEnv_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next

        ' The grid takes the height left under the options frame, less a 40-pixel margin, and any
        ' error from this assignment is skipped by On Error Resume Next.
        Grid.Height = Me.Height - FrameOpciones.Height - 40

    End Sub

    Private Sub FormateaGrid()
        Grid.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub cmdRefrescar_Click_1(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()

    End Sub

    Private Sub RellenaGrid()
        Dim Sql As String = " "
        Sql = Sql & "  SELECT TE.movimiento, TE.fecha,TE.coment1 as Concepto,  TE.estatus  , "
        Sql = Sql & " XTED.CantTotal as ArtTotales,XTED.CantPendiente as ArtPendientes,"
        ' The received count sums the detail quantities of the movement named in TE.Movimiento1,
        ' but only while that movement is 'Actualizad' and of tipo 'TRAREC'. Coalesce turns a
        ' missing sum into 0.
        Sql = Sql & " Coalesce((select sum(TRD.cantidad) From movtosinventdet TRD  inner join movtosinvent TR on TR.Movimiento=TRD.Movimiento "
        Sql = Sql & " where TR.movimiento=TE.Movimiento1 and TR.estatus = 'Actualizad' AND TR.TIPO='TRAREC' ),0) as ArtRecepcionados"
        Sql = Sql & " FROM movtosinvent TE"
        Sql = Sql & " INNER JOIN ("
        ' The derived table totals the quantity and pending quantity of each movement once, so the
        ' outer query can filter on the pending total.
        Sql = Sql & " Select TED.movimiento ,sum(TED.cantidad) as CantTotal,SUM(TED.pendiente) as CantPendiente 	"
        Sql = Sql & " from movtosinventdet TED  "
        Sql = Sql & " where TED.id_empresa = @id_empresa"
        Sql = Sql & " group by TED.movimiento) XTED on XTED.movimiento=TE.movimiento"
        Sql = Sql & " WHERE TE.id_empresa = @id_empresa  AND TE.estatus='Actualizad' "
        Sql = Sql & " AND TE.tipo='TRAENV'"
        Sql = Sql & " AND TE.id_sucursal=@id_sucursal_ori and TE.id_sucursal1=@id_sucursal_des"
        Sql = Sql & " AND XTED.CantPendiente>0"
        If txtFiltro.Text.Trim.Length > 0 Then
            ' The filter is passed as a parameter and matched anywhere in the id, so typing "12"
            ' also matches "A0012B".
            Sql = Sql & " AND TE.Movimiento like '%' + @filtro + '%'"
        End If

        Sql = Sql & " ORDER BY TE.Movimiento"

        Dim cnt As Integer
        Dim cmmReporta As SqlClient.SqlCommand
        Dim drdMovimientos As SqlClient.SqlDataReader
        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor

        Grid.Rows.Clear()
        Barra.Maximum = 100
        Barra.Value = 0

        cmmReporta = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer())
        cmmReporta.Parameters.AddWithValue("@id_empresa", Glb_Id_Empresa)
        cmmReporta.Parameters.AddWithValue("@id_sucursal_ori", Txt_Id_Sucursal_Ori.Text)
        ' SQL Server's = comparison ignores trailing spaces, so the added space does not change
        ' which rows match.
        cmmReporta.Parameters.AddWithValue("@id_sucursal_des", Txt_Id_Sucursal_Des.Text & " ")
        If txtFiltro.Text.Trim.Length > 0 Then
            cmmReporta.Parameters.AddWithValue("@filtro", txtFiltro.Text)
        End If
        drdMovimientos = cmmReporta.ExecuteReader()
        Try
        If drdMovimientos.HasRows Then
            Me.Cursor = Cursors.WaitCursor
            Do While drdMovimientos.Read()
                ' Values are added in the grid's column order. The Movimiento, Fecha and Concepto
                ' cells are read back by name when a row is selected.
                Grid.Rows.Add(Trim(drdMovimientos("movimiento")), Trim(drdMovimientos("Fecha")), Trim(drdMovimientos("Concepto")), Trim(drdMovimientos("ArtTotales")), Trim(drdMovimientos("ArtRecepcionados")), drdMovimientos("ArtPendientes"), Trim(drdMovimientos("Estatus")))

                cnt += 1
                ' The bar is not proportional: it jumps to 50 on the first row and to 100 after
                ' the loop.
                Barra.Value = 50

            Loop
        End If

        Barra.Value = 100
        Me.Text = CStr(cnt) & " Movimientos Encontrados"
        Finally
        Me.Cursor = Cursors.Default
        ' Closing the reader in Finally frees the shared connection for the next command.
        drdMovimientos.Close()
        End Try
        drdMovimientos = Nothing
        cmmReporta = Nothing
        Grid.Focus()

    End Sub


    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs)
        RellenaGrid()
    End Sub

    ' On any click in the cell: Mono raises CellContentClick only for button and check-box cells.
    Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
        If Grid.Rows.Count() >= 1 Then
            sTraEnv_Sel = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("Movimiento").Value.ToString)
            sConceptoTraEnv_Sel = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("Concepto").Value.ToString)
            ' The date is parsed back from the cell text, so it must stay in a format CDate
            ' accepts.
            dFechaTraEnv_Sel = CDate(Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("Fecha").Value.ToString))
            Me.Text = Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("Movimiento").Value.ToString) + " - " + Trim(Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("Concepto").Value.ToString)
        Else
            ' With no rows, the selection is cleared and the date falls back to now.
            sTraEnv_Sel = ""
            sConceptoTraEnv_Sel = ""
            dFechaTraEnv_Sel = Date.Now
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Len(sTraEnv_Sel) = 0 Then
            sTraEnv_Sel = ""
            sConceptoTraEnv_Sel = ""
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
        ' Moving with the keyboard updates the selection just as a click does.
        Grid_CellClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts only while the grid itself has focus.
        If e.KeyCode = Keys.Enter And Grid.Focused = True Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Public Sub Reset()
        sTraEnv_Sel = ""
        sConceptoTraEnv_Sel = ""
        dFechaTraEnv_Sel = Date.Now
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Clearing before closing leaves the caller with an empty movement and concept.
        Reset()
        Me.Close()
    End Sub
End Class
