Partial Class frmOrdenReparto
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdenReparto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOrdenC = New System.Windows.Forms.TextBox()
        Me.CboRepartidorC = New System.Windows.Forms.ComboBox()
        Me.CboVendedorC = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFactuaC = New System.Windows.Forms.TextBox()
        Me.imgQR = New System.Windows.Forms.PictureBox()
        Me.CmdReporteDetallado = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.TxtClienteConsulta = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnBuscaClienteConsulta = New System.Windows.Forms.Button()
        Me.TxtNombreClienteConsulta = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.GridGral = New System.Windows.Forms.DataGridView()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.FrameVenta = New System.Windows.Forms.GroupBox()
        Me.PanelInformacion = New System.Windows.Forms.Panel()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.cmbVehiculoSeleccionado = New System.Windows.Forms.ComboBox()
        Me.cboRepartidor = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboSucursal = New System.Windows.Forms.ComboBox()
        Me.pnlFacturas = New System.Windows.Forms.Panel()
        Me.txt_Id_Cliente = New System.Windows.Forms.TextBox()
        Me.txt_NomCliente = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.TxtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFechaFactura = New System.Windows.Forms.TextBox()
        Me.btnSelFactura = New System.Windows.Forms.Button()
        Me.txtSucursal = New System.Windows.Forms.TextBox()
        Me.BtnEliminarMO = New System.Windows.Forms.Button()
        Me.txtFolioFactura = New System.Windows.Forms.TextBox()
        Me.BtnAgregarMO = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSerieFactura = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUUIDFact = New System.Windows.Forms.TextBox()
        Me.txtRenglonesFact = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtOrden = New System.Windows.Forms.TextBox()
        Me.lblTipoDocto = New System.Windows.Forms.Label()
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTotRenglones = New System.Windows.Forms.TextBox()
        Me.GridMO = New System.Windows.Forms.DataGridView()
        Me.ColMovimientoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_ClienteDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColClienteDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSerieDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglonesDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrdenDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ColAccion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Repartidor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRepartidor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Id_Vehiculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVehiculo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColKm_Salida = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColKm_Regreso = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColNomCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCaptura.SuspendLayout()
        Me.FrameVenta.SuspendLayout()
        Me.PanelInformacion.SuspendLayout()
        Me.pnlFacturas.SuspendLayout()
        CType(Me.GridMO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 588)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1357, 74)
        Me.FrameAcciones.TabIndex = 13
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
        Me.CmdSalir.Location = New System.Drawing.Point(1224, 14)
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
        Me.CmdCancela.Location = New System.Drawing.Point(1032, 14)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(127, 55)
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
        Me.CmdAceptar.Location = New System.Drawing.Point(908, 14)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(120, 55)
        Me.CmdAceptar.TabIndex = 553
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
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
        Me.cmdEliminar.Text = "&Cancelar"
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
        Me.cmdNuevo.Location = New System.Drawing.Point(20, 14)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(113, 55)
        Me.cmdNuevo.TabIndex = 12
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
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
        Me.SSTab.Size = New System.Drawing.Size(1357, 594)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.GridGral)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Size = New System.Drawing.Size(1349, 565)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.txtOrdenC)
        Me.FrameConsultas.Controls.Add(Me.CboRepartidorC)
        Me.FrameConsultas.Controls.Add(Me.CboVendedorC)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label18)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Label11)
        Me.FrameConsultas.Controls.Add(Me.txtFactuaC)
        Me.FrameConsultas.Controls.Add(Me.imgQR)
        Me.FrameConsultas.Controls.Add(Me.CmdReporteDetallado)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.TxtClienteConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label8)
        Me.FrameConsultas.Controls.Add(Me.BtnBuscaClienteConsulta)
        Me.FrameConsultas.Controls.Add(Me.TxtNombreClienteConsulta)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 400)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1341, 161)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(528, 89)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 17)
        Me.Label10.TabIndex = 603
        Me.Label10.Text = "Orden"
        '
        'txtOrdenC
        '
        Me.txtOrdenC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOrdenC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdenC.ForeColor = System.Drawing.Color.Black
        Me.txtOrdenC.Location = New System.Drawing.Point(498, 110)
        Me.txtOrdenC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOrdenC.MaxLength = 4
        Me.txtOrdenC.Name = "txtOrdenC"
        Me.txtOrdenC.Size = New System.Drawing.Size(131, 23)
        Me.txtOrdenC.TabIndex = 602
        Me.txtOrdenC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CboRepartidorC
        '
        Me.CboRepartidorC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboRepartidorC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRepartidorC.FormattingEnabled = True
        Me.CboRepartidorC.Location = New System.Drawing.Point(83, 78)
        Me.CboRepartidorC.Margin = New System.Windows.Forms.Padding(4)
        Me.CboRepartidorC.MaxLength = 20
        Me.CboRepartidorC.Name = "CboRepartidorC"
        Me.CboRepartidorC.Size = New System.Drawing.Size(337, 24)
        Me.CboRepartidorC.TabIndex = 601
        '
        'CboVendedorC
        '
        Me.CboVendedorC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboVendedorC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboVendedorC.FormattingEnabled = True
        Me.CboVendedorC.Location = New System.Drawing.Point(84, 109)
        Me.CboVendedorC.Margin = New System.Windows.Forms.Padding(4)
        Me.CboVendedorC.MaxLength = 20
        Me.CboVendedorC.Name = "CboVendedorC"
        Me.CboVendedorC.Size = New System.Drawing.Size(337, 24)
        Me.CboVendedorC.TabIndex = 600
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 112)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 599
        Me.Label2.Text = "Vendedor"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(5, 79)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 17)
        Me.Label18.TabIndex = 598
        Me.Label18.Text = "Repartidor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 585
        Me.Label3.Text = "Sucursal "
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.White
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(83, 13)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(248, 25)
        Me.CboSucursalConsulta.TabIndex = 584
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(824, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 17)
        Me.Label7.TabIndex = 579
        Me.Label7.Text = "Estatus   :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(670, 89)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 17)
        Me.Label11.TabIndex = 571
        Me.Label11.Text = "Factura"
        '
        'txtFactuaC
        '
        Me.txtFactuaC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFactuaC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFactuaC.ForeColor = System.Drawing.Color.Black
        Me.txtFactuaC.Location = New System.Drawing.Point(640, 110)
        Me.txtFactuaC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFactuaC.MaxLength = 4
        Me.txtFactuaC.Name = "txtFactuaC"
        Me.txtFactuaC.Size = New System.Drawing.Size(131, 23)
        Me.txtFactuaC.TabIndex = 570
        Me.txtFactuaC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'imgQR
        '
        Me.imgQR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.imgQR.BackColor = System.Drawing.Color.White
        Me.imgQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgQR.Location = New System.Drawing.Point(1141, 192)
        Me.imgQR.Margin = New System.Windows.Forms.Padding(4)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(144, 99)
        Me.imgQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgQR.TabIndex = 565
        Me.imgQR.TabStop = False
        Me.imgQR.Visible = False
        '
        'CmdReporteDetallado
        '
        Me.CmdReporteDetallado.BackColor = System.Drawing.Color.White
        Me.CmdReporteDetallado.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporteDetallado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporteDetallado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporteDetallado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporteDetallado.Image = CType(resources.GetObject("CmdReporteDetallado.Image"), System.Drawing.Image)
        Me.CmdReporteDetallado.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdReporteDetallado.Location = New System.Drawing.Point(1204, 98)
        Me.CmdReporteDetallado.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdReporteDetallado.Name = "CmdReporteDetallado"
        Me.CmdReporteDetallado.Size = New System.Drawing.Size(127, 55)
        Me.CmdReporteDetallado.TabIndex = 561
        Me.CmdReporteDetallado.Text = "Imprimir"
        Me.CmdReporteDetallado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporteDetallado.UseVisualStyleBackColor = False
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(1057, 98)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(139, 55)
        Me.BtnExportarAExcel.TabIndex = 11
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'TxtClienteConsulta
        '
        Me.TxtClienteConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtClienteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClienteConsulta.Location = New System.Drawing.Point(82, 43)
        Me.TxtClienteConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtClienteConsulta.MaxLength = 6
        Me.TxtClienteConsulta.Name = "TxtClienteConsulta"
        Me.TxtClienteConsulta.Size = New System.Drawing.Size(92, 24)
        Me.TxtClienteConsulta.TabIndex = 463
        Me.TxtClienteConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 47)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 17)
        Me.Label8.TabIndex = 466
        Me.Label8.Text = "Cliente   "
        '
        'BtnBuscaClienteConsulta
        '
        Me.BtnBuscaClienteConsulta.Image = CType(resources.GetObject("BtnBuscaClienteConsulta.Image"), System.Drawing.Image)
        Me.BtnBuscaClienteConsulta.Location = New System.Drawing.Point(180, 42)
        Me.BtnBuscaClienteConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBuscaClienteConsulta.Name = "BtnBuscaClienteConsulta"
        Me.BtnBuscaClienteConsulta.Size = New System.Drawing.Size(28, 28)
        Me.BtnBuscaClienteConsulta.TabIndex = 464
        Me.BtnBuscaClienteConsulta.UseVisualStyleBackColor = True
        '
        'TxtNombreClienteConsulta
        '
        Me.TxtNombreClienteConsulta.BackColor = System.Drawing.Color.White
        Me.TxtNombreClienteConsulta.Enabled = False
        Me.TxtNombreClienteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreClienteConsulta.Location = New System.Drawing.Point(213, 43)
        Me.TxtNombreClienteConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNombreClienteConsulta.Name = "TxtNombreClienteConsulta"
        Me.TxtNombreClienteConsulta.Size = New System.Drawing.Size(379, 24)
        Me.TxtNombreClienteConsulta.TabIndex = 465
        Me.TxtNombreClienteConsulta.TabStop = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(1000, 0)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(338, 12)
        Me.Barra.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(600, 52)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(29, 17)
        Me.Label14.TabIndex = 453
        Me.Label14.Text = "A  :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(600, 27)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(30, 17)
        Me.Label4.TabIndex = 452
        Me.Label4.Text = "De:"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(640, 49)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(640, 21)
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
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "CANCELADO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(787, 46)
        Me.CboEstatusConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEstatusConsulta.MaxLength = 20
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(144, 24)
        Me.CboEstatusConsulta.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(1060, -2)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(58, 17)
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
        Me.cmdRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefrescar.Location = New System.Drawing.Point(936, 100)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(112, 55)
        Me.cmdRefrescar.TabIndex = 9
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'GridGral
        '
        Me.GridGral.AllowUserToAddRows = False
        Me.GridGral.AllowUserToDeleteRows = False
        Me.GridGral.BackgroundColor = System.Drawing.Color.White
        Me.GridGral.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridGral.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(61, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Unicode MS", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.NullValue = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(7, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGral.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridGral.ColumnHeadersHeight = 29
        Me.GridGral.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridGral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAccion, Me.ColTipo, Me.ColOrden, Me.ColSucursal, Me.ColFecha, Me.ColId_Repartidor, Me.ColRepartidor, Me.ColEstatus, Me.Col_Id_Vehiculo, Me.ColVehiculo, Me.ColKm_Salida, Me.ColKm_Regreso, Me.ColNomCliente, Me.ColId_Usuario, Me.ColFum})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridGral.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridGral.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridGral.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridGral.EnableHeadersVisualStyles = False
        Me.GridGral.GridColor = System.Drawing.Color.White
        Me.GridGral.Location = New System.Drawing.Point(4, 4)
        Me.GridGral.Margin = New System.Windows.Forms.Padding(4)
        Me.GridGral.Name = "GridGral"
        Me.GridGral.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Maroon
        Me.GridGral.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridGral.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridGral.Size = New System.Drawing.Size(1341, 437)
        Me.GridGral.TabIndex = 4
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.FrameVenta)
        Me.TabCaptura.Controls.Add(Me.GridMO)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Size = New System.Drawing.Size(1349, 565)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'FrameVenta
        '
        Me.FrameVenta.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.FrameVenta.Controls.Add(Me.PanelInformacion)
        Me.FrameVenta.Controls.Add(Me.cboRepartidor)
        Me.FrameVenta.Controls.Add(Me.Label19)
        Me.FrameVenta.Controls.Add(Me.Label20)
        Me.FrameVenta.Controls.Add(Me.cboSucursal)
        Me.FrameVenta.Controls.Add(Me.pnlFacturas)
        Me.FrameVenta.Controls.Add(Me.cboTipo)
        Me.FrameVenta.Controls.Add(Me.Label12)
        Me.FrameVenta.Controls.Add(Me.Label37)
        Me.FrameVenta.Controls.Add(Me.txtOrden)
        Me.FrameVenta.Controls.Add(Me.lblTipoDocto)
        Me.FrameVenta.Controls.Add(Me.DpFecha)
        Me.FrameVenta.Controls.Add(Me.Label9)
        Me.FrameVenta.Controls.Add(Me.TxtTotRenglones)
        Me.FrameVenta.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrameVenta.Location = New System.Drawing.Point(4, 4)
        Me.FrameVenta.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Name = "FrameVenta"
        Me.FrameVenta.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Size = New System.Drawing.Size(667, 557)
        Me.FrameVenta.TabIndex = 466
        Me.FrameVenta.TabStop = False
        '
        'PanelInformacion
        '
        Me.PanelInformacion.Controls.Add(Me.Label77)
        Me.PanelInformacion.Controls.Add(Me.cmbVehiculoSeleccionado)
        Me.PanelInformacion.Location = New System.Drawing.Point(10, 142)
        Me.PanelInformacion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelInformacion.Name = "PanelInformacion"
        Me.PanelInformacion.Size = New System.Drawing.Size(413, 71)
        Me.PanelInformacion.TabIndex = 617
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(143, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(3, 1)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(190, 24)
        Me.Label77.TabIndex = 36
        Me.Label77.Text = "Seleccionar Vehiculo"
        '
        'cmbVehiculoSeleccionado
        '
        Me.cmbVehiculoSeleccionado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehiculoSeleccionado.FormattingEnabled = True
        Me.cmbVehiculoSeleccionado.Location = New System.Drawing.Point(76, 28)
        Me.cmbVehiculoSeleccionado.Name = "cmbVehiculoSeleccionado"
        Me.cmbVehiculoSeleccionado.Size = New System.Drawing.Size(337, 24)
        Me.cmbVehiculoSeleccionado.TabIndex = 35
        '
        'cboRepartidor
        '
        Me.cboRepartidor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboRepartidor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepartidor.FormattingEnabled = True
        Me.cboRepartidor.Location = New System.Drawing.Point(86, 107)
        Me.cboRepartidor.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRepartidor.MaxLength = 20
        Me.cboRepartidor.Name = "cboRepartidor"
        Me.cboRepartidor.Size = New System.Drawing.Size(337, 24)
        Me.cboRepartidor.TabIndex = 616
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 108)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 17)
        Me.Label19.TabIndex = 615
        Me.Label19.Text = "Repartidor"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(5, 33)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(68, 17)
        Me.Label20.TabIndex = 613
        Me.Label20.Text = "Sucursal :"
        '
        'cboSucursal
        '
        Me.cboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursal.FormattingEnabled = True
        Me.cboSucursal.Location = New System.Drawing.Point(86, 30)
        Me.cboSucursal.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSucursal.MaxLength = 4
        Me.cboSucursal.Name = "cboSucursal"
        Me.cboSucursal.Size = New System.Drawing.Size(172, 25)
        Me.cboSucursal.TabIndex = 612
        '
        'pnlFacturas
        '
        Me.pnlFacturas.BackColor = System.Drawing.Color.White
        Me.pnlFacturas.Controls.Add(Me.txt_Id_Cliente)
        Me.pnlFacturas.Controls.Add(Me.txt_NomCliente)
        Me.pnlFacturas.Controls.Add(Me.Label22)
        Me.pnlFacturas.Controls.Add(Me.Label21)
        Me.pnlFacturas.Controls.Add(Me.txtConcepto)
        Me.pnlFacturas.Controls.Add(Me.txtMovimiento)
        Me.pnlFacturas.Controls.Add(Me.TxtObservaciones)
        Me.pnlFacturas.Controls.Add(Me.Label5)
        Me.pnlFacturas.Controls.Add(Me.txtFechaFactura)
        Me.pnlFacturas.Controls.Add(Me.btnSelFactura)
        Me.pnlFacturas.Controls.Add(Me.txtSucursal)
        Me.pnlFacturas.Controls.Add(Me.BtnEliminarMO)
        Me.pnlFacturas.Controls.Add(Me.txtFolioFactura)
        Me.pnlFacturas.Controls.Add(Me.BtnAgregarMO)
        Me.pnlFacturas.Controls.Add(Me.Label27)
        Me.pnlFacturas.Controls.Add(Me.txtSerieFactura)
        Me.pnlFacturas.Controls.Add(Me.Label15)
        Me.pnlFacturas.Controls.Add(Me.Label13)
        Me.pnlFacturas.Controls.Add(Me.txtTotal)
        Me.pnlFacturas.Controls.Add(Me.Label1)
        Me.pnlFacturas.Controls.Add(Me.txtUUIDFact)
        Me.pnlFacturas.Controls.Add(Me.txtRenglonesFact)
        Me.pnlFacturas.Controls.Add(Me.Label16)
        Me.pnlFacturas.Location = New System.Drawing.Point(82, 237)
        Me.pnlFacturas.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlFacturas.Name = "pnlFacturas"
        Me.pnlFacturas.Size = New System.Drawing.Size(498, 306)
        Me.pnlFacturas.TabIndex = 584
        '
        'txt_Id_Cliente
        '
        Me.txt_Id_Cliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Id_Cliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Id_Cliente.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_Id_Cliente.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txt_Id_Cliente.Location = New System.Drawing.Point(9, 135)
        Me.txt_Id_Cliente.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Id_Cliente.Name = "txt_Id_Cliente"
        Me.txt_Id_Cliente.ReadOnly = True
        Me.txt_Id_Cliente.Size = New System.Drawing.Size(56, 19)
        Me.txt_Id_Cliente.TabIndex = 619
        Me.txt_Id_Cliente.TabStop = False
        Me.txt_Id_Cliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_NomCliente
        '
        Me.txt_NomCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_NomCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_NomCliente.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_NomCliente.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txt_NomCliente.Location = New System.Drawing.Point(81, 134)
        Me.txt_NomCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_NomCliente.Name = "txt_NomCliente"
        Me.txt_NomCliente.ReadOnly = True
        Me.txt_NomCliente.Size = New System.Drawing.Size(411, 19)
        Me.txt_NomCliente.TabIndex = 618
        Me.txt_NomCliente.TabStop = False
        Me.txt_NomCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label22.Location = New System.Drawing.Point(6, 113)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(48, 17)
        Me.Label22.TabIndex = 617
        Me.Label22.Text = "Cliente"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label21.Location = New System.Drawing.Point(5, 168)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(68, 17)
        Me.Label21.TabIndex = 616
        Me.Label21.Text = "Concepto"
        '
        'txtConcepto
        '
        Me.txtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtConcepto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConcepto.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtConcepto.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtConcepto.Location = New System.Drawing.Point(81, 165)
        Me.txtConcepto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.ReadOnly = True
        Me.txtConcepto.Size = New System.Drawing.Size(411, 19)
        Me.txtConcepto.TabIndex = 615
        Me.txtConcepto.TabStop = False
        Me.txtConcepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimiento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMovimiento.Enabled = False
        Me.txtMovimiento.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtMovimiento.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtMovimiento.Location = New System.Drawing.Point(388, 33)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.ReadOnly = True
        Me.txtMovimiento.Size = New System.Drawing.Size(99, 25)
        Me.txtMovimiento.TabIndex = 614
        Me.txtMovimiento.TabStop = False
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMovimiento.Visible = False
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtObservaciones.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtObservaciones.Location = New System.Drawing.Point(7, 222)
        Me.TxtObservaciones.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtObservaciones.MaxLength = 0
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(477, 29)
        Me.TxtObservaciones.TabIndex = 4
        Me.TxtObservaciones.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 192)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 17)
        Me.Label5.TabIndex = 583
        Me.Label5.Text = "Observaciones       :"
        Me.Label5.Visible = False
        '
        'txtFechaFactura
        '
        Me.txtFechaFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFechaFactura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFechaFactura.Enabled = False
        Me.txtFechaFactura.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtFechaFactura.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtFechaFactura.Location = New System.Drawing.Point(329, 4)
        Me.txtFechaFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFechaFactura.Name = "txtFechaFactura"
        Me.txtFechaFactura.ReadOnly = True
        Me.txtFechaFactura.Size = New System.Drawing.Size(164, 19)
        Me.txtFechaFactura.TabIndex = 611
        Me.txtFechaFactura.TabStop = False
        Me.txtFechaFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSelFactura
        '
        Me.btnSelFactura.BackColor = System.Drawing.Color.White
        Me.btnSelFactura.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSelFactura.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSelFactura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelFactura.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelFactura.ForeColor = System.Drawing.Color.Black
        Me.btnSelFactura.Image = CType(resources.GetObject("btnSelFactura.Image"), System.Drawing.Image)
        Me.btnSelFactura.Location = New System.Drawing.Point(185, 35)
        Me.btnSelFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelFactura.Name = "btnSelFactura"
        Me.btnSelFactura.Size = New System.Drawing.Size(36, 26)
        Me.btnSelFactura.TabIndex = 588
        Me.btnSelFactura.Text = " Articulo (Enter)"
        Me.btnSelFactura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelFactura.UseVisualStyleBackColor = False
        '
        'txtSucursal
        '
        Me.txtSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSucursal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSucursal.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSucursal.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtSucursal.Location = New System.Drawing.Point(9, 87)
        Me.txtSucursal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSucursal.Name = "txtSucursal"
        Me.txtSucursal.ReadOnly = True
        Me.txtSucursal.Size = New System.Drawing.Size(163, 19)
        Me.txtSucursal.TabIndex = 610
        Me.txtSucursal.TabStop = False
        Me.txtSucursal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnEliminarMO
        '
        Me.BtnEliminarMO.BackColor = System.Drawing.Color.White
        Me.BtnEliminarMO.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnEliminarMO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnEliminarMO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEliminarMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEliminarMO.Image = CType(resources.GetObject("BtnEliminarMO.Image"), System.Drawing.Image)
        Me.BtnEliminarMO.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnEliminarMO.Location = New System.Drawing.Point(384, 269)
        Me.BtnEliminarMO.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEliminarMO.Name = "BtnEliminarMO"
        Me.BtnEliminarMO.Size = New System.Drawing.Size(105, 33)
        Me.BtnEliminarMO.TabIndex = 585
        Me.BtnEliminarMO.Text = "Eliminar"
        Me.BtnEliminarMO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEliminarMO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnEliminarMO.UseVisualStyleBackColor = False
        '
        'txtFolioFactura
        '
        Me.txtFolioFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFolioFactura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioFactura.Enabled = False
        Me.txtFolioFactura.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtFolioFactura.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtFolioFactura.Location = New System.Drawing.Point(81, 35)
        Me.txtFolioFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolioFactura.Name = "txtFolioFactura"
        Me.txtFolioFactura.ReadOnly = True
        Me.txtFolioFactura.Size = New System.Drawing.Size(99, 25)
        Me.txtFolioFactura.TabIndex = 589
        Me.txtFolioFactura.TabStop = False
        Me.txtFolioFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAgregarMO
        '
        Me.BtnAgregarMO.BackColor = System.Drawing.Color.White
        Me.BtnAgregarMO.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnAgregarMO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAgregarMO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAgregarMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAgregarMO.Image = CType(resources.GetObject("BtnAgregarMO.Image"), System.Drawing.Image)
        Me.BtnAgregarMO.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAgregarMO.Location = New System.Drawing.Point(271, 269)
        Me.BtnAgregarMO.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAgregarMO.Name = "BtnAgregarMO"
        Me.BtnAgregarMO.Size = New System.Drawing.Size(105, 33)
        Me.BtnAgregarMO.TabIndex = 580
        Me.BtnAgregarMO.Text = "A&gregar"
        Me.BtnAgregarMO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAgregarMO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAgregarMO.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label27.Location = New System.Drawing.Point(5, 66)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(67, 17)
        Me.Label27.TabIndex = 609
        Me.Label27.Text = "Sucursal  "
        '
        'txtSerieFactura
        '
        Me.txtSerieFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerieFactura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSerieFactura.Enabled = False
        Me.txtSerieFactura.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtSerieFactura.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtSerieFactura.Location = New System.Drawing.Point(9, 35)
        Me.txtSerieFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSerieFactura.Name = "txtSerieFactura"
        Me.txtSerieFactura.ReadOnly = True
        Me.txtSerieFactura.Size = New System.Drawing.Size(64, 25)
        Me.txtSerieFactura.TabIndex = 590
        Me.txtSerieFactura.TabStop = False
        Me.txtSerieFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label15.Location = New System.Drawing.Point(368, 67)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(50, 17)
        Me.Label15.TabIndex = 606
        Me.Label15.Text = "$ Total"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label13.Location = New System.Drawing.Point(5, 15)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(163, 17)
        Me.Label13.TabIndex = 592
        Me.Label13.Text = "______Factura _____"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtTotal.Location = New System.Drawing.Point(323, 88)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(164, 19)
        Me.txtTotal.TabIndex = 600
        Me.txtTotal.TabStop = False
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label1.Location = New System.Drawing.Point(224, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(261, 17)
        Me.Label1.TabIndex = 593
        Me.Label1.Text = "____________UUID____________"
        '
        'txtUUIDFact
        '
        Me.txtUUIDFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUUIDFact.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUUIDFact.Enabled = False
        Me.txtUUIDFact.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtUUIDFact.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtUUIDFact.Location = New System.Drawing.Point(229, 36)
        Me.txtUUIDFact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUUIDFact.Name = "txtUUIDFact"
        Me.txtUUIDFact.ReadOnly = True
        Me.txtUUIDFact.Size = New System.Drawing.Size(263, 21)
        Me.txtUUIDFact.TabIndex = 591
        Me.txtUUIDFact.TabStop = False
        Me.txtUUIDFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRenglonesFact
        '
        Me.txtRenglonesFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRenglonesFact.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRenglonesFact.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtRenglonesFact.ForeColor = System.Drawing.Color.SaddleBrown
        Me.txtRenglonesFact.Location = New System.Drawing.Point(194, 88)
        Me.txtRenglonesFact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRenglonesFact.Name = "txtRenglonesFact"
        Me.txtRenglonesFact.ReadOnly = True
        Me.txtRenglonesFact.Size = New System.Drawing.Size(56, 19)
        Me.txtRenglonesFact.TabIndex = 595
        Me.txtRenglonesFact.TabStop = False
        Me.txtRenglonesFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label16.Location = New System.Drawing.Point(182, 67)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(85, 17)
        Me.Label16.TabIndex = 601
        Me.Label16.Text = "# Renglones"
        '
        'cboTipo
        '
        Me.cboTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboTipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTipo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.Items.AddRange(New Object() {"PROGRAMADO", "URGENTE"})
        Me.cboTipo.Location = New System.Drawing.Point(86, 71)
        Me.cboTipo.Margin = New System.Windows.Forms.Padding(4)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(180, 29)
        Me.cboTipo.TabIndex = 577
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 77)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(43, 17)
        Me.Label12.TabIndex = 576
        Me.Label12.Text = "Tipo :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(453, 110)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(96, 21)
        Me.Label37.TabIndex = 540
        Me.Label37.Text = "# Renglones"
        '
        'txtOrden
        '
        Me.txtOrden.BackColor = System.Drawing.Color.Khaki
        Me.txtOrden.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOrden.Enabled = False
        Me.txtOrden.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtOrden.Location = New System.Drawing.Point(488, 23)
        Me.txtOrden.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.ReadOnly = True
        Me.txtOrden.Size = New System.Drawing.Size(161, 21)
        Me.txtOrden.TabIndex = 531
        Me.txtOrden.TabStop = False
        Me.txtOrden.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTipoDocto
        '
        Me.lblTipoDocto.AutoSize = True
        Me.lblTipoDocto.BackColor = System.Drawing.Color.White
        Me.lblTipoDocto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTipoDocto.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDocto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTipoDocto.Location = New System.Drawing.Point(490, -5)
        Me.lblTipoDocto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTipoDocto.Name = "lblTipoDocto"
        Me.lblTipoDocto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTipoDocto.Size = New System.Drawing.Size(159, 24)
        Me.lblTipoDocto.TabIndex = 530
        Me.lblTipoDocto.Text = "Orden Reparto"
        '
        'DpFecha
        '
        Me.DpFecha.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(491, 54)
        Me.DpFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(159, 28)
        Me.DpFecha.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(425, 61)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(44, 17)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "Fecha "
        '
        'TxtTotRenglones
        '
        Me.TxtTotRenglones.BackColor = System.Drawing.Color.White
        Me.TxtTotRenglones.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotRenglones.Location = New System.Drawing.Point(577, 107)
        Me.TxtTotRenglones.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotRenglones.Name = "TxtTotRenglones"
        Me.TxtTotRenglones.ReadOnly = True
        Me.TxtTotRenglones.Size = New System.Drawing.Size(72, 27)
        Me.TxtTotRenglones.TabIndex = 27
        Me.TxtTotRenglones.TabStop = False
        Me.TxtTotRenglones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GridMO
        '
        Me.GridMO.AllowUserToAddRows = False
        Me.GridMO.AllowUserToDeleteRows = False
        Me.GridMO.BackgroundColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridMO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridMO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovimientoDet, Me.ColFechaDet, Me.ColId_ClienteDet, Me.ColClienteDet, Me.ColSerieDet, Me.ColFolioDet, Me.ColUUID, Me.ColRenglonesDet, Me.ColTotalDet, Me.ColOrdenDet})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridMO.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridMO.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridMO.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.GridMO.Location = New System.Drawing.Point(679, 4)
        Me.GridMO.Margin = New System.Windows.Forms.Padding(4)
        Me.GridMO.Name = "GridMO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridMO.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMO.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.GridMO.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.RoyalBlue
        Me.GridMO.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.GridMO.Size = New System.Drawing.Size(666, 557)
        Me.GridMO.TabIndex = 469
        '
        'ColMovimientoDet
        '
        Me.ColMovimientoDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimientoDet.DataPropertyName = "Movimiento"
        Me.ColMovimientoDet.Frozen = True
        Me.ColMovimientoDet.HeaderText = "Movimiento"
        Me.ColMovimientoDet.Name = "ColMovimientoDet"
        Me.ColMovimientoDet.Width = 107
        '
        'ColFechaDet
        '
        Me.ColFechaDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaDet.DataPropertyName = "Fecha"
        Me.ColFechaDet.Frozen = True
        Me.ColFechaDet.HeaderText = "Fecha"
        Me.ColFechaDet.Name = "ColFechaDet"
        Me.ColFechaDet.Width = 73
        '
        'ColId_ClienteDet
        '
        Me.ColId_ClienteDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_ClienteDet.DataPropertyName = "Id_Cliente"
        Me.ColId_ClienteDet.Frozen = True
        Me.ColId_ClienteDet.HeaderText = "Id_Cliente"
        Me.ColId_ClienteDet.Name = "ColId_ClienteDet"
        Me.ColId_ClienteDet.Width = 97
        '
        'ColClienteDet
        '
        Me.ColClienteDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColClienteDet.DataPropertyName = "Cliente"
        Me.ColClienteDet.HeaderText = "Cliente"
        Me.ColClienteDet.Name = "ColClienteDet"
        Me.ColClienteDet.Width = 77
        '
        'ColSerieDet
        '
        Me.ColSerieDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSerieDet.DataPropertyName = "Serie"
        Me.ColSerieDet.HeaderText = "Serie"
        Me.ColSerieDet.Name = "ColSerieDet"
        Me.ColSerieDet.Width = 66
        '
        'ColFolioDet
        '
        Me.ColFolioDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFolioDet.DataPropertyName = "Folio"
        Me.ColFolioDet.HeaderText = "Folio"
        Me.ColFolioDet.Name = "ColFolioDet"
        Me.ColFolioDet.Width = 64
        '
        'ColUUID
        '
        Me.ColUUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUUID.DataPropertyName = "UUID"
        Me.ColUUID.HeaderText = "UUID"
        Me.ColUUID.Name = "ColUUID"
        Me.ColUUID.Width = 69
        '
        'ColRenglonesDet
        '
        Me.ColRenglonesDet.HeaderText = "Renglones"
        Me.ColRenglonesDet.Name = "ColRenglonesDet"
        Me.ColRenglonesDet.Visible = False
        '
        'ColTotalDet
        '
        Me.ColTotalDet.DataPropertyName = "Total"
        Me.ColTotalDet.HeaderText = "Total"
        Me.ColTotalDet.Name = "ColTotalDet"
        '
        'ColOrdenDet
        '
        Me.ColOrdenDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColOrdenDet.DataPropertyName = "Orden"
        Me.ColOrdenDet.HeaderText = "Orden"
        Me.ColOrdenDet.Name = "ColOrdenDet"
        Me.ColOrdenDet.Visible = False
        '
        'ColAccion
        '
        Me.ColAccion.HeaderText = ""
        Me.ColAccion.Name = "ColAccion"
        Me.ColAccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ColTipo
        '
        Me.ColTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Width = 68
        '
        'ColOrden
        '
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.ReadOnly = True
        Me.ColSucursal.Width = 102
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColFecha.Width = 83
        '
        'ColId_Repartidor
        '
        Me.ColId_Repartidor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Repartidor.HeaderText = "Id Repartidor"
        Me.ColId_Repartidor.Name = "ColId_Repartidor"
        Me.ColId_Repartidor.ReadOnly = True
        Me.ColId_Repartidor.Visible = False
        Me.ColId_Repartidor.Width = 132
        '
        'ColRepartidor
        '
        Me.ColRepartidor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRepartidor.HeaderText = "Repartidor"
        Me.ColRepartidor.Name = "ColRepartidor"
        Me.ColRepartidor.Width = 114
        '
        'ColEstatus
        '
        Me.ColEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 94
        '
        'Col_Id_Vehiculo
        '
        Me.Col_Id_Vehiculo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Id_Vehiculo.HeaderText = "Id_Vehiculo"
        Me.Col_Id_Vehiculo.Name = "Col_Id_Vehiculo"
        Me.Col_Id_Vehiculo.Width = 121
        '
        'ColVehiculo
        '
        Me.ColVehiculo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVehiculo.HeaderText = "Vehiculo"
        Me.ColVehiculo.Name = "ColVehiculo"
        Me.ColVehiculo.Width = 99
        '
        'ColKm_Salida
        '
        Me.ColKm_Salida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColKm_Salida.HeaderText = "Km_Salida"
        Me.ColKm_Salida.Name = "ColKm_Salida"
        Me.ColKm_Salida.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColKm_Salida.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColKm_Salida.Width = 115
        '
        'ColKm_Regreso
        '
        Me.ColKm_Regreso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColKm_Regreso.HeaderText = "Km_Regreso"
        Me.ColKm_Regreso.Name = "ColKm_Regreso"
        Me.ColKm_Regreso.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColKm_Regreso.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColKm_Regreso.Width = 134
        '
        'ColNomCliente
        '
        Me.ColNomCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNomCliente.HeaderText = "# Facturas"
        Me.ColNomCliente.Name = "ColNomCliente"
        Me.ColNomCliente.Width = 117
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Usuario.HeaderText = "Id_Usuario"
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 116
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 70
        '
        'frmOrdenReparto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1357, 662)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmOrdenReparto"
        Me.Text = "Ordenes de Reparto"
        Me.FrameAcciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCaptura.ResumeLayout(False)
        Me.FrameVenta.ResumeLayout(False)
        Me.FrameVenta.PerformLayout()
        Me.PanelInformacion.ResumeLayout(False)
        Me.PanelInformacion.PerformLayout()
        Me.pnlFacturas.ResumeLayout(False)
        Me.pnlFacturas.PerformLayout()
        CType(Me.GridMO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
