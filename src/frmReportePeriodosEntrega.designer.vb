Partial Class frmReportePeriodosEntrega
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmReportePeriodosEntrega))
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
    Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
    Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
    Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
    Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
    Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
    Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
    Me.PanelOpciones = New System.Windows.Forms.Panel()
    Me.PanelTabVendedores = New System.Windows.Forms.Panel()
    Me.btnTabVendedores = New System.Windows.Forms.Label()
    Me.PanelSelectedHistorico = New System.Windows.Forms.Panel()
    Me.PanelBtnSucursal = New System.Windows.Forms.Panel()
    Me.btnTabSucursales = New System.Windows.Forms.Label()
    Me.PanelSelectedSucursales = New System.Windows.Forms.Panel()
    Me.PanelBtnZonas = New System.Windows.Forms.Panel()
    Me.btnTabZonas = New System.Windows.Forms.Label()
    Me.PanelSelectedZonas = New System.Windows.Forms.Panel()
    Me.FrameAcciones = New System.Windows.Forms.GroupBox()
    Me.ChkGrafica = New System.Windows.Forms.CheckBox()
    Me.btnBuscar = New System.Windows.Forms.Button()
    Me.ChkGrid = New System.Windows.Forms.CheckBox()
    Me.ChkRegiones = New System.Windows.Forms.CheckBox()
    Me.labelRegion = New System.Windows.Forms.Label()
    Me.lbRegion = New System.Windows.Forms.ListBox()
    Me.ChkSucursales = New System.Windows.Forms.CheckBox()
    Me.la2 = New System.Windows.Forms.Label()
    Me.lbSucursal = New System.Windows.Forms.ListBox()
    Me.ChkZonas = New System.Windows.Forms.CheckBox()
    Me.la1 = New System.Windows.Forms.Label()
    Me.lbZona = New System.Windows.Forms.ListBox()
    Me.gbFechas = New System.Windows.Forms.GroupBox()
    Me.dtFechaFin = New System.Windows.Forms.DateTimePicker()
    Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.btnAnterior = New System.Windows.Forms.Button()
    Me.TabHistoricoSucursales = New System.Windows.Forms.TabPage()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
    Me.dgvvendedorest = New System.Windows.Forms.DataGridView()
    Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgvHistoricoSucursal = New System.Windows.Forms.DataGridView()
    Me.PanelChart = New System.Windows.Forms.Panel()
    Me.Panel19 = New System.Windows.Forms.Panel()
    Me.Panel11 = New System.Windows.Forms.Panel()
    Me.GraficaHistoricoSucursal = New System.Windows.Forms.DataVisualization.Charting.Chart()
    Me.Panel10 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel15 = New System.Windows.Forms.Panel()
    Me.lblEntregadasRetardo = New System.Windows.Forms.Label()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.Panel16 = New System.Windows.Forms.Panel()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Panel13 = New System.Windows.Forms.Panel()
    Me.lblEntregadasTiempo = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Panel14 = New System.Windows.Forms.Panel()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.PanelTotalLitrosVendedor = New System.Windows.Forms.Panel()
    Me.lblDetalleEntregasSucursal = New System.Windows.Forms.Label()
    Me.PbInfoCombustible = New System.Windows.Forms.PictureBox()
    Me.Panel12 = New System.Windows.Forms.Panel()
    Me.lblTituloInfoCombustible = New System.Windows.Forms.Label()
    Me.TabSucursales = New System.Windows.Forms.TabPage()
    Me.Panel25 = New System.Windows.Forms.Panel()
    Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
    Me.Panel26 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
    Me.dgvSucursalest = New System.Windows.Forms.DataGridView()
    Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgvSucursales = New System.Windows.Forms.DataGridView()
    Me.Panel27 = New System.Windows.Forms.Panel()
    Me.Panel28 = New System.Windows.Forms.Panel()
    Me.GraficaSucursal = New System.Windows.Forms.DataVisualization.Charting.Chart()
    Me.Panel29 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel30 = New System.Windows.Forms.Panel()
    Me.lblSucursalTotalMasRetardos = New System.Windows.Forms.Label()
    Me.lblSucursalMasRetardos = New System.Windows.Forms.Label()
    Me.PictureBox5 = New System.Windows.Forms.PictureBox()
    Me.Panel31 = New System.Windows.Forms.Panel()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Panel32 = New System.Windows.Forms.Panel()
    Me.lblSucursalTotalMenosRetardos = New System.Windows.Forms.Label()
    Me.lblSucursalMenosRetardos = New System.Windows.Forms.Label()
    Me.PictureBox6 = New System.Windows.Forms.PictureBox()
    Me.Panel33 = New System.Windows.Forms.Panel()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.Panel34 = New System.Windows.Forms.Panel()
    Me.lblSucursalEntregasTotales = New System.Windows.Forms.Label()
    Me.PictureBox7 = New System.Windows.Forms.PictureBox()
    Me.Panel35 = New System.Windows.Forms.Panel()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.TabZonas = New System.Windows.Forms.TabPage()
    Me.Panel41 = New System.Windows.Forms.Panel()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.Panel48 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.dgvZonasT = New System.Windows.Forms.DataGridView()
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgvZonas = New System.Windows.Forms.DataGridView()
    Me.Panel50 = New System.Windows.Forms.Panel()
    Me.Panel51 = New System.Windows.Forms.Panel()
    Me.GraficaZonas = New System.Windows.Forms.DataVisualization.Charting.Chart()
    Me.Panel58 = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel60 = New System.Windows.Forms.Panel()
    Me.labelTotalZonaMasRetardo = New System.Windows.Forms.Label()
    Me.lblZonaMasRetardos = New System.Windows.Forms.Label()
    Me.PictureBox15 = New System.Windows.Forms.PictureBox()
    Me.Panel61 = New System.Windows.Forms.Panel()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.Panel63 = New System.Windows.Forms.Panel()
    Me.labelTotalZonaMenosRetardo = New System.Windows.Forms.Label()
    Me.lblZonaMenosRetardo = New System.Windows.Forms.Label()
    Me.PictureBox16 = New System.Windows.Forms.PictureBox()
    Me.Panel64 = New System.Windows.Forms.Panel()
    Me.Label28 = New System.Windows.Forms.Label()
    Me.Panel66 = New System.Windows.Forms.Panel()
    Me.lblZonaEntregaTotal = New System.Windows.Forms.Label()
    Me.PictureBox17 = New System.Windows.Forms.PictureBox()
    Me.Panel67 = New System.Windows.Forms.Panel()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.SSTab = New System.Windows.Forms.TabControl()
    Me.DgvZonasIdZona = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasZona = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasTotalFacturas = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasEntregada = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasPendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasEntregadaTiempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasEntregadasConRetraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvZonasPendienteRetraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesIdSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesTotalFacturas = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesEntregada = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesPendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesEnregadasTiempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesEntregadasConRetraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSucursalesPendientesConRetraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvDetalleSucMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvDetalleSucEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvDetalleSucFechaEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvDetalleSucFechaLlegada = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvDetalleSucEntregada = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.DgvDetalleSucPendiente = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.DgvDetalleSucEntregadaTiempo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.DgvDetalleSucRetraso = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.DgvDetalleSucPendienteConRetraso = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.PanelOpciones.SuspendLayout()
    Me.PanelTabVendedores.SuspendLayout()
    Me.PanelBtnSucursal.SuspendLayout()
    Me.PanelBtnZonas.SuspendLayout()
    Me.FrameAcciones.SuspendLayout()
    Me.gbFechas.SuspendLayout()
    Me.TabHistoricoSucursales.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer5.Panel1.SuspendLayout()
    Me.SplitContainer5.Panel2.SuspendLayout()
    Me.SplitContainer5.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.TableLayoutPanel3.SuspendLayout()
    CType(Me.dgvvendedorest, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgvHistoricoSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelChart.SuspendLayout()
    Me.Panel19.SuspendLayout()
    Me.Panel11.SuspendLayout()
    CType(Me.GraficaHistoricoSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel10.SuspendLayout()
    Me.TableLayoutPanel8.SuspendLayout()
    Me.Panel15.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel16.SuspendLayout()
    Me.Panel13.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel14.SuspendLayout()
    Me.PanelTotalLitrosVendedor.SuspendLayout()
    CType(Me.PbInfoCombustible, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel12.SuspendLayout()
    Me.TabSucursales.SuspendLayout()
    Me.Panel25.SuspendLayout()
    CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer2.Panel1.SuspendLayout()
    Me.SplitContainer2.Panel2.SuspendLayout()
    Me.SplitContainer2.SuspendLayout()
    Me.Panel26.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    CType(Me.dgvSucursalest, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgvSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel27.SuspendLayout()
    Me.Panel28.SuspendLayout()
    CType(Me.GraficaSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel29.SuspendLayout()
    Me.TableLayoutPanel7.SuspendLayout()
    Me.Panel30.SuspendLayout()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel31.SuspendLayout()
    Me.Panel32.SuspendLayout()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel33.SuspendLayout()
    Me.Panel34.SuspendLayout()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel35.SuspendLayout()
    Me.TabZonas.SuspendLayout()
    Me.Panel41.SuspendLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.Panel48.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    CType(Me.dgvZonasT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgvZonas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel50.SuspendLayout()
    Me.Panel51.SuspendLayout()
    CType(Me.GraficaZonas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel58.SuspendLayout()
    Me.TableLayoutPanel6.SuspendLayout()
    Me.Panel60.SuspendLayout()
    CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel61.SuspendLayout()
    Me.Panel63.SuspendLayout()
    CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel64.SuspendLayout()
    Me.Panel66.SuspendLayout()
    CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel67.SuspendLayout()
    Me.SSTab.SuspendLayout()
    Me.SuspendLayout()
    '
    'PanelOpciones
    '
    Me.PanelOpciones.BackColor = System.Drawing.Color.White
    Me.PanelOpciones.Controls.Add(Me.PanelTabVendedores)
    Me.PanelOpciones.Controls.Add(Me.PanelBtnSucursal)
    Me.PanelOpciones.Controls.Add(Me.PanelBtnZonas)
    Me.PanelOpciones.Dock = System.Windows.Forms.DockStyle.Top
    Me.PanelOpciones.Location = New System.Drawing.Point(0, 0)
    Me.PanelOpciones.Name = "PanelOpciones"
    Me.PanelOpciones.Size = New System.Drawing.Size(1753, 115)
    Me.PanelOpciones.TabIndex = 21
    '
    'PanelTabVendedores
    '
    Me.PanelTabVendedores.Controls.Add(Me.btnTabVendedores)
    Me.PanelTabVendedores.Controls.Add(Me.PanelSelectedHistorico)
    Me.PanelTabVendedores.Cursor = System.Windows.Forms.Cursors.Default
    Me.PanelTabVendedores.Dock = System.Windows.Forms.DockStyle.Left
    Me.PanelTabVendedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PanelTabVendedores.Location = New System.Drawing.Point(480, 0)
    Me.PanelTabVendedores.Name = "PanelTabVendedores"
    Me.PanelTabVendedores.Size = New System.Drawing.Size(240, 115)
    Me.PanelTabVendedores.TabIndex = 46
    '
    'btnTabVendedores
    '
    Me.btnTabVendedores.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnTabVendedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
    Me.btnTabVendedores.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTabVendedores.Location = New System.Drawing.Point(0, 0)
    Me.btnTabVendedores.Name = "btnTabVendedores"
    Me.btnTabVendedores.Size = New System.Drawing.Size(240, 103)
    Me.btnTabVendedores.TabIndex = 32
    Me.btnTabVendedores.Text = "Detalle por sucursal"
    Me.btnTabVendedores.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PanelSelectedHistorico
    '
    Me.PanelSelectedHistorico.BackColor = System.Drawing.Color.Transparent
    Me.PanelSelectedHistorico.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelSelectedHistorico.Location = New System.Drawing.Point(0, 103)
    Me.PanelSelectedHistorico.Name = "PanelSelectedHistorico"
    Me.PanelSelectedHistorico.Size = New System.Drawing.Size(240, 12)
    Me.PanelSelectedHistorico.TabIndex = 31
    '
    'PanelBtnSucursal
    '
    Me.PanelBtnSucursal.Controls.Add(Me.btnTabSucursales)
    Me.PanelBtnSucursal.Controls.Add(Me.PanelSelectedSucursales)
    Me.PanelBtnSucursal.Cursor = System.Windows.Forms.Cursors.Hand
    Me.PanelBtnSucursal.Dock = System.Windows.Forms.DockStyle.Left
    Me.PanelBtnSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PanelBtnSucursal.Location = New System.Drawing.Point(240, 0)
    Me.PanelBtnSucursal.Name = "PanelBtnSucursal"
    Me.PanelBtnSucursal.Size = New System.Drawing.Size(240, 115)
    Me.PanelBtnSucursal.TabIndex = 45
    '
    'btnTabSucursales
    '
    Me.btnTabSucursales.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnTabSucursales.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
    Me.btnTabSucursales.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTabSucursales.Location = New System.Drawing.Point(0, 0)
    Me.btnTabSucursales.Name = "btnTabSucursales"
    Me.btnTabSucursales.Size = New System.Drawing.Size(240, 103)
    Me.btnTabSucursales.TabIndex = 33
    Me.btnTabSucursales.Text = "Sucursales"
    Me.btnTabSucursales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PanelSelectedSucursales
    '
    Me.PanelSelectedSucursales.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelSelectedSucursales.Location = New System.Drawing.Point(0, 103)
    Me.PanelSelectedSucursales.Name = "PanelSelectedSucursales"
    Me.PanelSelectedSucursales.Size = New System.Drawing.Size(240, 12)
    Me.PanelSelectedSucursales.TabIndex = 31
    '
    'PanelBtnZonas
    '
    Me.PanelBtnZonas.Controls.Add(Me.btnTabZonas)
    Me.PanelBtnZonas.Controls.Add(Me.PanelSelectedZonas)
    Me.PanelBtnZonas.Cursor = System.Windows.Forms.Cursors.Default
    Me.PanelBtnZonas.Dock = System.Windows.Forms.DockStyle.Left
    Me.PanelBtnZonas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PanelBtnZonas.Location = New System.Drawing.Point(0, 0)
    Me.PanelBtnZonas.Name = "PanelBtnZonas"
    Me.PanelBtnZonas.Size = New System.Drawing.Size(240, 115)
    Me.PanelBtnZonas.TabIndex = 40
    '
    'btnTabZonas
    '
    Me.btnTabZonas.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnTabZonas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
    Me.btnTabZonas.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTabZonas.Location = New System.Drawing.Point(0, 0)
    Me.btnTabZonas.Name = "btnTabZonas"
    Me.btnTabZonas.Size = New System.Drawing.Size(240, 103)
    Me.btnTabZonas.TabIndex = 1
    Me.btnTabZonas.Text = "Zonas"
    Me.btnTabZonas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PanelSelectedZonas
    '
    Me.PanelSelectedZonas.BackColor = System.Drawing.Color.MidnightBlue
    Me.PanelSelectedZonas.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelSelectedZonas.Location = New System.Drawing.Point(0, 103)
    Me.PanelSelectedZonas.Name = "PanelSelectedZonas"
    Me.PanelSelectedZonas.Size = New System.Drawing.Size(240, 12)
    Me.PanelSelectedZonas.TabIndex = 31
    '
    'FrameAcciones
    '
    Me.FrameAcciones.Controls.Add(Me.ChkGrafica)
    Me.FrameAcciones.Controls.Add(Me.btnBuscar)
    Me.FrameAcciones.Controls.Add(Me.ChkGrid)
    Me.FrameAcciones.Controls.Add(Me.ChkRegiones)
    Me.FrameAcciones.Controls.Add(Me.labelRegion)
    Me.FrameAcciones.Controls.Add(Me.lbRegion)
    Me.FrameAcciones.Controls.Add(Me.ChkSucursales)
    Me.FrameAcciones.Controls.Add(Me.la2)
    Me.FrameAcciones.Controls.Add(Me.lbSucursal)
    Me.FrameAcciones.Controls.Add(Me.ChkZonas)
    Me.FrameAcciones.Controls.Add(Me.la1)
    Me.FrameAcciones.Controls.Add(Me.lbZona)
    Me.FrameAcciones.Controls.Add(Me.gbFechas)
    Me.FrameAcciones.Controls.Add(Me.btnAnterior)
    Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FrameAcciones.Location = New System.Drawing.Point(0, 692)
    Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.FrameAcciones.Name = "FrameAcciones"
    Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.FrameAcciones.Size = New System.Drawing.Size(1753, 195)
    Me.FrameAcciones.TabIndex = 22
    Me.FrameAcciones.TabStop = False
    '
    'ChkGrafica
    '
    Me.ChkGrafica.AutoSize = True
    Me.ChkGrafica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkGrafica.Location = New System.Drawing.Point(508, 151)
    Me.ChkGrafica.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ChkGrafica.Name = "ChkGrafica"
    Me.ChkGrafica.Size = New System.Drawing.Size(173, 26)
    Me.ChkGrafica.TabIndex = 645
    Me.ChkGrafica.Text = "Ocultar Grafica"
    Me.ChkGrafica.UseVisualStyleBackColor = True
    '
    'btnBuscar
    '
    Me.btnBuscar.BackColor = System.Drawing.Color.White
    Me.btnBuscar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
    Me.btnBuscar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBuscar.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
    Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnBuscar.Location = New System.Drawing.Point(602, 29)
    Me.btnBuscar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnBuscar.Name = "btnBuscar"
    Me.btnBuscar.Size = New System.Drawing.Size(111, 91)
    Me.btnBuscar.TabIndex = 573
    Me.btnBuscar.Text = "Consultar"
    Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnBuscar.UseVisualStyleBackColor = False
    '
    'ChkGrid
    '
    Me.ChkGrid.AutoSize = True
    Me.ChkGrid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ChkGrid.Location = New System.Drawing.Point(508, 122)
    Me.ChkGrid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ChkGrid.Name = "ChkGrid"
    Me.ChkGrid.Size = New System.Drawing.Size(157, 26)
    Me.ChkGrid.TabIndex = 644
    Me.ChkGrid.Text = "Ocultar Tabla"
    Me.ChkGrid.UseVisualStyleBackColor = True
    '
    'ChkRegiones
    '
    Me.ChkRegiones.AutoSize = True
    Me.ChkRegiones.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
    Me.ChkRegiones.Location = New System.Drawing.Point(10, 18)
    Me.ChkRegiones.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.ChkRegiones.Name = "ChkRegiones"
    Me.ChkRegiones.Size = New System.Drawing.Size(22, 21)
    Me.ChkRegiones.TabIndex = 641
    Me.ChkRegiones.UseVisualStyleBackColor = True
    '
    'labelRegion
    '
    Me.labelRegion.AutoSize = True
    Me.labelRegion.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.labelRegion.Location = New System.Drawing.Point(32, 15)
    Me.labelRegion.Name = "labelRegion"
    Me.labelRegion.Size = New System.Drawing.Size(81, 24)
    Me.labelRegion.TabIndex = 640
    Me.labelRegion.Text = "Region"
    '
    'lbRegion
    '
    Me.lbRegion.FormattingEnabled = True
    Me.lbRegion.ItemHeight = 20
    Me.lbRegion.Location = New System.Drawing.Point(10, 43)
    Me.lbRegion.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.lbRegion.Name = "lbRegion"
    Me.lbRegion.ScrollAlwaysVisible = True
    Me.lbRegion.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lbRegion.Size = New System.Drawing.Size(140, 144)
    Me.lbRegion.TabIndex = 639
    '
    'ChkSucursales
    '
    Me.ChkSucursales.AutoSize = True
    Me.ChkSucursales.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
    Me.ChkSucursales.Location = New System.Drawing.Point(320, 18)
    Me.ChkSucursales.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.ChkSucursales.Name = "ChkSucursales"
    Me.ChkSucursales.Size = New System.Drawing.Size(22, 21)
    Me.ChkSucursales.TabIndex = 638
    Me.ChkSucursales.UseVisualStyleBackColor = True
    '
    'la2
    '
    Me.la2.AutoSize = True
    Me.la2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.la2.Location = New System.Drawing.Point(339, 15)
    Me.la2.Name = "la2"
    Me.la2.Size = New System.Drawing.Size(97, 24)
    Me.la2.TabIndex = 637
    Me.la2.Text = "Sucursal"
    '
    'lbSucursal
    '
    Me.lbSucursal.FormattingEnabled = True
    Me.lbSucursal.ItemHeight = 20
    Me.lbSucursal.Location = New System.Drawing.Point(315, 42)
    Me.lbSucursal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.lbSucursal.Name = "lbSucursal"
    Me.lbSucursal.ScrollAlwaysVisible = True
    Me.lbSucursal.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lbSucursal.Size = New System.Drawing.Size(140, 144)
    Me.lbSucursal.TabIndex = 636
    '
    'ChkZonas
    '
    Me.ChkZonas.AutoSize = True
    Me.ChkZonas.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
    Me.ChkZonas.Location = New System.Drawing.Point(160, 18)
    Me.ChkZonas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.ChkZonas.Name = "ChkZonas"
    Me.ChkZonas.Size = New System.Drawing.Size(22, 21)
    Me.ChkZonas.TabIndex = 632
    Me.ChkZonas.UseVisualStyleBackColor = True
    '
    'la1
    '
    Me.la1.AutoSize = True
    Me.la1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.la1.Location = New System.Drawing.Point(180, 15)
    Me.la1.Name = "la1"
    Me.la1.Size = New System.Drawing.Size(59, 24)
    Me.la1.TabIndex = 631
    Me.la1.Text = "Zona"
    '
    'lbZona
    '
    Me.lbZona.FormattingEnabled = True
    Me.lbZona.ItemHeight = 20
    Me.lbZona.Location = New System.Drawing.Point(156, 42)
    Me.lbZona.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.lbZona.Name = "lbZona"
    Me.lbZona.ScrollAlwaysVisible = True
    Me.lbZona.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lbZona.Size = New System.Drawing.Size(140, 144)
    Me.lbZona.TabIndex = 630
    '
    'gbFechas
    '
    Me.gbFechas.Controls.Add(Me.dtFechaFin)
    Me.gbFechas.Controls.Add(Me.dtFechaInicio)
    Me.gbFechas.Controls.Add(Me.Label3)
    Me.gbFechas.Controls.Add(Me.Label2)
    Me.gbFechas.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gbFechas.Location = New System.Drawing.Point(741, 105)
    Me.gbFechas.Name = "gbFechas"
    Me.gbFechas.Size = New System.Drawing.Size(549, 72)
    Me.gbFechas.TabIndex = 627
    Me.gbFechas.TabStop = False
    Me.gbFechas.Text = "Fechas"
    '
    'dtFechaFin
    '
    Me.dtFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtFechaFin.Location = New System.Drawing.Point(350, 26)
    Me.dtFechaFin.Name = "dtFechaFin"
    Me.dtFechaFin.Size = New System.Drawing.Size(187, 32)
    Me.dtFechaFin.TabIndex = 3
    '
    'dtFechaInicio
    '
    Me.dtFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtFechaInicio.Location = New System.Drawing.Point(90, 28)
    Me.dtFechaInicio.Name = "dtFechaInicio"
    Me.dtFechaInicio.Size = New System.Drawing.Size(187, 32)
    Me.dtFechaInicio.TabIndex = 2
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(303, 35)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(41, 24)
    Me.Label3.TabIndex = 1
    Me.Label3.Text = "Fin"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(16, 37)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(68, 24)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Inicio"
    '
    'btnAnterior
    '
    Me.btnAnterior.BackColor = System.Drawing.Color.White
    Me.btnAnterior.FlatAppearance.BorderColor = System.Drawing.Color.Silver
    Me.btnAnterior.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnAnterior.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnAnterior.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnAnterior.Image = CType(resources.GetObject("btnAnterior.Image"), System.Drawing.Image)
    Me.btnAnterior.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnAnterior.Location = New System.Drawing.Point(502, 29)
    Me.btnAnterior.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnAnterior.Name = "btnAnterior"
    Me.btnAnterior.Size = New System.Drawing.Size(94, 91)
    Me.btnAnterior.TabIndex = 584
    Me.btnAnterior.Text = "Anterior"
    Me.btnAnterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnAnterior.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnAnterior.UseVisualStyleBackColor = False
    '
    'TabHistoricoSucursales
    '
    Me.TabHistoricoSucursales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.TabHistoricoSucursales.Controls.Add(Me.Panel1)
    Me.TabHistoricoSucursales.Location = New System.Drawing.Point(4, 29)
    Me.TabHistoricoSucursales.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TabHistoricoSucursales.Name = "TabHistoricoSucursales"
    Me.TabHistoricoSucursales.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TabHistoricoSucursales.Size = New System.Drawing.Size(1745, 544)
    Me.TabHistoricoSucursales.TabIndex = 0
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.SplitContainer5)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(4, 5)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(1737, 534)
    Me.Panel1.TabIndex = 0
    '
    'SplitContainer5
    '
    Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.SplitContainer5.Name = "SplitContainer5"
    '
    'SplitContainer5.Panel1
    '
    Me.SplitContainer5.Panel1.Controls.Add(Me.Panel2)
    '
    'SplitContainer5.Panel2
    '
    Me.SplitContainer5.Panel2.Controls.Add(Me.PanelChart)
    Me.SplitContainer5.Size = New System.Drawing.Size(1737, 534)
    Me.SplitContainer5.SplitterDistance = 569
    Me.SplitContainer5.SplitterWidth = 6
    Me.SplitContainer5.TabIndex = 2
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.TableLayoutPanel3)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(0, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(569, 534)
    Me.Panel2.TabIndex = 1
    '
    'TableLayoutPanel3
    '
    Me.TableLayoutPanel3.ColumnCount = 1
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel3.Controls.Add(Me.dgvvendedorest, 0, 1)
    Me.TableLayoutPanel3.Controls.Add(Me.dgvHistoricoSucursal, 0, 0)
    Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
    Me.TableLayoutPanel3.RowCount = 2
    Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
    Me.TableLayoutPanel3.Size = New System.Drawing.Size(569, 534)
    Me.TableLayoutPanel3.TabIndex = 2
    '
    'dgvvendedorest
    '
    Me.dgvvendedorest.AllowUserToAddRows = False
    Me.dgvvendedorest.AllowUserToDeleteRows = False
    Me.dgvvendedorest.AllowUserToResizeColumns = False
    Me.dgvvendedorest.AllowUserToResizeRows = False
    Me.dgvvendedorest.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvvendedorest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvvendedorest.ColumnHeadersVisible = False
    Me.dgvvendedorest.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
    Me.dgvvendedorest.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvvendedorest.Location = New System.Drawing.Point(3, 468)
    Me.dgvvendedorest.Name = "dgvvendedorest"
    Me.dgvvendedorest.ReadOnly = True
    Me.dgvvendedorest.RowHeadersVisible = False
    Me.dgvvendedorest.RowHeadersWidth = 51
    Me.dgvvendedorest.RowTemplate.Height = 24
    Me.dgvvendedorest.Size = New System.Drawing.Size(563, 63)
    Me.dgvvendedorest.TabIndex = 2
    '
    'DataGridViewTextBoxColumn17
    '
    Me.DataGridViewTextBoxColumn17.HeaderText = "id_vendedor"
    Me.DataGridViewTextBoxColumn17.MinimumWidth = 75
    Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
    Me.DataGridViewTextBoxColumn17.ReadOnly = True
    Me.DataGridViewTextBoxColumn17.Visible = False
    Me.DataGridViewTextBoxColumn17.Width = 125
    '
    'DataGridViewTextBoxColumn18
    '
    Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.DataGridViewTextBoxColumn18.HeaderText = "Vendedor"
    Me.DataGridViewTextBoxColumn18.MinimumWidth = 75
    Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
    Me.DataGridViewTextBoxColumn18.ReadOnly = True
    '
    'DataGridViewTextBoxColumn19
    '
    Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    DataGridViewCellStyle19.Format = "N2"
    Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle19
    Me.DataGridViewTextBoxColumn19.HeaderText = "Litros         "
    Me.DataGridViewTextBoxColumn19.MinimumWidth = 60
    Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
    Me.DataGridViewTextBoxColumn19.ReadOnly = True
    Me.DataGridViewTextBoxColumn19.Width = 60
    '
    'DataGridViewTextBoxColumn20
    '
    DataGridViewCellStyle20.Format = "C2"
    Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle20
    Me.DataGridViewTextBoxColumn20.HeaderText = "Importe Venta sin Iva"
    Me.DataGridViewTextBoxColumn20.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
    Me.DataGridViewTextBoxColumn20.ReadOnly = True
    Me.DataGridViewTextBoxColumn20.Width = 125
    '
    'DataGridViewTextBoxColumn21
    '
    DataGridViewCellStyle21.Format = "C2"
    Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle21
    Me.DataGridViewTextBoxColumn21.HeaderText = "Importe Venta con Iva"
    Me.DataGridViewTextBoxColumn21.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
    Me.DataGridViewTextBoxColumn21.ReadOnly = True
    Me.DataGridViewTextBoxColumn21.Width = 125
    '
    'dgvHistoricoSucursal
    '
    Me.dgvHistoricoSucursal.AllowUserToAddRows = False
    Me.dgvHistoricoSucursal.AllowUserToDeleteRows = False
    Me.dgvHistoricoSucursal.AllowUserToResizeColumns = False
    Me.dgvHistoricoSucursal.AllowUserToResizeRows = False
    Me.dgvHistoricoSucursal.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvHistoricoSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvHistoricoSucursal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvDetalleSucMovimiento, Me.DgvDetalleSucEstado, Me.DgvDetalleSucFechaEntrega, Me.DgvDetalleSucFechaLlegada, Me.DgvDetalleSucEntregada, Me.DgvDetalleSucPendiente, Me.DgvDetalleSucEntregadaTiempo, Me.DgvDetalleSucRetraso, Me.DgvDetalleSucPendienteConRetraso})
    Me.dgvHistoricoSucursal.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvHistoricoSucursal.Location = New System.Drawing.Point(3, 3)
    Me.dgvHistoricoSucursal.Name = "dgvHistoricoSucursal"
    Me.dgvHistoricoSucursal.ReadOnly = True
    Me.dgvHistoricoSucursal.RowHeadersVisible = False
    Me.dgvHistoricoSucursal.RowHeadersWidth = 51
    Me.dgvHistoricoSucursal.RowTemplate.Height = 24
    Me.dgvHistoricoSucursal.Size = New System.Drawing.Size(563, 459)
    Me.dgvHistoricoSucursal.TabIndex = 1
    '
    'PanelChart
    '
    Me.PanelChart.Controls.Add(Me.Panel19)
    Me.PanelChart.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelChart.Location = New System.Drawing.Point(0, 0)
    Me.PanelChart.Name = "PanelChart"
    Me.PanelChart.Size = New System.Drawing.Size(1162, 534)
    Me.PanelChart.TabIndex = 0
    '
    'Panel19
    '
    Me.Panel19.Controls.Add(Me.Panel11)
    Me.Panel19.Controls.Add(Me.Panel10)
    Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel19.Location = New System.Drawing.Point(0, 0)
    Me.Panel19.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.Panel19.Name = "Panel19"
    Me.Panel19.Size = New System.Drawing.Size(1162, 534)
    Me.Panel19.TabIndex = 1
    '
    'Panel11
    '
    Me.Panel11.Controls.Add(Me.GraficaHistoricoSucursal)
    Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel11.Location = New System.Drawing.Point(0, 168)
    Me.Panel11.Name = "Panel11"
    Me.Panel11.Size = New System.Drawing.Size(1162, 366)
    Me.Panel11.TabIndex = 2
    '
    'GraficaHistoricoSucursal
    '
    ChartArea1.AxisX.Interval = 1.0R
    ChartArea1.AxisX.IsLabelAutoFit = False
    ChartArea1.AxisX.LabelStyle.Angle = -60
    ChartArea1.AxisX.MajorGrid.Enabled = False
    ChartArea1.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated90
    ChartArea1.Name = "ChartArea1"
    Me.GraficaHistoricoSucursal.ChartAreas.Add(ChartArea1)
    Me.GraficaHistoricoSucursal.Dock = System.Windows.Forms.DockStyle.Fill
    Legend1.Name = "Legend1"
    Me.GraficaHistoricoSucursal.Legends.Add(Legend1)
    Me.GraficaHistoricoSucursal.Location = New System.Drawing.Point(0, 0)
    Me.GraficaHistoricoSucursal.Name = "GraficaHistoricoSucursal"
    Series1.ChartArea = "ChartArea1"
    Series1.LabelAngle = 45
    Series1.Legend = "Legend1"
    Series1.Name = "Vendedor"
    Series2.ChartArea = "ChartArea1"
    Series2.Legend = "Legend1"
    Series2.Name = "Precio"
    Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
    Me.GraficaHistoricoSucursal.Series.Add(Series1)
    Me.GraficaHistoricoSucursal.Series.Add(Series2)
    Me.GraficaHistoricoSucursal.Size = New System.Drawing.Size(1162, 366)
    Me.GraficaHistoricoSucursal.TabIndex = 0
    Me.GraficaHistoricoSucursal.Text = "Litros Por Vendedor"
    '
    'Panel10
    '
    Me.Panel10.Controls.Add(Me.TableLayoutPanel8)
    Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel10.Location = New System.Drawing.Point(0, 0)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Size = New System.Drawing.Size(1162, 168)
    Me.Panel10.TabIndex = 1
    '
    'TableLayoutPanel8
    '
    Me.TableLayoutPanel8.ColumnCount = 3
    Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel8.Controls.Add(Me.Panel15, 0, 0)
    Me.TableLayoutPanel8.Controls.Add(Me.Panel13, 0, 0)
    Me.TableLayoutPanel8.Controls.Add(Me.PanelTotalLitrosVendedor, 0, 0)
    Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
    Me.TableLayoutPanel8.RowCount = 1
    Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel8.Size = New System.Drawing.Size(1162, 168)
    Me.TableLayoutPanel8.TabIndex = 0
    '
    'Panel15
    '
    Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(100, Byte), Integer))
    Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel15.Controls.Add(Me.lblEntregadasRetardo)
    Me.Panel15.Controls.Add(Me.PictureBox2)
    Me.Panel15.Controls.Add(Me.Panel16)
    Me.Panel15.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel15.Location = New System.Drawing.Point(777, 3)
    Me.Panel15.Name = "Panel15"
    Me.Panel15.Size = New System.Drawing.Size(382, 162)
    Me.Panel15.TabIndex = 10
    '
    'lblEntregadasRetardo
    '
    Me.lblEntregadasRetardo.AutoSize = True
    Me.lblEntregadasRetardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblEntregadasRetardo.ForeColor = System.Drawing.Color.White
    Me.lblEntregadasRetardo.Location = New System.Drawing.Point(76, 62)
    Me.lblEntregadasRetardo.Name = "lblEntregadasRetardo"
    Me.lblEntregadasRetardo.Size = New System.Drawing.Size(72, 39)
    Me.lblEntregadasRetardo.TabIndex = 6
    Me.lblEntregadasRetardo.Text = "0 Lts"
    Me.lblEntregadasRetardo.UseCompatibleTextRendering = True
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(4, 62)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox2.TabIndex = 3
    Me.PictureBox2.TabStop = False
    '
    'Panel16
    '
    Me.Panel16.Controls.Add(Me.Label7)
    Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel16.Location = New System.Drawing.Point(0, 0)
    Me.Panel16.Name = "Panel16"
    Me.Panel16.Size = New System.Drawing.Size(380, 51)
    Me.Panel16.TabIndex = 2
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(66, Byte), Integer))
    Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.White
    Me.Label7.Location = New System.Drawing.Point(0, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(380, 51)
    Me.Label7.TabIndex = 1
    Me.Label7.Text = "Entregadas con retardo"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel13
    '
    Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(157, Byte), Integer))
    Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel13.Controls.Add(Me.lblEntregadasTiempo)
    Me.Panel13.Controls.Add(Me.PictureBox1)
    Me.Panel13.Controls.Add(Me.Panel14)
    Me.Panel13.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel13.Location = New System.Drawing.Point(390, 3)
    Me.Panel13.Name = "Panel13"
    Me.Panel13.Size = New System.Drawing.Size(381, 162)
    Me.Panel13.TabIndex = 9
    '
    'lblEntregadasTiempo
    '
    Me.lblEntregadasTiempo.AutoSize = True
    Me.lblEntregadasTiempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblEntregadasTiempo.ForeColor = System.Drawing.Color.White
    Me.lblEntregadasTiempo.Location = New System.Drawing.Point(76, 62)
    Me.lblEntregadasTiempo.Name = "lblEntregadasTiempo"
    Me.lblEntregadasTiempo.Size = New System.Drawing.Size(72, 39)
    Me.lblEntregadasTiempo.TabIndex = 4
    Me.lblEntregadasTiempo.Text = "0 Lts"
    Me.lblEntregadasTiempo.UseCompatibleTextRendering = True
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(3, 62)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 3
    Me.PictureBox1.TabStop = False
    '
    'Panel14
    '
    Me.Panel14.Controls.Add(Me.Label5)
    Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel14.Location = New System.Drawing.Point(0, 0)
    Me.Panel14.Name = "Panel14"
    Me.Panel14.Size = New System.Drawing.Size(379, 52)
    Me.Panel14.TabIndex = 2
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(103, Byte), Integer))
    Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.White
    Me.Label5.Location = New System.Drawing.Point(0, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(379, 52)
    Me.Label5.TabIndex = 1
    Me.Label5.Text = "Entregadas a tiempo"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PanelTotalLitrosVendedor
    '
    Me.PanelTotalLitrosVendedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.PanelTotalLitrosVendedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PanelTotalLitrosVendedor.Controls.Add(Me.lblDetalleEntregasSucursal)
    Me.PanelTotalLitrosVendedor.Controls.Add(Me.PbInfoCombustible)
    Me.PanelTotalLitrosVendedor.Controls.Add(Me.Panel12)
    Me.PanelTotalLitrosVendedor.Cursor = System.Windows.Forms.Cursors.Default
    Me.PanelTotalLitrosVendedor.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelTotalLitrosVendedor.Location = New System.Drawing.Point(3, 3)
    Me.PanelTotalLitrosVendedor.Name = "PanelTotalLitrosVendedor"
    Me.PanelTotalLitrosVendedor.Size = New System.Drawing.Size(381, 162)
    Me.PanelTotalLitrosVendedor.TabIndex = 8
    '
    'lblDetalleEntregasSucursal
    '
    Me.lblDetalleEntregasSucursal.AutoSize = True
    Me.lblDetalleEntregasSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDetalleEntregasSucursal.ForeColor = System.Drawing.Color.White
    Me.lblDetalleEntregasSucursal.Location = New System.Drawing.Point(78, 52)
    Me.lblDetalleEntregasSucursal.Name = "lblDetalleEntregasSucursal"
    Me.lblDetalleEntregasSucursal.Size = New System.Drawing.Size(75, 32)
    Me.lblDetalleEntregasSucursal.TabIndex = 5
    Me.lblDetalleEntregasSucursal.Text = "0 Lts"
    '
    'PbInfoCombustible
    '
    Me.PbInfoCombustible.Image = CType(resources.GetObject("PbInfoCombustible.Image"), System.Drawing.Image)
    Me.PbInfoCombustible.Location = New System.Drawing.Point(3, 60)
    Me.PbInfoCombustible.Name = "PbInfoCombustible"
    Me.PbInfoCombustible.Size = New System.Drawing.Size(66, 68)
    Me.PbInfoCombustible.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PbInfoCombustible.TabIndex = 3
    Me.PbInfoCombustible.TabStop = False
    '
    'Panel12
    '
    Me.Panel12.Controls.Add(Me.lblTituloInfoCombustible)
    Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel12.Location = New System.Drawing.Point(0, 0)
    Me.Panel12.Name = "Panel12"
    Me.Panel12.Size = New System.Drawing.Size(379, 52)
    Me.Panel12.TabIndex = 2
    '
    'lblTituloInfoCombustible
    '
    Me.lblTituloInfoCombustible.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(160, Byte), Integer))
    Me.lblTituloInfoCombustible.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblTituloInfoCombustible.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTituloInfoCombustible.ForeColor = System.Drawing.Color.White
    Me.lblTituloInfoCombustible.Location = New System.Drawing.Point(0, 0)
    Me.lblTituloInfoCombustible.Name = "lblTituloInfoCombustible"
    Me.lblTituloInfoCombustible.Size = New System.Drawing.Size(379, 52)
    Me.lblTituloInfoCombustible.TabIndex = 1
    Me.lblTituloInfoCombustible.Text = "Total Facturas reparto"
    Me.lblTituloInfoCombustible.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'TabSucursales
    '
    Me.TabSucursales.Controls.Add(Me.Panel25)
    Me.TabSucursales.Location = New System.Drawing.Point(4, 29)
    Me.TabSucursales.Name = "TabSucursales"
    Me.TabSucursales.Padding = New System.Windows.Forms.Padding(3)
    Me.TabSucursales.Size = New System.Drawing.Size(1745, 544)
    Me.TabSucursales.TabIndex = 5
    Me.TabSucursales.UseVisualStyleBackColor = True
    '
    'Panel25
    '
    Me.Panel25.Controls.Add(Me.SplitContainer2)
    Me.Panel25.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel25.Location = New System.Drawing.Point(3, 3)
    Me.Panel25.Name = "Panel25"
    Me.Panel25.Size = New System.Drawing.Size(1739, 538)
    Me.Panel25.TabIndex = 1
    '
    'SplitContainer2
    '
    Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.SplitContainer2.Name = "SplitContainer2"
    '
    'SplitContainer2.Panel1
    '
    Me.SplitContainer2.Panel1.Controls.Add(Me.Panel26)
    '
    'SplitContainer2.Panel2
    '
    Me.SplitContainer2.Panel2.Controls.Add(Me.Panel27)
    Me.SplitContainer2.Size = New System.Drawing.Size(1739, 538)
    Me.SplitContainer2.SplitterDistance = 571
    Me.SplitContainer2.SplitterWidth = 6
    Me.SplitContainer2.TabIndex = 2
    '
    'Panel26
    '
    Me.Panel26.Controls.Add(Me.TableLayoutPanel2)
    Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel26.Location = New System.Drawing.Point(0, 0)
    Me.Panel26.Name = "Panel26"
    Me.Panel26.Size = New System.Drawing.Size(571, 538)
    Me.Panel26.TabIndex = 1
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 1
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.Controls.Add(Me.dgvSucursalest, 0, 1)
    Me.TableLayoutPanel2.Controls.Add(Me.dgvSucursales, 0, 0)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 2
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(571, 538)
    Me.TableLayoutPanel2.TabIndex = 2
    '
    'dgvSucursalest
    '
    Me.dgvSucursalest.AllowUserToAddRows = False
    Me.dgvSucursalest.AllowUserToDeleteRows = False
    Me.dgvSucursalest.AllowUserToResizeColumns = False
    Me.dgvSucursalest.AllowUserToResizeRows = False
    Me.dgvSucursalest.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvSucursalest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvSucursalest.ColumnHeadersVisible = False
    Me.dgvSucursalest.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
    Me.dgvSucursalest.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvSucursalest.Location = New System.Drawing.Point(3, 472)
    Me.dgvSucursalest.Name = "dgvSucursalest"
    Me.dgvSucursalest.ReadOnly = True
    Me.dgvSucursalest.RowHeadersVisible = False
    Me.dgvSucursalest.RowHeadersWidth = 51
    Me.dgvSucursalest.RowTemplate.Height = 24
    Me.dgvSucursalest.Size = New System.Drawing.Size(565, 63)
    Me.dgvSucursalest.TabIndex = 2
    '
    'DataGridViewTextBoxColumn11
    '
    Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.DataGridViewTextBoxColumn11.HeaderText = "Sucursal"
    Me.DataGridViewTextBoxColumn11.MinimumWidth = 70
    Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
    Me.DataGridViewTextBoxColumn11.ReadOnly = True
    '
    'DataGridViewTextBoxColumn12
    '
    Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    DataGridViewCellStyle7.Format = "N2"
    Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle7
    Me.DataGridViewTextBoxColumn12.HeaderText = "Litros         "
    Me.DataGridViewTextBoxColumn12.MinimumWidth = 60
    Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
    Me.DataGridViewTextBoxColumn12.ReadOnly = True
    Me.DataGridViewTextBoxColumn12.Width = 60
    '
    'DataGridViewTextBoxColumn13
    '
    DataGridViewCellStyle8.Format = "C2"
    Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle8
    Me.DataGridViewTextBoxColumn13.HeaderText = "Importe Venta sin Iva"
    Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
    Me.DataGridViewTextBoxColumn13.ReadOnly = True
    Me.DataGridViewTextBoxColumn13.Width = 125
    '
    'DataGridViewTextBoxColumn14
    '
    Me.DataGridViewTextBoxColumn14.HeaderText = "Subtotal"
    Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
    Me.DataGridViewTextBoxColumn14.ReadOnly = True
    Me.DataGridViewTextBoxColumn14.Visible = False
    Me.DataGridViewTextBoxColumn14.Width = 125
    '
    'DataGridViewTextBoxColumn15
    '
    Me.DataGridViewTextBoxColumn15.HeaderText = "IVA"
    Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
    Me.DataGridViewTextBoxColumn15.ReadOnly = True
    Me.DataGridViewTextBoxColumn15.Visible = False
    Me.DataGridViewTextBoxColumn15.Width = 125
    '
    'DataGridViewTextBoxColumn16
    '
    DataGridViewCellStyle9.Format = "C2"
    Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle9
    Me.DataGridViewTextBoxColumn16.HeaderText = "Importe Venta con Iva"
    Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
    Me.DataGridViewTextBoxColumn16.ReadOnly = True
    Me.DataGridViewTextBoxColumn16.Width = 125
    '
    'dgvSucursales
    '
    Me.dgvSucursales.AllowUserToAddRows = False
    Me.dgvSucursales.AllowUserToDeleteRows = False
    Me.dgvSucursales.AllowUserToResizeColumns = False
    Me.dgvSucursales.AllowUserToResizeRows = False
    Me.dgvSucursales.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvSucursales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvSucursales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSucursalesIdSucursal, Me.DgvSucursalesTotalFacturas, Me.DgvSucursalesEntregada, Me.DgvSucursalesPendiente, Me.DgvSucursalesEnregadasTiempo, Me.DgvSucursalesEntregadasConRetraso, Me.DgvSucursalesPendientesConRetraso})
    Me.dgvSucursales.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvSucursales.Location = New System.Drawing.Point(3, 3)
    Me.dgvSucursales.Name = "dgvSucursales"
    Me.dgvSucursales.ReadOnly = True
    Me.dgvSucursales.RowHeadersVisible = False
    Me.dgvSucursales.RowHeadersWidth = 51
    Me.dgvSucursales.RowTemplate.Height = 24
    Me.dgvSucursales.Size = New System.Drawing.Size(565, 463)
    Me.dgvSucursales.TabIndex = 1
    '
    'Panel27
    '
    Me.Panel27.Controls.Add(Me.Panel28)
    Me.Panel27.Controls.Add(Me.Panel29)
    Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel27.Location = New System.Drawing.Point(0, 0)
    Me.Panel27.Name = "Panel27"
    Me.Panel27.Size = New System.Drawing.Size(1162, 538)
    Me.Panel27.TabIndex = 0
    '
    'Panel28
    '
    Me.Panel28.Controls.Add(Me.GraficaSucursal)
    Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel28.Location = New System.Drawing.Point(0, 163)
    Me.Panel28.Name = "Panel28"
    Me.Panel28.Size = New System.Drawing.Size(1162, 375)
    Me.Panel28.TabIndex = 2
    '
    'GraficaSucursal
    '
    ChartArea2.AxisX.Interval = 1.0R
    ChartArea2.AxisX.IsLabelAutoFit = False
    ChartArea2.AxisX.LabelStyle.Angle = -60
    ChartArea2.AxisX.MajorGrid.Enabled = False
    ChartArea2.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated90
    ChartArea2.Name = "ChartArea1"
    Me.GraficaSucursal.ChartAreas.Add(ChartArea2)
    Me.GraficaSucursal.Dock = System.Windows.Forms.DockStyle.Fill
    Legend2.Name = "Legend1"
    Me.GraficaSucursal.Legends.Add(Legend2)
    Me.GraficaSucursal.Location = New System.Drawing.Point(0, 0)
    Me.GraficaSucursal.Name = "GraficaSucursal"
    Series3.ChartArea = "ChartArea1"
    Series3.LabelAngle = 45
    Series3.Legend = "Legend1"
    Series3.Name = "Litros"
    Series4.ChartArea = "ChartArea1"
    Series4.Legend = "Legend1"
    Series4.Name = "Precio"
    Series4.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
    Me.GraficaSucursal.Series.Add(Series3)
    Me.GraficaSucursal.Series.Add(Series4)
    Me.GraficaSucursal.Size = New System.Drawing.Size(1162, 375)
    Me.GraficaSucursal.TabIndex = 0
    Me.GraficaSucursal.Text = "Litros Por Vendedor"
    '
    'Panel29
    '
    Me.Panel29.Controls.Add(Me.TableLayoutPanel7)
    Me.Panel29.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel29.Location = New System.Drawing.Point(0, 0)
    Me.Panel29.Name = "Panel29"
    Me.Panel29.Size = New System.Drawing.Size(1162, 163)
    Me.Panel29.TabIndex = 1
    '
    'TableLayoutPanel7
    '
    Me.TableLayoutPanel7.ColumnCount = 3
    Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel7.Controls.Add(Me.Panel30, 0, 0)
    Me.TableLayoutPanel7.Controls.Add(Me.Panel32, 0, 0)
    Me.TableLayoutPanel7.Controls.Add(Me.Panel34, 0, 0)
    Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
    Me.TableLayoutPanel7.RowCount = 1
    Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 163.0!))
    Me.TableLayoutPanel7.Size = New System.Drawing.Size(1162, 163)
    Me.TableLayoutPanel7.TabIndex = 0
    '
    'Panel30
    '
    Me.Panel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(100, Byte), Integer))
    Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel30.Controls.Add(Me.lblSucursalTotalMasRetardos)
    Me.Panel30.Controls.Add(Me.lblSucursalMasRetardos)
    Me.Panel30.Controls.Add(Me.PictureBox5)
    Me.Panel30.Controls.Add(Me.Panel31)
    Me.Panel30.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel30.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel30.Location = New System.Drawing.Point(777, 3)
    Me.Panel30.Name = "Panel30"
    Me.Panel30.Size = New System.Drawing.Size(382, 157)
    Me.Panel30.TabIndex = 18
    '
    'lblSucursalTotalMasRetardos
    '
    Me.lblSucursalTotalMasRetardos.AutoSize = True
    Me.lblSucursalTotalMasRetardos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSucursalTotalMasRetardos.ForeColor = System.Drawing.Color.White
    Me.lblSucursalTotalMasRetardos.Location = New System.Drawing.Point(76, 96)
    Me.lblSucursalTotalMasRetardos.Name = "lblSucursalTotalMasRetardos"
    Me.lblSucursalTotalMasRetardos.Size = New System.Drawing.Size(156, 39)
    Me.lblSucursalTotalMasRetardos.TabIndex = 7
    Me.lblSucursalTotalMasRetardos.Text = "0 Unidades"
    Me.lblSucursalTotalMasRetardos.UseCompatibleTextRendering = True
    '
    'lblSucursalMasRetardos
    '
    Me.lblSucursalMasRetardos.AutoSize = True
    Me.lblSucursalMasRetardos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSucursalMasRetardos.ForeColor = System.Drawing.Color.White
    Me.lblSucursalMasRetardos.Location = New System.Drawing.Point(76, 57)
    Me.lblSucursalMasRetardos.Name = "lblSucursalMasRetardos"
    Me.lblSucursalMasRetardos.Size = New System.Drawing.Size(156, 39)
    Me.lblSucursalMasRetardos.TabIndex = 6
    Me.lblSucursalMasRetardos.Text = "0 Unidades"
    Me.lblSucursalMasRetardos.UseCompatibleTextRendering = True
    '
    'PictureBox5
    '
    Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
    Me.PictureBox5.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox5.Name = "PictureBox5"
    Me.PictureBox5.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox5.TabIndex = 3
    Me.PictureBox5.TabStop = False
    '
    'Panel31
    '
    Me.Panel31.Controls.Add(Me.Label10)
    Me.Panel31.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel31.Location = New System.Drawing.Point(0, 0)
    Me.Panel31.Name = "Panel31"
    Me.Panel31.Size = New System.Drawing.Size(380, 51)
    Me.Panel31.TabIndex = 2
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(66, Byte), Integer))
    Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
    Me.Label10.ForeColor = System.Drawing.Color.White
    Me.Label10.Location = New System.Drawing.Point(0, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(380, 51)
    Me.Label10.TabIndex = 1
    Me.Label10.Text = "Sucursal Más Retardos"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel32
    '
    Me.Panel32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(157, Byte), Integer))
    Me.Panel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel32.Controls.Add(Me.lblSucursalTotalMenosRetardos)
    Me.Panel32.Controls.Add(Me.lblSucursalMenosRetardos)
    Me.Panel32.Controls.Add(Me.PictureBox6)
    Me.Panel32.Controls.Add(Me.Panel33)
    Me.Panel32.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel32.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel32.Location = New System.Drawing.Point(390, 3)
    Me.Panel32.Name = "Panel32"
    Me.Panel32.Size = New System.Drawing.Size(381, 157)
    Me.Panel32.TabIndex = 17
    '
    'lblSucursalTotalMenosRetardos
    '
    Me.lblSucursalTotalMenosRetardos.AutoSize = True
    Me.lblSucursalTotalMenosRetardos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSucursalTotalMenosRetardos.ForeColor = System.Drawing.Color.White
    Me.lblSucursalTotalMenosRetardos.Location = New System.Drawing.Point(76, 96)
    Me.lblSucursalTotalMenosRetardos.Name = "lblSucursalTotalMenosRetardos"
    Me.lblSucursalTotalMenosRetardos.Size = New System.Drawing.Size(156, 39)
    Me.lblSucursalTotalMenosRetardos.TabIndex = 5
    Me.lblSucursalTotalMenosRetardos.Text = "0 Unidades"
    Me.lblSucursalTotalMenosRetardos.UseCompatibleTextRendering = True
    '
    'lblSucursalMenosRetardos
    '
    Me.lblSucursalMenosRetardos.AutoSize = True
    Me.lblSucursalMenosRetardos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSucursalMenosRetardos.ForeColor = System.Drawing.Color.White
    Me.lblSucursalMenosRetardos.Location = New System.Drawing.Point(76, 57)
    Me.lblSucursalMenosRetardos.Name = "lblSucursalMenosRetardos"
    Me.lblSucursalMenosRetardos.Size = New System.Drawing.Size(156, 39)
    Me.lblSucursalMenosRetardos.TabIndex = 4
    Me.lblSucursalMenosRetardos.Text = "0 Unidades"
    Me.lblSucursalMenosRetardos.UseCompatibleTextRendering = True
    '
    'PictureBox6
    '
    Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
    Me.PictureBox6.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox6.Name = "PictureBox6"
    Me.PictureBox6.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox6.TabIndex = 3
    Me.PictureBox6.TabStop = False
    '
    'Panel33
    '
    Me.Panel33.Controls.Add(Me.Label14)
    Me.Panel33.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel33.Location = New System.Drawing.Point(0, 0)
    Me.Panel33.Name = "Panel33"
    Me.Panel33.Size = New System.Drawing.Size(379, 52)
    Me.Panel33.TabIndex = 2
    '
    'Label14
    '
    Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(103, Byte), Integer))
    Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
    Me.Label14.ForeColor = System.Drawing.Color.White
    Me.Label14.Location = New System.Drawing.Point(0, 0)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(379, 52)
    Me.Label14.TabIndex = 1
    Me.Label14.Text = "Sucursal Menos Retardos"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel34
    '
    Me.Panel34.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel34.Controls.Add(Me.lblSucursalEntregasTotales)
    Me.Panel34.Controls.Add(Me.PictureBox7)
    Me.Panel34.Controls.Add(Me.Panel35)
    Me.Panel34.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel34.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel34.Location = New System.Drawing.Point(3, 3)
    Me.Panel34.Name = "Panel34"
    Me.Panel34.Size = New System.Drawing.Size(381, 157)
    Me.Panel34.TabIndex = 16
    '
    'lblSucursalEntregasTotales
    '
    Me.lblSucursalEntregasTotales.AutoSize = True
    Me.lblSucursalEntregasTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSucursalEntregasTotales.ForeColor = System.Drawing.Color.White
    Me.lblSucursalEntregasTotales.Location = New System.Drawing.Point(76, 63)
    Me.lblSucursalEntregasTotales.Name = "lblSucursalEntregasTotales"
    Me.lblSucursalEntregasTotales.Size = New System.Drawing.Size(154, 32)
    Me.lblSucursalEntregasTotales.TabIndex = 4
    Me.lblSucursalEntregasTotales.Text = "0 unidades"
    '
    'PictureBox7
    '
    Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
    Me.PictureBox7.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox7.Name = "PictureBox7"
    Me.PictureBox7.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox7.TabIndex = 3
    Me.PictureBox7.TabStop = False
    '
    'Panel35
    '
    Me.Panel35.Controls.Add(Me.Label16)
    Me.Panel35.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel35.Location = New System.Drawing.Point(0, 0)
    Me.Panel35.Name = "Panel35"
    Me.Panel35.Size = New System.Drawing.Size(379, 52)
    Me.Panel35.TabIndex = 2
    '
    'Label16
    '
    Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(160, Byte), Integer))
    Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
    Me.Label16.ForeColor = System.Drawing.Color.White
    Me.Label16.Location = New System.Drawing.Point(0, 0)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(379, 52)
    Me.Label16.TabIndex = 1
    Me.Label16.Text = "Total Entregas"
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'TabZonas
    '
    Me.TabZonas.Controls.Add(Me.Panel41)
    Me.TabZonas.Location = New System.Drawing.Point(4, 29)
    Me.TabZonas.Name = "TabZonas"
    Me.TabZonas.Padding = New System.Windows.Forms.Padding(3)
    Me.TabZonas.Size = New System.Drawing.Size(1745, 544)
    Me.TabZonas.TabIndex = 6
    Me.TabZonas.UseVisualStyleBackColor = True
    '
    'Panel41
    '
    Me.Panel41.Controls.Add(Me.SplitContainer1)
    Me.Panel41.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel41.Location = New System.Drawing.Point(3, 3)
    Me.Panel41.Name = "Panel41"
    Me.Panel41.Size = New System.Drawing.Size(1739, 538)
    Me.Panel41.TabIndex = 2
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.Panel48)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.Panel50)
    Me.SplitContainer1.Size = New System.Drawing.Size(1739, 538)
    Me.SplitContainer1.SplitterDistance = 616
    Me.SplitContainer1.SplitterWidth = 6
    Me.SplitContainer1.TabIndex = 1
    '
    'Panel48
    '
    Me.Panel48.Controls.Add(Me.TableLayoutPanel1)
    Me.Panel48.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel48.Location = New System.Drawing.Point(0, 0)
    Me.Panel48.Name = "Panel48"
    Me.Panel48.Size = New System.Drawing.Size(616, 538)
    Me.Panel48.TabIndex = 1
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.dgvZonasT, 0, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.dgvZonas, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(616, 538)
    Me.TableLayoutPanel1.TabIndex = 2
    '
    'dgvZonasT
    '
    Me.dgvZonasT.AllowUserToAddRows = False
    Me.dgvZonasT.AllowUserToDeleteRows = False
    Me.dgvZonasT.AllowUserToResizeColumns = False
    Me.dgvZonasT.AllowUserToResizeRows = False
    Me.dgvZonasT.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvZonasT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvZonasT.ColumnHeadersVisible = False
    Me.dgvZonasT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
    Me.dgvZonasT.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvZonasT.Location = New System.Drawing.Point(3, 472)
    Me.dgvZonasT.Name = "dgvZonasT"
    Me.dgvZonasT.ReadOnly = True
    Me.dgvZonasT.RowHeadersVisible = False
    Me.dgvZonasT.RowHeadersWidth = 51
    Me.dgvZonasT.RowTemplate.Height = 24
    Me.dgvZonasT.Size = New System.Drawing.Size(610, 63)
    Me.dgvZonasT.TabIndex = 2
    '
    'DataGridViewTextBoxColumn1
    '
    Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    Me.DataGridViewTextBoxColumn1.HeaderText = "Id_Zona"
    Me.DataGridViewTextBoxColumn1.MinimumWidth = 8
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.ReadOnly = True
    Me.DataGridViewTextBoxColumn1.Visible = False
    Me.DataGridViewTextBoxColumn1.Width = 150
    '
    'DataGridViewTextBoxColumn2
    '
    Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.DataGridViewTextBoxColumn2.HeaderText = "Zonas"
    Me.DataGridViewTextBoxColumn2.MinimumWidth = 60
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    Me.DataGridViewTextBoxColumn2.ReadOnly = True
    '
    'DataGridViewTextBoxColumn3
    '
    Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    DataGridViewCellStyle4.Format = "N2"
    Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
    Me.DataGridViewTextBoxColumn3.HeaderText = "Litros         "
    Me.DataGridViewTextBoxColumn3.MinimumWidth = 50
    Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
    Me.DataGridViewTextBoxColumn3.ReadOnly = True
    Me.DataGridViewTextBoxColumn3.Width = 50
    '
    'DataGridViewTextBoxColumn7
    '
    DataGridViewCellStyle5.Format = "C2"
    Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle5
    Me.DataGridViewTextBoxColumn7.HeaderText = "Importe Venta sin Iva"
    Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
    Me.DataGridViewTextBoxColumn7.ReadOnly = True
    Me.DataGridViewTextBoxColumn7.Width = 125
    '
    'DataGridViewTextBoxColumn8
    '
    Me.DataGridViewTextBoxColumn8.HeaderText = "Subtotal"
    Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
    Me.DataGridViewTextBoxColumn8.ReadOnly = True
    Me.DataGridViewTextBoxColumn8.Visible = False
    Me.DataGridViewTextBoxColumn8.Width = 125
    '
    'DataGridViewTextBoxColumn9
    '
    Me.DataGridViewTextBoxColumn9.HeaderText = "IVA"
    Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
    Me.DataGridViewTextBoxColumn9.ReadOnly = True
    Me.DataGridViewTextBoxColumn9.Visible = False
    Me.DataGridViewTextBoxColumn9.Width = 125
    '
    'DataGridViewTextBoxColumn10
    '
    DataGridViewCellStyle6.Format = "C2"
    Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
    Me.DataGridViewTextBoxColumn10.HeaderText = "Importe Venta con Iva"
    Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
    Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
    Me.DataGridViewTextBoxColumn10.ReadOnly = True
    Me.DataGridViewTextBoxColumn10.Width = 125
    '
    'dgvZonas
    '
    Me.dgvZonas.AllowUserToAddRows = False
    Me.dgvZonas.AllowUserToDeleteRows = False
    Me.dgvZonas.AllowUserToResizeColumns = False
    Me.dgvZonas.AllowUserToResizeRows = False
    Me.dgvZonas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
    Me.dgvZonas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvZonas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvZonasIdZona, Me.DgvZonasZona, Me.DgvZonasTotalFacturas, Me.DgvZonasEntregada, Me.DgvZonasPendiente, Me.DgvZonasEntregadaTiempo, Me.DgvZonasEntregadasConRetraso, Me.DgvZonasPendienteRetraso})
    Me.dgvZonas.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvZonas.Location = New System.Drawing.Point(3, 3)
    Me.dgvZonas.Name = "dgvZonas"
    Me.dgvZonas.ReadOnly = True
    Me.dgvZonas.RowHeadersVisible = False
    Me.dgvZonas.RowHeadersWidth = 51
    Me.dgvZonas.RowTemplate.Height = 24
    Me.dgvZonas.Size = New System.Drawing.Size(610, 463)
    Me.dgvZonas.TabIndex = 1
    '
    'Panel50
    '
    Me.Panel50.Controls.Add(Me.Panel51)
    Me.Panel50.Controls.Add(Me.Panel58)
    Me.Panel50.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel50.Location = New System.Drawing.Point(0, 0)
    Me.Panel50.Name = "Panel50"
    Me.Panel50.Size = New System.Drawing.Size(1117, 538)
    Me.Panel50.TabIndex = 0
    '
    'Panel51
    '
    Me.Panel51.Controls.Add(Me.GraficaZonas)
    Me.Panel51.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel51.Location = New System.Drawing.Point(0, 163)
    Me.Panel51.Name = "Panel51"
    Me.Panel51.Size = New System.Drawing.Size(1117, 375)
    Me.Panel51.TabIndex = 2
    '
    'GraficaZonas
    '
    ChartArea3.AxisX.Interval = 1.0R
    ChartArea3.AxisX.IsLabelAutoFit = False
    ChartArea3.AxisX.LabelStyle.Angle = -60
    ChartArea3.AxisX.MajorGrid.Enabled = False
    ChartArea3.AxisX.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated90
    ChartArea3.Name = "ChartArea1"
    Me.GraficaZonas.ChartAreas.Add(ChartArea3)
    Me.GraficaZonas.Dock = System.Windows.Forms.DockStyle.Fill
    Legend3.Name = "Legend1"
    Me.GraficaZonas.Legends.Add(Legend3)
    Me.GraficaZonas.Location = New System.Drawing.Point(0, 0)
    Me.GraficaZonas.Name = "GraficaZonas"
    Series5.ChartArea = "ChartArea1"
    Series5.LabelAngle = 45
    Series5.Legend = "Legend1"
    Series5.Name = "Litros"
    Series6.ChartArea = "ChartArea1"
    Series6.Legend = "Legend1"
    Series6.Name = "Precio"
    Series6.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
    Me.GraficaZonas.Series.Add(Series5)
    Me.GraficaZonas.Series.Add(Series6)
    Me.GraficaZonas.Size = New System.Drawing.Size(1117, 375)
    Me.GraficaZonas.TabIndex = 0
    Me.GraficaZonas.Text = "Litros Por Vendedor"
    '
    'Panel58
    '
    Me.Panel58.Controls.Add(Me.TableLayoutPanel6)
    Me.Panel58.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel58.Location = New System.Drawing.Point(0, 0)
    Me.Panel58.Name = "Panel58"
    Me.Panel58.Size = New System.Drawing.Size(1117, 163)
    Me.Panel58.TabIndex = 1
    '
    'TableLayoutPanel6
    '
    Me.TableLayoutPanel6.ColumnCount = 3
    Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel6.Controls.Add(Me.Panel60, 0, 0)
    Me.TableLayoutPanel6.Controls.Add(Me.Panel63, 0, 0)
    Me.TableLayoutPanel6.Controls.Add(Me.Panel66, 0, 0)
    Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
    Me.TableLayoutPanel6.RowCount = 1
    Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel6.Size = New System.Drawing.Size(1117, 163)
    Me.TableLayoutPanel6.TabIndex = 0
    '
    'Panel60
    '
    Me.Panel60.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(100, Byte), Integer))
    Me.Panel60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel60.Controls.Add(Me.labelTotalZonaMasRetardo)
    Me.Panel60.Controls.Add(Me.lblZonaMasRetardos)
    Me.Panel60.Controls.Add(Me.PictureBox15)
    Me.Panel60.Controls.Add(Me.Panel61)
    Me.Panel60.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel60.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel60.Location = New System.Drawing.Point(747, 3)
    Me.Panel60.Name = "Panel60"
    Me.Panel60.Size = New System.Drawing.Size(367, 157)
    Me.Panel60.TabIndex = 18
    '
    'labelTotalZonaMasRetardo
    '
    Me.labelTotalZonaMasRetardo.AutoSize = True
    Me.labelTotalZonaMasRetardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.labelTotalZonaMasRetardo.ForeColor = System.Drawing.Color.White
    Me.labelTotalZonaMasRetardo.Location = New System.Drawing.Point(76, 96)
    Me.labelTotalZonaMasRetardo.Name = "labelTotalZonaMasRetardo"
    Me.labelTotalZonaMasRetardo.Size = New System.Drawing.Size(156, 39)
    Me.labelTotalZonaMasRetardo.TabIndex = 7
    Me.labelTotalZonaMasRetardo.Text = "0 Unidades"
    Me.labelTotalZonaMasRetardo.UseCompatibleTextRendering = True
    '
    'lblZonaMasRetardos
    '
    Me.lblZonaMasRetardos.AutoSize = True
    Me.lblZonaMasRetardos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblZonaMasRetardos.ForeColor = System.Drawing.Color.White
    Me.lblZonaMasRetardos.Location = New System.Drawing.Point(76, 57)
    Me.lblZonaMasRetardos.Name = "lblZonaMasRetardos"
    Me.lblZonaMasRetardos.Size = New System.Drawing.Size(156, 39)
    Me.lblZonaMasRetardos.TabIndex = 6
    Me.lblZonaMasRetardos.Text = "0 Unidades"
    Me.lblZonaMasRetardos.UseCompatibleTextRendering = True
    '
    'PictureBox15
    '
    Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
    Me.PictureBox15.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox15.Name = "PictureBox15"
    Me.PictureBox15.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox15.TabIndex = 3
    Me.PictureBox15.TabStop = False
    '
    'Panel61
    '
    Me.Panel61.Controls.Add(Me.Label23)
    Me.Panel61.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel61.Location = New System.Drawing.Point(0, 0)
    Me.Panel61.Name = "Panel61"
    Me.Panel61.Size = New System.Drawing.Size(365, 51)
    Me.Panel61.TabIndex = 2
    '
    'Label23
    '
    Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(66, Byte), Integer))
    Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.Color.White
    Me.Label23.Location = New System.Drawing.Point(0, 0)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(365, 51)
    Me.Label23.TabIndex = 1
    Me.Label23.Text = "Zona Más Retardos"
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel63
    '
    Me.Panel63.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(157, Byte), Integer))
    Me.Panel63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel63.Controls.Add(Me.labelTotalZonaMenosRetardo)
    Me.Panel63.Controls.Add(Me.lblZonaMenosRetardo)
    Me.Panel63.Controls.Add(Me.PictureBox16)
    Me.Panel63.Controls.Add(Me.Panel64)
    Me.Panel63.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel63.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel63.Location = New System.Drawing.Point(375, 3)
    Me.Panel63.Name = "Panel63"
    Me.Panel63.Size = New System.Drawing.Size(366, 157)
    Me.Panel63.TabIndex = 17
    '
    'labelTotalZonaMenosRetardo
    '
    Me.labelTotalZonaMenosRetardo.AutoSize = True
    Me.labelTotalZonaMenosRetardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.labelTotalZonaMenosRetardo.ForeColor = System.Drawing.Color.White
    Me.labelTotalZonaMenosRetardo.Location = New System.Drawing.Point(75, 96)
    Me.labelTotalZonaMenosRetardo.Name = "labelTotalZonaMenosRetardo"
    Me.labelTotalZonaMenosRetardo.Size = New System.Drawing.Size(151, 39)
    Me.labelTotalZonaMenosRetardo.TabIndex = 5
    Me.labelTotalZonaMenosRetardo.Text = "0 unidades"
    Me.labelTotalZonaMenosRetardo.UseCompatibleTextRendering = True
    '
    'lblZonaMenosRetardo
    '
    Me.lblZonaMenosRetardo.AutoSize = True
    Me.lblZonaMenosRetardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblZonaMenosRetardo.ForeColor = System.Drawing.Color.White
    Me.lblZonaMenosRetardo.Location = New System.Drawing.Point(75, 57)
    Me.lblZonaMenosRetardo.Name = "lblZonaMenosRetardo"
    Me.lblZonaMenosRetardo.Size = New System.Drawing.Size(156, 39)
    Me.lblZonaMenosRetardo.TabIndex = 4
    Me.lblZonaMenosRetardo.Text = "0 Unidades"
    Me.lblZonaMenosRetardo.UseCompatibleTextRendering = True
    '
    'PictureBox16
    '
    Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
    Me.PictureBox16.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox16.Name = "PictureBox16"
    Me.PictureBox16.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox16.TabIndex = 3
    Me.PictureBox16.TabStop = False
    '
    'Panel64
    '
    Me.Panel64.Controls.Add(Me.Label28)
    Me.Panel64.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel64.Location = New System.Drawing.Point(0, 0)
    Me.Panel64.Name = "Panel64"
    Me.Panel64.Size = New System.Drawing.Size(364, 52)
    Me.Panel64.TabIndex = 2
    '
    'Label28
    '
    Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(103, Byte), Integer))
    Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label28.ForeColor = System.Drawing.Color.White
    Me.Label28.Location = New System.Drawing.Point(0, 0)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(364, 52)
    Me.Label28.TabIndex = 1
    Me.Label28.Text = "Zona Menos Retardos"
    Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel66
    '
    Me.Panel66.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.Panel66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel66.Controls.Add(Me.lblZonaEntregaTotal)
    Me.Panel66.Controls.Add(Me.PictureBox17)
    Me.Panel66.Controls.Add(Me.Panel67)
    Me.Panel66.Cursor = System.Windows.Forms.Cursors.Default
    Me.Panel66.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel66.Location = New System.Drawing.Point(3, 3)
    Me.Panel66.Name = "Panel66"
    Me.Panel66.Size = New System.Drawing.Size(366, 157)
    Me.Panel66.TabIndex = 16
    '
    'lblZonaEntregaTotal
    '
    Me.lblZonaEntregaTotal.AutoSize = True
    Me.lblZonaEntregaTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblZonaEntregaTotal.ForeColor = System.Drawing.Color.White
    Me.lblZonaEntregaTotal.Location = New System.Drawing.Point(76, 63)
    Me.lblZonaEntregaTotal.Name = "lblZonaEntregaTotal"
    Me.lblZonaEntregaTotal.Size = New System.Drawing.Size(158, 32)
    Me.lblZonaEntregaTotal.TabIndex = 4
    Me.lblZonaEntregaTotal.Text = "0 Unidades"
    '
    'PictureBox17
    '
    Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
    Me.PictureBox17.Location = New System.Drawing.Point(3, 60)
    Me.PictureBox17.Name = "PictureBox17"
    Me.PictureBox17.Size = New System.Drawing.Size(66, 68)
    Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox17.TabIndex = 3
    Me.PictureBox17.TabStop = False
    '
    'Panel67
    '
    Me.Panel67.Controls.Add(Me.Label31)
    Me.Panel67.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel67.Location = New System.Drawing.Point(0, 0)
    Me.Panel67.Name = "Panel67"
    Me.Panel67.Size = New System.Drawing.Size(364, 52)
    Me.Panel67.TabIndex = 2
    '
    'Label31
    '
    Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(160, Byte), Integer))
    Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.ForeColor = System.Drawing.Color.White
    Me.Label31.Location = New System.Drawing.Point(0, 0)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(364, 52)
    Me.Label31.TabIndex = 1
    Me.Label31.Text = "Total Entregas"
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'SSTab
    '
    Me.SSTab.Controls.Add(Me.TabZonas)
    Me.SSTab.Controls.Add(Me.TabSucursales)
    Me.SSTab.Controls.Add(Me.TabHistoricoSucursales)
    Me.SSTab.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SSTab.Location = New System.Drawing.Point(0, 115)
    Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.SSTab.Name = "SSTab"
    Me.SSTab.SelectedIndex = 0
    Me.SSTab.Size = New System.Drawing.Size(1753, 577)
    Me.SSTab.TabIndex = 24
    '
    'DgvZonasIdZona
    '
    Me.DgvZonasIdZona.HeaderText = "IdZona"
    Me.DgvZonasIdZona.MinimumWidth = 8
    Me.DgvZonasIdZona.Name = "DgvZonasIdZona"
    Me.DgvZonasIdZona.ReadOnly = True
    Me.DgvZonasIdZona.Width = 150
    '
    'DgvZonasZona
    '
    Me.DgvZonasZona.HeaderText = "Zona"
    Me.DgvZonasZona.MinimumWidth = 8
    Me.DgvZonasZona.Name = "DgvZonasZona"
    Me.DgvZonasZona.ReadOnly = True
    Me.DgvZonasZona.Width = 150
    '
    'DgvZonasTotalFacturas
    '
    Me.DgvZonasTotalFacturas.HeaderText = "# Facturas"
    Me.DgvZonasTotalFacturas.MinimumWidth = 8
    Me.DgvZonasTotalFacturas.Name = "DgvZonasTotalFacturas"
    Me.DgvZonasTotalFacturas.ReadOnly = True
    Me.DgvZonasTotalFacturas.Width = 150
    '
    'DgvZonasEntregada
    '
    Me.DgvZonasEntregada.HeaderText = "# Entregadas"
    Me.DgvZonasEntregada.MinimumWidth = 8
    Me.DgvZonasEntregada.Name = "DgvZonasEntregada"
    Me.DgvZonasEntregada.ReadOnly = True
    Me.DgvZonasEntregada.Width = 150
    '
    'DgvZonasPendiente
    '
    Me.DgvZonasPendiente.HeaderText = "# Pendientes"
    Me.DgvZonasPendiente.MinimumWidth = 8
    Me.DgvZonasPendiente.Name = "DgvZonasPendiente"
    Me.DgvZonasPendiente.ReadOnly = True
    Me.DgvZonasPendiente.Width = 150
    '
    'DgvZonasEntregadaTiempo
    '
    Me.DgvZonasEntregadaTiempo.HeaderText = "# Entregadas a tiempo"
    Me.DgvZonasEntregadaTiempo.MinimumWidth = 8
    Me.DgvZonasEntregadaTiempo.Name = "DgvZonasEntregadaTiempo"
    Me.DgvZonasEntregadaTiempo.ReadOnly = True
    Me.DgvZonasEntregadaTiempo.Width = 150
    '
    'DgvZonasEntregadasConRetraso
    '
    Me.DgvZonasEntregadasConRetraso.HeaderText = "# Entregada regraso"
    Me.DgvZonasEntregadasConRetraso.MinimumWidth = 8
    Me.DgvZonasEntregadasConRetraso.Name = "DgvZonasEntregadasConRetraso"
    Me.DgvZonasEntregadasConRetraso.ReadOnly = True
    Me.DgvZonasEntregadasConRetraso.Width = 150
    '
    'DgvZonasPendienteRetraso
    '
    Me.DgvZonasPendienteRetraso.HeaderText = "# Pend. con retraso"
    Me.DgvZonasPendienteRetraso.MinimumWidth = 8
    Me.DgvZonasPendienteRetraso.Name = "DgvZonasPendienteRetraso"
    Me.DgvZonasPendienteRetraso.ReadOnly = True
    Me.DgvZonasPendienteRetraso.Width = 150
    '
    'DgvSucursalesIdSucursal
    '
    Me.DgvSucursalesIdSucursal.HeaderText = "Sucursal"
    Me.DgvSucursalesIdSucursal.MinimumWidth = 8
    Me.DgvSucursalesIdSucursal.Name = "DgvSucursalesIdSucursal"
    Me.DgvSucursalesIdSucursal.ReadOnly = True
    Me.DgvSucursalesIdSucursal.Width = 150
    '
    'DgvSucursalesTotalFacturas
    '
    Me.DgvSucursalesTotalFacturas.HeaderText = "# Facturas"
    Me.DgvSucursalesTotalFacturas.MinimumWidth = 8
    Me.DgvSucursalesTotalFacturas.Name = "DgvSucursalesTotalFacturas"
    Me.DgvSucursalesTotalFacturas.ReadOnly = True
    Me.DgvSucursalesTotalFacturas.Width = 150
    '
    'DgvSucursalesEntregada
    '
    Me.DgvSucursalesEntregada.HeaderText = "# Entregadas"
    Me.DgvSucursalesEntregada.MinimumWidth = 8
    Me.DgvSucursalesEntregada.Name = "DgvSucursalesEntregada"
    Me.DgvSucursalesEntregada.ReadOnly = True
    Me.DgvSucursalesEntregada.Width = 150
    '
    'DgvSucursalesPendiente
    '
    Me.DgvSucursalesPendiente.HeaderText = "# Pendientes"
    Me.DgvSucursalesPendiente.MinimumWidth = 8
    Me.DgvSucursalesPendiente.Name = "DgvSucursalesPendiente"
    Me.DgvSucursalesPendiente.ReadOnly = True
    Me.DgvSucursalesPendiente.Width = 150
    '
    'DgvSucursalesEnregadasTiempo
    '
    Me.DgvSucursalesEnregadasTiempo.HeaderText = "# Entregadas a tiempo"
    Me.DgvSucursalesEnregadasTiempo.MinimumWidth = 8
    Me.DgvSucursalesEnregadasTiempo.Name = "DgvSucursalesEnregadasTiempo"
    Me.DgvSucursalesEnregadasTiempo.ReadOnly = True
    Me.DgvSucursalesEnregadasTiempo.Width = 150
    '
    'DgvSucursalesEntregadasConRetraso
    '
    Me.DgvSucursalesEntregadasConRetraso.HeaderText = "# Entregadas con retraso"
    Me.DgvSucursalesEntregadasConRetraso.MinimumWidth = 8
    Me.DgvSucursalesEntregadasConRetraso.Name = "DgvSucursalesEntregadasConRetraso"
    Me.DgvSucursalesEntregadasConRetraso.ReadOnly = True
    Me.DgvSucursalesEntregadasConRetraso.Width = 150
    '
    'DgvSucursalesPendientesConRetraso
    '
    Me.DgvSucursalesPendientesConRetraso.HeaderText = "# Pend con retraso"
    Me.DgvSucursalesPendientesConRetraso.MinimumWidth = 8
    Me.DgvSucursalesPendientesConRetraso.Name = "DgvSucursalesPendientesConRetraso"
    Me.DgvSucursalesPendientesConRetraso.ReadOnly = True
    Me.DgvSucursalesPendientesConRetraso.Width = 150
    '
    'DgvDetalleSucMovimiento
    '
    Me.DgvDetalleSucMovimiento.HeaderText = "Movimiento"
    Me.DgvDetalleSucMovimiento.MinimumWidth = 8
    Me.DgvDetalleSucMovimiento.Name = "DgvDetalleSucMovimiento"
    Me.DgvDetalleSucMovimiento.ReadOnly = True
    Me.DgvDetalleSucMovimiento.Width = 150
    '
    'DgvDetalleSucEstado
    '
    Me.DgvDetalleSucEstado.HeaderText = "Estado"
    Me.DgvDetalleSucEstado.MinimumWidth = 8
    Me.DgvDetalleSucEstado.Name = "DgvDetalleSucEstado"
    Me.DgvDetalleSucEstado.ReadOnly = True
    Me.DgvDetalleSucEstado.Width = 150
    '
    'DgvDetalleSucFechaEntrega
    '
    Me.DgvDetalleSucFechaEntrega.HeaderText = "Fecha programada"
    Me.DgvDetalleSucFechaEntrega.MinimumWidth = 8
    Me.DgvDetalleSucFechaEntrega.Name = "DgvDetalleSucFechaEntrega"
    Me.DgvDetalleSucFechaEntrega.ReadOnly = True
    Me.DgvDetalleSucFechaEntrega.Width = 150
    '
    'DgvDetalleSucFechaLlegada
    '
    Me.DgvDetalleSucFechaLlegada.HeaderText = "Fecha entregada"
    Me.DgvDetalleSucFechaLlegada.MinimumWidth = 8
    Me.DgvDetalleSucFechaLlegada.Name = "DgvDetalleSucFechaLlegada"
    Me.DgvDetalleSucFechaLlegada.ReadOnly = True
    Me.DgvDetalleSucFechaLlegada.Width = 150
    '
    'DgvDetalleSucEntregada
    '
    Me.DgvDetalleSucEntregada.HeaderText = "Entregada"
    Me.DgvDetalleSucEntregada.MinimumWidth = 8
    Me.DgvDetalleSucEntregada.Name = "DgvDetalleSucEntregada"
    Me.DgvDetalleSucEntregada.ReadOnly = True
    Me.DgvDetalleSucEntregada.Width = 150
    '
    'DgvDetalleSucPendiente
    '
    Me.DgvDetalleSucPendiente.HeaderText = "Pendiente"
    Me.DgvDetalleSucPendiente.MinimumWidth = 8
    Me.DgvDetalleSucPendiente.Name = "DgvDetalleSucPendiente"
    Me.DgvDetalleSucPendiente.ReadOnly = True
    Me.DgvDetalleSucPendiente.Width = 150
    '
    'DgvDetalleSucEntregadaTiempo
    '
    Me.DgvDetalleSucEntregadaTiempo.HeaderText = "Ent. a tiempo"
    Me.DgvDetalleSucEntregadaTiempo.MinimumWidth = 8
    Me.DgvDetalleSucEntregadaTiempo.Name = "DgvDetalleSucEntregadaTiempo"
    Me.DgvDetalleSucEntregadaTiempo.ReadOnly = True
    Me.DgvDetalleSucEntregadaTiempo.Width = 150
    '
    'DgvDetalleSucRetraso
    '
    Me.DgvDetalleSucRetraso.HeaderText = "Ent. con retraso"
    Me.DgvDetalleSucRetraso.MinimumWidth = 8
    Me.DgvDetalleSucRetraso.Name = "DgvDetalleSucRetraso"
    Me.DgvDetalleSucRetraso.ReadOnly = True
    Me.DgvDetalleSucRetraso.Width = 150
    '
    'DgvDetalleSucPendienteConRetraso
    '
    Me.DgvDetalleSucPendienteConRetraso.HeaderText = "Pend. retraso"
    Me.DgvDetalleSucPendienteConRetraso.MinimumWidth = 8
    Me.DgvDetalleSucPendienteConRetraso.Name = "DgvDetalleSucPendienteConRetraso"
    Me.DgvDetalleSucPendienteConRetraso.ReadOnly = True
    Me.DgvDetalleSucPendienteConRetraso.Width = 150
    '
    'frmReportePeriodosEntrega
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1753, 887)
    Me.Controls.Add(Me.SSTab)
    Me.Controls.Add(Me.FrameAcciones)
    Me.Controls.Add(Me.PanelOpciones)
    Me.Name = "frmReportePeriodosEntrega"
    Me.Text = "Reporte - Períodos Entrega"
    Me.PanelOpciones.ResumeLayout(False)
    Me.PanelTabVendedores.ResumeLayout(False)
    Me.PanelBtnSucursal.ResumeLayout(False)
    Me.PanelBtnZonas.ResumeLayout(False)
    Me.FrameAcciones.ResumeLayout(False)
    Me.FrameAcciones.PerformLayout()
    Me.gbFechas.ResumeLayout(False)
    Me.gbFechas.PerformLayout()
    Me.TabHistoricoSucursales.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.SplitContainer5.Panel1.ResumeLayout(False)
    Me.SplitContainer5.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer5.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.TableLayoutPanel3.ResumeLayout(False)
    CType(Me.dgvvendedorest, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dgvHistoricoSucursal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelChart.ResumeLayout(False)
    Me.Panel19.ResumeLayout(False)
    Me.Panel11.ResumeLayout(False)
    CType(Me.GraficaHistoricoSucursal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel10.ResumeLayout(False)
    Me.TableLayoutPanel8.ResumeLayout(False)
    Me.Panel15.ResumeLayout(False)
    Me.Panel15.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel16.ResumeLayout(False)
    Me.Panel13.ResumeLayout(False)
    Me.Panel13.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel14.ResumeLayout(False)
    Me.PanelTotalLitrosVendedor.ResumeLayout(False)
    Me.PanelTotalLitrosVendedor.PerformLayout()
    CType(Me.PbInfoCombustible, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel12.ResumeLayout(False)
    Me.TabSucursales.ResumeLayout(False)
    Me.Panel25.ResumeLayout(False)
    Me.SplitContainer2.Panel1.ResumeLayout(False)
    Me.SplitContainer2.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer2.ResumeLayout(False)
    Me.Panel26.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    CType(Me.dgvSucursalest, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dgvSucursales, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel27.ResumeLayout(False)
    Me.Panel28.ResumeLayout(False)
    CType(Me.GraficaSucursal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel29.ResumeLayout(False)
    Me.TableLayoutPanel7.ResumeLayout(False)
    Me.Panel30.ResumeLayout(False)
    Me.Panel30.PerformLayout()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel31.ResumeLayout(False)
    Me.Panel32.ResumeLayout(False)
    Me.Panel32.PerformLayout()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel33.ResumeLayout(False)
    Me.Panel34.ResumeLayout(False)
    Me.Panel34.PerformLayout()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel35.ResumeLayout(False)
    Me.TabZonas.ResumeLayout(False)
    Me.Panel41.ResumeLayout(False)
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.Panel48.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    CType(Me.dgvZonasT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dgvZonas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel50.ResumeLayout(False)
    Me.Panel51.ResumeLayout(False)
    CType(Me.GraficaZonas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel58.ResumeLayout(False)
    Me.TableLayoutPanel6.ResumeLayout(False)
    Me.Panel60.ResumeLayout(False)
    Me.Panel60.PerformLayout()
    CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel61.ResumeLayout(False)
    Me.Panel63.ResumeLayout(False)
    Me.Panel63.PerformLayout()
    CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel64.ResumeLayout(False)
    Me.Panel66.ResumeLayout(False)
    Me.Panel66.PerformLayout()
    CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel67.ResumeLayout(False)
    Me.SSTab.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
End Class
