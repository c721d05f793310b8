''' <summary>
''' These tests drive the CRM menu's forms against the seeded activities and cases: the activities
''' board, comment threads, and the dialogs that ask for an activity or case key before opening.
''' Tablero opens and refreshes the board, FilaDe finds a row by id, and ClicCelda calls the form's
''' own private CellContentClick handler by name through Programa.Invoca. AbreConClave queues three
''' OK answers, sets AlMostrar to type the key into the key dialog and accept it, and only then
''' clicks the menu entry. Several tests first reset rows with Programa.Valor, so a database used by
''' earlier runs starts each test as seeded. Assertions check both the forms' grids and the tables.
''' </summary>
Public Class CrmTests

    ' The board's grid clicks run the form's own handlers, as a click on the cell does.
    Private Shared Sub ClicCelda(ByVal Forma As Form, ByVal Grid As DataGridView, ByVal Fila As Integer, ByVal Columna As String)
        ' CurrentCell is set first, as a real click would, so a handler that reads the current row
        ' finds this one.
        Grid.CurrentCell = Grid.Rows(Fila).Cells(Columna)
        ' The handler's name is the grid's Name plus "_CellContentClick". The event arguments
        ' carry the column's index and the row.
        Programa.Invoca(Forma, Grid.Name & "_CellContentClick", Grid, New DataGridViewCellEventArgs(Grid.Columns(Columna).Index, Fila))
    End Sub

    Private Shared Function Tablero() As frmActividadesUsuario
        Dim f = CType(Programa.AbreDesdeMenu("CRM", "Actividades y encargos"), frmActividadesUsuario)
        ' Responde comes before the refresh, so the Assert.Empty requires that loading the board
        ' shows no message box.
        Programa.Responde()
        Programa.Clic(f, "CmdRefrescar")
        Assert.Empty(Programa.Mensajes)
        Return f
    End Function

    Private Shared Function FilaDe(ByVal Grid As DataGridView, ByVal Columna As String, ByVal Id As Integer) As Integer
        ' Both sides are compared as strings, so a cell holding an integer id matches. First
        ' throws when the id is not listed.
        Return Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(Columna).Value) = CStr(Id)).Index
    End Function

    <Fact>
    Public Sub ElTableroMarcaRealizadaUnaActividadAsignada()
        Dim f = Tablero()
        ' Valor returns the first column of the first row, here the id of the activity with the
        ' seed's title.
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Revisar montacargas'"))
        Dim fila = FilaDe(f.GridActividades, "ColIdActividad", Id)
        ' One OK is queued for a box the finishing click may show. Boxes beyond it get their
        ' default button.
        Programa.Responde("OK")
        ClicCelda(f, f.GridActividades, fila, "ColFinalizar")
        ' The status is checked in both the table and the board's own row, so the board must
        ' update that row without a refresh.
        Assert.Equal("REALIZADO", Programa.Valor("SELECT Estatus FROM CrmActividades WHERE id_Actividad = @p0", Id))
        Assert.Equal("REALIZADO", f.GridActividades.Rows(fila).Cells("ColEstatusActividad").Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub UnComentarioNuevoSeGuardaYLasCuentasDelEncargoCambian()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Pedir refacción'"))
        ' The seed's thread again (a used database holds the last run's comment, read).
        Programa.Valor("DELETE FROM CrmActividadesDet WHERE id_Actividad = @p0 AND Comentario = 'La bomba ya llegó'", Id)
        ' SUPER's comments on this activity go back to PENDIENTE. Together with the delete, this
        ' gives every run the same starting counts.
        Programa.Valor("UPDATE CrmActividadesDet SET Estatus = 'PENDIENTE' WHERE id_Actividad = @p0 AND id_Usuario = 'SUPER'", Id)
        Dim f = Tablero()
        Dim fila = FilaDe(f.GridEncargos, "ColIdActEncargo", Id)
        ' ColComEncargosNL is the unread count. CStr accepts a number or text in the cell.
        Assert.Equal("1", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargosNL").Value))
        ' The unread count is the highlighted cell.
        Assert.Equal(Drawing.Color.Violet, f.GridEncargos.Rows(fila).Cells("ColComEncargosNL").Style.BackColor)
        Programa.Responde("OK")
        Programa.AlMostrar = Sub(d)
                                 ' The action clears itself, so no later modal dialog is answered
                                 ' with the comment form's steps.
                                 Programa.AlMostrar = Nothing
                                 Dim c = CType(d, FrmComentariosActividadCRM)
                                 c.TxtNuevoComentario.Text = "La bomba ya llegó"
                                 ' cmdAceptar saves the comment, and cmdRegresar closes the
                                 ' thread. The counts below are read once it has closed.
                                 Programa.Clic(c, "cmdAceptar")
                                 Programa.Clic(c, "cmdRegresar")
                             End Sub
        ' The click on the comment column opens the thread modally, and the timer runs the action
        ' above on it.
        ClicCelda(f, f.GridEncargos, fila, "ColComentarEncargos")
        ' Three comments; leaving the thread marks the other user's comment read.
        Assert.Equal("3", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargos").Value))
        ' One read and none unread out of three: the read and unread counts together cover only
        ' part of the thread.
        Assert.Equal("1", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncLeidos").Value))
        Assert.Equal("0", CStr(f.GridEncargos.Rows(fila).Cells("ColComEncargosNL").Value))
        ' The new comment is stored exactly once, with status PENDIENTE.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM CrmActividadesDet WHERE id_Actividad = @p0 AND Comentario = 'La bomba ya llegó' AND Estatus = 'PENDIENTE'", Id)))
        f.Close()
    End Sub

    ' The dialogs that their callers fill are opened from the menu: the user types the key.
    Private Shared Function AbreConClave(ByVal Entrada As String, ByVal Clave As String) As Form
        ' Three OK answers cover the boxes the key dialog or the opened form may show, such as a
        ' not-found message.
        Programa.Responde("OK", "OK", "OK")
        Programa.AlMostrar = Sub(d)
                                 ' The key goes into the dialog's first TextBox, and its
                                 ' AcceptButton is pressed. If it has no accept button, the
                                 ' exception is recorded as an "Error:" message.
                                 d.Controls.OfType(Of TextBox).First().Text = Clave
                                 d.AcceptButton.PerformClick()
                             End Sub
        ' The menu click shows the key dialog. The form returned is the MDI child the click added,
        ' or the active child when none was added.
        Return Programa.AbreDesdeMenu("CRM", Entrada)
    End Function

    <Fact>
    Public Sub UnaClaveQueNoExisteDaElMensajeDeLaFormaYElProgramaSigue()
        For Each Entrada In {"Responder actividad", "Cerrar actividad", "Bitácora de un caso", "Artículos pedidos de un caso"}
            ' The count of MDI children is taken before each try: an unknown key must open no
            ' window.
            Dim Abiertas = Programa.Principal.MdiChildren.Length
            AbreConClave(Entrada, "99999")
            Assert.Equal(Abiertas, Programa.Principal.MdiChildren.Length)
            ' Only the two activity entries are checked for the message. The case entries are held
            ' only to opening nothing.
            If Entrada.EndsWith("actividad") Then Assert.Contains(Programa.Mensajes, Function(m) m.Contains("99999, No Fue Localizada"))
        Next
    End Sub

    <Fact>
    Public Sub LaRespuestaDeUnaActividadSeGuardaYSeLeeAlCerrarla()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Revisar montacargas'"))
        ' ElTableroMarcaRealizadaUnaActividadAsignada leaves this activity REALIZADO, so it is set
        ' back to ACTIVO before it is answered.
        Programa.Valor("UPDATE CrmActividades SET Estatus = 'ACTIVO' WHERE id_Actividad = @p0", Id)
        Dim r = CType(AbreConClave("Responder actividad", CStr(Id)), frmResponderActividadCRM)
        ' Now.Ticks makes the answer unique per run, so the close dialog cannot show an answer
        ' stored by an earlier run.
        Dim Respuesta = "Sello cambiado " & Now.Ticks
        r.TxtRespuesta.Text = Respuesta
        Programa.Clic(r, "cmdAceptar")
        Dim c = CType(AbreConClave("Cerrar actividad", CStr(Id)), frmCerrarActividadCRM)
        ' The close dialog, opened for the same key, must show the saved answer.
        Assert.Equal(Respuesta, c.TxtRespuesta.Text)
        c.Close()
    End Sub

    <Fact>
    Public Sub LosArticulosPedidosDelServicioDelCasoSeListan()
        Dim f = CType(AbreConClave("Artículos pedidos de un caso", "9001"), frmVerArticulosPedido)
        Assert.Empty(Programa.Mensajes)
        ' The first row is the service's order OC-SRV-100 with article 000001, as the seed holds
        ' them for case 9001.
        Assert.Equal("OC-SRV-100", f.Grid.Rows(0).Cells("ColPedido").Value)
        Assert.Equal("000001", f.Grid.Rows(0).Cells("Articulo").Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub LaBitacoraDelCasoListaSuTrabajoYUnCasoSinAsignarSeAbre()
        Dim b = CType(AbreConClave("Bitácora de un caso", "9001"), frmVerBitacora)
        Assert.Empty(Programa.Mensajes)
        Assert.Equal("Pedro Ramos Luna", b.Grid.Rows(0).Cells("ColEmpleado").Value)
        b.Close()
        ' A case with no one assigned opens in both views of a case.
        Programa.Valor("UPDATE CrmCasos SET AsignadoA = NULL WHERE FolioCaso = '9002'")
        For Each Entrada In {"Bitácora de un caso", "Artículos pedidos de un caso"}
            Dim f = AbreConClave(Entrada, "9002")
            Assert.Empty(Programa.Mensajes)
            ' Ctl finds the folio box by name, since designers may declare it Private. Single
            ' throws if the name is missing or repeated.
            Assert.Equal("9002", Programa.Ctl(Of TextBox)(f, "TxtFolioCaso").Text)
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub CerrarUnaActividadLaFinaliza()
        Dim Id = CInt(Programa.Valor("SELECT id_Actividad FROM CrmActividades WHERE TituloActividad = 'Enviar cotización'"))
        ' The activity starts each run ACTIVO, so closing it acts on an open activity.
        Programa.Valor("UPDATE CrmActividades SET Estatus = 'ACTIVO' WHERE id_Actividad = @p0", Id)
        Dim c = CType(AbreConClave("Cerrar actividad", CStr(Id)), frmCerrarActividadCRM)
        ' OptFinalizado must already be checked when the dialog opens, so accepting without a
        ' choice finalizes.
        Assert.True(c.OptFinalizado.Checked)
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal("FINALIZADO", Programa.Valor("SELECT Estatus FROM CrmActividades WHERE id_Actividad = @p0", Id))
    End Sub

    <Fact>
    Public Sub QuienCreoElCasoCambiaSuEstatusConUnMotivo()
        Dim c = CType(AbreConClave("Estatus de un caso", "9001"), frmCerrarCasoCRM)
        c.DpFechaCreacion.Value = Date.Today
        c.TxtDescripcion.Text = "Equipo reparado"
        ' With no status chosen the case keeps its own.
        Dim Antes = Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9001'")
        ' The first accept, with no option checked, must leave EstatusCaso as it was read just
        ' before.
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal(Antes, Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9001'"))
        c.OptFinalizado.Checked = True
        Programa.Clic(c, "cmdAceptar")
        ' With OptFinalizado checked, both the status and TxtDescripcion, as the reason, are
        ' stored.
        Assert.Equal("FINALIZADO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9001'"))
        Assert.Equal("Equipo reparado", Programa.Valor("SELECT RazonEstatus FROM CrmCasos WHERE FolioCaso = '9001'"))
    End Sub

    <Fact>
    Public Sub ElCasoTecleadoDeOtroUsuarioCambiaSoloConSupervisorYSuCreadorQueda()
        ' Both of the customer's cases start ACTIVO, so the later check that 9001 stays ACTIVO
        ' shows that only the typed case changed.
        Programa.Valor("UPDATE CrmCasos SET EstatusCaso = 'ACTIVO' WHERE FolioCaso IN ('9001', '9002')")
        Dim c = CType(AbreConClave("Estatus de un caso", "9002"), frmCerrarCasoCRM)
        ' The folio typed in the key dialog must be the one selected in the combo.
        Assert.Equal("9002", CStr(c.CmbFolioCaso.SelectedValue))
        c.DpFechaCreacion.Value = Date.Today
        c.OptCancelado.Checked = True
        c.TxtDescripcion.Text = "Ya no se requiere"
        ' The supervisor's dialog is closed without a key.
        Programa.AlMostrar = Sub(s) s.Close()
        ' Without the supervisor's key, the case stays ACTIVO and a box mentioning "Permiso" is
        ' shown.
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal("ACTIVO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9002'"))
        Assert.Contains(Programa.Mensajes, Function(m) m.Contains("Permiso"))
        ' With the supervisor's key: the case typed changes, the customer's other case does not.
        Programa.Responde("OK", "OK")
        ' AutorizaSupervisor answers frmSupervisor with SUPER's user and key. The two OKs answer
        ' the boxes that follow.
        Programa.AlMostrar = AddressOf Programa.AutorizaSupervisor
        Programa.Clic(c, "cmdAceptar")
        Assert.Equal("CANCELADO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9002'"))
        Assert.Equal("ACTIVO", Programa.Valor("SELECT EstatusCaso FROM CrmCasos WHERE FolioCaso = '9001'"))
        ' id_Usuario, the case's creator, must still read SUPER after the status change.
        Assert.Equal("SUPER", Programa.Valor("SELECT id_Usuario FROM CrmCasos WHERE FolioCaso = '9002'"))
    End Sub

End Class
