' Builds a running stock-and-cost ledger for one article at one branch, over a calendar month or a
' free date range, shown either in GridKardex or as a printed report. Both paths first run the
' opening query from EstableceSqlExistencias_Ant, with parameters from
' AgregaParametrosExistencias_Ant, to produce a SALINI opening row, then stream the movement query
' from VOficina.EstableceSqlKardex and carry running quantity and amount balances from row to row.
' RellenaGridKardex writes movement rows, a separator and a totals row into the grid;
' GeneraReporteKardex writes formatted rows into DtKardex, which CmdReporte_Click passes to
' MuestraReporteKardex. The refresh and report buttons require an article code that ExisteArticulo
' finds, and leaving txt_Articulo loads its descriptive fields unless the pointer is over
' CmdSalir. Double-clicking the average-cost column can recalculate one movement's cost and then
' reload the grid.
Imports System.Data.SqlClient

Public Class frmKardexPorArticulo
    Private Anio As Integer
    Private Mes As Integer
    Private dFecha As DateTime
    Private NomMes As String
    Private NomMesAnt As String
    Private MesAnt As Integer
    Private Fecha1 As String
    Private Fecha2 As String
    ''' <summary>
    ''' Report table that GeneraReporteKardex empties and refills on each run; CmdReporte_Click
    ''' hands it to MuestraReporteKardex only when that generation returns True.
    ''' </summary>
    Private DtKardex As New dsAlmacen.rptKardexArticulosDataTable
    ''' <summary>
    ''' Scratch row reused by GeneraReporteKardex; each NewRow call replaces it before its fields
    ''' are set and it is added to DtKardex.
    ''' </summary>
    Private RowTemp As DataRow

    ''' <summary>
    ''' Colours the entry, exit and separator columns, aligns dates and codes to the centre and
    ''' quantities and amounts to the right, and hides the cost columns for restricted profiles. Any
    ''' column name not present in the grid raises an error that jumps to L0, so the formatting
    ''' after that point is skipped.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0
        With GridKardex
            .Columns("ColEntradas").DefaultCellStyle.BackColor = Color.LightGreen
            .Columns("ColSalidas").DefaultCellStyle.BackColor = Color.LightSalmon
            .Columns("ColSep1").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSep2").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSep3").DefaultCellStyle.BackColor = Color.Yellow
            .Columns("ColSep4").DefaultCellStyle.BackColor = Color.Yellow

            .Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColFolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColAutoNumSuc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColEntradas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColSalidas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCostoProm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCostoAnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCosto_Act").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColExAnterior").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCto_Unit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            '--- ocultar celdas ---'
            If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" And UCase(Trim(Glb_Alm_Ver_Costos)) = "NO" Then
                .Columns("ColCostoAnt").Visible = False
                .Columns("ColDebe").Visible = False
                .Columns("ColHaber").Visible = False
                .Columns("ColCosto_Act").Visible = False
                .Columns("ColExAnterior").Visible = False
                .Columns("ColCto_Unit").Visible = False
                .Columns("ColCostoProm").Visible = False
            End If

            .DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        End With
        Exit Sub

L0:
        ' Shows the error instead of letting it reach the Load handler, so the form still opens
        ' with whatever formatting was applied before the failure.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")

    End Sub

    Private Sub frmKardexPorArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clears the flag that txtArticulo_LostFocus reads, so article validation runs normally
        ' until the pointer enters CmdSalir.
        BtnCancelar = False
        FormateaGrid()

        ' Fills the branch combo before the user can refresh; every query here reads the branch
        ' code from Cbo_Id_Sucursal.Text.
        Call pubRellenarCboSucursales(Cbo_Id_Sucursal, True, Glb_TipoSucursales_Almacen)

        CmbEjercicio.Value = Year(Date.Today)
        ' SelectedIndex is zero-based, so the current month number minus one selects it, assuming
        ' the periods are listed in calendar order.
        CmbPeriodo.SelectedIndex = Month(Date.Today) - 1

    End Sub

    Private Sub frmKardexPorArticulo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors from the resize are ignored so that changing the window size never shows a
        ' message.
        On Error Resume Next

        ' Gives the tab control the space left under the query frame, keeping a 40-pixel margin.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40

    End Sub

    Private Function EstableceSqlExistencias_Ant()
        Dim Sql As String
        Sql = "  Select Top 1 MI.Fecha,             "
        Sql = Sql & " MI.Movimiento As Movimiento,  "
        Sql = Sql & " MID.Articulo,                 "
        Sql = Sql & " CoalEsce(MID.CostoProm,0) As CostoProm,   "
        ' Correlated subquery: it repeats the outer filters, so Ex_Ant is the same on every
        ' candidate row and Top 1 only decides which CostoProm is reported.
        Sql = Sql & " (Select Sum(D.Entrada -D.Salida )         "
        Sql = Sql & " From MovtosInvent M                       "
        Sql = Sql & " Inner Join MovtosInventDet D On M.Movimiento = D.Movimiento   "
        Sql = Sql & " Where M.id_empresa    = @Id_Empresa   "
        Sql = Sql & " And M.Estatus       = 'Actualizad'        "
        Sql = Sql & " And D.Id_sucursal= @Id_Sucursal        "
        Sql = Sql & " And D.Articulo= @Articulo              "
        Sql = Sql & " And M.Fecha  < @FechaIni) As Ex_Ant "
        Sql = Sql & " From MovtosInvent MI  "
        Sql = Sql & " Inner Join  MovtosInventDet MID           "
        Sql = Sql & " On MI.Movimiento = MID.Movimiento      "
        Sql = Sql & " And MI.id_empresa  = MID.id_empresa       "
        Sql = Sql & " Where  MI.id_empresa  = @Id_Empresa       "
        Sql = Sql & " And MI.estatus    = 'Actualizad'          "
        Sql = Sql & " And MID.Id_sucursal   = @Id_Sucursal "
        Sql = Sql & " And  MID.Articulo = @Articulo         "
        Sql = Sql & " And MI.Fecha  < @FechaIni "
        ' Grouping merges detail lines of the same movement that share date, article and average
        ' cost, so each movement appears once in the ordering.
        Sql = Sql & " Group By  MI.Fecha , MI.movimiento, MID.Articulo, MID.CostoProm  "
        ' Descending date order makes Top 1 pick the latest movement before the start, so its
        ' CostoProm is the cost in force at the opening.
        Sql = Sql & " Order By MI.Fecha Desc                    "
        Return Sql
    End Function

    ''' <summary>
    ''' Binds the four parameters that EstableceSqlExistencias_Ant's text expects; the command must
    ''' carry all of them before ExecuteReader or the query fails.
    ''' </summary>
    Private Sub AgregaParametrosExistencias_Ant(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@Id_Sucursal", Cbo_Id_Sucursal.Text.Trim)
        cmd.Parameters.AddWithValue("@Articulo", Trim(txt_Articulo.Text))
        ' Monthly, the opening balance is the stock before the month's first day, where its movements begin.
        Dim Desde As Date = If(ChkMensual.Checked, New Date(CmbEjercicio.Value, Math.Max(1, NumMes(CmbPeriodo.Text)), 1), DpFechaIni.Value)
        cmd.Parameters.AddWithValue("@FechaIni", Format(Desde, "yyyy/MM/dd") & " 00:00:00")
    End Sub

    ''' <summary>
    ''' Validates the article before loading: a blank code or one that ExisteArticulo does not find
    ''' stops here with a message and leaves the grid untouched.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles CmdRefrescar.Click

        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", MsgBoxStyle.Critical, "Indica el numero de Articulo para Consultar")
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", MsgBoxStyle.Critical, "Articulo no Localizado")
            Exit Sub
        End If

        RellenaGridKardex()

    End Sub

    ''' <summary>
    ''' Fills GridKardex in four steps: the SALINI opening row from the opening query, one row per
    ''' movement with running stock and amount, a blank grey separator row, and a yellow totals row.
    ''' The grid is cleared first, so each refresh replaces all rows. Worked example: opening stock
    ''' 10 at average cost 5 gives an opening amount of 50; a movement with entry 4 and CostoProm 6
    ''' then shows a previous amount of 50, stock 14 and a current amount of 14 × 6 = 84.
    ''' </summary>
    Private Sub RellenaGridKardex()
        Dim Sql As String
        Dim Sql_Ant As String
        Dim cmd As SqlCommand
        Dim rd As SqlDataReader
        Dim Cont As Integer = 0

        On Error GoTo L0


        ' The movement SQL is built before any reading starts; it receives both the month/year and
        ' the date-range values together with the Mensual flag.
        Sql = VOficina.EstableceSqlKardex(Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Trim(txt_Articulo.Text), ChkMensual.Checked, CmbEjercicio.Value, CmbPeriodo.Text, Format(DpFechaIni.Value, "yyyy/MM/dd"), Format(DpFechaFin.Value, "yyyy/MM/dd"))

        Me.Cursor = Cursors.WaitCursor
        Me.GridKardex.Rows.Clear()
        Barra.Value = 0


        Dim Entradas As Decimal = 0
        Dim Salidas As Decimal = 0
        Dim Debe As Decimal = 0
        Dim Haber As Decimal = 0
        Dim Saldo As Decimal = 0
        Dim UniExi As Decimal = 0
        Dim UniEntra As Decimal = 0
        Dim UniSale As Decimal = 0
        Dim ExAnterior As Decimal = 0
        Dim CtoUnit As Decimal = 0
        Dim CostoAct As Decimal = 0
        Dim UniExi_ant As Decimal
        Dim FechaIni As String

        ' Treats NumMes's result as the month number; the opening label belongs to the month
        ' before the one being viewed.
        Dim MesCons As Integer = NumMes(CmbPeriodo.Text) - 1
        Dim EjerCons As Integer = CmbEjercicio.Value

        ' For January the previous month is 0, so it wraps to 12 and the year is lowered by one.
        If MesCons = 0 Then
            EjerCons = EjerCons - 1
            MesCons = 12
        End If

        If ChkMensual.Checked = True Then
            ' Monthly mode labels the opening row with the last day of the previous month, as
            ' year/MM/day with a zero-padded month; range mode uses the day before DpFechaIni.
            FechaIni = EjerCons & "/" & String.Format("{0:00}", MesCons) & "/" & UltimoDiaMes(EjerCons, NombreMes(MesCons))
        Else
            FechaIni = Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "dd/MM/yyyy")
        End If

        Sql_Ant = EstableceSqlExistencias_Ant()
        cmd = New SqlCommand(Sql_Ant, Glb_cnnServer())
        ' The opening query takes its date from the month (Mensual) or from DpFechaIni.
        AgregaParametrosExistencias_Ant(cmd)
        rd = cmd.ExecuteReader

        ' No earlier movement: the opening row is added with every balance at zero, and the loop
        ' below starts from zero stock and zero amount.
        If rd.HasRows = False Then
            rd.Close()
            rd = Nothing
            cmd = Nothing
            Me.Cursor = Cursors.Default

            Me.GridKardex.Rows.Add(New String() { _
                                                "", _
                                                FechaIni, _
                                                "SALINI", _
                                                "0", _
                                                "", _
                                                "", _
                                                FormatNumber(ExAnterior, 4), _
                                                FormatNumber(0, 4), _
                                                FormatNumber(0, 4), _
                                                FormatNumber(ExAnterior, 4), _
                                                "", _
                                                FormatNumber(CtoUnit, 4), _
                                                "", _
                                                FormatNumber(Debe, 2), _
                                                FormatNumber(0, 2), _
                                                FormatNumber(0, 2), _
                                                FormatNumber(Debe, 2), _
                                                "", _
                                                FormatNumber(Saldo, 4), _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "" _
                                            })
            ' Opening rows are light cyan so they stand apart from the movement rows.
            GridKardex.Rows(Me.GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        Else

            rd.Read()

            ' Ex_Ant seeds the running stock; CostoProm is kept in Saldo and shown as the opening
            ' average cost.
            ExAnterior = rd("Ex_Ant")
            Saldo = rd("CostoProm")
            ' The opening amount is stock times average cost, and CostoAct carries it as the
            ' starting value for the first movement row.
            Debe = ExAnterior * Saldo
            CostoAct = Debe
            UniExi_ant = rd("Ex_Ant")

            ' Same layout as the zero-balance row above, so both cases line up with the grid's
            ' column order.
            Me.GridKardex.Rows.Add(New String() { _
                                                "", _
                                                FechaIni, _
                                                "SALINI", _
                                                "0", _
                                                "", _
                                                "", _
                                                FormatNumber(ExAnterior, 4), _
                                                FormatNumber(0, 4), _
                                                FormatNumber(0, 4), _
                                                FormatNumber(ExAnterior, 4), _
                                                "", _
                                                FormatNumber(CtoUnit, 4), _
                                                "", _
                                                FormatNumber(Debe, 2), _
                                                FormatNumber(0, 2), _
                                                FormatNumber(0, 2), _
                                                FormatNumber(Debe, 2), _
                                                "", _
                                                FormatNumber(Saldo, 4), _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "" _
                                            })
            GridKardex.Rows(Me.GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

            rd.Close()
            rd = Nothing
            cmd = Nothing
        End If

        '---------- Empieza el segundo cursor de movimientos ------------'

        cmd = New SqlCommand(Sql, Glb_cnnServer())
        ' A second command on Glb_cnnServer(); the opening reader is closed in both branches above
        ' before this one is executed.
        rd = cmd.ExecuteReader

        If rd.HasRows = True Then

            While rd.Read
                ' Units and amounts are added up across all movements for the totals row written
                ' after the loop.
                UniEntra = UniEntra + rd("Entrada")
                UniSale = UniSale + rd("Salida")
                Entradas = Entradas + rd("Debe")
                Salidas = Salidas + rd("Haber")

                ' The previous row's running amount becomes this row's opening amount before the
                ' balances move on.
                Debe = CostoAct
                ExAnterior = ExAnterior + Valor(rd("Entrada")) - Valor(rd("Salida"))
                ' The running amount is recalculated as the whole stock at this movement's average
                ' cost, not by adding its Debe and Haber amounts.
                CostoAct = ExAnterior * rd("CostoProm")

                ' The values fill the grid's columns by position, so their order must match the
                ' column layout of GridKardex.
                GridKardex.Rows.Add(New String() { _
                                                  Trim(rd("Movimiento")), _
                                                  Format(rd("fecha"), "dd/MM/yyyy"), _
                                                  Trim(rd("Tipo")), _
                                                  Trim(rd("Folio")), _
                                                  Trim(rd("Referencia")), _
                                                  "", _
                                                  "", _
                                                  FormatNumber(rd("Entrada"), 4), _
                                                  FormatNumber(rd("Salida"), 4), _
                                                  FormatNumber(ExAnterior, 4), _
                                                  "", _
                                                  FormatNumber(rd("CostoNeto"), 4), _
                                                  "", _
                                                  FormatNumber(Debe, 2), _
                                                  FormatNumber(rd("Debe"), 2), _
                                                  FormatNumber(rd("Haber"), 2), _
                                                  FormatNumber(CostoAct, 2), _
                                                  "", _
                                                  FormatNumber(rd("CostoProm"), 4), _
                                                  Trim(rd("Movimiento1")), _
                                                  Trim(rd("id_sucursal1")), _
                                                  Trim(rd("Autonumsuc")), _
                                                  Trim(rd("Coment1")), _
                                                  Trim(rd("Folio_Recosteo")), _
                                                  Trim(rd("NumeroFactura")), _
                                                  Trim(rd("Estatus")), _
                                                  Format(rd("Fum"), "dd/MM/yyyy HH:mm:ss"), _
                                                  Trim(rd("Id_Usuario")) _
                                                 })


                ' Movements whose status is neither PROCESADO nor ACTUALIZAD are tinted pink so
                ' pending or cancelled ones stand out.
                If Trim(UCase(rd("Estatus"))) <> "PROCESADO" And Trim(UCase(rd("Estatus"))) <> "ACTUALIZAD" Then
                    GridKardex.Rows(Me.GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                End If

                Cont = Cont + 1
                ' Maximum is raised one past the current count after each assignment, so the next
                ' Value stays within the bar's range without knowing the total row count
                ' beforehand.
                Barra.Value = Cont
                Barra.Maximum = Cont + 1

            End While

        End If

        rd.Close()
        rd = Nothing
        cmd = Nothing
        Me.Cursor = Cursors.Default

        ' Blank grey row separating the movements from the totals row.
        GridKardex.Rows.Add(New String() { _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "" _
                                    })

        GridKardex.Rows(Me.GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray

        ' Totals row: total units in and out, closing stock, and total Debe and Haber amounts of
        ' the movements, excluding the opening balance.
        GridKardex.Rows.Add(New String() { _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          FormatNumber(UniEntra, 4), _
                                          FormatNumber(UniSale, 4), _
                                          FormatNumber(ExAnterior, 4), _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          FormatNumber(Entradas, 2), _
                                          FormatNumber(Salidas, 2), _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "", _
                                          "" _
                                    })

        GridKardex.Rows(Me.GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        ' Fills the bar completely once all rows are written.
        Barra.Value = Barra.Maximum

        ' The form title shows the movement count; the opening, separator and totals rows are not
        ' counted.
        Me.Text = " (" & Cont & ") Movimientos Encontrados "


        Exit Sub

L0:
        ' On any error the open reader is closed and the cursor restored before the message, so
        ' the next refresh does not fail on a reader still open.
        If rd IsNot Nothing Then rd.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridKardex )")

    End Sub

    Private Sub BtnExportarAExcel_Click(sender As System.Object, e As System.EventArgs) Handles BtnExportarAExcel.Click
        ' Exports only after a Yes answer; Exporta_a_Excel receives the grid as it stands, totals
        ' and opening rows included.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(GridKardex)
            Me.Cursor = Cursors.Default
        Else
            Exit Sub
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pressing Enter on a numeric code pads it to six digits, for example 42 becomes 000042, and
    ''' moves focus to the search button, which in turn triggers the LostFocus validation.
    ''' </summary>
    Private Sub txtArticulo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Articulo.KeyDown

        If e.KeyCode = Keys.Return And IsNumeric(txt_Articulo.Text) Then
            txt_Articulo.Text = String.Format("{0:000000}", CInt(txt_Articulo.Text))
            BtnBuscArticuloConsulta.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Validates the code when the text box loses focus, then loads the article's descriptive
    ''' fields. The check is skipped for a blank box and while the pointer is over CmdSalir, so
    ''' leaving the form does not raise a message.
    ''' </summary>
    Private Sub txtArticulo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Articulo.LostFocus

        If BtnCancelar = True Then
            Exit Sub
        End If

        If Len(Trim(txt_Articulo.Text)) <= 0 Then
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
            ' Selects the whole code so the user can retype it directly.
            txt_Articulo.SelectionStart = 0
            txt_Articulo.SelectionLength = Len(txt_Articulo.Text)
            BtnBuscArticuloConsulta.Focus()
            Exit Sub
        End If

        ' A True result means the article row was read, so focus jumps straight to refresh.
        If TraeDatosArticulo(Trim(txt_Articulo.Text)) Then
            CmdRefrescar.Focus()
        Else
            MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
            pubResalta(txt_Articulo)
            txt_Articulo.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Reads status, department, division, family and name of one article from alm.Articulos into
    ''' the form's text boxes. It returns True only when a row was found; with no row the fields are
    ''' cleared and False is returned, and on a database error the reader is closed and False is
    ''' returned after a message.
    ''' </summary>
    Public Function TraeDatosArticulo(ByVal Articulo As String) As Boolean
        Dim Sql As String
        Dim cmd As SqlCommand
        Dim rd As SqlDataReader

        On Error GoTo L0

        Sql = ""
        Sql = Sql & " Select Articulo,  "
        Sql = Sql & " Nombre,           "
        Sql = Sql & " Division,         "
        Sql = Sql & " Depto,            "
        Sql = Sql & " Familia,            "
        Sql = Sql & " Estatus          "
        Sql = Sql & " From alm.Articulos "
        Sql = Sql & " Where Articulo = @Articulo "

        cmd = New SqlCommand(Sql, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        rd = cmd.ExecuteReader

        ' Set before the branch so that the no-row path, which leaves through Exit Function,
        ' returns False.
        TraeDatosArticulo = False
        If rd.HasRows Then
            ' Reads every matching row; if the code matched more than one, the last row's values
            ' remain in the boxes.
            While rd.Read
                TxtEstatus.Text = Trim(rd("Estatus"))
                TxtDepto.Text = Trim(rd("Depto"))
                TxtDivision.Text = Trim(rd("Division"))
                txtFamilia.Text = Trim(rd("Familia"))
                txtNombreArticulo.Text = Trim(rd("Nombre"))
            End While
            rd.Close()
            rd = Nothing
            cmd = Nothing
            Return True
        Else
            TxtEstatus.Text = ""
            TxtDepto.Text = ""
            TxtDivision.Text = ""
            txtNombreArticulo.Text = ""

            rd.Close()
            cmd = Nothing
            rd = Nothing
            Exit Function
        End If

L0:
        If rd IsNot Nothing Then rd.Close()
        TraeDatosArticulo = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraeDatosArticulo )")

    End Function

    ''' <summary>
    ''' MouseEnter and MouseHover both set the flag that lets txtArticulo_LostFocus skip validation
    ''' while the user moves to close the form.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        ' Leaving the button restores normal validation on focus loss.
        BtnCancelar = False
    End Sub

    Private Sub CmdBuscArticuloConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscArticuloConsulta.Click
        ' Errors from the dialog or the lookup are ignored so a cancelled search leaves the form
        ' usable.
        On Error Resume Next
        Call frmSelArticulo.ShowDialog()
        ' Reads the code from Glb_Articulo after the modal dialog closes, then runs the LostFocus
        ' handler to validate it and load its details.
        txt_Articulo.Text = Glb_Articulo
        txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text, "")
        Call txtArticulo_LostFocus(sender, e)
    End Sub

    Private Sub CmbEjercicio_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEjercicio.LostFocus
        ' Any non-numeric year entry is replaced with the current year when the control loses
        ' focus.
        If IsNumeric(CmbEjercicio.Text) = False Then
            CmbEjercicio.Text = Year(Date.Today)
        End If
    End Sub

    ''' <summary>
    ''' Shows only the frame for the active mode; the queries read ChkMensual.Checked to choose
    ''' between the month/year values and the date range.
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
    ''' Applies the same article checks as the refresh button, asks for confirmation, and shows the
    ''' report only when GeneraReporteKardex returns True.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click

        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", MsgBoxStyle.Critical, "Indica el numero de Articulo para Consultar")
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", MsgBoxStyle.Critical, "Articulo no Localizado")
            Exit Sub
        End If

        If MsgBox("Deseas Generar El Reporte del Kardex del Articulo : " & Trim(txt_Articulo.Text) & " ? ", MsgBoxStyle.Question + vbYesNo, "Confirmar la Generacion del Reporte") = vbNo Then
            Exit Sub
        End If

        If GeneraReporteKardex() Then MuestraReporteKardex(Reporte, DtKardex, "Kardex Valorizado del Articulo", txt_Articulo.Text)

    End Sub

    ''' <summary>
    ''' Fills DtKardex with a SALINI opening row and one row per movement for the report, with
    ''' quantities and amounts as strings formatted to two decimals. It also clears GridKardex. It
    ''' returns True only after reading at least one movement; with no movements, or on an error, it
    ''' returns False and the report is not shown.
    ''' </summary>
    Private Function GeneraReporteKardex() As Boolean
        Dim Sql As String
        Dim Sql_Ant As String
        Dim cmd As SqlCommand
        Dim rd As SqlDataReader
        Dim Cont As Integer = 0

        On Error GoTo L0

        GeneraReporteKardex = False
        Sql = VOficina.EstableceSqlKardex(Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Trim(txt_Articulo.Text), ChkMensual.Checked, CmbEjercicio.Value, CmbPeriodo.Text, Format(DpFechaIni.Value, "yyyy/MM/dd"), Format(DpFechaFin.Value, "yyyy/MM/dd"))

        Me.GridKardex.Rows.Clear()
        Barra.Value = 0

        Dim Entradas As Decimal = 0
        Dim Salidas As Decimal = 0
        Dim Debe As Decimal = 0
        Dim Haber As Decimal = 0
        Dim Saldo As Decimal = 0
        Dim UniExi As Decimal = 0
        Dim UniEntra As Decimal = 0
        Dim UniSale As Decimal = 0
        Dim ExAnterior As Decimal = 0
        Dim UniExi_ant As Decimal
        Dim FechaIni As String
        ' Held as strings; the arithmetic and comparisons below convert them to numbers at run
        ' time.
        Dim MesCons As String = NumMes(CmbPeriodo.Text)
        Dim EjerCons As String = CmbEjercicio.Value

        If MesCons = 1 Then
            EjerCons = EjerCons - 1
            ' January's previous month is December, so MesCons - 1 below gives 12.
            MesCons = 13
        End If

        If ChkMensual.Checked = True Then
            FechaIni = EjerCons & "/" & MesCons - 1 & "/" & UltimoDiaMes(EjerCons, NombreMes(MesCons - 1))
        Else
            FechaIni = Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "dd/MM/yyyy")
        End If

        Me.Cursor = Cursors.WaitCursor
        Sql_Ant = EstableceSqlExistencias_Ant()
        ' Emptied before filling so that each report holds only this run's rows.
        DtKardex.Rows.Clear()

        cmd = New SqlCommand(Sql_Ant, Glb_cnnServer())
        AgregaParametrosExistencias_Ant(cmd)
        rd = cmd.ExecuteReader

        ' No earlier movement: the opening row shows zero stock, cost and balance.
        If rd.HasRows = False Then
            rd.Close()
            rd = Nothing
            cmd = Nothing
            Me.Cursor = Cursors.Default

            RowTemp = DtKardex.NewRow()
            ' The company in these rows comes from Cbo_Id_Empresa, while the queries use
            ' Glb_Id_Empresa.
            RowTemp("Id_Empresa") = Trim(Cbo_Id_Empresa.Text)
            RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
            RowTemp("Fecha") = Trim(FechaIni)
            RowTemp("Articulo") = Trim(txt_Articulo.Text)
            RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
            RowTemp("Tipo") = Trim("SALINI")
            RowTemp("Folio") = Trim("")
            RowTemp("Entrada") = "0"
            RowTemp("Salida") = "0"
            RowTemp("Existencia") = "0"
            RowTemp("Costo") = "0"
            RowTemp("Debe") = "0"
            RowTemp("Haber") = "0"
            RowTemp("Saldo") = "0"

            DtKardex.Rows.Add(RowTemp)

        Else

            rd.Read()

            ' The opening quantity is taken from ExistenciaArticulo as of the last day of the
            ' previous month, or of the day before DpFechaIni, rather than from Ex_Ant; the
            ' opening query here supplies only the average cost.
            If ChkMensual.Checked = True Then
                FechaIni = EjerCons & "/" & MesCons - 1 & "/" & UltimoDiaMes(EjerCons, NombreMes(MesCons - 1))
                ExAnterior = ExistenciaArticulo(Trim(txt_Articulo.Text), Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), FechaIni, "", "", Nothing)
            Else
                ExAnterior = ExistenciaArticulo(Trim(txt_Articulo.Text), Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "yyyy/MM/dd"), "", "", Nothing)
            End If

            ' The opening query gives the average cost (CostoProm) and the stock (Ex_Ant) before
            ' the start; the opening amount is the stock at that cost.
            Saldo = ExAnterior
            Debe = rd("CostoProm")
            UniExi = ExAnterior * Debe
            Haber = UniExi
            UniExi_ant = rd("Ex_Ant")

            RowTemp = DtKardex.NewRow()
            RowTemp("Id_Empresa") = Trim(Cbo_Id_Empresa.Text)
            RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
            RowTemp("Fecha") = Trim(FechaIni)
            RowTemp("Articulo") = Trim(txt_Articulo.Text)
            RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
            RowTemp("Tipo") = Trim("SALINI")
            RowTemp("Folio") = Trim("")
            ' The opening stock is shown as an entry so the report starts its running stock from
            ' it.
            RowTemp("Entrada") = FormatNumber(Saldo, 2)
            RowTemp("Salida") = "0"
            RowTemp("Existencia") = FormatNumber(Saldo, 2)
            RowTemp("Costo") = FormatNumber(Debe, 2)
            RowTemp("Debe") = "0"
            RowTemp("Haber") = "0"
            RowTemp("Saldo") = FormatNumber(UniExi, 2)

            DtKardex.Rows.Add(RowTemp)

            rd.Close()
            rd = Nothing
            cmd = Nothing
        End If

        '---------- Empieza el segundo cursor de movimientos ------------'

        cmd = New SqlCommand(Sql, Glb_cnnServer())
        rd = cmd.ExecuteReader

        If rd.HasRows = True Then

            While rd.Read
                ' Units and amounts are added up across all movements, as in RellenaGridKardex.
                UniEntra = UniEntra + rd("Entrada")
                UniSale = UniSale + rd("Salida")
                Entradas = Entradas + rd("Debe")
                Salidas = Salidas + rd("Haber")
                ' Haber holds the running amount: the previous value plus this movement's Debe
                ' minus its Haber. For example, an opening amount of 50 and a movement with Debe
                ' 24 and Haber 0 give 74.
                UniExi = Haber
                Saldo = Saldo + Valor(rd("Entrada")) - Valor(rd("Salida"))
                Haber = UniExi + Valor(rd("Debe")) - Valor(rd("Haber"))

                RowTemp = DtKardex.NewRow()
                RowTemp("Id_Empresa") = Trim(Cbo_Id_Empresa.Text)
                RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
                RowTemp("Fecha") = Format(rd("Fecha"), "yyyy/MM/dd")
                RowTemp("Articulo") = Trim(txt_Articulo.Text)
                RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
                RowTemp("Tipo") = Trim(rd("Tipo"))
                RowTemp("Folio") = Trim(rd("Folio"))
                RowTemp("Entrada") = FormatNumber(rd("Entrada"), 2)
                RowTemp("Salida") = FormatNumber(rd("Salida"), 2)
                RowTemp("Existencia") = FormatNumber(Saldo, 2)
                ' Costo in each movement row repeats the opening average cost held in Debe, which
                ' the loop does not change.
                RowTemp("Costo") = FormatNumber(Debe, 2)
                RowTemp("Debe") = FormatNumber(rd("Debe"), 2)
                RowTemp("Haber") = FormatNumber(rd("Haber"), 2)
                RowTemp("Saldo") = FormatNumber(Haber, 2)

                DtKardex.Rows.Add(RowTemp)

            End While

            rd.Close()
            rd = Nothing
            cmd = Nothing
            Me.Cursor = Cursors.Default
            Return True

        End If

        ' Reached when the movement query returns no rows; the function result is still False from
        ' its start, so no report is shown.
        Exit Function

L0:
        ' Closes the reader and restores the cursor before reporting the error, and makes the
        ' function return False.
        If rd IsNot Nothing Then rd.Close()
        Me.Cursor = Cursors.Default
        GeneraReporteKardex = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteKardex )")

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

    Private Sub GridKardex_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridKardex.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a Cto_Prom cell recalculates that movement's average cost, but only with the
    ''' ACT_CTO_MOV_KDX permission. Summary rows hold an empty ColMovimiento, so Mov is blank for
    ''' them.
    ''' </summary>
    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub GridKardex_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridKardex.CellDoubleClick
        ' Holds the movement code from the clicked row; for the opening, separator and totals rows
        ' it is an empty string.
        Dim Mov As String
        Dim rc As Integer = e.RowIndex
        Dim sucursal As String
        ' Receives the result array from ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO; its first
        ' element is read as the status code.
        Dim valores(3) As String

        ' A negative row index means the column header was double-clicked, which has no movement.
        If rc < 0 Then
            Exit Sub
        End If

        Mov = GridKardex.Rows(e.RowIndex).Cells("ColMovimiento").Value
        sucursal = Cbo_Id_Sucursal.Text

        ' Acts only on the average-cost column; the column name is compared trimmed and
        ' upper-cased, so the designer's casing does not matter.
        If GridKardex.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCOSTOPROM" And GridKardex.CurrentCell.RowIndex <= (GridKardex.Rows.Count - 1) And GridKardex.Rows.Count >= 1 Then

            If ChecaPermisoDeUsuario(Glb_Usuario, "ACT_CTO_MOV_KDX") = True Then

                If MsgBox("Deseas Recalcular el CostoPromedio del movimiento [ " & Trim(Mov) & "] Sucursal [" & sucursal & "]", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = vbNo Then
                    Exit Sub
                End If

                ' Recalculates the cost for the branch currently selected in the combo, not the
                ' branch stored on the row.
                valores = ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO(sucursal, Mov)

                ' A first element that Val reads as zero is taken as success, and the grid is
                ' reloaded so the new costs and running balances are shown.
                If (Val(valores(0)) = 0) Then
                    MsgBox("El Registro se Actualizao Correctamente", MsgBoxStyle.Information, "Actualizacion de Costos por Movimiento")
                    Me.Cursor = Cursors.Default
                    RellenaGridKardex()
                Else
                    MsgBox("El Registro no pudo actualizarze Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Actualizacion de Costos por Movimiento")
                End If

            End If

        Else
        End If

    End Sub

End Class
