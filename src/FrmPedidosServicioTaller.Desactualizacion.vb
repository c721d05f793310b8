' Handles the un-updating of a workshop service order picked in GridPedidos, plus the accept
' button and the client filter fields. DesActualiza copies the current row's order, type and
' company into form-level fields, then checks the order's status, its invoiced items, supervisor
' approval, a user confirmation and a typed reason. If all pass, it calls
' sp_DesactualizaPedidosTaller with the Glb_Reg_* audit values it set earlier. Client lookups
' exchange data through the Glb_IdCliente and Glb_NombreCliente globals.
Imports System.Data.SqlClient
Partial Public Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check that fails ends the method with a message, and nothing is changed at that point.
    ''' </summary>
    Private Sub DesActualiza()
        On Error GoTo EventError
        ' A grid with one row or fewer is refused, so a single-row grid also counts as having no
        ' valid selection.
        If GridPedidos.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionPedidos = TipoAccionPedidos.DesActualizaPedido
        ' These shared fields keep the order for the later calls, and CmdAceptar_Click also reads
        ' sPedido.
        sPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColPedido").Value.ToString())
        TipoPedido = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("ColTipo").Value.ToString())
        sEmpresa = Trim(GridPedidos.Rows(GridPedidos.CurrentCell.RowIndex).Cells("Empresa").Value.ToString())

        ' Fila is kept so that the same grid row can be repainted after the update succeeds.
        Fila = GridPedidos.CurrentCell.RowIndex
        Columna = GridPedidos.CurrentCell.ColumnIndex

        ' The status is trimmed and upper-cased before the comparison, so " actualizad " passes
        ' and any other value stops here.
        If Trim(DameValorPedidoTaller(sPedido, "ESTATUS")).ToUpper() <> "ACTUALIZAD" Then
            Reset()
            MsgBox("El Pedido De Taller de Servicio Seleccionado : " + sPedido + " No Presenta un Estatus de Actualizado, no es Posible DesActualizarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        If ArticulosFacturados(sPedido) Then
            MsgBox("Imposible DesActualizar Pedido de Taller de Servicio , Ya existen articulos facturados ", MsgBoxStyle.Exclamation, "Articulos Facturados")
            Exit Sub
        End If

        DesActivaControles()

        Glb_Reg_TipoPermiso = "DESACTUALIZA_PEDIDOTALLER"
        Glb_Reg_Tabla = "PedidosTaller"
        Glb_Reg_Forma = Name
        Me.Text = My.Application.Info.ProductName + "(DesActualizar Pedido De Taller de Servicio : " + Trim(sPedido) + " )"

        ' Only a Supervisor value of "SI" after the dialog closes lets the method continue.
        frmSupervisor.txtPermisoAutorizacion.Text = Glb_Reg_TipoPermiso
        frmSupervisor.ShowDialog()

        If Supervisor <> "SI" Then
            MsgBox("No Tienes Permiso de Realizar Esta Operacion ( Modificar Registro ) ", MsgBoxStyle.Critical, "Permiso Denegado")
            Exit Sub
        End If

        ' Supervisor is reset at once, so the next protected operation has to ask for approval
        ' again.
        Supervisor = "NO"
        If MsgBox("Deseas DesActualizar El Pedido : " + Trim(sPedido), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "DesActualizar Pedido") = MsgBoxResult.No Then
            Exit Sub
        End If

        Glb_Reg_Razon = InputBox("Razon de Desactualizacion de Pedido:", "Desactuzalicion de Pedido Taller")
        ' The reason must be 1 to 300 characters after trimming. Cancelling the InputBox returns
        ' an empty string, so it is treated as a cancel.
        If Glb_Reg_Razon.Trim.Length = 0 Then
            MsgBox("La operacion solicitada ha sido cancelada ", MsgBoxStyle.Information, "Solicitud de Traslado")
            Exit Sub
        End If
        If Glb_Reg_Razon.Trim.Length > 300 Then
            MsgBox("La descripcion es demasiado extensa,operacion  cancelada ", MsgBoxStyle.Information, "Solicitud de Traslado")
            Exit Sub
        End If

        If sp_DesactualizaPedidosTaller(sPedido, Glb_Reg_TipoPermiso,
                                         Glb_Reg_Supervisor, Glb_Reg_Razon, Glb_Reg_Tabla, Glb_Reg_Forma) = True Then
            MsgBox("El Pedido '" + Trim(sPedido) + "' del Servicio '" + Trim(TxtServicioTaller.Text) + "' Se ha DesActualizado ", MsgBoxStyle.Information, "Proceso de DesActualización")

            Reset()
            DesActivaOpciones()

            ' When the flag is set, the new status is written into row Fila, with Nothing shown as
            ' "". The row is then painted light green.
            If RefrescaEstatusPedidoNew = True Then
                GridPedidos.Rows(Fila).Cells("Estatus").Value = If(EstatusPedidoNew Is Nothing, "", EstatusPedidoNew)
                GridPedidos.Rows(Fila).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Else
            MsgBox("Erro al intentar Desactualizar el Pedido '" + Trim(sPedido) + "' del Servicio '" + Trim(TxtServicioTaller.Text) + "' ", MsgBoxStyle.Information, "Error sp_DesactualizaPedidosTaller")
        End If
        Exit Sub

' Any runtime error in DesActualiza jumps here, which restores the default cursor and shows the
' error text.
EventError:
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( sp_DesactualizaPedidosTaller)")
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' Only an order in "CAPTURA" saves its delivered items. If that save fails, the form is
        ' left as it is, while any other status just resets the form.
        Dim Status As String = DameValorPedidoTaller(sPedido, "Estatus")
        If Status.Trim.ToUpper = "CAPTURA" Then
            If ModificaArticulosEntregados(sPedido) Then
                MsgBox("Los Datos han sido Modificados Satisfactoriamente ", MsgBoxStyle.Information, "Atencion")
                Reset()
                ResetTABS(2)
                ActivaAcciones()
                DesActivaOpciones()
                DesActivaControles()
            End If
        Else
            Reset()
            ResetTABS(2)
            ActivaAcciones()
            DesActivaOpciones()
            DesActivaControles()
        End If
    End Sub

    Private Sub cmdBuscaClienteFiltro_Click(sender As Object, e As EventArgs) Handles cmdBuscaClienteFiltro.Click
        ' Errors are skipped, so the text boxes receive whatever the client globals hold when the
        ' dialog closes.
        On Error Resume Next
        frmSelCliente.ShowDialog()
        txtId_ClienteFiltro.Text = Glb_IdCliente
        txtClienteFiltro.Text = Glb_NombreCliente
        CmdRefrescar.Focus()
    End Sub

    Private Sub txtId_ClienteFiltro_LostFocus(sender As Object, e As EventArgs) Handles txtId_ClienteFiltro.LostFocus
        On Error Resume Next

        ' An empty id clears both filter boxes and skips the lookup.
        If txtId_ClienteFiltro.Text.Trim.Length <= 0 Then
            txtId_ClienteFiltro.Text = ""
            txtClienteFiltro.Text = ""
            Exit Sub
        End If

        ' The lookup is expected to fill Glb_NombreCliente, which the next line shows.
        CLI_SP_TraerDatosxCliente(Trim(txtId_ClienteFiltro.Text))
        txtClienteFiltro.Text = Glb_NombreCliente

    End Sub

    Private Sub GridArti_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridArti.CellContentClick

    End Sub
End Class
