Partial Class FrmPedidosServicioTaller
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPedidosServicioTaller))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPedidos = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.ChkFP = New System.Windows.Forms.CheckBox()
        Me.ChkFC = New System.Windows.Forms.CheckBox()
        Me.ChkSF = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.chk_EsPropiaFiltro = New System.Windows.Forms.CheckBox()
        Me.txtFiltrar = New System.Windows.Forms.TextBox()
        Me.CboFiltrar = New System.Windows.Forms.ComboBox()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CboEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CboTallerFiltro = New System.Windows.Forms.ComboBox()
        Me.TxtSerieFiltro = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmdBuscaClienteFiltro = New System.Windows.Forms.Button()
        Me.txtClienteFiltro = New System.Windows.Forms.TextBox()
        Me.txtId_ClienteFiltro = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CboModeloFiltro = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CboTipoFiltro = New System.Windows.Forms.ComboBox()
        Me.CboMarcaFiltro = New System.Windows.Forms.ComboBox()
        Me.GridPedidos = New System.Windows.Forms.DataGridView()
        Me.ColServicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColActualizar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Autorizacion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.CodDWH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumArti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalPrecioVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMecanico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSolicita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabArticulos = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GridArti = New System.Windows.Forms.DataGridView()
        Me.Ren = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCotizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPrecioVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRecibida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDevuelta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImportePrecioVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIva1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestoPrecioVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubtotalCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubtotalPrecioVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gboxEncabezado = New System.Windows.Forms.GroupBox()
        Me.TxtEstatus = New System.Windows.Forms.TextBox()
        Me.TxtCantPed = New System.Windows.Forms.TextBox()
        Me.txtTotalPrecioVta = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.TxtArtPed = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtIdCliente1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtServicioTaller = New System.Windows.Forms.TextBox()
        Me.CmbSucursalTaller = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.CmbSucursalAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TxtTipoMaquinaria1 = New System.Windows.Forms.TextBox()
        Me.TxtMarca1 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtSerie1 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtModelo1 = New System.Windows.Forms.TextBox()
        Me.TxtId_Maquinaria1 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtCliente1 = New System.Windows.Forms.TextBox()
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CmdDesActualizar = New System.Windows.Forms.Button()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdActualizar = New System.Windows.Forms.Button()
        Me.CmdConsultar = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SSTab.SuspendLayout()
        Me.TabPedidos.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.GridPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabArticulos.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxEncabezado.SuspendLayout()
        Me.FrameOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPedidos)
        Me.SSTab.Controls.Add(Me.TabArticulos)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(899, 384)
        Me.SSTab.TabIndex = 0
        '
        'TabPedidos
        '
        Me.TabPedidos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPedidos.Controls.Add(Me.FrameConsultas)
        Me.TabPedidos.Controls.Add(Me.GridPedidos)
        Me.TabPedidos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPedidos.Location = New System.Drawing.Point(4, 22)
        Me.TabPedidos.Name = "TabPedidos"
        Me.TabPedidos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPedidos.Size = New System.Drawing.Size(891, 358)
        Me.TabPedidos.TabIndex = 0
        Me.TabPedidos.Text = "Pedidos"
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.Khaki
        Me.FrameConsultas.Controls.Add(Me.ChkFP)
        Me.FrameConsultas.Controls.Add(Me.ChkFC)
        Me.FrameConsultas.Controls.Add(Me.ChkSF)
        Me.FrameConsultas.Controls.Add(Me.CheckBox1)
        Me.FrameConsultas.Controls.Add(Me.CheckBox2)
        Me.FrameConsultas.Controls.Add(Me.CheckBox3)
        Me.FrameConsultas.Controls.Add(Me.Label13)
        Me.FrameConsultas.Controls.Add(Me.Label61)
        Me.FrameConsultas.Controls.Add(Me.chk_EsPropiaFiltro)
        Me.FrameConsultas.Controls.Add(Me.txtFiltrar)
        Me.FrameConsultas.Controls.Add(Me.CboFiltrar)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label48)
        Me.FrameConsultas.Controls.Add(Me.CboEmpresa)
        Me.FrameConsultas.Controls.Add(Me.Label49)
        Me.FrameConsultas.Controls.Add(Me.Label50)
        Me.FrameConsultas.Controls.Add(Me.CboTallerFiltro)
        Me.FrameConsultas.Controls.Add(Me.TxtSerieFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label51)
        Me.FrameConsultas.Controls.Add(Me.Label52)
        Me.FrameConsultas.Controls.Add(Me.cmdBuscaClienteFiltro)
        Me.FrameConsultas.Controls.Add(Me.txtClienteFiltro)
        Me.FrameConsultas.Controls.Add(Me.txtId_ClienteFiltro)
        Me.FrameConsultas.Controls.Add(Me.ProgressBar1)
        Me.FrameConsultas.Controls.Add(Me.Label53)
        Me.FrameConsultas.Controls.Add(Me.CboModeloFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label54)
        Me.FrameConsultas.Controls.Add(Me.Label55)
        Me.FrameConsultas.Controls.Add(Me.CboTipoFiltro)
        Me.FrameConsultas.Controls.Add(Me.CboMarcaFiltro)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 238)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(885, 117)
        Me.FrameConsultas.TabIndex = 244
        Me.FrameConsultas.TabStop = False
        '
        'ChkFP
        '
        Me.ChkFP.BackColor = System.Drawing.Color.Orange
        Me.ChkFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFP.Location = New System.Drawing.Point(794, 75)
        Me.ChkFP.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkFP.Name = "ChkFP"
        Me.ChkFP.Size = New System.Drawing.Size(89, 18)
        Me.ChkFP.TabIndex = 399
        Me.ChkFP.Text = "Parcial        "
        Me.ChkFP.UseVisualStyleBackColor = False
        '
        'ChkFC
        '
        Me.ChkFC.BackColor = System.Drawing.Color.ForestGreen
        Me.ChkFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFC.ForeColor = System.Drawing.Color.White
        Me.ChkFC.Location = New System.Drawing.Point(794, 58)
        Me.ChkFC.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkFC.Name = "ChkFC"
        Me.ChkFC.Size = New System.Drawing.Size(89, 16)
        Me.ChkFC.TabIndex = 398
        Me.ChkFC.Text = "Completo     "
        Me.ChkFC.UseVisualStyleBackColor = False
        '
        'ChkSF
        '
        Me.ChkSF.BackColor = System.Drawing.Color.LightYellow
        Me.ChkSF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSF.Location = New System.Drawing.Point(794, 95)
        Me.ChkSF.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkSF.Name = "ChkSF"
        Me.ChkSF.Size = New System.Drawing.Size(89, 18)
        Me.ChkSF.TabIndex = 400
        Me.ChkSF.Text = "Pendiente"
        Me.ChkSF.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Yellow
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(709, 95)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(93, 18)
        Me.CheckBox1.TabIndex = 404
        Me.CheckBox1.Text = "Propio"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(709, 75)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(93, 18)
        Me.CheckBox2.TabIndex = 403
        Me.CheckBox2.Text = "Garantia"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.BackColor = System.Drawing.Color.SaddleBrown
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(709, 58)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(93, 16)
        Me.CheckBox3.TabIndex = 402
        Me.CheckBox3.Text = "Facturable"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(709, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 401
        Me.Label13.Text = "Tipo Servicio :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(807, 32)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(70, 13)
        Me.Label61.TabIndex = 397
        Me.Label61.Text = "Facturado :"
        '
        'chk_EsPropiaFiltro
        '
        Me.chk_EsPropiaFiltro.AutoSize = True
        Me.chk_EsPropiaFiltro.BackColor = System.Drawing.Color.Maroon
        Me.chk_EsPropiaFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EsPropiaFiltro.ForeColor = System.Drawing.Color.Yellow
        Me.chk_EsPropiaFiltro.Location = New System.Drawing.Point(472, 11)
        Me.chk_EsPropiaFiltro.Name = "chk_EsPropiaFiltro"
        Me.chk_EsPropiaFiltro.Size = New System.Drawing.Size(128, 17)
        Me.chk_EsPropiaFiltro.TabIndex = 393
        Me.chk_EsPropiaFiltro.Text = "Maquinaria Propia"
        Me.chk_EsPropiaFiltro.UseVisualStyleBackColor = False
        '
        'txtFiltrar
        '
        Me.txtFiltrar.BackColor = System.Drawing.Color.Maroon
        Me.txtFiltrar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltrar.ForeColor = System.Drawing.Color.White
        Me.txtFiltrar.Location = New System.Drawing.Point(582, 87)
        Me.txtFiltrar.Name = "txtFiltrar"
        Me.txtFiltrar.Size = New System.Drawing.Size(122, 21)
        Me.txtFiltrar.TabIndex = 375
        '
        'CboFiltrar
        '
        Me.CboFiltrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFiltrar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFiltrar.FormattingEnabled = True
        Me.CboFiltrar.Items.AddRange(New Object() {"ServicioTaller", "Pedido"})
        Me.CboFiltrar.Location = New System.Drawing.Point(472, 86)
        Me.CboFiltrar.Name = "CboFiltrar"
        Me.CboFiltrar.Size = New System.Drawing.Size(104, 21)
        Me.CboFiltrar.TabIndex = 374
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.White
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "ACTUALIZAD", "CANCELADO", "CAPTURA", "CANCPOS"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(472, 52)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(132, 21)
        Me.CboEstatusConsulta.TabIndex = 366
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(2, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 13)
        Me.Label48.TabIndex = 365
        Me.Label48.Text = "Empresa :"
        '
        'CboEmpresa
        '
        Me.CboEmpresa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboEmpresa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CboEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresa.FormattingEnabled = True
        Me.CboEmpresa.Location = New System.Drawing.Point(70, 7)
        Me.CboEmpresa.Name = "CboEmpresa"
        Me.CboEmpresa.Size = New System.Drawing.Size(146, 21)
        Me.CboEmpresa.TabIndex = 364
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(469, 34)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(55, 13)
        Me.Label49.TabIndex = 264
        Me.Label49.Text = "Estatus :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(226, 12)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(51, 13)
        Me.Label50.TabIndex = 262
        Me.Label50.Text = "Taller   :"
        '
        'CboTallerFiltro
        '
        Me.CboTallerFiltro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboTallerFiltro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboTallerFiltro.BackColor = System.Drawing.Color.White
        Me.CboTallerFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTallerFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTallerFiltro.FormattingEnabled = True
        Me.CboTallerFiltro.Location = New System.Drawing.Point(288, 8)
        Me.CboTallerFiltro.Name = "CboTallerFiltro"
        Me.CboTallerFiltro.Size = New System.Drawing.Size(145, 21)
        Me.CboTallerFiltro.TabIndex = 261
        '
        'TxtSerieFiltro
        '
        Me.TxtSerieFiltro.BackColor = System.Drawing.Color.White
        Me.TxtSerieFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieFiltro.Location = New System.Drawing.Point(288, 62)
        Me.TxtSerieFiltro.Name = "TxtSerieFiltro"
        Me.TxtSerieFiltro.Size = New System.Drawing.Size(145, 21)
        Me.TxtSerieFiltro.TabIndex = 260
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(227, 65)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(51, 13)
        Me.Label51.TabIndex = 259
        Me.Label51.Text = "Serie    :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(4, 90)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 13)
        Me.Label52.TabIndex = 258
        Me.Label52.Text = "Cliente     :"
        '
        'cmdBuscaClienteFiltro
        '
        Me.cmdBuscaClienteFiltro.Image = CType(resources.GetObject("cmdBuscaClienteFiltro.Image"), System.Drawing.Image)
        Me.cmdBuscaClienteFiltro.Location = New System.Drawing.Point(129, 86)
        Me.cmdBuscaClienteFiltro.Name = "cmdBuscaClienteFiltro"
        Me.cmdBuscaClienteFiltro.Size = New System.Drawing.Size(21, 23)
        Me.cmdBuscaClienteFiltro.TabIndex = 9
        Me.cmdBuscaClienteFiltro.UseVisualStyleBackColor = True
        '
        'txtClienteFiltro
        '
        Me.txtClienteFiltro.BackColor = System.Drawing.Color.White
        Me.txtClienteFiltro.Enabled = False
        Me.txtClienteFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteFiltro.Location = New System.Drawing.Point(153, 87)
        Me.txtClienteFiltro.Name = "txtClienteFiltro"
        Me.txtClienteFiltro.Size = New System.Drawing.Size(313, 21)
        Me.txtClienteFiltro.TabIndex = 256
        '
        'txtId_ClienteFiltro
        '
        Me.txtId_ClienteFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtId_ClienteFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ClienteFiltro.Location = New System.Drawing.Point(72, 87)
        Me.txtId_ClienteFiltro.MaxLength = 6
        Me.txtId_ClienteFiltro.Name = "txtId_ClienteFiltro"
        Me.txtId_ClienteFiltro.Size = New System.Drawing.Size(55, 21)
        Me.txtId_ClienteFiltro.TabIndex = 8
        Me.txtId_ClienteFiltro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(607, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(275, 14)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 0
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(227, 37)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(51, 13)
        Me.Label53.TabIndex = 253
        Me.Label53.Text = "Modelo:"
        '
        'CboModeloFiltro
        '
        Me.CboModeloFiltro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboModeloFiltro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboModeloFiltro.BackColor = System.Drawing.Color.White
        Me.CboModeloFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboModeloFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboModeloFiltro.FormattingEnabled = True
        Me.CboModeloFiltro.Location = New System.Drawing.Point(288, 34)
        Me.CboModeloFiltro.Name = "CboModeloFiltro"
        Me.CboModeloFiltro.Size = New System.Drawing.Size(145, 21)
        Me.CboModeloFiltro.TabIndex = 7
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(5, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(61, 13)
        Me.Label54.TabIndex = 247
        Me.Label54.Text = "Tipo         :"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 37)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(66, 13)
        Me.Label55.TabIndex = 244
        Me.Label55.Text = "Marca       :"
        '
        'CboTipoFiltro
        '
        Me.CboTipoFiltro.BackColor = System.Drawing.Color.White
        Me.CboTipoFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTipoFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoFiltro.FormattingEnabled = True
        Me.CboTipoFiltro.Location = New System.Drawing.Point(69, 57)
        Me.CboTipoFiltro.Name = "CboTipoFiltro"
        Me.CboTipoFiltro.Size = New System.Drawing.Size(144, 21)
        Me.CboTipoFiltro.TabIndex = 4
        '
        'CboMarcaFiltro
        '
        Me.CboMarcaFiltro.BackColor = System.Drawing.Color.White
        Me.CboMarcaFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMarcaFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMarcaFiltro.FormattingEnabled = True
        Me.CboMarcaFiltro.Location = New System.Drawing.Point(69, 34)
        Me.CboMarcaFiltro.Name = "CboMarcaFiltro"
        Me.CboMarcaFiltro.Size = New System.Drawing.Size(144, 21)
        Me.CboMarcaFiltro.TabIndex = 3
        '
        'GridPedidos
        '
        Me.GridPedidos.AllowUserToAddRows = False
        Me.GridPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColServicio, Me.ColPedido, Me.ColActualizar, Me.Empresa, Me.Almacen, Me.Fecha, Me.ColTipo, Me.Autorizacion, Me.CodDWH, Me.Estatus, Me.NumArti, Me.Cantidad, Me.TotalCosto, Me.ColTotalPrecioVenta, Me.Concepto, Me.ColMecanico, Me.ColSolicita, Me.ColFum, Me.ColUsuario})
        Me.GridPedidos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridPedidos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridPedidos.Location = New System.Drawing.Point(3, 3)
        Me.GridPedidos.Name = "GridPedidos"
        Me.GridPedidos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.RoyalBlue
        Me.GridPedidos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridPedidos.Size = New System.Drawing.Size(885, 229)
        Me.GridPedidos.TabIndex = 241
        '
        'ColServicio
        '
        Me.ColServicio.Frozen = True
        Me.ColServicio.HeaderText = "Servicio"
        Me.ColServicio.Name = "ColServicio"
        '
        'ColPedido
        '
        Me.ColPedido.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPedido.HeaderText = "Pedido"
        Me.ColPedido.Name = "ColPedido"
        Me.ColPedido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPedido.Width = 64
        '
        'ColActualizar
        '
        Me.ColActualizar.HeaderText = "Act"
        Me.ColActualizar.Name = "ColActualizar"
        Me.ColActualizar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColActualizar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColActualizar.Visible = False
        Me.ColActualizar.Width = 35
        '
        'Empresa
        '
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        '
        'Almacen
        '
        Me.Almacen.HeaderText = "Sucursal"
        Me.Almacen.Name = "Almacen"
        '
        'Fecha
        '
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Width = 80
        '
        'ColTipo
        '
        Me.ColTipo.HeaderText = "TipoPedido"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.Width = 80
        '
        'Autorizacion
        '
        Me.Autorizacion.HeaderText = "Autorizacion"
        Me.Autorizacion.Name = "Autorizacion"
        Me.Autorizacion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Autorizacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Autorizacion.Width = 70
        '
        'CodDWH
        '
        Me.CodDWH.HeaderText = "CodDWH"
        Me.CodDWH.Name = "CodDWH"
        Me.CodDWH.Width = 60
        '
        'Estatus
        '
        Me.Estatus.HeaderText = "Estatus"
        Me.Estatus.Name = "Estatus"
        Me.Estatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Estatus.Width = 85
        '
        'NumArti
        '
        Me.NumArti.HeaderText = "#Art"
        Me.NumArti.Name = "NumArti"
        Me.NumArti.Width = 45
        '
        'Cantidad
        '
        Me.Cantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.Width = 75
        '
        'TotalCosto
        '
        Me.TotalCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TotalCosto.HeaderText = "Total Costo"
        Me.TotalCosto.Name = "TotalCosto"
        Me.TotalCosto.Width = 80
        '
        'ColTotalPrecioVenta
        '
        Me.ColTotalPrecioVenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalPrecioVenta.HeaderText = "Total Precio Venta"
        Me.ColTotalPrecioVenta.Name = "ColTotalPrecioVenta"
        Me.ColTotalPrecioVenta.Width = 109
        '
        'Concepto
        '
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.Width = 230
        '
        'ColMecanico
        '
        Me.ColMecanico.HeaderText = "Mecanico"
        Me.ColMecanico.Name = "ColMecanico"
        Me.ColMecanico.Width = 230
        '
        'ColSolicita
        '
        Me.ColSolicita.HeaderText = "Solicita"
        Me.ColSolicita.Name = "ColSolicita"
        Me.ColSolicita.Width = 175
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 125
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Id Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        '
        'TabArticulos
        '
        Me.TabArticulos.Controls.Add(Me.GroupBox3)
        Me.TabArticulos.Location = New System.Drawing.Point(4, 22)
        Me.TabArticulos.Name = "TabArticulos"
        Me.TabArticulos.Size = New System.Drawing.Size(891, 358)
        Me.TabArticulos.TabIndex = 4
        Me.TabArticulos.Text = "Articulos"
        Me.TabArticulos.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.GridArti)
        Me.GroupBox3.Controls.Add(Me.gboxEncabezado)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(891, 358)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'GridArti
        '
        Me.GridArti.AllowUserToAddRows = False
        Me.GridArti.AllowUserToDeleteRows = False
        Me.GridArti.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridArti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridArti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridArti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ren, Me.Factura, Me.ColCotizacion, Me.ColArticulo, Me.Descripcion, Me.ColCantidad, Me.ColCosto, Me.ColPrecioVta, Me.ColRecibida, Me.ColPendiente, Me.ColDevuelta, Me.ColImporteCosto, Me.ColImportePrecioVenta, Me.ColIva1, Me.ColImpuestoCosto, Me.ColImpuestoPrecioVenta, Me.ColSubtotalCosto, Me.ColSubtotalPrecioVenta})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridArti.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridArti.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridArti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.GridArti.Location = New System.Drawing.Point(3, 121)
        Me.GridArti.Name = "GridArti"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridArti.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridArti.Size = New System.Drawing.Size(885, 231)
        Me.GridArti.TabIndex = 398
        '
        'Ren
        '
        Me.Ren.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Ren.HeaderText = "Ren"
        Me.Ren.Name = "Ren"
        Me.Ren.ReadOnly = True
        Me.Ren.Width = 5
        '
        'Factura
        '
        Me.Factura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Factura.HeaderText = "ColFactura"
        Me.Factura.Name = "Factura"
        Me.Factura.ReadOnly = True
        Me.Factura.Width = 83
        '
        'ColCotizacion
        '
        Me.ColCotizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCotizacion.HeaderText = "Cotizacion"
        Me.ColCotizacion.Name = "ColCotizacion"
        Me.ColCotizacion.ReadOnly = True
        Me.ColCotizacion.Width = 81
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.ReadOnly = True
        Me.ColArticulo.Width = 67
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 88
        '
        'ColCantidad
        '
        Me.ColCantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidad.HeaderText = "Cantidad"
        Me.ColCantidad.Name = "ColCantidad"
        Me.ColCantidad.ReadOnly = True
        Me.ColCantidad.Width = 74
        '
        'ColCosto
        '
        Me.ColCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCosto.HeaderText = "Costo"
        Me.ColCosto.Name = "ColCosto"
        Me.ColCosto.ReadOnly = True
        Me.ColCosto.Width = 59
        '
        'ColPrecioVta
        '
        Me.ColPrecioVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPrecioVta.HeaderText = "Precio Venta"
        Me.ColPrecioVta.Name = "ColPrecioVta"
        Me.ColPrecioVta.ReadOnly = True
        Me.ColPrecioVta.Width = 86
        '
        'ColRecibida
        '
        Me.ColRecibida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRecibida.HeaderText = "Rec"
        Me.ColRecibida.Name = "ColRecibida"
        Me.ColRecibida.Width = 52
        '
        'ColPendiente
        '
        Me.ColPendiente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPendiente.HeaderText = "Pen"
        Me.ColPendiente.Name = "ColPendiente"
        Me.ColPendiente.ReadOnly = True
        Me.ColPendiente.Width = 51
        '
        'ColDevuelta
        '
        Me.ColDevuelta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDevuelta.HeaderText = "Dev"
        Me.ColDevuelta.Name = "ColDevuelta"
        Me.ColDevuelta.Width = 52
        '
        'ColImporteCosto
        '
        Me.ColImporteCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImporteCosto.HeaderText = "Importe Costo"
        Me.ColImporteCosto.Name = "ColImporteCosto"
        Me.ColImporteCosto.ReadOnly = True
        Me.ColImporteCosto.Width = 89
        '
        'ColImportePrecioVenta
        '
        Me.ColImportePrecioVenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImportePrecioVenta.HeaderText = "Importe Precio Venta"
        Me.ColImportePrecioVenta.Name = "ColImportePrecioVenta"
        Me.ColImportePrecioVenta.ReadOnly = True
        Me.ColImportePrecioVenta.Width = 95
        '
        'ColIva1
        '
        Me.ColIva1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColIva1.HeaderText = "Iva"
        Me.ColIva1.Name = "ColIva1"
        Me.ColIva1.ReadOnly = True
        Me.ColIva1.Width = 47
        '
        'ColImpuestoCosto
        '
        Me.ColImpuestoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpuestoCosto.HeaderText = "Impuesto Costo"
        Me.ColImpuestoCosto.Name = "ColImpuestoCosto"
        Me.ColImpuestoCosto.ReadOnly = True
        Me.ColImpuestoCosto.Width = 96
        '
        'ColImpuestoPrecioVenta
        '
        Me.ColImpuestoPrecioVenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpuestoPrecioVenta.HeaderText = "Impuesto Precio Venta"
        Me.ColImpuestoPrecioVenta.Name = "ColImpuestoPrecioVenta"
        Me.ColImpuestoPrecioVenta.ReadOnly = True
        Me.ColImpuestoPrecioVenta.Width = 102
        '
        'ColSubtotalCosto
        '
        Me.ColSubtotalCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubtotalCosto.HeaderText = "Subtotal Costo"
        Me.ColSubtotalCosto.Name = "ColSubtotalCosto"
        Me.ColSubtotalCosto.ReadOnly = True
        Me.ColSubtotalCosto.Width = 93
        '
        'ColSubtotalPrecioVenta
        '
        Me.ColSubtotalPrecioVenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubtotalPrecioVenta.HeaderText = "Subtotal Precio Venta"
        Me.ColSubtotalPrecioVenta.Name = "ColSubtotalPrecioVenta"
        Me.ColSubtotalPrecioVenta.ReadOnly = True
        Me.ColSubtotalPrecioVenta.Width = 98
        '
        'gboxEncabezado
        '
        Me.gboxEncabezado.Controls.Add(Me.TxtEstatus)
        Me.gboxEncabezado.Controls.Add(Me.TxtCantPed)
        Me.gboxEncabezado.Controls.Add(Me.txtTotalPrecioVta)
        Me.gboxEncabezado.Controls.Add(Me.txtTotal)
        Me.gboxEncabezado.Controls.Add(Me.TxtArtPed)
        Me.gboxEncabezado.Controls.Add(Me.Label15)
        Me.gboxEncabezado.Controls.Add(Me.Label19)
        Me.gboxEncabezado.Controls.Add(Me.Label28)
        Me.gboxEncabezado.Controls.Add(Me.Label29)
        Me.gboxEncabezado.Controls.Add(Me.TxtIdCliente1)
        Me.gboxEncabezado.Controls.Add(Me.Label3)
        Me.gboxEncabezado.Controls.Add(Me.Label2)
        Me.gboxEncabezado.Controls.Add(Me.TxtServicioTaller)
        Me.gboxEncabezado.Controls.Add(Me.CmbSucursalTaller)
        Me.gboxEncabezado.Controls.Add(Me.Label57)
        Me.gboxEncabezado.Controls.Add(Me.CmbSucursalAlmacen)
        Me.gboxEncabezado.Controls.Add(Me.Label10)
        Me.gboxEncabezado.Controls.Add(Me.Label9)
        Me.gboxEncabezado.Controls.Add(Me.CmbEmpresa)
        Me.gboxEncabezado.Controls.Add(Me.Label60)
        Me.gboxEncabezado.Controls.Add(Me.TxtTipoMaquinaria1)
        Me.gboxEncabezado.Controls.Add(Me.TxtMarca1)
        Me.gboxEncabezado.Controls.Add(Me.Label58)
        Me.gboxEncabezado.Controls.Add(Me.Label43)
        Me.gboxEncabezado.Controls.Add(Me.TxtSerie1)
        Me.gboxEncabezado.Controls.Add(Me.Label44)
        Me.gboxEncabezado.Controls.Add(Me.TxtModelo1)
        Me.gboxEncabezado.Controls.Add(Me.TxtId_Maquinaria1)
        Me.gboxEncabezado.Controls.Add(Me.Label46)
        Me.gboxEncabezado.Controls.Add(Me.TxtCliente1)
        Me.gboxEncabezado.Dock = System.Windows.Forms.DockStyle.Top
        Me.gboxEncabezado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gboxEncabezado.Location = New System.Drawing.Point(3, 16)
        Me.gboxEncabezado.Name = "gboxEncabezado"
        Me.gboxEncabezado.Size = New System.Drawing.Size(885, 105)
        Me.gboxEncabezado.TabIndex = 397
        Me.gboxEncabezado.TabStop = False
        '
        'TxtEstatus
        '
        Me.TxtEstatus.BackColor = System.Drawing.Color.White
        Me.TxtEstatus.Enabled = False
        Me.TxtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatus.Location = New System.Drawing.Point(13, 80)
        Me.TxtEstatus.Name = "TxtEstatus"
        Me.TxtEstatus.Size = New System.Drawing.Size(69, 21)
        Me.TxtEstatus.TabIndex = 429
        Me.TxtEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtEstatus.Visible = False
        '
        'TxtCantPed
        '
        Me.TxtCantPed.BackColor = System.Drawing.Color.White
        Me.TxtCantPed.Enabled = False
        Me.TxtCantPed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantPed.Location = New System.Drawing.Point(502, 78)
        Me.TxtCantPed.Name = "TxtCantPed"
        Me.TxtCantPed.Size = New System.Drawing.Size(72, 21)
        Me.TxtCantPed.TabIndex = 420
        Me.TxtCantPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalPrecioVta
        '
        Me.txtTotalPrecioVta.BackColor = System.Drawing.Color.White
        Me.txtTotalPrecioVta.Enabled = False
        Me.txtTotalPrecioVta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPrecioVta.Location = New System.Drawing.Point(690, 78)
        Me.txtTotalPrecioVta.Name = "txtTotalPrecioVta"
        Me.txtTotalPrecioVta.Size = New System.Drawing.Size(90, 21)
        Me.txtTotalPrecioVta.TabIndex = 421
        Me.txtTotalPrecioVta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(609, 78)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(78, 21)
        Me.txtTotal.TabIndex = 422
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArtPed
        '
        Me.TxtArtPed.BackColor = System.Drawing.Color.White
        Me.TxtArtPed.Enabled = False
        Me.TxtArtPed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArtPed.Location = New System.Drawing.Point(427, 78)
        Me.TxtArtPed.Name = "TxtArtPed"
        Me.TxtArtPed.Size = New System.Drawing.Size(69, 21)
        Me.TxtArtPed.TabIndex = 419
        Me.TxtArtPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(618, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 426
        Me.Label15.Text = "Total Costo:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(690, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 13)
        Me.Label19.TabIndex = 425
        Me.Label19.Text = "Total Precio Venta:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(503, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 13)
        Me.Label28.TabIndex = 424
        Me.Label28.Text = "Cantidad      :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(429, 62)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 423
        Me.Label29.Text = "Articulos      :"
        '
        'TxtIdCliente1
        '
        Me.TxtIdCliente1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtIdCliente1.Enabled = False
        Me.TxtIdCliente1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdCliente1.Location = New System.Drawing.Point(14, 80)
        Me.TxtIdCliente1.Name = "TxtIdCliente1"
        Me.TxtIdCliente1.Size = New System.Drawing.Size(74, 21)
        Me.TxtIdCliente1.TabIndex = 396
        Me.TxtIdCliente1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "Cliente :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(331, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 417
        Me.Label2.Text = "Servicio Taller:"
        '
        'TxtServicioTaller
        '
        Me.TxtServicioTaller.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtServicioTaller.Enabled = False
        Me.TxtServicioTaller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServicioTaller.Location = New System.Drawing.Point(330, 40)
        Me.TxtServicioTaller.Name = "TxtServicioTaller"
        Me.TxtServicioTaller.Size = New System.Drawing.Size(112, 21)
        Me.TxtServicioTaller.TabIndex = 416
        Me.TxtServicioTaller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbSucursalTaller
        '
        Me.CmbSucursalTaller.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursalTaller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursalTaller.Enabled = False
        Me.CmbSucursalTaller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursalTaller.FormattingEnabled = True
        Me.CmbSucursalTaller.Location = New System.Drawing.Point(224, 40)
        Me.CmbSucursalTaller.Name = "CmbSucursalTaller"
        Me.CmbSucursalTaller.Size = New System.Drawing.Size(100, 21)
        Me.CmbSucursalTaller.TabIndex = 414
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(230, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 13)
        Me.Label57.TabIndex = 415
        Me.Label57.Text = "Taller:"
        '
        'CmbSucursalAlmacen
        '
        Me.CmbSucursalAlmacen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursalAlmacen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursalAlmacen.Enabled = False
        Me.CmbSucursalAlmacen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursalAlmacen.FormattingEnabled = True
        Me.CmbSucursalAlmacen.Location = New System.Drawing.Point(118, 40)
        Me.CmbSucursalAlmacen.Name = "CmbSucursalAlmacen"
        Me.CmbSucursalAlmacen.Size = New System.Drawing.Size(100, 21)
        Me.CmbSucursalAlmacen.TabIndex = 411
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(129, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 413
        Me.Label10.Text = "Almacen:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 412
        Me.Label9.Text = "Empresa :"
        '
        'CmbEmpresa
        '
        Me.CmbEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpresa.Enabled = False
        Me.CmbEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEmpresa.FormattingEnabled = True
        Me.CmbEmpresa.Location = New System.Drawing.Point(6, 40)
        Me.CmbEmpresa.Name = "CmbEmpresa"
        Me.CmbEmpresa.Size = New System.Drawing.Size(106, 21)
        Me.CmbEmpresa.TabIndex = 410
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(711, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 13)
        Me.Label60.TabIndex = 407
        Me.Label60.Text = "Tipo "
        '
        'TxtTipoMaquinaria1
        '
        Me.TxtTipoMaquinaria1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTipoMaquinaria1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTipoMaquinaria1.Enabled = False
        Me.TxtTipoMaquinaria1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTipoMaquinaria1.Location = New System.Drawing.Point(684, 41)
        Me.TxtTipoMaquinaria1.Name = "TxtTipoMaquinaria1"
        Me.TxtTipoMaquinaria1.Size = New System.Drawing.Size(90, 20)
        Me.TxtTipoMaquinaria1.TabIndex = 406
        '
        'TxtMarca1
        '
        Me.TxtMarca1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtMarca1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMarca1.Enabled = False
        Me.TxtMarca1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMarca1.Location = New System.Drawing.Point(497, 41)
        Me.TxtMarca1.Name = "TxtMarca1"
        Me.TxtMarca1.Size = New System.Drawing.Size(111, 20)
        Me.TxtMarca1.TabIndex = 404
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(523, 21)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(36, 13)
        Me.Label58.TabIndex = 405
        Me.Label58.Text = "Marca"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(622, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 13)
        Me.Label43.TabIndex = 403
        Me.Label43.Text = "Modelo "
        '
        'TxtSerie1
        '
        Me.TxtSerie1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSerie1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerie1.Enabled = False
        Me.TxtSerie1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerie1.Location = New System.Drawing.Point(780, 41)
        Me.TxtSerie1.Name = "TxtSerie1"
        Me.TxtSerie1.Size = New System.Drawing.Size(99, 20)
        Me.TxtSerie1.TabIndex = 400
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(783, 21)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(98, 13)
        Me.Label44.TabIndex = 402
        Me.Label44.Text = "Numero de Serie    "
        '
        'TxtModelo1
        '
        Me.TxtModelo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtModelo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtModelo1.Enabled = False
        Me.TxtModelo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtModelo1.Location = New System.Drawing.Point(609, 41)
        Me.TxtModelo1.Name = "TxtModelo1"
        Me.TxtModelo1.Size = New System.Drawing.Size(75, 20)
        Me.TxtModelo1.TabIndex = 399
        '
        'TxtId_Maquinaria1
        '
        Me.TxtId_Maquinaria1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtId_Maquinaria1.Enabled = False
        Me.TxtId_Maquinaria1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtId_Maquinaria1.Location = New System.Drawing.Point(445, 40)
        Me.TxtId_Maquinaria1.Name = "TxtId_Maquinaria1"
        Me.TxtId_Maquinaria1.Size = New System.Drawing.Size(51, 21)
        Me.TxtId_Maquinaria1.TabIndex = 398
        Me.TxtId_Maquinaria1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(445, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(72, 13)
        Me.Label46.TabIndex = 401
        Me.Label46.Text = "Maquinaria   :"
        '
        'TxtCliente1
        '
        Me.TxtCliente1.BackColor = System.Drawing.Color.White
        Me.TxtCliente1.Enabled = False
        Me.TxtCliente1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCliente1.Location = New System.Drawing.Point(94, 80)
        Me.TxtCliente1.Name = "TxtCliente1"
        Me.TxtCliente1.Size = New System.Drawing.Size(324, 21)
        Me.TxtCliente1.TabIndex = 397
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.CmdDesActualizar)
        Me.FrameOpciones.Controls.Add(Me.CmdReporte)
        Me.FrameOpciones.Controls.Add(Me.CmdRefrescar)
        Me.FrameOpciones.Controls.Add(Me.CmdActualizar)
        Me.FrameOpciones.Controls.Add(Me.CmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.CmdCancela)
        Me.FrameOpciones.Controls.Add(Me.CmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.CmdSalir)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 385)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Size = New System.Drawing.Size(899, 60)
        Me.FrameOpciones.TabIndex = 102
        Me.FrameOpciones.TabStop = False
        '
        'CmdDesActualizar
        '
        Me.CmdDesActualizar.BackColor = System.Drawing.Color.White
        Me.CmdDesActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdDesActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdDesActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDesActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesActualizar.Image = CType(resources.GetObject("CmdDesActualizar.Image"), System.Drawing.Image)
        Me.CmdDesActualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdDesActualizar.Location = New System.Drawing.Point(218, 14)
        Me.CmdDesActualizar.Name = "CmdDesActualizar"
        Me.CmdDesActualizar.Size = New System.Drawing.Size(87, 40)
        Me.CmdDesActualizar.TabIndex = 28
        Me.CmdDesActualizar.Text = "DesActualizar"
        Me.CmdDesActualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDesActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDesActualizar.UseVisualStyleBackColor = False
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(507, 14)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(75, 40)
        Me.CmdReporte.TabIndex = 27
        Me.CmdReporte.Text = "Imprimir"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(431, 14)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(75, 40)
        Me.CmdRefrescar.TabIndex = 26
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'CmdActualizar
        '
        Me.CmdActualizar.BackColor = System.Drawing.Color.White
        Me.CmdActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizar.Image = CType(resources.GetObject("CmdActualizar.Image"), System.Drawing.Image)
        Me.CmdActualizar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdActualizar.Location = New System.Drawing.Point(125, 14)
        Me.CmdActualizar.Name = "CmdActualizar"
        Me.CmdActualizar.Size = New System.Drawing.Size(87, 40)
        Me.CmdActualizar.TabIndex = 22
        Me.CmdActualizar.Text = "Actualizar"
        Me.CmdActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualizar.UseVisualStyleBackColor = False
        '
        'CmdConsultar
        '
        Me.CmdConsultar.BackColor = System.Drawing.Color.White
        Me.CmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConsultar.Image = CType(resources.GetObject("CmdConsultar.Image"), System.Drawing.Image)
        Me.CmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdConsultar.Location = New System.Drawing.Point(32, 14)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(87, 40)
        Me.CmdConsultar.TabIndex = 19
        Me.CmdConsultar.Text = "Revizar"
        Me.CmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdConsultar.UseVisualStyleBackColor = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(736, 14)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(75, 40)
        Me.CmdCancela.TabIndex = 24
        Me.CmdCancela.Text = "&Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(659, 14)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(75, 40)
        Me.CmdAceptar.TabIndex = 23
        Me.CmdAceptar.Text = "&Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(813, 14)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(75, 40)
        Me.CmdSalir.TabIndex = 25
        Me.CmdSalir.Text = "&Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'FrmPedidosServicioTaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Name = "FrmPedidosServicioTaller"
        Me.Text = "Pedidos de Compras"
        Me.SSTab.ResumeLayout(False)
        Me.TabPedidos.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.GridPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabArticulos.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxEncabezado.ResumeLayout(False)
        Me.gboxEncabezado.PerformLayout()
        Me.FrameOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
