' Sets up the received-transfers form: it formats the two grids, defines the columns of the
' article detail table, clears the entry fields and builds the query behind the consultation tab.
' On load, the grids are formatted, the branch, user and status combos are filled and given
' defaults, and the detail table's columns are created once; Reset later empties that table's rows
' but keeps its columns. The enable/disable helpers switch the button groups and entry controls,
' and ActivaControles depends on AccionMovtosInv and iTipoOpc being set before it runs.
' EstableceSql reads the consultation filters and returns a SELECT over received movements joined
' to the movements that sent them.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Enabled only in mode 5 of ActivaControles and disabled in mode 2.
    ''' </summary>
    Private WithEvents btnBuscaOC As System.Windows.Forms.Button

    ''' <summary>
    ''' Columns are looked up by name, so renaming a grid column without updating it here makes the
    ''' lookup return Nothing and the access throw.
    ''' </summary>
    Private Sub FormateaGrid()
        GridArti.Columns("subtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("Dscto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("PorcDscto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("ImpIVA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("iva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("Enviada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("Recibida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridArti.Columns("Pendiente").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridRecibidos.Columns("ColRImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridRecibidos.Columns("ColRImpIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridRecibidos.Columns("ColRSubtotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridRecibidos.Columns("ColREstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridRecibidos.Columns("ColRFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridRecibidos.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Adds the columns to dtDetalleMovtosInv. A second call would throw on duplicate column names,
    ''' so this runs only once, at the end of the Load handler.
    ''' </summary>
    Sub CrearDtDetalleArticulos()

        ' The row is created before any column is added, so it is built against the table's schema
        ' as it stands at this moment.
        RowTemDetalle = dtDetalleMovtosInv.NewRow
        dtDetalleMovtosInv.Columns.Add("Renglon", GetType(Integer))
        dtDetalleMovtosInv.Columns.Add("Articulo", GetType(String))
        dtDetalleMovtosInv.Columns.Add("Descripcion", GetType(String))
        dtDetalleMovtosInv.Columns.Add("unidadvta", GetType(String))
        ' Quantities use Decimal while the money columns below use Double.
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
    ''' <summary>
    ''' Restores an empty entry state. Both detail tables lose their rows but keep their columns.
    ''' </summary>
    Private Sub Reset()
        dpFecha1.Value = Pub_Muestra_Fecha(Date.Today, 0)
        TxtConcepto.Text = ""
        ' The integer 0 is converted to the text "0", while the money totals are shown in currency
        ' format with two decimals.
        TxtTotArticulos.Text = 0
        TxtTotRenglones.Text = 0
        txtTotImporte.Text = FormatCurrency(0, 2)
        TxtTotImpIva.Text = FormatCurrency(0, 2)
        TxtTotSubTotal.Text = FormatCurrency(0, 2)

        txtFolio.Text = ""
        txtFolio1.Text = ""
        txtMovTraEnv.Text = ""
        txtMovTraRec.Text = ""
        iPlazo = 0
        iOpcEx1 = 0
        dtDetalleMovtosInv.Rows.Clear()
        dtDetalleMovtosInvTempo.Rows.Clear()
    End Sub
    ''' <summary>
    ''' The order matters: grids are formatted and combos filled while iOpcCbos is 0, and it becomes
    ''' 1 only after the defaults are chosen. The detail table is created last.
    ''' </summary>
    Private Sub FrmTraspasosRecibidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            ' Only when the profile is "INCLUYENTE" are the modify, consult and delete buttons
            ' passed for evaluation against this form's name.
            VOficina.EvaluarAcciones(Me.Name, Nothing, Me.cmdModificar, Me.cmdConsultar, Me.cmdEliminar)
        End If

        FormateaGrid()
        iOpcCbos = 0

        dpFecha1.Format = DateTimePickerFormat.Custom
        DpFechaIni.Format = DateTimePickerFormat.Custom
        DpFechaFin.Format = DateTimePickerFormat.Custom

        dpFecha1.CustomFormat = "dd/MM/yyyy"
        DpFechaIni.CustomFormat = "dd/MM/yyyy"
        DpFechaFin.CustomFormat = "dd/MM/yyyy"

        dpFecha1.Value = Pub_Muestra_Fecha(Now.Date, 0)

        'Carga combo de Sucursalera Origen
        pubRellenarCboSucursalesTrapasos(CboSucursalOriConsultaR, Glb_Id_Empresa, Glb_GrupoUsuario, 1, True, "")


        'Carga combo de Sucursalera
        pubRellenarCboSucursalesTrapasos(cboSucursalDesConsultaR, Glb_Id_Empresa, Glb_GrupoUsuario, 2, False, "")


        '********Llenado de combos de la secccion de Consultas
        'Carga Combo Origen 
        pubRellenarCboSucursales(cboOrigen, False, Glb_TipoSucursales_Almacen)

        'Carga Combo Destino
        pubRellenarCboSucursales(cboDestino, False, Glb_TipoSucursales_Almacen)

        'Carga Combo de usuarios
        CargaUsuarios(CboUsuarios, True, "usuario")
        ' Selecting value 0 only when the list has items avoids assigning to an empty combo.
        If CboUsuarios.Items.Count > 0 Then
            CboUsuarios.SelectedValue = 0
        End If
        'ESTATUS POR DEFAULT
        CboEstatusConsulta.SelectedIndex = 0
        ' The origin and destination combos are filled by the same call, so indexes 0 and 1 give
        ' them different default branches. The destination default is set only when there is a
        ' second entry.
        If cboOrigen.Items.Count > 0 Then cboOrigen.SelectedIndex = 0
        If cboDestino.Items.Count > 1 Then cboDestino.SelectedIndex = 1
        '******************


        iOpcCbos = 1

        CrearDtDetalleArticulos()
    End Sub

    ''' <summary>
    ''' Resizes the tab and grids to follow the form. For example, a form height of 600 with
    ''' FrameAcciones at 80 gives SSTab 480, and with FrameConsultas at 100 GridRecibidos becomes
    ''' 340. Any error, such as a negative height on a very small form, is skipped.
    ''' </summary>
    Private Sub FrmTraspasosRecibidos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        GridRecibidos.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - 30
    End Sub
    'Set de acciones
    Private Sub ActivaAcciones()
        ' cmdModificar serves as the authorize action.
        cmdModificar.Enabled = True 'Autorizar
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub
    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
    End Sub
    Private Sub DesActivaAcciones()
        cmdModificar.Enabled = False
        cmdConsultar.Enabled = False
        cmdEliminar.Enabled = False
        cmdRefrescar.Enabled = False

        BtnExportarAExcel.Enabled = False
    End Sub
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
    End Sub
    ''' <summary>
    ''' The outcome depends on AccionMovtosInv: 1 unlocks only the branch combos, 2 locks the search
    ''' and sent-movement field, and 5 unlocks everything. Any other value just enables FrameVenta.
    ''' </summary>
    Private Sub ActivaControles()
        FrameVenta.Enabled = True

        If AccionMovtosInv = 1 Then
            cboOrigen.Enabled = True
            cboDestino.Enabled = True
        ElseIf AccionMovtosInv = 2 Then 'Modificar Movimientos
            btnBuscaOC.Enabled = False
            txtMovTraEnv.Enabled = False

            ' Both values of iTipoOpc lead to the same control states.
            If iTipoOpc = 1 Then
                TxtConcepto.Enabled = True
                txtComentarios.Enabled = True
                cboOrigen.Enabled = False
                cboDestino.Enabled = False
            Else
                TxtConcepto.Enabled = True
                txtComentarios.Enabled = True
                cboOrigen.Enabled = False
                cboDestino.Enabled = False
            End If
        ElseIf AccionMovtosInv = 5 Then 'Llevar de compras
            btnBuscaOC.Enabled = True
            txtMovTraEnv.Enabled = True
            TxtConcepto.Enabled = True
            txtComentarios.Enabled = True
            cboOrigen.Enabled = True
            cboDestino.Enabled = True
        End If

    End Sub
    Private Sub DesActivaControles()
        FrameVenta.Enabled = False
    End Sub
    Private Sub CmdRefrescar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Returns the consultation query as text. Each filter is appended only when its control holds
    ''' a real choice, and every typed value has its single quotes doubled so it stays inside its
    ''' SQL literal; for example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String
        Dim x As Integer = 0
        Sql = " "
        Sql = Sql + " Select ENV.Movimiento,ENV.id_sucursal as SucOrigen,"
        Sql = Sql + " ENV.id_sucursal1 as SucDestino,coalesce(ENV.TipoFactura,'') as DoctoRef,coalesce(ENV.NumeroFactura,'') as FolioDoctoRef, "
        Sql = Sql + " ENV.Tipo as TipoMovimiento,ENV.Folio as FolioAlmacen, REC.estatus,REC.fecha, coalesce(REC.Movimiento,'') as Movimiento1,"
        Sql = Sql + " Coalesce(REC.Tipo,'') as TipoMovimiento1,COALESCE(REC.Folio,'') as FolioAlmacen1, coalesce(REC.Movimiento,'') as X, "
        Sql = Sql + " coalesce(ENV.coment1,'') as Concepto, coalesce(ENV.coment2,'') as Comentarios, coalesce(ENV.renglones,0) as Renglones, "
        Sql = Sql + " coalesce(ENV.cantart,0) as CantArt , coalesce(ENV.costo,0)  as Subtotal, coalesce(ENV.ivacosto,0) as ImpIva, 0 as Descuento, "
        ' Importe is cost plus VAT, so a cost of 100 with a VAT of 16 gives 116. Descuento is
        ' always 0.
        Sql = Sql + " coalesce(ENV.costo,0) + coalesce(ENV.ivacosto,0) as Importe, ENV.fum, ENV.id_usuario,  O.Entrada_Salida , "
        ' When a received movement's detail rows carry more than one distinct policy, the value
        ' shown is '...'. Otherwise it is the single non-null policy, or an empty string when
        ' there is none.
        Sql = Sql + " Case When Coalesce((Select count(distinct(Poliza)) From movtosinventdet Det Where Det.MOVIMIENTO=Rec.MOVIMIENTO),0) >1 Then "
        Sql = Sql + " '...' else Coalesce((Select distinct(Poliza) From movtosinventdet Det Where Det.MOVIMIENTO=Rec.MOVIMIENTO And Det.Poliza Is Not Null),'') end"
        Sql = Sql + " as Poliza"
        Sql = Sql + " From  movtosinvent REC"
        Sql = Sql + " inner join operacionesinv O on REC.tipo=O.Tipo and REC.id_empresa=O.id_Empresa and REC.id_sucursal=O.id_sucursal  "
        ' This is a LEFT join, so a received movement without a matching sent movement still
        ' appears, and the coalesce calls above turn its ENV columns into '' or 0.
        Sql = Sql + " LEFT join movtosinvent ENV  on ENV.movimiento=REC.movimiento1"
        Sql = Sql + " Where "
        Sql = Sql + "  REC.Id_Empresa ='" & Glb_Id_Empresa.Trim.Replace("'", "''") & "' "
        ' SelectedValue 0 means no branch filter. When a branch is chosen, the filter compares
        ' against the combo's Text, not its value.
        If CboSucursalOriConsultaR.SelectedValue <> 0 Then
            Sql = Sql + " And REC.Id_sucursal   = '" & CboSucursalOriConsultaR.Text.Trim.Replace("'", "''") & "'"
        End If
        If cboSucursalDesConsultaR.SelectedValue <> 0 Then
            Sql = Sql + " And REC.Id_sucursal1   = '" & cboSucursalDesConsultaR.Text.Trim.Replace("'", "''") & "'"
        End If

        If Trim(CboUsuarios.Text).ToUpper <> "TODOS" Then
            Sql = Sql + " And REC.id_usuario   = '" & CboUsuarios.SelectedValue.ToString().Trim.Replace("'", "''") & "'"
        End If

        ' Both ends of the range are inclusive. The modes 1 and 2 passed to Pub_FechayHora_Str
        ' format the start and end bounds.
        Sql = Sql + " And REC.Fecha >= '" & Pub_FechayHora_Str(DpFechaIni.Value, 1) & "'"
        Sql = Sql + " And REC.Fecha <= '" & Pub_FechayHora_Str(DpFechaFin.Value, 2) & "'"
        If CboEstatusConsulta.Text.Trim.ToUpper <> "TODOS" And CboEstatusConsulta.Text.Trim.ToUpper <> "TODAS" Then
            Sql = Sql + " And REC.Estatus = '" & CboEstatusConsulta.Text.Trim.Replace("'", "''") & "'"
        End If

        If txtMovimientoEnvConsulta.Text.Trim.Length > 0 Then
            ' The pattern has a wildcard only at the front, so it matches movements that end with
            ' the typed text; for example, typing 123 matches TE000123 but not 1234.
            Sql = Sql + " And REC.Movimiento1 like '%" & txtMovimientoEnvConsulta.Text.Trim.Replace("'", "''") & "'"
        End If

        If txtMovimientoRecConsulta.Text.Trim.Length > 0 Then
            Sql = Sql + " And REC.Movimiento like '%" & txtMovimientoRecConsulta.Text.Trim.Replace("'", "''") & "'"
        End If

        ' Keeps only operations whose Entrada_Salida is 'TE', so other kinds of movements are left
        ' out.
        Sql = Sql + " And O.Entrada_Salida in ('TE') "
        Sql = Sql + " Order By Fecha ,TipoMovimiento Asc "

        Return Sql
    End Function

End Class
