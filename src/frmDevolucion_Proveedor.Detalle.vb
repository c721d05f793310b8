' Handles the item-detail grid of the supplier-return form and the actions on the movement list.
' RellenaGridDetalle fills the shared dtDetalleDevolucion table, either from a saved return joined
' to its received movement or from the received movement alone, and binds it to GridArti.
' GridArti_CellEndEdit recalculates an edited line in that table and refreshes the form totals
' from it. The post and unpost buttons read the selected movement and its current status from Grid
' into MovimientoDevPro and EstatusDevPro. Actualizar and DesActualizar check that status before
' calling the stored-procedure wrappers and reloading the list.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only when the returned-quantity column is edited and AccionDevoluciones is 1 or 2. It
    ''' clamps and signs the quantity, recomputes the line amounts and then every total.
    ''' </summary>
    Private Sub GridArti_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellEndEdit
        If GridArti.Rows.Count > 0 And GridArti.Columns.Item(e.ColumnIndex).Name.Trim.ToUpper = "COLDEVUELTO" And (AccionDevoluciones = 1 Or AccionDevoluciones = 2) Then
            Dim dCantRecPed, dCantDevPro, dCostoDevPro, dImpDevpro, dPorcDscto, dPorcImp As Double

            dCantRecPed = Val(GridArti.Rows.Item(e.RowIndex).Cells("ColCantRecPed").Value)
            If IsNumeric(GridArti.Rows(e.RowIndex).Cells("ColDevuelto").Value) Then
                dCantDevPro = Val(GridArti.Rows(e.RowIndex).Cells("ColDevuelto").Value)
            Else
                dCantDevPro = dCantRecPed
            End If
            'COLOCAR EL NUMERO COMO NEGATIVO
            If dCantDevPro < 0 Then
                ' A negative entry is kept but cannot exceed the received amount. For example,
                ' with 10 received, an entry of -15 becomes -10.
                If dCantDevPro < (dCantRecPed * -1) Then  'evitar que la cantidad sea mayor a la recibida
                    dCantDevPro = dCantRecPed * -1
                End If
            Else   'esta es la primera observacion que se hace al capturar la cantidad
                If dCantDevPro > dCantRecPed Then   'evitar que la cantidad sea mayor a la recibida
                    dCantDevPro = dCantRecPed
                End If
                ' Returned quantities are always stored as negative numbers. With 10 received, an
                ' entry of 12 is first clamped to 10 and then becomes -10. The totals below count
                ' only rows with CantDevPro<0.
                dCantDevPro = dCantDevPro * -1
            End If
            dCostoDevPro = Val(GridArti.Rows(e.RowIndex).Cells("Costo").Value)
            dPorcImp = Val(GridArti.Rows(e.RowIndex).Cells("ColIva").Value)
            Dim SubImporte, Importe, ImporteCIVA As Double

            dPorcDscto = Val(GridArti.Rows(e.RowIndex).Cells("colPorcDscto").Value)

            ' The amounts follow the quantity's negative sign. With Costo 50, quantity -10 and IVA
            ' 16: SubImporte is -500, the tax is -80 and ImporteCIVA is -580.
            SubImporte = dCostoDevPro * dCantDevPro
            dImpDevpro = SubImporte * (dPorcImp / 100)
            ImporteCIVA = SubImporte + dImpDevpro
            ' This writes to the DataTable row bound to the edited grid row, so sorting the grid
            ' does not change which line is updated.
            Dim rowDev As DataRow = CType(GridArti.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            rowDev.Item("CantDevPro") = dCantDevPro
            ' subtotalDevPro receives the amount including tax, while ImporteDevPro receives the
            ' amount before tax.
            rowDev.Item("subtotalDevPro") = FormatNumber(ImporteCIVA, 2)
            rowDev.Item("impuestoDevPro") = FormatNumber(dImpDevpro, 2)
            rowDev.Item("ImporteDevPro") = FormatNumber(SubImporte, 2)


            'PONER LOS TOTALES

            Dim vTotArticulos, vTotDescto, vTotImpIva, vTotRen, vTotSub, vTotImporte As Double
            ' Compute returns DBNull when no row matches the filter, so each total falls back to
            ' 0. IIf evaluates both branches, so each Compute call runs twice.
            vTotArticulos = IIf(IsDBNull(dtDetalleDevolucion.Compute("sum(CantDevPro)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("sum(CantDevPro)", "CantDevPro<0"))
            vTotDescto = IIf(IsDBNull(dtDetalleDevolucion.Compute("sum(dsctoDevPro)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("sum(dsctoDevPro)", "CantDevPro<0"))
            vTotImpIva = IIf(IsDBNull(dtDetalleDevolucion.Compute("sum(ImpuestoDevPro)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("sum(ImpuestoDevPro)", "CantDevPro<>0"))
            vTotRen = IIf(IsDBNull(dtDetalleDevolucion.Compute("count(Articulo)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("count(Articulo)", "CantDevPro<0"))
            vTotSub = IIf(IsDBNull(dtDetalleDevolucion.Compute("sum(ImporteDevPro)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("sum(ImporteDevPro)", "CantDevPro<0"))
            vTotImporte = IIf(IsDBNull(dtDetalleDevolucion.Compute("sum(SubtotalDevPro)", "CantDevPro<0")), 0, dtDetalleDevolucion.Compute("sum(SubtotalDevPro)", "CantDevPro<0"))

            TxtTotArticulos.Text = FormatNumber(vTotArticulos, 0)
            txtTotDescuentos.Text = FormatNumber(vTotDescto, 2)
            TxtTotImpIva.Text = FormatNumber(vTotImpIva, 2)
            TxtTotRenglones.Text = FormatNumber(vTotRen, 0)
            TxtTotSubTotal.Text = FormatNumber(vTotSub, 2)
            txtTotImporte.Text = FormatNumber(vTotImporte, 2)

        End If
    End Sub

    ''' <summary>
    ''' With iOpc = 1, it loads a saved return (Movimiento) and adds the received quantities and
    ''' amounts from MovimientoRecPed. With any other value, it loads the lines of MovimientoRecPed
    ''' as a new return of everything that was received.
    ''' </summary>
    Public Sub RellenaGridDetalle(ByVal Movimiento As String, ByVal MovimientoRecPed As String, ByVal iOpc As Integer)

        ' On any error, control jumps to L0. Rows already added to dtDetalleDevolucion stay in the
        ' table.
        On Error GoTo L0
        Dim Consulta As String
        If iOpc = 1 Then
            ' consulta para el reporte detallado
            Consulta = " SELECT DEV.*, A.nombre, RecPed.cantidad as CantRecPed,  A.unidadvta, "
            Consulta = Consulta + " RecPed.ImporteRecPed,  "
            Consulta = Consulta + " RecPed.impuestoRecPed, "
            Consulta = Consulta + " 0 as DsctoRecPed, RecPed.ImporteRecPed + RecPed.impuestoRecPed as SubtotalRecPed"
            Consulta = Consulta + " From ("
            Consulta = Consulta + " Select  D.Id_Empresa, D.articulo,D.renglon, D.cantidad ,  "
            Consulta = Consulta + " D.costoneto AS Costo ,D.iva, D.costoneto  * D.cantidad as Importe,((D.costoneto * D.cantidad) * (D.iva/100)) as Impuesto, "
            Consulta = Consulta + " 0 as PorcDscto, 0 as Dscto, (D.costoneto  * D.cantidad)  + ((D.costoneto * D.cantidad) * (D.iva/100))   as Subtotal "
            Consulta = Consulta + " From movtosinventdet  D"
            Consulta = Consulta + " WHERE D.movimiento =@Movimiento) DEV "
            Consulta = Consulta + " Inner Join alm.Articulos A on A.articulo = DEV.articulo "
            ' The join is by article only. An article on several lines of the received movement
            ' is summed into one received quantity and amount, and an article missing there
            ' leaves the received columns NULL.
            Consulta = Consulta + " left join (Select articulo, SUM(cantidad) as cantidad, SUM(costoneto * cantidad) as ImporteRecPed, SUM((costoneto * cantidad) * (iva/100)) as impuestoRecPed From movtosinventdet Where movimiento=@MovimientoRecPed Group By articulo) RecPed on RecPed.articulo =DEV.articulo "
        Else
            ' In this branch, the received quantity and amounts come from the same line as the
            ' returned ones, so a new return starts out equal to the full receipt.
            Consulta = " Select  D.articulo,D.renglon, A.nombre, D.cantidad ,D.cantidad as CantRecPed, "
            Consulta = Consulta + " A.unidadvta, D.costoneto AS Costo ,D.iva,"
            Consulta = Consulta + " D.costoneto  * D.cantidad as Importe, "
            Consulta = Consulta + " D.costoneto  * D.cantidad as ImporteRecPed, "
            Consulta = Consulta + " ((D.costoneto * D.cantidad) * (D.iva/100))  as impuestoRecPed,"
            Consulta = Consulta + " ((D.costoneto * D.cantidad) * (D.iva/100)) as Impuesto,"
            Consulta = Consulta + " 0 as PorcDscto, 0 as Dscto, 0 as DsctoRecPed,"
            Consulta = Consulta + " (D.costoneto  * D.cantidad)  + ((D.costoneto * D.cantidad) * (D.iva/100))   as SubtotalRecPed,"
            Consulta = Consulta + " (D.costoneto  * D.cantidad)  + ((D.costoneto * D.cantidad) * (D.iva/100))   as Subtotal"
            Consulta = Consulta + " From movtosinventdet  D "
            Consulta = Consulta + " Inner Join alm.Articulos A on A.articulo = D.articulo "
            Consulta = Consulta + " WHERE D.movimiento =@MovimientoRecPed"

        End If


        Dim Comando As New SqlCommand(Consulta, Glb_cnnServer)
        ' The query for either branch uses @MovimientoRecPed. Only the iOpc = 1 query refers to
        ' @Movimiento.
        Comando.Parameters.AddWithValue("@MovimientoRecPed", MovimientoRecPed.Trim())
        If iOpc = 1 Then
            Comando.Parameters.AddWithValue("@Movimiento", Movimiento.Trim())
        End If

        Dim Lector As SqlDataReader = Comando.ExecuteReader()
        Dim iReg As Integer = 0
        Cursor = Cursors.WaitCursor
        ' The table is cleared before reading, so an empty result leaves the grid with no lines.
        dtDetalleDevolucion.Rows.Clear()


        If Lector.HasRows Then

            While Lector.Read()

                RowTemDetalle = dtDetalleDevolucion.NewRow()
                RowTemDetalle("articulo") = Trim(Lector("articulo"))
                RowTemDetalle("renglon") = Trim(Lector("renglon"))
                RowTemDetalle("Descripcion") = Lector.Item("Nombre").ToString.Trim
                RowTemDetalle("CantRecPed") = Lector.Item("CantRecPed")
                ' Returned-side values are negated as they are loaded, which matches the sign rule
                ' in GridArti_CellEndEdit. Received-side values keep the sign they have in the
                ' database.
                RowTemDetalle("CantDevPro") = Lector.Item("cantidad") * -1
                RowTemDetalle("unidadvta") = Lector.Item("unidadvta")
                RowTemDetalle("Costo") = Lector.Item("Costo")
                RowTemDetalle("iva") = Lector.Item("iva")
                RowTemDetalle("Porcdscto") = Lector.Item("porcdscto") * -1

                RowTemDetalle("ImporteRecPed") = Lector.Item("ImporteRecPed")
                RowTemDetalle("importeDevPro") = Lector.Item("importe") * -1

                RowTemDetalle("impuestoRecPed") = Lector.Item("impuestoRecPed")
                RowTemDetalle("impuestoDevPro") = Lector.Item("impuesto") * -1

                RowTemDetalle("dsctoRecPed") = Lector.Item("dsctoRecPed")
                RowTemDetalle("dsctoDevPro") = Lector.Item("dscto") * -1

                RowTemDetalle("SubtotalRecPed") = Lector.Item("SubtotalRecPed")
                RowTemDetalle("subtotalDevPro") = Lector.Item("subtotal") * -1

                RowTemDetalle("MovimientoRecPed") = MovimientoRecPed.Trim
                RowTemDetalle("MovimientoDevPro") = Movimiento.Trim

                dtDetalleDevolucion.Rows.Add(RowTemDetalle)
            End While

        End If

        Cursor = Cursors.Default
        ' Binding happens after the rows are filled, so the grid shows the loaded table. The edit
        ' handler depends on this binding through DataBoundItem.
        GridArti.DataSource = dtDetalleDevolucion

        iReg = dtDetalleDevolucion.Rows.Count

        ' The progress bar is set to full, and the form title shows the number of loaded lines.
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName + " (" + CStr(iReg) + ") Renglones "
        Lector.Close()
        Lector = Nothing
        Comando = Nothing
        Exit Sub

' The error path restores the cursor, closes the reader if it is open, and shows the error text.
L0:
        Cursor = Cursors.Default
        If Lector IsNot Nothing AndAlso Not Lector.IsClosed Then Lector.Close()
        Comando = Nothing
        Lector = Nothing
        MsgBox(Err.Description, , "Error ( RellenaGridDetalle )")
    End Sub

    ''' <summary>
    ''' A non-numeric supplier code clears both the code and the name. Otherwise the name is looked
    ''' up, and the entry is rejected unless the first four letters of Glb_EstatusProveedor,
    ''' upper-cased, are "NORM".
    ''' </summary>
    Private Sub txtProveedorConsulta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProveedorConsulta.LostFocus
        ' Errors are skipped, so a failed lookup does not stop focus from leaving the box.
        On Error Resume Next
        If IsNumeric(txtProveedorConsulta.Text) = False Then
            txtProveedorConsulta.Text = ""
            txtNomProveedorConsulta.Text = ""

        Else
            txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
            If Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) <> "NORM" Then
                Beep()
                MsgBox("El Proveedor : " + Trim(txtProveedorConsulta.Text) + " - " + Trim(txtNomProveedorConsulta.Text) + " No Presenta un Estatus NORMAL", MsgBoxStyle.Critical, "Proveedor no Valido")
                txtProveedorConsulta.Text = ""
                txtNomProveedorConsulta.Text = ""
                txtProveedorConsulta.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selection dialog is modal. After it closes, the code reads Glb_Proveedor and fills the
    ''' code and name boxes.
    ''' </summary>
    Private Sub cmdBuscaProvConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        txtProveedorConsulta.Text = Glb_Proveedor
        txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
        txtProveedorConsulta.Focus()
    End Sub

    Private Sub GridArti_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellContentClick

    End Sub


    ''' <summary>
    ''' The status is read from the database into EstatusDevPro before Actualizar runs, because
    ''' Actualizar checks that field rather than taking the status as a parameter.
    ''' </summary>
    Private Sub BtnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualizar.Click
        Dim sTipoMovimiento As String
        Dim row As Integer

        ' An empty list stops here, before the code reads CurrentRow.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If


        row = Grid.CurrentRow.Index
        MovimientoDevPro = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells.Item("ColMovimiento").Value.ToString
        Dim IdSucursal As String = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells.Item("ColSucursal").Value.ToString

        EstatusDevPro = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, IdSucursal, MovimientoDevPro, "Estatus")

        sTipoMovimiento = Grid.Rows(row).Cells.Item("ColTipoMovimiento").Value
        Actualizar(sTipoMovimiento, MovimientoDevPro, IdSucursal)

    End Sub

    ''' <summary>
    ''' After the user confirms, posting is allowed only from status "CAPTURA". The list is reloaded
    ''' only when the stored-procedure wrapper reports success.
    ''' </summary>
    Sub Actualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        If MsgBox("Deseas Actualizar  el Movimiento : " + Trim(sTipo.ToUpper) + "-" + Trim(sMovto) + " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = vbNo Then
            Exit Sub
        End If

        If EstatusDevPro.Trim.ToUpper = "CAPTURA" Then
            If ALM_SP_Actualizar_MovtosInvent(Glb_Id_Empresa, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Actualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If

    End Sub

    ''' <summary>
    ''' Follows the same order as BtnActualizar_Click: it reads the movement and branch, then the
    ''' current status, and then calls DesActualizar.
    ''' </summary>
    Private Sub btnDesactualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesactualizar.Click
        Dim sTipoMovimiento As String
        Dim row As Integer

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")

            Exit Sub
        End If
        row = Grid.CurrentRow.Index

        MovimientoDevPro = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells.Item("ColMovimiento").Value.ToString
        Dim IdSucursal As String = Grid.Rows.Item(Grid.CurrentCell.RowIndex).Cells.Item("ColSucursal").Value.ToString

        EstatusDevPro = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, IdSucursal, MovimientoDevPro, "Estatus")

        sTipoMovimiento = Grid.Rows(row).Cells.Item("ColTipoMovimiento").Value
        DesActualizar(sTipoMovimiento, MovimientoDevPro, IdSucursal)
    End Sub

    ''' <summary>
    ''' After the user confirms, unposting is allowed only when the status equals "ACTUALIZAD",
    ''' ignoring case and surrounding spaces. The list is reloaded only when
    ''' SP_DesactualizarMovtoInvent reports success.
    ''' </summary>
    Sub DesActualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        If MsgBox("Deseas Desctualizar el Movimiento : " + Trim(sTipo.ToUpper) + "-" + Trim(sMovto) + " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = vbNo Then
            Exit Sub
        End If

        If EstatusDevPro.Trim.ToUpper = "ACTUALIZAD" Then

            If SP_DesactualizarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Desactualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus ACTUALIZAD", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If

    End Sub


    ''' <summary>
    ''' Delegates entirely to GenerarReporte.
    ''' </summary>
    Private Sub CmdReporteResumido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub
End Class
