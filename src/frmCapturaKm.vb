''' <summary>
''' Collects a movement, a type (E or S) and a kilometer reading, checks that each is filled and
''' that the reading is numeric, then asks for confirmation before passing them to
''' Conexiones.ALM_SP_RegistraKm_OrdenReparto. NetVariables.iActualizaGrid records the outcome: 1
''' after a successful save, 0 when the user cancels.
''' </summary>
Public Class frmCapturaKm
    Private Sub frmCapturaKm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        'Validamos tenga Contenido
        If Len(Trim(Me.txtMovimiento.Text)) <= 0 Then
            MsgBox("No se especifico el movimiento, verifique informacion e intente nuevamente ", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Len(Trim(Me.txtTipo.Text)) <= 0 Then
            MsgBox("No se especifico el tipo (E,S), verifique informacion e intente nuevamente ", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' IsNumeric here guarantees that the CDbl conversion further down cannot fail on this
        ' text.
        If Len(Trim(Me.txt_Km.Text)) <= 0 OrElse Not IsNumeric(Me.txt_Km.Text) Then
            MsgBox("No se especifico el km, verifique informacion e intente nuevamente ", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If


        Dim respuesta As MsgBoxResult = MsgBox("Deseas Actualizar la informacion ?", MsgBoxStyle.OkCancel, "Registro de Kilometraje")
        If respuesta = MsgBoxResult.Ok Then
            ' Values are passed by position: 0 is the movement, 1 the kilometers, 2 the type.
            Dim DatosTraslado(2) As String

            DatosTraslado(0) = Trim(Me.txtMovimiento.Text)
            ' Round-tripping through CDbl normalizes the reading, so " 1500.50" is sent as
            ' "1500.5".
            DatosTraslado(1) = CStr(CDbl(Me.txt_Km.Text))
            DatosTraslado(2) = Trim(Me.txtTipo.Text)

            Dim resultado(4) As String
            resultado = Conexiones.ALM_SP_RegistraKm_OrdenReparto(DatosTraslado)

            ' Val reads the leading number of the status, so any nonzero value keeps the form open
            ' for correction, while zero or non-numeric text counts as success.
            If Val(resultado(0)) <> 0 Then
                MsgBox("No fue posible  Actualizar el registro, verifique informacion e intente nuevamente ", MsgBoxStyle.Exclamation, "")
                Exit Sub
            Else
                MsgBox("El registo se ha actualizado Satisfactoriamente", MsgBoxStyle.Information, "")
                NetVariables.iActualizaGrid = 1
                Close()
            End If


        End If

    End Sub


    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Me.Close()
        NetVariables.iActualizaGrid = 0
    End Sub

    Private Sub pnlTipoEntrega_Paint(sender As Object, e As PaintEventArgs) Handles pnlTipoEntrega.Paint

    End Sub

    Private Sub txt_Km_TextChanged(sender As Object, e As EventArgs) Handles txt_Km.TextChanged

    End Sub

    Private Sub txtFolioFactura_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_Km_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Km.KeyPress
        'Llama a la funcion de validar solo numeros
        VOficina.Key_SoloNumeros(e)
    End Sub
End Class
