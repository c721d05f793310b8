Imports System.Data.SqlClient

Namespace RegistroReparto.DocumentoControl

    ''' <summary>The hand-over steps of an invoice's paperwork, in the order the documents travel.</summary>
    Public Enum DocumentoControlOperaciones
        ''' <summary>
        ''' Members take the values 0–5 and index the Columnas array, so their order must match it.
        ''' A new member needs a column at the same position.
        ''' </summary>
        EntregaFacturaAlmacen
        RecibeFacturaAlmacen
        EntregaReparto
        RecibeCliente
        EntregaAlmacenFactura
        RecibeAlmacenFactura
    End Enum

    ''' <summary>
    ''' Invoices with the steps of their paperwork (regrep.FacturaDocumentoControl): invoicing hands
    ''' them to the warehouse, the warehouse to delivery, delivery to the customer, and the signed
    ''' copies come back from the warehouse to invoicing.
    ''' </summary>
    Public Class FacturaDocumentoControlController

        ''' <summary>
        ''' Enum value to column: for example RecibeCliente (3) maps to "eRepCliente" and
        ''' EntregaReparto (2) to "eAlmReparto".
        ''' </summary>
        Private Shared ReadOnly Columnas As String() = {"eFactAlm", "rFactAlm", "eAlmReparto", "eRepCliente", "eAlmFact", "rAlmFact"}
        ''' <summary>
        ''' Shares the trip states with SalidaController, so Abc's 0-based estado maps to the same
        ''' text stored in regrep.Salidas.estatus.
        ''' </summary>
        Private Shared ReadOnly EstadosSalida As String() = Salida.SalidaController.EstadosSalida

        ''' <summary>
        ''' The company's invoices of a branch ("-01": all), by invoice (folio and dates) or by trip
        ''' (driver and departure dates); estado is the trip state (0-based as Filtros lists them, -1: any).
        ''' </summary>
        Public Function Abc(ByVal empresa As String, ByVal usuario As String, ByVal sucursal As String, ByVal usarFiltrosFactura As Boolean,
                            ByVal factura As String, ByVal estado As Integer, ByVal idCliente As String, ByVal facturaInicio As Date,
                            ByVal facturaFin As Date, ByVal usarFiltrosMovimiento As Boolean, ByVal idOperador As Integer,
                            ByVal salidaInicio As Date, ByVal salidaFin As Date) As DataTable
            ' Left joins keep invoices that have no control row or no trip. The CASE turns a
            ' missing control row into false bits, and a missing trip shows as "SIN SALIDA". An
            ' invoice linked to several trips appears once per trip.
            Dim Sql = "SELECT COALESCE(S.estatus, 'SIN SALIDA') AS estado, F.Id_Sucursal AS idSucursal, F.fecha AS fechaFacturacion, F.movimiento, " &
                      "CAST(CASE WHEN D.eFactAlm = 1 THEN 1 ELSE 0 END AS bit) AS eFactAlm, CAST(CASE WHEN D.rFactAlm = 1 THEN 1 ELSE 0 END AS bit) AS rFactAlm, CAST(CASE WHEN D.eAlmReparto = 1 THEN 1 ELSE 0 END AS bit) AS eAlmReparto, " &
                      "CAST(CASE WHEN D.eRepCliente = 1 THEN 1 ELSE 0 END AS bit) AS eRepCliente, CAST(CASE WHEN D.eAlmFact = 1 THEN 1 ELSE 0 END AS bit) AS eAlmFact, CAST(CASE WHEN D.rAlmFact = 1 THEN 1 ELSE 0 END AS bit) AS rAlmFact, " &
                      "F.nomfac AS nombreCliente, COALESCE(V.Nombre, '') AS nombreVendedor " &
                      "FROM facturas F LEFT JOIN regrep.FacturaDocumentoControl D ON D.movimiento = F.movimiento " &
                      "LEFT JOIN regrep.SalidasFacturas SF ON SF.idMovimiento = F.movimiento LEFT JOIN regrep.Salidas S ON S.idSalida = SF.idSalida " &
                      "LEFT JOIN Nom_empleados V ON V.Id_Empleado = F.id_vendedor " &
                      "WHERE F.Id_Empresa = @Empresa AND (@Sucursal IN ('', '-01') OR F.Id_Sucursal = @Sucursal) " &
                      "AND (@Cliente = '' OR F.id_cliente = @Cliente) AND (@Estado = '' OR S.estatus = @Estado)"
            ' The date ends are exclusive after the day added below. A trip filter, or a non-empty
            ' @Estado, drops invoices without a trip, because the S columns are NULL for them.
            If usarFiltrosFactura Then Sql &= " AND (@Factura = '' OR F.movimiento LIKE '%' + @Factura + '%') AND F.fecha >= @FacturaInicio AND F.fecha < @FacturaFin"
            If usarFiltrosMovimiento Then Sql &= " AND (@Operador <= 0 OR S.idEmpleado = @Operador) AND S.fechaSalida >= @SalidaInicio AND S.fechaSalida < @SalidaFin"
            Sql &= " ORDER BY F.fecha, F.movimiento"
            Dim dt As New DataTable
            ' Every parameter is added even when its clause is not appended; SQL Server ignores
            ' the unused ones. The adapter opens and closes the connection itself if it is closed.
            Using da As New SqlDataAdapter(Sql, Glb_cnnServer)
                With da.SelectCommand.Parameters
                    .AddWithValue("@Empresa", Trim(empresa))
                    .AddWithValue("@Sucursal", Trim(sucursal))
                    .AddWithValue("@Cliente", Trim(idCliente))
                    ' An out-of-range estado, such as -1 or one at or past the array length,
                    ' becomes "" and switches the state filter off.
                    .AddWithValue("@Estado", If(estado >= 0 AndAlso estado < EstadosSalida.Length, EstadosSalida(estado), ""))
                    .AddWithValue("@Factura", Trim(factura))
                    .AddWithValue("@FacturaInicio", facturaInicio.Date)
                    ' Adding a day makes the range include all of the last day: a fin of day D is
                    ' compared with < midnight of D+1.
                    .AddWithValue("@FacturaFin", facturaFin.Date.AddDays(1))
                    .AddWithValue("@Operador", idOperador)
                    .AddWithValue("@SalidaInicio", salidaInicio.Date)
                    .AddWithValue("@SalidaFin", salidaFin.Date.AddDays(1))
                End With
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>Records that the invoice's paperwork went through the step, by whom and when.</summary>
        Public Function RealizaOperacion(ByVal movimiento As String, ByVal operacion As DocumentoControlOperaciones, ByVal usuario As String) As Boolean
            Dim Columna = Columnas(operacion)
            ' One batch updates the invoice's row, or inserts it with only this step set when none
            ' exists. Steps are never cleared here, and repeating a step only records a new user
            ' and time. usuario and fum describe the latest step, not each step.
            Dim Sql = "UPDATE regrep.FacturaDocumentoControl SET " & Columna & " = 1, usuario = @Usuario, fum = @Fum WHERE movimiento = @Movimiento; " &
                      "INSERT INTO regrep.FacturaDocumentoControl (movimiento, " & Columna & ", usuario, fum) " &
                      "SELECT @Movimiento, 1, @Usuario, @Fum WHERE NOT EXISTS (SELECT 1 FROM regrep.FacturaDocumentoControl WHERE movimiento = @Movimiento)"
            ' Unlike the adapter in Abc, ExecuteNonQuery needs Glb_cnnServer to be open already.
            Using cmd As New SqlCommand(Sql, Glb_cnnServer)
                cmd.Parameters.AddWithValue("@Movimiento", Trim(movimiento))
                cmd.Parameters.AddWithValue("@Usuario", Trim(usuario))
                cmd.Parameters.AddWithValue("@Fum", Now)
                cmd.ExecuteNonQuery()
            End Using
            ' Always True; a failure comes out as an exception from ExecuteNonQuery.
            Return True
        End Function

    End Class

End Namespace
