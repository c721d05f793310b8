' Reads vehicle catalogs and per-carta-porte transport data from procedures in the ccp schema, and
' saves a Transporte object, using helpers inherited from ConexionesCartaPorte. The read methods
' call CreaSp, add zero or more inputs and return the first table of ObtenDataSet. The save method
' adds its inputs, calls AnadeParametrosSalida, executes, and returns the result of ObtenSalida.
' The trailer flags on Transporte decide whether each trailer's detail parameters are added to a
' save call at all.
Namespace CreacionCartaPorte
Public Class TransporteConexiones
    Inherits ConexionesCartaPorte

    ''' <summary>
    ''' Returns the first table of the vehicle catalog procedure, sending user, company, brand and a
    ''' suggestion string. The ByRef arguments are not assigned here.
    ''' </summary>
    Public Function Catalogo(ByRef usuario As String, ByRef empresa As String, ByRef marca As String, ByRef sugerencia As String) As DataTable
        CreaSp("ccp.VehiculosCatalogo")

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadMarca", marca)
        Cm.Parameters("@ParCadMarca").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSugerencia", sugerencia)
        Cm.Parameters("@ParCadSugerencia").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Loads the stored transport data for one key. Only the first table is returned, and a result
    ''' with no tables makes Tables(0) fail.
    ''' </summary>
    Public Function ObtenerDatosTransporte(ByRef llaveCartaPorte As String) As DataTable
        CreaSp("ccp.TransporteMovimiento")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Returns a table, not a number; the caller has to read any total from its rows.
    ''' </summary>
    Public Function ObtenerTotalMercanciasPeligrosas(ByRef llaveCartaPorte As String) As DataTable
        CreaSp("ccp.MovimientoMercanciasPeligrosas")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' The only method here that adds no parameters after CreaSp, so its result cannot vary with
    ''' caller input.
    ''' </summary>
    Public Function TiposPropietariosTransporte() As DataTable
        CreaSp("ccp.TipoPropietarioRemolque")

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Saves the vehicle for the key held in t and returns the Boolean from ObtenSalida, passing
    ''' msgSalida on to it. Exceptions from ExecuteNonQuery are not caught.
    ''' </summary>
    Public Function GuardaDatosVehiculo(ByRef t As Transporte, ByRef msgSalida As String) As Boolean
        CreaSp("ccp.TransporteGuarda")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", t.LlaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadTipoPermSCT", t.PermSct)
        Cm.Parameters("@ParCadTipoPermSCT").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNumPermSCT", t.NumPermisoSct)
        Cm.Parameters("@ParCadNumPermSCT").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadConfigVehicular", t.ConfigVehicular)
        Cm.Parameters("@ParCadConfigVehicular").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadPlacaVM", t.Placa)
        Cm.Parameters("@ParCadPlacaVM").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadAnioModelo", t.AnioModelo)
        Cm.Parameters("@ParCadAnioModelo").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadAseguraRespCivil", t.Aseguradora)
        Cm.Parameters("@ParCadAseguraRespCivil").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadPolizaRespCivil", t.Poliza)
        Cm.Parameters("@ParCadPolizaRespCivil").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadAseguraMedioAmbiente", t.AseguradoraMedAmbiente)
        Cm.Parameters("@ParCadAseguraMedioAmbiente").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadPolizaMedAmbiente", t.PolizaMedAmbiente)
        Cm.Parameters("@ParCadPolizaMedAmbiente").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadAseguraCarga", t.AseguradoraCarga)
        Cm.Parameters("@ParCadAseguraCarga").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadPolizaCarga", t.PolizaCarga)
        Cm.Parameters("@ParCadPolizaCarga").Direction = ParameterDirection.Input

        ' PrimaSeguro and PesoVehicular are passed as Decimal values with no rounding or range
        ' check here.
        Cm.Parameters.AddWithValue("@ParNumPrimaSeguro", t.PrimaSeguro)
        Cm.Parameters("@ParNumPrimaSeguro").Direction = ParameterDirection.Input

        ' The flag is always sent, True or False, so the procedure receives it even when the
        ' trailer-1 details below are left out.
        Cm.Parameters.AddWithValue("@ParBitTieneRemolque1", t.TieneRemolque1)
        Cm.Parameters("@ParBitTieneRemolque1").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParNumPesoVehicular", t.PesoVehicular)
        Cm.Parameters("@ParNumPesoVehicular").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitLogisticaInversa", t.LogisticaInversa)
        Cm.Parameters("@ParBitLogisticaInversa").Direction = ParameterDirection.Input

        ' The trailer 1 subtype, ownership and plate are added only when its flag is True. When it
        ' is False they are absent from the call, and whatever t holds for them is ignored.
        If t.TieneRemolque1 Then
            Cm.Parameters.AddWithValue("@ParCadSubTipoRem1", t.SubTipoRem1)
            Cm.Parameters("@ParCadSubTipoRem1").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadPropRem1", t.PropiedadRemolque1)
            Cm.Parameters("@ParCadPropRem1").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadPlaca1", t.Placa1)
            Cm.Parameters("@ParCadPlaca1").Direction = ParameterDirection.Input
        End If

        ' For example, with TieneRemolque1 True and TieneRemolque2 False, the call gets the three
        ' trailer-1 details plus both flags, and no trailer-2 details.
        Cm.Parameters.AddWithValue("@ParBitTieneRemolque2", t.TieneRemolque2)
        Cm.Parameters("@ParBitTieneRemolque2").Direction = ParameterDirection.Input

        ' The same rule applies to trailer 2, though its details are added as subtype, plate, then
        ' ownership rather than trailer 1's subtype, ownership, plate.
        If t.TieneRemolque2 Then
            Cm.Parameters.AddWithValue("@ParCadSubTipoRem2", t.SubTipoRem2)
            Cm.Parameters("@ParCadSubTipoRem2").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadPlaca2", t.Placa2)
            Cm.Parameters("@ParCadPlaca2").Direction = ParameterDirection.Input

            Cm.Parameters.AddWithValue("@ParCadPropRem2", t.PropiedadRemolque2)
            Cm.Parameters("@ParCadPropRem2").Direction = ParameterDirection.Input
        End If

        ' AnadeParametrosSalida runs after every input, including the conditional trailer ones,
        ' and before ExecuteNonQuery; ObtenSalida is read only after execution.
        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

End Class
End Namespace
