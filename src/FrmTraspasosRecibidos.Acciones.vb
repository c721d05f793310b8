' Lists inventory movement documents, each with an origin side and a destination side, and runs
' the actions on them: load, export, modify, view, delete and exit. RellenaGrid runs the query
' from EstableceSql, adds one row per record and colours it by status and by its TS or TE side,
' then shows the count in the title. The action handlers read the selected row's movement and
' branch, and set AccionMovtosInv to 2, 3 or 4 for the form's other code. Modify and delete check
' the status from DameValorMovtoAlmacen before going on. A successful deletion calls RellenaGrid
' again so the list and count are rebuilt.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Image


Partial Public Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds GridRecibidos from scratch on every call, so it serves both the first load and the
    ''' reload after a deletion. Any runtime error, including a failing query, jumps to Err_Renamed.
    ''' That handler restores the cursor, closes the reader if one was opened and shows the error
    ''' text instead of raising it.
    ''' </summary>
    Public Sub RellenaGrid()
        On Error GoTo Err_Renamed

        Dim sSql As String = ""
        ' Number of rows added so far; it drives the progress bar and the count shown in the
        ' title.
        Dim cnt As Integer = 0
        Dim Reader As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand

        sSql = EstableceSql()
        ' The reader opened on this shared connection has to be closed before the connection runs
        ' another command, which is why both the normal exit and the handler close it.
        Cmd = New SqlClient.SqlCommand(sSql, Glb_cnnServer())
        Reader = Cmd.ExecuteReader()


        Me.Cursor = Cursors.WaitCursor
        ' Clearing first keeps a reload from duplicating rows.
        GridRecibidos.Rows.Clear()
        Barra.Value = 0
        ' With no records the loop is skipped, leaving an empty grid and a count of 0.
        If Reader.HasRows Then
            While Reader.Read()
                ' Value is set to the number of rows already added, 0 for the first record; the
                ' Maximum update at the end of the previous pass keeps it in range.
                Barra.Value = cnt
                ' Values are positional: the 22 arguments fill the grid's columns in order, so
                ' adding or moving a column means changing this list to match. Text fields are
                ' trimmed at both ends. Amounts get two decimals through FormatNumber, so 1234.5
                ' shows as 1,234.50 under a culture that groups thousands with commas. The two
                ' date fields become fixed day-month-year strings.
                GridRecibidos.Rows.Add(LTrim(RTrim(CStr(Reader.Item("SucOrigen")))),
                                          LTrim(RTrim(CStr(Reader.Item("Movimiento")))),
                                          LTrim(RTrim(CStr(Reader.Item("TipoMovimiento")))),
                                          LTrim(RTrim(CStr(Reader.Item("FolioAlmacen")))),
                                          LTrim(RTrim(CStr(Reader.Item("SucDestino")))),
                                          LTrim(RTrim(CStr(Reader.Item("Movimiento1")))),
                                          LTrim(RTrim(CStr(Reader.Item("TipoMovimiento1")))),
                                          LTrim(RTrim(CStr(Reader.Item("FolioAlmacen1")))),
                                          LTrim(RTrim(CStr(Reader.Item("Estatus")))),
                                          LTrim(RTrim(CStr(Reader.Item("Poliza")))),
                                          LTrim(RTrim(CStr(Reader.Item("DoctoRef")))),
                                          LTrim(RTrim(CStr(Reader.Item("FolioDoctoRef")))),
                                                           Format(Reader.Item("Fecha"), "dd/MM/yyyy"),
                                          LTrim(RTrim(CStr(Reader.Item("Concepto")))),
                                          LTrim(RTrim(CStr(Reader.Item("Renglones")))),
                                          LTrim(RTrim(CStr(Reader.Item("CantArt")))),
                                                           FormatNumber(Reader.Item("SubTotal"), 2),
                                                           FormatNumber(Reader.Item("ImpIva"), 2),
                                                           FormatNumber(Reader.Item("Importe"), 2),
                                                           Format(Reader.Item("Fum"), "dd/MM/yyyy HH:mm:ss"),
                                          LTrim(RTrim(CStr(Reader.Item("id_Usuario")))),
                                          LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))))

                ' Colouring is layered: first the whole row by status, then the four cells of the
                ' side named by Entrada_Salida, then the overrides further down. Status and side
                ' are compared after trimming and upper-casing, so "captura " matches CAPTURA. Any
                ' other status keeps the grid's default colours.
                If LTrim(RTrim(CStr(Reader.Item("Estatus")))).ToString.ToUpper = "CAPTURA" Then
                    ' Rows.Count - 1 is the row just added, which holds only while the grid shows
                    ' no placeholder row for new entries.
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.DarkGoldenrod
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = System.Drawing.Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = System.Drawing.Color.Black
                    ' TS tints the origin cells (type, branch, movement, folio) and TE the
                    ' destination cells; any other value leaves only the row-level colours.
                    If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TS" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = System.Drawing.Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = System.Drawing.Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = System.Drawing.Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = System.Drawing.Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = System.Drawing.Color.Black
                    Else
                        If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TE" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = System.Drawing.Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = System.Drawing.Color.DarkBlue
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = System.Drawing.Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = System.Drawing.Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = System.Drawing.Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = System.Drawing.Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = System.Drawing.Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = System.Drawing.Color.DarkBlue
                        End If
                    End If
                ElseIf LTrim(RTrim(CStr(Reader.Item("Estatus")))).ToString.ToUpper = "ACTUALIZAD" Then
                    ' ACTUALIZAD rows get a white background, with the active side's cells tinted
                    ' LightGreen for TS and Khaki for TE.
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = System.Drawing.Color.LightGreen
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = System.Drawing.Color.Black
                    If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TS" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = System.Drawing.Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = System.Drawing.Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = System.Drawing.Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = System.Drawing.Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = System.Drawing.Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = System.Drawing.Color.Black
                    Else
                        If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TE" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = System.Drawing.Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = System.Drawing.Color.DarkBlue
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = System.Drawing.Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = System.Drawing.Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = System.Drawing.Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = System.Drawing.Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = System.Drawing.Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = System.Drawing.Color.DarkBlue
                        End If
                    End If
                ElseIf LTrim(RTrim(CStr(Reader.Item("Estatus")))).ToString.ToUpper = "CANCELADO" Then
                    ' CANCELADO rows are red with white text across the row and on the active
                    ' side's cells.
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.Red
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = System.Drawing.Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = System.Drawing.Color.Black
                    If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TS" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = System.Drawing.Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = System.Drawing.Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = System.Drawing.Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = System.Drawing.Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = System.Drawing.Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = System.Drawing.Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = System.Drawing.Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = System.Drawing.Color.White
                    Else
                        If LTrim(RTrim(CStr(Reader.Item("Entrada_Salida")))).ToString.ToUpper = "TE" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = System.Drawing.Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = System.Drawing.Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = System.Drawing.Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = System.Drawing.Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = System.Drawing.Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = System.Drawing.Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = System.Drawing.Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = System.Drawing.Color.White
                        End If
                    End If
                End If


                ' Runs for every row after the status branches, so the status cell always ends
                ' white on dark blue, replacing the LightGreen or white set above.
                GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = System.Drawing.Color.White
                GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = System.Drawing.Color.DarkBlue

                ' When column X trims to an empty string, the destination type and folio cells
                ' turn black with white text, overriding any status colour given to them above.
                If LTrim(RTrim(CStr(Reader.Item("X")))).ToString.Length <= 0 Then
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = System.Drawing.Color.Black
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = System.Drawing.Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = System.Drawing.Color.Black
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = System.Drawing.Color.White
                End If


                cnt = cnt + 1
                ' Maximum is raised to one above the current Value before each step, so the next
                ' row's Value = cnt never exceeds it. A fixed Maximum would raise an error once the
                ' row count passed it. For example, after three rows Maximum is 3 and Value is 3,
                ' and the fourth row sets Value to 3 again.
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            End While
        End If

        Me.Cursor = Cursors.Default
        ' cnt counts the rows added, so the title shows how many documents were loaded, 0 when the
        ' query returns nothing.
        Me.Text = My.Application.Info.ProductName & " (" & CStr(cnt) & ") " & "Documentos Encontrados "
        ' The normal path closes the reader and returns before the handler label; without Exit Sub
        ' the error message box would also run after every successful load.
        Reader.Close()
        Reader = Nothing
        Cmd = Nothing
        Exit Sub

Err_Renamed:
        Me.Cursor = Cursors.Default
        Cmd = Nothing
        ' Reader is still Nothing when the error came from building or executing the command,
        ' hence the check.
        If Reader IsNot Nothing Then Reader.Close()
        Reader = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Asks first, then passes the grid control itself to Exporta_a_Excel, so what is exported
    ''' depends on the rows currently loaded. The cursor goes back to default only when that call
    ''' returns normally.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportarAExcel.Click
        Dim iRes As MsgBoxResult
        iRes = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel")
        If iRes = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(GridRecibidos)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Reset runs before the form closes.
        Reset()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the selected document for editing. The guard rejects only an empty grid, and the row
    ''' comes from CurrentCell. Movement and branch are read from the destination columns. The edit
    ''' goes ahead only when the looked-up status, trimmed and upper-cased, is CAPTURA.
    ''' </summary>
    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click
        If GridRecibidos.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' AccionMovtosInv = 2, iTipoOpc = 1 and Reset happen before the status check, so they stay
        ' in effect even when the edit is refused.
        AccionMovtosInv = 2
        iTipoOpc = 1
        Reset()
        ' MovimientoInv stays set for TraerDatosMovimientoInv and for the form's other code.
        MovimientoInv = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
        Dim sSucursal As String = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursaldes").Value.ToString()
        ' The status is fetched through DameValorMovtoAlmacen, keyed by the company in
        ' MdiPrincipal's combo, the branch and the movement, rather than read from the grid's
        ' status cell.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), sSucursal, MovimientoInv, "Estatus")
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        ' Controls are enabled only when TraerDatosMovimientoInv returns True; False leaves the
        ' form as it was and asks the user to refresh.
        If TraerDatosMovimientoInv(MovimientoInv) Then
            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Movimiento )"
        Else
            MsgBox("El Movimiento Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as cmdModificar but with no status check or Reset. It sets AccionMovtosInv = 3 and
    ''' calls DesActivaControles instead of ActivaControles, so a document in any status opens for
    ''' viewing only.
    ''' </summary>
    Private Sub cmdConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultar.Click
        If GridRecibidos.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionMovtosInv = 3
        MovimientoInv = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
        If TraerDatosMovimientoInv(MovimientoInv) Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultando DOCUMENTO )"
        Else
            MsgBox("El DOCUMENTO Seleccionado no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "DOCUMENTO no Localizado")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected movement after confirmation, and only when its status is CAPTURA.
    ''' </summary>
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        Dim sSucursal As String
        Dim sMovimiento As String
        Dim sTipoMovto As String
        AccionMovtosInv = 4
        ' AccionMovtosInv = 4 is set before the handler is armed. From here on any error, such as
        ' CurrentRow being Nothing on an empty grid, jumps to Error_Renamed and is shown as a
        ' message.
        On Error GoTo Error_Renamed
        Dim iRenglon As Integer = GridRecibidos.CurrentRow.Index
        If iRenglon < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        ' ColRES picks the side: TS reads the origin movement, branch and type, and TE the
        ' destination ones. For example, a row whose ColRES is "te" uses ColRMovimiento1 and
        ' ColRSucursalDes.
        If GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString().Trim.ToUpper = "TS" Then
            sMovimiento = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento").Value.ToString()
            sSucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalOri").Value.ToString()
            sTipoMovto = GridRecibidos.Rows(iRenglon).Cells("ColRTipoMovimiento").Value
        Else
            If GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRES").Value.ToString().Trim.ToUpper = "TE" Then
                sMovimiento = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRMovimiento1").Value.ToString()
                sSucursal = GridRecibidos.Rows(GridRecibidos.CurrentCell.RowIndex).Cells("ColRSucursalDes").Value.ToString()
                sTipoMovto = GridRecibidos.Rows(iRenglon).Cells("ColRTipoMovimiento1").Value
            End If
        End If

        ' The status is looked up before the prompt but tested only after the user answers Yes, so
        ' a movement not in CAPTURA still gets the prompt and then the refusal.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim(), sSucursal, sMovimiento, "Estatus")
        If MsgBox("Deseas Elmiminar  el Movimiento : " & Trim(sTipoMovto.ToUpper) & "-" & Trim(sMovimiento) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then Exit Sub
        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            ' On success the grid is reloaded, so the deleted row disappears and the title count
            ' is recalculated; a False result shows nothing here.
            If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim(), sSucursal.Trim, sMovimiento.Trim) Then
                MsgBox("El Movimiento se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus CAPTURA", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
        End If
        ' Keeps the normal path out of the error handler below.
        Exit Sub

Error_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Movimiento )")
    End Sub

End Class
