Imports calvaTix.CreacionCartaPorte

''' <summary>
''' Intermediate stops of a Carta Porte (tab of frmPrincipalCartaPorte): the list of stops, and a
''' stop's editor (frmUbicacion, type "DI") below it for a new or the selected stop; Eliminar
''' drops the selected one. The editor tab's Guardar saves the stop open in the editor.
''' </summary>
Public Class frmDestinosIntermedios
    Inherits Form

    ''' <summary>
    ''' The same controller is handed to each editor that AbreEditor creates, so the list and the
    ''' editor work through one instance.
    ''' </summary>
    Private ReadOnly _controller As CartaPorteController
    ''' <summary>
    ''' This is the editor currently hosted in pnlEditor. It is Nothing before any stop is opened
    ''' and again after a deletion.
    ''' </summary>
    Private _editor As frmUbicacion
    Friend WithEvents gridParadas As New DataGridView With {.Dock = DockStyle.Top, .Height = 150, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .Name = "gridParadas"}
    Friend WithEvents btnNueva As New Button With {.Text = "Nueva parada", .Width = 110, .Name = "btnNueva"}
    Friend WithEvents btnEditar As New Button With {.Text = "Editar", .Width = 90, .Name = "btnEditar"}
    Friend WithEvents btnEliminar As New Button With {.Text = "Eliminar", .Width = 90, .Name = "btnEliminar"}
    Friend pnlEditor As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "pnlEditor"}

    Public Sub New(ByVal controller As CartaPorteController)
        _controller = controller
        Text = "Destinos intermedios"
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        barra.Controls.AddRange({btnNueva, btnEditar, btnEliminar})
        ' Top-docked controls added later dock first, so the grid sits at the top, the button bar
        ' below it, and the editor panel fills the rest.
        Controls.Add(pnlEditor)
        Controls.Add(barra)
        Controls.Add(gridParadas)
        Size = New Size(900, 650)
        CargaParadas()
    End Sub

    Private Sub CargaParadas()
        gridParadas.DataSource = _controller.DestinosIntermedios()
    End Sub

    Private Function IdSeleccionado() As String
        ' An empty string stands for no selection, and callers test for it before opening or
        ' deleting.
        If gridParadas.CurrentRow Is Nothing Then Return ""
        ' The grid's data source must expose an IDUbicacion column.
        Return gridParadas.CurrentRow.Cells("IDUbicacion").Value.ToString
    End Function

    Private Sub AbreEditor(ByVal idUbicacion As String)
        ' Only one editor is hosted at a time, so the previous one is removed from the panel
        ' first.
        pnlEditor.Controls.Clear()
        ' The last argument is True for a non-empty id. An empty id opens a new stop; any other id
        ' opens that stop.
        _editor = New frmUbicacion(_controller, "DI", idUbicacion, idUbicacion <> "")
        ' A Form must stop being top-level before it can be added to another control's Controls
        ' collection.
        _editor.TopLevel = False
        _editor.FormBorderStyle = FormBorderStyle.None
        ' The event's two arguments are ignored; every successful save in the editor reloads the
        ' list.
        AddHandler _editor.ModificacionExitosa, Sub(t, c) CargaParadas()
        pnlEditor.Controls.Add(_editor)
        _editor.Show()
    End Sub

    Private Sub btnNueva_Click(sender As Object, e As EventArgs) Handles btnNueva.Click
        AbreEditor("")
    End Sub

    ''' <summary>
    ''' Double-clicking a grid cell takes the same path as the Editar button.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click, gridParadas.CellDoubleClick
        If IdSeleccionado() = "" Then
            MsgBox("Seleccione una parada", MsgBoxStyle.Exclamation, "Destinos intermedios")
            Exit Sub
        End If
        AbreEditor(IdSeleccionado())
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        Dim id = IdSeleccionado()
        ' With no selection, Eliminar does nothing and shows no message.
        If id = "" Then Exit Sub
        If MsgBox("¿Eliminar la parada " & id & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Destinos intermedios") <> MsgBoxResult.Yes Then Exit Sub
        Dim msg As String = ""
        Dim ok = _controller.UbicacionElimina(id, msg)
        MsgBox(msg, If(ok, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), "Destinos intermedios")
        ' The editor is dropped whether or not the deletion succeeded, and the list is then
        ' reloaded.
        pnlEditor.Controls.Clear()
        _editor = Nothing
        CargaParadas()
    End Sub

    ''' <summary>Saves the stop open in the editor (the main form's Guardar).</summary>
    Public Sub GuardarModificacion()
        ' With no editor open there is nothing to save.
        If _editor Is Nothing Then
            MsgBox("Abra una parada nueva o seleccione una para editarla", MsgBoxStyle.Exclamation, "Destinos intermedios")
            Exit Sub
        End If
        _editor.Guardar()
    End Sub

End Class
