' Shows a CRM activity, looked up by the id that the caller places in txtIdActividad before the
' form loads, and lets the user close it as CANCELADO or FINALIZADO. Load fills the fields from
' the database and shuts the form at once if the id is unknown or the status is neither ACTIVO nor
' REALIZADO. Accept checks the input and then calls CambiaEstatusActividadCRM inside a transaction
' on Glb_cnnServer.
Imports System.Data.SqlClient

Public Class frmCerrarActividadCRM

    ''' <summary>
    ''' Set and finished only in cmdAceptar_Click, by either Commit or Rollback.
    ''' </summary>
    Dim Transa As SqlTransaction

    Private Sub frmCerrarActividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Two-digit day and month, then a four-digit year.
        TxtFum.Text = Format(Date.Today, "dd/MM/yyyy")

        TxtUsuario.Text = Format(Glb_Usuario, "")
        ' Every lookup here reads txtIdActividad, so it must be filled before the form is shown.
        TxtEstatus.Text = DameEstatusActividadCRM(Trim(txtIdActividad.Text))
        TxtTitulo.Text = TraerDetallesActividadCRM(txtIdActividad.Text, "TituloActividad")
        TxtDescripcion.Text = TraerDetallesActividadCRM(txtIdActividad.Text, "DescripcionActividad")
        TxtRespuesta.Text = TraerDetallesActividadCRM(txtIdActividad.Text, "RespuestaActividad")

        ' A result of zero or less means no activity has this id, so the fields are cleared and
        ' the form closes.
        If ExisteActividadCRM(Trim(txtIdActividad.Text)) <= 0 Then

            MsgBox("La Actividad Con El Folio : " _
                   & Trim(txtIdActividad.Text) _
                   & ", No Fue Localizada en La Base de Datos", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Actividad no Localizada")
            Reset()
            Me.Close()
            Dispose()

            Exit Sub

        End If

        ' Only these two statuses let the user go on, and FINALIZADO is preselected.
        If Trim(TxtEstatus.Text) = "ACTIVO" Or Trim(TxtEstatus.Text) = "REALIZADO" Then

            OptFinalizado.Checked = True

        Else

            MsgBox("La Actividad No Es Presenta Un Estatus 'ACTIVO', No es Posible Modificar el Estatus", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fecha de Movimiento Incorrecta")

            ' The close is queued so it runs after this Load handler returns.
            Me.BeginInvoke(New MethodInvoker(Sub()
                                                 Me.Close()
                                                 Dispose()
                                             End Sub))

            Exit Sub

        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        Dim EstatusNuevoActividad As String

        If Trim(txtIdActividad.Text) = "" Then

            MsgBox("El Id de la Actividad es Incorrecto, Imposible Continuar", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Id Actividad Incorrecto")
            Reset()
            Me.Close()
            Dispose()

            Exit Sub

        End If

        ' Both options unchecked means no new status was chosen.
        If OptCancelado.Checked = False And OptFinalizado.Checked = False Then

            MsgBox("Selecciona el Estatus Para Marcar la Actividad ( CANCELADO O FINALIZADO )", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Estatus Incorrecto")

            Exit Sub

        End If

        If Trim(TxtRespuesta.Text) = "" Then

            MsgBox("Debes Escribir la Respuesta de Finalizacion Para Esta Actividad", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Estatus Incorrecto")

            Exit Sub

        End If

        If OptCancelado.Checked = True Then
            EstatusNuevoActividad = "CANCELADO"
        Else
            EstatusNuevoActividad = "FINALIZADO"
        End If

        Glb_cnnServer.Dispose()
        Transa = Glb_cnnServer.BeginTransaction
        ' A True result commits and closes the form; any other result rolls back and leaves the
        ' form open.
        If CambiaEstatusActividadCRM(txtIdActividad.Text, EstatusNuevoActividad, Transa) Then
            Transa.Commit()
            Me.Close()
        Else
            Transa.Rollback()
        End If

    End Sub

    Private Sub OptCancelado_CheckedChanged(sender As Object, e As EventArgs) Handles OptCancelado.CheckedChanged

    End Sub
    Private Sub OptFinalizado_CheckedChanged(sender As Object, e As EventArgs) Handles OptFinalizado.CheckedChanged

    End Sub

    Private Sub cmdCancela_Click(sender As Object, e As EventArgs) Handles cmdCancela.Click

        MsgBox("Accion Cancelada", MsgBoxStyle.Information, "Accion Cancelada")
        Reset()
        Me.Close()
        Dispose()
        Exit Sub

    End Sub
    ''' <summary>
    ''' TxtTitulo and the option buttons are not cleared here.
    ''' </summary>
    Private Sub Reset()

        TxtDescripcion.Text = ""
        TxtEstatus.Text = ""
        txtIdActividad.Text = ""
        TxtRespuesta.Text = ""
        TxtFum.Text = ""
        TxtUsuario.Text = ""

    End Sub

End Class
