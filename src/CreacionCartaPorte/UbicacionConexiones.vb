Imports System.Data.SqlClient

Namespace CreacionCartaPorte
    ''' <summary>
    ''' Each method names a ccp procedure with CreaSp and then adds parameters whose names must
    ''' match the procedure's declared names exactly.
    ''' </summary>
    Public Class UbicacionConexiones : Inherits ConexionesCartaPorte
        ''' <summary>
        ''' Only the first result set is returned, and Tables(0) throws if the DataSet holds no
        ''' table.
        ''' </summary>
        Public Function DatosGeneralesCartaPorte(ByRef llaveCartaPorte As String) As DataTable
            ' The procedure name string is the only link to the database object. A misspelt name
            ' is not caught at compile time and only fails when the command runs.
            CreaSp("ccp.CargaDatosGeneralesCartaPorte")
            ' AddWithValue takes the SQL type from the runtime type of llaveCartaPorte. A Nothing
            ' key leaves the parameter without a value, the same not-supplied rule described in
            ' UbicacionGuarda.
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveCartaPorte)
            ' Input is already the default direction of a new SqlParameter, so this line only
            ' states it explicitly. Every input in this class repeats the same two-line pattern.
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

            ' Only the first table is handed back, so any further result sets the procedure sends
            ' are not reachable from this method.
            Return ObtenDataSet().Tables(0)
        End Function

        ''' <summary>
        ''' Returns every result set. Callers read them by index, so reordering the procedure's
        ''' SELECTs changes what each index holds.
        ''' </summary>
        Public Function Filtros(ByRef usuario As String, ByRef tipoMovimiento As String, ByRef empresa As String, ByRef sucursal As String) As DataSet
            ' None of the four strings is checked or trimmed here. Whatever the caller holds,
            ' Nothing included, goes straight to the procedure.
            CreaSp("ccp.FiltrosBusquedaUsuario")
            Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
            Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadTipoMovimiento", tipoMovimiento)
            Cm.Parameters("@ParCadTipoMovimiento").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
            Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadSucursal", sucursal)
            Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input

            ' No Tables(0) lookup happens here, so a DataSet with no tables reaches the caller
            ' instead of failing inside this method. The caller then carries the indexing risk.
            Return ObtenDataSet()
        End Function

        ''' <summary>
        ''' Saves one location. On return, ubi.IdUbicacion, llaveCartaPorte and llaveTraslado hold
        ''' the procedure's outputs. The keys sent in come from ubi, not from those two ByRef
        ''' arguments, which only receive values.
        ''' </summary>
        Public Function UbicacionGuarda(ByRef ubi As Ubicacion, ByRef usuario As String, ByRef empresaEntorno As String, ByRef sucursalEntorno As String, ByRef llaveTraslado As String, ByRef llaveCartaPorte As String, ByRef msgSalida As String) As Boolean
            ' The parameters below fall into groups: the user and environment values from the
            ' method arguments, the location fields taken from ubi, a generated GUID, and three
            ' outputs read after execution.
            CreaSp("ccp.UbicacionGuarda")
            ' A string property left as Nothing makes SqlClient treat its parameter as not
            ' supplied. The procedure then fails unless that parameter has a default.
            Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
            Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input
            ' empresaEntorno and sucursalEntorno come from the method arguments. @ParCadEmpresa
            ' and @ParCadSucursal further down take IdEmpresa and IdSucursal from ubi. The two
            ' pairs are independent and can hold different values.
            Cm.Parameters.AddWithValue("@ParCadEmpresaEntorno", empresaEntorno)
            Cm.Parameters("@ParCadEmpresaEntorno").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadSucursalEntorno", sucursalEntorno)
            Cm.Parameters("@ParCadSucursalEntorno").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaTraslado", ubi.LlaveGeneradaTraslado)
            Cm.Parameters("@ParCadLlaveGeneradaTraslado").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", ubi.LlaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadTipoUbicacion", ubi.TipoUbicacion)
            Cm.Parameters("@ParCadTipoUbicacion").Direction = ParameterDirection.Input
            ' The id sent here is whatever ubi holds before the call. The same property is
            ' overwritten after execution with @ParCadIdUbicacionOut, so after the call
            ' ubi.IdUbicacion holds the returned id, not the one sent.
            Cm.Parameters.AddWithValue("@ParCadIdUbicacion", ubi.IdUbicacion)
            Cm.Parameters("@ParCadIdUbicacion").Direction = ParameterDirection.Input
            ' AddWithValue picks the SQL type from each property's .NET type, so the Bit in these
            ' parameter names does not force a type. Changing a property's type changes what is
            ' sent.
            Cm.Parameters.AddWithValue("@ParBitEsOrigen", ubi.EsOrigen)
            Cm.Parameters("@ParBitEsOrigen").Direction = ParameterDirection.Input
            ' The origin, destination and intermediate-destination flags are passed independently,
            ' and nothing in this method checks how they combine.
            Cm.Parameters.AddWithValue("@ParBitEsDestino", ubi.EsDestino)
            Cm.Parameters("@ParBitEsDestino").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitEsDestinointermedio", ubi.EsDestinoIntermedio)
            Cm.Parameters("@ParBitEsDestinointermedio").Direction = ParameterDirection.Input
            ' The person-type flags and EsExtranjero are likewise sent as held in ubi, with no
            ' check on their combination in this method.
            Cm.Parameters.AddWithValue("@ParBitPersonaFisica", ubi.EsPersonaFisica)
            Cm.Parameters("@ParBitPersonaFisica").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitPersonaMoral", ubi.EsPersonaMoral)
            Cm.Parameters("@ParBitPersonaMoral").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitExtranjero", ubi.EsExtranjero)
            Cm.Parameters("@ParBitExtranjero").Direction = ParameterDirection.Input
            ' Rfc and NumRegIdTrib are both sent as held in ubi. Any that are Nothing fall under
            ' the not-supplied rule noted above.
            Cm.Parameters.AddWithValue("@ParCadRfc", ubi.Rfc)
            Cm.Parameters("@ParCadRfc").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadNumRegIdTrib", ubi.NumRegIdTrib)
            Cm.Parameters("@ParCadNumRegIdTrib").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadNombreRazonSocial", ubi.NombreRazonSocial)
            Cm.Parameters("@ParCadNombreRazonSocial").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadApPaterno", ubi.ApellidoPaterno)
            Cm.Parameters("@ParCadApPaterno").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadApMaterno", ubi.ApellidoMaterno)
            Cm.Parameters("@ParCadApMaterno").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadCodigoPostalResidenciaFiscal", ubi.CodigoPostalResidenciaFiscal)
            Cm.Parameters("@ParCadCodigoPostalResidenciaFiscal").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadResidenciaFiscal", ubi.ResidenciaFiscal)
            Cm.Parameters("@ParCadResidenciaFiscal").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadRegimenFiscal", ubi.RegimenFiscal)
            Cm.Parameters("@ParCadRegimenFiscal").Direction = ParameterDirection.Input
            ' Date and hour travel as two separate parameters from two separate properties. This
            ' method never merges them into one value.
            Cm.Parameters.AddWithValue("@ParDatFechaSalidaLlegada", ubi.FechaSalidaLlegada)
            Cm.Parameters("@ParDatFechaSalidaLlegada").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadHoraSalidaLlegada", ubi.HoraSalidaLlegada)
            Cm.Parameters("@ParCadHoraSalidaLlegada").Direction = ParameterDirection.Input
            ' The distance is sent as held, with no rounding or unit conversion in this method.
            Cm.Parameters.AddWithValue("@ParNumDistanciaRecorrida", ubi.DistanciaRecorrida)
            Cm.Parameters("@ParNumDistanciaRecorrida").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitTerritorioExtranjero", ubi.EsTerritorioExtranjero)
            Cm.Parameters("@ParBitTerritorioExtranjero").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitTerritorioNacional", ubi.EsTerritorioNacional)
            Cm.Parameters("@ParBitTerritorioNacional").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitEsCliente", ubi.EsCliente)
            Cm.Parameters("@ParBitEsCliente").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitEsSucursal", ubi.EsSucursal)
            Cm.Parameters("@ParBitEsSucursal").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitEsPersonalizado", ubi.EsPersonalizado)
            Cm.Parameters("@ParBitEsPersonalizado").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadEmpresa", ubi.IdEmpresa)
            Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadSucursal", ubi.IdSucursal)
            Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input
            ' IdCliente is sent whatever EsCliente holds. The method does not clear it for
            ' locations whose client flag is off.
            Cm.Parameters.AddWithValue("@ParIntIdCliente", ubi.IdCliente)
            Cm.Parameters("@ParIntIdCliente").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadCalle", ubi.Calle)
            Cm.Parameters("@ParCadCalle").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadNumExt", ubi.NumExt)
            Cm.Parameters("@ParCadNumExt").Direction = ParameterDirection.Input
            ' SinNumExt travels alongside NumExt rather than replacing it, so a number and the
            ' without-number flag can both be sent at once. The same holds for NumInt and
            ' SinNumInt.
            Cm.Parameters.AddWithValue("@ParBitSinNumExt", ubi.SinNumExt)
            Cm.Parameters("@ParBitSinNumExt").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadNumInt", ubi.NumInt)
            Cm.Parameters("@ParCadNumInt").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParBitSinNumInt", ubi.SinNumInt)
            Cm.Parameters("@ParBitSinNumInt").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadColonia", ubi.Colonia)
            Cm.Parameters("@ParCadColonia").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadLocalidad", ubi.Localidad)
            Cm.Parameters("@ParCadLocalidad").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadMunicipio", ubi.Municipio)
            Cm.Parameters("@ParCadMunicipio").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadEstado", ubi.Estado)
            Cm.Parameters("@ParCadEstado").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadPais", ubi.Pais)
            Cm.Parameters("@ParCadPais").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadReferencia", ubi.Referencia)
            Cm.Parameters("@ParCadReferencia").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadCodigoPostal", ubi.CodigoPostal)
            Cm.Parameters("@ParCadCodigoPostal").Direction = ParameterDirection.Input

            ' A 36-character GUID string keeps its length. The first three hex digits are replaced
            ' by "CCC", so "0a1b2c3d-…" becomes "CCCb2c3d-…". A new value is made on every call.
            Dim cadGuid As String = Guid.NewGuid.ToString
            cadGuid = cadGuid.Remove(0, 3)
            cadGuid = "CCC" & cadGuid
            ' The GUID is an input only. It is neither stored on ubi nor returned, so callers
            ' cannot see which value was sent.
            Cm.Parameters.AddWithValue("@ParCadGuid", cadGuid)
            Cm.Parameters("@ParCadGuid").Direction = ParameterDirection.Input

            ' SqlClient cuts output values longer than these sizes: 20 characters for the id and
            ' 30 for each key.
            Cm.Parameters.Add("@ParCadIdUbicacionOut", SqlDbType.NVarChar, 20)
            Cm.Parameters("@ParCadIdUbicacionOut").Direction = ParameterDirection.Output
            ' This output's name differs from the input @ParCadLlaveGeneradaCartaPorte above,
            ' because parameter names in one collection must be unique. The reads after execution
            ' depend on these exact output names.
            Cm.Parameters.Add("@ParCadLlaveCartaPorte", SqlDbType.NVarChar, 30)
            Cm.Parameters("@ParCadLlaveCartaPorte").Direction = ParameterDirection.Output
            Cm.Parameters.Add("@ParCadLlaveTraslado", SqlDbType.NVarChar, 30)
            Cm.Parameters("@ParCadLlaveTraslado").Direction = ParameterDirection.Output
            ' In both write methods, AnadeParametrosSalida runs after all method-specific
            ' parameters are added and before ExecuteNonQuery.
            AnadeParametrosSalida()
            ' Output values exist only after execution, so the reads below must stay after this
            ' call.
            Cm.ExecuteNonQuery()
            ' CType to String throws if an output comes back as DBNull, so the procedure must set
            ' all three outputs.
            ubi.IdUbicacion = CType(Cm.Parameters("@ParCadIdUbicacionOut").Value, String)
            ' llaveCartaPorte and llaveTraslado are ByRef, so these assignments replace the
            ' caller's variables whatever they held on entry.
            llaveCartaPorte = CType(Cm.Parameters("@ParCadLlaveCartaPorte").Value, String)
            llaveTraslado = CType(Cm.Parameters("@ParCadLlaveTraslado").Value, String)
            ' ObtenSalida runs only after the three outputs are copied. If any CType above throws,
            ' it is never reached and msgSalida is left untouched by this call.
            Return ObtenSalida(msgSalida)
        End Function

        Public Function UbicacionesActivas(ByRef llaveGeneradaCartaPorte As String) As DataTable
            CreaSp("ccp.CargaUbicacionesActivas")
            Cm.Parameters.AddWithValue("@ParCadLlaveCartaPorte", llaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveCartaPorte").Direction = ParameterDirection.Input

            ' As in DatosGeneralesCartaPorte, Tables(0) throws when no table comes back. An empty
            ' first table is returned as it is.
            Return ObtenDataSet().Tables(0)
        End Function

        ''' <summary>
        ''' sugerencia is passed as typed, with no trimming.
        ''' </summary>
        Public Function CatalogoDestinos(ByRef usuario As String, ByRef tipo As String, ByRef empresa As String, ByRef sucursal As String, ByRef sugerencia As String) As DataTable
            ' The procedure called is ccp.CatalogoDomicilios, and the tipo argument is sent under
            ' @ParCadTipoDomicilio.
            CreaSp("ccp.CatalogoDomicilios")
            Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
            Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadTipoDomicilio", tipo)
            Cm.Parameters("@ParCadTipoDomicilio").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
            Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadSucursal", sucursal)
            Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadSugerencia", sugerencia)
            Cm.Parameters("@ParCadSugerencia").Direction = ParameterDirection.Input

            Return ObtenDataSet().Tables(0)
        End Function
        ''' <summary>
        ''' Both the carta porte key and the location id are sent, so the procedure receives the
        ''' pair, not the id alone. Only the first result set is returned, with the same Tables(0)
        ''' rule as the other readers.
        ''' </summary>
        Public Function UbicacionCarga(ByRef llaveGeneradaCartaPorte As String, ByRef idUbicacion As String) As DataTable
            CreaSp("ccp.UbicacionCarga")
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadIdUbicacion", idUbicacion)
            Cm.Parameters("@ParCadIdUbicacion").Direction = ParameterDirection.Input

            Return ObtenDataSet().Tables(0)
        End Function

        ''' <summary>
        ''' Deletes one location by its id within the given carta porte key. The result and
        ''' msgSalida are read after execution.
        ''' </summary>
        Public Function UbicacionElimina(ByRef llaveGeneradaCartaPorte As String, ByRef idUbicacion As String, ByRef msgSalida As String) As Boolean
            CreaSp("ccp.UbicacionElimina")
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadIdUbicacion", idUbicacion)
            Cm.Parameters("@ParCadIdUbicacion").Direction = ParameterDirection.Input

            ' Unlike UbicacionGuarda, no method-specific outputs are added. Only
            ' AnadeParametrosSalida runs before execution, and ObtenSalida follows it.
            AnadeParametrosSalida()
            Cm.ExecuteNonQuery()
            Return ObtenSalida(msgSalida)
        End Function

        ''' <summary>
        ''' Takes only the carta porte key and returns the first result set. An absent table throws
        ''' at Tables(0), as in the other single-table readers.
        ''' </summary>
        Public Function UbicacionDestinosIntermedios(ByRef llaveGeneradaCartaPorte As String) As DataTable
            CreaSp("ccp.UbicacionDestinosIntermediosViaje")
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input
            Return ObtenDataSet().Tables(0)
        End Function

        ''' <summary>
        ''' Returns every result set the procedure produces, not just the first.
        ''' </summary>
        Public Function UbicacionLimitesDestinoIntermedio(ByRef llaveGeneradaCartaPorte As String, ByRef idUbicacionActual As String) As DataSet
            ' idUbicacionActual is sent together with the key. The whole DataSet is returned, so
            ' callers read its tables by index, as with Filtros.
            CreaSp("ccp.UbicacionLimitesDestinoIntermedio")
            Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
            Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input
            Cm.Parameters.AddWithValue("@ParCadIdUbicacionActual", idUbicacionActual)
            Cm.Parameters("@ParCadIdUbicacionActual").Direction = ParameterDirection.Input

            Return ObtenDataSet()
        End Function
    End Class
End Namespace
