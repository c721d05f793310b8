''' <summary>
''' Shows the in-transit entries for one order and tracking number: on load it runs the stored
''' procedure Prov.KardexTransito with option 2, filtered by Rastreo and Pedido, binds the returned
''' table to the grid and shows NombreArticulo in the text box. Callers must set these public fields
''' before the form loads, since Load reads them only once.
''' </summary>
Public Class FrmArticulosEnFactruas
    Public CodigoArticulo As String
    Public Pedido As String
        Public Rastreo As String
    Public NombreArticulo As String
    Private _ClaseGenerica As New consultasGenericas_transito
    Private Sub FrmArticulosEnFactruas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim diccionarioParametros As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        diccionarioParametros.Add("nameProcedure", "Prov.KardexTransito")
        diccionarioParametros.Add("@Articulo", "")
        diccionarioParametros.Add("@Sucursal", "")
        diccionarioParametros.Add("@empresa", NetVariables.Glb_Id_Empresa)
        diccionarioParametros.Add("@FechaInicio", Date.Now)
        diccionarioParametros.Add("@FechaFin", Date.Now)
            diccionarioParametros.Add("@Rastreo", Rastreo)
        diccionarioParametros.Add("@Pedido", Pedido)
        diccionarioParametros.Add("@opc", 2)
        diccionarioParametros.Add("@iError", 0)
        diccionarioParametros.Add("@msg", "")

        Dim _Tabla As DataTable = _ClaseGenerica.GetConsultaSP(diccionarioParametros)
        ' Unbinding first matters because Rows.Clear throws on a grid that is still data-bound.
        GridKardex.DataSource = Nothing
        GridKardex.Rows.Clear()
        GridKardex.DataSource = _Tabla
        TextBox1.Text = NombreArticulo
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
End Class
