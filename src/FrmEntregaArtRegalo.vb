''' <summary>
''' Lists gift items by customer, invoice, branch and optional dates, and opens the delivery editor
''' for a row.
''' </summary>
Public Class FrmEntregaArtRegalo
    Dim _consultasArticulosRegalo As New ClaseRegaloArticulosGeneral

    Private Sub txtCiiId_LostFocus(sender As Object, e As EventArgs) Handles txtCiiId.LostFocus
        If Not String.IsNullOrWhiteSpace(txtCiiId.Text.Trim()) Then
            Try
                ' Configurar el procedimiento almacenado
                Dim _parameters As New Dictionary(Of String, Object) From {
            {"nameProcedure", "alm.Articulos_regalo_abc"}, ' Nombre del procedimiento almacenado
            {"@opc", 3},   ' Número de opción del select
            {"@Factura", "0"},
            {"@xFecha", IIf(chkFechas.Checked, 1, 0)},
            {"@FechaInicio", dtpInicio.Value},
            {"@FechaFin", dtpFin.Value},
            {"@IdCliente", CInt(txtCiiId.Text)},
            {"@Sucursal", CmbSucursal.Text},
            {"@iError", 0},
            {"@msg", ""}
        }

                ' Ejecutar el procedimiento almacenado
                Dim _dt = _consultasArticulosRegalo.GetConsultaSP(_parameters)

                ' The customer name is taken from the second column of the first row.
                If _dt IsNot Nothing AndAlso _dt.Rows.Count > 0 Then
                    ' Actualizar el campo txtCiNombre con el nombre correspondiente al ID
                    txtCiNombre.Text = _dt.Rows(0).Item(1).ToString()
                Else
                    ' Si no hay un nombre relacionado con el ID, limpia el campo
                    txtCiNombre.Clear()
                End If
            Catch ex As Exception
                ' Manejar cualquier excepción durante la búsqueda
                txtCiNombre.Clear()
                MsgBox("Error: " & ex.Message)
            End Try
        Else
            ' Si el campo txtCiiId está vacío, limpia el campo txtCiNombre
            txtCiNombre.Clear()
        End If
    End Sub

    Private Sub BtnBuscaClienteConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscaClienteConsulta.Click
        Using frmBuscaClientes As New frmSelCliente
            frmBuscaClientes.ShowDialog()
        End Using

        ' The dialog is modal, so Glb_IdCliente is read only after it closes. Whatever value it
        ' holds then replaces the typed id.
        txtCiiId.Text = CStr(CInt(Glb_IdCliente))
        ' The LostFocus handler never uses its arguments, so calling it directly with Nothing
        ' fills in the customer name.
        Me.txtCiiId_LostFocus(Nothing, Nothing)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtCiiId.Clear()
        txtCiNombre.Clear()
    End Sub

    Private Sub resetCliente()
        txtCiNombre.Clear()
    End Sub

    Private Sub txtCiiId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCiiId.KeyPress
        ' Control characters pass so Backspace still works. Blocking other non-digits keeps typed
        ' letters away from the CInt calls.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub chkFechas_CheckedChanged(sender As Object, e As EventArgs) Handles chkFechas.CheckedChanged
        If chkFechas.Checked Then
            GbxFechas.Visible = True
        Else
            GbxFechas.Visible = False
        End If
    End Sub

    Private Sub FrmEntregaArtRegalo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim currentDate As Date = Date.Now
        ' Crear una nueva fecha con el año actual, mes actual y día 1
        Dim firstDayOfMonth As New Date(currentDate.Year, currentDate.Month, 1)
        dtpInicio.Value = firstDayOfMonth

        ' Branches must be loaded before Consulta, because the query sends CmbSucursal.Text, which
        ' is empty until an item is selected.
        LlenarSucursales()

        If CmbSucursal.Items.Count > 0 Then
            CmbSucursal.SelectedIndex = 0
        End If

        Consulta()
    End Sub

    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        Consulta()
    End Sub

    Private Sub Consulta()
        Try


            ' When the customer or invoice box is blank, 0 or "0" is sent in its place.
            Dim _cliente As Integer = 0
            Dim _factura As String = "0"
            If Not String.IsNullOrWhiteSpace(txtCiiId.Text.Trim()) Then
                _cliente = CInt(txtCiiId.Text)
            End If
            If Not String.IsNullOrWhiteSpace(txtFactura.Text.Trim()) Then
                _factura = txtFactura.Text
            End If

            ' Option 1 lists delivered items and option 2 lists the rest. The dates are always
            ' sent, and @xFecha says whether they apply.
            Dim _parameters As New Dictionary(Of String, Object) From {
            {"nameProcedure", "alm.Articulos_regalo_abc"}, ' Nombre del procedimiento almacenado
            {"@opc", IIf(chkEntregados.Checked, 1, 2)},   ' Número de opción del select
            {"@Factura", _factura},
             {"@IdCliente", _cliente},
            {"@xFecha", IIf(chkFechas.Checked, 1, 0)},
            {"@FechaInicio", dtpInicio.Value},
            {"@FechaFin", dtpFin.Value},
            {"@Sucursal", CmbSucursal.Text},
            {"@iError", 0},
            {"@msg", ""}
                }

            ' Ejecutar el procedimiento almacenado
            Dim _dt = _consultasArticulosRegalo.GetConsultaSP(_parameters)

            ' Unbind before clearing, because Rows.Clear throws on a grid that still has a
            ' DataSource.
            Me.dgv_Detalle.DataSource = Nothing
            Me.dgv_Detalle.Rows.Clear()
            Me.dgv_Detalle.DataSource = _dt

        Catch ex As Exception
            ' On failure the grid is left empty instead of showing stale rows.
            dgv_Detalle.DataSource = Nothing
            Me.dgv_Detalle.Rows.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub


    Private Sub LlenarSucursales()
        Try
            ' Configurar el procedimiento almacenado
            Dim _parameters As New Dictionary(Of String, Object) From {
                      {"nameProcedure", "alm.Articulos_regalo_abc_cambio"}, ' Nombre del procedimiento almacenado
                      {"@opc", 3},    ' Opción para obtener sucursales
                      {"@Factura", ""},
                      {"@Articulo", ""},
                      {"@CanPendiente", 0},
                      {"@CanEntregada", 0},
                      {"@idUsuario", Glb_Usuario},
                      {"@FechaFum", DateTime.Now},
                      {"@iError", 0},
                      {"@msg", ""}
            }

            ' Ejecutar el procedimiento almacenado
            Dim _dt = _consultasArticulosRegalo.GetConsultaSP(_parameters)

            ' Limpiar las sucursales actuales del CmbSucursal
            Me.CmbSucursal.Items.Clear()

            ' Iterar sobre las filas y agregar cada sucursal al ComboBox
            For Each row As DataRow In _dt.Rows
                ' Asumir que el primer campo contiene el nombre de la sucursal
                Me.CmbSucursal.Items.Add(row(0).ToString())
            Next

            ' Verificar si se han agregado sucursales al ComboBox
            If Me.CmbSucursal.Items.Count > 0 Then
                ' Si hay sucursales, seleccionar la primera
                Me.CmbSucursal.SelectedIndex = 0
            End If

        Catch ex As Exception
            ' Manejar cualquier excepción durante la ejecución del SP
            Me.CmbSucursal.Items.Clear()
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub dgv_Detalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Detalle.CellDoubleClick
        ' Verificar que se haya hecho doble clic en una fila válida
        If e.RowIndex >= 0 Then
            ' Obtener la fila seleccionada
            Dim selectedRow As DataGridViewRow = Me.dgv_Detalle.Rows(e.RowIndex)

            ' Extraer los datos necesarios de la fila seleccionada
            Dim fac As String = selectedRow.Cells(1).Value.ToString()
            ' Columns are read by position, so they depend on the column order returned by the
            ' procedure.
            Dim codArt As String = selectedRow.Cells(4).Value.ToString()
            Dim nomArticulo As String = selectedRow.Cells(5).Value.ToString()

            ' Abrir el formulario hijo con los datos del artículo
            Using frmHijo As New Frm_ModArtRegalo
                frmHijo.Factura = fac
                frmHijo.Articulo = codArt
                frmHijo.NomArticulo = nomArticulo
                frmHijo.ShowDialog()
            End Using

            ' Reload after the editor closes so the grid shows any delivery change. This also runs
            ' when nothing was saved.
            Consulta()
        End If
    End Sub


    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
End Class
