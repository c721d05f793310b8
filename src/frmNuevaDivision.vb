Imports System.Data.SqlClient

''' <summary>
''' Quick "new division" dialog opened from the article forms (frmArticulos, frmArticulosSinInv,
''' frmNuevoArticulo): a code and a name saved in alm.Divisiones. On closing, aDivision holds the
''' new division's name, which the caller selects in its reloaded combo.
''' </summary>
Public Class frmNuevaDivision
    Inherits Form

    Friend WithEvents TxtDivision As New TextBox With {.Location = New Point(90, 12), .Width = 80, .CharacterCasing = CharacterCasing.Upper, .MaxLength = 10}
    Friend WithEvents TxtNombre As New TextBox With {.Location = New Point(90, 40), .Width = 260, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents CmdAceptar As New Button With {.Location = New Point(170, 72), .Width = 85, .Text = "Aceptar"}
    Friend WithEvents CmdCancela As New Button With {.Location = New Point(265, 72), .Width = 85, .Text = "Cancelar"}

    Public Sub New()
        Text = "Nueva Division"
        ClientSize = New Size(364, 108)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        AcceptButton = CmdAceptar
        CancelButton = CmdCancela
        Controls.AddRange(New Control() {New Label With {.Text = "Division", .Location = New Point(12, 15), .AutoSize = True}, TxtDivision,
                                         New Label With {.Text = "Nombre", .Location = New Point(12, 43), .AutoSize = True}, TxtNombre, CmdAceptar, CmdCancela})
    End Sub

    Private Sub frmNuevaDivision_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        aDivision = ""
        TxtDivision.Text = ""
        TxtNombre.Text = ""
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If Trim(TxtDivision.Text) = "" Or Trim(TxtNombre.Text) = "" Then
            MsgBox("La Division y su Nombre son Obligatorios, Verifica ", MsgBoxStyle.Critical, "Falta Division")
            Exit Sub
        End If
        If ExisteDivisiones(Trim(TxtDivision.Text)) >= 1 Then
            MsgBox("La Division : " & Trim(TxtDivision.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "La Division ya Existe")
            Exit Sub
        End If
        Using Cmd As New SqlCommand("INSERT INTO alm.Divisiones (Division, Nombre, IdUsuario, Fum) VALUES (@Division, @Nombre, @Usuario, @Fum)", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Division", Trim(TxtDivision.Text))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.ExecuteNonQuery()
        End Using
        aDivision = Trim(TxtNombre.Text)
        Close()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Close()
    End Sub

End Class
