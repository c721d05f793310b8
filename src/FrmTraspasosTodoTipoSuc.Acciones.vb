' Handles the action buttons and grid clicks of a branch-transfer list form with three grids
' (requests, sent, received) of inventory movements. New, modify and consult each reset the
' FrmTraspasosDet default instance, store an action code in glb_iAccionTraspasos and preload the
' selected movement before opening it modally. Modify, delete and request first look up the
' movement's status with DameValorMovtoAlmacen and go on only when it is CAPTURA. That status is
' kept in the shared EstatusMovimientoInv, which Solicitar checks again, so it must be set before
' Solicitar is called. GenerarReporte takes the movement from the grid of the selected tab, fills
' the Crystal report's header formula fields from one query and its detail rows from
' GeneraReporteMovtoAlmacen, and RellenaGrid reloads the list after a delete or request.
Partial Public Class FrmTraspasosTodoTipoSuc
    Inherits System.Windows.Forms.Form

    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            ' The wait cursor stays on while Exporta_a_Excel copies the Grid contents; declining
            ' the question leaves the form untouched.
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' Action code 1 marks a new request; modify, consult and delete put 2, 3 and 4 in the same
        ' shared variable before acting.
        glb_iAccionTraspasos = 1
        ' Disposing the default instance makes the next reference to FrmTraspasosDet build a fresh
        ' form, so no values from an earlier use carry over; every setting below goes to that new
        ' instance.
        FrmTraspasosDet.Dispose()
        FrmTraspasosDet.chkTodas.Checked = True
        ' Every detail dialog opened from this form is preset to the SOLTRA request type, the same
        ' type delete insists on.
        FrmTraspasosDet.txtTipo.Text = "SOLTRA"
        ' Accept and cancel are shown and the return button hidden because the dialog opens for
        ' editing; consult does the opposite.
        FrmTraspasosDet.CmdAceptar.Visible = True
        FrmTraspasosDet.CmdCancela.Visible = True
        FrmTraspasosDet.cmdRegresar.Visible = False
        FrmTraspasosDet.ShowDialog()

    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click

        ' An empty grid has no current cell, so the handler stops before reading any cell.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        glb_iAccionTraspasos = 2
        ' Movement, origin and destination come from the row of the current cell and are kept in
        ' shared variables, then copied into the dialog below.
        MovimientoInv = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        sOrigen = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursalori").Value.ToString
        sDestino = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursaldes").Value.ToString
        'Se Conserva Hasta obtener un Journal Valido
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, sOrigen, MovimientoInv, "Estatus")

        ' Only movements still in CAPTURA can be edited; the value is trimmed and upper-cased
        ' first, so " captura " also passes.
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) + " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        FrmTraspasosDet.Dispose()
        FrmTraspasosDet.chkTodas.Checked = True
        FrmTraspasosDet.txtTipo.Text = "SOLTRA"
        FrmTraspasosDet.CmdAceptar.Visible = True
        FrmTraspasosDet.CmdCancela.Visible = True
        FrmTraspasosDet.cmdRegresar.Visible = False
        ' Preloading movement and branches makes the dialog open on the existing transfer instead
        ' of a blank one.
        FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
        FrmTraspasosDet.txtSucOrigen.Text = sOrigen
        FrmTraspasosDet.txtSucDestino.Text = sDestino
        FrmTraspasosDet.ShowDialog()

    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        ' Consult makes no status check, so a movement in any state can be viewed.
        glb_iAccionTraspasos = 3
        MovimientoInv = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        sOrigen = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursalori").Value.ToString
        sDestino = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursaldes").Value.ToString

        FrmTraspasosDet.Dispose()
        FrmTraspasosDet.chkTodas.Checked = True
        FrmTraspasosDet.txtTipo.Text = "SOLTRA"
        ' Consult opens read-only: accept and cancel are hidden and only the return button is
        ' left.
        FrmTraspasosDet.CmdAceptar.Visible = False
        FrmTraspasosDet.CmdCancela.Visible = False
        FrmTraspasosDet.cmdRegresar.Visible = True
        FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
        FrmTraspasosDet.txtSucOrigen.Text = sOrigen
        FrmTraspasosDet.txtSucDestino.Text = sDestino
        FrmTraspasosDet.ShowDialog()

    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        glb_iAccionTraspasos = 4

        'ESTABLECE MANEJO DE ERRORES
        On Error GoTo Err_Renamed

        ' From the On Error line on, any runtime error jumps to Err_Renamed, which shows its
        ' description instead of letting it propagate.
        Dim iRow As Integer
        iRow = Grid.CurrentRow.Index

        If iRow < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        Dim sMovimiento As String
        Dim sSucursal As String
        sMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        sSucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursalOri").Value.ToString

        Dim sTipoMovtoInv As String
        ' The type is read from the same row; only SOLTRA rows go on, and any other type leaves
        ' without a message.
        sTipoMovtoInv = Grid.Rows(iRow).Cells("ColTipoMovimiento").Value
        ' The status lookup here uses Glb_Id_Empresa, while modify passes the company selected in
        ' MdiPrincipal.
        EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sSucursal, sMovimiento, "Estatus")

        If UCase(Trim(sTipoMovtoInv)) <> "SOLTRA" Then Exit Sub

        ' The confirmation comes before the status check, so a movement that is not in CAPTURA is
        ' rejected only after the user answers yes.
        If MsgBox("Deseas Elmiminar  el Movimiento : " & Trim(sTipoMovtoInv.ToUpper) & "-" & Trim(sMovimiento) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If

        'Valida Status del Movimiento
        If EstatusMovimientoInv.Trim.ToUpper <> "CAPTURA" Then
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            Exit Sub
        End If

        'Procede a Eliminar
        If SP_EliminarMovtoInvent(Glb_Id_Empresa, sSucursal.Trim, sMovimiento.Trim) Then
            ' A successful delete refills the grid so the removed movement disappears; a False
            ' result shows nothing.
            MsgBox("El Movimiento se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
            Call RellenaGrid()
        End If

        ' Leaving here keeps the normal path from falling into the error message below.
        Exit Sub

Err_Renamed:
        ' Reached only through On Error; shows the runtime error text under the delete title.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Movimiento )")

    End Sub

    Private Sub BtnSolicitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSolicitar.Click

        Dim iRow As Integer
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        ' The type is read by CurrentRow's index while movement and branch use CurrentCell's row;
        ' both point to the same selected row.
        iRow = Grid.CurrentRow.Index

        Dim sMovimiento As String
        Dim sSucursal As String

        sMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        sSucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursalOri").Value.ToString

        Dim sTipoMovtoInv As String
        sTipoMovtoInv = Grid.Rows(iRow).Cells("ColTipoMovimiento").Value
        ' The status is stored in the shared EstatusMovimientoInv, which Solicitar reads again
        ' after its own confirmation.
        EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sSucursal, sMovimiento, "Estatus")

        'Valida Estatus del Movimiento
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            Exit Sub
        End If

        ' No type check is made here, unlike delete, so any CAPTURA row can be requested.
        Solicitar(sTipoMovtoInv, sMovimiento, sSucursal)

    End Sub

    ''' <summary>
    ''' Does not query the status itself: it relies on EstatusMovimientoInv having already been set
    ''' for this movement, as BtnSolicitar_Click does, so any other caller must set it first.
    ''' </summary>
    Public Sub Solicitar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        'Solicita Traspaso
        If MsgBox("Deseas Solicitar  el Traspaso : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & "a la Sucursal " & sId_Sucursal & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If

        'Valida Status del Movimiento
        If EstatusMovimientoInv.Trim.ToUpper <> "CAPTURA" Then
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            Exit Sub
        End If

        'Procede a Solicitar
        If ALM_SP_Solicitar_Traspaso(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) Then
            ' The request goes out under the company chosen in MdiPrincipal; a True result
            ' refreshes the grid, a False one is silent.
            MsgBox("El Traspaso se ha Solicitado satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
            Call RellenaGrid()
        End If

    End Sub

    Private Sub CmdReporteResumido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporteResumido.Click
        Call GenerarReporte()
    End Sub

    Public Sub GenerarReporte()

        'REALIZA LA RE-IMPRESION DEL TRASPASO

        Dim sMovimiento As String
        Dim sTipoMovimiento As String
        Dim RowActiva As Integer
        Dim sql As String
        Dim tabActivo As String
        ' The selected tab's name decides which grid supplies the movement, and each grid has its
        ' own column names.
        tabActivo = SSTab.SelectedTab.Name

        Select Case tabActivo
            Case "TabSolicitudes"

                If Grid.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
                    Exit Sub
                End If
                RowActiva = Grid.CurrentRow.Index

                sMovimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
                ' Requests read the type from ColTipoMovimiento; the sent grid uses
                ' ColETipoMovimiento.
                sTipoMovimiento = Grid.Rows(RowActiva).Cells("ColTipoMovimiento").Value

            Case "TabEnviados"

                If GridEnviados.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
                    Exit Sub
                End If
                RowActiva = GridEnviados.CurrentRow.Index

                sMovimiento = GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColEMovimiento").Value.ToString
                sTipoMovimiento = GridEnviados.Rows(RowActiva).Cells("ColETipoMovimiento").Value

            Case "TabRecibidos"

                If GridRecibidos.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
                    Exit Sub
                End If
                RowActiva = GridRecibidos.CurrentRow.Index

                sMovimiento = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString
                ' On the received grid the type comes from ColES, and only TRAREC rows are
                ' printed; any other value ends without a message.
                sTipoMovimiento = GridRecibidos.Rows(RowActiva).Cells("ColES").Value

                If sTipoMovimiento <> "TRAREC" Then Exit Sub

        End Select

        ' The file name carries the global prefix, e.g. prefix X gives rptTraspasos_X.rpt, loaded
        ' from the GlbRutaAccesoReportes\Glb_Modulo folder.
        NombreReporteCrystal = "rptTraspasos_" + Glb_Prefijo_Reporte + ".rpt"
        If MsgBox("Deseas Imprimir El Reporte del " + UCase(sTipoMovimiento) + " " + Trim(sMovimiento), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Impresion de Reporte ") = MsgBoxResult.Yes Then

            Dim mostrar_reporte As New FrmReporte

            Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
            ' DatosEmpresa runs before the header fields that read the company globals.
            DatosEmpresa(Glb_Id_Empresa)

            ' Formula text must be a quoted Crystal string literal, so values are wrapped in
            ' single quotes and inner apostrophes doubled: O'Neil becomes 'O''Neil'.
            Reporte.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields.Item("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields.Item("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
            ' RFC and phone are quoted without doubling apostrophes.
            Reporte.DataDefinition.FormulaFields.Item("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
            Reporte.DataDefinition.FormulaFields.Item("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"

            sql = EstableceSqlReporteMovtosAlmacen(Trim(sMovimiento), sTipoMovimiento)
            ' Header data comes from a separate query on the shared connection; the reader is
            ' closed in Finally so the connection is free again for the detail query below.
            Dim lector As SqlClient.SqlDataReader = New SqlClient.SqlCommand(sql, Glb_cnnServer).ExecuteReader
            Try
            If lector.HasRows Then
                ' Each row overwrites the same formula fields, so if the query returns several
                ' rows the last one's values are printed.
                While lector.Read
                    Reporte.DataDefinition.FormulaFields.Item("TipoMovto").Text = "'" & Trim(lector("TipoMovimiento")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("Movimiento").Text = "'" & Trim(sMovimiento) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("FolioMovto").Text = "'" & Trim(lector("FolioAlmacen")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("FechaMovto").Text = "'" & Format(lector("Fecha"), "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields.Item("Estatus").Text = "'" & Trim(lector("Estatus")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("DoctoOrigen").Text = "'" & Trim(lector("DoctoRef")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("FolioDoctoOrigen").Text = "'" & Trim(lector("FolioDoctoRef")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("FechaDoctoOrigen").Text = "'" & Trim(lector("FechaDoctoOrigen")) & "'"
                    Reporte.DataDefinition.FormulaFields.Item("Comentarios").Text = "'" & Replace(Trim(lector("Comentarios")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields.Item("ConceptoMovto").Text = "'" & Replace(Trim(lector("Concepto")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields.Item("id_Usuario").Text = "'" & Trim(lector("id_Usuario")) & "'"

                    ' Requests and sent transfers show origin then destination; the else branch,
                    ' used for received transfers, swaps them so the receiving branch comes first.
                    If sTipoMovimiento.Trim.ToUpper = "SOLTRA" Then
                        Reporte.DataDefinition.FormulaFields.Item("txtFirma").Text = "'Solicitud Mercancia'"
                        Reporte.DataDefinition.FormulaFields.Item("txtPiePag").Text = "'SOLICITUD DE TRASPASO'"
                        Reporte.DataDefinition.FormulaFields.Item("Sucursal").Text = "'" & Trim(lector("SucOrigen")) & "'"
                        Reporte.DataDefinition.FormulaFields.Item("Sucursal1").Text = "'" & Trim(lector("SucDestino")) & "'"

                    ElseIf sTipoMovimiento.Trim.ToUpper = "TRAENV" Then

                        Reporte.DataDefinition.FormulaFields.Item("txtFirma").Text = "'Entrega Mercancia'"
                        Reporte.DataDefinition.FormulaFields.Item("txtPiePag").Text = "'TRASPASO ENVIADO'"
                        Reporte.DataDefinition.FormulaFields.Item("Sucursal").Text = "'" & Trim(lector("SucOrigen")) & "'"
                        Reporte.DataDefinition.FormulaFields.Item("Sucursal1").Text = "'" & Trim(lector("SucDestino")) & "'"

                    Else

                        Reporte.DataDefinition.FormulaFields.Item("txtFirma").Text = "'Recibe Mercancia'"
                        Reporte.DataDefinition.FormulaFields.Item("txtPiePag").Text = "'TRASPASO RECIBIDO'"

                        Reporte.DataDefinition.FormulaFields.Item("Sucursal").Text = "'" & Trim(lector("SucDestino")) & "'"
                        Reporte.DataDefinition.FormulaFields.Item("Sucursal1").Text = "'" & Trim(lector("SucOrigen")) & "'"

                    End If
                End While

            End If
            Finally
                lector.Close()
            End Try
            lector = Nothing

            ' Detail lines come from GeneraReporteMovtoAlmacen, which hands back an emptied table
            ' on error, so the report still opens.
            DtMovtoAlmacen = CType(GeneraReporteMovtoAlmacen(Glb_Id_Empresa, Trim(sMovimiento)), dsAlmacen.RptMovtosAlmacenDataTable)
            Reporte.SetDataSource(DtMovtoAlmacen)
            mostrar_reporte.Visor.ReportSource = Reporte
            mostrar_reporte.WindowState = FormWindowState.Maximized
            ' Show is non-modal, so the viewer stays open after this method returns.
            mostrar_reporte.Show()

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds the report's detail table from EstableceSqlReporteMovtosAlmacenDetalle, one table row
    ''' per reader row, looked up by movement; on any error it shows the message and returns the
    ''' table emptied.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable
        On Error GoTo Err_Renamed

        GeneraReporteMovtoAlmacen = Nothing

        Dim sql As String
        sql = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))

        Dim DtMovtoAlmacen As dsAlmacen.RptMovtosAlmacenDataTable
        Dim iRow As DataRow

        DtMovtoAlmacen = Nothing
        DtMovtoAlmacen = New dsAlmacen.RptMovtosAlmacenDataTable

        Dim lector As SqlClient.SqlDataReader = New SqlClient.SqlCommand(sql, Glb_cnnServer).ExecuteReader
        DtMovtoAlmacen.Rows.Clear()

        If lector.HasRows Then
            While lector.Read

                iRow = DtMovtoAlmacen.NewRow
                iRow("renglon") = Trim(lector("renglon"))
                iRow("TipoMovto") = Trim(lector("Tipo"))
                iRow("Movimiento") = Trim(lector("Movimiento"))
                iRow("Articulo") = Trim(lector("Articulo"))
                iRow("Division") = Trim(lector("Division"))
                iRow("Depto") = Trim(lector("Depto"))
                iRow("Familia") = Trim(lector("Familia"))
                iRow("UnidadVta") = Trim(lector("UnidadVta"))
                iRow("Descripcion") = Trim(lector("nombre"))

                ' Quantity is stored as text with two decimals, e.g. 3.5 becomes 3.50, with the
                ' locale's separators.
                iRow("Pedida") = FormatNumber(lector("Cantidad"), 2)
                ' Cost, totals, discount and tax columns are set to zero, so the printed transfer
                ' carries quantities only.
                iRow("Costo") = 0
                iRow("SubTotal") = 0
                iRow("Descuento") = 0
                iRow("ImpIva") = 0
                iRow("Importe") = 0
                iRow("Iva") = 0
                iRow("PorcDescuento") = 0

                DtMovtoAlmacen.Rows.Add(iRow)
            End While

        End If

        lector.Close()
        lector = Nothing

        Return DtMovtoAlmacen

Err_Renamed:
        ' On error the reader is closed if it was opened, rows added so far are dropped, and the
        ' table is returned instead of Nothing.
        If lector IsNot Nothing Then lector.Close()
        lector = Nothing
        DtMovtoAlmacen.Rows.Clear()

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteMovtoAlmacen ) ")
        Return DtMovtoAlmacen

    End Function

    Public Function SqlReportes(ByVal iOpt As Integer, ByVal sCveDocumento As String) As String
        SqlReportes = ""

    End Function

    Private Sub Grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

        Dim iRow As Integer
        iRow = e.RowIndex
        ' A row index below zero means the header was clicked, so nothing happens.
        If iRow < 0 Then Exit Sub

        ' Only the two accounting entry columns react; the clicked column decides which one is
        ' read.
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then

            Dim sPoliza As String

            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If

            ' A blank cell means no entry exists, so no viewer opens.
            If Trim(sPoliza) = "" Then Exit Sub

            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = sPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            ' The viewer opens modally in CONSULTA mode for the current company; after it closes,
            ' the default instance is set to Nothing so the next click builds a fresh one.
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Works like Grid_CellContentClick for the sent grid, reading its ColEPoliza and ColECPoliza
    ''' columns instead.
    ''' </summary>
    Private Sub GridEnviados_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridEnviados.CellContentClick

        Dim iRow As Integer
        iRow = e.RowIndex
        If iRow < 0 Then Exit Sub

        If GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLEPOLIZA" Or GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLECPOLIZA" Then

            Dim sPoliza As String

            If GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLEPOLIZA" Then
                sPoliza = Trim(GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColEPoliza").Value.ToString)
            Else
                sPoliza = Trim(GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColECPoliza").Value.ToString)
            End If

            If Trim(sPoliza) = "" Then Exit Sub

            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = sPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing

        End If

    End Sub

End Class
