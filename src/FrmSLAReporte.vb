' A Windows Forms screen that queries srv.DConsultaServicios_Logistica and shows a summary grid
' (dgv_Cabecera), a detail grid for one double-clicked summary row (Dgv_Detalle), and Excel export
' of either. Filters cascade: a selection in lb1 refills lb3, lb3 refills lb4, and lb4 refills
' lb2. Each list's "select all" checkbox selects or clears that list. The search, detail and
' export-all paths each build the same parameter dictionary; they differ in the @opc value and in
' which branches go into the table parameter. All queries go through the shared _consultasFillRate
' instance, and Carga brackets the slow operations.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports calvaTix.Modelos

Public Class FrmSLAReporte
    ''' <summary>
    ''' The single helper instance used for every stored procedure call and for exporting a
    ''' DataTable to Excel.
    ''' </summary>
    Private _consultasFillRate As New FrmClaseFillRate
    Private Sub FrmSLAReporte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rellenarLstBox()
        ' The start date defaults to the first day of the current month at midnight, for example
        ' March 1 for any day in March; DTFin keeps its designer value.
        DtInicicio.Value = New DateTime(System.DateTime.Now.Year, System.DateTime.Now.Month, 1)
    End Sub

    Private Sub AjustarAnchoPanelIzq()
        Dim anchoTotal As Integer = 0
        For Each col As DataGridViewColumn In dgv_Cabecera.Columns
            If col.Visible Then
                anchoTotal += col.Width
            End If
        Next

        ' Ajusta el divisor para que el panel izquierdo se adapte al tamaño del DGV
        SplitContainer1.SplitterDistance = anchoTotal + 10 ' Agrega un pequeño margen ajustable
    End Sub

    ''' <summary>
    ''' Fills lb1 first, then checks the three select-all boxes, whose CheckedChanged handlers
    ''' select every item in lb3, lb4 and lb2.
    ''' </summary>
    Private Sub rellenarLstBox()
        LlenarEmprsDataList(lb1)
        CheckBox2.Checked = True
        CheckBox1.Checked = True
        ChkSucursales.Checked = True
    End Sub

    ''' <summary>
    ''' The dictionary convention expected by GetConsultaSP: the "nameProcedure" key names the
    ''' procedure, and every other key is a parameter name with its value.
    ''' </summary>
    Private Function ObtenercBox(opc As Integer, todo As Integer) As DataTable
        Dim dict = New Dictionary(Of String, Object)
        dict.Add("nameProcedure", "cli.LoadItems")
        dict.Add("@Tipo", opc)
        dict.Add("@Todo", todo)

        Return _consultasFillRate.GetConsultaSP(dict)
    End Function

    Private Sub lb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb1.SelectedIndexChanged
        ' Unchecking these boxes runs their handlers, which clear the selections in lb2, lb4 and
        ' lb3 before those lists are emptied.
        ChkSucursales.Checked = False : CheckBox1.Checked = False : CheckBox2.Checked = False
        Dim Cia As String = ""
        lb2.Items.Clear() : lb4.Items.Clear() : lb3.Items.Clear()
        ' Only the last selected row's column 1 survives the loop, so with several lb1 items
        ' selected just the last one drives lb3; with none, Cia stays "".
        For Each Rows As DataRowView In lb1.SelectedItems
            Cia = Rows(1).ToString()
        Next
        LlenarGridConRegion(lb3, Cia)
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If (CheckBox2.Checked) Then
            VOficina.seleccionarTodo(lb3)
        Else
            lb3.ClearSelected()
        End If
    End Sub

    Private Sub lb3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb3.SelectedIndexChanged
        ' A new lb3 selection invalidates everything downstream, so lb4 and lb2 are emptied and
        ' their select-all boxes unchecked; CheckBox2 is left as the user set it.
        ChkSucursales.Checked = False : CheckBox1.Checked = False
        lb2.Items.Clear() : lb4.Items.Clear()
        LlenarGridConZona(lb4, lb3)
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If (CheckBox1.Checked) Then
            VOficina.seleccionarTodo(lb4)
        Else
            lb4.ClearSelected()
        End If
    End Sub

    Private Sub lb4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb4.SelectedIndexChanged
        ChkSucursales.Checked = False
        lb2.Items.Clear()
        ' lb2 is refilled from both the lb1 and the lb4 selections.
        LlenarSucDataListEmp(lb2, lb1, lb4)
    End Sub

    Private Sub ChkSucursales_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSucursales.CheckedChanged
        If (ChkSucursales.Checked) Then
            Call VOficina.seleccionarTodo(lb2)
        Else
            lb2.ClearSelected()
        End If
    End Sub

    Private Sub rbRango_CheckedChanged(sender As Object, e As EventArgs) Handles rbRango.CheckedChanged
        If (rbRango.Checked) Then
            ' Only the range option enables the end date, although DTFin.Value is still sent as
            ' @FechaFIn for the weekly and monthly periods too.
            DTFin.Enabled = True
        End If
    End Sub
    Private Sub rbSemanal_CheckedChanged(sender As Object, e As EventArgs) Handles rbSemanal.CheckedChanged
        If (rbSemanal.Checked) Then
            DTFin.Enabled = False
        End If
    End Sub
    Private Sub rbMensual_CheckedChanged(sender As Object, e As EventArgs) Handles rbMensual.CheckedChanged
        If (rbMensual.Checked) Then
            DTFin.Enabled = False
        End If
    End Sub

    Private Sub BtnBuscaClienteConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscaClienteConsulta.Click
        Using frmCli As New frmSelCliente
            ' The dialog hands back its choice through Glb_IdCliente and Glb_NombreCliente, which
            ' are copied regardless of how the dialog was closed.
            frmCli.ShowDialog()
        End Using
        txtCiiId.Text = Glb_IdCliente
        txtCiNombre.Text = Glb_NombreCliente
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With the id cleared, every query sends "0" for @idCliente.
        txtCiiId.Clear()
        txtCiNombre.Clear()
    End Sub

    Private Sub dgv_Cabecera_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Cabecera.CellDoubleClick
        ' RowIndex -1 is the column header, which has no data to drill into.
        If (e.RowIndex < 0) Then Exit Sub
        Carga(True)
        ' Column 0 of the clicked summary row becomes the single branch sent to the detail query.
        ObtieneDetalle(dgv_Cabecera.Rows(e.RowIndex).Cells(0).Value.ToString())
        Carga(False)
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Carga(True)
        BusquedaPrincipal()
        AjustarAnchoPanelIzq()
        ' The old detail rows are cleared so they are not shown next to a new summary they do not
        ' belong to.
        Dgv_Detalle.DataSource = Nothing
        Dgv_Detalle.Rows.Clear()
        Carga(False)
    End Sub

    Private Sub BusquedaPrincipal()
        ' Five-column table sent as @Sucursales: one row per selected lb2 item, with the branch in
        ' Campo1 and the other fields empty.
        Dim SucursalesSeleccionadas As New DataTable
        SucursalesSeleccionadas.Columns.Add("Campo1")
        SucursalesSeleccionadas.Columns.Add("Campo2")
        SucursalesSeleccionadas.Columns.Add("Campo3")
        SucursalesSeleccionadas.Columns.Add("Campo4")
        SucursalesSeleccionadas.Columns.Add("Campo5")
        Dim iPeriodo As Integer
        For I As Integer = 0 To lb2.SelectedItems.Count - 1
            ' Each selected item is converted to String, so lb2 must hold plain string items here.
            Dim Sucu As String = lb2.SelectedItems(I)
            SucursalesSeleccionadas.Rows.Add(Sucu, "", "", "", "")
        Next

        ' Period code: 0 for a date range, 1 for weekly, and 2 for monthly, which is also the
        ' fallback when no option is checked.
        If rbRango.Checked Then : iPeriodo = 0
        ElseIf rbSemanal.Checked Then : iPeriodo = 1
        Else
            iPeriodo = 2
        End If

        Try
            Dim dict = New Dictionary(Of String, Object)
            dict.Add("nameProcedure", "srv.DConsultaServicios_Logistica")
            dict.Add("@FechaInicio", DtInicicio.Value)
            dict.Add("@FechaFIn", DTFin.Value)
            dict.Add("@Periodo", iPeriodo)
            ' A blank or whitespace client id is sent as "0".
            dict.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
            dict.Add("@Articulo", "0")
            dict.Add("@Sucursales", SucursalesSeleccionadas)
            ' @opc 1 produces the summary bound to dgv_Cabecera; the detail and export paths send
            ' 2 with the same other parameters.
            dict.Add("@opc", 1)
            dict.Add("@TodosPedidos", IIf(ChkEntregados.Checked = True, 0, 1)) ' Si esta marcado solo los servicios entregados
            ' @iError and @msg are sent with their initial values only; nothing reads them back.
            dict.Add("@iError", 0)
            dict.Add("@msg", "")

            Dim resultado As DataTable = _consultasFillRate.GetConsultaSP(dict)
            If resultado.Rows.Count > 0 Then
                dgv_Cabecera.DataSource = Nothing
                dgv_Cabecera.Rows.Clear()
                dgv_Cabecera.DataSource = resultado
                ' Formats the last three columns, so the result needs at least three columns. The
                ' quoted '%' is literal and does not scale the value, so 12.5 displays as
                ' "12.50%".
                For i As Integer = (dgv_Cabecera.Columns.Count - 3) To dgv_Cabecera.Columns.Count - 1
                    Dim columna = dgv_Cabecera.Columns(i)
                    columna.DefaultCellStyle.Format = "0.00'%'"
                    columna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            Else
                dgv_Cabecera.DataSource = Nothing
                dgv_Cabecera.Rows.Clear()
            End If
        Catch ex As Exception
            ' On any failure the summary grid is emptied and the exception message is shown.
            dgv_Cabecera.DataSource = Nothing
            dgv_Cabecera.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub
    Private Sub ObtieneDetalle(SucursalSeleccionada As String)
        Dim SucursalesSeleccionadas As New DataTable
        SucursalesSeleccionadas.Columns.Add("Campo1")
        SucursalesSeleccionadas.Columns.Add("Campo2")
        SucursalesSeleccionadas.Columns.Add("Campo3")
        SucursalesSeleccionadas.Columns.Add("Campo4")
        SucursalesSeleccionadas.Columns.Add("Campo5")
        SucursalesSeleccionadas.Rows.Add(SucursalSeleccionada, "", "", "", "")
        Dim iPeriodo As Integer
        If rbRango.Checked Then : iPeriodo = 0
        ElseIf rbSemanal.Checked Then : iPeriodo = 1
        Else
            iPeriodo = 2
        End If

        Try
            Dim dict = New Dictionary(Of String, Object)
            dict.Add("nameProcedure", "srv.DConsultaServicios_Logistica")
            dict.Add("@FechaInicio", DtInicicio.Value)
            dict.Add("@FechaFIn", DTFin.Value)
            dict.Add("@Periodo", iPeriodo)
            dict.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
            dict.Add("@Articulo", "0")
            dict.Add("@Sucursales", SucursalesSeleccionadas)
            dict.Add("@opc", 2)
            dict.Add("@TodosPedidos", IIf(ChkEntregados.Checked = True, 0, 1)) ' Si esta marcado solo los servicios entregados
            dict.Add("@iError", 0)
            dict.Add("@msg", "")

            Dim resultado As DataTable = _consultasFillRate.GetConsultaSP(dict)
            If resultado.Rows.Count > 0 Then
                Dgv_Detalle.DataSource = Nothing
                Dgv_Detalle.Rows.Clear()
                Dgv_Detalle.DataSource = resultado
            Else
                Dgv_Detalle.DataSource = Nothing
                Dgv_Detalle.Rows.Clear()
            End If
        Catch ex As Exception
            Dgv_Detalle.DataSource = Nothing
            Dgv_Detalle.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub
    Private Sub ExportarSeleccion_Click(sender As Object, e As EventArgs) Handles ExportarSeleccion.Click
        ' Exports only the rows currently in the detail grid, so a summary row must have been
        ' double-clicked first.
        If Dgv_Detalle.Rows.Count = 0 Then
            MessageBox.Show("No se puede exportar a excel porque no hay registros")
        Else
            Carga(True)
            Exporta_a_Excel(Dgv_Detalle)
            Carga(False)
        End If
    End Sub

    Private Sub ExportarTodos_Click(sender As Object, e As EventArgs) Handles ExportarTodos.Click
        Carga(True)
        Dim SucursalesSeleccionadas As New DataTable
        SucursalesSeleccionadas.Columns.Add("Campo1")
        SucursalesSeleccionadas.Columns.Add("Campo2")
        SucursalesSeleccionadas.Columns.Add("Campo3")
        SucursalesSeleccionadas.Columns.Add("Campo4")
        SucursalesSeleccionadas.Columns.Add("Campo5")
        Dim iPeriodo As Integer
        For I As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim Sucu As String = lb2.SelectedItems(I)
            SucursalesSeleccionadas.Rows.Add(Sucu, "", "", "", "")
        Next

        If rbRango.Checked Then : iPeriodo = 0
        ElseIf rbSemanal.Checked Then : iPeriodo = 1
        Else
            iPeriodo = 2
        End If

        Try
            Dim dict = New Dictionary(Of String, Object)
            dict.Add("nameProcedure", "srv.DConsultaServicios_Logistica")
            dict.Add("@FechaInicio", DtInicicio.Value)
            dict.Add("@FechaFIn", DTFin.Value)
            dict.Add("@Periodo", iPeriodo)
            dict.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
            dict.Add("@Articulo", "0")
            dict.Add("@Sucursales", SucursalesSeleccionadas)
            dict.Add("@opc", 2)
            dict.Add("@TodosPedidos", IIf(ChkEntregados.Checked = True, 0, 1)) ' Si esta marcado solo los servicios entregados
            dict.Add("@iError", 0)
            dict.Add("@msg", "")

            Dim resultado As DataTable = _consultasFillRate.GetConsultaSP(dict)
            If resultado.Rows.Count > 0 Then
                _consultasFillRate.Exporta_a_Excel_deDT(resultado)
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try
        ' Placed after the Try so the cursor and grid are restored even when the query fails.
        Carga(False)
    End Sub

    ''' <summary>
    ''' True shows the loading image, disables the summary grid and sets the wait cursor. DoEvents
    ''' lets the form repaint before a synchronous query blocks the UI thread.
    ''' </summary>
    Private Sub Carga(ByVal opc As Boolean)
        If opc Then
            PictureBoxLoading.Visible = True
            dgv_Cabecera.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
        Else
            PictureBoxLoading.Visible = False
            dgv_Cabecera.Enabled = True
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' Closes the form.
        Me.Close()
    End Sub
End Class
