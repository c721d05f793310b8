Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' Data access: the shared connection to SQL Server and the queries that several forms share.
''' </summary>
Public Module Conexiones

    ''' <summary>The connection string, from the program's settings (app.config, "calvaTix").</summary>
    Public CadenaConexion As String = LeeCadenaConexion()

    Private _cnnServer As SqlConnection

    Private Function LeeCadenaConexion() As String
        Dim cs = ConfigurationManager.ConnectionStrings("calvaTix")
        If cs Is Nothing Then Return "Data Source=127.0.0.1,1433;Initial Catalog=calvaTix;User ID=calvatix;Password=calvatix;Encrypt=False"
        Return cs.ConnectionString
    End Function

    ''' <summary>
    ''' The shared open connection. A new one is opened when the last was closed or disposed,
    ''' so that a command and the transaction begun on it share one connection.
    ''' </summary>
    Public Function Glb_cnnServer() As SqlConnection
        If _cnnServer Is Nothing OrElse _cnnServer.State <> ConnectionState.Open Then
            _cnnServer = New SqlConnection(CadenaConexion)
            _cnnServer.Open()
        End If
        Return _cnnServer
    End Function

    ''' <summary>True when the user's profile holds the named permission.</summary>
    Public Function ChecaPermisoDeUsuario(ByVal Usuario As String, ByVal Permiso As String) As Boolean
        Using cmd As New SqlCommand("SELECT COUNT(*) FROM Gob_Usuarios U INNER JOIN Gob_PerfilesPermisos P ON P.Id_Perfil = U.Id_Perfil " &
                                    "WHERE U.Usuario = @Usuario AND P.Permiso = @Permiso", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Usuario", Trim(Usuario))
            cmd.Parameters.AddWithValue("@Permiso", Trim(Permiso))
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>Fills a combo with the companies; Todas adds "TODAS" first.</summary>
    Public Sub pubRellenarCboEmpresas(ByVal Cbo As Object, ByVal Todas As Boolean)
        Cbo.Items.Clear()
        If Todas Then Cbo.Items.Add("TODAS")
        Using cmd As New SqlCommand("SELECT Id_Empresa FROM Gob_Empresas ORDER BY Id_Empresa", Glb_cnnServer)
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    Cbo.Items.Add(Trim(dr("Id_Empresa").ToString))
                End While
            End Using
        End Using
    End Sub

    ''' <summary>Reads the company's name, address, city, RFC and phone into the globals.</summary>
    Public Sub DatosEmpresa(ByVal Empresa As String)
        Using cmd As New SqlCommand("SELECT Nombre, Domicilio, CiudadEdoPais, Rfc, Telefono FROM Gob_Empresas WHERE Id_Empresa = @Empresa", Glb_cnnServer)
            cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Using dr = cmd.ExecuteReader()
                If dr.Read() Then
                    GLb_NombreEmpresa = Trim(dr("Nombre").ToString)
                    Glb_DomicilioEmpresa = Trim(dr("Domicilio").ToString)
                    Glb_CiudadEdoPaisEmpresa = Trim(dr("CiudadEdoPais").ToString)
                    Glb_Rfc_Empresa = Trim(dr("Rfc").ToString)
                    Glb_TelefonoEmpresa = Trim(dr("Telefono").ToString)
                End If
            End Using
        End Using
    End Sub

End Module
