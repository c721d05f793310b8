' Lists purchase-order receipts ('RECPED' stock movements) in a grid, filtered by the query
' controls, and runs the new, modify, view and cancel/delete actions on the selected row.
' EstableceSql builds the SQL text and refills the shared ParametrosConsulta list, and RellenaGrid
' then binds that list to a command on the shared connection Glb_cnnServer and colours each row by
' status. The action handlers first set AccionMovtosInv (1 new, 2 modify, 3 view, 4 delete),
' because ActivaControles reads it to decide which fields open. Modify and view load the chosen
' movement through TraerDatosMovimientoInv. Modify and delete re-read the movement's status from
' the database through DameValorMovtoAlmacen before acting.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Net.Mail


Partial Public Class frmRececpionPedidos
    Inherits System.Windows.Forms.Form

    '-----< Variable definida para operarude manera interna
    ' -----< Parametros de la consulta del grid
    Private ParametrosConsulta As List(Of SqlParameter)

    ''' <summary>
    ''' Turns off only the accept and cancel buttons; ActivaOpciones is what the new, modify and
    ''' view handlers call to turn them back on.
    ''' </summary>
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False

    End Sub
    ' -----<< CONTROLES >> -----
    Private Sub ActivaControles()


        ' The frame is enabled for every action. Mode 1 (new) also enables only the branch picker.
        ' Mode 2 (modify) locks the branch and purchase-order fields and opens concept, comments
        ' and supplier. Any other mode changes nothing beyond the frame.
        FrameVenta.Enabled = True
        If AccionMovtosInv = 1 Then 'NUEVO
            cboSucursal.Enabled = True
        ElseIf AccionMovtosInv = 2 Then 'MODIFICAR
            TxtConcepto.Enabled = True
            txtComentarios.Enabled = True
            txtOC.Enabled = False
            cboSucursal.Enabled = False
            BtnBuscarProveedor.Enabled = True
            TxtProovedor.Enabled = True
            TxtProovedor.Enabled = True
            BtnBuscarProveedor.Enabled = True

        End If


    End Sub
    ''' <summary>
    ''' Disabling the container disables every control inside it at once, which is how view mode
    ''' leaves the loaded movement read-only.
    ''' </summary>
    Private Sub DesActivaControles()
        FrameVenta.Enabled = False
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Returns the SQL text and, as a side effect, replaces ParametrosConsulta with a new list
    ''' holding the parameters that this text references. The text and the list belong together, so
    ''' RellenaGrid calls this immediately before binding the list.
    ''' </summary>
    Private Function EstableceSql() As String
        ' SE CREA LA VARIABLE DE SE VA A AGREGAR PARAMETROS
        Dim iReg As Integer = 0
        ' REINICIA LA VARIABLE DE DATOS
        EstableceSql = ""
        ' Recreated on each call so that parameters from an earlier query are never bound to the
        ' new command a second time.
        ParametrosConsulta = New List(Of SqlParameter)
        EstableceSql = EstableceSql + " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        EstableceSql = EstableceSql + " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        EstableceSql = EstableceSql + " coalesce((Select nombre from proveedores where id_empresa=M.Id_Empresa and proveedor = M.proveedor),'') as NomProveedor,"
        EstableceSql = EstableceSql + " coalesce(M.coment1,'') as Concepto,"
        EstableceSql = EstableceSql + " coalesce(M.coment2,'') as Comentarios,"
        EstableceSql = EstableceSql + " coalesce(M.renglones,0) as Renglones,"
        EstableceSql = EstableceSql + " coalesce(M.cantart,0) as CantArt ,"
        EstableceSql = EstableceSql + " coalesce(M.costo,0)  as Subtotal,"
        EstableceSql = EstableceSql + " coalesce(M.ivacosto,0) as ImpIva,"
        EstableceSql = EstableceSql + " 0 as Descuento,"
        EstableceSql = EstableceSql + " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        EstableceSql = EstableceSql + " M.fum,"
        EstableceSql = EstableceSql + " M.id_usuario, "
        ' If the movement's detail lines carry more than one distinct Poliza, the column shows
        ' '...'; otherwise it shows the single (max) value or ''. Example: polizas A, A, B gives a
        ' count of 2 and shows '...'; A, A shows 'A'.
        EstableceSql = EstableceSql + " Case When Coalesce((Select count(distinct(Poliza)) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO),0) >1 Then "
        EstableceSql = EstableceSql + " '...' else Coalesce((Select max(Poliza) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO),'') end"
        EstableceSql = EstableceSql + " as Poliza"
        EstableceSql = EstableceSql + " From  movtosinvent M"

        EstableceSql = EstableceSql + " Where "
        EstableceSql = EstableceSql + "  M.Id_Empresa = @Id_Empresa "
        ParametrosConsulta.Add(New SqlParameter("@Id_Empresa", Glb_Id_Empresa.Trim))
        ' Company and this fixed type apply to every query, whatever the other criteria are.
        EstableceSql = EstableceSql + " And M.Tipo = 'RECPED'" 'SOLO MOSTRARA RECEPCIONES DE PEDIDOS DE COMPRA


        ' A purchase-order number takes priority. When txtOcConsulta has text, the branch, user,
        ' date, type, supplier and movement filters are all skipped, and only company, 'RECPED'
        ' and Pedido1 apply.
        If (txtOcConsulta.Text.Trim.Length > 0) Then
            EstableceSql = EstableceSql + " And M.Pedido1= @Pedido1"
            ParametrosConsulta.Add(New SqlParameter("@Pedido1", txtOcConsulta.Text.Trim))

        Else

            ' A SelectedValue of 0 skips the branch filter. Otherwise the value bound is the
            ' combo's displayed Text, not its SelectedValue.
            If CboSucursalConsulta.SelectedValue <> 0 Then
                EstableceSql = EstableceSql + " And M.Id_sucursal   = @Id_Sucursal"
                ParametrosConsulta.Add(New SqlParameter("@Id_Sucursal", CboSucursalConsulta.Text.Trim))
            End If
            If CboUsuarios.Text.Trim.ToUpper <> "TODOS" Then
                EstableceSql = EstableceSql + " And M.id_usuario   = @Id_Usuario"
                ParametrosConsulta.Add(New SqlParameter("@Id_Usuario", CboUsuarios.SelectedValue.ToString().Trim))
            End If
            ' From midnight of the start day up to, not including, midnight after the end day.
            EstableceSql = EstableceSql + " And M.Fecha >= '" + Pub_FechayHora_Str(DpFechaIni.Value, 1) + "'"
            ' Both date bounds are concatenated into the SQL as text from Pub_FechayHora_Str
            ' rather than bound as parameters. Example: an end date of the 15th becomes M.Fecha <
            ' the 16th, so a record at 23:59 on the 15th is still listed.
            EstableceSql = EstableceSql + " And M.Fecha < '" + Pub_FechayHora_Str(DpFechaFin.Value.AddDays(1), 1) + "'"

            If cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODOS" And cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODAS" Then
                EstableceSql = EstableceSql + " And M.Tipo = @Tipo"
                ParametrosConsulta.Add(New SqlParameter("@Tipo", cboTipoMovimientoConsulta.SelectedValue & ""))
            End If
            ' The supplier is bound without Trim, unlike the other text filters, so spaces typed
            ' in the box become part of the compared value.
            If txtProveedorConsulta.Text.Trim.Length > 0 Then
                EstableceSql = EstableceSql + " And M.Proveedor = @Proveedor"
                ParametrosConsulta.Add(New SqlParameter("@Proveedor", txtProveedorConsulta.Text))
            End If

            If txtMovimientoConsulta.Text.Trim.Length > 0 Then
                EstableceSql = EstableceSql + " And M.Movimiento= @Movimiento"
                ParametrosConsulta.Add(New SqlParameter("@Movimiento", txtMovimientoConsulta.Text.Trim))

            End If
        End If

        EstableceSql = EstableceSql + "  Order By M.Fecha ,M.Tipo Asc "

        Return EstableceSql

    End Function

    ''' <summary>
    ''' Runs the query and rebuilds the grid. Any error jumps to L0, which restores the cursor,
    ''' closes the reader and shows the message. The grid is cleared only after ExecuteReader
    ''' succeeds, so a failing query leaves the previous rows on screen.
    ''' </summary>
    Sub RellenaGrid()
        ' se Crea la Instruccion SQL
        On Error GoTo L0
        Dim sSQL As String = ""
        sSQL = EstableceSql()

        ' Uses the shared connection Glb_cnnServer, which must already be open. The reader
        ' occupies that connection until it is closed at the end of the method.
        Dim olecmd As New SqlClient.SqlCommand(sSQL, Glb_cnnServer)
        olecmd.Parameters.AddRange(ParametrosConsulta.ToArray())
        Dim oDts As SqlClient.SqlDataReader = olecmd.ExecuteReader()

        ' variable definida para iniciar el progreso del control progres Bar
        Dim intavance As Integer = 0

        Cursor = Windows.Forms.Cursors.WaitCursor


        ' Limpia  el grid antes de incluir los datos
        Me.Grid.Rows.Clear()

        ' inicializa el progreso del Control Progreb Bar
        Barra.Value = 0


        '  si obtiene registro de acuerdo a la instruccion sql
        If oDts.HasRows = True Then
            Do While oDts.Read() = True

                Barra.Value = intavance
                ' The array order must match the grid's column order. The leading 0 fills the
                ' first column. Trim turns the numeric fields (Renglones, CantArt) into strings.
                Me.Grid.Rows.Add(New Object() {0,
                     Trim(oDts("Id_Sucursal")),
                       Trim(oDts("Movimiento")),
                       Trim(oDts("MovimientoOrigen")),
                       Trim(oDts("FolioOrigen")),
                       Trim(oDts("MovimientoAlmacen")),
                       Trim(oDts("FolioAlmacen")),
                       Trim(oDts("Estatus")),
                       Format(oDts("Fecha"), "dd/MM/yyyy"),
                       Trim(oDts("Poliza")),
                       Trim(oDts("Proveedor")),
                       Trim(oDts("NomProveedor")),
                        Trim(oDts("Concepto")),
                       Trim(oDts("Renglones")),
                       Trim(oDts("CantArt")),
                       FormatNumber(oDts("SubTotal"), 2),
                       FormatNumber(oDts("ImpIva"), 2),
                          FormatNumber(oDts("Descuento"), 2),
                             FormatNumber(oDts("Importe"), 2),
                                 Pub_Muestra_Fecha(oDts("Fum"), 0),
                                Trim(oDts("id_Usuario"))})

                ' Rows are coloured by status: CAPTURA light gray, ACTUALIZAD light green, NORMAL
                ' light yellow, CANCELADO maroon with white text. Any other status keeps the
                ' grid's default style. The compare is exact after Trim and ToUpper, so
                ' "ACTUALIZADO" would not match.
                If Trim(oDts("Estatus")).ToString.ToUpper = "CAPTURA" Then
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                Else
                    If Trim(oDts("Estatus")).ToString.ToUpper = "ACTUALIZAD" Then
                        Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                        Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                    Else
                        If Trim(oDts("Estatus")).ToString.ToUpper = "NORMAL" Then
                            Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                            Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black

                        Else
                            If Trim(oDts("Estatus")).ToString.ToUpper = "CANCELADO" Then
                                Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Maroon
                                Me.Grid.Rows(Me.Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                            End If
                        End If

                    End If

                End If

                ' The movement-type cell defaults to goldenrod. An origin of DEVOLUCION or CANC
                ' then overrides it with orange-red or indian-red.
                Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightGoldenrodYellow
                Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue

                If Trim(oDts("MovimientoOrigen")).ToString.ToUpper = "DEVOLUCION" Then
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.OrangeRed
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue
                End If
                If Trim(oDts("MovimientoOrigen")).ToString.ToUpper = "CANC" Then
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.IndianRed
                    Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.White
                End If

                ' Only the status cell is reset to white with dark blue text, overriding the row
                ' colour chosen above.
                Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                Me.Grid.Rows(Me.Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.DarkBlue


                ' The row count is unknown in advance, so Maximum is raised to Value + 1 before
                ' Value is incremented. A ProgressBar throws if Value goes above Maximum. Trace:
                ' row 1 gives Maximum 1 and Value 1; row 2 gives Maximum 2 and Value 2.
                intavance = intavance + 1
                Barra.Maximum = Barra.Value + 1

                Barra.Value = Barra.Value + 1

            Loop

        End If

        Cursor = Windows.Forms.Cursors.Default


        ' intavance counts the rows added, so the caption reads 0 when the query returns nothing.
        Me.Text = My.Application.Info.ProductName & " (" & intavance & ") Documentos Encontrados "

        oDts.Close()
        oDts = Nothing
        olecmd = Nothing
        Exit Sub
' Reached through On Error GoTo from any failing step above. oDts may still be Nothing if the
' command failed before the reader opened.
L0:
        Cursor = Windows.Forms.Cursors.Default

        If oDts IsNot Nothing Then oDts.Close()
        olecmd = Nothing
        oDts = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub
    ''' <summary>
    ''' Exports only after a Yes answer. The wait cursor covers just the Exporta_a_Excel call on the
    ''' grid as it is currently shown.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        Dim Resp As Integer
        Resp = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel")
        If Resp = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Close()
    End Sub


    ''' <summary>
    ''' The mode is set to 1 before ActivaControles, because that method reads AccionMovtosInv.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        AccionMovtosInv = 1
        Me.DesActivaAcciones()


        Me.ActivaOpciones()
        Me.ActivaControles()
        Me.Reset()
        Me.ResetTABS()
        Me.Text = My.Application.Info.ProductName & " ( Nuevo DOCUMENTO )"

        cboSucursal.Focus()
        Exit Sub

    End Sub

    ''' <summary>
    ''' An empty grid is rejected here. Otherwise the row used is the one holding the current cell.
    ''' </summary>
    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub

        End If
        ' The mode and the Reset call take effect before the status check below, so they remain
        ' even when the modification is then refused.
        AccionMovtosInv = 2
        Me.Reset()


        MovimientoInv = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim Sucursal As String = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        ' The status is read fresh from the database, with the company taken from
        ' MdiPrincipal.CboEmpresas. Only a movement in CAPTURA can be modified, even if the grid
        ' shows an older status.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, MovimientoInv, "Estatus")
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If

        ' Controls and options change only when the movement loads. If it is not found, the form
        ' stays as it was, apart from the mode and Reset set above.
        If TraerDatosMovimientoInv(MovimientoInv) = True Then
            Me.DesActivaAcciones()
            Me.ActivaOpciones()
            Me.ActivaControles()
            Me.ResetTABS()

            Me.Text = My.Application.Info.ProductName & " ( Modificar Movimiento )"
        Else
            MsgBox("El Movimiento Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If


    End Sub

    ''' <summary>
    ''' Viewing has no status check, so a movement in any status can be opened.
    ''' </summary>
    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click

        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If

        AccionMovtosInv = 3

        MovimientoInv = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString


        ' --- >> Obtenemos los Datos del Movimiento
        If TraerDatosMovimientoInv(MovimientoInv) = True Then


            ' DesActivaControles (not ActivaControles) locks the loaded data, and
            ' DesActivaAcciones turns off the list actions.
            Me.DesActivaControles()
            Me.ActivaOpciones()
            Me.DesActivaAcciones()
            Me.ResetTABS()
            ' --- >> Ponemos un titulo para TABSs
            Me.Text = My.Application.Info.ProductName & " ( Consultando DOCUMENTO )"
        Else
            MsgBox("El DOCUMENTO Seleccionado no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "DOCUMENTO no Localizado")
        End If


    End Sub

    ''' <summary>
    ''' The action depends on the movement's live status. CAPTURA asks for confirmation and reports
    ''' a cancellation. CANCELADO asks for confirmation, then requires supervisor approval, and
    ''' reports a deletion. Any other status is refused. Both paths call the same
    ''' SP_EliminarMovtoInvent with company, branch and movement, and the grid is refreshed only
    ''' when it returns True.
    ''' </summary>
    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        AccionMovtosInv = 4

        ' --- >> Eliminar el Registro
        ' --- >> Preguntar Primero
        On Error GoTo L0


        Dim i As Integer

        ' An empty grid leaves no current row, and the error raised here is routed to L0 by On
        ' Error.
        i = Grid.CurrentRow.Index
        If i < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Dim Resp As Integer
        Dim Sucursal As String
        Dim Movimiento, Tipo As String
        ' Movement and type come from row i and the branch from the current cell's row, which is
        ' the same row. The type is used only in the confirmation text.
        Movimiento = Grid.Rows(i).Cells("ColMovimiento").Value
        Tipo = Grid.Rows(i).Cells("ColTipoMovimiento").Value
        Sucursal = Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, Movimiento, "Estatus")
        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            Resp = MsgBox("Deseas Cancelar el Movimiento : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar")

            If Resp = MsgBoxResult.No Then
                Exit Sub
            End If
            If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal.Trim, Movimiento.Trim) = True Then
                MsgBox("El Movimiento se Cancelo satisfactoriamente ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atencion")
                RellenaGrid()
            End If
        Else
            If EstatusMovimientoInv.Trim.ToUpper = "CANCELADO" Then
                Resp = MsgBox("Deseas Eliminar el Movimiento : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar")
                If Resp = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' frmSupervisor runs modally and sets the shared Supervisor value. Only the exact
                ' string "SI" lets the deletion continue.
                frmSupervisor.ShowDialog()
                If Supervisor <> "SI" Then
                    MsgBox("No Tienes Permiso de Realizar Esta Operacion (Reimpresion de Pedido De Cotizacion de Servicio) ", MsgBoxStyle.Critical, "Permiso Denegado")
                    Exit Sub
                End If
                If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal.Trim, Movimiento.Trim) = True Then
                    MsgBox("El Movimiento se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atencion")
                    RellenaGrid()
                End If
            Else
                MsgBox("El Movimiento no cuenta con un estatus Valido para continuar", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Estatus Incorrecto")
            End If
        End If

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Movimiento )")
    End Sub
    ''' <summary>
    ''' Loads one movement into the edit controls by the current company and movement number. The
    ''' inner join with operacionesinv means a movement without a matching operation row for its
    ''' type, company and branch returns False as if it did not exist. If several rows come back,
    ''' the last one read is what stays in the controls.
    ''' </summary>
    Public Function TraerDatosMovimientoInv(MovimientoInv As String) As Boolean
        ' ----- >> Iniciamos
        On Error GoTo L0

        ' iOpcEx1 stays 0 unless a movement is found, and is set to 1 only on the success path
        ' below.
        iOpcEx1 = 0

        ' ----- >> Definimos Variables
        Dim olecmd As SqlCommand
        Dim oDts As SqlDataReader
        Dim sSQL As String = ""

        sSQL = ""
        sSQL = sSQL + " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        sSQL = sSQL + " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        sSQL = sSQL + " (Select nombre from proveedores where Id_Empresa=M.id_empresa and proveedor = M.proveedor) as NomProveedor,"
        sSQL = sSQL + " coalesce(M.Pedido1,'') as OC,"
        sSQL = sSQL + " coalesce(M.coment1,'') as Concepto,"
        sSQL = sSQL + " coalesce(M.coment2,'') as Comentarios,"
        sSQL = sSQL + " coalesce(M.renglones,0) as Renglones,"
        sSQL = sSQL + " coalesce(M.cantart,0) as CantArt ,"
        sSQL = sSQL + " coalesce(M.costo,0)  as Subtotal,"
        sSQL = sSQL + " coalesce(M.ivacosto,0) as ImpIva,"
        sSQL = sSQL + " 0 as Descuento,"
        sSQL = sSQL + " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        sSQL = sSQL + " M.fum,"
        sSQL = sSQL + " M.id_usuario, "
        sSQL = sSQL + " O.Entrada_Salida "
        sSQL = sSQL + " From  movtosinvent M"
        sSQL = sSQL + " inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "
        sSQL = sSQL + " Where "
        sSQL = sSQL + " M.movimiento = @Movimiento   "
        sSQL = sSQL + " And M.Id_Empresa = @Id_Empresa "

        ' ----- >> Ejecutamos la Instruccion SQL
        olecmd = New SqlClient.SqlCommand(sSQL, Glb_cnnServer)
        ' The movement number is trimmed before binding, so a number padded with spaces from the
        ' grid still matches.
        olecmd.Parameters.AddWithValue("@Movimiento", Trim(MovimientoInv))
        olecmd.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim)
        oDts = olecmd.ExecuteReader()
        ' The result defaults to False and becomes True only when the reader returned at least one
        ' row.
        TraerDatosMovimientoInv = False
        If oDts.HasRows = True Then
            Do While oDts.Read = True
                txtMovimiento.Text = oDts("movimiento")
                txtTipo.Text = oDts("MovimientoAlmacen")
                ' The fecha goes through Pub_Muestra_Fecha before it is assigned to the date
                ' picker.
                DpFecha.Value = Pub_Muestra_Fecha(oDts("Fecha"), 0)
                cboSucursal.Text = Trim(oDts("id_sucursal"))
                txtMovimiento.Text = Trim(oDts("Movimiento"))
                txtFolio.Text = Trim(oDts("FolioAlmacen"))
                CboDoctoOrigen.Text = Trim(oDts("MovimientoOrigen"))
                txtFolioOrigen.Text = Trim(oDts("FolioOrigen"))
                TxtConcepto.Text = oDts("Concepto").ToString.Trim
                txtComentarios.Text = oDts("Comentarios").ToString.Trim
                txtOC.Text = oDts("OC").ToString.Trim
                TxtProovedor.Text = Trim(oDts("Proveedor"))
                TxtNombreProveedor.Text = oDts("NomProveedor").ToString.Trim
                TxtTotRenglones.Text = oDts("Renglones")
                TxtTotArticulos.Text = oDts("CantArt")
                TxtTotSubTotal.Text = FormatNumber(oDts("SubTotal"), 2)
                TxtTotImpIva.Text = FormatNumber(oDts("ImpIva"), 2)
                txtTotDescuentos.Text = FormatNumber(oDts("Descuento"), 2)
                txtTotImporte.Text = FormatNumber(oDts("Importe"), 2)
            Loop
            TraerDatosMovimientoInv = True
            iOpcEx1 = 1
            ' The detail grid is filled only after a header row was found, using the same movement
            ' number that was passed in.
            RellenaGridDetalle(MovimientoInv)
        End If
        oDts.Close()
        olecmd = Nothing
        oDts = Nothing
        Exit Function

' On any error the reader is closed if it opened, the function returns False and the message is
' shown. Callers then report that the movement was not found.
L0:
        If oDts IsNot Nothing Then oDts.Close()
        olecmd = Nothing
        oDts = Nothing
        TraerDatosMovimientoInv = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosMovimientoInv )")

    End Function

End Class
