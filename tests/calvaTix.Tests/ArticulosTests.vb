Imports System.Reflection

''' <summary>
''' Articles and catalogues: one test a job through the forms' own code as the menu
''' opens them, then the error paths the jobs rest on.
''' </summary>
Public Class ArticulosTests

    ''' <summary>Runs the form's LostFocus handler of the control, as leaving it does.</summary>
    Private Shared Sub Pierde(ByVal f As Form, ByVal Control As String)
        ' Looks up the control by name through all nested containers and passes it as the sender
        ' to the handler named after it plus "_LostFocus"; if no control has that name, indexing
        ' the empty result throws and the test fails at this point.
        Programa.Invoca(f, Control & "_LostFocus", f.Controls.Find(Control, True)(0), EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Opens the articles form from the menu and refreshes its grid, so callers can pick rows with
    ''' Elige straight away.
    ''' </summary>
    Private Shared Function Articulos() As frmArticulos
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Articulos"), frmArticulos)
        ' Called with no answers just before the refresh, as the other tests do before an action
        ' that is not expected to ask anything.
        Programa.Responde()
        Programa.Clic(f, "CmdRefrescar")
        Return f
    End Function

    Private Shared Sub Elige(ByVal Grid As DataGridView, ByVal Codigo As String)
        ' Moves the current cell onto the row whose ColArticulo equals the code, which selects it
        ' for Modificar or Eliminar; First throws when the code is not listed, so a missing
        ' article fails here rather than acting on the wrong row.
        Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColArticulo").Value) = Codigo).Cells("ColArticulo")
    End Sub

    <Fact>
    Public Sub UnaMarcaNuevaSeGuardaYSeLista()
        ' Brands: Nuevo, a unique name, the articles checkbox, Aceptar, then the stored row and
        ' the grid row are both checked.
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Marcas"), FrmMarcas)
        Programa.Clic(f, "cmdNuevo")
        ' Ticks make the name unique on each run, so the count below can be exactly 1 even with
        ' rows left by earlier runs.
        Dim Marca = "ACME " & Now.Ticks
        f.TxtTipoMaquinaria.Text = Marca
        f.chkArticulos.Checked = True
        ' Queued before Aceptar, because the success message box is shown while the click is
        ' handled.
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Inserto Correctamente"))
        ' Ver_Articulos = 1 is the saved chkArticulos, and Id_Usuario is compared with 1 here, a
        ' number, while the article tables below store the user as "ADMIN".
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM Marcas WHERE Marca = @p0 AND Ver_Articulos = 1 AND Id_Usuario = 1", Marca)))
        ' The brand's name is read from the grid's second column.
        Assert.Contains(f.Grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(1).Value) = Marca)
        f.Close()
    End Sub

    <Fact>
    Public Sub UnaFamiliaNuevaTomaLaClaveDivisionDeptoCodigo()
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Familias"), frmAbcFamilias)
        Programa.Clic(f, "cmdNuevo")
        ' The division's LostFocus runs before the department is set, so whatever the form does on
        ' leaving the division has happened before the department is chosen.
        f.CmbDivision.SelectedValue = "02"
        Pierde(f, "CmbDivision")
        f.CmbDepartamento.SelectedValue = "02"
        Dim Codigo = CStr(Now.Ticks Mod 100000)
        f.TxtFamilia.Text = Codigo
        f.TxtDescripcion.Text = "ALAMBRES"
        ' This family's SAT key, 23271700, is the one the modify test below expects after moving
        ' an article into family 02-02-01.
        f.Txtc_ClaveProdServ.Text = "23271700"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Inserto Correctamente"))
        ' The key is looked up as built from its parts, so the test fails if the form stores the
        ' typed code alone.
        Assert.Equal("ALAMBRES", CStr(Programa.Valor("SELECT Nombre FROM alm.Familias WHERE Familia = @p0", "02-02-" & Codigo)))
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSeDaDeAltaEnUnaFamilia()
        Dim f = Articulos()
        Programa.Clic(f, "cmdNuevo")
        ' Read right after Nuevo, so it holds whatever code the form proposed for the new article;
        ' the later queries use that code.
        Dim Codigo = f.TxtArticulo.Text
        f.TxtNombreArticulo.Text = "FILTRO HIDRAULICO PRUEBA"
        f.CmbDivision.SelectedValue = "01"
        f.CmbDepartamento.SelectedValue = "01"
        ' Leaving the department is simulated after both combos are set, so the form's handling of
        ' the department runs before the family is chosen.
        Pierde(f, "CmbDepartamento")
        ' A family made with Nueva Familia comes back chosen in the list.
        Dim Familia = "FAMILIA " & Now.Ticks
        ' Answers the message shown when the family dialog saves.
        Programa.Responde("OK")
        ' Drives the dialog that opens from the button below: the handler casts it to
        ' frmNuevaFamila, fills division, department, code and name, accepts and closes it.
        Programa.AlMostrar = Sub(d)
                                 With CType(d, frmNuevaFamila)
                                     .CmbDivision.SelectedValue = "01"
                                     .CmbDeptos.SelectedValue = "01"
                                     .TxtFamilia.Text = CStr(Now.Ticks Mod 100000)
                                     .TxtNombre.Text = Familia
                                 End With
                                 Programa.Clic(d, "CmdAceptar")
                                 d.Close()
                             End Sub
        ' Despite its name, this button is the one that opens the new-family dialog handled above.
        Programa.Clic(f, "BtnNuevaMarca")
        ' Cleared at once so no later dialog in this test is filled in by the family handler.
        Programa.AlMostrar = Nothing
        Assert.Equal(Familia, f.CmbFamilia.Text)
        ' The family is then set to the seeded 01-01-01, so the SAT key checked below is that
        ' family's, not the new one's.
        f.CmbFamilia.SelectedValue = "01-01-01"
        f.CmbMarca.SelectedIndex = 0
        ' The sale unit is chosen by value, while purchase and base units are set by their
        ' displayed text.
        f.CmbUnidadVta.SelectedValue = "H87"
        f.CmbUnidadCompra.Text = "PIEZA"
        f.CmbUnidadBase.Text = "PIEZA"
        f.txtPesoUVta.Text = "1.5"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Se Registro Correctamente"))
        ' The SAT key comes from the family; the rates from the VAT boxes (16 and 8).
        Assert.Equal("40161500", CStr(Programa.Valor("SELECT c_ClaveProdServ FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        ' The 16 of the VAT box is stored as the rate 0.16.
        Assert.Equal(0.16D, CDec(Programa.Valor("SELECT c_TasaoCuota FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Assert.Contains(f.Grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("ColArticulo").Value) = Codigo)
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSinMarcaSeDaDeAlta()
        ' The brand may be left out, as the form's own message says.
        Dim f = Articulos()
        Programa.Clic(f, "cmdNuevo")
        Dim Codigo = f.TxtArticulo.Text
        f.TxtNombreArticulo.Text = "EMPAQUE SIN MARCA"
        f.CmbDivision.SelectedValue = "01"
        f.CmbDepartamento.SelectedValue = "01"
        Pierde(f, "CmbDepartamento")
        f.CmbFamilia.SelectedValue = "01-01-01"
        ' Index -1 leaves no brand selected; the query below expects Marca = 0 in the stored row.
        f.CmbMarca.SelectedIndex = -1
        f.CmbUnidadVta.SelectedValue = "H87"
        f.CmbUnidadCompra.Text = "PIEZA"
        f.CmbUnidadBase.Text = "PIEZA"
        f.txtPesoUVta.Text = "1"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        ' The count of 1 proves both that the article was saved and that the missing brand was
        ' stored as 0.
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM alm.Articulos WHERE Articulo = @p0 AND Marca = 0", Codigo)))
        f.Close()
    End Sub

    <Fact>
    Public Sub DosArticulosRapidosSeRegistranYSeListan()
        ' The user makes a brand with Nueva Marca (No: no other), types the name, picks
        ' department, division and family, registers, answers Yes for another, then No.
        Dim Codigos As New List(Of String)
        ' Marca is unique per run; Elegida receives the brand shown in the article form after the
        ' brand dialog closes.
        Dim Marca = "RAPIDA " & Now.Ticks, Elegida = ""
        ' Three answers in order: No to making another brand, Yes to registering another article
        ' after the first, No after the second.
        Programa.Responde("No", "Yes", "No")
        Programa.AlMostrar = Sub(d)
                                 ' One handler serves both dialogs: the brand dialog is handled
                                 ' first and returns early, so it is never cast to the article
                                 ' form.
                                 If TypeOf d Is frmNuevaMarca Then
                                     CType(d, frmNuevaMarca).TxtNombre.Text = Marca
                                     Programa.Clic(d, "CmdAceptar")
                                     Return
                                 End If
                                 Dim q = CType(d, frmNuevoArticulo)
                                 ' Opens the brand dialog from inside the article form; the branch
                                 ' above fills and accepts it.
                                 Programa.Clic(q, "BtnNuevaMarca")
                                 ' Captured right after the dialog, to check that the new brand
                                 ' comes back selected.
                                 Elegida = q.CmbMarca.Text
                                 For Each Nombre In {"TORNILLO RAPIDO", "TUERCA RAPIDA"}
                                     ' Each article's code is taken before it is saved, since
                                     ' after the Yes answer the form shows a new code for the next
                                     ' one.
                                     Codigos.Add(q.TxtArticulo.Text)
                                     q.TxtNombreArticulo.Text = Nombre
                                     q.CmbDepartamento.SelectedValue = "01"
                                     q.CmbDivision.SelectedValue = "01"
                                     ' Unlike the other tests, department is set first and the
                                     ' division's LostFocus is the one run.
                                     Pierde(q, "CmbDivision")
                                     q.CmbFamilia.SelectedValue = "01-01-01"
                                     Programa.Clic(q, "CmdAceptar")
                                 Next
                                 ' Closed only if still visible, as after the final No the form
                                 ' may already have gone.
                                 If q.Visible Then q.Close()
                             End Sub
        ' The handler does all the work while the menu opens the form; the assertions below depend
        ' on it having run during this call.
        Programa.AbreDesdeMenu("Catálogos", "Nuevo Articulo Rapido")
        Assert.Equal(Marca, Elegida)
        ' Both registrations must report "Articulo en el Sistema", once each.
        Assert.Equal(2, Programa.Mensajes.Where(Function(x) x.Contains("Articulo en el Sistema")).Count)
        ' The barcode column of the second article is expected to hold the article's own code.
        Assert.Equal(Codigos(1), CStr(Programa.Valor("SELECT codbarra_a1 FROM alm.Articulos WHERE Articulo = @p0", Codigos(1))))
        ' The brand is checked through the join on Id_Marca, so the stored number must match the
        ' new brand's row.
        Assert.Equal(Marca, CStr(Programa.Valor("SELECT M.Marca FROM alm.Articulos A JOIN Marcas M ON M.Id_Marca = A.Marca WHERE A.Articulo = @p0", Codigos(0))))
        Dim f = Articulos()
        Assert.Contains(f.Grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("ColArticulo").Value) = Codigos(0))
        Assert.Contains(f.Grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("ColArticulo").Value) = Codigos(1))
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSeModificaYSeDaDeBaja()
        ' A seeded article; the UPDATE below restores the status, division, department and family
        ' this test starts from.
        Dim Codigo = "000001"
        ' A run before left it INACTIVO, out of the list, and moved to the ELECTRODOS family.
        Programa.Valor("UPDATE alm.Articulos SET Estatus = 'ACTIVO', Division = '01', Depto = '01', Familia = '01-01-01' WHERE Articulo = @p0", Codigo)
        Dim f = Articulos()

        ' Modify: the frontier VAT is saved from its own box, the user id is the user's, and the
        ' SAT key follows the family it is moved to.
        Elige(f.Grid, Codigo)
        Programa.Clic(f, "cmdModificar")
        ' Only the frontier VAT is changed; the ordinary VAT keeps 16, and the two asserts below
        ' show each column is saved from its own box.
        f.cmbIvaFron.Value = 0
        f.CmbDivision.SelectedValue = "02"
        f.CmbDepartamento.SelectedValue = "02"
        Pierde(f, "CmbDepartamento")
        ' Family 02-02-01 is in the division and department set just above.
        f.CmbFamilia.SelectedValue = "02-02-01"
        ' The seeded article has no purchase or base unit yet: the form asks for them.
        f.CmbUnidadCompra.Text = "PIEZA"
        f.CmbUnidadBase.Text = "PIEZA"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Se Modifico Correctamente"))
        Assert.Equal(16D, CDec(Programa.Valor("SELECT Iva FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Assert.Equal(0D, CDec(Programa.Valor("SELECT IvaFron FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        ' The user is stored as the name "ADMIN", not a number.
        Assert.Equal("ADMIN", CStr(Programa.Valor("SELECT Id_Usuario FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        ' The SAT key moved from the old family's to 23271700 with the new family.
        Assert.Equal("23271700", CStr(Programa.Valor("SELECT c_ClaveProdServ FROM alm.Articulos WHERE Articulo = @p0", Codigo)))

        ' Delete: soft, the status turns INACTIVO.
        Elige(f.Grid, Codigo)
        ' Eliminar only arms the deletion; the question is answered Yes and the delete runs on
        ' Aceptar.
        Programa.Clic(f, "cmdEliminar")
        Programa.Responde("Yes")
        Programa.Clic(f, "CmdAceptar")
        ' The whole message list is compared: the confirmation question is the only message, with
        ' no notice after the delete.
        Assert.Equal({"Deseas Eliminar El Articulo ?"}, Programa.Mensajes)
        Assert.Equal("INACTIVO", CStr(Programa.Valor("SELECT Estatus FROM alm.Articulos WHERE Articulo = @p0", Codigo)))

        ' All statuses list it again, marked pink as inactive.
        f.CboEstatusConsulta.Text = "TODOS"
        Programa.Clic(f, "CmdRefrescar")
        Elige(f.Grid, Codigo)
        ' The first cell's back colour marks the row as inactive.
        Assert.Equal(Drawing.Color.LightPink, f.Grid.CurrentRow.Cells(0).Style.BackColor)
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloModificadoConservaSuIvaFrontera()
        ' The article's frontier VAT (0) is loaded with it, so a modify that leaves it keeps it.
        Programa.Valor("UPDATE alm.Articulos SET IvaFron = 0, c_TasaoCuotaFron = 0 WHERE Articulo = @p0", "000002")
        Dim f = Articulos()
        Elige(f.Grid, "000002")
        Programa.Clic(f, "cmdModificar")
        f.CmbUnidadCompra.Text = "PIEZA"
        f.CmbUnidadBase.Text = "PIEZA"
        Programa.Responde("OK")
        Programa.Clic(f, "CmdAceptar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Se Modifico Correctamente"))
        ' Summing both columns lets one query check they are still 0 together.
        Assert.Equal(0D, CDec(Programa.Valor("SELECT IvaFron + c_TasaoCuotaFron FROM alm.Articulos WHERE Articulo = @p0", "000002")))
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloConVentasNoSeDaDeBaja()
        ' A sale line for the article is what makes the form refuse the deletion.
        Programa.Valor("INSERT INTO FacturasDet (Movimiento, Articulo, Cantidad) VALUES ('F-1', @p0, 1)", "000002")
        Dim f = Articulos()
        Elige(f.Grid, "000002")
        ' Queued for the refusal message; unlike the delete above, no Yes is given and Aceptar is
        ' never clicked.
        Programa.Responde("OK")
        Programa.Clic(f, "cmdEliminar")
        Assert.Contains(Programa.Mensajes, Function(x) x.Contains("Movimientos de Ventas"))
        ' The status stays ACTIVO, so the refusal changed nothing.
        Assert.Equal("ACTIVO", CStr(Programa.Valor("SELECT Estatus FROM alm.Articulos WHERE Articulo = @p0", "000002")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElReporteDeArticulosLlevaLasFilasDelFiltro()
        ' Opened without the Articulos helper, so the report works on the filter typed here.
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Articulos"), frmArticulos)
        f.txtFiltro.Text = "ELECTRODO"
        Programa.Responde("Yes")
        Programa.Clic(f, "CmdReporte")
        ' Reads the form's private table by reflection; a renamed field makes GetField return
        ' Nothing and the test fail with a null reference.
        Dim Dt = CType(GetType(frmArticulos).GetField("DtArticulos", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), DataTable)
        ' Exactly one row is expected for the filter, the seeded 000002.
        Assert.Equal(1, Dt.Rows.Count)
        Assert.Equal("000002", Dt.Rows(0)("Articulo"))
        ' ToList copies the open reports first, because closing a form while enumerating
        ' Application.OpenForms changes the collection.
        For Each r As FrmReporte In Application.OpenForms.OfType(Of FrmReporte).ToList : r.Close() : Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ElReporteDeFamiliasLlevaLaCuentaContable()
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Familias"), frmAbcFamilias)
        Programa.Responde("Yes")
        Programa.Clic(f, "BtnReporte")
        Dim Dt = CType(GetType(frmAbcFamilias).GetField("dtFamilias", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), DataTable)
        ' Single fails on zero or several rows for the family, so it checks the family is in the
        ' report once with its account name.
        Assert.Equal("INVENTARIO REFACCIONES", Dt.Select("Familia = '01-01-01'").Single()("NombreCuentaCtb"))
        ' A report window whose title contains "Familias" must be open.
        Assert.Contains(Application.OpenForms.OfType(Of FrmReporte), Function(r) r.Text.Contains("Familias"))
        For Each r As FrmReporte In Application.OpenForms.OfType(Of FrmReporte).ToList : r.Close() : Next
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSinInventarioTomaElCodigoTAC()
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Articulos sin Inventario"), frmArticulosSinInv)
        Dim Siguiente = CInt(Programa.Valor("SELECT COALESCE(MAX(Codigo), 0) + 1 FROM ArticulosSinInv WHERE Id_Empresa = 'EAGLE'"))
        Programa.Responde()
        Programa.Clic(f, "cmdNuevo")
        Dim Codigo = f.TxtArticulo.Text
        Assert.Equal("TAC" & Siguiente.ToString("000000"), Codigo)
        f.TxtNombreArticulo.Text = "ESCOBILLA PRUEBA"
        f.CmbDivision.SelectedValue = "01"
        f.CmbDepartamento.SelectedValue = "01"
        Pierde(f, "CmbDepartamento")
        f.CmbFamilia.SelectedValue = "01-01-01"
        f.CmbUnidadUso.SelectedValue = "H87"
        f.CmbMarca.SelectedIndex = 0
        ' Machine 1 is given by id in the text box.
        f.TxtId_Maquinaria_R.Text = "1"
        Programa.Clic(f, "CmdAceptar")
        Assert.Equal("ESCOBILLA PRUEBA", CStr(Programa.Valor("SELECT Nombre FROM ArticulosSinInv WHERE Articulo = @p0 AND Id_Empresa = 'EAGLE'", Codigo)))

        ' Modify the seed's article, its brand and machine as they came: the user who changed it is the session's.
        Elige(f.Grid, "TAC000001")
        Programa.Clic(f, "cmdModificar")
        ' Modify loads the seeded article's machine fields; all five are compared in one array.
        Assert.Equal({"1", "LINCOLN", "RANGER 250", "U1234567", "SOLDADORA"}, {f.TxtId_Maquinaria_R.Text, f.TxtMarca_R.Text, f.TxtModelo_R.Text, f.TxtSerie_R.Text, f.TxtTipoMaquinaria_R.Text})
        Dim Nota = "REVISADO " & Now.Ticks
        f.txtComentarios.Text = Nota
        Programa.Clic(f, "CmdAceptar")
        ' One query checks user, note and machine together; if no row matches, the query returns
        ' nothing and the compare with "ADMIN" fails.
        Assert.Equal("ADMIN", CStr(Programa.Valor("SELECT Id_Usuario FROM ArticulosSinInv WHERE Articulo = 'TAC000001' AND Comentarios = @p0 AND Id_Maquinaria = 1", Nota)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElSelectorDeArticulosDevuelveElElegido()
        ' Called before the selector form is created directly instead of from the menu.
        Programa.Principal()
        Dim f As New frmSelArticulo
        f.Show()
        f.txtFiltro.Text = "ELECTRODO"
        Programa.Clic(f, "cmdRefrescar")
        ' A click on a text cell: under Mono it raises CellClick, not CellContentClick.
        Programa.ClicCelda(f.Grid, "CellClick", "ColArticulo", 0)
        Assert.Equal("000002", NetVariables.Glb_Articulo)
        ' An inactive article matching by name stays out of the active list.
        Dim Clave = CStr(Now.Ticks Mod 1000000000)
        Programa.Valor("INSERT INTO alm.Articulos (Articulo, Nombre, Estatus) VALUES (@p0, @p1, 'INACTIVO')", "R" & Clave, "CABLE RETIRADO " & Clave)
        f.txtFiltro.Text = "CABLE RETIRADO " & Clave
        Programa.Clic(f, "cmdRefrescar")
        ' Zero rows: the name matches the filter exactly but the article is INACTIVO.
        Assert.Equal(0, f.Grid.Rows.Count)
        f.Close()
    End Sub

End Class
