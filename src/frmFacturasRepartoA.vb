' Lists invoices for delivery to a customer or by route, and lets the user record delivery and the
' handoff of printed documents by clicking grid cells. RellenaGrid turns the filter controls into
' the four module-level filter strings, where an empty string means no filter. It then reads
' ALM_SP_Rpt_Facturas_Reparto and colors each row by its status flags. Every successful status
' change in Grid_CellContentClick ends by calling RellenaGrid, so the grid is rebuilt from stored
' state rather than edited in place. GeneraReporte loads a one-day document-handoff table and
' opens it in a report viewer.
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class frmFacturasRepartoA
    Dim Cliente, NombreCliente As String
    ''' <summary>
    ''' Typed table reused by GeneraReporte on each run; it is cleared before each load so rows from
    ''' an earlier date never mix with the new one.
    ''' </summary>
    Dim dtRel_Doc_Alm_Fac1 As New dsAlmacen.dtRel_Doc_Fac_AlmDataTable
    Dim RowTemDetalle As DataRow
    ''' <summary>
    ''' Holds one row per selected movement, with the movement id in its first column; CargaMovtos
    ''' rebuilds it and cmdLiberar_Click sends it as a whole.
    ''' </summary>
    Dim dtMovimientos As DataTable
    ''' <summary>
    ''' Stays 0 while Load fills the combos and becomes 1 afterwards;
    ''' CboSucursalConsulta_SelectedIndexChanged acts only when it is 1.
    ''' </summary>
    Dim iOpc As Integer

    ''' <summary>
    ''' Filter values for the report query; an empty string stands for "all". They are recomputed
    ''' from the controls at the start of every RellenaGrid, and sSucursal also in GeneraReporte.
    ''' </summary>
    Dim sSucursal As String = ""
    Dim sCliente As String = ""
    Dim sVendedor As String = ""
    Dim sRepartidor As String = ""

    Private Sub FormateaGrid()
    End Sub

    ''' <summary>
    ''' Filling the branch combo can raise its SelectedIndexChanged. Keeping iOpc at 0 until the
    ''' seller and driver combos are loaded with a blank branch stops that handler from refilling
    ''' them halfway through Load.
    ''' </summary>
    Private Sub frmFacturasRepartoA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        iOpc = 0
        Conexiones.pubRellenarCboSucursales(CboSucursalConsulta, False)
        Conexiones.pubRellenarCboVendedores(CboVendedor, True, "", "")
        Conexiones.pubRellenarCboRepartidores(CboRepartidor, True, "")
        iOpc = 1
    End Sub

    Private Sub frmFacturasRepartoA_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors from the size arithmetic are skipped, so shrinking the form never raises. For
        ' example, a form 600 high gives a tab 560 high, and the grid gets 560 minus the filter
        ' frame, the bottom group and 30.
        On Error Resume Next
        SSTab.Height = Me.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - gpDown.Height - 30
    End Sub

    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds the filters, runs the report procedure, and adds one grid row per record. It styles
    ''' each row by its flags and shows the record count in the title. Callers rely on it to fully
    ''' replace the grid contents.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim rs As SqlDataReader
        Dim regsval As Integer

        ' Blank or all-space customer text means no customer filter; otherwise the text is passed
        ' as typed, not trimmed.
        If Len(Trim(txtCliente.Text)) = 0 Then
            sCliente = ""
        Else
            sCliente = txtCliente.Text
        End If

        If CboVendedor.SelectedValue = "0" Or CboVendedor.SelectedValue = "TODOS" Or CboVendedor.Text = "" Then
            sVendedor = ""
        Else
            sVendedor = CboVendedor.SelectedValue
        End If

        If CboRepartidor.SelectedValue = "0" Or CboRepartidor.SelectedValue = "TODOS" Or CboRepartidor.Text = "" Then
            sRepartidor = ""
        Else
            sRepartidor = CboRepartidor.SelectedValue
        End If

        If Trim(UCase(CboSucursalConsulta.Text)) = "TODOS" Or Trim(UCase(CboSucursalConsulta.Text)) = "TODAS" Or Trim(UCase(CboSucursalConsulta.Text)) = "0" Then
            sSucursal = ""
        Else
            sSucursal = CboSucursalConsulta.Text
        End If

        ' Each check box is sent as 1 or 0, except ChkFechas, which goes as a Boolean. The start
        ' and end dates go through Pub_FechayHora_Str with modes 1 and 2, and dpFecha is split
        ' into year, month and day.
        rs = ALM_SP_Rpt_Facturas_Reparto(sSucursal, sCliente, sVendedor, sRepartidor, Trim(txtOrden.Text), Trim(txtFactura.Text), IIf(chkTipoCliente.Checked, 1, 0), IIf(chkTipoReparto.Checked, 1, 0), IIf(chk_PorEntregar.Checked, 1, 0), IIf(chk_EnTransito.Checked, 1, 0), IIf(chk_Entregado.Checked, 1, 0), ChkFechas.Checked, Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), IIf(chk_RptImp.Checked, 1, 0), 2, dpFecha.Value.Year, dpFecha.Value.Month, dpFecha.Value.Day)
        regsval = 0

        Me.Cursor = Cursors.WaitCursor
        ' Existing rows are removed first, so a reload never duplicates records.
        Grid.Rows.Clear()

        Dim EsCliente As Boolean = False
        Dim EsReparto As Boolean = False
        Dim Almacen As Boolean = False
        Dim Ubicacion As String = ""

        ' With no rows the loop is skipped, and the title later reports 0 records.
        If rs.HasRows Then
            Do While rs.Read
                ' iTipoentrega 1 gives "CLIENTE", 2 gives "REPARTO", and anything else gives a
                ' blank. Grid_CellContentClick tests this text, so it decides whether a click on
                ' the customer column does anything.
                If rs("iTipoentrega") = 1 Then
                    Ubicacion = "CLIENTE"
                ElseIf rs("iTipoentrega") = 2 Then
                    Ubicacion = "REPARTO"
                Else
                    Ubicacion = ""
                End If
                ' Values are placed by position. The order must match the designer columns:
                ' selection, type, the warehouse/route/customer flags, branch, date, movement,
                ' series, folio, the four document flags, route order, driver, customer id and
                ' name, seller and total. Date and total are stored as formatted text.
                Grid.Rows.Add(False, Ubicacion, rs("iAlmacen"), rs("iReparto"), rs("iCliente"), Trim(rs("Id_Sucursal")), Format(rs("Fecha"), "dd/MM/yyyy"), Trim(rs("Movimiento")), Trim(rs("Serie")), Trim(rs("Folio")), rs("iE_Fac_Alm"), rs("iR_Fac_Alm"), rs("iE_Alm_Fac"), rs("iR_Alm_Fac"), rs("OrdenReparto"), rs("Repartidor"), rs("Id_Cliente"), rs("Cliente"), rs("Vendedor"), FormatCurrency(rs("total"), 2))

                ' Only customer-delivery rows get an editable customer cell and a blue type cell;
                ' route rows and rows without a type get orange.
                If rs("iTipoentrega") = 1 Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColCliente").ReadOnly = False
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipo").Style.BackColor = Color.SkyBlue
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipo").Style.ForeColor = Color.LemonChiffon
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipo").Style.BackColor = Color.DarkOrange
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipo").Style.ForeColor = Color.LemonChiffon
                End If

                ' The three blocks are exclusive in priority. Delivered to the customer wins, with
                ' green strikeout text and selection allowed. Next comes on the route but not
                ' delivered, in yellow, and last only in the warehouse, in red; both of these lock
                ' the selection cell. Example: warehouse True, route True, customer False gives
                ' yellow. A row with all three False keeps the default style.
                If rs("iCliente") = True Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Honeydew
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGreen
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Honeydew
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGreen
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Honeydew
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGreen
                    ' The strikeout font is built from the form's own font name and size, so it
                    ' matches the rest of the grid.
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.Font = New Font(Me.Font.Name, Me.Font.Size, FontStyle.Strikeout)
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColSel").ReadOnly = False
                End If
                If rs("iReparto") = True And rs("iCliente") = False Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Sienna
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Sienna
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Sienna
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColSel").ReadOnly = True
                End If
                If rs("iAlmacen") = True And rs("iCliente") = False And rs("iReparto") = False Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.SeaShell
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Crimson
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.SeaShell
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Crimson
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.SeaShell
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Crimson
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColSel").ReadOnly = True
                End If
                ' These three flag cells get a white background and the color of their own status,
                ' overriding the row colors set above.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColAlmacen").Style.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColAlmacen").Style.ForeColor = Color.Crimson

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColReparto").Style.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColReparto").Style.ForeColor = Color.Sienna

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColCliente").Style.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColCliente").Style.ForeColor = Color.DarkGreen

                ' Counts added rows for the title, e.g. 12 rows shows "(12) Registros
                ' Encontrados".
                regsval = regsval + 1

            Loop
        End If
        rs.Close()

        Me.Cursor = Cursors.Default

        Me.Text = My.Application.Info.ProductName & " (" & regsval & ") Registros Encontrados "

    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        ' MsgBoxStyle.Question + 4 gives a question icon with Yes/No buttons; only Yes exports the
        ' grid as it is currently shown.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + 4, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub txtCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCliente.TextChanged
        ' Any non-numeric text, e.g. "12a", is wiped. Blank text is allowed, and setting the text
        ' to "" fires this handler once more, which then leaves it alone.
        If Not IsNumeric(txtCliente.Text) And Trim(txtCliente.Text) <> "" Then txtCliente.Text = ""
    End Sub

    Private Sub TxtCliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.GotFocus
        pubResalta(txtCliente)
    End Sub

    Private Sub TxtCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCliente.KeyDown
        ' On Enter, a numeric id is padded to four digits ("7" becomes "0007"; "12345" stays as
        ' is). Focus then moves to the search button, which fires LostFocus and loads the customer
        ' name.
        If Not IsNumeric(txtCliente.Text) Then Exit Sub
        If e.KeyCode = Keys.Enter And IsNumeric(txtCliente.Text) Then
            txtCliente.Text = String.Format("{0:0000}", CInt(txtCliente.Text))
            BtnBuscarCliente.Focus()
        End If
    End Sub

    Private Sub TxtCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Swallows the Enter character so the text box does not process it; the padding is already
        ' done in KeyDown.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub TxtCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.LostFocus
        ' Leaving the box with non-numeric or blank text clears it before the name lookup, so the
        ' lookup always gets digits or an empty string.
        If Not IsNumeric(txtCliente.Text) Then txtCliente.Text = ""
        CargaDatosCliente()
    End Sub

    ''' <summary>
    ''' TraeDatosCliente returns an array. A first element of "1" marks a found customer, whose name
    ''' is in the second element; any other result blanks the name box.
    ''' </summary>
    Private Sub CargaDatosCliente()
        Dim vDatosCliente As Array = TraeDatosCliente((txtCliente.Text.Trim()), "MXN", "", 1, "", "")
        If vDatosCliente(0).ToString.Trim() = "1" Then
            txtNombreCliente.Text = vDatosCliente(1)
        Else
            txtNombreCliente.Text = ""
        End If
    End Sub


    Private Sub BtnBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscarCliente.Click
        ' Errors from the selection dialog or the lookup are ignored and the remaining steps still
        ' run, so the boxes may keep earlier values.
        On Error Resume Next

        frmSelCliente.ShowDialog()
        ' The chosen customer is read back from Glb_IdCliente, and after CLI_SP_TraerDatosxCliente
        ' runs, the name from Glb_NombreCliente.
        txtCliente.Text = Glb_IdCliente
        CLI_SP_TraerDatosxCliente(Trim(txtCliente.Text))
        txtNombreCliente.Text = Glb_NombreCliente
        cmdRefrescar.Focus()

    End Sub

    Private Sub chk_EnTransito_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnTransito.CheckedChanged

    End Sub

    Private Sub ChkFechas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFechas.CheckedChanged
        ' The date range group is usable only when the box is checked; the same flag tells the
        ' query whether to filter by date.
        If ChkFechas.Checked Then
            gpFechas.Enabled = True
        Else
            gpFechas.Enabled = False
        End If
    End Sub

    Private Sub chkSelect_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelect.CheckedChanged
        SelectAll()
    End Sub

    ''' <summary>
    ''' Sets the selection cell on every row, including rows whose selection cell is ReadOnly, since
    ''' ReadOnly only blocks editing by the user.
    ''' </summary>
    Sub SelectAll()
        For Each row As DataGridViewRow In Grid.Rows
            row.Cells("ColSel").Value = chkSelect.Checked
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds dtMovimientos from the rows whose selection cell is True, adding the movement id of
    ''' each.
    ''' </summary>
    Public Sub CargaMovtos()
        dtMovimientos.Rows.Clear()
        For Each Reg As DataGridViewRow In Grid.Rows
            If Reg.Cells("ColSel").Value = True Then
                dtMovimientos.Rows.Add(Reg.Cells("ColMovimiento").Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends whatever dtMovimientos holds, so CargaMovtos must run first for the list to match the
    ''' current checks. An empty list or a cancel does nothing. A nonzero first result shows an
    ''' error and leaves the grid as it is.
    ''' </summary>
    Private Sub cmdLiberar_Click(sender As Object, e As EventArgs)
        If MsgBox("Estas seguro de Liberar los movimientos seleccionados para su Cobranza ?", MsgBoxStyle.OkCancel, "Entrega de Producto") = MsgBoxResult.Ok Then
            If dtMovimientos.Rows.Count <= 0 Then
                Exit Sub
            End If
            Dim Parametros(4) As String
            Parametros = CLI_SP_LiberarFacturaReparto(dtMovimientos)
            'si regreso 0 todo bien
            If Val(Parametros(0)) <> 0 Then
                MsgBox("No fue posible modificar los registros, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "")
                Exit Sub
            End If
            RellenaGrid()

        End If
    End Sub

    Private Sub CboSucursalConsulta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSucursalConsulta.SelectedIndexChanged
        ' Once loading is done, a branch change refills the seller and driver lists for that
        ' branch, using the branch text.
        If iOpc = 1 Then
            Conexiones.pubRellenarCboVendedores(CboVendedor, True, "", CboSucursalConsulta.Text)
            Conexiones.pubRellenarCboRepartidores(CboRepartidor, True, CboSucursalConsulta.Text)
        End If
    End Sub

    ''' <summary>
    ''' Acts on CurrentRow rather than e.RowIndex, reading its flags first and then branching on the
    ''' clicked column name. Each successful stored-procedure call reloads the grid. Any runtime
    ''' error jumps to the Err label and is shown as a message.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim Movto As String
        Dim Cliente As Boolean
        Dim Transito As String

        Dim iSoloImprime As Boolean
        Dim sEnvDoctoImpreso As Boolean
        Dim sEntregaDocImpreso As Boolean
        Dim iDoctoImpEnviado As Boolean
        Dim iDoctoImpEntregado As Boolean

        On Error GoTo Err

        If Grid.Rows.Count > 0 Then
            Movto = Trim(Grid.CurrentRow.Cells("ColMovimiento").Value)
            Cliente = Grid.CurrentRow.Cells("ColCliente").Value
            Transito = Trim(Grid.CurrentRow.Cells("ColTipo").Value)
            ' The flags are keyed by column, not by their names. COL_E_FAC_ALM gates the receipt
            ' below, COL_R_FAC_ALM stops a second receipt, and COL_E_ALM_FAC stops a second send.
            ' COL_R_ALM_FAC is read but never tested. COLREPARTO (goods on the route) blocks the
            ' receipt.
            iSoloImprime = Grid.CurrentRow.Cells("ColReparto").Value
            iDoctoImpEnviado = Grid.CurrentRow.Cells("Col_E_Fac_Alm").Value
            iDoctoImpEntregado = Grid.CurrentRow.Cells("Col_R_Alm_Fac").Value
            sEntregaDocImpreso = Grid.CurrentRow.Cells("Col_R_Fac_Alm").Value
            sEnvDoctoImpreso = Grid.CurrentRow.Cells("Col_E_Alm_Fac").Value

            ' Clicks on the customer column are acted on only for rows typed CLIENTE; route rows
            ' ignore them.
            If Grid.Columns(e.ColumnIndex).Name.ToUpper = "COLCLIENTE" Then

                If Transito = "CLIENTE" Then

                    ' Unmarking a delivered invoice needs supervisor approval under
                    ' DESMARCAR_FACT_REPARTO. If it is refused, the cell is put back to True; once
                    ' approved, the unmark is saved and the grid reloaded.
                    If Cliente Then
                        If MsgBox("La Factura " & Movto & " del Cliente " & Grid.CurrentRow.Cells("ColNomCliente").Value & " ha sido marcada como entregada , deseas desmarcarla ?", MsgBoxStyle.OkCancel, "Desmarcar Registro") = MsgBoxResult.Ok Then
                            ' The permission name goes to the supervisor dialog through its text
                            ' box; after the dialog closes, the global Supervisor equal to "SI"
                            ' means approved.
                            frmSupervisor.txtPermisoAutorizacion.Text = "DESMARCAR_FACT_REPARTO"
                            frmSupervisor.ShowDialog()
                            If Supervisor <> "SI" Then
                                MsgBox("No Tienes Permiso de Realizar Esta Operacion (Reimpresion de Pedido De Cotizacion de Servicio) ", MsgBoxStyle.Critical, "Permiso Denegado")
                                Grid.CurrentRow.Cells("ColCliente").Value = True
                                Exit Sub
                            Else
                                Dim aParamDesmarca(1) As String
                                aParamDesmarca(0) = Movto
                                ' The same procedure sets delivery with 1 and clears it with 0;
                                ' here 0 undoes the mark for this movement.
                                aParamDesmarca(1) = 0
                                If Val(ALM_SP_EntregaFacturaCliente(aParamDesmarca)(0)) <> 0 Then
                                    MsgBox("No fue posible  Actualizar el registro, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "")
                                    Exit Sub
                                End If
                                Grid.CurrentRow.Cells("ColCliente").Value = False
                                RellenaGrid()
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    End If
                    If MsgBox("Estas seguro de haber entregado la mercancia al Cliente " & Grid.CurrentRow.Cells("ColNomCliente").Value & "?", MsgBoxStyle.OkCancel, "Entrega de Producto") = MsgBoxResult.Ok Then
                        If Cliente Then
                            MsgBox("No es posible cambiar el estatus una vez entregado al Cliente ,solicite apoyo al personal de Facturacion", MsgBoxStyle.Information, "Factura Entregada a Cliente")
                            Exit Sub
                        Else
                            ' Not yet delivered: the movement is sent with flag 1 to mark it
                            ' delivered. On a first result of 0 the grid is reloaded; otherwise an
                            ' error is shown and nothing is refreshed.
                            Dim aParam(1) As String
                            aParam(0) = Movto
                            aParam(1) = 1

                            Dim Parametros(4) As String
                            Parametros = ALM_SP_EntregaFacturaCliente(aParam)
                            'si regreso 0 todo bien
                            If Val(Parametros(0)) <> 0 Then
                                MsgBox("No fue posible  Actualizar el registro, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "")
                                Exit Sub
                            End If
                            RellenaGrid()
                        End If

                    End If
                End If
            End If

            ' The printed document can be received only after it was sent. A second receipt does
            ' nothing, and no change is allowed once the goods are on the route or delivered.
            If Grid.Columns(e.ColumnIndex).Name.ToUpper = "COL_R_FAC_ALM" Then
                If Not iDoctoImpEnviado Then
                    MsgBox("No es posible Recibir el documento impreso , si aun no se Entrega", MsgBoxStyle.Information, "Recepcion de Documento Impreso")
                    Exit Sub
                End If
                If sEntregaDocImpreso = True Then
                    Exit Sub
                Else
                    If MsgBox("Se marcara el registro " & Movto & " como recibido el documento impreso por el Almacenista, Deseas continuar ?", MsgBoxStyle.OkCancel, "Recepcion de Documento Impreso") = MsgBoxResult.Ok Then
                        If iSoloImprime Then
                            MsgBox("No es posible cambiar el estatus de entrega de documento impreso , una vez en Reparto la mercancia", MsgBoxStyle.Information, "Recepcion de Documento Impreso")
                            Exit Sub
                        End If
                        If Cliente Then
                            MsgBox("No es posible cambiar el estatus de entrega de documento impreso, una vez Entregada la mercancia", MsgBoxStyle.Information, "Recepcion de Documento Impreso")
                            Exit Sub
                        End If

                        ' Second element 2 is what sets this receipt call apart from the send call
                        ' below, which passes 3; the third element 1 sets the mark.
                        Dim aParam(2) As String
                        aParam(0) = Movto
                        aParam(1) = 2
                        aParam(2) = 1

                        Dim Parametros(4) As String
                        Parametros = ALM_SP_Registra_Rel_Doc_Fact_Alm(aParam)
                        'si regreso 0 todo bien
                        If Val(Parametros(0)) <> 0 Then
                            MsgBox("No fue posible  Actualizar el registro, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "")
                            Exit Sub
                        End If
                        RellenaGrid()
                    End If
                End If
            End If
            ' Sending the printed document back is allowed only once the goods are marked
            ' delivered to the customer. The call then goes to the same procedure as the receipt,
            ' with code 3.
            If Grid.Columns(e.ColumnIndex).Name.ToUpper = "COL_E_ALM_FAC" Then
                If sEnvDoctoImpreso Then
                    Exit Sub
                Else
                    If Not Cliente Then
                        MsgBox("No es posible cambiar el estatus de recepcion de documento impreso, si aun no se entrega la mercancia al cliente", MsgBoxStyle.Information, "Envio de Documento Impreso")
                        Exit Sub
                    Else
                        If MsgBox("Se marcara el registro " & Movto & " como enviado el documento impreso por el Almacenista , Deseas continuar ?", MsgBoxStyle.OkCancel, "Envio de Documento Impreso") = MsgBoxResult.Ok Then
                            Dim aParam(2) As String
                            aParam(0) = Movto
                            aParam(1) = 3
                            aParam(2) = 1

                            Dim Parametros(4) As String
                            Parametros = ALM_SP_Registra_Rel_Doc_Fact_Alm(aParam)
                            'si regreso 0 todo bien
                            If Val(Parametros(0)) <> 0 Then
                                MsgBox("No fue posible  Actualizar el registro, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "")
                                Exit Sub
                            End If
                            RellenaGrid()
                        End If
                    End If
                End If
            End If
        End If

        ' Keeps the normal path from falling into the error handler below.
        Exit Sub
Err:
        MsgBox(Err.Description, vbExclamation, "Error al Editar el Registro")
    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub chk_RptImp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_RptImp.CheckedChanged
        ' The document-handoff group, which includes the report date, is usable only while this
        ' box is checked; the same flag is passed to the grid query as 1 or 0.
        If chk_RptImp.Checked Then
            gpRelDoc.Enabled = True
        Else
            gpRelDoc.Enabled = False
        End If
    End Sub

    Private Sub btn_ImpDocAlmFac_Click(sender As Object, e As EventArgs) Handles btn_ImpDocAlmFac.Click

        ' The report is offered only while the handoff option is checked, and it runs only after
        ' the user answers Yes for the date shown.
        If chk_RptImp.Checked Then
            If MsgBox("Deseas Imprimir la Relacion de Entrega de Documentos del dia : " & Pub_Muestra_Fecha(dpFecha.Value, 0), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte") = MsgBoxResult.Yes Then
                GeneraReporte()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True once the report window is shown. It returns False when the day has no rows or
    ''' when any error occurs. The branch filter uses the same rules as RellenaGrid, and only the
    ''' date in dpFecha is used.
    ''' </summary>
    Private Function GeneraReporte() As Boolean
        On Error GoTo Err
        Dim ARchivodelcristal As String
        Dim Forma As FrmReporte


        If Trim(UCase(CboSucursalConsulta.Text)) = "TODOS" Or Trim(UCase(CboSucursalConsulta.Text)) = "TODAS" Or Trim(UCase(CboSucursalConsulta.Text)) = "0" Then
            sSucursal = ""
        Else
            sSucursal = CboSucursalConsulta.Text
        End If

        dtRel_Doc_Alm_Fac1.Clear()

        dtRel_Doc_Alm_Fac1.Load(ALM_SP_Imprime_Rel_Doc_Alm_Fact(sSucursal, dpFecha.Value.Year, dpFecha.Value.Month, dpFecha.Value.Day))

        If dtRel_Doc_Alm_Fac1.Rows.Count <= 0 Then
            MsgBox("No se encontro informacion para generar el reporte ", MsgBoxStyle.Information, "Generar Reporte")
            Return False
        End If

        Forma = New FrmReporte
        ' The file name depends on the prefix: a prefix "A" loads Rel_Doc_Alm_Fac_A.rpt from the
        ' module folder under GlbRutaAccesoReportes.
        ARchivodelcristal = "Rel_Doc_Alm_Fac_" & Glb_Prefijo_Reporte & ".rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & ARchivodelcristal)
        ' The company name is passed as a quoted formula string with single quotes doubled, so
        ' AB'C becomes 'AB''C' and does not break the formula.
        Reporte.DataDefinition.FormulaFields("NomEmpresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
        Reporte.SetDataSource(dtRel_Doc_Alm_Fac1)
        Forma.Visor.ReportSource = (Reporte)
        ' The viewer opens maximized and non-modal, so this form stays usable while the report is
        ' open.
        Forma.WindowState = FormWindowState.Maximized
        Forma.Show()
        GeneraReporte = True
        Me.Cursor = Cursors.Default
        Exit Function

Err:
        Me.Cursor = Cursors.Default
        GeneraReporte = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporte)")
        Exit Function
    End Function

End Class
