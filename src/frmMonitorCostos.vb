''' <summary>
''' A cost-monitor form for inventory movements: the user picks a branch and optionally an article,
''' and a stored-procedure reader fills the grid with each movement's quantities and its average,
''' kardex, last and variation costs. The article box is checked when it loses focus and fills the
''' name, status, department, division and family boxes. The same query also fills DtKardex for a
''' printed report, which values entries, exits and the balance at the kardex cost. BtnCancelar is
''' set while the mouse is over the exit button, so leaving the article box to close the form skips
''' that check.
''' </summary>
Public Class frmMonitorCostos

    Dim Anio As Integer
    Dim Mes As Integer
    Dim dFecha As Date
    Dim NomMes, NomMesAnt As String
    Dim MesAnt As Integer
    Dim Fecha1, Fecha2 As String

    ''' <summary>
    ''' Right-aligns grid columns 5 to 13, which in RellenaGridKardex's Rows.Add order run from
    ''' Exist_Inicial to CP_Variacion, so every quantity and cost column lines up on the right. If
    ''' the grid has fewer columns, the first bad index jumps to L0, and the later alignments and
    ''' the font are skipped.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0
        GridKardex.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    Private Sub frmMonitorCostos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the exit-hover flag, so the first LostFocus check on the article box is not
        ' skipped.
        BtnCancelar = False

        FormateaGrid()

        pubRellenarCboEmpresas(Cbo_Id_Empresa, True)
        If Cbo_Id_Empresa.Items.Count >= 1 Then
            ' Preselects the global company; if that text matches no item and leaves the box
            ' blank, the first company is used.
            Cbo_Id_Empresa.Text = Glb_Id_Empresa
            If Trim(Cbo_Id_Empresa.Text) = "" Then
                Cbo_Id_Empresa.SelectedIndex = 0
            End If
        End If

        pubRellenarCboSucursales(Cbo_Id_Sucursal, True)


    End Sub

    Private Sub frmMonitorCostos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Fits the tab control below the filter frame: a 600-pixel form with a 150-pixel frame
        ' gives 600 - 150 - 40 = 410. Any error from setting the height is ignored.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40 'OK TOMALE ESE TAMAÑO
    End Sub

    Private Sub CmdRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefrescar.Click

        RellenaGridKardex()

    End Sub

    ''' <summary>
    ''' Reloads the grid from RPT_SP_MonitorCostos, one row per movement, and drives the progress
    ''' bar while reading. On any error the cursor is reset, the reader is closed if it was opened,
    ''' and a message is shown.
    ''' </summary>
    Private Sub RellenaGridKardex()
        On Error GoTo L0
        Dim Cmd_RptKardex As SqlClient.SqlCommand
        Dim Rs_RptKardex As SqlClient.SqlDataReader
        Dim RegNum As Integer

        Dim IdSucursal_Kardex As String
        Dim ArticuloCard As String

        If Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODOS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODAS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "0" Then
            IdSucursal_Kardex = "0"
        Else
            IdSucursal_Kardex = Cbo_Id_Sucursal.Text
        End If

        If Trim(UCase(txt_Articulo.Text)) = "TODOS" Or Trim(UCase(txt_Articulo.Text)) = "" Or Trim(UCase(txt_Articulo.Text)) = "0" Then
            ArticuloCard = "0"
        Else
            ArticuloCard = txt_Articulo.Text
        End If

        ' The company sent is Glb_Id_Empresa, not the text of Cbo_Id_Empresa.
        Rs_RptKardex = RPT_SP_MonitorCostos(Glb_Id_Empresa, ArticuloCard, IdSucursal_Kardex)
        RegNum = 0

        Me.Cursor = Cursors.WaitCursor
        Me.GridKardex.Rows.Clear()
        Barra.Value = 0

        If Rs_RptKardex.HasRows Then
            While Rs_RptKardex.Read
                ' The row count is unknown before reading, so Maximum is kept one above the rows
                ' read. After row 1, Value is 1 and Maximum is 2. After row 2, Value is 2 and
                ' Maximum is 3. Maximum is raised only after Value is set, so Value never exceeds
                ' it.
                Barra.Value = RegNum 'BARRA DE PROGRESO
                ' The four cost columns go through CDbl. A NULL in any of them raises an error,
                ' which ends the load at L0 with the rows added so far.
                Me.GridKardex.Rows.Add(Rs_RptKardex("Id_Sucursal"), Rs_RptKardex("articulo"), Rs_RptKardex("Fecha"), Rs_RptKardex("Tipo"), Rs_RptKardex("Movimiento"), Rs_RptKardex("Exist_Inicial"), Rs_RptKardex("Entrada"), Rs_RptKardex("Salida"), Rs_RptKardex("Exist_Final"), Rs_RptKardex("Exist_Actual"), CDbl(Rs_RptKardex("CPExistencia")), CDbl(Rs_RptKardex("CPKardex")), CDbl(Rs_RptKardex("CostoUltimo")), CDbl(Rs_RptKardex("CP_Variacion")))

                RegNum = RegNum + 1
                Barra.Value = Barra.Value + 1
                Barra.Maximum = RegNum + 1
            End While
        End If

        Me.Cursor = Cursors.Default
        ' Fills the bar once reading ends, including when no rows came back.
        Barra.Value = Barra.Maximum
        Rs_RptKardex.Close()
        Rs_RptKardex = Nothing
        Exit Sub

L0:
        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        If Not Rs_RptKardex Is Nothing Then Rs_RptKardex.Close()
        Rs_RptKardex = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' Exports the rows currently in the grid, so the user must press Refrescar first to include
    ''' new data.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(GridKardex) 'Exportar

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click

        Me.Close()

    End Sub

    Private Sub txtArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Articulo.KeyDown

        If e.KeyCode = Keys.Enter And IsNumeric(txt_Articulo.Text) Then
            ' Zero-pads a numeric code to six digits, so "123" becomes "000123". Longer codes stay
            ' as typed. Moving focus to the search button raises LostFocus, which validates the
            ' article.
            txt_Articulo.Text = String.Format("{0:000000}", CInt(txt_Articulo.Text))
            BtnBuscArticuloConsulta.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Validates the article code when the box loses focus. An unknown code sends focus to the
    ''' search button. A code whose details load sends focus to Refrescar.
    ''' </summary>
    Private Sub txtArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Articulo.LostFocus

        ' True while the mouse is over CmdSalir, so clicking Exit is not blocked by the validation
        ' message.
        If BtnCancelar Then Exit Sub

        If Len(Trim(txt_Articulo.Text)) <= 0 Then
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then

            MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
            txt_Articulo.SelectionStart = 0
            txt_Articulo.SelectionLength = Len(txt_Articulo.Text)
            BtnBuscArticuloConsulta.Focus()

        Else

            If TraeDatosArticulo(Trim(txt_Articulo.Text)) Then
                CmdRefrescar.Focus()
            Else
                MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
                pubResalta(txt_Articulo)
                txt_Articulo.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads one article by code through a parameterized query on Glb_cnnServer and copies its
    ''' descriptive fields into the form's boxes. Returns True only if a row came back.
    ''' </summary>
    Function TraeDatosArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0

        Dim Sql As String
        Dim Cmd As SqlClient.SqlCommand
        Dim Rs As SqlClient.SqlDataReader

        Sql = ""

        Sql = Sql & " Select Articulo,  "
        Sql = Sql & " Nombre,           "
        Sql = Sql & " Division,         "
        Sql = Sql & " Depto,            "
        Sql = Sql & " Familia,            "
        Sql = Sql & " Estatus          "
        Sql = Sql & " From alm.Articulos "

        Sql = Sql & " Where Articulo = @Articulo "

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        Rs = Cmd.ExecuteReader
        TraeDatosArticulo = False

        If Rs.HasRows Then
            ' If more than one row matches, the last row read sets the boxes.
            While Rs.Read
                TxtEstatus.Text = Trim(Rs("Estatus"))
                TxtDepto.Text = Trim(Rs("Depto"))
                TxtDivision.Text = Trim(Rs("Division"))
                txtFamilia.Text = Trim(Rs("Familia"))
                txtNombreArticulo.Text = Trim(Rs("Nombre"))
            End While
            Rs.Close()
            Rs = Nothing
            Cmd = Nothing
            TraeDatosArticulo = True
            Exit Function
        Else
            TxtEstatus.Text = ""
            TxtDepto.Text = ""
            TxtDivision.Text = ""
            txtNombreArticulo.Text = ""

            Rs.Close()
            Cmd = Nothing
            Rs = Nothing

            Exit Function

        End If
        Exit Function

L0:
        ' Converting a NULL column with Trim raises an error that lands here. The reader is closed
        ' so the shared connection is free for the next command.
        If Not Rs Is Nothing Then Rs.Close()
        TraeDatosArticulo = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraeDatosArticulo )")
    End Function

    ''' <summary>
    ''' MouseEnter, MouseHover and MouseLeave keep BtnCancelar true only while the pointer is over
    ''' the exit button.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdBuscArticuloConsulta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuscArticuloConsulta.Click

        On Error Resume Next

        ' Opens the selection dialog modally, then reads the chosen code from Glb_Articulo after
        ' it closes. Resume Next lets each later step run even if an earlier one fails.
        frmSelArticulo.ShowDialog()
        txt_Articulo.Text = Glb_Articulo
        txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text, "")
        ' Focus never left the text box, so the LostFocus validation is called directly to load
        ' the article's details.
        txtArticulo_LostFocus(sender, e)

    End Sub

    ''' <summary>
    ''' Requires a non-blank, existing article and a confirmation. The report is shown only when
    ''' GeneraReporteKardex returns True, which needs at least one movement.
    ''' </summary>
    Private Sub CmdReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReporte.Click

        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", MsgBoxStyle.Critical, "Indica el numero de Articulo para Consultar")
        ElseIf ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", MsgBoxStyle.Critical, "Articulo no Localizado")

        Else

            If MsgBox("Deseas Generar El Reporte del Kardex del Articulo : " & Trim(txt_Articulo.Text) & " ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar la Generacion del Reporte") = MsgBoxResult.Yes Then
                If GeneraReporteKardex() Then MuestraReporteKardex(Reporte, DtKardex, "Monitor de Costos del Articulo", txt_Articulo.Text)
            End If
        End If


    End Sub

    Private Sub FrameRangoDeFechas_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Articulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Articulo.TextChanged

    End Sub

    ''' <summary>
    ''' Report table kept for the form's lifetime. GeneraReporteKardex clears and refills it on each
    ''' run before it is passed to MuestraReporteKardex.
    ''' </summary>
    Dim DtKardex As New dsAlmacen.rptKardexArticulosDataTable
    ''' <summary>
    ''' Scratch row reused for each movement added to DtKardex.
    ''' </summary>
    Dim RowTemp As DataRow

    ''' <summary>
    ''' Fills DtKardex for the report with the monitor's movements (the same query as the grid),
    ''' valued at the kardex's average cost. Returns True only when there are movements.
    ''' </summary>
    Private Function GeneraReporteKardex() As Boolean
        On Error GoTo L0
        Dim Rs As SqlClient.SqlDataReader
        GeneraReporteKardex = False
        DtKardex.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Uses the same branch mapping as RellenaGridKardex, but sends the trimmed article code as
        ' it stands, because CmdReporte has already required a real article.
        Rs = RPT_SP_MonitorCostos(Glb_Id_Empresa, Trim(txt_Articulo.Text), If(Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODOS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODAS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "0", "0", Cbo_Id_Sucursal.Text))
        While Rs.Read
            RowTemp = DtKardex.NewRow()
            RowTemp("Id_Empresa") = Trim(Glb_Id_Empresa)
            RowTemp("Id_Sucursal") = Trim(Rs("Id_Sucursal"))
            ' Dates are stored as text in year/month/day order, so the report shows them the same
            ' way under any regional setting.
            RowTemp("Fecha") = Format(Rs("Fecha"), "yyyy/MM/dd")
            RowTemp("Articulo") = Trim(Rs("articulo"))
            RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
            RowTemp("Tipo") = Trim(Rs("Tipo"))
            RowTemp("Folio") = Trim(Rs("Movimiento"))
            RowTemp("Entrada") = FormatNumber(Rs("Entrada"), 2)
            RowTemp("Salida") = FormatNumber(Rs("Salida"), 2)
            RowTemp("Existencia") = FormatNumber(Rs("Exist_Final"), 2)
            RowTemp("Costo") = FormatNumber(Rs("CPKardex"), 2)
            ' Debe, Haber and Saldo are entries, exits and final stock, each times the kardex
            ' cost. For example, 10 units in at a cost of 12.5 give Debe "125.00". All values are
            ' stored as two-decimal strings from FormatNumber.
            RowTemp("Debe") = FormatNumber(Rs("Entrada") * Rs("CPKardex"), 2)
            RowTemp("Haber") = FormatNumber(Rs("Salida") * Rs("CPKardex"), 2)
            RowTemp("Saldo") = FormatNumber(Rs("Exist_Final") * Rs("CPKardex"), 2)
            DtKardex.Rows.Add(RowTemp)
        End While
        Rs.Close()
        Me.Cursor = Cursors.Default
        ' Returns here on success, so the error block below runs only when an error is raised.
        Return DtKardex.Rows.Count > 0
L0:
        Me.Cursor = Cursors.Default
        If Not Rs Is Nothing Then Rs.Close()
        GeneraReporteKardex = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteKardex )")
    End Function

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged

    End Sub

    Private Sub Label55_Click(sender As Object, e As EventArgs) Handles Label55.Click

    End Sub
End Class
