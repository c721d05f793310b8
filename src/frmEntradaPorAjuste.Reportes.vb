' Builds and shows the Crystal stock-movement report for the row selected in Grid. It also
' reverses posted movements, looks up and checks suppliers, picks a purchase order to fill the
' receipt detail, and keeps received and pending quantities consistent in GridArti. For the
' report, GenerarReporte loads a template into the shared Reporte object. It then fills header
' formula fields from one query, and GeneraReporteMovtoAlmacen supplies the detail lines as a
' DataTable. State moves between steps through module-level values: Glb_Proveedor comes back from
' frmSelProveedor, sOC_Sel and sConcepto_OC_Sel come back from frmSelOrdenCompra, and
' EstatusMovimientoInv must be set by btnDesactualizar_Click before DesActualizar reads it. Each
' lookup and report query runs on the shared Glb_cnnServer connection.
Imports System.Data.SqlClient
Imports OfficeOpenXml
Imports OfficeOpenXml.Style
Imports OfficeOpenXml.Table

Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the movement in the grid's current row only after the user confirms. Header values go
    ''' into the report as formula fields, and detail lines become its data source.
    ''' </summary>
    Public Sub GenerarReporte()
        Dim Indice As Integer

        ' Without this guard, an empty grid or a missing current row would make the cell reads
        ' below throw. Instead the user is told and the method stops.
        If Grid.Rows.Count < 1 OrElse Grid.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        Indice = Grid.CurrentRow.Index


        ' Cells are read by column name, so the grid must define ColMovimiento and
        ' ColTipoMovimiento.
        Dim Movimiento As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

        Dim TipoMovto As String = Grid.Rows(Indice).Cells("ColTipoMovimiento").Value

        ' The template is chosen by movement type, ignoring case. For example, "recped" with
        ' prefix X loads rptRecPed_X.rpt. Every other type, ENTRAD included, uses the rptEntrada_
        ' template.
        Select Case UCase(TipoMovto)
            Case "RECPED"
                NombreReporteCrystal = "rptRecPed_" & Glb_Prefijo_Reporte & ".rpt"
            Case "ENTRAD"
                NombreReporteCrystal = "rptEntrada_" & Glb_Prefijo_Reporte & ".rpt"
            Case Else
                NombreReporteCrystal = "rptEntrada_" & Glb_Prefijo_Reporte & ".rpt"

        End Select

        If MsgBox("Deseas Imprimir El Reporte del MOVIMIENTO : " & Trim(Movimiento), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Generar Reporte de MOVIMIENTO : " & Trim(Movimiento)) = vbYes Then

            Dim ViewerReporteMovInv As New FrmReporte

            ' The full path is GlbRutaAccesoReportes\Glb_Modulo\file. Because Reporte is shared,
            ' each load replaces the template loaded before it.
            Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)

            ' Runs with the company chosen in the main window's combo, before the company formula
            ' fields are filled.
            DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim)

            ' Crystal formula text must be a quoted string literal, so each value is wrapped in
            ' single quotes and inner quotes are doubled. For example, O'Neil becomes 'O''Neil'.
            Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
            Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"

            ' The header query text comes from EstableceSqlReporteMovtosAlmacen, built from the
            ' trimmed movement and its type.
            Dim strsql As String = EstableceSqlReporteMovtosAlmacen(Trim(Movimiento), TipoMovto)
            Dim Comando As New SqlCommand(strsql, Glb_cnnServer)
            Dim Rs As SqlClient.SqlDataReader = Comando.ExecuteReader

            If Rs.HasRows Then

                ' Every row read writes to the same formula fields, so when the query returns
                ' several rows the last one's values are the ones printed. With no rows, the
                ' header formulas are left unchanged.
                Do While Rs.Read

                    Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Trim(Rs!Tipo) & "'"
                    Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Trim(Movimiento) & "'"

                    Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Trim(Rs!Folio) & "'"
                    ' Dates are written as dd/MM/yyyy. FechaDoctoOrigen further down is only
                    ' trimmed, so it keeps whatever text form the reader gives it.
                    Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(Rs!Fecha, "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Trim(Rs!Estatus) & "'"
                    Reporte.DataDefinition.FormulaFields("Pedido").Text = "'" & Trim(Rs!OC) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaPedido").Text = "'" & Format(Rs!FechaOC, "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("SolicitaPedido").Text = "'" & Trim(Rs!SolicitaPedido) & "'"
                    Reporte.DataDefinition.FormulaFields("Comprador").Text = "'" & Trim(Rs!Comprador) & "'"

                    Reporte.DataDefinition.FormulaFields("DoctoOrigen").Text = "'" & Trim(Rs!DoctoOrigen) & "'"
                    Reporte.DataDefinition.FormulaFields("FolioDoctoOrigen").Text = "'" & Trim(Rs!FolioDoctoOrigen) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaDoctoOrigen").Text = "'" & Trim(Rs!FechaDoctoOrigen) & "'"

                    Reporte.DataDefinition.FormulaFields("Proveedor").Text = "'" & Replace(Trim(Rs!Proveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("NombreProveedor").Text = "'" & Replace(Trim(Rs!NombreProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("DireccionProveedor").Text = "'" & Replace(Trim(Rs!DireccionProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ColoniaProveedor").Text = "'" & Replace(Trim(Rs!ColoniaProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("MunicipioProveedor").Text = "'" & Replace(Trim(Rs!CiudadProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("EstadoProveedor").Text = "'" & Replace(Trim(Rs!EstadoProveedor), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("PaisProveedor").Text = "'" & Replace(Trim(Rs!PaisProveedor), "'", "''") & "'"


                    Reporte.DataDefinition.FormulaFields("ReferenciaMovto").Text = "'" & Replace(Trim(Rs!Referencia), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(Rs!Coment1), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Trim(Rs!id_Usuario) & "'"
                    Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(Rs!id_sucursal) & "'"

                Loop

            End If

            ' The header reader is closed before GeneraReporteMovtoAlmacen opens its own reader on
            ' the same connection.
            Rs.Close()
            Comando = Nothing
            Rs = Nothing
            ' The detail rows become the report's data source. The viewer is then opened
            ' non-modally and maximized.
            DtMovtoAlmacen = GeneraReporteMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Trim(Movimiento))

            Reporte.SetDataSource(DtMovtoAlmacen)
            ViewerReporteMovInv.Visor.ReportSource = Reporte
            ViewerReporteMovInv.WindowState = FormWindowState.Maximized
            ViewerReporteMovInv.Show()
        End If
    End Sub
    ''' <summary>
    ''' Runs the detail query from EstableceSqlReporteMovtosAlmacenDetalle and copies each row into
    ''' a new dsAlmacen.RptMovtosAlmacenDataTable. If an error occurs while reading, the L0 handler
    ''' closes the reader, clears the rows already added and shows the error text, so the caller
    ''' gets an empty table rather than a partial one.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, sMovimiento As String) As DataTable
        On Error GoTo L0
        Dim SqlStr As String
        SqlStr = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))
        GeneraReporteMovtoAlmacen = New dsAlmacen.RptMovtosAlmacenDataTable
        Dim Comando As New SqlCommand(SqlStr, Glb_cnnServer)
        Dim Rs As SqlClient.SqlDataReader = Comando.ExecuteReader
        Dim dr As DataRow
        GeneraReporteMovtoAlmacen.Rows.Clear()

        If Rs.HasRows Then
            Do While Rs.Read

                dr = GeneraReporteMovtoAlmacen.NewRow
                dr("TipoMovto") = Trim(Rs!Tipo)
                dr("Movimiento") = Trim(Rs!Movimiento)
                dr("Articulo") = Trim(Rs!Articulo)
                dr("Division") = Trim(Rs!Division)
                dr("Depto") = Trim(Rs!Depto)
                dr("Familia") = Trim(Rs!Familia)
                dr("Descripcion") = Trim(Rs!nombre)
                ' Amounts are stored as text with two decimals and the regional digit grouping.
                ' For example, 1234.5 can become "1,234.50", so the report receives strings, not
                ' numbers.
                dr("Pedida") = FormatNumber(Rs!Cantidad, 2)
                dr("Costo") = FormatNumber(Rs!Costo, 2)
                dr("SubTotal") = FormatNumber(Rs!SubTotal, 2)
                dr("Descuento") = FormatNumber(Rs!Descuento, 2)
                dr("ImpIva") = FormatNumber(Rs!Impuesto, 2)
                dr("Importe") = FormatNumber(Rs!Importe, 2)
                dr("Iva") = Trim(Rs!Iva)
                dr("PorcDescuento") = Trim(Rs!PorcDscto)

                GeneraReporteMovtoAlmacen.Rows.Add(dr)

            Loop

        End If
        Rs.Close()
        Comando = Nothing
        Rs = Nothing
        Exit Function
L0:
        If Rs IsNot Nothing Then Rs.Close()
        Comando = Nothing
        Rs = Nothing
        GeneraReporteMovtoAlmacen.Rows.Clear()
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteMovtoAlmacen ) ")
    End Function
    Public Function SqlReportes(ByVal iOpt As Integer, ByVal sCveDocumento As String) As String
        Dim sVta As String = ""

        Return sVta
    End Function
    ''' <summary>
    ''' Opens the supplier picker modally, reads the chosen code back from Glb_Proveedor and fills
    ''' in its name. Under On Error Resume Next, any step that fails is skipped.
    ''' </summary>
    Private Sub BtnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles BtnBuscarProveedor.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        TxtProovedor.Text = Glb_Proveedor
        TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
        TxtProovedor.Focus()
    End Sub
    ''' <summary>
    ''' A non-numeric code clears both boxes. A numeric code is looked up and then rejected unless
    ''' Glb_EstatusProveedor, trimmed and upper-cased, starts with NORM. For example, "Normal"
    ''' passes, while "BAJA" clears the fields and puts focus back on the code box.
    ''' </summary>
    Private Sub TxtProovedor_LostFocus(sender As Object, e As EventArgs) Handles TxtProovedor.LostFocus
        On Error Resume Next
        If IsNumeric(TxtProovedor.Text) = False Then
            TxtProovedor.Text = ""
            TxtNombreProveedor.Text = ""
        Else

            TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
            If Not Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) = "NORM" Then
                Beep()
                MsgBox("El Proveedor : " & Trim(TxtProovedor.Text) & " - " & Trim(TxtNombreProveedor.Text) & " No Presenta un Estatus NORMAL", vbCritical, "Proveedor no Valido")
                TxtProovedor.Text = ""
                TxtNombreProveedor.Text = ""
                TxtProovedor.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A supplier is required. Supplier, name and branch are passed to frmSelOrdenCompra, whose
    ''' choice comes back in sOC_Sel. An empty choice leaves the form untouched.
    ''' </summary>
    Private Sub btnBuscaOC_Click(sender As Object, e As EventArgs) Handles btnBuscaOC.Click
        If TxtProovedor.Text.Trim.Length <= 0 Then
            MsgBox("Debes especificar el Proveedor para mostrar las OC pendientes de recepcionar", vbExclamation, "")
            Exit Sub
        End If

        frmSelOrdenCompra.TxtProovedor.Text = TxtProovedor.Text
        frmSelOrdenCompra.TxtNombreProveedor.Text = TxtNombreProveedor.Text
        frmSelOrdenCompra.Txt_Id_Sucursal.Text = cboSucursal.Text
        frmSelOrdenCompra.ShowDialog()
        If Not sOC_Sel.Trim.Length > 0 Then Exit Sub

        ' The detail grid is reloaded from the chosen order. When txtOC already holds a different
        ' order, the user must confirm first, because the reload replaces the receipt detail.
        ' Declining keeps the old order and its detail.
        If txtOC.Text.Trim.Length > 0 And sOC_Sel.Trim.Length > 0 Then
            If txtOC.Text <> sOC_Sel Then
                If (MsgBox("Estas seguro de cambiar la OC, se actualizara la informacion del detalle de la recepcion ", vbQuestion + vbYesNo, "Pedido de Origen ha sido modificado")) = vbYes Then
                    RellenaGridDetallePedidos(sOC_Sel)
                Else
                    Exit Sub
                End If
            Else
                RellenaGridDetallePedidos(sOC_Sel)
            End If
        Else
            RellenaGridDetallePedidos(sOC_Sel)
        End If

        ' The order number and its concept are written only after the grid has been refilled.
        txtOC.Text = sOC_Sel
        TxtConcepto.Text = sConcepto_OC_Sel
        txtOC.Focus()
    End Sub
    ''' <summary>
    ''' Returns whether the order still has any line with quantity pending. The order number is sent
    ''' as a parameter rather than joined into the SQL text.
    ''' </summary>
    Public Function ValidarOCxRecibir(ByVal sPedido As String) As Boolean
        On Error GoTo L0

        Dim sSql As String = ""
        sSql += " Select articulo from PedidosDet "
        sSql += " Where Pedido=@Pedido"
        sSql += " and CantPendiente> 0"

        Dim Comando As New SqlCommand(sSql, Glb_cnnServer)
        ' If(sPedido, "") sends an empty string when sPedido is Nothing, so the parameter always
        ' carries a value.
        Comando.Parameters.AddWithValue("@Pedido", If(sPedido, ""))
        Dim Rs As SqlClient.SqlDataReader = Comando.ExecuteReader
        Dim k As Integer = 0
        Cursor = Cursors.WaitCursor

        ' True when at least one line of the order still has CantPendiente above 0.
        ' The reader is closed before returning: left open it blocks the next command on the shared
        ' connection ("There is already an open DataReader").
        Dim bHayPendientes As Boolean = Rs.HasRows
        Rs.Close()
        If bHayPendientes Then
            Return True
        Else
            Return False
        End If
        Exit Function
' On error the function shows the message and returns False, so callers treat a failed check the
' same as "nothing pending".
L0:

        Comando = Nothing
        ValidarOCxRecibir = False
        MsgBox(Err.Description, vbCritical, "Error ( ValidarOCxRecibir )")

    End Function
    ''' <summary>
    ''' Applies the same numeric and NORM status check as TxtProovedor_LostFocus, here to the
    ''' consultation filter boxes.
    ''' </summary>
    Private Sub txtProoveedorConsulta_LostFocus(sender As Object, e As EventArgs) Handles txtProveedorConsulta.LostFocus
        On Error Resume Next
        If IsNumeric(txtProveedorConsulta.Text) = False Then
            txtProveedorConsulta.Text = ""
            txtNomProveedorConsulta.Text = ""
        Else

            txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
            If Not Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) = "NORM" Then
                Beep()
                MsgBox("El Proveedor : " & Trim(txtProveedorConsulta.Text) & " - " & Trim(txtNomProveedorConsulta.Text) & " No Presenta un Estatus NORMAL", vbCritical, "Proveedor no Valido")
                txtProveedorConsulta.Text = ""
                txtNomProveedorConsulta.Text = ""
                txtProveedorConsulta.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same picker flow as BtnBuscarProveedor_Click, but fills the consultation filter.
    ''' </summary>
    Private Sub cmdBuscaProvConsulta_Click(sender As Object, e As EventArgs) Handles cmdBuscaProvConsulta.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        txtProveedorConsulta.Text = Glb_Proveedor
        txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
        txtProveedorConsulta.Focus()
    End Sub
    Private Sub TxtCodigoArticulo_Resize(sender As Object, e As EventArgs)

    End Sub
    Private Sub TxtCodigoArticulo_TextChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Reads the movement and its branch from the selected row and loads that movement's current
    ''' Estatus into EstatusMovimientoInv. Only then does it call DesActualizar, which decides from
    ''' that shared value.
    ''' </summary>
    Private Sub btnDesactualizar_Click(sender As Object, e As EventArgs) Handles btnDesactualizar.Click
        Dim Indice As Integer

        If Grid.Rows.Count < 1 OrElse Grid.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        Indice = Grid.CurrentRow.Index


        Dim Movimiento As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim Id_sucursal As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString

        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Id_sucursal, Movimiento, "Estatus")

        Dim TipoMovto As String = Grid.Rows(Indice).Cells("ColTipoMovimiento").Value
        DesActualizar(TipoMovto, Movimiento, Id_sucursal)
    End Sub
    ''' <summary>
    ''' After confirmation, the reversal runs only when the status is ACTUALIZAD (trimmed, any
    ''' case). If SP_DesactualizarMovtoInvent reports success, the main grid is reloaded with
    ''' RellenaGrid; if it returns False, nothing further happens here.
    ''' </summary>
    Public Sub DesActualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        If MsgBox("Deseas Desctualizar el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = vbNo Then
            Exit Sub
        End If

        If EstatusMovimientoInv.Trim.ToUpper = "ACTUALIZAD" Then
            If SP_DesactualizarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Desactualizo satisfactoriamente ", vbExclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus ACTUALIZAD", vbExclamation, "Estatus Incorrecto")
        End If
    End Sub

    Private Sub GridArti_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles GridArti.CellBeginEdit

    End Sub
    ''' <summary>
    ''' Runs after editing Recibida or ColDevuelta. Blank or non-numeric Enviada and Recibida cells
    ''' are first reset to 0, so the Double reads below get a number.
    ''' </summary>
    Private Sub GridArti_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GridArti.CellEndEdit

        ' Column names are compared upper-cased, so "Recibida" and "RECIBIDA" match alike.
        If GridArti.Rows.Count > 0 And (GridArti.Columns(e.ColumnIndex).Name.ToUpper = "RECIBIDA" Or GridArti.Columns(e.ColumnIndex).Name.ToUpper = "COLDEVUELTA") Then
            If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("Enviada").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("Enviada").Value) Then
                GridArti.Rows(e.RowIndex).Cells("Enviada").Value = 0
            End If

            If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("Recibida").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("Recibida").Value) Then
                GridArti.Rows(e.RowIndex).Cells("Recibida").Value = 0
            End If

            Dim Dbl_CantPedida As Double = GridArti.Rows(e.RowIndex).Cells("Enviada").Value
            Dim Dbl_CantRecibida As Double = GridArti.Rows(e.RowIndex).Cells("Recibida").Value

            ' A received quantity above the sent quantity is reset to 0 rather than capped. For
            ' example, sent 10 and received 12 gives received 0 and pending 10, while received 7
            ' gives pending 3.
            If Dbl_CantRecibida > Dbl_CantPedida And Dbl_CantRecibida > 0 Then
                Dbl_CantRecibida = 0

            End If

            ' Only edits to Recibida write back the received and pending values. An edit to
            ' ColDevuelta gets just the zero-defaulting above.
            If GridArti.Columns(e.ColumnIndex).Name.ToUpper.Trim = "RECIBIDA" Then
                Dim Dbl_CantPendiente As Double = Dbl_CantPedida - Dbl_CantRecibida
                GridArti.Rows(e.RowIndex).Cells("Recibida").Value = Dbl_CantRecibida
                GridArti.Rows(e.RowIndex).Cells("Pendiente").Value = Dbl_CantPendiente

            End If

        End If
    End Sub

    ''' <summary>
    ''' An added row with a blank Enviada is left alone. A row with an article gets an editable,
    ''' light-green Recibida cell when AccionMovtosInv is 1 or 2, and a read-only, white one
    ''' otherwise. Setting CurrentCell also moves the selection to each added row.
    ''' </summary>
    Private Sub GridArti_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GridArti.RowsAdded

        If GridArti.Rows(e.RowIndex).Cells("Enviada").Value.ToString.Trim.Length = 0 Then Exit Sub

        If GridArti.Rows(e.RowIndex).Cells("Articulo").Value.ToString.Trim.Length > 0 Then
            If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Then
                GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("Recibida")
                GridArti.CurrentCell.ReadOnly = False
                GridArti.Rows(e.RowIndex).Cells("Recibida").Style.BackColor = Color.LightGreen
            Else
                GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("Recibida")
                GridArti.CurrentCell.ReadOnly = True
                GridArti.Rows(e.RowIndex).Cells("Recibida").Style.BackColor = Color.White
            End If
        End If

    End Sub
    ''' <summary>
    ''' Clicking ColPoliza or ColCPoliza opens frmVerCtbPoliza in CONSULTA mode for that policy.
    ''' Header clicks (row index below 0) and empty policy numbers do nothing.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim Poliza As String
        Dim indi As Integer

        indi = e.RowIndex

        If indi < 0 Then
            Exit Sub
        End If
        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then

            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If


            ''Abrimos la Pantalla 
            If Trim(Poliza) = "" Then Exit Sub
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = Poliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            ' After the dialog closes, the form is closed and its reference cleared, so the next
            ' click works with a fresh default instance.
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing

        End If

    End Sub

End Class
