''' <summary>
''' Runs a stored-procedure query described by the caller-supplied parametros dictionary, shows its
''' rows in a grid and can export that grid to Excel. Load and the export button both wrap their
''' work in Carga(True) and Carga(False), which show and hide a loading image and wait cursor.
''' parametros must be assigned before the form loads.
''' </summary>
Public Class FrmServiceModalDetalle
    Private _consultasFillRate As New FrmClaseFillRate

    Public parametros As Dictionary(Of String, Object)

    Private Sub FrmServiceModalDetalle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Carga(True)
        Try

            Dim cabecera As DataTable = _consultasFillRate.GetConsultaSP(parametros)
            ' An empty result leaves the grid unbound, so the export button later reports that
            ' there are no records.
            If cabecera.Rows.Count > 0 Then
                dgv_Cabecera.DataSource = cabecera
            End If

        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
        End Try

        ' This runs after the Try block, so the loading indicator is cleared even when the query
        ' throws and the error is shown.
        Carga(False)
    End Sub

    Private Sub Carga(ByVal opc As Boolean)

        If opc = True Then
            PictureBoxLoading.Visible = True
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the loading image and cursor repaint before the blocking query or
            ' export starts.
            Application.DoEvents()
        Else
            PictureBoxLoading.Visible = False
            Me.Cursor = Cursors.Default
            Application.DoEvents()

        End If

    End Sub

    Private Sub ExportarTodos_Click(sender As Object, e As EventArgs) Handles ExportarTodos.Click
        If dgv_Cabecera.Rows.Count = 0 Then
            MessageBox.Show("No se puede exportar a excel porque no hay registros")
            Exit Sub
        End If
        Carga(True)
        _consultasFillRate.ExportarGridAExcelConFormaTabla(dgv_Cabecera)
        Carga(False)
    End Sub
End Class
