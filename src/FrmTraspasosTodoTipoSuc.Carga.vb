' Prepares the transfer-request query form and builds its search SQL. On load it aligns the grid
' columns, gates the action buttons by profile, fills the branch and status filters and defines
' the article-detail table. EstableceSql turns the filter controls into one query over
' movtosinvent, and the Refresh button calls RellenaGrid. iOpcCbos is held at 0 while the filter
' combos are filled and set to 1 afterwards.
Imports CefSharp.DevTools.Emulation
Imports calvaTix.NetVariables

Partial Public Class FrmTraspasosTodoTipoSuc
    Inherits System.Windows.Forms.Form

    Private Sub FormateaGrid()
        ' Row counts, status and last-modified columns are centred, and money columns are
        ' right-aligned.
        Grid.Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Defines the schema of dtDetalleMovtosInv. Adding a column name that already exists makes
    ''' DataTable raise an error, so this must run only once per form instance.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow()

        dtDetalleMovtosInv.Columns.Add("Renglon", GetType(Integer))
        dtDetalleMovtosInv.Columns.Add("Articulo", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Descripcion", GetType(String))
        dtDetalleMovtosInv.Columns.Add("unidadvta", GetType(String))
        dtDetalleMovtosInv.Columns.Add("solicitada", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("enviada", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("recibida", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("pendiente", GetType(Decimal))
        dtDetalleMovtosInv.Columns.Add("costo", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("importe", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("iva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("impiva", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("porcdscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("dscto", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("subtotal", GetType(Double))
        dtDetalleMovtosInv.Columns.Add("Movimiento", GetType(String))

    End Sub

    Private Sub FrmTraspasosEnviados_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The profile is trimmed and upper-cased before comparing, so " incluyente" also matches.
        ' Other profiles leave the four buttons as designed.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

        FormateaGrid()

        ' Other code reading iOpcCbos sees 0 only while the branch combos and status index are
        ' being set up here.
        iOpcCbos = 0
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom
        ' The pickers show the time as well as the date, and that time is passed into the SQL
        ' bounds.
        DpFechaIni.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        DpFechaFin.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Conexiones.pubRellenarCboSucursalesTodas(cboSucursalDesConsultaE, "")
        Conexiones.pubRellenarCboSucursalesTodas(CboSucursalOriConsultaE, "")
        CboEstatusConsulta.SelectedIndex = 0
        iOpcCbos = 1

        CrearDtDetalleArticulos()

        TabActual()

    End Sub

    Private Sub FrmTraspasosEnviados_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any error while resizing is ignored, and the tab keeps its previous height. For example,
        ' a form height of 600 with frames of 100 and 80 gives a tab height of 370.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameConsultas.Height - FrameAcciones.Height - 50
    End Sub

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

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Selects SOLTRA requests for the current company, each with the sent (TRAENV) and received
    ''' (TRAREC) movements that follow it. Filter text has quotes doubled before it is concatenated
    ''' into the SQL.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        Dim iOpcTodos As Integer = 0

            Sql = " Select SOL.Movimiento,"
        Sql &= " SOL.Tipo as TipoMovimiento,"
        Sql &= " SOL.Folio as FolioAlmacen,"
        Sql &= " SOL.id_sucursal as SucOrigen, "
        Sql &= " SOL.id_sucursal1 as SucDestino,"
        Sql &= " SOL.estatus,"
        Sql &= " coalesce(ENV.movimiento,'') TraEnv,"
        Sql &= " coalesce(REC.movimiento,'') TraRec,"
        Sql &= " SOL.fecha, "
        Sql &= " coalesce(SOL.coment2,'') as Comentarios, coalesce(SOL.renglones,0) as Renglones,"
        Sql &= " coalesce(SOL.cantart,0) as CantArt , coalesce(SOL.costo,0)  as Subtotal,"
        Sql &= " coalesce(SOL.ivacosto,0) as ImpIva, 0 as Descuento,"
        ' Subtotal is the cost and Importe is the cost plus VAT, so 100 plus 16 gives 116.
        ' Descuento is always 0.
        Sql &= " coalesce(SOL.costo,0) + coalesce(SOL.ivacosto,0) as Importe,"
        Sql &= "  SOL.fum, SOL.id_usuario"
        Sql &= " From  movtosinvent SOL"
        ' Only an ACTUALIZAD sent movement linked by SOL.movimiento1 counts; otherwise TraEnv is
        ' ''.
        Sql &= " Left Join MovtosInvent ENV ON SOL.movimiento1 = ENV.movimiento AND ENV.estatus='ACTUALIZAD' AND ENV.tipo='TRAENV'"
        ' The received movement is reached through ENV.movimiento1, so TraRec stays '' whenever no
        ' sent movement matched.
        Sql &= "  Left Join MovtosInvent REC ON ENV.movimiento1 = REC.movimiento AND REC.estatus='ACTUALIZAD' AND REC.tipo='TRAREC'"
        Sql &= " Where "
            Sql = Sql & "  SOL.Id_Empresa ='" & Glb_Id_Empresa.Trim() & "' "
            ' A movement number replaces both branch filters, while the date and status filters
            ' still apply.
            If txtMovimientoConsulta.Text.Trim().Length > 0 Then
                Sql = Sql & " And SOL.Movimiento= '" & txtMovimientoConsulta.Text.Trim().Replace("'", "''") & "'"
            Else
                ' A SelectedValue of 0 means all branches. Otherwise the combo's displayed text is
                ' compared with id_sucursal.
                If CboSucursalOriConsultaE.SelectedValue <> 0 Then Sql = Sql & " And SOL.Id_sucursal   = '" & CboSucursalOriConsultaE.Text.Trim().Replace("'", "''") & "'"
                If cboSucursalDesConsultaE.SelectedValue <> 0 Then Sql = Sql & " And SOL.Id_sucursal1   = '" & cboSucursalDesConsultaE.Text.Trim().Replace("'", "''") & "'"
            End If

            Sql = Sql & " And SOL.Fecha >= '" & Conexiones.Pub_FechayHora_Str(DpFechaIni.Value, 1) & "'"
        ' One day is added to the full end value with a strict bound. An end of 14:00 on some day
        ' keeps rows before 14:00 on the next day.
        Sql = Sql & " And SOL.Fecha < '" & Conexiones.Pub_FechayHora_Str(DpFechaFin.Value.AddDays(1), 1) & "'"

        If CboEstatusConsulta.Text.Trim().ToUpper() <> "TODOS" And CboEstatusConsulta.Text.Trim().ToUpper() <> "TODAS" Then Sql = Sql & " And SOL.Estatus = '" & CboEstatusConsulta.Text.Trim().Replace("'", "''") & "'"


        Sql &= " And SOL.Tipo ='SOLTRA'"

        Sql &= " Order By Fecha ,TipoMovimiento Asc "

        Return Sql


    End Function

End Class
