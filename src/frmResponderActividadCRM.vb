' Lets the user close out the CRM activity whose id must already be in txtIdActividad when the
' form loads. Load fills date, user, status, title and description, then closes the form if the
' activity is missing or its status is neither ACTIVO nor REALIZADO. Accept checks the id, option
' and response, then saves the new status through CambiaEstatusActividadCRM inside the transaction
' in Transa.
Imports System.Data.SqlClient
Public Class frmResponderActividadCRM

    ''' <summary>
    ''' Created anew on each accept attempt and either committed or rolled back within that click.
    ''' </summary>
    Dim Transa As SqlTransaction

    Private Sub frmResponderActividadCRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TxtFum.Text = Format(DateTime.Today, "dd/MM/yyyy")
        TxtUsuario.Text = Format(Glb_Usuario, "")
        ' Status, title and description are looked up before the existence check, so these calls
        ' run even for an unknown id.
        TxtEstatus.Text = DameEstatusActividadCRM(Trim(txtIdActividad.Text))
        TxtTitulo.Text = TraerDetallesActividadCRM(txtIdActividad.Text, "TituloActividad")
        TxtDescripcion.Text = TraerDetallesActividadCRM(txtIdActividad.Text, "DescripcionActividad")

        If ExisteActividadCRM(Trim(txtIdActividad.Text)) <= 0 Then
            MsgBox("La Actvidad Con El Folio : " + Trim(txtIdActividad.Text) + ", No Fue Localizada en La Base de Datos", MsgBoxStyle.Critical, "Actividad no Localizada")
            Call Reset()
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        ' Example: status CANCELADO reaches the else branch and the form closes unchanged; ACTIVO
        ' or REALIZADO preselects the Realizado option.
        If Trim(TxtEstatus.Text) = "ACTIVO" Or Trim(TxtEstatus.Text) = "REALIZADO" Then
            OptRealizado.Checked = True
        Else
            MsgBox("La Actividad No Es Presenta Un Estatus 'ACTIVO', No es Posible Modificar el Estatus", MsgBoxStyle.Critical, "Fecha de Movimiento Incorrecta")
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If Trim(txtIdActividad.Text) = "" Then
            MsgBox("El Id de la Actividad es Incorrecto, Imposible Continuar", MsgBoxStyle.Critical, "Id Actividad Incorrecto")
            Call Reset()
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        Dim Estatus As String

        ' OptActivo maps to CANCELADO; any other state yields REALIZADO.
        If OptActivo.Checked = True Then
            Estatus = "CANCELADO"
        Else
            Estatus = "REALIZADO"
        End If

        ' Estatus is already assigned above, but this check stops the save when neither option is
        ' picked.
        If OptActivo.Checked = False And OptRealizado.Checked = False Then
            MsgBox("Selecciona el Estatus Para Marcar la Actividad ( CANCELADO O REALIZADO )", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        If Trim(TxtRespuesta.Text) = "" Then
            MsgBox("Debes Escribir la Respuesta de Finalizacion Para Esta Actividad", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        Glb_cnnServer.Dispose()
        Transa = Glb_cnnServer.BeginTransaction
        ' On failure the form stays open so the user can retry.
        If CambiaEstatusActividadCRM(txtIdActividad.Text, Estatus, Transa, TxtRespuesta.Text) Then
            Transa.Commit()
            Me.Close()
        Else
            Transa.Rollback()
        End If

    End Sub

    Private Sub OptActivo_CheckedChanged(sender As Object, e As EventArgs) Handles OptActivo.CheckedChanged

    End Sub

    Private Sub OptRealizado_CheckedChanged(sender As Object, e As EventArgs) Handles OptRealizado.CheckedChanged

    End Sub

    Private Sub cmdCancela_Click(sender As Object, e As EventArgs) Handles cmdCancela.Click

        MsgBox("Accion Cancelada", MsgBoxStyle.Information, "Accion Cancelada")
        Call Reset()
        Me.Close()
        Me.Dispose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Clears the displayed fields; the title and option selection are left as they are.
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
