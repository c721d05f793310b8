Partial Class frmDevolucion_Proveedor
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevolucion_Proveedor))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameVenta = New System.Windows.Forms.GroupBox()
        Me.dpFechaFactura = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTotImporte = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTotDescuentos = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtTotImpIva = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtTotSubTotal = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtTotArticulos = New System.Windows.Forms.TextBox()
        Me.TxtTotRenglones = New System.Windows.Forms.TextBox()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.btnSelRecPed = New System.Windows.Forms.Button()
        Me.txtFolioRecPed = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.lblTipoDocto = New System.Windows.Forms.Label()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotImporteFact = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotDescuentosFact = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtNombreProveedor = New System.Windows.Forms.TextBox()
        Me.TxtTotImpIvaFact = New System.Windows.Forms.TextBox()
        Me.BtnBuscarProveedor = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtProovedor = New System.Windows.Forms.TextBox()
        Me.TxtTotSubTotalFact = New System.Windows.Forms.TextBox()
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTotRenglonesFact = New System.Windows.Forms.TextBox()
        Me.TxtTotArticulosFact = New System.Windows.Forms.TextBox()
        Me.TxtConceptoRecPed = New System.Windows.Forms.TextBox()
        Me.txtMovimientoRecPed = New System.Windows.Forms.TextBox()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboEstatusProveedor = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnDesactualizar = New System.Windows.Forms.Button()
        Me.txtMovimientoConsulta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOcConsulta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdBuscaProvConsulta = New System.Windows.Forms.Button()
        Me.txtNomProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.txtProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.BtnActualizar = New System.Windows.Forms.Button()
        Me.CmdReporteResumido = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.CboUsuarios = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.imgQR = New System.Windows.Forms.PictureBox()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.GridArti = New System.Windows.Forms.DataGridView()
        Me.CodigoArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDevuelto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteDevPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestoRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestoDevPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPorcDscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubtotalRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubTotalDevPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDsctoRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDsctoDevPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoDevPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoGenera = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolioOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.FrameVenta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameVenta
        '
        Me.FrameVenta.Controls.Add(Me.dpFechaFactura)
        Me.FrameVenta.Controls.Add(Me.Label30)
        Me.FrameVenta.Controls.Add(Me.Label5)
        Me.FrameVenta.Controls.Add(Me.Label23)
        Me.FrameVenta.Controls.Add(Me.Label25)
        Me.FrameVenta.Controls.Add(Me.txtTotImporte)
        Me.FrameVenta.Controls.Add(Me.Label26)
        Me.FrameVenta.Controls.Add(Me.txtTotDescuentos)
        Me.FrameVenta.Controls.Add(Me.Label27)
        Me.FrameVenta.Controls.Add(Me.TxtTotImpIva)
        Me.FrameVenta.Controls.Add(Me.Label28)
        Me.FrameVenta.Controls.Add(Me.TxtTotSubTotal)
        Me.FrameVenta.Controls.Add(Me.Label29)
        Me.FrameVenta.Controls.Add(Me.TxtTotArticulos)
        Me.FrameVenta.Controls.Add(Me.TxtTotRenglones)
        Me.FrameVenta.Controls.Add(Me.TxtConcepto)
        Me.FrameVenta.Controls.Add(Me.btnSelRecPed)
        Me.FrameVenta.Controls.Add(Me.txtFolioRecPed)
        Me.FrameVenta.Controls.Add(Me.Label1)
        Me.FrameVenta.Controls.Add(Me.Label37)
        Me.FrameVenta.Controls.Add(Me.Label36)
        Me.FrameVenta.Controls.Add(Me.txtSerie)
        Me.FrameVenta.Controls.Add(Me.txtFolio)
        Me.FrameVenta.Controls.Add(Me.lblTipoDocto)
        Me.FrameVenta.Controls.Add(Me.txtMovimiento)
        Me.FrameVenta.Controls.Add(Me.Label34)
        Me.FrameVenta.Controls.Add(Me.Label20)
        Me.FrameVenta.Controls.Add(Me.txtTotImporteFact)
        Me.FrameVenta.Controls.Add(Me.Label43)
        Me.FrameVenta.Controls.Add(Me.Label19)
        Me.FrameVenta.Controls.Add(Me.txtTotDescuentosFact)
        Me.FrameVenta.Controls.Add(Me.Label44)
        Me.FrameVenta.Controls.Add(Me.TxtNombreProveedor)
        Me.FrameVenta.Controls.Add(Me.TxtTotImpIvaFact)
        Me.FrameVenta.Controls.Add(Me.BtnBuscarProveedor)
        Me.FrameVenta.Controls.Add(Me.Label45)
        Me.FrameVenta.Controls.Add(Me.TxtProovedor)
        Me.FrameVenta.Controls.Add(Me.TxtTotSubTotalFact)
        Me.FrameVenta.Controls.Add(Me.DpFecha)
        Me.FrameVenta.Controls.Add(Me.Label46)
        Me.FrameVenta.Controls.Add(Me.Label9)
        Me.FrameVenta.Controls.Add(Me.TxtTotRenglonesFact)
        Me.FrameVenta.Controls.Add(Me.TxtTotArticulosFact)
        Me.FrameVenta.Controls.Add(Me.TxtConceptoRecPed)
        Me.FrameVenta.Controls.Add(Me.txtMovimientoRecPed)
        Me.FrameVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameVenta.Location = New System.Drawing.Point(4, 4)
        Me.FrameVenta.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Name = "FrameVenta"
        Me.FrameVenta.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameVenta.Size = New System.Drawing.Size(1341, 215)
        Me.FrameVenta.TabIndex = 466
        Me.FrameVenta.TabStop = False
        '
        'dpFechaFactura
        '
        Me.dpFechaFactura.Enabled = False
        Me.dpFechaFactura.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFactura.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFactura.Location = New System.Drawing.Point(443, 58)
        Me.dpFechaFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.dpFechaFactura.Name = "dpFechaFactura"
        Me.dpFechaFactura.Size = New System.Drawing.Size(159, 28)
        Me.dpFechaFactura.TabIndex = 560
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(385, 68)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(44, 17)
        Me.Label30.TabIndex = 561
        Me.Label30.Text = "Fecha "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(791, 138)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(96, 21)
        Me.Label5.TabIndex = 558
        Me.Label5.Text = "# Renglones"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(704, 85)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(130, 17)
        Me.Label23.TabIndex = 557
        Me.Label23.Text = "Concepto Devolucion:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(1269, 134)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(119, 21)
        Me.Label25.TabIndex = 556
        Me.Label25.Text = "$ Importe Total"
        '
        'txtTotImporte
        '
        Me.txtTotImporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotImporte.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImporte.Location = New System.Drawing.Point(1269, 159)
        Me.txtTotImporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotImporte.Name = "txtTotImporte"
        Me.txtTotImporte.ReadOnly = True
        Me.txtTotImporte.Size = New System.Drawing.Size(128, 27)
        Me.txtTotImporte.TabIndex = 551
        Me.txtTotImporte.TabStop = False
        Me.txtTotImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(1152, 137)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(99, 21)
        Me.Label26.TabIndex = 555
        Me.Label26.Text = "$ Descuento"
        '
        'txtTotDescuentos
        '
        Me.txtTotDescuentos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotDescuentos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDescuentos.Location = New System.Drawing.Point(1147, 159)
        Me.txtTotDescuentos.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotDescuentos.Name = "txtTotDescuentos"
        Me.txtTotDescuentos.ReadOnly = True
        Me.txtTotDescuentos.Size = New System.Drawing.Size(123, 27)
        Me.txtTotDescuentos.TabIndex = 550
        Me.txtTotDescuentos.TabStop = False
        Me.txtTotDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(1053, 138)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(44, 21)
        Me.Label27.TabIndex = 554
        Me.Label27.Text = "$ Iva"
        '
        'TxtTotImpIva
        '
        Me.TxtTotImpIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotImpIva.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotImpIva.Location = New System.Drawing.Point(1023, 159)
        Me.TxtTotImpIva.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotImpIva.Name = "TxtTotImpIva"
        Me.TxtTotImpIva.ReadOnly = True
        Me.TxtTotImpIva.Size = New System.Drawing.Size(120, 27)
        Me.TxtTotImpIva.TabIndex = 549
        Me.TxtTotImpIva.TabStop = False
        Me.TxtTotImpIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(907, 137)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(82, 21)
        Me.Label28.TabIndex = 553
        Me.Label28.Text = "$ Subtotal"
        '
        'TxtTotSubTotal
        '
        Me.TxtTotSubTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotSubTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSubTotal.Location = New System.Drawing.Point(885, 159)
        Me.TxtTotSubTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotSubTotal.Name = "TxtTotSubTotal"
        Me.TxtTotSubTotal.ReadOnly = True
        Me.TxtTotSubTotal.Size = New System.Drawing.Size(132, 27)
        Me.TxtTotSubTotal.TabIndex = 548
        Me.TxtTotSubTotal.TabStop = False
        Me.TxtTotSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(704, 138)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(84, 21)
        Me.Label29.TabIndex = 552
        Me.Label29.Text = "# Articulos"
        '
        'TxtTotArticulos
        '
        Me.TxtTotArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotArticulos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotArticulos.Location = New System.Drawing.Point(717, 160)
        Me.TxtTotArticulos.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotArticulos.Name = "TxtTotArticulos"
        Me.TxtTotArticulos.ReadOnly = True
        Me.TxtTotArticulos.Size = New System.Drawing.Size(77, 27)
        Me.TxtTotArticulos.TabIndex = 546
        Me.TxtTotArticulos.TabStop = False
        Me.TxtTotArticulos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotRenglones
        '
        Me.TxtTotRenglones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTotRenglones.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotRenglones.Location = New System.Drawing.Point(801, 160)
        Me.TxtTotRenglones.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotRenglones.Name = "TxtTotRenglones"
        Me.TxtTotRenglones.ReadOnly = True
        Me.TxtTotRenglones.Size = New System.Drawing.Size(80, 27)
        Me.TxtTotRenglones.TabIndex = 547
        Me.TxtTotRenglones.TabStop = False
        Me.TxtTotRenglones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtConcepto
        '
        Me.TxtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConcepto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto.Location = New System.Drawing.Point(708, 102)
        Me.TxtConcepto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtConcepto.MaxLength = 100
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.Size = New System.Drawing.Size(564, 27)
        Me.TxtConcepto.TabIndex = 545
        '
        'btnSelRecPed
        '
        Me.btnSelRecPed.BackColor = System.Drawing.Color.White
        Me.btnSelRecPed.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSelRecPed.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSelRecPed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelRecPed.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelRecPed.ForeColor = System.Drawing.Color.Black
        Me.btnSelRecPed.Image = CType(resources.GetObject("btnSelRecPed.Image"), System.Drawing.Image)
        Me.btnSelRecPed.Location = New System.Drawing.Point(260, 52)
        Me.btnSelRecPed.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSelRecPed.Name = "btnSelRecPed"
        Me.btnSelRecPed.Size = New System.Drawing.Size(47, 42)
        Me.btnSelRecPed.TabIndex = 544
        Me.btnSelRecPed.Text = " Articulo (Enter)"
        Me.btnSelRecPed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelRecPed.UseVisualStyleBackColor = False
        '
        'txtFolioRecPed
        '
        Me.txtFolioRecPed.BackColor = System.Drawing.Color.Khaki
        Me.txtFolioRecPed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioRecPed.Enabled = False
        Me.txtFolioRecPed.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioRecPed.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtFolioRecPed.Location = New System.Drawing.Point(148, 59)
        Me.txtFolioRecPed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolioRecPed.Name = "txtFolioRecPed"
        Me.txtFolioRecPed.ReadOnly = True
        Me.txtFolioRecPed.Size = New System.Drawing.Size(108, 27)
        Me.txtFolioRecPed.TabIndex = 542
        Me.txtFolioRecPed.TabStop = False
        Me.txtFolioRecPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 59)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(90, 24)
        Me.Label1.TabIndex = 541
        Me.Label1.Text = "RECPED"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(88, 142)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(96, 21)
        Me.Label37.TabIndex = 540
        Me.Label37.Text = "# Renglones"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(12, 90)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(167, 17)
        Me.Label36.TabIndex = 539
        Me.Label36.Text = "Concepto Recepcion Pedido:"
        '
        'txtSerie
        '
        Me.txtSerie.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSerie.Enabled = False
        Me.txtSerie.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.Location = New System.Drawing.Point(1156, 22)
        Me.txtSerie.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.ReadOnly = True
        Me.txtSerie.Size = New System.Drawing.Size(64, 25)
        Me.txtSerie.TabIndex = 533
        Me.txtSerie.TabStop = False
        Me.txtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolio.Enabled = False
        Me.txtFolio.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio.Location = New System.Drawing.Point(1215, 22)
        Me.txtFolio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.ReadOnly = True
        Me.txtFolio.Size = New System.Drawing.Size(120, 25)
        Me.txtFolio.TabIndex = 531
        Me.txtFolio.TabStop = False
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTipoDocto
        '
        Me.lblTipoDocto.AutoSize = True
        Me.lblTipoDocto.BackColor = System.Drawing.Color.DimGray
        Me.lblTipoDocto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTipoDocto.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDocto.ForeColor = System.Drawing.Color.White
        Me.lblTipoDocto.Location = New System.Drawing.Point(1001, 22)
        Me.lblTipoDocto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTipoDocto.Name = "lblTipoDocto"
        Me.lblTipoDocto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTipoDocto.Size = New System.Drawing.Size(94, 24)
        Me.lblTipoDocto.TabIndex = 530
        Me.lblTipoDocto.Text = "DEVPRO"
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.White
        Me.txtMovimiento.Enabled = False
        Me.txtMovimiento.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimiento.Location = New System.Drawing.Point(1177, 21)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.ReadOnly = True
        Me.txtMovimiento.Size = New System.Drawing.Size(156, 28)
        Me.txtMovimiento.TabIndex = 529
        Me.txtMovimiento.TabStop = False
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovimiento.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(567, 138)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(119, 21)
        Me.Label34.TabIndex = 105
        Me.Label34.Text = "$ Importe Total"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(237, 25)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(57, 17)
        Me.Label20.TabIndex = 479
        Me.Label20.Text = "Nombre "
        '
        'txtTotImporteFact
        '
        Me.txtTotImporteFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTotImporteFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImporteFact.Location = New System.Drawing.Point(567, 162)
        Me.txtTotImporteFact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotImporteFact.Name = "txtTotImporteFact"
        Me.txtTotImporteFact.ReadOnly = True
        Me.txtTotImporteFact.Size = New System.Drawing.Size(128, 27)
        Me.txtTotImporteFact.TabIndex = 32
        Me.txtTotImporteFact.TabStop = False
        Me.txtTotImporteFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(449, 140)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(99, 21)
        Me.Label43.TabIndex = 103
        Me.Label43.Text = "$ Descuento"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(-1, 23)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(73, 17)
        Me.Label19.TabIndex = 478
        Me.Label19.Text = "Proveedor :"
        '
        'txtTotDescuentosFact
        '
        Me.txtTotDescuentosFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTotDescuentosFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDescuentosFact.Location = New System.Drawing.Point(444, 162)
        Me.txtTotDescuentosFact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotDescuentosFact.Name = "txtTotDescuentosFact"
        Me.txtTotDescuentosFact.ReadOnly = True
        Me.txtTotDescuentosFact.Size = New System.Drawing.Size(123, 27)
        Me.txtTotDescuentosFact.TabIndex = 31
        Me.txtTotDescuentosFact.TabStop = False
        Me.txtTotDescuentosFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(351, 142)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(44, 21)
        Me.Label44.TabIndex = 101
        Me.Label44.Text = "$ Iva"
        '
        'TxtNombreProveedor
        '
        Me.TxtNombreProveedor.BackColor = System.Drawing.Color.White
        Me.TxtNombreProveedor.Enabled = False
        Me.TxtNombreProveedor.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreProveedor.Location = New System.Drawing.Point(299, 17)
        Me.TxtNombreProveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNombreProveedor.Name = "TxtNombreProveedor"
        Me.TxtNombreProveedor.ReadOnly = True
        Me.TxtNombreProveedor.Size = New System.Drawing.Size(497, 28)
        Me.TxtNombreProveedor.TabIndex = 3
        Me.TxtNombreProveedor.TabStop = False
        '
        'TxtTotImpIvaFact
        '
        Me.TxtTotImpIvaFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTotImpIvaFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotImpIvaFact.Location = New System.Drawing.Point(320, 162)
        Me.TxtTotImpIvaFact.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotImpIvaFact.Name = "TxtTotImpIvaFact"
        Me.TxtTotImpIvaFact.ReadOnly = True
        Me.TxtTotImpIvaFact.Size = New System.Drawing.Size(120, 27)
        Me.TxtTotImpIvaFact.TabIndex = 30
        Me.TxtTotImpIvaFact.TabStop = False
        Me.TxtTotImpIvaFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBuscarProveedor
        '
        Me.BtnBuscarProveedor.BackColor = System.Drawing.Color.White
        Me.BtnBuscarProveedor.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBuscarProveedor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarProveedor.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarProveedor.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscarProveedor.Image = CType(resources.GetObject("BtnBuscarProveedor.Image"), System.Drawing.Image)
        Me.BtnBuscarProveedor.Location = New System.Drawing.Point(193, 20)
        Me.BtnBuscarProveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBuscarProveedor.Name = "BtnBuscarProveedor"
        Me.BtnBuscarProveedor.Size = New System.Drawing.Size(40, 27)
        Me.BtnBuscarProveedor.TabIndex = 1
        Me.BtnBuscarProveedor.Text = " Articulo (Enter)"
        Me.BtnBuscarProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarProveedor.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(204, 140)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(82, 21)
        Me.Label45.TabIndex = 99
        Me.Label45.Text = "$ Subtotal"
        '
        'TxtProovedor
        '
        Me.TxtProovedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtProovedor.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProovedor.Location = New System.Drawing.Point(79, 17)
        Me.TxtProovedor.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtProovedor.MaxLength = 6
        Me.TxtProovedor.Name = "TxtProovedor"
        Me.TxtProovedor.Size = New System.Drawing.Size(112, 28)
        Me.TxtProovedor.TabIndex = 0
        Me.TxtProovedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotSubTotalFact
        '
        Me.TxtTotSubTotalFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTotSubTotalFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotSubTotalFact.Location = New System.Drawing.Point(183, 162)
        Me.TxtTotSubTotalFact.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotSubTotalFact.Name = "TxtTotSubTotalFact"
        Me.TxtTotSubTotalFact.ReadOnly = True
        Me.TxtTotSubTotalFact.Size = New System.Drawing.Size(132, 27)
        Me.TxtTotSubTotalFact.TabIndex = 29
        Me.TxtTotSubTotalFact.TabStop = False
        Me.TxtTotSubTotalFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DpFecha
        '
        Me.DpFecha.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(1147, 54)
        Me.DpFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(159, 28)
        Me.DpFecha.TabIndex = 15
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(1, 142)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(84, 21)
        Me.Label46.TabIndex = 97
        Me.Label46.Text = "# Articulos"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(1089, 64)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(44, 17)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "Fecha "
        '
        'TxtTotRenglonesFact
        '
        Me.TxtTotRenglonesFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTotRenglonesFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotRenglonesFact.Location = New System.Drawing.Point(101, 164)
        Me.TxtTotRenglonesFact.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotRenglonesFact.Name = "TxtTotRenglonesFact"
        Me.TxtTotRenglonesFact.ReadOnly = True
        Me.TxtTotRenglonesFact.Size = New System.Drawing.Size(77, 27)
        Me.TxtTotRenglonesFact.TabIndex = 27
        Me.TxtTotRenglonesFact.TabStop = False
        Me.TxtTotRenglonesFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotArticulosFact
        '
        Me.TxtTotArticulosFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTotArticulosFact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotArticulosFact.Location = New System.Drawing.Point(17, 164)
        Me.TxtTotArticulosFact.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotArticulosFact.Name = "TxtTotArticulosFact"
        Me.TxtTotArticulosFact.ReadOnly = True
        Me.TxtTotArticulosFact.Size = New System.Drawing.Size(80, 27)
        Me.TxtTotArticulosFact.TabIndex = 28
        Me.TxtTotArticulosFact.TabStop = False
        Me.TxtTotArticulosFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtConceptoRecPed
        '
        Me.TxtConceptoRecPed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtConceptoRecPed.Enabled = False
        Me.TxtConceptoRecPed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConceptoRecPed.Location = New System.Drawing.Point(17, 108)
        Me.TxtConceptoRecPed.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtConceptoRecPed.MaxLength = 100
        Me.TxtConceptoRecPed.Name = "TxtConceptoRecPed"
        Me.TxtConceptoRecPed.Size = New System.Drawing.Size(584, 27)
        Me.TxtConceptoRecPed.TabIndex = 4
        '
        'txtMovimientoRecPed
        '
        Me.txtMovimientoRecPed.BackColor = System.Drawing.Color.White
        Me.txtMovimientoRecPed.Enabled = False
        Me.txtMovimientoRecPed.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimientoRecPed.Location = New System.Drawing.Point(147, 59)
        Me.txtMovimientoRecPed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimientoRecPed.Name = "txtMovimientoRecPed"
        Me.txtMovimientoRecPed.ReadOnly = True
        Me.txtMovimientoRecPed.Size = New System.Drawing.Size(156, 28)
        Me.txtMovimientoRecPed.TabIndex = 559
        Me.txtMovimientoRecPed.TabStop = False
        Me.txtMovimientoRecPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovimientoRecPed.Visible = False
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.Firebrick
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusProveedor)
        Me.FrameConsultas.Controls.Add(Me.Label47)
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label11)
        Me.FrameConsultas.Controls.Add(Me.btnDesactualizar)
        Me.FrameConsultas.Controls.Add(Me.txtMovimientoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.txtOcConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.cmdBuscaProvConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtNomProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.BtnActualizar)
        Me.FrameConsultas.Controls.Add(Me.CmdReporteResumido)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboUsuarios)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label8)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.imgQR)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.ForeColor = System.Drawing.Color.White
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 370)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1341, 191)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(432, 107)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(136, 17)
        Me.Label3.TabIndex = 609
        Me.Label3.Text = "Estatus Proveedor"
        '
        'CboEstatusProveedor
        '
        Me.CboEstatusProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusProveedor.FormattingEnabled = True
        Me.CboEstatusProveedor.Items.AddRange(New Object() {"TODOS", "PENDIENTE", "FINALIZADO"})
        Me.CboEstatusProveedor.Location = New System.Drawing.Point(447, 127)
        Me.CboEstatusProveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEstatusProveedor.MaxLength = 20
        Me.CboEstatusProveedor.Name = "CboEstatusProveedor"
        Me.CboEstatusProveedor.Size = New System.Drawing.Size(125, 24)
        Me.CboEstatusProveedor.TabIndex = 608
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(16, 7)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(125, 17)
        Me.Label47.TabIndex = 607
        Me.Label47.Text = "Sucursal Origen :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(277, 7)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(69, 17)
        Me.Label10.TabIndex = 606
        Me.Label10.Text = "Usuario :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(656, 6)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(400, 12)
        Me.Barra.TabIndex = 604
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(311, 111)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(65, 17)
        Me.Label11.TabIndex = 605
        Me.Label11.Text = "Estatus:"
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
        Me.btnDesactualizar.Location = New System.Drawing.Point(1180, 71)
        Me.btnDesactualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDesactualizar.Name = "btnDesactualizar"
        Me.btnDesactualizar.Size = New System.Drawing.Size(151, 33)
        Me.btnDesactualizar.TabIndex = 603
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
        Me.txtMovimientoConsulta.Location = New System.Drawing.Point(28, 127)
        Me.txtMovimientoConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimientoConsulta.Name = "txtMovimientoConsulta"
        Me.txtMovimientoConsulta.Size = New System.Drawing.Size(119, 24)
        Me.txtMovimientoConsulta.TabIndex = 599
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 107)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 602
        Me.Label2.Text = "Movimiento :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(193, 107)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 601
        Me.Label4.Text = "Pedido OC :"
        '
        'txtOcConsulta
        '
        Me.txtOcConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOcConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOcConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOcConsulta.Location = New System.Drawing.Point(183, 127)
        Me.txtOcConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOcConsulta.Name = "txtOcConsulta"
        Me.txtOcConsulta.Size = New System.Drawing.Size(119, 24)
        Me.txtOcConsulta.TabIndex = 600
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 52)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 17)
        Me.Label6.TabIndex = 598
        Me.Label6.Text = "Proveedor :"
        '
        'cmdBuscaProvConsulta
        '
        Me.cmdBuscaProvConsulta.Image = CType(resources.GetObject("cmdBuscaProvConsulta.Image"), System.Drawing.Image)
        Me.cmdBuscaProvConsulta.Location = New System.Drawing.Point(84, 70)
        Me.cmdBuscaProvConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBuscaProvConsulta.Name = "cmdBuscaProvConsulta"
        Me.cmdBuscaProvConsulta.Size = New System.Drawing.Size(28, 28)
        Me.cmdBuscaProvConsulta.TabIndex = 596
        Me.cmdBuscaProvConsulta.UseVisualStyleBackColor = True
        '
        'txtNomProveedorConsulta
        '
        Me.txtNomProveedorConsulta.BackColor = System.Drawing.Color.White
        Me.txtNomProveedorConsulta.Enabled = False
        Me.txtNomProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProveedorConsulta.Location = New System.Drawing.Point(116, 71)
        Me.txtNomProveedorConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNomProveedorConsulta.Name = "txtNomProveedorConsulta"
        Me.txtNomProveedorConsulta.Size = New System.Drawing.Size(456, 24)
        Me.txtNomProveedorConsulta.TabIndex = 597
        '
        'txtProveedorConsulta
        '
        Me.txtProveedorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedorConsulta.Location = New System.Drawing.Point(28, 73)
        Me.txtProveedorConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProveedorConsulta.MaxLength = 6
        Me.txtProveedorConsulta.Name = "txtProveedorConsulta"
        Me.txtProveedorConsulta.Size = New System.Drawing.Size(52, 24)
        Me.txtProveedorConsulta.TabIndex = 595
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
        Me.BtnActualizar.Location = New System.Drawing.Point(1180, 36)
        Me.BtnActualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnActualizar.Name = "BtnActualizar"
        Me.BtnActualizar.Size = New System.Drawing.Size(153, 33)
        Me.BtnActualizar.TabIndex = 594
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
        Me.CmdReporteResumido.ForeColor = System.Drawing.Color.Black
        Me.CmdReporteResumido.Image = CType(resources.GetObject("CmdReporteResumido.Image"), System.Drawing.Image)
        Me.CmdReporteResumido.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdReporteResumido.Location = New System.Drawing.Point(1019, 71)
        Me.CmdReporteResumido.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdReporteResumido.Name = "CmdReporteResumido"
        Me.CmdReporteResumido.Size = New System.Drawing.Size(153, 33)
        Me.CmdReporteResumido.TabIndex = 593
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
        Me.BtnExportarAExcel.ForeColor = System.Drawing.Color.Black
        Me.BtnExportarAExcel.Image = CType(resources.GetObject("BtnExportarAExcel.Image"), System.Drawing.Image)
        Me.BtnExportarAExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(1019, 36)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(153, 33)
        Me.BtnExportarAExcel.TabIndex = 587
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
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(24, 23)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(248, 25)
        Me.CboSucursalConsulta.TabIndex = 592
        '
        'CboUsuarios
        '
        Me.CboUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUsuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUsuarios.FormattingEnabled = True
        Me.CboUsuarios.Location = New System.Drawing.Point(277, 23)
        Me.CboUsuarios.Margin = New System.Windows.Forms.Padding(4)
        Me.CboUsuarios.MaxLength = 20
        Me.CboUsuarios.Name = "CboUsuarios"
        Me.CboUsuarios.Size = New System.Drawing.Size(288, 24)
        Me.CboUsuarios.TabIndex = 591
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(727, 82)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(31, 17)
        Me.Label14.TabIndex = 589
        Me.Label14.Text = "A  :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(727, 58)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(31, 17)
        Me.Label8.TabIndex = 588
        Me.Label8.Text = "De:"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(767, 80)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaFin.TabIndex = 583
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(767, 52)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaIni.TabIndex = 582
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "CANCELADO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(311, 127)
        Me.CboEstatusConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEstatusConsulta.MaxLength = 20
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(125, 24)
        Me.CboEstatusConsulta.TabIndex = 585
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.White
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.ForeColor = System.Drawing.Color.Black
        Me.cmdRefrescar.Image = CType(resources.GetObject("cmdRefrescar.Image"), System.Drawing.Image)
        Me.cmdRefrescar.Location = New System.Drawing.Point(901, 36)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(116, 69)
        Me.cmdRefrescar.TabIndex = 586
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'imgQR
        '
        Me.imgQR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgQR.BackColor = System.Drawing.Color.White
        Me.imgQR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgQR.Location = New System.Drawing.Point(1145, 192)
        Me.imgQR.Margin = New System.Windows.Forms.Padding(4)
        Me.imgQR.Name = "imgQR"
        Me.imgQR.Size = New System.Drawing.Size(144, 99)
        Me.imgQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgQR.TabIndex = 566
        Me.imgQR.TabStop = False
        Me.imgQR.Visible = False
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4)
        Me.TabConsulta.Size = New System.Drawing.Size(1349, 565)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSucursal, Me.ColTipoMovimiento, Me.ColMovimiento, Me.ColFolioAlmacen, Me.ColTipoGenera, Me.ColMovimientoOrigen, Me.ColFolioOrigen, Me.ColEstatus, Me.ColFecha, Me.ColPoliza, Me.ColProveedor, Me.ColNombreProveedor, Me.ColConcepto, Me.ColRenglones, Me.ColCantidadArt, Me.ColSubtotal, Me.ColImpIva, Me.ColDescuento, Me.ColImporte, Me.ColFum, Me.ColId_Usuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersWidth = 51
        Me.Grid.Size = New System.Drawing.Size(1341, 356)
        Me.Grid.TabIndex = 3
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
        Me.CmdSalir.Location = New System.Drawing.Point(1221, 14)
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
        Me.CmdCancela.Location = New System.Drawing.Point(1029, 14)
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
        Me.CmdAceptar.Location = New System.Drawing.Point(905, 14)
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
        Me.SSTab.TabIndex = 14
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.GridArti)
        Me.TabCaptura.Controls.Add(Me.FrameVenta)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCaptura.Size = New System.Drawing.Size(1349, 565)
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
        Me.GridArti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoArticulo, Me.ColRenglon, Me.Descripcion, Me.UnidadVta, Me.ColCantRecPed, Me.ColDevuelto, Me.Costo, Me.ColIva, Me.ColImporteFact, Me.ColImporteDevPro, Me.ColImpuestoRecPed, Me.ColImpuestoDevPro, Me.colPorcDscto, Me.colSubtotalRecPed, Me.colSubTotalDevPro, Me.ColDsctoRecPed, Me.ColDsctoDevPro, Me.ColMovimientoRecPed, Me.ColMovimientoDevPro})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridArti.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridArti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.GridArti.Location = New System.Drawing.Point(4, 219)
        Me.GridArti.Margin = New System.Windows.Forms.Padding(4)
        Me.GridArti.Name = "GridArti"
        Me.GridArti.RowHeadersWidth = 51
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridArti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridArti.Size = New System.Drawing.Size(1341, 342)
        Me.GridArti.StandardTab = True
        Me.GridArti.TabIndex = 467
        '
        'CodigoArticulo
        '
        Me.CodigoArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodigoArticulo.DataPropertyName = "articulo"
        Me.CodigoArticulo.HeaderText = "Articulo"
        Me.CodigoArticulo.MinimumWidth = 6
        Me.CodigoArticulo.Name = "CodigoArticulo"
        Me.CodigoArticulo.ReadOnly = True
        Me.CodigoArticulo.Width = 84
        '
        'ColRenglon
        '
        Me.ColRenglon.DataPropertyName = "renglon"
        Me.ColRenglon.HeaderText = "Renglon"
        Me.ColRenglon.MinimumWidth = 6
        Me.ColRenglon.Name = "ColRenglon"
        Me.ColRenglon.Visible = False
        Me.ColRenglon.Width = 125
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.MinimumWidth = 6
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 111
        '
        'UnidadVta
        '
        Me.UnidadVta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UnidadVta.DataPropertyName = "UnidadVta"
        Me.UnidadVta.HeaderText = "UnidadVta"
        Me.UnidadVta.MinimumWidth = 6
        Me.UnidadVta.Name = "UnidadVta"
        Me.UnidadVta.Width = 103
        '
        'ColCantRecPed
        '
        Me.ColCantRecPed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantRecPed.DataPropertyName = "CantRecPed"
        Me.ColCantRecPed.HeaderText = "Cantidad Recibida"
        Me.ColCantRecPed.MinimumWidth = 6
        Me.ColCantRecPed.Name = "ColCantRecPed"
        Me.ColCantRecPed.ReadOnly = True
        Me.ColCantRecPed.Width = 139
        '
        'ColDevuelto
        '
        Me.ColDevuelto.DataPropertyName = "CantDevPro"
        Me.ColDevuelto.HeaderText = "Cantidad a Devolver"
        Me.ColDevuelto.MinimumWidth = 6
        Me.ColDevuelto.Name = "ColDevuelto"
        Me.ColDevuelto.Width = 125
        '
        'Costo
        '
        Me.Costo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Costo.DataPropertyName = "Costo"
        Me.Costo.HeaderText = "Costo Unitario"
        Me.Costo.MinimumWidth = 6
        Me.Costo.Name = "Costo"
        Me.Costo.Width = 116
        '
        'ColIva
        '
        Me.ColIva.DataPropertyName = "iva"
        Me.ColIva.HeaderText = "Iva"
        Me.ColIva.MinimumWidth = 6
        Me.ColIva.Name = "ColIva"
        Me.ColIva.Visible = False
        Me.ColIva.Width = 125
        '
        'ColImporteFact
        '
        Me.ColImporteFact.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImporteFact.DataPropertyName = "ImporteRecPed"
        Me.ColImporteFact.HeaderText = "Importe Recepcionado"
        Me.ColImporteFact.MinimumWidth = 6
        Me.ColImporteFact.Name = "ColImporteFact"
        Me.ColImporteFact.Width = 163
        '
        'ColImporteDevPro
        '
        Me.ColImporteDevPro.DataPropertyName = "ImporteDevPro"
        Me.ColImporteDevPro.HeaderText = "Importe Devolucion"
        Me.ColImporteDevPro.MinimumWidth = 6
        Me.ColImporteDevPro.Name = "ColImporteDevPro"
        Me.ColImporteDevPro.Width = 125
        '
        'ColImpuestoRecPed
        '
        Me.ColImpuestoRecPed.DataPropertyName = "ImpuestoRecPed"
        Me.ColImpuestoRecPed.HeaderText = "Impuesto RecPed"
        Me.ColImpuestoRecPed.MinimumWidth = 6
        Me.ColImpuestoRecPed.Name = "ColImpuestoRecPed"
        Me.ColImpuestoRecPed.Visible = False
        Me.ColImpuestoRecPed.Width = 125
        '
        'ColImpuestoDevPro
        '
        Me.ColImpuestoDevPro.DataPropertyName = "ImpuestoDevPro"
        Me.ColImpuestoDevPro.HeaderText = "Impuesto DevPro"
        Me.ColImpuestoDevPro.MinimumWidth = 6
        Me.ColImpuestoDevPro.Name = "ColImpuestoDevPro"
        Me.ColImpuestoDevPro.Visible = False
        Me.ColImpuestoDevPro.Width = 125
        '
        'colPorcDscto
        '
        Me.colPorcDscto.DataPropertyName = "Porcdscto"
        Me.colPorcDscto.HeaderText = "PorcDscto"
        Me.colPorcDscto.MinimumWidth = 6
        Me.colPorcDscto.Name = "colPorcDscto"
        Me.colPorcDscto.Visible = False
        Me.colPorcDscto.Width = 125
        '
        'colSubtotalRecPed
        '
        Me.colSubtotalRecPed.DataPropertyName = "SubtotalRecPed"
        Me.colSubtotalRecPed.HeaderText = "Subtotal RecPed"
        Me.colSubtotalRecPed.MinimumWidth = 6
        Me.colSubtotalRecPed.Name = "colSubtotalRecPed"
        Me.colSubtotalRecPed.Visible = False
        Me.colSubtotalRecPed.Width = 125
        '
        'colSubTotalDevPro
        '
        Me.colSubTotalDevPro.DataPropertyName = "SubtotalDevPro"
        Me.colSubTotalDevPro.HeaderText = "Subtotal DevPro"
        Me.colSubTotalDevPro.MinimumWidth = 6
        Me.colSubTotalDevPro.Name = "colSubTotalDevPro"
        Me.colSubTotalDevPro.Visible = False
        Me.colSubTotalDevPro.Width = 125
        '
        'ColDsctoRecPed
        '
        Me.ColDsctoRecPed.DataPropertyName = "DsctoRecPed"
        Me.ColDsctoRecPed.HeaderText = "Dscto RecPed"
        Me.ColDsctoRecPed.MinimumWidth = 6
        Me.ColDsctoRecPed.Name = "ColDsctoRecPed"
        Me.ColDsctoRecPed.Visible = False
        Me.ColDsctoRecPed.Width = 125
        '
        'ColDsctoDevPro
        '
        Me.ColDsctoDevPro.DataPropertyName = "DsctoDevPro"
        Me.ColDsctoDevPro.HeaderText = "Dscto DevPro"
        Me.ColDsctoDevPro.MinimumWidth = 6
        Me.ColDsctoDevPro.Name = "ColDsctoDevPro"
        Me.ColDsctoDevPro.Visible = False
        Me.ColDsctoDevPro.Width = 125
        '
        'ColMovimientoRecPed
        '
        Me.ColMovimientoRecPed.DataPropertyName = "MovimientoRecPed"
        Me.ColMovimientoRecPed.HeaderText = "MovimientoRecPed"
        Me.ColMovimientoRecPed.MinimumWidth = 6
        Me.ColMovimientoRecPed.Name = "ColMovimientoRecPed"
        Me.ColMovimientoRecPed.Visible = False
        Me.ColMovimientoRecPed.Width = 125
        '
        'ColMovimientoDevPro
        '
        Me.ColMovimientoDevPro.DataPropertyName = "MovimientoDevPro"
        Me.ColMovimientoDevPro.HeaderText = "MovimientoDevPro"
        Me.ColMovimientoDevPro.MinimumWidth = 6
        Me.ColMovimientoDevPro.Name = "ColMovimientoDevPro"
        Me.ColMovimientoDevPro.Visible = False
        Me.ColMovimientoDevPro.Width = 125
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.MinimumWidth = 6
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 92
        '
        'ColTipoMovimiento
        '
        Me.ColTipoMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoMovimiento.HeaderText = "Tipo Movimiento "
        Me.ColTipoMovimiento.MinimumWidth = 6
        Me.ColTipoMovimiento.Name = "ColTipoMovimiento"
        Me.ColTipoMovimiento.Width = 132
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.MinimumWidth = 6
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 108
        '
        'ColFolioAlmacen
        '
        Me.ColFolioAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFolioAlmacen.HeaderText = "Folio Devolucion"
        Me.ColFolioAlmacen.MinimumWidth = 6
        Me.ColFolioAlmacen.Name = "ColFolioAlmacen"
        Me.ColFolioAlmacen.Width = 129
        '
        'ColTipoGenera
        '
        Me.ColTipoGenera.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoGenera.HeaderText = "Tipo Movimiento Origen"
        Me.ColTipoGenera.MinimumWidth = 6
        Me.ColTipoGenera.Name = "ColTipoGenera"
        Me.ColTipoGenera.Width = 171
        '
        'ColMovimientoOrigen
        '
        Me.ColMovimientoOrigen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimientoOrigen.HeaderText = "Movimiento Origen"
        Me.ColMovimientoOrigen.MinimumWidth = 6
        Me.ColMovimientoOrigen.Name = "ColMovimientoOrigen"
        Me.ColMovimientoOrigen.Width = 142
        '
        'ColFolioOrigen
        '
        Me.ColFolioOrigen.HeaderText = "Folio Origen"
        Me.ColFolioOrigen.MinimumWidth = 6
        Me.ColFolioOrigen.Name = "ColFolioOrigen"
        Me.ColFolioOrigen.Width = 125
        '
        'ColEstatus
        '
        Me.ColEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.MinimumWidth = 6
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 84
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.MinimumWidth = 6
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 76
        '
        'ColPoliza
        '
        Me.ColPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.MinimumWidth = 6
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 52
        '
        'ColProveedor
        '
        Me.ColProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColProveedor.HeaderText = "Proveedor"
        Me.ColProveedor.MinimumWidth = 6
        Me.ColProveedor.Name = "ColProveedor"
        Me.ColProveedor.Width = 103
        '
        'ColNombreProveedor
        '
        Me.ColNombreProveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNombreProveedor.HeaderText = "Nombre del Proveedor"
        Me.ColNombreProveedor.MinimumWidth = 6
        Me.ColNombreProveedor.Name = "ColNombreProveedor"
        Me.ColNombreProveedor.Width = 164
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.MinimumWidth = 6
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 97
        '
        'ColRenglones
        '
        Me.ColRenglones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRenglones.HeaderText = "Reng"
        Me.ColRenglones.MinimumWidth = 6
        Me.ColRenglones.Name = "ColRenglones"
        Me.ColRenglones.Width = 71
        '
        'ColCantidadArt
        '
        Me.ColCantidadArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidadArt.HeaderText = "Cantidad Articulos"
        Me.ColCantidadArt.MinimumWidth = 6
        Me.ColCantidadArt.Name = "ColCantidadArt"
        Me.ColCantidadArt.Width = 138
        '
        'ColSubtotal
        '
        Me.ColSubtotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubtotal.HeaderText = "SubTotal"
        Me.ColSubtotal.MinimumWidth = 6
        Me.ColSubtotal.Name = "ColSubtotal"
        Me.ColSubtotal.Width = 94
        '
        'ColImpIva
        '
        Me.ColImpIva.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpIva.HeaderText = "ImpIva"
        Me.ColImpIva.MinimumWidth = 6
        Me.ColImpIva.Name = "ColImpIva"
        Me.ColImpIva.Width = 77
        '
        'ColDescuento
        '
        Me.ColDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescuento.HeaderText = "Descuento"
        Me.ColDescuento.MinimumWidth = 6
        Me.ColDescuento.Name = "ColDescuento"
        Me.ColDescuento.Width = 105
        '
        'ColImporte
        '
        Me.ColImporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.MinimumWidth = 6
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.Width = 84
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.MinimumWidth = 6
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 64
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Usuario.HeaderText = "id_Usuario"
        Me.ColId_Usuario.MinimumWidth = 6
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 105
        '
        'frmDevolucion_Proveedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1357, 662)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDevolucion_Proveedor"
        Me.Text = "Devoluciones A Proveedor"
        Me.FrameVenta.ResumeLayout(False)
        Me.FrameVenta.PerformLayout()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.imgQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameAcciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabCaptura.ResumeLayout(False)
        CType(Me.GridArti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
