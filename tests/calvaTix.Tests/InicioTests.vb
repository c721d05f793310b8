''' <summary>
''' These tests check that the main window lists EAGLE and LINCOLN and that it takes EAGLE, with its
''' profile type and name, from the configuration into the session globals.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub ElInicioListaLasEmpresasYTomaLaDeLaConfiguracion()
        Dim p = Programa.Principal()
        Dim empresas = p.CboEmpresas.Items.Cast(Of Object).Select(Function(x) x.ToString).ToList
        Assert.Equal({"EAGLE", "LINCOLN"}, empresas)
        Assert.Equal("EAGLE", p.CboEmpresas.Text)
        Assert.Equal("EAGLE", NetVariables.Glb_Id_Empresa)
        Assert.Equal("INCLUYENTE", NetVariables.Glb_TipoPerfil)
        Assert.Equal("Eagle Equipos SA de CV", NetVariables.GLb_NombreEmpresa)
    End Sub

End Class
