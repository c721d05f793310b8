<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its start does: the connection points at the SQL Server stand-in
''' (port in CALVATIX_SQL_PORT, default 1433) and the main window is shown, so the globals of
''' the session are set and the forms are reached through its menu.
''' </summary>
Public Module Programa

    Private _principal As MdiPrincipal

    Public Function Principal() As MdiPrincipal
        If _principal Is Nothing Then
            Dim puerto = If(Environment.GetEnvironmentVariable("CALVATIX_SQL_PORT"), "1433")
            Conexiones.CadenaConexion = "Data Source=127.0.0.1," & puerto & ";Initial Catalog=calvaTix;User ID=calvatix;Password=calvatix;Encrypt=False"
            _principal = Global.calvaTix.My.MyProject.Forms.MdiPrincipal
            _principal.Show()
            Application.DoEvents()
        End If
        Return _principal
    End Function

    ''' <summary>Clicks the menu entry with the given text and returns the form it opened.</summary>
    Public Function AbreDesdeMenu(ByVal Menu As String, ByVal Entrada As String) As Form
        Dim p = Principal()
        Dim m = p.MenuPrincipal.Items.Cast(Of ToolStripMenuItem).First(Function(x) x.Text.Replace("&", "") = Menu)
        m.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = Entrada).PerformClick()
        Application.DoEvents()
        Return p.ActiveMdiChild
    End Function

    ''' <summary>One value read straight from the database.</summary>
    Public Function Valor(ByVal Sql As String, ParamArray Parametros() As Object) As Object
        Using cmd As New SqlCommand(Sql, Conexiones.Glb_cnnServer)
            For i = 0 To Parametros.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Parametros(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
