' Sets up the physical inventory form: column styles for the summary grid (Grid) and the article
' detail grid (GridArti), the schema of the detail table dtDetalleInvFisico, and the combo lists
' filled at load. The load handler formats the grids, fills the combos while iOpcCbos is 0, raises
' the flag to 1, and only then adds the detail columns. The remaining routines switch between
' browsing and editing: they toggle the toolbar buttons, the accept/cancel pair, and the edit
' frames according to AccionInvFisico.
Imports calvaTix.Publicas

Partial Public Class frmInvFisicos
    Inherits System.Windows.Forms.Form

    Private WithEvents btnFiltrar As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents btnExportarDet As System.Windows.Forms.Button
    Private WithEvents BtnImportarExcel As System.Windows.Forms.Button

    ''' <summary>
    ''' Columns are found by name, so every name used here must match a column defined on Grid or
    ''' GridArti.
    ''' </summary>
    Private Sub FormateaGrid()
        'Grid de Consulta
        With Grid
            .Columns("ColAccion").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColEjercicio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColPeriodo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColFechaApertura").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ColFechaCierre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            .Columns("ColTotalCostoSistema").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColTotalCostoFisico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColNumArticulos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ColEstatus").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        End With


        'Grid detalle de Inventario Fisico
        With GridArti
            .Columns("ColCostoTotalSistema").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCostoTotalFisico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ColCostoPromedio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Light yellow sets the physical count, physical total cost and Arancel columns apart
            ' from the other detail columns.
            .Columns("ExistenciaFisica").DefaultCellStyle.BackColor = Color.LightYellow
            .Columns("ColCostoTotalFisico").DefaultCellStyle.BackColor = Color.LightYellow
            .Columns("Arancel").DefaultCellStyle.BackColor = Color.LightYellow
        End With
    End Sub

    '****************************************************************************
    'Para la ventana de Detalle, agrega las columnas del DT que almacena
    'el detalle de articulos del Inventario Fisico
    '****************************************************************************
    Sub CrearDtDetalleArticulos()
        ' Columns are added to the existing table. A second call would add names that are already
        ' present, which DataColumnCollection rejects with a DuplicateNameException, so this must
        ' run only once; the load handler calls it once.
        dtDetalleInvFisico.Columns.Add("Articulo", GetType(System.String))
        dtDetalleInvFisico.Columns.Add("Descripcion", GetType(System.String))
        dtDetalleInvFisico.Columns.Add("UM", GetType(System.String))
        dtDetalleInvFisico.Columns.Add("ExistenciaSistema", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("ExistenciaFisica", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("Diferencia", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("ExistenciaActual", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("Faltante", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("Dañado", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("Obsoleto", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("Sobrante", GetType(System.Decimal))
        ' Costs are Double while quantities are Decimal, so multiplying a quantity by
        ' CostoPromedio needs an explicit conversion of one of the two.
        dtDetalleInvFisico.Columns.Add("CostoPromedio", GetType(System.Double))
        dtDetalleInvFisico.Columns.Add("CostoTotalSistema", GetType(System.Double))
        dtDetalleInvFisico.Columns.Add("CostoTotalExistenciaFisica", GetType(System.Double))
        dtDetalleInvFisico.Columns.Add("AjusteEntradas", GetType(System.Decimal))
        dtDetalleInvFisico.Columns.Add("AjusteSalidas", GetType(System.Decimal))
        ' Arancel and Movimiento are kept as text, not numbers.
        dtDetalleInvFisico.Columns.Add("Arancel", GetType(System.String))
        dtDetalleInvFisico.Columns.Add("Movimiento", GetType(System.String))
    End Sub

    ''' <summary>
    ''' Sets the opening date to today and clears iOpcEx1. It then empties the detail rows and the
    ''' article fields, so the form is ready for a new record.
    ''' </summary>
    Private Sub Reset()

        DpFechaApertura.Value = Date.Today
        iOpcEx1 = 0

        'Limpiando los datos que pertenecen al Detalle
        dtDetalleInvFisico.Rows.Clear()
        resetArticulo()
    End Sub
    ''' <summary>
    ''' Public, so it can be called from outside the form. It clears only the article code and name
    ''' and restores the status caption; the detail rows are left untouched.
    ''' </summary>
    Public Sub resetArticulo()
        TxtCodigoArticulo.Text = ""
        TxtNombreArticulo.Text = ""
        lblEtiqueta.Text = "Generando Registro de Inventario Fisico"
    End Sub

    Private Sub frmInvFisicos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the INCLUYENTE profile has its four action buttons evaluated by VOficina; the
        ' comparison ignores case and surrounding spaces. Under any other profile the buttons keep
        ' their designer state.
        If UCase(Trim(NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, cmdNuevo, cmdModificar, cmdConsultar, cmdEliminar)
        End If
        FormateaGrid()
        iOpcCbos = 0 'cero para no generar eventos al combo

        Call Conexiones.pubRellenarCboSucursales(CboSucursalConsulta, True, NetVariables.Glb_TipoSucursales_Almacen)
        Call Conexiones.pubRellenarCboSucursales(cboSucursal, False, NetVariables.Glb_TipoSucursales_Almacen)
        Call Conexiones.pubRellenarCboUsuarios(CboResponsableConsulta, True)
        Call Conexiones.pubRellenarCboUsuarios(CboResponsable, False)
        Call Conexiones.CargaDivisiones(CboDivisionConsulta, True)
        Call Conexiones.CargaDepartamentos(CboDeptoConsulta, "", True)
        ' Uses the SelectedValue of the division and department combos that were filled just
        ' before, so this call must come after them.
        Call Conexiones.CargaFamilias(CboFamiliaConsulta, CboDivisionConsulta.SelectedValue, CboDeptoConsulta.SelectedValue, True)

        ' The Count check avoids selecting on an empty list.
        If CboResponsableConsulta.Items.Count > 0 Then CboResponsableConsulta.SelectedValue = 0

        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException when a branch combo has no
        ' items.
        CboSucursalConsulta.SelectedIndex = 0
        cboSucursal.SelectedIndex = 0

        iOpcCbos = 1 '1 para que se generen eventos al combo

        CrearDtDetalleArticulos()

    End Sub

    Private Sub frmInvFisicos_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Example: form height 600 and FrameAcciones height 50 give SSTab 510. With FrameConsultas
        ' at 100, Grid becomes 370. Under On Error Resume Next, any assignment that raises is
        ' skipped and the rest still run.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
        GridArti.Height = SSTab.Height - FrameVenta.Height - FrameArticulos.Height - 30
    End Sub

    ''' <summary>
    ''' Re-enables the six browse-mode buttons. DesActivaAcciones reverses exactly the same set.
    ''' </summary>
    Private Sub ActivaAcciones()
        cmdNuevo.Enabled = True
        cmdModificar.Enabled = True
        cmdConsultar.Enabled = True
        cmdEliminar.Enabled = True
        cmdRefrescar.Enabled = True
        BtnExportarAExcel.Enabled = True
    End Sub

    ''' <summary>
    ''' Accept and cancel are toggled as a pair, independently of the browse buttons.
    ''' </summary>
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

    ''' <summary>
    ''' AccionInvFisico 1 lets the user choose the branch but keeps the articles frame disabled.
    ''' Value 2 locks the branch and opens the articles frame and the opening date. Any other value
    ''' only enables FrameVenta.
    ''' </summary>
    Private Sub ActivaControles()
        FrameVenta.Enabled = True
        If AccionInvFisico = 1 Then '************** Nuevo ********************
            FrameArticulos.Enabled = False
            cboSucursal.Enabled = True
        ElseIf AccionInvFisico = 2 Then '******** Modificar *********************
            DpFechaApertura.Enabled = True
            cboSucursal.Enabled = False
            FrameArticulos.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only FrameVenta is disabled; the branch combo, date and articles frame keep whatever
    ''' ActivaControles set.
    ''' </summary>
    Private Sub DesActivaControles()
        FrameVenta.Enabled = False
    End Sub

    Private Sub CmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

End Class
