' Prints the inventory movement in the Grid's current row as a Crystal report and handles this
' form's supplier, purchase-order and grid events. GenerarReporte fills the header formula fields
' from one query, builds the detail table through GeneraReporteMovtoAlmacen, and hands both to a
' FrmReporte viewer. btnDesactualizar_Click stores the movement status in the shared
' EstatusMovimientoInv, which DesActualizar then checks, so the two must run in that order.
' Supplier fields are filled through TraeProveedor and then judged by Glb_EstatusProveedor, while
' the order chooser hands back its pick through sOC_Sel and sConcepto_OC_Sel. Edits in GridArti
' keep Recibida within Enviada and recompute Pendiente.
Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the report for the selected movement. Nothing is opened when the grid is
    ''' empty or the user answers No. Formula fields are set before the detail data source is
    ''' attached and before the viewer receives the report.
    ''' </summary>
    Public Sub GenerarReporte()
        Dim Sql As String, iRow As Integer

        ' Guards the CurrentRow use below, which has no row to give on an empty grid.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        iRow = Grid.CurrentRow.Index

        Dim sMovimiento As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim sTipoMovimiento As String

        ' RECPED and ENTRAD both pick the same file, so a prefix of 01 gives rptRecPed_01.rpt. Any
        ' other type leaves NombreReporteCrystal with whatever value it held before this call.
        sTipoMovimiento = Grid.Rows.Item(iRow).Cells("ColTipoMovimiento").Value
        Select Case UCase(sTipoMovimiento)
            Case "RECPED"
                NombreReporteCrystal = "rptRecPed_" & Glb_Prefijo_Reporte & ".rpt"
            Case "ENTRAD"
                NombreReporteCrystal = "rptRecPed_" & Glb_Prefijo_Reporte & ".rpt"
        End Select

        If MsgBox("Deseas Imprimir El Reporte del MOVIMIENTO : " & Trim(sMovimiento), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte de MOVIMIENTO : " & Trim(sMovimiento)) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim frmReporteVisor As New FrmReporte

        ' The path is assembled as reports root, then module folder, then file name, joined by
        ' backslashes.
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)

        ' Called with the company chosen in the main window before the company formula fields
        ' below are filled.
        DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim())

        ' Each formula holds a quoted string literal, so quotes inside the value are doubled:
        ' ABC'S becomes 'ABC''S'. RFC and phone are wrapped without doubling.
        Reporte.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields.Item("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields.Item("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields.Item("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
        Reporte.DataDefinition.FormulaFields.Item("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"

        ' Header query for the movement. Each row read overwrites the same formula fields, so with
        ' several rows the values of the last one are printed.
        Sql = EstableceSqlReporteMovtosAlmacen(Trim(sMovimiento), sTipoMovimiento)
        Dim cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        If dr.HasRows Then
            Do While dr.Read
                Reporte.DataDefinition.FormulaFields.Item("Sucursal").Text = "'" & Trim(dr.Item("id_sucursal")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("TipoMovto").Text = "'" & Trim(dr.Item("Tipo")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("Movimiento").Text = "'" & Trim(sMovimiento) & "'"
                Reporte.DataDefinition.FormulaFields.Item("FolioMovto").Text = "'" & Trim(dr.Item("Folio")) & "'"
                ' Dates print day first with two-digit day and month and a four-digit year.
                Reporte.DataDefinition.FormulaFields.Item("FechaMovto").Text = "'" & Format(dr.Item("Fecha"), "dd/MM/yyyy") & "'"
                Reporte.DataDefinition.FormulaFields.Item("Estatus").Text = "'" & Trim(dr.Item("Estatus")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("Pedido").Text = "'" & Trim(dr.Item("OC")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("FechaPedido").Text = "'" & Format(dr.Item("FechaOC"), "dd/MM/yyyy") & "'"
                Reporte.DataDefinition.FormulaFields.Item("SolicitaPedido").Text = "'" & Trim(dr.Item("SolicitaPedido")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("Comprador").Text = "'" & Trim(dr.Item("Comprador")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("DoctoOrigen").Text = "'" & Trim(dr.Item("DoctoOrigen")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("FolioDoctoOrigen").Text = "'" & Trim(dr.Item("FolioDoctoOrigen")) & "'"
                ' This date is only trimmed, not formatted, so it prints in the text form the
                ' reader returns.
                Reporte.DataDefinition.FormulaFields.Item("FechaDoctoOrigen").Text = "'" & Trim(dr.Item("FechaDoctoOrigen")) & "'"
                Reporte.DataDefinition.FormulaFields.Item("Proveedor").Text = "'" & Replace(Trim(dr.Item("Proveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("NombreProveedor").Text = "'" & Replace(Trim(dr.Item("NombreProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("DireccionProveedor").Text = "'" & Replace(Trim(dr.Item("DireccionProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("ColoniaProveedor").Text = "'" & Replace(Trim(dr.Item("ColoniaProveedor")), "'", "''") & "'"
                ' The report's municipality field is filled from the CiudadProveedor column.
                Reporte.DataDefinition.FormulaFields.Item("MunicipioProveedor").Text = "'" & Replace(Trim(dr.Item("CiudadProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("EstadoProveedor").Text = "'" & Replace(Trim(dr.Item("EstadoProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("PaisProveedor").Text = "'" & Replace(Trim(dr.Item("PaisProveedor")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("ReferenciaMovto").Text = "'" & Replace(Trim(dr.Item("Referencia")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("ConceptoMovto").Text = "'" & Replace(Trim(dr.Item("Coment1")), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields.Item("id_Usuario").Text = "'" & Trim(dr.Item("id_Usuario")) & "'"

            Loop

        End If

        ' The header reader is closed before GeneraReporteMovtoAlmacen runs its own command on the
        ' same Glb_cnnServer connection, which cannot serve a second reader while this one is
        ' open.
        dr.Close()
        cmd = Nothing
        dr = Nothing
        ' Detail rows go into the shared DtMovtoAlmacen, which then becomes the report's data
        ' source.
        DtMovtoAlmacen = GeneraReporteMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Trim(sMovimiento))

        Reporte.SetDataSource(DtMovtoAlmacen)
        frmReporteVisor.Visor.ReportSource = Reporte


        frmReporteVisor.WindowState = FormWindowState.Maximized
        frmReporteVisor.Show()

    End Sub
    ''' <summary>
    ''' Returns a typed RptMovtosAlmacen table with one row per detail row that the query yields for
    ''' the movement. If an error is raised the handler closes the reader, clears the rows, shows
    ''' the message and returns the table, so the caller gets rows or an empty table rather than an
    ''' exception.
    ''' </summary>
    Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable
        On Error GoTo Error_Renamed
        Dim dtDetalle As DataTable
        Dim SqlDet As String


        SqlDet = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))
        dtDetalle = New dsAlmacen.RptMovtosAlmacenDataTable
        Dim cmd As New SqlClient.SqlCommand(SqlDet, Glb_cnnServer)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

        dtDetalle.Rows.Clear()
        If dr.HasRows Then
            While dr.Read
                Dim RegTablaAux As DataRow = dtDetalle.NewRow
                ' Text columns are trimmed, and the article's nombre column feeds Descripcion.
                RegTablaAux("TipoMovto") = Trim(dr.Item("Tipo"))
                RegTablaAux("Movimiento") = Trim(dr.Item("Movimiento"))
                RegTablaAux("Articulo") = Trim(dr.Item("Articulo"))
                RegTablaAux("Division") = Trim(dr.Item("Division"))
                RegTablaAux("Depto") = Trim(dr.Item("Depto"))
                RegTablaAux("Familia") = Trim(dr.Item("Familia"))
                RegTablaAux("Descripcion") = Trim(dr.Item("nombre"))
                ' Amounts are stored as text with two decimals and digit grouping, e.g. 1234.5
                ' becomes 1,234.50 where the culture uses those separators.
                RegTablaAux("Pedida") = FormatNumber(dr.Item("Cantidad"), 2)
                RegTablaAux("Costo") = FormatNumber(dr.Item("Costo"), 2)
                RegTablaAux("SubTotal") = FormatNumber(dr.Item("SubTotal"), 2)
                RegTablaAux("Descuento") = FormatNumber(dr.Item("Descuento"), 2)
                RegTablaAux("ImpIva") = FormatNumber(dr.Item("Impuesto"), 2)
                RegTablaAux("Importe") = FormatNumber(dr.Item("Importe"), 2)
                ' The tax and discount rates are only trimmed, not formatted, so they keep the
                ' reader's text form.
                RegTablaAux("Iva") = Trim(dr.Item("Iva"))
                RegTablaAux("PorcDescuento") = Trim(dr.Item("PorcDscto"))
                dtDetalle.Rows.Add(RegTablaAux)

            End While
        End If

        dr.Close()
        cmd = Nothing
        dr = Nothing
        Return dtDetalle

' Reached only through On Error; the normal path has already returned above.
Error_Renamed:
        If dr IsNot Nothing Then dr.Close()
        cmd = Nothing
        dr = Nothing
        dtDetalle.Rows.Clear()
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteMovtoAlmacen ) ")
        Return dtDetalle
    End Function
    Function SqlReportes(ByVal iOpt As Integer, ByVal sCveDocumento As String) As String
        Dim strSql As String = ""

        Return strSql
    End Function
    ''' <summary>
    ''' Opens the supplier picker modally and reads the chosen code from Glb_Proveedor once it
    ''' closes. On Error Resume Next lets a failed step pass without a message.
    ''' </summary>
    Private Sub BtnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles BtnBuscarProveedor.Click
        On Error Resume Next
        frmSelProveedor.ShowDialog()
        TxtProovedor.Text = Glb_Proveedor
        TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
        TxtProovedor.Focus()
    End Sub
    ''' <summary>
    ''' Non-numeric input clears code and name. A numeric code is looked up and then rejected unless
    ''' its status starts with NORM after trimming and upper-casing: "normal " passes, "BAJA" is
    ''' cleared with a warning and focus returns to the code box.
    ''' </summary>
    Private Sub TxtProovedor_LostFocus(sender As Object, e As EventArgs) Handles TxtProovedor.LostFocus
        On Error Resume Next
        If Not IsNumeric(TxtProovedor.Text) Then
            TxtProovedor.Text = ""
            TxtNombreProveedor.Text = ""
        Else
            TxtNombreProveedor.Text = TraeProveedor(Trim(TxtProovedor.Text), "", "PROVEEDOR")
            If Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) <> "NORM" Then
                Beep()
                MsgBox("El Proveedor : " & Trim(TxtProovedor.Text) & " - " & Trim(TxtNombreProveedor.Text) & " No Presenta un Estatus NORMAL", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Proveedor no Valido")
                TxtProovedor.Text = ""
                TxtNombreProveedor.Text = ""
                TxtProovedor.Focus()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Opens the order chooser for the entered supplier and branch. A non-empty sOC_Sel after the
    ''' dialog means an order was picked; an empty one leaves the form as it was.
    ''' </summary>
    Private Sub btnBuscaOC_Click(sender As Object, e As EventArgs) Handles btnBuscaOC.Click
        If TxtProovedor.Text.Trim.Length = 0 Then
            MsgBox("Debes especificar el Proveedor para mostrar las OC pendientes de recepcionar", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        frmSelOrdenCompra.TxtProovedor.Text = TxtProovedor.Text
        frmSelOrdenCompra.TxtNombreProveedor.Text = TxtNombreProveedor.Text
        frmSelOrdenCompra.Txt_Id_Sucursal.Text = cboSucursal.Text
        frmSelOrdenCompra.ShowDialog()
        If sOC_Sel.Trim.Length > 0 Then
            ' Replacing an order already shown asks first, and No leaves the detail grid, order
            ' and concept untouched. With no current order, or the same order picked again, the
            ' detail is reloaded without asking.
            If txtOC.Text.Trim.Length > 0 And sOC_Sel.Trim.Length > 0 And txtOC.Text <> sOC_Sel Then
                If MsgBox("Estas seguro de cambiar la OC, se actualizara la informacion del detalle de la recepcion ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Pedido de Origen ha sido modificado") = MsgBoxResult.Yes Then
                    RellenaGridDetallePedidos(sOC_Sel)
                Else
                    Exit Sub
                End If
            Else
                RellenaGridDetallePedidos(sOC_Sel)
            End If

            ' Order number and concept are copied only after the detail grid has been reloaded.
            txtOC.Text = sOC_Sel
            TxtConcepto.Text = sConcepto_OC_Sel
            txtOC.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Returns True when PedidosDet holds any line for the order with CantPendiente above zero,
    ''' otherwise False. The order number goes in as a parameter, not as query text. On an error the
    ''' message is shown and False is returned.
    ''' </summary>
    Function ValidarOCxRecibir(ByVal sPedido As String) As Boolean
        On Error GoTo L0
        Dim Sql As String = "", iConta As Integer = 0

        Sql = Sql & " Select articulo from PedidosDet "
        Sql = Sql & " Where Pedido=@Pedido"
        Sql = Sql & " and CantPendiente> 0"

        Dim CmdConsultaOC As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        CmdConsultaOC.Parameters.AddWithValue("@Pedido", sPedido)
        Dim drConsultaOC As SqlClient.SqlDataReader = CmdConsultaOC.ExecuteReader

        Me.Cursor = Cursors.WaitCursor

        ' The reader is closed before returning: left open it blocks the next command on the shared
        ' connection ("There is already an open DataReader").
        Dim bHayPendientes As Boolean = drConsultaOC.HasRows
        drConsultaOC.Close()
        If bHayPendientes = True Then
            Return True
        Else
            Return False
        End If

L0:
        CmdConsultaOC = Nothing
        ValidarOCxRecibir = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidarOCxRecibir )")
    End Function
    ''' <summary>
    ''' Same check as TxtProovedor_LostFocus, applied to the supplier fields of the query section.
    ''' </summary>
    Private Sub txtProoveedorConsulta_LostFocus(sender As Object, e As EventArgs) Handles txtProveedorConsulta.LostFocus
        On Error Resume Next
        If Not IsNumeric(txtProveedorConsulta.Text) Then
            txtProveedorConsulta.Text = ""
            txtNomProveedorConsulta.Text = ""
        Else
            txtNomProveedorConsulta.Text = TraeProveedor(Trim(txtProveedorConsulta.Text), "", "PROVEEDOR")
            If Mid(UCase(Trim(Glb_EstatusProveedor)), 1, 4) <> "NORM" Then
                Beep()
                MsgBox("El Proveedor : " & Trim(txtProveedorConsulta.Text) & " - " & Trim(txtNomProveedorConsulta.Text) & " No Presenta un Estatus NORMAL", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Proveedor no Valido")
                txtProveedorConsulta.Text = ""
                txtNomProveedorConsulta.Text = ""
                txtProveedorConsulta.Focus()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same flow as BtnBuscarProveedor_Click, filling the supplier fields of the query section.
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
    ''' Reads movement and branch from the current row and stores the movement status in
    ''' EstatusMovimientoInv before calling DesActualizar, which decides from that value.
    ''' </summary>
    Private Sub btnDesactualizar_Click(sender As Object, e As EventArgs) Handles btnDesactualizar.Click
        Dim sTipoMovimiento As String, iRow As Integer

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        iRow = Grid.CurrentRow.Index

        Dim sMovimiento As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim sId_Sucursal As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString

        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal, sMovimiento, "Estatus")

        sTipoMovimiento = Grid.Rows.Item(iRow).Cells("ColTipoMovimiento").Value

        DesActualizar(sTipoMovimiento, sMovimiento, sId_Sucursal)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then proceeds only when the stored status trims and upper-cases to
    ''' exactly ACTUALIZAD. The grid is reloaded only when the stored procedure call returns True; a
    ''' False result shows nothing here.
    ''' </summary>
    Sub DesActualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)
        If MsgBox("Deseas Desctualizar el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If

        If EstatusMovimientoInv.Trim.ToUpper = "ACTUALIZAD" Then
            If SP_DesactualizarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) = True Then
                MsgBox("El Movimiento se Desactualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus ACTUALIZAD", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If


    End Sub

    Private Sub GridArti_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles GridArti.CellBeginEdit

    End Sub


    ''' <summary>
    ''' Runs only for the Recibida and ColDevuelta columns. Blank or non-numeric Enviada and
    ''' Recibida cells are set to 0 first, so the Double assignments below read numbers.
    ''' </summary>
    Private Sub GridArti_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GridArti.CellEndEdit
        'Selecciona las celdas de la Grid y calcula los datos correctos
        Dim dEnviada As Double, dRecibida As Double
        If GridArti.Rows.Count > 0 And (GridArti.Columns(e.ColumnIndex).Name.ToUpper = "RECIBIDA" Or GridArti.Columns(e.ColumnIndex).Name.ToUpper = "COLDEVUELTA") Then
            If String.IsNullOrEmpty(GridArti.Rows.Item(e.RowIndex).Cells("Enviada").Value) Or Not IsNumeric(GridArti.Rows.Item(e.RowIndex).Cells("Enviada").Value) Then
                GridArti.Rows.Item(e.RowIndex).Cells("Enviada").Value = 0
            End If

            If String.IsNullOrEmpty(GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Value) Or Not IsNumeric(GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Value) Then
                GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Value = 0
            End If

            dEnviada = GridArti.Rows.Item(e.RowIndex).Cells("Enviada").Value
            dRecibida = GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Value

            ' Received above sent is reset to 0: with Enviada 10 and Recibida 12, Recibida becomes
            ' 0 and Pendiente 10; with Recibida 4, Pendiente is 6.
            If dRecibida > dEnviada And dRecibida > 0 Then
                dRecibida = 0
            End If

            ' Only an edit in Recibida writes the corrected quantity and Pendiente back; an edit
            ' in ColDevuelta leaves them as they are.
            If GridArti.Columns(e.ColumnIndex).Name.ToUpper.Trim = "RECIBIDA" Then
                Dim dPendiente As Double = dEnviada - dRecibida
                GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Value = dRecibida
                GridArti.Rows.Item(e.RowIndex).Cells("Pendiente").Value = dPendiente
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rows whose Enviada is blank are skipped. For rows with an article, AccionMovtosInv 1 or 2
    ''' makes Recibida editable and green, and any other value makes it read-only and white. Both
    ''' branches also move the current cell to Recibida.
    ''' </summary>
    Private Sub GridArti_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GridArti.RowsAdded
        If GridArti.Rows.Item(e.RowIndex).Cells("Enviada").Value.ToString.Trim.Length = 0 Then
            Exit Sub
        End If
        If GridArti.Rows.Item(e.RowIndex).Cells("Articulo").Value.ToString.Trim.Length > 0 Then
            If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Then
                ' Es Compra, entonces dejamos abierto el campo de recibida
                GridArti.CurrentCell = GridArti.Rows.Item(e.RowIndex).Cells("Recibida")
                GridArti.CurrentCell.ReadOnly = False
                GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Style.BackColor = Color.LightGreen
            Else
                GridArti.CurrentCell = GridArti.Rows.Item(e.RowIndex).Cells("Recibida")
                GridArti.CurrentCell.ReadOnly = True
                GridArti.Rows.Item(e.RowIndex).Cells("Recibida").Style.BackColor = Color.White
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clicks on the header row arrive with RowIndex -1 and are ignored. A click in ColPoliza or
    ''' ColCPoliza opens that entry's policy in the viewer in CONSULTA mode under Glb_Id_Empresa,
    ''' and a blank policy opens nothing.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        Dim lRow As Integer
        lRow = e.RowIndex

        If lRow < 0 Then Exit Sub

        If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Or Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLCPOLIZA" Then
            Dim sPoliza As String
            If Grid.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLPOLIZA" Then
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            Else
                sPoliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCPoliza").Value.ToString)
            End If

            If Trim(sPoliza) = "" Then
                Exit Sub
            End If
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = sPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            ' Setting the default form instance to Nothing makes the next use of frmVerCtbPoliza
            ' create a fresh form.
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If
    End Sub

End Class
