' Calls the ccp stored procedures that list, terminate, clean, regenerate, export, import, stamp
' and print a carta porte, and that check whether an invoice may be stamped. Each uses the same
' sequence on the inherited command Cm as the goods methods: CreaSp, input parameters, then
' execution. Most methods return the first result table or the Boolean from ObtenSalida.
' ObtenFiltros, ObtenXmlParaTimbrado and DatosPdf return the whole DataSet, while
' FacturaPuedeTimbrar and ComplementoCartaPorte declare and read their own output parameter.
' ObtenFiltros and AbcCartaPorte take the company, and AbcCartaPorte also the user, from
' NetVariables globals, so their results follow whatever those hold at call time.
Imports System.Data.SqlClient
Namespace CreacionCartaPorte
Public Class OperacionesConexiones
    Inherits ConexionesCartaPorte

    ''' <summary>
    ''' Returns the whole DataSet from ObtenDataSet rather than one table, so callers pick the
    ''' filter lists by table index; the user comes in as an argument but the company does not.
    ''' </summary>
    Public Function ObtenFiltros(ByRef usuario As String) As DataSet

        CreaSp("ccp.OperacionesCartaPorteFiltros")

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", NetVariables.Glb_Id_Empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Return ObtenDataSet()


    End Function

    ''' <summary>
    ''' Returns the first result table for the given branch, status, invoice, date range and
    ''' contains-text filters.
    ''' </summary>
    Public Function AbcCartaPorte(ByRef sucursal As String, _
                                  ByRef estatus As String, _
                                  ByRef factura As String, _
                                  ByRef fechaInicio As DateTime, _
                                  ByRef fechaFin As DateTime, _
                                  ByRef contiene As String) As DataTable

        CreaSp("ccp.OperacionesCartaPorte")

        Cm.Parameters.AddWithValue("@ParCadEmpresa", NetVariables.Glb_Id_Empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEstatus", estatus)
        Cm.Parameters("@ParCadEstatus").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSucursal", sucursal)
        Cm.Parameters("@ParCadSucursal").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadFactura", factura)
        Cm.Parameters("@ParCadFactura").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParDatFechaInicio", fechaInicio)
        Cm.Parameters("@ParDatFechaInicio").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParDatFechaFin", fechaFin)
        Cm.Parameters("@ParDatFechaFin").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadContiene", contiene)
        Cm.Parameters("@ParCadContiene").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadUsuario", NetVariables.Glb_Usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the access-control rows for one carta porte key as the first result table.
    ''' </summary>
    Public Function ObtenAccesos(ByRef llaveGeneradaCartaPorte As String) As DataTable

        CreaSp("ccp.ControlAccesosCarga")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Terminates the carta porte under the environment company and branch given by the caller, and
    ''' reports the result through ObtenSalida and msgSalida.
    ''' </summary>
    Public Function TerminarCartaPorte(ByRef llaveGeneradaCartaPorte As String, _
                                       ByRef empresa As String, _
                                       ByRef sucursal As String, _
                                       ByRef msgSalida As String) As Boolean

        CreaSp("ccp.CartaPorteTermina")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresaEntorno", empresa)
        Cm.Parameters("@ParCadEmpresaEntorno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSucursalEntorno", sucursal)
        Cm.Parameters("@ParCadSucursalEntorno").Direction = ParameterDirection.Input

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    ''' <summary>
    ''' Declared without an As clause, so the method's type is Object; the value returned is the
    ''' first table from ccp.ObtenMercanciasLimpieza.
    ''' </summary>
    Public Function MercanciasLimpieza(ByRef llaveGeneradaCartaPorte As String)
        CreaSp("ccp.ObtenMercanciasLimpieza")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    Public Function RegenerarXml(ByRef llaveCartaPorte As String, _
                                 ByRef dtMercanciaSanitizada As DataTable, _
                                 ByRef msgSalida As String) As Boolean

        CreaSp("ccp.RegeneraXmlCartaPorte")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParTabMercancia", dtMercanciaSanitizada)
        Cm.Parameters("@ParTabMercancia").Direction = ParameterDirection.Input

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)
    End Function

    ''' <summary>
    ''' Returns the first result table of ccp.CartaPorteExporta for one key.
    ''' </summary>
    Public Function ExportaCartaPorte(ByRef llaveGeneradaCartaPorte As String) As DataTable

        CreaSp("ccp.CartaPorteExporta")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Unlike AbcCartaPorte, the user is an argument here, so the caller chooses which user is
    ''' sent.
    ''' </summary>
    Public Function ImportaCartaPorte(ByRef factura As String, _
                                      ByRef empresa As String, _
                                      ByRef sucursal As String, _
                                      ByRef llaveGeneradaCartaPorte As String, _
                                      ByRef usuario As String, _
                                      ByRef msgSalida As String) As Boolean
        CreaSp("ccp.CartaPorteRealizaImportacion")

        Cm.Parameters.AddWithValue("@ParCadFactura", factura)
        Cm.Parameters("@ParCadFactura").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresaEntorno", empresa)
        Cm.Parameters("@ParCadEmpresaEntorno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadSucursalEntorno", sucursal)
        Cm.Parameters("@ParCadSucursalEntorno").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadUsuario", usuario)
        Cm.Parameters("@ParCadUsuario").Direction = ParameterDirection.Input

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)

    End Function

    Public Function ObtenXmlParaTimbrado(ByRef llaveGeneradaCartaPorte As String) As DataSet
        CreaSp("ccp.CartaPorteObtenXmlParaTimbrado")

        Cm.Parameters.AddWithValue("@ParCadLlaveCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet()
    End Function

    ''' <summary>
    ''' Stores both XML texts for one key; AddWithValue sends them as plain strings, so they must
    ''' already be serialized before the call.
    ''' </summary>
    Public Function GuardaTimbreXml(ByRef llaveGeneradaCartaPorte As String, _
                                    ByRef xmlCompleto As String, _
                                    ByRef xmlTimbreFiscal As String, _
                                    ByRef msgSalida As String) As Boolean
        CreaSp("ccp.GuardaTimbradoCartaPorte")

        Cm.Parameters.AddWithValue("@ParCadLlaveGeneradaCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveGeneradaCartaPorte").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadXmlCompleto", xmlCompleto)
        Cm.Parameters("@ParCadXmlCompleto").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadTimbreFiscal", xmlTimbreFiscal)
        Cm.Parameters("@ParCadTimbreFiscal").Direction = ParameterDirection.Input

        AnadeParametrosSalida()

        Cm.ExecuteNonQuery()

        Return ObtenSalida(msgSalida)

    End Function

    Public Function DatosPdf(ByRef llaveGeneradaCartaPorte As String) As DataSet

        CreaSp("ccp.SP_CCP_CargaDatosParaCrearPdf")

        Cm.Parameters.AddWithValue("@ParCadLlaveCartaPorte", llaveGeneradaCartaPorte)
        Cm.Parameters("@ParCadLlaveCartaPorte").Direction = ParameterDirection.Input

        Return ObtenDataSet()
    End Function

    ''' <summary>
    ''' Takes no parameters and returns the first result table.
    ''' </summary>
    Public Function EmpresasQuePuedenGenerarCartaPorte() As DataTable
        CreaSp("ccp.OperacionesEmpresasCartaPorte")

        Return ObtenDataSet.Tables(0)
    End Function

    Public Function FacturaPuedeTimbrar(ByRef movto As String, ByRef empresa As String) As Boolean

        CreaSp("ccp.FacturaPuedeTimbrar")

        Cm.Parameters.AddWithValue("@ParCadFactura", movto)
        Cm.Parameters("@ParCadFactura").Direction = ParameterDirection.Input

        Cm.Parameters.AddWithValue("@ParCadEmpresa", empresa)
        Cm.Parameters("@ParCadEmpresa").Direction = ParameterDirection.Input

        ' Declared here as an output bit instead of using AnadeParametrosSalida, so ObtenSalida is
        ' not involved and no message is returned.
        Cm.Parameters.Add("@ParBitPuede", SqlDbType.Bit, 1)
        Cm.Parameters("@ParBitPuede").Direction = ParameterDirection.Output

        Cm.ExecuteNonQuery()

        ' If the procedure leaves @ParBitPuede NULL, Value is DBNull and CBool throws an
        ' InvalidCastException instead of returning False.
        Return CBool(Cm.Parameters("@ParBitPuede").Value)
    End Function

    Public Function ComplementoCartaPorte(ByRef factura As String) As String
        CreaSp("ccp.CadenaComplementoCartaPorte")

        Cm.Parameters.AddWithValue("@ParCadFactura", factura)
        Cm.Parameters("@ParCadFactura").Direction = ParameterDirection.Input

        ' The output parameter is declared with a size of 120000 characters, which bounds how much
        ' complement text can come back.
        Cm.Parameters.Add("@ParCadComplemento", SqlDbType.NVarChar, 120000)
        Cm.Parameters("@ParCadComplemento").Direction = ParameterDirection.Output

        Cm.ExecuteNonQuery()

        ' If the procedure leaves the output NULL, Value is DBNull, whose ToString gives an empty
        ' string, so a missing complement returns empty rather than failing.
        Return Cm.Parameters("@ParCadComplemento").Value.ToString()
    End Function

End Class
End Namespace
