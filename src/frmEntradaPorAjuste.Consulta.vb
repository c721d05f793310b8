' Lists inventory adjustment entries of type 'EAJ' for the current company and runs the form's
' new, modify, consult and cancel/delete actions on the selected row. EstableceSql builds a
' parameterized query from the search controls and fills the caller's parameter list as it appends
' each clause. RellenaGrid runs that query on the shared Glb_cnnServer connection and paints one
' grid row per movement. The action handlers read the movement number and branch from the current
' grid row and set AccionMovtosInv. For modify and consult they load the header through
' TraerDatosMovimientoInv, which also fills the detail grid, while cancel and delete reload the
' list through RellenaGrid after the stored call succeeds.
Imports System.Data.SqlClient

Partial Public Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

#Region "Funciones Para Actualizar el Grid "
    ''' <summary>
    ''' Returns the SQL text and, as it goes, adds to Parametros one SqlParameter for each
    ''' placeholder it appends, so the list passed in must start empty and be attached to the same
    ''' command. The company filter and the fixed 'EAJ' type are always present; the other filters
    ''' depend on which search controls hold values.
    ''' </summary>
    Private Function EstableceSql(Parametros As List(Of SqlParameter)) As String
        Dim Cont As Integer = 0
        EstableceSql = ""
        EstableceSql = EstableceSql + " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        EstableceSql = EstableceSql + " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        EstableceSql = EstableceSql + " coalesce((Select nombre from proveedores where id_empresa=M.Id_Empresa and proveedor = M.proveedor),'') as NomProveedor,"
        EstableceSql = EstableceSql + " coalesce(M.coment1,'') as Concepto,"
        EstableceSql = EstableceSql + " coalesce(M.coment2,'') as Comentarios,"
        EstableceSql = EstableceSql + " coalesce(M.renglones,0) as Renglones,"
        EstableceSql = EstableceSql + " coalesce(M.cantart,0) as CantArt ,"
        EstableceSql = EstableceSql + " coalesce(M.costo,0)  as Subtotal,"
        EstableceSql = EstableceSql + " coalesce(M.ivacosto,0) as ImpIva,"
        ' Discount is fixed at 0 for every row, while Importe is cost plus VAT with nulls counted
        ' as 0; for costo 100 and ivacosto 16 the row shows Importe 116 and Descuento 0.00.
        EstableceSql = EstableceSql + " 0 as Descuento,"
        EstableceSql = EstableceSql + " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        EstableceSql = EstableceSql + " M.fum,"
        EstableceSql = EstableceSql + " M.id_usuario, "
        ' Poliza comes from the detail lines. When they carry more than one distinct non-null
        ' policy the column shows '...', otherwise it shows the single policy found, or an empty
        ' string. For details with policies A, A and null the distinct count is 1 and the column
        ' shows A; with A and B it shows '...'. Checking the count first keeps the second subquery
        ' from returning more than one row.
        EstableceSql = EstableceSql + " Case When Coalesce((Select count(distinct(Poliza)) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO),0) >1 Then "
        EstableceSql = EstableceSql + " '...' else Coalesce((Select distinct(Poliza) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO And Det.Poliza Is Not Null),'') end"
        EstableceSql = EstableceSql + " as Poliza"
        EstableceSql = EstableceSql + " From  movtosinvent M"
        EstableceSql = EstableceSql + " Where "
        EstableceSql = EstableceSql + "  M.Id_Empresa = @Id_Empresa "
        Parametros.Add(New SqlParameter("@Id_Empresa", Glb_Id_Empresa.Trim))
        EstableceSql = EstableceSql + " And M.Tipo = 'EAJ'"
        ' An order number in the search box takes over the whole filter: only company, type 'EAJ'
        ' and Pedido1 apply, and the branch, user, date range, type, supplier and movement filters
        ' are all skipped.
        If txtOcConsulta.Text.Trim.Length > 0 Then
            EstableceSql = EstableceSql + " And M.Pedido1= @Pedido1"
            Parametros.Add(New SqlParameter("@Pedido1", txtOcConsulta.Text.Trim))
        Else
            ' A branch value of 0 means no branch filter; the parameter itself is taken from the
            ' combo's text, not its selected value.
            If Me.CboSucursalConsulta.SelectedValue <> 0 Then
                EstableceSql = EstableceSql + " And M.Id_sucursal   = @Id_Sucursal"
                Parametros.Add(New SqlParameter("@Id_Sucursal", CboSucursalConsulta.Text.Trim))
            End If

            If Me.CboUsuarios.Text.Trim.ToUpper <> "TODOS" Then
                EstableceSql = EstableceSql + " And M.id_usuario   = @Id_Usuario"
                Parametros.Add(New SqlParameter("@Id_Usuario", CboUsuarios.SelectedValue.ToString.Trim))
            End If

            ' From midnight of the start day up to, not including, midnight after the end day.
            EstableceSql = EstableceSql + " And M.Fecha >= @FechaIni"
            Parametros.Add(New SqlParameter("@FechaIni", Pub_FechayHora_Str(DpFechaIni.Value, 1)))
            EstableceSql = EstableceSql + " And M.Fecha < @FechaFin"
            ' Example: a search from day 3 to day 5 sends day 6 as the exclusive upper bound, so
            ' movements at any time on day 5 still match.
            Parametros.Add(New SqlParameter("@FechaFin", Pub_FechayHora_Str(DpFechaFin.Value.AddDays(1), 1)))

            If cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODOS" And cboTipoMovimientoConsulta.Text.Trim.ToUpper <> "TODAS" Then
                EstableceSql = EstableceSql + " And M.Tipo = @Tipo"
                Parametros.Add(New SqlParameter("@Tipo", CStr(cboTipoMovimientoConsulta.SelectedValue & "")))
            End If

            ' The supplier is sent as typed, without trimming, although the emptiness test trims
            ' it.
            If txtProveedorConsulta.Text.Trim.Length > 0 Then
                EstableceSql = EstableceSql & " And M.Proveedor = @Proveedor"
                Parametros.Add(New SqlParameter("@Proveedor", txtProveedorConsulta.Text))
            End If

            If Me.txtMovimientoConsulta.Text.Trim.Length > 0 Then
                EstableceSql = EstableceSql + " And M.Movimiento= @MovimientoConsulta"
                Parametros.Add(New SqlParameter("@MovimientoConsulta", txtMovimientoConsulta.Text.Trim))
            End If
        End If
        ' Rows come back ordered by date and then by type, which is the order they take in the
        ' grid.
        EstableceSql = EstableceSql + "  Order By M.Fecha ,M.Tipo Asc "
    End Function
    ''' <summary>
    ''' Rebuilds the list grid from EstableceSql on the shared connection, colors each row by status
    ''' and origin, and shows the row count in the window title. Any runtime error jumps to L0,
    ''' which restores the cursor, closes the reader if one was opened, and reports the error text
    ''' in a message box instead of raising it.
    ''' </summary>
    Sub RellenaGrid()
        On Error GoTo L0
        Dim SqlStr As String = ""
        Dim Parametros As New List(Of SqlParameter)
        SqlStr = EstableceSql(Parametros)
        Dim CmdTmp As New SqlCommand(SqlStr, Glb_cnnServer)
        CmdTmp.Parameters.AddRange(Parametros.ToArray)
        ' The reader is opened before the grid is cleared, so a failing query leaves the previous
        ' rows on screen.
        Dim DtrTempo As SqlDataReader = CmdTmp.ExecuteReader
        Dim iconta As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Barra.Value = 0
        If DtrTempo.HasRows Then
            Do While DtrTempo.Read()
                Barra.Value = iconta
                ' Values are added by position, so their order must match the grid's column order
                ' exactly; dates show as dd/MM/yyyy and money columns with two decimals.
                Grid.Rows.Add(Trim(DtrTempo.Item("Id_Sucursal")), Trim(DtrTempo.Item("Movimiento")), Trim(DtrTempo.Item("MovimientoOrigen")), _
                              Trim(DtrTempo.Item("FolioOrigen")), Trim(DtrTempo.Item("MovimientoAlmacen")), Trim(DtrTempo.Item("FolioAlmacen")), _
                              Trim(DtrTempo.Item("Estatus")), Format(DtrTempo.Item("Fecha"), "dd/MM/yyyy"), Trim(DtrTempo.Item("Poliza")), Trim(DtrTempo.Item("Proveedor")), Trim(DtrTempo.Item("NomProveedor")), _
                              Trim(DtrTempo.Item("Concepto")), Trim(DtrTempo.Item("Renglones")), Trim(DtrTempo.Item("CantArt")), FormatNumber(DtrTempo.Item("SubTotal"), 2), FormatNumber(DtrTempo.Item("ImpIva"), 2), FormatNumber(DtrTempo.Item("Descuento"), 2), FormatNumber(DtrTempo.Item("Importe"), 2), Pub_Muestra_Fecha(CDate(DtrTempo.Item("Fum")), 0), Trim(DtrTempo.Item("id_Usuario")))

                ' Only the exact statuses CAPTURA, ACTUALIZAD, NORMAL and CANCELADO, trimmed and
                ' compared in upper case, get a row color; any other status keeps the grid's
                ' default style.
                If Trim(DtrTempo.Item("Estatus")).ToString.ToUpper = "CAPTURA" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(DtrTempo.Item("Estatus")).ToString.ToUpper = "ACTUALIZAD" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(DtrTempo.Item("Estatus")).ToString.ToUpper = "NORMAL" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Black
                ElseIf Trim(DtrTempo.Item("Estatus")).ToString.ToUpper = "CANCELADO" Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                End If
                ' The type cell gets its own style on every row. It starts light goldenrod and is
                ' overridden below only for the DEVOLUCION or CANC origins.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.LightGoldenrodYellow
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue


                If Trim(DtrTempo.Item("MovimientoOrigen")).ToString.ToUpper = "DEVOLUCION" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.OrangeRed
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.DarkBlue

                ElseIf Trim(DtrTempo.Item("MovimientoOrigen")).ToString.ToUpper = "CANC" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.BackColor = Color.IndianRed
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColTipoMovimiento").Style.ForeColor = Color.White
                End If


                ' The status cell is set to white with dark blue text on every row, whatever row
                ' color was set above.
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.BackColor = Color.White
                Grid.Rows(Grid.Rows.Count - 1).Cells("ColEstatus").Style.ForeColor = Color.DarkBlue
                iconta = iconta + 1

                ' The total is not known in advance, so Maximum is raised before Value to keep
                ' Value in range as rows keep arriving. On the first row Value 0 gives Maximum 1
                ' and Value 1; on the second row Value 1 gives Maximum 2 and Value 2, so the bar
                ' stays full.
                Barra.Maximum = Barra.Value + 1
                Barra.Value = Barra.Value + 1

            Loop
        End If
        Me.Cursor = Cursors.Default
        ' The count is the number of rows read, so twelve movements put "(12) Documentos
        ' Encontrados" after the product name.
        Me.Text = My.Application.Info.ProductName & " (" & iconta & ") Documentos Encontrados "
        DtrTempo.Close()
        DtrTempo = Nothing
        CmdTmp = Nothing
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        If DtrTempo IsNot Nothing Then DtrTempo.Close()
        CmdTmp = Nothing
        DtrTempo = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")

    End Sub
#End Region
#Region "Refrescar Datos"
    ''' <summary>
    ''' Exports the grid's current contents only after the user answers Yes, with the wait cursor
    ''' shown while Exporta_a_Excel runs.
    ''' </summary>
    Private Sub BtnExportarAExcel_Click(sender As System.Object, e As System.EventArgs) Handles BtnExportarAExcel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region
#Region "  Nuevo. Modificar, Consultar y Eliminar "

    ''' <summary>
    ''' Salir De La Ventana
    ''' </summary>
    Private Sub CmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click
        ' The handlers set AccionMovtosInv to 1 for new, 2 for modify, 3 for consult and 4 for
        ' delete, each before changing which controls are enabled.
        AccionMovtosInv = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        ResetTABS()
        Me.Text = My.Application.Info.ProductName & " ( Nuevo DOCUMENTO )"
        cboSucursal.Focus()
    End Sub

    Private Sub cmdModificar_Click(sender As System.Object, e As System.EventArgs) Handles cmdModificar.Click
        Dim Sucursal As String
        ' This guards only against an empty grid; the movement and branch are then read from the
        ' row that holds the current cell.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        AccionMovtosInv = 2
        ' The form is reset before the status check, so a refused movement still leaves the
        ' editing fields cleared.
        Reset()
        MovimientoInv = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        ' The status is read from the database rather than from the grid, using the company text
        ' in the main window's combo, so a status change made after the last refresh is seen. Only
        ' movements still in CAPTURA can be edited.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, MovimientoInv, "Estatus")
        If UCase(Trim(EstatusMovimientoInv)) <> "CAPTURA" Then
            MsgBox("El Movimiento Seleccionado : " & Trim(MovimientoInv) & " No Presenta un Estatus de Captura, no es Posible Modificarlo", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        ' On success the controls are made editable. A False result means the header query found
        ' no row for this movement in the current company, or it failed.
        If TraerDatosMovimientoInv(MovimientoInv) = True Then
            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Modificar Movimiento )"

        Else
            MsgBox("El Movimiento Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Movimiento no Localizado")
        End If
    End Sub

    Private Sub cmdConsultar_Click(sender As System.Object, e As System.EventArgs) Handles cmdConsultar.Click
        If Me.Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' Consulting skips the status check and Reset, and calls DesActivaControles so the loaded
        ' movement is shown read-only.
        AccionMovtosInv = 3
        MovimientoInv = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        If TraerDatosMovimientoInv(MovimientoInv) = True Then
            DesActivaControles()
            ActivaOpciones()
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultando DOCUMENTO )"
        Else
            MsgBox("El DOCUMENTO Seleccionado no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "DOCUMENTO no Localizado")
        End If
    End Sub

    Private Sub cmdEliminar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminar.Click
        Dim Movimiento As String
        Dim Sucursal As String
        Dim Tipo As String
        ' The action code is set before any check, so it stays 4 even when the handler exits
        ' early.
        AccionMovtosInv = 4
        On Error GoTo L0
        Dim iRow As Integer = Grid.CurrentRow.Index
        If iRow < 0 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        Movimiento = Grid.Rows(iRow).Cells("ColMovimiento").Value
        Tipo = Grid.Rows(iRow).Cells("ColTipoMovimiento").Value
        Sucursal = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        ' The status decides the outcome. CAPTURA asks to cancel, CANCELADO asks to delete and
        ' then needs supervisor approval, and any other status is refused; both accepted paths use
        ' the same stored call.
        EstatusMovimientoInv = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, Movimiento, "Estatus")
        If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
            If MsgBox("Deseas Cancelar el Movimiento : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf EstatusMovimientoInv.Trim.ToUpper = "CANCELADO" Then
            If MsgBox("Deseas Eliminar el Movimiento : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' frmSupervisor is shown modally and the shared Supervisor value is read after it
            ' closes; only the exact text 'SI' lets the delete go on.
            frmSupervisor.ShowDialog()
            If Supervisor <> "SI" Then
                MsgBox("No Tienes Permiso de Realizar Esta Operacion (Reimpresion de Pedido De Cotizacion de Servicio) ", MsgBoxStyle.Critical, "Permiso Denegado")
                Exit Sub
            End If
        Else
            MsgBox("El Movimiento no cuenta con un estatus Valido para continuar", MsgBoxStyle.Exclamation, "Estatus Incorrecto")
            Exit Sub
        End If
        ' The success message is chosen from the status read before the call, and the list is
        ' reloaded only when the call returns True; a False result shows nothing here.
        If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal.Trim, Movimiento.Trim) = True Then
            If EstatusMovimientoInv.Trim.ToUpper = "CAPTURA" Then
                MsgBox("El Movimiento se Cancelo satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
            Else
                MsgBox("El Movimiento se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation, "Atencion")
            End If
            RellenaGrid()
        End If
        Exit Sub
L0:
        ' An error anywhere in the handler ends here with its text, including a grid with no
        ' current row.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Movimiento )")
    End Sub

#End Region
#Region "Funciones Para Trabajar con el Movimiento "
    ''' <summary>
    ''' Trae Los Datos de un Movimiento Especifico de un Ajuste Interno
    ''' </summary>
    Function TraerDatosMovimientoInv(MovimientoInv As String) As Boolean
        ' Loads one movement's header into the edit controls and, when it is found, its lines
        ' through RellenaGridDetalle. iOpcEx1 is 0 while loading and is set to 1 only once a
        ' movement was found. The result is True only when at least one row came back; it is False
        ' when no row matches or on any error, and an error also shows a message box.
        On Error GoTo L0
        iOpcEx1 = 0
        Dim SqlStr As String = ""
        SqlStr = ""
        ' Here MovimientoOrigen comes from TipoFactura and the order number from Pedido1. In the
        ' list query, MovimientoOrigen is also TipoFactura.
        SqlStr = SqlStr + " Select M.Movimiento,M.id_sucursal,coalesce(M.TipoFactura,'') as MovimientoOrigen,coalesce(M.NumeroFactura,'') as FolioOrigen,M.Folio as FolioAlmacen,  "
        SqlStr = SqlStr + " M.Tipo as MovimientoAlmacen,M.estatus,M.fecha,M.proveedor ,"
        SqlStr = SqlStr + " coalesce((Select nombre from proveedores where Id_Empresa=M.id_empresa and proveedor = M.proveedor),'') as NomProveedor,"
        SqlStr = SqlStr + " coalesce(M.Pedido1,'') as OC,"
        SqlStr = SqlStr + " coalesce(M.coment1,'') as Concepto,"
        SqlStr = SqlStr + " coalesce(M.coment2,'') as Comentarios,"
        SqlStr = SqlStr + " coalesce(M.renglones,0) as Renglones,"
        SqlStr = SqlStr + " coalesce(M.cantart,0) as CantArt ,"
        SqlStr = SqlStr + " coalesce(M.costo,0)  as Subtotal,"
        SqlStr = SqlStr + " coalesce(M.ivacosto,0) as ImpIva,"
        SqlStr = SqlStr + " 0 as Descuento,"
        SqlStr = SqlStr + " coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        SqlStr = SqlStr + " M.fum,"
        SqlStr = SqlStr + " M.id_usuario, "
        SqlStr = SqlStr + " O.Entrada_Salida "
        SqlStr = SqlStr + " From  movtosinvent M"
        ' The inner join drops any movement whose type has no matching operacionesinv row for the
        ' same company and branch, so such a movement reads as not found.
        SqlStr = SqlStr + " inner join  operacionesinv O on M.tipo=O.Tipo and M.id_empresa=O.id_Empresa and M.id_sucursal=O.id_sucursal "
        SqlStr = SqlStr + " Where "
        ' The lookup filters on the current company and the movement number. If several rows
        ' match, the loop keeps the last one's values.
        SqlStr = SqlStr + " M.movimiento = @Movimiento   "
        SqlStr = SqlStr + " And M.Id_Empresa = @Id_Empresa "
        Dim CmdTmp As New SqlCommand(SqlStr, Glb_cnnServer)
        CmdTmp.Parameters.AddWithValue("@Movimiento", Trim(MovimientoInv))
        CmdTmp.Parameters.AddWithValue("@Id_Empresa", Glb_Id_Empresa.Trim)
        Dim DtrTempo As SqlDataReader = CmdTmp.ExecuteReader
        TraerDatosMovimientoInv = False
        If DtrTempo.HasRows Then
            Do While DtrTempo.Read()
                txtMovimiento.Text = DtrTempo.Item("movimiento")
                txtTipo.Text = DtrTempo.Item("MovimientoAlmacen")
                ' The date passes through Pub_Muestra_Fecha and back through CDate before it
                ' reaches the picker.
                DpFecha.Value = CDate(Pub_Muestra_Fecha(CDate(DtrTempo.Item("Fecha")), 0))
                cboSucursal.Text = Trim(DtrTempo.Item("id_sucursal"))
                txtMovimiento.Text = Trim(DtrTempo.Item("Movimiento"))
                txtFolio.Text = Trim(DtrTempo.Item("FolioAlmacen"))
                CboDoctoOrigen.Text = Trim(DtrTempo.Item("MovimientoOrigen"))
                TxtConcepto.Text = DtrTempo.Item("Concepto").ToString.Trim
                txtComentarios.Text = DtrTempo.Item("Comentarios").ToString.Trim
                txtOC.Text = DtrTempo.Item("OC").ToString.Trim
                TxtProovedor.Text = Trim(DtrTempo.Item("Proveedor"))
                TxtNombreProveedor.Text = Trim(DtrTempo.Item("NomProveedor"))
                TxtTotRenglones.Text = DtrTempo.Item("Renglones")
                TxtTotArticulos.Text = DtrTempo.Item("CantArt")
                TxtTotSubTotal.Text = FormatNumber(DtrTempo.Item("SubTotal"), 2)
                TxtTotImpIva.Text = FormatNumber(DtrTempo.Item("ImpIva"), 2)
                txtTotDescuentos.Text = FormatNumber(DtrTempo.Item("Descuento"), 2)
                txtTotImporte.Text = FormatNumber(DtrTempo.Item("Importe"), 2)
            Loop
            TraerDatosMovimientoInv = True
            iOpcEx1 = 1
            ' Details are loaded only when the header was found, using the movement number passed
            ' in rather than the one read back.
            RellenaGridDetalle(MovimientoInv)
        End If
        DtrTempo.Close()
        CmdTmp = Nothing
        DtrTempo = Nothing
        Exit Function
L0:
        If DtrTempo IsNot Nothing Then DtrTempo.Close()
        CmdTmp = Nothing
        DtrTempo = Nothing
        TraerDatosMovimientoInv = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosMovimientoInv )")
    End Function
#End Region
End Class
