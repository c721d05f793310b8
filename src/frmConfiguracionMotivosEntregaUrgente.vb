Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion

''' <summary>
''' New or modify an urgent-delivery reason. Modeless: frmConfiguracionOpciones' Guardar calls
''' Guardar; ModificacionExitosa and CerrandoForma tell it the outcome.
''' </summary>
Public Class frmConfiguracionMotivosEntregaUrgente
    Inherits Form

    ''' <summary>
    ''' Raised only after a save that returns True. The form stays open, so the opener decides
    ''' whether to close it.
    ''' </summary>
    Public Event ModificacionExitosa()
    Public Event CerrandoForma()

    Private _controller As New ConfiguracionController
    Private _utils As New Utils
    Private _motivo As MotivoEntregaUrgente

    Friend txtDescripcion As New TextBox With {.Width = 300}
    Friend cbxActivo As New CheckBox With {.Text = "Activo", .AutoSize = True, .Checked = True}
    Friend WithEvents btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}

    Public Sub New()
        Me.New(New MotivoEntregaUrgente())
    End Sub

    ''' <summary>
    ''' The given motivo is the record that is edited and saved; the parameterless constructor
    ''' passes a freshly created one.
    ''' </summary>
    Public Sub New(ByVal motivo As MotivoEntregaUrgente)
        _motivo = motivo
        Text = "Motivo de entrega urgente"
        Width = 420 : Height = 170
        StartPosition = FormStartPosition.CenterParent
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        For Each c As Control In {New Label With {.Text = "Descripción:", .AutoSize = True}, txtDescripcion, cbxActivo, btnGuardar}
            p.Controls.Add(c)
        Next
        Controls.Add(p)
        ' A null description shows as an empty box.
        txtDescripcion.Text = If(motivo.Descripcion, "")
        ' A negative Id shows as active whatever Activo holds. For example, Id -1 with Activo
        ' False is checked, while Id 7 with Activo False is unchecked.
        cbxActivo.Checked = motivo.Id < 0 OrElse motivo.Activo
    End Sub

    ''' <summary>
    ''' Public, so the opener can save without the button. A blank or whitespace-only description
    ''' stops here before _motivo is changed.
    ''' </summary>
    Public Sub Guardar()
        Dim descripcion = _utils.ObtenValor(txtDescripcion)
        If String.IsNullOrWhiteSpace(descripcion) Then
            _utils.MuestraMensajeAdvertencia("Capture la descripción del motivo", "Error (Guardar motivo)")
            Return
        End If
        _motivo.Descripcion = descripcion
        _motivo.Activo = cbxActivo.Checked
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.MotivoEntregaGuarda(_motivo, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Guardar motivo)")
            Return
        End Try
        ' The message is shown whether the save succeeded or not, but only success raises
        ' ModificacionExitosa.
        _utils.MuestraMensaje(msg, "Guardar motivo", ok)
        If ok Then RaiseEvent ModificacionExitosa()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Guardar()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        ' The base call comes first, so FormClosed handlers run before CerrandoForma is raised.
        MyBase.OnFormClosed(e)
        RaiseEvent CerrandoForma()
    End Sub
End Class
