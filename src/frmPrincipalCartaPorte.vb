' Hosts the tabs of a carta porte document, showing one child form at a time docked inside
' pnlForma. Each tab button highlights its strip, builds a fresh child form that shares
' _cartaPorteController, and hands it to SustituyeForma. SustituyeForma lets only the origin tab
' open while no document key exists, and otherwise asks the access table whether that tab may
' open. The origin form's ModificacionExitosa event feeds CreacionExitosa, which stores the new
' keys that later tabs, saving, finishing and exporting all depend on.
Imports calvaTix.CreacionCartaPorte
Imports Newtonsoft.Json
Imports System.IO

Public Class frmPrincipalCartaPorte
    ''' <summary>
    ''' Child form currently docked in pnlForma; only SustituyeForma replaces it, and GuardaForma
    ''' picks its save call from this form's runtime type.
    ''' </summary>
    Private _frm As Form
    ''' <summary>
    ''' Passed to every child form; replacing this field later does not change the instance a child
    ''' already shown was given, only the one handed to tabs opened afterwards.
    ''' </summary>
    Private _cartaPorteController As CartaPorteController
    Private _operacionesController As OperacionesController
    ''' <summary>
    ''' Empty or Nothing while no document exists; SustituyeForma then allows only the origin tab.
    ''' </summary>
    Private _llaveCartaPorte As String
    Private _utils As Utils

    ''' <summary>
    ''' Orange strip colour for the active tab; QuitarTabSeleccionado resets all six strips to
    ''' Transparent before one is set.
    ''' </summary>
    Private ColorTabSeleccionado As Color = Color.FromArgb(255, 108, 0)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Controllers built without keys, which is the state for a document not yet created.
        _cartaPorteController = New CartaPorteController()
        _operacionesController = New OperacionesController()
        _utils = New Utils()

        ' Add any initialization after the InitializeComponent() call.
        _frm = Nothing
    End Sub

    ''' <summary>
    ''' Opens an existing document: Me.New() runs the designer setup and helpers, then the keyless
    ''' controller it made is replaced by one bound to both keys.
    ''' </summary>
    Public Sub New(llaveCartaPorte As String, llaveTraslado As String)
        Me.New()
        Me._llaveCartaPorte = llaveCartaPorte
        _cartaPorteController = New CartaPorteController(llaveTraslado, llaveCartaPorte)
    End Sub

    ''' <summary>
    ''' Once this stores the key, SustituyeForma stops applying the origin-only rule and checks the
    ''' access table for every later tab click.
    ''' </summary>
    Private Sub CreacionExitosa(llaveTraslado As String, llaveCartaPorte As String)
        _llaveCartaPorte = llaveCartaPorte
        _cartaPorteController = New CartaPorteController(llaveTraslado, llaveCartaPorte)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Opens the origin tab as soon as the form loads; the handler ignores both arguments, so
        ' passing Nothing is harmless.
        btnOrigen_Click(Nothing, Nothing)
    End Sub

    Private Sub SustituyeForma(ByRef nuevaForma As Form, ByRef nombreVerificacion As String, Optional ByRef esOrigen As Boolean = False)
        ' Any runtime error here, such as an empty access table making Rows(0) fail, jumps to L0.
        ' The swap is then skipped with a message and the previous tab stays shown.
        On Error GoTo L0

        ' With no key, no access query is made; esOrigen = True is the only way through.
        If String.IsNullOrWhiteSpace(_llaveCartaPorte) Then
            If Not esOrigen Then
                MsgBox("Es necesario crear un origen", MsgBoxStyle.Exclamation, "Error (Cambiar pestaña)")
                Exit Sub
            End If
        Else
            Dim table As DataTable = _operacionesController.ConsultaAccesos(_llaveCartaPorte)
            Dim row As DataRow = table.Rows(0)

            ' nombreVerificacion names a column of the first access row, e.g.
            ' "PuedeAccederPestanaTransporte"; a value that CBool reads as False blocks the tab.
            If Not CBool(row.Item(nombreVerificacion)) Then
                MsgBox("No es posible acceder a esta pestaña todavía.", MsgBoxStyle.Exclamation, "Error (Cambiar pestaña)")
                Exit Sub
            End If
        End If

        ' The panel is emptied before the old form is disposed, and the identity test keeps a form
        ' from being disposed when it is passed in again.
        Dim formaAnterior As Form = _frm
        pnlForma.Controls.Clear()
        If formaAnterior IsNot Nothing AndAlso formaAnterior IsNot nuevaForma Then formaAnterior.Dispose()
        ' A top-level form cannot be added to a control's Controls collection, so this must
        ' precede the Add below.
        nuevaForma.TopLevel = False
        _frm = nuevaForma
        _frm.Dock = DockStyle.Fill
        pnlForma.Controls.Add(nuevaForma)
        _frm.Show()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error (Cambiar pestaña)")
    End Sub

    Private Sub GuardaForma()
        If _frm Is Nothing Then Exit Sub

        Dim dtDatosGenerales As DataTable = _cartaPorteController.ObtenDatosGenerales()
        ' Only the exact text "S" in the first general-data row counts as editable; any other
        ' value, including empty, blocks saving.
        Dim esEditable As Boolean = dtDatosGenerales.Rows(0).Item("puedeEditar").ToString.Equals("S")
        If Not esEditable Then
            MsgBox("Ya no es posible editar este documento", MsgBoxStyle.Exclamation, "Error (Guardar)")
            Exit Sub
        End If

        ' Matching uses the exact runtime type, so a type derived from these forms would not
        ' match; a form of any other type is left unsaved without a message.
        If _frm.GetType Is GetType(frmUbicacion) Then
            CType(_frm, frmUbicacion).Guardar()
            Exit Sub
        End If

        If _frm.GetType Is GetType(frmDestinosIntermedios) Then
            CType(_frm, frmDestinosIntermedios).GuardarModificacion()
            Exit Sub
        End If

        ' Goods are saved from the tab's own button, so this only points the user there.
        If _frm.GetType Is GetType(frmMercancia) Then
            MsgBox("Por favor, utilice el botón de la pestaña", MsgBoxStyle.Exclamation, "Error (Guarda mercancía)")
            Exit Sub
        End If

        If _frm.GetType Is GetType(frmTransporte) Then
            CType(_frm, frmTransporte).Guarda()
            Exit Sub
        End If

        If _frm.GetType Is GetType(frmOperador) Then
            CType(_frm, frmOperador).Guardar()
            Exit Sub
        End If
    End Sub

    Private Sub Exportar()
        Dim table As DataTable = Nothing
        Try
            table = _operacionesController.ExportarCartaPorte(_llaveCartaPorte)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Exportar carta porte)")
            Exit Sub
        End Try

        ' A missing or empty result ends the export silently, with no message.
        If table Is Nothing OrElse table.Rows.Count = 0 Then Exit Sub

        Dim row = table.Rows(0)
        ' mensaje is shown only when the operation failed; on success the two generated keys drive
        ' the export.
        Dim exitoOperacion As Boolean = CBool(row.Item("operacionExitosa"))
        Dim mensaje As String = row.Item("mensaje").ToString()
        Dim llaveGeneradaTraslado As String = row.Item("LlaveGeneradaTraslado").ToString
        Dim llaveGeneradaCartaPorte As String = row.Item("LlaveGeneradaCartaPorte").ToString
        Dim filePath As String = String.Empty
        If exitoOperacion Then
            filePath = _utils.ObtenPath("Archivos JSON (*.JSON)|*.json")
        Else
            MsgBox(mensaje, MsgBoxStyle.Exclamation, "Error (Exporta carta porte)")
            Exit Sub
        End If
        ' A blank path from ObtenPath is treated as the user cancelling the dialog.
        If (String.IsNullOrWhiteSpace(filePath)) Then
            MsgBox("No se seleccionó ninguna ruta para exportar el archivo", MsgBoxStyle.Exclamation, "Error (Exportar carta porte)")
            Exit Sub
        End If

        ' Only the two generated keys are serialized; WriteAllText replaces any existing file at
        ' that path.
        Dim objetoExportacion As New ObjetoExportacion(llaveGeneradaTraslado, llaveGeneradaCartaPorte)
        Dim convertedJson As String = JsonConvert.SerializeObject(objetoExportacion)


        ' Create or overwrite the file 
        Try
            File.WriteAllText(filePath, convertedJson)
            MsgBox("Archivo generado éxitosamente", MsgBoxStyle.Information, "Éxito (Exportar carta porte)")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Exportar carta porte)")
        End Try


    End Sub

    Private Sub btnOrigen_Click(sender As Object, e As EventArgs) Handles btnOrigen.Click
        QuitarTabSeleccionado()
        PanelSelectedOrigen.BackColor = ColorTabSeleccionado

        Dim idUbicacion As String = String.Empty

        ' Takes the first row whose EsOrigen is true; if none exists, idUbicacion stays empty and
        ' the form opens with "OR" and an empty id.
        Dim dtUbicacionesPermisos As DataTable = _cartaPorteController.ObtenIndiceUbicaciones()
        For Each row As DataRow In dtUbicacionesPermisos.Rows
            Dim esOrigen As Boolean = CBool(row.Item("EsOrigen"))
            If esOrigen Then
                idUbicacion = row.Item("IDUbicacion").ToString()
                Exit For
            End If
        Next

        ' Held in a variable so the identity test below can tell whether the swap actually
        ' installed this form.
        Dim formaOrigen As Form = New frmUbicacion(_cartaPorteController, "OR", idUbicacion)
        SustituyeForma(formaOrigen, "PuedeAccederPestanaOrigen", True)
        ' The handler goes on the origin form only when the swap installed it. Its ModificacionExitosa supplies
        ' the keys that let the other tabs pass the access check.
        If _frm Is formaOrigen Then
            AddHandler (CType(formaOrigen, frmUbicacion)).ModificacionExitosa, AddressOf CreacionExitosa
        End If
    End Sub

    Private Sub btnDestino_Click(sender As Object, e As EventArgs) Handles btnDestino.Click
        QuitarTabSeleccionado()
        PanelSelectedDestino.BackColor = ColorTabSeleccionado

        Dim idUbicacion As String = String.Empty

        ' Same lookup as the origin tab, using EsDestinoFinal and mode "DE"; no match leaves the
        ' id empty.
        Dim dtUbicacionesPermisos As DataTable = _cartaPorteController.ObtenIndiceUbicaciones()
        For Each row As DataRow In dtUbicacionesPermisos.Rows
            Dim esDestinoFinal As Boolean = CBool(row.Item("EsDestinoFinal"))
            If esDestinoFinal Then
                idUbicacion = row.Item("IDUbicacion").ToString()
                Exit For
            End If
        Next

        SustituyeForma(New frmUbicacion(_cartaPorteController, "DE", idUbicacion), "PuedeAccederPestanaDestinos")
    End Sub

    Private Sub btnDestinosIntermedios_Click(sender As Object, e As EventArgs) Handles btnDestinosIntermedios.Click
        QuitarTabSeleccionado()
        PanelSelectedParadas.BackColor = ColorTabSeleccionado
        ' Each click builds a new form; SustituyeForma disposes the previous one only when the
        ' swap succeeds.
        SustituyeForma(New frmDestinosIntermedios(_cartaPorteController), "PuedeAccederPestanaDestinosIntermedios")
    End Sub

    Private Sub btnCarga_Click(sender As Object, e As EventArgs) Handles btnCarga.Click
        QuitarTabSeleccionado()
        PanelSelectedCarga.BackColor = ColorTabSeleccionado
        SustituyeForma(New frmMercancia(_cartaPorteController), "PuedeAccederPestanaMercancias")
    End Sub

    Private Sub btnTransporte_Click(sender As Object, e As EventArgs) Handles btnTransporte.Click
        QuitarTabSeleccionado()
        PanelSelectedTransporte.BackColor = ColorTabSeleccionado
        SustituyeForma(New frmTransporte(_cartaPorteController), "PuedeAccederPestanaTransporte")
    End Sub

    Private Sub btnOperador_Click(sender As Object, e As EventArgs) Handles btnOperador.Click
        QuitarTabSeleccionado()
        PanelSelectedOperador.BackColor = ColorTabSeleccionado
        SustituyeForma(New frmOperador(_cartaPorteController), "PuedeAccederPestanaOperador")
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        If MsgBox("¿Está seguro de que desea salir?", MsgBoxStyle.YesNo, "Cerrar") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Close runs only after the user answers Yes to the confirmation.
        Me.Close()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        GuardaForma()
    End Sub

    Private Sub btnFinalizar_Click(sender As Object, e As EventArgs) Handles btnFinalizar.Click
        Dim mensaje As String = String.Empty
        Dim resultadoTerminar As Boolean = False
        Dim titulo = String.Empty
        Dim tipoRespuesta As MsgBoxStyle = MsgBoxStyle.OkOnly
        Try
            ' The same mensaje variable given to TerminarCartaPorte is displayed afterwards, with
            ' icon and title chosen from the Boolean result.
            resultadoTerminar = _operacionesController.TerminarCartaPorte(_llaveCartaPorte, Glb_Id_Empresa, Glb_Id_Sucursal, mensaje)
            ' IIf evaluates both branches and returns Object, which is converted implicitly to
            ' MsgBoxStyle here and to String in the title below.
            tipoRespuesta = IIf(resultadoTerminar, MsgBoxStyle.Information, MsgBoxStyle.Exclamation)
            titulo = IIf(resultadoTerminar, "Éxito (Terminar carta porte)", "Error (Terminar carta porte)")
            MsgBox(mensaje, tipoRespuesta, titulo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error (Terminar carta porte)")
        End Try
    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        Exportar()
    End Sub

    Private Sub gpMenu_Enter(sender As Object, e As EventArgs) Handles gpMenu.Enter

    End Sub

    Private Sub frmPrincipalCartaPorte_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmPrincipalCartaPorte_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        'Logica para que todos los paneles se ajusten al tamaño del form
        'Asumiendo 6 paneles
        Dim tamAnterior = gpMenu.Size.Width
        ' The menu width is split evenly across the six tab panels; e.g. a width of 605 gives
        ' 100.83, which is rounded to 101 when assigned to the Integer Width.
        Dim nuevoTamaño = tamAnterior / 6

        pnlOrigen.Width = nuevoTamaño
        pnlDestino.Width = nuevoTamaño
        pnlCarga.Width = nuevoTamaño
        pnlTransporte.Width = nuevoTamaño
        pnlOperador.Width = nuevoTamaño
        pnlParadas.Width = nuevoTamaño
    End Sub

    Private Sub QuitarTabSeleccionado()
        ' Clears every strip so that only the tab set afterwards stays highlighted.
        PanelSelectedOrigen.BackColor = Color.Transparent
        PanelSelectedDestino.BackColor = Color.Transparent
        PanelSelectedCarga.BackColor = Color.Transparent
        PanelSelectedParadas.BackColor = Color.Transparent
        PanelSelectedTransporte.BackColor = Color.Transparent
        PanelSelectedOperador.BackColor = Color.Transparent
    End Sub
End Class
