' Builds and saves inventory adjustment entry movements on this form. Two loaders fill the shared
' dtDetalleMovtosInv table and bind it to GridArti. One loads the lines of a saved movement; the
' other loads the lines of a purchase order that are still pending once quantities held by other
' movements in capture status are taken off. Both then call TotalesCotizacion. The accept button
' checks the header fields, sends a header array plus the detail table to the insert or modify
' stored-procedure wrapper, reloads the grid from the saved movement and offers Actualizar while
' the status is still CAPTURA. Tab changes only go through when ResetTABS sets iSelectTab just
' before it selects a tab.
Imports System.Data.SqlClient

Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the detail grid with the stored lines of one movement. The derived money columns
    ''' come from SQL, and the form totals are refreshed afterwards.
    ''' </summary>
    Sub RellenaGridDetalle(Movimiento As String)

        ' Any runtime error jumps to L0, which restores the cursor, closes the reader and shows
        ' the message. The error is not raised to the caller, so the caller carries on either way.
        On Error GoTo L0

        Dim SQLQuery As String


        ' Example for a line with costoneto 10, cantidad 3, pedida 5 and iva 16: pendiente = 2,
        ' Importe = 30, Impuesto = 30 * 0.16 = 4.8 and Subtotal = 34.8. The discount columns are
        ' fixed at 0.
        SQLQuery = "SELECT d.movimiento, "
        SQLQuery = SQLQuery + " d.renglon, "
        ' Coalesce turns a null secondary branch id or key into an empty string, so those columns
        ' always arrive as text.
        SQLQuery = SQLQuery + " D.id_sucursal,coalesce(D.id_sucursal1,'') id_sucursal1, "
        SQLQuery = SQLQuery + " D.cve_sucursal,coalesce(D.cve_sucursal1,'') cve_sucursal1, "
        SQLQuery = SQLQuery + " a.articulo, "
        SQLQuery = SQLQuery + " a.nombre, "
        SQLQuery = SQLQuery + " a.unidadvta, "
        SQLQuery = SQLQuery + " d.costoneto  as costo, d.Pedida,"
        SQLQuery = SQLQuery + " d.cantidad, (d.pedida - d.cantidad) as pendiente,"
        SQLQuery = SQLQuery + " d.costoneto  * d.cantidad as Importe, "
        SQLQuery = SQLQuery + " d.iva, "
        SQLQuery = SQLQuery + " ((d.costoneto * d.cantidad) * (d.iva/100)) as Impuesto,"
        SQLQuery = SQLQuery + " 0 as PorcDscto, 0 as Descuento,"
        SQLQuery = SQLQuery + " (d.costoneto  * d.cantidad)  + ((d.costoneto * d.cantidad) * (d.iva/100))   as Subtotal"
        SQLQuery = SQLQuery + " FROM movtosinventdet d inner join alm.Articulos a on "
        SQLQuery = SQLQuery + " d.articulo = a.articulo "
        SQLQuery = SQLQuery + " WHERE d.id_empresa = @id_empresa"
        SQLQuery = SQLQuery + " AND d.movimiento = @movimiento "
        SQLQuery = SQLQuery + " ORDER BY renglon"

        Dim sqlComando As New SqlCommand(SQLQuery, Glb_cnnServer())
        ' The company comes from the MDI combo text here, while the pending-order loader uses
        ' Glb_Id_Empresa.
        sqlComando.Parameters.AddWithValue("@id_empresa", MdiPrincipal.CboEmpresas.Text.Trim)
        ' A Nothing argument is sent as an empty string instead of as a null parameter value.
        sqlComando.Parameters.AddWithValue("@movimiento", If(Movimiento, ""))
        Dim SQLReader As SqlDataReader = sqlComando.ExecuteReader

        Dim iCont As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        ' The table is cleared even when the query returns no rows, so the grid never keeps lines
        ' from a previous movement.
        dtDetalleMovtosInv.Rows.Clear()

        If SQLReader.HasRows Then
            Do While SQLReader.Read
                RowTemDetalle = dtDetalleMovtosInv.NewRow
                RowTemDetalle("Renglon") = Trim(SQLReader!renglon)
                RowTemDetalle("Id_Sucursal") = Trim(SQLReader!id_sucursal)
                RowTemDetalle("Id_Sucursal1") = Trim(SQLReader!id_sucursal1)
                RowTemDetalle("cve_sucursal") = Trim(SQLReader!cve_sucursal)
                RowTemDetalle("cve_sucursal1") = Trim(SQLReader!cve_sucursal1)
                RowTemDetalle("Articulo") = Trim(SQLReader!articulo)
                RowTemDetalle("Descripcion") = SQLReader!Nombre.ToString.Trim
                RowTemDetalle("unidadvta") = Trim(SQLReader!unidadvta)
                ' The ordered quantity is shown as enviada and the quantity actually moved as
                ' recibida.
                RowTemDetalle("enviada") = SQLReader!Pedida
                RowTemDetalle("recibida") = SQLReader!Cantidad
                RowTemDetalle("pendiente") = SQLReader!Pendiente
                RowTemDetalle("costo") = Trim(SQLReader!costo)
                RowTemDetalle("importe") = SQLReader!Importe
                RowTemDetalle("iva") = SQLReader!iva
                RowTemDetalle("impiva") = SQLReader!Impuesto
                RowTemDetalle("porcdscto") = SQLReader!PorcDscto
                RowTemDetalle("dscto") = SQLReader!Descuento
                RowTemDetalle("subtotal") = SQLReader!Subtotal
                RowTemDetalle("movimiento") = Trim(SQLReader!movimiento)
                dtDetalleMovtosInv.Rows.Add(RowTemDetalle)
            Loop
        End If

        Me.Cursor = Cursors.Default
        GridArti.DataSource = dtDetalleMovtosInv
        iCont = dtDetalleMovtosInv.Rows.Count


        Barra.Value = Barra.Maximum

        Me.Text = My.Application.Info.ProductName + " (" & iCont & ") Renglones "

        ' The reader is closed before TotalesCotizacion runs, and the totals are read from the
        ' filled table, not from the database.
        SQLReader.Close()
        SQLReader = Nothing
        sqlComando = Nothing

        TotalesCotizacion()

        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        sqlComando = Nothing
        If SQLReader IsNot Nothing Then SQLReader.Close()
        SQLReader = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGridDetalle )")

    End Sub

    ''' <summary>
    ''' Fills the detail grid with the still-receivable lines of a purchase order and prefills each
    ''' received quantity with the full remainder. Returns True only if the whole load finishes;
    ''' returns False if it fails.
    ''' </summary>
    Public Function RellenaGridDetallePedidos(Pedido As String) As Boolean

        On Error GoTo L0

        Dim bRegreso As Boolean = False

        Dim SQLQuery As String


        SQLQuery = "SELECT D.Pedido, "
        SQLQuery = SQLQuery + " D.renglon, "
        SQLQuery = SQLQuery + " D.id_sucursal,coalesce(D.id_sucursal1,'') id_sucursal1, "
        SQLQuery = SQLQuery + " D.cve_sucursal,coalesce(D.cve_sucursal1,'') cve_sucursal1, "
        SQLQuery = SQLQuery + " a.articulo, "
        SQLQuery = SQLQuery + " a.nombre, "
        SQLQuery = SQLQuery + " a.unidadvta, "
        SQLQuery = SQLQuery + " D.costoneto  as costo, "
        SQLQuery = SQLQuery + " D.Pedida, "
        ' Adds up what other movements in 'Captura' status already hold for the same order and
        ' article. The current movement is left out, so when it is reopened its own quantities are
        ' not subtracted twice.
        SQLQuery = SQLQuery + " Coalesce((select sum(Md.cantidad) from movtosinventdet Md "
        SQLQuery = SQLQuery + " inner join movtosinvent M on M.Movimiento=Md.Movimiento"
        SQLQuery = SQLQuery + " where Md.pedido=D.Pedido and M.estatus = 'Captura' and M.movimiento <> @movimiento and Md.articulo=D.articulo),0) as ArtRecCaptura, "
        SQLQuery = SQLQuery + " D.cantpendiente,"
        SQLQuery = SQLQuery + " D.iva, "
        SQLQuery = SQLQuery + " 0 as PorcDscto, 0 as Descuento"
        SQLQuery = SQLQuery + " FROM PedidosDet D inner join  alm.Articulos A on "
        SQLQuery = SQLQuery + " D.articulo = a.articulo "
        SQLQuery = SQLQuery + " WHERE D.id_empresa = @id_empresa"
        SQLQuery = SQLQuery + " AND D.Pedido = @pedido "
        SQLQuery = SQLQuery + " ORDER BY renglon"

        Dim sqlComando As New SqlCommand(SQLQuery, Glb_cnnServer())
        ' For a new movement the box is empty, so every capture movement with a non-empty id is
        ' counted.
        sqlComando.Parameters.AddWithValue("@movimiento", txtMovimiento.Text.Trim)
        sqlComando.Parameters.AddWithValue("@id_empresa", If(Glb_Id_Empresa, ""))
        sqlComando.Parameters.AddWithValue("@pedido", If(Pedido, ""))
        Dim SQLReader As SqlDataReader = sqlComando.ExecuteReader

        Dim iCont As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        Dim ArtPendiente As Decimal
        Dim ArtRecibido As Decimal
        Dim ImpuestoRen As Double
        Dim SubtotalRen As Double
        Dim CostoUnitRen As Double
        Dim TotSubtotales As Double
        Dim TotDescuentos As Double
        Dim TotIVA As Double
        Dim TotImporte As Double
        Dim ImporteRen As Double
        Dim DesctoPorc As Double
        Dim DesctoRen As Double

        ArtPendiente = 0
        ArtRecibido = 0
        SubtotalRen = 0
        ImpuestoRen = 0
        TotSubtotales = 0
        TotDescuentos = 0
        TotIVA = 0
        TotImporte = 0
        ImporteRen = 0
        DesctoPorc = 0
        DesctoRen = 0


        dtDetalleMovtosInv.Rows.Clear()

        If SQLReader.HasRows Then
            Do While SQLReader.Read

                ' Example: cantpendiente 10 with 4 already in other capture movements gives 6. The
                ' row is added with enviada and recibida both 6 and pendiente 0. A result of 0 or
                ' less skips the order line entirely.
                ArtPendiente = SQLReader!cantpendiente - SQLReader!ArtRecCaptura
                ArtRecibido = ArtPendiente

                If ArtPendiente > 0 Then

                    RowTemDetalle = dtDetalleMovtosInv.NewRow

                    CostoUnitRen = SQLReader!costo

                    DesctoPorc = SQLReader!PorcDscto


                    ' This holds the line's own IVA percentage, not a running total.
                    TotIVA = SQLReader!iva

                    ' Example: costo 10, quantity 6, iva 16 gives importe 60, impiva 9.6 and
                    ' subtotal 69.6. The discount stays 0 because the query returns PorcDscto 0.
                    ImporteRen = SQLReader!costo * ArtPendiente

                    ImpuestoRen = (CostoUnitRen * (ArtRecibido) * (TotIVA / 100))

                    DesctoRen = (CostoUnitRen * ArtRecibido * (DesctoPorc / 100))

                    SubtotalRen = ((ImporteRen) + (ImpuestoRen)) - DesctoRen

                    RowTemDetalle("Renglon") = Trim(SQLReader!renglon)
                    RowTemDetalle("Id_Sucursal") = Trim(SQLReader!id_sucursal)
                    RowTemDetalle("Id_Sucursal1") = Trim(SQLReader!id_sucursal1)
                    RowTemDetalle("cve_sucursal") = Trim(SQLReader!cve_sucursal)
                    RowTemDetalle("cve_sucursal1") = Trim(SQLReader!cve_sucursal1)
                    RowTemDetalle("Articulo") = Trim(SQLReader!articulo)
                    RowTemDetalle("Descripcion") = SQLReader!Nombre.ToString.Trim
                    RowTemDetalle("unidadvta") = Trim(SQLReader!unidadvta)
                    RowTemDetalle("enviada") = ArtPendiente
                    RowTemDetalle("recibida") = ArtRecibido
                    RowTemDetalle("pendiente") = 0
                    RowTemDetalle("costo") = CostoUnitRen
                    RowTemDetalle("importe") = ImporteRen
                    RowTemDetalle("iva") = TotIVA
                    RowTemDetalle("impiva") = ImpuestoRen
                    RowTemDetalle("porcdscto") = SQLReader!porcdscto
                    RowTemDetalle("dscto") = SQLReader!descuento
                    RowTemDetalle("subtotal") = SubtotalRen
                    ' Each line is tagged with the movement currently on screen, not with the
                    ' order number.
                    RowTemDetalle("movimiento") = txtMovimiento.Text.Trim
                    dtDetalleMovtosInv.Rows.Add(RowTemDetalle)
                End If

            Loop
        End If

        Me.Cursor = Cursors.Default
        GridArti.DataSource = dtDetalleMovtosInv
        iCont = dtDetalleMovtosInv.Rows.Count


        Barra.Value = Barra.Maximum

        Me.Text = My.Application.Info.ProductName + " (" & iCont & ") Renglones "

        SQLReader.Close()
        SQLReader = Nothing
        sqlComando = Nothing
        ' The success flag is set before the totals are recalculated.
        bRegreso = True

        TotalesCotizacion()

        Return bRegreso

' The error path reports under the other loader's title and returns False.
L0:
        Me.Cursor = Cursors.Default
        sqlComando = Nothing
        If SQLReader IsNot Nothing Then SQLReader.Close()
        SQLReader = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGridDetalle )")
        Return bRegreso

    End Function

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        ' The header checks run only for mode 1 or 2. Any failed check exits before anything is
        ' saved.
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Then

            If TxtProovedor.Text.Trim.Length <= 0 Then

                MsgBox("No es posible registrar una cotizacion sin haber especificado el cliente, Verifica Codigo de Cliente Para Continuar", vbCritical, "Cliente Incorrecto para Cotizacion")
                TxtProovedor.Focus()
                Exit Sub

            End If

            If Not Glb_Id_Empresa.Trim.Length > 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la Empresa, Favor de Verificar", vbCritical, "Empresa Incorrecta")
                Exit Sub
            End If

            If Not cboSucursal.Text.Trim.Length > 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la sucursal, Favor de Verificar", vbCritical, "Sucursal Incorrecta")
                cboSucursal.Focus()
                Exit Sub
            End If

            If TxtConcepto.Text.Trim.Length <= 0 Then

                MsgBox("El Campo Concepto es obligatorio", vbCritical, "Concepto Incorrecto")
                TxtConcepto.Focus()
                Exit Sub

            End If


            ' The save is refused when the order has nothing left to receive.
            If ValidarOCxRecibir(txtOC.Text.Trim) = False Then
                MsgBox("El Pedido de Compra No tiene Partidas Pendientes Por Recibir", vbExclamation, "OC Incorrecta")
                Exit Sub
            End If

        End If

        Select Case AccionMovtosInv

            Case 1

                Dim Fecha As String

                Fecha = Pub_FechayHora_Str(DpFecha.Value, 0)

                ' The array has 14 slots; indexes 12 and 13 stay Nothing. Index 2 is empty, index
                ' 4 carries the text of TxtProovedor, and index 10 becomes the string "0".
                Dim datosmov(13) As String
                datosmov(0) = Glb_Id_Empresa.Trim
                datosmov(1) = cboSucursal.Text.Trim
                datosmov(2) = "" 'SIn Proveedor
                datosmov(3) = Fecha
                datosmov(4) = TxtProovedor.Text.Trim
                datosmov(5) = "EAJ"
                datosmov(6) = TxtConcepto.Text.Trim
                datosmov(7) = txtComentarios.Text.Trim
                datosmov(8) = CboDoctoOrigen.Text
                datosmov(9) = Pub_FechayHora_Str(Date.Now, 0)
                datosmov(10) = 0
                datosmov(11) = txtOC.Text

                Dim Resultados(4) As String

                ' In the result, index 0 is the new movement, 1 is its folio, and 2 is a code that
                ' must be 0 for success.
                Resultados = ALM_SP_Insertar_MovtosInvent_RecPed(datosmov, dtDetalleMovtosInv)

                If Val(Resultados(2)) = 0 Then
                    txtMovimiento.Text = Resultados(0) 'Movimiento 
                    txtFolio.Text = Resultados(1) 'Folio
                    MsgBox("El Movimiento " + Trim(txtTipo.Text) + "- " + txtFolio.Text + "  Ha Sido Dado De Alta Correctamente", vbInformation, "Movimiento de Almacen ")
                    Me.Cursor = Cursors.Default
                    ' Switching to mode 2 and exiting right away skips the reset at the end, so
                    ' the form stays in edit on the movement it just created.
                    AccionMovtosInv = 2
                    RellenaGridDetalle(txtMovimiento.Text)

                    ' The status is read again from the database. Actualizar is offered only while
                    ' the status is CAPTURA, and it asks for its own confirmation.
                    EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, cboSucursal.Text.Trim, txtMovimiento.Text.Trim, "Estatus")

                    If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                        Actualizar("RECPED", txtMovimiento.Text.Trim, cboSucursal.Text.Trim)
                    End If

                    Exit Sub
                Else
                    MsgBox("El Movimiento no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Movimiento de Almacen")
                    Exit Sub
                End If

            Case 2
                If MsgBox("Deseas Modificar el Documento : " + Trim(txtMovimiento.Text) + " ?", vbQuestion + vbYesNo, "Confirmar") = vbNo Then Exit Sub

                ' The date is forced to today before saving, which overrides whatever was picked.
                DpFecha.Value = Pub_Muestra_Fecha(Now.Date, 0)

                Dim Fecha As String
                Fecha = Pub_FechayHora_Str(DpFecha.Value, 0)

                ' The modify array has 11 slots; index 10 stays Nothing, and the user goes in
                ' index 9.
                Dim datosmov(10) As String
                datosmov(0) = txtMovimiento.Text.Trim
                datosmov(1) = Fecha
                datosmov(2) = TxtProovedor.Text.Trim
                datosmov(3) = TxtConcepto.Text.Trim
                datosmov(4) = txtComentarios.Text.Trim
                datosmov(5) = CboDoctoOrigen.Text
                datosmov(6) = Pub_FechayHora_Str(Now.Date, 0)
                datosmov(7) = 0
                datosmov(8) = txtOC.Text
                datosmov(9) = Glb_Usuario

                Dim ResultadosAct(2) As String

                ResultadosAct = ALM_SP_Modificar_MovtosInvent_RecPed(datosmov, dtDetalleMovtosInv)


                ' A 0 in the first result position means the update succeeded. After the messages,
                ' this path falls through to the form reset below.
                If Val(ResultadosAct(0)) = 0 Then '.---Actualizado o sin problemas de capturas

                    MsgBox("El Movimiento  " + Trim(txtMovimiento.Text) + "  se ha modificado satisfactoriamente", vbInformation, "Actualizacion de Cotizacion")

                    RellenaGridDetalle(txtMovimiento.Text)

                    EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, cboSucursal.Text.Trim, txtMovimiento.Text.Trim, "Estatus")

                    If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                        Actualizar("RECPED", txtMovimiento.Text.Trim, cboSucursal.Text.Trim)
                    End If
                Else
                    MsgBox("El documento no se actualizo verifique informacion  ", vbInformation, "Error al Actualizar Documento")
                    Exit Sub
                End If

            ' Mode 6, like any mode not handled here, goes straight to the reset below.
            Case 6

        End Select

        ' Returns the form to browse mode and clears the captured data, enabled controls and
        ' selected tab.
        AccionMovtosInv = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()

    End Sub

    ''' <summary>
    ''' Throws away the capture in progress: reloads the main grid, leaves edit mode and restores
    ''' the browse title.
    ''' </summary>
    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        RellenaGrid()
        AccionMovtosInv = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        ResetTABS()
        CmdSalir.Enabled = True
        Text = My.Application.Info.ProductName + " Consulta de Documentos de Clientes "
    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' The totals read the columns of the detail table. TxtTotSubTotal gets the sum of importe
    ''' (before tax), and txtTotImporte gets the sum of subtotal (tax included). Example: lines of
    ''' 30/34.8 and 60/69.6 give 90.00 and 104.40.
    ''' </summary>
    Sub TotalesCotizacion()

        If dtDetalleMovtosInv.Rows.Count > 0 Then
            ' Count(Articulo) counts only non-null article values.
            TxtTotArticulos.Text = FormatNumber(dtDetalleMovtosInv.Compute("count(Articulo)", ""), 0)
            txtTotDescuentos.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(dscto)", ""), 2)
            TxtTotImpIva.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(impiva)", ""), 2)
            TxtTotRenglones.Text = FormatNumber(dtDetalleMovtosInv.Rows.Count, 0)
            TxtTotSubTotal.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(importe)", ""), 2)
            txtTotImporte.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(subtotal)", ""), 2)
        Else
            ' An empty table shows plain zeros, without number formatting.
            TxtTotArticulos.Text = 0
            txtTotDescuentos.Text = 0
            TxtTotImpIva.Text = 0
            TxtTotRenglones.Text = 0
            TxtTotSubTotal.Text = 0
            txtTotImporte.Text = 0

        End If

    End Sub

    Sub EnviarCotizacion(ByVal iopc As Integer)

    End Sub

    ''' <summary>
    ''' Modes 1 to 4 open the capture tab. Otherwise the consult tab is opened only when
    ''' AccionClientes is 0. Setting iSelectTab first lets SSTab_Selecting accept the change.
    ''' </summary>
    Sub ResetTABS()

        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Or AccionMovtosInv = 3 Or AccionMovtosInv = 4 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        Else
            If AccionClientes = 0 Then
                iSelectTab = 1
                SSTab.SelectTab(TabConsulta)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Every tab change is cancelled unless iSelectTab was set just before. The flag is used up by
    ''' one change, so clicks on the tab headers stay blocked.
    ''' </summary>
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnActualizar_Click(sender As Object, e As EventArgs) Handles BtnActualizar.Click

        ' Guards against an empty grid before the current row is read.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        Dim icont As Integer
        Dim Movimiento As String
        Dim Tipo As String
        Dim Id_Sucursal As String

        icont = Grid.CurrentRow.Index
        Movimiento = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString()
        Id_Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString()

        ' This sets the shared status that Actualizar checks, so it has to run before that call.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Id_Sucursal, Movimiento, "Estatus")

        Tipo = Grid.Rows(icont).Cells("ColTipoMovimiento").Value

        Actualizar(Tipo, Movimiento, Id_Sucursal)


    End Sub

    ''' <summary>
    ''' Asks for confirmation, then posts the movement only if EstatusMovimientoInv, set by the
    ''' caller, is CAPTURA. On success it reloads the main grid; on failure it shows nothing more
    ''' here.
    ''' </summary>
    Sub Actualizar(sTipo As String, sMovto As String, sId_Sucursal As String)
        If MsgBox("Deseas Actualizar  el Movimiento : " + Trim(sTipo.ToUpper) + "-" + Trim(sMovto) + " ?", vbQuestion + vbYesNo, "Confirmar") = vbNo Then Exit Sub

        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then

            If ALM_SP_Actualizar_MovtosInvent(Glb_Id_Empresa, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Actualizo satisfactoriamente ", vbExclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", vbExclamation, "Estatus Incorrecto")
        End If
    End Sub
    ''' <summary>
    ''' The summary report is produced by GenerarReporte.
    ''' </summary>
    Private Sub CmdReporteResumido_Click(sender As Object, e As EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub
End Class
