' Shows today's deliveries for one branch and lets the user tick which ones a seller picks up.
' OnLoad fills the branch combo from the catalog, selects the global branch value and loads the
' grid through BindGrid, which also reruns on every branch change. Callers read the ticked
' movements, the branch and the selected row's seller through the public functions, and can call
' Recarga to refresh.
Imports calvaTix.RegistroReparto
Imports calvaTix.RegistroReparto.Salida

Public Class frmEntregasVendedor

    Private _utils As Utils = New Utils()
    Private _controller As SalidaController = New SalidaController()

    Private _catalogo As CatalogoController = New CatalogoController

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        _utils.ConfiguraGrid(dgvEntregaVendedor, True)

        Dim dt As DataTable = Nothing
        Try
            dt = _catalogo.Catalogo(Glb_Usuario, CatalogosRegistroReparto.SucursalesCombo, Glb_Id_Empresa, "", "", "")
        Catch ex As Exception
            cbSucursal.Enabled = False
            _utils.MuestraMensajeAdvertencia(ex.Message, "Error (Carga sucursales)")
            Return
        End Try
        ' The handler is detached while the combo is bound so that filling it does not trigger
        ' grid loads for each item.
        RemoveHandler cbSucursal.SelectedValueChanged, AddressOf cbSucursal_SelectedValueChanged
        _utils.BindCombobox(cbSucursal, dt)
        AddHandler cbSucursal.SelectedValueChanged, AddressOf cbSucursal_SelectedValueChanged
        cbSucursal.SelectedValue = Glb_Id_Sucursal
        BindGrid()
    End Sub

    Private Sub BindGrid()
        Dim dt As DataTable = Nothing
        Dim sucursal As String = _utils.ObtenValor(cbSucursal)
        Try
            dt = _controller.EntregaVendedorCarga(sucursal, Date.Today)
        Catch ex As Exception
            _utils.MuestraMensajeAdvertencia("Error: " & ex.Message, "Error (Carga entregas vendedor)")
            ' A failed load leaves the grid with no data source, clearing any earlier rows.
            dt = Nothing
        End Try

        dgvEntregaVendedor.Columns("DgvVendedorRecoge").DataPropertyName = "recoge"
        ' The pickup column is left editable because it is the checkbox ObtenMovimientos reads.
        dgvEntregaVendedor.Columns("DgvVendedorRecoge").ReadOnly = False
        dgvEntregaVendedor.Columns("DgvVendedorMovimiento").DataPropertyName = "movimiento"
        dgvEntregaVendedor.Columns("DgvVendedorFolio").DataPropertyName = "folio"
        dgvEntregaVendedor.Columns("DgvVendedorIdVendedor").DataPropertyName = "idVendedor"
        dgvEntregaVendedor.Columns("DgvVendedorVendedor").DataPropertyName = "vendedor"
        dgvEntregaVendedor.Columns("DgvVendedorCliente").DataPropertyName = "cliente"
        dgvEntregaVendedor.Columns("DgvVendedorEntrega").DataPropertyName = "domicilioEntrega"

        dgvEntregaVendedor.DataSource = dt
    End Sub

    Public Function ObtenMovimientos() As List(Of String)
        Dim lista As List(Of String) = New List(Of String)
        For i As Integer = 0 To dgvEntregaVendedor.Rows.Count - 1
            ' Only rows whose pickup box is ticked add their movement value, in grid order.
            If CBool(dgvEntregaVendedor.Rows(i).Cells("DgvVendedorRecoge").Value) Then
                lista.Add(CStr(dgvEntregaVendedor.Rows(i).Cells("DgvVendedorMovimiento").Value))
            End If
        Next
        Return lista
    End Function

    Public Function ObtenSucursal() As String
        Return _utils.ObtenValor(cbSucursal)
    End Function

    Public Function ObtenVendedor() As String
        ' Without a selected row the result is an empty string.
        If dgvEntregaVendedor.SelectedRows.Count = 0 Then
            Return String.Empty
        End If

        Return CStr(dgvEntregaVendedor.SelectedRows(0).Cells("DgvVendedorIdVendedor").Value)
    End Function

    Public Sub Recarga()
        BindGrid()
    End Sub

    Private Sub cbSucursal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbSucursal.SelectedValueChanged
        BindGrid()
    End Sub
End Class
