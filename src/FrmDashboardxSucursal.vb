Public Class FrmDashboardxSucursal

    ''' <summary>
    ''' Query helper used by this form; its GetConsultaSP takes the procedure name under the key
    ''' nameProcedure alongside the @ parameters and returns a DataTable.
    ''' </summary>
    Dim _consultasFillRate As New FrmClaseFillRate

    Private Sub FrmDashboardxSucursal_Load(sender As Object, e As EventArgs) Handles Me.Load
        rellenarLstBox()
        ' Start date defaults to the first day of the current month; a load on the 17th gives the
        ' 1st of that same month and year.
        DtInicicio.Value = New Date(Date.Now.Year(), Date.Now.Month(), 1)
    End Sub

    Private Sub rellenarLstBox()
        Conexiones.LlenarEmprsDataList(lb1)
        ' Checking these fires their CheckedChanged handlers, so lb3, lb4 and lb2 are asked to
        ' select all of whatever items they hold at load time.
        CheckBox2.Checked = True
        CheckBox1.Checked = True
        ChkSucursales.Checked = True
    End Sub

    Private Function ObtenercBox(ByVal opc As Integer, ByVal todo As Integer) As DataTable
        Dim _paramatros As New Dictionary(Of String, Object)
        _paramatros.Add("nameProcedure", "cli.LoadItems")
        _paramatros.Add("@Tipo", opc)
        _paramatros.Add("@Todo", todo)
        'Consulta de Datos
        Return _consultasFillRate.GetConsultaSP(_paramatros)
    End Function

    Private Sub lb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb1.SelectedIndexChanged

        ' Unchecking fires the CheckedChanged handlers, which clear the selections in lb2, lb4 and
        ' lb3 before their items are removed below.
        ChkSucursales.Checked = False
        CheckBox1.Checked = False
        CheckBox2.Checked = False

        lb2.Items.Clear()
        lb4.Items.Clear()
        lb3.Items.Clear()
        Dim REGION As String = ""
        ' Only the last selected row is kept: with several companies selected, column 1 of the
        ' last one in SelectedItems becomes the region filter; with none selected, an empty string
        ' is passed.
        For Each row As DataRowView In Me.lb1.SelectedItems
            REGION = row(1).ToString
        Next
        Conexiones.LlenarGridConRegion(Me.lb3, REGION)

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If (CheckBox2.Checked) Then
            VOficina.seleccionarTodo(Me.lb3)
        Else
            lb3.ClearSelected()
        End If
    End Sub

    Private Sub lb3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb3.SelectedIndexChanged
        ' A new region choice makes the zone and branch lists stale, so their select-all boxes are
        ' unchecked and their items removed before lb4 is refilled from the lb3 selection.
        ChkSucursales.Checked = False
        CheckBox1.Checked = False
        lb2.Items.Clear()
        lb4.Items.Clear()
        Conexiones.LlenarGridConZona(Me.lb4, lb3)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If (CheckBox1.Checked) Then
            VOficina.seleccionarTodo(Me.lb4)
        Else
            lb4.ClearSelected()
        End If
    End Sub

    Private Sub lb4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb4.SelectedIndexChanged
        ChkSucursales.Checked = False
        lb2.Items.Clear()
        ' The branch list depends on both the company selected in lb1 and the zones selected in
        ' lb4.
        Conexiones.LlenarSucDataListEmp(Me.lb2, lb1, lb4)
    End Sub

    Private Sub ChkSucursales_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSucursales.CheckedChanged
        If (ChkSucursales.Checked) Then
            VOficina.seleccionarTodo(Me.lb2)
        Else
            lb2.ClearSelected()
        End If
    End Sub

    Private Sub BtnBuscaClienteConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscaClienteConsulta.Click

        ' Using disposes the dialog once ShowDialog returns; the client is then read from the
        ' globals, so a cancelled dialog leaves whatever values they already held.
        Using Clientes As New frmSelCliente
            Clientes.ShowDialog()
        End Using
        'obtine el codigo y nombre cliente
        txtCiiId.Text = Glb_IdCliente
        txtCiNombre.Text = Glb_NombreCliente

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With both boxes empty, later queries send "0" as @idCliente.
        txtCiiId.Clear()
        txtCiNombre.Clear()
    End Sub

    Private Sub rbRango_CheckedChanged(sender As Object, e As EventArgs) Handles rbRango.CheckedChanged
        If rbRango.Checked Then
            ' Only the range option enables the end date; weekly and monthly disable it, yet
            ' DTFin.Value is still sent with every query.
            DTFin.Enabled = True
        End If
    End Sub

    Private Sub rbSemanal_CheckedChanged(sender As Object, e As EventArgs) Handles rbSemanal.CheckedChanged
        If rbSemanal.Checked Then
            DTFin.Enabled = False
        End If
    End Sub

    Private Sub rbMensual_CheckedChanged(sender As Object, e As EventArgs) Handles rbMensual.CheckedChanged
        If rbMensual.Checked Then
            DTFin.Enabled = False
        End If
    End Sub

    Private Sub Carga(opc As Boolean)
        If opc Then
            PictureBoxLoading.Visible = True
            Cursor = Cursors.WaitCursor
            ' DoEvents lets the loading image and cursor repaint before the search runs
            ' synchronously on the UI thread and blocks painting.
            Application.DoEvents()
        Else
            PictureBoxLoading.Visible = False
            Cursor = Cursors.Default
            Application.DoEvents()
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Carga(True)
        BusquedaPrincipal()
        Carga(False)
    End Sub

    Private Sub BusquedaPrincipal()
        Dim dtSucursales As New DataTable
        ' Five text columns form the table parameter; only Campo1 carries data (the branch name)
        ' and the rest hold empty strings. With no branch selected the table has zero rows rather
        ' than raising an error.
        dtSucursales.Columns.Add("Campo1")
        dtSucursales.Columns.Add("Campo2")
        dtSucursales.Columns.Add("Campo3")
        dtSucursales.Columns.Add("Campo4")
        dtSucursales.Columns.Add("Campo5")

        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            ' Branch items are read as plain strings.
            Dim nombreSuc As String = lb2.SelectedItems(i)
            dtSucursales.Rows.Add(nombreSuc, "", "", "", "")
        Next

        Dim Period As Integer
        ' Period code: range gives 0, weekly gives 1, and anything else, i.e. monthly, gives 2.
        If rbRango.Checked Then
            Period = 0
        ElseIf rbSemanal.Checked Then
            Period = 1
        Else
            Period = 2
        End If

        Try

            Dim _paramatros As New Dictionary(Of String, Object)
            _paramatros.Add("nameProcedure", "srv.DashboardPrincipal_v2")
            _paramatros.Add("@FechaInicio", DtInicicio.Value)
            _paramatros.Add("@FechaFIn", DTFin.Value)
            _paramatros.Add("@Periodo", Period)
            ' A blank client or article becomes "0"; IIf evaluates both branches, which costs
            ' nothing here since both are plain strings.
            _paramatros.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
            _paramatros.Add("@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text))
            ' Requires a selected company in lb1. Here a missing one is caught and shown as an
            ' error; the detail buttons check for it before opening.
            _paramatros.Add("@idEmpresa", lb1.SelectedValue.ToString)
            _paramatros.Add("@Sucursales", dtSucursales)
            ' Option 3 requests the summary shown in the grid; the detail buttons send 2 and 1.
            _paramatros.Add("@opc", 3)
            _paramatros.Add("@iError", 0)
            _paramatros.Add("@msg", "")

            'Consulta de Datos
            Dim _dt As DataTable = _consultasFillRate.GetConsultaSP(_paramatros)

            If _dt.Rows.Count > 0 Then

                ' The grid is unbound before Rows.Clear because a DataGridView throws when
                ' Rows.Clear is called while it is bound to a data source.
                dgv_Cabecera.DataSource = Nothing
                dgv_Cabecera.Rows.Clear()
                dgv_Cabecera.DataSource = _dt
                ' The last three columns are formatted as percentages; with 10 columns the loop
                ' covers 7, 8 and 9. The quoted '%' is a literal, so 12.345 shows as 12.35%
                ' without the ×100 scaling an unquoted % would apply.
                Dim ColsPorcentaje As Integer = 3
                For c As Integer = dgv_Cabecera.Columns.Count - ColsPorcentaje To dgv_Cabecera.Columns.Count - 1
                    With dgv_Cabecera.Columns(c)
                        .DefaultCellStyle.Format = "0.00'%'"
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                Next

            Else

                dgv_Cabecera.DataSource = Nothing
                dgv_Cabecera.Rows.Clear()

            End If
        Catch ex As Exception
            ' The grid is emptied on failure so earlier results are not left beside the error
            ' message.
            dgv_Cabecera.DataSource = Nothing
            dgv_Cabecera.Rows.Clear()

            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub BtnBuscarArticulo_Click(sender As Object, e As EventArgs) Handles BtnBuscarArticulo.Click
        ' With On Error Resume Next, any failure in the dialog or the name lookup is skipped and
        ' the next line runs, so the fields can keep old or partial values.
        On Error Resume Next
        frmSelArticulo.ShowDialog()
        TxtCodigoArticulo.Text = Trim(Glb_Articulo)
        TxtNombreArticulo.Text = TraeArticulo(TxtCodigoArticulo.Text, "")
        TxtCodigoArticulo.Focus()
    End Sub

    Private Sub TxtCodigoArticulo_Leave(sender As Object, e As EventArgs) Handles TxtCodigoArticulo.Leave
        ' A blank code clears the name and skips the catalog check, so the search later sends "0".
        If Len(Trim(TxtCodigoArticulo.Text)) <= 0 Then
            TxtNombreArticulo.Text = ""
            Exit Sub
        End If
        'Si el articulo No ha sido Dado de Alta en el Catalogo salir
        If ExisteArticulo(Trim(TxtCodigoArticulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Artículo : " & Trim(TxtCodigoArticulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", vbCritical, "Articulo Inexistente")
            ' Selecting the whole code lets the user type straight over it; the name field keeps
            ' its previous text.
            TxtCodigoArticulo.SelectionStart = 0
            TxtCodigoArticulo.SelectionLength = Len(TxtCodigoArticulo.Text)
            Exit Sub
        End If
        TxtNombreArticulo.Text = TraeArticulo(Trim(TxtCodigoArticulo.Text), "")
    End Sub

    ''' <summary>
    ''' Opens the detail dialog with option 2, built from the same filters as the main search.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim dtSucursales As New DataTable
        dtSucursales.Columns.Add("Campo1")
        dtSucursales.Columns.Add("Campo2")
        dtSucursales.Columns.Add("Campo3")
        dtSucursales.Columns.Add("Campo4")
        dtSucursales.Columns.Add("Campo5")

        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim nombreSuc As String = lb2.SelectedItems(i)
            dtSucursales.Rows.Add(nombreSuc, "", "", "", "")
        Next

        Dim Period As Integer
        If rbRango.Checked Then
            Period = 0
        ElseIf rbSemanal.Checked Then
            Period = 1
        Else
            Period = 2
        End If

        Dim _paramatros As New Dictionary(Of String, Object)
        _paramatros.Add("nameProcedure", "srv.DashboardPrincipal_v2")
        _paramatros.Add("@FechaInicio", DtInicicio.Value)
        _paramatros.Add("@FechaFIn", DTFin.Value)
        _paramatros.Add("@Periodo", Period)
        _paramatros.Add("@Sucursales", dtSucursales)
        _paramatros.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
        _paramatros.Add("@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text))
        ' The company check must come before @idEmpresa is added, since SelectedValue.ToString
        ' would throw on Nothing.
        If lb1.SelectedValue Is Nothing Then
            MsgBox("Selecciona una empresa.")
            Exit Sub
        End If
        _paramatros.Add("@idEmpresa", lb1.SelectedValue.ToString)
        _paramatros.Add("@opc", 2)
        _paramatros.Add("@iError", 0)
        _paramatros.Add("@msg", "")

        Dim objFrmDetalle As New FrmServiceModalDetalle
        ' The dialog receives the whole dictionary, including nameProcedure, and runs the query
        ' itself.
        objFrmDetalle.parametros = _paramatros
        objFrmDetalle.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same as Button2 but requests detail option 1.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim dtSucursales As New DataTable
        dtSucursales.Columns.Add("Campo1")
        dtSucursales.Columns.Add("Campo2")
        dtSucursales.Columns.Add("Campo3")
        dtSucursales.Columns.Add("Campo4")
        dtSucursales.Columns.Add("Campo5")

        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim nombreSuc As String = lb2.SelectedItems(i)
            dtSucursales.Rows.Add(nombreSuc, "", "", "", "")
        Next

        Dim Period As Integer
        If rbRango.Checked Then
            Period = 0
        ElseIf rbSemanal.Checked Then
            Period = 1
        Else
            Period = 2
        End If

        Dim _paramatros As New Dictionary(Of String, Object)
        _paramatros.Add("nameProcedure", "srv.DashboardPrincipal_v2")
        _paramatros.Add("@FechaInicio", DtInicicio.Value)
        _paramatros.Add("@FechaFIn", DTFin.Value)
        _paramatros.Add("@Periodo", Period)
        _paramatros.Add("@Sucursales", dtSucursales)
        _paramatros.Add("@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text))
        _paramatros.Add("@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text))
        If lb1.SelectedValue Is Nothing Then
            MsgBox("Selecciona una empresa.")
            Exit Sub
        End If
        _paramatros.Add("@idEmpresa", lb1.SelectedValue.ToString)
        _paramatros.Add("@opc", 1)
        _paramatros.Add("@iError", 0)
        _paramatros.Add("@msg", "")

        Dim objFrmDetalle As New FrmServiceModalDetalle
        objFrmDetalle.parametros = _paramatros
        objFrmDetalle.ShowDialog()

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Close()
    End Sub


End Class
