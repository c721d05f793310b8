''' <summary>
''' Lets the user filter and review purchase orders, show the lines of one order, and export the
''' order grid to Excel. On load, CargarFiltros fills the branch, product-type and status combos
''' from three calls to Prov.FiltrosConsultas. CmdRefrescar then runs TraerDataInicial, which passes
''' those combos, the text filters and the date range to Prov.RastreoPedidos option 1 and binds the
''' result to dgv_TPedidos. Clicking an order row sets a progress bar from its dates, loads the
''' order's lines through option 2 into dgv_detalle and expands the lower split panel. Every query
''' goes through the single _ClaseGenerica instance.
''' </summary>
Public Class FrmSeguimiento_Pedidos
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub BtnBuscarArticulo_Click(sender As Object, e As EventArgs) Handles BtnBuscarArticulo.Click
        ' With On Error Resume Next, a failing statement is skipped and the next one runs.
        On Error Resume Next
        TxtCodigoArticulo.Clear()
        txt_NomArticulo.Clear()

        frmSelArticulo.ShowDialog()
        ' Glb_Articulo is read after the selection dialog closes, and the name is then looked up
        ' from that code.
        TxtCodigoArticulo.Text = Glb_Articulo
        txt_NomArticulo.Text = TraeArticulo(TxtCodigoArticulo.Text, "")
    End Sub

    Private Sub FrmSeguimiento_Pedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The detail panel stays hidden until an order row is clicked.
        splC_Grids.Panel2Collapsed = True
        CargarFiltros()
    End Sub

    ''' <summary>
    ''' Runs on every repaint of a row and only sets colours. A row with no reception date ("-")
    ''' whose estimated arrival is already past turns red. A row received after its estimated date
    ''' turns orange. This can replace the red that DataBindingComplete gives to ELIMINADO rows.
    ''' </summary>
    Private Sub dgv_TPedidos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgv_TPedidos.RowPostPaint
        Dim view = CType(sender, DataGridView)
        Dim row As DataGridViewRow = view.Rows(e.RowIndex)
        Dim fechaRecepcion = Convert.ToString(row.Cells("Fecha Recepción").Value)
        Dim fecha_Llegada_Estimada = Convert.ToString(row.Cells("Fecha Llegada Estimada").Value)

        If fechaRecepcion = "-" AndAlso IsDate(fecha_Llegada_Estimada) Then
            Dim fechaTemp = Convert.ToDateTime(fecha_Llegada_Estimada)
            If fechaTemp < Date.Now Then
                row.DefaultCellStyle.BackColor = Color.Red
            End If
        End If

        If IsDate(fechaRecepcion) AndAlso IsDate(fecha_Llegada_Estimada) Then
            Dim fecha1 = Convert.ToDateTime(fechaRecepcion)
            Dim fecha2 = Convert.ToDateTime(fecha_Llegada_Estimada)
            If fecha1 > fecha2 Then
                row.DefaultCellStyle.BackColor = Color.Orange
            End If
        End If
    End Sub

    Private Sub TraerDataInicial()
        ' Both pickers are reduced to whole days, from 00:00:00 on the start day to 23:59:59 on
        ' the end day. A start picker showing 3:15 PM still sends midnight, so orders placed
        ' earlier that day are included.
        Dim fechaInicio As Date = dtp_Inicio.Value
        Dim fechaInicioCompleta As New Date(fechaInicio.Year, fechaInicio.Month, fechaInicio.Day, 0, 0, 0)
        Dim fechaFin As Date = dtp_Fin.Value
        Dim fechaFinCompleta As New Date(fechaFin.Year, fechaFin.Month, fechaFin.Day, 23, 59, 59)

        ' An empty provider box sends 0. Text that does not parse as an integer shows a message,
        ' and no query runs.
        Dim proveedor As Integer = 0
        If Not String.IsNullOrWhiteSpace(txtProveedorConsulta.Text) AndAlso Not Integer.TryParse(txtProveedorConsulta.Text, proveedor) Then
            MessageBox.Show("Proveedor no válido.")
            Exit Sub
        End If

        Dim spParams = New Dictionary(Of String, Object) From {
            {"nameProcedure", "Prov.RastreoPedidos"},
            {"@OpcConsulta", 1},
            {"@Sucursal", cmbSucursal.Text},
            {"@TipoProd", cmbTipoProd.Text},
            {"@Rastreo", IIf(String.IsNullOrWhiteSpace(txtRastreo.Text), "0", txtRastreo.Text)},
            {"@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text)},
            {"@Estatus", cmbEstatus.Text},
            {"@FechaInicio", fechaInicioCompleta},
            {"@FechaFin", fechaFinCompleta},
            {"@Proveedor", proveedor},
            {"@Empresa", Glb_Id_Empresa},
            {"@iError", 0},
            {"@msg", ""}
        }

        Dim dtResult = _ClaseGenerica.GetConsultaSP(spParams)
        ' The grid is unbound before Rows.Clear, because rows cannot be cleared while a data
        ' source is bound.
        dgv_TPedidos.DataSource = Nothing
        dgv_TPedidos.Rows.Clear()
        dgv_TPedidos.DataSource = dtResult
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        TraerDataInicial()
    End Sub

    ''' <summary>
    ''' Each combo displays and returns the same column, so the selected Text is the value
    ''' TraerDataInicial sends.
    ''' </summary>
    Private Sub CargarFiltros()
        Dim spParams As New Dictionary(Of String, Object) From {
            {"nameProcedure", "Prov.FiltrosConsultas"},
            {"@OpcConsulta", 1},
            {"@iError", 0},
            {"@msg", ""}
        }

        Dim dtResult = _ClaseGenerica.GetConsultaSP(spParams)
        cmbSucursal.DataSource = dtResult
        cmbSucursal.DisplayMember = "Id_Sucursal"
        cmbSucursal.ValueMember = "Id_Sucursal"

        spParams = New Dictionary(Of String, Object) From {
            {"nameProcedure", "Prov.FiltrosConsultas"},
            {"@OpcConsulta", 2},
            {"@iError", 0},
            {"@msg", ""}
        }

        dtResult = _ClaseGenerica.GetConsultaSP(spParams)
        cmbTipoProd.DataSource = dtResult
        cmbTipoProd.DisplayMember = "TipoProd"
        cmbTipoProd.ValueMember = "TipoProd"

        spParams = New Dictionary(Of String, Object) From {
            {"nameProcedure", "Prov.FiltrosConsultas"},
            {"@OpcConsulta", 3},
            {"@iError", 0},
            {"@msg", ""}
        }

        dtResult = _ClaseGenerica.GetConsultaSP(spParams)
        cmbEstatus.DataSource = dtResult
        cmbEstatus.DisplayMember = "Estatus"
        cmbEstatus.ValueMember = "Estatus"
    End Sub

    Private Sub dgv_TPedidos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_TPedidos.CellClick
        ' A header click has RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then
            Dim fila = dgv_TPedidos.Rows(e.RowIndex)
            ' Cells are read by position: 0 tracking, 2 order date, 5 reception date, 6 estimated
            ' arrival. Dates are expected as yyyy-MM-dd, with "-" meaning no date.
            Dim rastreoPedido = fila.Cells(0).Value.ToString()
            Dim fechaPedido = dgv_TPedidos.Rows(e.RowIndex).Cells(2).Value.ToString()
            Dim fechaRecepcion = dgv_TPedidos.Rows(e.RowIndex).Cells(5).Value.ToString()
            Dim fechaLEstimada = dgv_TPedidos.Rows(e.RowIndex).Cells(6).Value.ToString()

            Dim fechaFinal As String = fechaRecepcion
            Dim fechaFinalD, fechaInicialD As Date
            Dim kpiInic, kpiEstim As Integer
            ' The end date is the reception date, or the estimated arrival when the order has not
            ' been received. If both are "-", the bar is reset to 0.
            If fechaRecepcion = "-" Then fechaFinal = fechaLEstimada
            If fechaFinal <> "-" Then
                fechaInicialD = DateTime.ParseExact(fechaPedido, "yyyy-MM-dd", Nothing)
                fechaFinalD = DateTime.ParseExact(fechaFinal, "yyyy-MM-dd", Nothing)

                kpiInic = CInt(DateDiff(DateInterval.Day, fechaInicialD, fechaFinalD))
                kpiEstim = CInt(DateDiff(DateInterval.Day, fechaInicialD, DateTime.Now))
                ' Maximum is the number of days from order to end, and Value is the number of days
                ' elapsed so far, capped at Maximum. For example, an order due 10 days after it
                ' was placed and viewed on day 4 gives 4/10. Viewed on day 15, it gives 10/10.
                pgbar_llegada.Maximum = kpiInic
                If kpiEstim > kpiInic Then
                    pgbar_llegada.Value = kpiInic
                Else
                    pgbar_llegada.Value = kpiEstim
                End If

                ' When the order and end dates fall on the same day, Maximum would be 0, so the
                ' scale switches to 100. It is full once today is later than that day.
                If kpiInic = 0 Then
                    pgbar_llegada.Maximum = 100
                    If kpiEstim > kpiInic Then
                        pgbar_llegada.Value = 100
                    End If
                End If
            Else
                pgbar_llegada.Value = 0
            End If

            ' Option 2 uses only @Rastreo. The other parameters are filled with placeholders so
            ' that the parameter set matches option 1.
            Dim spParams As New Dictionary(Of String, Object) From {
                {"nameProcedure", "Prov.RastreoPedidos"},
                {"@OpcConsulta", 2},
                {"@Sucursal", ""},
                {"@TipoProd", ""},
                {"@Rastreo", rastreoPedido},
                {"@Articulo", ""},
                {"@Estatus", ""},
                {"@FechaInicio", Date.Now},
                {"@FechaFin", Date.Now},
                {"@Proveedor", 0},
                {"@Empresa", ""},
                {"@iError", 0},
                {"@msg", ""}
            }

            Dim dtResult = _ClaseGenerica.GetConsultaSP(spParams)
            dgv_detalle.DataSource = Nothing
            dgv_detalle.Rows.Clear()
            dgv_detalle.DataSource = dtResult
            splC_Grids.Panel2Collapsed = False
        End If
    End Sub

    Private Sub TxtCodigoArticulo_TextChanged(sender As Object, e As EventArgs) Handles TxtCodigoArticulo.TextChanged
        If String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text) Then
            txt_NomArticulo.Clear()
        End If
    End Sub

    Private Sub dgv_TPedidos_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgv_TPedidos.DataBindingComplete
        ' Rows whose second column is ELIMINADO are painted red after each binding.
        For Each fila As DataGridViewRow In dgv_TPedidos.Rows
            If fila.Cells(1).Value IsNot Nothing Then
                If fila.Cells(1).Value.ToString() = "ELIMINADO" Then
                    fila.DefaultCellStyle.BackColor = Color.Red
                End If
            End If
        Next
    End Sub

    Private Sub cmdBuscaProvConsulta_Click(sender As Object, e As EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next

        ' The provider name is cleared first, so a failed lookup leaves it empty.
        frmSelProveedor.ShowDialog()
        txtNomProveedorConsulta.Clear()
        txtProveedorConsulta.Text = Glb_Proveedor
        txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")

    End Sub

    Private Sub txtProveedorConsulta_TextChanged(sender As Object, e As EventArgs) Handles txtProveedorConsulta.TextChanged
        ' The name is looked up again on every change, including each typed digit.
        If String.IsNullOrWhiteSpace(txtProveedorConsulta.Text) Or txtProveedorConsulta.Text = "" Then
            txtNomProveedorConsulta.Clear()
        Else
            txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
        End If
    End Sub

    Private Sub txtProveedorConsulta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedorConsulta.KeyPress
        ' Only digits and control keys such as Backspace get through, which keeps the box
        ' parseable as an integer in TraerDataInicial.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExportarSeleccion_Click(sender As Object, e As EventArgs) Handles ExportarSeleccion.Click
        ' The wait cursor covers the export, which runs on the UI thread.
        Me.Cursor = Cursors.WaitCursor
        _ClaseGenerica.ExportarGridAExcelconColores(dgv_TPedidos)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One query helper serves every stored-procedure call and the export.
    ''' </summary>
    Private _ClaseGenerica As consultasGenericas_transito = New consultasGenericas_transito
End Class
