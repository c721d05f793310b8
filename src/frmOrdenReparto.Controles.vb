Imports CrystalDecisions.Shared
Imports System.Security.Cryptography
Imports System.Security.Policy
Imports OfficeOpenXml
Imports OfficeOpenXml.Style
Imports System.Drawing

Partial Public Class frmOrdenReparto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares and drives the controls of a form for orders stored in Alm_OrdenesReparto. It
    ''' covers grid formatting, the schema of the detail DataTable, clearing inputs, enabling
    ''' buttons and fields, resizing, and building the SQL behind the general grid. On load, the
    ''' branch, salesperson and courier combos are filled while iCbo is 0. The detail table then
    ''' gets its columns, and the branch LostFocus handler runs once after iCbo returns to 1.
    ''' EstableceSql returns either a filtered list of orders or the single order named in sOrden.
    ''' </summary>
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Although the name points to the general grid, two right-aligned amount columns of GridMO are
    ''' also set here. The font applies to every GridGral cell that has no font of its own.
    ''' </summary>
    Private Sub FormateaGridGral()
        GridGral.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridMO.Columns("ColRenglonesDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridMO.Columns("ColTotalDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridGral.Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        GridGral.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Call this only once per table, because DataTable.Columns.Add throws DuplicateNameException
    ''' when a column name already exists.
    ''' </summary>
    Public Sub CrearDtDetalleArticulos()
        dtDetallePedidoMO.Columns.Add("Movimiento", GetType(String))
        dtDetallePedidoMO.Columns.Add("Fecha", GetType(Date))
        dtDetallePedidoMO.Columns.Add("Id_Cliente", GetType(String))
        dtDetallePedidoMO.Columns.Add("Cliente", GetType(String))
        dtDetallePedidoMO.Columns.Add("Serie", GetType(String))
        dtDetallePedidoMO.Columns.Add("Folio", GetType(String))
        dtDetallePedidoMO.Columns.Add("UUID", GetType(String))
        dtDetallePedidoMO.Columns.Add("Renglones", GetType(Integer))
        dtDetallePedidoMO.Columns.Add("Total", GetType(Double))
        dtDetallePedidoMO.Columns.Add("Orden", GetType(String))
    End Sub

    ''' <summary>
    ''' With iOpc = 1 this also resets the date, courier, branch and order fields, and it empties
    ''' and rebinds the detail grid. Any other value clears only the invoice and observation fields.
    ''' iOpcEx1 stays 0 while the controls are cleared and becomes 1 only at the end.
    ''' </summary>
    Private Sub Reset(ByVal iOpc As Integer)
        iOpcEx1 = 0
        If iOpc = 1 Then
            DpFecha.Value = Date.Today
            cboRepartidor.Text = ""
            cboSucursal.Text = ""
            txtOrden.Text = ""
            dtDetallePedidoMO.Rows.Clear()
            GridMO.DataSource = dtDetallePedidoMO
        End If

        TxtObservaciones.Text = ""
        txtMovimiento.Text = ""
        txtSerieFactura.Text = ""
        txtFolioFactura.Text = ""
        txtSucursal.Text = ""
        txtUUIDFact.Text = ""
        txt_Id_Cliente.Text = ""
        txt_NomCliente.Text = ""
        txtFechaFactura.Text = ""
        txtTotal.Text = ""
        txtConcepto.Text = ""

        iOpcEx1 = 1
    End Sub

    Private Sub frmOrdenReparto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' EvaluarAcciones receives the four main buttons only when the profile, trimmed and
        ' uppercased, is INCLUYENTE.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        iCbo = 0 '⮜ A cero (0) para que no se ejecute tanto el SelectedIndexChanged como cboSucursal_LostFocus

        FormateaGridGral()

        pubRellenarCboSucursales(CboSucursalConsulta, True)
        pubRellenarCboSucursales(cboSucursal, False)

        pubRellenarCboVendedores(CboVendedorC, True, "", "")
        pubRellenarCboRepartidores(cboRepartidor, False, "")
        pubRellenarCboRepartidores(CboRepartidorC, True, "")

        CboEstatusConsulta.SelectedIndex = 0
        ' This must run before any Reset(1), which binds dtDetallePedidoMO to GridMO and expects
        ' its columns to exist.
        CrearDtDetalleArticulos()

        iCbo = 1 '⮞ A uno (1) para que vuelva a ejecutarse tanto el SelectedIndexChanged como cboSucursal_LostFocus
        cboSucursal_LostFocus(sender, e)
    End Sub

    Private Sub frmOrdenReparto_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any error is ignored and the next line still runs. For example, a form height of 600
        ' with FrameAcciones at 80 gives SSTab 480, and with FrameConsultas at 100 GridGral
        ' becomes 340.
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        GridGral.Height = SSTab.Height - FrameConsultas.Height - 40
        GridMO.Height = SSTab.Height - FrameVenta.Height - 25
        GridMO.Width = SSTab.Width - FrameVenta.Width - 10
    End Sub

    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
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
        cmdNuevo.Enabled = False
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

    Private Sub ActivaControles()
        FrameVenta.Enabled = True

        ' For AccionOS 1, the header fields (date, type, branch, courier) are opened, the invoice
        ' panel is locked, and the type is reset to its first item.
        If AccionOS = 1 Then
            cboRepartidor.Enabled = True
            pnlFacturas.Enabled = False

            DpFecha.Enabled = True
            cboTipo.Enabled = True
            cboSucursal.Enabled = True
            cboTipo.SelectedIndex = 0
        ElseIf AccionOS = 2 Then
            pnlFacturas.Enabled = True
            DpFecha.Enabled = False
            cboRepartidor.Enabled = False
            cboSucursal.Enabled = False
            btnSelFactura.Enabled = True
            TxtObservaciones.Enabled = True
        End If
    End Sub

    Private Sub DesActivaControles()
        FrameVenta.Enabled = False
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGridGral()
    End Sub

    ''' <summary>
    ''' With iOpc = 1 the query lists orders filtered by the consultation controls. Any other value
    ''' selects the one order in sOrden, within the current company in both cases.
    ''' </summary>
    Private Function EstableceSql(ByVal iOpc As Integer) As String 'DataGrid General
        Dim sSql As String = ""


        If iOpc = 1 Then
            sSql = sSql & " Select Coalesce(tempAccion,'')tempAccion,Orden,Tipo,R.Fecha,Id_Repartidor, Id_Sucursal,"
            ' If marca, modelo or matricula is NULL, the + concatenation yields NULL under SQL
            ' Server defaults, so Coalesce shows an empty vehicle text instead of a partial one.
            sSql = sSql & " Coalesce(V.Id_Vehiculo,'') Id_Vehiculo,Coalesce((V.marca+ ' '+ V.modelo + ' Placa [' +V.matricula  +']'),'')  Vehiculo,"
            sSql = sSql & " Coalesce(km_salida,0)km_salida, Coalesce(km_regreso,0) km_regreso,"
            ' The courier name is looked up through the employee-company relation, and Coalesce
            ' returns an empty string when no employee matches.
            sSql = sSql & " Coalesce(( Select Nombre From Nom_empleados NE "
            sSql = sSql & " LEFT JOIN Nom_Rel_Emp_Emp AS REE ON (NE.Id_Empleado = REE.Id_Empleado) "
            sSql = sSql & " WHERE REE.Id_Empresa = R.id_empresa AND NE.s_Empleado = R.id_Repartidor ),'') Nombre, "
            sSql = sSql & " R.estatus,R.renglones,articulos,movimientos, R.id_usuario,R.fum "
            sSql = sSql & " From Alm_OrdenesReparto R "
            sSql = sSql & " left join ActFijos_Vehiculo V On R.id_empresa = V.id_empresa And R.id_vehiculo=V.id_vehiculo "
            sSql = sSql & " where R.Id_Empresa   = '" & Glb_Id_Empresa & "' "


            If Trim(CboEstatusConsulta.Text) <> "TODOS" And Trim(CboEstatusConsulta.Text) <> "TODAS" And Trim(CboEstatusConsulta.Text) <> "" Then
                sSql = sSql & " And R.Estatus       = '" & Replace(Trim(CboEstatusConsulta.Text), "'", "''") & "'"
            End If

            If TxtClienteConsulta.Text.Trim.Length > 0 Then
                ' An order matches when any of its detail rows belongs to the given customer.
                sSql = sSql & " And R.Orden in(Select distinct orden From Alm_OrdenesRepartoDet RD Where RD.Id_Cliente ='" & Replace(TxtClienteConsulta.Text.Trim, "'", "''") & "')"
            End If

            If CboVendedorC.SelectedValue <> "0" And CboVendedorC.SelectedValue <> "TODOS" And CboVendedorC.Text <> "" Then
                sSql = sSql & " And R.Orden in(select D.orden from ALM_OrdenesRepartoDet D "
                sSql = sSql & " inner join facturas F on D.movimiento = F.movimiento "
                sSql = sSql & " Where D.orden = R.orden"
                sSql = sSql & " And F.id_vendedor ='" & CboVendedorC.SelectedValue & "') "

            End If

            ' The branch text is compared after uppercasing, so "todas" also disables the filter.
            If Trim(UCase(CboSucursalConsulta.Text)) <> "TODOS" And Trim(UCase(CboSucursalConsulta.Text)) <> "TODAS" And Trim(UCase(CboSucursalConsulta.Text)) <> "0" Then
                sSql = sSql & "And  R.Id_Sucursal = '" & CboSucursalConsulta.Text & "'"
            End If

            ' The range is half-open: from midnight of the start date up to, but not including,
            ' midnight after the end date. Picking the same day in both pickers therefore covers
            ' that whole day.
            sSql = sSql & " And R.Fecha >= '" & Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00:00'"
            sSql = sSql & " And R.Fecha < '" & Format(DpFechaFin.Value.AddDays(1), "yyyy/MM/dd") & " 00:00:00'"
            sSql = sSql & " Order By R.Fecha Asc"
        Else
            ' This branch omits the vehicle join and kilometre columns, returning only the raw
            ' id_vehiculo.
            sSql = sSql & " Select Coalesce(tempAccion,'')tempAccion,Orden,Tipo,Fecha,Id_Repartidor, Id_Sucursal,Coalesce(id_vehiculo,'')id_vehiculo, "
            sSql = sSql & " Coalesce(( Select Nombre From Nom_empleados NE "
            sSql = sSql & " LEFT JOIN Nom_Rel_Emp_Emp As REE On (NE.Id_Empleado = REE.Id_Empleado) "
            sSql = sSql & " WHERE REE.Id_Empresa = R.id_empresa And NE.s_Empleado = R.id_Repartidor ),'') Nombre, "
            sSql = sSql & " estatus,renglones,articulos,movimientos, R.id_usuario,R.fum "
            sSql = sSql & " From Alm_OrdenesReparto R "
            sSql = sSql & " where R.Id_Empresa   = '" & Glb_Id_Empresa & "' "

            sSql = sSql & " And R.Orden ='" & Replace(sOrden, "'", "''") & "'"
        End If

        EstableceSql = sSql
    End Function

End Class
