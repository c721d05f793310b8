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

    <Fact>
    Public Sub UnComentarioNuevoSeGuardaYLasCuentasDelEncargoCambian()
        Dim f = Tablero()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Pedir refacción'"))
        Dim fila = FilaDe(f.GridEncargos, "ColIdActEncargo", Id)
        Assert.Equal("1", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargosNL").Value))
        Programa.Responde("OK")
        Programa.AlMostrar = Sub(d)
                                 Programa.AlMostrar = Nothing
                                 Dim c = CType(d, FrmComentariosActividadCRM)
                                 c.TxtNuevoComentario.Text = "La bomba ya llegó"
                                 Programa.Clic(c, "cmdAceptar")
                                 Programa.Clic(c, "cmdRegresar")
                             End Sub
        ClicCelda(f, f.GridEncargos, fila, "ColComentarEncargos")
        ' Three comments; leaving the thread marks the other user's comment read.
        Assert.Equal("3", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargos").Value))
        Assert.Equal("1", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncLeidos").Value))
        Assert.Equal("0", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargosNL").Value))
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM CrmActividadesDet WHERE id_Actividad = @p0 AND Comentario = 'La bomba ya llegó' AND Estatus = 'PENDIENTE'", Id)))
        f.Close()
    End Sub

    ' The dialogs that their callers fill are opened from the menu: the user types the key.
    Private Shared Function AbreConClave(ByVal Entrada As String, ByVal Clave As String) As Form
        Programa.Responde("OK", "OK", "OK")
        Programa.AlMostrar = Sub(d)
                                 d.Controls.OfType(Of TextBox).First().Text = Clave
                                 d.AcceptButton.PerformClick()
                             End Sub
        Return Programa.AbreDesdeMenu("CRM", Entrada)
    End Function

    <Fact>
    Public Sub CerrarUnaActividadLaFinaliza()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Enviar cotización'"))
        Dim c = CType(AbreConClave("Cerrar actividad", CStr(Id)), frmCerrarActividadCRM)
        Assert.True(c.OptFinalizado.Checked)
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal("FINALIZADO", Programa.Valor("SELECT Estatus FROM CrmActividades WHERE id_Actividad = @p0", Id))
    End Sub

    <Fact>
    Public Sub QuienCreoElCasoCambiaSuEstatusConUnMotivo()
        Dim c = CType(AbreConClave("Estatus de un caso", "9001"), frmCerrarCasoCRM)
        c.DpFechaCreacion.Value = Date.Today
        c.OptFinalizado.Checked = True
        c.TxtDescripcion.Text = "Equipo reparado"
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal("FINALIZADO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9001'"))
        Assert.Equal("Equipo reparado", Programa.Valor("SELECT RazonEstatus FROM CrmCasos WHERE FolioCaso = '9001'"))
    End Sub

    <Fact>
    Public Sub CerrarElCasoDeOtroUsuarioSinSupervisorSeRechaza()
        Dim c = CType(AbreConClave("Estatus de un caso", "9002"), frmCerrarCasoCRM)
        c.DpFechaCreacion.Value = Date.Today
        c.OptCancelado.Checked = True
        c.TxtDescripcion.Text = "Ya no se requiere"
        ' The supervisor's dialog is closed without a key.
        Programa.AlMostrar = Sub(s) s.Close()
        Programa.Clic(c, "cmdAceptar")
        c.Close()
        Assert.Equal("ACTIVO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9002'"))
        Assert.Contains(Programa.Mensajes, Function(m) m.Contains("Permiso"))
    End Sub

End Class
