' Shows an inventory kardex for one article, filtered by branch and pedimento, over either a
' chosen month or a date range, and can turn it into a printable report. Entering or picking an
' article checks it with ExisteArticulo and fills its details through TraeDatosArticulo.
' Refreshing runs two queries on the shared Glb_cnnServer connection, one after the other. The
' first finds the stock before the start date, which becomes an opening "SALINI" row. The second
' lists the movements, and the form keeps a running existence across them. GeneraReporteKardex
' builds the same opening-plus-movements sequence into DtKardex for MuestraReporteKardex, while
' BtnCancelar lets the exit button skip article validation on lost focus.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmKardexPedimentoArticulo
    Dim Anio As Integer
    Dim Mes As Integer
    Dim dFecha As DateTime
    Private NomMes As String
    Private NomMesAnt As String
    Private MesAnt As Integer

    Dim Fecha1 As String
    Dim Fecha2 As String

    ''' <summary>
    ''' Report rows are rebuilt here by GeneraReporteKardex, which clears this table first, and the
    ''' table is handed to MuestraReporteKardex; RowTemp is the scratch row reused for each insert.
    ''' </summary>
    Dim DtKardex As New dsAlmacen.rptKardexArticulosDataTable
    Dim RowTemp As DataRow

    ''' <summary>
    ''' Sets colours and alignments by column name. If any named column is missing, the error jumps
    ''' to L0 and the formatting lines after it are skipped.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        GridKardex.Columns("ColEntradas").DefaultCellStyle.BackColor = Color.LightGreen
        GridKardex.Columns("ColSalidas").DefaultCellStyle.BackColor = Color.LightSalmon
        GridKardex.Columns("ColSep1").DefaultCellStyle.BackColor = Color.Yellow
        GridKardex.Columns("ColSep2").DefaultCellStyle.BackColor = Color.Yellow

        GridKardex.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridKardex.Columns("ColFolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridKardex.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridKardex.Columns("ColAutoNumSuc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridKardex.Columns("ColMovimiento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        GridKardex.Columns("ColExistencia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns("ColEntradas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridKardex.Columns("ColSalidas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridKardex.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)


        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
    End Sub

    Private Sub frmKardexPedimentoArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears the exit-hover flag so the first lost-focus check on the article box is not
        ' bypassed.
        BtnCancelar = False
        FormateaGrid()

        Call pubRellenarCboSucursales(Cbo_Id_Sucursal, True, Glb_TipoSucursales_Almacen)

        CmbEjercicio.Value = Year(Date.Today)
        ' The period combo is indexed from January, so in March index 2 is selected.
        CmbPeriodo.SelectedIndex = Month(Date.Today) - 1

    End Sub


    Private Sub frmKardexPedimentoArticulo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Resize errors are ignored so that an odd size while the form shrinks never interrupts
        ' the user.
        On Error Resume Next

        ' The tab area takes the form height minus the filter frame and a 40-pixel margin.
        SSTab.Height = Me.Height - FrameConsultas.Height - 40

    End Sub

    Private Function EstableceSqlExistencias_Ant()

        Dim Sql As String = "  Select Top 1 MI.Fecha,             "
        Sql = Sql & " MI.Movimiento As Movimiento,  "
        Sql = Sql & " MID.Articulo,                 "
        Sql = Sql & " (Select Sum(D.Entrada -D.Salida )         "
        Sql = Sql & " From MovtosInvent M                       "
        Sql = Sql & " Inner Join MovtosInventDetPedimento D On M.Movimiento = D.Movimiento   "
        Sql = Sql & " Where M.id_empresa    = @Id_Empresa   "
        Sql = Sql & " And M.Estatus       = 'Actualizad'        "
        Sql = Sql & " And D.Id_sucursal= @Id_Sucursal"
        Sql = Sql & " And D.Pedimento= @Pedimento"
        Sql = Sql & " And D.Articulo= @Articulo              "
        Sql = Sql & " And M.Fecha  < @FechaIni) As Ex_Ant "
        Sql = Sql & " From MovtosInvent MI  "
        Sql = Sql & " Inner Join  MovtosInventDetPedimento MID           "
        Sql = Sql & " On MI.Movimiento = MID.Movimiento      "
        Sql = Sql & " And MI.id_empresa  = MID.id_empresa       "
        Sql = Sql & " Where  MI.id_empresa  = @Id_Empresa       "
        Sql = Sql & " And MI.estatus    = 'Actualizad'          "
        Sql = Sql & " And MID.Id_sucursal   = @Id_Sucursal "
        Sql = Sql & " And MID.Pedimento= @Pedimento"
        Sql = Sql & " And  MID.Articulo = @Articulo         "
        Sql = Sql & " And MI.Fecha  < @FechaIni "
        Sql = Sql & " Group By  MI.Fecha , MI.movimiento, MID.Articulo "
        Sql = Sql & " Order By MI.Fecha Desc                    "

        Return Sql

    End Function

    ''' <summary>
    ''' Must be applied to the command built from EstableceSqlExistencias_Ant, because that SQL
    ''' needs exactly these five parameters.
    ''' </summary>
    Private Sub AgregaParametrosExistencias_Ant(cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        cmd.Parameters.AddWithValue("@Id_Sucursal", Cbo_Id_Sucursal.Text.Trim)
        cmd.Parameters.AddWithValue("@Pedimento", txtPedimento.Text.Trim)
        cmd.Parameters.AddWithValue("@Articulo", txt_Articulo.Text.Trim)
        ' In monthly mode @FechaIni is the first day of the chosen month, otherwise DpFechaIni. It is sent as text,
        ' "yyyy/MM/dd 00:00:00", so only movements dated strictly before that midnight count.
        If ChkMensual.Checked = True Then
            cmd.Parameters.AddWithValue("@FechaIni", CStr(CInt(CmbEjercicio.Value)) & "/" & String.Format("{0:00}", NumMes(CmbPeriodo.Text)) & "/01 00:00:00")
        Else
            cmd.Parameters.AddWithValue("@FechaIni", Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00")
        End If
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click

        ' Validation is repeated here, not left to lost focus, because the button can be clicked
        ' while the article box holds unchecked text.
        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", vbCritical, "Indica el numero de Articulo para Consultar")
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", vbCritical, "Articulo no Localizado")
            Exit Sub
        End If

        Call RellenaGridKardex()

    End Sub

    ''' <summary>
    ''' Fills the grid with one opening row, one row per movement with its running existence, a grey
    ''' separator and a yellow totals row. The opening balance must be read before the movement loop
    ''' starts, because every running figure is built on it.
    ''' </summary>
    Private Sub RellenaGridKardex()

        Dim ExistenciaAnt As Decimal

        On Error GoTo L0

        Dim SqlExistencia As String
        Dim SqlMovtos As String

        ' The movement SQL comes from EstableceSqlKardexPedimento with the filter values passed in
        ' as arguments; its rows must expose the columns read in the loop below.
        SqlMovtos = EstableceSqlKardexPedimento(Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Trim(txtPedimento.Text), Trim(txt_Articulo.Text), ChkMensual.Checked, CmbEjercicio.Value, CmbPeriodo.Text, Format(DpFechaIni.Value, "yyyy/MM/dd"), Format(DpFechaFin.Value, "yyyy/MM/dd"))

        Dim Partidas As Integer = 0


        Me.Cursor = Cursors.WaitCursor
        GridKardex.Rows.Clear()
        Barra.Value = 0

        Dim ImpEntradas As Decimal = 0
        Dim ImpSalidas As Decimal = 0

        Dim ExistenciaInicial As Decimal

        Dim FechaIni As String
        ' CMes is the month before the chosen period. For January, NumMes gives 1, so CMes becomes
        ' 0, then wraps to 12 and the year drops by one.
        Dim CMes As Integer = NumMes(CmbPeriodo.Text) - 1
        Dim CEjercicio As Integer = CmbEjercicio.Value

        If CMes = 0 Then
            CEjercicio = CEjercicio - 1
            CMes = 12
        End If


        If ChkMensual.Checked = True Then
            ' The opening row's date label is the last day of the previous month in monthly mode,
            ' and the day before DpFechaIni otherwise. The two formats differ: yyyy/MM/dd versus
            ' dd/MM/yyyy.
            FechaIni = CStr(CEjercicio) & "/" & String.Format("{0:00}", CMes) & "/" & UltimoDiaMes(CEjercicio, NombreMes(CMes))
        Else
            FechaIni = Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "dd/MM/yyyy")
        End If

        SqlExistencia = EstableceSqlExistencias_Ant()

        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        cmd = New SqlClient.SqlCommand(SqlExistencia, Glb_cnnServer)
        AgregaParametrosExistencias_Ant(cmd)
        dr = cmd.ExecuteReader()

        ' With no earlier movement, ExistenciaAnt keeps its default of 0, so the opening row shows
        ' zero stock.
        If dr.HasRows = False Then
            dr.Close()
            dr = Nothing
            cmd = Nothing
            Me.Cursor = Cursors.Default

            GridKardex.Rows.Add("", FechaIni, "SALINI", "0", "", "", FormatNumber(ExistenciaAnt, 4), FormatNumber(0, 4), FormatNumber(0, 4), FormatNumber(ExistenciaAnt, 4), "", "", "", "", "", "", "", "", "")
            GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        Else

            dr.Read()

            ' Ex_Ant cannot be DBNull here: the outer row exists, so the subquery sums at least
            ' that movement.
            ExistenciaAnt = dr("Ex_Ant")
            ExistenciaInicial = dr("Ex_Ant")

            ' In the opening row, the starting stock sits in both the seventh column and the
            ' existence column, and entries and exits show 0.
            GridKardex.Rows.Add("", FechaIni, "SALINI", "0", "", "", FormatNumber(ExistenciaAnt, 4), FormatNumber(0, 4), FormatNumber(0, 4), FormatNumber(ExistenciaAnt, 4), "", "", "", "", "", "", "", "", "")
            GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

            dr.Close()
            dr = Nothing
            cmd = Nothing
        End If

        Dim cmdMv As SqlClient.SqlCommand
        Dim drMv As SqlClient.SqlDataReader


        cmdMv = New SqlClient.SqlCommand(SqlMovtos, Glb_cnnServer)
        drMv = cmdMv.ExecuteReader()

        If drMv.HasRows = True Then

            Do While drMv.Read()

                ' Totals add the raw Entrada and Salida values. The running existence uses
                ' Conexiones.Valor on the same fields, for example opening 10, entry 5 and exit 3
                ' give 12.
                ImpEntradas = ImpEntradas + drMv("Entrada")
                ImpSalidas = ImpSalidas + drMv("Salida")

                ExistenciaAnt = (ExistenciaAnt + Conexiones.Valor(drMv("Entrada"))) - Conexiones.Valor(drMv("Salida"))

                GridKardex.Rows.Add(Trim(drMv("Movimiento")), Format(drMv("fecha"), "dd/MM/yyyy"), Trim(drMv("Tipo")), Trim(drMv("Folio")), Trim(drMv("Referencia")), "", "", FormatNumber(drMv("Entrada"), 4), FormatNumber(drMv("Salida"), 4), FormatNumber(ExistenciaAnt, 4), "", Trim(drMv("Movimiento1")), Trim(drMv("id_sucursal1")), Trim(drMv("Autonumsuc")), Trim(drMv("Coment1")), Trim(drMv("NumeroFactura")), Trim(drMv("Estatus")), Format(drMv("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(drMv("Id_Usuario")))

                ' Movements whose status is neither PROCESADO nor ACTUALIZAD are shaded pink, but
                ' they still count toward the totals and the running existence.
                If Trim(UCase(drMv("Estatus"))) <> "PROCESADO" And Trim(UCase(drMv("Estatus"))) <> "ACTUALIZAD" Then
                    GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                End If

                Partidas = Partidas + 1
                ' Value is set before Maximum is raised. The previous pass left Maximum equal to
                ' the new Partidas, so Value never goes past it.
                Barra.Value = Partidas
                Barra.Maximum = Partidas + 1

            Loop

        End If

        drMv.Close()
        drMv = Nothing
        cmdMv = Nothing

        Me.Cursor = Cursors.Default
        GridKardex.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray

        ' The totals row shows summed entries and exits and the final running existence, which
        ' equals the opening stock plus entries minus exits.
        GridKardex.Rows.Add("", "", "", "", "", "", "", FormatNumber(ImpEntradas, 4), FormatNumber(ImpSalidas, 4), FormatNumber(ExistenciaAnt, 4), "", "", "", "", "", "", "", "", "")
        GridKardex.Rows(GridKardex.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Barra.Value = Barra.Maximum

        Me.Text = " (" & CStr(Partidas) & ") Movimientos Encontrados "

        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        ' Readers are closed here so a failed query does not leave an open reader on the shared
        ' connection, which would block later commands.
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        If drMv IsNot Nothing AndAlso Not drMv.IsClosed Then drMv.Close()
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGridKardex )")

    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = MsgBoxResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            Exporta_a_Excel(GridKardex)

            Me.Cursor = Cursors.Default

        End If

    End Sub


#Region "Salir"

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

#End Region

    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Articulo.KeyDown

        If e.KeyCode = Keys.Enter And IsNumeric(txt_Articulo.Text) = True Then
            ' An Enter on a numeric code pads it to six digits, for example 42 becomes 000042.
            ' Moving focus then fires the lost-focus validation.
            txt_Articulo.Text = String.Format("{0:000000}", CInt(txt_Articulo.Text))
            BtnBuscArticuloConsulta.Focus()
        End If

    End Sub

    Private Sub txtArticulo_LostFocus(sender As Object, e As EventArgs) Handles txt_Articulo.LostFocus

        ' BtnCancelar is true while the mouse is over the exit button, so leaving the box to close
        ' the form skips the lookup and its message boxes.
        If BtnCancelar = True Then Exit Sub
        If Not Len(Trim(txt_Articulo.Text)) > 0 Then Exit Sub

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", vbCritical, "Articulo Inexistente")
            txt_Articulo.SelectionStart = 0
            txt_Articulo.SelectionLength = Len(txt_Articulo.Text)
            BtnBuscArticuloConsulta.Focus()
        Else

            ' Only after TraeDatosArticulo has filled the detail boxes does focus go to the
            ' refresh button; otherwise the text is highlighted for correction.
            If TraeDatosArticulo(Trim(txt_Articulo.Text)) Then
                CmdRefrescar.Focus()
            Else
                MsgBox("El Artículo : " & Trim(txt_Articulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", vbCritical, "Articulo Inexistente")
                pubResalta(txt_Articulo)
                txt_Articulo.Focus()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Fills the status, department, division, family and name boxes from the Articulos row for the
    ''' current company. Returns True when a row is found; when none is found it clears the boxes
    ''' and returns False. If several rows matched, the last one read would remain shown.
    ''' </summary>
    Function TraeDatosArticulo(Articulo As String) As Boolean

        On Error GoTo L0

        Dim Sql As String = ""

        Sql = Sql & " Select Articulo,  "   '0
        Sql = Sql & " Nombre,           "   '1
        Sql = Sql & " Division,         "   '2
        Sql = Sql & " Depto,            "   '3
        Sql = Sql & " Familia,            " '4
        Sql = Sql & " Estatus          "    '5
        Sql = Sql & " From Articulos "


        Sql = Sql & " Where Id_Empresa = @Id_Empresa"
        Sql = Sql & " and Articulo = @Articulo "

        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' A Nothing company id is sent as an empty string, because AddWithValue cannot take
        ' Nothing as a value.
        cmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
        cmd.Parameters.AddWithValue("@Articulo", Trim(Articulo))
        Dim dr As SqlClient.SqlDataReader
        dr = cmd.ExecuteReader()

        TraeDatosArticulo = False

        If dr.HasRows = True Then

            Do While dr.Read()
                TxtEstatus.Text = Trim(dr!Estatus)
                TxtDepto.Text = Trim(dr("Depto"))
                TxtDivision.Text = Trim(dr("Division"))
                txtFamilia.Text = Trim(dr("Familia"))
                txtNombreArticulo.Text = Trim(dr("Nombre"))
            Loop
            dr.Close()
            dr = Nothing
            cmd = Nothing
            Return True

        Else
            TxtEstatus.Text = ""
            TxtDepto.Text = ""
            TxtDivision.Text = ""
            txtFamilia.Text = ""
            txtNombreArticulo.Text = ""
        End If

        dr.Close()
        cmd = Nothing
        dr = Nothing

        Exit Function
L0:
        ' On any error the function reports False, so the lost-focus handler shows the "does not
        ' exist" message after the error box.
        TraeDatosArticulo = False
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        MsgBox(Err.Description, vbOKOnly, "Error ( TraeDatosArticulo )")

    End Function

    ''' <summary>
    ''' Enter, hover and leave together keep BtnCancelar true only while the pointer is over the
    ''' exit button.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdBuscArticuloConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscArticuloConsulta.Click
        ' Errors from the selection dialog or the lookups are ignored; the lost-focus handler
        ' below still validates whatever text ends up in the box.
        On Error Resume Next

        frmSelArticulo.ShowDialog()
        ' The selection dialog returns its choice through Glb_Articulo; the handler is then called
        ' directly, because focus did not leave the box.
        txt_Articulo.Text = Glb_Articulo
        txtNombreArticulo.Text = TraeArticulo(txt_Articulo.Text, "")
        txtArticulo_LostFocus(sender, e)


    End Sub

    Private Sub CmbEjercicio_LostFocus(sender As Object, e As EventArgs) Handles CmbEjercicio.LostFocus
        ' Any non-numeric year typed into the year control is replaced by the current year.
        If Not IsNumeric(CmbEjercicio.Text) Then CmbEjercicio.Text = Year(Date.Today)
    End Sub

    Private Sub ChkMensual_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMensual.CheckedChanged

    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        If Trim(txt_Articulo.Text) = "" Then
            MsgBox("Debes especificar numero de Articulo para Consultar el Kardex.", vbCritical, "Indica el numero de Articulo para Consultar")
            Exit Sub
        End If

        If ExisteArticulo(Trim(txt_Articulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Numero de Articulo especificado no se localizo en la base de datos, verifica codigo de Articulo para continuar", vbCritical, "Articulo no Localizado")
            Exit Sub
        End If

        If MsgBox("Deseas Generar El Reporte del Kardex del Articulo : " & Trim(txt_Articulo.Text) & " ? ", vbYesNo + vbQuestion, "Confirmar la Generacion del Reporte") = vbYes Then
            ' The report is shown only when GeneraReporteKardex returns True, which requires at
            ' least one movement row.
            If GeneraReporteKardex() Then MuestraReporteKardex(Reporte, DtKardex, "Kardex por Pedimento del Articulo", txt_Articulo.Text)
        End If

    End Sub


    ''' <summary>
    ''' Builds DtKardex with an opening row and one row per movement, carrying both a running
    ''' quantity and a running money balance. The movement SQL here comes from EstableceSqlKardex,
    ''' which is given no pedimento, while the opening check uses the pedimento parameters.
    ''' GridKardex and the progress bar are cleared but not refilled. Returns True only when
    ''' movements were read.
    ''' </summary>
    Private Function GeneraReporteKardex() As Boolean

        On Error GoTo L0

        GeneraReporteKardex = False

        Dim SqlMovtos As String

        SqlMovtos = EstableceSqlKardex(Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Trim(txt_Articulo.Text), ChkMensual.Checked, CmbEjercicio.Value, CmbPeriodo.Text, Format(DpFechaIni.Value, "yyyy/MM/dd"), Format(DpFechaFin.Value, "yyyy/MM/dd"))

        Dim SqlExistencia As String
        Dim Exist As Decimal
        Dim Partidas As Integer = 0

        GridKardex.Rows.Clear()
        Barra.Value = 0

        Dim Saldo As Decimal = 0

        Dim ImpEntradas As Decimal = 0
        Dim ImpSalidas As Decimal = 0

        Dim ImpDebe As Decimal
        Dim ImpHaber As Decimal

        Dim ExistenciaAnt As Decimal

        Dim ImporteTot_Ant As Decimal
        Dim CostoProm_Ant As Decimal
        Dim Uniexi_ant As Decimal
        Dim FechaIni As String
        ' CMes and CEjercicio are strings, and the arithmetic below relies on Visual Basic
        ' converting them to numbers implicitly.
        Dim CMes As String = NumMes(CmbPeriodo.Text)
        Dim CEjercicio As String = CmbEjercicio.Value

        If CMes = 1 Then
            CEjercicio -= 1
            ' January's previous month is December, so CMes - 1 below gives 12.
            CMes = 13
        End If

        If ChkMensual.Checked = True Then
            ' Unlike RellenaGridKardex, the month here is not zero-padded, so March is written as
            ' 3.
            FechaIni = CEjercicio & "/" & CMes - 1 & "/" & UltimoDiaMes(CInt(CEjercicio), NombreMes(CMes - 1))
        Else
            FechaIni = Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "dd/MM/yyyy")
        End If

        Me.Cursor = Cursors.WaitCursor

        SqlExistencia = EstableceSqlExistencias_Ant()

        DtKardex.Rows.Clear()

        Dim cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        cmd = New SqlClient.SqlCommand(SqlExistencia, Glb_cnnServer)
        AgregaParametrosExistencias_Ant(cmd)
        dr = cmd.ExecuteReader()

        If dr.HasRows = False Then
            dr.Close()
            dr = Nothing
            cmd = Nothing
            Me.Cursor = Cursors.Default

            ' With no earlier movement, the opening row holds zeros for every quantity and amount.
            RowTemp = DtKardex.NewRow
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

            dr.Read()

            If ChkMensual.Checked = True Then
                FechaIni = CEjercicio & "/" & CMes - 1 & "/" & UltimoDiaMes(CInt(CEjercicio), NombreMes(CMes - 1))
                ' The opening quantity comes from ExistenciaArticulo at the cutoff date, not from
                ' the query's Ex_Ant. Ex_Ant is only copied into Uniexi_ant.
                Exist = ExistenciaArticulo(Trim(txt_Articulo.Text), Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), FechaIni, "", "", Nothing)
            Else
                Exist = ExistenciaArticulo(Trim(txt_Articulo.Text), Trim(Glb_Id_Empresa), Trim(Cbo_Id_Sucursal.Text), Format(DateAdd(DateInterval.Day, -1, DpFechaIni.Value), "yyyy/MM/dd"), "", "", Nothing)
            End If

            ExistenciaAnt = Exist

            ' The opening query gives the stock before the start (Ex_Ant) and no cost, so the
            ' opening cost and amount stay 0.
            Saldo = Exist * CostoProm_Ant

            Uniexi_ant = dr("Ex_Ant")

            RowTemp = DtKardex.NewRow
            RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
            RowTemp("Fecha") = Trim(FechaIni)
            RowTemp("Articulo") = Trim(txt_Articulo.Text)
            RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
            RowTemp("Tipo") = Trim("SALINI")
            RowTemp("Folio") = Trim("")
            ' The opening stock is placed in both Entrada and Existencia, so it reads as an
            ' incoming quantity in the report.
            RowTemp("Entrada") = FormatNumber(ExistenciaAnt, 2)
            RowTemp("Salida") = "0"
            RowTemp("Existencia") = FormatNumber(ExistenciaAnt, 2)
            RowTemp("Costo") = FormatNumber(CostoProm_Ant, 2)
            RowTemp("Debe") = "0"
            RowTemp("Haber") = "0"
            RowTemp("Saldo") = FormatNumber(Saldo, 2)

            DtKardex.Rows.Add(RowTemp)

            dr.Close()
            dr = Nothing
            cmd = Nothing
        End If


        Dim cmdArts As SqlClient.SqlCommand
        Dim drArts As SqlClient.SqlDataReader

        cmdArts = New SqlClient.SqlCommand(SqlMovtos, Glb_cnnServer)
        drArts = cmdArts.ExecuteReader()

        If drArts.HasRows = True Then

            Do While drArts.Read()

                ImpEntradas = ImpEntradas + drArts("Entrada")
                ImpSalidas = ImpSalidas + drArts("Salida")

                ImpDebe = ImpDebe + drArts("Debe")
                ImpHaber = ImpHaber + drArts("Haber")


                ' The money balance restarts from ImporteTot_Ant, which begins at 0, not from the
                ' opening Saldo. For example, Debe 100 and then Haber 40 leave a balance of 60.
                Saldo = ImporteTot_Ant

                ExistenciaAnt = (ExistenciaAnt + Conexiones.Valor(drArts("Entrada"))) - Conexiones.Valor(drArts("Salida"))
                ImporteTot_Ant = (Saldo + Conexiones.Valor(drArts("Debe"))) - Conexiones.Valor(drArts("Haber"))

                RowTemp = DtKardex.NewRow
                RowTemp("Id_Sucursal") = Trim(Cbo_Id_Sucursal.Text)
                RowTemp("Fecha") = Format(drArts("Fecha"), "yyyy/MM/dd")
                RowTemp("Articulo") = Trim(txt_Articulo.Text)
                RowTemp("Nombre") = Trim(txtNombreArticulo.Text)
                RowTemp("Tipo") = Trim(drArts("Tipo"))
                RowTemp("Folio") = Trim(drArts("Folio"))
                RowTemp("Entrada") = FormatNumber(drArts("Entrada"), 2)
                RowTemp("Salida") = FormatNumber(drArts("Salida"), 2)
                RowTemp("Existencia") = FormatNumber(ExistenciaAnt, 2)
                ' Costo repeats CostoProm_Ant, which nothing in this loop changes.
                RowTemp("Costo") = FormatNumber(CostoProm_Ant, 2)
                RowTemp("Debe") = FormatNumber(drArts("Debe"), 2)
                RowTemp("Haber") = FormatNumber(drArts("Haber"), 2)
                RowTemp("Saldo") = FormatNumber(ImporteTot_Ant, 2)

                DtKardex.Rows.Add(RowTemp)

            Loop

            drArts.Close()
            drArts = Nothing
            cmdArts = Nothing

            Me.Cursor = Cursors.Default


            Return True

        End If

        ' This point is reached only when there were no movement rows. The function then returns
        ' the False set at the start, so no report is shown even though the opening row was added.
        drArts.Close()
        Me.Cursor = Cursors.Default
        Exit Function
L0:

        Me.Cursor = Cursors.Default
        ' Both readers are closed before the message, so the shared connection can run the next
        ' command.
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        If drArts IsNot Nothing AndAlso Not drArts.IsClosed Then drArts.Close()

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

    Private Sub GridKardex_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridKardex.CellContentClick

    End Sub

    ' On the cell's double-click: Mono never raises CellContentDoubleClick.
    Private Sub GridKardex_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridKardex.CellDoubleClick

        ' A row index of -1 means the header was double-clicked, which has no movement to act on.
        Dim FilaSel As Integer = e.RowIndex
        If FilaSel < 0 Then Exit Sub


        Dim Movimiento As String = GridKardex.Rows(e.RowIndex).Cells("ColMovimiento").Value

        Dim Id_Sucursal As String = Cbo_Id_Sucursal.Text

        ' Recalculation is offered only for double-clicks in the average-cost column. A user
        ' without the ACT_CTO_MOV_KDX permission gets no message at all.
        If GridKardex.Columns(e.ColumnIndex).Name.ToUpper.Trim() = "COLCOSTOPROM" And
           GridKardex.CurrentCell.RowIndex <= GridKardex.Rows.Count - 1 And
           GridKardex.Rows.Count >= 1 Then

            'se busca permisos
            If ChecaPermisoDeUsuario(Glb_Usuario, "ACT_CTO_MOV_KDX") = True Then
                If MsgBox("Deseas Recalcular el CostoPromedio del movimiento [ " & Trim(Movimiento) & "] Sucursal [" & Id_Sucursal & "]", vbYesNo + vbQuestion, "Confirmar") = vbNo Then
                    Exit Sub
                End If

                Dim ResulCtoProm As String() = New String(3) {}

                ' The returned array replaces the one just allocated. A first element of 0 means
                ' success, after which the grid is reloaded to show the recalculated costs.
                ResulCtoProm = ALM_ACTUALIZA_COSTOS_MOVTOSINVENTDET_X_MOVTO(Id_Sucursal, Movimiento)

                If Val(ResulCtoProm(0)) = 0 Then
                    MsgBox("El Registro se Actualizao Correctamente", vbInformation, "Actualizacion de Costos por Movimiento")
                    Me.Cursor = Cursors.Default
                    Call RellenaGridKardex()
                Else
                    MsgBox("El Registro no pudo actualizarze Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Actualizacion de Costos por Movimiento")
                End If

            End If
        End If

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub btnBuscarPedimento_Click(sender As Object, e As EventArgs) Handles btnBuscarPedimento.Click

        frmSelPedimento.ShowDialog()
        ' The selection dialog returns its choice through Glb_SelPedimento; an empty result leaves
        ' the current pedimento unchanged.
        If Len(Trim(Glb_SelPedimento)) > 0 Then
            txtPedimento.Text = Glb_SelPedimento
        End If

    End Sub
End Class
