Imports System.Data.SqlClient

''' <summary>
''' Delivery dimensions of an article (alm.ArticulosDimensiones): length, width and height in
''' centimetres and weight in kilograms, per company. Opened by frmArticulos' Dimensiones button
''' for the selected row.
''' </summary>
Public Class frmArticulosDimensiones
    Inherits Form

    ''' <summary>
    ''' Article code and company, each trimmed once in the constructor, form the key used by both
    ''' the load query and the save batch.
    ''' </summary>
    Private ReadOnly _articulo As String
    Private ReadOnly _empresa As String

    Friend WithEvents lblArticulo As New Label With {.Location = New Point(12, 12), .AutoSize = True, .Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)}
    ''' <summary>
    ''' NumericUpDown's default Minimum is 0, so each dimension runs from 0 to 100000 with two
    ''' decimals. The weight below keeps three decimals, for example 1.250 kg.
    ''' </summary>
    Friend WithEvents TxtLargo As New NumericUpDown With {.Location = New Point(120, 44), .Width = 100, .DecimalPlaces = 2, .Maximum = 100000}
    Friend WithEvents TxtAncho As New NumericUpDown With {.Location = New Point(120, 72), .Width = 100, .DecimalPlaces = 2, .Maximum = 100000}
    Friend WithEvents TxtAlto As New NumericUpDown With {.Location = New Point(120, 100), .Width = 100, .DecimalPlaces = 2, .Maximum = 100000}
    Friend WithEvents TxtPeso As New NumericUpDown With {.Location = New Point(120, 128), .Width = 100, .DecimalPlaces = 3, .Maximum = 100000}
    Friend WithEvents CmdAceptar As New Button With {.Location = New Point(150, 164), .Width = 85, .Text = "Aceptar"}
    Friend WithEvents CmdCancela As New Button With {.Location = New Point(245, 164), .Width = 85, .Text = "Cancelar"}

    ''' <summary>
    ''' Builds the whole dialog in code. Nombre only feeds the caption label and is not kept.
    ''' </summary>
    Public Sub New(ByVal Articulo As String, ByVal Nombre As String, ByVal Empresa As String)
        _articulo = Trim(Articulo)
        _empresa = Trim(Empresa)
        Text = "Dimensiones del Articulo"
        ClientSize = New Size(344, 200)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ' Pressing Escape raises the Cancelar click, which closes the dialog without saving.
        CancelButton = CmdCancela
        lblArticulo.Text = _articulo & "  " & Trim(Nombre)
        Controls.AddRange(New Control() {lblArticulo,
            New Label With {.Text = "Largo (cm)", .Location = New Point(12, 47), .AutoSize = True}, TxtLargo,
            New Label With {.Text = "Ancho (cm)", .Location = New Point(12, 75), .AutoSize = True}, TxtAncho,
            New Label With {.Text = "Alto (cm)", .Location = New Point(12, 103), .AutoSize = True}, TxtAlto,
            New Label With {.Text = "Peso (kg)", .Location = New Point(12, 131), .AutoSize = True}, TxtPeso,
            CmdAceptar, CmdCancela})
    End Sub

    ''' <summary>
    ''' Fills the four boxes from the stored row for this company and article. When no row exists
    ''' they stay at 0, and saving then creates the first row.
    ''' </summary>
    Private Sub frmArticulosDimensiones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using Cmd As New SqlCommand("SELECT Largo, Ancho, Alto, Peso FROM alm.ArticulosDimensiones WHERE Id_Empresa = @Empresa AND Articulo = @Articulo", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Empresa", _empresa)
            Cmd.Parameters.AddWithValue("@Articulo", _articulo)
            Using Dr = Cmd.ExecuteReader()
                ' Only the first row read is used.
                If Dr.Read() Then
                    TxtLargo.Value = CDec(Dr("Largo"))
                    TxtAncho.Value = CDec(Dr("Ancho"))
                    TxtAlto.Value = CDec(Dr("Alto"))
                    TxtPeso.Value = CDec(Dr("Peso"))
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The delete followed by the insert in one batch replaces any earlier dimensions. After a
    ''' save, the key holds only the row just written, so the same statement serves articles with
    ''' and without stored dimensions.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Using Cmd As New SqlCommand("DELETE FROM alm.ArticulosDimensiones WHERE Id_Empresa = @Empresa AND Articulo = @Articulo; " &
                                    "INSERT INTO alm.ArticulosDimensiones (Id_Empresa, Articulo, Largo, Ancho, Alto, Peso, Fum, Id_Usuario) " &
                                    "VALUES (@Empresa, @Articulo, @Largo, @Ancho, @Alto, @Peso, @Fum, @Usuario)", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Empresa", _empresa)
            Cmd.Parameters.AddWithValue("@Articulo", _articulo)
            ' The Decimal values from the boxes are passed as they are, so AddWithValue infers
            ' decimal parameters.
            Cmd.Parameters.AddWithValue("@Largo", TxtLargo.Value)
            Cmd.Parameters.AddWithValue("@Ancho", TxtAncho.Value)
            Cmd.Parameters.AddWithValue("@Alto", TxtAlto.Value)
            Cmd.Parameters.AddWithValue("@Peso", TxtPeso.Value)
            ' Fum and Id_Usuario record when and by whom the dimensions were last saved, taken
            ' from the client's clock.
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
            Cmd.ExecuteNonQuery()
        End Using
        ' Reached only when ExecuteNonQuery returns. A database error is raised before this line
        ' and leaves the dialog open.
        Close()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' Closes without writing anything.
        Close()
    End Sub

End Class
