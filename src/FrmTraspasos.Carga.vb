' Lays out a form for querying inventory transfer requests and builds the SQL that lists them. On
' load it formats the grid, sets the date pickers, fills the origin and destination branch combos
' while iOpcCbos is 0, then sets iOpcCbos to 1 and creates the detail table. EstableceSql reads
' the filter controls and returns one query of SOLTRA rows, joined to their sent (TRAENV) and
' received (TRAREC) movements. The action buttons are toggled together by ActivaAcciones and
' DesActivaAcciones.
Partial Public Class FrmTraspasos
    Inherits System.Windows.Forms.Form

    Private WithEvents btnGenerarCfdiTraslado As Button

    Private WithEvents BtnGeneraXML As Button

    ''' <summary>
    ''' Centers the count, status and date columns and right-aligns the money columns; each named
    ''' column must already exist in Grid.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColRenglones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25F, FontStyle.Regular)
    End Sub


    ''' <summary>
    ''' Defines the sixteen-column schema of dtDetalleMovtosInv, with quantities as Decimal and
    ''' money as Double. Because columns are added, not replaced, a second call on the same table
    ''' throws a duplicate-column error.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        RowTemDetalle = dtDetalleMovtosInv.NewRow
        dtDetalleMovtosInv.Columns.Add("Renglon", Type.GetType("System.Int32"))
        dtDetalleMovtosInv.Columns.Add("Articulo", Type.GetType("System.String"))
        dtDetalleMovtosInv.Columns.Add("Descripcion", Type.GetType("System.String"))
        dtDetalleMovtosInv.Columns.Add("unidadvta", Type.GetType("System.String"))
        dtDetalleMovtosInv.Columns.Add("solicitada", Type.GetType("System.Decimal"))
        dtDetalleMovtosInv.Columns.Add("enviada", Type.GetType("System.Decimal"))
        dtDetalleMovtosInv.Columns.Add("recibida", Type.GetType("System.Decimal"))
        dtDetalleMovtosInv.Columns.Add("pendiente", Type.GetType("System.Decimal"))
        dtDetalleMovtosInv.Columns.Add("costo", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("importe", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("iva", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("impiva", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("porcdscto", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("dscto", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("subtotal", Type.GetType("System.Double"))
        dtDetalleMovtosInv.Columns.Add("Movimiento", Type.GetType("System.String"))
    End Sub

    Private Sub FrmTraspasosEnviados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The profile name is trimmed and upper-cased first, so "incluyente " also matches. Only
        ' that profile passes the four buttons to EvaluarAcciones.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If

        FormateaGrid()

        ' iOpcCbos stays 0 while the combos are filled and the status index is set, and becomes 1
        ' only afterwards.
        iOpcCbos = 0
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom

        DpFechaIni.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        DpFechaFin.CustomFormat = "dd/MM/yyyy HH:mm:ss"

        pubRellenarCboSucursalesTrapasos(cboSucursalDesConsultaE, Glb_Id_Empresa, Glb_GrupoUsuario, 1, True, "")
        pubRellenarCboSucursalesTrapasos(CboSucursalOriConsultaE, Glb_Id_Empresa, Glb_GrupoUsuario, 2, False, "")
        CboEstatusConsulta.SelectedIndex = 0


        iOpcCbos = 1
        CrearDtDetalleArticulos()
        TabActual()
    End Sub

    Private Sub FrmTraspasosEnviados_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors from the resize are ignored. Example: form 600, frames 100 and 80, gives a tab
        ' height of 600-100-80-50 = 370.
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
    ''' SOL is each request. ENV is matched through SOL.movimiento1 and REC through ENV.movimiento1,
    ''' each only when its status is ACTUALIZAD, so missing links come back as ''. Importe is costo
    ''' plus ivacosto (100 + 16 = 116), and Descuento is always 0.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String, iOpc As Integer = 0

        Sql = " Select SOL.Movimiento,"
        Sql = Sql + " SOL.Tipo as TipoMovimiento,"
        Sql = Sql + " SOL.Folio as FolioAlmacen,"
        Sql = Sql + " SOL.id_sucursal as SucOrigen, "
        Sql = Sql + " SOL.id_sucursal1 as SucDestino,"
        Sql = Sql + " SOL.estatus,"
        Sql = Sql + " coalesce(ENV.movimiento,'') TraEnv,"
        Sql = Sql + " coalesce(REC.movimiento,'') TraRec,"
        Sql = Sql + " SOL.fecha, "
        Sql = Sql + " coalesce(SOL.coment2,'') as Comentarios, coalesce(SOL.renglones,0) as Renglones,"
        Sql = Sql + " coalesce(SOL.cantart,0) as CantArt , coalesce(SOL.costo,0)  as Subtotal,"
        Sql = Sql + " coalesce(SOL.ivacosto,0) as ImpIva, 0 as Descuento,"
        Sql = Sql + " coalesce(SOL.costo,0) + coalesce(SOL.ivacosto,0) as Importe,"

        Sql = Sql + "  SOL.fum, SOL.id_usuario"

        Sql = Sql + " From  movtosinvent SOL"
        Sql = Sql + " Left Join MovtosInvent ENV ON SOL.movimiento1 = ENV.movimiento AND ENV.estatus='ACTUALIZAD' AND ENV.tipo='TRAENV'"
        Sql = Sql + "  Left Join MovtosInvent REC ON ENV.movimiento1 = REC.movimiento AND REC.estatus='ACTUALIZAD' AND REC.tipo='TRAREC'"
        Sql = Sql + " Where "
        ' Single quotes are doubled before splicing, so A'B becomes 'A''B'.
        Sql = Sql + "  SOL.Id_Empresa ='" + Replace(Trim(Glb_Id_Empresa), "'", "''") + "' "
        ' A typed movement number replaces both branch filters, but the date, status and SOLTRA
        ' filters still apply.
        If Len(Trim(txtMovimientoConsulta.Text)) > 0 Then
            Sql = Sql + " And SOL.Movimiento= '" + Replace(Trim(txtMovimientoConsulta.Text), "'", "''") + "'"
        Else
            ' A SelectedValue of 0 means no branch filter. The filter compares the combo's Text,
            ' not its value, with the branch id.
            If CboSucursalOriConsultaE.SelectedValue <> 0 Then Sql = Sql + " And SOL.Id_sucursal   = '" + Replace(Trim(CboSucursalOriConsultaE.Text), "'", "''") + "'"
            If cboSucursalDesConsultaE.SelectedValue <> 0 Then Sql = Sql + " And SOL.Id_sucursal1   = '" + Replace(Trim(cboSucursalDesConsultaE.Text), "'", "''") + "'"
        End If

        ' From midnight of the start day up to, not including, midnight after the end day.
        Sql = Sql + " And SOL.Fecha >= '" & Pub_FechayHora_Str(DpFechaIni.Value, 1) & "' AND SOL.Fecha < '" & Pub_FechayHora_Str(DpFechaFin.Value.AddDays(1), 1) & "' "

        If UCase(Trim(CboEstatusConsulta.Text)) <> "TODOS" And UCase(Trim(CboEstatusConsulta.Text)) <> "TODAS" Then
            Sql = Sql + " And SOL.Estatus = '" + Replace(Trim(CboEstatusConsulta.Text), "'", "''") + "'"
        End If

        ' Only transfer requests are listed, whatever the other filters.
        Sql = Sql + " And SOL.Tipo ='SOLTRA'"

        ' Rows sort by date first, with TipoMovimiento breaking ties.
        Sql = Sql + " Order By Fecha ,TipoMovimiento Asc "
        Return Sql
    End Function

End Class
