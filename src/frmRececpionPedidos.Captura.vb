' Loads, totals and saves the line items of a receipt of purchase-order goods as an inventory
' movement on a Windows form. Detail lines go into the form-level table dtDetalleMovtosInv, filled
' either from a saved movement or from an order's pending quantities; each loader binds the table
' to GridArti and then calls TotalesCotizacion. CmdAceptar_Click validates the header and, by
' AccionMovtosInv (1 calls the insert wrapper, 2 the modify wrapper), sends a header string array
' plus that table to the Conexiones wrappers. It then reloads the saved movement and, when its
' status is CAPTURA, offers Actualizar. Tab changes go through only when ResetTABS raises
' iSelectTab just before selecting a tab.
Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the grid contents with the saved lines of one movement for the company chosen in
    ''' the main window combo. The SQL derives the money columns: pendiente = pedida - cantidad,
    ''' Importe = costoneto * cantidad, Impuesto = Importe * iva/100, Subtotal = Importe + Impuesto,
    ''' with both discount columns fixed at 0. Example: cost 10, quantity 3, IVA 16 gives 30, 4.8
    ''' and 34.8.
    ''' </summary>
    Public Sub RellenaGridDetalle(ByVal Movimiento As String)
        ' Any runtime error jumps to L0, which restores the cursor, closes the reader and shows
        ' the message. Rows added before the error stay in the table, and totals are not
        ' recomputed.
        On Error GoTo L0
        Dim sSql As String
        Dim sp As New SqlClient.SqlCommand

        sSql = "SELECT d.movimiento, "
        sSql += " d.renglon, "
        sSql += " D.id_sucursal,D.id_sucursal1, "
        sSql += " D.cve_sucursal,D.cve_sucursal1, "
        sSql += " a.articulo, "
        sSql += " a.nombre, "
        sSql += " a.unidadvta, "
        sSql += " d.costoneto  as costo, d.Pedida,"
        sSql += " d.cantidad, (d.pedida - d.cantidad) as pendiente,"
        sSql += " d.costoneto  * d.cantidad as Importe, "
        sSql += " d.iva, "
        sSql += " ((d.costoneto * d.cantidad) * (d.iva/100)) as Impuesto,"
        sSql += " 0 as PorcDscto, 0 as Descuento,"
        sSql += " (d.costoneto  * d.cantidad)  + ((d.costoneto * d.cantidad) * (d.iva/100))   as Subtotal"
        sSql += " FROM movtosinventdet d inner join alm.Articulos a on "
        sSql += " d.articulo = a.articulo "
        sSql += " WHERE d.id_empresa = @Empresa"
        sSql += " AND d.movimiento = @Movimiento "
        sSql += " ORDER BY renglon"

        sp = New SqlClient.SqlCommand(sSql, Conexiones.Glb_cnnServer)
        sp.Parameters.AddWithValue("@Empresa", MdiPrincipal.CboEmpresas.Text.Trim)
        ' A null argument is sent as an empty string so the parameter always carries a value.
        sp.Parameters.AddWithValue("@Movimiento", If(Movimiento, ""))
        Dim dr As SqlClient.SqlDataReader
        ' The reader runs on the shared connection Conexiones.Glb_cnnServer, which must already be
        ' open, and it keeps that connection busy until it is closed below or in the error path.
        dr = sp.ExecuteReader
        Dim i As Integer = 0
        Cursor = Cursors.WaitCursor
        ' Clearing first means the table holds only this movement's lines, since both loaders
        ' reuse the same table.
        dtDetalleMovtosInv.Rows.Clear()

        If dr.HasRows Then
            Do While dr.Read
                ' RowTemDetalle is a form-level field reused as the row being built on each pass.
                RowTemDetalle = dtDetalleMovtosInv.NewRow
                RowTemDetalle.Item("Renglon") = Trim(dr.Item("Renglon"))
                RowTemDetalle.Item("Id_Sucursal") = Trim(dr.Item("Id_Sucursal"))
                RowTemDetalle.Item("Id_Sucursal1") = Trim(dr.Item("Id_Sucursal1"))
                RowTemDetalle.Item("cve_sucursal") = Trim(dr.Item("cve_sucursal"))
                RowTemDetalle.Item("cve_sucursal1") = Trim(dr.Item("cve_sucursal1"))
                RowTemDetalle.Item("Articulo") = Trim(dr.Item("articulo"))
                RowTemDetalle.Item("Descripcion") = dr.Item("Nombre").ToString.Trim
                RowTemDetalle.Item("unidadvta") = Trim(dr.Item("unidadvta"))
                ' The grid's enviada column shows the ordered quantity (Pedida) and recibida the
                ' quantity on the movement (cantidad).
                RowTemDetalle.Item("enviada") = dr.Item("Pedida")
                RowTemDetalle.Item("recibida") = dr.Item("cantidad")
                RowTemDetalle.Item("pendiente") = dr.Item("pendiente")
                RowTemDetalle.Item("costo") = Trim(dr.Item("costo"))
                RowTemDetalle.Item("importe") = dr.Item("importe")
                RowTemDetalle.Item("iva") = dr.Item("iva")
                RowTemDetalle.Item("impiva") = dr.Item("impuesto")
                RowTemDetalle.Item("porcdscto") = dr.Item("porcdscto")
                RowTemDetalle.Item("dscto") = dr.Item("descuento")
                RowTemDetalle.Item("subtotal") = dr.Item("subtotal")
                RowTemDetalle.Item("movimiento") = Trim(dr.Item("movimiento"))

                dtDetalleMovtosInv.Rows.Add(RowTemDetalle)

            Loop
        End If

        Cursor = Cursors.Default
        GridArti.DataSource = dtDetalleMovtosInv
        i = dtDetalleMovtosInv.Rows.Count
        ' The progress bar is filled to its maximum to signal that loading finished.
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " (" & i & ") Renglones "
        dr.Close()
        dr = Nothing
        sp = Nothing

        ' Totals are recomputed only after the table is fully loaded and bound.
        TotalesCotizacion()
        Exit Sub
L0:
        Cursor = Cursors.Default
        sp = Nothing
        ' dr is still Nothing if the error happened before ExecuteReader, hence the check before
        ' closing.
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridDetalle )")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Builds proposed receipt lines from a purchase order and returns True once they are loaded,
    ''' False if an error reaches L0. Per order line, the quantity still available is cantpendiente
    ''' minus what other movements in Captura status already hold for the same order and article.
    ''' Only lines with a positive result are added, with enviada and recibida both set to that
    ''' quantity and pendiente 0.
    ''' </summary>
    Public Function RellenaGridDetallePedidos(ByVal Pedido As String) As Boolean
        On Error GoTo L0
        Dim Bln_Exito As Boolean = False
        Dim sSql As String
        Dim sp As New SqlClient.SqlCommand
        sSql = "SELECT D.Pedido, "
        sSql += " D.renglon, "
        ' The null columns are turned into empty strings so the Trim calls below receive a string
        ' instead of a database null.
        sSql += " D.id_sucursal,coalesce(D.id_sucursal1,'') id_sucursal1, "
        sSql += " D.cve_sucursal,coalesce(D.cve_sucursal1,'') cve_sucursal1, "
        sSql += " a.articulo, "
        sSql += " a.nombre, "
        sSql += " a.unidadvta, "
        sSql += " D.costoneto  as costo, "
        sSql += " D.Pedida, "
        ' Correlated subquery: sums quantities of the same article and order on movement details
        ' whose header is still in Captura, defaulting to 0 when none exist. Example: 10 pending
        ' with 4 already captured elsewhere leaves 6 to propose.
        sSql += " Coalesce((select sum(Md.cantidad) from movtosinventdet Md "
        sSql += " inner join movtosinvent M on M.Movimiento=Md.Movimiento"
        ' Leaving out the current movement stops its own captured quantities from being subtracted
        ' when the order is reloaded for a movement that is being edited.
        sSql += " where Md.pedido=D.Pedido and M.estatus = 'Captura' and M.movimiento <> @MovimientoActual and Md.articulo=D.articulo),0) as ArtRecCaptura, "
        sSql += " D.cantpendiente,"
        sSql += " D.iva, "
        sSql += " 0 as PorcDscto, 0 as Descuento"
        sSql += " FROM PedidosDet D inner join  alm.Articulos A on "
        sSql += " D.articulo = a.articulo "
        sSql += " WHERE D.id_empresa = @Empresa"
        sSql += " AND D.Pedido = @Pedido "
        sSql += " ORDER BY renglon"

        sp = New SqlClient.SqlCommand(sSql, Conexiones.Glb_cnnServer)
        sp.Parameters.AddWithValue("@MovimientoActual", txtMovimiento.Text.Trim)
        sp.Parameters.AddWithValue("@Empresa", If(NetVariables.Glb_Id_Empresa, ""))
        sp.Parameters.AddWithValue("@Pedido", If(Pedido, ""))
        Dim dr As SqlClient.SqlDataReader
        dr = sp.ExecuteReader
        Dim i As Integer = 0
        Cursor = Cursors.WaitCursor
        dtDetalleMovtosInv.Rows.Clear()
        Dim dCantidadVariable As Decimal
        Dim dCantidadFinal As Decimal
        Dim dImporte As Double = 0
        Dim dSubTotalFinal As Double = 0
        Dim dCostoNeto As Double
        ' Assigning Nothing to a Decimal sets it to 0.
        dCantidadVariable = Nothing
        dCantidadFinal = Nothing
        Dim Dbl_Iva As Double
        Dbl_Iva = 0
        Dim Dbl_ImpIva As Double = 0
        Dim Dbl_PorcDscto As Double = 0
        Dim Dbl_Dscto As Double = 0

        If dr.HasRows Then
            Do While dr.Read
                ' Example: cantpendiente 10 and ArtRecCaptura 10 give 0, so the line is skipped by
                ' the test below.
                dCantidadVariable = dr.Item("cantpendiente") - dr.Item("ArtRecCaptura")
                dCantidadFinal = dCantidadVariable
                If dCantidadVariable > 0 Then
                    RowTemDetalle = dtDetalleMovtosInv.NewRow

                    dCostoNeto = dr.Item("costo")
                    Dbl_Iva = dr.Item("iva")
                    ' Example: cost 12.5, quantity 6, IVA 16 and discount 0 give importe 75, IVA
                    ' 12 and subtotal 87. The query returns 0 for PorcDscto, so the discount term
                    ' is 0 here.
                    dImporte = dr.Item("costo") * dCantidadVariable
                    Dbl_ImpIva = (dCostoNeto * dCantidadVariable) * (Dbl_Iva / 100)
                    Dbl_PorcDscto = dr.Item("porcdscto")
                    Dbl_Dscto = (dCostoNeto * dCantidadVariable) * (Dbl_PorcDscto / 100)

                    ' Subtotal subtracts the discount, whereas the SQL in RellenaGridDetalle does
                    ' not; with discount 0 both yield the same figure.
                    dSubTotalFinal = dImporte + Dbl_ImpIva - Dbl_Dscto
                    RowTemDetalle.Item("Renglon") = Trim(dr.Item("Renglon"))
                    RowTemDetalle.Item("Id_Sucursal") = Trim(dr.Item("Id_Sucursal"))
                    RowTemDetalle.Item("Id_Sucursal1") = Trim(dr.Item("Id_Sucursal1"))
                    RowTemDetalle.Item("cve_sucursal") = Trim(dr.Item("cve_sucursal"))
                    RowTemDetalle.Item("cve_sucursal1") = Trim(dr.Item("cve_sucursal1"))
                    RowTemDetalle.Item("Articulo") = Trim(dr.Item("articulo"))
                    RowTemDetalle.Item("Descripcion") = dr.Item("Nombre").ToString.Trim
                    RowTemDetalle.Item("unidadvta") = Trim(dr.Item("unidadvta"))
                    RowTemDetalle.Item("enviada") = dCantidadVariable
                    RowTemDetalle.Item("recibida") = dCantidadFinal
                    RowTemDetalle.Item("pendiente") = 0
                    RowTemDetalle.Item("costo") = dCostoNeto
                    RowTemDetalle.Item("importe") = dImporte
                    RowTemDetalle.Item("iva") = Dbl_Iva
                    RowTemDetalle.Item("impiva") = Dbl_ImpIva
                    RowTemDetalle.Item("porcdscto") = dr.Item("porcdscto")
                    RowTemDetalle.Item("dscto") = dr.Item("descuento")
                    RowTemDetalle.Item("subtotal") = dSubTotalFinal
                    ' Order lines have no movement of their own, so each row is stamped with the
                    ' movement shown on the form.
                    RowTemDetalle.Item("movimiento") = txtMovimiento.Text.Trim

                    dtDetalleMovtosInv.Rows.Add(RowTemDetalle)
                End If
            Loop
        End If

        Cursor = Cursors.Default
        GridArti.DataSource = dtDetalleMovtosInv
        i = dtDetalleMovtosInv.Rows.Count
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " (" & i & ") Renglones "

        dr.Close()
        dr = Nothing
        sp = Nothing
        ' The flag becomes True only after the reader has been closed without error.
        Bln_Exito = True

        TotalesCotizacion()

        Return Bln_Exito
        Exit Function
L0:
        Cursor = Cursors.Default
        sp = Nothing
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridDetalle )")
        Return Bln_Exito
    End Function

    ''' <summary>
    ''' Header checks run only in modes 1 and 2; modes 0 and 6 skip both the checks and the save and
    ''' go straight to the reset at the end.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Then
            '----   VALIDACIONES 
            If TxtProovedor.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado el cliente, Verifica Codigo de Cliente Para Continuar", MsgBoxStyle.Critical, "Cliente Incorrecto para Cotizacion")
                TxtProovedor.Focus()
                Exit Sub
            End If
            If NetVariables.Glb_Id_Empresa.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la Empresa, Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If
            If cboSucursal.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una cotizacion sin haber especificado la sucursal, Favor de Verificar", MsgBoxStyle.Critical, "Sucursal Incorrecta")
                cboSucursal.Focus()
                Exit Sub
            End If
            If TxtConcepto.Text.Trim.Length <= 0 Then
                MsgBox("El Campo Concepto es obligatorio", MsgBoxStyle.Critical, "Concepto Incorrecto")
                TxtConcepto.Focus()
                Exit Sub
            End If

            ' A False result from ValidarOCxRecibir for the order number stops the save with a
            ' message saying the order has no pending lines.
            If Not ValidarOCxRecibir(txtOC.Text.Trim) Then
                MsgBox("El Pedido de Compra No tiene Partidas Pendientes Por Recibir", MsgBoxStyle.Exclamation, "OC Incorrecta")
                Exit Sub
            End If
        End If
        Select Case AccionMovtosInv
            Case 0
            Case 1
                Dim sFechaMovto As String
                sFechaMovto = Conexiones.Pub_FechayHora_Str(DpFecha.Value, 0)
                ' The array has 14 slots; indexes 12 and 13 are left as Nothing.
                Dim arrParam(13) As String         '-- Arreglo Columnas a Insertar
                arrParam(0) = NetVariables.Glb_Id_Empresa.Trim
                arrParam(1) = cboSucursal.Text.Trim
                arrParam(2) = ""   'Formato de Versiones
                arrParam(3) = sFechaMovto        '-- Fecha del Movimiento
                arrParam(4) = TxtProovedor.Text.Trim
                arrParam(5) = "RECPED"    '-- Movimiento
                arrParam(6) = TxtConcepto.Text.Trim
                arrParam(7) = txtComentarios.Text.Trim
                arrParam(8) = CboDoctoOrigen.Text
                arrParam(9) = Conexiones.Pub_FechayHora_Str(dpFechaDoctoOrigen.Value, 0)
                arrParam(10) = txtFolioOrigen.Text
                arrParam(11) = txtOC.Text
                Dim Arr_Resultado(4) As String
                ' As used below, the returned array carries the new movement id at index 0, its
                ' folio at 1 and a result code at 2, where 0 means success.
                Arr_Resultado = Conexiones.ALM_SP_Insertar_MovtosInvent_RecPed(arrParam, dtDetalleMovtosInv)
                If Val(Arr_Resultado(2)) = 0 Then
                    txtMovimiento.Text = Arr_Resultado(0)
                    txtFolio.Text = Arr_Resultado(1)
                    MsgBox("El Movimiento " & Trim(txtTipo.Text) & "- " & txtFolio.Text & "  Ha Sido Dado De Alta Correctamente", MsgBoxStyle.Information, "Movimiento de Almacen ")
                    Me.Cursor = Cursors.Default
                    ' Switching to mode 2 makes later saves go through the modify branch. The Exit
                    ' Sub below skips the reset, so the form stays on the saved movement with its
                    ' reloaded lines.
                    AccionMovtosInv = 2
                    RellenaGridDetalle(txtMovimiento.Text)
                    ' The status is read back from the database into the shared
                    ' EstatusMovimientoInv, which Actualizar checks again after asking for
                    ' confirmation.
                    EstatusMovimientoInv = Conexiones.DameValorMovtoAlmacen(NetVariables.Glb_Id_Empresa, cboSucursal.Text.Trim, txtMovimiento.Text.Trim, "Estatus")
                    If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                        Actualizar("RECPED", txtMovimiento.Text.Trim, cboSucursal.Text.Trim)
                    End If
                    Exit Sub
                Else
                    MsgBox("El Movimiento no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Movimiento de Almacen")
                    Exit Sub
                End If
            Case 2
                '  MODIFICACIONES 
                If MsgBox("Deseas Modificar el Documento : " & Trim(txtMovimiento.Text) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' A modification always moves the movement date to today, overwriting whatever the
                ' date picker held.
                DpFecha.Value = Conexiones.Pub_Muestra_Fecha(Now.Date, 0)
                Dim sFechaMovto As String
                sFechaMovto = Conexiones.Pub_FechayHora_Str(DpFecha.Value, 0)
                ' Eleven slots, index 10 unused; index 9 carries the current user.
                Dim arrParam(10) As String         '-- Arreglo Columnas a Insertar
                arrParam(0) = txtMovimiento.Text.Trim
                arrParam(1) = sFechaMovto        '-- Fecha del Movimiento
                arrParam(2) = TxtProovedor.Text.Trim
                arrParam(3) = TxtConcepto.Text.Trim
                arrParam(4) = txtComentarios.Text.Trim
                arrParam(5) = CboDoctoOrigen.Text
                arrParam(6) = Conexiones.Pub_FechayHora_Str(dpFechaDoctoOrigen.Value, 0)
                arrParam(7) = txtFolioOrigen.Text
                arrParam(8) = txtOC.Text
                arrParam(9) = NetVariables.Glb_Usuario
                Dim Arr_Resultado(2) As String
                Arr_Resultado = Conexiones.ALM_SP_Modificar_MovtosInvent_RecPed(arrParam, dtDetalleMovtosInv)
                ' For the modify wrapper, the result code is at index 0, and 0 means success.
                If Val(Arr_Resultado(0)) = 0 Then
                    MsgBox("El Movimiento  " & Trim(txtMovimiento.Text) & "  se ha modificado satisfactoriamente", MsgBoxStyle.Information, "Actualizacion de Cotizacion")

                    RellenaGridDetalle(txtMovimiento.Text)
                    ' Here the company comes from the main window combo, while the insert branch
                    ' uses NetVariables.Glb_Id_Empresa.
                    EstatusMovimientoInv = Conexiones.DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, cboSucursal.Text.Trim, txtMovimiento.Text.Trim, "Estatus")
                    If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                        Actualizar("RECPED", txtMovimiento.Text.Trim, cboSucursal.Text.Trim)
                    End If
                Else
                    MsgBox("El documento no se actualizo verifique informacion  ", MsgBoxStyle.Information, "Error al Actualizar Documento")
                    Exit Sub
                End If
            Case 6
        End Select
        ' Reached after a successful modification or in modes 0 and 6. Failed saves exit earlier,
        ' so entered data stays on screen. Setting the mode to Nothing makes it 0, which ResetTABS
        ' treats as browse mode.
        AccionMovtosInv = Nothing
        Reset()
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()
    End Sub

    ''' <summary>
    ''' Discards the capture: reloads the main list, returns to mode 0 and resets the form.
    ''' ResetTABS runs after the mode is cleared, so it picks the consultation tab when
    ''' AccionClientes is 0.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        RellenaGrid()
        AccionMovtosInv = Nothing
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset()
        ResetTABS()
        CmdSalir.Enabled = True
        Me.Text = My.Application.Info.ProductName & " Consulta de Documentos de Clientes "
    End Sub
    Private Sub CmdReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Fills the footer totals from the bound table with DataTable.Compute. TxtTotSubTotal gets the
    ''' sum of importe (before tax), while txtTotImporte gets the sum of subtotal (tax included).
    ''' Articles are counted as non-null Articulo values, and lines as the row count.
    ''' </summary>
    Public Sub TotalesCotizacion()
        If dtDetalleMovtosInv.Rows.Count > 0 Then
            TxtTotArticulos.Text = FormatNumber(dtDetalleMovtosInv.Compute("count(Articulo)", ""), 0)
            txtTotDescuentos.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(dscto)", ""), 2)
            TxtTotImpIva.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(impiva)", ""), 2)
            TxtTotRenglones.Text = FormatNumber(dtDetalleMovtosInv.Rows.Count, 0)
            TxtTotSubTotal.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(importe)", ""), 2)
            txtTotImporte.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(subtotal)", ""), 2)
        Else
            ' With no rows, every total box shows 0.
            TxtTotArticulos.Text = 0
            txtTotDescuentos.Text = 0
            TxtTotImpIva.Text = 0
            TxtTotRenglones.Text = 0
            TxtTotSubTotal.Text = 0
            txtTotImporte.Text = 0
        End If
    End Sub

    Public Sub EnviarCotizacion(ByVal iopc As Integer)

    End Sub

    ''' <summary>
    ''' Setting iSelectTab to 1 right before SelectTab lets the Selecting handler allow exactly that
    ''' one change. In modes 1 to 4 it opens the capture tab; otherwise it opens the consultation
    ''' tab only when AccionClientes is 0 and does nothing in any other case.
    ''' </summary>
    Public Sub ResetTABS()
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Or AccionMovtosInv = 3 Or AccionMovtosInv = 4 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        Else
            If NetVariables.AccionClientes = 0 Then
                iSelectTab = 1
                SSTab.SelectTab(TabConsulta)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancels every tab change unless iSelectTab is 1, then clears the flag, so clicks on the tabs
    ''' by the user are blocked and only changes made by the code go through.
    ''' </summary>
    Private Sub SSTab_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles SSTab.Selecting
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Takes the movement, branch and document type from the current row of the main list. It loads
    ''' that movement's status into EstatusMovimientoInv before calling Actualizar, because
    ''' Actualizar decides from that field.
    ''' </summary>
    Private Sub BtnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualizar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' indexrow and CurrentCell.RowIndex both point to the row that holds the focus.
        Dim indexrow = Grid.CurrentRow.Index
        Dim sMovto As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString()
        Dim sId_Sucursal As String = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString()
        EstatusMovimientoInv = Conexiones.DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal, sMovto, "Estatus")

        Dim sDocumento As String = Grid.Rows(indexrow).Cells("ColTipoMovimiento").Value
        Actualizar(sDocumento, sMovto, sId_Sucursal)
    End Sub
    ''' <summary>
    ''' After confirmation, calls the update stored-procedure wrapper only when the shared
    ''' EstatusMovimientoInv is CAPTURA, using the company from NetVariables. The main list is
    ''' reloaded only when the wrapper returns True. Callers must set EstatusMovimientoInv first.
    ''' </summary>
    Public Sub Actualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)
        If MsgBox("Deseas Actualizar  el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If
        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            If Conexiones.ALM_SP_Actualizar_MovtosInvent(NetVariables.Glb_Id_Empresa, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Actualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If
    End Sub

    ''' <summary>
    ''' The summary report button delegates entirely to GenerarReporte.
    ''' </summary>
    Private Sub CmdReporteResumido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub
End Class
