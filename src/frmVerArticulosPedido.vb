''' <summary>
''' Shows one CRM case and the purchase-order lines linked to its workshop service. On load, the
''' grid is formatted and MuestraDatosCaso reads the case whose folio is already in TxtFolioCaso, so
''' that box must be filled before the form is shown. Only if that returns True does
''' MuestraArticulosPedidoDet fill the grid. The two queries are chained through txtServicioTaller:
''' the case query fills it, and the article query reads it back as its parameter. Both commands run
''' on the shared Glb_cnnServer connection, which must already be open, and Reset clears every
''' control and EstatusCaso before the form closes.
''' </summary>
Public Class frmVerArticulosPedido

    Private Function EstableceSql(Optional ByVal FolioCaso As String = "") As String

        Dim Sql As String

        Sql = ""
        Sql = Sql & " Select FolioCaso,                     "
        Sql = Sql & " FechaCreacion,                        "
        Sql = Sql & " C.id_Cliente,                     "
        Sql = Sql & " Cli.nombre As NomCliente,               "
        Sql = Sql & " TipoCaso,                             "
        Sql = Sql & " TituloCaso,                           "
        Sql = Sql & " EstatusCaso,                          "
        Sql = Sql & " RazonEstatus,                         "
        Sql = Sql & " id_FolioServicio,                     "
        ' The correlated subquery returns null when no reception row matches id_FolioServicio, and
        ' SQL Server raises an error if more than one row matches.
        Sql = Sql & " (Select movimiento from RecepcionMaquinaria where Folio= c.id_FolioServicio) as ServicioTaller,"
        Sql = Sql & " Origen,                               "
        Sql = Sql & " Prioridad,                            "
        Sql = Sql & " Descripcion,                          "
        Sql = Sql & " AsignadoA,                            "
        Sql = Sql & " N.Nombre As Responsable,              "
        Sql = Sql & " C.Fum,                            "
        Sql = Sql & " C.id_Usuario,                     "
        Sql = Sql & " C.ChecaVence,                     "
        Sql = Sql & " C.FechaVence                      "
        Sql = Sql & " From Clientes Cli inner join   CrmCasos C on C.Id_Cliente = Cli.id_Cliente      "
        Sql = Sql & " Left Join NombresUsuarioWeb N         "
        Sql = Sql & " On C.asignadoA = N.id             "
        Sql = Sql & " Where  "
        Sql = Sql & " C.FolioCaso = @FolioCaso"
        Sql = Sql & " Order By FechaCreacion Desc    "

        Return Sql

    End Function

    Private Function EstableceSqlssss() As String

        Dim Sql As String

        Sql = ""
        Sql = Sql & ""
        Sql = Sql & " Select P.Fecha,               "
        Sql = Sql & " P.ServicioTaller,             "
        Sql = Sql & " P.pedido,                     "
        Sql = Sql & " P.proveedor,                  "
        Sql = Sql & " PR.nombre As NomProveedor,    "
        Sql = Sql & " P.Id_Cliente ,                "
        Sql = Sql & " A.articulo,                   "
        Sql = Sql & " A.nombre,                     "
        Sql = Sql & " P.Solicita,                   "
        Sql = Sql & " p.id_comprador As Comprador,  "
        Sql = Sql & " Pd.costo,                     "
        Sql = Sql & " Case When fd.movimiento is null then 'X' else fd.movimiento end as Factura,       "
        Sql = Sql & " Case When fd.precioventa is null then 0 else fd.precioventa end as precioventa    "
        Sql = Sql & " From Pedidos                                                                      "
        Sql = Sql & " Inner join pedidosdet pd on p.pedido  = pd.pedido and p.pedido = pd.articulo      "
        Sql = Sql & " Inner join articulos  a on a.articulo = pd.articulo                               "
        Sql = Sql & " Inner join proveedores pr on pr.proveedor = p.proveedor                           "
        Sql = Sql & " Left  join facturasdet fd on fd.articulo = a.articulo                             "
        Sql = Sql & " Where P.ServicioTaller = '0101201740'                                             "
        Debug.Print(Sql)
        Return Sql

    End Function
    Private Sub FormateaGrid()
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Function EstableceSqlArticulosPedido(ByVal sServivioTaller As String) As String

        Dim Sql As String

        Sql = ""
        Sql = Sql & " Select P.Pedido,              "
        Sql = Sql & " Renglon,                      "
        Sql = Sql & " Pd.Cve_Documento as Factura , "
        Sql = Sql & " Pd.Articulo,                  "
        Sql = Sql & " A.Nombre, "
        Sql = Sql & " pd.Id_Sucursal,         "
        Sql = Sql & " PD.Costo,             "
        Sql = Sql & " PD.ImpIva,            "
        ' Net is the cost after the first discount plus VAT. For example, Costo 100, descto1 10
        ' and ImpIva 14.4 give (100 - 10) + 14.4 = 104.4.
        Sql = Sql & " ((pd.Costo - pd.descto1) + pd.impiva) as Neto,    "
        Sql = Sql & " pd.Pedida,               "
        Sql = Sql & " pd.Recibida,                 "
        Sql = Sql & " pd.CantPendiente, "
        Sql = Sql & " pd.Devuelta "
        Sql = Sql & " From PedidosDet PD, Articulos A , Pedidos P       "
        Sql = Sql & " Where A. Articulo  = PD.Articulo                  "
        Sql = Sql & " And P.Pedido = PD.Pedido                          "
        Sql = Sql & " And ServicioTaller = @ServicioTaller "
        ' Rows are grouped by order and then sorted by line number within each order.
        Sql = Sql & " Order By P.Pedido Asc, Renglon Asc                "

        Return Sql

    End Function

    ''' <summary>
    ''' Takes the trimmed service from txtServicioTaller and adds one grid row per order line.
    ''' Passing -1 to FormatNumber uses the regional default for decimal places.
    ''' </summary>
    Private Sub MuestraArticulosPedidoDet()

        On Error GoTo L0

        Dim Sql As String
        Dim Cmd As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim I As Integer

        Sql = EstableceSqlArticulosPedido(Trim(txtServicioTaller.Text))

        Me.Cursor = Cursors.WaitCursor
        ' The grid is cleared first so that a second call replaces the rows instead of adding to
        ' them.
        Grid.Rows.Clear()

        I = 0

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@ServicioTaller", Trim(txtServicioTaller.Text))
        Dr = Cmd.ExecuteReader()
        If Dr.HasRows = True Then
            Do While Dr.Read

                ' Values go into the grid by position, so this argument order must match the
                ' grid's column order.
                Grid.Rows.Add(Trim(Dr.Item("Pedido")), _
                              Convert.ToInt32(Dr.Item("Renglon")), _
                              Trim(Dr.Item("Articulo")), _
                              Trim(Dr.Item("Nombre")), _
                              Trim(Dr.Item("Id_Sucursal")), _
                              FormatNumber(Dr.Item("Pedida"), -1, , , ), _
                              FormatNumber(Dr.Item("Costo"), -1, , , ), _
                              FormatNumber(Dr.Item("ImpIva"), -1, , , ), _
                              FormatNumber(Dr.Item("Neto"), -1, , , ), _
                              FormatNumber(Dr.Item("Recibida"), -1, , , ), _
                              FormatNumber(Dr.Item("CantPendiente"), -1, , , ), _
                              FormatNumber(Dr.Item("Devuelta"), -1, , , ))

                I = I + 1
            Loop
        End If
        Me.Cursor = Cursors.Default

        Dr.Close()
        Dr = Nothing

        Cmd = Nothing

        ' A light-cyan blank row is always added after the data as a closing band, even when no
        ' lines were found.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        Exit Sub
' The reader is closed on error because an open reader blocks later commands on the shared
' connection.
L0:
        If Not Dr Is Nothing Then Dr.Close()
        Dr = Nothing
        Cmd = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, , "Error ( Error al Mostrar Detalle de Articulos Del Pedido )")
    End Sub


    ''' <summary>
    ''' Returns True only when the folio query returns at least one row. Each row overwrites the
    ''' controls, so if there were duplicates the last one would win. Null is checked only for
    ''' AsignadoA, ServicioTaller, Responsable and FechaVence. A null Responsable or FechaVence
    ''' leaves that control's earlier value in place.
    ''' </summary>
    Private Function MuestraDatosCaso(ByVal FolioCaso As String) As Boolean

        On Error GoTo L0

        Dim Sql As String

        Dim Cmd As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader

        Dim I As Int32

        Sql = EstableceSql(Trim(FolioCaso))

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@FolioCaso", Trim(FolioCaso))

        Dr = Cmd.ExecuteReader()

        I = 0
        ' The result starts as False, so an unknown folio reports not found without raising an
        ' error.
        MuestraDatosCaso = False

        If Dr.HasRows = True Then

            Do While Dr.Read

                I = I + 1

                ' .Date removes the time part before it goes into the picker.
                DpFechaCreacion.Value = CDate(Dr.Item("FechaCreacion")).Date

                TxtFolioCaso.Text = Trim(Dr.Item("FolioCaso"))

                TxtTituloCaso.Text = Trim(Dr.Item("TituloCaso"))

                TxtDescripcion.Text = Trim(Dr.Item("Descripcion"))

                TxtIdCliente.Text = Trim(Dr.Item("Id_Cliente"))

                TxtNombreCliente.Text = Trim(Dr.Item("NomCliente"))

                TxtAsignadoA.Text = Trim(IIf(IsDBNull(Dr.Item("AsignadoA")) = True, "", Dr.Item("AsignadoA")))

                ' This hidden box carries the workshop service into MuestraArticulosPedidoDet, so it must
                ' be filled before the grid query runs. A null service becomes an empty string.
                txtServicioTaller.Text = Trim(IIf(IsDBNull(Dr.Item("ServicioTaller")) = True, "", Dr.Item("ServicioTaller")))

                If IsDBNull(Dr.Item("Responsable")) = False Then
                    TxtNombreAsignadoA.Text = Trim(Dr.Item("Responsable"))
                End If

                CmbEstatus.Text = Trim(Dr.Item("EstatusCaso"))

                If IsDBNull(Dr.Item("FechaVence")) = False Then
                    DpFechaVence.Value = CDate(Dr.Item("FechaVence")).Date
                End If

                TxtUsuario.Text = Trim(Dr.Item("Id_Usuario"))

                ' The last-modified stamp is shown day first, with a 24-hour clock.
                TxtFum.Text = Format(Dr.Item("Fum"), "dd/MM/yyyy HH:mm:ss")

                ' Only the exact text SI, after trimming, ticks the box; any other value,
                ' lowercase included, clears it.
                If Trim(Dr.Item("ChecaVence")) = "SI" Then
                    ChkVence.Checked = True
                Else
                    ChkVence.Checked = False
                End If

                CmbTipoCaso.Text = Trim(Dr.Item("TipoCaso"))

                ' The loaded status is kept in the form-level EstatusCaso, which Reset sets back
                ' to empty.
                EstatusCaso = Trim(Dr.Item("EstatusCaso"))

            Loop

            MuestraDatosCaso = True

        End If

        Dr.Close()
        Cmd = Nothing
        Dr = Nothing

        Exit Function
' Any failure returns False, so Load resets and closes the form instead of querying articles.
L0:
        If Not Dr Is Nothing Then Dr.Close()
        Cmd = Nothing
        Dr = Nothing
        MuestraDatosCaso = False
        MsgBox(Err.Description, , "Error ( TraerDatosFolioCaso )")
    End Function


    ''' <summary>
    ''' The order of calls matters: the case must load first to fill txtServicioTaller. If that
    ''' fails, the form resets and closes without touching the grid.
    ''' </summary>
    Private Sub frmVerArticulosPedido_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormateaGrid()

        If MuestraDatosCaso(Trim(TxtFolioCaso.Text)) = False Then
            Reset()
            Me.Close()
            Exit Sub
        End If

        MuestraArticulosPedidoDet()

    End Sub

    ''' <summary>
    ''' Puts the controls back to defaults: both dates to today, the user to Glb_Usuario, the
    ''' timestamp to now, both combos unselected and the grid empty.
    ''' </summary>
    Private Sub Reset()

        DpFechaCreacion.Value = Date.Today

        TxtFolioCaso.Text = ""

        TxtTituloCaso.Text = ""

        TxtDescripcion.Text = ""

        TxtIdCliente.Text = ""

        TxtNombreCliente.Text = ""

        TxtAsignadoA.Text = ""

        TxtNombreAsignadoA.Text = ""

        CmbEstatus.SelectedIndex = -1

        DpFechaVence.Value = Date.Today

        TxtUsuario.Text = Trim(Glb_Usuario)

        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")

        ChkVence.Checked = False

        CmbTipoCaso.SelectedIndex = -1

        EstatusCaso = ""

        Grid.Rows.Clear()

    End Sub

    ''' <summary>
    ''' The controls are cleared before the form closes, the same way a failed load ends.
    ''' </summary>
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click

        Reset()
        Me.Close()

    End Sub
End Class
