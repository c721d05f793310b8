''' <summary>
''' Carta Porte: a waybill made through the forms as the program joins them (menu Carta Porte,
''' Nuevo, the editor's tabs), finished, exported, taken to stamping and its stamp cancelled; and
''' the refusals of a missing required field and of finishing an incomplete waybill.
''' </summary>
Public Class CartaPorteTests

    ''' <summary>
    ''' Walks depth first: each child is followed by all its descendants, e.g. a panel holding a
    ''' combo gives the panel, then the combo; used to find the save dialog's file name box.
    ''' </summary>
    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    Private Shared Function AbreListado() As frmAbcCartaPorte
        ' Prepared before the menu opens the list, as each Carta Porte test does at its start.
        CfdiTests.PreparaCfdi()
        Return CType(Programa.AbreDesdeMenu("Carta Porte", "Carta Porte"), frmAbcCartaPorte)
    End Function

    Private Shared Function EditorDe(ByVal abc As frmAbcCartaPorte) As frmPrincipalCartaPorte
        ' The editor lives as a child form inside TabCreacion; Single fails if none or more than
        ' one is there.
        Return abc.TabCreacion.Controls.OfType(Of frmPrincipalCartaPorte).Single()
    End Function

    Private Shared Function Pestana(Of T As Form)(ByVal editor As frmPrincipalCartaPorte) As T
        ' Pending window messages are handled first, so a tab opened by the click just before is
        ' in pnlForma when it is looked up.
        Application.DoEvents()
        Return editor.pnlForma.Controls.OfType(Of T).Single()
    End Function

    ''' <summary>Fills a location tab: a company (moral person), the hour and km, the SAT address cascade.</summary>
    Private Shared Sub LlenaUbicacion(ByVal u As frmUbicacion, ByVal estado As String, ByVal cp As String, ByVal hora As String, ByVal km As Integer)
        ' Custom data, and a moral person, so the RFC, name and tax regime typed below are used.
        u.rbPersonalizado.Checked = True
        u.rbPersonaMoral.Checked = True
        u.txtRfc.Text = "EEQ010101AB1"
        u.txtNombre.Text = "EAGLE EQUIPOS"
        u.txtRegimenFiscal.Text = "601"
        u.txtCPDomicilioFiscal.Text = "64000"
        u.dtFechaLlegadaSalida.Value = Date.Today
        u.txtHoraLlegadaSalida.Text = hora
        ' A km of 0 leaves the box untouched: the origin passes 0, the destination 85.
        If km > 0 Then u.nupKmRecorridos.Value = km
        ' Set in cascade order, country, state, postal code, since each is picked within the one
        ' before it.
        u.cbPais.SelectedValue = "MEX"
        u.cbEstado.SelectedValue = estado
        u.cbCodigoPostal.SelectedValue = cp
        u.txtCalle.Text = "Av. Industria"
        u.txtNoExt.Text = "100"
    End Sub

    ''' <summary>
    ''' One goods line typed on the goods tab (not from the catalogue), its product key picked in the
    ''' SAT catalogue search (Enter in the key's box), saved with the tab's button.
    ''' </summary>
    Private Shared Sub AgregaMercancia(ByVal m As frmMercancia, ByVal descripcion As String, ByVal peso As String)
        Ctl(Of Button)(m, "btnNuevo").PerformClick()
        m.rbArticuloNoEnCatalogo.Checked = True
        m.txtArticulo.Text = descripcion
        ' Set before the Enter key that opens the SAT search, then cleared after it, so only that
        ' search is answered.
        AlMostrar = Sub(d)
                        Dim busqueda = CType(d, frmModalBusquedaCartaPorte)
                        busqueda.txtSugerencia.Text = "24101500"
                        busqueda.btnBuscar.PerformClick()
                        busqueda.btnAceptar.PerformClick()
                    End Sub
        ' ChrW(13) is Enter; pressing it in the key's box is what opens the search.
        Dispara(m.txtClaveProdServ, "KeyPress", New KeyPressEventArgs(ChrW(13)))
        AlMostrar = Nothing
        ' The key picked in the search must come back into the goods tab's box.
        Assert.Equal("24101500", m.txtClaveProdServ.Text)
        m.txtCantidad.Text = "1"
        m.txtClaveUnidad.Text = "H87"
        m.txtPeso.Text = peso
        m.txtValor.Text = "10000"
        Ctl(Of Button)(m, "btnGuardar").PerformClick()
    End Sub

    <Fact>
    Public Sub CreaTerminaYExportaUnaCartaPorteYLlegaAlTimbrado()
        Dim abc = AbreListado()
        Responde()
        Ctl(Of Button)(abc, "cmdNuevo").PerformClick()
        Dim editor = EditorDe(abc)
        LlenaUbicacion(Pestana(Of frmUbicacion)(editor), "NLE", "64000", "08:00", 0)
        editor.btnGuardar.PerformClick()
        ' The newest key is taken as this run's waybill; a waybill saved elsewhere between these
        ' steps would be taken instead.
        Dim llave = CStr(Programa.Valor("SELECT max(LlaveGeneradaCartaPorte) FROM ccp.trasladoCartaPorteTab"))
        ' Failure messages carry all the messages shown, joined, to tell why the save did not
        ' happen.
        Assert.True(CBool(Programa.Valor("SELECT count(*) > 0 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = @p0 AND EsOrigen", llave)), String.Join(" | ", Mensajes))

        editor.btnDestino.PerformClick()
        LlenaUbicacion(Pestana(Of frmUbicacion)(editor), "COA", "25000", "12:00", 85)
        editor.btnGuardar.PerformClick()
        Assert.True(CBool(Programa.Valor("SELECT count(*) > 0 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = @p0 AND EsDestinoFinal", llave)), String.Join(" | ", Mensajes))

        editor.btnCarga.PerformClick()
        Dim carga = Pestana(Of frmMercancia)(editor)
        AgregaMercancia(carga, "Montacargas eléctrico", "1500")
        AgregaMercancia(carga, "Refacciones de montacargas", "35")
        Assert.True(2 = CInt(Programa.Valor("SELECT count(*) FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))
        Assert.Equal(2, carga.dgvMercanciasMovimiento.Rows.Count)
        ' Each line keeps the unit of its dimensions, the panel's centimetres.
        Assert.True(CBool(Programa.Valor("SELECT bool_and(EsCentimetros AND NOT EsPulgadas) FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))

        ' Transport: the truck from the vehicle catalogue, its permit, insurance and weight.
        editor.btnTransporte.PerformClick()
        Dim transporte = Pestana(Of frmTransporte)(editor)
        ' The first vehicle in the catalogue is used; the plate typed below is what is checked.
        transporte.cbVehiculo.SelectedIndex = 0
        transporte.cbTipoPermiso.SelectedValue = "TPAF01"
        transporte.txtNumPermiso.Text = "SCT-778899"
        transporte.cbConfigVehicular.SelectedValue = "C2"
        transporte.txtPlaca.Text = "NLA1234"
        transporte.txtAnio.Text = "2020"
        transporte.txtAseguradora.Text = "Seguros Monterrey"
        transporte.txtPoliza.Text = "POL-778899"
        transporte.txtPrima.Text = "1500"
        transporte.txtPeso.Text = "12"
        editor.btnGuardar.PerformClick()
        Assert.True("NLA1234" = CStr(Programa.Valor("SELECT PlacaVM FROM ccp.Transporte WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))

        ' Driver: a Mexican operator with licence and address.
        editor.btnOperador.PerformClick()
        Dim op = Pestana(Of frmOperador)(editor)
        op.rbOperadorMexicano.Checked = True
        op.cbTipoFiguraOperador.SelectedValue = "01;0"
        op.txtRfcOperador.Text = "PEGJ800101AB1"
        op.txtNombreOperador.Text = "JUAN"
        op.txtApPaternoOperador.Text = "PEREZ"
        op.txtApMaternoOperador.Text = "GARCIA"
        op.txtNumLicenciaOperador.Text = "LFD0012345"
        op.cbPaisOperador.SelectedValue = "MEX"
        op.cbEstadoOperador.SelectedValue = "NLE"
        op.cbMunicipioOperador.SelectedValue = "039"
        op.cbLocalidadOperador.SelectedValue = "07"
        op.cbCP.SelectedValue = "64000"
        op.cbColoniaOperador.SelectedValue = "0001"
        op.txtCalleOperador.Text = "Av. Industria"
        op.txtNoExtOperador.Text = "100"
        editor.btnGuardar.PerformClick()
        Assert.True("PEGJ800101AB1" = CStr(Programa.Valor("SELECT Rfc FROM ccp.Operador WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))

        ' Finish, export and stamp.
        editor.btnFinalizar.PerformClick()
        Assert.True("TERMINADA" = CStr(Programa.Valor("SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))

        ' Export: the save dialog gets the JSON's path.
        Dim json = IO.Path.Combine(IO.Path.GetTempPath(), llave & ".json")
        If IO.File.Exists(json) Then IO.File.Delete(json)
        AlMostrar = Sub(d)
                        ' The first editable drop-down combo in the dialog is its file name box;
                        ' the path is typed there and the dialog's accept button pressed.
                        Todos(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = json
                        CType(d.AcceptButton, Button).PerformClick()
                    End Sub
        editor.btnExportar.PerformClick()
        AlMostrar = Nothing
        Assert.True(IO.File.Exists(json), String.Join(" | ", Mensajes))
        Dim exportado = Newtonsoft.Json.Linq.JObject.Parse(IO.File.ReadAllText(json))
        Assert.Equal(llave, exportado("LlaveGeneradaCartaPorte").ToString)

        ' Back on the list, stamping the waybill seals it, which stops at Chilkat's licence check.
        editor.btnSalir.PerformClick()
        ' Refreshed so the list holds the waybill just finished.
        Ctl(Of Button)(abc, "btnRefrescar").PerformClick()
        Dim fila = abc.dgvCartasPorte.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColLlaveGenerada").Value) = llave)
        fila.Selected = True
        Responde()
        Ctl(Of Button)(abc, "btnTimbrar").PerformClick()
        ' Stamping stops at the library's unlock check, reported in a message.
        Assert.True(Mensajes.Any(Function(d) d.Contains("Unlock code is not valid")), String.Join(" | ", Mensajes))
        Dim ruta = IO.Path.Combine(NetVariables.Glb_URL_COMPROBANTES, "V4", "EAGLE", "complementos", llave & ".xml")
        ' Even so the complement XML has already been written under the company's folder,
        ' containing the Carta Porte 2.0 element.
        Assert.Contains("cartaporte20:CartaPorte", IO.File.ReadAllText(ruta))
        ' The status stays TERMINADA, not stamped.
        Assert.Equal("TERMINADA", Programa.Valor("SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave))
        ' Cancelar Timbre refuses a waybill that is not stamped.
        Responde()
        ' Before any stamp is stored, Cancelar Timbre refuses with a message.
        Ctl(Of Button)(abc, "btnCancelaTimbre").PerformClick()
        Assert.True(Mensajes.Any(Function(d) d.Contains("no ha sido timbrado")), String.Join(" | ", Mensajes))

        ' Sealed by the test, the waybill's XML is stamped, its stamp stored, and its PDF shown.
        CfdiTests.SellaConCsdDePrueba(ruta)
        Dim tfd As String = ""
        ' The False argument and path go straight to the stamping call; its result must contain
        ' the TimbreFiscalDigital node.
        tfd = CfdiTimbrar.TimbrarXmlv40(False, ruta)
        Assert.Contains("TimbreFiscalDigital", tfd)
        Dim msg As String = ""
        ' The controller reports any failure in msg, used as the assert's message.
        Assert.True(New CreacionCartaPorte.OperacionesController().GuardaTimbreFiscal(llave, IO.File.ReadAllText(ruta), tfd, msg), msg)
        Ctl(Of Button)(abc, "btnRefrescar").PerformClick()
        fila = abc.dgvCartasPorte.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColLlaveGenerada").Value) = llave)
        ' After a refresh the stamp column holds a UUID: 36 upper-case hex digits and hyphens.
        Assert.Matches("^[0-9A-F-]{36}$", CStr(fila.Cells("ColTimbre").Value))
        fila.Selected = True
        Ctl(Of Button)(abc, "CmdPdf").PerformClick()
        ' The PDF button opens a report form; the newest open one is taken.
        Dim reporte = Application.OpenForms.OfType(Of FrmReporte).Last()
        Dim datos = CType(reporte.Visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim complemento = CType(datos.Database.Tables("dtDatosComplementoTraslado").DataSource, DataTable)
        ' The report's complement table carries the same UUID as the list, and version 2.0.
        Assert.Equal(CStr(fila.Cells("ColTimbre").Value), complemento.Rows(0)("uuid"))
        Assert.Equal("2.0", complemento.Rows(0)("versionComplemento"))
        ' Both goods lines saved above appear in the report.
        Assert.Equal(2, CType(datos.Database.Tables("dtMercancia").DataSource, DataTable).Rows.Count)
        reporte.Close()

        ' Cancelar Timbre, confirmed: the PAC cancels the stamp, its acuse is stored and the list shows
        ' the waybill cancelled.
        fila.Selected = True
        ' Yes confirms the cancellation question.
        Responde("Yes")
        Ctl(Of Button)(abc, "btnCancelaTimbre").PerformClick()
        Assert.True(Mensajes.Any(Function(d) d.Contains("cancelado Satisfactoriamente")), String.Join(" | ", Mensajes))
        ' The cancellation is recorded in CFDI_Info under the waybill's key.
        Assert.Equal("Cancelado", Programa.Valor("SELECT Estado FROM CFDI_Info WHERE Cve_Documento = @p0", llave))
        ' The row is looked up again with no refresh clicked, so the list must show CANCELADA
        ' after the cancellation itself.
        fila = abc.dgvCartasPorte.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColLlaveGenerada").Value) = llave)
        Assert.Equal("CANCELADA", fila.Cells("ColEstatus").Value)
        abc.Close()
    End Sub

    <Fact>
    Public Sub UnCampoObligatorioFaltanteSeRechazaConElMensajeDelParametro()
        Dim abc = AbreListado()
        Ctl(Of Button)(abc, "cmdNuevo").PerformClick()
        Dim editor = EditorDe(abc)
        Dim origen = Pestana(Of frmUbicacion)(editor)
        LlenaUbicacion(origen, "NLE", "64000", "08:00", 0)
        ' Two faults at once, a blank street and a bad RFC, to check both messages come from one
        ' save.
        origen.txtCalle.Text = ""
        origen.txtRfc.Text = "RFC-MALO"
        Dim antes = CInt(Programa.Valor("SELECT count(*) FROM ccp.trasladoCartaPorteTab"))
        Responde()
        editor.btnGuardar.PerformClick()
        Dim texto = String.Join(" | ", Mensajes)
        Assert.Contains("Ingrese la calle", texto)
        Assert.Contains("Ingrese un RFC válido", texto)
        ' An unchanged count means the refused save wrote no waybill row.
        Assert.Equal(antes, CInt(Programa.Valor("SELECT count(*) FROM ccp.trasladoCartaPorteTab")))
        editor.btnSalir.PerformClick()
        abc.Close()
    End Sub

    <Fact>
    Public Sub UnaCartaPorteIncompletaNoSeTermina()
        Dim abc = AbreListado()
        Ctl(Of Button)(abc, "cmdNuevo").PerformClick()
        Dim editor = EditorDe(abc)
        LlenaUbicacion(Pestana(Of frmUbicacion)(editor), "NLE", "64000", "08:00", 0)
        editor.btnGuardar.PerformClick()
        Dim llave = CStr(Programa.Valor("SELECT max(LlaveGeneradaCartaPorte) FROM ccp.trasladoCartaPorteTab"))
        Responde()
        editor.btnFinalizar.PerformClick()
        ' The message names every missing part in this order.
        Assert.True(Mensajes.Any(Function(d) d.Contains("Falta capturar: destino, mercancías, transporte, operador")), String.Join(" | ", Mensajes))
        ' The waybill stays in CAPTURA.
        Assert.Equal("CAPTURA", Programa.Valor("SELECT Estatus FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave))
        editor.btnSalir.PerformClick()
        abc.Close()
    End Sub

    <Fact>
    Public Sub IncorporaMercanciasDeUnMovimientoDeInventario()
        CfdiTests.PreparaCfdi()
        ' Drops the first eight digits of the ticks, keeping the fast-changing tail, so each run
        ' has its own movement.
        Dim mov = "TX" & DateTime.Now.Ticks.ToString.Substring(8)
        ' A transfer header between two branches, then two lines of 3 and 1 units.
        Programa.Valor("INSERT INTO movtosinvent (Movimiento, Id_Empresa, Id_Sucursal, Id_Sucursal1, Tipo, Folio, Estatus) VALUES (@p0, 'EAGLE', 'MATRIZ', 'SALTILLO', 'TRAENV', '77', 'ACTUALIZAD')", mov)
        Programa.Valor("INSERT INTO movtosinventdet (Movimiento, Renglon, Id_Empresa, Articulo, Cantidad) VALUES (@p0, 1, 'EAGLE', 'MC-01', 3), (@p0, 2, 'EAGLE', 'MC-02', 1)", mov)
        ' Creates a waybill with its origin directly in the database and returns its key, without
        ' the forms.
        Dim llave = CStr(Programa.Valor("SELECT parcadllavecartaporte FROM ccp.UbicacionGuarda(parcadusuario => 'ADMIN', parcadempresaentorno => 'EAGLE', parbitesorigen => true)"))
        ' The controller is built from the waybill's traslado key and its own key.
        Dim controlador As New CreacionCartaPorte.CartaPorteController(CStr(Programa.Valor("SELECT LlaveGeneradaTraslado FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave)), llave)

        Dim dlg As New frmIncorporarMercanciasMovimientos(controlador)
        Dim elegidos As List(Of String) = Nothing
        ' The dialog hands the chosen movements to this handler when the selection is finished.
        AddHandler dlg.FinalizarSeleccion, Sub(ByRef movtos As List(Of String)) elegidos = movtos
        dlg.Show()
        dlg.cbTipoMovimiento.SelectedValue = "TRAENV"
        dlg.txtFolio.Text = "77"
        Ctl(Of Button)(dlg, "btnBuscar").PerformClick()
        Dim tabla = CType(dlg.gridMovimientos.DataSource, DataTable)
        Dim fila = tabla.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Movimiento")) = mov)
        ' Ticking Incorporar in the grid's table is what marks the movement for import.
        fila("Incorporar") = True
        Ctl(Of Button)(dlg, "btnAceptar").PerformClick()
        ' Each chosen movement is returned as the movement and its type joined by a semicolon.
        Assert.Equal({mov & ";TRAENV"}, elegidos)

        Dim msg As String = ""
        Assert.True(controlador.MovimientosRealizarImportacion(elegidos, msg), msg)
        Dim lineas = controlador.MercanciasMovimiento()
        Assert.Equal(2, lineas.Rows.Count)
        ' The first line is expected to carry the 3 units of the first detail line.
        Assert.Equal(3D, CDec(lineas.Rows(0)("Cantidad")))
    End Sub

    ''' <summary>A goods line picked from the article catalogue is saved with its company and description.</summary>
    <Fact>
    Public Sub UnArticuloDelCatalogoSeGuardaConSuEmpresaYDescripcion()
        CfdiTests.PreparaCfdi()
        ' ON CONFLICT DO NOTHING lets the catalogue row be added on every run without failing on
        ' the second.
        Programa.Valor("INSERT INTO ccp.CatalogoSat VALUES (2, '26121600', 'Cables') ON CONFLICT DO NOTHING")
        ' A waybill made directly in the database, as in the movements test above.
        Dim llave = CStr(Programa.Valor("SELECT parcadllavecartaporte FROM ccp.UbicacionGuarda(parcadusuario => 'ADMIN', parcadempresaentorno => 'EAGLE', parbitesorigen => true)"))
        Dim m As New frmMercancia(New CreacionCartaPorte.CartaPorteController(CStr(Programa.Valor("SELECT LlaveGeneradaTraslado FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave)), llave))
        m.Show()
        Ctl(Of Button)(m, "btnNuevo").PerformClick()
        m.rbArticuloCatalogo.Checked = True
        Responde()
        AlMostrar = Sub(d)
                        Dim busqueda = CType(d, frmModalBusquedaCartaPorte)
                        busqueda.cbFiltro1.SelectedValue = "EAGLE"
                        busqueda.txtSugerencia.Text = "CABLE"
                        busqueda.btnBuscar.PerformClick()
                        busqueda.btnAceptar.PerformClick()
                    End Sub
        ' The search filters by company and the word CABLE; the accepted result fills the goods
        ' line.
        Ctl(Of Button)(m, "btnBuscarCatalogo").PerformClick()
        AlMostrar = Nothing
        m.txtCantidad.Text = "1"
        m.txtPeso.Text = "2"
        m.txtValor.Text = "100"
        Ctl(Of Button)(m, "btnGuardar").PerformClick()
        ' Company and internal description are joined with || into one value, so one comparison
        ' checks both.
        Assert.True("EAGLE|CABLE 10M" = CStr(Programa.Valor("SELECT IdEmpresa || '|' || DescripcionInterna FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", Mensajes))
        m.Close()
    End Sub

    ''' <summary>A hazardous goods line, loaded again, carries its material's description from the SAT catalogue.</summary>
    <Fact>
    Public Sub UnaMercanciaPeligrosaCargadaTraeLaDescripcionDeSuMaterial()
        CfdiTests.PreparaCfdi()
        Dim llave = CStr(Programa.Valor("SELECT parcadllavecartaporte FROM ccp.UbicacionGuarda(parcadusuario => 'ADMIN', parcadempresaentorno => 'EAGLE', parbitesorigen => true)"))
        Dim controlador As New CreacionCartaPorte.CartaPorteController(CStr(Programa.Valor("SELECT LlaveGeneradaTraslado FROM ccp.trasladoCartaPorteTab WHERE LlaveGeneradaCartaPorte = @p0", llave)), llave)
        ' The goods line is built and saved through the controller alone, with no form.
        Dim m = controlador.MercanciaNueva()
        m.ClaveProdServ = "24101500" : m.DescripcionArticulo = "Amoniaco" : m.Cantidad = 1 : m.ClaveUnidad = "H87" : m.Peso = 10 : m.Valor = 100
        m.MaterialPeligroso = True : m.CveMaterialPeligroso = "1005" : m.CveEmbalaje = "4G"
        Dim msg As String = ""
        Assert.True(controlador.MercanciaGuarda(m, msg), msg)
        Dim id = CLng(Programa.Valor("SELECT IdInterno FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = @p0", llave))
        ' Loaded again by its internal id, the line brings its material's description as expected
        ' here.
        Assert.Equal("Amoniaco anhidro", controlador.MercanciaDetalle(id).DescMaterialPeligroso)
    End Sub

End Class
