' Lists cartas porte in a grid, filtered by branch, status, related invoice, article and date
' range, and runs each record's life cycle from there. A record can be created or edited in an
' embedded form on a second tab, and its XML can be regenerated, sealed and stamped, cancelled, or
' printed as a Crystal report. OnLoad fills the filters before the first search, because
' RealizaBusqueda reads those controls. BindGrid rewrites each row's Timbre from stamp XML to the
' bare UUID, and the stamp, cancel and PDF handlers treat a blank Timbre cell as unstamped.
' Stamping, regenerating and cancelling rerun the search only on success, and the selected tab can
' change only while _cambiandoPestana is set.
Imports csmaXml
Imports csmaCfdi

Public Class frmAbcCartaPorte
  ''' <summary>
  ''' Supplies filter data, the listing, the XML for stamping, PDF data, regeneration and storage of
  ''' the fiscal stamp.
  ''' </summary>
  Private _controller As CreacionCartaPorte.OperacionesController
  Private _utils As CreacionCartaPorte.Utils
  ''' <summary>
  ''' Replaced by a fresh document on every PDF request, so this field holds only the most recent
  ''' report.
  ''' </summary>
  Private _reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
  ''' <summary>
  ''' The carta porte form embedded in TabCreacion while a record is being created or edited, and
  ''' Nothing once that form has closed.
  ''' </summary>
  Private _frmCartaPorte As calvaTix.frmPrincipalCartaPorte = Nothing
  Private _cartaPorte As calvaTix.CreacionCartaPorte.CartaPorteController
  ''' <summary>
  ''' SSTAB_Selecting cancels every tab change while this is False, so the user cannot switch tabs
  ''' by clicking. Code sets it True only around its own SelectedTab assignments.
  ''' </summary>
  Private _cambiandoPestana As Boolean = False

  Public Sub New()
    InitializeComponent()
    _controller = New CreacionCartaPorte.OperacionesController
    _reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument
    _utils = New CreacionCartaPorte.Utils
  End Sub

  Protected Overrides Sub OnLoad(e As EventArgs)
    MyBase.OnLoad(e)
    PreparaFiltros()
    RealizaBusqueda()
  End Sub

#Region "Funciones Locales para el formulario"
  Private Sub PreparaFiltros()
    ' Table 0 feeds the branch combo and table 1 the status combo; the filter set is requested for
    ' the global current user.
    Dim datos = _controller.Filtros(Glb_Usuario)
    'Cargo valores de filtros
    _utils.BindCombobox(cbSucursal, datos.Tables(0))
    _utils.BindCombobox(cbEstatus, datos.Tables(1))
    'Inicializar textboxes
    txtFactura.Text = String.Empty
    txtArticulo.Text = String.Empty
    cbxConsultaHistorica.Checked = False
    ' The default range runs from midnight on day 1 of the current month to midnight today. On day
    ' 15 of a month, for example, the search covers days 1 through 15.
    dtFechaInicio.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1, 0, 0, 0)
    dtFechaFin.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day, 0, 0, 0)
  End Sub
  ''' <summary>
  ''' Modifies the passed table in place, replacing stamp XML with UUIDs, then binds it to the grid.
  ''' </summary>
  Private Sub BindGrid(ByRef datos As DataTable)
    ' The source is detached first because Rows.Clear throws on a data-bound DataGridView.
    dgvCartasPorte.DataSource = Nothing

    If dgvCartasPorte.Rows IsNot Nothing Then
      dgvCartasPorte.Rows.Clear()
    End If

    For Each row As DataRow In datos.Rows
      ' Rows with no stamp keep their blank Timbre, which the handlers below read as "not
      ' stamped".
      If row("Timbre") Is Nothing OrElse String.IsNullOrWhiteSpace(row("Timbre").ToString()) Then
      Else
        Dim strXmlTimbre As String = row("Timbre").ToString()
        ' The first regex finds the attribute text, such as UUID="ab12-cd34", and the second takes
        ' the quoted value from it, leaving "ab12-cd34". Replace then strips the quotes to give
        ' ab12-cd34. If the text has no UUID attribute, indexing the empty match collection throws
        ' out of BindGrid.
        Dim uuid As String = System.Text.RegularExpressions.Regex.Matches(System.Text.RegularExpressions.Regex.Matches(row("Timbre").ToString(), "UUID=""[A-Z0-9a-z-]+""")(0).ToString(), """[A-Z0-9a-z-]+""")(0).ToString().Replace("""", "")
        row("Timbre") = uuid
      End If
    Next

    dgvCartasPorte.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    dgvCartasPorte.MultiSelect = False
    ' Only the designer columns appear; each one is tied to a table column through the
    ' DataPropertyName values set below.
    dgvCartasPorte.AutoGenerateColumns = False
    dgvCartasPorte.AllowUserToAddRows = False
    dgvCartasPorte.RowHeadersVisible = False

    dgvCartasPorte.Columns("ColLlaveGenerada").DataPropertyName = "LlaveGeneradaCartaPorte"
    dgvCartasPorte.Columns("ColLlaveGeneradaTraslado").DataPropertyName = "LlaveGeneradaTraslado"
    dgvCartasPorte.Columns("ColSucursal").DataPropertyName = "Sucursal"
    dgvCartasPorte.Columns("ColEstatus").DataPropertyName = "Estatus"
    dgvCartasPorte.Columns("ColFacturaRelacionada").DataPropertyName = "FacturaRelacionada"
    dgvCartasPorte.Columns("ColEdoOrigen").DataPropertyName = "EstadoOrigen"
    dgvCartasPorte.Columns("ColFechaSalida").DataPropertyName = "FechaSalida"
    dgvCartasPorte.Columns("ColHoraSalida").DataPropertyName = "HoraSalida"
    dgvCartasPorte.Columns("ColEdoDestino").DataPropertyName = "EstadoDestino"
    dgvCartasPorte.Columns("ColHoraLlegada").DataPropertyName = "HoraLlegada"
    dgvCartasPorte.Columns("ColFechaLlegada").DataPropertyName = "FechaLlegada"
    dgvCartasPorte.Columns("ColTimbre").DataPropertyName = "Timbre"
    dgvCartasPorte.Columns("ColUsuario").DataPropertyName = "Usuario"

    dgvCartasPorte.DataSource = datos
  End Sub
  Private Sub RealizaBusqueda()
    Dim sucursal As String = _utils.ObtenValorCombobox(cbSucursal)
    Dim estatus As String = _utils.ObtenValorCombobox(cbEstatus)
    Dim factRel As String = _utils.ObtenValorTextbox(txtFactura)
    Dim articulo As String = _utils.ObtenValorTextbox(txtArticulo)
    Dim fechaDe As Date = dtFechaInicio.Value
    Dim fechaA As Date = dtFechaFin.Value
    ' Empty filter values are passed as returned by the Utils helpers, so how a blank filter is
    ' treated is decided by ConsultaAbc.
    Dim datosAbc As DataTable = _controller.ConsultaAbc(sucursal, estatus, factRel, fechaDe, fechaA, articulo)
    BindGrid(datosAbc)
  End Sub

  Private Sub NuevoRegistro()
    _cartaPorte = New CreacionCartaPorte.CartaPorteController()
    _frmCartaPorte = New calvaTix.frmPrincipalCartaPorte(String.Empty, String.Empty)
    ' The flag is raised before clearing and switching so SSTAB_Selecting lets the programmatic
    ' change through, and it is lowered right after.
    _cambiandoPestana = True
    TabCreacion.Controls.Clear()
    _frmCartaPorte.Dock = DockStyle.Fill
    ' TopLevel must be False before a Form can be added as a child control of the tab page.
    _frmCartaPorte.TopLevel = False
    TabCreacion.Controls.Add(_frmCartaPorte)
    _frmCartaPorte.Show()
    SSTAB.SelectedTab = TabCreacion
    _cambiandoPestana = False
    ' VuelvePestanaPrincipal detaches this handler again, so each embedded form has it attached
    ' once.
    AddHandler _frmCartaPorte.FormClosed, AddressOf VuelvePestanaPrincipal
  End Sub
  Private Sub AbreRegistro()
    Dim llaveCartaPorte As String = String.Empty
    Dim llaveTraslado As String = String.Empty
    ' Editing needs a selected row, because both keys are read from its hidden key columns.
    If dgvCartasPorte.SelectedRows.Count = 0 Then
      MsgBox("No se ha seleccionado ningún registro", MsgBoxStyle.Exclamation, "Error (Detalle registro)")
      Exit Sub
    End If
    llaveCartaPorte = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGenerada").Value.ToString()
    llaveTraslado = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGeneradaTraslado").Value.ToString()
    ' The controller takes the transfer key first and the carta porte key second; the form takes
    ' them in the opposite order.
    _cartaPorte = New CreacionCartaPorte.CartaPorteController(llaveTraslado, llaveCartaPorte)
    _frmCartaPorte = New calvaTix.frmPrincipalCartaPorte(llaveCartaPorte, llaveTraslado)
    _cambiandoPestana = True
    TabCreacion.Controls.Clear()
    _frmCartaPorte.Dock = DockStyle.Fill
    _frmCartaPorte.TopLevel = False
    TabCreacion.Controls.Add(_frmCartaPorte)
    _frmCartaPorte.Show()
    SSTAB.SelectedTab = TabCreacion
    _cambiandoPestana = False
    AddHandler _frmCartaPorte.FormClosed, AddressOf VuelvePestanaPrincipal
  End Sub
#End Region

#Region "Eventos de formulario"
  Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
    NuevoRegistro()
  End Sub
  ''' <summary>
  ''' Runs when the embedded form closes. It drops the reference, empties the creation tab and
  ''' returns to the listing under the flag, which also re-enables the buttons through
  ''' SelectedIndexChanged.
  ''' </summary>
  Private Sub VuelvePestanaPrincipal(sender As Object, e As FormClosedEventArgs)
    RemoveHandler _frmCartaPorte.FormClosed, AddressOf VuelvePestanaPrincipal
    _frmCartaPorte = Nothing
    TabCreacion.Controls.Clear()
    _cambiandoPestana = True
    SSTAB.SelectedTab = TabPageListado
    _cambiandoPestana = False
  End Sub
  Private Sub btnTimbrar_Click(sender As Object, e As EventArgs) Handles btnTimbrar.Click
    'Validamos seleccion
    If dgvCartasPorte.SelectedRows Is Nothing OrElse dgvCartasPorte.SelectedRows.Count = 0 Then
      MsgBox("No se ha seleccionado ningún registro para timbrar", MsgBoxStyle.Exclamation, "Error (Timbrar documento)")
      Exit Sub
    End If
    'Validamos que no esté timbrado
    Dim timbre As String = dgvCartasPorte.SelectedRows(0).Cells("ColTimbre").Value.ToString()
    If Not String.IsNullOrWhiteSpace(timbre) Then
      MsgBox("El documento ya ha sido timbrado", MsgBoxStyle.Exclamation, "Error (Timbrar documento)")
      Exit Sub
    End If
    Dim llaveCp As String = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGenerada").Value.ToString()
    ' Table 0 holds one verification row with status, a puedeTimbrar flag and an error message.
    ' Table 1 holds the transfer XML template and the carta porte complement.
    Dim datosXml As DataSet = _controller.ObtenXmlParaTimbrar(llaveCp)
    Dim resultadoVerificacion As DataTable = datosXml.Tables(0)

    Dim cpStatus As String = String.Empty
    Dim puedeTimbrar As String = String.Empty
    Dim errorMsg As String = String.Empty

    With resultadoVerificacion.Rows(0)
      cpStatus = .Item("Estatus").ToString()
      puedeTimbrar = .Item("puedeTimbrar")
      errorMsg = .Item("errorMsg").ToString()
    End With

    ' Only "N" blocks stamping; any other flag value continues.
    If puedeTimbrar.Equals("N") Then
      MsgBox(errorMsg, MsgBoxStyle.Exclamation, "Error (Timbrar documento)")
      Exit Sub
    End If

    Try
      'Tomamos los xmls de la cadena
      Dim resultadoXmlTraslado As DataTable = datosXml.Tables(1)
      Dim cadenaXml As String = resultadoXmlTraslado.Rows(0)("xmlTraslado").ToString()
      Dim cadenaCpXml As String = resultadoXmlTraslado.Rows(0)("xmlComplementoCartaPorte").ToString()
      ' The complement XML replaces the {0} placeholder inside the transfer template, producing
      ' the full CFDI text.
      Dim xmlTraslado = (String.Format(cadenaXml, cadenaCpXml))
      Dim cpRutaPrincipal As String = Glb_URL_COMPROBANTES.Trim() + "\V4\" + Glb_Id_Empresa
      Dim cpRutaTimbre As String = cpRutaPrincipal + "\complementos"
      If Not IO.Directory.Exists(cpRutaTimbre) Then IO.Directory.CreateDirectory(cpRutaTimbre)
      ' The file is named after the carta porte key inside
      ' <comprobantes>\V4\<company>\complementos, and that folder is created on first use.
      cpRutaTimbre = cpRutaTimbre + "\" + llaveCp + ".xml"
      IO.File.WriteAllText(cpRutaTimbre, xmlTraslado)

      'Sellar el XML
      'Certificados para sellar
      Dim rutaCer As String = GlbRUTA_ARCHIVOS_SAT
      rutaCer = rutaCer.Trim & "\" & Glb_Id_Empresa.Trim
      Dim sFileCer As String = IO.Path.Combine(rutaCer, Glb_Archivo_cer)
      Dim sFileLlave As String = IO.Path.Combine(rutaCer, Glb_Archivo_key)
      Dim sPassLlave As String = Glb_pass_Key

      ' The XML is reloaded from disk with whitespace preserved, so sealing works on the text
      ' exactly as written.
      Dim oXMLCartaPorte As XDocument = XDocument.Load(cpRutaTimbre, LoadOptions.PreserveWhitespace)

      'Sellar cfdi
      Dim str_Mensaje As String = String.Empty
      Dim Cfdi4 As New CFDI_x4
      ' SellarXML modifies oXMLCartaPorte; a non-empty return is treated as an error message and
      ' stops the process before stamping.
      str_Mensaje = Cfdi4.SellarXML(sFileLlave, sPassLlave, sFileCer, oXMLCartaPorte, "")
      If str_Mensaje <> "" Then
        MsgBox(str_Mensaje, MsgBoxStyle.Exclamation, "Error (Timbrar documento)")
        Exit Sub
      End If
      ' XDocument.ToString omits the XML declaration, so it is prepended before the sealed
      ' document overwrites the file that TimbrarXmlv40 reads.
      Dim xmlContent As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & oXMLCartaPorte.ToString()
      IO.File.WriteAllText(cpRutaTimbre, xmlContent)

      'Timbramos el XML
      Dim sTimbre As String = CfdiTimbrar.TimbrarXmlv40(False, cpRutaTimbre)
      ' InStr is 1-based, so subtracting 1 gives the 0-based index of "</cfdi:Complemento>", and
      ' the stamp is inserted just before that closing tag. If the tag is absent, the index is -1
      ' and Insert throws into the Catch below.
      xmlContent = xmlContent.Insert(InStr(1, xmlContent, "</cfdi:Complemento>") - 1, sTimbre)
      Dim strDirPdfCliente As String = String.Empty

      ' Only a response mentioning a UUID is stored; any other response ends the handler with no
      ' message.
      If sTimbre.Contains("uuid") OrElse sTimbre.Contains("UUID") Then
        Dim bTimbrado As Boolean = False
        Dim sMsg As String = String.Empty
        Dim iconomsg As MsgBoxStyle = MsgBoxStyle.OkOnly

        bTimbrado = _controller.GuardaTimbreFiscal(llaveCp, xmlContent, sTimbre, strDirPdfCliente)
        iconomsg = IIf(bTimbrado, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
        sMsg = IIf(bTimbrado, "Éxito (Timbrar)", "Error (Timbrar)")
        ' Whatever text strDirPdfCliente holds after GuardaTimbreFiscal is shown as the body, with
        ' icon and title chosen by the result.
        MsgBox(strDirPdfCliente, iconomsg, sMsg)
        If bTimbrado Then
          RealizaBusqueda()
        End If

      End If

    Catch ex As Exception
      MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "Error (Timbrar carta porte")
      Exit Sub
    End Try

  End Sub
  ''' <summary>
  ''' Returns the full path the user picked, or an empty string on Cancel; the dialog is disposed on
  ''' both paths.
  ''' </summary>
  Private Function ObtenPathParaGuardar(ByRef filtrosCadena As String) As String
    Dim dlgGuardar As New SaveFileDialog
    Dim archivoGuardar As String = String.Empty
    dlgGuardar.Filter = filtrosCadena
    dlgGuardar.FilterIndex = 0

    If dlgGuardar.ShowDialog() = DialogResult.OK Then
      archivoGuardar = dlgGuardar.FileName
      dlgGuardar.Dispose()
      Return IO.Path.GetFullPath(archivoGuardar)
    End If
    dlgGuardar.Dispose()
    Return String.Empty
  End Function
  ''' <summary>
  ''' Blocks every tab change the user starts, since only code paths raise _cambiandoPestana.
  ''' </summary>
  Private Sub SSTAB_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTAB.Selecting
    If _cambiandoPestana = False Then
      e.Cancel = True
    End If
  End Sub
  Private Sub CmdPdf_Click(sender As Object, e As EventArgs) Handles CmdPdf.Click

    If dgvCartasPorte.SelectedRows Is Nothing OrElse dgvCartasPorte.SelectedRows.Count = 0 Then
      MsgBox("No hay ninguna fila seleccionada", MsgBoxStyle.OkOnly, "Error ( Genera PDF )")
      Exit Sub
    End If

    Dim cpTimbre As String = dgvCartasPorte.SelectedRows(0).Cells("ColTimbre").Value.ToString()

    If String.IsNullOrWhiteSpace(cpTimbre) Then
      MsgBox("El documento seleccionado no está timbrado", MsgBoxStyle.OkOnly, "Error ( Genera PDF )")
      Exit Sub
    End If
    Dim llaveCp As String = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGenerada").Value.ToString()
    Dim datosXml As DataSet = _controller.ObtenDatosParaPdf(llaveCp)

    ' RealizaExtraccionDatos is called before the two getters, which then supply the goods table
    ' and the transfer data for the report.
    Dim xmlConsolidado As New CreacionCartaPorte.ExtraccionDatosXml(datosXml)
    xmlConsolidado.RealizaExtraccionDatos()

    Dim tablaMercancia As Object = xmlConsolidado.GetTablaMercancia()

    Dim datosComplCartaPorte As Object = xmlConsolidado.GetDatosTraslado()

    'Generar reporte
    Dim frmReporte As New FrmReporte
    ' NombreReporteCrystal is a shared global, and the file is loaded from <report
    ' root>\<module>\<name>.
    NombreReporteCrystal = "CFDI_CCartaPorte_20.rpt"

    ' A new report document is loaded on every call, so earlier viewers keep their own. The table
    ' names must match those defined in CFDI_CCartaPorte_20.rpt.
    _reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument
    _reporte.Load(GlbRutaAccesoReportes & "\" & Glb_Modulo & "\" & NombreReporteCrystal)
    _reporte.Database.Tables("dtDatosComplementoTraslado").SetDataSource(datosComplCartaPorte)
    _reporte.Database.Tables("dtMercancia").SetDataSource(tablaMercancia)

    frmReporte.Visor.ReportSource = _reporte

    frmReporte.WindowState = FormWindowState.Maximized
    frmReporte.Show()
  End Sub

  Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
    Close()
  End Sub

  Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
    AbreRegistro()
  End Sub

  Private Sub SSTAB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTAB.SelectedIndexChanged
    ' While the creation tab is showing, Exit, New and Edit are disabled, so the embedded form has
    ' to close to get back to the listing.
    If SSTAB.SelectedTab.Equals(TabCreacion) Then
      btnSalir.Enabled = False
      cmdNuevo.Enabled = False
      btnEditar.Enabled = False
    Else
      btnSalir.Enabled = True
      cmdNuevo.Enabled = True
      btnEditar.Enabled = True
    End If
  End Sub

  Private Sub btnRefrescar_Click(sender As Object, e As EventArgs) Handles btnRefrescar.Click
    ' The wait cursor covers only the search, and the default cursor returns once RealizaBusqueda
    ' finishes.
    Me.Cursor = Cursors.WaitCursor
    RealizaBusqueda()
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub frmAbcCartaPorte_Load(sender As Object, e As EventArgs) Handles MyBase.Load

  End Sub

  Private Sub BtnRegenerarXML_Click(sender As Object, e As EventArgs) Handles BtnRegenerarXML.Click
    If dgvCartasPorte.SelectedRows.Count = 0 Then
      MsgBox("Error: No se ha seleccionado ningun registro", MsgBoxStyle.Exclamation, "Error (Regenerar XML)")
      Exit Sub
    End If

    Dim resultado As Boolean = False
    Dim mensaje As String = String.Empty
    Dim tipoMensaje As MsgBoxStyle = MsgBoxStyle.OkOnly
    ' The cell value is assigned straight to a String through VB's implicit conversion.
    Dim llaveSeleccionada As String = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGenerada").Value
    Try
      ' RegenerarXml fills mensaje, which is shown with an information or warning icon depending
      ' on the result.
      resultado = _controller.RegenerarXml(llaveSeleccionada, mensaje)
      tipoMensaje = IIf(resultado, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
      MsgBox(mensaje, tipoMensaje, "Regenerar XML")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Regenera XML)")
      Exit Sub
    End Try
    ' The reload sits outside the Try, so an exception skips it through Exit Sub and the grid
    ' keeps its old data.
    If resultado Then
      RealizaBusqueda()
    End If
  End Sub

  Private Sub frmAbcCartaPorte_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
    On Error Resume Next
    ' The grid takes the form height minus both frames and a 30-pixel margin; at 600 with frames
    ' of 100 and 80 it gets 390. Any error raised by this line is ignored.
    dgvCartasPorte.Height = Me.Height - FrameConsultas.Height - FrameAcciones.Height - 30
  End Sub

  Private Sub btnCancelaTimbre_Click(sender As Object, e As EventArgs) Handles btnCancelaTimbre.Click
    'Validamos seleccion
    If dgvCartasPorte.SelectedRows Is Nothing OrElse dgvCartasPorte.SelectedRows.Count = 0 Then
      MsgBox("No se ha seleccionado ningún registro para cancelar", MsgBoxStyle.Exclamation, "Error (Cancelar timbre)")
      Exit Sub
    End If
    'Validamos que esté timbrado
    Dim timbre As String = dgvCartasPorte.SelectedRows(0).Cells("ColTimbre").Value.ToString()
    If String.IsNullOrWhiteSpace(timbre) Then
      MsgBox("El documento no ha sido timbrado", MsgBoxStyle.Exclamation, "Error (Cancelar timbre)")
      Exit Sub
    End If
    Dim llaveCp As String = dgvCartasPorte.SelectedRows(0).Cells("ColLlaveGenerada").Value.ToString()
    ' The prompt shows the UUID and the key, and any answer other than Yes leaves without changes.
    If MsgBox("¿Desea cancelar el timbre " & timbre & " de la carta porte " & llaveCp & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Cancelar timbre") <> MsgBoxResult.Yes Then Exit Sub

    ' The CFDI de traslado has the company as issuer and receiver and a zero total.
    Glb_Rfc_R_Cfdi = Glb_Rfc_Empresa
    Glb_Total_Cfdi = 0
    Glb_Tipo_Cfdi = "T"
    ' These globals are set before the call, which itself receives only the key and the UUID.
    Glb_cMotivoCANC_CFDI = "02"
    Glb_UUID_Rel_CFDI = ""
    Try
      ' The grid is refreshed only when the cancellation reports success; exceptions are shown and
      ' leave the grid unchanged.
      If CfdiTimbrar.CancelacionFiscalV4(False, llaveCp, timbre) Then RealizaBusqueda()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Cancelar timbre)")
    End Try
  End Sub

  Private Sub dtFechaInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtFechaInicio.ValueChanged

  End Sub
#End Region
End Class
