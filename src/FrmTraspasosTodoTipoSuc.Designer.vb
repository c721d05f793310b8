Partial Class FrmTraspasosTodoTipoSuc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTraspasos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.pnlEnv = New System.Windows.Forms.Panel()
        Me.CboSucursalOriConsultaE = New System.Windows.Forms.ComboBox()
        Me.lbltituloSuc1 = New System.Windows.Forms.Label()
        Me.cboSucursalDesConsultaE = New System.Windows.Forms.ComboBox()
        Me.lblTituloSuc = New System.Windows.Forms.Label()
        Me.txtMovimientoConsulta = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnSolicitar = New System.Windows.Forms.Button()
        Me.CmdReporteResumido = New System.Windows.Forms.Button()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.btnRecibir = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.btnRechazarSol = New System.Windows.Forms.Button()
        Me.btnAceptarSol = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.ReportDocument1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.pnlFormas = New System.Windows.Forms.Panel()
        Me.PanelTabTraRec = New System.Windows.Forms.Panel()
        Me.PanelSelectedTraRec = New System.Windows.Forms.Panel()
        Me.btnTabTraRec = New System.Windows.Forms.Button()
        Me.PanelTabTraEnv = New System.Windows.Forms.Panel()
        Me.PanelSelectedTRAENV = New System.Windows.Forms.Panel()
        Me.btnTabTraEnv = New System.Windows.Forms.Button()
        Me.PanelTabSolTra = New System.Windows.Forms.Panel()
        Me.PanelSelectedSOLTRA = New System.Windows.Forms.Panel()
        Me.btnTabSolTra = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabSolicitudes = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursalDes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursalOri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTraEnv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTraRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaEnvio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaRecibe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidadArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabEnviados = New System.Windows.Forms.TabPage()
        Me.GridEnviados = New System.Windows.Forms.DataGridView()
        Me.ColESucursalOri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColETipoMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEFolioAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColESucursalDes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEMovimiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColETipoMovimiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEFolio1Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColEFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColERenglones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColECantidadArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColESubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEImpIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabRecibidos = New System.Windows.Forms.TabPage()
        Me.GridRecibidos = New System.Windows.Forms.DataGridView()
        Me.ColRSucursalOri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRTipoMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFolioAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRSucursalDes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRMovimiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRTipoMovimiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFolio1Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColREstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColRFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRRenglones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRCantidadArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRSubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRImpIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEntradaSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlEnv.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        Me.pnlFormas.SuspendLayout()
        Me.PanelTabTraRec.SuspendLayout()
        Me.PanelTabTraEnv.SuspendLayout()
        Me.PanelTabSolTra.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabSolicitudes.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEnviados.SuspendLayout()
        CType(Me.GridEnviados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRecibidos.SuspendLayout()
        CType(Me.GridRecibidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEnv
        '
        Me.pnlEnv.BackColor = System.Drawing.Color.Moccasin
        Me.pnlEnv.Controls.Add(Me.CboSucursalOriConsultaE)
        Me.pnlEnv.Controls.Add(Me.lbltituloSuc1)
        Me.pnlEnv.Controls.Add(Me.cboSucursalDesConsultaE)
        Me.pnlEnv.Controls.Add(Me.lblTituloSuc)
        Me.pnlEnv.Location = New System.Drawing.Point(5, 15)
        Me.pnlEnv.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlEnv.Name = "pnlEnv"
        Me.pnlEnv.Size = New System.Drawing.Size(695, 43)
        Me.pnlEnv.TabIndex = 585
        '
        'CboSucursalOriConsultaE
        '
        Me.CboSucursalOriConsultaE.BackColor = System.Drawing.Color.White
        Me.CboSucursalOriConsultaE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalOriConsultaE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalOriConsultaE.FormattingEnabled = True
        Me.CboSucursalOriConsultaE.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalOriConsultaE.Location = New System.Drawing.Point(410, 11)
        Me.CboSucursalOriConsultaE.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSucursalOriConsultaE.Name = "CboSucursalOriConsultaE"
        Me.CboSucursalOriConsultaE.Size = New System.Drawing.Size(248, 25)
        Me.CboSucursalOriConsultaE.TabIndex = 551
        '
        'lbltituloSuc1
        '
        Me.lbltituloSuc1.AutoSize = True
        Me.lbltituloSuc1.BackColor = System.Drawing.Color.Transparent
        Me.lbltituloSuc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltituloSuc1.ForeColor = System.Drawing.Color.Black
        Me.lbltituloSuc1.Location = New System.Drawing.Point(349, 15)
        Me.lbltituloSuc1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbltituloSuc1.Name = "lbltituloSuc1"
        Me.lbltituloSuc1.Size = New System.Drawing.Size(54, 17)
        Me.lbltituloSuc1.TabIndex = 552
        Me.lbltituloSuc1.Text = "Envia :"
        '
        'cboSucursalDesConsultaE
        '
        Me.cboSucursalDesConsultaE.BackColor = System.Drawing.Color.White
        Me.cboSucursalDesConsultaE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSucursalDesConsultaE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursalDesConsultaE.FormattingEnabled = True
        Me.cboSucursalDesConsultaE.Items.AddRange(New Object() {"TODAS"})
        Me.cboSucursalDesConsultaE.Location = New System.Drawing.Point(80, 8)
        Me.cboSucursalDesConsultaE.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSucursalDesConsultaE.Name = "cboSucursalDesConsultaE"
        Me.cboSucursalDesConsultaE.Size = New System.Drawing.Size(248, 25)
        Me.cboSucursalDesConsultaE.TabIndex = 577
        '
        'lblTituloSuc
        '
        Me.lblTituloSuc.AutoSize = True
        Me.lblTituloSuc.BackColor = System.Drawing.Color.Transparent
        Me.lblTituloSuc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTituloSuc.ForeColor = System.Drawing.Color.Black
        Me.lblTituloSuc.Location = New System.Drawing.Point(12, 11)
        Me.lblTituloSuc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTituloSuc.Name = "lblTituloSuc"
        Me.lblTituloSuc.Size = New System.Drawing.Size(65, 17)
        Me.lblTituloSuc.TabIndex = 578
        Me.lblTituloSuc.Text = "Solicita :"
        '
        'txtMovimientoConsulta
        '
        Me.txtMovimientoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimientoConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMovimientoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimientoConsulta.Location = New System.Drawing.Point(12, 95)
        Me.txtMovimientoConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimientoConsulta.Name = "txtMovimientoConsulta"
        Me.txtMovimientoConsulta.Size = New System.Drawing.Size(119, 24)
        Me.txtMovimientoConsulta.TabIndex = 573
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(17, 73)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(97, 17)
        Me.Label23.TabIndex = 576
        Me.Label23.Text = "Movimiento :"
        '
        'BtnSolicitar
        '
        Me.BtnSolicitar.BackColor = System.Drawing.Color.White
        Me.BtnSolicitar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnSolicitar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSolicitar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSolicitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSolicitar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnSolicitar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSolicitar.Location = New System.Drawing.Point(747, 15)
        Me.BtnSolicitar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSolicitar.Name = "BtnSolicitar"
        Me.BtnSolicitar.Size = New System.Drawing.Size(162, 56)
        Me.BtnSolicitar.TabIndex = 566
        Me.BtnSolicitar.Text = "-->  Solicitar   -->  -->  Traspaso -->"
        Me.BtnSolicitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnSolicitar.UseVisualStyleBackColor = False
        '
        'CmdReporteResumido
        '
        Me.CmdReporteResumido.BackColor = System.Drawing.Color.White
        Me.CmdReporteResumido.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporteResumido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporteResumido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporteResumido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporteResumido.Image = CType(resources.GetObject("CmdReporteResumido.Image"), System.Drawing.Image)
        Me.CmdReporteResumido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdReporteResumido.Location = New System.Drawing.Point(708, 97)
        Me.CmdReporteResumido.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdReporteResumido.Name = "CmdReporteResumido"
        Me.CmdReporteResumido.Size = New System.Drawing.Size(164, 33)
        Me.CmdReporteResumido.TabIndex = 559
        Me.CmdReporteResumido.Text = "Reporte Impresion"
        Me.CmdReporteResumido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdReporteResumido.UseVisualStyleBackColor = False
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.pnlEnv)
        Me.FrameConsultas.Controls.Add(Me.txtMovimientoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label23)
        Me.FrameConsultas.Controls.Add(Me.CmdReporteResumido)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.ForeColor = System.Drawing.Color.Black
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 430)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1068, 136)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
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
        Me.BtnExportarAExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(708, 59)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(164, 33)
        Me.BtnExportarAExcel.TabIndex = 11
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(291, 101)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(31, 17)
        Me.Label14.TabIndex = 453
        Me.Label14.Text = "A  :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(291, 76)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(31, 17)
        Me.Label4.TabIndex = 452
        Me.Label4.Text = "De:"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(331, 98)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(331, 70)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaIni.TabIndex = 4
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "PENDIENTE", "ENVIADO", "RECHAZADO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(140, 95)
        Me.CboEstatusConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEstatusConsulta.MaxLength = 20
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(125, 24)
        Me.CboEstatusConsulta.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(144, 79)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Estatus:"
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.White
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.Image = CType(resources.GetObject("cmdRefrescar.Image"), System.Drawing.Image)
        Me.cmdRefrescar.Location = New System.Drawing.Point(584, 60)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(116, 69)
        Me.cmdRefrescar.TabIndex = 9
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.btnRecibir)
        Me.FrameAcciones.Controls.Add(Me.btnEnviar)
        Me.FrameAcciones.Controls.Add(Me.btnRechazarSol)
        Me.FrameAcciones.Controls.Add(Me.btnAceptarSol)
        Me.FrameAcciones.Controls.Add(Me.BtnSolicitar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 566)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1068, 86)
        Me.FrameAcciones.TabIndex = 17
        Me.FrameAcciones.TabStop = False
        '
        'btnRecibir
        '
        Me.btnRecibir.BackColor = System.Drawing.Color.White
        Me.btnRecibir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRecibir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRecibir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecibir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecibir.ForeColor = System.Drawing.Color.Brown
        Me.btnRecibir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRecibir.Location = New System.Drawing.Point(570, 15)
        Me.btnRecibir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRecibir.Name = "btnRecibir"
        Me.btnRecibir.Size = New System.Drawing.Size(162, 56)
        Me.btnRecibir.TabIndex = 574
        Me.btnRecibir.Text = "-->   Recibir    -->  -->  Traspaso -->"
        Me.btnRecibir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRecibir.UseVisualStyleBackColor = False
        '
        'btnEnviar
        '
        Me.btnEnviar.BackColor = System.Drawing.Color.White
        Me.btnEnviar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnEnviar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnviar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnviar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnviar.Location = New System.Drawing.Point(747, 16)
        Me.btnEnviar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(162, 56)
        Me.btnEnviar.TabIndex = 573
        Me.btnEnviar.Text = "-->   Enviar    -->  -->  Traspaso -->"
        Me.btnEnviar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEnviar.UseVisualStyleBackColor = False
        '
        'btnRechazarSol
        '
        Me.btnRechazarSol.BackColor = System.Drawing.Color.White
        Me.btnRechazarSol.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRechazarSol.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRechazarSol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRechazarSol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRechazarSol.ForeColor = System.Drawing.Color.Maroon
        Me.btnRechazarSol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRechazarSol.Location = New System.Drawing.Point(400, 15)
        Me.btnRechazarSol.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRechazarSol.Name = "btnRechazarSol"
        Me.btnRechazarSol.Size = New System.Drawing.Size(162, 56)
        Me.btnRechazarSol.TabIndex = 572
        Me.btnRechazarSol.Text = "<--   Rechazar <--  <--  Traspaso  <--"
        Me.btnRechazarSol.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRechazarSol.UseVisualStyleBackColor = False
        '
        'btnAceptarSol
        '
        Me.btnAceptarSol.BackColor = System.Drawing.Color.White
        Me.btnAceptarSol.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAceptarSol.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAceptarSol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptarSol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptarSol.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnAceptarSol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptarSol.Location = New System.Drawing.Point(570, 15)
        Me.btnAceptarSol.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAceptarSol.Name = "btnAceptarSol"
        Me.btnAceptarSol.Size = New System.Drawing.Size(162, 56)
        Me.btnAceptarSol.TabIndex = 571
        Me.btnAceptarSol.Text = "-->   Aceptar  -->  -->  Traspaso -->"
        Me.btnAceptarSol.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAceptarSol.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(944, 18)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(120, 55)
        Me.CmdSalir.TabIndex = 52
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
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
        Me.cmdEliminar.Location = New System.Drawing.Point(400, 14)
        Me.cmdEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(133, 55)
        Me.cmdEliminar.TabIndex = 15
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
        Me.cmdConsultar.Location = New System.Drawing.Point(269, 14)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(127, 55)
        Me.cmdConsultar.TabIndex = 14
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
        Me.cmdModificar.Location = New System.Drawing.Point(139, 14)
        Me.cmdModificar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(127, 55)
        Me.cmdModificar.TabIndex = 13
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
        Me.cmdNuevo.Location = New System.Drawing.Point(18, 13)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(113, 55)
        Me.cmdNuevo.TabIndex = 12
        Me.cmdNuevo.Text = "&Nueva"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'pnlFormas
        '
        Me.pnlFormas.BackColor = System.Drawing.Color.White
        Me.pnlFormas.Controls.Add(Me.PanelTabTraRec)
        Me.pnlFormas.Controls.Add(Me.PanelTabTraEnv)
        Me.pnlFormas.Controls.Add(Me.PanelTabSolTra)
        Me.pnlFormas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFormas.Location = New System.Drawing.Point(0, 0)
        Me.pnlFormas.Name = "pnlFormas"
        Me.pnlFormas.Size = New System.Drawing.Size(1068, 81)
        Me.pnlFormas.TabIndex = 18
        '
        'PanelTabTraRec
        '
        Me.PanelTabTraRec.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PanelTabTraRec.Controls.Add(Me.PanelSelectedTraRec)
        Me.PanelTabTraRec.Controls.Add(Me.btnTabTraRec)
        Me.PanelTabTraRec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelTabTraRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTabTraRec.Location = New System.Drawing.Point(692, 4)
        Me.PanelTabTraRec.Name = "PanelTabTraRec"
        Me.PanelTabTraRec.Size = New System.Drawing.Size(275, 71)
        Me.PanelTabTraRec.TabIndex = 32
        '
        'PanelSelectedTraRec
        '
        Me.PanelSelectedTraRec.BackColor = System.Drawing.Color.Transparent
        Me.PanelSelectedTraRec.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelSelectedTraRec.Location = New System.Drawing.Point(0, 61)
        Me.PanelSelectedTraRec.Name = "PanelSelectedTraRec"
        Me.PanelSelectedTraRec.Size = New System.Drawing.Size(275, 10)
        Me.PanelSelectedTraRec.TabIndex = 31
        '
        'btnTabTraRec
        '
        Me.btnTabTraRec.AutoSize = True
        Me.btnTabTraRec.BackColor = System.Drawing.Color.Transparent
        Me.btnTabTraRec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTabTraRec.FlatAppearance.BorderSize = 0
        Me.btnTabTraRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabTraRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTabTraRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTabTraRec.Image = CType(resources.GetObject("btnTabTraRec.Image"), System.Drawing.Image)
        Me.btnTabTraRec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTabTraRec.Location = New System.Drawing.Point(0, 0)
        Me.btnTabTraRec.Name = "btnTabTraRec"
        Me.btnTabTraRec.Size = New System.Drawing.Size(275, 71)
        Me.btnTabTraRec.TabIndex = 29
        Me.btnTabTraRec.Text = "      Traspasos Recibidos"
        Me.btnTabTraRec.UseVisualStyleBackColor = False
        '
        'PanelTabTraEnv
        '
        Me.PanelTabTraEnv.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PanelTabTraEnv.Controls.Add(Me.PanelSelectedTRAENV)
        Me.PanelTabTraEnv.Controls.Add(Me.btnTabTraEnv)
        Me.PanelTabTraEnv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelTabTraEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTabTraEnv.Location = New System.Drawing.Point(397, 5)
        Me.PanelTabTraEnv.Name = "PanelTabTraEnv"
        Me.PanelTabTraEnv.Size = New System.Drawing.Size(275, 71)
        Me.PanelTabTraEnv.TabIndex = 32
        '
        'PanelSelectedTRAENV
        '
        Me.PanelSelectedTRAENV.BackColor = System.Drawing.Color.Transparent
        Me.PanelSelectedTRAENV.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelSelectedTRAENV.Location = New System.Drawing.Point(0, 61)
        Me.PanelSelectedTRAENV.Name = "PanelSelectedTRAENV"
        Me.PanelSelectedTRAENV.Size = New System.Drawing.Size(275, 10)
        Me.PanelSelectedTRAENV.TabIndex = 31
        '
        'btnTabTraEnv
        '
        Me.btnTabTraEnv.AutoSize = True
        Me.btnTabTraEnv.BackColor = System.Drawing.Color.Transparent
        Me.btnTabTraEnv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTabTraEnv.FlatAppearance.BorderSize = 0
        Me.btnTabTraEnv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabTraEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTabTraEnv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTabTraEnv.Image = CType(resources.GetObject("btnTabTraEnv.Image"), System.Drawing.Image)
        Me.btnTabTraEnv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTabTraEnv.Location = New System.Drawing.Point(0, 0)
        Me.btnTabTraEnv.Name = "btnTabTraEnv"
        Me.btnTabTraEnv.Size = New System.Drawing.Size(275, 71)
        Me.btnTabTraEnv.TabIndex = 29
        Me.btnTabTraEnv.Text = "      Traspasos Enviados"
        Me.btnTabTraEnv.UseVisualStyleBackColor = False
        '
        'PanelTabSolTra
        '
        Me.PanelTabSolTra.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PanelTabSolTra.Controls.Add(Me.PanelSelectedSOLTRA)
        Me.PanelTabSolTra.Controls.Add(Me.btnTabSolTra)
        Me.PanelTabSolTra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelTabSolTra.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelTabSolTra.Location = New System.Drawing.Point(94, 4)
        Me.PanelTabSolTra.Name = "PanelTabSolTra"
        Me.PanelTabSolTra.Size = New System.Drawing.Size(275, 71)
        Me.PanelTabSolTra.TabIndex = 31
        '
        'PanelSelectedSOLTRA
        '
        Me.PanelSelectedSOLTRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelSelectedSOLTRA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelSelectedSOLTRA.Location = New System.Drawing.Point(0, 61)
        Me.PanelSelectedSOLTRA.Name = "PanelSelectedSOLTRA"
        Me.PanelSelectedSOLTRA.Size = New System.Drawing.Size(275, 10)
        Me.PanelSelectedSOLTRA.TabIndex = 31
        '
        'btnTabSolTra
        '
        Me.btnTabSolTra.AutoSize = True
        Me.btnTabSolTra.BackColor = System.Drawing.Color.Transparent
        Me.btnTabSolTra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTabSolTra.FlatAppearance.BorderSize = 0
        Me.btnTabSolTra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabSolTra.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTabSolTra.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTabSolTra.Image = CType(resources.GetObject("btnTabSolTra.Image"), System.Drawing.Image)
        Me.btnTabSolTra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTabSolTra.Location = New System.Drawing.Point(0, 0)
        Me.btnTabSolTra.Name = "btnTabSolTra"
        Me.btnTabSolTra.Size = New System.Drawing.Size(275, 71)
        Me.btnTabSolTra.TabIndex = 29
        Me.btnTabSolTra.Text = "      Solicitud Traspaso"
        Me.btnTabSolTra.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabSolicitudes)
        Me.SSTab.Controls.Add(Me.TabEnviados)
        Me.SSTab.Controls.Add(Me.TabRecibidos)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 81)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1068, 340)
        Me.SSTab.TabIndex = 19
        '
        'TabSolicitudes
        '
        Me.TabSolicitudes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabSolicitudes.Controls.Add(Me.Grid)
        Me.TabSolicitudes.Location = New System.Drawing.Point(4, 25)
        Me.TabSolicitudes.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSolicitudes.Name = "TabSolicitudes"
        Me.TabSolicitudes.Padding = New System.Windows.Forms.Padding(4)
        Me.TabSolicitudes.Size = New System.Drawing.Size(1060, 311)
        Me.TabSolicitudes.TabIndex = 0
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(61, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Unicode MS", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.NullValue = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(7, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovimiento, Me.ColTipoMovimiento, Me.ColFolioAlmacen, Me.ColSucursalDes, Me.ColSucursalOri, Me.ColEstatus, Me.colTraEnv, Me.ColTraRec, Me.ColFecha, Me.ColFechaEnvio, Me.ColFechaRecibe, Me.ColConcepto, Me.ColRenglones, Me.ColCantidadArt, Me.ColSubtotal, Me.ColImpIva, Me.ColImporte, Me.ColFum, Me.ColId_Usuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.GridColor = System.Drawing.Color.White
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(1052, 303)
        Me.Grid.TabIndex = 2
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 121
        '
        'ColTipoMovimiento
        '
        Me.ColTipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoMovimiento.HeaderText = "Tipo"
        Me.ColTipoMovimiento.Name = "ColTipoMovimiento"
        Me.ColTipoMovimiento.Width = 68
        '
        'ColFolioAlmacen
        '
        Me.ColFolioAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFolioAlmacen.HeaderText = "Folio"
        Me.ColFolioAlmacen.Name = "ColFolioAlmacen"
        Me.ColFolioAlmacen.Width = 71
        '
        'ColSucursalDes
        '
        Me.ColSucursalDes.HeaderText = "Solicita"
        Me.ColSucursalDes.Name = "ColSucursalDes"
        '
        'ColSucursalOri
        '
        Me.ColSucursalOri.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursalOri.HeaderText = "Envia"
        Me.ColSucursalOri.Name = "ColSucursalOri"
        Me.ColSucursalOri.Width = 78
        '
        'ColEstatus
        '
        Me.ColEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 94
        '
        'colTraEnv
        '
        Me.colTraEnv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTraEnv.HeaderText = "TraEnv"
        Me.colTraEnv.Name = "colTraEnv"
        Me.colTraEnv.Width = 91
        '
        'ColTraRec
        '
        Me.ColTraRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTraRec.HeaderText = "TraRec"
        Me.ColTraRec.Name = "ColTraRec"
        Me.ColTraRec.Width = 92
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 83
        '
        'ColFechaEnvio
        '
        Me.ColFechaEnvio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaEnvio.HeaderText = "Fecha Envio"
        Me.ColFechaEnvio.Name = "ColFechaEnvio"
        Me.ColFechaEnvio.Width = 118
        '
        'ColFechaRecibe
        '
        Me.ColFechaRecibe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaRecibe.HeaderText = "Fecha Recepcion"
        Me.ColFechaRecibe.Name = "ColFechaRecibe"
        Me.ColFechaRecibe.Width = 152
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 108
        '
        'ColRenglones
        '
        Me.ColRenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRenglones.HeaderText = "Reng"
        Me.ColRenglones.Name = "ColRenglones"
        Me.ColRenglones.Width = 76
        '
        'ColCantidadArt
        '
        Me.ColCantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColCantidadArt.Name = "ColCantidadArt"
        Me.ColCantidadArt.Width = 156
        '
        'ColSubtotal
        '
        Me.ColSubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubtotal.HeaderText = "SubTotal"
        Me.ColSubtotal.Name = "ColSubtotal"
        Me.ColSubtotal.Width = 102
        '
        'ColImpIva
        '
        Me.ColImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpIva.HeaderText = "ImpIva"
        Me.ColImpIva.Name = "ColImpIva"
        Me.ColImpIva.Width = 86
        '
        'ColImporte
        '
        Me.ColImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.Width = 93
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 70
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Usuario.HeaderText = "id_Usuario"
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 115
        '
        'TabEnviados
        '
        Me.TabEnviados.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabEnviados.Controls.Add(Me.GridEnviados)
        Me.TabEnviados.Location = New System.Drawing.Point(4, 25)
        Me.TabEnviados.Name = "TabEnviados"
        Me.TabEnviados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnviados.Size = New System.Drawing.Size(1060, 311)
        Me.TabEnviados.TabIndex = 2
        '
        'GridEnviados
        '
        Me.GridEnviados.AllowUserToAddRows = False
        Me.GridEnviados.AllowUserToDeleteRows = False
        Me.GridEnviados.BackgroundColor = System.Drawing.Color.White
        Me.GridEnviados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridEnviados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(61, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Unicode MS", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.NullValue = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(7, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridEnviados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridEnviados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEnviados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColESucursalOri, Me.ColEMovimiento, Me.ColETipoMovimiento, Me.ColEFolioAlmacen, Me.ColESucursalDes, Me.colEMovimiento1, Me.ColETipoMovimiento1, Me.ColEFolio1Almacen, Me.ColEEstatus, Me.ColEPoliza, Me.ColEFecha, Me.ColEConcepto, Me.ColERenglones, Me.ColECantidadArt, Me.ColESubtotal, Me.ColEImpIva, Me.ColEImporte, Me.ColEFum, Me.ColEId_Usuario, Me.ColEntradaSalida})
        Me.GridEnviados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEnviados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridEnviados.EnableHeadersVisualStyles = False
        Me.GridEnviados.GridColor = System.Drawing.Color.White
        Me.GridEnviados.Location = New System.Drawing.Point(3, 3)
        Me.GridEnviados.Margin = New System.Windows.Forms.Padding(4)
        Me.GridEnviados.Name = "GridEnviados"
        Me.GridEnviados.RowHeadersVisible = False
        Me.GridEnviados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridEnviados.Size = New System.Drawing.Size(1054, 305)
        Me.GridEnviados.TabIndex = 2
        '
        'ColESucursalOri
        '
        Me.ColESucursalOri.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColESucursalOri.HeaderText = "Envia"
        Me.ColESucursalOri.Name = "ColESucursalOri"
        Me.ColESucursalOri.Width = 78
        '
        'ColEMovimiento
        '
        Me.ColEMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEMovimiento.HeaderText = "Movimiento Origen"
        Me.ColEMovimiento.Name = "ColEMovimiento"
        Me.ColEMovimiento.Width = 160
        '
        'ColETipoMovimiento
        '
        Me.ColETipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColETipoMovimiento.HeaderText = "Tipo Movimiento Origen "
        Me.ColETipoMovimiento.Name = "ColETipoMovimiento"
        Me.ColETipoMovimiento.Width = 197
        '
        'ColEFolioAlmacen
        '
        Me.ColEFolioAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEFolioAlmacen.HeaderText = "Folio Origen Almacen"
        Me.ColEFolioAlmacen.Name = "ColEFolioAlmacen"
        Me.ColEFolioAlmacen.Width = 177
        '
        'ColESucursalDes
        '
        Me.ColESucursalDes.HeaderText = "Recibe"
        Me.ColESucursalDes.Name = "ColESucursalDes"
        '
        'colEMovimiento1
        '
        Me.colEMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEMovimiento1.HeaderText = "Movimiento Destino"
        Me.colEMovimiento1.Name = "colEMovimiento1"
        Me.colEMovimiento1.Width = 166
        '
        'ColETipoMovimiento1
        '
        Me.ColETipoMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColETipoMovimiento1.HeaderText = "Tipo Movimiento Destino"
        Me.ColETipoMovimiento1.Name = "ColETipoMovimiento1"
        Me.ColETipoMovimiento1.Width = 198
        '
        'ColEFolio1Almacen
        '
        Me.ColEFolio1Almacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEFolio1Almacen.HeaderText = "Folio Destino Almacen"
        Me.ColEFolio1Almacen.Name = "ColEFolio1Almacen"
        Me.ColEFolio1Almacen.Width = 183
        '
        'ColEEstatus
        '
        Me.ColEEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEEstatus.HeaderText = "Estatus"
        Me.ColEEstatus.Name = "ColEEstatus"
        Me.ColEEstatus.Width = 94
        '
        'ColEPoliza
        '
        Me.ColEPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEPoliza.HeaderText = "Poliza"
        Me.ColEPoliza.Name = "ColEPoliza"
        Me.ColEPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColEPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColEPoliza.Width = 81
        '
        'ColEFecha
        '
        Me.ColEFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEFecha.HeaderText = "Fecha"
        Me.ColEFecha.Name = "ColEFecha"
        Me.ColEFecha.Width = 83
        '
        'ColEConcepto
        '
        Me.ColEConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEConcepto.HeaderText = "Concepto"
        Me.ColEConcepto.Name = "ColEConcepto"
        Me.ColEConcepto.Width = 108
        '
        'ColERenglones
        '
        Me.ColERenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColERenglones.HeaderText = "Reng"
        Me.ColERenglones.Name = "ColERenglones"
        Me.ColERenglones.Width = 76
        '
        'ColECantidadArt
        '
        Me.ColECantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColECantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColECantidadArt.Name = "ColECantidadArt"
        Me.ColECantidadArt.Width = 156
        '
        'ColESubtotal
        '
        Me.ColESubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColESubtotal.HeaderText = "SubTotal"
        Me.ColESubtotal.Name = "ColESubtotal"
        Me.ColESubtotal.Width = 102
        '
        'ColEImpIva
        '
        Me.ColEImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEImpIva.HeaderText = "ImpIva"
        Me.ColEImpIva.Name = "ColEImpIva"
        Me.ColEImpIva.Width = 86
        '
        'ColEImporte
        '
        Me.ColEImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEImporte.HeaderText = "Importe"
        Me.ColEImporte.Name = "ColEImporte"
        Me.ColEImporte.Width = 93
        '
        'ColEFum
        '
        Me.ColEFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEFum.HeaderText = "Fum"
        Me.ColEFum.Name = "ColEFum"
        Me.ColEFum.Width = 70
        '
        'ColEId_Usuario
        '
        Me.ColEId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEId_Usuario.HeaderText = "id_Usuario"
        Me.ColEId_Usuario.Name = "ColEId_Usuario"
        Me.ColEId_Usuario.Width = 115
        '
        'ColEntradaSalida
        '
        Me.ColEntradaSalida.HeaderText = "EntradaSalida"
        Me.ColEntradaSalida.Name = "ColEntradaSalida"
        Me.ColEntradaSalida.Visible = False
        '
        'TabRecibidos
        '
        Me.TabRecibidos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabRecibidos.Controls.Add(Me.GridRecibidos)
        Me.TabRecibidos.Location = New System.Drawing.Point(4, 25)
        Me.TabRecibidos.Name = "TabRecibidos"
        Me.TabRecibidos.Size = New System.Drawing.Size(1060, 311)
        Me.TabRecibidos.TabIndex = 3
        '
        'GridRecibidos
        '
        Me.GridRecibidos.AllowUserToAddRows = False
        Me.GridRecibidos.AllowUserToDeleteRows = False
        Me.GridRecibidos.BackgroundColor = System.Drawing.Color.White
        Me.GridRecibidos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridRecibidos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(61, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Unicode MS", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.NullValue = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(7, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridRecibidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridRecibidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridRecibidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRSucursalOri, Me.ColRMovimiento, Me.ColRTipoMovimiento, Me.ColRFolioAlmacen, Me.ColRSucursalDes, Me.colRMovimiento1, Me.ColRTipoMovimiento1, Me.ColRFolio1Almacen, Me.ColREstatus, Me.ColRPoliza, Me.ColRFecha, Me.ColRConcepto, Me.ColRRenglones, Me.ColRCantidadArt, Me.ColRSubtotal, Me.ColRImpIva, Me.ColRImporte, Me.ColRFum, Me.ColRId_Usuario, Me.ColES})
        Me.GridRecibidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRecibidos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridRecibidos.EnableHeadersVisualStyles = False
        Me.GridRecibidos.Location = New System.Drawing.Point(0, 0)
        Me.GridRecibidos.Margin = New System.Windows.Forms.Padding(4)
        Me.GridRecibidos.Name = "GridRecibidos"
        Me.GridRecibidos.RowHeadersVisible = False
        Me.GridRecibidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridRecibidos.Size = New System.Drawing.Size(1060, 311)
        Me.GridRecibidos.TabIndex = 2
        '
        'ColRSucursalOri
        '
        Me.ColRSucursalOri.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRSucursalOri.HeaderText = "Envia"
        Me.ColRSucursalOri.Name = "ColRSucursalOri"
        Me.ColRSucursalOri.Width = 78
        '
        'ColRMovimiento
        '
        Me.ColRMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRMovimiento.HeaderText = "Movimiento Origen"
        Me.ColRMovimiento.Name = "ColRMovimiento"
        Me.ColRMovimiento.Width = 160
        '
        'ColRTipoMovimiento
        '
        Me.ColRTipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRTipoMovimiento.HeaderText = "Tipo Movimiento Origen "
        Me.ColRTipoMovimiento.Name = "ColRTipoMovimiento"
        Me.ColRTipoMovimiento.Width = 197
        '
        'ColRFolioAlmacen
        '
        Me.ColRFolioAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFolioAlmacen.HeaderText = "Folio Origen Almacen"
        Me.ColRFolioAlmacen.Name = "ColRFolioAlmacen"
        Me.ColRFolioAlmacen.Width = 177
        '
        'ColRSucursalDes
        '
        Me.ColRSucursalDes.HeaderText = "Recibe"
        Me.ColRSucursalDes.Name = "ColRSucursalDes"
        '
        'colRMovimiento1
        '
        Me.colRMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colRMovimiento1.HeaderText = "Movimiento Destino"
        Me.colRMovimiento1.Name = "colRMovimiento1"
        Me.colRMovimiento1.Width = 166
        '
        'ColRTipoMovimiento1
        '
        Me.ColRTipoMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRTipoMovimiento1.HeaderText = "Tipo Movimiento Destino"
        Me.ColRTipoMovimiento1.Name = "ColRTipoMovimiento1"
        Me.ColRTipoMovimiento1.Width = 198
        '
        'ColRFolio1Almacen
        '
        Me.ColRFolio1Almacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFolio1Almacen.HeaderText = "Folio Destino Almacen"
        Me.ColRFolio1Almacen.Name = "ColRFolio1Almacen"
        Me.ColRFolio1Almacen.Width = 183
        '
        'ColREstatus
        '
        Me.ColREstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColREstatus.HeaderText = "Estatus"
        Me.ColREstatus.Name = "ColREstatus"
        Me.ColREstatus.Width = 94
        '
        'ColRPoliza
        '
        Me.ColRPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRPoliza.HeaderText = "Poliza"
        Me.ColRPoliza.Name = "ColRPoliza"
        Me.ColRPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColRPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColRPoliza.Width = 81
        '
        'ColRFecha
        '
        Me.ColRFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFecha.HeaderText = "Fecha"
        Me.ColRFecha.Name = "ColRFecha"
        Me.ColRFecha.Width = 83
        '
        'ColRConcepto
        '
        Me.ColRConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRConcepto.HeaderText = "Concepto"
        Me.ColRConcepto.Name = "ColRConcepto"
        Me.ColRConcepto.Width = 108
        '
        'ColRRenglones
        '
        Me.ColRRenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRRenglones.HeaderText = "Reng"
        Me.ColRRenglones.Name = "ColRRenglones"
        Me.ColRRenglones.Width = 76
        '
        'ColRCantidadArt
        '
        Me.ColRCantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRCantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColRCantidadArt.Name = "ColRCantidadArt"
        Me.ColRCantidadArt.Width = 156
        '
        'ColRSubtotal
        '
        Me.ColRSubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRSubtotal.HeaderText = "SubTotal"
        Me.ColRSubtotal.Name = "ColRSubtotal"
        Me.ColRSubtotal.Width = 102
        '
        'ColRImpIva
        '
        Me.ColRImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRImpIva.HeaderText = "ImpIva"
        Me.ColRImpIva.Name = "ColRImpIva"
        Me.ColRImpIva.Width = 86
        '
        'ColRImporte
        '
        Me.ColRImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRImporte.HeaderText = "Importe"
        Me.ColRImporte.Name = "ColRImporte"
        Me.ColRImporte.Width = 93
        '
        'ColRFum
        '
        Me.ColRFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFum.HeaderText = "Fum"
        Me.ColRFum.Name = "ColRFum"
        Me.ColRFum.Width = 70
        '
        'ColRId_Usuario
        '
        Me.ColRId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRId_Usuario.HeaderText = "id_Usuario"
        Me.ColRId_Usuario.Name = "ColRId_Usuario"
        Me.ColRId_Usuario.Width = 115
        '
        'ColES
        '
        Me.ColES.HeaderText = "ES"
        Me.ColES.Name = "ColES"
        Me.ColES.Visible = False
        '
        'FrmTraspasosTodoTipoSuc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 652)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.pnlFormas)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmTraspasos"
        Me.Text = "Traspasos entre Almacenes"
        Me.pnlEnv.ResumeLayout(False)
        Me.pnlEnv.PerformLayout()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.FrameAcciones.ResumeLayout(False)
        Me.pnlFormas.ResumeLayout(False)
        Me.PanelTabTraRec.ResumeLayout(False)
        Me.PanelTabTraRec.PerformLayout()
        Me.PanelTabTraEnv.ResumeLayout(False)
        Me.PanelTabTraEnv.PerformLayout()
        Me.PanelTabSolTra.ResumeLayout(False)
        Me.PanelTabSolTra.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabSolicitudes.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEnviados.ResumeLayout(False)
        CType(Me.GridEnviados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRecibidos.ResumeLayout(False)
        CType(Me.GridRecibidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
