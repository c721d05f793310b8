Namespace RegistroReparto.Configuracion.Direccion
    ''' <summary>
    ''' Warehouse delivery addresses: the SAT place filters (estado, municipio, código postal,
    ''' colonia), the address types, companies and branches; the customer search and the save.
    ''' </summary>
    Public Class DomicilioController
        ''' <summary>
        ''' Positions of the tables in the DataSet that Filtros returns. They must follow the order
        ''' of its ds.Tables.Add calls. They are instance fields, so reading them needs a
        ''' DomicilioController instance.
        ''' </summary>
        Public ReadOnly INDICE_FILTRO_ESTADO As Integer = 0
        Public ReadOnly INDICE_FILTRO_MUNICIPIO As Integer = 1
        Public ReadOnly INDICE_FILTRO_CODIGO_POSTAL As Integer = 2
        Public ReadOnly INDICE_FILTRO_COLONIA As Integer = 3
        Public ReadOnly INDICE_FILTRO_TIPO As Integer = 4
        Public ReadOnly INDICE_FILTRO_EMPRESA As Integer = 5
        Public ReadOnly INDICE_FILTRO_SUCURSAL As Integer = 6

        ''' <summary>
        ''' Each level is narrowed by the ones above it ("-01" = not chosen). The tables are
        ''' id/descripcion with "-01" first, in the order of the INDICE_FILTRO_* constants.
        ''' </summary>
        Public Function Filtros(ByVal usuario As String, ByVal empresa As String, ByVal estado As String, ByVal municipio As String, ByVal codigoPostal As String) As DataSet
            ' Every call rebuilds all seven tables from the values passed, so the caller re-binds
            ' every combo from the returned set after each change.
            Dim ds As New DataSet
            ds.Tables.Add(RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                "SELECT DISTINCT c_Estado AS id, nombreEstado AS descripcion FROM regrep.SatLugares ORDER BY c_Estado")))
            ds.Tables.Add(RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                "SELECT DISTINCT c_Municipio AS id, nombreMunicipio AS descripcion FROM regrep.SatLugares WHERE c_Estado = @Estado ORDER BY c_Municipio",
                "@Estado", estado)))
            ' The postal code serves as both id and descripcion.
            ds.Tables.Add(RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                "SELECT DISTINCT c_CodigoPostal AS id, c_CodigoPostal AS descripcion FROM regrep.SatLugares WHERE c_Estado = @Estado AND c_Municipio = @Municipio ORDER BY c_CodigoPostal",
                "@Estado", estado, "@Municipio", municipio)))
            ' Colonias are filtered by postal code alone, not by estado or municipio, and are
            ' ordered by name. This query has no DISTINCT.
            ds.Tables.Add(RegRepDatos.ConNinguno(RegRepDatos.Consulta(
                "SELECT c_Colonia AS id, nombreColonia AS descripcion FROM regrep.SatLugares WHERE c_CodigoPostal = @Cp ORDER BY nombreColonia",
                "@Cp", codigoPostal)))
            ' The address types are a fixed in-memory table and are not read from the database.
            Dim tipos As New DataTable
            tipos.Columns.Add("id")
            tipos.Columns.Add("descripcion")
            tipos.Rows.Add("CLIENTES", "CLIENTE")
            tipos.Rows.Add("PERSONALIZADO", "PERSONALIZADO")
            ds.Tables.Add(RegRepDatos.ConNinguno(tipos))
            Dim catalogo As New CatalogoController
            ' Companies and branches come from CatalogoController and are not wrapped in
            ' ConNinguno.
            ds.Tables.Add(catalogo.Catalogo(usuario, CatalogosRegistroReparto.EmpresasCombo, "", "", "", ""))
            ' With no company chosen there are no branches to choose from.
            Dim sucursales = catalogo.Catalogo(usuario, CatalogosRegistroReparto.SucursalesCombo, If(empresa = "-01", "NINGUNA", empresa), "", "", "")
            ds.Tables.Add(sucursales)
            Return ds
        End Function

        ''' <summary>Customers (idCliente, rfc, nombre, externo, clavePk, empresa, sucursal).</summary>
        Public Function CatalogoClientes(ByVal usuario As String, ByVal empresa As String, ByVal sucursal As String, ByVal sugerencia As String) As DataTable
            ' empresa and sucursal are echoed back as constant columns and do not filter the
            ' customers. Every row has externo 'false' and a clavePk equal to idCliente.
            ' sugerencia matches the name or the RFC as a substring; Nothing becomes "%%", which
            ' matches every customer.
            Return RegRepDatos.Consulta(
                "SELECT C.Id_Cliente AS idCliente, C.Rfc AS rfc, C.Nombre AS nombre, 'false' AS externo, C.Id_Cliente AS clavePk, " &
                "@Empresa AS empresa, @Sucursal AS sucursal FROM Clientes C " &
                "WHERE (C.Nombre LIKE @Sugerencia OR C.Rfc LIKE @Sugerencia) ORDER BY C.Nombre",
                "@Empresa", empresa, "@Sucursal", sucursal, "@Sugerencia", "%" & sugerencia & "%")
        End Function

        Public Function GuardaDomicilio(ByVal d As Domicilio, ByRef mensaje As String) As Boolean
            Dim id As String = String.Empty
            ' Every address field goes in one call, and the procedure returns the address id
            ' through id.
            Dim ok = RegRepDatos.EjecutaId("regrep.DomicilioGuarda", mensaje, id,
                "@ParNumIdDomicilio", d.IdDomicilio, "@ParCadEmpresa", d.IdEmpresa, "@ParCadSucursal", d.Sucursal, "@ParCadUsuario", d.Usuario,
                "@ParBitEsCliente", d.EsCliente, "@ParBitEsPersonalizado", d.EsPersonalizado, "@ParCadVersionSat", d.VersionSat,
                "@ParCadEstado", d.Estado, "@ParCadMunicipio", d.Municipio, "@ParCadCodigoPostal", d.CodigoPostal,
                "@ParBitDomicilioConocido", d.EsDomicilioConocido, "@ParCadIdColonia", d.IdColonia, "@ParCadCalle", d.Calle,
                "@ParCadNumero", d.Numero, "@ParBitSinNumero", d.SinNumero, "@ParCadNumeroInterior", d.NumeroInterior,
                "@ParBitSinNumeroInterior", d.SinNumeroInterior, "@ParIntIdCliente", d.IdCliente, "@ParCadRfc", d.Rfc,
                "@ParBitExterno", d.Externo, "@ParIntClavePk", d.ClavePk, "@ParCadNombre", d.Nombre, "@ParCadDescripcion", d.Descripcion,
                "@ParCadEntreCalle", d.EntreCalle, "@ParCadEntreCalleY", d.EntreCalleY, "@ParCadLatitud", d.Latitud, "@ParCadLongitud", d.Longitud)
            ' Only on success is the id written back into the caller's Domicilio, so that object
            ' carries its database id after the save.
            If ok Then d.IdDomicilio = CLng(id)
            Return ok
        End Function
    End Class
End Namespace
