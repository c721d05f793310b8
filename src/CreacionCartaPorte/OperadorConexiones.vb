' Moves operator data between the application and procedures in the ccp schema, using helpers
' inherited from ConexionesCartaPorte. Each public method calls CreaSp with a procedure name and
' then adds named input parameters, so CreaSp has to come first in every operation. The two read
' methods return the first table of ObtenDataSet. The save method flattens the operador object,
' including its address and its list of transport parts, into string and bit inputs. It then
' executes and returns the outcome of ObtenSalida.
Namespace CreacionCartaPorte
Public Class OperadorConexiones
    Inherits ConexionesCartaPorte

    ''' <summary>
    ''' Loads the operator rows for one generated carta porte key and returns only the first table;
    ''' any later tables in the result are dropped. The key is declared ByRef but is never assigned
    ''' here, so the caller's variable keeps its value.
    ''' </summary>
    Public Function OperadorCarga(ByRef llaveGeneradaCartaPorte As String) As DataTable
        CreaSp("ccp.OperadorCargaDatos")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        ' Input is the ADO.NET default direction; the same add-then-set pair repeats for every
        ' parameter in this file.
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        ' If ObtenDataSet yields no table, this indexing fails with an exception instead of
        ' returning an empty table.
        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Sends every field of operador as flat inputs, runs the save without reading rows, and
    ''' returns the Boolean from ObtenSalida, to which msgSalida is passed on. Nothing is caught
    ''' here, so an exception from ExecuteNonQuery reaches the caller.
    ''' </summary>
    Public Function OperadorGuarda(ByRef operador As Operador, ByRef msgSalida As String) As Boolean
        CreaSp("ccp.OperadorGuardaDatos")

        ' The key that ties this operator to its carta porte comes from the operador object
        ' itself, not from a separate argument.
        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", operador.LlaveCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadTipoFigura", operador.TipoFigura)
        Cm.Parameters("@ParCadTipoFigura").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadRfc", operador.Rfc)
        Cm.Parameters("@ParCadRfc").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNumLicencia", operador.NumLicencia)
        Cm.Parameters("@ParCadNumLicencia").Direction = ParameterDirection.Input

        ' The foreign and national flags go as two separate bits; nothing here checks whether they
        ' agree with each other.
        Cm.Parameters.AddWithValue("@ParBitEsExtranjero", operador.EsTransportistaExtranjero)
        Cm.Parameters("@ParBitEsExtranjero").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitEsNacional", operador.EsTransportistaNacional)
        Cm.Parameters("@ParBitEsNacional").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNumRegIdTrib", operador.NumRegIdTrib)
        Cm.Parameters("@ParCadNumRegIdTrib").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNombre", operador.Nombre)
        Cm.Parameters("@ParCadNombre").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadApPaterno", operador.ApPaterno)
        Cm.Parameters("@ParCadApPaterno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadApMaterno", operador.ApMaterno)
        Cm.Parameters("@ParCadApMaterno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadResidenciaFiscal", operador.Pais)
        Cm.Parameters("@ParCadResidenciaFiscal").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadPais", operador.Pais)
        Cm.Parameters("@ParCadPais").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEstado", operador.Estado)
        Cm.Parameters("@ParCadEstado").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadMunicipio", operador.Municipio)
        Cm.Parameters("@ParCadMunicipio").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadLocalidad", operador.Localidad)
        Cm.Parameters("@ParCadLocalidad").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadColonia", operador.Colonia)
        Cm.Parameters("@ParCadColonia").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadCodigoPostal", operador.CodigoPostal)
        Cm.Parameters("@ParCadCodigoPostal").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadCalle", operador.Calle)
        Cm.Parameters("@ParCadCalle").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNumeroExterior", operador.NumExt)
        Cm.Parameters("@ParCadNumeroExterior").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitSinNumeroExterior", operador.SinNumExt)
        Cm.Parameters("@ParBitSinNumeroExterior").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadNumeroInterior", operador.NumInt)
        Cm.Parameters("@ParCadNumeroInterior").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParBitSinNumeroInterior", operador.SinNumInt)
        Cm.Parameters("@ParBitSinNumeroInterior").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadReferncia", operador.Referencia)
        Cm.Parameters("@ParCadReferncia").Direction = ParameterDirection.Input

        ' Joins the parts with a semicolon placed before each entry, so a list of "A" and "B"
        ' becomes ";A;B", and an empty list leaves String.Empty. PartesTransporte must not be
        ' Nothing, because its Count is read before the loop.
        Dim partesTransporte As String = String.Empty
        Dim strPartesTransporte As String

        If operador.PartesTransporte.Count > 0 Then
            For Each strPartesTransporte In operador.PartesTransporte
                partesTransporte += ";" + strPartesTransporte
            Next
        End If

        Cm.Parameters.AddWithValue("@ParCadPartesTransporte", partesTransporte)
        Cm.Parameters("@ParCadPartesTransporte").Direction = ParameterDirection.Input

        ' AnadeParametrosSalida is called after all inputs and before execution, and ObtenSalida
        ' only after ExecuteNonQuery returns; moving either call breaks that sequence.
        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    ''' <summary>
    ''' Returns the first table of the import procedure, sending user, company, branch and a
    ''' suggestion string as inputs. None of the four ByRef strings is assigned here.
    ''' </summary>
    Public Function OperadorCatalogo(ByRef usuario As String, ByRef empresa As String, ByRef sucursal As String, ByRef sugerencia As String) As DataTable
        CreaSp("ccp.OperadorImporta")

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSucursal", sucursal)
        Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSugerencia", sugerencia)
        Cm.Parameters("@ParCadSugerencia").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function
End Class
End Namespace
