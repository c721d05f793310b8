' Reads and writes the goods of a carta porte, along with the movement and article catalogues,
' through ccp stored procedures, one public method per procedure. Every method runs the same
' sequence on the inherited command Cm: CreaSp names the procedure, the arguments become input
' parameters, and then one of two endings follows. Either ObtenDataSet yields the first result
' table, or AnadeParametrosSalida, ExecuteNonQuery and ObtenSalida yield a Boolean and a message.
' Because all methods fill the one shared Cm, a call must finish before another method starts on
' the same instance. Apart from msgSalida, which goes to ObtenSalida, the ByRef arguments are only
' read.
Namespace CreacionCartaPorte
Public Class MercanciaConexiones
    Inherits ConexionesCartaPorte

    ''' <summary>
    ''' Runs ccp.MovimientosParaImportar with the eight search values and the table of movements
    ''' already chosen, and returns only the first result table; Tables(0) throws if the procedure
    ''' produces no result set.
    ''' </summary>
    Public Function MovimientosCatalogo(ByRef usuario As String, ByRef tipoMovimiento As String, ByRef empresa As String, ByRef sucursal As String, ByRef filtroVariable As String, ByRef folio As String, ByRef fechaInicioBusqueda As Date, ByRef fechaFinBusqueda As Date, ByRef movtosYaIncluidos As DataTable) As DataTable
        CreaSp("ccp.MovimientosParaImportar")

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadTipoMovimiento", tipoMovimiento)
        Cm.Parameters("@ParCadTipoMovimiento").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSucursal", sucursal)
        Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadFiltroVariable", filtroVariable)
        Cm.Parameters("@ParCadFiltroVariable").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadFolio", folio)
        Cm.Parameters("@ParCadFolio").Direction = ParameterDirection.Input

        ' Both dates are passed as given, time of day included, so any trimming to whole days has
        ' to happen before the call.
        Cm.Parameters.AddWithValue("@ParDatFechaInicio", fechaInicioBusqueda)
        Cm.Parameters("@ParDatFechaInicio").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParDatFechaFin", fechaFinBusqueda)
        Cm.Parameters("@ParDatFechaFin").Direction = ParameterDirection.Input

        ' Passing a DataTable makes SqlClient send a table-valued parameter, and its columns are
        ' matched by position to the table type the procedure declares. MovimientosImportar sends
        ' the same parameter name, so rows for both calls share one shape.
        Cm.Parameters.AddWithValue("@ParTabMovtosSeleccionados", movtosYaIncluidos)
        Cm.Parameters("@ParTabMovtosSeleccionados").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)

    End Function

    Public Function MovimientosImportar(ByRef llaveGeneradaCartaPorte As String, ByRef movtos As DataTable, ByRef msgSalida As String) As Boolean
        CreaSp("ccp.MovimientosImportar")

        Cm.Parameters.AddWithValue("@ParCadLlaveCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveCartaPorte").Direction = ParameterDirection.Input


        Cm.Parameters.AddWithValue("@ParTabMovtosSeleccionados", movtos)
        Cm.Parameters("@ParTabMovtosSeleccionados").Direction = ParameterDirection.Input

        ' In each writing method AnadeParametrosSalida comes after the inputs and before
        ' ExecuteNonQuery, and ObtenSalida comes last; a new write should keep that order.
        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    ''' <summary>
    ''' Returns the goods rows linked to one carta porte key as the first result table.
    ''' </summary>
    Public Function MercanciasIncluidas(ByRef llaveGeneradaCartaPorte As String) As DataTable
        CreaSp("ccp.MercanciasMovimiento")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Loads one goods record by internal id; the Int64 argument makes AddWithValue type the
    ''' parameter as bigint.
    ''' </summary>
    Public Function MercanciasDetalle(ByRef idInterno As Int64) As DataTable
        CreaSp("ccp.MercanciasCargaMercancia")

        Cm.Parameters.AddWithValue("@ParNumIdInterno", idInterno)
        Cm.Parameters("@ParNumIdInterno").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)

    End Function

    ''' <summary>
    ''' Sends one Mercancia as individual parameters to ccp.MercanciaGuarda and returns the Boolean
    ''' from ObtenSalida, with its message handed on through msgSalida.
    ''' </summary>
    Public Function MercanciaGuarda(ByRef m As Mercancia, ByRef msgSalida As String) As Boolean
        CreaSp("ccp.MercanciaGuarda")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", m.LlaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParNumIdInterno", m.IdInterno)
        Cm.Parameters("@ParNumIdInterno").Direction = ParameterDirection.Input

        ' Several property and parameter names differ here: EsArticuloEmpresa feeds
        ' @ParBitEsArticuloInterno, DescripcionFamiliaSat feeds @ParCadFamiliaSat, IdEmpresa feeds
        ' @ParCadEmpresa and DescripcionArticulo feeds @ParCadDescripcionInterna.
        Cm.Parameters.AddWithValue("@ParBitEsArticuloInterno", m.EsArticuloEmpresa)
        Cm.Parameters("@ParBitEsArticuloInterno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadProdServ", m.ClaveProdServ)
        Cm.Parameters("@ParCadProdServ").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadFamiliaSat", m.DescripcionFamiliaSat)
        Cm.Parameters("@ParCadFamiliaSat").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", m.IdEmpresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadArticulo", m.Articulo)
        Cm.Parameters("@ParCadArticulo").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadDescripcionInterna", m.DescripcionArticulo)
        Cm.Parameters("@ParCadDescripcionInterna").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParNumCantidad", m.Cantidad)
        Cm.Parameters("@ParNumCantidad").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadClaveUnidad", m.ClaveUnidad)
        Cm.Parameters("@ParCadClaveUnidad").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadUnidad", m.Unidad)
        Cm.Parameters("@ParCadUnidad").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadDimensiones", m.Dimensiones)
        Cm.Parameters("@ParCadDimensiones").Direction = ParameterDirection.Input

        ' Both unit flags go through unchecked; nothing here prevents EsPulgadas and EsCentimetros
        ' from being True together or both False.
        Cm.Parameters.AddWithValue("@ParBitEsPulgadas", m.EsPulgadas)
        Cm.Parameters("@ParBitEsPulgadas").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitEsCentimetros", m.EsCentimetros)
        Cm.Parameters("@ParBitEsCentimetros").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitRequiereNodoMaterialPeligroso", m.RequiereNodoMaterialPeligroso)
        Cm.Parameters("@ParBitRequiereNodoMaterialPeligroso").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitMaterialPeligroso", m.MaterialPeligroso)
        Cm.Parameters("@ParBitMaterialPeligroso").Direction = ParameterDirection.Input

        ' When MaterialPeligroso is False the three hazardous-material parameters are not added at
        ' all, so the procedure gets only what its own declaration provides for them. For example,
        ' a non-hazardous item sends @ParBitMaterialPeligroso as False and no @ParCadEmbalaje.
        If m.MaterialPeligroso Then
            Cm.Parameters.AddWithValue("@ParCadClaveMaterialPeligroso", m.CveMaterialPeligroso)
            Cm.Parameters("@ParCadClaveMaterialPeligroso").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadEmbalaje", m.CveEmbalaje)
            Cm.Parameters("@ParCadEmbalaje").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadDescripcionEmbalaje", m.DescEmbalaje)
            Cm.Parameters("@ParCadDescripcionEmbalaje").Direction = ParameterDirection.Input
        End If


        Cm.Parameters.AddWithValue("@ParNumPeso", m.Peso)
        Cm.Parameters("@ParNumPeso").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParNumValor", m.Valor)
        Cm.Parameters("@ParNumValor").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitMercanciaImportada", m.Importada)
        Cm.Parameters("@ParBitMercanciaImportada").Direction = ParameterDirection.Input

        ' Same pattern for imported goods: with Importada False, Pedimento and FraccionArancelaria
        ' are neither read nor sent, so leftover values on the object have no effect.
        If m.Importada Then
            Cm.Parameters.AddWithValue("@ParCadPedimento", m.Pedimento)
            Cm.Parameters("@ParCadPedimento").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadFraccionArancelaria", m.FraccionArancelaria)
            Cm.Parameters("@ParCadFraccionArancelaria").Direction = ParameterDirection.Input
        End If

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    Public Function MercanciaElimina(ByRef idInterno As Int64, ByRef msgSalida As String) As Boolean
        CreaSp("ccp.MercanciaElimina")

        Cm.Parameters.AddWithValue("@ParNumId", idInterno)
        Cm.Parameters("@ParNumId").Direction = ParameterDirection.Input

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    ''' <summary>
    ''' Searches the article catalogue for a company and user, passing description and article id as
    ''' two separate filters; how empty filters are treated is decided inside ccp.ArticulosCatalogo.
    ''' </summary>
    Public Function ArticulosCatalogo(ByRef empresa As String, ByRef usuario As String, ByRef desc As String, ByRef idArticulo As String) As DataTable

        CreaSp("ccp.ArticulosCatalogo")

        Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadDescripcionArticulo", desc)
        Cm.Parameters("@ParCadDescripcionArticulo").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadIdArticulo", idArticulo)
        Cm.Parameters("@ParCadIdArticulo").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)

    End Function


End Class
End Namespace
