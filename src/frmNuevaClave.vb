Imports System.Data.SqlClient

''' <summary>
''' The quick "new key" dialogs of the article forms (frmNuevaDivision, frmNuevoDepartamento): a code
''' and a name saved in the catalogue's table. On closing, Guardada has handed the new name to the
''' caller, which selects it in its reloaded combo.
''' </summary>
Public MustInherit Class frmNuevaClave
    Inherits Form

    Friend WithEvents TxtClave As New TextBox With {.Location = New Point(90, 12), .Width = 80, .CharacterCasing = CharacterCasing.Upper, .MaxLength = 10}
    Friend WithEvents TxtNombre As New TextBox With {.Location = New Point(90, 40), .Width = 260, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents CmdAceptar As New Button With {.Location = New Point(170, 72), .Width = 85, .Text = "Aceptar"}
    Friend WithEvents CmdCancela As New Button With {.Location = New Point(265, 72), .Width = 85, .Text = "Cancelar"}

    Private ReadOnly Catalogo As String
    Private ReadOnly ConArticulo As String
    Private ReadOnly Insercion As String

    ''' <param name="Catalogo">"Division", "Departamento": the window's and the messages' word.</param>
    ''' <param name="ConArticulo">The word with its article ("La Division") that the messages begin with.</param>
    ''' <param name="Tabla">The table, whose key column is Columna.</param>
    Protected Sub New(ByVal Titulo As String, ByVal Etiqueta As String, ByVal Catalogo As String, ByVal ConArticulo As String,
                      ByVal Tabla As String, ByVal Columna As String)
        Me.Catalogo = Catalogo
        Me.ConArticulo = ConArticulo
        Insercion = "INSERT INTO " & Tabla & " (" & Columna & ", Nombre, IdUsuario, Fum) VALUES (@Clave, @Nombre, @Usuario, @Fum)"
        Text = Titulo
        ClientSize = New Size(364, 108)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        AcceptButton = CmdAceptar
        CancelButton = CmdCancela
        Controls.AddRange(New Control() {New Label With {.Text = Etiqueta, .Location = New Point(12, 15), .AutoSize = True}, TxtClave,
                                         New Label With {.Text = "Nombre", .Location = New Point(12, 43), .AutoSize = True}, TxtNombre, CmdAceptar, CmdCancela})
    End Sub

    ''' <summary>How many rows of the catalogue hold the key.</summary>
    Protected MustOverride Function Existe(ByVal Clave As String) As Integer

    ''' <summary>Hands the saved name to the callers ("" when nothing was saved).</summary>
    Protected MustOverride Sub Guardada(ByVal Nombre As String)

    Private Sub frmNuevaClave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Guardada("")
        TxtClave.Text = ""
        TxtNombre.Text = ""
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        If Trim(TxtClave.Text) = "" Or Trim(TxtNombre.Text) = "" Then
            MsgBox(ConArticulo & " y su Nombre son Obligatorios, Verifica ", MsgBoxStyle.Critical, "Falta " & Catalogo)
            Exit Sub
        End If
        If Existe(Trim(TxtClave.Text)) >= 1 Then
            MsgBox(ConArticulo & " : " & Trim(TxtClave.Text) & " ya existe en la Base de Datos, Verifica ", MsgBoxStyle.Critical, ConArticulo & " ya Existe")
            Exit Sub
        End If
        Using Cmd As New SqlCommand(Insercion, Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Clave", Trim(TxtClave.Text))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.ExecuteNonQuery()
        End Using
        Guardada(Trim(TxtNombre.Text))
        Close()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        Close()
    End Sub

End Class
