Partial Class frmArticulos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticulos))
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.btnDimensiones = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SsTab = New System.Windows.Forms.TabControl()
        Me.Catalogo = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.cboFiltroUnidadVenta = New System.Windows.Forms.ComboBox()
        Me.cboFiltroUnidadCompra = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BtnAplicaciones = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCodigoProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ChkSinInv = New System.Windows.Forms.CheckBox()
        Me.ChkInventariable = New System.Windows.Forms.CheckBox()
        Me.CboMarcasConsulta = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoSDK = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboOrden = New System.Windows.Forms.ComboBox()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.TxtCodigoInternoConsulta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CboDivisionConsulta = New System.Windows.Forms.ComboBox()
        Me.TxtCodigoBarConsulta = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboDeptoConsulta = New System.Windows.Forms.ComboBox()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.CboFamiliaConsulta = New System.Windows.Forms.ComboBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodigoInterno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodigoBarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColcClaveProdServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAplicaciones = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colc_ClaveUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDivision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFamilia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colestatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUvta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCvta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Peso_UVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUemb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCEmb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Generales = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtUnidadVenta1 = New System.Windows.Forms.TextBox()
        Me.txtUnidadOperacion1 = New System.Windows.Forms.TextBox()
        Me.txtUnidadVenta2 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCapacidadVenta1 = New System.Windows.Forms.TextBox()
        Me.txtCapacidadOperacion1 = New System.Windows.Forms.TextBox()
        Me.txtUnidadCompra1 = New System.Windows.Forms.TextBox()
        Me.lblCantidadCompra = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtPesoUVta = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbIvaFron = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCapacidadBase = New System.Windows.Forms.TextBox()
        Me.CmbUnidadBase = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCapacidadCompra = New System.Windows.Forms.TextBox()
        Me.CmbUnidadCompra = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblcUnidadMedida = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCodigoProveedor = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGenerico2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtGenerico1 = New System.Windows.Forms.TextBox()
        Me.chkCodigoAut = New System.Windows.Forms.CheckBox()
        Me.chkEsInventariable = New System.Windows.Forms.CheckBox()
        Me.chkEsKIT = New System.Windows.Forms.CheckBox()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCapacidadVta = New System.Windows.Forms.TextBox()
        Me.CmbIva = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnNvaMarca = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodigoBarra = New System.Windows.Forms.TextBox()
        Me.BtnNuevaMarca = New System.Windows.Forms.Button()
        Me.BtnNuevoDepartamento = New System.Windows.Forms.Button()
        Me.BtnNuevaDivision = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtComentarios = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbDepartamento = New System.Windows.Forms.ComboBox()
        Me.CmbUnidadVta = New System.Windows.Forms.ComboBox()
        Me.CmbFamilia = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.CmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbDivision = New System.Windows.Forms.ComboBox()
        Me.TxtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.Dialogo = New System.Windows.Forms.OpenFileDialog()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.chkEsObjetoImpuesto = New System.Windows.Forms.CheckBox()
        Me.FrameOpciones.SuspendLayout()
        Me.SsTab.SuspendLayout()
        Me.Catalogo.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Generales.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbIvaFron, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbIva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.btnDimensiones)
        Me.FrameOpciones.Controls.Add(Me.cmdEliminar)
        Me.FrameOpciones.Controls.Add(Me.cmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.cmdModificar)
        Me.FrameOpciones.Controls.Add(Me.cmdNuevo)
        Me.FrameOpciones.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameOpciones.Controls.Add(Me.CmdCancela)
        Me.FrameOpciones.Controls.Add(Me.CmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.CmdSalir)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 516)
        Me.FrameOpciones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameOpciones.Size = New System.Drawing.Size(1210, 75)
        Me.FrameOpciones.TabIndex = 2
        Me.FrameOpciones.TabStop = False
        '
        'btnDimensiones
        '
        Me.btnDimensiones.BackColor = System.Drawing.Color.White
        Me.btnDimensiones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDimensiones.Image = CType(resources.GetObject("btnDimensiones.Image"), System.Drawing.Image)
        Me.btnDimensiones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDimensiones.Location = New System.Drawing.Point(614, 14)
        Me.btnDimensiones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDimensiones.Name = "btnDimensiones"
        Me.btnDimensiones.Size = New System.Drawing.Size(105, 55)
        Me.btnDimensiones.TabIndex = 28
        Me.btnDimensiones.Text = "&Dimensiones"
        Me.btnDimensiones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDimensiones.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.White
        Me.cmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminar.Image = CType(resources.GetObject("cmdEliminar.Image"), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEliminar.Location = New System.Drawing.Point(364, 14)
        Me.cmdEliminar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(120, 55)
        Me.cmdEliminar.TabIndex = 22
        Me.cmdEliminar.Text = "&Eliminar"
        Me.cmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.White
        Me.cmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.ForeColor = System.Drawing.Color.Black
        Me.cmdConsultar.Image = CType(resources.GetObject("cmdConsultar.Image"), System.Drawing.Image)
        Me.cmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultar.Location = New System.Drawing.Point(248, 14)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(113, 55)
        Me.cmdConsultar.TabIndex = 21
        Me.cmdConsultar.Text = "&Consultar"
        Me.cmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.White
        Me.cmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificar.ForeColor = System.Drawing.Color.Black
        Me.cmdModificar.Image = CType(resources.GetObject("cmdModificar.Image"), System.Drawing.Image)
        Me.cmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdModificar.Location = New System.Drawing.Point(132, 14)
        Me.cmdModificar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(113, 55)
        Me.cmdModificar.TabIndex = 20
        Me.cmdModificar.Text = "&Modificar"
        Me.cmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdModificar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.White
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(16, 14)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(113, 55)
        Me.cmdNuevo.TabIndex = 19
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'BtnExportarAExcel
        '
        Me.BtnExportarAExcel.BackColor = System.Drawing.Color.White
        Me.BtnExportarAExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExportarAExcel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExportarAExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExportarAExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportarAExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExportarAExcel.Image = CType(resources.GetObject("BtnExportarAExcel.Image"), System.Drawing.Image)
        Me.BtnExportarAExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(487, 14)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(120, 55)
        Me.BtnExportarAExcel.TabIndex = 23
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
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
        Me.CmdCancela.Location = New System.Drawing.Point(963, 12)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(112, 55)
        Me.CmdCancela.TabIndex = 25
        Me.CmdCancela.Text = "Cancelar"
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
        Me.CmdAceptar.Location = New System.Drawing.Point(847, 12)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(112, 55)
        Me.CmdAceptar.TabIndex = 24
        Me.CmdAceptar.Text = "Aceptar"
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
        Me.CmdSalir.Location = New System.Drawing.Point(1077, 12)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(120, 55)
        Me.CmdSalir.TabIndex = 26
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'SsTab
        '
        Me.SsTab.Controls.Add(Me.Catalogo)
        Me.SsTab.Controls.Add(Me.Generales)
        Me.SsTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SsTab.Location = New System.Drawing.Point(0, 0)
        Me.SsTab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SsTab.Name = "SsTab"
        Me.SsTab.SelectedIndex = 0
        Me.SsTab.Size = New System.Drawing.Size(1210, 498)
        Me.SsTab.TabIndex = 0
        '
        'Catalogo
        '
        Me.Catalogo.Controls.Add(Me.FrameConsultas)
        Me.Catalogo.Controls.Add(Me.Grid)
        Me.Catalogo.Location = New System.Drawing.Point(4, 25)
        Me.Catalogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Catalogo.Name = "Catalogo"
        Me.Catalogo.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Catalogo.Size = New System.Drawing.Size(1202, 469)
        Me.Catalogo.TabIndex = 0
        Me.Catalogo.Text = "Catalogo de Articulos"
        Me.Catalogo.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.cboFiltroUnidadVenta)
        Me.FrameConsultas.Controls.Add(Me.cboFiltroUnidadCompra)
        Me.FrameConsultas.Controls.Add(Me.Label40)
        Me.FrameConsultas.Controls.Add(Me.Label39)
        Me.FrameConsultas.Controls.Add(Me.BtnAplicaciones)
        Me.FrameConsultas.Controls.Add(Me.TextBox1)
        Me.FrameConsultas.Controls.Add(Me.Label26)
        Me.FrameConsultas.Controls.Add(Me.txtCodigoProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label19)
        Me.FrameConsultas.Controls.Add(Me.ChkSinInv)
        Me.FrameConsultas.Controls.Add(Me.ChkInventariable)
        Me.FrameConsultas.Controls.Add(Me.CboMarcasConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label22)
        Me.FrameConsultas.Controls.Add(Me.txtCodigoSDK)
        Me.FrameConsultas.Controls.Add(Me.Label25)
        Me.FrameConsultas.Controls.Add(Me.Label20)
        Me.FrameConsultas.Controls.Add(Me.CboOrden)
        Me.FrameConsultas.Controls.Add(Me.CmdReporte)
        Me.FrameConsultas.Controls.Add(Me.TxtCodigoInternoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label15)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.CboDivisionConsulta)
        Me.FrameConsultas.Controls.Add(Me.TxtCodigoBarConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label54)
        Me.FrameConsultas.Controls.Add(Me.txtFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label53)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboDeptoConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboFamiliaConsulta)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 278)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.Size = New System.Drawing.Size(1194, 187)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'cboFiltroUnidadVenta
        '
        Me.cboFiltroUnidadVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboFiltroUnidadVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltroUnidadVenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFiltroUnidadVenta.FormattingEnabled = True
        Me.cboFiltroUnidadVenta.Location = New System.Drawing.Point(886, 99)
        Me.cboFiltroUnidadVenta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboFiltroUnidadVenta.Name = "cboFiltroUnidadVenta"
        Me.cboFiltroUnidadVenta.Size = New System.Drawing.Size(148, 25)
        Me.cboFiltroUnidadVenta.TabIndex = 322
        '
        'cboFiltroUnidadCompra
        '
        Me.cboFiltroUnidadCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboFiltroUnidadCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltroUnidadCompra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFiltroUnidadCompra.FormattingEnabled = True
        Me.cboFiltroUnidadCompra.Location = New System.Drawing.Point(886, 72)
        Me.cboFiltroUnidadCompra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboFiltroUnidadCompra.Name = "cboFiltroUnidadCompra"
        Me.cboFiltroUnidadCompra.Size = New System.Drawing.Size(148, 25)
        Me.cboFiltroUnidadCompra.TabIndex = 321
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(781, 105)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(98, 17)
        Me.Label40.TabIndex = 320
        Me.Label40.Text = "Unidad Venta :"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(781, 77)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 17)
        Me.Label39.TabIndex = 319
        Me.Label39.Text = "Unidad Compra:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnAplicaciones
        '
        Me.BtnAplicaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAplicaciones.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnAplicaciones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAplicaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAplicaciones.Location = New System.Drawing.Point(339, 156)
        Me.BtnAplicaciones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnAplicaciones.Name = "BtnAplicaciones"
        Me.BtnAplicaciones.Size = New System.Drawing.Size(63, 25)
        Me.BtnAplicaciones.TabIndex = 318
        Me.BtnAplicaciones.Text = "..."
        Me.BtnAplicaciones.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(149, 155)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(184, 24)
        Me.TextBox1.TabIndex = 317
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 159)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(109, 17)
        Me.Label26.TabIndex = 316
        Me.Label26.Text = "Aplicaciones      :"
        '
        'txtCodigoProveedorConsulta
        '
        Me.txtCodigoProveedorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigoProveedorConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoProveedorConsulta.Location = New System.Drawing.Point(149, 126)
        Me.txtCodigoProveedorConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCodigoProveedorConsulta.MaxLength = 20
        Me.txtCodigoProveedorConsulta.Name = "txtCodigoProveedorConsulta"
        Me.txtCodigoProveedorConsulta.Size = New System.Drawing.Size(184, 24)
        Me.txtCodigoProveedorConsulta.TabIndex = 314
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 130)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 17)
        Me.Label19.TabIndex = 315
        Me.Label19.Text = "Codigo Proveedor    :"
        '
        'ChkSinInv
        '
        Me.ChkSinInv.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ChkSinInv.Checked = True
        Me.ChkSinInv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSinInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSinInv.Location = New System.Drawing.Point(808, 47)
        Me.ChkSinInv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ChkSinInv.Name = "ChkSinInv"
        Me.ChkSinInv.Size = New System.Drawing.Size(226, 22)
        Me.ChkSinInv.TabIndex = 313
        Me.ChkSinInv.Text = "...SIN INVENTARIAR"
        Me.ChkSinInv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSinInv.UseVisualStyleBackColor = False
        '
        'ChkInventariable
        '
        Me.ChkInventariable.BackColor = System.Drawing.Color.Chartreuse
        Me.ChkInventariable.Checked = True
        Me.ChkInventariable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInventariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInventariable.Location = New System.Drawing.Point(808, 20)
        Me.ChkInventariable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ChkInventariable.Name = "ChkInventariable"
        Me.ChkInventariable.Size = New System.Drawing.Size(226, 30)
        Me.ChkInventariable.TabIndex = 312
        Me.ChkInventariable.Text = "...........INVENTARIABLE"
        Me.ChkInventariable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInventariable.UseVisualStyleBackColor = False
        '
        'CboMarcasConsulta
        '
        Me.CboMarcasConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMarcasConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMarcasConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMarcasConsulta.FormattingEnabled = True
        Me.CboMarcasConsulta.Location = New System.Drawing.Point(548, 105)
        Me.CboMarcasConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboMarcasConsulta.Name = "CboMarcasConsulta"
        Me.CboMarcasConsulta.Size = New System.Drawing.Size(225, 25)
        Me.CboMarcasConsulta.TabIndex = 310
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(470, 109)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 17)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Marca :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoSDK
        '
        Me.txtCodigoSDK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigoSDK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoSDK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSDK.Location = New System.Drawing.Point(149, 48)
        Me.txtCodigoSDK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCodigoSDK.MaxLength = 20
        Me.txtCodigoSDK.Name = "txtCodigoSDK"
        Me.txtCodigoSDK.Size = New System.Drawing.Size(184, 24)
        Me.txtCodigoSDK.TabIndex = 307
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 52)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(119, 17)
        Me.Label25.TabIndex = 304
        Me.Label25.Text = "Articulo SDK     :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(435, 165)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 17)
        Me.Label20.TabIndex = 300
        Me.Label20.Text = "Ordenar Por   :"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboOrden
        '
        Me.CboOrden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboOrden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOrden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboOrden.FormattingEnabled = True
        Me.CboOrden.Items.AddRange(New Object() {"ARTICULO", "NOMBRE", "DIVISION", ""})
        Me.CboOrden.Location = New System.Drawing.Point(548, 161)
        Me.CboOrden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboOrden.Name = "CboOrden"
        Me.CboOrden.Size = New System.Drawing.Size(119, 25)
        Me.CboOrden.TabIndex = 11
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(1069, 132)
        Me.CmdReporte.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(120, 54)
        Me.CmdReporte.TabIndex = 18
        Me.CmdReporte.Text = "Reporte"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
        '
        'TxtCodigoInternoConsulta
        '
        Me.TxtCodigoInternoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoInternoConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoInternoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoInternoConsulta.Location = New System.Drawing.Point(149, 74)
        Me.TxtCodigoInternoConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtCodigoInternoConsulta.Name = "TxtCodigoInternoConsulta"
        Me.TxtCodigoInternoConsulta.Size = New System.Drawing.Size(184, 24)
        Me.TxtCodigoInternoConsulta.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 79)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 17)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Codigo Interno :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(471, 25)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 17)
        Me.Label14.TabIndex = 297
        Me.Label14.Text = "Division :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboDivisionConsulta
        '
        Me.CboDivisionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDivisionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDivisionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDivisionConsulta.FormattingEnabled = True
        Me.CboDivisionConsulta.Location = New System.Drawing.Point(548, 21)
        Me.CboDivisionConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboDivisionConsulta.Name = "CboDivisionConsulta"
        Me.CboDivisionConsulta.Size = New System.Drawing.Size(225, 25)
        Me.CboDivisionConsulta.TabIndex = 12
        '
        'TxtCodigoBarConsulta
        '
        Me.TxtCodigoBarConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoBarConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoBarConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoBarConsulta.Location = New System.Drawing.Point(149, 100)
        Me.TxtCodigoBarConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtCodigoBarConsulta.MaxLength = 20
        Me.TxtCodigoBarConsulta.Name = "TxtCodigoBarConsulta"
        Me.TxtCodigoBarConsulta.Size = New System.Drawing.Size(184, 24)
        Me.TxtCodigoBarConsulta.TabIndex = 8
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(7, 105)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(108, 17)
        Me.Label54.TabIndex = 294
        Me.Label54.Text = "Codigo Barra    :"
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(149, 22)
        Me.txtFiltro.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(315, 24)
        Me.txtFiltro.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(9, 26)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(86, 17)
        Me.Label53.TabIndex = 293
        Me.Label53.Text = "Nombre      :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(3, 1)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(532, 12)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(470, 84)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "Familia :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(947, 132)
        Me.CmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(120, 54)
        Me.CmdRefrescar.TabIndex = 17
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(467, 136)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Estatus  :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(471, 55)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Depto :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboDeptoConsulta
        '
        Me.CboDeptoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDeptoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDeptoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDeptoConsulta.FormattingEnabled = True
        Me.CboDeptoConsulta.Location = New System.Drawing.Point(548, 48)
        Me.CboDeptoConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboDeptoConsulta.Name = "CboDeptoConsulta"
        Me.CboDeptoConsulta.Size = New System.Drawing.Size(225, 25)
        Me.CboDeptoConsulta.TabIndex = 13
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "ACTIVO", "INACTIVO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(548, 133)
        Me.CboEstatusConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(119, 25)
        Me.CboEstatusConsulta.TabIndex = 9
        '
        'CboFamiliaConsulta
        '
        Me.CboFamiliaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboFamiliaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFamiliaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFamiliaConsulta.FormattingEnabled = True
        Me.CboFamiliaConsulta.Location = New System.Drawing.Point(548, 76)
        Me.CboFamiliaConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboFamiliaConsulta.Name = "CboFamiliaConsulta"
        Me.CboFamiliaConsulta.Size = New System.Drawing.Size(225, 25)
        Me.CboFamiliaConsulta.TabIndex = 14
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColArticulo, Me.ColCodigoInterno, Me.ColCodigoBarras, Me.ColCodProveedor, Me.ColcClaveProdServ, Me.ColAplicaciones, Me.ColNombre, Me.UVta, Me.Colc_ClaveUnidad, Me.ColDivision, Me.ColDepto, Me.ColFamilia, Me.ColMarca, Me.ColIva, Me.Colestatus, Me.ColFum, Me.ColId_Usuario, Me.ColUvta, Me.ColCvta, Me.Peso_UVta, Me.ColUemb, Me.ColCEmb})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersWidth = 62
        Me.Grid.Size = New System.Drawing.Size(1194, 199)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo SDK"
        Me.ColArticulo.MinimumWidth = 8
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 107
        '
        'ColCodigoInterno
        '
        Me.ColCodigoInterno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCodigoInterno.HeaderText = "Codigo Interno"
        Me.ColCodigoInterno.MinimumWidth = 8
        Me.ColCodigoInterno.Name = "ColCodigoInterno"
        Me.ColCodigoInterno.Width = 118
        '
        'ColCodigoBarras
        '
        Me.ColCodigoBarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCodigoBarras.HeaderText = "Codigo de Barras"
        Me.ColCodigoBarras.MinimumWidth = 8
        Me.ColCodigoBarras.Name = "ColCodigoBarras"
        Me.ColCodigoBarras.Width = 135
        '
        'ColCodProveedor
        '
        Me.ColCodProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCodProveedor.HeaderText = "Codigo Proveedor"
        Me.ColCodProveedor.MinimumWidth = 8
        Me.ColCodProveedor.Name = "ColCodProveedor"
        Me.ColCodProveedor.Width = 138
        '
        'ColcClaveProdServ
        '
        Me.ColcClaveProdServ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColcClaveProdServ.HeaderText = "c_ClaveProdServ"
        Me.ColcClaveProdServ.MinimumWidth = 8
        Me.ColcClaveProdServ.Name = "ColcClaveProdServ"
        Me.ColcClaveProdServ.Width = 146
        '
        'ColAplicaciones
        '
        Me.ColAplicaciones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColAplicaciones.HeaderText = "Aplicaciones"
        Me.ColAplicaciones.MinimumWidth = 8
        Me.ColAplicaciones.Name = "ColAplicaciones"
        Me.ColAplicaciones.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAplicaciones.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColAplicaciones.Width = 116
        '
        'ColNombre
        '
        Me.ColNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.MinimumWidth = 8
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 87
        '
        'UVta
        '
        Me.UVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UVta.HeaderText = "U/Vta"
        Me.UVta.MinimumWidth = 8
        Me.UVta.Name = "UVta"
        Me.UVta.Width = 72
        '
        'Colc_ClaveUnidad
        '
        Me.Colc_ClaveUnidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colc_ClaveUnidad.HeaderText = "c_ClaveUnidad"
        Me.Colc_ClaveUnidad.MinimumWidth = 8
        Me.Colc_ClaveUnidad.Name = "Colc_ClaveUnidad"
        Me.Colc_ClaveUnidad.Width = 132
        '
        'ColDivision
        '
        Me.ColDivision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDivision.HeaderText = "Division"
        Me.ColDivision.MinimumWidth = 8
        Me.ColDivision.Name = "ColDivision"
        Me.ColDivision.Width = 86
        '
        'ColDepto
        '
        Me.ColDepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDepto.HeaderText = "Depto"
        Me.ColDepto.MinimumWidth = 8
        Me.ColDepto.Name = "ColDepto"
        Me.ColDepto.Width = 75
        '
        'ColFamilia
        '
        Me.ColFamilia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFamilia.HeaderText = "Familia"
        Me.ColFamilia.MinimumWidth = 8
        Me.ColFamilia.Name = "ColFamilia"
        Me.ColFamilia.Width = 81
        '
        'ColMarca
        '
        Me.ColMarca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMarca.HeaderText = "Marca"
        Me.ColMarca.MinimumWidth = 8
        Me.ColMarca.Name = "ColMarca"
        Me.ColMarca.Width = 76
        '
        'ColIva
        '
        Me.ColIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColIva.HeaderText = "Iva"
        Me.ColIva.MinimumWidth = 8
        Me.ColIva.Name = "ColIva"
        Me.ColIva.Width = 55
        '
        'Colestatus
        '
        Me.Colestatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colestatus.HeaderText = "Estatus"
        Me.Colestatus.MinimumWidth = 8
        Me.Colestatus.Name = "Colestatus"
        Me.Colestatus.Width = 84
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.MinimumWidth = 8
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 64
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Usuario.HeaderText = "Id_Usuario"
        Me.ColId_Usuario.MinimumWidth = 8
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 105
        '
        'ColUvta
        '
        Me.ColUvta.HeaderText = "Unidad Venta"
        Me.ColUvta.MinimumWidth = 8
        Me.ColUvta.Name = "ColUvta"
        Me.ColUvta.Width = 150
        '
        'ColCvta
        '
        Me.ColCvta.HeaderText = "Capacidad Venta"
        Me.ColCvta.MinimumWidth = 8
        Me.ColCvta.Name = "ColCvta"
        Me.ColCvta.Width = 150
        '
        'Peso_UVta
        '
        Me.Peso_UVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Peso_UVta.HeaderText = "Peso KG"
        Me.Peso_UVta.MinimumWidth = 8
        Me.Peso_UVta.Name = "Peso_UVta"
        Me.Peso_UVta.Width = 86
        '
        'ColUemb
        '
        Me.ColUemb.HeaderText = "Unidad Operación"
        Me.ColUemb.MinimumWidth = 8
        Me.ColUemb.Name = "ColUemb"
        Me.ColUemb.Width = 150
        '
        'ColCEmb
        '
        Me.ColCEmb.HeaderText = "Capacidad Operación"
        Me.ColCEmb.MinimumWidth = 8
        Me.ColCEmb.Name = "ColCEmb"
        Me.ColCEmb.Width = 150
        '
        'Generales
        '
        Me.Generales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Generales.Controls.Add(Me.GroupBox2)
        Me.Generales.Location = New System.Drawing.Point(4, 25)
        Me.Generales.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Generales.Name = "Generales"
        Me.Generales.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Generales.Size = New System.Drawing.Size(1202, 469)
        Me.Generales.TabIndex = 1
        Me.Generales.Text = "Datos Generales del Articulo"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Linen
        Me.GroupBox2.Controls.Add(Me.chkEsObjetoImpuesto)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.txtUnidadVenta1)
        Me.GroupBox2.Controls.Add(Me.txtUnidadOperacion1)
        Me.GroupBox2.Controls.Add(Me.txtUnidadVenta2)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtCapacidadVenta1)
        Me.GroupBox2.Controls.Add(Me.txtCapacidadOperacion1)
        Me.GroupBox2.Controls.Add(Me.txtUnidadCompra1)
        Me.GroupBox2.Controls.Add(Me.lblCantidadCompra)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtPesoUVta)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.cmbIvaFron)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtCapacidadBase)
        Me.GroupBox2.Controls.Add(Me.CmbUnidadBase)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.txtCapacidadCompra)
        Me.GroupBox2.Controls.Add(Me.CmbUnidadCompra)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblcUnidadMedida)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtCodigoProveedor)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtGenerico2)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txtGenerico1)
        Me.GroupBox2.Controls.Add(Me.chkCodigoAut)
        Me.GroupBox2.Controls.Add(Me.chkEsInventariable)
        Me.GroupBox2.Controls.Add(Me.chkEsKIT)
        Me.GroupBox2.Controls.Add(Me.btnbuscar)
        Me.GroupBox2.Controls.Add(Me.pictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtCapacidadVta)
        Me.GroupBox2.Controls.Add(Me.CmbIva)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.btnNvaMarca)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.CmbMarca)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtCodigoBarra)
        Me.GroupBox2.Controls.Add(Me.BtnNuevaMarca)
        Me.GroupBox2.Controls.Add(Me.BtnNuevoDepartamento)
        Me.GroupBox2.Controls.Add(Me.BtnNuevaDivision)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtComentarios)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.CmbDepartamento)
        Me.GroupBox2.Controls.Add(Me.CmbUnidadVta)
        Me.GroupBox2.Controls.Add(Me.CmbFamilia)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TxtCodigo)
        Me.GroupBox2.Controls.Add(Me.CmbEstatus)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.CmbDivision)
        Me.GroupBox2.Controls.Add(Me.TxtNombreArticulo)
        Me.GroupBox2.Controls.Add(Me.TxtArticulo)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(1194, 461)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(700, 347)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 17)
        Me.Label37.TabIndex = 399
        Me.Label37.Text = "Unidad Venta"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(903, 347)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(93, 17)
        Me.Label38.TabIndex = 398
        Me.Label38.Text = "Unidad Base"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(900, 292)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 17)
        Me.Label36.TabIndex = 397
        Me.Label36.Text = "Unidad Venta"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(700, 292)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(115, 17)
        Me.Label35.TabIndex = 396
        Me.Label35.Text = "Unidad Compra"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUnidadVenta1
        '
        Me.txtUnidadVenta1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUnidadVenta1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadVenta1.Enabled = False
        Me.txtUnidadVenta1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadVenta1.Location = New System.Drawing.Point(925, 316)
        Me.txtUnidadVenta1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUnidadVenta1.MaxLength = 16
        Me.txtUnidadVenta1.Name = "txtUnidadVenta1"
        Me.txtUnidadVenta1.ReadOnly = True
        Me.txtUnidadVenta1.Size = New System.Drawing.Size(91, 24)
        Me.txtUnidadVenta1.TabIndex = 395
        Me.txtUnidadVenta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUnidadOperacion1
        '
        Me.txtUnidadOperacion1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUnidadOperacion1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadOperacion1.Enabled = False
        Me.txtUnidadOperacion1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadOperacion1.Location = New System.Drawing.Point(925, 367)
        Me.txtUnidadOperacion1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUnidadOperacion1.MaxLength = 16
        Me.txtUnidadOperacion1.Name = "txtUnidadOperacion1"
        Me.txtUnidadOperacion1.ReadOnly = True
        Me.txtUnidadOperacion1.Size = New System.Drawing.Size(91, 24)
        Me.txtUnidadOperacion1.TabIndex = 394
        Me.txtUnidadOperacion1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUnidadVenta2
        '
        Me.txtUnidadVenta2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUnidadVenta2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadVenta2.Enabled = False
        Me.txtUnidadVenta2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadVenta2.Location = New System.Drawing.Point(727, 368)
        Me.txtUnidadVenta2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUnidadVenta2.MaxLength = 16
        Me.txtUnidadVenta2.Name = "txtUnidadVenta2"
        Me.txtUnidadVenta2.ReadOnly = True
        Me.txtUnidadVenta2.Size = New System.Drawing.Size(91, 24)
        Me.txtUnidadVenta2.TabIndex = 393
        Me.txtUnidadVenta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(692, 370)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(17, 17)
        Me.Label32.TabIndex = 392
        Me.Label32.Text = "1"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCapacidadVenta1
        '
        Me.txtCapacidadVenta1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacidadVenta1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacidadVenta1.Enabled = False
        Me.txtCapacidadVenta1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidadVenta1.Location = New System.Drawing.Point(864, 316)
        Me.txtCapacidadVenta1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCapacidadVenta1.MaxLength = 16
        Me.txtCapacidadVenta1.Name = "txtCapacidadVenta1"
        Me.txtCapacidadVenta1.ReadOnly = True
        Me.txtCapacidadVenta1.Size = New System.Drawing.Size(53, 24)
        Me.txtCapacidadVenta1.TabIndex = 391
        Me.txtCapacidadVenta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCapacidadOperacion1
        '
        Me.txtCapacidadOperacion1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacidadOperacion1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacidadOperacion1.Enabled = False
        Me.txtCapacidadOperacion1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidadOperacion1.Location = New System.Drawing.Point(864, 367)
        Me.txtCapacidadOperacion1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCapacidadOperacion1.MaxLength = 16
        Me.txtCapacidadOperacion1.Name = "txtCapacidadOperacion1"
        Me.txtCapacidadOperacion1.ReadOnly = True
        Me.txtCapacidadOperacion1.Size = New System.Drawing.Size(53, 24)
        Me.txtCapacidadOperacion1.TabIndex = 390
        Me.txtCapacidadOperacion1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUnidadCompra1
        '
        Me.txtUnidadCompra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUnidadCompra1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidadCompra1.Enabled = False
        Me.txtUnidadCompra1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadCompra1.Location = New System.Drawing.Point(727, 316)
        Me.txtUnidadCompra1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtUnidadCompra1.MaxLength = 16
        Me.txtUnidadCompra1.Name = "txtUnidadCompra1"
        Me.txtUnidadCompra1.ReadOnly = True
        Me.txtUnidadCompra1.Size = New System.Drawing.Size(91, 24)
        Me.txtUnidadCompra1.TabIndex = 389
        Me.txtUnidadCompra1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCantidadCompra
        '
        Me.lblCantidadCompra.AutoSize = True
        Me.lblCantidadCompra.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadCompra.Location = New System.Drawing.Point(692, 316)
        Me.lblCantidadCompra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCantidadCompra.Name = "lblCantidadCompra"
        Me.lblCantidadCompra.Size = New System.Drawing.Size(17, 17)
        Me.lblCantidadCompra.TabIndex = 387
        Me.lblCantidadCompra.Text = "1"
        Me.lblCantidadCompra.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Label34.Location = New System.Drawing.Point(824, 339)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(25, 24)
        Me.Label34.TabIndex = 384
        Me.Label34.Text = "="
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Location = New System.Drawing.Point(461, 374)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(91, 13)
        Me.GroupBox4.TabIndex = 380
        Me.GroupBox4.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox3.Location = New System.Drawing.Point(460, 316)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(91, 13)
        Me.GroupBox3.TabIndex = 379
        Me.GroupBox3.TabStop = False
        '
        'txtPesoUVta
        '
        Me.txtPesoUVta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPesoUVta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesoUVta.Enabled = False
        Me.txtPesoUVta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesoUVta.Location = New System.Drawing.Point(460, 337)
        Me.txtPesoUVta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPesoUVta.MaxLength = 16
        Me.txtPesoUVta.Name = "txtPesoUVta"
        Me.txtPesoUVta.Size = New System.Drawing.Size(91, 24)
        Me.txtPesoUVta.TabIndex = 344
        Me.txtPesoUVta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(467, 291)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 17)
        Me.Label31.TabIndex = 379
        Me.Label31.Text = "Peso en Kg"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(449, 293)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(3, 95)
        Me.GroupBox1.TabIndex = 378
        Me.GroupBox1.TabStop = False
        '
        'cmbIvaFron
        '
        Me.cmbIvaFron.Location = New System.Drawing.Point(158, 422)
        Me.cmbIvaFron.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbIvaFron.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.cmbIvaFron.Name = "cmbIvaFron"
        Me.cmbIvaFron.Size = New System.Drawing.Size(53, 24)
        Me.cmbIvaFron.TabIndex = 348
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(21, 424)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 17)
        Me.Label27.TabIndex = 377
        Me.Label27.Text = "IVA FRONTERA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 367)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 17)
        Me.Label2.TabIndex = 375
        Me.Label2.Text = "Base"
        '
        'txtCapacidadBase
        '
        Me.txtCapacidadBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacidadBase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacidadBase.Enabled = False
        Me.txtCapacidadBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidadBase.Location = New System.Drawing.Point(346, 363)
        Me.txtCapacidadBase.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCapacidadBase.MaxLength = 16
        Me.txtCapacidadBase.Name = "txtCapacidadBase"
        Me.txtCapacidadBase.Size = New System.Drawing.Size(91, 24)
        Me.txtCapacidadBase.TabIndex = 346
        Me.txtCapacidadBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbUnidadBase
        '
        Me.CmbUnidadBase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUnidadBase.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUnidadBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbUnidadBase.Enabled = False
        Me.CmbUnidadBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbUnidadBase.FormattingEnabled = True
        Me.CmbUnidadBase.Location = New System.Drawing.Point(158, 363)
        Me.CmbUnidadBase.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbUnidadBase.Name = "CmbUnidadBase"
        Me.CmbUnidadBase.Size = New System.Drawing.Size(169, 25)
        Me.CmbUnidadBase.TabIndex = 345
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(28, 342)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 17)
        Me.Label29.TabIndex = 373
        Me.Label29.Text = "Venta"
        '
        'txtCapacidadCompra
        '
        Me.txtCapacidadCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacidadCompra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacidadCompra.Enabled = False
        Me.txtCapacidadCompra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidadCompra.Location = New System.Drawing.Point(346, 310)
        Me.txtCapacidadCompra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCapacidadCompra.MaxLength = 16
        Me.txtCapacidadCompra.Name = "txtCapacidadCompra"
        Me.txtCapacidadCompra.ReadOnly = True
        Me.txtCapacidadCompra.Size = New System.Drawing.Size(91, 24)
        Me.txtCapacidadCompra.TabIndex = 370
        Me.txtCapacidadCompra.Text = "1"
        Me.txtCapacidadCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbUnidadCompra
        '
        Me.CmbUnidadCompra.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUnidadCompra.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUnidadCompra.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbUnidadCompra.Enabled = False
        Me.CmbUnidadCompra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbUnidadCompra.FormattingEnabled = True
        Me.CmbUnidadCompra.Location = New System.Drawing.Point(158, 310)
        Me.CmbUnidadCompra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbUnidadCompra.Name = "CmbUnidadCompra"
        Me.CmbUnidadCompra.Size = New System.Drawing.Size(169, 25)
        Me.CmbUnidadCompra.TabIndex = 368
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 317)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 17)
        Me.Label10.TabIndex = 369
        Me.Label10.Text = "Compra"
        '
        'lblcUnidadMedida
        '
        Me.lblcUnidadMedida.AutoSize = True
        Me.lblcUnidadMedida.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcUnidadMedida.Location = New System.Drawing.Point(111, 296)
        Me.lblcUnidadMedida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblcUnidadMedida.Name = "lblcUnidadMedida"
        Me.lblcUnidadMedida.Size = New System.Drawing.Size(0, 17)
        Me.lblcUnidadMedida.TabIndex = 367
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(368, 89)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 17)
        Me.Label17.TabIndex = 366
        Me.Label17.Text = "2 :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 85)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 17)
        Me.Label12.TabIndex = 365
        Me.Label12.Text = "Codigo Proveedor :"
        '
        'txtCodigoProveedor
        '
        Me.txtCodigoProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigoProveedor.Enabled = False
        Me.txtCodigoProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoProveedor.Location = New System.Drawing.Point(164, 85)
        Me.txtCodigoProveedor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCodigoProveedor.MaxLength = 25
        Me.txtCodigoProveedor.Name = "txtCodigoProveedor"
        Me.txtCodigoProveedor.Size = New System.Drawing.Size(195, 24)
        Me.txtCodigoProveedor.TabIndex = 364
        Me.txtCodigoProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(368, 55)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 17)
        Me.Label16.TabIndex = 363
        Me.Label16.Text = "1 :"
        '
        'txtGenerico2
        '
        Me.txtGenerico2.BackColor = System.Drawing.Color.Wheat
        Me.txtGenerico2.Enabled = False
        Me.txtGenerico2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGenerico2.Location = New System.Drawing.Point(401, 85)
        Me.txtGenerico2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtGenerico2.MaxLength = 25
        Me.txtGenerico2.Name = "txtGenerico2"
        Me.txtGenerico2.Size = New System.Drawing.Size(195, 24)
        Me.txtGenerico2.TabIndex = 362
        Me.txtGenerico2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(399, 22)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(125, 17)
        Me.Label28.TabIndex = 357
        Me.Label28.Text = "Codigos Genericos:"
        '
        'txtGenerico1
        '
        Me.txtGenerico1.BackColor = System.Drawing.Color.Wheat
        Me.txtGenerico1.Enabled = False
        Me.txtGenerico1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGenerico1.Location = New System.Drawing.Point(401, 52)
        Me.txtGenerico1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtGenerico1.MaxLength = 25
        Me.txtGenerico1.Name = "txtGenerico1"
        Me.txtGenerico1.Size = New System.Drawing.Size(195, 24)
        Me.txtGenerico1.TabIndex = 356
        Me.txtGenerico1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkCodigoAut
        '
        Me.chkCodigoAut.AutoSize = True
        Me.chkCodigoAut.BackColor = System.Drawing.Color.Yellow
        Me.chkCodigoAut.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkCodigoAut.Location = New System.Drawing.Point(7, 18)
        Me.chkCodigoAut.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkCodigoAut.Name = "chkCodigoAut"
        Me.chkCodigoAut.Size = New System.Drawing.Size(18, 17)
        Me.chkCodigoAut.TabIndex = 349
        Me.chkCodigoAut.UseVisualStyleBackColor = False
        '
        'chkEsInventariable
        '
        Me.chkEsInventariable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkEsInventariable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEsInventariable.Location = New System.Drawing.Point(643, 12)
        Me.chkEsInventariable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkEsInventariable.Name = "chkEsInventariable"
        Me.chkEsInventariable.Size = New System.Drawing.Size(157, 23)
        Me.chkEsInventariable.TabIndex = 348
        Me.chkEsInventariable.Text = "Es Inventariable"
        Me.chkEsInventariable.UseVisualStyleBackColor = False
        '
        'chkEsKIT
        '
        Me.chkEsKIT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkEsKIT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEsKIT.Location = New System.Drawing.Point(643, 32)
        Me.chkEsKIT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkEsKIT.Name = "chkEsKIT"
        Me.chkEsKIT.Size = New System.Drawing.Size(157, 23)
        Me.chkEsKIT.TabIndex = 347
        Me.chkEsKIT.Text = "Es Kit"
        Me.chkEsKIT.UseVisualStyleBackColor = False
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(828, 171)
        Me.btnbuscar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(89, 48)
        Me.btnbuscar.TabIndex = 346
        Me.btnbuscar.Text = "Buscar Imagen"
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pictureBox1.Location = New System.Drawing.Point(643, 55)
        Me.pictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(165, 166)
        Me.pictureBox1.TabIndex = 345
        Me.pictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(353, 289)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 17)
        Me.Label9.TabIndex = 344
        Me.Label9.Text = "Capacidad"
        '
        'txtCapacidadVta
        '
        Me.txtCapacidadVta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacidadVta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacidadVta.Enabled = False
        Me.txtCapacidadVta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidadVta.Location = New System.Drawing.Point(346, 337)
        Me.txtCapacidadVta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCapacidadVta.MaxLength = 16
        Me.txtCapacidadVta.Name = "txtCapacidadVta"
        Me.txtCapacidadVta.Size = New System.Drawing.Size(91, 24)
        Me.txtCapacidadVta.TabIndex = 343
        Me.txtCapacidadVta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbIva
        '
        Me.CmbIva.Location = New System.Drawing.Point(158, 396)
        Me.CmbIva.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbIva.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.CmbIva.Name = "CmbIva"
        Me.CmbIva.Size = New System.Drawing.Size(53, 24)
        Me.CmbIva.TabIndex = 347
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(91, 395)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 17)
        Me.Label21.TabIndex = 342
        Me.Label21.Text = "IVA "
        '
        'btnNvaMarca
        '
        Me.btnNvaMarca.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNvaMarca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNvaMarca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNvaMarca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNvaMarca.Location = New System.Drawing.Point(396, 181)
        Me.btnNvaMarca.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnNvaMarca.Name = "btnNvaMarca"
        Me.btnNvaMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNvaMarca.Size = New System.Drawing.Size(147, 28)
        Me.btnNvaMarca.TabIndex = 309
        Me.btnNvaMarca.Text = "...    Nueva Marca"
        Me.btnNvaMarca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNvaMarca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNvaMarca.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(23, 187)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(109, 17)
        Me.Label24.TabIndex = 310
        Me.Label24.Text = "Marca               :"
        '
        'CmbMarca
        '
        Me.CmbMarca.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMarca.Enabled = False
        Me.CmbMarca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMarca.FormattingEnabled = True
        Me.CmbMarca.Location = New System.Drawing.Point(164, 182)
        Me.CmbMarca.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbMarca.Name = "CmbMarca"
        Me.CmbMarca.Size = New System.Drawing.Size(228, 25)
        Me.CmbMarca.TabIndex = 308
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(27, 55)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 17)
        Me.Label8.TabIndex = 307
        Me.Label8.Text = "Codigo Barra :"
        '
        'txtCodigoBarra
        '
        Me.txtCodigoBarra.BackColor = System.Drawing.Color.Black
        Me.txtCodigoBarra.Enabled = False
        Me.txtCodigoBarra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoBarra.ForeColor = System.Drawing.Color.White
        Me.txtCodigoBarra.Location = New System.Drawing.Point(163, 52)
        Me.txtCodigoBarra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCodigoBarra.MaxLength = 6
        Me.txtCodigoBarra.Name = "txtCodigoBarra"
        Me.txtCodigoBarra.Size = New System.Drawing.Size(195, 24)
        Me.txtCodigoBarra.TabIndex = 306
        Me.txtCodigoBarra.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnNuevaMarca
        '
        Me.BtnNuevaMarca.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNuevaMarca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnNuevaMarca.Enabled = False
        Me.BtnNuevaMarca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNuevaMarca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNuevaMarca.Location = New System.Drawing.Point(396, 258)
        Me.BtnNuevaMarca.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnNuevaMarca.Name = "BtnNuevaMarca"
        Me.BtnNuevaMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnNuevaMarca.Size = New System.Drawing.Size(147, 28)
        Me.BtnNuevaMarca.TabIndex = 35
        Me.BtnNuevaMarca.Text = "...  Nueva Familia"
        Me.BtnNuevaMarca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNuevaMarca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnNuevaMarca.UseVisualStyleBackColor = False
        '
        'BtnNuevoDepartamento
        '
        Me.BtnNuevoDepartamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNuevoDepartamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnNuevoDepartamento.Enabled = False
        Me.BtnNuevoDepartamento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNuevoDepartamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNuevoDepartamento.Location = New System.Drawing.Point(396, 231)
        Me.BtnNuevoDepartamento.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnNuevoDepartamento.Name = "BtnNuevoDepartamento"
        Me.BtnNuevoDepartamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnNuevoDepartamento.Size = New System.Drawing.Size(147, 28)
        Me.BtnNuevoDepartamento.TabIndex = 33
        Me.BtnNuevoDepartamento.Text = "...    Nuevo Depto"
        Me.BtnNuevoDepartamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNuevoDepartamento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnNuevoDepartamento.UseVisualStyleBackColor = False
        '
        'BtnNuevaDivision
        '
        Me.BtnNuevaDivision.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNuevaDivision.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnNuevaDivision.Enabled = False
        Me.BtnNuevaDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNuevaDivision.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNuevaDivision.Location = New System.Drawing.Point(396, 206)
        Me.BtnNuevaDivision.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnNuevaDivision.Name = "BtnNuevaDivision"
        Me.BtnNuevaDivision.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnNuevaDivision.Size = New System.Drawing.Size(147, 28)
        Me.BtnNuevaDivision.TabIndex = 31
        Me.BtnNuevaDivision.Text = "... Nueva Division"
        Me.BtnNuevaDivision.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNuevaDivision.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnNuevaDivision.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(640, 227)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 17)
        Me.Label11.TabIndex = 305
        Me.Label11.Text = "Comentarios     :"
        '
        'txtComentarios
        '
        Me.txtComentarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtComentarios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComentarios.Enabled = False
        Me.txtComentarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarios.Location = New System.Drawing.Point(643, 248)
        Me.txtComentarios.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtComentarios.MaxLength = 300
        Me.txtComentarios.Multiline = True
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(419, 38)
        Me.txtComentarios.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 238)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 17)
        Me.Label5.TabIndex = 299
        Me.Label5.Text = "Departamento  :"
        '
        'CmbDepartamento
        '
        Me.CmbDepartamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbDepartamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDepartamento.Enabled = False
        Me.CmbDepartamento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDepartamento.FormattingEnabled = True
        Me.CmbDepartamento.Location = New System.Drawing.Point(164, 233)
        Me.CmbDepartamento.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbDepartamento.Name = "CmbDepartamento"
        Me.CmbDepartamento.Size = New System.Drawing.Size(228, 25)
        Me.CmbDepartamento.TabIndex = 32
        '
        'CmbUnidadVta
        '
        Me.CmbUnidadVta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUnidadVta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUnidadVta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbUnidadVta.Enabled = False
        Me.CmbUnidadVta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbUnidadVta.FormattingEnabled = True
        Me.CmbUnidadVta.Location = New System.Drawing.Point(158, 337)
        Me.CmbUnidadVta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbUnidadVta.Name = "CmbUnidadVta"
        Me.CmbUnidadVta.Size = New System.Drawing.Size(169, 25)
        Me.CmbUnidadVta.TabIndex = 36
        '
        'CmbFamilia
        '
        Me.CmbFamilia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbFamilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFamilia.Enabled = False
        Me.CmbFamilia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFamilia.FormattingEnabled = True
        Me.CmbFamilia.Location = New System.Drawing.Point(164, 258)
        Me.CmbFamilia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbFamilia.Name = "CmbFamilia"
        Me.CmbFamilia.Size = New System.Drawing.Size(228, 25)
        Me.CmbFamilia.TabIndex = 34
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(21, 123)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(111, 17)
        Me.Label23.TabIndex = 275
        Me.Label23.Text = "Estatus Articulo :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(208, 291)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 17)
        Me.Label18.TabIndex = 270
        Me.Label18.Text = "Unidad "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(900, 16)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 14)
        Me.Label13.TabIndex = 265
        Me.Label13.Text = "Consecutivo"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(1000, 10)
        Me.TxtCodigo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtCodigo.MaxLength = 16
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(75, 24)
        Me.TxtCodigo.TabIndex = 38
        Me.TxtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbEstatus
        '
        Me.CmbEstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstatus.Enabled = False
        Me.CmbEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEstatus.FormattingEnabled = True
        Me.CmbEstatus.Items.AddRange(New Object() {"ACTIVO", "INACTIVO"})
        Me.CmbEstatus.Location = New System.Drawing.Point(163, 119)
        Me.CmbEstatus.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbEstatus.Name = "CmbEstatus"
        Me.CmbEstatus.Size = New System.Drawing.Size(196, 25)
        Me.CmbEstatus.TabIndex = 28
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(21, 212)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(111, 17)
        Me.Label33.TabIndex = 239
        Me.Label33.Text = "Division             :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(24, 262)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 17)
        Me.Label30.TabIndex = 236
        Me.Label30.Text = "Familia              :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 151)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 17)
        Me.Label7.TabIndex = 213
        Me.Label7.Text = "Descripción       :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 17)
        Me.Label6.TabIndex = 212
        Me.Label6.Text = "Codigo Artículo :"
        '
        'CmbDivision
        '
        Me.CmbDivision.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDivision.Enabled = False
        Me.CmbDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDivision.FormattingEnabled = True
        Me.CmbDivision.Location = New System.Drawing.Point(164, 207)
        Me.CmbDivision.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmbDivision.Name = "CmbDivision"
        Me.CmbDivision.Size = New System.Drawing.Size(228, 25)
        Me.CmbDivision.TabIndex = 30
        '
        'TxtNombreArticulo
        '
        Me.TxtNombreArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNombreArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombreArticulo.Enabled = False
        Me.TxtNombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreArticulo.Location = New System.Drawing.Point(165, 151)
        Me.TxtNombreArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtNombreArticulo.Name = "TxtNombreArticulo"
        Me.TxtNombreArticulo.Size = New System.Drawing.Size(417, 24)
        Me.TxtNombreArticulo.TabIndex = 29
        '
        'TxtArticulo
        '
        Me.TxtArticulo.BackColor = System.Drawing.Color.White
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulo.Location = New System.Drawing.Point(164, 12)
        Me.TxtArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtArticulo.MaxLength = 25
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(195, 24)
        Me.TxtArticulo.TabIndex = 27
        Me.TxtArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dialogo
        '
        Me.Dialogo.FileName = "OpenFileDialog1"
        '
        'chkEsObjetoImpuesto
        '
        Me.chkEsObjetoImpuesto.BackColor = System.Drawing.Color.White
        Me.chkEsObjetoImpuesto.Checked = True
        Me.chkEsObjetoImpuesto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEsObjetoImpuesto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEsObjetoImpuesto.ForeColor = System.Drawing.Color.Navy
        Me.chkEsObjetoImpuesto.Location = New System.Drawing.Point(439, 424)
        Me.chkEsObjetoImpuesto.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEsObjetoImpuesto.Name = "chkEsObjetoImpuesto"
        Me.chkEsObjetoImpuesto.Size = New System.Drawing.Size(157, 23)
        Me.chkEsObjetoImpuesto.TabIndex = 400
        Me.chkEsObjetoImpuesto.Text = "Es Inventariable"
        Me.chkEsObjetoImpuesto.UseVisualStyleBackColor = False
        '
        'frmArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 591)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SsTab)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmArticulos"
        Me.Text = "Catalogo General de Articulos"
        Me.FrameOpciones.ResumeLayout(False)
        Me.SsTab.ResumeLayout(False)
        Me.Catalogo.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Generales.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbIvaFron, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbIva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
