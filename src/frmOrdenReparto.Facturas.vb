' Prints a delivery order through a Crystal Reports viewer and maintains the list of invoices
' attached to that order. btnSelFactura opens a selection dialog, and the dialog returns its
' choice in shared selFact_ variables. Those values are copied into text boxes, which BtnAgregarMO
' then turns into a row of dtDetallePedidoMO, rejecting a movement already present. GridMO is
' bound to that table, so adding, deleting or reloading rows through RellenaGridGralBitacora shows
' up in the grid. sOrden is shared state: CmdReporteDetallado sets it before GeneraReporte reads
' it.
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmOrdenReparto
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------


    Private Function GeneraReporte() As Boolean
        ' Any failure jumps to MyErrHand, which restores the cursor, returns False and shows the
        ' error text.
        On Error GoTo MyErrHand


        dtOrdenServicio.Clear()
        ' Refills the report table for sOrden, so sOrden must already hold the order to print.
        dtOrdenServicio.Load(ALM_SP_ImprimeOrdenReparto(sOrden))

        Dim frmR As New FrmReporte

        ''--------------------------------------------------------------------------
        Dim vFile As String
        ' With a prefix of X the file loaded is
        ' GlbRutaAccesoReportes\Glb_Modulo\OrdenReparto_X.rpt.
        vFile = "OrdenReparto_" & Glb_Prefijo_Reporte & ".rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & vFile)
        ''--------------------------------------------------------------------------
        Reporte.DataDefinition.FormulaFields("NomEmpresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
        ''--------------------------------------------------------------------------
        Reporte.SetDataSource(dtOrdenServicio)
        ' The viewer gets the report only after its data source is set, so it renders with the
        ' freshly loaded rows.
        frmR.Visor.ReportSource = Reporte
        ''--------------------------------------------------------------------------

        frmR.WindowState = FormWindowState.Maximized


        ' Shown modelessly, so True is returned as soon as the viewer opens, not when it closes.
        frmR.Show()
        GeneraReporte = True

        Me.Cursor = Cursors.Default
        Exit Function
MyErrHand:
        Me.Cursor = Cursors.Default
        GeneraReporte = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporte)")
    End Function

    Private Sub CmdReporteDetallado_Click(sender As Object, e As EventArgs) Handles CmdReporteDetallado.Click
        ' An empty grid has no current row to read the order from.
        If GridGral.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevamente", MsgBoxStyle.Information, "No ahi informacion seleccinada")
            Exit Sub
        End If
        ' The selected row's ColOrden value becomes the shared sOrden that GeneraReporte prints.
        sOrden = GridGral.CurrentRow.Cells("ColOrden").Value.ToString.Trim

        If MsgBox("Deseas Imprimir la Orden de Servicio : " & sOrden, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte") = vbYes Then
            ' The result is not checked here because GeneraReporte reports its own failures.
            GeneraReporte()
        End If
    End Sub

    Private Sub BtnAgregarMO_Click(sender As Object, e As EventArgs) Handles BtnAgregarMO.Click
        On Error GoTo Mal
        ' txtMovimiento is filled only by a successful invoice selection, so this blocks adding
        ' before one is picked.
        If Not Len(Trim(txtMovimiento.Text)) > 0 Then
            MsgBox("La Orden de Reparto no ha sido especificada, Verifica la informacion", MsgBoxStyle.Information, "Orden Reparto Incorrecta")
            Exit Sub
        End If

        Dim Existe As Integer = 0
        If dtDetallePedidoMO.Rows.Count > 0 Then
            ' The duplicate check is an exact match on the trimmed movement text against rows
            ' already in the table.
            Existe = dtDetallePedidoMO.Select("Movimiento='" & txtMovimiento.Text.Trim & "'").Count
            If Existe > 0 Then
                MsgBox("El movimiento ya se encuentra agregado en la orden,imposible duplicar", MsgBoxStyle.Exclamation, "Movimiento Duplicado")
                Exit Sub
            End If
        End If


        RowTemDetalle = dtDetallePedidoMO.NewRow

        RowTemDetalle("Movimiento") = txtMovimiento.Text.Trim
        RowTemDetalle("Fecha") = Conexiones.Pub_Muestra_Fecha(DpFecha.Value, 1)
        RowTemDetalle("Id_Cliente") = Trim(txt_Id_Cliente.Text)
        RowTemDetalle("Cliente") = Trim(txt_NomCliente.Text)
        RowTemDetalle("Serie") = Trim(txtSerieFactura.Text)
        RowTemDetalle("Folio") = Trim(txtFolioFactura.Text)
        RowTemDetalle("UUID") = Trim(txtUUIDFact.Text)
        RowTemDetalle("Renglones") = txtRenglonesFact.Text
        ' A blank or non-numeric total raises an error here, jumping to Mal before the row is
        ' added.
        RowTemDetalle("Total") = CDbl(txtTotal.Text)

        ' Unlike rows loaded from the database, rows added here leave the Orden column unset.
        dtDetallePedidoMO.Rows.Add(RowTemDetalle)


        GridMO.DataSource = dtDetallePedidoMO

        ' Focus returns to the invoice selector so the next invoice can be chosen.
        Reset(2)
        btnSelFactura.Focus()
        Exit Sub
Mal:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error al intentar agregar articulo")
    End Sub

    Private Sub RellenaGridGralBitacora()
        On Error GoTo Error1
        Dim cmd As SqlClient.SqlCommand
        Dim ReadR As SqlClient.SqlDataReader
        Dim SQL As String

        SQL = "  Select D.Orden,D.Movimiento,F.fecha,F.id_cliente,F.nomfac as Cliente,F.SerieFiscal Serie,F.folio, "
        ' The UUID is looked up by the key movement plus client id, and becomes an empty string
        ' when no match exists.
        SQL = SQL + " Coalesce((Select C.cfdi_UUID From Cli_edocta C Where C.Cve_Documento =F.movimiento+F.id_cliente ),'') UUID, "
        SQL = SQL + " F.renglones,F.articulos ,F.subtotal,F.impuesto impuestos,Coalesce(F.impretencion,0) retenciones,F.total ,D.Id_usuario,D.Fum "
        SQL = SQL + " from Alm_OrdenesRepartoDet D "
        SQL = SQL + " Inner join facturas F on D.movimiento=F.movimiento "
        SQL = SQL + " Where F.Id_Empresa=@Id_Empresa"
        SQL = SQL + " And D.Orden =@Orden"
        SQL = SQL + " order by F.movimiento "

        ' Values are passed as parameters; the connection comes from Glb_cnnServer.
        cmd = New SqlClient.SqlCommand(SQL, Glb_cnnServer())
        cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
        cmd.Parameters.AddWithValue("@Orden", txtOrden.Text.Trim)

        ReadR = cmd.ExecuteReader()

        Dim ilen As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        ' The table is emptied first, so an error partway through the read leaves only the rows
        ' added so far.
        dtDetallePedidoMO.Rows.Clear()

        If ReadR.HasRows Then
            While ReadR.Read
                RowTemDetalle = dtDetallePedidoMO.NewRow

                RowTemDetalle("Movimiento") = Trim(CStr(ReadR("Movimiento")))
                ' The date is stored as dd/MM/yyyy text, for example 05/03/2024.
                RowTemDetalle("Fecha") = Format(ReadR("Fecha"), "dd/MM/yyyy")
                RowTemDetalle("Id_Cliente") = Trim(CStr(ReadR("Id_Cliente")))
                RowTemDetalle("Cliente") = Trim(CStr(ReadR("Cliente")))
                RowTemDetalle("Serie") = Trim(CStr(ReadR("Serie")))
                RowTemDetalle("Folio") = ReadR("Folio")
                RowTemDetalle("UUID") = ReadR("UUID")
                RowTemDetalle("Renglones") = CInt(ReadR("Renglones"))
                RowTemDetalle("Total") = ReadR("Total")
                RowTemDetalle("Orden") = ReadR("Orden")

                dtDetallePedidoMO.Rows.Add(RowTemDetalle)
            End While

        End If
        ReadR.Close()

        Me.Cursor = Cursors.Default

        GridMO.DataSource = dtDetallePedidoMO


        ' With an empty result, TxtTotRenglones is set to 0.
        If dtDetallePedidoMO.Rows.Count > 0 Then
            ' Shows the number of invoices listed, not the sum of their Renglones values.
            TxtTotRenglones.Text = dtDetallePedidoMO.Rows.Count
        Else
            TxtTotRenglones.Text = 0
        End If

        ilen = dtDetallePedidoMO.Rows.Count

        ' Filling the progress bar marks the reload as finished.
        Barra.Value = Barra.Maximum
        Exit Sub

Error1:
        ' The reader may be Nothing or already closed if the error happened before or after
        ' reading.
        If ReadR IsNot Nothing AndAlso Not ReadR.IsClosed Then ReadR.Close()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (RellenaGridGral)")
    End Sub

    Private Sub BtnEliminarMO_Click(sender As Object, e As EventArgs) Handles BtnEliminarMO.Click
        '---
        If GridMO.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        '---
        CType(GridMO.CurrentRow.DataBoundItem, DataRowView).Row.Delete()

        '---
        GridMO.DataSource = dtDetallePedidoMO
    End Sub

    Private Sub GridMO_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GridMO.RowsAdded
        If UCase(Trim(sEstatusOrden)) = "COMPROBACION" Then

        Else

        End If
    End Sub

    Private Sub btnSelFactura_Click(sender As Object, e As EventArgs) Handles btnSelFactura.Click
        ' Each failing statement is skipped and the next one runs, so partial copying is possible.
        On Error Resume Next
        '-- selecciona la factura a agregar y la agrega al carrito 
        '--**************************************************************************************

        frmSelFacturasPendEntrega.txtSucursalDefault.Text = Me.cboSucursal.Text
        ' Modal call: the selFact_ values are read only after the dialog closes.
        frmSelFacturasPendEntrega.ShowDialog()


        ' With no movement chosen, the fields keep their previous contents.
        If Len(Trim(selFact_Movimiento)) > 0 Then
            txtSerieFactura.Text = selFact_Serie
            txtFolioFactura.Text = selFact_Folio
            txtSucursal.Text = selFact_Sucursal
            txtFechaFactura.Text = selFact_Fecha
            txtTotal.Text = selFact_Total
            txt_Id_Cliente.Text = selFact_Id_Cli
            txt_NomCliente.Text = selFact_NomCli
            txtRenglonesFact.Text = selFact_Renglones
            txtUUIDFact.Text = selFact_UUId
            txtMovimiento.Text = selFact_Movimiento
            txtConcepto.Text = selFact_Concepto
        End If

    End Sub

    Private Sub PanelInformacion_Paint(sender As Object, e As PaintEventArgs) Handles PanelInformacion.Paint

    End Sub

    Private Sub cboSucursal_LostFocus(sender As Object, e As EventArgs) Handles cboSucursal.LostFocus
        ' Vehicles for the typed branch are reloaded only while iCbo is 1.
        If iCbo = 1 Then
            CargaVehiculoxSucursal(cmbVehiculoSeleccionado, cboSucursal.Text, False)
        End If

    End Sub


End Class
