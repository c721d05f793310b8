Imports System.Data.SqlClient

Namespace CreacionCartaPorte
    ''' <summary>
    ''' Base of the Carta Porte data classes: each call names a ccp procedure (CreaSp), adds its
    ''' parameters to Cm, and reads all its result sets (ObtenDataSet) or, for the saving
    ''' procedures, their standard outputs: the success bit and the message (AnadeParametrosSalida,
    ''' ObtenSalida).
    ''' </summary>
    Public Class ConexionesCartaPorte
        Public Cm As SqlCommand

        Protected Sub CreaSp(ByVal nombre As String)
            Cm = New SqlCommand(nombre, Glb_cnnServer) With {.CommandType = CommandType.StoredProcedure}
        End Sub

        Protected Function ObtenDataSet() As DataSet
            Dim ds As New DataSet
            Using da As New SqlDataAdapter(Cm)
                da.Fill(ds)
            End Using
            Return ds
        End Function

        Protected Sub AnadeParametrosSalida()
            Cm.Parameters.Add("@ParBitExito", SqlDbType.Bit).Direction = ParameterDirection.Output
            Cm.Parameters.Add("@ParCadMensaje", SqlDbType.NVarChar, 4000).Direction = ParameterDirection.Output
        End Sub

        ''' <summary>After ExecuteNonQuery: the success bit, and the procedure's message in msgSalida.</summary>
        Protected Function ObtenSalida(ByRef msgSalida As String) As Boolean
            msgSalida = If(IsDBNull(Cm.Parameters("@ParCadMensaje").Value), "", CStr(Cm.Parameters("@ParCadMensaje").Value))
            Return Not IsDBNull(Cm.Parameters("@ParBitExito").Value) AndAlso CBool(Cm.Parameters("@ParBitExito").Value)
        End Function
    End Class

    ''' <summary>The SAT catalogues of the Carta Porte forms (ccp.CatalogoLugares, ccp.CatalogosSat ...).</summary>
    Public Class CatalogoSatConexiones : Inherits ConexionesCartaPorte

        ''' <summary>Countries, states, municipalities, localities, postcodes or colonies (id, descripcion).</summary>
        Public Function CatalogoLugares(ByVal pais As String, ByVal estado As String, ByVal municipio As String, ByVal localidad As String, ByVal codigoPostal As String, ByVal opcion As Integer) As DataSet
            CreaSp("ccp.CatalogoLugares")
            Cm.Parameters.AddWithValue("@ParCadPais", If(pais, ""))
            Cm.Parameters.AddWithValue("@ParCadEstado", If(estado, ""))
            Cm.Parameters.AddWithValue("@ParCadMunicipio", If(municipio, ""))
            Cm.Parameters.AddWithValue("@ParCadLocalidad", If(localidad, ""))
            Cm.Parameters.AddWithValue("@ParCadCodigoPostal", If(codigoPostal, ""))
            Cm.Parameters.AddWithValue("@ParIntOpcion", opcion)
            Return ObtenDataSet()
        End Function

        ''' <summary>The description of a catalogue key ("" when unknown).</summary>
        Public Function DescripcionItemCatalogo(ByVal clave As String, ByVal opcion As Integer) As String
            CreaSp("ccp.DescripcionItemCatalogo")
            Cm.Parameters.AddWithValue("@ParCadClave", If(clave, ""))
            Cm.Parameters.AddWithValue("@ParIntOpcion", opcion)
            Dim t = ObtenDataSet().Tables(0)
            Return If(t.Rows.Count = 0, "", t.Rows(0)("descripcion").ToString)
        End Function

        ''' <summary>A SAT catalogue filtered by the suggestion (id, descripcion).</summary>
        Public Function CatalogosSat(ByVal opcion As Integer, ByVal sugerencia As String) As DataTable
            CreaSp("ccp.CatalogosSat")
            Cm.Parameters.AddWithValue("@ParIntOpcion", opcion)
            Cm.Parameters.AddWithValue("@ParCadSugerencia", If(sugerencia, ""))
            Return ObtenDataSet().Tables(0)
        End Function

        ''' <summary>The transport figure types (id "NN;flag", descripcion).</summary>
        Public Function TiposFigura() As DataTable
            CreaSp("ccp.TiposFigura")
            Return ObtenDataSet().Tables(0)
        End Function
    End Class

    ''' <summary>One goods line of a Carta Porte (frmMercancia, ccp.MercanciaGuarda).</summary>
    Public Class Mercancia
        Public Property LlaveGeneradaCartaPorte As String
        Public Property IdInterno As Long = -1
        Public Property EsArticuloEmpresa As Boolean
        Public Property ClaveProdServ As String = ""
        Public Property DescripcionFamiliaSat As String = ""
        Public Property IdEmpresa As String = ""
        Public Property Articulo As String = ""
        Public Property DescripcionArticulo As String = ""
        Public Property Cantidad As Decimal
        Public Property ClaveUnidad As String = ""
        Public Property Unidad As String = ""
        Public Property Dimensiones As String = ""
        Public Property EsPulgadas As Boolean
        Public Property EsCentimetros As Boolean
        Public Property RequiereNodoMaterialPeligroso As Boolean
        Public Property MaterialPeligroso As Boolean
        Public Property CveMaterialPeligroso As String = ""
        Public Property DescMaterialPeligroso As String = ""
        Public Property CveEmbalaje As String = ""
        Public Property DescEmbalaje As String = ""
        Public Property Peso As Decimal
        Public Property Valor As Decimal
        Public Property Importada As Boolean
        Public Property FraccionArancelaria As String = ""
        Public Property Pedimento As String = ""

        Public Sub New(ByVal llaveCartaPorte As String)
            LlaveGeneradaCartaPorte = llaveCartaPorte
        End Sub
    End Class
End Namespace

Namespace CreacionCartaPorte.Validacion
    ''' <summary>A tab's validator: checks the tab's values and writes one message a fault.</summary>
    Public Interface IValidador
        Function Validar(ByRef diccionarioValores As Dictionary(Of String, String), ByRef sb As System.Text.StringBuilder) As Boolean
    End Interface
End Namespace
