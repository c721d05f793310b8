''' <summary>
''' Loading modal: a small borderless window with the "Cargando" animation, shown while a long
''' query or import runs (frmImportaProyeccionVta creates one).
''' </summary>
Public Class frm_modalCargando
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        Size = New Size(220, 120)
        Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.CenterImage, .Image = My.Resources.Resources.Cargando})
        Controls.Add(New Label With {.Dock = DockStyle.Bottom, .Text = "Cargando...", .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

End Class
