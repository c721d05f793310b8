''' <summary>
''' Registers a brand: a trimmed name is required, ExisteMarca must report no match, then
''' InsertaMarca receives name, type and id. On finishing or cancelling, the id text goes into
''' aMarca before the fields clear, and BtnCancelar tracks whether the pointer is over CmdCancela.
''' </summary>
Public Class frmNuevaMarca

    Private Sub frmNuevaMarca_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Trimming first makes a name of only spaces count as length 0 and be rejected.
        If Len(Trim(TxtNombre.Text)) <= 0 Then
            MsgBox("El Nombre de la Marca es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Nombre MARCA")
            Exit Sub
        End If

        If ExisteMarca(Trim(TxtNombre.Text)) >= 1 Then
            MsgBox("La MArca : " & Trim(TxtNombre.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "La Marca ya Existe en el Sistema")
        Else
            ' Name and type are trimmed but the id is passed as typed; a False result shows
            ' nothing and leaves the form open.
            If InsertaMarca(Trim(TxtNombre.Text), Trim(txtTipo.Text), txtId_Marca.Text) Then
                Dim respuesta As Integer
                respuesta = MsgBox("La Marca : " & Trim(txtId_Marca.Text) & " Se Registro CorrectamenteDeseas registrar otra Marca en el Sistema ?", vbYesNo + vbInformation, "Marca Registrada Correctamente")
                ' Either answer stores the id in aMarca and clears id and name; only Yes keeps the
                ' form open for another entry.
                If respuesta = vbYes Then
                    aMarca = Trim(txtId_Marca.Text)
                    txtId_Marca.Text = ""
                    TxtNombre.Text = ""
                    txtId_Marca.Focus()
                Else
                    aMarca = Trim(txtId_Marca.Text)
                    txtId_Marca.Text = ""
                    TxtNombre.Text = ""
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        aMarca = Trim(txtId_Marca.Text)
        txtId_Marca.Text = ""
        TxtNombre.Text = ""
        Me.Close()
    End Sub
End Class
