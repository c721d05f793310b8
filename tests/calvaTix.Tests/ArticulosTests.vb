Imports System.Reflection

''' <summary>
''' Articles and catalogues (issue 5): one test a job through the forms' own code as the menu
''' opens them, then the error paths the jobs rest on.
''' </summary>
Public Class ArticulosTests

    ''' <summary>Message boxes (and the supervisor's question) shown while Accion runs, answered Yes/OK.</summary>
    Private Shared Function ConMensajes(ByVal Accion As Action) As List(Of String)
        Dim Textos As New List(Of String)
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If f.GetType.Name.Contains("MessageBox") Then
                                       Textos.Add(f.Text & ": " & String.Join(" ", Todos(f).OfType(Of Label).Select(Function(l) l.Text)))
                                       Dim b = Todos(f).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes OrElse x.DialogResult = DialogResult.OK)
                                       If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Accion()
        Finally
            T.Stop()
        End Try
        Return Textos
    End Function

    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal Nombre As String) As T
        Return CType(f.Controls.Find(Nombre, True).First, T)
    End Function

    Private Shared Sub Clic(ByVal f As Form, ByVal Boton As String)
        Dim b = Ctl(Of Button)(f, Boton)
        Assert.True(b.Enabled, Boton & " is disabled")
        b.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Campo(ByVal f As Form, ByVal Nombre As String) As Object
        Return f.GetType.GetField(Nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    <Fact>
    Public Sub UnaMarcaNuevaSeGuardaYSeLista()
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Marcas")
        Clic(f, "cmdNuevo")
        Ctl(Of TextBox)(f, "TxtTipoMaquinaria").Text = "ACME PRUEBA"
        Ctl(Of CheckBox)(f, "chkArticulos").Checked = True
        Dim m = ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Contains(m, Function(x) x.Contains("Inserto Correctamente"))
        Assert.Equal(1, CInt(Programa.Valor("SELECT COUNT(*) FROM Marcas WHERE Marca = @p0 AND Ver_Articulos = 1 AND Id_Usuario = 1", "ACME PRUEBA")))
        Dim Grid = Ctl(Of DataGridView)(f, "Grid")
        Assert.Contains(Grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(1).Value) = "ACME PRUEBA")
        f.Close()
    End Sub

    <Fact>
    Public Sub UnaFamiliaNuevaTomaLaClaveDivisionDeptoCodigo()
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Familias")
        Clic(f, "cmdNuevo")
        Ctl(Of ComboBox)(f, "CmbDivision").SelectedValue = "02"
        Ctl(Of ComboBox)(f, "CmbDepartamento").SelectedValue = "02"
        Ctl(Of TextBox)(f, "TxtFamilia").Text = "77"
        Ctl(Of TextBox)(f, "TxtDescripcion").Text = "ALAMBRES"
        Ctl(Of TextBox)(f, "Txtc_ClaveProdServ").Text = "23271700"
        Dim m = ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Contains(m, Function(x) x.Contains("Inserto Correctamente"))
        Assert.Equal("ALAMBRES", CStr(Programa.Valor("SELECT Nombre FROM alm.Familias WHERE Familia = @p0", "02-02-77")))
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSeDaDeAltaSeModificaYSeDaDeBaja()
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos")
        Clic(f, "cmdNuevo")
        Dim Codigo = Ctl(Of TextBox)(f, "TxtArticulo").Text
        Ctl(Of TextBox)(f, "TxtNombreArticulo").Text = "FILTRO HIDRAULICO PRUEBA"
        Ctl(Of ComboBox)(f, "CmbDivision").SelectedValue = "01"
        Ctl(Of ComboBox)(f, "CmbDepartamento").SelectedValue = "01"
        CargaFamilias(Ctl(Of ComboBox)(f, "CmbFamilia"), "01", "01", False)
        Ctl(Of ComboBox)(f, "CmbFamilia").SelectedValue = "01-01-01"
        Ctl(Of ComboBox)(f, "CmbMarca").SelectedIndex = 0
        Ctl(Of ComboBox)(f, "CmbUnidadVta").SelectedValue = "H87"
        Ctl(Of ComboBox)(f, "CmbUnidadCompra").Text = "PIEZA"
        Ctl(Of ComboBox)(f, "CmbUnidadBase").Text = "PIEZA"
        Ctl(Of TextBox)(f, "txtPesoUVta").Text = "1.5"
        Dim m = ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Contains(m, Function(x) x.Contains("Se Registro Correctamente"))
        ' The SAT key comes from the family; the rates from the VAT boxes (16 and 8).
        Assert.Equal("40161500", CStr(Programa.Valor("SELECT c_ClaveProdServ FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Assert.Equal(0.16D, CDec(Programa.Valor("SELECT c_TasaoCuota FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Dim Grid = Ctl(Of DataGridView)(f, "Grid")
        Dim Fila = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColArticulo").Value) = Codigo)

        ' Modify: the frontier VAT is saved from its own box, the user id is the user's.
        Grid.CurrentCell = Fila.Cells("ColArticulo")
        Clic(f, "cmdModificar")
        Ctl(Of NumericUpDown)(f, "cmbIvaFron").Value = 0
        m = ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Contains(m, Function(x) x.Contains("Se Modifico Correctamente"))
        Assert.Equal(16D, CDec(Programa.Valor("SELECT Iva FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Assert.Equal(0D, CDec(Programa.Valor("SELECT IvaFron FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        Assert.Equal("ADMIN", CStr(Programa.Valor("SELECT Id_Usuario FROM alm.Articulos WHERE Articulo = @p0", Codigo)))

        ' Delete: soft, the status turns INACTIVO.
        Fila = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColArticulo").Value) = Codigo)
        Grid.CurrentCell = Fila.Cells("ColArticulo")
        Clic(f, "cmdEliminar")
        ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Equal("INACTIVO", CStr(Programa.Valor("SELECT Estatus FROM alm.Articulos WHERE Articulo = @p0", Codigo)))
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloConVentasNoSeDaDeBaja()
        Programa.Valor("INSERT INTO FacturasDet (Movimiento, Articulo, Cantidad) VALUES ('F-1', @p0, 1)", "000002")
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos")
        Clic(f, "CmdRefrescar")
        Dim Grid = Ctl(Of DataGridView)(f, "Grid")
        Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ColArticulo").Value) = "000002").Cells("ColArticulo")
        Dim m = ConMensajes(Sub() Clic(f, "cmdEliminar"))
        Assert.Contains(m, Function(x) x.Contains("Movimientos de Ventas"))
        Assert.Equal("ACTIVO", CStr(Programa.Valor("SELECT Estatus FROM alm.Articulos WHERE Articulo = @p0", "000002")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElReporteDeArticulosLlevaLasFilasDelFiltro()
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos")
        Ctl(Of TextBox)(f, "txtFiltro").Text = "ELECTRODO"
        ConMensajes(Sub() Clic(f, "CmdReporte"))
        Dim Dt = CType(Campo(f, "DtArticulos"), DataTable)
        Assert.Equal(1, Dt.Rows.Count)
        Assert.Equal("000002", Dt.Rows(0)("Articulo"))
        For Each r As FrmReporte In Application.OpenForms.OfType(Of FrmReporte).ToList : r.Close() : Next
        f.Close()
    End Sub

    <Fact>
    Public Sub UnArticuloSinInventarioTomaElCodigoTAC()
        Dim f = Programa.AbreDesdeMenu("Catálogos", "Articulos sin Inventario")
        Clic(f, "cmdNuevo")
        Dim Codigo = Ctl(Of TextBox)(f, "TxtArticulo").Text
        Assert.Equal("TAC000002", Codigo)
        Ctl(Of TextBox)(f, "TxtNombreArticulo").Text = "ESCOBILLA PRUEBA"
        Ctl(Of ComboBox)(f, "CmbDivision").SelectedValue = "01"
        Ctl(Of ComboBox)(f, "CmbDepartamento").SelectedValue = "01"
        CargaFamilias(Ctl(Of ComboBox)(f, "CmbFamilia"), "01", "01", False)
        Ctl(Of ComboBox)(f, "CmbFamilia").SelectedValue = "01-01-01"
        Ctl(Of ComboBox)(f, "CmbUnidadUso").SelectedValue = "H87"
        ConMensajes(Sub() Clic(f, "CmdAceptar"))
        Assert.Equal("ESCOBILLA PRUEBA", CStr(Programa.Valor("SELECT Nombre FROM ArticulosSinInv WHERE Articulo = @p0 AND Id_Empresa = 'EAGLE'", Codigo)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ElSelectorDeArticulosDevuelveElElegido()
        Programa.Principal()
        Dim f As New frmSelArticulo
        f.Show()
        Ctl(Of TextBox)(f, "txtFiltro").Text = "ELECTRODO"
        Clic(f, "cmdRefrescar")
        Dim Grid = Ctl(Of DataGridView)(f, "Grid")
        Grid.CurrentCell = Grid.Rows(0).Cells("ColArticulo")
        Grid.GetType.GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Grid, {New DataGridViewCellEventArgs(Grid.CurrentCell.ColumnIndex, 0)})
        Assert.Equal("000002", NetVariables.Glb_Articulo)
        f.Close()
    End Sub

End Class
