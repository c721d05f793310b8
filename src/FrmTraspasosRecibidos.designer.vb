Partial Class FrmTraspasosRecibidos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTraspasosRecibidos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameVenta = New System.Windows.Forms.GroupBox()
        Me.gpoRec = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dpFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.txtFolio1 = New System.Windows.Forms.TextBox()
        Me.txtTipo1 = New System.Windows.Forms.TextBox()
        Me.txtMovTraRec = New System.Windows.Forms.TextBox()
        Me.gpoEnv = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dpFecha = New System.Windows.Forms.DateTimePicker()
        Me.btnBuscaOC = New System.Windows.Forms.Button()
        Me.txtMovTraEnv = New System.Windows.Forms.TextBox()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDestino = New System.Windows.Forms.ComboBox()
        Me.txtComentarios = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboOrigen = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTotImporte = New System.Windows.Forms.TextBox()
        Me.TxtTotImpIva = New System.Windows.Forms.TextBox()
        Me.TxtTotSubTotal = New System.Windows.Forms.TextBox()
        Me.TxtTotRenglones = New System.Windows.Forms.TextBox()
        Me.TxtTotArticulos = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.GridArti = New System.Windows.Forms.DataGridView()
        Me.ColRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enviada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recibida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcDscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Movimientodet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CboUsuarios = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMovimientoRecConsulta = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CboSucursalOriConsultaR = New System.Windows.Forms.ComboBox()
        Me.cboSucursalDesConsultaR = New System.Windows.Forms.ComboBox()
        Me.btnDesactualizar = New System.Windows.Forms.Button()
        Me.txtMovimientoEnvConsulta = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnActualizar = New System.Windows.Forms.Button()
        Me.CmdReporteResumido = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.GridRecibidos = New System.Windows.Forms.DataGridView()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.btnRecepcionar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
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
        Me.ColRDoctoOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFolioDoctoOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRRenglones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRCantidadArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRSubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRImpIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameVenta.SuspendLayout()
        Me.gpoRec.SuspendLayout()
        Me.gpoEnv.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GridRecibidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameVenta
        '
        Me.FrameVenta.BackColor = System.Drawing.Color.White
        Me.FrameVenta.Controls.Add(Me.gpoRec)
        Me.FrameVenta.Controls.Add(Me.gpoEnv)
        Me.FrameVenta.Controls.Add(Me.Label3)
        Me.FrameVenta.Controls.Add(Me.cboDestino)
        Me.FrameVenta.Controls.Add(Me.txtComentarios)
        Me.FrameVenta.Controls.Add(Me.Label8)
        Me.FrameVenta.Controls.Add(Me.TxtConcepto)
        Me.FrameVenta.Controls.Add(Me.Label36)
        Me.FrameVenta.Controls.Add(Me.cboOrigen)
        Me.FrameVenta.Controls.Add(Me.Label27)
        Me.FrameVenta.Controls.Add(Me.txtTotImporte)
        Me.FrameVenta.Controls.Add(Me.TxtTotImpIva)
        Me.FrameVenta.Controls.Add(Me.TxtTotSubTotal)
        Me.FrameVenta.Controls.Add(Me.TxtTotRenglones)
        Me.FrameVenta.Controls.Add(Me.TxtTotArticulos)
        Me.FrameVenta.Controls.Add(Me.Label34)
        Me.FrameVenta.Controls.Add(Me.Label44)
        Me.FrameVenta.Controls.Add(Me.Label45)
        Me.FrameVenta.Controls.Add(Me.Label37)
        Me.FrameVenta.Controls.Add(Me.Label46)
        Me.FrameVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameVenta.Location = New System.Drawing.Point(4, 4)
        Me.FrameVenta.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Name = "FrameVenta"
        Me.FrameVenta.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Size = New System.Drawing.Size(1049, 182)
        Me.FrameVenta.TabIndex = 466
        Me.FrameVenta.TabStop = False
        '
        'gpoRec
        '
        Me.gpoRec.BackColor = System.Drawing.Color.Khaki
        Me.gpoRec.Controls.Add(Me.Label18)
        Me.gpoRec.Controls.Add(Me.dpFecha1)
        Me.gpoRec.Controls.Add(Me.txtFolio1)
        Me.gpoRec.Controls.Add(Me.txtTipo1)
        Me.gpoRec.Controls.Add(Me.txtMovTraRec)
        Me.gpoRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoRec.ForeColor = System.Drawing.Color.Navy
        Me.gpoRec.Location = New System.Drawing.Point(524, 70)
        Me.gpoRec.Margin = New System.Windows.Forms.Padding(4)
        Me.gpoRec.Name = "gpoRec"
        Me.gpoRec.Padding = New System.Windows.Forms.Padding(4)
        Me.gpoRec.Size = New System.Drawing.Size(520, 58)
        Me.gpoRec.TabIndex = 557
        Me.gpoRec.TabStop = False
        Me.gpoRec.Text = "TRASPASO RECIBIDO                           "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(274, 10)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(91, 17)
        Me.Label18.TabIndex = 558
        Me.Label18.Text = "  Recepcion:"
        '
        'dpFecha1
        '
        Me.dpFecha1.Enabled = False
        Me.dpFecha1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFecha1.Location = New System.Drawing.Point(387, 2)
        Me.dpFecha1.Margin = New System.Windows.Forms.Padding(4)
        Me.dpFecha1.Name = "dpFecha1"
        Me.dpFecha1.Size = New System.Drawing.Size(119, 24)
        Me.dpFecha1.TabIndex = 12
        '
        'txtFolio1
        '
        Me.txtFolio1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFolio1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolio1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio1.ForeColor = System.Drawing.Color.Black
        Me.txtFolio1.Location = New System.Drawing.Point(403, 30)
        Me.txtFolio1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolio1.Name = "txtFolio1"
        Me.txtFolio1.ReadOnly = True
        Me.txtFolio1.Size = New System.Drawing.Size(108, 25)
        Me.txtFolio1.TabIndex = 531
        Me.txtFolio1.TabStop = False
        Me.txtFolio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTipo1
        '
        Me.txtTipo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTipo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipo1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo1.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo1.Location = New System.Drawing.Point(307, 30)
        Me.txtTipo1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo1.Name = "txtTipo1"
        Me.txtTipo1.ReadOnly = True
        Me.txtTipo1.Size = New System.Drawing.Size(108, 25)
        Me.txtTipo1.TabIndex = 553
        Me.txtTipo1.TabStop = False
        Me.txtTipo1.Text = "TRAREC"
        '
        'txtMovTraRec
        '
        Me.txtMovTraRec.BackColor = System.Drawing.Color.White
        Me.txtMovTraRec.Enabled = False
        Me.txtMovTraRec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovTraRec.Location = New System.Drawing.Point(8, 25)
        Me.txtMovTraRec.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovTraRec.Name = "txtMovTraRec"
        Me.txtMovTraRec.ReadOnly = True
        Me.txtMovTraRec.Size = New System.Drawing.Size(128, 24)
        Me.txtMovTraRec.TabIndex = 529
        Me.txtMovTraRec.TabStop = False
        Me.txtMovTraRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gpoEnv
        '
        Me.gpoEnv.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gpoEnv.Controls.Add(Me.Label9)
        Me.gpoEnv.Controls.Add(Me.dpFecha)
        Me.gpoEnv.Controls.Add(Me.btnBuscaOC)
        Me.gpoEnv.Controls.Add(Me.txtMovTraEnv)
        Me.gpoEnv.Controls.Add(Me.txtFolio)
        Me.gpoEnv.Controls.Add(Me.txtTipo)
        Me.gpoEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpoEnv.Location = New System.Drawing.Point(523, 4)
        Me.gpoEnv.Margin = New System.Windows.Forms.Padding(4)
        Me.gpoEnv.Name = "gpoEnv"
        Me.gpoEnv.Padding = New System.Windows.Forms.Padding(4)
        Me.gpoEnv.Size = New System.Drawing.Size(520, 66)
        Me.gpoEnv.TabIndex = 556
        Me.gpoEnv.TabStop = False
        Me.gpoEnv.Text = "TRASPASO ENVIADO                           "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(264, 11)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(103, 17)
        Me.Label9.TabIndex = 577
        Me.Label9.Text = "Fecha  Envio :"
        '
        'dpFecha
        '
        Me.dpFecha.Enabled = False
        Me.dpFecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFecha.Location = New System.Drawing.Point(388, 6)
        Me.dpFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dpFecha.Name = "dpFecha"
        Me.dpFecha.Size = New System.Drawing.Size(119, 24)
        Me.dpFecha.TabIndex = 576
        '
        'btnBuscaOC
        '
        Me.btnBuscaOC.BackColor = System.Drawing.Color.White
        Me.btnBuscaOC.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBuscaOC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuscaOC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscaOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscaOC.ForeColor = System.Drawing.Color.Black
        Me.btnBuscaOC.Image = CType(resources.GetObject("btnBuscaOC.Image"), System.Drawing.Image)
        Me.btnBuscaOC.Location = New System.Drawing.Point(147, 23)
        Me.btnBuscaOC.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBuscaOC.Name = "btnBuscaOC"
        Me.btnBuscaOC.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscaOC.TabIndex = 575
        Me.btnBuscaOC.Text = " Articulo (Enter)"
        Me.btnBuscaOC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscaOC.UseVisualStyleBackColor = False
        '
        'txtMovTraEnv
        '
        Me.txtMovTraEnv.BackColor = System.Drawing.Color.LightGreen
        Me.txtMovTraEnv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMovTraEnv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovTraEnv.Location = New System.Drawing.Point(5, 26)
        Me.txtMovTraEnv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovTraEnv.Name = "txtMovTraEnv"
        Me.txtMovTraEnv.Size = New System.Drawing.Size(132, 24)
        Me.txtMovTraEnv.TabIndex = 574
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.White
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolio.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFolio.Location = New System.Drawing.Point(408, 34)
        Me.txtFolio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.ReadOnly = True
        Me.txtFolio.Size = New System.Drawing.Size(108, 25)
        Me.txtFolio.TabIndex = 531
        Me.txtFolio.TabStop = False
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.White
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTipo.Location = New System.Drawing.Point(301, 34)
        Me.txtTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(108, 25)
        Me.txtTipo.TabIndex = 553
        Me.txtTipo.TabStop = False
        Me.txtTipo.Text = "TRAENV"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(256, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(70, 17)
        Me.Label3.TabIndex = 555
        Me.Label3.Text = "Recibe   :"
        '
        'cboDestino
        '
        Me.cboDestino.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDestino.FormattingEnabled = True
        Me.cboDestino.Items.AddRange(New Object() {"CONTADO", "CREDITO"})
        Me.cboDestino.Location = New System.Drawing.Point(370, 11)
        Me.cboDestino.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDestino.MaxLength = 4
        Me.cboDestino.Name = "cboDestino"
        Me.cboDestino.Size = New System.Drawing.Size(145, 25)
        Me.cboDestino.TabIndex = 554
        '
        'txtComentarios
        '
        Me.txtComentarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtComentarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarios.Location = New System.Drawing.Point(4, 140)
        Me.txtComentarios.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComentarios.MaxLength = 100
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(511, 24)
        Me.txtComentarios.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 118)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(106, 17)
        Me.Label8.TabIndex = 550
        Me.Label8.Text = "Comentarios    :"
        '
        'TxtConcepto
        '
        Me.TxtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConcepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto.Location = New System.Drawing.Point(7, 89)
        Me.TxtConcepto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtConcepto.MaxLength = 100
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.Size = New System.Drawing.Size(466, 24)
        Me.TxtConcepto.TabIndex = 19
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(5, 69)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(81, 17)
        Me.Label36.TabIndex = 539
        Me.Label36.Text = "Concepto  :"
        '
        'cboOrigen
        '
        Me.cboOrigen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrigen.FormattingEnabled = True
        Me.cboOrigen.Items.AddRange(New Object() {"CONTADO", "CREDITO"})
        Me.cboOrigen.Location = New System.Drawing.Point(93, 11)
        Me.cboOrigen.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOrigen.MaxLength = 4
        Me.cboOrigen.Name = "cboOrigen"
        Me.cboOrigen.Size = New System.Drawing.Size(145, 25)
        Me.cboOrigen.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(4, 11)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(70, 17)
        Me.Label27.TabIndex = 534
        Me.Label27.Text = "Envia     :"
        '
        'txtTotImporte
        '
        Me.txtTotImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotImporte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImporte.Location = New System.Drawing.Point(912, 146)
        Me.txtTotImporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotImporte.Name = "txtTotImporte"
        Me.txtTotImporte.ReadOnly = True
        Me.txtTotImporte.Size = New System.Drawing.Size(123, 24)
        Me.txtTotImporte.TabIndex = 32
        Me.txtTotImporte.TabStop = False
        Me.txtTotImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotImpIva
        '
        Me.TxtTotImpIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotImpIva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotImpIva.Location = New System.Drawing.Point(824, 146)
        Me.TxtTotImpIva.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotImpIva.Name = "TxtTotImpIva"
        Me.TxtTotImpIva.ReadOnly = True
        Me.TxtTotImpIva.Size = New System.Drawing.Size(88, 24)
        Me.TxtTotImpIva.TabIndex = 30
        Me.TxtTotImpIva.TabStop = False
        Me.TxtTotImpIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotSubTotal
        '
        Me.TxtTotSubTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSubTotal.Location = New System.Drawing.Point(722, 146)
        Me.TxtTotSubTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotSubTotal.Name = "TxtTotSubTotal"
        Me.TxtTotSubTotal.ReadOnly = True
        Me.TxtTotSubTotal.Size = New System.Drawing.Size(98, 24)
        Me.TxtTotSubTotal.TabIndex = 29
        Me.TxtTotSubTotal.TabStop = False
        Me.TxtTotSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotRenglones
        '
        Me.TxtTotRenglones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotRenglones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotRenglones.Location = New System.Drawing.Point(569, 146)
        Me.TxtTotRenglones.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotRenglones.Name = "TxtTotRenglones"
        Me.TxtTotRenglones.ReadOnly = True
        Me.TxtTotRenglones.Size = New System.Drawing.Size(65, 24)
        Me.TxtTotRenglones.TabIndex = 27
        Me.TxtTotRenglones.TabStop = False
        Me.TxtTotRenglones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotArticulos
        '
        Me.TxtTotArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotArticulos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotArticulos.Location = New System.Drawing.Point(638, 146)
        Me.TxtTotArticulos.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotArticulos.Name = "TxtTotArticulos"
        Me.TxtTotArticulos.ReadOnly = True
        Me.TxtTotArticulos.Size = New System.Drawing.Size(65, 24)
        Me.TxtTotArticulos.TabIndex = 28
        Me.TxtTotArticulos.TabStop = False
        Me.TxtTotArticulos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(924, 128)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(103, 17)
        Me.Label34.TabIndex = 105
        Me.Label34.Text = "$ Importe Total"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(841, 128)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(39, 17)
        Me.Label44.TabIndex = 101
        Me.Label44.Text = "$ Iva"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(733, 128)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(71, 17)
        Me.Label45.TabIndex = 99
        Me.Label45.Text = "$ Subtotal"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(635, 128)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(71, 17)
        Me.Label37.TabIndex = 540
        Me.Label37.Text = "Renglones"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(565, 128)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(59, 17)
        Me.Label46.TabIndex = 97
        Me.Label46.Text = "Articulos"
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.GridArti)
        Me.TabCaptura.Controls.Add(Me.FrameVenta)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Size = New System.Drawing.Size(1057, 545)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'GridArti
        '
        Me.GridArti.AllowUserToAddRows = False
        Me.GridArti.AllowUserToDeleteRows = False
        Me.GridArti.BackgroundColor = System.Drawing.Color.White
        Me.GridArti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridArti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRenglon, Me.Articulo, Me.Descripcion, Me.UnidadVta, Me.Enviada, Me.Recibida, Me.Pendiente, Me.CostoUnitario, Me.iva, Me.ImpIVA, Me.Importe, Me.PorcDscto, Me.Dscto, Me.subtotal, Me.Movimientodet})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridArti.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridArti.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridArti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.GridArti.Location = New System.Drawing.Point(4, 186)
        Me.GridArti.Margin = New System.Windows.Forms.Padding(4)
        Me.GridArti.Name = "GridArti"
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridArti.Size = New System.Drawing.Size(1049, 346)
        Me.GridArti.StandardTab = True
        Me.GridArti.TabIndex = 469
        '
        'ColRenglon
        '
        Me.ColRenglon.DataPropertyName = "Renglon"
        Me.ColRenglon.HeaderText = "Renglon"
        Me.ColRenglon.Name = "ColRenglon"
        Me.ColRenglon.Visible = False
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Width = 84
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 111
        '
        'UnidadVta
        '
        Me.UnidadVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UnidadVta.DataPropertyName = "UnidadVta"
        Me.UnidadVta.HeaderText = "UnidadVta"
        Me.UnidadVta.Name = "UnidadVta"
        Me.UnidadVta.ReadOnly = True
        Me.UnidadVta.Width = 103
        '
        'Enviada
        '
        Me.Enviada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Enviada.DataPropertyName = "Enviada"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enviada.DefaultCellStyle = DataGridViewCellStyle2
        Me.Enviada.HeaderText = "Cantidad Enviada"
        Me.Enviada.Name = "Enviada"
        Me.Enviada.ReadOnly = True
        Me.Enviada.Width = 136
        '
        'Recibida
        '
        Me.Recibida.DataPropertyName = "Recibida"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.SandyBrown
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recibida.DefaultCellStyle = DataGridViewCellStyle3
        Me.Recibida.HeaderText = "Cantidad Recibida"
        Me.Recibida.Name = "Recibida"
        '
        'Pendiente
        '
        Me.Pendiente.DataPropertyName = "Pendiente"
        Me.Pendiente.HeaderText = "Cantidad Pendiente"
        Me.Pendiente.Name = "Pendiente"
        Me.Pendiente.ReadOnly = True
        '
        'CostoUnitario
        '
        Me.CostoUnitario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CostoUnitario.DataPropertyName = "Costo"
        Me.CostoUnitario.HeaderText = "Costo Unitario"
        Me.CostoUnitario.Name = "CostoUnitario"
        Me.CostoUnitario.ReadOnly = True
        Me.CostoUnitario.Width = 116
        '
        'iva
        '
        Me.iva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.iva.DataPropertyName = "iva"
        Me.iva.HeaderText = "Iva"
        Me.iva.Name = "iva"
        Me.iva.ReadOnly = True
        Me.iva.Width = 55
        '
        'ImpIVA
        '
        Me.ImpIVA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ImpIVA.DataPropertyName = "ImpIVA"
        Me.ImpIVA.HeaderText = "Importe IVA"
        Me.ImpIVA.Name = "ImpIVA"
        Me.ImpIVA.ReadOnly = True
        '
        'Importe
        '
        Me.Importe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Importe.DataPropertyName = "Importe"
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 84
        '
        'PorcDscto
        '
        Me.PorcDscto.DataPropertyName = "PorcDscto"
        Me.PorcDscto.HeaderText = "PorcDscto"
        Me.PorcDscto.Name = "PorcDscto"
        Me.PorcDscto.Visible = False
        '
        'Dscto
        '
        Me.Dscto.DataPropertyName = "Dscto"
        Me.Dscto.HeaderText = "Dscto"
        Me.Dscto.Name = "Dscto"
        Me.Dscto.Visible = False
        '
        'subtotal
        '
        Me.subtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.subtotal.DataPropertyName = "subtotal"
        Me.subtotal.HeaderText = "Subtotal Costo"
        Me.subtotal.Name = "subtotal"
        Me.subtotal.ReadOnly = True
        Me.subtotal.Width = 118
        '
        'Movimientodet
        '
        Me.Movimientodet.DataPropertyName = "Movimiento"
        Me.Movimientodet.HeaderText = "MovimientoDet"
        Me.Movimientodet.Name = "Movimientodet"
        Me.Movimientodet.ReadOnly = True
        Me.Movimientodet.Visible = False
        '
        'CboUsuarios
        '
        Me.CboUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUsuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUsuarios.FormattingEnabled = True
        Me.CboUsuarios.Location = New System.Drawing.Point(775, 28)
        Me.CboUsuarios.Margin = New System.Windows.Forms.Padding(4)
        Me.CboUsuarios.MaxLength = 20
        Me.CboUsuarios.Name = "CboUsuarios"
        Me.CboUsuarios.Size = New System.Drawing.Size(263, 24)
        Me.CboUsuarios.TabIndex = 459
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(779, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 458
        Me.Label2.Text = "Usuario :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(740, -2)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(302, 12)
        Me.Barra.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(386, 114)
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
        Me.Label4.Location = New System.Drawing.Point(386, 89)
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
        Me.DpFechaFin.Location = New System.Drawing.Point(425, 110)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(425, 82)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaIni.TabIndex = 4
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.GridRecibidos)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Size = New System.Drawing.Size(1057, 545)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.Khaki
        Me.FrameConsultas.Controls.Add(Me.Label13)
        Me.FrameConsultas.Controls.Add(Me.txtMovimientoRecConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.Panel2)
        Me.FrameConsultas.Controls.Add(Me.btnDesactualizar)
        Me.FrameConsultas.Controls.Add(Me.txtMovimientoEnvConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label23)
        Me.FrameConsultas.Controls.Add(Me.BtnActualizar)
        Me.FrameConsultas.Controls.Add(Me.CmdReporteResumido)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.CboUsuarios)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.ForeColor = System.Drawing.Color.Black
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 387)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1049, 154)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(9, 0)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(147, 17)
        Me.Label13.TabIndex = 589
        Me.Label13.Text = "Traspasos Recibidos"
        '
        'txtMovimientoRecConsulta
        '
        Me.txtMovimientoRecConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimientoRecConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMovimientoRecConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimientoRecConsulta.Location = New System.Drawing.Point(93, 114)
        Me.txtMovimientoRecConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimientoRecConsulta.Name = "txtMovimientoRecConsulta"
        Me.txtMovimientoRecConsulta.Size = New System.Drawing.Size(119, 24)
        Me.txtMovimientoRecConsulta.TabIndex = 587
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(2, 118)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(75, 17)
        Me.Label5.TabIndex = 588
        Me.Label5.Text = "TRAREC :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.CboSucursalOriConsultaR)
        Me.Panel2.Controls.Add(Me.cboSucursalDesConsultaR)
        Me.Panel2.Location = New System.Drawing.Point(5, 16)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(695, 48)
        Me.Panel2.TabIndex = 586
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(18, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 585
        Me.Label1.Text = "Recibe :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(356, 16)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 17)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Envia :"
        '
        'CboSucursalOriConsultaR
        '
        Me.CboSucursalOriConsultaR.BackColor = System.Drawing.Color.White
        Me.CboSucursalOriConsultaR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalOriConsultaR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalOriConsultaR.FormattingEnabled = True
        Me.CboSucursalOriConsultaR.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalOriConsultaR.Location = New System.Drawing.Point(88, 12)
        Me.CboSucursalOriConsultaR.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSucursalOriConsultaR.Name = "CboSucursalOriConsultaR"
        Me.CboSucursalOriConsultaR.Size = New System.Drawing.Size(248, 25)
        Me.CboSucursalOriConsultaR.TabIndex = 583
        '
        'cboSucursalDesConsultaR
        '
        Me.cboSucursalDesConsultaR.BackColor = System.Drawing.Color.White
        Me.cboSucursalDesConsultaR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSucursalDesConsultaR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursalDesConsultaR.FormattingEnabled = True
        Me.cboSucursalDesConsultaR.Items.AddRange(New Object() {"TODAS"})
        Me.cboSucursalDesConsultaR.Location = New System.Drawing.Point(421, 12)
        Me.cboSucursalDesConsultaR.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSucursalDesConsultaR.Name = "cboSucursalDesConsultaR"
        Me.cboSucursalDesConsultaR.Size = New System.Drawing.Size(248, 25)
        Me.cboSucursalDesConsultaR.TabIndex = 584
        '
        'btnDesactualizar
        '
        Me.btnDesactualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDesactualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnDesactualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDesactualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesactualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesactualizar.ForeColor = System.Drawing.Color.Transparent
        Me.btnDesactualizar.Image = CType(resources.GetObject("btnDesactualizar.Image"), System.Drawing.Image)
        Me.btnDesactualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesactualizar.Location = New System.Drawing.Point(875, 117)
        Me.btnDesactualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDesactualizar.Name = "btnDesactualizar"
        Me.btnDesactualizar.Size = New System.Drawing.Size(164, 34)
        Me.btnDesactualizar.TabIndex = 580
        Me.btnDesactualizar.Text = " Desactualizar"
        Me.btnDesactualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDesactualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDesactualizar.UseVisualStyleBackColor = False
        '
        'txtMovimientoEnvConsulta
        '
        Me.txtMovimientoEnvConsulta.BackColor = System.Drawing.Color.LightGreen
        Me.txtMovimientoEnvConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMovimientoEnvConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimientoEnvConsulta.Location = New System.Drawing.Point(93, 85)
        Me.txtMovimientoEnvConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimientoEnvConsulta.Name = "txtMovimientoEnvConsulta"
        Me.txtMovimientoEnvConsulta.Size = New System.Drawing.Size(119, 24)
        Me.txtMovimientoEnvConsulta.TabIndex = 573
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(2, 90)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(72, 17)
        Me.Label23.TabIndex = 576
        Me.Label23.Text = "TRAENV:"
        '
        'BtnActualizar
        '
        Me.BtnActualizar.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.BtnActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnActualizar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnActualizar.Image = CType(resources.GetObject("BtnActualizar.Image"), System.Drawing.Image)
        Me.BtnActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnActualizar.Location = New System.Drawing.Point(876, 78)
        Me.BtnActualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnActualizar.Name = "BtnActualizar"
        Me.BtnActualizar.Size = New System.Drawing.Size(164, 34)
        Me.BtnActualizar.TabIndex = 566
        Me.BtnActualizar.Text = "    Actualizar    "
        Me.BtnActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnActualizar.UseVisualStyleBackColor = False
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
        Me.CmdReporteResumido.Location = New System.Drawing.Point(708, 117)
        Me.CmdReporteResumido.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdReporteResumido.Name = "CmdReporteResumido"
        Me.CmdReporteResumido.Size = New System.Drawing.Size(164, 34)
        Me.CmdReporteResumido.TabIndex = 559
        Me.CmdReporteResumido.Text = "Reporte Impresion"
        Me.CmdReporteResumido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdReporteResumido.UseVisualStyleBackColor = False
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(708, 78)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(164, 34)
        Me.BtnExportarAExcel.TabIndex = 11
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "CANCELADO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(235, 84)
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
        Me.Label6.Location = New System.Drawing.Point(238, 68)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(584, 78)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(116, 69)
        Me.cmdRefrescar.TabIndex = 9
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'GridRecibidos
        '
        Me.GridRecibidos.AllowUserToAddRows = False
        Me.GridRecibidos.AllowUserToDeleteRows = False
        Me.GridRecibidos.BackgroundColor = System.Drawing.Color.White
        Me.GridRecibidos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridRecibidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridRecibidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRSucursalOri, Me.ColRMovimiento, Me.ColRTipoMovimiento, Me.ColRFolioAlmacen, Me.ColRSucursalDes, Me.colRMovimiento1, Me.ColRTipoMovimiento1, Me.ColRFolio1Almacen, Me.ColREstatus, Me.ColRPoliza, Me.ColRDoctoOrigen, Me.ColRFolioDoctoOrigen, Me.ColRFecha, Me.ColRConcepto, Me.ColRRenglones, Me.ColRCantidadArt, Me.ColRSubtotal, Me.ColRImpIva, Me.ColRImporte, Me.ColRFum, Me.ColRId_Usuario, Me.ColRES})
        Me.GridRecibidos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridRecibidos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridRecibidos.Location = New System.Drawing.Point(4, 4)
        Me.GridRecibidos.Margin = New System.Windows.Forms.Padding(4)
        Me.GridRecibidos.Name = "GridRecibidos"
        Me.GridRecibidos.Size = New System.Drawing.Size(1049, 378)
        Me.GridRecibidos.TabIndex = 1
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1065, 574)
        Me.SSTab.TabIndex = 14
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Controls.Add(Me.btnRecepcionar)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 566)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1065, 86)
        Me.FrameAcciones.TabIndex = 15
        Me.FrameAcciones.TabStop = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(908, 18)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(120, 55)
        Me.CmdSalir.TabIndex = 52
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.Black
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(731, 18)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(126, 55)
        Me.CmdCancela.TabIndex = 554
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
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(606, 18)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(120, 55)
        Me.CmdAceptar.TabIndex = 553
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'btnRecepcionar
        '
        Me.btnRecepcionar.BackColor = System.Drawing.Color.Gold
        Me.btnRecepcionar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRecepcionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRecepcionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecepcionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecepcionar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRecepcionar.Image = CType(resources.GetObject("btnRecepcionar.Image"), System.Drawing.Image)
        Me.btnRecepcionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRecepcionar.Location = New System.Drawing.Point(14, 10)
        Me.btnRecepcionar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRecepcionar.Name = "btnRecepcionar"
        Me.btnRecepcionar.Size = New System.Drawing.Size(126, 69)
        Me.btnRecepcionar.TabIndex = 579
        Me.btnRecepcionar.Text = "Recepcionar"
        Me.btnRecepcionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRecepcionar.UseVisualStyleBackColor = False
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
        Me.cmdEliminar.Location = New System.Drawing.Point(414, 18)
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
        Me.cmdConsultar.Location = New System.Drawing.Point(284, 18)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(126, 55)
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
        Me.cmdModificar.Location = New System.Drawing.Point(153, 18)
        Me.cmdModificar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(126, 55)
        Me.cmdModificar.TabIndex = 13
        Me.cmdModificar.Text = "&Modificar"
        Me.cmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdModificar.UseVisualStyleBackColor = False
        '
        'ColRSucursalOri
        '
        Me.ColRSucursalOri.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRSucursalOri.HeaderText = "Sucursal Origen"
        Me.ColRSucursalOri.Name = "ColRSucursalOri"
        Me.ColRSucursalOri.Width = 127
        '
        'ColRMovimiento
        '
        Me.ColRMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRMovimiento.HeaderText = "Movimiento Origen"
        Me.ColRMovimiento.Name = "ColRMovimiento"
        Me.ColRMovimiento.Width = 142
        '
        'ColRTipoMovimiento
        '
        Me.ColRTipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRTipoMovimiento.HeaderText = "Tipo Movimiento Origen "
        Me.ColRTipoMovimiento.Name = "ColRTipoMovimiento"
        Me.ColRTipoMovimiento.Width = 174
        '
        'ColRFolioAlmacen
        '
        Me.ColRFolioAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFolioAlmacen.HeaderText = "Folio Origen Almacen"
        Me.ColRFolioAlmacen.Name = "ColRFolioAlmacen"
        Me.ColRFolioAlmacen.Width = 157
        '
        'ColRSucursalDes
        '
        Me.ColRSucursalDes.HeaderText = "Sucursal Destino"
        Me.ColRSucursalDes.Name = "ColRSucursalDes"
        '
        'colRMovimiento1
        '
        Me.colRMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colRMovimiento1.HeaderText = "Movimiento Destino"
        Me.colRMovimiento1.Name = "colRMovimiento1"
        Me.colRMovimiento1.Width = 146
        '
        'ColRTipoMovimiento1
        '
        Me.ColRTipoMovimiento1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRTipoMovimiento1.HeaderText = "Tipo Movimiento Destino"
        Me.ColRTipoMovimiento1.Name = "ColRTipoMovimiento1"
        Me.ColRTipoMovimiento1.Width = 175
        '
        'ColRFolio1Almacen
        '
        Me.ColRFolio1Almacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFolio1Almacen.HeaderText = "Folio Destino Almacen"
        Me.ColRFolio1Almacen.Name = "ColRFolio1Almacen"
        Me.ColRFolio1Almacen.Width = 162
        '
        'ColREstatus
        '
        Me.ColREstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColREstatus.HeaderText = "Estatus"
        Me.ColREstatus.Name = "ColREstatus"
        Me.ColREstatus.Width = 84
        '
        'ColRPoliza
        '
        Me.ColRPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRPoliza.HeaderText = "Poliza"
        Me.ColRPoliza.Name = "ColRPoliza"
        Me.ColRPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColRPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColRPoliza.Width = 75
        '
        'ColRDoctoOrigen
        '
        Me.ColRDoctoOrigen.HeaderText = "Docto Origen"
        Me.ColRDoctoOrigen.Name = "ColRDoctoOrigen"
        '
        'ColRFolioDoctoOrigen
        '
        Me.ColRFolioDoctoOrigen.HeaderText = "Folio Docto Origen"
        Me.ColRFolioDoctoOrigen.Name = "ColRFolioDoctoOrigen"
        '
        'ColRFecha
        '
        Me.ColRFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFecha.HeaderText = "Fecha"
        Me.ColRFecha.Name = "ColRFecha"
        Me.ColRFecha.Width = 76
        '
        'ColRConcepto
        '
        Me.ColRConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRConcepto.HeaderText = "Concepto"
        Me.ColRConcepto.Name = "ColRConcepto"
        Me.ColRConcepto.Width = 97
        '
        'ColRRenglones
        '
        Me.ColRRenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRRenglones.HeaderText = "Reng"
        Me.ColRRenglones.Name = "ColRRenglones"
        Me.ColRRenglones.Width = 71
        '
        'ColRCantidadArt
        '
        Me.ColRCantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRCantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColRCantidadArt.Name = "ColRCantidadArt"
        Me.ColRCantidadArt.Width = 138
        '
        'ColRSubtotal
        '
        Me.ColRSubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRSubtotal.HeaderText = "SubTotal"
        Me.ColRSubtotal.Name = "ColRSubtotal"
        Me.ColRSubtotal.Width = 94
        '
        'ColRImpIva
        '
        Me.ColRImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRImpIva.HeaderText = "ImpIva"
        Me.ColRImpIva.Name = "ColRImpIva"
        Me.ColRImpIva.Width = 77
        '
        'ColRImporte
        '
        Me.ColRImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRImporte.HeaderText = "Importe"
        Me.ColRImporte.Name = "ColRImporte"
        Me.ColRImporte.Width = 84
        '
        'ColRFum
        '
        Me.ColRFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRFum.HeaderText = "Fum"
        Me.ColRFum.Name = "ColRFum"
        Me.ColRFum.Width = 64
        '
        'ColRId_Usuario
        '
        Me.ColRId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRId_Usuario.HeaderText = "id_Usuario"
        Me.ColRId_Usuario.Name = "ColRId_Usuario"
        Me.ColRId_Usuario.Width = 105
        '
        'ColRES
        '
        Me.ColRES.HeaderText = "ES"
        Me.ColRES.Name = "ColRES"
        Me.ColRES.Visible = False
        '
        'FrmTraspasosRecibidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1065, 652)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmTraspasosRecibidos"
        Me.Text = "Traspasos Recibidos"
        Me.FrameVenta.ResumeLayout(False)
        Me.FrameVenta.PerformLayout()
        Me.gpoRec.ResumeLayout(False)
        Me.gpoRec.PerformLayout()
        Me.gpoEnv.ResumeLayout(False)
        Me.gpoEnv.PerformLayout()
        Me.TabCaptura.ResumeLayout(False)
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GridRecibidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.FrameAcciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
