Imports System.Data.SqlClient

''' <summary>
''' Data access of the delivery orders (frmOrdenReparto, frmCapturaKm), the invoice delivery
''' tracking (frmFacturasRepartoA) and the drivers' catalogue (frmAbc_Repartidores). Each
''' ALM_/GRAL_SP_* member calls the stored procedure of the same name and hands back its first row
''' as text: {code, message} where code "0" is success, except ALM_SP_GeneraOrdenReparto
''' ({order, code}).
''' </summary>
Partial Module Conexiones

    ''' <summary>Runs a stored procedure and returns the columns of its first row as text.</summary>
    Private Function EjecutaSpReparto(ByVal Nombre As String, ByVal ParamArray Parametros() As SqlParameter) As String()
        Try
            Using cmd As New SqlCommand(Nombre, Glb_cnnServer)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddRange(Parametros)
                Using dr = cmd.ExecuteReader()
                    If Not dr.Read() Then Return New String() {"1", "Sin respuesta de " & Nombre, "", "", ""}
                    Dim res(Math.Max(dr.FieldCount, 5) - 1) As String
                    For i = 0 To dr.FieldCount - 1
                        res(i) = dr(i).ToString
                    Next
                    Return res
                End Using
            End Using
        Catch ex As SqlException
            Return New String() {"1", ex.Message, "", "", ""}
        End Try
    End Function

    Private Function P(ByVal Nombre As String, ByVal Valor As Object) As SqlParameter
        Return New SqlParameter(Nombre, If(Valor, DBNull.Value))
    End Function

    ''' <summary>New delivery order: {empresa, sucursal, fecha, tipo, repartidor, vehiculo} -> {orden, code}.</summary>
    Public Function ALM_SP_GeneraOrdenReparto(ByVal Param() As String) As String()
        Return EjecutaSpReparto("ALM_SP_GeneraOrdenReparto",
                                P("@Id_Empresa", Param(0)), P("@Id_Sucursal", Param(1)), P("@Fecha", Param(2)),
                                P("@Tipo", Param(3)), P("@Id_Repartidor", Param(4)), P("@Id_Vehiculo", CInt(Val(Param(5)))),
                                P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>Sets the order's vehicle and its invoices (one column: Movimiento) -> {code, msg}.</summary>
    Public Function ALM_SP_ModificaFactura_Reparto(ByVal Orden As String, ByVal IdVehiculo As Object, ByVal dtMovimientos As DataTable) As String()
        Dim tvp As New SqlParameter("@Movimientos", SqlDbType.Structured)
        tvp.TypeName = "dbo.TipoMovimientos"
        tvp.Value = dtMovimientos
        Return EjecutaSpReparto("ALM_SP_ModificaFactura_Reparto",
                                P("@Id_Empresa", Glb_Id_Empresa), P("@Orden", Orden), P("@Id_Vehiculo", CInt(Val(IdVehiculo))),
                                tvp, P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>Status action on an order: {empresa, orden, accion} -> {code, msg}.</summary>
    Public Function ALM_SP_ActualizaEstausOrdenReparto(ByVal Param() As String) As String()
        Return EjecutaSpReparto("ALM_SP_ActualizaEstausOrdenReparto",
                                P("@Id_Empresa", Param(0)), P("@Orden", Param(1)), P("@Accion", Param(2)),
                                P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>Odometer reading: {orden, km, S|E} -> {code, msg}.</summary>
    Public Function ALM_SP_RegistraKm_OrdenReparto(ByVal Param() As String) As String()
        Return EjecutaSpReparto("ALM_SP_RegistraKm_OrdenReparto",
                                P("@Id_Empresa", Glb_Id_Empresa), P("@Orden", Param(0)), P("@Km", CDec(Param(1))),
                                P("@Tipo", Param(2)), P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>The rows of the printed delivery order (dsAlmacen.dtOrdenReparto).</summary>
    Public Function ALM_SP_ImprimeOrdenReparto(ByVal Orden As String) As IDataReader
        Dim cmd As New SqlCommand("ALM_SP_ImprimeOrdenReparto", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
        cmd.Parameters.AddWithValue("@Orden", Orden)
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>One column (Estatus, Tipo, ...) of a delivery order of the current company; "" when missing.</summary>
    Public Function DameValorOrdenReparto(ByVal Orden As String, ByVal Campo As String) As String
        Using cmd As New SqlCommand("SELECT " & Campo & " FROM Alm_OrdenesReparto WHERE Id_Empresa = @Id_Empresa AND Orden = @Orden", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
            cmd.Parameters.AddWithValue("@Orden", Trim(Orden))
            Dim v = cmd.ExecuteScalar()
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return Trim(v.ToString)
        End Using
    End Function

    ''' <summary>Fills a combo with the company's vehicles of a branch (value Id_Vehiculo).</summary>
    Public Sub CargaVehiculoxSucursal(ByVal Cbo As ComboBox, ByVal Sucursal As String, ByVal Todos As Boolean)
        Dim dt As New DataTable
        Using cmd As New SqlCommand("SELECT Id_Vehiculo, marca + ' ' + modelo + ' Placa [' + matricula + ']' AS Vehiculo FROM ActFijos_Vehiculo " &
                                    "WHERE Id_Empresa = @Id_Empresa AND Sucursal = @Id_Sucursal AND Estatus = 'ACTIVO' ORDER BY Id_Vehiculo", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
            cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Sucursal))
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        LlenaComboTabla(Cbo, dt, Todos, "0", "TODOS")
    End Sub

    ''' <summary>Employees of a type (Cat_Tipo_Empleado) into a combo: value the Clave column (s_Empleado or Id_Empleado), text the name; "TODOS" has value "0".</summary>
    Private Sub RellenaCboTipoEmpleado(ByVal Cbo As ComboBox, ByVal Tipo As String, ByVal Clave As String, ByVal Todos As Boolean, ByVal Sucursal As String)
        Dim sql = "SELECT " & Clave & " AS Clave, N.Nombre FROM Cat_Tipo_Empleado C " &
                  "INNER JOIN Nom_Empleados N ON C.Id_Empleado = N.Id_Empleado " &
                  "WHERE C.Id_Empresa = @Id_Empresa AND C.Tipo = @Tipo AND C.Estatus = 'ACTIVO'"
        If Len(Trim(Sucursal)) > 0 Then sql &= " AND N.Id_Sucursal = @Id_Sucursal"
        sql &= " ORDER BY N.Nombre"
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa)
            cmd.Parameters.AddWithValue("@Tipo", Tipo)
            If Len(Trim(Sucursal)) > 0 Then cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Sucursal))
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        LlenaComboTabla(Cbo, dt, Todos, "0", "TODOS")
    End Sub

    ''' <summary>Salesmen (Cat_Tipo_Empleado VENDEDOR, value Id_Empleado as facturas.Id_Vendedor) of a branch ("" = all).</summary>
    Public Sub pubRellenarCboVendedores(ByVal Cbo As ComboBox, ByVal Todos As Boolean, ByVal Filtro As String, ByVal Sucursal As String)
        RellenaCboTipoEmpleado(Cbo, "VENDEDOR", "CAST(N.Id_Empleado AS varchar(10))", Todos, Sucursal)
    End Sub

    ''' <summary>Drivers (Cat_Tipo_Empleado REPARTIDOR, value s_Empleado as Alm_OrdenesReparto.Id_Repartidor) of a branch ("" = all).</summary>
    Public Sub pubRellenarCboRepartidores(ByVal Cbo As ComboBox, ByVal Todos As Boolean, ByVal Sucursal As String)
        RellenaCboTipoEmpleado(Cbo, "REPARTIDOR", "N.s_Empleado", Todos, Sucursal)
    End Sub

    ''' <summary>Invoices by delivery state for frmFacturasRepartoA ("" = no filter).</summary>
    Public Function ALM_SP_Rpt_Facturas_Reparto(ByVal Sucursal As String, ByVal Cliente As String, ByVal Vendedor As String, ByVal Repartidor As String,
                                                ByVal Orden As String, ByVal Factura As String, ByVal TipoCliente As Integer, ByVal TipoReparto As Integer,
                                                ByVal PorEntregar As Integer, ByVal EnTransito As Integer, ByVal Entregado As Integer, ByVal PorFechas As Boolean,
                                                ByVal FechaIni As String, ByVal FechaFin As String, ByVal RptImp As Integer, ByVal OpcionRel As Integer,
                                                ByVal Anio As Integer, ByVal Mes As Integer, ByVal Dia As Integer) As SqlDataReader
        Dim cmd As New SqlCommand("ALM_SP_Rpt_Facturas_Reparto", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddRange({P("@Id_Empresa", Glb_Id_Empresa), P("@Id_Sucursal", Sucursal), P("@Id_Cliente", Cliente), P("@Id_Vendedor", Vendedor),
                                 P("@Id_Repartidor", Repartidor), P("@OrdenReparto", Orden), P("@Factura", Factura), P("@TipoCliente", TipoCliente),
                                 P("@TipoReparto", TipoReparto), P("@PorEntregar", PorEntregar), P("@EnTransito", EnTransito), P("@Entregado", Entregado),
                                 P("@PorFechas", If(PorFechas, 1, 0)), P("@FechaIni", FechaIni), P("@FechaFin", FechaFin), P("@RptImp", RptImp),
                                 P("@OpcionRel", OpcionRel), P("@Anio", Anio), P("@Mes", Mes), P("@Dia", Dia)})
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>Marks an invoice delivered to the customer: {movimiento, 1|0} -> {code, msg}.</summary>
    Public Function ALM_SP_EntregaFacturaCliente(ByVal Param() As String) As String()
        Return EjecutaSpReparto("ALM_SP_EntregaFacturaCliente",
                                P("@Id_Empresa", Glb_Id_Empresa), P("@Movimiento", Param(0)), P("@Entregado", CInt(Param(1))),
                                P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>Printed-document hand-over: {movimiento, 2 (received by the warehouse)|3 (sent back to invoicing), 1} -> {code, msg}.</summary>
    Public Function ALM_SP_Registra_Rel_Doc_Fact_Alm(ByVal Param() As String) As String()
        Return EjecutaSpReparto("ALM_SP_Registra_Rel_Doc_Fact_Alm",
                                P("@Id_Empresa", Glb_Id_Empresa), P("@Movimiento", Param(0)), P("@Opcion", CInt(Param(1))),
                                P("@Valor", CInt(Param(2))), P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>The printed documents handed over on a day (dsAlmacen.dtRel_Doc_Fac_Alm).</summary>
    Public Function ALM_SP_Imprime_Rel_Doc_Alm_Fact(ByVal Sucursal As String, ByVal Anio As Integer, ByVal Mes As Integer, ByVal Dia As Integer) As IDataReader
        Dim cmd As New SqlCommand("ALM_SP_Imprime_Rel_Doc_Alm_Fact", Glb_cnnServer)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddRange({P("@Id_Empresa", Glb_Id_Empresa), P("@Id_Sucursal", Sucursal), P("@Anio", Anio), P("@Mes", Mes), P("@Dia", Dia)})
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>Releases delivered invoices (one column: Movimiento) for collection -> {code, msg}.</summary>
    Public Function CLI_SP_LiberarFacturaReparto(ByVal dtMovimientos As DataTable) As String()
        Dim tvp As New SqlParameter("@Movimientos", SqlDbType.Structured)
        tvp.TypeName = "dbo.TipoMovimientos"
        tvp.Value = dtMovimientos
        Return EjecutaSpReparto("CLI_SP_LiberarFacturaReparto", P("@Id_Empresa", Glb_Id_Empresa), tvp, P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>Employee types (REPARTIDOR, ...): {id, id_empleado, tipo, email, 1 new|2 modify|3 delete} -> {code, msg}.</summary>
    Public Function GRAL_SP_ABC_Cat_Tipo_Empleado(ByVal Param() As String) As String()
        Return EjecutaSpReparto("GRAL_SP_ABC_Cat_Tipo_Empleado",
                                P("@Id", CInt(Val(Param(0)))), P("@Id_Empleado", CInt(Val(Param(1)))), P("@Tipo", Param(2)), P("@Email", Param(3)),
                                P("@Opcion", CInt(Param(4))), P("@Id_Empresa", Glb_Id_Empresa), P("@Id_Usuario", Glb_Usuario))
    End Function

    ''' <summary>
    ''' The filters of the delivery reports (frmReparto, frmReportePeriodosEntrega): table 0 the
    ''' company's regions, table 1 the zones of the regions in dtRegiones (column VAL), table 2 the
    ''' branches of the zones in dtZonas. Columns id and descripcion, the text shaped "ID-DESC".
    ''' </summary>
    Public Function RegistroRepartoCargaFiltros(ByVal Empresa As String, ByVal dtRegiones As DataTable, ByVal dtZonas As DataTable) As DataSet
        Dim ds As New DataSet
        ds.Tables.Add(ConsultaFiltro("SELECT R.idRegion AS id, R.idRegion + '-' + R.descripcion AS descripcion FROM regrep.Regiones R " &
                                     "WHERE R.empresa = @Empresa", "R.idRegion", Empresa, Nothing, "R.idRegion"))
        ds.Tables.Add(ConsultaFiltro("SELECT Z.idZona AS id, Z.idZona + '-' + Z.descripcion AS descripcion FROM regrep.Zonas Z " &
                                     "WHERE Z.empresa = @Empresa", "Z.idRegion", Empresa, dtRegiones, "Z.idZona"))
        ds.Tables.Add(ConsultaFiltro("SELECT S.Id_Sucursal AS id, S.Id_Sucursal + '-' + S.Nombre AS descripcion FROM regrep.ZonasSucursales ZS " &
                                     "INNER JOIN Gob_Rel_DirEmpSuc S ON S.Id_Empresa = ZS.empresa AND S.Id_Sucursal = ZS.sucursal " &
                                     "WHERE ZS.empresa = @Empresa", "ZS.idZona", Empresa, dtZonas, "S.Id_Sucursal"))
        Return ds
    End Function

    ''' <summary>One filter list; with a VAL table, only the rows whose Columna is among its values.</summary>
    Private Function ConsultaFiltro(ByVal Sql As String, ByVal Columna As String, ByVal Empresa As String, ByVal Valores As DataTable, ByVal Orden As String) As DataTable
        Using cmd As New SqlCommand()
            cmd.Connection = Glb_cnnServer()
            cmd.Parameters.AddWithValue("@Empresa", If(Empresa, ""))
            If Valores IsNot Nothing Then
                Dim nombres As New List(Of String)
                For i = 0 To Valores.Rows.Count - 1
                    nombres.Add("@V" & i)
                    cmd.Parameters.AddWithValue("@V" & i, Valores.Rows(i)("VAL").ToString)
                Next
                If nombres.Count = 0 Then nombres.Add("NULL")
                Sql &= " AND " & Columna & " IN (" & String.Join(", ", nombres) & ")"
            End If
            cmd.CommandText = Sql & " ORDER BY " & Orden
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

End Module
