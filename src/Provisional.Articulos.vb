' Provisional stand-ins for pieces the shared branch (issue 4) writes: dropped at merge in favour
' of the shared ones. Same signatures as their callers in the articles part use.
Imports System.Data.SqlClient

Partial Module Conexiones

    Private Function ProvTabla(ByVal Sql As String, ByVal ParamArray Parametros() As Object) As DataTable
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

    Private Sub ProvLlena(ByVal Cbo As ComboBox, ByVal Dt As DataTable, ByVal Todos As Boolean)
        If Todos Then
            Dim R = Dt.NewRow : R(0) = "0" : R(1) = "TODOS" : Dt.Rows.InsertAt(R, 0)
        End If
        Cbo.DataSource = Dt
        Cbo.DisplayMember = Dt.Columns(1).ColumnName
        Cbo.ValueMember = Dt.Columns(0).ColumnName
    End Sub

    Public Sub CargaDivisiones(ByVal Cbo As ComboBox, Optional ByVal Todos As Boolean = False)
        ProvLlena(Cbo, ProvTabla("SELECT Division, Nombre FROM alm.Divisiones ORDER BY Nombre"), Todos)
    End Sub

    Public Sub CargaDepartamentos(ByVal Cbo As ComboBox, Optional ByVal Division As String = "", Optional ByVal Todos As Boolean = False)
        ProvLlena(Cbo, ProvTabla("SELECT Depto, Nombre FROM alm.Departamentos ORDER BY Nombre"), Todos)
    End Sub

    Public Sub CargaFamilias(ByVal Cbo As ComboBox, ByVal Division As Object, ByVal Depto As Object, ByVal Todos As Boolean)
        ProvLlena(Cbo, ProvTabla("SELECT Familia, Nombre FROM alm.Familias WHERE Division = @Division AND Depto = @Depto ORDER BY Nombre",
                                 "@Division", If(Division, "").ToString, "@Depto", If(Depto, "").ToString), Todos)
    End Sub

    Public Sub CargaMarcas(ByVal Cbo As ComboBox, ByVal Tipo As String, ByVal Todos As Boolean)
        ProvLlena(Cbo, ProvTabla("SELECT Id_Marca, Marca FROM Marcas ORDER BY Marca"), Todos)
    End Sub

    Public Sub pubRellenarCboSucursales(ByVal Cbo As ComboBox, ByVal Todas As Boolean, Optional ByVal Tipos() As String = Nothing)
        ProvLlena(Cbo, ProvTabla("SELECT Id_Sucursal, Id_Sucursal AS Nombre FROM Gob_Rel_DirEmpSuc WHERE Id_Empresa = @E ORDER BY Id_Sucursal", "@E", Glb_Id_Empresa), Todas)
    End Sub

End Module
