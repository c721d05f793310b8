Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Data access of the articles and catalogues part: combo loaders of the machinery and unit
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
        Dim Dt As New DataTable
        Using Cmd As New SqlCommand(Sql, Glb_cnnServer())
            For i = 0 To Parametros.Length - 1 Step 2
                Cmd.Parameters.AddWithValue(Parametros(i), Parametros(i + 1))
            Next
            Using Da As New SqlDataAdapter(Cmd)
                Da.Fill(Dt)
            End Using
        End Using
        Return Dt
    End Function

    ''' <summary>Binds the table (value column first, text second); Todos puts 0/TODOS first.</summary>
    Private Sub LlenaComboArticulos(ByVal Cbo As ComboBox, ByVal Dt As DataTable, ByVal Todos As Boolean, Optional ByVal Cero As Object = "0")
        If Todos Then
            Dim R = Dt.NewRow : R(0) = Cero : R(1) = "TODOS" : Dt.Rows.InsertAt(R, 0)
        End If
        Cbo.DataSource = Nothing
        Cbo.DisplayMember = Dt.Columns(1).ColumnName
        Cbo.ValueMember = Dt.Columns(0).ColumnName
        Cbo.DataSource = Dt
    End Sub

    ''' <summary>The brands shown for machinery (Marcas.Ver_Maquinaria).</summary>
    Public Sub CargaMarcasMaquinaria(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        CargaMarcas(Cbo, "MAQUINARIA", Todos)
    End Sub

    Public Sub CargaTiposMaquinaria(ByVal Cbo As ComboBox, ByVal Todos As Boolean)
        LlenaComboArticulos(Cbo, TablaArticulos("SELECT Id_TipoMaquinaria, TipoMaquinaria FROM TipoMaquinaria ORDER BY TipoMaquinaria"), Todos, 0)
    End Sub

    ''' <summary>The models of the type and brand (0 or empty: any).</summary>
    Public Sub CargaModelosMaquinaria(ByVal Cbo As ComboBox, ByVal Tipo As Object, ByVal Marca As Object, ByVal Todos As Boolean)
        Dim iTipo = If(IsNumeric(Tipo), CInt(Tipo), 0)
        Dim iMarca = If(IsNumeric(Marca), CInt(Marca), 0)
        LlenaComboArticulos(Cbo, TablaArticulos("SELECT Id_Modelo, Modelo FROM ModeloMaquinaria " &
                                                "WHERE (@Tipo = 0 OR Id_TipoMaquinaria = @Tipo) AND (@Marca = 0 OR Id_Marca = @Marca) ORDER BY Modelo",
                                                "@Tipo", iTipo, "@Marca", iMarca), Todos, 0)
    End Sub

End Module
