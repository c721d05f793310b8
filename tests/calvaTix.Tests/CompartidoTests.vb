Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The shared pieces (issue 4) as their callers use them: each test does what a caller form
''' does, on the rows the shared seed (db/01_shared.sql) puts in.
''' </summary>
Public Class CompartidoTests

    <Fact>
    Public Sub ElSelectorDeProveedorDevuelveElElegidoYSuNombreYEstatus()
        Programa.Principal()
        ' As frmRececpionPedidos.6 BtnBuscarProveedor_Click: the picker, then TraeProveedor.
        Dim f = Global.calvaTix.My.MyProject.Forms.frmSelProveedor
        Programa.Responde()
        Programa.AlMostrar = Sub(d)
                                 Programa.AlMostrar = Nothing
                                 f.txtFiltro.Text = "Aceros"
                                 f.Grid.CurrentCell = f.Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Proveedor").Value) = "100").Cells(0)
                                 Programa.Clic(f, "cmdAceptar")
                             End Sub
        f.ShowDialog()
        Assert.Empty(Programa.Mensajes)
        Assert.Equal("100", Glb_Proveedor)
        Assert.Equal("Aceros del Norte SA de CV", TraeProveedor(Glb_Proveedor, "", "PROVEEDOR"))
        Assert.Equal("NORMAL", Glb_EstatusProveedor)
    End Sub

    <Fact>
    Public Sub ElVisorMuestraElReporteSusFormulasYSusRenglones()
        Programa.Principal()
        ' As frmRececpionPedidos.6 prints a receipt: load, formulas, the lines, the viewer.
        Dim Reporte As New ReportDocument
        NombreReporteCrystal = "rptRecPed_.rpt"
        Reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
        Reporte.DataDefinition.FormulaFields("NomEmpresa").Text = "'" & GLb_NombreEmpresa & "'"
        Dim Dt As New DataTable("RptMovtosAlmacen")
        Using cmd As New SqlCommand("SELECT D.Pedido AS Movimiento, D.Articulo, A.Nombre AS Descripcion, D.Pedida, D.CostoNeto AS Costo " &
                                    "FROM PedidosDet D INNER JOIN alm.Articulos A ON A.Articulo = D.Articulo WHERE D.Pedido = 'OC-1'", Conexiones.Glb_cnnServer)
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Reporte.SetDataSource(Dt)
        Dim frm As New FrmReporte
        frm.Visor.ReportSource = Reporte
        frm.Show()
        Application.DoEvents()
        Assert.Contains("rptRecPed_.rpt", frm.Visor.LblReporte.Text)
        Assert.Contains("NomEmpresa = 'Eagle Equipos SA de CV'", frm.Visor.TxtFormulas.Text)
        Dim Grid = CType(frm.Visor.Tabs.TabPages(0).Controls(0), DataGridView)
        Assert.Equal(1, Grid.Rows.Count)
        Assert.Equal("FILTRO DE ACEITE 15W", Grid.Rows(0).Cells("Descripcion").Value)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ExportaAExcelEscribeLosValoresDelGrid()
        Programa.Principal()
        Dim Dt As New DataTable
        Using cmd As New SqlCommand("SELECT Proveedor, Nombre, Estatus FROM Proveedores WHERE Proveedor IN ('100', '200') ORDER BY Proveedor", Conexiones.Glb_cnnServer)
            Using dr = cmd.ExecuteReader()
                Dt.Load(dr)
            End Using
        End Using
        Dim frm As New Form
        Dim Grid As New DataGridView With {.Dock = DockStyle.Fill}
        frm.Controls.Add(Grid)
        frm.Show()
        Grid.DataSource = Dt
        Grid.Columns("Estatus").HeaderText = "Estatus del proveedor"
        Application.DoEvents()
        Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), "calvatix_exporta.xlsx")
        If IO.File.Exists(Archivo) Then IO.File.Delete(Archivo)
        Exporta_a_Excel(Grid, Archivo)
        frm.Close()
        Using Paquete As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(Archivo))
            Dim Hoja = Paquete.Workbook.Worksheets(1)
            Assert.Equal("Estatus del proveedor", Hoja.Cells(1, 3).Text)
            Assert.Equal("100", Hoja.Cells(2, 1).Text)
            Assert.Equal("Aceros del Norte SA de CV", Hoja.Cells(2, 2).Text)
            Assert.Equal("SUSPENDIDO", Hoja.Cells(3, 3).Text)
            Assert.Equal(3, Hoja.Dimension.End.Row)
        End Using
    End Sub

End Class
