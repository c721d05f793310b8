' Runs the actions of the delivery-order form: loading the order list grid, switching between new,
' modify, consult and cancel modes, saving through stored-procedure wrapper functions, and opening
' the mileage dialog from grid cells. The button handlers set the shared AccionOS field, and
' CmdAceptar_Click and ResetTABS both read it, so a mode must be set before the tab is reset or a
' save happens. Every save or status change ends by calling RellenaGridGral, which rereads the
' list from the database. Tab changes are allowed only while iSelectTab is 1, and ResetTABS sets
' it just before it selects a tab. Most database paths use On Error GoTo handlers that close the
' reader and show the error text in a message box.
Imports System.Data.SqlClient
Imports System
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports GenCode128



Partial Public Class frmOrdenReparto
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rebuilds the list grid from the query built by EstableceSql(1) on the shared Glb_cnnServer
    ''' connection, adding one row per record and coloring it by status and type, then puts the
    ''' record count in the form title.
    ''' </summary>
    Public Sub RellenaGridGral()
        ' Any failure while reading or adding rows jumps to ErrorLlenado, so the grid can be left
        ' holding only the rows added before the error.
        On Error GoTo ErrorLlenado

        Dim SqlStr As String = ""

        SqlStr = EstableceSql(1)

        Dim Cmd As New SqlClient.SqlCommand(SqlStr, Glb_cnnServer)   'Conexion con la BD
        Dim Dr As SqlClient.SqlDataReader
        Dim regs As Integer = 0

        Dr = Cmd.ExecuteReader()

        Me.Cursor = Cursors.WaitCursor

        ' The grid is cleared before filling, so a refresh replaces the rows instead of adding to
        ' them.
        GridGral.Rows.Clear()

        Dim strAccion As String = ""
        Dim strTipo As String = ""
        Dim strOrden As String = ""
        Dim strSucursal As String = ""
        Dim strFecha As String = ""

        Barra.Value = 0

        If Dr.HasRows Then
            Do While Dr.Read()

                Barra.Value = regs


                ' The action text stored in the first column is what GridGral_CellContentClick
                ' later sends as the status action when that cell is clicked.
                strAccion = Trim(Dr!tempAccion).ToUpper

                ' The arguments must follow the grid's column order; the numbered notes start at 0
                ' with Tipo because the action column comes first.
                GridGral.Rows.Add(strAccion,                                    'Accion
                                  Trim(Dr!Tipo).ToUpper,                        '0 Tipo
                                  Trim(Dr!Orden),                               '1-Cotizacion
                                  Trim(Dr!Id_Sucursal),                         '2-Sucursal
                                  Format(Dr!Fecha, "dd/MM/yyyy"),               '3-Fecha
                                  Dr!Id_Repartidor,                             '4-Id_Repartidor
                                  Trim(Dr!Nombre),                              '5-Nombre del Repartidor
                                  Trim(Dr!Estatus),                             '6-Estatus
                                  Trim(Dr!Id_Vehiculo),                         '7-Id_Vehiculo
                                  Trim(Dr!Vehiculo),                            '8-Nombre del Vehiculo
                                  Dr!km_Salida,                                 '9-KM de Salida
                                  Dr!km_Regreso,                                '10-KM de regreso
                                  Trim(Dr!Movimientos),                         '11-No. Movimientos
                                  Trim(Dr!Id_Usuario),                          '12-Usuario.
                                  Trim(Dr!fum))                                 '13-Ultima Modificacion


                'PONEMOS COLOR GENERAL AL RENGLON BASADOS EN EL ESTATUS
                If Trim(Dr!Estatus).ToString.ToUpper = "CAPTURA" Then
                    ' Whole-row colors depend on the trimmed, upper-cased status; any status other
                    ' than the four listed keeps the grid's default row colors.
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkBlue
                ElseIf Trim(Dr!Estatus).ToString.ToUpper = "REPARTO" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGreen
                ElseIf Trim(Dr!Estatus).ToString.ToUpper = "FINALIZADO" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightSteelBlue
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkBlue
                ElseIf Trim(Dr!Estatus).ToString.ToUpper = "CANCELADO" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                    GridGral.Rows(GridGral.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                End If

                'PONEMOS COLOR FOCALIZADO A LA CELDA TIPO 
                If Trim(Dr!Tipo).ToUpper = "PROGRAMADO" Then
                    ' Only the PROGRAMADO and URGENCIA types get a highlighted type cell; other
                    ' types keep the row colors.
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColTipo").Style.BackColor = Color.SaddleBrown
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColTipo").Style.ForeColor = Color.White

                ElseIf Trim(Dr!Tipo).ToUpper = "URGENCIA" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColTipo").Style.BackColor = Color.DarkSlateGray
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColTipo").Style.ForeColor = Color.White

                End If


                'PONEMOS COLOR FOCALIZADO A LA CELDA Estatus 
                If Trim(Dr!estatus).ToUpper = "CAPTURA" Then
                    ' The status cell gets its own color on top of the row style; CANCELADO has no
                    ' cell override, so that cell keeps the row's red and white.
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LightYellow
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.DarkBlue

                ElseIf Trim(Dr!estatus).ToUpper = "REPARTO" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LawnGreen
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.White
                ElseIf Trim(Dr!estatus).ToUpper = "FINALIZADO" Then
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                    GridGral.Rows(GridGral.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Maroon

                End If

                regs = regs + 1
                ' A forward-only reader gives no total up front, so Maximum is raised one step
                ' ahead of each new Value. For example, after the first row Maximum becomes 1 and
                ' Value 1; after the second, Maximum becomes 2 and Value 2.
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            Loop
        End If

        Me.Cursor = Cursors.Default
        ' regs counts the rows added, so the title shows, for example, "(12) Registros
        ' Encontrados" after twelve records.
        Me.Text = My.Application.Info.ProductName & " (" & regs & ") Registros Encontrados "

        Dr.Close()
        Dr = Nothing
        Cmd = Nothing

        Exit Sub
' Error path: puts the cursor back, closes the reader if it was opened, and reports the error
' under the method's name.
ErrorLlenado:
        Me.Cursor = Cursors.Default
        Cmd = Nothing
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGridGral )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click

        ' The export runs only after a Yes; it passes the grid itself, so only the rows currently
        ' loaded are exported.
        Dim respuesta As MsgBoxResult = MsgBox("Deseas exportar la informacion mostrada en el GridGral a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel")
        If respuesta = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(GridGral)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Reset(1) clears the capture controls before the form closes.
        Reset(1)
        Me.Close()
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Mode 1 (new) is set before ResetTABS, which chooses the capture tab from AccionOS.
        AccionOS = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset(1)
        ResetTABS()
        DpFecha.Focus()
        Me.Text = My.Application.Info.ProductName & " ( Nuevo Registro )"
    End Sub

    ''' <summary>
    ''' Opens the selected order for editing; it refuses when the grid is empty or when the order's
    ''' current status is neither CAPTURA nor TRANSITO.
    ''' </summary>
    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click

        If GridGral.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionOS = 2
        Reset(1)
        sOrden = GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColOrden").Value.ToString()
        ' The status is read again from the database rather than from the grid, so a change made
        ' since the grid was loaded is caught.
        sEstatusOrden = DameValorOrdenReparto(sOrden, "Estatus")
        If UCase(Trim(sEstatusOrden)) <> "CAPTURA" And UCase(Trim(sEstatusOrden)) <> "TRANSITO" Then
            MsgBox("El Registro Seleccionado : " & Trim(sOrden) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        ' TraerDatosOS fills the capture controls; editing is enabled only when it reports that
        ' the order was found.
        If (TraerDatosOS(sOrden)) Then
            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Registro )"
        Else
            MsgBox("El Registro Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Registro no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected order like modify does, but disables the capture controls, so the record
    ''' can only be viewed.
    ''' </summary>
    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

        If GridGral.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionOS = 3
        sOrden = GridGral.Rows(GridGral.CurrentCell.RowIndex).Cells("ColOrden").Value.ToString()

        If (TraerDatosOS(sOrden)) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultando Registro )"
        Else
            MsgBox("El Registro Seleccionado no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "Registro no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Cancels an order by asking the stored procedure for a CANCELAR status change; the row is not
    ''' deleted. Confirmation is asked before the status check, so an order that is already canceled
    ''' gets a warning only after the user answers Yes.
    ''' </summary>
    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        AccionOS = 4

        On Error GoTo Err_cmdEliminar

        ' With no current row, CurrentRow is Nothing and the index read goes to Err_cmdEliminar.
        Dim xRow As Integer = GridGral.CurrentRow.Index

        If xRow < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        sOrden = GridGral.Rows(xRow).Cells("ColOrden").Value

        Dim estatusOrden As String = DameValorOrdenReparto(sOrden, "Estatus")
        Dim Resp As MsgBoxResult = MsgBox("Deseas Cancelar  el Registro : " & Trim(sOrden) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar")

        If Resp = MsgBoxResult.No Then
            Exit Sub
        End If

        If estatusOrden.Trim.ToUpper <> "CANCELADO" Then
            ' pParam(3) declares four slots, indices 0 to 3; only the first three are filled, and
            ' ValoresSalida is replaced by the array the call returns.
            Dim pParam(3) As String
            Dim ValoresSalida(4) As String

            pParam(0) = Glb_Id_Empresa
            pParam(1) = sOrden
            pParam(2) = "CANCELAR"

            ValoresSalida = ALM_SP_ActualizaEstausOrdenReparto(pParam)

            ' A nonzero code in the first returned element means the procedure did not change the
            ' status, and the grid is not reloaded.
            If Val(ValoresSalida(0)) <> 0 Then
                MsgBox("No se ha podido actualizar correctamente el estatus del Registro", MsgBoxStyle.Information, "Error al actualizar estatus")
                Exit Sub
            End If

            RellenaGridGral()
        Else
            If estatusOrden.Trim.ToUpper = "CANCELADO" Then
                MsgBox("La Requisicion ya ha sido  CANCELADA ", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            End If
        End If
        Exit Sub

Err_cmdEliminar:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Cancelar Registro)")

    End Sub

    ''' <summary>
    ''' Loads an order into the capture controls using the query from EstableceSql(2); if several
    ''' rows come back, the last row's values stay in the controls. It returns True, sets iOpcEx1 to
    ''' 1 and fills the log grid only when rows exist. Otherwise, or on error, it returns False and
    ''' iOpcEx1 stays 0.
    ''' </summary>
    Public Function TraerDatosOS(Orden As String) As Boolean
        On Error GoTo ErrorTraerDatosOS

        iOpcEx1 = 0
        Dim SqlStr As String = EstableceSql(2)
        Dim Cmd As New SqlClient.SqlCommand(SqlStr, Glb_cnnServer)     'Conexion con la BD
        Dim Dr As SqlClient.SqlDataReader

        Dr = Cmd.ExecuteReader()

        TraerDatosOS = False

        If Dr.HasRows Then
            Do While Dr.Read()

                ' Only the date part is kept, so the picker does not carry the stored time of day.
                DpFecha.Value = CDate(Dr!Fecha).Date
                cboSucursal.Text = Trim(Dr!Id_Sucursal)
                txtOrden.Text = Trim(Dr!Orden)
                cboRepartidor.SelectedValue = Trim(Dr!id_repartidor)
                TxtTotRenglones.Text = Trim(Dr!Renglones)
                cboTipo.Text = Dr!Tipo

            Loop

            TraerDatosOS = True
            iOpcEx1 = 1
            RellenaGridGralBitacora()

        End If

        Dr.Close()
        Dr = Nothing
        Cmd = Nothing

        Exit Function

ErrorTraerDatosOS:
        Cmd = Nothing
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        TraerDatosOS = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosOS )")
    End Function

    ''' <summary>
    ''' Saves according to AccionOS. Mode 1 creates the order and stays in edit mode. Mode 2 sends
    ''' the vehicle and detail lines. Any other mode skips validation and goes straight to the
    ''' closing block that returns the form to browse mode.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click

        If AccionOS = 1 Or AccionOS = 2 Then

            ' The four required-field checks apply only to creating or modifying; each failure
            ' stops before any database call.
            If cboRepartidor.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una Orden de Reparto sin haber especificado el Repartidor, Verifica su informacion Para Continuar", MsgBoxStyle.Critical, "Repartidor Incorrecto para Cotizacion")
                cboRepartidor.Focus()
                Exit Sub
            End If

            If Glb_Id_Empresa.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una una Orden de Reparto sin haber especificado la Empresa, Favor de Verificar", MsgBoxStyle.Critical, "Empresa Incorrecta")
                Exit Sub
            End If

            If cboSucursal.Text.Trim.Length <= 0 Then
                MsgBox("No es posible registrar una una Orden de Reparto sin haber especificado la sucursal, Favor de Verificar", MsgBoxStyle.Critical, "Sucursal Incorrecta")
                Exit Sub
            End If

            If cmbVehiculoSeleccionado.Text.Trim.Length() <= 0 Then
                MsgBox("El Vehiculo es un campo obligatorio", MsgBoxStyle.Critical, "Vehiculo Incorrecto")
                cmbVehiculoSeleccionado.Focus()
                Exit Sub
            End If
        End If

        ' Param(8) holds nine slots, of which Case 1 fills indices 0 to 5.
        Dim Param(8) As String        'Declaramos un Arreglo
        Dim ValoresSalida(4) As String        'Declaramos un Arreglo
        Dim FechaAct = Pub_FechayHora_Str(DpFecha.Value, 0)

        Select Case AccionOS
            Case 1  'Nuevo Registro
                Param(0) = Glb_Id_Empresa.Trim
                Param(1) = cboSucursal.Text
                Param(2) = FechaAct
                Param(3) = cboTipo.Text
                Param(4) = cboRepartidor.SelectedValue
                Param(5) = cmbVehiculoSeleccionado.SelectedValue

                ValoresSalida = ALM_SP_GeneraOrdenReparto(Param)

                ' The generation call returns the new order number in element 0 and its result
                ' code in element 1, unlike the modify and status calls, which return the code in
                ' element 0.
                If Val(ValoresSalida(1)) = 0 Then
                    txtOrden.Text = ValoresSalida(0)
                    MsgBox("El Registro " & Trim(txtOrden.Text) & "   Ha Sido Generado Correctamente", MsgBoxStyle.Information, "Ordenes de Reparto")
                    Me.Cursor = Cursors.Default

                    ' After a successful creation the form switches to mode 2, so the next Aceptar
                    ' modifies the same order; Exit Sub skips the browse-mode reset at the end.
                    AccionOS = 2
                    ActivaControles()
                    Exit Sub
                Else
                    MsgBox("El registro no pudo generarse Correctamente, verifique informacion e intente nuevamente ", MsgBoxStyle.Information, "Ordenes de Reparto")
                    Exit Sub
                End If

            Case 2  'Modificacion.

                Dim msgbRes As MsgBoxResult = MsgBox("Deseas Modificar la Orden de Reparto : " & txtOrden.Text & "    ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar")

                If msgbRes = MsgBoxResult.No Then
                    Exit Sub
                End If

                Dim dtDetalle As New DataTable
                ' Copy is used so that removing columns does not change dtDetallePedidoMO, which
                ' still backs the form's detail and TotalesOrdenes. Only the remaining columns are
                ' passed to the modify procedure.
                dtDetalle = dtDetallePedidoMO.Copy
                dtDetalle.Columns.Remove("Fecha")
                dtDetalle.Columns.Remove("Id_Cliente")
                dtDetalle.Columns.Remove("Cliente")
                dtDetalle.Columns.Remove("Serie")
                dtDetalle.Columns.Remove("Folio")
                dtDetalle.Columns.Remove("UUID")
                dtDetalle.Columns.Remove("Renglones")
                dtDetalle.Columns.Remove("Total")
                dtDetalle.Columns.Remove("Orden")

                ValoresSalida = ALM_SP_ModificaFactura_Reparto(txtOrden.Text, cmbVehiculoSeleccionado.SelectedValue, dtDetalle)
                If Val(ValoresSalida(0)) = 0 Then
                    MsgBox("La Orden de Reparto  " & Trim(txtOrden.Text) & "  ha sido modificada Correctamente", MsgBoxStyle.Information, "Ordenes de Reparto")
                    Me.Cursor = Cursors.Default
                    ' Reset(2) runs on success, then control falls through to the closing block
                    ' below.
                    Reset(2)
                Else
                    MsgBox("El registro no se actualizo verifique informacion  ", MsgBoxStyle.Information, "Error al modificar Registro")
                    Exit Sub
                End If

        End Select

        ' Shared exit to browse mode: with AccionOS at 0, ResetTABS selects the consult tab, and
        ' the grid is reloaded to show the saved changes.
        AccionOS = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        ResetTABS()
        RellenaGridGral()
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' The grid is reloaded first, then the form goes back to browse mode with cleared capture
        ' controls; the Exit button is enabled again explicitly.
        RellenaGridGral()
        AccionOS = 0
        ActivaAcciones()
        DesActivaOpciones()
        DesActivaControles()
        Reset(1)
        ResetTABS()
        CmdSalir.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles clicks on three columns by name. ColAccion changes the order status using the row's
    ''' action text. COLKM_SALIDA and COLKM_REGRESO open the mileage dialog. Header clicks (RowIndex
    ''' -1) are ignored, and the order status is read from the database on every click, whatever
    ''' column was clicked.
    ''' </summary>
    Private Sub GridGral_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridGral.CellContentClick

        On Error GoTo Err_GridGral
        Dim xRow As Integer = e.RowIndex

        If xRow < 0 Then
            Exit Sub
        End If

        Dim sIdOrden As String = GridGral.Rows(xRow).Cells("ColOrden").Value
        Dim sEstatusOrden As String = DameValorOrdenReparto(sIdOrden, "Estatus")
        Dim strVehiculo As String = GridGral.Rows(xRow).Cells("Col_Id_Vehiculo").Value
        Dim strNomVehiculo As String = GridGral.Rows(xRow).Cells("ColVehiculo").Value
        Dim sAccion As String = GridGral.Rows(xRow).Cells("ColAccion").Value


        If GridGral.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLACCION" And GridGral.CurrentCell.RowIndex <= GridGral.Rows.Count - 1 And GridGral.Rows.Count >= 1 Then

            ' Rows with a blank action have nothing to run, so the click is ignored.
            If Not Len(Trim(sAccion)) > 0 Then
                Exit Sub
            Else
                If Len(Trim(sEstatusOrden)) > 0 Then

                    ' The action text is used both in the prompt and, unchanged, as the action
                    ' passed to the status procedure.
                    Dim msgbRes As MsgBoxResult = MsgBox("¿Deseas " & sAccion & "  la Orden de Reparto " & sIdOrden & "? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, sAccion)

                    If msgbRes = MsgBoxResult.No Then
                        Exit Sub
                    Else

                        Dim pParam(3) As String
                        Dim ValoresSalida(4) As String

                        pParam(0) = Glb_Id_Empresa
                        pParam(1) = sIdOrden
                        pParam(2) = sAccion

                        ValoresSalida = ALM_SP_ActualizaEstausOrdenReparto(pParam)

                        If Val(ValoresSalida(0)) <> 0 Then
                            MsgBox("No se ha podido actualizar correctamente el estatus del Registro", MsgBoxStyle.Information, "Error al actualizar estatus")
                            Exit Sub
                        End If

                        ' After the reload, the column-name checks below do not match ColAccion,
                        ' so the method ends without opening the mileage dialog.
                        RellenaGridGral()

                    End If
                End If
            End If
        End If

        Dim dblKm As Double = 0
        If GridGral.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLKM_SALIDA" And GridGral.CurrentCell.RowIndex <= GridGral.Rows.Count - 1 And GridGral.Rows.Count >= 1 Then
            ' Mileage can be entered only for CAPTURA or TRANSITO; unlike the other status checks,
            ' this comparison is not upper-cased, so the stored status must already be uppercase.
            If Trim(sEstatusOrden) = "CAPTURA" Or Trim(sEstatusOrden) = "TRANSITO" Then
                ' iActualizaGrid is cleared before the dialog opens, and the grid is reloaded only
                ' if it is 1 after the dialog closes.
                iActualizaGrid = 0
                frmCapturaKm.lblTitle.Text = "Kilometraje al Salir de Almacén"
                ' The dialog's fields are filled before ShowDialog so it opens with this order and
                ' vehicle; txtTipo marks this as the departure reading, as opposed to the return
                ' reading below.
                frmCapturaKm.txtTipo.Text = "S"
                frmCapturaKm.lblVehiculo.Text = strNomVehiculo
                frmCapturaKm.txtId_Vehiculo.Text = strVehiculo
                frmCapturaKm.txtMovimiento.Text = sIdOrden
                frmCapturaKm.ShowDialog()

                If iActualizaGrid = 1 Then
                    RellenaGridGral()
                End If
            End If
        End If

        If GridGral.Columns(e.ColumnIndex).Name.ToUpper.Trim = "COLKM_REGRESO" And GridGral.CurrentCell.RowIndex <= GridGral.Rows.Count - 1 And GridGral.Rows.Count >= 1 Then
            If Trim(sEstatusOrden) = "CAPTURA" Or Trim(sEstatusOrden) = "TRANSITO" Then
                iActualizaGrid = 0
                frmCapturaKm.lblTitle.Text = "Kilometraje al Regresar a Almacén"
                ' Same setup as the departure reading, with a different title and type code for
                ' the return.
                frmCapturaKm.txtTipo.Text = "E"
                frmCapturaKm.lblVehiculo.Text = strNomVehiculo
                frmCapturaKm.txtId_Vehiculo.Text = strVehiculo
                frmCapturaKm.txtMovimiento.Text = sIdOrden
                frmCapturaKm.ShowDialog()

                If iActualizaGrid = 1 Then
                    RellenaGridGral()
                End If
            End If
        End If

        Exit Sub

Err_GridGral:
        ' The error number is added to the title because the handler covers all three click
        ' actions.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error " + Err.Number.ToString)
        Exit Sub

    End Sub
    Sub TotalesOrdenes()

        ' Shows the number of detail rows with no decimals; for example, 1234 rows show as "1,234"
        ' under a comma-grouping regional setting.
        TxtTotRenglones.Text = FormatNumber(dtDetallePedidoMO.Rows.Count, 0)

    End Sub

    Private Sub BtnBuscaClienteConsulta_Click(sender As Object, e As EventArgs) Handles BtnBuscaClienteConsulta.Click
        On Error Resume Next
        ' Errors are ignored; after the selection dialog closes, the shared client id and name are
        ' copied into the filter fields, and focus moves to the refresh button.
        frmSelCliente.ShowDialog()

        TxtClienteConsulta.Text = Glb_IdCliente
        TxtNombreClienteConsulta.Text = Glb_NombreCliente

        cmdRefrescar.Focus()

    End Sub
    Public Sub ResetTABS()

        ' AccionOS values 1 to 4 show the capture tab and any other value shows the consult tab;
        ' iSelectTab is set first so SSTab_Selecting lets this selection through.
        If AccionOS = 1 Or AccionOS = 2 Or AccionOS = 3 Or AccionOS = 4 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        Else
            iSelectTab = 1
            SSTab.SelectTab(TabConsulta)
        End If

    End Sub

    Private Sub TxtClienteConsulta_LostFocus(sender As Object, e As EventArgs) Handles TxtClienteConsulta.LostFocus
        On Error Resume Next

        ' An empty client box skips the lookup; otherwise the name comes from the shared
        ' Glb_NombreCliente that CLI_SP_TraerDatosxCliente fills.
        If TxtClienteConsulta.Text.Trim.Length <= 0 Then
            Exit Sub
        End If
        CLI_SP_TraerDatosxCliente(Trim(TxtClienteConsulta.Text))
        TxtNombreClienteConsulta.Text = Glb_NombreCliente

    End Sub
    Private Sub SSTab_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles SSTab.Selecting
        ' Allows exactly one tab change per time iSelectTab is set to 1, then clears it, so tab
        ' clicks by the user are cancelled.
        If iSelectTab = 1 Then
            e.Cancel = False
            iSelectTab = 0
        Else
            e.Cancel = True
        End If
    End Sub
End Class
