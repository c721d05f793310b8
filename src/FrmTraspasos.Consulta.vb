' Fills one of three transfer grids on the form from a stored-procedure reader. The grid is chosen
' by the name of the selected tab, and the query gets the origin branch, destination branch,
' movement text, date range and status taken from the form's controls. The three filter values are
' resolved first into variables that are not declared in the method, so they keep the last values
' used after it returns. Each result row is added in column order and then colored cell by cell.
' The coloring uses the row's status and, in the two movement grids, its entry/exit marker and
' related columns. Any runtime error jumps to one handler that restores the cursor, closes the
' reader and shows the error text.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Objetos.Interfaces.Procesos.Procesos
Imports Proyecto_VIVA.Descarga_Xml
Imports System.Linq
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports GenCode128
Imports lib_r.cAlmacen
Imports Pae_Btrade_SDK.nmRespuesta
Imports System.Security.Cryptography.X509Certificates
Imports lib_r

Partial Public Class FrmTraspasos
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Disable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Disable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Disable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Disable Warning BC42105 ' No se puede devolver un valor por una función de Sub
    Sub RellenaGrid()
#Enable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Enable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Enable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Enable Warning BC42105 ' No se puede devolver un valor por una función de Sub
#Enable Warning BC42105 ' No se puede devolver un valor por una función de Sub
        ' With On Error GoTo, any error in the body jumps to Falla instead of reaching the caller.
        ' This includes a missing column name or a database NULL converted to String. The caller
        ' gets no sign that the load failed beyond the message box.
        On Error GoTo Falla

        If Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODOS" Or Trim(UCase(CboSucursalOriConsultaE.Text)) = "TODAS" Or Trim(UCase(CboSucursalOriConsultaE.Text)) = "0" Then
            sOrigen = ""
        Else
            sOrigen = CboSucursalOriConsultaE.Text
        End If

        ' The destination filter follows the same rule as the origin: the three keywords give an
        ' empty string, and anything else keeps its raw text.
        If Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODOS" Or Trim(UCase(cboSucursalDesConsultaE.Text)) = "TODAS" Or Trim(UCase(cboSucursalDesConsultaE.Text)) = "0" Then
            sDestino = ""
        Else
            sDestino = cboSucursalDesConsultaE.Text
        End If

        ' The status filter uses the same keywords, but unlike the branch filters its value is
        ' trimmed again when passed to each procedure, so surrounding spaces never reach the
        ' query.
        If Trim(UCase(CboEstatusConsulta.Text)) = "TODOS" Or Trim(UCase(CboEstatusConsulta.Text)) = "TODAS" Or Trim(UCase(CboEstatusConsulta.Text)) = "0" Then
            sEstatus = ""
        Else
            sEstatus = CboEstatusConsulta.Text
        End If
        ' Declared before any query so the Falla handler can test it; it is still Nothing if the
        ' error happens before a procedure returns, which is why the handler checks for Nothing
        ' before closing it.
        Dim Dr As SqlDataReader
        ' The wait cursor set here is reset both at the normal end and in Falla, so both ways out
        ' of the method restore it.
        Me.Cursor = Cursors.WaitCursor

        If SSTab.SelectedTab.Name = "TabSolicitudes" Then
            ' Arguments go in the order origin, destination, movement, start, end, status, the
            ' same order the received tab uses. The start and end strings come from one helper and
            ' differ only in its second argument: 1 for DpFechaIni and 2 for DpFechaFin.
            Dr = ALM_SP_Rpt_SolTra(sOrigen, sDestino, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))
            ' Removes all previous rows so the grid shows only the current result; if the
            ' procedure returns no rows, the grid stays empty.
            Grid.Rows.Clear()
            If Dr.HasRows Then
                While Dr.Read()
                    ' The array is positional: its order must match the grid's column order, with
                    ' one element per column. FormatNumber with 2 decimals turns 1234.5 into
                    ' "1,234.50", with grouping taken from the current culture. "HH" is the
                    ' 24-hour clock, so 14:05:09 shows as "14:05:09".
                    Grid.Rows.Add({Trim((Dr.Item("Movimiento"))), Trim((Dr.Item("TipoMovimiento"))), Trim((Dr.Item("FolioAlmacen"))), Trim((Dr.Item("SucDestino"))), Trim((Dr.Item("SucOrigen"))), Trim((Dr.Item("Estatus"))), Trim((Dr.Item("TraEnv"))), Trim((Dr.Item("TraRec"))), Format(Dr.Item("Fecha"), "dd/MM/yyyy"), Format(Dr.Item("FechaEnvio"), "dd/MM/yyyy"), Format(Dr.Item("FechaRecepcion"), "dd/MM/yyyy"), Trim((Dr.Item("Comentarios"))), Trim((Dr.Item("Renglones"))), Trim((Dr.Item("CantArt"))), FormatNumber((Dr.Item("SubTotal")), 2), FormatNumber((Dr.Item("ImpIva")), 2), FormatNumber((Dr.Item("Importe")), 2), Format(Dr.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(Dr.Item("id_Usuario"))})
                    ' The row's DefaultCellStyle sets the base colors, and a cell's own Style
                    ' takes precedence over it in a DataGridView, so each branch paints the whole
                    ' row and then repaints chosen cells. The status is trimmed and upper-cased
                    ' before an exact match, so "Pendiente " matches PENDIENTE, and a status
                    ' outside the six listed keeps the grid's default colors. Rows.Count - 1
                    ' addresses the last row, which the code takes to be the one just added.
                    If Trim(Dr.Item("Estatus")).ToString.ToUpper = "CAPTURA" Then
                        ' CAPTURA gives a light gray row with dark goldenrod text, but the status
                        ' cell itself is set back to black on white so it stands out from the row.
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "PENDIENTE" Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.OrangeRed
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Yellow


                        ' The movement type, origin branch, movement and warehouse folio cells get
                        ' the same moccasin highlight under PENDIENTE, ENVIADO and ACEPTADO, so
                        ' changing that highlight means editing all three branches.
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColSucursalOri").Style.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColMovimiento").Style.ForeColor = Color.Black

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.BackColor = Color.Moccasin
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColFolioAlmacen").Style.ForeColor = Color.Black
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "ENVIADO" Then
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
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "ACEPTADO" Then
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
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "CANCELADO" Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.Black
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "RECHAZADO" Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Black
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red

                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.Red
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.White
                    End If

                End While
            End If
            ' Each branch closes its own reader before leaving, and Dr is set to Nothing so the
            ' handler's check finds no open reader if a later step fails.
            Dr.Close()
            Dr = Nothing
        End If

        ' ALM_SP_Rpt_TraEnv gets sDestino first and sOrigen second, the reverse of the other two
        ' calls, so swapping them here changes which combo filters which parameter.
        If SSTab.SelectedTab.Name = "TabEnviados" Then
            Dr = ALM_SP_Rpt_TraEnv(sDestino, sOrigen, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))
            ' As in the first grid, rows are cleared only after the procedure has returned.
            GridEnviados.Rows.Clear()
            If Dr.HasRows Then
                Dim sCfdiTraslado As String
                While Dr.Read()
                    ' The row holds 23 values, with an empty string between CFDI_Traslado and
                    ' XML_Traslado to fill the column between them. Those two columns go through
                    ' ToString before Trim, so a database NULL becomes an empty string. Every
                    ' other text column goes straight into Trim, where turning a NULL into String
                    ' raises an error and sends control to Falla.
                    GridEnviados.Rows.Add({Trim(Dr.Item("SucOrigen")), Trim(Dr.Item("Movimiento")), Trim(Dr.Item("TipoMovimiento")), Trim(Dr.Item("FolioAlmacen")), Trim(Dr.Item("SucDestino")), Trim(Dr.Item("Movimiento1")), Trim(Dr.Item("TipoMovimiento1")), Trim(Dr.Item("FolioAlmacen1")), Trim(Dr.Item("Estatus")), Trim(Dr.Item("Poliza")), Format(Dr.Item("Fecha"), "dd/MM/yyyy"), Trim(Dr.Item("Concepto")), Trim(Dr.Item("Renglones")), Trim(Dr.Item("CantArt")), FormatNumber((Dr.Item("SubTotal")), 2), FormatNumber((Dr.Item("ImpIva")), 2), FormatNumber((Dr.Item("Importe")), 2), Format(Dr.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(Dr.Item("id_Usuario")), Trim(Dr.Item("Entrada_Salida")), Trim(Dr.Item("CFDI_Traslado").ToString), "", Trim(Dr.Item("XML_Traslado").ToString)})
                    If Trim(Dr.Item("CFDI_Traslado").ToString) <> "" Then
                        sCfdiTraslado = Trim(Dr.Item("CFDI_Traslado").ToString)
                    End If
                    ' Statuses CAPTURA, ACTUALIZAD and CANCELADO set the row colors here. The
                    ' value must equal "ACTUALIZAD" exactly after trimming and upper-casing, so a
                    ' longer spelling gets the default colors. Within each status, Entrada_Salida
                    ' chooses the side to paint: TS paints the first movement's type, origin
                    ' branch, movement and folio cells, TE paints the second movement's type,
                    ' destination branch, movement and folio cells, and any other marker paints
                    ' neither.
                    If Trim(Dr.Item("Estatus")).ToString.ToUpper = "CAPTURA" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        ' For example, a CAPTURA row marked "ts" becomes "TS" after upper-casing
                        ' and has its four origin-side cells painted light gray with black text
                        ' over the gray row.
                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.DarkBlue

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.ForeColor = Color.Black


                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.ForeColor = Color.Black


                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.LightGray
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "ACTUALIZAD" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.LightGreen
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.DarkBlue

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalDes").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento1").Style.ForeColor = Color.Black

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.LightGreen
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If

                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "CANCELADO" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.Black

                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.White

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.White

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.White

                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.Red
                            GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.White
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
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
                    ' Runs for every row after the status branches, so the status cell always ends
                    ' white with dark blue text, and any status-cell colors set above for this
                    ' grid are replaced here.
                    GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.BackColor = Color.White
                    GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEEstatus").Style.ForeColor = Color.DarkBlue
                    ' The trimmed X has length zero only when X is empty or all spaces, since a
                    ' length cannot be negative. In that case the second movement's type and folio
                    ' cells turn white on black, over any TE coloring above. A NULL in X raises an
                    ' error like the other Trim calls.
                    If Trim(Dr.Item("X")).ToString.Length <= 0 Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.BackColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento1").Style.ForeColor = Color.White

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.BackColor = Color.Black
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolio1Almacen").Style.ForeColor = Color.White
                    End If
                    ' Checked last and without upper-casing, so only an exact "SOLTRA" after
                    ' trimming matches. It repaints the four origin-side cells moccasin over
                    ' whatever the status and marker branches gave them, the same highlight those
                    ' cells get in the first grid.
                    If Trim(Dr.Item("TipoMovimiento")) = "SOLTRA" Then
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColETipoMovimiento").Style.ForeColor = Color.Black

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColESucursalOri").Style.ForeColor = Color.Black

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEMovimiento").Style.ForeColor = Color.Black

                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.BackColor = Color.Moccasin
                        GridEnviados.Rows(GridEnviados.Rows.Count - 1).Cells("ColEFolioAlmacen").Style.ForeColor = Color.Black
                    End If

                End While
            End If
            Dr.Close()
            Dr = Nothing
            ' Called only for this tab, after GridEnviados has been refilled and its reader
            ' closed; the other two tabs never call it.
            Formatearboton()
        End If
        ' The received-transfer query takes origin before destination, like the first grid.
        If SSTab.SelectedTab.Name = "TabRecibidos" Then
            Dr = ALM_SP_Rpt_TraRec(sOrigen, sDestino, Trim(txtMovimientoConsulta.Text), Pub_FechayHora_Str(DpFechaIni.Value, 1), Pub_FechayHora_Str(DpFechaFin.Value, 2), Trim(sEstatus))
            GridRecibidos.Rows.Clear()
            If Dr.HasRows Then
                While Dr.Read()
                    ' This row has 20 values and ends with the ES column, while the coloring below
                    ' reads Entrada_Salida, so the result set must contain both names or Dr.Item
                    ' raises an error. Dates use day/month order, so the fifth of March reads
                    ' 05/03 followed by the four-digit year.
                    GridRecibidos.Rows.Add({Trim(Dr.Item("SucOrigen")), Trim(Dr.Item("Movimiento")), Trim(Dr.Item("TipoMovimiento")), Trim(Dr.Item("FolioAlmacen")), Trim(Dr.Item("SucDestino")), Trim(Dr.Item("Movimiento1")), Trim(Dr.Item("TipoMovimiento1")), Trim(Dr.Item("FolioAlmacen1")), Trim(Dr.Item("Estatus")), Trim(Dr.Item("Poliza")), Format(Dr.Item("Fecha"), "dd/MM/yyyy"), Trim(Dr.Item("Concepto")), Trim(Dr.Item("Renglones")), Trim(Dr.Item("CantArt")), FormatNumber((Dr.Item("SubTotal")), 2), FormatNumber((Dr.Item("ImpIva")), 2), FormatNumber((Dr.Item("Importe")), 2), Format(Dr.Item("Fum"), "dd/MM/yyyy HH:mm:ss"), Trim(Dr.Item("id_Usuario")), Trim(Dr.Item("ES"))})
                    ' Same statuses and TS/TE split as the sent grid, with one difference: an
                    ' ACTUALIZAD row marked TE paints its destination-side cells khaki instead of
                    ' light green.
                    If Trim(Dr.Item("Estatus")).ToString.ToUpper = "CAPTURA" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.DarkGoldenrod

                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black
                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.DarkBlue

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.LightGray
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "ACTUALIZAD" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.LightGreen
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black
                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.LightGreen
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.Black
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.DarkBlue

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalDes").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento1").Style.ForeColor = Color.Black

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.Khaki
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.DarkBlue
                        End If
                    ElseIf Trim(Dr.Item("Estatus")).ToString.ToUpper = "CANCELADO" Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.Black

                        If Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TS" Then
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento").Style.ForeColor = Color.White

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRSucursalOri").Style.ForeColor = Color.White

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRMovimiento").Style.ForeColor = Color.White

                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.BackColor = Color.Red
                            GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolioAlmacen").Style.ForeColor = Color.White
                        ElseIf Trim(Dr.Item("Entrada_Salida")).ToString.ToUpper = "TE" Then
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
                    ' As in the sent grid, the status cell is forced to white on dark blue after
                    ' the branches, replacing whatever they set for it.
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.BackColor = Color.White
                    GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColREstatus").Style.ForeColor = Color.DarkBlue

                    ' Same empty-X rule as the sent grid. This grid has no SOLTRA check, so
                    ' origin-side cells keep their status colors.
                    If Trim(Dr.Item("X")).ToString.Length <= 0 Then
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.BackColor = Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRTipoMovimiento1").Style.ForeColor = Color.White

                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.BackColor = Color.Black
                        GridRecibidos.Rows(GridRecibidos.Rows.Count - 1).Cells("ColRFolio1Almacen").Style.ForeColor = Color.White
                    End If

                End While
            End If
            Dr.Close()
            Dr = Nothing
        End If
        ' On the normal path the cursor is reset here, and the Exit Sub below stops execution from
        ' falling into the handler.
        Me.Cursor = Cursors.Default

        Exit Sub
' The handler resets the cursor and closes the reader only if one was opened and is still open. It
' then shows Err.Description with an OK button and an information icon, titled with the method
' name. Rows added before the error stay in the grid.
Falla:
        Me.Cursor = Cursors.Default
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Dr = Nothing
        MsgBox(Err.Description, vbOKOnly + vbInformation, "Error ( RellenaGrid )")
        Exit Sub

    End Sub


End Class
