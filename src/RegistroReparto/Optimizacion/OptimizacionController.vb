Namespace RegistroReparto.Optimizacion
    ''' <summary>Creates optimisation requests (solicitudes): the branch's pending invoices for a departure.</summary>
    Public Class OptimizacionRepo
        ''' <summary>
        ''' Creates a request through the regrep.SolicitudOptimizacionCrea procedure and reports the
        ''' outcome through RegRepDatos.Ejecuta: True when the answer row's exito is set, with
        ''' mensaje filled either way. Only the date part of fechaSalida is sent, the hour travels
        ''' as text, and the user is always Glb_Usuario.
        ''' </summary>
        Public Function SolicitudOptimizacionCrea(ByVal empresa As String, ByVal sucursal As String, ByVal fechaSalida As Date,
                                                  ByVal horaSalida As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SolicitudOptimizacionCrea", mensaje, "@ParCadEmpresa", empresa, "@ParCadSucursal", sucursal,
                                       "@ParDatFechaSalida", fechaSalida.Date, "@ParCadHoraSalida", horaSalida, "@ParCadUsuario", Glb_Usuario)
        End Function
    End Class

    ''' <summary>
    ''' Optimisation requests: list, approve/reject, the per-invoice configuration, and the routes
    ''' computed from the branch's delivery vehicles.
    ''' </summary>
    Public Class OptimizacionController

        ''' <summary>
        ''' Lists a company's requests in the period, newest id first, each with a count of its
        ''' invoices. A sucursal of "-01" (the none row that ConNinguno adds) or "" matches every
        ''' branch. The end bound is exclusive and set to the next midnight, so fechaFin = 10 March
        ''' keeps departures at any hour of 10 March through fechaSalida &lt; 11 March 00:00.
        ''' soloPendientes is sent as 1 or 0, and 1 keeps only estatus PENDIENTE.
        ''' </summary>
        Public Function SolicitudAbc(ByVal empresa As String, ByVal sucursal As String, ByVal fechaInicio As Date, ByVal fechaFin As Date,
                                     ByVal soloPendientes As Boolean, ByVal usuario As String) As DataTable
            Return RegRepDatos.Consulta(
                "SELECT S.idSolicitud, S.sucursal, S.fechaSalida, S.horaSalida, S.optimizada, S.aceptada, S.estatus, " &
                "(SELECT COUNT(*) FROM regrep.SolicitudFacturas F WHERE F.idSolicitud = S.idSolicitud) AS facturas, S.usuario " &
                "FROM regrep.SolicitudesOptimizacion S WHERE S.empresa = @Empresa AND (@Sucursal = '-01' OR @Sucursal = '' OR S.sucursal = @Sucursal) " &
                "AND S.fechaSalida >= @Inicio AND S.fechaSalida < @Fin AND (@Solo = 0 OR S.estatus = 'PENDIENTE') ORDER BY S.idSolicitud DESC",
                "@Empresa", empresa, "@Sucursal", sucursal, "@Inicio", fechaInicio.Date, "@Fin", fechaFin.Date.AddDays(1), "@Solo", If(soloPendientes, 1, 0))
        End Function

        ''' <summary>
        ''' idSolicitud arrives as text and is converted with CInt, so an id that is not numeric
        ''' throws before the database is reached. The two flags are sent to the procedure as they
        ''' are given.
        ''' </summary>
        Public Function SolicitudAceptaRechaza(ByVal idSolicitud As String, ByVal autorizada As Boolean, ByVal rechazada As Boolean,
                                               ByVal usuario As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SolicitudAceptaRechaza", mensaje, "@ParIntIdSolicitud", CInt(idSolicitud),
                                       "@ParBitAutorizada", autorizada, "@ParBitRechazada", rechazada, "@ParCadUsuario", usuario)
        End Function

        ''' <summary>The latest request of the branch for a day that is not rejected, or "".</summary>
        Public Function SolicitudActiva(ByVal empresa As String, ByVal sucursal As String, ByVal fecha As Date) As String
            ' Rows are sorted by idSolicitud descending, so row 0 is the highest id. PENDIENTE and
            ' any state other than RECHAZADA count as active, and only the date part of fecha is
            ' compared.
            Dim dt = RegRepDatos.Consulta(
                "SELECT S.idSolicitud FROM regrep.SolicitudesOptimizacion S WHERE S.empresa = @Empresa AND S.sucursal = @Sucursal " &
                "AND S.fechaSalida = @Fecha AND S.estatus <> 'RECHAZADA' ORDER BY S.idSolicitud DESC",
                "@Empresa", empresa, "@Sucursal", sucursal, "@Fecha", fecha.Date)
            ' No matching request gives "" rather than Nothing, so callers can test the result
            ' with String.IsNullOrEmpty.
            If dt.Rows.Count = 0 Then Return String.Empty
            ' Column 0 is idSolicitud. Texto trims it and returns it as text, so it can be passed
            ' straight to the string id parameters of the other methods here.
            Return RegRepDatos.Texto(dt.Rows(0)(0))
        End Function

        ''' <summary>Header of a request (one row).</summary>
        Public Function SolicitudCarga(ByVal idSolicitud As String) As DataTable
            ' Returns every column of the header, and an empty table when the id does not exist.
            ' CInt throws on an id that is not numeric.
            Return RegRepDatos.Consulta("SELECT * FROM regrep.SolicitudesOptimizacion WHERE idSolicitud = @Id", "@Id", CInt(idSolicitud))
        End Function

        ''' <summary>The invoices of a request (the day's deliveries).</summary>
        Public Function SolicitudDiariaCarga(ByVal idSolicitud As String) As DataTable
            ' The folio is built from SerieFiscal followed by the folio as text, so serie "A" with
            ' folio 123 gives "A123". necesidades counts only the skill rows of that same delivery
            ' whose activo is 'true'. COALESCE turns a NULL delivery address into ''.
            Return RegRepDatos.Consulta(
                "SELECT S.entrega, S.idMovimiento, F.SerieFiscal + CAST(F.folio AS varchar(20)) AS folio, F.nomfac AS cliente, " &
                "COALESCE(F.domicilioEntrega, '') AS domicilio, S.service, S.setup, S.esEntregaParcial, " &
                "(SELECT COUNT(*) FROM regrep.SolicitudFacturaSkills K WHERE K.idSolicitud = S.idSolicitud AND K.entrega = S.entrega AND K.activo = 'true') AS necesidades " &
                "FROM regrep.SolicitudFacturas S INNER JOIN facturas F ON F.movimiento = S.idMovimiento " &
                "WHERE S.idSolicitud = @Id ORDER BY S.entrega", "@Id", CInt(idSolicitud))
        End Function

        ''' <summary>
        ''' Builds the editable configuration of one delivery in three reads: the header from the
        ''' request and its invoice, then the skill catalogue, then the invoice's item lines. Each
        ''' catalogue skill and item line is merged with what the request already stored.
        ''' SolicitudDiariaConfiguracionActualiza writes the same object back.
        ''' </summary>
        Public Function SolicitudDiariaCargaConfiguracion(ByVal idSolicitud As String, ByVal entrega As Integer) As Factura.FacturaRepartoConfiguracion
            Dim dt = RegRepDatos.Consulta(
                "SELECT S.idMovimiento, F.nomfac, COALESCE(F.domicilioEntrega, '') AS domicilio, S.service, S.setup, S.esEntregaParcial " &
                "FROM regrep.SolicitudFacturas S INNER JOIN facturas F ON F.movimiento = S.idMovimiento " &
                "WHERE S.idSolicitud = @Id AND S.entrega = @Entrega", "@Id", CInt(idSolicitud), "@Entrega", entrega)
            ' A delivery that is missing throws ApplicationException instead of returning Nothing,
            ' so callers must catch it rather than test for Nothing.
            If dt.Rows.Count = 0 Then Throw New ApplicationException("La entrega " & entrega & " no existe en la solicitud " & idSolicitud)
            Dim r = dt.Rows(0)
            ' IdSolicitud keeps the string that was passed in. Texto, Entero and Logico turn NULL
            ' columns into "", 0 and False, so no property is left Nothing.
            Dim cf As New Factura.FacturaRepartoConfiguracion With {
                .IdSolicitud = idSolicitud, .Entrega = entrega, .Movimiento = RegRepDatos.Texto(r("idMovimiento")),
                .NombreCliente = RegRepDatos.Texto(r("nomfac")), .Direccion = RegRepDatos.Texto(r("domicilio")),
                .Service = RegRepDatos.Entero(r("service")), .Setup = RegRepDatos.Entero(r("setup")),
                .EsEntregaParcial = RegRepDatos.Logico(r("esEntregaParcial"))}
            ' Every active skill of the catalogue; Activo says whether this delivery needs it.
            For Each k As DataRow In RegRepDatos.Consulta(
                "SELECT K.renglon, K.nombre, K.descripcion, " &
                "COALESCE((SELECT N.activo FROM regrep.SolicitudFacturaSkills N WHERE N.idSolicitud = @Id AND N.entrega = @Entrega AND N.renglon = K.renglon), 'false') AS activo " &
                "FROM regrep.Skills K WHERE K.activo = 'true' AND K.eliminado = 'false' ORDER BY K.renglon", "@Id", CInt(idSolicitud), "@Entrega", entrega).Rows
                ' A skill with no stored row for this delivery gets 'false' through COALESCE.
                ' Unchecked skills are therefore still listed and can be switched on.
                cf.Necesidades.Add(New Configuracion.Skill(RegRepDatos.Entero(k("renglon")), RegRepDatos.Texto(k("nombre")), RegRepDatos.Texto(k("descripcion")),
                                                           Glb_Usuario, Date.Now, RegRepDatos.Logico(k("activo")), False))
            Next
            ' Every line of the invoice is listed. programada is the quantity stored for this
            ' delivery, or the whole invoiced quantity when none is stored. A 10-unit line with no
            ' saved row shows 10, and with a saved row of 4 it shows 4.
            For Each a As DataRow In RegRepDatos.Consulta(
                "SELECT D.renglon, D.articulo, D.concepto, D.UnidadVta AS unidad, D.cantidad, " &
                "COALESCE((SELECT P.cantidadProgramada FROM regrep.SolicitudFacturaArticulos P WHERE P.idSolicitud = @Id AND P.entrega = @Entrega AND P.renglon = D.renglon), D.cantidad) AS programada " &
                "FROM facturasdet D WHERE D.movimiento = @Mov ORDER BY D.renglon", "@Id", CInt(idSolicitud), "@Entrega", entrega, "@Mov", cf.Movimiento).Rows
                ' CantidadDisponible is the invoiced quantity of the line and CantidadProgramada
                ' the quantity set for this delivery, both converted with Decimal_ (NULL gives 0).
                cf.Articulos.Add(New Factura.EntregaParcial With {
                    .IdMovimiento = cf.Movimiento, .RenglonArticulo = RegRepDatos.Entero(a("renglon")), .Articulo = RegRepDatos.Texto(a("articulo")),
                    .Nombre = RegRepDatos.Texto(a("concepto")), .Unidad = RegRepDatos.Texto(a("unidad")),
                    .CantidadDisponible = RegRepDatos.Decimal_(a("cantidad")), .CantidadProgramada = RegRepDatos.Decimal_(a("programada"))})
            Next
            ' The returned object carries the full skill catalogue and every item line, not only
            ' the active or changed ones.
            Return cf
        End Function

        Public Function SolicitudDiariaConfiguracionActualiza(ByVal cf As Factura.FacturaRepartoConfiguracion, ByRef mensaje As String) As Boolean
            ' Invariant culture formats decimals with ".", so 2.5 is sent as "2.5". Under a
            ' culture that uses a comma it would become "2,5" and split into two values inside the
            ' comma list.
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Return RegRepDatos.Ejecuta("regrep.SolicitudDiariaConfiguracionActualiza", mensaje,
                                       "@ParIntIdSolicitud", CInt(cf.IdSolicitud), "@ParIntEntrega", cf.Entrega,
                                       "@ParIntService", cf.Service, "@ParIntSetup", cf.Setup, "@ParBitEntregaParcial", cf.EsEntregaParcial,
                                       "@ParCadSkills", String.Join(",", cf.Necesidades.Where(Function(k) k.Activo).Select(Function(k) k.Renglon)),
                                       "@ParCadRenglones", String.Join(",", cf.Articulos.Select(Function(a) a.RenglonArticulo)),
                                       "@ParCadCantidades", String.Join(",", cf.Articulos.Select(Function(a) a.CantidadProgramada.ToString(inv))),
                                       "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>
        ''' Computes the routes of an approved request: its invoices are shared out in turn among the
        ''' branch's delivery vehicles that have every skill the invoice needs.
        ''' </summary>
        Public Function CalculaRutas(ByVal idSolicitud As String, ByRef mensaje As String) As Boolean
            ' Only the request id (CInt, which throws if it is not numeric) and Glb_Usuario are
            ' sent. The boolean result and mensaje come from the procedure's answer row through
            ' Ejecuta.
            Return RegRepDatos.Ejecuta("regrep.SolicitudCalculaRutas", mensaje, "@ParIntIdSolicitud", CInt(idSolicitud), "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>The computed routes of a request, one row an invoice.</summary>
        Public Function Rutas(ByVal idSolicitud As String) As DataTable
            ' The vehicle text reads "marca modelo [matricula]". With the LEFT JOIN, a route whose
            ' vehicle is absent from ActFijos_Vehiculo is still listed, with vehiculo ''. Ordering
            ' by ruta and then orden returns each route's stops together and in sequence.
            Return RegRepDatos.Consulta(
                "SELECT R.ruta, R.idVehiculo, COALESCE(V.marca + ' ' + V.modelo + ' [' + V.matricula + ']', '') AS vehiculo, R.orden, S.idMovimiento, " &
                "F.nomfac AS cliente, COALESCE(F.domicilioEntrega, '') AS domicilio, R.idSalida " &
                "FROM regrep.SolicitudRutas R INNER JOIN regrep.SolicitudFacturas S ON S.idSolicitud = R.idSolicitud AND S.entrega = R.entrega " &
                "INNER JOIN facturas F ON F.movimiento = S.idMovimiento LEFT JOIN ActFijos_Vehiculo V ON V.id_vehiculo = R.idVehiculo " &
                "WHERE R.idSolicitud = @Id ORDER BY R.ruta, R.orden", "@Id", CInt(idSolicitud))
        End Function

        ''' <summary>Turns one route of the request into a trip driven by the given employee.</summary>
        Public Function RutaCreaSalida(ByVal idSolicitud As String, ByVal ruta As Integer, ByVal idEmpleado As Integer,
                                       ByRef idSalida As String, ByRef mensaje As String) As Boolean
            ' EjecutaId writes the id column of the answer row into idSalida. When the procedure
            ' returns no row, idSalida keeps its old value and mensaje reports the missing answer.
            Return RegRepDatos.EjecutaId("regrep.SolicitudRutaCreaSalida", mensaje, idSalida, "@ParIntIdSolicitud", CInt(idSolicitud),
                                       "@ParIntRuta", ruta, "@ParIntEmpleado", idEmpleado, "@ParCadUsuario", Glb_Usuario)
        End Function
    End Class
End Namespace
