Namespace RegistroReparto
    ''' <summary>The catalogues that the delivery forms look up.</summary>
    Public Enum CatalogosRegistroReparto
        SucursalesCombo
        EmpresasCombo
        Empleados
        Proveedores
        VehiculosOptimizacion
        FacturasPendientesEntrega
        Clientes
    End Enum

    ''' <summary>
    ''' Catalogues of the delivery area. Combos get an id/descripcion table with the "-01" row
    ''' first; search grids get the key in their first column.
    ''' </summary>
    Public Class CatalogoController

        ''' <summary>
        ''' filtro1..3 depend on the catalogue: SucursalesCombo (empresa), VehiculosOptimizacion
        ''' (sucursal), FacturasPendientesEntrega (empresa, sucursal), Clientes (sucursal, empresa).
        ''' </summary>
        Public Function Catalogo(ByVal usuario As String, ByVal catalogo_ As CatalogosRegistroReparto, ByVal filtro1 As String,
                                 ByVal filtro2 As String, ByVal filtro3 As String, ByVal sugerencia As String) As DataTable
            ' Nothing and surrounding spaces are treated alike, so the "" tests in the queries
            ' below hold for a missing filter too.
            filtro1 = If(filtro1, "").Trim
            filtro2 = If(filtro2, "").Trim
            ' The search text is wrapped for a contains-match: "ana" becomes "%ana%". No text
            ' gives "%%", which matches every non-null name.
            sugerencia = "%" & If(sugerencia, "").Trim & "%"
            Select Case catalogo_
                Case CatalogosRegistroReparto.SucursalesCombo
                    ' An empty filter or "-01" lists the branches of every company. DISTINCT keeps
                    ' one row per branch even when the relation lists it for several companies,
                    ' and the branch key serves as both id and text.
                    Return RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                        "SELECT DISTINCT R.Id_Sucursal AS id, R.Id_Sucursal AS descripcion FROM Gob_Rel_DirEmpSuc R " &
                        "WHERE (@Empresa = '' OR @Empresa = '-01' OR R.Id_Empresa = @Empresa) ORDER BY R.Id_Sucursal", "@Empresa", filtro1))
                Case CatalogosRegistroReparto.EmpresasCombo
                    Return RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                        "SELECT Id_Empresa AS id, Nombre AS descripcion FROM Gob_Empresas ORDER BY Id_Empresa"))
                Case CatalogosRegistroReparto.Empleados
                    Dim dt = RegRepDatos.Consulta(
                        "SELECT CAST(Id_Empleado AS varchar(10)) AS id, Nombre AS descripcion, Id_Sucursal AS sucursal FROM Nom_empleados " &
                        "WHERE estatus = 'ACTIVO' AND Nombre LIKE @Sugerencia ORDER BY Nombre", "@Sugerencia", sugerencia)
                    ' ConNinguno is called here only when no search text was given, since "%%" is
                    ' exactly the pattern an empty suggestion produces.
                    If sugerencia = "%%" Then RegRepDatos.ConNinguno(dt)
                    Return dt
                Case CatalogosRegistroReparto.Proveedores
                    ' The company comes from the session's Glb_Id_Empresa, not from the filters,
                    ' so the list follows the company chosen in the main window.
                    Return RegRepDatos.Consulta(
                        "SELECT proveedor AS id, nombre AS descripcion, rfc FROM proveedores WHERE Id_Empresa = @Empresa AND nombre LIKE @Sugerencia ORDER BY nombre", "@Empresa", Glb_Id_Empresa,
                        "@Sugerencia", sugerencia)
                Case CatalogosRegistroReparto.VehiculosOptimizacion
                    ' Only vehicles marked as delivery vehicles are listed. The branch filter is
                    ' compared with the vehicle's idDomicilio, and "" or "-01" lists all of them.
                    Return RegRepDatos.Consulta(
                        "SELECT V.id_vehiculo AS id, V.marca, V.modelo, V.matricula AS placas, R.rendimiento FROM ActFijos_Vehiculo V " &
                        "INNER JOIN regrep.VehiculoReparto R ON R.id_vehiculo = V.id_vehiculo " &
                        "WHERE R.esVehiculoReparto = 'true' AND (@Sucursal = '' OR @Sucursal = '-01' OR R.idDomicilio = @Sucursal) ORDER BY V.id_vehiculo",
                        "@Sucursal", filtro1)
                Case CatalogosRegistroReparto.FacturasPendientesEntrega
                    ' An invoice is pending when it is in PROCESO with delivery type 2 and has no
                    ' delivery order. It also must not appear in any departure whose status is
                    ' other than IMPOSIBLE, so an invoice whose only departures are IMPOSIBLE is
                    ' listed again.
                    Dim dt = RegRepDatos.Consulta(
                        "SELECT F.movimiento, F.SerieFiscal, F.folio, F.fecha, F.Id_Sucursal AS sucursal, F.nomfac AS cliente, F.total FROM facturas F " &
                        "WHERE F.Id_Empresa = @Empresa AND (@Sucursal = '' OR @Sucursal = '-01' OR F.Id_Sucursal = @Sucursal) " &
                        "AND F.estatus_reparto = 'PROCESO' AND F.iTipoEntrega = 2 AND COALESCE(F.OrdenReparto, '') = '' " &
                        "AND NOT EXISTS (SELECT 1 FROM regrep.SalidasFacturas S WHERE S.idMovimiento = F.movimiento AND S.estatus <> 'IMPOSIBLE') " &
                        "ORDER BY F.fecha, F.movimiento", "@Empresa", filtro1, "@Sucursal", filtro2)
                    ' Column 0 is the selection flag the caller ticks; column 1 the invoice key.
                    dt.Columns.Add("Sel", GetType(Boolean)).SetOrdinal(0)
                    ' A newly added column is DBNull in existing rows, so each row is set to False
                    ' and the caller's checkbox starts unticked.
                    For Each r As DataRow In dt.Rows
                        r("Sel") = False
                    Next
                    Return dt
                Case CatalogosRegistroReparto.Clientes
                    ' The text is matched against both name and RFC, so typing part of an RFC also
                    ' finds the customer.
                    Return RegRepDatos.Consulta(
                        "SELECT Id_Cliente AS id, Nombre AS descripcion, Rfc FROM Clientes WHERE (Nombre LIKE @Sugerencia OR Rfc LIKE @Sugerencia) ORDER BY Nombre",
                        "@Sugerencia", sugerencia)
            End Select
            ' Reached only for a value with no Case above; callers then get Nothing rather than an
            ' empty table.
            Return Nothing
        End Function

        ''' <summary>The description of one key of a catalogue, or "" when it is not there.</summary>
        Public Function CatalogoClaveDescripcion(ByVal usuario As String, ByVal catalogo_ As CatalogosRegistroReparto, ByVal clave As String) As String
            Dim dt As DataTable = Nothing
            clave = If(clave, "").Trim
            Select Case catalogo_
                Case CatalogosRegistroReparto.Empleados
                    ' Numeric keys are checked before CInt, so a non-numeric key returns ""
                    ' without querying.
                    If Not IsNumeric(clave) Then Return String.Empty
                    dt = RegRepDatos.Consulta("SELECT Nombre FROM Nom_empleados WHERE Id_Empleado = @Clave", "@Clave", CInt(clave))
                Case CatalogosRegistroReparto.Proveedores
                    dt = RegRepDatos.Consulta("SELECT nombre FROM proveedores WHERE Id_Empresa = @Empresa AND proveedor = @Clave", "@Empresa", Glb_Id_Empresa, "@Clave", clave)
                Case CatalogosRegistroReparto.VehiculosOptimizacion
                    If Not IsNumeric(clave) Then Return String.Empty
                    ' The text is built as marca, modelo and plate: marca "X", modelo "Y" and
                    ' plate "Z" give "X Y Placa [Z]". A vehicle not marked for delivery returns
                    ' "".
                    dt = RegRepDatos.Consulta("SELECT V.marca + ' ' + V.modelo + ' Placa [' + V.matricula + ']' FROM ActFijos_Vehiculo V " &
                                              "INNER JOIN regrep.VehiculoReparto R ON R.id_vehiculo = V.id_vehiculo " &
                                              "WHERE R.esVehiculoReparto = 'true' AND V.id_vehiculo = @Clave", "@Clave", CInt(clave))
                Case CatalogosRegistroReparto.Clientes
                    dt = RegRepDatos.Consulta("SELECT Nombre FROM Clientes WHERE Id_Cliente = @Clave", "@Clave", clave)
                Case CatalogosRegistroReparto.SucursalesCombo
                    ' Unlike Catalogo, which uses the branch key as its text, this returns the
                    ' branch's name from Gob_Sucursales.
                    dt = RegRepDatos.Consulta("SELECT Nombre FROM Gob_Sucursales WHERE Id_Sucursal = @Clave", "@Clave", clave)
                Case CatalogosRegistroReparto.EmpresasCombo
                    dt = RegRepDatos.Consulta("SELECT Nombre FROM Gob_Empresas WHERE Id_Empresa = @Clave", "@Clave", clave)
            End Select
            ' A catalogue with no Case here, such as FacturasPendientesEntrega, leaves dt as
            ' Nothing and also returns "".
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return String.Empty
            ' Only the first column of the first row is returned, even if a key matches several
            ' rows.
            Return RegRepDatos.Texto(dt.Rows(0)(0))
        End Function
    End Class
End Namespace
