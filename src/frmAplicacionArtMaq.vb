Imports System.Data.SqlClient

''' <summary>
''' Applications of an article to machinery (Aplicaciones_Art_Maq): the machine models an article
''' or part fits. The caller sets lblArticulo and lblDescripcion and shows it as a dialog
''' (frmArticulos, frmArticulosSinInv, FrmSelArtSinInv); the grids there count the active rows.
''' </summary>
Public Class frmAplicacionArtMaq
    Inherits Form

    ''' <summary>
    ''' Its trimmed text is the article key for both the grid query and the insert. It must
    ''' therefore be set before the form becomes visible, because that is when the grid first loads.
    ''' </summary>
    Friend WithEvents lblArticulo As New Label With {.Location = New Point(12, 12), .AutoSize = True, .Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)}
    Friend WithEvents lblDescripcion As New Label With {.Location = New Point(120, 12), .AutoSize = True, .Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)}
    ''' <summary>
    ''' As a drop-down list, it lets the user pick only models already loaded into it. BtnAgregar
    ''' converts its SelectedValue with CInt, so the values must be numeric model ids.
    ''' </summary>
    Friend WithEvents CboModelo As New ComboBox With {.Location = New Point(12, 40), .Width = 330, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents BtnAgregar As New Button With {.Location = New Point(350, 38), .Width = 90, .Text = "Agregar"}
    Friend WithEvents BtnQuitar As New Button With {.Location = New Point(446, 38), .Width = 90, .Text = "Quitar"}
    Friend WithEvents BtnCerrar As New Button With {.Location = New Point(542, 38), .Width = 90, .Text = "Cerrar"}
    ''' <summary>
    ''' Each refresh replaces the DataSource. BtnQuitar reads the Id_Aplicacion cell of CurrentRow,
    ''' so that column must stay in the query.
    ''' </summary>
    Friend WithEvents Grid As New DataGridView With {.Location = New Point(12, 72), .Size = New Size(620, 280), .ReadOnly = True,
        .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Public Sub New()
        Text = "Aplicaciones del articulo en maquinaria"
        ClientSize = New Size(644, 364)
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        Controls.AddRange(New Control() {lblArticulo, lblDescripcion, CboModelo, BtnAgregar, BtnQuitar, BtnCerrar, Grid})
    End Sub

    ''' <summary>
    ''' VisibleChanged fires on both show and hide. Returning while hidden means the model list and
    ''' grid are reloaded only each time the dialog is shown.
    ''' </summary>
    Private Sub frmAplicacionArtMaq_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        CargaModelosMaquinaria(CboModelo, 0, 0, False)
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' A new table is filled on every call and shows only active rows (estatus = 1) for the current
    ''' company and article. The INNER JOIN drops rows whose model is missing. The LEFT JOIN keeps
    ''' models without a type, leaving that column empty.
    ''' </summary>
    Private Sub RellenaGrid()
        Dim Dt As New DataTable
        Using Cmd As New SqlCommand("SELECT A.Id_Aplicacion, T.TipoMaquinaria, M.Modelo, A.Fum FROM Aplicaciones_Art_Maq A " &
                                    "INNER JOIN ModeloMaquinaria M ON M.Id_Modelo = A.Id_Modelo " &
                                    "LEFT JOIN TipoMaquinaria T ON T.Id_TipoMaquinaria = M.Id_TipoMaquinaria " &
                                    "WHERE A.id_empresa = @Empresa AND A.Articulo = @Articulo AND A.estatus = 1 ORDER BY M.Modelo", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            Cmd.Parameters.AddWithValue("@Articulo", Trim(lblArticulo.Text))
            Using Da As New SqlDataAdapter(Cmd)
                Da.Fill(Dt)
            End Using
        End Using
        Grid.DataSource = Dt
    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        ' SelectedValue is Nothing when no model is selected, for example when the list is empty,
        ' so nothing is inserted.
        If CboModelo.SelectedValue Is Nothing Then Exit Sub
        Using Cmd As New SqlCommand("INSERT INTO Aplicaciones_Art_Maq (id_empresa, Articulo, Id_Modelo, estatus, Fum, Id_Usuario) " &
                                    "VALUES (@Empresa, @Articulo, @Modelo, 1, @Fum, @Usuario)", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
            Cmd.Parameters.AddWithValue("@Articulo", Trim(lblArticulo.Text))
            Cmd.Parameters.AddWithValue("@Modelo", CInt(CboModelo.SelectedValue))
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.Parameters.AddWithValue("@Usuario", Glb_Id_Usuario)
            ' The new row is stored as active with the current local time and user, so it appears
            ' in the grid on the refresh that follows.
            Cmd.ExecuteNonQuery()
        End Using
        RellenaGrid()
    End Sub

    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click
        ' With no current row, for example when the grid is empty, nothing is removed.
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' Removal is a soft delete that sets estatus to 0 and stamps Fum. The row stays in the
        ' table but no longer matches the grid query.
        Using Cmd As New SqlCommand("UPDATE Aplicaciones_Art_Maq SET estatus = 0, Fum = @Fum WHERE Id_Aplicacion = @Id", Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@Fum", Date.Now)
            Cmd.Parameters.AddWithValue("@Id", CInt(Grid.CurrentRow.Cells("Id_Aplicacion").Value))
            Cmd.ExecuteNonQuery()
        End Using
        ' The grid is reloaded so the removed row disappears and the current row moves to a
        ' remaining one.
        RellenaGrid()
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub

End Class
