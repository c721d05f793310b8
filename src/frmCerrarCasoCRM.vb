' Changes the status of a CRM case to active, cancelled or finalized, recording a reason. On load
' it reads the hidden fields txtIdCliente, txtFolioCaso, txtGeneraCaso and txtNuevoEstatus, so
' they must be filled before the form is shown. It then lists the client's open cases and shows
' the current status. Accept checks the date, the chosen status, the reason and, for closing
' statuses, authorization, then calls SP_UpdateEstatusCasos. Success and failure both end by
' resetting and closing the form.
Imports System.Data.SqlClient
Imports System.Security.Cryptography


Public Class frmCerrarCasoCRM
    Dim Transa As SqlClient.SqlTransaction

    Private Sub frmCerrarCasoCRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Reset runs first, so a preset txtNuevoEstatus leaves the options disabled, and the
        ' checks below tick the matching one.
        Reset()

        Call CargaUsuarios(CmbGenero, True, "id")

      
        ' Reset has just cleared this selection, so this is the only thing that picks the case
        ' creator.
        CmbGenero.SelectedValue = txtGeneraCaso.Text


        Call CargaCasosCliente(CmbFolioCaso, Trim(txtIdCliente.Text), "ABIERTOS", Trim(txtFolioCaso.Text)) ' CARGA CASOS PARA EL CLIENTE SELECCIONADO
        ' The folio passed in is listed first, and selected only when one was passed in.
        If Trim(txtFolioCaso.Text) <> "0" And Trim(txtFolioCaso.Text) <> "" Then
            If CmbFolioCaso.Items.Count >= 1 Then
                CmbFolioCaso.SelectedIndex = 0
            Else
                CmbFolioCaso.SelectedIndex = -1

            End If
        End If


        ' Kept so Accept can reject a new status equal to the current one.
        TxtEstatus.Text = DameEstatusCaso(txtFolioCaso.Text)

        If Trim(txtNuevoEstatus.Text) = "ACTIVO" Then
            OptActivo.Checked = True

        Else
            OptActivo.Checked = False

        End If
        If Trim(txtNuevoEstatus.Text) = "CANCELADO" Then
            OptCancelado.Checked = True
        Else
            OptCancelado.Checked = False

        End If
        If Trim(txtNuevoEstatus.Text) = "FINALIZADO" Then
            OptFinalizado.Checked = True
        Else
            OptFinalizado.Checked = False

        End If
    End Sub


    Private Sub Reset()
       
        TxtDescripcion.Text = ""
        TxtUsuario.Text = Trim(Glb_Usuario)
        TxtFum.Text = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        CmbGenero.SelectedIndex = -1
        ' A preset status locks the choice. With none, every option is enabled and unchecked.
        If txtNuevoEstatus.Text.Trim.Length > 0 Then
            OptActivo.Enabled = False
            OptCancelado.Enabled = False
            OptFinalizado.Enabled = False
        Else
            OptActivo.Enabled = True
            OptCancelado.Enabled = True
            OptFinalizado.Enabled = True
            OptActivo.Checked = False
            OptCancelado.Checked = False
            OptFinalizado.Checked = False
        End If

      

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' DateAdd gives midnight three days back. If today is the 10th, any time on the 7th passes
        ' and 23:59 on the 6th is rejected.
        If DpFechaCreacion.Value < DateAdd(DateInterval.Day, -3, Date.Today) Then
            MsgBox("No Puedes Cambiar el Estatus Actual del Caso Con Una Fecha Menor a 3 Dias de la Fecha Actual, Verifica Fechas", MsgBoxStyle.Critical, "Fecha de Movimiento Incorrecta")
            Exit Sub

        End If
        ' Any runtime error after this point goes to Salir, which reports the error and closes the
        ' form.
        On Error GoTo Salir
        Dim Estatus As String = ""
        ' The options are tested in order, so a later checked option overrides an earlier one.
        If Me.OptActivo.Checked = True Then
            Estatus = "ACTIVO"


        End If
        If Me.OptCancelado.Checked = True Then
            Estatus = "CANCELADO"


        End If

        If Me.OptFinalizado.Checked = True Then
            Estatus = "FINALIZADO"


        End If
        If Trim(Estatus) = "" Then
            MsgBox("Debes Seleccionar el Nuevo Estatus del Caso", MsgBoxStyle.Exclamation, "Estatus Obligatorio")
            Exit Sub
        End If
        If Trim(TxtEstatus.Text) = Trim(Estatus) Then
            MsgBox("El Estatus Para Modificar del Caso No Puede Ser Igual Al Estatus Actual del Caso, Verifica Nuevo Estatus", MsgBoxStyle.Information, "Estatus Incorrecto")
            Exit Sub
        End If

        If TxtDescripcion.Text.Trim.Length <= 0 Then
            MsgBox("Debes Especificar un Motivo para asignar el nuevo estatus", MsgBoxStyle.Exclamation, "Motivo Obligatorio")

            Exit Sub
        End If

        ' Closing statuses need the case creator, or a supervisor approved through frmSupervisor.
        ' The user ids are compared as text.
        If Estatus.Trim.ToUpper = "FINALIZADO" Or Estatus = "CANCELADO" Or Estatus = "RECHAZADO" Then
            If txtId_Genera.Text <> Glb_Id_Usuario Then
                MsgBox("Solo Quien Genero el Caso o un Supervisor lo pueden Finalizar ", MsgBoxStyle.Exclamation, "Sin Autorizacion para Finalizar Caso")

                frmSupervisor.txtPermisoAutorizacion.Text = "MODIFICAR_ESTATUSCASO"
                frmSupervisor.ShowDialog()

                ' Supervisor is a shared flag set by the frmSupervisor dialog. It is reset to "NO"
                ' after use so one approval does not carry over to a later action.
                If Supervisor <> "SI" Then
                    MsgBox("No Tienes Permiso de Reactivar Casos de Seguimiento del Sistema de CRM) ", MsgBoxStyle.Critical, "Permiso Denegado")
                    Exit Sub

                End If

                Supervisor = "NO"
            End If

        End If

        ' A False result takes the same error path as a runtime error.
        If SP_UpdateEstatusCasos(txtFolioCaso.Text, Trim(Estatus), TxtDescripcion.Text) Then
                MsgBox("El Estatus del Caso Se Modifico Correctamente", vbInformation, "Estatus Modificado")
            Else
                GoTo Salir
            End If

            Call Reset()
            Me.Close()
            Me.Dispose()

        Exit Sub
Salir:
        MsgBox("Error al modificar el estatus del Caso ", vbInformation, "Error  ald intentar Modificar Estatus")
        Call Reset()
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub cmdCancela_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles cmdCancela.Click
        ' Closes without saving anything.
        MsgBox("Accion Cancelada", MsgBoxStyle.Information, "Accion Cancelada")
        Call Reset()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub CmbFolioCaso_LostFocus(sender As Object, e As EventArgs) Handles CmbFolioCaso.LostFocus
        If CmbFolioCaso.Items.Count >= 1 Then
            ' Keeps the folio and status in step with the chosen case, so Accept updates whichever
            ' case is selected in the combo.
            txtFolioCaso.Text = CmbFolioCaso.SelectedValue
            TxtEstatus.Text = DameEstatusCaso(txtFolioCaso.Text)
        End If
    End Sub

    Private Sub OptCancelado_CheckedChanged(sender As Object, e As EventArgs) Handles OptCancelado.CheckedChanged

    End Sub
End Class
