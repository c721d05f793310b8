Namespace RegistroReparto.Salida
    ''' <summary>
    ''' Trips (salidas): filters, the salesman pick-up list, manual trips, their invoices, departure
    ''' and return. Writes go through the regrep.Salida* procedures.
    ''' </summary>
    Public Class SalidaController

        ''' <summary>Indexes of the tables that Filtros returns.</summary>
        Public ReadOnly INDICE_SUCURSALES As Integer = 0
        ''' <summary>
        ''' These fields are instance members, not Shared, so reading them needs a SalidaController
        ''' instance. They match the order in which Filtros adds its tables.
        ''' </summary>
        Public ReadOnly INDICE_OPERADORES As Integer = 1
        Public ReadOnly INDICE_ESTADOS As Integer = 2

        ''' <summary>The trip states, by the 0-based id that Filtros gives them.</summary>
        Public Shared ReadOnly EstadosSalida As String() = {"PROGRAMADA", "EN RUTA", "CERRADA"}

        ''' <summary>Branches, drivers and trip states, each an id/descripcion table with "-01" first.</summary>
        Public Function Filtros(ByVal empresa As String, ByVal usuario As String) As DataSet
            ' Tables are added to the DataSet in the order given by INDICE_SUCURSALES,
            ' INDICE_OPERADORES and INDICE_ESTADOS. Changing the order of the Tables.Add calls
            ' breaks callers that index by those values.
            Dim ds As New DataSet
            Dim catalogo As New CatalogoController
            ' The branch table is used exactly as CatalogoController returns it. Only the two
            ' tables built below are passed through ConNinguno here.
            ds.Tables.Add(catalogo.Catalogo(usuario, CatalogosRegistroReparto.SucursalesCombo, empresa, "", "", ""))
            ' Drivers are active employees with an active employee-type row in the company, sorted
            ' by name. The id is cast to varchar so the column holds text, like the "-01" row that
            ' ConNinguno adds.
            Dim operadores = RegRepDatos.Consulta(
                "SELECT CAST(E.Id_Empleado AS varchar(10)) AS id, E.Nombre AS descripcion FROM Nom_empleados E " &
                "WHERE E.estatus = 'ACTIVO' AND E.Id_Empleado IN (SELECT C.Id_Empleado FROM Cat_Tipo_Empleado C WHERE C.estatus = 'ACTIVO' AND C.Id_Empresa = @Empresa) " &
                "ORDER BY E.Nombre", "@Empresa", empresa)
            ' Naming the table lets callers find it in the DataSet by name as well as by index.
            operadores.TableName = "Operadores"
            ds.Tables.Add(RegRepDatos.ConNinguno(operadores))
            Dim estados As New DataTable("Estados")
            estados.Columns.Add("id")
            estados.Columns.Add("descripcion")
            ' Each state's id is its position in EstadosSalida: "0" PROGRAMADA, "1" EN RUTA, "2"
            ' CERRADA. SalidasBusca maps these ids back to the state text.
            For i = 0 To EstadosSalida.Length - 1
                estados.Rows.Add(CStr(i), EstadosSalida(i))
            Next
            ' The "-01" row goes first and acts as the "all states" choice that SalidasBusca
            ' accepts.
            ds.Tables.Add(RegRepDatos.ConNinguno(estados))
            Return ds
        End Function

        ''' <summary>Invoices of the branch that the salesman takes himself (iTipoEntrega = 3), still pending.</summary>
        Public Function EntregaVendedorCarga(ByVal sucursal As String, ByVal fecha As Date) As DataTable
            ' The company comes from Glb_Id_Empresa, not from a parameter. The date bound is the
            ' day after fecha, exclusive, so invoices dated up to and including fecha are listed.
            ' NOT EXISTS drops any invoice that has a trip row in a state other than IMPOSIBLE. An
            ' invoice whose only trip rows are IMPOSIBLE appears again.
            Dim dt = RegRepDatos.Consulta(
                "SELECT F.movimiento, F.folio, F.id_vendedor AS idVendedor, " &
                "COALESCE((SELECT E.Nombre FROM Nom_empleados E WHERE E.Id_Empleado = F.id_vendedor), '') AS vendedor, " &
                "F.nomfac AS cliente, COALESCE(F.domicilioEntrega, '') AS domicilioEntrega FROM facturas F " &
                "WHERE F.Id_Empresa = @Empresa AND F.Id_Sucursal = @Sucursal AND F.iTipoEntrega = 3 AND F.estatus_reparto = 'PROCESO' " &
                "AND F.fecha < @Fecha " &
                "AND NOT EXISTS (SELECT 1 FROM regrep.SalidasFacturas S WHERE S.idMovimiento = F.movimiento AND S.estatus <> 'IMPOSIBLE') " &
                "ORDER BY F.movimiento", "@Empresa", Glb_Id_Empresa, "@Sucursal", sucursal, "@Fecha", fecha.Date.AddDays(1))
            ' Adds a Boolean recoge column and moves it to position 0, so it is the first column.
            ' Every row starts unchecked.
            dt.Columns.Add("recoge", GetType(Boolean)).SetOrdinal(0)
            For Each r As DataRow In dt.Rows
                r("recoge") = False
            Next
            Return dt
        End Function

        ''' <summary>Trips of a branch and period; estatus (the id from Filtros) "-01" lists all.</summary>
        Public Function SalidasBusca(ByVal empresa As String, ByVal sucursal As String, ByVal fechaInicio As Date, ByVal fechaFin As Date, ByVal estatus As String) As DataTable
            Dim indice As Integer
            ' The state arrives as a Filtros id, so "1" becomes "EN RUTA". "-01" parses to -1,
            ' fails the range test and stays "-01", which the query treats as all states. Text
            ' that is not a valid index is compared as it is.
            If Integer.TryParse(estatus, indice) AndAlso indice >= 0 AndAlso indice < EstadosSalida.Length Then estatus = EstadosSalida(indice)
            ' As in the request search, the end date is exclusive at the next midnight, and a
            ' branch of "-01" or "" matches all branches. Each trip carries a count of its
            ' invoices.
            Return RegRepDatos.Consulta(
                "SELECT S.idSalida, S.sucursal, S.fechaSalida, S.horaSalida, S.fechaLlegada, S.horaLlegada, S.estatus, " &
                "COALESCE((SELECT E.Nombre FROM Nom_empleados E WHERE E.Id_Empleado = S.idEmpleado), '') AS operador, " &
                "COALESCE((SELECT V.matricula FROM ActFijos_Vehiculo V WHERE V.id_vehiculo = S.idVehiculo), '') AS placas, " &
                "(SELECT COUNT(*) FROM regrep.SalidasFacturas F WHERE F.idSalida = S.idSalida) AS facturas " &
                "FROM regrep.Salidas S WHERE S.empresa = @Empresa AND (@Sucursal = '-01' OR @Sucursal = '' OR S.sucursal = @Sucursal) " &
                "AND S.fechaSalida >= @Inicio AND S.fechaSalida < @Fin AND (@Estatus = '-01' OR @Estatus = '' OR S.estatus = @Estatus) " &
                "ORDER BY S.idSalida DESC",
                "@Empresa", empresa, "@Sucursal", sucursal, "@Inicio", fechaInicio.Date, "@Fin", fechaFin.Date.AddDays(1), "@Estatus", estatus)
        End Function

        ''' <summary>
        ''' Throws on an id that is not numeric (CInt) and on a missing trip (ApplicationException),
        ''' so it never returns Nothing. NULL columns become "", 0, 0D or DateTime.MinValue.
        ''' </summary>
        Public Function SalidaCarga(ByVal idSalida As String) As Salida
            Dim dt = RegRepDatos.Consulta("SELECT * FROM regrep.Salidas WHERE idSalida = @Id", "@Id", CInt(idSalida))
            If dt.Rows.Count = 0 Then Throw New ApplicationException("La salida " & idSalida & " no existe")
            Dim r = dt.Rows(0)
            Return New Salida With {
                .IdSalida = RegRepDatos.Texto(r("idSalida")),
                .Empresa = RegRepDatos.Texto(r("empresa")),
                .Sucursal = RegRepDatos.Texto(r("sucursal")),
                .IdEmpleado = RegRepDatos.Entero(r("idEmpleado")),
                .IdVehiculo = RegRepDatos.Entero(r("idVehiculo")),
                .FechaSalida = RegRepDatos.Fecha(r("fechaSalida")),
                .FechaLlegada = RegRepDatos.Fecha(r("fechaLlegada")),
                .HoraSalida = RegRepDatos.Texto(r("horaSalida")),
                .HoraLlegada = RegRepDatos.Texto(r("horaLlegada")),
                .KmPrevio = RegRepDatos.Decimal_(r("kmPrevio")),
                .KmFinal = RegRepDatos.Decimal_(r("kmFinal")),
                .Estatus = RegRepDatos.Texto(r("estatus"))}
        End Function

        ''' <summary>The invoices of a trip.</summary>
        Public Function SalidaCargaDetalle(ByVal idSalida As String) As DataTable
            ' One row per invoice of the trip, ordered by movimiento. destino and motivo fall back
            ' to '' when NULL, and vendedor falls back to '' when the salesman is not in
            ' Nom_empleados.
            Return RegRepDatos.Consulta(
                "SELECT S.idMovimiento, F.SerieFiscal + CAST(F.folio AS varchar(20)) AS folio, F.nomfac AS cliente, " &
                "COALESCE(F.domicilioEntrega, '') AS destino, " &
                "COALESCE((SELECT E.Nombre FROM Nom_empleados E WHERE E.Id_Empleado = F.id_vendedor), '') AS vendedor, " &
                "S.estatus, COALESCE(S.motivo, '') AS motivo FROM regrep.SalidasFacturas S " &
                "INNER JOIN facturas F ON F.movimiento = S.idMovimiento WHERE S.idSalida = @Id ORDER BY S.idMovimiento",
                "@Id", CInt(idSalida))
        End Function

        Public Function SalidaCreaManual(ByVal empresa As String, ByVal sucursal As String, ByVal empleado As String, ByVal vehiculo As String,
                                         ByVal horaSalida As String, ByVal fechaSalida As Date, ByVal fechaLlegada As Date,
                                         ByVal usuario As String, ByRef idSalida As String, ByRef mensaje As String) As Boolean
            ' After Then, the colon keeps both statements inside the single-line If, so the
            ' message is set and False returned only on failure. "-01" and "0" are rejected before
            ' the database is touched.
            If Not IsNumeric(empleado) OrElse CInt(empleado) <= 0 Then mensaje = "Seleccione el operador" : Return False
            ' The vehicle only has to be numeric, so 0 or a negative value is passed on unchecked
            ' here.
            If Not IsNumeric(vehiculo) Then mensaje = "Capture el vehículo" : Return False
            ' Uses the same procedure as SalidaCreaVendedor but with an empty invoice list, so the
            ' trip is created without invoices. The new id comes back through idSalida.
            Return RegRepDatos.EjecutaId("regrep.SalidaCreaManual", mensaje, idSalida,
                                       "@ParCadEmpresa", empresa, "@ParCadSucursal", sucursal, "@ParIntEmpleado", CInt(empleado),
                                       "@ParIntVehiculo", CInt(vehiculo), "@ParCadHoraSalida", horaSalida,
                                       "@ParDatFechaSalida", fechaSalida.Date, "@ParDatFechaLlegada", fechaLlegada.Date,
                                       "@ParCadFacturas", "", "@ParCadUsuario", usuario)
        End Function

        ''' <summary>A trip for a salesman who takes the invoices himself.</summary>
        Public Function SalidaCreaVendedor(ByVal empresa As String, ByVal sucursal As String, ByVal vendedor As String, ByVal vehiculo As String,
                                           ByVal horaSalida As String, ByVal movimientos As List(Of String), ByVal usuario As String,
                                           ByRef idSalida As String, ByRef mensaje As String) As Boolean
            ' Only the salesman is checked. A vehicle that is not numeric is sent as 0, both dates
            ' are today, and movimientos {"101","102"} are sent as "101,102".
            If Not IsNumeric(vendedor) Then mensaje = "Seleccione el renglón del vendedor" : Return False
            Return RegRepDatos.EjecutaId("regrep.SalidaCreaManual", mensaje, idSalida,
                                       "@ParCadEmpresa", empresa, "@ParCadSucursal", sucursal, "@ParIntEmpleado", CInt(vendedor),
                                       "@ParIntVehiculo", If(IsNumeric(vehiculo), CInt(vehiculo), 0), "@ParCadHoraSalida", horaSalida,
                                       "@ParDatFechaSalida", Date.Today, "@ParDatFechaLlegada", Date.Today,
                                       "@ParCadFacturas", String.Join(",", movimientos), "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' Saves the header of the trip; with anadeFacturas the listed invoices are added to it.
        ''' </summary>
        Public Function SalidaModificaManual(ByVal salida As Salida, ByVal facturas As List(Of String), ByVal anadeFacturas As Boolean, ByRef mensaje As String) As Boolean
            ' The list is sent only when anadeFacturas is True and facturas is not Nothing. With
            ' the flag False it is "" even if invoices were given, and with the flag True and no
            ' list the bit is still sent with "".
            Dim lista As String = If(anadeFacturas AndAlso facturas IsNot Nothing, String.Join(",", facturas), "")
            ' Every header value is taken from the Salida object (IdSalida through CInt), and the
            ' user is Glb_Usuario, not a parameter.
            Return RegRepDatos.Ejecuta("regrep.SalidaModificaManual", mensaje,
                                       "@ParIntIdSalida", CInt(salida.IdSalida), "@ParIntEmpleado", salida.IdEmpleado,
                                       "@ParIntVehiculo", salida.IdVehiculo, "@ParDatFechaSalida", salida.FechaSalida.Date,
                                       "@ParDatFechaLlegada", salida.FechaLlegada.Date, "@ParCadHoraSalida", salida.HoraSalida,
                                       "@ParCadHoraLlegada", salida.HoraLlegada, "@ParNumKmPrevio", salida.KmPrevio,
                                       "@ParNumKmFinal", salida.KmFinal, "@ParBitAnadeFacturas", anadeFacturas,
                                       "@ParCadFacturas", lista, "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>
        ''' Removes a single invoice, identified by its movimiento, from the trip.
        ''' </summary>
        Public Function SalidaEliminaFactura(ByVal idSalida As String, ByVal factura As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SalidaEliminaFactura", mensaje, "@ParIntIdSalida", CInt(idSalida), "@ParCadMovimiento", factura)
        End Function

        ''' <summary>
        ''' Records the departure with the object's HoraSalida and KmPrevio, so these must be set on
        ''' the loaded Salida before the call. Nothing is rejected with a message, not an exception.
        ''' </summary>
        Public Function RegistraOcurrioSalida(ByVal salida As Salida, ByVal usuario As String, ByRef mensaje As String) As Boolean
            If salida Is Nothing Then mensaje = "No hay salida cargada" : Return False
            Return RegRepDatos.Ejecuta("regrep.SalidaRegistraSalida", mensaje, "@ParIntIdSalida", CInt(salida.IdSalida),
                                       "@ParCadHora", salida.HoraSalida, "@ParNumKm", salida.KmPrevio, "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' The counterpart for the return, sending HoraLlegada and KmFinal from the object.
        ''' </summary>
        Public Function RegistraOcurrioRetorno(ByVal salida As Salida, ByVal usuario As String, ByRef mensaje As String) As Boolean
            If salida Is Nothing Then mensaje = "No hay salida cargada" : Return False
            Return RegRepDatos.Ejecuta("regrep.SalidaRegistraRetorno", mensaje, "@ParIntIdSalida", CInt(salida.IdSalida),
                                       "@ParCadHora", salida.HoraLlegada, "@ParNumKm", salida.KmFinal, "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' Sends only the trip id and the user; the result comes back through mensaje as with the
        ''' other writes.
        ''' </summary>
        Public Function SalidaReabre(ByVal idSalida As String, ByVal usuario As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SalidaReabre", mensaje, "@ParIntIdSalida", CInt(idSalida), "@ParCadUsuario", usuario)
        End Function

        ''' <summary>Marks an invoice of the trip as impossible to deliver, with its reason.</summary>
        Public Function SalidaImposibleEntregar(ByVal idSalida As String, ByVal movimiento As String, ByVal motivo As String, ByVal usuario As String, ByRef mensaje As String) As Boolean
            ' Shares regrep.SalidaFacturaEstatus with SalidaMotivoRetraso. This call fills the
            ' status and the free-text reason and sends idMotivo 0. Because of the IMPOSIBLE
            ' status, EntregaVendedorCarga's NOT EXISTS ignores this row.
            Return RegRepDatos.Ejecuta("regrep.SalidaFacturaEstatus", mensaje, "@ParIntIdSalida", CInt(idSalida), "@ParCadMovimiento", movimiento,
                                       "@ParCadEstatus", "IMPOSIBLE", "@ParIntIdMotivo", 0, "@ParCadMotivo", motivo, "@ParCadUsuario", usuario)
        End Function

        ''' <summary>Records the urgent/late-delivery reason of an invoice of the trip.</summary>
        Public Function SalidaMotivoRetraso(ByVal idSalida As String, ByVal movimiento As String, ByVal idMotivo As Integer, ByVal usuario As String, ByRef mensaje As String) As Boolean
            ' The inverse use of the same procedure: the status and text are empty and only the
            ' reason id is sent.
            Return RegRepDatos.Ejecuta("regrep.SalidaFacturaEstatus", mensaje, "@ParIntIdSalida", CInt(idSalida), "@ParCadMovimiento", movimiento,
                                       "@ParCadEstatus", "", "@ParIntIdMotivo", idMotivo, "@ParCadMotivo", "", "@ParCadUsuario", usuario)
        End Function

        ''' <summary>Items of an invoice of the trip with the quantity scheduled in it.</summary>
        Public Function SalidaFacturaArticulos(ByVal idSalida As String, ByVal movimiento As String) As DataTable
            ' The scheduled quantity falls back to the invoiced quantity when the trip has no
            ' stored row for the line, as the request configuration does.
            Return RegRepDatos.Consulta(
                "SELECT D.renglon, D.articulo, D.concepto, D.UnidadVta AS unidad, D.cantidad, " &
                "COALESCE((SELECT A.cantidadProgramada FROM regrep.SalidasFacturasArticulos A WHERE A.idSalida = @Id AND A.idMovimiento = D.movimiento AND A.renglon = D.renglon), D.cantidad) AS cantidadProgramada " &
                "FROM facturasdet D WHERE D.movimiento = @Mov ORDER BY D.renglon", "@Id", CInt(idSalida), "@Mov", movimiento)
        End Function

        ''' <summary>
        ''' renglones and cantidades are paired by position and must have the same length and order.
        ''' For example, {1,3} with {2.5,4} sends "1,3" and "2.5,4", formatted with the invariant
        ''' culture so the decimal point cannot clash with the comma separator.
        ''' </summary>
        Public Function SalidaFacturaArticulosGuarda(ByVal idSalida As String, ByVal movimiento As String, ByVal renglones As List(Of Integer),
                                                     ByVal cantidades As List(Of Decimal), ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SalidaFacturaArticulosGuarda", mensaje, "@ParIntIdSalida", CInt(idSalida), "@ParCadMovimiento", movimiento,
                                       "@ParCadRenglones", String.Join(",", renglones),
                                       "@ParCadCantidades", String.Join(",", cantidades.Select(Function(c) c.ToString(Globalization.CultureInfo.InvariantCulture))),
                                       "@ParCadUsuario", Glb_Usuario)
        End Function
    End Class
End Namespace
