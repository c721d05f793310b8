' Lists inventory outbound movements, shows one movement's header and lines in read-only form,
' exports the list to Excel and prints a movement through a Crystal report. The list query is
' built by EstableceSql and run by RellenaGrid into the unbound Grid. Consultar calls
' TraerDatosMovimientoInv, which fills the header controls and then calls RellenaGridDetalle to
' load the lines into dtDetalleMovtosInv, the table bound to GridArti. The mode code
' AccionMovtosInv decides which tab ResetTABS opens, and iSelectTab is the flag that lets that one
' programmatic tab change through. GenerarReporte takes header values as formula fields and line
' rows from GeneraReporteMovtoAlmacen.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Math

Public Class FrmSalidas
    ''' <summary>
    ''' MovimientoInv holds the key of the movement being viewed; cmdConsultar reads it from the
    ''' ColMovimiento cell of the current grid row.
    ''' </summary>
    Dim MovimientoInv, EstatusMovimientoInv, NumDocto As String
    Dim Movimiento As String
    Dim iPlazo As Integer = 0
    ''' <summary>
    ''' AccionMovtosInv is the mode code: 0 is browsing, 3 is viewing a document, and ResetTABS
    ''' sends any value from 1 to 4 to the capture tab.
    ''' </summary>
    Dim AccionMovtosInv As Integer
    Dim AccionMovtosInvDet As Integer
    Dim Transa As SqlClient.SqlTransaction
    ''' <summary>
    ''' dtDetalleMovtosInv is the line table bound to GridArti. CrearDtDetalleArticulos adds its
    ''' columns once, and Reset and RellenaGridDetalle empty its rows.
    ''' </summary>
    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")
    ''' <summary>
    ''' DtMovtoAlmacen is the typed table that GenerarReporte replaces with fresh report lines and
    ''' hands to the Crystal report.
    ''' </summary>
    Dim DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable
    ''' <summary>
    ''' RowTemDetalle is a scratch row that is created again for each detail record before it is
    ''' added to the table.
    ''' </summary>
    Dim RowTemDetalle As DataRow
    Dim rowTempCredito As DataRow
    ''' <summary>
    ''' iOpcEx1 becomes 1 only after TraerDatosMovimientoInv finds the movement, and returns to 0 on
    ''' each new lookup and on Reset.
    ''' </summary>
    Dim iOpcEx1 As Integer = 0
    ''' <summary>
    ''' iOpcCbos stays 0 while Load fills the combos, so cboSucursal_SelectedIndexChanged does not
    ''' reload movement types part way through filling them.
    ''' </summary>
    Dim iOpcCbos As Integer = 0
    ''' <summary>
    ''' iSelectTab is the one-shot pass for SSTab_Selecting: ResetTABS sets it to 1, and the handler
    ''' clears it after allowing a single tab change.
    ''' </summary>
    Dim iSelectTab As Integer

    ''' <summary>
    ''' Looks up columns by their designer names, so renaming a grid column makes Columns.Item throw
    ''' here.
    ''' </summary>
    Private Sub FormateaGrid()

        Grid.Columns.Item("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColCantidadArt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns.Item("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Defines the line table schema that RellenaGridDetalle fills by column name. It must run only
    ''' once, because adding a column name that already exists throws; Load is its caller.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow()

        dtDetalleMovtosInv.Columns.Add("Renglon", GetType(Integer))
        dtDetalleMovtosInv.Columns.Add("Articulo", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Descripcion", GetType(String))
        dtDetalleMovtosInv.Columns.Add("unidadvta", GetType(String))
        dtDetalleMovtosInv.Columns.Add("cantidad", GetType(Integer))
        dtDetalleMovtosInv.Columns.Add("costo", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("importe", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("iva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("impiva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("porcdscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("dscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("subtotal", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("Movimiento", GetType(String))

    End Sub

    ''' <summary>
    ''' Returns the capture controls to an empty document: totals go to zero currency and both line
    ''' tables are emptied. Because GridArti is bound to dtDetalleMovtosInv, clearing that table
    ''' also empties the visible line grid.
    ''' </summary>
    Private Sub Reset()

        DpFecha.Value = Date.Today
        TxtConcepto.Text = ""
        Me.CmbTipoMovimiento.Text = ""
        Me.TxtTotArticulos.Text = 0
        Me.TxtTotRenglones.Text = 0
        Me.txtTotImporte.Text = FormatCurrency(0, 2)
        Me.TxtTotImpIva.Text = FormatCurrency(0, 2)
        Me.txtTotDescuentos.Text = FormatCurrency(0, 2)
        Me.TxtTotSubTotal.Text = FormatCurrency(0, 2)
        Me.txtFolioOrigen.Text = ""
        Me.CboDoctoOrigen.Text = ""
        Me.CmbTipoMovimiento.Text = ""
        txtFolio.Text = ""
        iPlazo = 0
        iOpcEx1 = 0
        Me.dtDetalleMovtosInv.Rows.Clear()

        Me.dtDetalleMovtosInvTempo.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Sets up the form. Combos are filled while iOpcCbos is 0, and the line table schema is built
    ''' last.
    ''' </summary>
    Private Sub FrmSalidas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        FormateaGrid()

        iOpcCbos = 0

        DpFecha.Format = DateTimePickerFormat.Custom
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom
        DpFecha.CustomFormat = "dd/MM/yyyy"
        DpFechaIni.CustomFormat = "dd/MM/yyyy"
        DpFechaFin.CustomFormat = "dd/MM/yyyy"


        Call pubRellenarCboSucursales(CboSucursalConsulta, True)
        Call pubRellenarCboSucursales(cboSucursal, False)

        ' The consultation list gets an all-types entry (True), and the capture list is filled
        ' with the extra "SI" argument; both ask only for "S" type movements of the selected
        ' company.
        Call CargaTipoMovimientosAlmacen(cboTipoMovimientoConsulta, MdiPrincipal.CboEmpresas.Text, CboSucursalConsulta.Text, "S", True, "")

        Call CargaTipoMovimientosAlmacen(CmbTipoMovimiento, MdiPrincipal.CboEmpresas.Text, CboSucursalConsulta.Text, "S", False, "SI")

        Call CargaUsuarios(CboUsuarios, True, "usuario")


        ' SelectedValue is set only when there are users, and it picks the entry whose value is 0.
        If CboUsuarios.Items.Count > 0 Then
            CboUsuarios.SelectedValue = 0
        End If

        CboEstatusConsulta.SelectedIndex = 0

        CboSucursalConsulta.SelectedIndex = 0
        cboSucursal.SelectedIndex = 0
        cboTipoMovimientoConsulta.SelectedValue = "0"

        ' From here on, a change of branch in cboSucursal reloads CmbTipoMovimiento for that
        ' branch.
        iOpcCbos = 1

        CrearDtDetalleArticulos()

    End Sub

    Private Sub FrmSalidas_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        ' Errors raised by the size arithmetic are ignored, so resizing the form never stops on an
        ' exception.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40

        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - 30
    End Sub

    ''' <summary>
    ''' Enables the list actions. DesActivaAcciones is its opposite and runs while a single document
    ''' is being viewed.
    ''' </summary>
    Private Sub ActivaAcciones()

        cmdConsultar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True

        CmdSalir.Enabled = True

    End Sub

    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdConsultar.Enabled = False
        cmdRefrescar.Enabled = False
        BtnExportarAExcel.Enabled = False

        CmdSalir.Enabled = False

    End Sub

    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
    End Sub

    ''' <summary>
    ''' Mode 1 lets the branch be chosen. Mode 2 opens date, concept and comments and locks the
    ''' branch.
    ''' </summary>
    Private Sub ActivaControles()

        FrameVenta.Enabled = True
        If AccionMovtosInv = 1 Then
            cboSucursal.Enabled = True
        ElseIf AccionMovtosInv = 2 Then
            DpFecha.Enabled = True
            TxtConcepto.Enabled = True
            txtComentarios.Enabled = True
            cboSucursal.Enabled = False
        End If
    End Sub

    Private Sub DesActivaControles()
        FrameVenta.Enabled = False

    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Builds the list query. Only movement types whose operation row, matched on type, company and
    ''' branch, has Entrada_Salida S, TS or ES are returned.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        Dim Cual As Integer = 0
        Sql = ""


        Sql = Sql & " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        Sql = Sql & " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,"

        Sql = Sql & " coalesce(M.coment1,'') as Concepto,"
        Sql = Sql & " coalesce(M.coment2,'') as Comentarios,"
        Sql = Sql & " coalesce(M.renglones,0) as Renglones,"
        Sql = Sql & " coalesce(M.cantart,0) as CantArt ,"
        Sql = Sql & " coalesce(M.costo,0)  as Subtotal,"
        Sql = Sql & " coalesce(M.ivacosto,0) as ImpIva,"
        Sql = Sql & " 0 as Descuento,"
        ' Importe is cost plus tax, for example costo 100 and ivacosto 16 give 116. Descuento is
        ' always 0 in this query.
        Sql = Sql & " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        Sql = Sql & " M.fum,"
        Sql = Sql & " M.id_usuario, "
        Sql = Sql & " O.Entrada_Salida "
        Sql = Sql & " From  movtosinvent M"
        Sql = Sql & " Inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal and O.Entrada_Salida in ('S','TS','ES')"
        Sql = Sql & " Where "
        Sql = Sql & "  M.Id_Empresa = @Id_Empresa"

        ' A non-blank movement number replaces the date range, so searching by number ignores
        ' DpFechaIni and DpFechaFin. RellenaGrid must apply the same test so the parameters match
        ' the placeholders.
        If Len(Trim(txtMovimientoConsulta.Text)) > 0 Then
            Sql = Sql & "  And M.Movimiento = @Movimiento"
        Else

            Sql = Sql & " And M.Fecha >= @FechaIni"
            Sql = Sql & " And M.Fecha <= @FechaFin"

        End If

        Sql = Sql & "  Order By M.Fecha ,M.Tipo Asc "

        Return Sql
    End Function

    ''' <summary>
    ''' Runs the list query and rebuilds Grid row by row, with colours by status, while counting
    ''' documents into the title and advancing the progress bar.
    ''' </summary>
    Public Sub RellenaGrid()
        On Error GoTo L0
        Dim Cual, Sql As String
        Sql = ""

        Cual = EstableceSql()

        Dim Cmd As New SqlClient.SqlCommand(Cual, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", NetVariables.Glb_Id_Empresa.Trim)
        If Len(Trim(txtMovimientoConsulta.Text)) > 0 Then
            Cmd.Parameters.AddWithValue("@Movimiento", Trim(txtMovimientoConsulta.Text))
        Else
            Cmd.Parameters.AddWithValue("@FechaIni", Pub_FechayHora_Str(DpFechaIni.Value, 1))
            Cmd.Parameters.AddWithValue("@FechaFin", Pub_FechayHora_Str(DpFechaFin.Value, 2))
        End If
        ' The reader is opened before the wait cursor is shown. Any failure jumps to L0, which
        ' restores the cursor and closes the reader.
        Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        Dim cnt As Integer = 0

        Cursor = Cursors.WaitCursor

        ' The grid is cleared first, so a query that returns no rows leaves an empty list.
        Me.Grid.Rows.Clear()
        Barra.Value = 0

        If Reader.HasRows = True Then

            Do While Reader.Read()

                Barra.Value = cnt

                ' The values are positional, so their order must match the designer column order
                ' exactly; the eighth column always receives an empty string.
                Grid.Rows.Add(Trim(CStr(Reader.Item("Id_Sucursal"))), _
                      Trim(CStr(Reader.Item("Movimiento"))),
                      Trim(CStr(Reader.Item("MovimientoOrigen"))),
                      Trim(CStr(Reader.Item("FolioOrigen"))),
                      Trim(CStr(Reader.Item("MovimientoAlmacen"))),
                      Trim(CStr(Reader.Item("FolioAlmacen"))),
                      Trim(CStr(Reader.Item("Estatus"))),
                      Trim(""),
                      Format(Reader.Item("Fecha"), "dd/MM/yyyy"),
                      Trim(CStr(Reader.Item("Concepto"))),
                      Trim(CStr(Reader.Item("Renglones"))),
                      Trim(CStr(Reader.Item("CantArt"))),
                      FormatNumber(Reader.Item("SubTotal"), 2),
                      FormatNumber(Reader.Item("ImpIva"), 2),
                      FormatNumber(Reader.Item("Descuento"), 2),
                      FormatNumber(Reader.Item("Importe"), 2),
                       Format(Reader.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(CStr(Reader.Item("id_Usuario"))))

                ' Statuses are compared trimmed and upper-cased. Any status other than these four
                ' keeps the default grid colours.
                If Trim(CStr(Reader.Item("Estatus"))).ToString.ToUpper = "CAPTURA" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(CStr(Reader.Item("Estatus"))).ToString.ToUpper = "ACTUALIZAD" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(CStr(Reader.Item("Estatus"))).ToString.ToUpper = "NORMAL" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(CStr(Reader.Item("Estatus"))).ToString.ToUpper = "CANCELADO" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Maroon
                    Grid.Rows.Item(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                End If

                If Trim(CStr(Reader.Item("Entrada_Salida"))).ToString.ToUpper = "E" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightGoldenrodYellow
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue
                ElseIf Trim(CStr(Reader.Item("Entrada_Salida"))).ToString.ToUpper = "S" Then
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Maroon
                    Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.White
                End If

                ' The status cell itself is then always styled white with dark blue text, on top
                ' of the row colour.
                Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                Grid.Rows.Item(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.DarkBlue

                cnt = cnt + 1
                ' Maximum is raised before Value, which keeps Value from ever going past Maximum.
                ' For example, on the second record Value is 1, Maximum becomes 2, then Value
                ' becomes 2.
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            Loop

        End If

        Cursor = Cursors.Default

        Me.Text = My.Application.Info.ProductName & " (" & cnt & ") Documentos Encontrados "
        Reader.Close()

        Reader = Nothing

        Cmd = Nothing

        Exit Sub

' The error path restores the cursor and closes the reader if it is open. The rows added before
' the failure stay in the grid.
L0:
        Cursor = Cursors.Default
        Cmd = Nothing

        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        Reader = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")

    End Sub

    ''' <summary>
    ''' The grid's contents are exported only after the user confirms with Yes.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") = vbYes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the document under the current grid cell in read-only view. An empty grid only shows a
    ''' message.
    ''' </summary>
    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")

        Else

            ' The mode must be set before ResetTABS, so that ResetTABS selects the capture tab.
            AccionMovtosInv = 3

            Me.MovimientoInv = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString

            ' On success the capture frame and list actions are disabled and only Aceptar is left
            ' on. Aceptar is the way back to the list.
            If TraerDatosMovimientoInv(MovimientoInv) = True Then

                DesActivaControles()

                ActivaOpciones()

                DesActivaAcciones()

                ' ResetTABS overwrites the title that RellenaGridDetalle set with the line count.
                ResetTABS()
                Me.Text = My.Application.Info.ProductName & " ( Consultando DOCUMENTO )"

            Else
                MsgBox("El DOCUMENTO Seleccionado no se localizo, refresca los datos e intenta de nuevo", vbCritical, "DOCUMENTO no Localizado")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Loads one movement's header into the capture controls and returns True only when a row was
    ''' found. A database error shows its own message and returns False, so the caller then also
    ''' shows the not-found message.
    ''' </summary>
    Public Function TraerDatosMovimientoInv(MovimientoInv As String) As Boolean
        On Error GoTo L0
        Dim Sql As String
        iOpcEx1 = 0
        Sql = ""

        Sql = ""

        Sql = Sql & " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        Sql = Sql & " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        Sql = Sql & " (Select nombre from proveedores where proveedor = M.proveedor) as NomProveedor,"
        Sql = Sql & " coalesce(M.Pedido1,'') as OC,"
        Sql = Sql & " coalesce(M.coment1,'') as Concepto,"
        Sql = Sql & " coalesce(M.coment2,'') as Comentarios,"
        Sql = Sql & " coalesce(M.renglones,0) as Renglones,"
        Sql = Sql & " coalesce(M.cantart,0) as CantArt ,"
        Sql = Sql & " coalesce(M.costo,0)  as Subtotal,"
        Sql = Sql & " coalesce(M.ivacosto,0) as ImpIva,"
        Sql = Sql & " 0 as Descuento,"
        Sql = Sql & " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        Sql = Sql & " M.fum,"
        Sql = Sql & " M.id_usuario, "
        Sql = Sql & " O.Entrada_Salida "
        Sql = Sql & " From  movtosinvent M"
        ' Unlike the list query, this join does not filter on Entrada_Salida, so any movement type
        ' of the company can be loaded by its number.
        Sql = Sql & " inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "
        Sql = Sql & " Where "
        Sql = Sql & " M.movimiento = @Movimiento   "
        Sql = Sql & " And M.Id_Empresa = @Id_Empresa "

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Movimiento", Trim(MovimientoInv))
        Cmd.Parameters.AddWithValue("@Id_Empresa", NetVariables.Glb_Id_Empresa.Trim)
        Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        Dim cnt As Integer = 0

        ' The result starts as False, so a movement number that finds no rows returns False
        ' without touching the controls.
        TraerDatosMovimientoInv = False

        If Reader.HasRows = True Then

            ' If several rows match, each one overwrites the controls and the last row wins.
            Do While Reader.Read()

                txtMovimiento.Text = CStr(Reader.Item("movimiento"))
                DpFecha.Value = Pub_Muestra_Fecha(Reader.Item("Fecha"), 0)
                cboSucursal.Text = Trim(CStr(Reader.Item("id_sucursal")))
                txtMovimiento.Text = Trim(CStr(Reader.Item("Movimiento")))
                CmbTipoMovimiento.Text = Trim(CStr(Reader.Item("MovimientoAlmacen")))
                txtFolio.Text = Trim(CStr(Reader.Item("FolioAlmacen")))
                CboDoctoOrigen.Text = Trim(CStr(Reader.Item("MovimientoOrigen")))
                txtFolioOrigen.Text = Trim(CStr(Reader.Item("FolioOrigen")))
                TxtConcepto.Text = Reader.Item("Concepto").ToString.Trim
                txtComentarios.Text = Reader.Item("Comentarios").ToString.Trim

                TxtTotRenglones.Text = CStr(Reader.Item("Renglones"))
                TxtTotArticulos.Text = CStr(Reader.Item("CantArt"))
                TxtTotSubTotal.Text = FormatNumber(Reader.Item("SubTotal"), 2)
                TxtTotImpIva.Text = FormatNumber(Reader.Item("ImpIva"), 2)
                txtTotDescuentos.Text = FormatNumber(Reader.Item("Descuento"), 2)
                txtTotImporte.Text = FormatNumber(Reader.Item("Importe"), 2)



            Loop
            TraerDatosMovimientoInv = True
            iOpcEx1 = 1

            ' Lines are loaded only after a header was found, while this reader is still open on
            ' the shared connection.
            RellenaGridDetalle(MovimientoInv)

        End If

        Reader.Close()

        Cmd = Nothing

        Reader = Nothing

        Exit Function
' The error path closes the reader only if it was opened, and returns False.
L0:
        Cmd = Nothing

        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        Reader = Nothing
        TraerDatosMovimientoInv = False
        MsgBox(Err.Description, vbOKOnly, "Error ( TraerDatosMovimientoInv )")

    End Function

    ''' <summary>
    ''' Replaces the contents of dtDetalleMovtosInv with the lines of one movement, ordered by
    ''' renglon, and binds the table to GridArti.
    ''' </summary>
    Public Sub RellenaGridDetalle(ByVal Movimiento As String)
        On Error GoTo L0

        Dim Cual, Sql As String
        Sql = ""

        Sql = "SELECT movtosinventdet.movimiento, "
        Sql = Sql & " movtosinventdet.renglon, "
        Sql = Sql & " A.articulo, "
        Sql = Sql & " A.nombre, "
        Sql = Sql & " A.unidadvta, "
        Sql = Sql & " movtosinventdet.costoneto  as costo, "
        Sql = Sql & " movtosinventdet.cantidad, "
        ' Per line, Importe is cost times quantity, Impuesto is Importe times iva/100, and
        ' Subtotal is their sum. For example, cost 50, quantity 3 and iva 16 give 150, 24 and 174,
        ' so here subtotal includes tax and importe does not.
        Sql = Sql & " movtosinventdet.costoneto  * movtosinventdet.cantidad as Importe, "
        Sql = Sql & " movtosinventdet.iva, "
        Sql = Sql & " ((movtosinventdet.costoneto * movtosinventdet.cantidad) * (movtosinventdet.iva/100)) as Impuesto,"
        Sql = Sql & " 0 as PorcDscto, 0 as Descuento,"
        Sql = Sql & " (movtosinventdet.costoneto  * movtosinventdet.cantidad)  + ((movtosinventdet.costoneto * movtosinventdet.cantidad) * (movtosinventdet.iva/100))   as Subtotal"
        Sql = Sql & " FROM movtosinventdet, alm.Articulos A"
        Sql = Sql & " WHERE movtosinventdet.articulo = A.articulo "
        Sql = Sql & " AND movtosinventdet.id_empresa = @Id_Empresa"
        Sql = Sql & " AND movtosinventdet.movimiento = @Movimiento "
        Sql = Sql & " ORDER BY renglon"

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        ' The company here comes from the main window's company combo text rather than from
        ' Glb_Id_Empresa. A Nothing movement is sent as an empty string.
        Cmd.Parameters.AddWithValue("@Id_Empresa", MdiPrincipal.CboEmpresas.Text.Trim)
        Cmd.Parameters.AddWithValue("@Movimiento", If(Movimiento, ""))
        Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()
        Dim cnt As Integer = 0

        Cursor = Cursors.WaitCursor

        ' Rows are cleared before reading, so each consultation replaces the previous lines
        ' instead of adding to them.
        dtDetalleMovtosInv.Rows.Clear()

        If Reader.HasRows = True Then

            Do While Reader.Read()

                RowTemDetalle = dtDetalleMovtosInv.NewRow()

                RowTemDetalle.Item("Renglon") = Trim(CStr(Reader.Item("Renglon")))
                RowTemDetalle.Item("Articulo") = Trim(CStr(Reader.Item("articulo")))
                RowTemDetalle.Item("Descripcion") = Reader.Item("Nombre").ToString.Trim
                RowTemDetalle.Item("unidadvta") = Trim(CStr(Reader.Item("unidadvta")))
                RowTemDetalle.Item("cantidad") = Reader.Item("cantidad")
                ' The trimmed cost text is converted back to Double by the column type. Renglon,
                ' written as text above, is likewise converted to the Integer column.
                RowTemDetalle.Item("costo") = Trim(CStr(Reader.Item("costo")))
                RowTemDetalle.Item("importe") = Reader.Item("importe")
                RowTemDetalle.Item("iva") = Reader.Item("iva")
                RowTemDetalle.Item("impiva") = Reader.Item("impuesto")
                RowTemDetalle.Item("porcdscto") = Reader.Item("porcdscto")
                RowTemDetalle.Item("dscto") = Reader.Item("descuento")
                RowTemDetalle.Item("subtotal") = Reader.Item("subtotal")
                RowTemDetalle.Item("movimiento") = Trim(CStr(Reader.Item("movimiento")))

                dtDetalleMovtosInv.Rows.Add(RowTemDetalle)

            Loop

        End If

        Cursor = Cursors.Default

        ' Binding here means GridArti shows whatever dtDetalleMovtosInv holds, including the
        ' clearing done later by Reset.
        GridArti.DataSource = dtDetalleMovtosInv

        cnt = dtDetalleMovtosInv.Rows.Count

        Barra.Value = Barra.Maximum

        Me.Text = My.Application.Info.ProductName & " (" & cnt & ") Renglones "

        Reader.Close()

        Reader = Nothing

        Cmd = Nothing

        Exit Sub
L0:
        If Reader IsNot Nothing Then Reader.Close()
        Cursor = Cursors.Default
        Cmd = Nothing

        Reader = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGridDetalle )")

    End Sub

    ''' <summary>
    ''' Leaves document view: mode 0 and Reset empty the capture side, list actions come back and
    ''' ResetTABS returns to the consultation tab.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        AccionMovtosInv = 0
        Reset()
        ActivaAcciones()
        DesActivaOpciones()

        DesActivaControles()

        ResetTABS()
    End Sub

    Public Sub CalcularTotalArticulo()
        Dim PorcIva, ImporteCosto, ImporteIva, NetoCosto, Cant As Double

        ImporteCosto = NetoCosto * Cant

        ImporteIva = ImporteCosto * (PorcIva / 100)

        Dim ImporteTotal As Double = ImporteCosto + ImporteIva
    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Recalculates the header totals from the line table. The detail's importe (without tax) goes
    ''' to the subtotal box and its subtotal (with tax) goes to the total box, matching how the
    ''' header query names them.
    ''' </summary>
    Public Sub TotalesCotizacion()

        If dtDetalleMovtosInv.Rows.Count > 0 Then

            ' count(Articulo) counts the lines that have an article, so this box shows a line
            ' count, not the sum of quantities.
            TxtTotArticulos.Text = FormatNumber(dtDetalleMovtosInv.Compute("count(Articulo)", ""), 0)
            txtTotDescuentos.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(dscto)", ""), 2)
            TxtTotImpIva.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(impiva)", ""), 2)
            TxtTotRenglones.Text = FormatNumber(dtDetalleMovtosInv.Rows.Count, 0)
            TxtTotSubTotal.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(importe)", ""), 2)
            txtTotImporte.Text = FormatNumber(dtDetalleMovtosInv.Compute("sum(subtotal)", ""), 2)

        Else
            ' With no lines, every box is set to a plain 0 without currency formatting.
            TxtTotArticulos.Text = 0
            txtTotDescuentos.Text = 0
            TxtTotImpIva.Text = 0
            TxtTotRenglones.Text = 0
            TxtTotSubTotal.Text = 0
            txtTotImporte.Text = 0
        End If


    End Sub

    Public Sub EnviarCotizacion(iopc As Integer)


    End Sub

    ''' <summary>
    ''' For modes 1 to 4 it opens the capture tab. Otherwise it opens the consultation tab only when
    ''' AccionClientes is 0. iSelectTab is set first so that SSTab_Selecting allows the change.
    ''' </summary>
    Public Sub ResetTABS()
        If AccionMovtosInv = 1 Or AccionMovtosInv = 2 Or AccionMovtosInv = 3 Or AccionMovtosInv = 4 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        ElseIf AccionClientes = 0 Then
            iSelectTab = 1
            SSTab.SelectTab(TabConsulta)
        End If

    End Sub

    ''' <summary>
    ''' Cancels every tab change except the one allowed by iSelectTab, then clears the flag. This
    ''' blocks tab changes made by clicking and leaves only ResetTABS able to switch tabs.
    ''' </summary>
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub btnTimbrar_Click(sender As Object, e As EventArgs)
        Dim sCodigoVenta As String = ""

        Dim iRow As Integer = Grid.CurrentRow.Index

        If iRow < 0 Then
            Exit Sub
        End If

        Dim sCodigoMovimiento As String = Me.Grid.Rows(iRow).Cells("ColVenta").Value.ToString.Trim
        Dim sCodigoCliente As String = Me.Grid.Rows(iRow).Cells("ColCliente").Value.ToString.Trim
        sCodigoVenta = Me.Grid.Rows(iRow).Cells("ColUUID").Value.ToString.Trim


        If sCodigoVenta.TrimEnd.Trim.Length > 0 Then
            MsgBox("El documento seleccionado ya ha sido timbrado anteriormente, favor de revizar su informacion", vbExclamation, "Operacion Cancelada")
        End If

        Me.RellenaGrid()

    End Sub
    Private Sub btnCancelaTimbre_Click(sender As Object, e As EventArgs)
        Dim sCodigoVenta As String = ""

        Dim iRow As Integer = Me.Grid.CurrentRow.Index

        If iRow < 0 Then
            Exit Sub
        End If

        Dim sCodigoMovimiento As String = Me.Grid.Rows(iRow).Cells("ColVenta").Value.ToString.Trim
        Dim sCodigoCliente As String = Me.Grid.Rows(iRow).Cells("ColCliente").Value.ToString.Trim
        sCodigoVenta = Me.Grid.Rows(iRow).Cells("ColUUID").Value.ToString.Trim


        Me.RellenaGrid()

    End Sub
    Private Sub CmdReporteResumido_Click(sender As Object, e As EventArgs) Handles CmdReporteResumido.Click
        GenerarReporte()
    End Sub

    ''' <summary>
    ''' Prints the movement under the current cell. Header values go in as Crystal formula fields,
    ''' and line rows come from GeneraReporteMovtoAlmacen.
    ''' </summary>
    Public Sub GenerarReporte()

        Dim Sql As String
        Sql = ""

        ' iRow is -1 when there is no current row. The movement type is read through this index,
        ' and the movement number through CurrentCell.
        Dim iRow As Integer = If(Me.Grid.CurrentRow Is Nothing, -1, Me.Grid.CurrentRow.Index)

        If Grid.Rows.Count < 1 Then

            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")

        Else

            Dim sMovimiento As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
            Dim sMovto As String = Me.Grid.Rows(iRow).Cells("ColTipoMovimiento").Value

            ' The report file is rptSalida_ followed by Glb_Prefijo_Reporte and .rpt, loaded from
            ' GlbRutaAccesoReportes under the Glb_Modulo folder.
            NombreReporteCrystal = "rptSalida_" & Glb_Prefijo_Reporte & ".rpt"

            If MsgBox("Deseas Imprimir El Reporte del MOVIMIENTO : " & Trim(sMovimiento), vbQuestion + vbYesNo, "Generar Reporte de MOVIMIENTO : " & Trim(sMovimiento)) = vbYes Then

                Dim frm As New FrmReporte()
                Reporte.Load(GlbRutaAccesoReportes & "\" & NetVariables.Glb_Modulo & "\" & NombreReporteCrystal)

                ' DatosEmpresa must run before the company formula fields below, because they read
                ' the company globals it fills.
                DatosEmpresa(MdiPrincipal.CboEmpresas.Text.Trim)

                ' Formula values are Crystal string literals in single quotes. In free-text
                ' values, quotes are doubled, so O'Neil becomes 'O''Neil' and the formula stays
                ' valid.
                Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(Trim(GLb_NombreEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("CiudadEdoPaisEmpresa").Text = "'" & Replace(Trim(NetVariables.Glb_CiudadEdoPaisEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("DireccionEmpresa").Text = "'" & Replace(Trim(NetVariables.Glb_DomicilioEmpresa), "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("RFCEmpresa").Text = "'" & Trim(NetVariables.Glb_Rfc_Empresa) & "'"
                Reporte.DataDefinition.FormulaFields("TelefonoEmpresa").Text = "'" & Trim(NetVariables.Glb_TelefonoEmpresa) & "'"

                Sql = EstableceSqlReporteMovtosAlmacen(Trim(sMovimiento), sMovto)

                Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
                Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()

                If Reader.HasRows Then

                    ' If the header query returns several rows, the formula fields keep the values
                    ' from the last one.
                    While Reader.Read
                        Reporte.DataDefinition.FormulaFields("TipoMovto").Text = "'" & Trim(CStr(Reader.Item("TipoMovimiento"))) & "'"
                        Reporte.DataDefinition.FormulaFields("Movimiento").Text = "'" & Trim(sMovimiento) & "'"

                        Reporte.DataDefinition.FormulaFields("FolioMovto").Text = "'" & Trim(CStr(Reader.Item("FolioAlmacen"))) & "'"
                        Reporte.DataDefinition.FormulaFields("FechaMovto").Text = "'" & Format(Reader.Item("Fecha"), "dd/MM/yyyy") & "'"
                        Reporte.DataDefinition.FormulaFields("Estatus").Text = "'" & Trim(CStr(Reader.Item("Estatus"))) & "'"
                        Reporte.DataDefinition.FormulaFields("ReferenciaMovto").Text = "'" & Replace(Trim(CStr(Reader.Item("Comentarios"))), "'", "''") & "'"
                        Reporte.DataDefinition.FormulaFields("ConceptoMovto").Text = "'" & Replace(Trim(CStr(Reader.Item("Concepto"))), "'", "''") & "'"
                        Reporte.DataDefinition.FormulaFields("id_Usuario").Text = "'" & Trim(CStr(Reader.Item("id_Usuario"))) & "'"
                        Reporte.DataDefinition.FormulaFields("Sucursal").Text = "'" & Trim(CStr(Reader.Item("id_sucursal"))) & "'"

                    End While

                End If

                Reader.Close()

                Cmd = Nothing

                Reader = Nothing

                ' Line data is fetched only after the header reader is closed, then set as the
                ' report source before the viewer is shown maximized.
                DtMovtoAlmacen = GeneraReporteMovtoAlmacen(Glb_Id_Empresa, Trim(sMovimiento))

                Reporte.SetDataSource(DtMovtoAlmacen)

                frm.Visor.ReportSource = Reporte
                frm.WindowState = FormWindowState.Maximized
                frm.Show()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the typed report table for one movement from the detail query. The result is returned
    ''' through the function name, and an error yields an empty table after a message.
    ''' </summary>
    Public Function GeneraReporteMovtoAlmacen(ByVal Id_Empresa As String, ByVal sMovimiento As String) As DataTable

        On Error GoTo L0


        Dim Sql As String
        Sql = EstableceSqlReporteMovtosAlmacenDetalle(Trim(sMovimiento))

        GeneraReporteMovtoAlmacen = New dsAlmacen.RptMovtosAlmacenDataTable
        Dim dRow As DataRow


        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader()

        GeneraReporteMovtoAlmacen.Rows.Clear()

        If Reader.HasRows = True Then

            Do While Reader.Read()
                dRow = GeneraReporteMovtoAlmacen.NewRow()

                dRow.Item("TipoMovto") = Trim(CStr(Reader.Item("Tipo")))
                dRow.Item("Movimiento") = Trim(CStr(Reader.Item("Movimiento")))
                dRow.Item("Articulo") = Trim(CStr(Reader.Item("Articulo")))
                dRow.Item("Division") = Trim(CStr(Reader.Item("Division")))

                dRow.Item("Depto") = Trim(CStr(Reader.Item("Depto")))
                dRow.Item("Familia") = Trim(CStr(Reader.Item("Familia")))
                dRow.Item("Descripcion") = Trim(CStr(Reader.Item("nombre")))
                ' Numeric values are stored already formatted to two decimals, for example 1234.5
                ' becomes 1,234.50, with the separators set by the current culture.
                dRow.Item("Pedida") = FormatNumber(Reader.Item("Cantidad"), 2)
                dRow.Item("Costo") = FormatNumber(Reader.Item("Costo"), 2)
                dRow.Item("SubTotal") = FormatNumber(Reader.Item("SubTotal"), 2)
                dRow.Item("Descuento") = FormatNumber(Reader.Item("Descuento"), 2)
                dRow.Item("ImpIva") = FormatNumber(Reader.Item("Impuesto"), 2)

                dRow.Item("Importe") = FormatNumber(Reader.Item("Importe"), 2)
                dRow.Item("Iva") = Trim(CStr(Reader.Item("Iva")))

                dRow.Item("PorcDescuento") = Trim(CStr(Reader.Item("PorcDscto")))

                GeneraReporteMovtoAlmacen.Rows.Add(dRow)

            Loop

        End If

        Reader.Close()

        Cmd = Nothing

        Reader = Nothing

        Exit Function
' The error path closes the reader if it is still open and empties the returned table, so the
' report shows no lines.
L0:
        Cmd = Nothing

        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        Reader = Nothing

        GeneraReporteMovtoAlmacen.Rows.Clear()

        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReporteMovtoAlmacen ) ")

    End Function

    ''' <summary>
    ''' Reloads the capture movement types for the newly chosen branch, but only after Load has set
    ''' iOpcCbos to 1.
    ''' </summary>
    Private Sub cboSucursal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSucursal.SelectedIndexChanged

        If iOpcCbos = 1 Then
            Call CargaTipoMovimientosAlmacen(CmbTipoMovimiento, MdiPrincipal.CboEmpresas.Text, cboSucursal.Text, "S", False, "SI")

        End If

    End Sub

    Private Sub CboUsuarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboUsuarios.SelectedIndexChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
