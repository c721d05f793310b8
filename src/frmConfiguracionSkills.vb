Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Configuracion

''' <summary>New or modify a skill (habilidad), opened from frmConfiguracionOpciones.</summary>
Public Class frmConfiguracionSkills
    Inherits Form

    ''' <summary>
    ''' _skill starts as a new empty Skill and is replaced by the loaded one when a row is given.
    ''' </summary>
    Private _controller As New ConfiguracionController
    Private _utils As New Utils
    Private _skill As Skill

    Friend txtNombre As New TextBox With {.Width = 250}
    Friend txtDescripcion As New TextBox With {.Width = 250}
    Friend WithEvents btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True}

    Public Sub New()
        Text = "Habilidad"
        Width = 420 : Height = 200
        StartPosition = FormStartPosition.CenterParent
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        For Each c As Control In {New Label With {.Text = "Nombre:", .AutoSize = True}, txtNombre, New Label With {.Text = "Descripción:", .AutoSize = True}, txtDescripcion}
            p.Controls.Add(c)
        Next
        ' Cancelar, added first to the right-to-left bar, ends up at the right edge with Guardar
        ' beside it.
        Dim b As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        b.Controls.Add(btnCancelar)
        b.Controls.Add(btnGuardar)
        ' The filling panel, added before the bottom bar, is docked last and fills what the bar
        ' leaves.
        Controls.Add(p)
        Controls.Add(b)
        _skill = New Skill()
    End Sub

    Public Sub New(ByVal renglon As String)
        Me.New()
        ' The controls already exist from Me.New(). renglon must be numeric for CInt, and the
        ' loaded values are then copied into the boxes.
        _skill = _controller.SkillCarga(CInt(renglon))
        txtNombre.Text = _skill.Nombre
        txtDescripcion.Text = _skill.Descripcion
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Values go into _skill before the save is tried, so they remain after a failure.
        _skill.Nombre = _utils.ObtenValor(txtNombre)
        _skill.Descripcion = _utils.ObtenValor(txtDescripcion)
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.SkillGuarda(_skill, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Guardar habilidad)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Guardar habilidad", ok)
        ' The form closes only when SkillGuarda returns True.
        If ok Then Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
