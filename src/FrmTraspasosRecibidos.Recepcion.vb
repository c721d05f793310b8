' Handles the received-transfer screen of the form: printing a transfer movement through a Crystal
' report, reversing an updated movement, capturing received quantities in the article grid, and
' picking a sent transfer to receive. Printing takes the selected row of GridRecibidos and loads
' the report file. It fills header formula fields from one query. It then binds the detail rows
' built by GeneraReporteMovtoAlmacen. State is shared through form-level fields: AccionMovtosInv
' and iTipoOpc decide whether the Recibida column is editable, and btnDesactualizar_Click sets
' EstatusMovimientoInv before DesActualizar reads it.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports CrystalDecisions.Windows.Forms

Partial Public Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the movement on the selected GridRecibidos row after a Yes/No confirmation. The
    ''' header values are set as report formula fields, and the article detail becomes the report's
    ''' data source.
    ''' </summary>
    Public Sub GenerarReporte()

        Dim xRow As Integer

        Dim xCveDocumento As String
        Dim xMovto As String


        ' CurrentRow is Nothing when the grid has rows but no selection, so both checks are needed
        ' before any cell is read.
        If GridRecibidos.Rows.Count < 1 OrElse GridRecibidos.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, _
                   "Celda Invalida")
            Exit Sub
        End If

        xRow = GridRecibidos.CurrentRow.Index

        ' The ColRES value picks which column pair holds the movement: "TS" reads ColRMovimiento
        ' and ColRTipoMovimiento, and "TE" reads the columns with the "1" suffix.
        If GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString.Trim.ToUpper = "TS" Then
            xMovto = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento").Value.ToString()
            xCveDocumento = GridRecibidos.Rows(xRow).Cells("ColRTipoMovimiento").Value
        ElseIf GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString.Trim.ToUpper = "TE" Then
            xMovto = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
            xCveDocumento = GridRecibidos.Rows(xRow).Cells("ColRTipoMovimiento1").Value
        End If

        ' The report file name is built from the global prefix, so each installation prefix
        ' resolves to its own rptTraspasos file.
        NombreReporteCrystal = "rptTraspasos_" & Glb_Prefijo_Reporte & ".rpt"

        Dim Result As MsgBoxResult

        Result = MsgBox("Deseas Imprimir El Reporte del " & UCase(xCveDocumento),
                         MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Generar Reporte de MOVIMIENTO : " & Trim(xMovto))

        If Result = MsgBoxResult.Yes Then
            Dim mSQl As String
            Dim frm As New FrmReporte

            ' The path is the reports root, then the module folder, then the file name.
            Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)

            ' DatosEmpresa must run before the formula fields below, because they read the company
            ' globals it fills.
            DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim())

            ' Crystal formula text must be a quoted string literal, so each value is wrapped in
            ' single quotes. Apostrophes in the company name, city and address are doubled so the
            ' literal stays well formed.
            Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(Glb_DomicilioEmpresa), "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(Glb_Rfc_Empresa) & "'"
            Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(Glb_TelefonoEmpresa) & "'"

            ' This query returns the movement header: branches, folio, date, status, reference
            ' document, comments and user.
            mSQl = EstableceSqlReporteMovtosAlmacen(Trim(xMovto), xCveDocumento)


            Dim dtCmd As New SqlClient.SqlCommand(mSQl, Glb_cnnServer)
            Dim RdTipo As SqlClient.SqlDataReader

            ' The reader is closed in the Finally block, so the shared connection is freed for the
            ' detail query even if a formula assignment throws.
            RdTipo = dtCmd.ExecuteReader
            Try
            If RdTipo.HasRows Then
                ' Each row read overwrites the same formula fields, so when several rows come back
                ' the last one's values are printed.
                While RdTipo.Read
                    ' For a TRAENV document the first branch field is the origin and the second
                    ' the destination; any other document swaps them, so the printing side appears
                    ' first. The signature and footer text change to match.
                    If xCveDocumento.Trim.ToUpper() = "TRAENV" Then
                        Reporte.DataDefinition.FormulaFields("txtFirma").Text = "'Entrega Mercancia'"
                        Reporte.DataDefinition.FormulaFields("txtPiePag").Text = "'TRASPASO ENVIADO'"

                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(RdTipo("SucOrigen")) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal1").Text = "'" & Trim(RdTipo("SucDestino")) & "'"
                    Else
                        Reporte.DataDefinition.FormulaFields("txtFirma").Text = "'Recibe Mercancia'"
                        Reporte.DataDefinition.FormulaFields("txtPiePag").Text = "'TRASPASO RECIBIDO'"


                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(RdTipo("SucDestino")) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal1").Text = "'" & Trim(RdTipo("SucOrigen")) & "'"
                    End If

                    Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Trim(RdTipo("TipoMovimiento")) & "'"
                    Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Trim(xMovto) & "'"

                    Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Trim(RdTipo("FolioAlmacen")) & "'"
                    ' The date is formatted as day/month/year text before being quoted, e.g.
                    ' "'05/03/2024'".
                    Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(RdTipo("Fecha"), "dd/MM/yyyy") & "'"
                    Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Trim(RdTipo("Estatus")) & "'"

                    Reporte.DataDefinition.FormulaFields("DoctoOrigen").Text = "'" & Trim(RdTipo("DoctoRef")) & "'"
                    Reporte.DataDefinition.FormulaFields("FolioDoctoOrigen").Text = "'" & Trim(RdTipo("FolioDoctoRef")) & "'"
                    Reporte.DataDefinition.FormulaFields("FechaDoctoOrigen").Text = "'" & Trim(RdTipo("FechaDoctoOrigen")) & "'"

                    Reporte.DataDefinition.FormulaFields("Comentarios").Text = "'" & Replace(Trim(RdTipo("Comentarios")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(RdTipo("Concepto")), "'", "''") & "'"
                    Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Trim(RdTipo("id_Usuario")) & "'"

                End While
            End If
            Finally
            RdTipo.Close()
            End Try
            dtCmd = Nothing
            RdTipo = Nothing


            ' The detail is built only after the header reader is closed, because both queries use
            ' Glb_cnnServer.
            DtMovtoAlmacen = GeneraReporteMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), Trim(xMovto))

            ' The typed detail table feeds the report body, and the report is shown in a
            ' maximized, non-modal FrmReporte.
            Reporte.SetDataSource(DtMovtoAlmacen)
            frm.Visor.ReportSource = Reporte
            frm.WindowState = FormWindowState.Maximized
            frm.Show()

        End If

    End Sub

    ''' <summary>
    ''' Reads the article lines of a movement into a new dsAlmacen.RptMovtosAlmacenDataTable. Text
    ''' values are trimmed and amounts are formatted to two decimals. Id_Empresa is received but not
    ''' used by this code.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable

        ' Any runtime error jumps to Err, which closes the reader, empties the table and shows the
        ' message. The caller then receives an empty table instead of an exception.
        On Error GoTo Err

        Dim RdTipo As SqlClient.SqlDataReader
        Dim mSQl As String = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))

        ' Assigning the return variable first lets the Err handler clear and return the same table
        ' object.
        GeneraReporteMovtoAlmacen = New dsAlmacen.RptMovtosAlmacenDataTable

        Dim dtCmd As New SqlClient.SqlCommand(mSQl, Glb_cnnServer)
        RdTipo = dtCmd.ExecuteReader

        GeneraReporteMovtoAlmacen.Rows.Clear()
        If RdTipo.HasRows Then
            Dim Rw As DataRow
            While RdTipo.Read
                Rw = GeneraReporteMovtoAlmacen.NewRow()
                Rw.Item("TipoMovto") = Trim(RdTipo("Tipo"))
                Rw.Item("Movimiento") = Trim(RdTipo("Movimiento"))

                Rw.Item("Articulo") = Trim(RdTipo("Articulo"))
                Rw.Item("Division") = Trim(RdTipo("Division"))
                Rw.Item("Depto") = Trim(RdTipo("Depto"))
                Rw.Item("Familia") = Trim(RdTipo("Familia"))
                Rw.Item("UnidadVta") = Trim(RdTipo("UnidadVta"))
                Rw.Item("Descripcion") = Trim(RdTipo("nombre"))
                ' FormatNumber rounds to two decimals and adds group separators, e.g. 1234.5
                ' becomes "1,234.50" under a culture that uses commas.
                Rw.Item("Pedida") = FormatNumber(RdTipo("Cantidad"), 2)
                Rw.Item("Costo") = FormatNumber(RdTipo("Costo"), 2)
                Rw.Item("SubTotal") = FormatNumber(RdTipo("SubTotal"), 2)
                Rw.Item("Descuento") = FormatNumber(RdTipo("Descuento"), 2)
                Rw.Item("ImpIva") = FormatNumber(RdTipo("Impuesto"), 2)
                Rw.Item("Importe") = FormatNumber(RdTipo("Importe"), 2)

                Rw.Item("Iva") = Trim(RdTipo("Iva"))
                Rw.Item("PorcDescuento") = Trim(RdTipo("PorcDscto"))

                GeneraReporteMovtoAlmacen.Rows.Add(Rw)
            End While
        End If
        RdTipo.Close()
        dtCmd = Nothing
        RdTipo = Nothing
        Exit Function
Err:
        If Not RdTipo Is Nothing Then RdTipo.Close()
        dtCmd = Nothing
        RdTipo = Nothing
        ' On failure the report receives no detail rows at all rather than a partial list.
        GeneraReporteMovtoAlmacen.Rows.Clear()
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteMovtoAlmacen ) ")
    End Function

    Public Function SqlReportes(ByVal iOpt As Integer, ByVal sCveDocumento As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' Returns True when the order has at least one line in PedidosDet with CantPendiente above
    ''' zero. It returns False when there is none or when the query fails.
    ''' </summary>
    Public Function ValidarOCxRecibir(ByVal sPedido As String) As Boolean

        On Error GoTo Error_Server


        Dim sSQL As String = ""

        sSQL = ""
        sSQL = sSQL & " Select articulo from PedidosDet "
        sSQL = sSQL & " Where Pedido=@Pedido"
        sSQL = sSQL + " and CantPendiente> 0"
        Dim odtCmd As New SqlClient.SqlCommand(sSQL, Glb_cnnServer)
        ' A Nothing order number is sent as an empty string, so the parameter always has a value.
        odtCmd.Parameters.AddWithValue("@Pedido", If(sPedido, ""))
        Dim tRd As SqlClient.SqlDataReader = odtCmd.ExecuteReader
        Dim n As Integer = 0
        ' Only the existence of rows matters, so HasRows is read and the reader is closed without
        ' reading any row.
        Dim bHayPendientes As Boolean = tRd.HasRows
        tRd.Close()

        Me.Cursor = Cursors.WaitCursor
        ' dtDetalleMovtosInv is emptied on every successful call, whatever the result.
        dtDetalleMovtosInv.Rows.Clear()
        If bHayPendientes Then
            Return True

        Else
            Return False
        End If

Error_Server:

        odtCmd = Nothing
        ' The error branch sets the result to False before showing the message, so callers treat a
        ' failed query as "nothing pending".
        ValidarOCxRecibir = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ValidarOCxRecibir )")
    End Function

    ''' <summary>
    ''' Puts the form into receiving mode. AccionMovtosInv = 5 is the value GridArti_RowsAdded
    ''' checks to make the Recibida cells editable, so it is set before the grid is reset and
    ''' refilled.
    ''' </summary>
    Private Sub btnRecepcionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecepcionar.Click
        iTipoOpc = 1
        AccionMovtosInv = 5
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        ' Reset here is the form's own method; it and ResetTABS clear the previous capture before
        ' the user starts at the origin branch.
        Reset()
        ResetTABS()

        cboOrigen.Focus()
    End Sub

    Private Sub GridArti_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles GridArti.CellBeginEdit
    End Sub


    ''' <summary>
    ''' Recalculates a line after the Recibida cell is edited. The received quantity is clamped to
    ''' between zero and Enviada, and pending, amount, tax and subtotal are recomputed from it.
    ''' Edits to other columns are ignored.
    ''' </summary>
    Private Sub GridArti_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellEndEdit
        Dim iRecibida As Integer = 0
        Dim iEnviada As Integer = 0
        Dim iPendiente As Integer = 0

        On Error GoTo Err

        If GridArti.Rows.Count > 0 Then

            Select Case GridArti.Columns(e.ColumnIndex).Name.ToUpper

                Case "RECIBIDA"

                    ' Empty or non-numeric input is replaced by zero before CInt, so text like
                    ' "abc" becomes a received quantity of 0.
                    If IsDBNull(GridArti.Rows(e.RowIndex).Cells("Recibida").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("Recibida").Value) Then
                        GridArti.Rows(e.RowIndex).Cells("Recibida").Value = 0
                    End If

                    iRecibida = CInt(GridArti.Rows(e.RowIndex).Cells("Recibida").Value)

                    iEnviada = CInt(GridArti.Rows(e.RowIndex).Cells("Enviada").Value)

                    ' Clamping order: first capped at Enviada, then floored at zero. With Enviada
                    ' = 5, typing 7 stores 5 and typing -2 stores 0.
                    If iRecibida > iEnviada Then
                        iRecibida = iEnviada
                    End If
                    If iRecibida < 0 Then
                        iRecibida = 0
                    End If

                    GridArti.Rows(e.RowIndex).Cells("Recibida").Value = iRecibida

                    Dim CostoUnit As Decimal
                    Dim Cantidad As Decimal
                    Dim PorcIva As Decimal
                    Dim Importe As Decimal
                    Dim ImporteIva As Decimal
                    Dim SubTotal As Decimal

                    ' Val reads the leading numeric part of the cell text, so empty or non-numeric
                    ' cost or VAT cells count as 0.
                    CostoUnit = Val(GridArti.Rows(e.RowIndex).Cells("CostoUnitario").Value)
                    Cantidad = Val(iRecibida)
                    PorcIva = Val(GridArti.Rows(e.RowIndex).Cells("iva").Value)

                    ' Worked example: cost 10.50 × 3 received = 31.50. VAT at 16 adds 5.04, giving
                    ' a subtotal of 36.54.
                    Importe = CostoUnit * Cantidad
                    ImporteIva = Importe * (PorcIva / 100)
                    SubTotal = Importe + ImporteIva

                    ' FormatNumber returns text, and assigning it back to a Decimal rounds each
                    ' amount to two decimals before it is written to the grid.
                    Importe = FormatNumber(Importe, 2)
                    ImporteIva = FormatNumber(ImporteIva, 2)
                    SubTotal = FormatNumber(SubTotal, 2)

                    ' Pending is what was sent and not received, e.g. 5 sent and 3 received leaves
                    ' 2.
                    iPendiente = iEnviada - iRecibida

                    GridArti.Rows(e.RowIndex).Cells("Pendiente").Value = iPendiente
                    GridArti.Rows(e.RowIndex).Cells("Importe").Value = Importe
                    GridArti.Rows(e.RowIndex).Cells("ImpIva").Value = ImporteIva
                    GridArti.Rows(e.RowIndex).Cells("Subtotal").Value = SubTotal

            End Select

        End If

        Exit Sub
Err:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Capturar Cantidad Recibida")
    End Sub

    ''' <summary>
    ''' Styles the Recibida cell of the new row: editable and light yellow in receiving mode
    ''' (AccionMovtosInv 5) or in mode 2 with iTipoOpc 2, otherwise read-only and white.
    ''' </summary>
    Private Sub GridArti_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GridArti.RowsAdded
        If AccionMovtosInv = 5 Or (AccionMovtosInv = 2 And iTipoOpc = 2) Then
            ' Setting CurrentCell also moves the grid's focus to the new row's Recibida cell.
            ' e.RowIndex is the first of the rows added in this event.
            GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("Recibida")
            GridArti.CurrentCell.ReadOnly = False
            GridArti.Rows(e.RowIndex).Cells("Recibida").Style.BackColor = Color.LightYellow
        Else
            GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("Recibida")
            GridArti.CurrentCell.ReadOnly = True
            GridArti.Rows(e.RowIndex).Cells("Recibida").Style.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Gets the movement and branch of the selected GridRecibidos row and asks DesActualizar to
    ''' reverse it.
    ''' </summary>
    Private Sub btnDesactualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesactualizar.Click
        Dim xSucursal, xMovto As String
        Dim xRow As Integer
        Dim xTipoMovto As String = ""

        xSucursal = ""
        xMovto = ""
        xTipoMovto = ""

        If GridRecibidos.Rows.Count < 1 OrElse GridRecibidos.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, _
                   "Celda Invalida")
            Exit Sub
        End If

        xRow = GridRecibidos.CurrentRow.Index

        ' "TS" rows use the origin branch and first column set, while "TE" rows use the
        ' destination branch and the "1" columns.
        If GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString.Trim.ToUpper = "TS" Then
            xMovto = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento").Value.ToString()
            xSucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalOri").Value.ToString()
            xTipoMovto = GridRecibidos.Rows(xRow).Cells("ColRTipoMovimiento").Value
        ElseIf GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString.Trim.ToUpper = "TE" Then
            xMovto = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
            xSucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalDes").Value.ToString()
            xTipoMovto = GridRecibidos.Rows(xRow).Cells("ColRTipoMovimiento1").Value
        End If

        ' The current status is stored in the form field EstatusMovimientoInv, which DesActualizar
        ' checks, so this must run first.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), xSucursal, xMovto, "Estatus")

        DesActualizar(xTipoMovto, xMovto, xSucursal)

    End Sub

    ''' <summary>
    ''' Reverses an updated inventory movement after confirmation. It only proceeds when
    ''' EstatusMovimientoInv is "ACTUALIZAD", and refreshes the grid when the stored procedure
    ''' reports success.
    ''' </summary>
    Public Sub DesActualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

        If MsgBox("Deseas Desctualizar el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The comparison is exact after trimming and uppercasing, so any other status, including
        ' an empty one, only shows the warning.
        If EstatusMovimientoInv.Trim.ToUpper = "ACTUALIZAD" Then
            If SP_DesactualizarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) = True Then
                MsgBox("El Movimiento se Desactualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                ' RellenaGrid reloads the list so the reversed movement's new status is visible.
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus ACTUALIZAD", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If
    End Sub

    Private Sub GridArti_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellContentClick

    End Sub

    ''' <summary>
    ''' Clicking a policy link column opens the accounting policy viewer in consult mode for that
    ''' number.
    ''' </summary>
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridRecibidos.CellContentClick
        Dim xRow As Integer = e.RowIndex
        Dim NumPoliza As String

        ' Header clicks arrive with RowIndex -1, so they are ignored.
        If xRow < 0 Then
            Exit Sub
        End If


        ' ColRPoliza and ColRCPoliza each hold a policy number; whichever column was clicked
        ' supplies the value.
        If GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRPOLIZA" Or GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRCPOLIZA" Then
            If GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRPOLIZA" Then
                ' The value is read from the row of CurrentCell rather than from e.RowIndex.
                NumPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRPoliza").Value.ToString())

            Else
                NumPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRCPoliza").Value.ToString())

            End If
            If Trim(NumPoliza) = "" Then
                Exit Sub
            End If


            ' The viewer gets the global company, the policy number and the "CONSULTA" action
            ' before it opens.
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = NumPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            ' ShowDialog blocks until the viewer closes; the reference is then closed and cleared.
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Lets the user pick a sent transfer between the chosen origin and destination, then loads its
    ''' detail, concept, date and number into the reception.
    ''' </summary>
    Private Sub btnBuscaOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscaOC.Click
        ' A destination branch is required because the selector filters by both branches.
        If Len(Trim(cboDestino.Text)) <= 0 Then
            MsgBox("Debes especificar la sucursal Destino", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' The branch values are passed through the selector's text boxes before it is shown
        ' modally.
        frmSelTraEnv.Txt_Id_Sucursal_Ori.Text = cboOrigen.Text
        frmSelTraEnv.Txt_Id_Sucursal_Des.Text = cboDestino.Text

        frmSelTraEnv.ShowDialog()

        ' An empty sTraEnv_Sel after the dialog means nothing was chosen, and the form is left
        ' unchanged.
        If sTraEnv_Sel.Trim.Length > 0 Then
            ' Confirmation is asked only when a different transfer is already loaded, because
            ' loading replaces the reception detail. Declining exits before any field changes.
            If txtMovTraEnv.Text.Trim.Length > 0 And sTraEnv_Sel.Trim.Length > 0 And txtMovTraEnv.Text <> sTraEnv_Sel Then

                If MsgBox("Estas seguro de cambiar el TraEnv, se actualizara la informacion del detalle de la Recepcion de Traspaso", vbQuestion + vbYesNo, "TraEnv ha sido modificado") = vbYes Then
                    TraerDatosMovimientoInv(sTraEnv_Sel)
                Else
                    Exit Sub
                End If
            Else
                TraerDatosMovimientoInv(sTraEnv_Sel)
            End If

            ' The concept, date and number come from the values the selector left in the shared
            ' fields. The date is formatted by Pub_Muestra_Fecha with option 0.
            TxtConcepto.Text = sConceptoTraEnv_Sel
            dpFecha.Text = Pub_Muestra_Fecha(dFechaTraEnv_Sel, 0)
            txtMovTraEnv.Text = sTraEnv_Sel
            TxtConcepto.Focus()

        End If
    End Sub


End Class
