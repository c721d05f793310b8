''' <summary>
''' Recalculates inventory stock for a chosen company and fiscal year. On load, the company combo is
''' filled only if it is empty, and the year defaults to the current one. The recalc button checks
''' the year, then passes the trimmed company and year text to SP_ActualizaExistencias. The progress
''' bar is set to fixed steps (0, 50, 100) around that single call.
''' </summary>
Public Class FrmRecalculaSaldosInv
    Private Sub FrmRecalculaSaldosInv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Trim(Cbo_id_Empresa.Text) = "" Then

            pubRellenarCboEmpresas(Cbo_id_Empresa, False)

            ' The global company is preset only when the list has more than one entry.
            If Cbo_id_Empresa.Items.Count > 1 Then
                Cbo_id_Empresa.Text = Glb_Id_Empresa
            End If
        Else
            Cmd_Recalcular.Focus()
        End If
        Msk_Ejercicio.Text = Year(Date.Today)
    End Sub

    Private Sub Cmd_Recalcular_Click(sender As Object, e As EventArgs) Handles Cmd_Recalcular.Click
        ' Any runtime error jumps to L0, which restores the cursor and shows the error's
        ' description.
        On Error GoTo L0
        Barra.Value = 0
        If Trim(Msk_Ejercicio.Text) = "" Or Not IsNumeric(Msk_Ejercicio.Text) Then
            MsgBox("Debes selecionar el ejercicio para El recalculo de existencias", MsgBoxStyle.Exclamation, "Selecciona el Ejercicio")
            Exit Sub
        End If

        Barra.Maximum = 100
        Cursor = Cursors.WaitCursor

        ' The bar stays at 50 for the whole blocking call; it does not track real progress.
        Barra.Value = 50

        If Not SP_ActualizaExistencias(Cbo_id_Empresa.Text.Trim(), Msk_Ejercicio.Text.Trim()) Then
            ' On failure the bar is left at 50 until the next click resets it to 0.
            Cursor = Cursors.Default
            MsgBox("Error al recalcular existencias.", MsgBoxStyle.Information, "Existencias")
            Exit Sub
        Else
            Barra.Value = 100
            Cursor = Cursors.Default
            MsgBox("Proceso de Inventarios Recalculados Finalizado......", MsgBoxStyle.Information, "El Proceso Finalizao Satisfactoriamente")
            Barra.Value = 0
            Msk_Ejercicio.Focus()
        End If
        Exit Sub
L0:
        Cursor = Cursors.Default
        MsgBox(Err().Description, MsgBoxStyle.Critical, "Error en el proceso de Recalculo de Inventarios")
    End Sub

    Private Sub Cmd_Salir_Click(sender As Object, e As EventArgs) Handles Cmd_Salir.Click
        Close()
    End Sub
End Class
