''' <summary>
''' A Windows form that lists inventory articles in transit between branches. On load it formats the
''' grid, fills the origin and destination branch combos and builds the detail table schema. The
''' refresh button runs ALM_SP_ArticulosEnTransito with the chosen branches and movement text, then
''' fills the grid row by row and appends a yellow totals row. The invert button toggles iOpcSucT,
''' which RellenaGrid reads to swap origin and destination before querying, and it also swaps the
''' two label captions. Export sends whatever the grid currently shows, totals row included, to
''' Excel.
''' </summary>
Public Class FrmArticulosEnTransito
    'Declaracion de variables para manejo de Movtos Inv 
    Dim MovimientoInv As String 'Para buscar o ver un Movimiento de Inventario
    Dim EstatusMovimientoInv As String 'Variable temporal para guardar el estatus del movimiento
    Dim NumDocto As String 'Para guardar o escribir un Movimiento de Inventario
    Dim Movimiento As String 'Para guardardar el valor de "Entrada"/"Salida"
    Dim iPlazo As Integer = 0 'Para guardardar el dia de pago en el proveedor (CXP)
    Dim AccionMovtosInv As Integer ' 1= Inserta, 2= actualiza, 3= Borra Movimiento de Inventario
    Dim AccionMovtosInvDet As Integer ' 1= Inserta, 2= actualiza, 3= Borra Detalle Movimiento de Inventario
    Dim Transa As SqlClient.SqlTransaction
    Dim dtDetalleMovtosInv As New DataTable("DetalleMovtosInvent")
    Dim dtDetalleMovtosInvTempo As New DataTable("DetalleMovtosInventTempo")
    Dim DtMovtoAlmacen As New dsAlmacen.RptMovtosAlmacenDataTable
    Dim RowTemDetalle As DataRow
    Dim rowTempCredito As DataRow
    'Simular DropdownList para Movtos Inv.
    Dim iOpcEx1 As Integer = 0, iOpcCbos As Integer = 0, iSelectTab As Integer, iTipoOpc As Integer
    ''' <summary>
    ''' Branch-order flag: 1 queries the combos as shown, 2 makes RellenaGrid swap them. Load sets
    ''' it to 1 and InvertirSucOrden toggles it.
    ''' </summary>
    Dim iOpcSucT As Integer

    'Formatea el Grid
    Private Sub FormateaGrid()
        Grid.Columns.Item("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColCosto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        'Si es Incluyente , No mostrar Costos
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" And UCase(Trim(Glb_Alm_Ver_Costos)) = "NO" Then
            Grid.Columns.Item("ColCosto").Visible = False
            Grid.Columns.Item("ColTotal").Visible = False
        End If

        'Fuente de registros
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Builds the column schema of dtDetalleMovtosInv. It is called once, from Load. A second call
    ''' would raise DuplicateNameException, because the column names are already present.
    ''' </summary>
    Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow

        dtDetalleMovtosInv.Columns.Add("Renglon", GetType(Int32))
        dtDetalleMovtosInv.Columns.Add("Articulo", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Descripcion", GetType(String))
        dtDetalleMovtosInv.Columns.Add("unidadvta", GetType(String))
        dtDetalleMovtosInv.Columns.Add("enviada", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("recibida", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("pendiente", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("costo", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("importe", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("iva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("impiva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("porcdscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("dscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("subtotal", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("Movimiento", GetType(String))

    End Sub

    Private Sub FrmArticulosEnTransito_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        FormateaGrid()

        ' iOpcCbos is 0 while the combos are being filled and becomes 1 once both are filled.
        iOpcCbos = 0
        'Rellena combo sucursales
        Call pubRellenarCboSucursalesTrapasos(CboSucursalOriConsultaE, Glb_Id_Empresa, Glb_GrupoUsuario, 1, True, "")
        Call pubRellenarCboSucursalesTrapasos(cboSucursalDesConsultaE, Glb_Id_Empresa, Glb_GrupoUsuario, 2, True, "")

        iOpcSucT = 1

        iOpcCbos = 1

        Call CrearDtDetalleArticulos()

    End Sub

    Private Sub FrmArticulosEnTransito_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors here are ignored, for example an invalid height when the form is shrunk very
        ' small. For example, a 600-high form with an 80-high FrameAcciones gives SSTab 480 and
        ' Grid 440.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40

        Grid.Height = SSTab.Height - 40
    End Sub

    Private Sub CmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    'Rellena la consulta del select grid  con registros   , Call RellenaGrid()
    Sub RellenaGrid()
        ' Any error jumps to L0, which restores the cursor, closes the reader and shows the
        ' message.
        On Error GoTo L0

        Dim ReaderGrid As SqlClient.SqlDataReader
        Dim ssucursal As String
        Dim sSucursalD As String

        If Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODOS" Or Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODAS" Or Trim(UCase(CboSucursalOriConsultaE.Text)) = "0" Then
            ssucursal = "0"
        Else
            ssucursal = CboSucursalOriConsultaE.Text

        End If

        If Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODOS" Or Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODAS" Or Trim(UCase(cboSucursalDesConsultaE.Text)) = "0" Then
            sSucursalD = "0"
        Else
            sSucursalD = cboSucursalDesConsultaE.Text
        End If

        Dim sAux As String
        ' With iOpcSucT = 2 the two values trade places. For example, origin A and destination B
        ' are queried as origin B and destination A.
        If iOpcSucT = 1 Then
            ssucursal = ssucursal
            sSucursalD = sSucursalD
        Else
            sAux = ssucursal
            ssucursal = sSucursalD
            sSucursalD = sAux
        End If


        ReaderGrid = ALM_SP_ArticulosEnTransito(ssucursal, sSucursalD, txtMovimientoConsulta.Text)

        Dim iCont As Integer = 0
        Dim dSumTotal As Double = 0

        Cursor = Cursors.WaitCursor
        ' The grid is cleared first so that repeated refreshes don't pile up rows.
        Grid.Rows.Clear()

        If ReaderGrid.HasRows = True Then

            While ReaderGrid.Read

                ' The values are positional, so their order must match the grid's column order.
                Grid.Rows.Add(Trim(ReaderGrid.Item("Movimiento")),
                              Format(ReaderGrid.Item("Fecha"), "dd/MM/yyyy"),
                              Trim(ReaderGrid.Item("SucOrigen")),
                              Trim(ReaderGrid.Item("SucDestino")),
                              Trim(ReaderGrid.Item("TipoMovimiento")),
                              Trim(ReaderGrid.Item("FolioAlmacen")),
                              Trim(ReaderGrid.Item("Articulo")),
                              Trim(ReaderGrid.Item("Nombre")),
                              ReaderGrid.Item("Cantidad"),
                              Trim(ReaderGrid.Item("UnidadVta")),
                              FormatCurrency(ReaderGrid.Item("Costo")),
                              FormatCurrency(ReaderGrid.Item("Total")),
                              Trim(ReaderGrid.Item("Concepto")),
                              Trim(ReaderGrid.Item("Poliza")),
                              Format(ReaderGrid.Item("Fum"), "dd/MM/yyyy HH:mm:ss"),
                              Trim(ReaderGrid.Item("id_Usuario")))

                ' The running total is Costo × Cantidad from the reader, not the Total column. For
                ' example, a cost of 12.50 with quantity 4 adds 50.
                dSumTotal += CDbl(ReaderGrid.Item("Costo")) * CDbl(ReaderGrid.Item("Cantidad"))

                Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                ' The identifying columns (type, origin, movement, folio, destination) are tinted
                ' light green on each data row.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.ForeColor = Color.Black


                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.ForeColor = Color.Black

                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalDes").Style.BackColor = Color.LightGreen
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalDes").Style.ForeColor = Color.Black


                iCont += 1
            End While
        End If
        'Unidades y Costo
        Cursor = Cursors.Default


        ' The totals row is added even when no rows came back, showing $0.00 in that case. The sum
        ' goes in the eleventh position, the slot Costo fills in data rows.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", FormatCurrency(dSumTotal), "", "", "", "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        ' iCont counts only data rows, so the yellow totals row is not included.
        Me.Text = My.Application.Info.ProductName & " (" & iCont & ") Registros Encontrados "

        ReaderGrid.Close()
        ReaderGrid = Nothing
        Exit Sub
L0:
        Cursor = Cursors.Default
        ' The reader can still be Nothing if the error happened before the query returned.
        If Not ReaderGrid Is Nothing Then ReaderGrid.Close()
        ReaderGrid = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        Dim iRes As Integer
        ' 32 + 4 asks a question with Yes/No buttons, and 6 is the Yes result.
        iRes = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", 32 + 4, "Exportar a Excel")
        If iRes = 6 Then
            Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Close()
    End Sub

    Private Sub btnInvertir_Click(sender As Object, e As EventArgs) Handles btnInvertir.Click
        InvertirSucOrden()
    End Sub

    ''' <summary>
    ''' Only the flag and the captions change here. The grid keeps its old rows until the next
    ''' refresh.
    ''' </summary>
    Sub InvertirSucOrden()
        If iOpcSucT = 1 Then
            iOpcSucT = 2
            lblEnvia.Text = "Recibe"
            lblRecibe.Text = "Envia"
        Else
            iOpcSucT = 1
            lblEnvia.Text = "Envia"
            lblRecibe.Text = "Recibe"
        End If

    End Sub
End Class
