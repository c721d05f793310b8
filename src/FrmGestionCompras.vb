Public Class FrmGestionCompras
    ''' <summary>
    ''' One query object, created with the form, serves both the search and the export.
    ''' </summary>
    Dim _consultasGestionCompras As New consultasGeneralesGestionCompras

    Private Sub FrmGestionCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Headers are styled once here, before any rows are loaded, so the columns must already
        ' exist in the designer.
        FormatoCabecerasGrid()
    End Sub

    Private Sub FormatoCabecerasGrid()
        ' With visual styles enabled, WinForms ignores the header BackColor set below, so this
        ' must be turned off first.
        dgv_Info.EnableHeadersVisualStyles = False
        ' An index past the last designer column throws ArgumentOutOfRangeException on load;
        ' columns sharing a color (0 to 5, 16 to 19, and so on) form visual groups.
        dgv_Info.Columns(0).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(1).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(2).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(3).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(4).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(5).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 240)
        dgv_Info.Columns(6).HeaderCell.Style.BackColor = Color.FromArgb(165, 165, 165)
        dgv_Info.Columns(7).HeaderCell.Style.BackColor = Color.FromArgb(198, 89, 17)
        dgv_Info.Columns(8).HeaderCell.Style.BackColor = Color.FromArgb(131, 60, 12)
        dgv_Info.Columns(9).HeaderCell.Style.BackColor = Color.FromArgb(131, 60, 12)
        dgv_Info.Columns(10).HeaderCell.Style.BackColor = Color.FromArgb(131, 60, 12)
        dgv_Info.Columns(11).HeaderCell.Style.BackColor = Color.FromArgb(198, 89, 17)
        dgv_Info.Columns(12).HeaderCell.Style.BackColor = Color.FromArgb(0, 32, 96)
        dgv_Info.Columns(13).HeaderCell.Style.BackColor = Color.FromArgb(0, 32, 96)
        dgv_Info.Columns(14).HeaderCell.Style.BackColor = Color.FromArgb(32, 55, 100)
        dgv_Info.Columns(15).HeaderCell.Style.BackColor = Color.FromArgb(0, 32, 96)
        dgv_Info.Columns(16).HeaderCell.Style.BackColor = Color.FromArgb(0, 0, 0)
        dgv_Info.Columns(17).HeaderCell.Style.BackColor = Color.FromArgb(0, 0, 0)
        dgv_Info.Columns(18).HeaderCell.Style.BackColor = Color.FromArgb(0, 0, 0)
        dgv_Info.Columns(19).HeaderCell.Style.BackColor = Color.FromArgb(0, 0, 0)
        dgv_Info.Columns(20).HeaderCell.Style.BackColor = Color.FromArgb(255, 192, 0)
        dgv_Info.Columns(21).HeaderCell.Style.BackColor = Color.FromArgb(255, 192, 0)
        dgv_Info.Columns(22).HeaderCell.Style.BackColor = Color.FromArgb(0, 32, 96)
        dgv_Info.Columns(23).HeaderCell.Style.BackColor = Color.FromArgb(0, 32, 96)
        dgv_Info.Columns(24).HeaderCell.Style.BackColor = Color.FromArgb(0, 176, 80)
        dgv_Info.Columns(25).HeaderCell.Style.BackColor = Color.FromArgb(112, 48, 160)
        dgv_Info.Columns(26).HeaderCell.Style.BackColor = Color.FromArgb(112, 48, 160)
        dgv_Info.Columns(27).HeaderCell.Style.BackColor = Color.FromArgb(112, 48, 160)
        dgv_Info.Columns(28).HeaderCell.Style.BackColor = Color.FromArgb(192, 0, 0)
        dgv_Info.Columns(29).HeaderCell.Style.BackColor = Color.FromArgb(192, 0, 0)


        ' Text color and font are applied to every column, including any past index 29 that the
        ' fixed list above leaves uncolored.
        For Each columna As DataGridViewColumn In dgv_Info.Columns
            ' Cambiar el color del texto de la cabecera
            columna.HeaderCell.Style.ForeColor = Color.White ' Blanco

            ' Cambiar la fuente del texto de la cabecera
            columna.HeaderCell.Style.Font = New Font("Arial", 10, FontStyle.Bold) ' Arial, tamaño 10, negrita
        Next

        dgv_Info.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single

    End Sub


    Private Sub dgv_Info_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv_Info.CellFormatting
        ' The status column is matched by Name rather than index, so reordering columns keeps this
        ' working. ToUpper makes the match case-insensitive, so "pedir" gets the same red as
        ' "PEDIR". A DBNull value becomes "" and falls to Case Else.
        If dgv_Info.Columns(e.ColumnIndex).Name = "Column9" AndAlso e.Value IsNot Nothing Then
            Select Case e.Value.ToString().ToUpper()
                Case "PEDIR"
                    ' Cambiar color de fondo y texto de la celda
                    e.CellStyle.BackColor = Color.FromArgb(192, 0, 0)
                    e.CellStyle.ForeColor = Color.White
                Case "ABASTECIDO"
                    ' Cambiar color de fondo y texto de la celda
                    e.CellStyle.BackColor = Color.FromArgb(0, 176, 80)
                    e.CellStyle.ForeColor = Color.Black
                Case "MTO"
                    ' Cambiar color de fondo y texto de la celda
                    e.CellStyle.BackColor = Color.FromArgb(112, 48, 160)
                    e.CellStyle.ForeColor = Color.White
                Case "STOCKOUT"
                    ' Cambiar color de fondo y texto de la celda
                    e.CellStyle.BackColor = Color.FromArgb(0, 0, 0)
                    e.CellStyle.ForeColor = Color.Red
                ' Unmatched values keep the grid's default cell style.
                Case Else
                    ' No hacer nada si el valor no coincide con ninguno de los casos
            End Select
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Mode 2 applies to all SKUs, so no row data is passed. ShowDialog blocks until the dialog
        ' closes, and a modal form is not disposed on close, hence the explicit Dispose.
        Dim frmDias As New FrmDiasTransitoMod2
        frmDias.opcMod = 2
        frmDias.SKU = "TODOS"
        frmDias.Dias = 0
        frmDias.Descripcion = ""
        frmDias.ShowDialog()
        frmDias.Dispose()
    End Sub

    Private Sub dgv_Info_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Info.CellClick
        ' A click on the column header has RowIndex -1 and is ignored; a row-header click has
        ' ColumnIndex -1 and matches no case below.
        If e.RowIndex >= 0 Then
            ' Convert.ToString returns "" for Nothing or DBNull, so empty cells yield empty
            ' strings rather than exceptions.
            Dim SKU As String = Convert.ToString(dgv_Info.Rows(e.RowIndex).Cells(0).Value)
            Dim descripcionArticulo As String = Convert.ToString(dgv_Info.Rows(e.RowIndex).Cells(1).Value)
            Dim suministro As String = Convert.ToString(dgv_Info.Rows(e.RowIndex).Cells(13).Value)
            Dim dias As String = Convert.ToString(dgv_Info.Rows(e.RowIndex).Cells(25).Value)
            Dim diasMod3 As String = Convert.ToString(dgv_Info.Rows(e.RowIndex).Cells(27).Value)

            ' Only these four columns open a dialog; clicks elsewhere do nothing even though the
            ' cells were already read.
            Select Case e.ColumnIndex
                Case 0
                    Dim frmAgrupados As New FrmArticulosAgrupados
                    frmAgrupados.SKU = SKU
                    frmAgrupados.ShowDialog()
                    frmAgrupados.Dispose()
                ' The text of column 13 is handed to the dialog as the current supply value.
                Case 13
                    Dim frmSuministro As New FrmForzarSuministro
                    frmSuministro.Descripcion = descripcionArticulo
                    frmSuministro.Suministro = suministro
                    frmSuministro.SKU = SKU
                    frmSuministro.ShowDialog()
                    frmSuministro.Dispose()
                Case 25
                    Dim frmDias As New FrmDiasTransitoMod2
                    frmDias.opcMod = 1
                    frmDias.SKU = SKU
                    ' An empty or non-numeric LT cell is passed as 0, because CInt throws on such
                    ' a value.
                    frmDias.Dias = If(IsNumeric(dias), CInt(dias), 0)
                    frmDias.Descripcion = descripcionArticulo
                    frmDias.ShowDialog()
                    frmDias.Dispose()
                ' Mode 3 mirrors mode 1 but takes its days from column 27. For example, "12" gives
                ' 12, and "12.5" passes IsNumeric and CInt rounds it to 12.
                Case 27
                    Dim frmDias As New FrmDiasTransitoMod2
                    frmDias.opcMod = 3
                    frmDias.SKU = SKU
                    frmDias.Dias = If(IsNumeric(diasMod3), CInt(diasMod3), 0)
                    frmDias.Descripcion = descripcionArticulo
                    frmDias.ShowDialog()
                    frmDias.Dispose()
            End Select

        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' Any dialogs opened from this form are modal and already closed by this point, so closing
        ' only ends this form.
        Me.Close()
    End Sub

    Private Sub ExportarSeleccion_Click(sender As Object, e As EventArgs) Handles ExportarSeleccion.Click
        ' The export runs on the UI thread, so the indicator is shown before it starts.
        Carga(True)
        _consultasGestionCompras.ExportarGridAExcelConFormaTablav2(dgv_Info)
        Carga(False)
    End Sub

    Private Sub Carga(opc As Boolean)
        If opc Then
            PictureBoxLoading.Visible = True
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the loading picture and cursor repaint before the blocking work
            ' begins.
            Application.DoEvents()
        Else
            PictureBoxLoading.Visible = False
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Carga(True)
        BusquedaPrincipal()
        Carga(False)
    End Sub


    Private Sub BusquedaPrincipal()
        Try
            ' Clearing first means an empty or failed result never leaves stale rows behind.
            dgv_Info.Rows.Clear()
            ' The entry "nameProcedure" names the procedure, and the other entries carry the
            ' parameter names with their starting values, all passed to GetConsultaSP.
            Dim qrysp As New Dictionary(Of String, Object) From {
                {"nameProcedure", "alm.CalculoGestionComprasInventarios"},
                {"@iError", 0},
                {"@msg", ""}
            }

            Dim resp = _consultasGestionCompras.GetConsultaSP(qrysp)

            If resp.Rows.Count > 0 Then
                ' Layout is suspended while rows are added one by one and resumed once at the end.
                dgv_Info.SuspendLayout()
                For Each row As DataRow In resp.Rows
                    Dim linea As New DataGridViewRow
                    linea.CreateCells(dgv_Info)
                    ' Values are copied by position, so result column i goes to grid column i.
                    ' With 32 result columns and 30 grid columns the last two are dropped, and
                    ' with fewer result columns the trailing cells stay empty.
                    For columna As Integer = 0 To resp.Columns.Count - 1
                        If columna < dgv_Info.Columns.Count Then
                            linea.Cells(columna).Value = row(columna)
                        End If
                    Next
                    ' Added rows are styled by CellFormatting when they are painted, not here.
                    dgv_Info.Rows.Add(linea)
                Next
                dgv_Info.ResumeLayout()
            Else
                dgv_Info.Rows.Clear()
            End If
        Catch ex As Exception
            ' Any exception, including one raised partway through filling, empties the grid before
            ' the message is shown.
            dgv_Info.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

End Class
