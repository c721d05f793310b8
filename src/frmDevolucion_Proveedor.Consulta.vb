Imports System.Data.SqlClient

''' <summary>
''' The browse part of the supplier-return form, written after
''' frmRececpionPedidos, which has the same controls: the load, the list of returns (DEVPRO) with
''' its filters, the toolbar (new, modify, view, delete, refresh, export, exit) and the helpers
''' that switch the form between browsing and capture. AccionDevoluciones: 1 new, 2 modify,
''' 3 view, 4 delete.
''' </summary>
Partial Public Class frmDevolucion_Proveedor

    ''' <summary>
    ''' Filled anew by each EstableceSql call and read by RellenaGrid right after it; EstableceSql
    ''' runs inside the SqlCommand constructor, before AddRange, so the parameters always match the
    ''' SQL text just built.
    ''' </summary>
    Private ParametrosConsulta As List(Of SqlParameter)

    ''' <summary>
    ''' The permission check runs only when the profile, trimmed and upper-cased, is INCLUYENTE;
    ''' other profiles keep the buttons as designed. The combos are filled before their index is
    ''' set. The load ends in browse state, with Aceptar/Cancelar and the capture frame disabled.
    ''' </summary>
    Private Sub frmDevolucion_Proveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If
        FormateaGrid()
        ' The dd/MM/yyyy pattern set below is used only because Format is Custom; with any other
        ' Format the picker ignores CustomFormat.
        DpFecha.Format = DateTimePickerFormat.Custom
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom
        DpFecha.CustomFormat = "dd/MM/yyyy"
        DpFechaIni.CustomFormat = "dd/MM/yyyy"
        DpFechaFin.CustomFormat = "dd/MM/yyyy"
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Clientes)
        CargaUsuarios(CboUsuarios, True, "usuario")
        ' Selects the user entry whose value is 0, guarded so an empty list is left alone.
        If CboUsuarios.Items.Count > 0 Then CboUsuarios.SelectedValue = 0
        ' These two combos and the branch combo below are set to their first entry. The two status
        ' combos have no item-count guard, so they must already hold items here or an exception
        ' ends the load.
        CboEstatusConsulta.SelectedIndex = 0
        CboEstatusProveedor.SelectedIndex = 0
        If CboSucursalConsulta.Items.Count > 0 Then CboSucursalConsulta.SelectedIndex = 0
        CrearDtDetalleArticulos()
        DesActivaOpciones()
        DesActivaControles()
    End Sub

    Private Sub frmDevolucion_Proveedor_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Any failing size assignment is skipped and the rest still run. For example, with a form
        ' height of 600, FrameAcciones 80 and FrameConsultas 100, SSTab becomes 480 and Grid 340.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - 30
    End Sub

    ''' <summary>
    ''' Enables all six toolbar buttons without looking at the profile check made at load.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub

    Private Sub DesActivaAcciones()
        cmdNuevo.Enabled = False
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False
        BtnExportarAExcel.Enabled = False
    End Sub

    ''' <summary>
    ''' Aceptar and Cancelar are enabled only while a return is being captured, modified or viewed.
    ''' </summary>
    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub

    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub

    ''' <summary>New: supplier and receipt are picked; modify: only the concept and the quantities.</summary>
    Private Sub ActivaControles()
        FrameVenta.Enabled = True
        ' These are comparisons, not assignments: each control is enabled only when
        ' AccionDevoluciones is 1, so a modify leaves supplier and receipt locked.
        ' AccionDevoluciones must be set before this sub runs.
        TxtProovedor.Enabled = AccionDevoluciones = 1
        BtnBuscarProveedor.Enabled = AccionDevoluciones = 1
        btnSelRecPed.Enabled = AccionDevoluciones = 1
        TxtConcepto.Enabled = True
    End Sub

    Private Sub DesActivaControles()
        ' Only the frame is disabled; the states of the inner controls are kept and are set again
        ' by the next ActivaControles.
        FrameVenta.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the capture tab: counters become "0", amounts become zero formatted with two
    ''' decimals, and the selected receipt, iOpcEx1 and the detail rows are emptied. Modify and view
    ''' call this before TraerDatosDevolucion, so the loaded data is not wiped.
    ''' </summary>
    Private Sub Reset()
        DpFecha.Value = Date.Today
        dpFechaFactura.Value = Date.Today
        txtMovimiento.Text = ""
        txtFolio.Text = ""
        TxtProovedor.Text = ""
        TxtNombreProveedor.Text = ""
        TxtConcepto.Text = ""
        txtMovimientoRecPed.Text = ""
        txtFolioRecPed.Text = ""
        TxtConceptoRecPed.Text = ""
        For Each t In {TxtTotRenglones, TxtTotArticulos, TxtTotRenglonesFact, TxtTotArticulosFact}
            t.Text = "0"
        Next
        For Each t In {TxtTotSubTotal, TxtTotImpIva, txtTotDescuentos, txtTotImporte, TxtTotSubTotalFact, TxtTotImpIvaFact, txtTotDescuentosFact, txtTotImporteFact}
            t.Text = FormatNumber(0, 2)
        Next
        selMovtoRecPed = ""
        selConceptoRecPed = ""
        iOpcEx1 = 0
        dtDetalleDevolucion.Rows.Clear()
    End Sub

    Public Sub ResetTABS()
        ' Actions 1 to 3 show the capture tab; any other value, such as 0 or 4, shows the consult
        ' tab. iSelectTab becomes 1 in both cases.
        If AccionDevoluciones = 1 Or AccionDevoluciones = 2 Or AccionDevoluciones = 3 Then
            iSelectTab = 1
            SSTab.SelectTab(TabCaptura)
        Else
            iSelectTab = 1
            SSTab.SelectTab(TabConsulta)
        End If
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>The returns (DEVPRO) of the company, with the receipt each comes from and the filters of the consult tab.</summary>
    Private Function EstableceSql() As String
        Dim Sql As String = ""
        ParametrosConsulta = New List(Of SqlParameter)
        Sql = Sql + " Select M.Movimiento, M.id_sucursal, M.Tipo as MovimientoAlmacen, M.Folio as FolioAlmacen, coalesce(RecPed.Tipo,'') as TipoGenera,"
        Sql = Sql + " coalesce(M.Movimiento1,'') as MovimientoOrigen, coalesce(RecPed.Folio,'') as FolioOrigen, M.estatus, M.fecha, M.proveedor,"
        Sql = Sql + " coalesce((Select nombre from proveedores where id_empresa=M.Id_Empresa and proveedor = M.proveedor),'') as NomProveedor,"
        Sql = Sql + " coalesce(M.coment1,'') as Concepto, coalesce(M.renglones,0) as Renglones, coalesce(M.cantart,0) as CantArt,"
        ' Descuento is always 0, and Importe adds cost and tax with nulls counted as 0; for
        ' example, costo 100 and ivacosto 16 give 116.
        Sql = Sql + " coalesce(M.costo,0) as Subtotal, coalesce(M.ivacosto,0) as ImpIva, 0 as Descuento, coalesce(M.costo,0) + coalesce(M.ivacosto,0) as Importe,"
        Sql = Sql + " M.fum, M.id_usuario,"
        ' When the detail rows carry more than one distinct Poliza the column shows '...',
        ' otherwise the single value (via max) or '' when there is none; count(distinct) skips
        ' nulls, so {P1, P1, null} gives P1.
        Sql = Sql + " Case When Coalesce((Select count(distinct(Poliza)) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO),0) >1 Then "
        Sql = Sql + " '...' else Coalesce((Select max(Poliza) From movtosinventdet Det Where Det.MOVIMIENTO=M.MOVIMIENTO),'') end as Poliza"
        Sql = Sql + " From movtosinvent M"
        ' The left join keeps returns that have no origin; the origin is matched by Movimiento1
        ' within the same branch only.
        Sql = Sql + " Left Join movtosinvent RecPed on RecPed.movimiento = M.movimiento1 and RecPed.id_sucursal = M.id_sucursal"
        Sql = Sql + " Where M.Id_Empresa = @Id_Empresa And M.Tipo = 'DEVPRO'"
        ParametrosConsulta.Add(New SqlParameter("@Id_Empresa", Glb_Id_Empresa.Trim))
        ' The filters are exclusive by priority: an order number wins, then a movement number.
        ' Either of them ignores branch, user, dates, status and supplier; only the last branch
        ' combines those.
        If txtOcConsulta.Text.Trim.Length > 0 Then
            Sql = Sql + " And M.Pedido1 = @Pedido1"
            ParametrosConsulta.Add(New SqlParameter("@Pedido1", txtOcConsulta.Text.Trim))
        ElseIf txtMovimientoConsulta.Text.Trim.Length > 0 Then
            Sql = Sql + " And M.Movimiento = @Movimiento"
            ParametrosConsulta.Add(New SqlParameter("@Movimiento", txtMovimientoConsulta.Text.Trim))
        Else
            If CboSucursalConsulta.Text.Trim.ToUpper <> "TODOS" And CboSucursalConsulta.Text.Trim.ToUpper <> "TODAS" And CboSucursalConsulta.Text.Trim <> "" Then
                Sql = Sql + " And M.id_sucursal = @Id_Sucursal"
                ParametrosConsulta.Add(New SqlParameter("@Id_Sucursal", CboSucursalConsulta.Text.Trim))
            End If
            ' The test looks at the user combo's displayed text, but the parameter sent is its
            ' SelectedValue.
            If CboUsuarios.Text.Trim.ToUpper <> "TODOS" And CboUsuarios.Text.Trim <> "" Then
                Sql = Sql + " And M.id_usuario = @Id_Usuario"
                ParametrosConsulta.Add(New SqlParameter("@Id_Usuario", CboUsuarios.SelectedValue.ToString().Trim))
            End If
            ' A half-open range: the end date is moved one day ahead so the whole last day is
            ' included, for example start 01/03 and end 05/03 give Fecha >= 01/03 00:00 and <
            ' 06/03 00:00.
            Sql = Sql + " And M.Fecha >= @FechaIni And M.Fecha < @FechaFin"
            ParametrosConsulta.Add(New SqlParameter("@FechaIni", DpFechaIni.Value.Date))
            ParametrosConsulta.Add(New SqlParameter("@FechaFin", DpFechaFin.Value.Date.AddDays(1)))
            If CboEstatusConsulta.Text.Trim.ToUpper <> "TODOS" And CboEstatusConsulta.Text.Trim <> "" Then
                Sql = Sql + " And M.Estatus = @Estatus"
                ParametrosConsulta.Add(New SqlParameter("@Estatus", CboEstatusConsulta.Text.Trim))
            End If
            If txtProveedorConsulta.Text.Trim.Length > 0 Then
                Sql = Sql + " And M.Proveedor = @Proveedor"
                ParametrosConsulta.Add(New SqlParameter("@Proveedor", txtProveedorConsulta.Text.Trim))
            End If
        End If
        Sql = Sql + " Order By M.Fecha, M.Movimiento"
        Return Sql
    End Function

    ''' <summary>
    ''' Runs the query from EstableceSql and fills Grid row by row, colouring each row by status and
    ''' showing the count in the title. Any error jumps to L0.
    ''' </summary>
    Sub RellenaGrid()
        On Error GoTo L0
        Dim olecmd As New SqlCommand(EstableceSql(), Glb_cnnServer)
        olecmd.Parameters.AddRange(ParametrosConsulta.ToArray())
        Dim oDts As SqlDataReader = olecmd.ExecuteReader()
        Dim intavance As Integer = 0
        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        Do While oDts.Read()
            ' The values are positional and their order must match the grid's columns. Trim also
            ' turns the numeric counts into strings.
            Grid.Rows.Add(New Object() {Trim(oDts("Id_Sucursal")), Trim(oDts("MovimientoAlmacen")), Trim(oDts("Movimiento")), Trim(oDts("FolioAlmacen")),
                                        Trim(oDts("TipoGenera")), Trim(oDts("MovimientoOrigen")), Trim(oDts("FolioOrigen")), Trim(oDts("Estatus")),
                                        Format(oDts("Fecha"), "dd/MM/yyyy"), Trim(oDts("Poliza")), Trim(oDts("Proveedor")), Trim(oDts("NomProveedor")),
                                        Trim(oDts("Concepto")), Trim(oDts("Renglones")), Trim(oDts("CantArt")), FormatNumber(oDts("SubTotal"), 2),
                                        FormatNumber(oDts("ImpIva"), 2), FormatNumber(oDts("Descuento"), 2), FormatNumber(oDts("Importe"), 2),
                                        Pub_Muestra_Fecha(oDts("Fum"), 0), Trim(oDts("id_Usuario"))})
            ' Only exact matches on the trimmed, upper-cased status are coloured; any other status
            ' keeps the grid's default style.
            Select Case Trim(oDts("Estatus")).ToString.ToUpper
                Case "CAPTURA"
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGray
                Case "ACTUALIZAD"
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                Case "CANCELADO"
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Maroon
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
            End Select
            intavance = intavance + 1
        Loop
        Cursor = Cursors.Default
        ' intavance counts the rows read, so the title shows how many returns passed the filters.
        Me.Text = My.Application.Info.ProductName & " (" & intavance & ") Devoluciones Encontradas "
        oDts.Close()
        Exit Sub
L0:
        ' Closes the reader if it was opened and restores the cursor, so the grid keeps whatever
        ' rows were added before the error.
        If oDts IsNot Nothing Then oDts.Close()
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub

    Private Sub BtnExportarAExcel_Click(sender As Object, e As EventArgs) Handles BtnExportarAExcel.Click
        ' The export runs only on Yes and takes the grid as it is shown, with the current filters
        ' applied.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        ' Resets before closing, which also empties the detail rows.
        Reset()
        Close()
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' The action is set first because ActivaControles and ResetTABS read it; Reset then clears
        ' any data left from a previous return.
        AccionDevoluciones = 1
        DesActivaAcciones()
        ActivaOpciones()
        ActivaControles()
        Reset()
        ResetTABS()
        Me.Text = My.Application.Info.ProductName & " ( Nueva DEVOLUCION )"
        TxtProovedor.Focus()
    End Sub

    Private Sub cmdModificar_Click(sender As Object, e As EventArgs) Handles cmdModificar.Click
        ' A grid with no rows is rejected before CurrentCell is read.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        MovimientoDevPro = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        Dim Sucursal As String = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString
        ' The status is read again from the database instead of the grid, so a return changed
        ' since the last refresh is still refused unless it is in CAPTURA.
        EstatusDevPro = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, MovimientoDevPro, "Estatus")
        If UCase(Trim(EstatusDevPro)) <> "CAPTURA" Then
            MsgBox("La Devolucion Seleccionada : " & Trim(MovimientoDevPro) & " No Presenta un Estatus de Captura, no es Posible Modificarla", MsgBoxStyle.Critical, "Estatus Incorrecto")
            Exit Sub
        End If
        ' The action is set to 2 before loading; if the return is not found it goes back to 0 and
        ' the form stays in browse state.
        AccionDevoluciones = 2
        Reset()
        If TraerDatosDevolucion(MovimientoDevPro) = True Then
            DesActivaAcciones()
            ActivaOpciones()
            ActivaControles()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Modificar DEVOLUCION )"
        Else
            AccionDevoluciones = 0
            MsgBox("La Devolucion Seleccionada No Se Localizo, Refresca Datos e Intenta de Nuevo", MsgBoxStyle.Critical, "Devolucion no Localizada")
        End If
    End Sub

    Private Sub cmdConsultar_Click(sender As Object, e As EventArgs) Handles cmdConsultar.Click
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            Exit Sub
        End If
        ' Viewing has no status check. The capture controls stay disabled and only Cancelar is
        ' enabled, so the return can't be saved from here.
        AccionDevoluciones = 3
        Reset()
        MovimientoDevPro = Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColMovimiento").Value.ToString
        If TraerDatosDevolucion(MovimientoDevPro) = True Then
            DesActivaControles()
            ActivaOpciones()
            CmdAceptar.Enabled = False
            DesActivaAcciones()
            ResetTABS()
            Me.Text = My.Application.Info.ProductName & " ( Consultando DEVOLUCION )"
        Else
            AccionDevoluciones = 0
            MsgBox("La Devolucion Seleccionada no se localizo, refresca los datos e intenta de nuevo", MsgBoxStyle.Critical, "Devolucion no Localizada")
        End If
    End Sub

    ''' <summary>A return in CAPTURA is cancelled; a cancelled one is deleted with the supervisor's authorisation.</summary>
    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ' The action stays 4 only during this sub; every exit path, including the error handler,
        ' sets it back to 0.
        AccionDevoluciones = 4
        On Error GoTo L0
        If Grid.CurrentRow Is Nothing Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", MsgBoxStyle.Information, "Celda Invalida")
            AccionDevoluciones = 0
            Exit Sub
        End If
        Dim i As Integer = Grid.CurrentRow.Index
        Dim Movimiento As String = Grid.Rows(i).Cells("ColMovimiento").Value.ToString
        Dim Tipo As String = Grid.Rows(i).Cells("ColTipoMovimiento").Value.ToString
        Dim Sucursal As String = Grid.Rows(i).Cells("ColSucursal").Value.ToString
        ' The status is read fresh from the database. CAPTURA leads to cancelling and CANCELADO to
        ' deleting; any other status, such as ACTUALIZAD, is refused.
        EstatusDevPro = DameValorMovtoAlmacen(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal, Movimiento, "Estatus")
        If EstatusDevPro.Trim.ToUpper = "CAPTURA" Then
            If MsgBox("Deseas Cancelar la Devolucion : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.No Then
                AccionDevoluciones = 0
                Exit Sub
            End If
            ' Both branches call the same stored procedure with company, branch and movement; the
            ' grid is refreshed only when it returns True.
            If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal.Trim, Movimiento.Trim) = True Then
                MsgBox("La Devolucion se Cancelo satisfactoriamente ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atencion")
                RellenaGrid()
            End If
        ElseIf EstatusDevPro.Trim.ToUpper = "CANCELADO" Then
            If MsgBox("Deseas Eliminar la Devolucion : " & Trim(Tipo.ToUpper) & "-" & Trim(Movimiento) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar") = MsgBoxResult.No Then
                AccionDevoluciones = 0
                Exit Sub
            End If
            ' The dialog must leave Supervisor equal to "SI", or the deletion stops before the
            ' procedure is called.
            frmSupervisor.ShowDialog()
            If Supervisor <> "SI" Then
                MsgBox("No Tienes Permiso de Realizar Esta Operacion (Eliminar Devolucion) ", MsgBoxStyle.Critical, "Permiso Denegado")
                AccionDevoluciones = 0
                Exit Sub
            End If
            If SP_EliminarMovtoInvent(MdiPrincipal.CboEmpresas.Text.Trim, Sucursal.Trim, Movimiento.Trim) = True Then
                MsgBox("La Devolucion se Elimino satisfactoriamente ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atencion")
                RellenaGrid()
            End If
        Else
            MsgBox("La Devolucion no cuenta con un estatus Valido para continuar", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Estatus Incorrecto")
        End If
        AccionDevoluciones = 0
        Exit Sub
' Any runtime error in the sub ends here, so the action is cleared before the error message is
' shown.
L0:
        AccionDevoluciones = 0
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Eliminar Devolucion )")
    End Sub

End Class
