''' <summary>
''' On load, fills an empty company combo and defaults both year boxes to the current year and the
''' next.
''' </summary>
Public Class FrmTraspasaSaldos

    Private Sub FrmTraspasaSaldos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Trim(Cbo_id_Empresa.Text) = "" Then
            pubRellenarCboEmpresas(Cbo_id_Empresa, False)
            ' The global company is preselected only when the combo holds more than one entry.
            If Cbo_id_Empresa.Items.Count > 1 Then
                Cbo_id_Empresa.Text = Glb_Id_Empresa
            End If
        Else
            Cmd_Recalcular.Focus()
        End If


        Msk_Ejercicio_Ant.Text = Year(Today)
        Msk_Ejercicio_Sig.Text = Year(Today) + 1

    End Sub


    Private Sub Cmd_Recalcular_Click(sender As Object, e As EventArgs) Handles Cmd_Recalcular.Click


    End Sub
End Class
