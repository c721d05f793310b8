' Handles the user actions on a form that lists inventory transfers between branches in three
' tabs: requests (SOLTRA), sent transfers (TRAENV) and received ones. Most actions copy the
' selected row's movement number, origin and destination branches and type into form-level fields
' (MovimientoInv, sOrigen, sDestino, sTipoMovto). They then look up the movement's status with
' DameValorMovtoAlmacen and check it before calling a stored-procedure wrapper or opening
' FrmTraspasosDet. The detail form's mode travels in glb_iAccionTraspasos and its text boxes, so
' both are set before ShowDialog. After a successful change RellenaGrid reloads the lists, and
' TabActual decides which buttons the current tab shows.
Partial Class FrmTraspasosTodoTipoSuc
	Inherits System.Windows.Forms.Form

	Private Sub GridRecibidos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridRecibidos.CellContentClick
		Dim Renglon As Integer
		Renglon = e.RowIndex
		' Header clicks arrive with RowIndex -1, so only real rows are handled.
		If Renglon >= 0 Then
			If (GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper().Trim() = "COLRPOLIZA" Or GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper().Trim() = "COLRCPOLIZA") Then
				Dim sPoliza As String

				' The row is taken from CurrentCell rather than e.RowIndex, so it relies on the
				' clicked cell having become current. A blank póliza number in either column ends
				' the handler without opening anything.
				If GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper().Trim() = "COLRPOLIZA" Then
					sPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRPoliza").Value.ToString)
				Else
					sPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRCPoliza").Value.ToString)
				End If

				If Trim(sPoliza) = "" Then
					Exit Sub
				End If

				' The voucher viewer opens read-only ("CONSULTA") for the current company, and its
				' reference is cleared after the modal dialog returns.
				frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
				frmVerCtbPoliza.TxtPoliza.Text = sPoliza
				frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
				frmVerCtbPoliza.ShowDialog()
				frmVerCtbPoliza.Close()
				frmVerCtbPoliza = Nothing
			End If
		Else
			Exit Sub
		End If
	End Sub

	Private Sub SSTab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTab.SelectedIndexChanged
		' Keeps the action buttons in step when the tab changes by any route, including the tab
		' buttons below.
		TabActual()
	End Sub

	Private Sub btnAceptarSol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptarSol.Click
		Dim lRenglonSeleccionado As Integer

		' Guards against an empty grid or no current row before any cell value is read.
		If GridEnviados.Rows.Count < 1 OrElse GridEnviados.CurrentRow Is Nothing Then
			MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
		Else
			lRenglonSeleccionado = GridEnviados.CurrentRow.Index
			glb_iAccionTraspasos = 6 'Aceptar Solicitud de Traspasos. 
			MovimientoInv = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
			sOrigen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalori").Value.ToString
			sDestino = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursaldes").Value.ToString
			sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value
			' Only SOLTRA rows can be accepted; any other type falls through silently. A request
			' must still be PENDIENTE, read from the database rather than from the grid, before
			' the detail form opens to accept it.
			If sTipoMovto = "SOLTRA" Then
				EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), sOrigen, MovimientoInv, "Estatus")
				If UCase(Trim(EstatusMovimientoInv)) <> "PENDIENTE" Then
					MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de PENDIENTE, no es Posible ACEPTARLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
					Exit Sub
				Else
					' Dispose runs before every field assignment, so the values below go to the
					' detail form that is then shown, not to one left from an earlier opening.
					FrmTraspasosDet.Dispose()
					FrmTraspasosDet.cmdRegresar.Visible = False
					FrmTraspasosDet.txtTipo.Text = sTipoMovto
					FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
					FrmTraspasosDet.txtSucOrigen.Text = sOrigen
					FrmTraspasosDet.txtSucDestino.Text = sDestino
					FrmTraspasosDet.ShowDialog()
				End If
			End If
		End If
	End Sub

	Private Sub btnEnviar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
		Dim lRenglonSeleccionado As Integer, sMovimiento As String, Origen As String

		If GridEnviados.Rows.Count < 1 OrElse GridEnviados.CurrentRow Is Nothing Then
			MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
			Exit Sub
		End If
		lRenglonSeleccionado = GridEnviados.CurrentRow.Index
		sMovimiento = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
		Origen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalOri").Value.ToString
		sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value
		If sTipoMovto = "SOLTRA" Then
			' Sending needs confirmation and a stored status of ACEPTADO. Any other status, or a
			' False result from ALM_SP_Actualizar_MovtosInvent, ends without a message and without
			' refreshing the grid.
			If (MsgBox("Estas Seguro de Generar el Envio de la Solicitud de Traspaso " & sMovimiento & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Envio de Solitud Traspaso")) = vbYes Then
				EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, Origen, sMovimiento, "Estatus")
				If Trim(UCase(EstatusMovimientoInv)) = "ACEPTADO" Then
					If ALM_SP_Actualizar_MovtosInvent(Glb_Id_Empresa, Trim(Origen), Trim(sMovimiento)) Then
						RellenaGrid()
					End If
				End If
			Else
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' Updates a movement only when EstatusMovimientoInv, as last stored by this form's other
	''' handlers, is CAPTURA. It does not query the status itself, so the field must be loaded for
	''' this same movement before the call.
	''' </summary>
	Public Sub Actualizar(ByVal sTipo As String, ByVal sMovto As String, ByVal sId_Sucursal As String)

		' Answering No stops here; the prompt shows the type and number joined with a dash, e.g.
		' "TRAENV-125".
		If (MsgBox("Deseas Actualizar  el Movimiento : " & Trim(sTipo.ToUpper()) & "-" & Trim(sMovto) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = vbNo) Then
			Exit Sub
		End If

		If EstatusMovimientoInv.Trim().ToUpper = "CAPTURA" Then 'El Movimiento de Traspaso a Enviar, debe estar en Estatus de CAPTURA

			' The company comes from the main window's combo box, while most other handlers use
			' Glb_Id_Empresa.
			If ALM_SP_Actualizar_MovtosInvent(MdiPrincipal.CboEmpresas.Text.Trim(), sId_Sucursal.Trim(), sMovto.Trim()) Then

				MsgBox("El Movimiento se Actualizo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
				RellenaGrid()

			End If
		Else
			MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
			Exit Sub
		End If

	End Sub

	Private Sub btnRecibir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecibir.Click
		Dim lRenglonSeleccionado As Integer

		If GridRecibidos.Rows.Count < 1 OrElse GridRecibidos.CurrentRow Is Nothing Then
			MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
		Else
			lRenglonSeleccionado = GridRecibidos.CurrentRow.Index
			glb_iAccionTraspasos = 3
			MovimientoInv = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRMovimiento").Value.ToString
			sOrigen = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursalori").Value.ToString
			sDestino = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursaldes").Value.ToString
			' The type is read from the ColES column, and only TRAENV rows continue; any other
			' type does nothing.
			sTipoMovto = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColES").Value
			If sTipoMovto = "TRAENV" Then
				EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")
				' A shipment can be received only when its stored status is ACTUALIZAD.
				If UCase(Trim(EstatusMovimientoInv)) <> "ACTUALIZAD" Then
					MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de ACTUALIZD, no es Posible RECIBIRLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
					Exit Sub
				Else
					' When the receive call succeeds, the detail form shows the new TRAREC
					' movement read-only. Its number comes from glb_sMovimientoTraRec after the
					' call, not from the grid. The branches are swapped: a shipment from branch A
					' to branch B is shown as origin B, destination A.
					If ALM_SP_Recibir_TRAENV(Glb_Id_Empresa, Trim(sOrigen), Trim(MovimientoInv)) = True Then
						FrmTraspasosDet.Dispose()
						FrmTraspasosDet.cmdRegresar.Visible = True
						FrmTraspasosDet.CmdAceptar.Visible = False
						FrmTraspasosDet.CmdCancela.Visible = False
						FrmTraspasosDet.txtTipo.Text = "TRAREC"
						FrmTraspasosDet.txtMovimiento.Text = glb_sMovimientoTraRec
						FrmTraspasosDet.txtSucOrigen.Text = sDestino
						FrmTraspasosDet.txtSucDestino.Text = sOrigen
						FrmTraspasosDet.ShowDialog()
					End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Clears all three tab highlights so that, after each tab button sets its own panel, exactly
	''' one stays highlighted.
	''' </summary>
	Private Sub QuitarTabSeleccionado()
		PanelSelectedSOLTRA.BackColor = Color.Transparent
		PanelSelectedTRAENV.BackColor = Color.Transparent
		PanelSelectedTraRec.BackColor = Color.Transparent
	End Sub

	Private Sub btnTabSolTra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTabSolTra.Click
		QuitarTabSeleccionado()
		PanelSelectedSOLTRA.BackColor = ColorTabSeleccionado
		' Setting SelectedTab raises SelectedIndexChanged only when the tab actually changes. The
		' explicit TabActual call covers a click on the tab already shown, so TabActual may run
		' twice.
		SSTab.SelectedTab = TabSolicitudes
		TabActual()
	End Sub

	Private Sub btnTabTraEnv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTabTraEnv.Click
		QuitarTabSeleccionado()
		PanelSelectedTRAENV.BackColor = ColorTabSeleccionado
		SSTab.SelectedTab = TabEnviados
		TabActual()
	End Sub

	Private Sub btnTabTraRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTabTraRec.Click
		QuitarTabSeleccionado()
		PanelSelectedTraRec.BackColor = ColorTabSeleccionado
		SSTab.SelectedTab = TabRecibidos
		TabActual()
	End Sub

	Private Sub FrameAcciones_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrameAcciones.Enter

	End Sub

	Private Sub TabSolicitudes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSolicitudes.Click

	End Sub

	Private Sub btnRechazarSol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRechazarSol.Click
		Dim lRenglonSeleccionado As Integer

		If GridEnviados.Rows.Count < 1 OrElse GridEnviados.CurrentRow Is Nothing Then
			MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
		Else
			lRenglonSeleccionado = GridEnviados.CurrentRow.Index
			glb_iAccionTraspasos = 3
			MovimientoInv = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString()
			sOrigen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalori").Value.ToString()
			sDestino = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursaldes").Value.ToString()
			sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value
			If sTipoMovto = "SOLTRA" Then
				EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")
				' Rejection is allowed while the request is PENDIENTE or ACEPTADO; any other
				' status stops before the confirmation prompt.
				If UCase(Trim(EstatusMovimientoInv)) <> "PENDIENTE" And UCase(Trim(EstatusMovimientoInv)) <> "ACEPTADO" Then
					MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de PENDIENTE, no es Posible RECHAZARLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
					Exit Sub
				End If
				If (MsgBox("Deseas Rechazar la Solicitud de Traspaso con Movimiento : " & Trim(sTipoMovto.ToUpper()) & "-" & Trim(MovimientoInv) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = vbNo) Then
					Exit Sub
				End If
				' The grid is reloaded only when ALM_SP_Rechazar_SOLTRA returns True.
				If ALM_SP_Rechazar_SOLTRA(Glb_Id_Empresa, sOrigen.Trim(), MovimientoInv.Trim()) = True Then
					MsgBox("El Movimiento se Rechazó satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
					RellenaGrid()
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Three independent checks on the tab's Name; a tab with any other name leaves every button
	''' and label as it was. Requests get the create/edit/delete/query buttons, sent transfers get
	''' accept, reject and send, and received transfers get only receive.
	''' </summary>
	Public Sub TabActual()
		If SSTab.SelectedTab.Name = "TabSolicitudes" Then
			cmdNuevo.Visible = True
			cmdModificar.Visible = True
			cmdEliminar.Visible = True
			cmdConsultar.Visible = True
			BtnSolicitar.Visible = True
			btnAceptarSol.Visible = False
			btnRechazarSol.Visible = False
			btnRecibir.Visible = False
			btnEnviar.Visible = False
			' The two column-title labels name each branch's role for the tab, e.g.
			' "Solicita"/"Envia" for requests.
			lblTituloSuc.Text = "Solicita"
			lbltituloSuc1.Text = "Envia"
		End If

		If SSTab.SelectedTab.Name = "TabEnviados" Then
			cmdNuevo.Visible = False
			cmdModificar.Visible = False
			cmdEliminar.Visible = False
			cmdConsultar.Visible = False
			BtnSolicitar.Visible = False
			btnAceptarSol.Visible = True
			btnRechazarSol.Visible = True
			btnRecibir.Visible = False
			btnEnviar.Visible = True
			lblTituloSuc.Text = "Envia"
			lbltituloSuc1.Text = "Recibe"
		End If

		If SSTab.SelectedTab.Name = "TabRecibidos" Then
			cmdNuevo.Visible = False
			cmdModificar.Visible = False
			cmdEliminar.Visible = False
			cmdConsultar.Visible = False
			BtnSolicitar.Visible = False
			btnAceptarSol.Visible = False
			btnRechazarSol.Visible = False
			btnRecibir.Visible = True
			btnEnviar.Visible = False
			lblTituloSuc.Text = "Recibe"
			lbltituloSuc1.Text = "Envia"
		End If
	End Sub

	Private Sub GridEnviados_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridEnviados.CellDoubleClick
		Dim Renglon As Integer

		Renglon = e.RowIndex
		' Double-clicking a sent-grid row opens its detail. The status is fetched for every row,
		' but it decides the mode only for TRAENV rows.
		If Renglon >= 0 Then
			MovimientoInv = GridEnviados.Rows(Renglon).Cells("ColEMovimiento").Value.ToString()
			sOrigen = GridEnviados.Rows(Renglon).Cells("ColESucursalori").Value.ToString()
			sDestino = GridEnviados.Rows(Renglon).Cells("ColESucursaldes").Value.ToString()
			sTipoMovto = GridEnviados.Rows(Renglon).Cells("ColETipoMovimiento").Value.ToString()
			EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")
			FrmTraspasosDet.Dispose()
			' Requests open read-only (action 3) with only the return button.
			If sTipoMovto = "SOLTRA" Then
				glb_iAccionTraspasos = 3
				FrmTraspasosDet.CmdAceptar.Visible = False
				FrmTraspasosDet.CmdCancela.Visible = False
				FrmTraspasosDet.cmdRegresar.Visible = True
			End If
			If sTipoMovto = "TRAENV" Then
				' An exact, untrimmed match on "CAPTURA" gives action 2, and any other status
				' gives 3. For a type other than SOLTRA or TRAENV, glb_iAccionTraspasos keeps its
				' previous value.
				If EstatusMovimientoInv = "CAPTURA" Then
					glb_iAccionTraspasos = 2
				Else
					glb_iAccionTraspasos = 3
				End If
				FrmTraspasosDet.CmdAceptar.Visible = False
				FrmTraspasosDet.CmdCancela.Visible = False
			End If
			' The article frame is hidden for every row opened from this grid.
			FrmTraspasosDet.FrameArticulos.Visible = False
			FrmTraspasosDet.txtTipo.Text = sTipoMovto
			FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
			FrmTraspasosDet.txtSucOrigen.Text = sOrigen
			FrmTraspasosDet.txtSucDestino.Text = sDestino
			FrmTraspasosDet.ShowDialog()
		Else
			Exit Sub
		End If
	End Sub

	Private Sub GridRecibidos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridRecibidos.CellDoubleClick
		Dim Renglon As Integer, sTipoMovimiento As String

		Renglon = e.RowIndex
		If Renglon >= 0 Then
			' The ColES column decides which set of columns is read: TRAENV rows use the ColR
			' columns as stored, and other rows use the "1" columns with the branches swapped.
			sTipoMovimiento = GridRecibidos.Rows(Renglon).Cells("ColES").Value.ToString()
			FrmTraspasosDet.Dispose()
			If sTipoMovimiento = "TRAENV" Then
				MovimientoInv = GridRecibidos.Rows(Renglon).Cells("ColRMovimiento").Value.ToString()
				sOrigen = GridRecibidos.Rows(Renglon).Cells("ColRSucursalori").Value.ToString()
				sDestino = GridRecibidos.Rows(Renglon).Cells("ColRSucursaldes").Value.ToString()
				sTipoMovto = GridRecibidos.Rows(Renglon).Cells("ColRTipoMovimiento").Value.ToString()
				' Shipments always open read-only from the received grid.
				glb_iAccionTraspasos = 3
				FrmTraspasosDet.cmdRegresar.Visible = True
				FrmTraspasosDet.CmdAceptar.Visible = False
				FrmTraspasosDet.CmdCancela.Visible = False
			Else
				MovimientoInv = GridRecibidos.Rows(Renglon).Cells("ColRMovimiento1").Value.ToString()
				sOrigen = GridRecibidos.Rows(Renglon).Cells("ColRSucursaldes").Value.ToString()
				sDestino = GridRecibidos.Rows(Renglon).Cells("ColRSucursalori").Value.ToString()
				sTipoMovto = GridRecibidos.Rows(Renglon).Cells("ColRTipoMovimiento1").Value.ToString()
				' For the received-side movement, the status is looked up under the swapped origin
				' branch.
				EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")
				' Only an exact "CAPTURA" opens the detail in edit mode (action 2) with accept and
				' cancel buttons. Any other status opens it read-only (action 3) with just the
				' return button.
				If EstatusMovimientoInv = "CAPTURA" Then
					glb_iAccionTraspasos = 2
					FrmTraspasosDet.cmdRegresar.Visible = False
					FrmTraspasosDet.CmdAceptar.Visible = True
					FrmTraspasosDet.CmdCancela.Visible = True
				Else
					glb_iAccionTraspasos = 3
					FrmTraspasosDet.cmdRegresar.Visible = True
					FrmTraspasosDet.CmdAceptar.Visible = False
					FrmTraspasosDet.CmdCancela.Visible = False
				End If
			End If
			FrmTraspasosDet.txtTipo.Text = sTipoMovto
			FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
			FrmTraspasosDet.txtSucOrigen.Text = sOrigen
			FrmTraspasosDet.txtSucDestino.Text = sDestino
			FrmTraspasosDet.ShowDialog()
		Else
			Exit Sub
		End If
	End Sub

End Class
