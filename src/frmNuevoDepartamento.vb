Imports System.Data.SqlClient

''' <summary>
''' Quick "new department" dialog opened from the article forms (frmArticulos, frmArticulosSinInv,
''' frmNuevoArticulo): a code and a name saved in alm.Departamentos. On closing, aDepartamento holds the
''' new department's name, which the caller selects in its reloaded combo.
''' </summary>
Public Class frmNuevoDepartamento
    Inherits Form

    Friend WithEvents TxtDepto As New TextBox With {.Location = New Point(90, 12), .Width = 80, .CharacterCasing = CharacterCasing.Upper, .MaxLength = 10}
    Friend WithEvents TxtNombre As New TextBox With {.Location = New Point(90, 40), .Width = 260, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents CmdAceptar As New Button With {.Location = New Point(170, 72), .Width = 85, .Text = "Aceptar"}
    Friend WithEvents CmdCancela As New Button With {.Location = New Point(265, 72), .Width = 85, .Text = "Cancelar"}

    Public Sub New()
        Text = "Nuevo Departamento"
        ClientSize = New Size(364, 108)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        AcceptButton = CmdAceptar
        CancelButton = CmdCancela
        Controls.AddRange(New Control() {New Label With {.Text = "Depto", .Location = New Point(12, 15), .AutoSize = True}, TxtDepto,
                                         New Label With {.Text = "Nombre", .Location = New Point(12, 43), .AutoSize = True}, TxtNombre, CmdAceptar, CmdCancela})
    End Sub

    Private Sub frmNuevoDepartamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        aDepartamento = ""
        TxtDepto.Text = ""
        TxtNombre.Text = ""
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If Trim(TxtDepto.Text) = "" Or Trim(TxtNombre.Text) = "" Then
            MsgBox("El Departamento y su Nombre son Obligatorios, Verifica ", MsgBoxStyle.Critical, "Falta Departamento")
            Exit Sub
        End If
        If ExisteDeptos(Trim(TxtDepto.Text)) >= 1 Then
            MsgBox("El Departamento : " & Trim(TxtDepto.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, "El Departamento ya Existe")
            Exit Sub
        End If
        Using Cmd As New SqlCommand("INSERT INTO alm.Departamentos (Depto, Nombre, IdUsuario, Fum) VALUES (@Depto, @Nombre, @Usuario, @Fum)", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Depto", Trim(TxtDepto.Text))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.ExecuteNonQuery()
        End Using
        aDepartamento = Trim(TxtNombre.Text)
        Close()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Close()
    End Sub

End Class
