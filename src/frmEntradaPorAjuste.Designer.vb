Partial Class frmEntradaPorAjuste
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradaPorAjuste))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.btnDesactualizar = New System.Windows.Forms.Button()
        Me.txtMovimientoConsulta = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtOcConsulta = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdBuscaProvConsulta = New System.Windows.Forms.Button()
        Me.txtNomProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.txtProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.BtnActualizar = New System.Windows.Forms.Button()
        Me.CmdReporteResumido = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.CboUsuarios = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboTipoMovimientoConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoGenera = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidadArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.GridArti = New System.Windows.Forms.DataGridView()
        Me.ColRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enviada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recibida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PorcDscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Movimientodet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSuc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCveSuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCveSuc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameVenta = New System.Windows.Forms.GroupBox()
        Me.CboDoctoOrigen = New System.Windows.Forms.ComboBox()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.btnBuscaOC = New System.Windows.Forms.Button()
        Me.txtComentarios = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOC = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotImporte = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotDescuentos = New System.Windows.Forms.TextBox()
        Me.TxtNombreProveedor = New System.Windows.Forms.TextBox()
        Me.TxtTotImpIva = New System.Windows.Forms.TextBox()
        Me.BtnBuscarProveedor = New System.Windows.Forms.Button()
        Me.TxtProovedor = New System.Windows.Forms.TextBox()
        Me.TxtTotSubTotal = New System.Windows.Forms.TextBox()
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTotRenglones = New System.Windows.Forms.TextBox()
        Me.TxtTotArticulos = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCaptura.SuspendLayout()
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameVenta.SuspendLayout()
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
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 732)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameAcciones.Size = New System.Drawing.Size(1198, 108)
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
        Me.CmdSalir.Location = New System.Drawing.Point(1022, 20)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(135, 69)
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
        Me.CmdCancela.Location = New System.Drawing.Point(822, 18)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(142, 69)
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
        Me.CmdAceptar.Location = New System.Drawing.Point(682, 18)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(135, 69)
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
        Me.cmdEliminar.Location = New System.Drawing.Point(450, 18)
        Me.cmdEliminar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(150, 69)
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
        Me.cmdConsultar.Location = New System.Drawing.Point(303, 18)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(142, 69)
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
        Me.cmdModificar.Location = New System.Drawing.Point(156, 18)
        Me.cmdModificar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(142, 69)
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
        Me.cmdNuevo.Location = New System.Drawing.Point(22, 18)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(128, 69)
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
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1198, 718)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 29)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Size = New System.Drawing.Size(1190, 685)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FrameConsultas.Controls.Add(Me.btnDesactualizar)
        Me.FrameConsultas.Controls.Add(Me.txtMovimientoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label47)
        Me.FrameConsultas.Controls.Add(Me.Label23)
        Me.FrameConsultas.Controls.Add(Me.Label21)
        Me.FrameConsultas.Controls.Add(Me.txtOcConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.cmdBuscaProvConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtNomProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.BtnActualizar)
        Me.FrameConsultas.Controls.Add(Me.CmdReporteResumido)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboUsuarios)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.cboTipoMovimientoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 462)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1182, 218)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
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
        Me.btnDesactualizar.Location = New System.Drawing.Point(1005, 165)
        Me.btnDesactualizar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDesactualizar.Name = "btnDesactualizar"
        Me.btnDesactualizar.Size = New System.Drawing.Size(170, 42)
        Me.btnDesactualizar.TabIndex = 581
        Me.btnDesactualizar.Text = " Desactualizar"
        Me.btnDesactualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDesactualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDesactualizar.UseVisualStyleBackColor = False
        Me.btnDesactualizar.Visible = False
        '
        'txtMovimientoConsulta
        '
        Me.txtMovimientoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimientoConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMovimientoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimientoConsulta.Location = New System.Drawing.Point(111, 174)
        Me.txtMovimientoConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMovimientoConsulta.Name = "txtMovimientoConsulta"
        Me.txtMovimientoConsulta.Size = New System.Drawing.Size(133, 27)
        Me.txtMovimientoConsulta.TabIndex = 573
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, -2)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(156, 21)
        Me.Label47.TabIndex = 552
        Me.Label47.Text = "Sucursal Origen :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(12, 182)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(122, 21)
        Me.Label23.TabIndex = 576
        Me.Label23.Text = "Movimiento :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(255, 178)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(109, 21)
        Me.Label21.TabIndex = 575
        Me.Label21.Text = "Pedido OC :"
        '
        'txtOcConsulta
        '
        Me.txtOcConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOcConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOcConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOcConsulta.Location = New System.Drawing.Point(360, 172)
        Me.txtOcConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtOcConsulta.Name = "txtOcConsulta"
        Me.txtOcConsulta.Size = New System.Drawing.Size(133, 27)
        Me.txtOcConsulta.TabIndex = 574
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 52)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 21)
        Me.Label5.TabIndex = 570
        Me.Label5.Text = "Proveedor :"
        '
        'cmdBuscaProvConsulta
        '
        Me.cmdBuscaProvConsulta.Image = CType(resources.GetObject("cmdBuscaProvConsulta.Image"), System.Drawing.Image)
        Me.cmdBuscaProvConsulta.Location = New System.Drawing.Point(75, 74)
        Me.cmdBuscaProvConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdBuscaProvConsulta.Name = "cmdBuscaProvConsulta"
        Me.cmdBuscaProvConsulta.Size = New System.Drawing.Size(32, 35)
        Me.cmdBuscaProvConsulta.TabIndex = 568
        Me.cmdBuscaProvConsulta.UseVisualStyleBackColor = True
        '
        'txtNomProveedorConsulta
        '
        Me.txtNomProveedorConsulta.BackColor = System.Drawing.Color.White
        Me.txtNomProveedorConsulta.Enabled = False
        Me.txtNomProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProveedorConsulta.Location = New System.Drawing.Point(111, 75)
        Me.txtNomProveedorConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNomProveedorConsulta.Name = "txtNomProveedorConsulta"
        Me.txtNomProveedorConsulta.Size = New System.Drawing.Size(512, 27)
        Me.txtNomProveedorConsulta.TabIndex = 569
        '
        'txtProveedorConsulta
        '
        Me.txtProveedorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedorConsulta.Location = New System.Drawing.Point(12, 78)
        Me.txtProveedorConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtProveedorConsulta.MaxLength = 6
        Me.txtProveedorConsulta.Name = "txtProveedorConsulta"
        Me.txtProveedorConsulta.Size = New System.Drawing.Size(58, 27)
        Me.txtProveedorConsulta.TabIndex = 567
        Me.txtProveedorConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.BtnActualizar.Location = New System.Drawing.Point(1005, 120)
        Me.BtnActualizar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnActualizar.Name = "BtnActualizar"
        Me.BtnActualizar.Size = New System.Drawing.Size(172, 42)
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
        Me.CmdReporteResumido.Location = New System.Drawing.Point(830, 165)
        Me.CmdReporteResumido.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdReporteResumido.Name = "CmdReporteResumido"
        Me.CmdReporteResumido.Size = New System.Drawing.Size(172, 42)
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(830, 120)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(172, 42)
        Me.BtnExportarAExcel.TabIndex = 11
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.White
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(8, 18)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(278, 29)
        Me.CboSucursalConsulta.TabIndex = 551
        '
        'CboUsuarios
        '
        Me.CboUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUsuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUsuarios.FormattingEnabled = True
        Me.CboUsuarios.Location = New System.Drawing.Point(292, 18)
        Me.CboUsuarios.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboUsuarios.MaxLength = 20
        Me.CboUsuarios.Name = "CboUsuarios"
        Me.CboUsuarios.Size = New System.Drawing.Size(324, 28)
        Me.CboUsuarios.TabIndex = 459
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(297, -2)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 21)
        Me.Label2.TabIndex = 458
        Me.Label2.Text = "Usuario :"
        '
        'cboTipoMovimientoConsulta
        '
        Me.cboTipoMovimientoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboTipoMovimientoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoMovimientoConsulta.FormattingEnabled = True
        Me.cboTipoMovimientoConsulta.Location = New System.Drawing.Point(75, 132)
        Me.cboTipoMovimientoConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboTipoMovimientoConsulta.MaxLength = 20
        Me.cboTipoMovimientoConsulta.Name = "cboTipoMovimientoConsulta"
        Me.cboTipoMovimientoConsulta.Size = New System.Drawing.Size(418, 28)
        Me.cboTipoMovimientoConsulta.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 142)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(63, 21)
        Me.Label1.TabIndex = 457
        Me.Label1.Text = "Tipo  :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(723, 0)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(450, 15)
        Me.Barra.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(504, 172)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, 21)
        Me.Label14.TabIndex = 453
        Me.Label14.Text = "A  :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(504, 142)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 21)
        Me.Label4.TabIndex = 452
        Me.Label4.Text = "De:"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(549, 169)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(140, 26)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(549, 134)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(140, 26)
        Me.DpFechaIni.TabIndex = 4
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "CANCELADO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(627, 18)
        Me.CboEstatusConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboEstatusConsulta.MaxLength = 20
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(140, 28)
        Me.CboEstatusConsulta.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(632, -2)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(79, 21)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(698, 120)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(130, 86)
        Me.cmdRefrescar.TabIndex = 9
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSucursal, Me.ColMovimiento, Me.ColTipoGenera, Me.ColFolioOrigen, Me.ColTipoMovimiento, Me.ColFolioAlmacen, Me.ColEstatus, Me.ColFecha, Me.ColPoliza, Me.ColProveedor, Me.ColNombreProveedor, Me.ColConcepto, Me.ColRenglones, Me.ColCantidadArt, Me.ColSubtotal, Me.ColImpIva, Me.ColDescuento, Me.ColImporte, Me.ColFum, Me.ColId_Usuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 5)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(1182, 445)
        Me.Grid.TabIndex = 1
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 107
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 125
        '
        'ColTipoGenera
        '
        Me.ColTipoGenera.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoGenera.HeaderText = "Movimiento Origen"
        Me.ColTipoGenera.Name = "ColTipoGenera"
        Me.ColTipoGenera.Width = 161
        '
        'ColFolioOrigen
        '
        Me.ColFolioOrigen.HeaderText = "Folio Origen"
        Me.ColFolioOrigen.Name = "ColFolioOrigen"
        '
        'ColTipoMovimiento
        '
        Me.ColTipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoMovimiento.HeaderText = "Movimiento Almacen"
        Me.ColTipoMovimiento.Name = "ColTipoMovimiento"
        Me.ColTipoMovimiento.Width = 175
        '
        'ColFolioAlmacen
        '
        Me.ColFolioAlmacen.HeaderText = "Folio Almacen"
        Me.ColFolioAlmacen.Name = "ColFolioAlmacen"
        '
        'ColEstatus
        '
        Me.ColEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 90
        '
        'ColPoliza
        '
        Me.ColPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColPoliza.Width = 87
        '
        'ColProveedor
        '
        Me.ColProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColProveedor.HeaderText = "Proveedor"
        Me.ColProveedor.Name = "ColProveedor"
        Me.ColProveedor.Width = 117
        '
        'ColNombreProveedor
        '
        Me.ColNombreProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNombreProveedor.HeaderText = "Nombre del Proveedor"
        Me.ColNombreProveedor.Name = "ColNombreProveedor"
        Me.ColNombreProveedor.Width = 185
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 114
        '
        'ColRenglones
        '
        Me.ColRenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRenglones.HeaderText = "Reng"
        Me.ColRenglones.Name = "ColRenglones"
        Me.ColRenglones.Width = 84
        '
        'ColCantidadArt
        '
        Me.ColCantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColCantidadArt.Name = "ColCantidadArt"
        Me.ColCantidadArt.Width = 160
        '
        'ColSubtotal
        '
        Me.ColSubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubtotal.HeaderText = "SubTotal"
        Me.ColSubtotal.Name = "ColSubtotal"
        Me.ColSubtotal.Width = 109
        '
        'ColImpIva
        '
        Me.ColImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpIva.HeaderText = "ImpIva"
        Me.ColImpIva.Name = "ColImpIva"
        Me.ColImpIva.Width = 93
        '
        'ColDescuento
        '
        Me.ColDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescuento.HeaderText = "Descuento"
        Me.ColDescuento.Name = "ColDescuento"
        Me.ColDescuento.Width = 123
        '
        'ColImporte
        '
        Me.ColImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.Name = "ColImporte"
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 77
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Usuario.HeaderText = "id_Usuario"
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 121
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.GridArti)
        Me.TabCaptura.Controls.Add(Me.FrameVenta)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 29)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabCaptura.Size = New System.Drawing.Size(1190, 685)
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
        Me.GridArti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRenglon, Me.Articulo, Me.Descripcion, Me.UnidadVta, Me.Enviada, Me.recibida, Me.Pendiente, Me.CostoUnitario, Me.iva, Me.ImpIVA, Me.Importe, Me.PorcDscto, Me.Dscto, Me.subtotal, Me.Movimientodet, Me.ColSuc, Me.ColSuc1, Me.ColCveSuc, Me.ColCveSuc1})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridArti.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridArti.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridArti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.GridArti.Location = New System.Drawing.Point(4, 227)
        Me.GridArti.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GridArti.Name = "GridArti"
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridArti.Size = New System.Drawing.Size(1182, 442)
        Me.GridArti.StandardTab = True
        Me.GridArti.TabIndex = 469
        '
        'ColRenglon
        '
        Me.ColRenglon.DataPropertyName = "Renglon"
        Me.ColRenglon.HeaderText = "Renglon"
        Me.ColRenglon.Name = "ColRenglon"
        Me.ColRenglon.ReadOnly = True
        Me.ColRenglon.Visible = False
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Width = 98
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 128
        '
        'UnidadVta
        '
        Me.UnidadVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UnidadVta.DataPropertyName = "UnidadVta"
        Me.UnidadVta.HeaderText = "UnidadVta"
        Me.UnidadVta.Name = "UnidadVta"
        Me.UnidadVta.ReadOnly = True
        Me.UnidadVta.Width = 121
        '
        'Enviada
        '
        Me.Enviada.DataPropertyName = "Enviada"
        Me.Enviada.HeaderText = "Cantidad Pedida"
        Me.Enviada.Name = "Enviada"
        Me.Enviada.ReadOnly = True
        '
        'recibida
        '
        Me.recibida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.recibida.DataPropertyName = "recibida"
        Me.recibida.HeaderText = "Cantidad Recibida"
        Me.recibida.Name = "recibida"
        Me.recibida.Width = 161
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
        Me.CostoUnitario.Width = 134
        '
        'iva
        '
        Me.iva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.iva.DataPropertyName = "iva"
        Me.iva.HeaderText = "Iva"
        Me.iva.Name = "iva"
        Me.iva.ReadOnly = True
        Me.iva.Width = 66
        '
        'ImpIVA
        '
        Me.ImpIVA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ImpIVA.DataPropertyName = "ImpIVA"
        Me.ImpIVA.HeaderText = "Importe IVA"
        Me.ImpIVA.Name = "ImpIVA"
        Me.ImpIVA.ReadOnly = True
        Me.ImpIVA.Width = 121
        '
        'Importe
        '
        Me.Importe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Importe.DataPropertyName = "Importe"
        Me.Importe.HeaderText = "Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        '
        'PorcDscto
        '
        Me.PorcDscto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PorcDscto.DataPropertyName = "PorcDscto"
        Me.PorcDscto.HeaderText = "%Dto"
        Me.PorcDscto.Name = "PorcDscto"
        Me.PorcDscto.ReadOnly = True
        Me.PorcDscto.Width = 85
        '
        'Dscto
        '
        Me.Dscto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Dscto.DataPropertyName = "Dscto"
        Me.Dscto.HeaderText = "Descuento"
        Me.Dscto.Name = "Dscto"
        Me.Dscto.ReadOnly = True
        Me.Dscto.Width = 123
        '
        'subtotal
        '
        Me.subtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.subtotal.DataPropertyName = "subtotal"
        Me.subtotal.HeaderText = "Subtotal Costo"
        Me.subtotal.Name = "subtotal"
        Me.subtotal.ReadOnly = True
        Me.subtotal.Width = 139
        '
        'Movimientodet
        '
        Me.Movimientodet.DataPropertyName = "Movimiento"
        Me.Movimientodet.HeaderText = "MovimientoDet"
        Me.Movimientodet.Name = "Movimientodet"
        Me.Movimientodet.ReadOnly = True
        Me.Movimientodet.Visible = False
        '
        'ColSuc
        '
        Me.ColSuc.DataPropertyName = "Id_Sucursal"
        Me.ColSuc.HeaderText = "Sucursal"
        Me.ColSuc.Name = "ColSuc"
        Me.ColSuc.Visible = False
        '
        'ColSuc1
        '
        Me.ColSuc1.DataPropertyName = "Id_Sucursal1"
        Me.ColSuc1.HeaderText = "Sucursal1"
        Me.ColSuc1.Name = "ColSuc1"
        Me.ColSuc1.Visible = False
        '
        'ColCveSuc
        '
        Me.ColCveSuc.DataPropertyName = "Cve_Sucursal"
        Me.ColCveSuc.HeaderText = "Cve_Suc"
        Me.ColCveSuc.Name = "ColCveSuc"
        Me.ColCveSuc.Visible = False
        '
        'ColCveSuc1
        '
        Me.ColCveSuc1.DataPropertyName = "Cve_Sucursal1"
        Me.ColCveSuc1.HeaderText = "CveSuc1"
        Me.ColCveSuc1.Name = "ColCveSuc1"
        Me.ColCveSuc1.Visible = False
        '
        'FrameVenta
        '
        Me.FrameVenta.BackColor = System.Drawing.Color.White
        Me.FrameVenta.Controls.Add(Me.Label3)
        Me.FrameVenta.Controls.Add(Me.CboDoctoOrigen)
        Me.FrameVenta.Controls.Add(Me.txtTipo)
        Me.FrameVenta.Controls.Add(Me.btnBuscaOC)
        Me.FrameVenta.Controls.Add(Me.txtComentarios)
        Me.FrameVenta.Controls.Add(Me.Label8)
        Me.FrameVenta.Controls.Add(Me.txtOC)
        Me.FrameVenta.Controls.Add(Me.Label41)
        Me.FrameVenta.Controls.Add(Me.TxtConcepto)
        Me.FrameVenta.Controls.Add(Me.Label37)
        Me.FrameVenta.Controls.Add(Me.Label36)
        Me.FrameVenta.Controls.Add(Me.cboSucursal)
        Me.FrameVenta.Controls.Add(Me.Label27)
        Me.FrameVenta.Controls.Add(Me.txtFolio)
        Me.FrameVenta.Controls.Add(Me.txtMovimiento)
        Me.FrameVenta.Controls.Add(Me.Label20)
        Me.FrameVenta.Controls.Add(Me.txtTotImporte)
        Me.FrameVenta.Controls.Add(Me.Label19)
        Me.FrameVenta.Controls.Add(Me.txtTotDescuentos)
        Me.FrameVenta.Controls.Add(Me.TxtNombreProveedor)
        Me.FrameVenta.Controls.Add(Me.TxtTotImpIva)
        Me.FrameVenta.Controls.Add(Me.BtnBuscarProveedor)
        Me.FrameVenta.Controls.Add(Me.TxtProovedor)
        Me.FrameVenta.Controls.Add(Me.TxtTotSubTotal)
        Me.FrameVenta.Controls.Add(Me.DpFecha)
        Me.FrameVenta.Controls.Add(Me.Label46)
        Me.FrameVenta.Controls.Add(Me.Label9)
        Me.FrameVenta.Controls.Add(Me.TxtTotRenglones)
        Me.FrameVenta.Controls.Add(Me.TxtTotArticulos)
        Me.FrameVenta.Controls.Add(Me.Label34)
        Me.FrameVenta.Controls.Add(Me.Label43)
        Me.FrameVenta.Controls.Add(Me.Label44)
        Me.FrameVenta.Controls.Add(Me.Label45)
        Me.FrameVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameVenta.Location = New System.Drawing.Point(4, 5)
        Me.FrameVenta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameVenta.Name = "FrameVenta"
        Me.FrameVenta.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameVenta.Size = New System.Drawing.Size(1182, 222)
        Me.FrameVenta.TabIndex = 466
        Me.FrameVenta.TabStop = False
        '
        'CboDoctoOrigen
        '
        Me.CboDoctoOrigen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDoctoOrigen.FormattingEnabled = True
        Me.CboDoctoOrigen.Items.AddRange(New Object() {"MERCANCIA EN TRANSITO", "SOBRANTE PRODUCTO"})
        Me.CboDoctoOrigen.Location = New System.Drawing.Point(94, 62)
        Me.CboDoctoOrigen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboDoctoOrigen.MaxLength = 4
        Me.CboDoctoOrigen.Name = "CboDoctoOrigen"
        Me.CboDoctoOrigen.Size = New System.Drawing.Size(233, 29)
        Me.CboDoctoOrigen.TabIndex = 554
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo.Location = New System.Drawing.Point(936, 11)
        Me.txtTipo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(122, 35)
        Me.txtTipo.TabIndex = 553
        Me.txtTipo.TabStop = False
        Me.txtTipo.Text = "EAJ"
        Me.txtTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.btnBuscaOC.Location = New System.Drawing.Point(499, 100)
        Me.btnBuscaOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuscaOC.Name = "btnBuscaOC"
        Me.btnBuscaOC.Size = New System.Drawing.Size(38, 35)
        Me.btnBuscaOC.TabIndex = 17
        Me.btnBuscaOC.Text = " Articulo (Enter)"
        Me.btnBuscaOC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscaOC.UseVisualStyleBackColor = False
        '
        'txtComentarios
        '
        Me.txtComentarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtComentarios.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarios.Location = New System.Drawing.Point(0, 245)
        Me.txtComentarios.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComentarios.MaxLength = 100
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(595, 27)
        Me.txtComentarios.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(2, 221)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(129, 21)
        Me.Label8.TabIndex = 550
        Me.Label8.Text = "Comentarios    :"
        '
        'txtOC
        '
        Me.txtOC.BackColor = System.Drawing.Color.White
        Me.txtOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOC.Location = New System.Drawing.Point(329, 100)
        Me.txtOC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtOC.Name = "txtOC"
        Me.txtOC.ReadOnly = True
        Me.txtOC.Size = New System.Drawing.Size(163, 27)
        Me.txtOC.TabIndex = 16
        Me.txtOC.TabStop = False
        Me.txtOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(259, 109)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(58, 21)
        Me.Label41.TabIndex = 547
        Me.Label41.Text = "O.C.  :"
        '
        'TxtConcepto
        '
        Me.TxtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConcepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto.Location = New System.Drawing.Point(103, 171)
        Me.TxtConcepto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtConcepto.MaxLength = 100
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.Size = New System.Drawing.Size(499, 27)
        Me.TxtConcepto.TabIndex = 19
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(717, 166)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(87, 21)
        Me.Label37.TabIndex = 540
        Me.Label37.Text = "Renglones"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(10, 178)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(95, 21)
        Me.Label36.TabIndex = 539
        Me.Label36.Text = "Concepto  :"
        '
        'cboSucursal
        '
        Me.cboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursal.FormattingEnabled = True
        Me.cboSucursal.Items.AddRange(New Object() {"CONTADO", "CREDITO"})
        Me.cboSucursal.Location = New System.Drawing.Point(94, 12)
        Me.cboSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboSucursal.MaxLength = 4
        Me.cboSucursal.Name = "cboSucursal"
        Me.cboSucursal.Size = New System.Drawing.Size(163, 29)
        Me.cboSucursal.TabIndex = 10
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(0, 18)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(118, 21)
        Me.Label27.TabIndex = 534
        Me.Label27.Text = "Sucursal        :"
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolio.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio.ForeColor = System.Drawing.Color.Navy
        Me.txtFolio.Location = New System.Drawing.Point(1047, 11)
        Me.txtFolio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.ReadOnly = True
        Me.txtFolio.Size = New System.Drawing.Size(122, 35)
        Me.txtFolio.TabIndex = 531
        Me.txtFolio.TabStop = False
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.White
        Me.txtMovimiento.Enabled = False
        Me.txtMovimiento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimiento.Location = New System.Drawing.Point(940, 25)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.ReadOnly = True
        Me.txtMovimiento.Size = New System.Drawing.Size(175, 27)
        Me.txtMovimiento.TabIndex = 529
        Me.txtMovimiento.TabStop = False
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovimiento.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 140)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(89, 21)
        Me.Label20.TabIndex = 479
        Me.Label20.Text = "Nombre   :"
        '
        'txtTotImporte
        '
        Me.txtTotImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotImporte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImporte.Location = New System.Drawing.Point(975, 185)
        Me.txtTotImporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTotImporte.Name = "txtTotImporte"
        Me.txtTotImporte.ReadOnly = True
        Me.txtTotImporte.Size = New System.Drawing.Size(181, 27)
        Me.txtTotImporte.TabIndex = 32
        Me.txtTotImporte.TabStop = False
        Me.txtTotImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(10, 109)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(90, 21)
        Me.Label19.TabIndex = 478
        Me.Label19.Text = "Proveedor:"
        '
        'txtTotDescuentos
        '
        Me.txtTotDescuentos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotDescuentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDescuentos.Location = New System.Drawing.Point(975, 151)
        Me.txtTotDescuentos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTotDescuentos.Name = "txtTotDescuentos"
        Me.txtTotDescuentos.ReadOnly = True
        Me.txtTotDescuentos.Size = New System.Drawing.Size(182, 27)
        Me.txtTotDescuentos.TabIndex = 31
        Me.txtTotDescuentos.TabStop = False
        Me.txtTotDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombreProveedor
        '
        Me.TxtNombreProveedor.BackColor = System.Drawing.Color.White
        Me.TxtNombreProveedor.Enabled = False
        Me.TxtNombreProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreProveedor.Location = New System.Drawing.Point(101, 135)
        Me.TxtNombreProveedor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombreProveedor.Name = "TxtNombreProveedor"
        Me.TxtNombreProveedor.ReadOnly = True
        Me.TxtNombreProveedor.Size = New System.Drawing.Size(498, 27)
        Me.TxtNombreProveedor.TabIndex = 18
        Me.TxtNombreProveedor.TabStop = False
        '
        'TxtTotImpIva
        '
        Me.TxtTotImpIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotImpIva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotImpIva.Location = New System.Drawing.Point(975, 118)
        Me.TxtTotImpIva.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotImpIva.Name = "TxtTotImpIva"
        Me.TxtTotImpIva.ReadOnly = True
        Me.TxtTotImpIva.Size = New System.Drawing.Size(182, 27)
        Me.TxtTotImpIva.TabIndex = 30
        Me.TxtTotImpIva.TabStop = False
        Me.TxtTotImpIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBuscarProveedor
        '
        Me.BtnBuscarProveedor.BackColor = System.Drawing.Color.White
        Me.BtnBuscarProveedor.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBuscarProveedor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarProveedor.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscarProveedor.Image = CType(resources.GetObject("BtnBuscarProveedor.Image"), System.Drawing.Image)
        Me.BtnBuscarProveedor.Location = New System.Drawing.Point(175, 101)
        Me.BtnBuscarProveedor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBuscarProveedor.Name = "BtnBuscarProveedor"
        Me.BtnBuscarProveedor.Size = New System.Drawing.Size(38, 35)
        Me.BtnBuscarProveedor.TabIndex = 15
        Me.BtnBuscarProveedor.Text = " Articulo (Enter)"
        Me.BtnBuscarProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarProveedor.UseVisualStyleBackColor = False
        '
        'TxtProovedor
        '
        Me.TxtProovedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtProovedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProovedor.Location = New System.Drawing.Point(101, 103)
        Me.TxtProovedor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtProovedor.MaxLength = 6
        Me.TxtProovedor.Name = "TxtProovedor"
        Me.TxtProovedor.Size = New System.Drawing.Size(68, 27)
        Me.TxtProovedor.TabIndex = 14
        Me.TxtProovedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotSubTotal
        '
        Me.TxtTotSubTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSubTotal.Location = New System.Drawing.Point(975, 82)
        Me.TxtTotSubTotal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotSubTotal.Name = "TxtTotSubTotal"
        Me.TxtTotSubTotal.ReadOnly = True
        Me.TxtTotSubTotal.Size = New System.Drawing.Size(182, 27)
        Me.TxtTotSubTotal.TabIndex = 29
        Me.TxtTotSubTotal.TabStop = False
        Me.TxtTotSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DpFecha
        '
        Me.DpFecha.Enabled = False
        Me.DpFecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(675, 12)
        Me.DpFecha.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(178, 27)
        Me.DpFecha.TabIndex = 12
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(638, 166)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(75, 21)
        Me.Label46.TabIndex = 97
        Me.Label46.Text = "Articulos"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(614, 15)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 21)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "Fecha "
        '
        'TxtTotRenglones
        '
        Me.TxtTotRenglones.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotRenglones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotRenglones.Location = New System.Drawing.Point(640, 188)
        Me.TxtTotRenglones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotRenglones.Name = "TxtTotRenglones"
        Me.TxtTotRenglones.ReadOnly = True
        Me.TxtTotRenglones.Size = New System.Drawing.Size(73, 27)
        Me.TxtTotRenglones.TabIndex = 27
        Me.TxtTotRenglones.TabStop = False
        Me.TxtTotRenglones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotArticulos
        '
        Me.TxtTotArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotArticulos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotArticulos.Location = New System.Drawing.Point(717, 188)
        Me.TxtTotArticulos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTotArticulos.Name = "TxtTotArticulos"
        Me.TxtTotArticulos.ReadOnly = True
        Me.TxtTotArticulos.Size = New System.Drawing.Size(88, 27)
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
        Me.Label34.Location = New System.Drawing.Point(852, 192)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(126, 21)
        Me.Label34.TabIndex = 105
        Me.Label34.Text = "$ Importe Total"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(876, 155)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(103, 21)
        Me.Label43.TabIndex = 103
        Me.Label43.Text = "$ Descuento"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(926, 122)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(47, 21)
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
        Me.Label45.Location = New System.Drawing.Point(894, 86)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(85, 21)
        Me.Label45.TabIndex = 99
        Me.Label45.Text = "$ Subtotal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(2, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(92, 21)
        Me.Label3.TabIndex = 555
        Me.Label3.Text = "Categoria :"
        '
        'frmEntradaPorAjuste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1198, 840)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmEntradaPorAjuste"
        Me.Text = "Entradas por Ajuste"
        Me.FrameAcciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCaptura.ResumeLayout(False)
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameVenta.ResumeLayout(False)
        Me.FrameVenta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
