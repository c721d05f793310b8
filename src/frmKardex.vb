''' <summary>
''' Shows an inventory movement ledger (kardex) for a company, branch, article and date range, in a
''' grid and as a printable report. The Refresh button reads rows from the RPT_SP_KARDEX reader into
''' GridKardex and appends a totals row. The Report button checks the article, rebuilds DtKardex
''' from the query that VOficina.EstableceSqlKardex builds, adding a running stock and money
''' balance, and passes the table to MuestraReporteKardex. The article box is checked when it loses
''' focus, and TraeDatosArticulo fills the descriptive text boxes. The shared BtnCancelar flag is
''' set while the pointer is over the exit button, and it suppresses that check so the form can
''' close without an error prompt.
''' </summary>
Public Class frmKardex

    Dim Anio As Integer
    Dim Mes As Integer
    Dim dFecha As Date
    Dim NomMes As String
    Dim NomMesAnt As String
    Dim MesAnt As Integer

    Dim Fecha1 As String
    Dim Fecha2 As String
    ''' <summary>
    ''' GeneraReporteKardex clears and refills this table on every run, so it holds only the latest
    ''' report's rows.
    ''' </summary>
    Dim DtKardex As New dsAlmacen.rptKardexArticulosDataTable
    ''' <summary>
    ''' Scratch row that is reused for each record added to DtKardex.
    ''' </summary>
    Dim RowTemp As DataRow

    ''' <summary>
    ''' Hides the four cost columns only when the profile is "INCLUYENTE" and cost viewing is "NO".
    ''' Both tests trim and uppercase, so " incluyente" also matches. Any other combination leaves
    ''' the columns as designed. Errors show a message box and are not raised.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" And UCase(Trim(Glb_Alm_Ver_Costos)) = "NO" Then
            GridKardex.Columns("Col_CostoProm").Visible = False
            GridKardex.Columns("Col_HaberC").Visible = False
            GridKardex.Columns("Col_DebeC").Visible = False
            GridKardex.Columns("Col_CostoNeto").Visible = False
        End If

        GridKardex.DefaultCellStyle.Font = New Font("Arial", 8.25!, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' Resets the cancel flag and sets column visibility before any data arrives. Then it fills the
    ''' company and branch combos and defaults the year and month to today.
    ''' </summary>
    Private Sub frmKardex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BtnCancelar = False

        FormateaGrid()

        pubRellenarCboEmpresas(Cbo_Id_Empresa, True)

        ' Tries to select the global company. If that text is not in the list, the combo shows
        ' empty and the first entry is picked instead.
        If Cbo_Id_Empresa.Items.Count >= 1 Then
            Cbo_Id_Empresa.Text = Glb_Id_Empresa
            If Trim(Cbo_Id_Empresa.Text) = "" Then
                Cbo_Id_Empresa.SelectedIndex = 0
            End If
        End If

        pubRellenarCboSucursales(Cbo_Id_Sucursal, True)

        CmbEjercicio.Value = Year(Today())
        ' Month is 1-based and SelectedIndex is 0-based, so March (3) selects index 2.
        CmbPeriodo.SelectedIndex = Month(Today()) - 1

    End Sub

    Private Sub frmKardex_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged

        On Error Resume Next

        ' Stretches the tab area over the height left below the query frame, keeping 40 pixels
        ' spare. Any error from the resize is ignored.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40

    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click

        RellenaGridKardex()

    End Sub

    ''' <summary>
    ''' Fills the grid from the stored-procedure reader. It passes the global company, not the
    ''' combo, and both date pickers including their time of day. It then appends one totals row.
    ''' </summary>
    Private Sub RellenaGridKardex()

        On Error GoTo L0

        Dim sFecha1 As String
        Dim sFecha2 As String

        Dim Sucursal As String
        Dim Articulo As String
        Dim Sql As String
        Dim SumEntrada As String
        Dim SumSalida As String
        Dim SumCostoTotal As String
        Dim SumDebe As String
        Dim SumHaber As String
        Dim SumCostoProm As String


        sFecha1 = DpFechaIni.Value.ToString("yyyy-MM-dd HH:mm:ss")
        sFecha2 = DpFechaFin.Value.ToString("yyyy-MM-dd HH:mm:ss")

        If Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODOS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "TODAS" Or Trim(UCase(Cbo_Id_Sucursal.Text)) = "0" Then
            Sucursal = "0"
        Else
            Sucursal = Cbo_Id_Sucursal.Text
        End If

        If Trim(UCase(txt_Articulo.Text)) = "TODOS" Or Trim(UCase(txt_Articulo.Text)) = "" Or Trim(UCase(txt_Articulo.Text)) = "0" Then
            Articulo = "0"
        Else
            Articulo = txt_Articulo.Text
        End If

        Dim Readerx As SqlClient.SqlDataReader
        Dim Id_Movimiento As String
        Dim c As Integer = 0

        Readerx = RPT_SP_KARDEX(Glb_Id_Empresa, Articulo, sFecha1, sFecha2, Sucursal)

        Me.Cursor = Cursors.WaitCursor
        ' Clears the grid first so that repeated refreshes do not stack rows.
        GridKardex.Rows.Clear()

        Barra.Value = 0

        If Readerx.HasRows = True Then

            While (Readerx.Read())

                Barra.Value = c
                ' Rows.Add fills cells by position, so this argument order must match the grid's
                ' column order. The money and quantity values are formatted to two decimals.
                GridKardex.Rows.Add(Readerx("Fecha"), Readerx("articulo"), Readerx("Movimiento"),
                                     Readerx("unidadvta"), Readerx("Tipo"), Readerx("Folio"), Readerx("Referencia"), Readerx("Movimiento1"),
                                     Readerx("Id_sucursal"), Readerx("Autonumsuc"),
                                     Readerx("coment1"), Readerx("Coment2"), Readerx("tcambio"), Readerx("numerofactura"), Readerx("Estatus"), Readerx("Fum"),
                                     FormatNumber(Readerx("Entrada"), 2),
                                     FormatNumber(Readerx("Salida"), 2),
                                     FormatNumber(Readerx("CostoNeto"), 2), FormatNumber(Readerx("Debe"), 2), FormatNumber(Readerx("Haber"), 2), FormatNumber(Readerx("CostoProm"), 2), Readerx("id_usuario"))

                c = c + 1
                SumEntrada = SumEntrada + Readerx("Entrada")
                SumSalida = SumSalida + Readerx("Salida")
                SumCostoTotal = SumCostoTotal + Readerx("CostoNeto")
                SumDebe = SumDebe + Readerx("Debe")
                SumHaber = SumHaber + Readerx("Haber")
                SumCostoProm = SumCostoProm + Readerx("CostoProm")

                ' Traced: after the first row Value is 1 and Maximum is 2, and after the second
                ' row Value is 2 and Maximum is 3. Maximum stays one ahead of the row count.
                Barra.Value = Barra.Value + 1
                Barra.Maximum = c + 1

            End While

        End If

        Me.Cursor = Cursors.Default

        ' The totals row is added even when the reader returned no rows, so the grid always ends
        ' with it. Entry and exit totals are always filled.
        GridKardex.Rows.Add()

        GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_Entrada").Value = FormatNumber(SumEntrada, 2)
        GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_Salida").Value = FormatNumber(SumSalida, 2)

        ' Cost totals and the yellow highlight are written for any profile other than
        ' "INCLUYENTE", or when cost viewing is "SI".
        If UCase(Trim(Glb_TipoPerfil)) <> "INCLUYENTE" Or UCase(Trim(Glb_Alm_Ver_Costos)) = "SI" Then
            GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_CostoNeto").Value = FormatNumber(SumCostoTotal, 2)
            GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_DebeC").Value = FormatNumber(SumDebe, 2)
            GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_HaberC").Value = FormatNumber(SumHaber, 2)
            GridKardex.Rows(GridKardex.Rows.Count - 1).Cells("Col_CostoProm").Value = FormatNumber(SumCostoProm, 2)
            GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        End If

        Barra.Value = Barra.Maximum

        Readerx.Close()

        Readerx = Nothing

        Exit Sub
' The error path restores the cursor, fills the bar and closes the reader before it shows the
' message.
L0:

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        If Readerx IsNot Nothing Then Readerx.Close()
        Readerx = Nothing

        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then exports the grid exactly as shown, totals row included.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Me.GridKardex)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter with numeric text pads it to six digits, so "42" becomes "000042". Then focus moves to
    ''' the search button, which raises the article box's LostFocus check.
    ''' </summary>
    Private Sub txtArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Articulo.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txt_Articulo.Text) Then
            txt_Articulo.Text = String.Format("{0:000000}", CInt(txt_Articulo.Text))
            BtnBuscArticuloConsulta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Skipped while the exit button is hovered or when the box is blank. ExisteArticulo is the
    ''' first check and TraeDatosArticulo loads the details. On success, focus moves to Refresh.
    ''' </summary>
    Private Sub txtArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Articulo.LostFocus
        If BtnCancelar = True Then Exit Sub
        If Len(Trim(txt_Articulo.Text)) <= 0 Then Exit Sub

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
    ''' Runs a parameterized query on alm.Articulos for the trimmed code. It returns True when at
    ''' least one row comes back; with several rows, the last one read fills the boxes. With no rows
    ''' it blanks the boxes and returns False. On an error it shows a message and returns False.
    ''' </summary>
    Function TraeDatosArticulo(ByVal Articulo As String) As Boolean
        On Error GoTo L0
        Dim Sqlx As String = ""
        Dim Readerx As SqlClient.SqlDataReader
        Dim cmdx As SqlClient.SqlCommand

        Sqlx = Sqlx & " Select Articulo,  "
        Sqlx = Sqlx & " Nombre,           "
        Sqlx = Sqlx & " Division,         "
        Sqlx = Sqlx & " Depto,            "
        Sqlx = Sqlx & " Familia,            "
        Sqlx = Sqlx & " Estatus          "

        Sqlx = Sqlx & " From alm.Articulos "

        Sqlx = Sqlx & " Where Articulo = @Articulo "

        cmdx = New SqlClient.SqlCommand(Sqlx, Glb_cnnServer())
        cmdx.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        Readerx = cmdx.ExecuteReader()

        ' Set to False before reading, so the no-rows branch leaves the function with False.
        TraeDatosArticulo = False

        If Readerx.HasRows = True Then

            While (Readerx.Read())
                TxtEstatus.Text = Trim(Readerx("Estatus"))
                TxtDepto.Text = Trim(Readerx("Depto"))
                TxtDivision.Text = Trim(Readerx("Division"))
                txtFamilia.Text = Trim(Readerx("Familia"))
                txtNombreArticulo.Text = Trim(Readerx("Nombre"))
            End While

            Readerx.Close()

            Readerx = Nothing
            cmdx = Nothing

            Return True
        Else
            TxtEstatus.Text = ""
            TxtDepto.Text = ""
            TxtDivision.Text = ""
            txtNombreArticulo.Text = ""

            Readerx.Close()

            cmdx = Nothing
            Readerx = Nothing

            Exit Function
        End If

        Exit Function
L0:
        TraeDatosArticulo = False
        If Readerx IsNot Nothing Then Readerx.Close()
        MsgBox(Err.Description, vbOKOnly, "Error ( TraeDatosArticulo )")
    End Function

    ''' <summary>
    ''' Clicking exit first takes focus from the article box, so LostFocus runs while this flag is
    ''' True and skips validation.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    ''' <summary>
    ''' Leaving the button clears the flag, so the normal article check resumes.
    ''' </summary>
    Private Sub CmdSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Opens the selection dialog modally and reads the choice from Glb_Articulo after it closes.
    ''' Then it runs the LostFocus check directly. Errors are ignored and execution continues.
    ''' </summary>
    Private Sub CmdBuscArticuloConsulta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBuscArticuloConsulta.Click
        On Error Resume Next

        frmSelArticulo.ShowDialog()
        txt_Articulo.Text = Glb_Articulo
        txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text, "")
        txtArticulo_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Non-numeric year text is reset to the current year.
    ''' </summary>
    Private Sub CmbEjercicio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEjercicio.LostFocus
        If Not IsNumeric(CmbEjercicio.Text) Then CmbEjercicio.Text = Year(Today())
    End Sub

    ''' <summary>
    ''' Shows the month and year frame when checked, otherwise the date range frame. Only one of the
    ''' two is visible at a time.
    ''' </summary>
    Private Sub ChkMensual_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMensual.CheckedChanged
        If ChkMensual.Checked = True Then
            FrameRangoDeFechas.Visible = False
            FrameRangoMensual.Visible = True
        Else
            FrameRangoDeFechas.Visible = True
            FrameRangoMensual.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The report needs an article that is not empty and exists. After confirmation, it is shown
    ''' only when GeneraReporteKardex returns True, that is, when the query returned rows.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click

        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", vbCritical, "Indica el numero de Articulo para Consultar")
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", vbCritical, "Articulo no Localizado")
            Exit Sub
        Else
            If MsgBox("Deseas Generar El Reporte del Kardex del Articulo : " & Trim(txt_Articulo.Text) & " ? ", vbQuestion + vbYesNo, "Confirmar la Generacion del Reporte") = vbYes Then
                If GeneraReporteKardex() Then MuestraReporteKardex(Reporte, DtKardex, "Kardex del Articulo", txt_Articulo.Text)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Builds the report rows in DtKardex with running totals. It returns True only when the query
    ''' produced rows, and returns False on an error or when no rows come back.
    ''' </summary>
    Private Function GeneraReporteKardex() As Boolean

        On Error GoTo L0


        Dim Sql As String = ""
        Dim Rs As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand

        Dim StockAcumulado As Decimal, CostoInventario As Decimal, StockMesAnterior As Decimal, dCostoInicial As Decimal
        Dim SumEntrada As Decimal, SumSalida As Decimal, SumDebito As Decimal, SumCredito As Decimal, Inventario As Decimal
        Dim Costo As Decimal, SumCostoTotal As Decimal, CostoMesAnterior As Decimal, CostoTotalMesAnterior As Decimal, CostoFinalAnterior As Decimal, SaldoEn As Decimal
        Dim Ejercicio As String, PeriodoAnt As String

        Dim TotalEntrada As Decimal
        Dim TotalSalida As Decimal
        Dim TotalCostoTotal As Decimal
        Dim TotalDebito As Decimal
        Dim TotalCredito As Decimal
        Dim TotalCostoFinal As Decimal

        Dim GeneraMovimientoKardex As Boolean

        GeneraReporteKardex = False

        ' The company and branch come from the combos here, while the grid refresh uses the global
        ' company. Dates are sent in yyyy/MM/dd format together with the monthly flag, year and
        ' period name.
        Sql = VOficina.EstableceSqlKardex(Trim(Cbo_Id_Empresa.Text), Trim(Cbo_Id_Sucursal.Text), Trim(txt_Articulo.Text), ChkMensual.Checked, CmbEjercicio.Value, CmbPeriodo.Text, Format(DpFechaIni.Value, "yyyy/MM/dd"), Format(DpFechaFin.Value, "yyyy/MM/dd"))

        Dim C As Integer = 0

        GridKardex.Rows.Clear()

        Barra.Value = 0

        TotalEntrada = 0
        TotalSalida = 0
        TotalCostoTotal = 0
        TotalDebito = 0
        TotalCredito = 0
        TotalCostoFinal = 0

        Dim Mes As String = NumMes(CmbPeriodo.Text)
        Dim Anio As String = CmbEjercicio.Value

        If Mes = 1 Then
            Anio = Anio - 1
        End If

        Dim MesAnt As String

        If ChkMensual.Checked = True Then
            MesAnt = Anio & "/" & Mes - 1 & "/" & UltimoDiaMes(Anio, NombreMes(Mes - 1))
        Else
            MesAnt = Format(Microsoft.VisualBasic.DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "dd/MM/yyyy")
        End If

        Me.Cursor = Cursors.WaitCursor

        DtKardex.Rows.Clear()

        ' Runs the built statement on the global connection and reads rows in the order the query
        ' returns them.
        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer())
        Rs = Cmd.ExecuteReader()

        If Rs.HasRows = True Then

            While (Rs.Read())


                SumEntrada = SumEntrada + Rs("Entrada")
                SumSalida = SumSalida + Rs("Salida")
                SumDebito = SumDebito + Rs("Debe")
                SumCredito = SumCredito + Rs("Haber")

                ' The running balances start at zero, so the report's opening balance is zero and
                ' each row builds on the previous one.
                SaldoEn = CostoFinalAnterior
                Costo = Valor(Rs("CostoNeto"))

                ' Running stock: entry minus exit added to the prior value. Rows (in 10, out 0)
                ' then (in 0, out 3) give 10, then 7.
                StockAcumulado = ((StockAcumulado + Valor(Rs("Entrada"))) - Valor(Rs("Salida")))

                ' Running money balance: Debe minus Haber added to the previous balance. Debe 100
                ' then Haber 30 give 100, then 70.
                CostoFinalAnterior = ((SaldoEn + Valor(Rs("Debe"))) - Valor(Rs("Haber")))

                ' Company, branch, article code and name come from the form, not the reader.
                ' Amounts are stored as formatted text.
                RowTemp = DtKardex.NewRow()
                RowTemp("Id_Empresa") = Trim(Cbo_Id_Empresa.Text)
                RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
                RowTemp("Fecha") = Format(Rs("Fecha"), "yyyy/MM/dd")
                RowTemp("Articulo") = Trim(txt_Articulo.Text)
                RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
                RowTemp("Tipo") = Trim(Rs("Tipo"))
                RowTemp("Folio") = Trim(Rs("Folio"))
                RowTemp("Entrada") = FormatNumber(Rs("Entrada"), 2)
                RowTemp("Salida") = FormatNumber(Rs("Salida"), 2)
                RowTemp("Existencia") = FormatNumber(StockAcumulado, 2)
                RowTemp("Costo") = FormatNumber(Costo, 2)
                RowTemp("Debe") = FormatNumber(Rs("Debe"), 2)
                RowTemp("Haber") = FormatNumber(Rs("Haber"), 2)
                RowTemp("Saldo") = FormatNumber(CostoFinalAnterior, 2)

                DtKardex.Rows.Add(RowTemp)

            End While

            ' Only this branch sets the True result. When there are no rows the result stays False
            ' and DtKardex stays empty.
            Rs.Close()
            Rs = Nothing
            Cmd = Nothing
            GeneraReporteKardex = True

            Me.Cursor = Cursors.Default
            Exit Function
        End If

        Rs.Close()
        Me.Cursor = Cursors.Default
        Exit Function
' The error path restores the cursor, closes the reader if open, returns False and shows the
' message.
L0:
        Me.Cursor = Cursors.Default
        If Rs IsNot Nothing Then Rs.Close()

        GeneraReporteKardex = False
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteKardex )")
    End Function

    Private Sub FrameRangoDeFechas_Enter(sender As Object, e As EventArgs) Handles FrameRangoDeFechas.Enter

    End Sub

    Private Sub txt_Articulo_TextChanged(sender As Object, e As EventArgs) Handles txt_Articulo.TextChanged

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged

    End Sub

    Private Sub Label55_Click(sender As Object, e As EventArgs) Handles Label55.Click

    End Sub
End Class
