Imports System.Globalization

Namespace RegistroReparto.Configuracion
    ''' <summary>
    ''' Delivery settings: measures and skills, delivery periods, urgent-delivery reasons, rented
    ''' vehicles and the delivery settings of owned vehicles.
    ''' </summary>
    Public Class ConfiguracionController

#Region "Medidas y skills"
        ''' <summary>tipo "MEDIDA" or "SKILL"; nombre filters by name; inactivos lists inactive ones too.</summary>
        Public Function AbcSkillsMedidas(ByVal tipo As String, ByVal nombre As String, ByVal inactivos As Boolean) As DataTable
            ' The check is exact: only "MEDIDA" selects the measures table. Any other value,
            ' including "SKILL", a lowercase "medida" or Nothing, reads regrep.Skills.
            Dim tabla As String = If(tipo = "MEDIDA", "regrep.Medidas", "regrep.Skills")
            ' Measures have three columns that skills lack, so the column list is widened only for
            ' them. The leading comma lets the text follow the fixed column list of the SELECT.
            Dim extra As String = If(tipo = "MEDIDA", ", incluirSiempre, puedeConversion, modificable", "")
            ' The table name can only be one of the two literals above, so only the name filter
            ' and the inactive flag travel as parameters. The name is wrapped in % for a contains
            ' match, and Nothing becomes "", so "%%" matches every name. @Inactivos = 1 switches
            ' off the activo test, while rows with eliminado true are always left out. Example:
            ' tipo "SKILL", nombre "gru", inactivos False gives active, non-deleted skills whose
            ' name contains "gru", ordered by renglon.
            Return RegRepDatos.Consulta("SELECT renglon, nombre, descripcion, activo, usuario, fum AS Fum" & extra & " FROM " & tabla &
                                        " WHERE eliminado = 'false' AND nombre LIKE @Nombre AND (@Inactivos = 1 OR activo = 'true') ORDER BY renglon",
                                        "@Nombre", "%" & If(nombre, "") & "%", "@Inactivos", If(inactivos, 1, 0))
        End Function

        ''' <summary>
        ''' Reads every column of one measure for editing. Unlike AbcSkillsMedidas it does not
        ''' filter on eliminado, so a deleted renglon still loads, with its Eliminado flag set.
        ''' </summary>
        Public Function MedidaCarga(ByVal renglon As Integer) As Medida
            Dim dt = RegRepDatos.Consulta("SELECT * FROM regrep.Medidas WHERE renglon = @Ren", "@Ren", renglon)
            ' A missing row raises an ApplicationException instead of returning Nothing, so
            ' callers must catch it.
            If dt.Rows.Count = 0 Then Throw New ApplicationException("La medida " & renglon & " no existe")
            Dim r = dt.Rows(0)
            Dim m As New Medida(renglon, RegRepDatos.Texto(r("nombre")), RegRepDatos.Texto(r("descripcion")), RegRepDatos.Logico(r("activo")),
                                RegRepDatos.Logico(r("eliminado")), RegRepDatos.Texto(r("usuario")), RegRepDatos.Fecha(r("fum")),
                                RegRepDatos.Logico(r("incluirSiempre")), RegRepDatos.Logico(r("modificable")))
            ' PuedeConversion is not among the constructor arguments used here, so it is assigned
            ' after construction. Without this line the loaded measure would not carry the stored
            ' value.
            m.PuedeConversion = RegRepDatos.Logico(r("puedeConversion"))
            Return m
        End Function

        ''' <summary>
        ''' Same pattern as MedidaCarga, but the Skill constructor takes usuario and fum before
        ''' activo and eliminado. CargaSkillsMedidas uses the same argument order.
        ''' </summary>
        Public Function SkillCarga(ByVal renglon As Integer) As Skill
            Dim dt = RegRepDatos.Consulta("SELECT * FROM regrep.Skills WHERE renglon = @Ren", "@Ren", renglon)
            ' A missing row raises an ApplicationException rather than returning Nothing.
            If dt.Rows.Count = 0 Then Throw New ApplicationException("La habilidad " & renglon & " no existe")
            Dim r = dt.Rows(0)
            Return New Skill(renglon, RegRepDatos.Texto(r("nombre")), RegRepDatos.Texto(r("descripcion")), RegRepDatos.Texto(r("usuario")),
                             RegRepDatos.Fecha(r("fum")), RegRepDatos.Logico(r("activo")), RegRepDatos.Logico(r("eliminado")))
        End Function

        ''' <summary>Inserts (Renglon -1) or updates a measure.</summary>
        Public Function MedidaGuarda(ByVal m As Medida, ByRef mensaje As String) As Boolean
            ' The stored procedure chooses between insert and update and reports its outcome
            ' through mensaje. Activo and Modificable are not sent, so saving never changes the
            ' state; that goes through MedidaActivaDesactiva and MedidaElimina. The user comes
            ' from Glb_Usuario, whereas the status methods take usuario as an argument.
            Return RegRepDatos.Ejecuta("regrep.MedidaGuarda", mensaje, "@ParIntRenglon", m.Renglon, "@ParCadNombre", m.Nombre,
                                       "@ParCadDescripcion", m.Descripcion, "@ParBitIncluirSiempre", m.IncluirSiempre,
                                       "@ParBitPuedeConversion", m.PuedeConversion, "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>Inserts (Renglon -1) or updates a skill.</summary>
        Public Function SkillGuarda(ByVal k As Skill, ByRef mensaje As String) As Boolean
            ' Only name and description are saved; the state of a skill changes only through
            ' SkillActivaDesactiva and SkillElimina.
            Return RegRepDatos.Ejecuta("regrep.SkillGuarda", mensaje, "@ParIntRenglon", k.Renglon, "@ParCadNombre", k.Nombre,
                                       "@ParCadDescripcion", k.Descripcion, "@ParCadUsuario", Glb_Usuario)
        End Function

        Public Function MedidaActivaDesactiva(ByVal renglon As Integer, ByVal usuario As String, ByVal activo As Boolean, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SkillMedidaEstatus", mensaje, "@ParCadTipo", "MEDIDA", "@ParIntRenglon", renglon,
                                       "@ParCadAccion", If(activo, "ACTIVAR", "DESACTIVAR"), "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' Same call as MedidaActivaDesactiva with tipo "SKILL".
        ''' </summary>
        Public Function SkillActivaDesactiva(ByVal renglon As Integer, ByVal usuario As String, ByVal activo As Boolean, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SkillMedidaEstatus", mensaje, "@ParCadTipo", "SKILL", "@ParIntRenglon", renglon,
                                       "@ParCadAccion", If(activo, "ACTIVAR", "DESACTIVAR"), "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' Uses the same procedure with "ELIMINAR". The listing queries of this class hide rows
        ''' whose eliminado is true, while MedidaCarga and SkillCarga still read them.
        ''' </summary>
        Public Function MedidaElimina(ByVal renglon As Integer, ByVal usuario As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SkillMedidaEstatus", mensaje, "@ParCadTipo", "MEDIDA", "@ParIntRenglon", renglon,
                                       "@ParCadAccion", "ELIMINAR", "@ParCadUsuario", usuario)
        End Function

        ''' <summary>
        ''' Same as MedidaElimina with tipo "SKILL".
        ''' </summary>
        Public Function SkillElimina(ByVal renglon As Integer, ByVal usuario As String, ByRef mensaje As String) As Boolean
            Return RegRepDatos.Ejecuta("regrep.SkillMedidaEstatus", mensaje, "@ParCadTipo", "SKILL", "@ParIntRenglon", renglon,
                                       "@ParCadAccion", "ELIMINAR", "@ParCadUsuario", usuario)
        End Function
#End Region

#Region "Periodos y motivos"
        ''' <summary>One period per branch of the company; a branch with none yet has 0 hours.</summary>
        Public Function PeriodosEntrega(ByVal empresa As String, ByVal usuario As String) As List(Of PeriodoEntrega)
            ' The query starts from the company–branch relation and left-joins the saved periods.
            ' Every branch related to the company therefore gives one entry even without a saved
            ' period; COALESCE turns the missing values into 0 hours and an empty user, and fum
            ' stays NULL.
            Dim lista As New List(Of PeriodoEntrega)
            For Each r As DataRow In RegRepDatos.Consulta(
                "SELECT R.Id_Sucursal, COALESCE(P.cantidadHoras, 0) AS cantidadHoras, COALESCE(P.usuario, '') AS usuario, P.fum " &
                "FROM Gob_Rel_DirEmpSuc R LEFT JOIN regrep.PeriodosEntrega P ON P.id_empresa = R.Id_Empresa AND P.id_sucursal = R.Id_Sucursal " &
                "WHERE R.Id_Empresa = @Empresa ORDER BY R.Id_Sucursal", "@Empresa", empresa).Rows
                ' IdEmpresa is taken from the argument, not from the row, so every entry carries
                ' the requested company.
                lista.Add(New PeriodoEntrega(empresa, RegRepDatos.Texto(r("Id_Sucursal")), RegRepDatos.Entero(r("cantidadHoras")),
                                             RegRepDatos.Texto(r("usuario")), RegRepDatos.Fecha(r("fum"))))
            Next
            Return lista
        End Function

        Public Function PeriodosEntregaGuarda(ByVal periodos As List(Of PeriodoEntrega), ByRef mensaje As String) As Boolean
            ' An empty or Nothing list returns False with a message and makes no database call.
            ' The check also keeps periodos(0) below from throwing.
            If periodos Is Nothing OrElse periodos.Count = 0 Then mensaje = "No hay períodos que guardar" : Return False
            ' The whole list goes in one call as two parallel comma lists, where position i of the
            ' branches pairs with position i of the hours. Example: branches "01" and "02" with 8
            ' and 0 hours send "01,02" and "8,0". The company is read from the first element only,
            ' which matches the single-company lists that PeriodosEntrega builds.
            Return RegRepDatos.Ejecuta("regrep.PeriodosEntregaGuarda", mensaje, "@ParCadEmpresa", periodos(0).IdEmpresa,
                                       "@ParCadSucursales", String.Join(",", periodos.Select(Function(p) p.IdSucursal)),
                                       "@ParCadHoras", String.Join(",", periodos.Select(Function(p) p.CantidadHoras)),
                                       "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>
        ''' soloActivos True returns only active reasons; False returns all of them. This table has
        ''' no eliminado filter, unlike measures and skills.
        ''' </summary>
        Public Function MotivosEntrega(ByVal soloActivos As Boolean) As List(Of MotivoEntregaUrgente)
            Dim lista As New List(Of MotivoEntregaUrgente)
            For Each r As DataRow In RegRepDatos.Consulta(
                "SELECT id, descripcion, activo, usuario, fum FROM regrep.MotivosEntregaUrgente WHERE (@Solo = 0 OR activo = 'true') ORDER BY id",
                "@Solo", If(soloActivos, 1, 0)).Rows
                lista.Add(New MotivoEntregaUrgente With {.Id = RegRepDatos.Entero(r("id")), .Descripcion = RegRepDatos.Texto(r("descripcion")),
                          .Activo = RegRepDatos.Logico(r("activo")), .Usuario = RegRepDatos.Texto(r("usuario")), .Fum = RegRepDatos.Fecha(r("fum"))})
            Next
            Return lista
        End Function

        ''' <summary>Inserts (Id -1) or updates a reason.</summary>
        Public Function MotivoEntregaGuarda(ByVal motivo As MotivoEntregaUrgente, ByRef mensaje As String) As Boolean
            ' Unlike measures and skills, the active flag is saved together with the description.
            Return RegRepDatos.Ejecuta("regrep.MotivoEntregaGuarda", mensaje, "@ParIntId", motivo.Id, "@ParCadDescripcion", motivo.Descripcion,
                                       "@ParBitActivo", motivo.Activo, "@ParCadUsuario", Glb_Usuario)
        End Function
#End Region

#Region "Vehículos"
        ''' <summary>
        ''' Runs the query and passes the result through RegRepDatos.ConNinguno, the helper that
        ''' also wraps the place tables of DomicilioController.Filtros.
        ''' </summary>
        Private Function Combo(ByVal sql As String, ByVal ParamArray pars() As Object) As DataTable
            Return RegRepDatos.ConNinguno(RegRepDatos.Consulta(sql, pars))
        End Function

        ''' <summary>0 branches, 1 skills, 2 measures (id/descripcion).</summary>
        Public Function VehiculoRentaFiltros(ByVal usuario As String, ByVal empresa As String) As DataSet
            ' Callers index the returned tables by position, and VehiculoFiltros depends on skills
            ' being at index 1. Changing the order of the Adds breaks both.
            Dim ds As New DataSet
            ' Branches come from CatalogoController and are not passed through Combo.
            ds.Tables.Add(New CatalogoController().Catalogo(usuario, CatalogosRegistroReparto.SucursalesCombo, empresa, "", "", ""))
            ' renglon is cast to text, so the id column is a string. Inactive skills are listed
            ' too; only deleted ones are left out.
            ds.Tables.Add(Combo("SELECT CAST(renglon AS varchar(10)) AS id, nombre AS descripcion FROM regrep.Skills WHERE eliminado = 'false' ORDER BY renglon"))
            ds.Tables.Add(Combo("SELECT CAST(renglon AS varchar(10)) AS id, nombre AS descripcion FROM regrep.Medidas WHERE eliminado = 'false' ORDER BY renglon"))
            Return ds
        End Function

        ''' <summary>0 branches, 1 measures (id/descripcion).</summary>
        Public Function VehiculoFiltros(ByVal usuario As String, ByVal empresa As String) As DataSet
            ' Reuses the rented-vehicle filters and drops index 1 (skills), so the measures move
            ' from index 2 to index 1. The skills query still runs and its result is discarded.
            Dim ds = VehiculoRentaFiltros(usuario, empresa)
            ds.Tables.RemoveAt(1)
            Return ds
        End Function

        ''' <summary>Skills and measures of the catalogue with the vehicle's values (tipo "R" rented, "P" owned).</summary>
        Private Sub CargaSkillsMedidas(ByVal tipo As String, ByVal id As Integer, ByVal skills As List(Of Skill), ByVal medidas As List(Of Medida))
            ' The catalogue drives the rows through a left join, so the vehicle sees every
            ' non-deleted skill. A skill with no VehiculoSkills row for this tipo and id comes
            ' back with activo false and an empty user. Here Activo means that the skill is
            ' assigned to the vehicle, not the catalogue flag, and eliminado is passed as False.
            ' tipo keeps owned ("P") and rented ("R") vehicles apart, so the same id can exist in
            ' both.
            For Each r As DataRow In RegRepDatos.Consulta(
                "SELECT K.renglon, K.nombre, K.descripcion, COALESCE(V.activo, 'false') AS activo, COALESCE(V.usuario, '') AS usuario, V.fum " &
                "FROM regrep.Skills K LEFT JOIN regrep.VehiculoSkills V ON V.renglon = K.renglon AND V.tipo = @Tipo AND V.id_vehiculo = @Id " &
                "WHERE K.eliminado = 'false' ORDER BY K.renglon", "@Tipo", tipo, "@Id", id).Rows
                skills.Add(New Skill(RegRepDatos.Entero(r("renglon")), RegRepDatos.Texto(r("nombre")), RegRepDatos.Texto(r("descripcion")),
                                     RegRepDatos.Texto(r("usuario")), RegRepDatos.Fecha(r("fum")), RegRepDatos.Logico(r("activo")), False))
            Next
            ' Measures are built the same way, but activo and incluirSiempre come from the
            ' catalogue. Only valorMaximo comes from the vehicle, and it is 0 when none is stored.
            For Each r As DataRow In RegRepDatos.Consulta(
                "SELECT M.renglon, M.nombre, M.descripcion, M.activo, M.incluirSiempre, COALESCE(V.valorMaximo, 0) AS valorMaximo, COALESCE(V.usuario, '') AS usuario, V.fum " &
                "FROM regrep.Medidas M LEFT JOIN regrep.VehiculoMedidas V ON V.renglon = M.renglon AND V.tipo = @Tipo AND V.id_vehiculo = @Id " &
                "WHERE M.eliminado = 'false' ORDER BY M.renglon", "@Tipo", tipo, "@Id", id).Rows
                Dim m As New Medida(RegRepDatos.Entero(r("renglon")), RegRepDatos.Texto(r("nombre")), RegRepDatos.Texto(r("descripcion")),
                                    RegRepDatos.Logico(r("activo")), False, RegRepDatos.Texto(r("usuario")), RegRepDatos.Fecha(r("fum")),
                                    RegRepDatos.Logico(r("incluirSiempre")))
                ' ValorMaximo is not among the constructor arguments, so it is set afterwards.
                m.ValorMaximo = RegRepDatos.Decimal_(r("valorMaximo"))
                medidas.Add(m)
            Next
        End Sub

        Private Function SkillsTexto(ByVal skills As List(Of Skill)) As String
            ' Only skills flagged Activo are sent, so an unassigned skill is simply absent.
            ' Example: skills 1 (active), 2 (inactive) and 3 (active) give "1,3"; with none active
            ' the result is "".
            Return String.Join(",", skills.Where(Function(k) k.Activo).Select(Function(k) k.Renglon))
        End Function

        Private Function MedidasTexto(ByVal medidas As List(Of Medida)) As String
            ' Every measure is sent, including those at 0, as "renglon:valor" pairs. The invariant
            ' culture makes the decimal separator a period whatever the machine's culture, so it
            ' never clashes with the comma separator. Example: renglon 2 with ValorMaximo 3.5 and
            ' renglon 4 with 0 give "2:3.5,4:0".
            Return String.Join(",", medidas.Select(Function(m) m.Renglon & ":" & m.ValorMaximo.ToString(CultureInfo.InvariantCulture)))
        End Function

        ''' <summary>
        ''' Never throws for an unknown vehicle. Without a regrep.VehiculoReparto row the defaults
        ''' stay (not a delivery vehicle, empty IdDomicilio, Rendimiento 0), while skills and
        ''' measures still list the full catalogue. The object can therefore always be edited and
        ''' passed to VehiculoActualiza.
        ''' </summary>
        Public Function VehiculoCarga(ByVal idVehiculo As Integer) As VehiculoReparto
            Dim v As New VehiculoReparto With {.IdVehiculo = idVehiculo}
            Dim dt = RegRepDatos.Consulta("SELECT esVehiculoReparto, idDomicilio, rendimiento FROM regrep.VehiculoReparto WHERE id_vehiculo = @Id", "@Id", idVehiculo)
            If dt.Rows.Count > 0 Then
                v.EsVehiculoReparto = RegRepDatos.Logico(dt.Rows(0)("esVehiculoReparto"))
                v.IdDomicilio = RegRepDatos.Texto(dt.Rows(0)("idDomicilio"))
                v.Rendimiento = RegRepDatos.Decimal_(dt.Rows(0)("rendimiento"))
            End If
            CargaSkillsMedidas("P", idVehiculo, v.Skills, v.Medidas)
            ' Windows are read straight into the list, not through AnadeHorario, so rows are kept
            ' exactly as stored, in horaInicio order.
            For Each r As DataRow In RegRepDatos.Consulta("SELECT horaInicio, horaFin FROM regrep.VehiculoHorarios WHERE id_vehiculo = @Id ORDER BY horaInicio", "@Id", idVehiculo).Rows
                v.Horarios.Add(New VentanaTiempo(RegRepDatos.Texto(r("horaInicio")), RegRepDatos.Texto(r("horaFin"))))
            Next
            Return v
        End Function

        Public Function VehiculoActualiza(ByVal v As VehiculoReparto, ByRef mensaje As String) As Boolean
            ' The whole configuration goes in one call: active skill ids, measure pairs, and
            ' windows as "inicio-fin" joined by commas. Example: windows 08:00–12:00 and
            ' 15:00–18:00 give "08:00-12:00,15:00-18:00". An empty list sends "".
            Return RegRepDatos.Ejecuta("regrep.VehiculoActualiza", mensaje, "@ParIntIdVehiculo", v.IdVehiculo, "@ParBitEsVehiculoReparto", v.EsVehiculoReparto,
                                       "@ParCadIdDomicilio", v.IdDomicilio, "@ParNumRendimiento", v.Rendimiento,
                                       "@ParCadSkills", SkillsTexto(v.Skills), "@ParCadMedidas", MedidasTexto(v.Medidas),
                                       "@ParCadHorarios", String.Join(",", v.Horarios.Select(Function(h) h.HoraInicio & "-" & h.HoraFin)),
                                       "@ParCadUsuario", Glb_Usuario)
        End Function

        Public Function VehiculoRentaCarga(ByVal id As Integer) As VehiculoRenta
            ' Unlike VehiculoCarga, a missing rented vehicle raises an ApplicationException.
            Dim dt = RegRepDatos.Consulta("SELECT * FROM regrep.VehiculosRenta WHERE id = @Id", "@Id", id)
            If dt.Rows.Count = 0 Then Throw New ApplicationException("El vehículo de renta " & id & " no existe")
            Dim r = dt.Rows(0)
            ' IdEmpleado is kept as text, turned from the stored integer by ToString;
            ' VehiculoRentaInsertaActualiza turns it back with Val.
            Dim v As New VehiculoRenta With {.Id = id, .Empresa = RegRepDatos.Texto(r("empresa")), .Sucursal = RegRepDatos.Texto(r("sucursal")),
                .Placas = RegRepDatos.Texto(r("placas")), .Activo = RegRepDatos.Logico(r("activo")), .IdProveedor = RegRepDatos.Entero(r("idProveedor")),
                .IdEmpleado = RegRepDatos.Entero(r("idEmpleado")).ToString}
            CargaSkillsMedidas("R", id, v.Skills, v.Medidas)
            ' Rental periods are listed in idRenta order.
            For Each p As DataRow In RegRepDatos.Consulta("SELECT * FROM regrep.VehiculosRentaPeriodos WHERE idVehiculo = @Id ORDER BY idRenta", "@Id", id).Rows
                v.Rentas.Add(New VehiculoRentaPeriodo With {.IdRenta = RegRepDatos.Entero(p("idRenta")), .IdVehiculo = id,
                             .FechaInicioRenta = RegRepDatos.Fecha(p("fechaInicioRenta")), .FechaFinRenta = RegRepDatos.Fecha(p("fechaFinRenta")),
                             .OrdenCompra = RegRepDatos.Texto(p("ordenCompra"))})
            Next
            Return v
        End Function

        Public Function VehiculoRentaInsertaActualiza(ByVal v As VehiculoRenta, ByRef idVehiculo As Integer, ByRef mensaje As String) As Boolean
            Dim id As String = String.Empty
            ' EjecutaId hands back the vehicle id through id. IdEmpleado goes through Val, which
            ' reads leading digits: "12" gives 12, "12abc" gives 12, and "" or "abc" gives 0.
            ' Activo is not sent, so the state changes only through the rental-period methods.
            Dim ok = RegRepDatos.EjecutaId("regrep.VehiculoRentaInsertaActualiza", mensaje, id, "@ParIntId", v.Id, "@ParCadEmpresa", v.Empresa,
                                         "@ParCadSucursal", v.Sucursal, "@ParCadPlacas", v.Placas, "@ParIntIdProveedor", v.IdProveedor,
                                         "@ParIntIdEmpleado", CInt(Val(v.IdEmpleado)), "@ParCadSkills", SkillsTexto(v.Skills),
                                         "@ParCadMedidas", MedidasTexto(v.Medidas), "@ParCadUsuario", Glb_Usuario)
            ' id is converted only on success, so idVehiculo keeps its incoming value when the
            ' call fails.
            If ok Then idVehiculo = CInt(id)
            Return ok
        End Function

        ''' <summary>Starts a rental (the vehicle becomes active).</summary>
        Public Function VehiculoRentaActiva(ByVal idVehiculo As Integer, ByVal fechaInicio As Date, ByRef mensaje As String) As Boolean
            ' The three rental-period methods call regrep.VehiculoRentaPeriodo with the same
            ' parameters and differ only in @ParCadAccion. For ACTIVAR no period exists yet, so
            ' IdRenta is 0, the end date equals the start and the purchase order is empty. .Date
            ' drops the time of day.
            Return RegRepDatos.Ejecuta("regrep.VehiculoRentaPeriodo", mensaje, "@ParCadAccion", "ACTIVAR", "@ParIntIdVehiculo", idVehiculo,
                                       "@ParIntIdRenta", 0, "@ParDatFechaInicio", fechaInicio.Date, "@ParDatFechaFin", fechaInicio.Date,
                                       "@ParCadOrdenCompra", "", "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>Ends the open rental with its purchase order (the vehicle becomes inactive).</summary>
        Public Function VehiculoRentaDesactiva(ByVal periodo As VehiculoRentaPeriodo, ByRef mensaje As String) As Boolean
            ' If(OrdenCompra, "") sends an empty string instead of Nothing when no purchase order
            ' was entered.
            Return RegRepDatos.Ejecuta("regrep.VehiculoRentaPeriodo", mensaje, "@ParCadAccion", "DESACTIVAR", "@ParIntIdVehiculo", periodo.IdVehiculo,
                                       "@ParIntIdRenta", periodo.IdRenta, "@ParDatFechaInicio", periodo.FechaInicioRenta.Date,
                                       "@ParDatFechaFin", periodo.FechaFinRenta.Date, "@ParCadOrdenCompra", If(periodo.OrdenCompra, ""), "@ParCadUsuario", Glb_Usuario)
        End Function

        ''' <summary>Corrects the dates or purchase order of a rental period.</summary>
        Public Function VehiculoRentaPeriodoActualiza(ByVal periodo As VehiculoRentaPeriodo, ByRef mensaje As String) As Boolean
            ' Same parameters as DESACTIVAR; only the action differs.
            Return RegRepDatos.Ejecuta("regrep.VehiculoRentaPeriodo", mensaje, "@ParCadAccion", "ACTUALIZAR", "@ParIntIdVehiculo", periodo.IdVehiculo,
                                       "@ParIntIdRenta", periodo.IdRenta, "@ParDatFechaInicio", periodo.FechaInicioRenta.Date,
                                       "@ParDatFechaFin", periodo.FechaFinRenta.Date, "@ParCadOrdenCompra", If(periodo.OrdenCompra, ""), "@ParCadUsuario", Glb_Usuario)
        End Function
#End Region
    End Class
End Namespace
