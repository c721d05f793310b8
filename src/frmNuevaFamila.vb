''' <summary>
''' Registers a new family under the division and department picked in the two combo boxes, refusing
''' blank names and names that ExisteFamilia already counts. While the pointer is over the cancel
''' button, the shared NetVariables.BtnCancelar flag is set, which skips the duplicate check on
''' focus loss so the user can leave the field and cancel. After a successful insert, the TxtNombre
''' value goes to aMarca and both text boxes are cleared for another entry.
''' </summary>
Public Class frmNuevaFamila
    Private Sub TxtFamilia_LostFocus(sender As Object, e As EventArgs) Handles TxtFamilia.LostFocus
        ' Focus leaves the text box before the cancel click fires, so this skip stops a duplicate
        ' warning from pulling focus back.
        If NetVariables.BtnCancelar = True Then
            Exit Sub
        End If
        ' A count of one or more means the name already exists. The text is highlighted and
        ' focused again for correction.
        If ExisteFamilia(Trim(TxtFamilia.Text)) >= 1 Then
            MsgBox("La Familia : " & Trim(TxtFamilia.Text) & " ya existe en la base de Datos", MsgBoxStyle.Critical, "Familia Existente")
            pubResalta(TxtFamilia)
            TxtFamilia.Focus()
        End If
    End Sub

    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        NetVariables.BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        NetVariables.BtnCancelar = True
    End Sub
    ''' <summary>
    ''' MouseEnter and MouseHover set the flag; clearing it here turns the LostFocus check back on.
    ''' </summary>
    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        NetVariables.BtnCancelar = False
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If Len(Trim(TxtFamilia.Text)) <= 0 Then
            MsgBox("El Nombre de la Familia es Obligatorio, Verifica ", MsgBoxStyle.Critical, "Falta Nombre Familia")

        ElseIf ExisteFamilia(Trim(TxtFamilia.Text)) >= 1 Then
            MsgBox("La Familia : " & Trim(TxtFamilia.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "La Familia ya Existe en el Sistema")
        Else
            ' The codes come from SelectedValue and the display names from Text. The form is
            ' cleared only when the insert returns True, so entries stay after a failure.
            If InsertaFamilia(CStr(CmbDivision.SelectedValue), CmbDivision.Text.Trim, CStr(CmbDeptos.SelectedValue), CmbDeptos.Text.Trim, Trim(TxtFamilia.Text), Trim(TxtNombre.Text), "") = True Then
                MsgBox("La Familia : " & Trim(TxtFamilia.Text) & " Se Registro Correctamente", MsgBoxStyle.Information, "Familia Registrada Correctamente")
                aMarca = Trim(TxtNombre.Text)
                TxtFamilia.Text = ""
                TxtNombre.Text = ""
                TxtFamilia.Focus()
            End If
        End If
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        TxtFamilia.Text = ""
        TxtNombre.Text = ""
        Me.Close()
    End Sub

    Private Sub frmNuevaFamila_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on load so an earlier name is not read as new.
        aMarca = ""
        NetVariables.BtnCancelar = False
        ' The lists are loaded before their Text is set, so those assignments have entries to
        ' match.
        CargaDivisiones(CmbDivision, False)
        CmbDivision.Text = aDivision
        CargaDepartamentos(CmbDeptos, "", False)
        CmbDeptos.Text = aDepartamento
    End Sub
End Class
