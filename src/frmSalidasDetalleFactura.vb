Imports calvaTix.RegistroReparto

''' <summary>Items of one invoice of a trip and the quantity that goes in it (partial delivery).</summary>
Public Class frmSalidasDetalleFactura
    Inherits Form

    Private _controller As New Salida.SalidaController
    Private _utils As New Utils
    ''' <summary>
    ''' Set once by the constructor; both the load and the save use this trip and invoice pair.
    ''' </summary>
    Private _idSalida As String
    Private _factura As String

    Friend dgvArticulos As New DataGridView With {.Dock = DockStyle.Fill}
    Friend WithEvents btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True}

    Public Sub New(ByVal idSalida As String, ByVal factura As String)
        _idSalida = idSalida
        _factura = factura
        Text = "Salida " & idSalida & " - factura " & factura
        Width = 700 : Height = 350
        StartPosition = FormStartPosition.CenterParent
        ' With right-to-left flow, Cancelar, added first, sits at the right edge and Guardar to
        ' its left.
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        barra.Controls.Add(btnCancelar)
        barra.Controls.Add(btnGuardar)
        ' The grid is added before the bar so the bottom bar docks first and the grid fills the
        ' rest.
        Controls.Add(dgvArticulos)
        Controls.Add(barra)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _utils.ConfiguraGrid(dgvArticulos, True)
        Try
            dgvArticulos.DataSource = _controller.SalidaFacturaArticulos(_idSalida, _factura)
            _utils.ReadOnlyGrid(dgvArticulos, True)
            dgvArticulos.Columns("cantidadProgramada").ReadOnly = False
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga artículos)")
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim dt = TryCast(dgvArticulos.DataSource, DataTable)
        If dt Is Nothing Then Return
        ' Commits a cell still being edited, so a quantity typed without leaving the cell reaches
        ' the DataTable before the rows are read.
        dgvArticulos.EndEdit()
        Dim renglones As New List(Of Integer)
        Dim cantidades As New List(Of Decimal)
        ' Every row is sent, edited or not, as two parallel lists in which renglones(i) pairs with
        ' cantidades(i).
        For Each r As DataRow In dt.Rows
            renglones.Add(CInt(r("renglon")))
            cantidades.Add(CDec(r("cantidadProgramada")))
        Next
        Dim msg As String = String.Empty
        Dim ok As Boolean
        Try
            ok = _controller.SalidaFacturaArticulosGuarda(_idSalida, _factura, renglones, cantidades, msg)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Guardar entrega parcial)")
            Return
        End Try
        _utils.MuestraMensaje(msg, "Guardar entrega parcial", ok)
        ' The dialog closes only on success, so a rejected quantity can be corrected and saved
        ' again.
        If ok Then Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
