' Drives a service dashboard in which the user narrows a company, then its regions, zones and
' branches through cascading list boxes, optionally filters by client and article, picks a period
' mode, and runs a stored procedure whose rows carry "A Tiempo", "Completo", "Dias Promesa" and
' "Fecha Pedido" columns. ConsultaUnPeriodo turns those rows into on-time, complete and
' on-time-and-complete percentages with colour bands. It then hands the same table to ServicioxMes
' for a per-month chart and to TipoProducto for per-promise-day labels. Each list change clears
' the lists below it and unchecks their select-all boxes, so selections flow from lb1 to lb3, lb4
' and lb2. The two detail buttons send an equivalent parameter set to a modal form instead of
' computing results here.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class FrmDashboardGlobal
    ''' <summary>
    ''' Helper whose GetConsultaSP receives a dictionary with the procedure name under
    ''' "nameProcedure" and @-prefixed parameters, and returns a DataTable; both stored-procedure
    ''' calls made directly in this form go through it.
    ''' </summary>
    Dim _consultasFillRate As New FrmClaseFillRate
    Private Sub FrmDashboardGlobal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the company list first, then checks the three select-all boxes; checking them
        ' fires their CheckedChanged handlers, which select whatever lb3, lb4 and lb2 currently
        ' hold.
        rellenarLstBox()
        ' The start date defaults to day 1 of the current month at midnight, whatever day the form
        ' opens.
        DtInicicio.Value = New Date(Date.Now.Year, Date.Now.Month, 1)
    End Sub
    Private Sub rellenarLstBox()
        ' lb1_SelectedIndexChanged later reads column 1 of each bound DataRowView, so the list
        ' filled here must keep the company id in that column.
        Call Conexiones.LlenarEmprsDataList(Me.lb1)
        CheckBox2.Checked = True
        CheckBox1.Checked = True
        ChkSucursales.Checked = True
    End Sub
    ''' <summary>
    ''' Runs cli.LoadItems with a type selector and an all-items flag and returns the rows as a
    ''' DataTable.
    ''' </summary>
    Private Function ObtenercBox(opc As Integer, todo As Integer) As DataTable

        Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "cli.LoadItems"},
                {"@Tipo", opc},
                {"@Todo", todo}
            }
        Return _consultasFillRate.GetConsultaSP(parametros)
    End Function

    Private Sub lb1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb1.SelectedIndexChanged
        ' Unchecking a select-all box runs its handler, which clears that list's selection; a
        ' handler fires only when the state actually changes. The lists are then emptied before
        ' regions are reloaded.
        ChkSucursales.Checked = False
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        lb2.Items.Clear()
        lb4.Items.Clear()
        lb3.Items.Clear()
        Dim idEmpresa As String = ""
        ' With several companies selected, only the last one's column-1 value survives the loop,
        ' so regions are loaded for a single company.
        For Each fila As DataRowView In lb1.SelectedItems
            idEmpresa = fila(1).ToString()
        Next
        ' Regions go into lb3; its SelectedIndexChanged then drives the zone list.
        Conexiones.LlenarGridConRegion(Me.lb3, idEmpresa)
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Checked selects every region through VOficina; unchecked clears the region selection.
        If CheckBox2.Checked = True Then
            VOficina.seleccionarTodo(lb3)
        Else
            lb3.ClearSelected()
        End If
    End Sub
    Private Sub lb3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb3.SelectedIndexChanged
        ' A region change resets zones and branches by unchecking their select-all boxes and
        ' emptying both lists; zones are then reloaded from the current lb3 selection.
        ChkSucursales.Checked = False
        CheckBox1.Checked = False
        lb2.Items.Clear()
        lb4.Items.Clear()
        Conexiones.LlenarGridConZona(Me.lb4, Me.lb3)
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Same select-all pattern for zones in lb4.
        If CheckBox1.Checked = True Then
            VOficina.seleccionarTodo(lb4)
        Else
            lb4.ClearSelected()
        End If
    End Sub
    Private Sub lb4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb4.SelectedIndexChanged
        ' Branches are reloaded from the company in lb1 and the zones in lb4; the branch
        ' select-all box is unchecked first so an earlier "all" state does not persist.
        ChkSucursales.Checked = False
        lb2.Items.Clear()
        Conexiones.LlenarSucDataListEmp(Me.lb2, Me.lb1, Me.lb4)
    End Sub
    Private Sub ChkSucursales_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSucursales.CheckedChanged
        ' Same select-all pattern for branches in lb2, the list BusquedaPrincipal reads.
        If ChkSucursales.Checked = True Then
            VOficina.seleccionarTodo(lb2)
        Else
            lb2.ClearSelected()
        End If
    End Sub
    Private Sub BtnBuscaClienteConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscaClienteConsulta.Click
        ' Opens the client picker modally, then copies the id and name it leaves in NetVariables;
        ' Using disposes the dialog once it closes. If the picker is closed without a choice,
        ' whatever those globals already held is shown.
        Using Clientes = New frmSelCliente
            Clientes.ShowDialog()
        End Using
        txtCiiId.Text = NetVariables.Glb_IdCliente
        txtCiNombre.Text = NetVariables.Glb_NombreCliente
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With the client id blank, the queries send "0" for @idCliente.
        txtCiiId.Clear()
        txtCiNombre.Clear()
    End Sub
    Private Sub BtnBuscarArticulo_Click(sender As Object, e As EventArgs) Handles BtnBuscarArticulo.Click
        ' On Error Resume Next makes any failing step fall through to the next line, so focus
        ' still moves to the code box after a lookup error.
        On Error Resume Next
        ' Shows the default instance of the article picker; Glb_Articulo holds the chosen code
        ' afterward.
        frmSelArticulo.ShowDialog()
        TxtCodigoArticulo.Text = Trim(Glb_Articulo)
        TxtNombreArticulo.Text = Conexiones.TraeArticulo(TxtCodigoArticulo.Text)
        TxtCodigoArticulo.Focus()
    End Sub
    Private Sub TxtCodigoArticulo_Leave(sender As Object, e As EventArgs) Handles TxtCodigoArticulo.Leave
        ' A blank code only clears the name. Otherwise the code is checked against the database,
        ' and an unknown code keeps its text fully selected so the user can retype it, while the
        ' name box keeps its previous text.
        If Len(Trim(TxtCodigoArticulo.Text)) <= 0 Then
            TxtNombreArticulo.Text = ""
            Exit Sub
        End If
        If Conexiones.ExisteArticulo(Trim(TxtCodigoArticulo.Text), "ARTICULO", Nothing) <= 0 Then
            MsgBox("El Artículo : " & Trim(TxtCodigoArticulo.Text) & " No Existe en la Base de Datos, Verifica Informacion.", MsgBoxStyle.Critical, "Articulo Inexistente")
            TxtCodigoArticulo.SelectionStart = 0
            TxtCodigoArticulo.SelectionLength = Len(TxtCodigoArticulo.Text)
        Else
            TxtNombreArticulo.Text = Conexiones.TraeArticulo(Trim(TxtCodigoArticulo.Text), "")
        End If
    End Sub

    Private Sub rbRango_CheckedChanged(sender As Object, e As EventArgs) Handles rbRango.CheckedChanged
        ' Only range mode uses the end date picker; the weekly and monthly handlers disable it.
        ' DTFin.Value is still sent as @FechaFIn in every mode.
        If rbRango.Checked = True Then
            DTFin.Enabled = True
        End If
    End Sub

    Private Sub rbSemanal_CheckedChanged(sender As Object, e As EventArgs) Handles rbSemanal.CheckedChanged
        If rbSemanal.Checked = True Then
            DTFin.Enabled = False
        End If
    End Sub

    Private Sub rbMensual_CheckedChanged(sender As Object, e As EventArgs) Handles rbMensual.CheckedChanged
        If rbMensual.Checked = True Then
            DTFin.Enabled = False
        End If
    End Sub

    Private Sub Carga(opc As Boolean)
        ' DoEvents lets the indicator and cursor repaint now, because the query that follows runs
        ' on the UI thread and would otherwise hold the repaint until it ends.
        If opc = True Then
            PictureBoxLoading.Visible = True
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
        Else
            PictureBoxLoading.Visible = False
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End If
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' ConsultaUnPeriodo traps its own errors, so the indicator is turned off after a failed
        ' query as well.
        Call Carga(True)
        BusquedaPrincipal()
        Call Carga(False)
    End Sub
    Private Sub BusquedaPrincipal()
        ' Builds the @Sucursales table with five text columns and one row per selected branch,
        ' with the branch text in Campo1 and the rest empty. For example, two selected branches
        ' give two rows. Each selected item must be a String for CType to convert it.
        Dim dt As New DataTable()
        dt.Columns.Add("Campo1")
        dt.Columns.Add("Campo2")
        dt.Columns.Add("Campo3")
        dt.Columns.Add("Campo4")
        dt.Columns.Add("Campo5")
        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim val1 As String = CType(lb2.SelectedItems(i), String)
            dt.Rows.Add(val1, "", "", "", "")
        Next
        ' The period mode is passed as @Periodo: 0 for range, 1 for weekly and 2 otherwise, which
        ' covers monthly.
        Dim Periodo As Integer
        If rbRango.Checked = True Then
            Periodo = 0
        ElseIf rbSemanal.Checked Then

            Periodo = 1
        Else
            Periodo = 2
        End If
        ConsultaUnPeriodo(Periodo, dt)
    End Sub
    Private Sub ConsultaUnPeriodo(Periodo As Integer, DTSucursales As DataTable)
        ' The whole query and display step is wrapped. An error resets the dashboard and shows its
        ' message, for example when lb1 has no selection and SelectedValue.ToString throws, or
        ' when an expected column is missing.
        Try
            ' Blank client or article filters are sent as "0"; @opc 1 is the value this summary
            ' search uses, and @iError and @msg start at 0 and "".
            Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "srv.DashboardPrincipal_v2"},
                {"@FechaInicio", DtInicicio.Value},
                {"@FechaFIn", DTFin.Value},
                {"@Periodo", Periodo},
                {"@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text)},
                {"@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text)},
                {"@idEmpresa", lb1.SelectedValue.ToString},
                {"@Sucursales", DTSucursales},
                {"@opc", 1},
                {"@iError", 0},
                {"@msg", ""}
            }
            Dim consult = _consultasFillRate.GetConsultaSP(parametros)
            If consult.Rows.Count > 0 Then

                ' Counts only exact "SI" values, and a DBNull field reads as Nothing and is not
                ' counted. TipoProducto trims and upper-cases instead, so "si " counts there but
                ' not here.
                Dim ATiempo As Integer = consult.AsEnumerable().Count(Function(row) row.Field(Of String)("A Tiempo") = "SI")
                Dim AComplet As Integer = consult.AsEnumerable().Count(Function(row) row.Field(Of String)("Completo") = "SI")
                Dim ATiempoCompl As Integer = consult.AsEnumerable().Count(Function(row) row.Field(Of String)("A Tiempo") = "SI" AndAlso row.Field(Of String)("Completo") = "SI")
                ' Rows.Count is above zero in this branch. For example, 8 rows with 6 on time, 5
                ' complete and 4 both give 75.00%, 62.50% and 50.00%, with 4 achieved and 4
                ' failed.
                Dim PorcATiempo As Double = (ATiempo / consult.Rows.Count) * 100
                Dim Completo As Double = (AComplet / consult.Rows.Count) * 100
                Dim atiempoCompleto As Double = (ATiempoCompl / consult.Rows.Count) * 100
                lbl_NeSe.Text = PorcATiempo.ToString("N2") & "%"
                lbl_FillRate.Text = Completo.ToString("N2") & "%"
                lbl_otif.Text = atiempoCompleto.ToString("N2") & "%"
                ' Achieved rows are those both on time and complete, and failed rows are all the
                ' others.
                lbl_logrados.Text = ATiempoCompl
                lbl_Fallidos.Text = consult.Rows.Count - ATiempoCompl

                ' Colores para NeSe
                Dim vATiempo As Double = PorcATiempo
                ' The bands share their edges, and the first matching branch wins. So exactly 50
                ' gets #340000, and 75 lands in the 65–75 band rather than 75–85. Each count is at
                ' most Rows.Count, so the value stays within 0–100.
                If vATiempo >= 0 AndAlso vATiempo <= 50 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#340000")
                ElseIf vATiempo >= 50 AndAlso vATiempo <= 65 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#680000")
                ElseIf vATiempo >= 65 AndAlso vATiempo <= 75 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#c00000")
                ElseIf vATiempo >= 75 AndAlso vATiempo <= 85 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#ffc000")
                ElseIf vATiempo >= 85 AndAlso vATiempo <= 90 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#92d050")
                ElseIf vATiempo >= 90 AndAlso vATiempo <= 100 Then
                    itm_NeSe.ForeColor = ColorTranslator.FromHtml("#00af50")
                Else
                End If

                ' Colores para Fill Rate
                Dim vFillRate As Double = Completo
                ' The same bands are applied to the complete percentage.
                If vFillRate >= 0 AndAlso vFillRate <= 50 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#340000")
                ElseIf vFillRate >= 50 AndAlso vFillRate <= 65 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#680000")
                ElseIf vFillRate >= 65 AndAlso vFillRate <= 75 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#c00000")
                ElseIf vFillRate >= 75 AndAlso vFillRate <= 85 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#ffc000")
                ElseIf vFillRate >= 85 AndAlso vFillRate <= 90 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#92d050")
                ElseIf vFillRate >= 90 AndAlso vFillRate <= 100 Then
                    itm_FillRate.ForeColor = ColorTranslator.FromHtml("#00af50")
                Else
                End If
                ' Colores para OTIF
                Dim vATiempoCompleto As Double = atiempoCompleto
                ' The same bands are applied to the on-time-and-complete percentage.
                If vATiempoCompleto >= 0 AndAlso vATiempoCompleto <= 50 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#340000")
                ElseIf vATiempoCompleto >= 50 AndAlso vATiempoCompleto <= 65 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#680000")
                ElseIf vATiempoCompleto >= 65 AndAlso vATiempoCompleto <= 75 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#c00000")
                ElseIf vATiempoCompleto >= 75 AndAlso vATiempoCompleto <= 85 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#ffc000")
                ElseIf vATiempoCompleto >= 85 AndAlso vATiempoCompleto <= 90 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#92d050")
                ElseIf vATiempoCompleto >= 90 AndAlso vATiempoCompleto <= 100 Then
                    itm_Otif.ForeColor = ColorTranslator.FromHtml("#00af50")
                Else
                End If
                ' The chart and the promise-day labels reuse this result table, so they follow the
                ' same filters as the totals.
                ServicioxMes(consult)
                TipoProducto(consult)

            Else
                ' For an empty result, the totals show zero, the nine promise-day labels are
                ' blanked, the indicators turn grey and every chart series is emptied, so nothing
                ' from a previous search stays on screen.
                lbl_NeSe.Text = "0%"
                lbl_FillRate.Text = "0%"
                lbl_otif.Text = "0%"
                lbl_logrados.Text = "0"
                lbl_Fallidos.Text = "0"
                Label5.Text = ""
                Label6.Text = ""
                Label8.Text = ""
                Label13.Text = ""
                Label12.Text = ""
                Label11.Text = ""
                Label20.Text = ""
                Label19.Text = ""
                Label18.Text = ""
                itm_NeSe.ForeColor = Color.LightGray
                itm_FillRate.ForeColor = Color.LightGray
                itm_Otif.ForeColor = Color.LightGray
                For Each Serie As Series In chart_DashBorad.Series
                    Serie.Points.Clear()
                Next
            End If
        Catch ex As Exception
            ' Same reset as the empty case, followed by the error text.
            lbl_NeSe.Text = "0%"
            lbl_FillRate.Text = "0%"
            lbl_otif.Text = "0%"
            lbl_logrados.Text = "0"
            lbl_Fallidos.Text = "0"
            Label5.Text = ""
            Label6.Text = ""
            Label8.Text = ""
            Label13.Text = ""
            Label12.Text = ""
            Label11.Text = ""
            Label20.Text = ""
            Label19.Text = ""
            Label18.Text = ""
            itm_NeSe.ForeColor = Color.LightGray
            itm_FillRate.ForeColor = Color.LightGray
            itm_Otif.ForeColor = Color.LightGray

            For Each Serie As Series In chart_DashBorad.Series
                Serie.Points.Clear()
            Next
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Groups result rows by "Dias Promesa" into 1-, 7- and 30-day groups and fills nine labels
    ''' with each group's on-time, complete and on-time-and-complete percentages. Convert.ToInt32
    ''' throws on a null or non-numeric value, and ConsultaUnPeriodo's Catch handles that.
    ''' </summary>
    Private Sub TipoProducto(DT As DataTable)
        Dim Al1Dia As New Dictionary(Of Integer, Integer) From {
                    {1, 0}, {7, 0}, {30, 0}
                }

        Dim Al1DiaAtiempo As New Dictionary(Of Integer, Integer) From {
                    {1, 0}, {7, 0}, {30, 0}
                }

        Dim Al1DiaCompleto As New Dictionary(Of Integer, Integer) From {
                    {1, 0}, {7, 0}, {30, 0}
                }

        Dim Al1DiaAtiempoComplet As New Dictionary(Of Integer, Integer) From {
                    {1, 0}, {7, 0}, {30, 0}
                }

        ' Tallies rows per promise-day key into the dictionaries; ContainsKey skips any value
        ' other than 1, 7 or 30.
        For Each row As DataRow In DT.Rows
            Dim diasPromesa As Integer = Convert.ToInt32(row("Dias Promesa"))
            Dim ATiempo As String = row("A Tiempo").ToString().Trim().ToUpper()
            Dim Completo As String = row("Completo").ToString().Trim().ToUpper()

            If Al1Dia.ContainsKey(diasPromesa) Then
                Al1Dia(diasPromesa) += 1
            End If

            ' A Tiempo
            If ATiempo = "SI" AndAlso Al1DiaAtiempo.ContainsKey(diasPromesa) Then
                Al1DiaAtiempo(diasPromesa) += 1
            End If

            ' Completo
            If Completo = "SI" AndAlso Al1DiaCompleto.ContainsKey(diasPromesa) Then
                Al1DiaCompleto(diasPromesa) += 1
            End If

            ' A Tiempo y Completo
            If Completo = "SI" AndAlso ATiempo = "SI" AndAlso Al1DiaCompleto.ContainsKey(diasPromesa) AndAlso Al1DiaCompleto.ContainsKey(diasPromesa) Then
                Al1DiaAtiempoComplet(diasPromesa) += 1
            End If
        Next
        Dim Al1DiaT As Integer = 0
        Dim Al7DiasT As Integer = 0
        Dim Al30DiasT As Integer = 0

        Dim Al1DiaTAtiempo As Integer = 0
        Dim Al7DiasTAtiempo As Integer = 0
        Dim Al30DiasTAtiempo As Integer = 0

        Dim Al1DiaTCompleto As Integer = 0
        Dim Al7DiasTCompleto As Integer = 0
        Dim Al30DiasTCompleto As Integer = 0

        Dim Al1DiaTATiempoComplet As Integer = 0
        Dim Al7DiasTATiempoComplet As Integer = 0
        Dim Al30DiasTATiempoComplet As Integer = 0

        ' The labels are computed from these counters, and each flag is compared after Trim and
        ' ToUpper, so "si" and " SI" both count as yes.
        For Each row As DataRow In DT.Rows
            Dim diasPromesa As Integer = Convert.ToInt32(row("Dias Promesa"))
            Dim ATiempo As String = row("A Tiempo").ToString().Trim().ToUpper()
            Dim Completo As String = row("Completo").ToString().Trim().ToUpper()

            ' Promise days other than 1, 7 and 30 match no Case, so they are left out of every
            ' group.
            Select Case diasPromesa
                Case 1
                    Al1DiaT += 1
                    If ATiempo = "SI" AndAlso Completo = "SI" Then
                        Al1DiaTATiempoComplet += 1
                    End If
                    If ATiempo = "SI" Then
                        Al1DiaTAtiempo += 1
                    End If
                    If Completo = "SI" Then
                        Al1DiaTCompleto += 1
                    End If
                Case 7
                    Al7DiasT += 1
                    If ATiempo = "SI" AndAlso Completo = "SI" Then
                        Al7DiasTATiempoComplet += 1
                    End If
                    If ATiempo = "SI" Then
                        Al7DiasTAtiempo += 1
                    End If
                    If Completo = "SI" Then
                        Al7DiasTCompleto += 1
                    End If
                Case 30
                    Al30DiasT += 1
                    If ATiempo = "SI" AndAlso Completo = "SI" Then
                        Al30DiasTATiempoComplet += 1
                    End If
                    If ATiempo = "SI" Then
                        Al30DiasTAtiempo += 1
                    End If
                    If Completo = "SI" Then
                        Al30DiasTCompleto += 1
                    End If
            End Select
        Next
        ' For example, four 1-day rows with three on time, two complete and two both give 75.00%,
        ' 50.00% and 50.00% in Label5, Label6 and Label8.
        Label5.Text = ((Al1DiaTAtiempo / Al1DiaT) * 100).ToString("0.00") & "%"
        Label6.Text = ((Al1DiaTCompleto / Al1DiaT) * 100).ToString("0.00") & "%"
        Label8.Text = ((Al1DiaTATiempoComplet / Al1DiaT) * 100).ToString("0.00") & "%"

        Label13.Text = ((Al7DiasTAtiempo / Al7DiasT) * 100).ToString("0.00") & "%"
        Label12.Text = ((Al7DiasTCompleto / Al7DiasT) * 100).ToString("0.00") & "%"
        Label11.Text = ((Al7DiasTATiempoComplet / Al7DiasT) * 100).ToString("0.00") & "%"

        Label20.Text = ((Al30DiasTAtiempo / Al30DiasT) * 100).ToString("0.00") & "%"
        Label19.Text = ((Al30DiasTCompleto / Al30DiasT) * 100).ToString("0.00") & "%"
        Label18.Text = ((Al30DiasTATiempoComplet / Al30DiasT) * 100).ToString("0.00") & "%"
    End Sub
    Private Sub ServicioxMes(DT As DataTable)
        ' Maps each month key to a clone of DT's schema, which collects that month's rows through
        ' ImportRow.
        Dim dictionary As New Dictionary(Of String, DataTable)
        Dim dataTableForMonth As DataTable
        For Each row As DataRow In DT.Rows
            Dim fecha As Date = Convert.ToDateTime(row("Fecha Pedido"))
            ' These keys sort as text in calendar order because the year comes first and the month
            ' is two digits.
            Dim mesAnio As String = fecha.ToString("yyyy-MM")
            If Not dictionary.ContainsKey(mesAnio) Then
                dataTableForMonth = DT.Clone()
                dictionary.Add(mesAnio, dataTableForMonth)
            Else
                dataTableForMonth = dictionary(mesAnio)
            End If
            dataTableForMonth.ImportRow(row)
        Next
        ' The sorted keys fix both the x positions and the label order. The three lists are filled
        ' in that same order, so index i matches across them.
        Dim datosOrdenados As String() = dictionary.Keys.OrderBy(Function(key) key).ToArray()
        Dim PorcsATiempo As New List(Of Decimal)
        Dim fillRates As New List(Of Decimal)
        Dim OTIF_FillRate As New List(Of Decimal)
        For Each mesAnio As String In datosOrdenados
            If dictionary.ContainsKey(mesAnio) Then
                Dim tablaMes As DataTable = dictionary(mesAnio)
                ' A key is created only when a row is imported, so each month table has at least
                ' one row and the divisions below never divide by zero.
                Dim ATiempo As Integer = tablaMes.AsEnumerable().Count(Function(row) row.Field(Of String)("A Tiempo") = "SI")
                Dim AComplet As Integer = tablaMes.AsEnumerable().Count(Function(row) row.Field(Of String)("Completo") = "SI")
                Dim ATiempoCompl As Integer = tablaMes.AsEnumerable().Count(Function(row) row.Field(Of String)("A Tiempo") = "SI" AndAlso row.Field(Of String)("Completo") = "SI")

                Dim PorcATiempo As Double = (ATiempo / tablaMes.Rows.Count) * 100
                Dim Completo As Double = (AComplet / tablaMes.Rows.Count) * 100
                Dim atiempoCompleto As Double = (ATiempoCompl / tablaMes.Rows.Count) * 100
                PorcsATiempo.Add(PorcATiempo)
                fillRates.Add(Completo)
                OTIF_FillRate.Add(atiempoCompleto)
            End If
        Next


        ' Series are looked up by name, so the chart must define "NeSe", "Fill Rate" and "OTIF";
        ' otherwise the indexer throws into ConsultaUnPeriodo's Catch.
        Dim NeSe As Series = chart_DashBorad.Series("NeSe")
        Dim FillRate As Series = chart_DashBorad.Series("Fill Rate")
        Dim SerieOTIF As Series = chart_DashBorad.Series("OTIF")

        NeSe.Points.Clear()
        FillRate.Points.Clear()
        SerieOTIF.Points.Clear()
        ' X values run from 1 to the month count, and the month key becomes the axis label. For
        ' example, three months give points at 1, 2 and 3, each labelled with its key. Months are
        ' used whatever @Periodo was.
        For i As Integer = 0 To datosOrdenados.Length - 1
            'Agregando
            NeSe.Points.AddXY(i + 1, CDbl(PorcsATiempo(i)))
            FillRate.Points.AddXY(i + 1, CDbl(fillRates(i)))
            SerieOTIF.Points.AddXY(i + 1, CDbl(OTIF_FillRate(i)))

            'MESES EN ESTE CASO 
            NeSe.Points(i).AxisLabel = datosOrdenados(i)
            FillRate.Points(i).AxisLabel = datosOrdenados(i)
            SerieOTIF.Points(i).AxisLabel = datosOrdenados(i)
        Next
        ' Interval 1 gives every month point its own label, and Y is fixed to 0–100 because every
        ' plotted value is a percentage.
        chart_DashBorad.ChartAreas(0).AxisX.Interval = 1
        chart_DashBorad.ChartAreas(0).AxisX.Title = "Periodo"
        ' Personalizar el eje Y
        chart_DashBorad.ChartAreas(0).AxisY.Minimum = 0
        chart_DashBorad.ChartAreas(0).AxisY.Maximum = 100
        chart_DashBorad.ChartAreas(0).AxisY.Interval = 10
        chart_DashBorad.ChartAreas(0).AxisY.Title = "Porcentaje"
    End Sub

    Private Sub ExportarTodos_Click(sender As Object, e As EventArgs) Handles ExportarTodos.Click
        ' The guard comes first because @idEmpresa calls ToString on SelectedValue. The branch
        ' table and period code are then built as in BusquedaPrincipal.
        If lb1.SelectedValue Is Nothing Then
            MsgBox("Selecciona una empresa.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim dt As New DataTable()
        dt.Columns.Add("Campo1")
        dt.Columns.Add("Campo2")
        dt.Columns.Add("Campo3")
        dt.Columns.Add("Campo4")
        dt.Columns.Add("Campo5")
        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim val1 As String = CType(lb2.SelectedItems(i), String)
            dt.Rows.Add(val1, "", "", "", "")
        Next
        Dim Periodo As Integer
        If rbRango.Checked = True Then
            Periodo = 0
        ElseIf rbSemanal.Checked Then

            Periodo = 1
        Else
            Periodo = 2
        End If

        ' Matches Button2_Click except that @opc is 2 here and 1 there.
        Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "srv.DashboardPrincipal_v2"},
                {"@FechaInicio", DtInicicio.Value},
                {"@FechaFIn", DTFin.Value},
                {"@Periodo", Periodo},
                {"@Sucursales", dt},
                {"@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text)},
                {"@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text)},
                {"@idEmpresa", lb1.SelectedValue.ToString},
                {"@opc", 2},
                {"@iError", 0},
                {"@msg", ""}
            }

        ' The detail form receives the parameter dictionary and is shown modally, so this handler
        ' returns only after it closes.
        Dim Servicio = New FrmServiceModalDetalle
        Servicio.parametros = parametros
        Servicio.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same flow as ExportarTodos_Click, but with @opc 1, the same option the on-screen summary
        ' search sends.
        If lb1.SelectedValue Is Nothing Then
            MsgBox("Selecciona una empresa.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim dt As New DataTable()
        dt.Columns.Add("Campo1")
        dt.Columns.Add("Campo2")
        dt.Columns.Add("Campo3")
        dt.Columns.Add("Campo4")
        dt.Columns.Add("Campo5")
        For i As Integer = 0 To lb2.SelectedItems.Count - 1
            Dim val1 As String = CType(lb2.SelectedItems(i), String)
            dt.Rows.Add(val1, "", "", "", "")
        Next
        Dim Periodo As Integer
        If rbRango.Checked = True Then
            Periodo = 0
        ElseIf rbSemanal.Checked Then

            Periodo = 1
        Else
            Periodo = 2
        End If

        Dim parametros As New Dictionary(Of String, Object) From {
                {"nameProcedure", "srv.DashboardPrincipal_v2"},
                {"@FechaInicio", DtInicicio.Value},
                {"@FechaFIn", DTFin.Value},
                {"@Periodo", Periodo},
                {"@Sucursales", dt},
                {"@idCliente", IIf(String.IsNullOrWhiteSpace(txtCiiId.Text), "0", txtCiiId.Text)},
                {"@Articulo", IIf(String.IsNullOrWhiteSpace(TxtCodigoArticulo.Text), "0", TxtCodigoArticulo.Text)},
                {"@idEmpresa", lb1.SelectedValue.ToString},
                {"@opc", 1},
                {"@iError", 0},
                {"@msg", ""}
            }

        Dim Servicio = New FrmServiceModalDetalle
        Servicio.parametros = parametros
        Servicio.ShowDialog()
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Close()
    End Sub
End Class
