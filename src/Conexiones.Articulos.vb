Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Data access of the articles and catalogues: combo loaders of the machinery and unit
''' catalogues, the existence checks, next codes and inserts of the article and classification
''' forms, and the image helpers that keep article pictures in the Imagen columns.
''' </summary>
Partial Public Module Conexiones

    ' ---- Images ---------------------------------------------------------------------------

    ''' <summary>The image as PNG bytes; Nothing gives Nothing.</summary>
    Public Function ImageToByteArray(ByVal Imagen As Image) As Byte()
        If Imagen Is Nothing Then Return Nothing
        Using Ms As New MemoryStream
            Using Copia As New Bitmap(Imagen)
                Copia.Save(Ms, Imaging.ImageFormat.Png)
            End Using
            Return Ms.ToArray()
        End Using
    End Function

    ''' <summary>The image held in the bytes (a DB value); empty or DBNull gives Nothing.</summary>
    Public Function ByteArrayToImage(ByVal Datos As Object) As Image
        If Datos Is Nothing OrElse IsDBNull(Datos) Then Return Nothing
        Dim Bytes = CType(Datos, Byte())
        If Bytes.Length = 0 Then Return Nothing
        Using Ms As New MemoryStream(Bytes)
            Return New Bitmap(Image.FromStream(Ms))
        End Using
    End Function

    ' ---- Combo loaders --------------------------------------------------------------------

    Private Function TablaArticulos(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As DataTable
        Return AlmTabla(Sql, Nothing, Parametros)
    End Function

    ''' <summary>The brands shown for machinery (Marcas.Ver_Maquinaria).</summary>
    Public Sub CargaMarcasMaquinaria(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        CargaMarcas(Cbo, "MAQUINARIA", Todos)
    End Sub

    Public Sub CargaTiposMaquinaria(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        LlenaComboTabla(Cbo, TablaArticulos("SELECT Id_TipoMaquinaria, TipoMaquinaria FROM TipoMaquinaria ORDER BY TipoMaquinaria"), Todos, 0, "TODOS")
    End Sub

    ''' <summary>The models of the type and brand (0 or empty: any).</summary>
    Public Sub CargaModelosMaquinaria(ByVal Cbo As ComboBox, ByVal Tipo As Object, ByVal Marca As Object, ByVal Todos As Boolean)
        Dim iTipo = If(IsNumeric(Tipo), CInt(Tipo), 0)
        Dim iMarca = If(IsNumeric(Marca), CInt(Marca), 0)
        LlenaComboTabla(Cbo, TablaArticulos("SELECT Id_Modelo, Modelo FROM ModeloMaquinaria " &
                                            "WHERE (@Tipo = 0 OR Id_TipoMaquinaria = @Tipo) AND (@Marca = 0 OR Id_Marca = @Marca) ORDER BY Modelo",
                                            "@Tipo", iTipo, "@Marca", iMarca), Todos, 0, "TODOS")
    End Sub

    ''' <summary>The units of measure (value c_ClaveUnidad, text Unidad); Todos puts 0/TODOS first.</summary>
    Public Sub CargaUnidadMedida(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        LlenaComboTabla(Cbo, TablaArticulos("SELECT c_ClaveUnidad, Unidad FROM alm.UnidadesMedida ORDER BY Unidad"), Todos, "0", "TODOS")
    End Sub

    ''' <summary>The sales units (frmNuevoArticulo stores the text).</summary>
    Public Sub pubCargaUnidadesVenta(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        CargaUnidadMedida(Cbo, Todos)
    End Sub

    ''' <summary>The warehouse locations (kept in the articles' Arancel column); Todos puts 0/TODOS first.</summary>
    Public Sub CargaUbicacionesAlmacen(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        LlenaComboTabla(Cbo, TablaArticulos("SELECT Ubicacion, Ubicacion AS Nombre FROM alm.UbicacionesAlmacen ORDER BY Ubicacion"), Todos, "0", "TODOS")
    End Sub

    ' ---- Existence checks (counts) --------------------------------------------------------

    Private Function CuentaArticulos(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As Integer
        Return CInt(AlmValor(Sql, Nothing, Parametros))
    End Function

    Public Function ExisteDivisiones(ByVal Division As Object) As Integer
        Return CuentaArticulos("SELECT COUNT(*) FROM alm.Divisiones WHERE Division = @Division", "@Division", Trim(If(Division, "").ToString))
    End Function

    Public Function ExisteDeptos(ByVal Depto As Object) As Integer
        Return CuentaArticulos("SELECT COUNT(*) FROM alm.Departamentos WHERE Depto = @Depto", "@Depto", Trim(If(Depto, "").ToString))
    End Function

    Public Function ExisteFamilia(ByVal Familia As Object) As Integer
        Return CuentaArticulos("SELECT COUNT(*) FROM alm.Familias WHERE Familia = @Familia", "@Familia", Trim(If(Familia, "").ToString))
    End Function

    ''' <summary>Brands with that name, or with that id when a number is given.</summary>
    Public Function ExisteMarca(ByVal Marca As Object) As Integer
        Dim Texto = Trim(If(Marca, "").ToString)
        Return CuentaArticulos("SELECT COUNT(*) FROM Marcas WHERE Marca = @Marca OR Id_Marca = @Id",
                               "@Marca", Texto, "@Id", If(IsNumeric(Texto), CInt(Val(Texto)), -1))
    End Function

    ' ---- Articles -------------------------------------------------------------------------

    ''' <summary>The next numeric article code (alm.Articulos.Codigo + 1).</summary>
    Public Function SiguienteArticulo(ByVal Transaccion As SqlTransaction) As Integer
        Using Cmd As New SqlCommand("SELECT COALESCE(MAX(Codigo), 0) + 1 FROM alm.Articulos", If(Transaccion Is Nothing, Glb_cnnServer(), Transaccion.Connection), Transaccion)
            Return CInt(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The next numeric code of the company's non-stock articles.</summary>
    Public Function SiguienteArticuloSinInv(ByVal Transaccion As SqlTransaction) As Integer
        Using Cmd As New SqlCommand("SELECT COALESCE(MAX(Codigo), 0) + 1 FROM ArticulosSinInv WHERE Id_Empresa = @Empresa", If(Transaccion Is Nothing, Glb_cnnServer(), Transaccion.Connection), Transaccion)
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            Return CInt(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The article's sales movements (invoice lines).</summary>
    Public Function NumMovtosArticulo(ByVal Articulo As String) As Integer
        Return CuentaArticulos("SELECT COUNT(*) FROM facturasdet WHERE Articulo = @Articulo", "@Articulo", Trim(Articulo))
    End Function

    ''' <summary>Nonzero (its sales movements) when the article may NOT be deleted.</summary>
    Public Function ArticuloSePuedeEliminar(ByVal Articulo As String) As Integer
        Return NumMovtosArticulo(Articulo)
    End Function

    ' ---- Quick inserts --------------------------------------------------------------------

    ''' <summary>
    ''' A new family under the division and department; its key is "DIV-DEP-CODE" as frmAbcFamilias
    ''' builds it. False (after a message) when the insert fails.
    ''' </summary>
    Public Function InsertaFamilia(ByVal Division As String, ByVal NomDivision As String, ByVal Depto As String, ByVal NomDepto As String,
                                   ByVal Familia As String, ByVal Nombre As String, ByVal ClaveProdServ As String) As Boolean
        Try
            Using Cmd As New SqlCommand("INSERT INTO alm.Familias (Division, Depto, Familia, Nombre, c_ClaveProdServ, Fum, IdUsuario) " &
                                        "VALUES (@Division, @Depto, @Familia, @Nombre, @Clave, @Fum, @Usuario)", Glb_cnnServer())
                Cmd.Parameters.AddWithValue("@Division", Trim(Division))
                Cmd.Parameters.AddWithValue("@Depto", Trim(Depto))
                Cmd.Parameters.AddWithValue("@Familia", Trim(Division) & "-" & Trim(Depto) & "-" & Trim(Familia))
                Cmd.Parameters.AddWithValue("@Nombre", Trim(Nombre))
                Cmd.Parameters.AddWithValue("@Clave", Trim(ClaveProdServ))
                Cmd.Parameters.AddWithValue("@Fum", Date.Now)
                Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( InsertaFamilia )")
            Return False
        End Try
    End Function

    ''' <summary>A new active brand shown for the kind of item (ARTICULOS, MAQUINARIA, ...); Id_Marca gets its id.</summary>
    Public Function InsertaMarca(ByVal Nombre As String, ByVal Tipo As String, Optional ByRef Id_Marca As String = "") As Boolean
        Dim Columna = ColumnaMarca(Tipo)
        Try
            Using Cmd As New SqlCommand("INSERT INTO Marcas (Marca, " & Columna & ", Estatus, Fum, Id_Usuario) VALUES (@Marca, 1, 1, @Fum, @Usuario); SELECT SCOPE_IDENTITY()", Glb_cnnServer())
                Cmd.Parameters.AddWithValue("@Marca", Trim(Nombre))
                Cmd.Parameters.AddWithValue("@Fum", Date.Now)
                Cmd.Parameters.AddWithValue("@Usuario", Glb_Id_Usuario)
                Id_Marca = CStr(Cmd.ExecuteScalar())
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( InsertaMarca )")
            Return False
        End Try
    End Function

    ' ---- Accounting -----------------------------------------------------------------------

    ''' <summary>The name of the company's ledger account ("" when there is none).</summary>
    Public Function TraeNomCuentaCtb(ByVal Empresa As String, ByVal Id_CuentaCtb As Object) As String
        Using Cmd As New SqlCommand("SELECT Nombre FROM CtbCuentas WHERE Id_Empresa = @Empresa AND Id_CuentaCtb = @Cuenta", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Cuenta", Trim(If(Id_CuentaCtb, "").ToString))
            Dim R = Cmd.ExecuteScalar()
            Return If(R Is Nothing OrElse IsDBNull(R), "", Trim(R.ToString))
        End Using
    End Function

End Module
