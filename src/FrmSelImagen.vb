''' <summary>
''' Shows the image held in selImagen, stretched to fill the picture box, until the user clicks
''' Regresar.
''' </summary>
Public Class FrmSelImagen
    Private Sub FrmSelImagen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pBox.Image = selImagen
        pBox.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub
    Private Sub CmdRegresar_Click(sender As Object, e As EventArgs) Handles CmdRegresar.Click
        Me.Close()
    End Sub
End Class
