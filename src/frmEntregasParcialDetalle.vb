Imports calvaTix.RegistroReparto

''' <summary>The invoices of an optimisation request, opened from frmEntregasParcialAutorizacion.</summary>
Public Class frmEntregasParcialDetalle
    Inherits Form

    Private _controller As New Optimizacion.OptimizacionController
    Private _utils As New Utils
    ''' <summary>
    ''' Fixed by the constructor. OnLoad reads the invoices of this request once, and nothing
    ''' refreshes them afterwards.
    ''' </summary>
    Private _idSolicitud As String
    Friend dgvDetalle As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New(ByVal idSolicitud As String)
        _idSolicitud = idSolicitud
        Text = "Detalle de la solicitud " & idSolicitud
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(dgvDetalle)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _utils.ConfiguraGrid(dgvDetalle, True)
        dgvDetalle.ReadOnly = True
        ' A failed load shows a warning and leaves the grid empty, but the form stays open.
        Try
            dgvDetalle.DataSource = _controller.SolicitudDiariaCarga(_idSolicitud)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Detalle solicitud)")
        End Try
    End Sub
End Class
