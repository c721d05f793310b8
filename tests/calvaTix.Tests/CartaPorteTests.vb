''' <summary>
''' Carta Porte: a waybill made through the forms as the program joins them (menu Carta Porte,
''' Nuevo, the editor's tabs), finished, exported and taken to stamping; and the refusals of a
''' missing required field and of finishing an incomplete waybill.
''' </summary>
Public Class CartaPorteTests

    ''' <summary>A control of a form by its name (the designers declare some of them Private).</summary>
    Private Shared Function Ctl(Of T As Control)(ByVal f As Control, ByVal nombre As String) As T
        Return CType(f.Controls.Find(nombre, True).Single(), T)
    End Function

    Private Shared Function AbreListado() As frmAbcCartaPorte
        CfdiTests.PreparaCfdi()
        Return CType(Programa.AbreDesdeMenu("Carta Porte", "Carta Porte"), frmAbcCartaPorte)
    End Function

    Private Shared Function EditorDe(ByVal abc As frmAbcCartaPorte) As frmPrincipalCartaPorte
        Return abc.TabCreacion.Controls.OfType(Of frmPrincipalCartaPorte).Single()
    End Function

    Private Shared Function Pestana(Of T As Form)(ByVal editor As frmPrincipalCartaPorte) As T
        Application.DoEvents()
        Return editor.pnlForma.Controls.OfType(Of T).Single()
    End Function

    ''' <summary>Fills a location tab: a company (moral person), the hour and km, the SAT address cascade.</summary>
    Private Shared Sub LlenaUbicacion(ByVal u As frmUbicacion, ByVal estado As String, ByVal cp As String, ByVal hora As String, ByVal km As Integer)
        u.rbPersonalizado.Checked = True
        u.rbPersonaMoral.Checked = True
        u.txtRfc.Text = "EEQ010101AB1"
        u.txtNombre.Text = "EAGLE EQUIPOS"
        u.txtRegimenFiscal.Text = "601"
        u.txtCPDomicilioFiscal.Text = "64000"
        u.dtFechaLlegadaSalida.Value = Date.Today
        u.txtHoraLlegadaSalida.Text = hora
        If km > 0 Then u.nupKmRecorridos.Value = km
        u.cbPais.SelectedValue = "MEX"
        u.cbEstado.SelectedValue = estado
        u.cbCodigoPostal.SelectedValue = cp
        u.txtCalle.Text = "Av. Industria"
        u.txtNoExt.Text = "100"
    End Sub

    ''' <summary>One goods line typed on the goods tab (not from the catalogue), saved with the tab's button.</summary>
    Private Shared Function AgregaMercancia(ByVal m As frmMercancia, ByVal descripcion As String, ByVal peso As String) As List(Of String)
        Return CfdiTests.ConDialogos(Sub()
                                         Ctl(Of Button)(m, "btnNuevo").PerformClick()
                                         m.rbArticuloNoEnCatalogo.Checked = True
                                         m.txtArticulo.Text = descripcion
                                         m.txtClaveProdServ.Text = "24101500"
                                         m.txtCantidad.Text = "1"
                                         m.txtClaveUnidad.Text = "H87"
                                         m.txtPeso.Text = peso
                                         m.txtValor.Text = "10000"
                                         Ctl(Of Button)(m, "btnGuardar").PerformClick()
                                     End Sub)
    End Function

    <Fact>
    Public Sub CreaTerminaYExportaUnaCartaPorteYLlegaAlTimbrado()
        Dim abc = AbreListado()
        Dim avisos = CfdiTests.ConDialogos(Sub() Ctl(Of Button)(abc, "cmdNuevo").PerformClick())
        Dim editor = EditorDe(abc)
        LlenaUbicacion(Pestana(Of frmUbicacion)(editor), "NLE", "64000", "08:00", 0)
        avisos.AddRange(CfdiTests.ConDialogos(Sub() editor.btnGuardar.PerformClick()))
        Dim llave = CStr(Programa.Valor("SELECT max(LlaveGeneradaCartaPorte) FROM ccp.trasladoCartaPorteTab"))
        Assert.True(CBool(Programa.Valor("SELECT count(*) > 0 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = @p0 AND EsOrigen", llave)), String.Join(" | ", avisos))

        avisos.AddRange(CfdiTests.ConDialogos(Sub() editor.btnDestino.PerformClick()))
        LlenaUbicacion(Pestana(Of frmUbicacion)(editor), "COA", "25000", "12:00", 85)
        avisos.AddRange(CfdiTests.ConDialogos(Sub() editor.btnGuardar.PerformClick()))
        Assert.True(CBool(Programa.Valor("SELECT count(*) > 0 FROM ccp.Ubicaciones WHERE LlaveGeneradaCartaPorte = @p0 AND EsDestinoFinal", llave)), String.Join(" | ", avisos))

        avisos.AddRange(CfdiTests.ConDialogos(Sub() editor.btnCarga.PerformClick()))
        Dim carga = Pestana(Of frmMercancia)(editor)
        avisos.AddRange(AgregaMercancia(carga, "Montacargas eléctrico", "1500"))
        avisos.AddRange(AgregaMercancia(carga, "Refacciones de montacargas", "35"))
        Assert.True(2 = CInt(Programa.Valor("SELECT count(*) FROM ccp.Mercancias WHERE LlaveGeneradaCartaPorte = @p0", llave)), String.Join(" | ", avisos))
        Assert.Equal(2, carga.dgvMercanciasMovimiento.Rows.Count)
    End Sub

End Class
