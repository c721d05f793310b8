Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The shared pieces as their callers use them: each test does what a caller form
''' does, on the rows the shared seed (db/01_shared.sql) puts in.
''' </summary>
Public Class CompartidoTests

    ''' <summary>
    ''' Each test runs on the one main window that Principal shows. The first call also sets the
    ''' connection string and starts the answering timer, and later calls return the same window.
    ''' </summary>
    <Fact>
    Public Sub ElSelectorDeProveedorDevuelveElElegidoYSuNombreYEstatus()
        Programa.Principal()
        ' As frmRececpionPedidos.Reportes BtnBuscarProveedor_Click: the picker, then TraeProveedor.
        Dim f = Global.calvaTix.My.MyProject.Forms.frmSelProveedor
        ' Responde clears Mensajes and AlMostrar and queues no buttons. It must come before
        ' AlMostrar is assigned, or it would wipe the action, and it keeps the Assert.Empty below
        ' about this test's boxes only.
        Programa.Responde()
        ' On a timer tick, the timer runs this action through BeginInvoke on the picker once the
        ' picker is modal and visible. An exception thrown inside the action becomes an "Error:"
        ' entry in Mensajes, and the picker is closed.
        Programa.AlMostrar = Sub(d)
                                 ' The action clears itself first, so any later modal dialog in
                                 ' this test is not answered with the picker's steps.
                                 Programa.AlMostrar = Nothing
                                 f.txtFiltro.Text = "Aceros"
                                 ' This makes current the row whose Proveedor cell is "100". If
                                 ' the filter "Aceros" left no such row, First throws, and the
                                 ' timer records that and closes the picker.
                                 f.Grid.CurrentCell = f.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Proveedor").Value) = "100").Cells(0)
                                 Programa.Clic(f, "cmdAceptar")
                             End Sub
        ' ShowDialog blocks until cmdAceptar, or the timer's error path, closes the picker. Its
        ' modal loop keeps the 50 ms timer ticking meanwhile.
        f.ShowDialog()
        Assert.Empty(Programa.Mensajes)
        ' The choice is read back from the globals Glb_Proveedor and Glb_EstatusProveedor, as a
        ' caller does once the dialog returns.
        Assert.Equal("100", Glb_Proveedor)
        ' Asked for its PROVEEDOR field, TraeProveedor returns the name of the chosen supplier
        ' key.
        Assert.Equal("Aceros del Norte SA de CV", TraeProveedor(Glb_Proveedor, "", "PROVEEDOR"))
        Assert.Equal("NORMAL", Glb_EstatusProveedor)
    End Sub

    <Fact>
    Public Sub ElVisorMuestraElReporteSusFormulasYSusRenglones()
        ' Principal is needed first so that GlbRutaAccesoReportes, Glb_Modulo, GLb_NombreEmpresa
        ' and the server connection are set.
        Programa.Principal()
        ' As frmRececpionPedidos.Reportes prints a receipt: load, formulas, the lines, the viewer.
        Dim Reporte As New ReportDocument
        ' The report path joins the reports folder, the module's folder and this name with
        ' backslashes. The caller builds the path from the same three parts.
        NombreReporteCrystal = "rptRecPed_.rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
        ' Formula text is a Crystal expression, so the company name is wrapped in single quotes as
        ' a string literal. The viewer then lists it as NomEmpresa = '...'.
        Reporte.DataDefinition.FormulaFields("NomEmpresa").Text = "'" & GLb_NombreEmpresa & "'"
        Dim Dt As New DataTable("RptMovtosAlmacen")
        ' The lines of order OC-1 are joined to alm.Articulos for each article's name, and the
        ' aliases rename the columns to those the receipt uses. The seed gives OC-1 a single line,
        ' which the grid count below relies on.
        Using cmd As New SqlCommand("SELECT D.Pedido AS Movimiento, D.Articulo, A.Nombre AS Descripcion, D.Pedida, D.CostoNeto AS Costo " &
                                    "FROM PedidosDet D INNER JOIN alm.Articulos A ON A.Articulo = D.Articulo WHERE D.Pedido = 'OC-1'", Conexiones.Glb_cnnServer)
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        ' The loaded lines become the report's data. The viewer shows them as a grid in its first
        ' tab.
        Reporte.SetDataSource(Dt)
        Dim frm As New FrmReporte
        frm.Visor.ReportSource = Reporte
        frm.Show()
        ' DoEvents lets the shown form load and fill its label, formula text and tabs before they
        ' are read.
        Application.DoEvents()
        Assert.Contains("rptRecPed_.rpt", frm.Visor.LblReporte.Text)
        Assert.Contains("NomEmpresa = 'Eagle Equipos SA de CV'", frm.Visor.TxtFormulas.Text)
        ' The grid is the first control of the viewer's first tab. The CType throws if that
        ' control is anything else.
        Dim Grid = CType(frm.Visor.Tabs.TabPages(0).Controls(0), DataGridView)
        Assert.Equal(1, Grid.Rows.Count)
        Assert.Equal("FILTRO DE ACEITE 15W", Grid.Rows(0).Cells("Descripcion").Value)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ExportaAExcelEscribeLosValoresDelGrid()
        Programa.Principal()
        Dim Dt As New DataTable
        ' Two suppliers ordered by key, so sheet row 2 is supplier 100 and row 3 is supplier 200.
        Using cmd As New SqlCommand("SELECT Proveedor, Nombre, Estatus FROM Proveedores WHERE Proveedor IN ('100', '200') ORDER BY Proveedor", Conexiones.Glb_cnnServer)
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Dim frm As New Form
        Dim Grid As New DataGridView With {.Dock = DockStyle.Fill}
        frm.Controls.Add(Grid)
        ' The form is shown before the grid is bound, and DoEvents runs after binding. By the time
        ' of the export, the grid has built its columns and rows.
        frm.Show()
        Grid.DataSource = Dt
        ' A header text that differs from the column's name shows that row 1 of the sheet takes
        ' the grid's header texts.
        Grid.Columns("Estatus").HeaderText = "Estatus del proveedor"
        Application.DoEvents()
        Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), "calvatix_exporta.xlsx")
        ' A file left by an earlier run is deleted first, so the workbook read below can only come
        ' from this export.
        If IO.File.Exists(Archivo) Then IO.File.Delete(Archivo)
        Exporta_a_Excel(Grid, Archivo)
        frm.Close()
        ' The written workbook is read back with EPPlus, and its cells are addressed as (row,
        ' column) counting from 1.
        Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Archivo))
            Dim Hoja = Paquete.Workbook.Worksheets(1)
            Assert.Equal("Estatus del proveedor", Hoja.Cells(1, 3).Text)
            Assert.Equal("100", Hoja.Cells(2, 1).Text)
            Assert.Equal("Aceros del Norte SA de CV", Hoja.Cells(2, 2).Text)
            ' Row 3 is supplier 200, the second by key, whose status in the seed is SUSPENDIDO.
            Assert.Equal("SUSPENDIDO", Hoja.Cells(3, 3).Text)
            ' A last row of 3 means one header row plus the two data rows, with nothing written
            ' below them.
            Assert.Equal(3, Hoja.Dimension.End.Row)
        End Using
    End Sub

    ' ---------------------------------------------------------------- the stand-in answers as SQL Server

    ''' <summary>
    ''' Familias, Nuevo, the SAT key search: its SQL takes Coalesce(date, '') as SQL Server does
    ''' (1900-01-01), lists the key of "soldadura", and the key picked fills the family.
    ''' </summary>
    <Fact>
    Public Sub LaBusquedaDeClaveSatListaYLlenaLaClaveDeLaFamilia()
        ' AbreDesdeMenu clicks the Familias entry of the Catálogos menu. It returns the MDI child
        ' that the click added, or the active child when none was added.
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Familias"), frmAbcFamilias)
        Programa.Clic(f, "cmdNuevo")
        ' The SAT key picker is a default instance, the same object that BtnBusca_cClave shows
        ' modally.
        Dim s = Global.calvaTix.My.MyProject.Forms.FrmSelc_ClaveProdServ
        Programa.Responde()
        Programa.AlMostrar = Sub(d)
                                 s.txtFiltro.Text = "soldadura"
                                 ' cmdRefrescar runs the search with the typed filter. If its SQL
                                 ' failed or found nothing, there would be no first row to pick.
                                 Programa.Clic(s, "cmdRefrescar")
                                 ' The current cell goes in column 1 of the first row, and
                                 ' cmdAceptar takes the current row.
                                 s.Grid.CurrentCell = s.Grid.Rows(0).Cells(1)
                                 Programa.Clic(s, "cmdAceptar")
                             End Sub
        ' The click opens the picker modally, and the timer answers it with the action above
        ' before Clic returns.
        Programa.Clic(f, "BtnBusca_cClave")
        Assert.Empty(Programa.Mensajes)
        ' The family's key box and SAT description box hold the row that was picked.
        Assert.Equal("23271700", f.Txtc_ClaveProdServ.Text)
        Assert.Equal("Electrodos de soldadura", f.txtDescripcion_SAT.Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' Carta Porte, Crear: the location search ("Buscar ubicacion") and the operator tab's search
    ''' read the result columns by the names that the procedures' result lists spell ("rfc",
    ''' "RFC"), and the row picked fills the tab.
    ''' </summary>
    <Fact>
    Public Sub LasBusquedasDeUbicacionYOperadorLlenanLaCartaPorte()
        Dim abc = CType(Programa.AbreDesdeMenu("Carta Porte", "Carta Porte"), frmAbcCartaPorte)
        ' Responde is called before cmdNuevo, so any message box the new tab shows gets its
        ' default button and Mensajes starts empty.
        Programa.Responde()
        Programa.Clic(abc, "cmdNuevo")
        ' cmdNuevo places one editor in the creation tab. Single throws if there is none or more
        ' than one.
        Dim editor = abc.TabCreacion.Controls.OfType(Of frmPrincipalCartaPorte).Single()
        ' Busca repeats the whole search for a given location form: the branch option, then the
        ' modal search answered with the branch name typed as the suggestion.
        Dim Busca = Sub(Ubicacion As frmUbicacion, Sucursal As String)
                        ' DoEvents lets the location form finish loading before its option is
                        ' checked.
                        Application.DoEvents()
                        Ubicacion.rbSucursal.Checked = True
                        ' The action is set again for each search, so the destination search does
                        ' not reuse the origin's form reference.
                        Programa.AlMostrar = Sub(d)
                                                 Dim m = CType(d, frmModalBusquedaCartaPorte)
                                                 m.cbFiltro1.SelectedValue = "SUCURSAL"
                                                 m.cbFiltro2.SelectedValue = "EAGLE"
                                                 m.txtSugerencia.Text = Sucursal
                                                 Programa.Clic(m, "btnBuscar")
                                                 ' The first result row is the one accepted, so each
                                                 ' search must return at least one row.
                                                 m.dgvBusqueda.Rows(0).Selected = True
                                                 Programa.Clic(m, "btnAceptar")
                                             End Sub
                        Programa.Clic(Ubicacion, "btnBuscarUbicacion")
                    End Sub
        ' The origin's location form is the only frmUbicacion in the editor's panel at this point.
        Dim u = editor.pnlForma.Controls.OfType(Of frmUbicacion).Single()
        Busca(u, "MATRIZ")
        Assert.Empty(Programa.Mensajes)
        Assert.Equal("EEQ010101AB1", u.txtRfc.Text)
        Assert.Equal("Eagle Equipos SA de CV", u.txtNombre.Text)
        ' The imported address fills its lists (Mono disables the editor while the search is open).
        Assert.Equal("NLE", u.cbEstado.SelectedValue)
        ' The postal code list must also show the imported value.
        Assert.Equal("64000", u.cbCodigoPostal.SelectedValue)
        ' The origin is saved before btnDestino swaps the panel for the destination's location
        ' form, which is then found again with Single.
        editor.btnGuardar.PerformClick()
        editor.btnDestino.PerformClick()
        Dim d2 = editor.pnlForma.Controls.OfType(Of frmUbicacion).Single()
        Busca(d2, "SALTILLO")
        ' Before it is saved, the destination also takes an arrival time and the 85 km driven.
        d2.txtHoraLlegadaSalida.Text = "12:00"
        d2.nupKmRecorridos.Value = 85
        editor.btnGuardar.PerformClick()

        editor.btnOperador.PerformClick()
        Application.DoEvents()
        Dim o = editor.pnlForma.Controls.OfType(Of frmOperador).Single()
        ' Responde again clears Mensajes and AlMostrar before the operator's action is assigned.
        Programa.Responde()
        Programa.AlMostrar = Sub(d)
                                 Dim m = CType(d, frmModalBusquedaCartaPorte)
                                 ' The operator search sets only the first filter, the company.
                                 m.cbFiltro1.SelectedValue = "EAGLE"
                                 Programa.Clic(m, "btnBuscar")
                                 m.dgvBusqueda.Rows(0).Selected = True
                                 Programa.Clic(m, "btnAceptar")
                             End Sub
        Programa.Clic(o, "btnImportarOperador")
        Assert.Empty(Programa.Mensajes)
        ' The operator's RFC and name come from the accepted row, read by the column names that
        ' the search returns.
        Assert.Equal("PEGJ800101AB1", o.txtRfcOperador.Text)
        Assert.Equal("JUAN", o.txtNombreOperador.Text)
        abc.Close()
    End Sub

    ''' <summary>
    ''' Catálogos, Marcas: the "applies to" flags come back as bit (Boolean), so the grid's check
    ''' boxes show what the database holds (LINCOLN: artículos and maquinaria; CATERPILLAR: only
    ''' maquinaria).
    ''' </summary>
    <Fact>
    Public Sub ElGridDeMarcasMarcaLasCasillasQueLaBaseTiene()
        Dim f = CType(Programa.AbreDesdeMenu("Catálogos", "Marcas"), FrmMarcas)
        Programa.Responde()
        ' CmdRefrescar loads the grid from the database. Rows are then found by brand name.
        Programa.Clic(f, "CmdRefrescar")
        ' Renglon returns the row whose ColMarca text equals the brand. First throws if the brand
        ' is not listed.
        Dim Renglon = Function(Marca As String) f.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColMarca").Value) = Marca)
        ' The cells are compared with the Boolean True and False, so values held as text or
        ' numbers would fail. The check boxes show the cell values.
        Assert.Equal(True, Renglon("LINCOLN").Cells("col_Articulos").Value)
        Assert.Equal(True, Renglon("LINCOLN").Cells("ColMaquinaria").Value)
        Assert.Equal(False, Renglon("CATERPILLAR").Cells("col_Articulos").Value)
        Assert.Equal(True, Renglon("CATERPILLAR").Cells("ColMaquinaria").Value)
        f.Close()
    End Sub

End Class
