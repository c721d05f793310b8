' Runs the actions of a stock-transfer screen with three grid tabs (requests, sent, received). The
' new, modify and consult buttons set glb_iAccionTraspasos to 1, 2 or 3, load MovimientoInv,
' sOrigen and sDestino from the selected row, and open FrmTraspasosDet in a matching button
' layout; delete sets it to 4. Modify, delete and request read the movement's status through
' DameValorMovtoAlmacen into EstatusMovimientoInv and proceed only when it is "CAPTURA". Solicitar
' re-checks that variable instead of querying it again, so a caller must set it first.
' GenerarReporte fills Crystal Reports formula fields from a header query and binds the detail
' rows built by GeneraReporteMovtoAlmacen. Cell clicks open an accounting voucher viewer or write
' a row's XML to a file.
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class FrmTraspasos
    Inherits Form

    ''' <summary>
    ''' Labels the sent grid's XML column: "Ver" when the row has XML in ColXMLTraslado, "....."
    ''' when it is empty. GridEnviados_CellContentClick acts only on the "Ver" text, so rows must be
    ''' labelled here before that click can open anything. Each ColXMLTraslado cell is read through
    ''' Value.ToString, so it must hold a value.
    ''' </summary>
    Public Sub Formatearboton()
        For Each elemento As DataGridViewRow In GridEnviados.Rows
            If elemento.Cells("ColXMLTraslado").Value.ToString = "" Then
                elemento.Cells("ColCFDI_XML").Value = "....."
            Else
                elemento.Cells("ColCFDI_XML").Value = "Ver"
            End If
        Next
    End Sub

    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Only the requests grid (Grid) is exported, whichever tab is showing.
            Exporta_a_Excel(Me.Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Action codes used in this class: 1 new, 2 modify, 3 consult, 4 delete.
        glb_iAccionTraspasos = 1
        ' Disposing the default instance makes the next FrmTraspasosDet access build a fresh form,
        ' so the settings below start from a new dialog and not from one left over from an earlier
        ' use.
        FrmTraspasosDet.Dispose()
        FrmTraspasosDet.txtTipo.Text = "SOLTRA"
        ' Edit layout: accept and cancel are shown and the return button is hidden.
        ' cmdConsultar_Click uses the reverse layout for read-only viewing.
        FrmTraspasosDet.CmdAceptar.Visible = True
        FrmTraspasosDet.CmdCancela.Visible = True
        FrmTraspasosDet.cmdRegresar.Visible = False
        FrmTraspasosDet.ShowDialog()
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click
        ' Both an empty grid and a missing current cell stop here, because the row lookups below
        ' go through CurrentCell.RowIndex.
        If Grid.Rows.Count < 1 OrElse Grid.CurrentCell Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        glb_iAccionTraspasos = 2
        MovimientoInv = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString()
        sOrigen = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColSucursalori").Value.ToString()
        sDestino = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColSucursaldes").Value.ToString
        ' The company here comes from the MDI combo's text, while cmdEliminar_Click and
        ' BtnSolicitar_Click pass Glb_Id_Empresa.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, sOrigen, MovimientoInv, "Estatus")
        ' The status is trimmed and upper-cased before comparing, so " captura " counts as
        ' CAPTURA.
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        FrmTraspasosDet.Dispose()
        FrmTraspasosDet.txtTipo.Text = "SOLTRA"
        FrmTraspasosDet.CmdAceptar.Visible = True
        FrmTraspasosDet.CmdCancela.Visible = True
        FrmTraspasosDet.cmdRegresar.Visible = False
        FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
        FrmTraspasosDet.txtSucOrigen.Text = sOrigen
        FrmTraspasosDet.txtSucDestino.Text = sDestino
        FrmTraspasosDet.ShowDialog()
    End Sub

    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click
        ' Only an empty grid is rejected here; CurrentCell is then used without a check.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        Else
            glb_iAccionTraspasos = 3
            MovimientoInv = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
            sOrigen = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColSucursalori").Value.ToString()
            sDestino = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells("ColSucursaldes").Value.ToString()
            FrmTraspasosDet.Dispose()
            FrmTraspasosDet.txtTipo.Text = "SOLTRA"
            FrmTraspasosDet.CmdAceptar.Visible = False
            FrmTraspasosDet.CmdCancela.Visible = False
            FrmTraspasosDet.cmdRegresar.Visible = True
            FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
            FrmTraspasosDet.txtSucOrigen.Text = sOrigen
            FrmTraspasosDet.txtSucDestino.Text = sDestino
            FrmTraspasosDet.ShowDialog()
        End If
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        glb_iAccionTraspasos = 4
        ' From here on, any runtime error jumps to Err_Eliminar and is shown as a message box.
        ' This includes Grid.CurrentRow being Nothing when .Index is read.
        On Error GoTo Err_Eliminar
        Dim iRenglon As Integer
        iRenglon = Grid.CurrentRow.Index
        If iRenglon < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Dim sTipo As String
        Dim sMovto As String
        sMovto = Me.Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        sOrigen = Me.Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColSucursalOri").Value.ToString
        sTipo = Grid.Rows(iRenglon).Cells("ColTipoMovimiento").Value
        EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, sMovto, "Estatus")
        ' Only SOLTRA rows can be deleted; other movement types leave the method without any
        ' message.
        If Trim(UCase(sTipo)) = "SOLTRA" Then
            If MsgBox("Deseas Elmiminar  el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The status test comes after the confirmation, so the user confirms first and may
            ' then be told the movement cannot be deleted.
            If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                ' The grid is reloaded only when the delete routine returns True.
                If SP_EliminarMovtoInvent(Glb_Id_Empresa, sOrigen.Trim, sMovto.Trim) = True Then
                    MsgBox("El Movimiento se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                    RellenaGrid()
                End If
            Else
                MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            End If
        End If
        ' Stops the normal path from falling through into the error handler below.
        Exit Sub
Err_Eliminar:
        MsgBox(Err.Description, vbOKOnly, "Error ( Eliminar Movimiento )")
    End Sub

    Private Sub BtnSolicitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSolicitar.Click
        ' Evaluates to -1 when no row is current. sTipo is then read by this index, while the
        ' movement and branch are read through CurrentCell.
        Dim iRenglon As Integer = If(Grid.CurrentRow Is Nothing, -1, Grid.CurrentRow.Index)
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Dim sTipo As String
        Dim sMovto As String
        Dim sSucursal As String
        sMovto = Me.Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        sSucursal = Me.Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColSucursalOri").Value.ToString
        sTipo = Grid.Rows(iRenglon).Cells("ColTipoMovimiento").Value
        ' Sets the shared status that Solicitar checks again after asking for confirmation.
        EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sSucursal, sMovto, "Estatus")
        ' Submission goes ahead only when the status is "CAPTURA", compared trimmed and
        ' upper-cased.
        If UCase(Trim(EstatusMovimientoInv)) = "CAPTURA" Then
            Solicitar(sTipo, sMovto, sSucursal)
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then sends the request through ALM_SP_Solicitar_Traspaso and
    ''' refreshes the grid when it returns True. The movement is not looked up again: it goes ahead
    ''' on EstatusMovimientoInv as the caller last set it.
    ''' </summary>
    Public Sub Solicitar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)
        If MsgBox("Deseas Solicitar  el Traspaso : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & "a la Sucursal " & sId_Sucursal & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If
        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            ' The company is taken from the MDI combo's text, not from Glb_Id_Empresa.
            If ALM_SP_Solicitar_Traspaso(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) = True Then
                MsgBox("El Traspaso se ha Solicitado satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If
    End Sub

    Private Sub CmdReporteResumido_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub

    ''' <summary>
    ''' Chooses the grid and column names from the selected tab and takes the movement number and
    ''' type from the current row. It then loads the report file, sets the company and header
    ''' formula fields, and binds the detail table. If the tab name matches none of the cases,
    ''' sMovto and sTipo stay empty and the print prompt still appears.
    ''' </summary>
    Public Sub GenerarReporte()
        Dim sMovto As String = ""
        Dim sTipo As String = ""
        Dim iRenglon As Integer
        Select Case SSTab.SelectedTab.Name
            Case "TabSolicitudes"
                iRenglon = If(Grid.CurrentRow Is Nothing, -1, Grid.CurrentRow.Index)
                If Grid.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
                    Exit Sub
                Else
                    sMovto = Me.Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
                    sTipo = Grid.Rows(iRenglon).Cells("ColTipoMovimiento").Value
                End If
            ' The sent tab uses its own column names (ColEMovimiento, ColETipoMovimiento).
            Case "TabEnviados"
                iRenglon = If(GridEnviados.CurrentRow Is Nothing, -1, GridEnviados.CurrentRow.Index)
                If GridEnviados.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
                    Exit Sub
                Else
                    sMovto = Me.GridEnviados.Rows.Item(Me.GridEnviados.CurrentCell.RowIndex).Cells("ColEMovimiento").Value.ToString
                    sTipo = GridEnviados.Rows(iRenglon).Cells("ColETipoMovimiento").Value
                End If
            Case "TabRecibidos"
                iRenglon = If(GridRecibidos.CurrentRow Is Nothing, -1, GridRecibidos.CurrentRow.Index)
                If GridRecibidos.Rows.Count < 1 Then
                    MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
                    Exit Sub
                Else
                    sMovto = Me.GridRecibidos.Rows.Item(Me.GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString
                    ' On the received tab the type comes from ColES, and only TRAREC rows are
                    ' printed; any other value leaves without a message.
                    sTipo = GridRecibidos.Rows(iRenglon).Cells("ColES").Value
                    If sTipo <> "TRAREC" Then
                        Exit Sub
                    End If
                End If
        End Select
        ' For example, with Glb_Prefijo_Reporte "A" the file is rptTraspasos_A.rpt, loaded from
        ' GlbRutaAccesoReportes\Glb_Modulo\.
        NombreReporteCrystal = "rptTraspasos_" & Glb_Prefijo_Reporte & ".rpt"
        If MsgBox("Deseas Imprimir El Reporte del " & UCase(sTipo) & " " & Trim(sMovto), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Impresion de Reporte ") = MsgBoxResult.Yes Then
            Dim vistaPrevia As New FrmReporte
            Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
            ' DatosEmpresa runs before the Glb_ company values are read into formula fields below,
            ' so this order must stay.
            DatosEmpresa(Glb_Id_Empresa)
            ' Formula field text is a Crystal string literal in single quotes, so embedded quotes
            ' are doubled: O'Brien becomes 'O''Brien'. The RFC and telephone fields below are not
            ' escaped this way.
            Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
            Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"
            Dim sSQL_Cab As String
            Dim paSQLCab As SqlCommand
            Dim drSQLCab As SqlDataReader
            ' The header query is built from the trimmed movement and its type, and runs on the
            ' connection returned by Glb_cnnServer().
            sSQL_Cab = EstableceSqlReporteMovtosAlmacen(Trim(sMovto), sTipo)
            paSQLCab = New SqlCommand(sSQL_Cab, Glb_cnnServer())
            drSQLCab = paSQLCab.ExecuteReader()
            ' The Finally block closes the reader even if a field read or formula assignment
            ' throws partway through.
            Try
            If drSQLCab.HasRows Then
                ' Every row overwrites the same formula fields, so when the query returns several
                ' rows the last row's values are printed.
                Do While drSQLCab.Read()
                    ' SOLTRA and TRAENV print the origin branch as Sucursal and the destination as
                    ' Sucursal1. Every other type, TRAREC included, swaps them so the receiving
                    ' branch comes first.
                    If sTipo.Trim.ToUpper = "SOLTRA" Then
                        Reporte.DataDefinition.FormulaFields("txtFirma").Text = "'Solicitud Mercancia'"
                        Reporte.DataDefinition.FormulaFields("txtPiePag").Text = "'SOLICITUD DE TRASPASO'"
                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(drSQLCab("SucOrigen")) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal1").Text = "'" & Trim(drSQLCab("SucDestino")) & "'"
                    ElseIf sTipo.Trim.ToUpper = "TRAENV" Then
                        Reporte.DataDefinition.FormulaFields("txtFirma").Text = "'Entrega Mercancia'"
                        Reporte.DataDefinition.FormulaFields("txtPiePag").Text = "'TRASPASO ENVIADO'"
                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(drSQLCab("SucOrigen")) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal1").Text = "'" & Trim(drSQLCab("SucDestino")) & "'"
                    Else
                        Reporte.DataDefinition.FormulaFields("txtFirma").Text = "'Recibe Mercancia'"
                        Reporte.DataDefinition.FormulaFields("txtPiePag").Text = "'TRASPASO RECIBIDO'"
                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(drSQLCab("SucDestino")) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal1").Text = "'" & Trim(drSQLCab("SucOrigen")) & "'"
                    End If
                    Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Trim(drSQLCab("TipoMovimiento")) & "'"
                    Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Trim(sMovto) & "'"
                    Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Trim(drSQLCab("FolioAlmacen")) & "'"
                    ' The date is printed day first, with two-digit day and month and a four-digit
                    ' year.
                    Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(drSQLCab("Fecha"), "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Trim(drSQLCab("Estatus")) & "'"
                    Reporte.DataDefinition.FormulaFields("DoctoOrigen").Text = "'" & Replace(Trim(drSQLCab("DoctoRef")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("FolioDoctoOrigen").Text = "'" & Replace(Trim(drSQLCab("FolioDoctoRef")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("FechaDoctoOrigen").Text = "'" & Replace(Trim(drSQLCab("FechaDoctoOrigen")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("Comentarios").Text = "'" & Replace(Trim(drSQLCab("Comentarios")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(drSQLCab("Concepto")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Trim(drSQLCab("id_Usuario")) & "'"
                Loop
            End If
            Finally
                drSQLCab.Close()
            End Try
            paSQLCab = Nothing
            drSQLCab = Nothing
            ' Detail rows come from a separate query, so the header fields above and the data
            ' source are filled independently.
            DtMovtoAlmacen = GeneraReporteMovtoAlmacen(Glb_Id_Empresa, Trim(sMovto))
            Reporte.SetDataSource(DtMovtoAlmacen)
            vistaPrevia.Visor.ReportSource = Reporte
            vistaPrevia.WindowState = FormWindowState.Maximized
            ' The preview is shown modeless, so this method returns while the report stays open.
            vistaPrevia.Show()
        End If
    End Sub

    ''' <summary>
    ''' Copies each row of the detail query into a typed RptMovtosAlmacenDataTable, trimming the
    ''' text columns. Quantity goes to Pedida as text with two decimals, for example 3 becomes
    ''' "3.00". All cost, discount, tax and amount columns are set to 0, so the report carries
    ''' quantities only. On any error the handler closes the reader, clears the table, shows the
    ''' message and returns the empty table, so the caller's SetDataSource still receives a table.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable
        On Error GoTo Err_GeneraReporte
        Dim sSQL_Det As String
        Dim paSQL As SqlCommand
        Dim drSQL As SqlDataReader
        sSQL_Det = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))

        Dim dtComandoReporte As New dsAlmacen.RptMovtosAlmacenDataTable
        Dim drComandoReporte As DataRow

        paSQL = New SqlCommand(sSQL_Det, Glb_cnnServer())
        drSQL = paSQL.ExecuteReader()
        dtComandoReporte.Rows.Clear()
        If drSQL.HasRows Then
            Do While drSQL.Read()
                drComandoReporte = dtComandoReporte.NewRow()
                drComandoReporte("renglon") = Trim(drSQL("renglon"))
                drComandoReporte("TipoMovto") = Trim(drSQL("Tipo"))
                drComandoReporte("Movimiento") = Trim(drSQL("Movimiento"))
                drComandoReporte("Articulo") = Trim(drSQL("Articulo"))
                drComandoReporte("Division") = Trim(drSQL("Division"))
                drComandoReporte("Depto") = Trim(drSQL("Depto"))
                drComandoReporte("Familia") = Trim(drSQL("Familia"))
                drComandoReporte("UnidadVta") = Trim(drSQL("UnidadVta"))
                drComandoReporte("Descripcion") = Trim(drSQL("nombre"))
                drComandoReporte("Pedida") = FormatNumber(drSQL("Cantidad"), 2)
                drComandoReporte("Costo") = 0
                drComandoReporte("SubTotal") = 0
                drComandoReporte("Descuento") = 0
                drComandoReporte("ImpIva") = 0
                drComandoReporte("Importe") = 0
                drComandoReporte("Iva") = 0
                drComandoReporte("PorcDescuento") = 0
                dtComandoReporte.Rows.Add(drComandoReporte)
            Loop
        End If
        ' The Return after this cleanup keeps a successful run from reaching the error label.
        drSQL.Close()
        paSQL = Nothing
        drSQL = Nothing
        Return dtComandoReporte
Err_GeneraReporte:
        ' drSQL is still Nothing if the error happened before ExecuteReader, hence the check.
        If drSQL IsNot Nothing Then drSQL.Close()
        paSQL = Nothing
        drSQL = Nothing
        dtComandoReporte.Rows.Clear()
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteMovtoAlmacen ) ")
        Return dtComandoReporte
    End Function

    Public Function SqlReportes(ByVal iOpt As Integer, ByVal sCveDocumento As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' Opens the accounting voucher viewer for a click on ColPoliza or ColCPoliza. Header-row
    ''' clicks (RowIndex -1) are ignored.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim iRow As Integer = e.RowIndex
        If iRow < 0 Then
            Exit Sub
        End If
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or
            Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then
            Dim StrPoliza As String
            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                ' The voucher is read from the CurrentCell row rather than e.RowIndex; both
                ' normally point at the clicked row.
                StrPoliza = Trim(Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                StrPoliza = Trim(Grid.Rows.Item(Me.Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If
            ' A blank voucher cell opens nothing.
            If Trim(StrPoliza) = "" Then Exit Sub
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = StrPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            ' After the modal dialog returns, the default instance is closed and set to Nothing.
            ' The next use of frmVerCtbPoliza then gets a new form.
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Does the same voucher lookup as Grid_CellContentClick using the sent grid's column names. It
    ''' also handles the XML column, which is checked separately below.
    ''' </summary>
    Private Sub GridEnviados_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridEnviados.CellContentClick
        Dim iRow As Integer = e.RowIndex
        If iRow < 0 Then
            Exit Sub
        End If
        If GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLEPOLIZA" Or
            GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLECPOLIZA" Then
            Dim StrPoliza As String
            If GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLEPOLIZA" Then
                StrPoliza = Trim(GridEnviados.Rows.Item(Me.GridEnviados.CurrentCell.RowIndex).Cells("ColEPoliza").Value.ToString)
            Else
                StrPoliza = Trim(GridEnviados.Rows.Item(Me.GridEnviados.CurrentCell.RowIndex).Cells("ColECPoliza").Value.ToString)
            End If
            If Trim(StrPoliza) = "" Then Exit Sub
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = StrPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If


        ' Acts only when Formatearboton labelled the cell "Ver". The row's XML is written to
        ' XML.XML in the user's Personal (Documents) folder and then passed to AbrirEnNavegador.
        If GridEnviados.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCFDI_XML" Then
            Dim cad As String = ""
            Dim ruta As String = ""
            Dim docPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            cad = GridEnviados.Rows.Item(Me.GridEnviados.CurrentCell.RowIndex).Cells("ColCFDI_XML").Value.ToString
            If cad = "Ver" Then
                Dim contenido As String
                contenido = GridEnviados.Rows.Item(Me.GridEnviados.CurrentCell.RowIndex).Cells("ColXMLTraslado").Value.ToString
                ruta = docPath + "\XML.XML"
                ' Any existing file is deleted before writing, and in the other branch the file
                ' does not yet exist. So although WriteAllText is called in append mode, the file
                ' always holds only the clicked row's XML.
                If My.Computer.FileSystem.FileExists(ruta) Then
                    My.Computer.FileSystem.DeleteFile(ruta)
                    My.Computer.FileSystem.WriteAllText(ruta, contenido, True)
                    AbrirEnNavegador(ruta)
                Else
                    My.Computer.FileSystem.WriteAllText(ruta, contenido, True)
                    AbrirEnNavegador(ruta)
                End If
            End If
        End If
    End Sub

End Class
