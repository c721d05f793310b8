Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion

''' <summary>New or modify a measure (Medida), opened from frmConfiguracionOpciones.</summary>
Public Class frmConfiguracionDimensiones
    Inherits Form

    ''' <summary>
    ''' The controller loads and saves the measure. _medida is the record being edited: a new empty
    ''' one, unless the row constructor replaces it with a loaded one.
    ''' </summary>
    Private _controller As New ConfiguracionController
    Private _utils As New Utils
    Private _medida As Medida

    Friend txtNombre As New TextBox With {.Width = 250}
    Friend txtDescripcion As New TextBox With {.Width = 250}
    Friend cbxIncluirSiempre As New CheckBox With {.Text = "Incluir siempre", .AutoSize = True}
    Friend cbxPuedeConversion As New CheckBox With {.Text = "Puede conversión", .AutoSize = True}
    Friend WithEvents btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True}

    Public Sub New()
        Text = "Medida"
        Width = 420 : Height = 230
        StartPosition = FormStartPosition.CenterParent
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        For Each c As Control In {New Label With {.Text = "Nombre:", .AutoSize = True}, txtNombre, New Label With {.Text = "Descripción:", .AutoSize = True},
                                  txtDescripcion, cbxIncluirSiempre, cbxPuedeConversion}
            p.Controls.Add(c)
        Next
        ' In a right-to-left flow the first button added, Cancelar, sits at the right edge, with
        ' Guardar to its left.
        Dim b As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        b.Controls.Add(btnCancelar)
        b.Controls.Add(btnGuardar)
        ' The filling panel is added before the bottom bar, so it is docked last and takes only
        ' the space the bar leaves.
        Controls.Add(p)
        Controls.Add(b)
        _medida = New Medida()
    End Sub

    Public Sub New(ByVal renglon As String)
        ' The parameterless constructor runs first to build the controls. renglon must be numeric
        ' text, since CInt throws on anything else.
        Me.New()
        _medida = _controller.MedidaCarga(CInt(renglon))
        txtNombre.Text = _medida.Nombre
        txtDescripcion.Text = _medida.Descripcion
        cbxIncluirSiempre.Checked = _medida.IncluirSiempre
        cbxPuedeConversion.Checked = _medida.PuedeConversion
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' The typed values are written into _medida before the save is tried, so a failed save
        ' leaves them there for the next attempt.
        _medida.Nombre = _utils.ObtenValor(txtNombre)
        _medida.Descripcion = _utils.ObtenValor(txtDescripcion)
        _medida.IncluirSiempre = cbxIncluirSiempre.Checked
        _medida.PuedeConversion = cbxPuedeConversion.Checked
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.MedidaGuarda(_medida, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Guardar medida)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Guardar medida", ok)
        ' The message is shown for success and failure alike, but the form closes only when the
        ' save returns True.
        If ok Then Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
