' Builds and shows a printed report of one workshop service order's parts, and keeps the parts
' grid of an order consistent while it is being captured. The report button on the orders tab
' calls GenerarReporte. GenerarReporte copies the selected grid row into form-level fields such as
' sPedido, EstatusPedido and sEmpresa. After a confirmation it calls GeneraReportePedido, which
' runs the query from EstableceSqlReporte and fills dtTempPedidosAlmacen; that table is then bound
' to a Crystal report shown in FrmReporte. The GridArti handlers read the same form-level fields
' to decide which quantity cells can be edited and to recompute received, pending and returned
' amounts.
Imports System.Data.SqlClient
Imports factura
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dtTempPedidosAlmacen with one row per detail line of the order. Returns True only when
    ''' the query yields at least one row, and False when it yields none or any step fails.
    ''' </summary>
    Private Function GeneraReportePedido(ByVal Pedido1 As String, ByVal Tipo As String) As Boolean
        ' Any failure, such as a closed connection, a missing column or a value that cannot be
        ' converted, jumps to L0. That handler closes the reader, restores the cursor and shows
        ' the error text.
        On Error GoTo L0
        Dim Sql As String
        ' The SQL text only holds the @Pedido placeholder, and the order number is bound as a
        ' parameter below rather than pasted into the text.
        Sql = EstableceSqlReporte(Trim(Pedido1))
        GeneraReportePedido = False
        Dim cmmd As New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        cmmd.Parameters.AddWithValue("@Pedido", Trim(Pedido1))
        ' The reader runs on the shared connection Conexiones.Glb_cnnServer, which must already be
        ' open. It is closed on both the normal and the error path.
        Dim Leer As SqlClient.SqlDataReader = cmmd.ExecuteReader()
        Dim xsubT1 As Double = 0
        Dim xIvasubt1 As Double = 0
        Dim xIvasubt As Double = 0
        Dim xSubt As Double = 0

        Dim xTotal As Double = 0
        Dim xTotal1 As Double = 0
        Dim xivaT As Double = 0
        Dim xivaT1 As Double = 0
        Dim xTotT1 As Double = 0
        Dim xFlete As Double = 0

        Me.Cursor = Cursors.WaitCursor
        ' Called for the company taken from the selected grid row, before the loop, so that the
        ' Glb_ company name, city, address, RFC and phone copied into every row are read after it.
        Conexiones.DatosEmpresa(Trim(sEmpresa))
        ' Clearing first means the report holds only this order's lines; rows from an earlier
        ' report would otherwise be added to them.
        dtTempPedidosAlmacen.Rows.Clear()
        If Leer.HasRows Then
            While Leer.Read
                rowTemp = dtTempPedidosAlmacen.NewRow
                rowTemp("Id_Empresa") = Trim(Leer("id_Empresa"))
                rowTemp("Taller") = Trim(Leer("Taller"))
                rowTemp("Almacen") = Trim(Leer("Almacen"))
                rowTemp("Movimiento") = Trim(Leer("Movimiento"))
                rowTemp("Folio") = Trim(Leer("Folio"))
                ' Dates are stored as yyyy/MM/dd text, so the report receives strings rather than
                ' date values.
                rowTemp("FechaRecepcion") = Format(Leer("FechaRecepcion"), "yyyy/MM/dd")
                rowTemp("Id_Maquinaria") = Leer("Id_Maquinaria")
                rowTemp("TipoMaquinaria") = Trim(Leer("TipoMaquinaria"))
                rowTemp("Marca") = Trim(Leer("Marca"))
                rowTemp("Modelo") = Trim(Leer("Modelo"))
                rowTemp("Serie") = Trim(Leer("Serie"))
                rowTemp("Id_Cliente") = Trim(Leer("Id_Cliente"))
                ' ToString before ToUpper turns a DBNull name or address into empty text instead
                ' of failing.
                rowTemp("Cliente") = Trim(Leer("Cliente").ToString.ToUpper)
                rowTemp("DirCliente") = Trim(Leer("DirCliente").ToString.ToUpper)
                rowTemp("RFC_Cli") = Trim(Leer("RFC_Cli"))
                rowTemp("Concepto") = Trim(Leer("Concepto"))
                rowTemp("Pedido") = Trim(Leer("Pedido"))
                rowTemp("FechaPedido") = Format(Leer("FechaPedido"), "yyyy/MM/dd")
                rowTemp("Articulo") = Trim(Leer("Articulo"))
                rowTemp("Descripcion") = Trim(Leer("Descripcion"))
                ' FormatNumber stores culture-formatted text with two decimals; for example,
                ' 1234.5 becomes "1,234.50" under a US culture.
                rowTemp("Cantidad") = FormatNumber(Leer("Cantidad"), 2)
                rowTemp("Entregada") = FormatNumber(Leer("Entregada"), 2)
                rowTemp("Pendiente") = FormatNumber(Leer("Pendiente"), 2)
                rowTemp("Devuelta") = FormatNumber(Leer("Devuelta"), 2)
                rowTemp("NombreEmpresa") = Trim(GLb_NombreEmpresa.ToUpper)
                rowTemp("CiudadEmpresa") = Trim(Glb_CiudadEdoPaisEmpresa.ToUpper)
                rowTemp("DireccionEmpresa") = Trim(Glb_DomicilioEmpresa.ToUpper)
                rowTemp("RFCEmpresa") = Trim(Glb_Rfc_Empresa.ToUpper)
                rowTemp("TelefonoEmpresa") = Trim(Glb_TelefonoEmpresa)
                rowTemp("Solicita") = Trim(Leer("Solicita").ToString.ToUpper)
                ' The table column is Autorizo, while the query column it reads is aliased
                ' Autoriza.
                rowTemp("Autorizo") = Trim(Leer("Autoriza").ToString.ToUpper)
                rowTemp("Mecanico") = Trim(Leer("Mecanico").ToString.ToUpper)
                rowTemp("EsPropia") = Leer("Es_Propia")
                rowTemp("TipoPedido") = Leer("Tipo")
                rowTemp("Precio") = FormatNumber(Leer("Precioventa"), 2)
                rowTemp("Impuesto") = FormatNumber(Leer("ImpIvaPrecioVenta"), 2)
                rowTemp("Importe") = FormatNumber(Leer("ImportePrecioVenta"), 2)
                rowTemp("Autorizacion") = "'Autorizacion ORDEN'"
                dtTempPedidosAlmacen.Rows.Add(rowTemp)
            End While
            ' The result becomes True only inside the HasRows branch, so an order with no detail
            ' lines leaves it False and no report is shown.
            GeneraReportePedido = True
        End If
        Me.Cursor = Cursors.Default
        Leer.Close()

        cmmd = Nothing
        Leer = Nothing
        Exit Function
' Error handler reached through On Error. It leaves the function returning False, so
' GenerarReporte does not open the viewer.
L0:
        If Leer IsNot Nothing Then Leer.Close()
        Me.Cursor = Cursors.Default
        cmmd = Nothing
        Leer = Nothing
        GeneraReportePedido = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReportePedidos)")
    End Function
    ''' <summary>
    ''' Reads the current grid row into form-level fields (sPedido, TipoPedido, CodDwhPedido,
    ''' EstatusPedido, sEmpresa, Fila, Columna) that other handlers in the form use. After the user
    ''' confirms, it builds the report and shows it.
    ''' </summary>
    Private Sub GenerarReporte()
        RefrescaEstatusImpresionPedidoNew = False
        Dim Pedido As String
        Dim Tipo As String
        ' A grid with at most one row is treated as having nothing to report, so no field is
        ' overwritten.
        If Me.GridPedidos.Rows.Count <= 1 Then
            Exit Sub
        End If
        sPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColPedido").Value.ToString)
        TipoPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString)
        CodDwhPedido = GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("CodDWH").Value
        EstatusPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("Estatus").Value.ToString)
        sEmpresa = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("Empresa").Value.ToString)
        Fila = GridPedidos.CurrentCell.RowIndex
        Columna = GridPedidos.CurrentCell.ColumnIndex

        If MsgBox("Deseas Generar El Reporte del Pedido De Taller de Servicio : " & sPedido, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Generar Reporte") = vbYes Then
            If GeneraReportePedido(Trim(sPedido), Trim(TipoPedido)) Then
                Dim fA As New FrmReporte
                NombreReporteCrystal = "rptPedidosTallerAlmacen.rpt"
                ' The report file path is GlbRutaAccesoReportes, then the Glb_Modulo folder, then
                ' rptPedidosTallerAlmacen.rpt.
                Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
                ' The filled table is bound after Load, because SetDataSource applies to the
                ' loaded report.
                Reporte.SetDataSource(dtTempPedidosAlmacen)

                fA.Visor.ReportSource = Reporte

                fA.WindowState = FormWindowState.Maximized
                fA.Show()

                ' The print status of the same order is updated after the viewer opens. The
                ' refresh flag, which was reset to False at the start, becomes True only when this
                ' update succeeds.
                If ActualizaEstatusImpresionPedido(sPedido) Then

                    System.Threading.Thread.Sleep(500)

                    RefrescaEstatusImpresionPedidoNew = True
                    fA.Show()
                    If RefrescaEstatusImpresionPedidoNew Then
                    End If
                End If

            End If
        End If

    End Sub
    Private Function EstableceSqlReporte(ByVal sPedido As String) As String
        Dim Sql As String = ""

        Sql += " Select  R.movimiento,R.Folio,R.Id_Maquinaria,R.Folio,R.FechaRecepcion, R.Concepto,R.Comentarios,"
        Sql += " C.id_cliente,C.nombre as Cliente, ST.Id_Sucursal as Taller,SP.Id_Sucursal as Almacen ,E.Id_Empresa,  "
        Sql += " M2.marca,T.TipoMaquinaria,m3.modelo,M.serie,Coalesce(U.nombre,'') as Recibio, P.Pedido,P.Tipo,p.fecha as fechapedido,"
        Sql += " pd.Articulo,a.nombre as Descripcion,Pd.Pedida as cantidad,Pd.recibida as Entregada ,Pd.Pendiente,"
        Sql += " devuelta, pd.Costo,pd.PrecioVenta ,pd.ImporteCosto,pd.ImportePrecioVenta,pd.ImpIvaCosto,pd.ImpivaPrecioVenta,"
        Sql += " p.TotalCosto,p.TotalPrecioVenta,C.RFC as RFC_Cli, "
        ' Joins the client address parts with spaces and puts the postal code after "CP".
        Sql += " C.direccion + ' ' + C.entrecalles + ' ' + C.colonia + ' ' + "
        Sql += " C.ciudad + ' ' + C.edo + ' ' + C.pais + '      CP ' + C.cpostal  as DirCliente,  "
        ' The coalesce subqueries give empty text when no user matches the requester or the
        ' authorizer.
        Sql += " coalesce((Select Nombre From Gob_Usuarios where id=P.solicita ),'')as Solicita ,"
        Sql += " coalesce((Select Nombre From Gob_Usuarios where id=ta.autoriza ),'')as Autoriza ,"
        ' Mecanico has no coalesce and can come back NULL; the reader side uses ToString, which
        ' turns it into empty text.
        Sql += " (Select Em.Nombre   From Nom_Empleados Em Where  R.id_empleado=Em.Id_Empleado) as Mecanico,"
        Sql += " M.Es_Propia"
        Sql += "  From RecepcionMaquinaria R   "
        Sql += " inner join Maquinaria M on M.Id_Maquinaria = R.Id_Maquinaria   "
        Sql += " inner join Clientes C on M.id_cliente=C.Id_cliente    "
        Sql += " inner join Marcas M2 on M.id_marca=M2.Id_marca   "
        Sql += " inner join ModeloMaquinaria  M3 on M.Id_Modelo =M3.Id_modelo  "
        Sql += " inner join TipoMaquinaria T on T.Id_TipoMaquinaria = M3.Id_TipoMaquinaria  "
        Sql += " inner join Gob_Empresas  E on E.Id = R.Id_Empresa   "
        ' ST and SP have the same shape: a company-branch relation joined to the branches. ST is
        ' matched on the workshop branch and gives Taller; SP is matched on the supplying branch
        ' and gives Almacen. Because these are inner joins, a reception missing either match
        ' returns no rows at all.
        Sql += " inner join (Select R.Id_Empresa,S.id,R.Clave,S.id_sucursal  "
        Sql += " From "
        Sql += " Gob_Rel_DirEmpSuc R inner join Gob_Sucursales S on R.Id_Sucursal =S.id_sucursal)ST"
        Sql += " ON ST.Id  = R.Id_sucursal_Taller and ST.Id_Empresa=E.Id_empresa"
        Sql += " inner join (Select R.Id_Empresa,S.id,R.Clave,S.id_sucursal  "
        Sql += " From "
        Sql += " Gob_Rel_DirEmpSuc R inner join Gob_Sucursales S on R.Id_Sucursal =S.id_sucursal)SP"
        Sql += " ON SP.Id = R.Id_sucursal_Proveedor  and SP.Id_Empresa=E.Id_empresa"

        Sql += " inner join PedidosTaller  P on r.Movimiento  = P.Movimiento "
        Sql += " inner join PedidosTallerdet  Pd on P.pedido   = pd.pedido   "
        Sql += " inner join alm.Articulos A  on Pd.Articulo=A.Articulo     "
        ' Left joins keep the order lines when there is no receiving employee or no authorization
        ' record.
        Sql += " left join Nom_Empleados U on r.id_usuario_Recibio=u.id_empleado   "
        Sql += " left join  AutorizacionesTaller  Ta on Ta.id_autorizacion =p.CodigoAutorizacion"

        Sql += " where P.pedido = @Pedido"
        Sql += " Order By R.folio,Pd.Renglon"
        Return Sql
    End Function
    ''' <summary>
    ''' Acts only when the orders tab is selected; other tabs do nothing.
    ''' </summary>
    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        Dim TabN As String = SSTab.SelectedTab.Name.Trim.ToUpper
        Select Case TabN
            Case "TABPEDIDOS"
                GenerarReporte()
            Case Else


        End Select
    End Sub


    ''' <summary>
    ''' Reloads the orders grid only when the orders tab is selected.
    ''' </summary>
    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        Dim TabN As String = SSTab.SelectedTab.Name.Trim.ToUpper
        Select Case TabN
            Case "TABPEDIDOS"
                RellenaGridPedidos()
            Case "TABSERVICIOS"

            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Switches the tabs with ResetTABS(1) and then reloads the orders grid.
    ''' </summary>
    Private Sub GridServicios_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim row As Integer = e.RowIndex
        ResetTABS(1)
        RellenaGridPedidos()
    End Sub
    ''' <summary>
    ''' Tabs are shown or hidden by setting Parent to SSTab or to Nothing. Option 0 shows the orders
    ''' tab only. Option 1 swaps from orders to articles and disables actions. Option 2 returns to
    ''' the orders tab.
    ''' </summary>
    Sub ResetTABS(ByVal iOpc As Integer)
        If iOpc = 0 Then
            TabPedidos.Parent = SSTab
            TabArticulos.Parent = Nothing
        ElseIf iOpc = 1 Then
            Dim TabN As String = SSTab.SelectedTab.Name.Trim.ToUpper
            Select Case TabN
                Case "TABPEDIDOS"
                    TabArticulos.Parent = SSTab
                    SSTab.SelectedTab = TabArticulos
                    TabPedidos.Parent = Nothing
                    DesActivaAcciones()

                Case Else


            End Select
        ElseIf iOpc = 2 Then
            Dim TabN As String = SSTab.SelectedTab.Name.Trim.ToUpper
            Select Case TabN
                Case "TABPEDIDOS"
                    ' Marks the next order action as a new order.
                    AccionPedidos = AccionPedidos.Nuevo
                    Me.Dispose()


                    TabPedidos.Parent = SSTab
                    TabArticulos.Parent = Nothing

                Case "TABDATOSGRALES", "TABARTICULOS"
                    TabArticulos.Parent = Nothing
                    TabPedidos.Parent = SSTab
                Case Else
            End Select

        End If
    End Sub
    Private Sub GridArti_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles GridArti.CellBeginEdit

    End Sub

    ''' <summary>
    ''' Recomputes quantities after ColRecibida or ColDevuelta is edited. The order status is read
    ''' fresh through DameValorPedidoTaller, and changes apply only while that status is CAPTURA and
    ''' the row has an article.
    ''' </summary>
    Private Sub GridArti_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridArti.CellEndEdit
        Dim sta As String
        If GridArti.Rows.Count > 0 And (GridArti.Columns(e.ColumnIndex).Name.ToUpper = "COLRECIBIDA" Or GridArti.Columns(e.ColumnIndex).Name.ToUpper = "COLDEVUELTA") Then
            sta = DameValorPedidoTaller(sPedido, "ESTATUS")
            If sta.ToString.Trim.ToUpper = "CAPTURA" And GridArti.Rows(e.RowIndex).Cells("ColArticulo").Value.ToString.Trim.Length > 0 Then
                ' Blank or non-numeric entries are written back as 0 before any arithmetic.
                If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value) Then
                    GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value = 0
                End If
                If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value) Then
                    GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value = 0
                End If
                Dim iCanti As Double
                Dim iRecibida As Double
                Dim iPendiente As Double
                Dim iDevuelta As Double
                iCanti = GridArti.Rows(e.RowIndex).Cells("ColCantidad").Value
                iRecibida = GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value
                iPendiente = GridArti.Rows(e.RowIndex).Cells("ColPendiente").Value
                iDevuelta = GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value
                ' Received above ordered is reset to 0 when the ordered amount is positive; for
                ' example, 10 ordered and 12 entered gives 0. Returned above received is also
                ' reset to 0.
                If iRecibida > iCanti And iCanti > 0 Then
                    iRecibida = 0
                End If
                If iDevuelta > iRecibida Then
                    iDevuelta = 0
                End If
                ' The column name must match exactly as written here, unlike the upper-cased check
                ' at the top.
                If GridArti.Columns(e.ColumnIndex).Name = "ColRecibida" Then

                    ' Example: ordered 10 and received 4 gives pending 6, and the ordered amount
                    ' recomputes to 4 + 6 = 10, unchanged. Returned is cleared only when received
                    ' equals ordered, for example 10 of 10.
                    iPendiente = iCanti - iRecibida
                    iCanti = iRecibida + iPendiente
                    If iRecibida = iCanti Then
                        iDevuelta = 0
                    End If
                    GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value = iRecibida
                    GridArti.Rows(e.RowIndex).Cells("ColPendiente").Value = iPendiente
                    GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value = iDevuelta
                End If

                If GridArti.Columns(e.ColumnIndex).Name = "ColDevuelta" Then
                    ' The ordered amount is rebuilt from received plus pending minus returned. For
                    ' example, received 4, pending 6 and returned 2 writes 8 into ColCantidad.
                    iCanti = iRecibida + iPendiente - iDevuelta
                    GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value = iDevuelta
                    GridArti.Rows(e.RowIndex).Cells("ColCantidad").Value = iCanti
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Styles each added row that already has a received value, using the form-level EstatusPedido
    ''' rather than a database lookup. Setting CurrentCell moves the grid's selection while it does
    ''' so.
    ''' </summary>
    Private Sub GridArti_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GridArti.RowsAdded
        If (GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value & "").Trim.Length > 0 Then
            Dim iRecibida As Double = 0
            Dim iCanti As Double = 0
            Dim iDevuelta As Double = 0
            iCanti = GridArti.Rows(e.RowIndex).Cells("ColCantidad").Value
            If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value) Then
                iRecibida = 0
            Else
                iRecibida = GridArti.Rows(e.RowIndex).Cells("ColRecibida").Value
            End If
            If String.IsNullOrEmpty(GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value) Or Not IsNumeric(GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value) Then
                iDevuelta = 0
            Else
                iDevuelta = GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Value
            End If
            If GridArti.Rows(e.RowIndex).Cells("ColArticulo").Value.ToString.Trim.Length > 0 Then
                If EstatusPedido.Trim.ToUpper = "CAPTURA" Then

                    ' Partly received line, for example 4 of 10: received stays editable, returned
                    ' is locked, and the row turns green-yellow.
                    If iCanti - iRecibida <> 0 And iCanti > 0 Then
                        GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColRecibida")
                        GridArti.CurrentCell.ReadOnly = False
                        GridArti.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.GreenYellow
                        GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColDevuelta")
                        GridArti.CurrentCell.ReadOnly = True
                        GridArti.CurrentCell.Style.BackColor = Color.LightGray
                        GridArti.Rows(e.RowIndex).Cells("ColRecibida").Style.BackColor = Color.LightYellow
                        GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Style.BackColor = Color.LightGray
                    ElseIf iCanti = iRecibida Or iRecibida = iDevuelta Then  'SI YA SE HA RECIBIDO LA TOTALIDAD DEL ARTICULO...
                        GridArti.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                        GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColRecibida")
                        GridArti.CurrentCell.ReadOnly = True
                        GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColDevuelta")
                        GridArti.CurrentCell.ReadOnly = False
                        GridArti.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Salmon
                        GridArti.Rows(e.RowIndex).Cells("ColRecibida").Style.BackColor = Color.LightGray
                        GridArti.Rows(e.RowIndex).Cells("ColDevuelta").Style.BackColor = Color.LightYellow
                    End If
                Else


                    ' Outside CAPTURA status both quantity cells are locked and greyed.
                    GridArti.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                    GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColRecibida")
                    GridArti.CurrentCell.ReadOnly = True
                    GridArti.CurrentCell.Style.BackColor = Color.LightGray
                    GridArti.CurrentCell = GridArti.Rows(e.RowIndex).Cells("ColDevuelta")
                    GridArti.CurrentCell.ReadOnly = True
                    GridArti.CurrentCell.Style.BackColor = Color.LightGray

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delegates the button to DesActualiza.
    ''' </summary>
    Private Sub CmdDesActualizar_Click(sender As Object, e As EventArgs) Handles CmdDesActualizar.Click
        DesActualiza()
    End Sub

End Class
