' Runs the transfers screen, whose three tabs list transfer requests (SOLTRA), sent transfers
' (TRAENV) and received transfers, and shows only the action buttons that fit the active tab. Each
' row action first copies the selected grid row's movement, origin branch, destination branch and
' type into shared fields (MovimientoInv, sOrigen, sDestino, sTipoMovto). It then usually re-reads
' the stored status into EstatusMovimientoInv through DameValorMovtoAlmacen. After that it either
' calls an ALM_SP_ routine and reloads with RellenaGrid, or fills FrmTraspasosDet, sets
' glb_iAccionTraspasos to an action code and opens the form modally. The CFDI transfer path runs
' only from the sent tab: it registers the transfer, directly or through the carta porte form, and
' then GeneraXMLCP builds the XML from the row's CFDI movement.
Partial Public Class FrmTraspasos
    Inherits Form

    ''' <summary>
    ''' Hands target to the shell through Process.Start. A Win32Exception is shown to the user only
    ''' when its ErrorCode equals the single value tested; any other Win32Exception is swallowed
    ''' with no message, while every other exception type has its message shown.
    ''' </summary>
    Public Sub AbrirEnNavegador(target As String)

        Try
            System.Diagnostics.Process.Start(target)
        Catch ex As System.ComponentModel.Win32Exception
            If ex.ErrorCode = -2147467259 Then
                MessageBox.Show(ex.Message)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the poliza viewer when a poliza cell of the received grid is clicked. Header clicks
    ''' arrive with RowIndex -1 and are ignored. Column names are compared upper-cased and trimmed,
    ''' so only the two poliza columns react, while the value itself is read from the CurrentCell
    ''' row by the exact column name.
    ''' </summary>
    Private Sub GridRecibidos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridRecibidos.CellContentClick
        Dim lRenglonSeleccionado As Integer
        Dim numPoliza As String = ""


        lRenglonSeleccionado = -1
        lRenglonSeleccionado = e.RowIndex

        If lRenglonSeleccionado < 0 Then Exit Sub
        If GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRPOLIZA" Or GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRCPOLIZA" Then

            If GridRecibidos.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLRPOLIZA" Then
                numPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRPoliza").Value.ToString)
            Else
                numPoliza = Trim(GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRCPoliza").Value.ToString)
            End If
            ' A blank poliza number means the row has nothing to show, so no viewer opens.
            If Trim(numPoliza) = "" Then Exit Sub

            ' The viewer gets the global company id and the "CONSULTA" action before it is shown
            ' modally. Afterwards it is closed and its reference set to Nothing, so the next click
            ' starts from a new viewer.
            frmVerCtbPoliza.CmbEmpresa.Text = Glb_Id_Empresa
            frmVerCtbPoliza.TxtPoliza.Text = numPoliza
            frmVerCtbPoliza.TxtAccion.Text = "CONSULTA"
            frmVerCtbPoliza.ShowDialog()
            frmVerCtbPoliza.Close()
            frmVerCtbPoliza = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Keeps button visibility in step with the page whenever the selection changes, including
    ''' changes made in code by the tab buttons below.
    ''' </summary>
    Private Sub SSTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab.SelectedIndexChanged
        TabActual()
    End Sub

    ''' <summary>
    ''' Accept works only on SOLTRA rows of the sent grid; rows of other types fall through and
    ''' nothing happens. The status is read from the store rather than the grid, so a request whose
    ''' status has changed since the last reload is refused unless it is still PENDIENTE. Unlike the
    ''' other handlers, this one takes the company from the MdiPrincipal combo.
    ''' </summary>
    Private Sub btnAceptarSol_Click(sender As Object, e As EventArgs) Handles btnAceptarSol.Click
        Dim lRenglonSeleccionado As Integer

        lRenglonSeleccionado = -1
        If GridEnviados.CurrentRow IsNot Nothing Then lRenglonSeleccionado = GridEnviados.CurrentRow.Index

        ' lRenglonSeleccionado stays -1 when there is no current row, so this single test covers
        ' both an empty grid and a grid with no selection.
        If GridEnviados.Rows.Count < 1 OrElse lRenglonSeleccionado < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        glb_iAccionTraspasos = 6 'Tipo 6 Abrir Desde el Grid

        MovimientoInv = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
        sOrigen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalori").Value.ToString
        sDestino = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursaldes").Value.ToString
        sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value

        If sTipoMovto = "SOLTRA" Then
            EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, sOrigen, MovimientoInv, "Estatus")
            If UCase(Trim(EstatusMovimientoInv)) <> "PENDIENTE" Then
                MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de PENDIENTE, no es Posible ACEPTARLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
                Exit Sub
            End If

            ' The detail form is disposed before its fields are set, so the values below land on a
            ' newly created form rather than one left over from an earlier showing.
            FrmTraspasosDet.Dispose()
            FrmTraspasosDet.cmdRegresar.Visible = False
            FrmTraspasosDet.txtTipo.Text = sTipoMovto
            FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
            FrmTraspasosDet.txtSucOrigen.Text = sOrigen
            FrmTraspasosDet.txtSucDestino.Text = sDestino
            FrmTraspasosDet.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Send only acts on a SOLTRA row after the user confirms. It calls
    ''' ALM_SP_Actualizar_MovtosInvent for the origin branch only when the stored status is
    ''' ACEPTADO. Any other status, or a False result, ends quietly with no message and no reload.
    ''' </summary>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim lRenglonSeleccionado As Integer
        Dim sId_Sucursal As String
        Dim sMovimiento As String

        lRenglonSeleccionado = -1
        If GridEnviados.CurrentRow IsNot Nothing Then lRenglonSeleccionado = GridEnviados.CurrentRow.Index

        If GridEnviados.Rows.Count < 1 OrElse lRenglonSeleccionado < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        Else
            sMovimiento = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
            sId_Sucursal = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalOri").Value.ToString
            sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value

            If sTipoMovto = "SOLTRA" Then
                If MsgBox("Estas Seguro de Generar el Envio de la Solicitud de Traspaso " & sMovimiento & " ?", vbQuestion + vbYesNo, "Envio de Solitud Traspaso") = vbYes Then
                    EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sId_Sucursal, sMovimiento, "Estatus")
                    If Trim(UCase(EstatusMovimientoInv)) = "ACEPTADO" Then
                        If ALM_SP_Actualizar_MovtosInvent(Glb_Id_Empresa, Trim(sId_Sucursal), Trim(sMovimiento)) Then
                            RellenaGrid()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then updates the movement only when EstatusMovimientoInv is
    ''' CAPTURA, compared trimmed and upper-cased. This method does not read the status itself, so
    ''' the caller must load EstatusMovimientoInv for this same movement before calling; otherwise
    ''' the check uses whatever the last row action left there.
    ''' </summary>
    Public Sub Actualizar(sTipo As String, sMovto As String, sId_Sucursal As String)

        If MsgBox("Deseas Actualizar  el Movimiento : " & Trim(sTipo.ToUpper) & "-" & Trim(sMovto) & " ?", vbQuestion + vbYesNo, "Confirmar") = vbNo Then
            Exit Sub
        End If

        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            If ALM_SP_Actualizar_MovtosInvent(MdiPrincipal.CboEmpresas.Text.Trim, sId_Sucursal.Trim, sMovto.Trim) Then
                MsgBox("El Movimiento se Actualizo satisfactoriamente ", vbExclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", vbExclamation, "Estatus Incorrecto")
        End If

    End Sub

    ''' <summary>
    ''' Receive takes the movement type from the "ColES" cell and continues only for TRAENV rows;
    ''' any other type does nothing. The stored status, looked up under the origin branch, must be
    ''' ACTUALIZAD before the receipt is recorded.
    ''' </summary>
    Private Sub btnRecibir_Click(sender As Object, e As EventArgs) Handles btnRecibir.Click
        Dim lRenglonSeleccionado As Integer

        lRenglonSeleccionado = -1
        If GridRecibidos.CurrentRow IsNot Nothing Then lRenglonSeleccionado = GridRecibidos.CurrentRow.Index

        If GridRecibidos.Rows.Count < 1 OrElse lRenglonSeleccionado < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        glb_iAccionTraspasos = 3 'Tipo 3 Consulta de Traspasos
        MovimientoInv = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRMovimiento").Value.ToString
        sOrigen = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursalori").Value.ToString
        sDestino = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursaldes").Value.ToString
        sTipoMovto = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColES").Value

        If sTipoMovto = "TRAENV" Then

            EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")

            If Not UCase(Trim(EstatusMovimientoInv)) = "ACTUALIZAD" Then
                MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de ACTUALIZD, no es Posible RECIBIRLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
                Exit Sub
            End If

            ' When ALM_SP_Recibir_TRAENV returns True, the detail form opens read-only as a TRAREC
            ' with the branches swapped, because the receiving branch is now the origin. For
            ' example, a transfer sent from branch 01 to 05 is shown with origin 05 and
            ' destination 01. The movement number comes from glb_sMovimientoTraRec, not from the
            ' grid.
            If ALM_SP_Recibir_TRAENV(Glb_Id_Empresa, Trim(sOrigen), Trim(MovimientoInv)) Then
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
    End Sub

    ''' <summary>
    ''' Clears the highlight of all three tab buttons, so that after a tab button paints its own
    ''' panel exactly one is coloured.
    ''' </summary>
    Private Sub QuitarTabSeleccionado()
        PanelSelectedSOLTRA.BackColor = Color.Transparent
        PanelSelectedTRAENV.BackColor = Color.Transparent
        PanelSelectedTraRec.BackColor = Color.Transparent
    End Sub


    ''' <summary>
    ''' Setting SelectedTab raises SelectedIndexChanged only when the page actually changes. The
    ''' direct TabActual call therefore covers a click on the button of the page already shown. When
    ''' the page does change, TabActual runs twice, which only sets the same properties again.
    ''' </summary>
    Private Sub btnTabSolTra_Click(sender As Object, e As EventArgs) Handles btnTabSolTra.Click
        QuitarTabSeleccionado()
        PanelSelectedSOLTRA.BackColor = ColorTabSeleccionado
        Me.SSTab.SelectedTab = Me.TabSolicitudes
        TabActual()
    End Sub

    Private Sub btnTabTraEnv_Click(sender As Object, e As EventArgs) Handles btnTabTraEnv.Click
        QuitarTabSeleccionado()
        PanelSelectedTRAENV.BackColor = ColorTabSeleccionado
        Me.SSTab.SelectedTab = Me.TabEnviados
        TabActual()
    End Sub

    Private Sub btnTabTraRec_Click(sender As Object, e As EventArgs) Handles btnTabTraRec.Click
        QuitarTabSeleccionado()
        PanelSelectedTraRec.BackColor = ColorTabSeleccionado
        Me.SSTab.SelectedTab = Me.TabRecibidos
        TabActual()
    End Sub

    Private Sub FrameAcciones_Enter(sender As Object, e As EventArgs) Handles FrameAcciones.Enter

    End Sub

    Private Sub TabSolicitudes_Click(sender As Object, e As EventArgs) Handles TabSolicitudes.Click

    End Sub

    ''' <summary>
    ''' Rejection is allowed when the stored status is PENDIENTE or ACEPTADO; any other status stops
    ''' with an error message. After confirmation, ALM_SP_Rechazar_SOLTRA receives the trimmed
    ''' origin and movement, and only a True result reloads the grid.
    ''' </summary>
    Private Sub btnRechazarSol_Click(sender As Object, e As EventArgs) Handles btnRechazarSol.Click
        Dim lRenglonSeleccionado As Integer

        lRenglonSeleccionado = -1
        If GridEnviados.CurrentRow IsNot Nothing Then lRenglonSeleccionado = GridEnviados.CurrentRow.Index

        If GridEnviados.Rows.Count < 1 OrElse lRenglonSeleccionado < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        glb_iAccionTraspasos = 3

        MovimientoInv = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
        sOrigen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalori").Value.ToString
        sDestino = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursaldes").Value.ToString
        sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value

        If sTipoMovto = "SOLTRA" Then

            EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")

            If UCase(Trim(EstatusMovimientoInv)) <> "PENDIENTE" And UCase(Trim(EstatusMovimientoInv)) <> "ACEPTADO" Then
                MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de PENDIENTE, no es Posible RECHAZARLO", MsgBoxStyle.Critical, "Estatus Incorrecto")
                Exit Sub
            End If

            If MsgBox("Deseas Rechazar la Solicitud de Traspaso con Movimiento : " & Trim(sTipoMovto.ToUpper) & "-" & Trim(MovimientoInv) & " ?", vbQuestion + vbYesNo, "Confirmar") = vbNo Then
                Exit Sub
            End If

            If ALM_SP_Rechazar_SOLTRA(Glb_Id_Empresa, sOrigen.Trim, MovimientoInv.Trim) Then
                MsgBox("El Movimiento se Rechazó satisfactoriamente ", vbExclamation, "Atencion")
                RellenaGrid()
            End If


        End If
    End Sub

    ''' <summary>
    ''' A CFDI transfer can be created only from the sent tab. There the status is read from the
    ''' grid's ColEEstatus cell, not from the store, and compared exactly, case included, so the row
    ''' must display "ACTUALIZAD" as of the last reload.
    ''' </summary>
    Private Sub btnGenerarCfdiTraslado_Click(sender As Object, e As EventArgs) Handles btnGenerarCfdiTraslado.Click

        If Me.SSTab.SelectedTab.Name = "TabSolicitudes" Then
            MsgBox("No se pueden generar CFDI de traslado para Solicitudes de Traspaso ", MsgBoxStyle.OkOnly, "Error ( GenerarCfdiTraslado )")
            Exit Sub
        ElseIf Me.SSTab.SelectedTab.Name = "TabEnviados" Then
            If Me.GridEnviados.Rows.Count = 0 Then
                MsgBox("No existe información para generar CFDI Traslado ", MsgBoxStyle.OkOnly, "Error ( GenerarCfdiTraslado )")
                Exit Sub
            End If

            MovimientoInv = GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColEMovimiento").Value.ToString
            EstatusMovimientoInv = GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColEEstatus").Value.ToString

            If EstatusMovimientoInv <> "ACTUALIZAD" Then
                MsgBox("Solo Se Pueden Registrar Traspasos Actualizados ", MsgBoxStyle.OkOnly & MsgBoxStyle.Critical, "Error ( GenerarCfdiTraslado )")
                Exit Sub
            End If

        ElseIf Me.SSTab.SelectedTab.Name = "TabRecibidos" Then
            MsgBox("No se pueden generar CFDI de traslado para Traspasos recibidos  ", MsgBoxStyle.OkOnly, "Error ( GenerarCfdiTraslado )")
            Exit Sub
        End If

        ' There are two routes. Without carta porte, CFDI_INSERTAR_TRASLADO registers the transfer
        ' directly and the XML follows only on True. Otherwise the carta porte form collects the
        ' data, and its Movimiento flag decides whether the XML is generated.
        If rbSinCartaPorte.Checked Then
            If CFDI_INSERTAR_TRASLADO("XXX", MovimientoInv, 0, "TRASPASO") = True Then
                GeneraXMLCP()
            End If
        Else
            FrmTrasladoCartaPorte.lblMovimiento.Text = MovimientoInv
            FrmTrasladoCartaPorte.lblTipoCartaPorte.Text = "TRASPASO"
            FrmTrasladoCartaPorte.lblid_cliente.Text = "XXX"
            FrmTrasladoCartaPorte.StartPosition = FormStartPosition.CenterScreen
            FrmTrasladoCartaPorte.ShowDialog()
            ' The flag is read after the dialog returns but before Close, while the form object is
            ' still alive. The form is then released, so the next use gets a fresh one.
            Dim lValida As Boolean = FrmTrasladoCartaPorte.Movimiento
            FrmTrasladoCartaPorte.Close()
            FrmTrasladoCartaPorte = Nothing
            If lValida Then
                GeneraXMLCP()
            End If
        End If

    End Sub

    Private Sub BtnGeneraXML_Click(sender As Object, e As EventArgs) Handles BtnGeneraXML.Click

        GeneraXMLCP()

    End Sub

    ''' <summary>
    ''' Builds the XML only for a sent-tab row whose ColMovimiento_CFDI_Traslado cell is filled,
    ''' meaning a transfer record exists for it. Two callers reach this method: the XML button, and
    ''' btnGenerarCfdiTraslado once registration succeeds. The grid is reloaded after
    ''' CFDI_CREAR_XML_TCP so that the row shows its new state.
    ''' </summary>
    Public Sub GeneraXMLCP()

        Dim Movimiento_CFDI As String

        If Me.SSTab.SelectedTab.Name = "TabSolicitudes" Then
            MsgBox("No se pueden generar CFDI de traslado para Solicitudes de Traspaso ", MsgBoxStyle.OkOnly, "Error ( GeneraXML )")
            Exit Sub
        ElseIf Me.SSTab.SelectedTab.Name = "TabEnviados" Then
            If Me.GridEnviados.Rows.Count = 0 Then
                MsgBox("No existe información para generar CFDI Traslado ", MsgBoxStyle.OkOnly, "Error ( GeneraXML )")
                Exit Sub
            End If

            ' Reads from the CurrentCell row, so the row the user last selected decides which CFDI
            ' movement is used.
            Movimiento_CFDI = GridEnviados.Rows(GridEnviados.CurrentCell.RowIndex).Cells("ColMovimiento_CFDI_Traslado").Value.ToString

            If Movimiento_CFDI = "" Then
                MsgBox("Para Generar un XML debe existir un Registro de Traslado", MsgBoxStyle.OkOnly, "Error ( GeneraXML )")
                Exit Sub
            End If

        ElseIf Me.SSTab.SelectedTab.Name = "TabRecibidos" Then
            MsgBox("No se pueden generar CFDI de traslado para Traspasos recibidos  ", MsgBoxStyle.OkOnly, "Error ( GeneraXML )")
            Exit Sub
        End If

        CFDI_CREAR_XML_TCP(Movimiento_CFDI)

        RellenaGrid()
    End Sub

    Private Sub pnlFormas_Paint(sender As Object, e As PaintEventArgs) Handles pnlFormas.Paint

    End Sub

    ''' <summary>
    ''' Three independent checks on the page Name; a name matching none of them leaves every button
    ''' as it was. The requests page shows the new, modify, delete, consult and request buttons. The
    ''' sent page shows accept, reject and send. The received page shows only receive. The two
    ''' captions are relabelled to match which branch sends and which receives on that page.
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

    ''' <summary>
    ''' Opening a sent row copies it into the shared fields, re-reads its stored status and shows
    ''' the detail form. A SOLTRA row opens read-only with only the return button. A TRAENV row
    ''' becomes editable (2) only in CAPTURA and is read-only (3) otherwise, with accept and cancel
    ''' hidden in both cases. Rows of any other type keep the previous glb_iAccionTraspasos value.
    ''' The articles frame is hidden in every case.
    ''' </summary>
    Private Sub GridEnviados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridEnviados.CellDoubleClick
        Dim lRenglonSeleccionado As Integer

        lRenglonSeleccionado = -1
        lRenglonSeleccionado = e.RowIndex

        If lRenglonSeleccionado < 0 Then Exit Sub

        MovimientoInv = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColEMovimiento").Value.ToString
        sOrigen = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursalori").Value.ToString
        sDestino = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColESucursaldes").Value.ToString
        sTipoMovto = GridEnviados.Rows(lRenglonSeleccionado).Cells("ColETipoMovimiento").Value.ToString

        EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")

        FrmTraspasosDet.Dispose()

        If sTipoMovto = "SOLTRA" Then
            glb_iAccionTraspasos = 3 'Consulta or Aceptar se Puede Visualizar
            FrmTraspasosDet.CmdAceptar.Visible = False
            FrmTraspasosDet.CmdCancela.Visible = False
            FrmTraspasosDet.cmdRegresar.Visible = True
        End If

        If sTipoMovto = "TRAENV" Then
            ' The status is compared exactly as DameValorMovtoAlmacen returned it, without
            ' trimming or upper-casing, unlike the button handlers.
            If EstatusMovimientoInv = "CAPTURA" Then
                glb_iAccionTraspasos = 2 'Tipo 2=Edicions de Traspasos
            Else
                glb_iAccionTraspasos = 3 'Tipo 3 Consulta de Traspasos
            End If
            FrmTraspasosDet.CmdAceptar.Visible = False
            FrmTraspasosDet.CmdCancela.Visible = False
        End If

        FrmTraspasosDet.FrameArticulos.Visible = False
        FrmTraspasosDet.txtTipo.Text = sTipoMovto
        FrmTraspasosDet.txtMovimiento.Text = MovimientoInv
        FrmTraspasosDet.txtSucOrigen.Text = sOrigen
        FrmTraspasosDet.txtSucDestino.Text = sDestino
        FrmTraspasosDet.ShowDialog()

    End Sub

    ''' <summary>
    ''' The "ColES" cell decides how a received row opens. A TRAENV row opens read-only from the
    ''' plain R columns. Any other row is read from the columns ending in 1, with the branches
    ''' swapped. For example, ColRSucursalori 01 and ColRSucursaldes 05 give sOrigen 05 and sDestino
    ''' 01, and the status is then looked up under branch 05.
    ''' </summary>
    Private Sub GridRecibidos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridRecibidos.CellDoubleClick
        Dim lRenglonSeleccionado As Integer
        Dim sTipoMovto1 As String

        lRenglonSeleccionado = -1
        lRenglonSeleccionado = e.RowIndex

        If lRenglonSeleccionado < 0 Then Exit Sub

        sTipoMovto1 = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColES").Value.ToString

        ' Disposed before either branch sets button visibility, so those settings and the text
        ' fields below apply to a new form.
        FrmTraspasosDet.Dispose()
        If sTipoMovto1 = "TRAENV" Then
            MovimientoInv = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRMovimiento").Value.ToString
            sOrigen = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursalori").Value.ToString
            sDestino = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursaldes").Value.ToString
            sTipoMovto = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRTipoMovimiento").Value.ToString

            glb_iAccionTraspasos = 3 'Tipo 3 Consulta de Traspasos
            FrmTraspasosDet.cmdRegresar.Visible = True
            FrmTraspasosDet.CmdAceptar.Visible = False
            FrmTraspasosDet.CmdCancela.Visible = False
        Else
            MovimientoInv = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRMovimiento1").Value.ToString
            sOrigen = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursaldes").Value.ToString
            sDestino = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRSucursalori").Value.ToString
            sTipoMovto = GridRecibidos.Rows(lRenglonSeleccionado).Cells("ColRTipoMovimiento1").Value.ToString

            EstatusMovimientoInv = DameValorMovtoAlmacen(Glb_Id_Empresa, sOrigen, MovimientoInv, "Estatus")

            ' A counterpart still in CAPTURA opens editable, with accept and cancel shown and
            ' return hidden; any other status opens read-only with only return shown.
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

    End Sub
End Class
