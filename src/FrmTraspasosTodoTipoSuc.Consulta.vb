' Refreshes one of three transfer report grids from a query helper chosen by the selected tab,
' then colors each row by its status. Three combo boxes are turned into the filter strings
' sOrigen, sDestino and sEstatus. Those strings, the movement text box and the two date pickers
' are passed to the query helper for that tab. Each branch clears its grid and adds one row per
' record in column order. It then applies row-wide default styles, per-cell overrides and later
' unconditional overrides, so the order of the style assignments decides the final colors. Any
' runtime error jumps to a shared handler that restores the cursor, closes the reader and shows
' the error text.
Imports System.Data.SqlClient

Partial Public Class FrmTraspasosTodoTipoSuc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its inputs are the filter controls and the selected
    ''' tab, and its output is the refreshed grid. It can be called repeatedly. Each call rebuilds
    ''' only the grid of the visible tab and leaves the other two grids as they were.
    ''' </summary>
    Sub RellenaGrid()
        'Manda llamar al grid con todas sus caracteristicas
        Dim RTra As SqlDataReader

        ' From here on, any runtime error sends control to MError and skips the rest of the
        ' method. That includes a failed query, a field name the reader lacks, or a failed
        ' conversion. Rows added before the failure stay in the grid, because the grid was already
        ' cleared and partly refilled.
        On Error GoTo MError

        If Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODOS" Or
           Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODAS" Or
           Trim(UCase(CboSucursalOriConsultaE.Text)) = "0" Then sOrigen = "" Else sOrigen = CboSucursalOriConsultaE.Text

        ' Same rule for the destination combo; the result goes to sDestino and is passed to all
        ' three queries.
        If Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODOS" Or
       Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODAS" Or
       Trim(UCase(cboSucursalDesConsultaE.Text)) = "0" Then sDestino = "" Else sDestino = cboSucursalDesConsultaE.Text

        ' Same rule for the status combo. sEstatus is trimmed again when passed to each query, so
        ' surrounding spaces never reach it, unlike the origin and destination values.
        If Trim(UCase(CboEstatusConsulta.Text)) = "TODOS" Or
           Trim(UCase(CboEstatusConsulta.Text)) = "TODAS" Or
           Trim(UCase(CboEstatusConsulta.Text)) = "0" Then sEstatus = "" Else sEstatus = CboEstatusConsulta.Text

        ' Both exits put the default cursor back: the normal path at the end and MError on
        ' failure. Neither path leaves the wait cursor showing.
        Me.Cursor = Cursors.WaitCursor

        'TRASPASOS ENVIADOS Y RECIBIDOS
        If SSTab.SelectedTab.Name = "TabSolicitudes" Then
            ' Tab names are compared as exact strings, so renaming a tab in the designer would
            ' skip its branch with no error. Pub_FechayHora_Str formats the start picker with 1
            ' and the end picker with 2, and the movement text is trimmed. The returned reader
            ' must be open, because HasRows and Read are called on it next.
            RTra = ALM_SP_Rpt_SolTra(sOrigen, sDestino, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))
            ' The grid is cleared before the HasRows check. An empty result therefore leaves an
            ' empty grid instead of the rows from the previous refresh.
            Grid.Rows.Clear()
            If RTra.HasRows = True Then
                Do While RTra.Read()
                    ' Rows.Add fills cells by position, so this argument order must match the
                    ' column order of Grid. Adding, removing or moving a column means reordering
                    ' these values. Text fields go through Trim, which converts to String, so a
                    ' DBNull in any of them raises an error and jumps to MError. Dates show as
                    ' day/month/year, the three money fields with two decimals, and Fum with the
                    ' time as well.
                    Grid.Rows.Add(Trim(RTra!Movimiento), Trim(RTra!TipoMovimiento), Trim(RTra!FolioAlmacen), Trim(RTra!SucDestino), Trim(RTra!SucOrigen), Trim(RTra!Estatus), Trim(RTra!TraEnv), Trim(RTra!TraRec), Format(RTra!Fecha, "dd/MM/yyyy"), Format(RTra!FechaEnvio, "dd/MM/yyyy"), Format(RTra!FechaRecepcion, "dd/MM/yyyy"), Trim(RTra!Comentarios), Trim(RTra!Renglones), Trim(RTra!CantArt), FormatNumber(RTra!SubTotal, 2), FormatNumber(RTra!ImpIva, 2), FormatNumber(RTra!Importe, 2), Format(RTra!Fum, "dd/MM/yyyy HH:mm:ss"), Trim(RTra!id_Usuario))


                    ' The status is trimmed and uppercased before comparison, so "  pendiente"
                    ' matches the PENDIENTE branch. A status matching none of the five branches
                    ' leaves the row with the grid's default styles. In every branch, the row
                    ' DefaultCellStyle sets the base colors. The Cells(...).Style settings then
                    ' recolor single cells, because a cell's own style takes precedence over the
                    ' row default.
                    If Trim(RTra!Estatus).ToString.ToUpper = "CAPTURA" Then
                        ' Grid.Rows.Count - 1 addresses the row just added by Rows.Add above.
                        ' Every style line in this loop relies on running after that call and
                        ' before the next Read.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "PENDIENTE" Then
                        ' Pending rows get a light green row. The status cell is yellow on
                        ' orange-red, and the four identity cells (type, origin, movement and
                        ' warehouse folio) are moccasin. ENVIADO and ACEPTADO below repaint the
                        ' same four cells moccasin and differ only in the row and status colors.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.OrangeRed
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Yellow
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.ForeColor = Color.Black
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "ENVIADO" Then
                        ' Sent rows: a white row with black text and a light green status cell, so
                        ' only the status cell and the identity cells stand out.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.LightGreen
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.ForeColor = Color.Black

                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "ACEPTADO" Then
                        ' Accepted rows: a white row with a yellow status cell, plus the same
                        ' moccasin identity cells as pending and sent rows.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.Yellow
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.ForeColor = Color.Black

                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "CANCELADO" Then
                        ' Cancelled rows: the whole row is white text on red. Only the status cell
                        ' is set back to black on white, which keeps the status text readable
                        ' against the red row.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "RECHAZADO" Then
                        ' Rejected rows: red text on a black row, with the status cell inverted to
                        ' white on red.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.Red
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.White
                    End If
                Loop
            End If
            ' The reader is closed here on the normal path. MError closes it after a failure.
            RTra.Close()
            ' Clearing the reference matters for MError, which closes RTra only when it is not
            ' Nothing. A reader already closed here is not touched again if a later step fails.
            RTra = Nothing

        End If

        ' This is a separate If, not ElseIf, but only one tab can be selected at a time, so at
        ' most one of the three branches runs per call.
        If SSTab.SelectedTab.Name = "TabEnviados" Then

            ' The reader from ALM_SP_Rpt_TraEnv feeds GridEnviados. Its fields come in two groups:
            ' SucOrigen with Movimiento, TipoMovimiento and FolioAlmacen, and SucDestino with the
            ' same three fields ending in 1. The coloring below treats these groups as the two
            ' sides of the transfer.
            RTra = ALM_SP_Rpt_TraEnv(sDestino, sOrigen, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))

            ' Cleared before reading, as in the other tabs, so an empty result shows an empty
            ' grid.
            GridEnviados.Rows.Clear()
            If RTra.HasRows = True Then
                Do While RTra.Read()
                    ' The 20 values fill GridEnviados columns by position and must follow its
                    ' column order. The last value, Entrada_Salida, is also read below to decide
                    ' which side's cells get colored. As in the other tabs, a DBNull in a trimmed
                    ' field raises an error and jumps to MError.
                    GridEnviados.Rows.Add(Trim(RTra!SucOrigen), Trim(RTra!Movimiento), Trim(RTra!TipoMovimiento), Trim(RTra!FolioAlmacen), Trim(RTra!SucDestino), Trim(RTra!Movimiento1), Trim(RTra!TipoMovimiento1), Trim(RTra!FolioAlmacen1), Trim(RTra!Estatus), Trim(RTra!Poliza), Format(RTra!Fecha, "dd/MM/yyyy"), Trim(RTra!Concepto), Trim(RTra!Renglones), Trim(RTra!CantArt), FormatNumber(RTra!SubTotal, 2), FormatNumber(RTra!ImpIva, 2), FormatNumber(RTra!Importe, 2), Format(RTra!Fum, "dd/MM/yyyy HH:mm:ss"), Trim(RTra!id_Usuario), Trim(RTra!Entrada_Salida))

                    ' Three statuses are styled on this tab: CAPTURA, ACTUALIZAD and CANCELADO.
                    ' Each is compared trimmed and uppercased against the exact text shown. Rows
                    ' with any other status keep default colors, apart from the overrides applied
                    ' after this block.
                    If Trim(RTra!Estatus).ToString.ToUpper = "CAPTURA" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        ' Entrada_Salida picks the side. "TS" colors the origin group (type,
                        ' origin branch, movement and folio), and "TE" colors the destination
                        ' group (the destination branch and the columns ending in 1). Any other
                        ' value colors neither side. Example: a CAPTURA row with "TE" gets a light
                        ' gray row whose destination cells are light gray, with the type and folio
                        ' text dark blue.
                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then 'Entrada
                            ' Cell names are looked up by string, so ColETipoMovimiento1,
                            ' ColESucursalDes, ColEMovimiento1 and ColEFolio1Almacen must match
                            ' the designer column names exactly. A wrong name raises an error and
                            ' ends the refresh in MError.
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.DarkBlue
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If

                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "ACTUALIZAD" Then
                        ' ACTUALIZAD rows: a white row with a light green status cell. The side
                        ' chosen by Entrada_Salida is also light green, with dark blue text on the
                        ' destination type and folio.
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.LightGreen
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then 'Entrada
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.DarkBlue
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.ForeColor = Color.Black
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "CANCELADO" Then
                        ' Cancelled rows: white text on a red row, with the status cell black on
                        ' white. The chosen side's cells are also set to white on red.
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.White
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then 'Entrada
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.ForeColor = Color.White
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.White
                        End If
                    End If

                    ' These two lines run after the status branches, so they replace whatever
                    ' status-cell colors a branch set. Every row's status cell ends up dark blue
                    ' on white, whatever its status.
                    GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                    GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.DarkBlue
                    'POLIZA DE TRASPASOS
                    If Trim(RTra!X).ToString.Length > 0 Then

                    Else
                        ' When the trimmed X value is empty, the destination type and folio cells
                        ' become white on black. Because this runs after the status branches, it
                        ' replaces any TE coloring of those two cells. A non-empty value leaves
                        ' the earlier colors in place. Trim on a DBNull X raises an error and goes
                        ' to MError.
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.White
                    End If
                    ' This is a case-sensitive, exact match on the trimmed TipoMovimiento, unlike
                    ' the status checks. It runs last, so it repaints the four origin-side cells
                    ' moccasin and replaces any TS coloring. Example: a SOLTRA row in CAPTURA with
                    ' "TS" ends with moccasin identity cells on a light gray row.
                    If Trim(RTra!TipoMovimiento) = "SOLTRA" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                    End If
                Loop
            End If
            ' Closed here on the normal path.
            RTra.Close()
            ' Released after closing for the same reason as in the first tab: MError then skips
            ' closing it.
            RTra = Nothing

        End If

        ' This branch follows the same steps as the sent tab on GridRecibidos, using ColR column
        ' names. It has no SOLTRA repaint, and its destination coloring for ACTUALIZAD differs.
        If SSTab.SelectedTab.Name = "TabRecibidos" Then
            'Setencia sql traspasos recibidos
            RTra = ALM_SP_Rpt_TraRec(sOrigen, sDestino, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))

            ' Cleared first so that a refresh returning no rows empties the grid.
            GridRecibidos.Rows.Clear()
            If RTra.HasRows = True Then
                Do While RTra.Read()
                    ' The 20 values fill GridRecibidos by position. The last one is read from the
                    ' ES field, while the side checks below read Entrada_Salida. The reader must
                    ' therefore supply both names, or the lookup raises an error and control goes
                    ' to MError.
                    GridRecibidos.Rows.Add(Trim(RTra!SucOrigen), Trim(RTra!Movimiento), Trim(RTra!TipoMovimiento), Trim(RTra!FolioAlmacen), Trim(RTra!SucDestino), Trim(RTra!Movimiento1), Trim(RTra!TipoMovimiento1), Trim(RTra!FolioAlmacen1), Trim(RTra!Estatus), Trim(RTra!Poliza), Format(RTra!Fecha, "dd/MM/yyyy"), Trim(RTra!Concepto), Trim(RTra!Renglones), Trim(RTra!CantArt), FormatNumber(RTra!SubTotal, 2), FormatNumber(RTra!ImpIva, 2), FormatNumber(RTra!Importe, 2), Format(RTra!Fum, "dd/MM/yyyy HH:mm:ss"), Trim(RTra!id_Usuario), Trim(RTra!ES))

                    ' Status handling matches the sent tab: CAPTURA, ACTUALIZAD and CANCELADO,
                    ' trimmed and uppercased. Any other status keeps default row colors.
                    If Trim(RTra!Estatus).ToString.ToUpper = "CAPTURA" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black

                        ' "TS" colors the origin-side cells and "TE" the destination-side cells.
                        ' Any other Entrada_Salida value leaves only the row and status colors
                        ' from this branch.
                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then 'Entrada
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.DarkBlue
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "ACTUALIZAD" Then
                        ' ACTUALIZAD rows: a white row with a light green status cell, before the
                        ' side-specific coloring below.
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black

                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then
                            ' Here the destination group is khaki rather than the light green used
                            ' on the sent tab. The origin group under "TS" above stays light
                            ' green.
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.DarkBlue
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = Color.Black
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(RTra!Estatus).ToString.ToUpper = "CANCELADO" Then
                        ' Cancelled rows: white text on red, the status cell reset to black on
                        ' white, and the chosen side red.
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black

                        If Trim(RTra!Entrada_Salida).ToString.ToUpper = "TS" Then 'Salida 
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.White
                        ElseIf Trim(RTra!Entrada_Salida).ToString.ToUpper = "TE" Then 'Entrada
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = Color.White
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.White
                        End If
                    End If

                    ' As on the sent tab, these run after the status branches, so every status
                    ' cell ends dark blue on white.
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.DarkBlue
                    'POLIZA DE TRASPASOS
                    If Trim(RTra!X).ToString.Length > 0 Then

                    Else
                        ' An empty trimmed X paints the destination type and folio cells white on
                        ' black. This replaces the TE coloring of those two cells, because it runs
                        ' afterward.
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.White
                    End If
                Loop
            End If
            ' Normal-path close of the received reader. The reference is cleared on the next line
            ' so MError does not close it again.
            RTra.Close()
            RTra = Nothing

        End If
        ' Reached only when no error occurred. Exit Sub stops control from falling through into
        ' MError, which would show a message box with no error.
        Me.Cursor = Cursors.Default
        Exit Sub

' Reached only through On Error GoTo.
MError:
        ' Restores the cursor first, so the form never keeps the wait cursor after a failure.
        Me.Cursor = Cursors.Default
        ' RTra is Nothing if the failure came before the query helper returned, or after a branch
        ' had already released it. The check avoids calling Close on Nothing, which would raise a
        ' new error inside the handler.
        If Not RTra Is Nothing Then RTra.Close()
        RTra = Nothing
        ' Shows Err.Description with the method name in the title. The error is not raised again,
        ' so the caller continues as if the refresh had finished, and the grid may hold only the
        ' rows added before the failure.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub
End Class
