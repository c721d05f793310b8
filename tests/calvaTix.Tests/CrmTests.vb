Imports System.Reflection

Public Class CrmTests

    ' The board's grid clicks run the form's own handlers, as a click on the cell does.
    Private Shared Sub ClicCelda(ByVal Forma As Form, ByVal Grid As DataGridView, ByVal Fila As Integer, ByVal Columna As String)
        Grid.CurrentCell = Grid.Rows(Fila).Cells(Columna)
        Dim h = Forma.GetType.GetMethod(Grid.Name & "_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        h.Invoke(Forma, {Grid, New DataGridViewCellEventArgs(Grid.Columns(Columna).Index, Fila)})
    End Sub

    Private Shared Function Tablero() As frmActividadesUsuario
        Dim f = CType(Programa.AbreDesdeMenu("CRM", "Actividades y encargos"), frmActividadesUsuario)
        Programa.Responde()
        Programa.Clic(f, "CmdRefrescar")
        Assert.Empty(Programa.Mensajes)
        Return f
    End Function

    Private Shared Function FilaDe(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Id As Integer) As Integer
        Return Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(Columna).Value) = CStr(Id)).Index
    End Function

    <Fact>
    Public Sub ElTableroMarcaRealizadaUnaActividadAsignada()
        Dim f = Tablero()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Revisar montacargas'"))
        Dim fila = FilaDe(f.GridActividades, "ColIdActividad", Id)
        Programa.Responde("OK")
        ClicCelda(f, f.GridActividades, fila, "ColFinalizar")
        Assert.Equal("REALIZADO", Programa.Valor("SELECT Estatus FROM CrmActividades WHERE id_Actividad = @p0", Id))
        Assert.Equal("REALIZADO", f.GridActividades.Rows(fila).Cells("ColEstatusActividad").Value)
        f.Close()
    End Sub

End Class
