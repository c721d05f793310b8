<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGenerarMovimientoAlmacen
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerarMovimientoAlmacen))
        Me.CmdActualizar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.FrameEncabezado = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtRemision = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtFolioFactura = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DpFechaFactura = New System.Windows.Forms.DateTimePicker()
        Me.TxtEstatusProveedor = New System.Windows.Forms.TextBox()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtFum = New System.Windows.Forms.TextBox()
        Me.TxtImporte = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtImpIva = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtDescuentos = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtSubTotal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtArticulos = New System.Windows.Forms.TextBox()
        Me.TxtRenglones = New System.Windows.Forms.TextBox()
        Me.TxtReferencia = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BtnBuscarProveedor = New System.Windows.Forms.Button()
        Me.txtNombreProveedor = New System.Windows.Forms.TextBox()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.FrameDocuemtoDestino = New System.Windows.Forms.GroupBox()
        Me.CmbPlazo = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DpFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbTipoDoctoDestino = New System.Windows.Forms.ComboBox()
        Me.CmbEstatusDestino = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DpFechaDestino = New System.Windows.Forms.DateTimePicker()
        Me.TxtMensajeUsuario = New System.Windows.Forms.TextBox()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.TxtFolio = New System.Windows.Forms.TextBox()
        Me.CmbTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.CmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCve_Movimiento = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FrameEncabezado.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FrameDocuemtoDestino.SuspendLayout()
        CType(Me.CmbPlazo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdActualizar
        '
        Me.CmdActualizar.BackColor = System.Drawing.Color.White
        Me.CmdActualizar.Enabled = False
        Me.CmdActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizar.Image = CType(resources.GetObject("CmdActualizar.Image"), System.Drawing.Image)
        Me.CmdActualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdActualizar.Location = New System.Drawing.Point(102, 423)
        Me.CmdActualizar.Name = "CmdActualizar"
        Me.CmdActualizar.Size = New System.Drawing.Size(368, 45)
        Me.CmdActualizar.TabIndex = 33
        Me.CmdActualizar.Text = "Procesar MOVIMIENTO Almacen y Generar DOCUMENTO al Proveedor"
        Me.CmdActualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualizar.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(675, 423)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 45)
        Me.CmdSalir.TabIndex = 35
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.Black
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(577, 423)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(95, 45)
        Me.CmdCancela.TabIndex = 34
        Me.CmdCancela.Text = "Cancelar "
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'FrameEncabezado
        '
        Me.FrameEncabezado.BackColor = System.Drawing.Color.White
        Me.FrameEncabezado.Controls.Add(Me.GroupBox2)
        Me.FrameEncabezado.Controls.Add(Me.Label17)
        Me.FrameEncabezado.Controls.Add(Me.TxtRemision)
        Me.FrameEncabezado.Controls.Add(Me.Label16)
        Me.FrameEncabezado.Controls.Add(Me.TxtFolioFactura)
        Me.FrameEncabezado.Controls.Add(Me.Label15)
        Me.FrameEncabezado.Controls.Add(Me.Label3)
        Me.FrameEncabezado.Controls.Add(Me.DpFechaFactura)
        Me.FrameEncabezado.Controls.Add(Me.TxtConcepto)
        Me.FrameEncabezado.Controls.Add(Me.Label13)
        Me.FrameEncabezado.Controls.Add(Me.GroupBox3)
        Me.FrameEncabezado.Controls.Add(Me.TxtReferencia)
        Me.FrameEncabezado.Controls.Add(Me.Label11)
        Me.FrameEncabezado.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameEncabezado.Location = New System.Drawing.Point(0, 0)
        Me.FrameEncabezado.Name = "FrameEncabezado"
        Me.FrameEncabezado.Size = New System.Drawing.Size(784, 295)
        Me.FrameEncabezado.TabIndex = 0
        Me.FrameEncabezado.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(348, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 528
        Me.Label17.Text = "Folio Remision :"
        '
        'TxtRemision
        '
        Me.TxtRemision.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtRemision.Enabled = False
        Me.TxtRemision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRemision.Location = New System.Drawing.Point(350, 124)
        Me.TxtRemision.MaxLength = 20
        Me.TxtRemision.Name = "TxtRemision"
        Me.TxtRemision.Size = New System.Drawing.Size(120, 21)
        Me.TxtRemision.TabIndex = 13
        Me.TxtRemision.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(99, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 13)
        Me.Label16.TabIndex = 527
        Me.Label16.Text = "Folio Factura :"
        '
        'TxtFolioFactura
        '
        Me.TxtFolioFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioFactura.Enabled = False
        Me.TxtFolioFactura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioFactura.Location = New System.Drawing.Point(102, 123)
        Me.TxtFolioFactura.MaxLength = 20
        Me.TxtFolioFactura.Name = "TxtFolioFactura"
        Me.TxtFolioFactura.Size = New System.Drawing.Size(143, 21)
        Me.TxtFolioFactura.TabIndex = 11
        Me.TxtFolioFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 126)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 526
        Me.Label15.Text = "Datos de Movto :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(246, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 525
        Me.Label3.Text = "Fecha Factura :"
        '
        'DpFechaFactura
        '
        Me.DpFechaFactura.Enabled = False
        Me.DpFechaFactura.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFactura.Location = New System.Drawing.Point(248, 124)
        Me.DpFechaFactura.Name = "DpFechaFactura"
        Me.DpFechaFactura.Size = New System.Drawing.Size(100, 20)
        Me.DpFechaFactura.TabIndex = 12
        '
        'TxtEstatusProveedor
        '
        Me.TxtEstatusProveedor.BackColor = System.Drawing.Color.White
        Me.TxtEstatusProveedor.Enabled = False
        Me.TxtEstatusProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatusProveedor.Location = New System.Drawing.Point(399, 53)
        Me.TxtEstatusProveedor.Name = "TxtEstatusProveedor"
        Me.TxtEstatusProveedor.ReadOnly = True
        Me.TxtEstatusProveedor.Size = New System.Drawing.Size(68, 21)
        Me.TxtEstatusProveedor.TabIndex = 10
        Me.TxtEstatusProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtConcepto
        '
        Me.TxtConcepto.AcceptsReturn = True
        Me.TxtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConcepto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtConcepto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtConcepto.Enabled = False
        Me.TxtConcepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtConcepto.Location = New System.Drawing.Point(102, 208)
        Me.TxtConcepto.MaxLength = 100
        Me.TxtConcepto.Multiline = True
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtConcepto.Size = New System.Drawing.Size(368, 49)
        Me.TxtConcepto.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(9, 211)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 524
        Me.Label13.Text = "Concepto           :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.TxtUsuario)
        Me.GroupBox3.Controls.Add(Me.TxtFum)
        Me.GroupBox3.Controls.Add(Me.TxtImporte)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.TxtImpIva)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.TxtDescuentos)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.TxtSubTotal)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.TxtArticulos)
        Me.GroupBox3.Controls.Add(Me.TxtRenglones)
        Me.GroupBox3.Location = New System.Drawing.Point(478, 103)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(297, 187)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Totales y Condiciones del Movimiento de Almacen :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 165)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(82, 13)
        Me.Label34.TabIndex = 536
        Me.Label34.Text = "Fum                 :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 138)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 535
        Me.Label32.Text = "Usuario            :"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.BackColor = System.Drawing.Color.White
        Me.TxtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsuario.Enabled = False
        Me.TxtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(99, 133)
        Me.TxtUsuario.Multiline = True
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(102, 21)
        Me.TxtUsuario.TabIndex = 21
        Me.TxtUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFum
        '
        Me.TxtFum.BackColor = System.Drawing.Color.White
        Me.TxtFum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFum.Enabled = False
        Me.TxtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFum.Location = New System.Drawing.Point(99, 161)
        Me.TxtFum.Multiline = True
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(193, 21)
        Me.TxtFum.TabIndex = 22
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtImporte
        '
        Me.TxtImporte.BackColor = System.Drawing.Color.White
        Me.TxtImporte.Enabled = False
        Me.TxtImporte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtImporte.Location = New System.Drawing.Point(202, 133)
        Me.TxtImporte.Name = "TxtImporte"
        Me.TxtImporte.ReadOnly = True
        Me.TxtImporte.Size = New System.Drawing.Size(90, 21)
        Me.TxtImporte.TabIndex = 25
        Me.TxtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(201, 110)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 498
        Me.Label30.Text = "$ Importe Total    :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(7, 110)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 496
        Me.Label29.Text = "$ Imp Iva               :"
        '
        'TxtImpIva
        '
        Me.TxtImpIva.BackColor = System.Drawing.Color.White
        Me.TxtImpIva.Enabled = False
        Me.TxtImpIva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtImpIva.Location = New System.Drawing.Point(99, 106)
        Me.TxtImpIva.Name = "TxtImpIva"
        Me.TxtImpIva.ReadOnly = True
        Me.TxtImpIva.Size = New System.Drawing.Size(63, 21)
        Me.TxtImpIva.TabIndex = 20
        Me.TxtImpIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(7, 82)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(82, 13)
        Me.Label26.TabIndex = 494
        Me.Label26.Text = "$ Descuentos    :"
        '
        'TxtDescuentos
        '
        Me.TxtDescuentos.BackColor = System.Drawing.Color.White
        Me.TxtDescuentos.Enabled = False
        Me.TxtDescuentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescuentos.Location = New System.Drawing.Point(99, 77)
        Me.TxtDescuentos.Name = "TxtDescuentos"
        Me.TxtDescuentos.ReadOnly = True
        Me.TxtDescuentos.Size = New System.Drawing.Size(63, 21)
        Me.TxtDescuentos.TabIndex = 19
        Me.TxtDescuentos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 492
        Me.Label19.Text = "$ Subtotal            :"
        '
        'TxtSubTotal
        '
        Me.TxtSubTotal.BackColor = System.Drawing.Color.White
        Me.TxtSubTotal.Enabled = False
        Me.TxtSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubTotal.Location = New System.Drawing.Point(99, 50)
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.ReadOnly = True
        Me.TxtSubTotal.Size = New System.Drawing.Size(63, 21)
        Me.TxtSubTotal.TabIndex = 18
        Me.TxtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(6, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 491
        Me.Label20.Text = "# Articulos            :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(167, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 490
        Me.Label21.Text = "Renglones      :"
        '
        'TxtArticulos
        '
        Me.TxtArticulos.BackColor = System.Drawing.Color.White
        Me.TxtArticulos.Enabled = False
        Me.TxtArticulos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulos.Location = New System.Drawing.Point(99, 23)
        Me.TxtArticulos.Name = "TxtArticulos"
        Me.TxtArticulos.ReadOnly = True
        Me.TxtArticulos.Size = New System.Drawing.Size(63, 21)
        Me.TxtArticulos.TabIndex = 17
        Me.TxtArticulos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRenglones
        '
        Me.TxtRenglones.BackColor = System.Drawing.Color.White
        Me.TxtRenglones.Enabled = False
        Me.TxtRenglones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRenglones.Location = New System.Drawing.Point(242, 78)
        Me.TxtRenglones.Name = "TxtRenglones"
        Me.TxtRenglones.ReadOnly = True
        Me.TxtRenglones.Size = New System.Drawing.Size(50, 21)
        Me.TxtRenglones.TabIndex = 24
        Me.TxtRenglones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtReferencia
        '
        Me.TxtReferencia.AcceptsReturn = True
        Me.TxtReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReferencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtReferencia.Enabled = False
        Me.TxtReferencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReferencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtReferencia.Location = New System.Drawing.Point(102, 154)
        Me.TxtReferencia.MaxLength = 100
        Me.TxtReferencia.Multiline = True
        Me.TxtReferencia.Name = "TxtReferencia"
        Me.TxtReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtReferencia.Size = New System.Drawing.Size(368, 47)
        Me.TxtReferencia.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 523
        Me.Label11.Text = "Referencia         :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 522
        Me.Label18.Text = "Cod Proveedor :"
        '
        'BtnBuscarProveedor
        '
        Me.BtnBuscarProveedor.Enabled = False
        Me.BtnBuscarProveedor.Image = CType(resources.GetObject("BtnBuscarProveedor.Image"), System.Drawing.Image)
        Me.BtnBuscarProveedor.Location = New System.Drawing.Point(151, 51)
        Me.BtnBuscarProveedor.Name = "BtnBuscarProveedor"
        Me.BtnBuscarProveedor.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscarProveedor.TabIndex = 8
        Me.BtnBuscarProveedor.UseVisualStyleBackColor = True
        '
        'txtNombreProveedor
        '
        Me.txtNombreProveedor.BackColor = System.Drawing.Color.White
        Me.txtNombreProveedor.Enabled = False
        Me.txtNombreProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreProveedor.Location = New System.Drawing.Point(175, 53)
        Me.txtNombreProveedor.Name = "txtNombreProveedor"
        Me.txtNombreProveedor.Size = New System.Drawing.Size(220, 21)
        Me.txtNombreProveedor.TabIndex = 9
        '
        'txtProveedor
        '
        Me.txtProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProveedor.Enabled = False
        Me.txtProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(99, 52)
        Me.txtProveedor.MaxLength = 4
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(50, 21)
        Me.txtProveedor.TabIndex = 7
        Me.txtProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FrameDocuemtoDestino
        '
        Me.FrameDocuemtoDestino.BackColor = System.Drawing.Color.White
        Me.FrameDocuemtoDestino.Controls.Add(Me.CmbPlazo)
        Me.FrameDocuemtoDestino.Controls.Add(Me.Label5)
        Me.FrameDocuemtoDestino.Controls.Add(Me.Label1)
        Me.FrameDocuemtoDestino.Controls.Add(Me.DpFechaVence)
        Me.FrameDocuemtoDestino.Controls.Add(Me.Label2)
        Me.FrameDocuemtoDestino.Controls.Add(Me.Label4)
        Me.FrameDocuemtoDestino.Controls.Add(Me.CmbTipoDoctoDestino)
        Me.FrameDocuemtoDestino.Controls.Add(Me.CmbEstatusDestino)
        Me.FrameDocuemtoDestino.Controls.Add(Me.Label8)
        Me.FrameDocuemtoDestino.Controls.Add(Me.DpFechaDestino)
        Me.FrameDocuemtoDestino.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDocuemtoDestino.Location = New System.Drawing.Point(0, 295)
        Me.FrameDocuemtoDestino.Name = "FrameDocuemtoDestino"
        Me.FrameDocuemtoDestino.Size = New System.Drawing.Size(784, 75)
        Me.FrameDocuemtoDestino.TabIndex = 26
        Me.FrameDocuemtoDestino.TabStop = False
        Me.FrameDocuemtoDestino.Text = "Informacion del DOCUMENTO de PROVEEDOR que se va Generar :"
        '
        'CmbPlazo
        '
        Me.CmbPlazo.Location = New System.Drawing.Point(142, 49)
        Me.CmbPlazo.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.CmbPlazo.Name = "CmbPlazo"
        Me.CmbPlazo.Size = New System.Drawing.Size(45, 20)
        Me.CmbPlazo.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 13)
        Me.Label5.TabIndex = 485
        Me.Label5.Text = "Plazo Para Pago ( Dias ) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(246, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 484
        Me.Label1.Text = "Fecha Vencimiento :"
        '
        'DpFechaVence
        '
        Me.DpFechaVence.Enabled = False
        Me.DpFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaVence.Location = New System.Drawing.Point(350, 49)
        Me.DpFechaVence.Name = "DpFechaVence"
        Me.DpFechaVence.Size = New System.Drawing.Size(120, 20)
        Me.DpFechaVence.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(484, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 482
        Me.Label2.Text = "Tipo Documento :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(247, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 481
        Me.Label4.Text = "Estatus DOC Final :"
        '
        'CmbTipoDoctoDestino
        '
        Me.CmbTipoDoctoDestino.BackColor = System.Drawing.Color.White
        Me.CmbTipoDoctoDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDoctoDestino.Enabled = False
        Me.CmbTipoDoctoDestino.FormattingEnabled = True
        Me.CmbTipoDoctoDestino.Items.AddRange(New Object() {"ENTRADA", "RECPED"})
        Me.CmbTipoDoctoDestino.Location = New System.Drawing.Point(577, 20)
        Me.CmbTipoDoctoDestino.MaxLength = 20
        Me.CmbTipoDoctoDestino.Name = "CmbTipoDoctoDestino"
        Me.CmbTipoDoctoDestino.Size = New System.Drawing.Size(193, 21)
        Me.CmbTipoDoctoDestino.TabIndex = 29
        '
        'CmbEstatusDestino
        '
        Me.CmbEstatusDestino.BackColor = System.Drawing.Color.White
        Me.CmbEstatusDestino.Enabled = False
        Me.CmbEstatusDestino.FormattingEnabled = True
        Me.CmbEstatusDestino.Items.AddRange(New Object() {"MEXICO", "USA"})
        Me.CmbEstatusDestino.Location = New System.Drawing.Point(350, 21)
        Me.CmbEstatusDestino.MaxLength = 20
        Me.CmbEstatusDestino.Name = "CmbEstatusDestino"
        Me.CmbEstatusDestino.Size = New System.Drawing.Size(120, 21)
        Me.CmbEstatusDestino.TabIndex = 28
        Me.CmbEstatusDestino.Text = "PROCESADO"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 474
        Me.Label8.Text = "Fecha DOCUMENTO       :"
        '
        'DpFechaDestino
        '
        Me.DpFechaDestino.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaDestino.Location = New System.Drawing.Point(142, 21)
        Me.DpFechaDestino.Name = "DpFechaDestino"
        Me.DpFechaDestino.Size = New System.Drawing.Size(100, 20)
        Me.DpFechaDestino.TabIndex = 27
        '
        'TxtMensajeUsuario
        '
        Me.TxtMensajeUsuario.AcceptsReturn = True
        Me.TxtMensajeUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtMensajeUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMensajeUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMensajeUsuario.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtMensajeUsuario.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMensajeUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMensajeUsuario.Location = New System.Drawing.Point(0, 370)
        Me.TxtMensajeUsuario.MaxLength = 100
        Me.TxtMensajeUsuario.Multiline = True
        Me.TxtMensajeUsuario.Name = "TxtMensajeUsuario"
        Me.TxtMensajeUsuario.ReadOnly = True
        Me.TxtMensajeUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMensajeUsuario.Size = New System.Drawing.Size(784, 50)
        Me.TxtMensajeUsuario.TabIndex = 32
        Me.TxtMensajeUsuario.TabStop = False
        Me.TxtMensajeUsuario.Text = resources.GetString("TxtMensajeUsuario.Text")
        Me.TxtMensajeUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.CmbSucursal)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.CmbEmpresa)
        Me.GroupBox2.Controls.Add(Me.TxtFolio)
        Me.GroupBox2.Controls.Add(Me.CmbTipoDocumento)
        Me.GroupBox2.Controls.Add(Me.CmbEstatus)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TxtEstatusProveedor)
        Me.GroupBox2.Controls.Add(Me.TxtCve_Movimiento)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.DpFecha)
        Me.GroupBox2.Controls.Add(Me.txtNombreProveedor)
        Me.GroupBox2.Controls.Add(Me.txtProveedor)
        Me.GroupBox2.Controls.Add(Me.BtnBuscarProveedor)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 80)
        Me.GroupBox2.TabIndex = 529
        Me.GroupBox2.TabStop = False
        '
        'CmbSucursal
        '
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Enabled = False
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Items.AddRange(New Object() {"TODAS"})
        Me.CmbSucursal.Location = New System.Drawing.Point(175, 25)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(190, 21)
        Me.CmbSucursal.TabIndex = 485
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(484, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 13)
        Me.Label24.TabIndex = 487
        Me.Label24.Text = "Folio      :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 13)
        Me.Label25.TabIndex = 486
        Me.Label25.Text = "Selecciona Empresa :"
        '
        'CmbEmpresa
        '
        Me.CmbEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpresa.Enabled = False
        Me.CmbEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEmpresa.FormattingEnabled = True
        Me.CmbEmpresa.Items.AddRange(New Object() {"TODAS"})
        Me.CmbEmpresa.Location = New System.Drawing.Point(6, 25)
        Me.CmbEmpresa.Name = "CmbEmpresa"
        Me.CmbEmpresa.Size = New System.Drawing.Size(166, 21)
        Me.CmbEmpresa.TabIndex = 484
        '
        'TxtFolio
        '
        Me.TxtFolio.BackColor = System.Drawing.Color.White
        Me.TxtFolio.Enabled = False
        Me.TxtFolio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolio.Location = New System.Drawing.Point(540, 52)
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.ReadOnly = True
        Me.TxtFolio.Size = New System.Drawing.Size(70, 21)
        Me.TxtFolio.TabIndex = 27
        Me.TxtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbTipoDocumento
        '
        Me.CmbTipoDocumento.BackColor = System.Drawing.Color.White
        Me.CmbTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDocumento.Enabled = False
        Me.CmbTipoDocumento.FormattingEnabled = True
        Me.CmbTipoDocumento.Items.AddRange(New Object() {"COMPRA"})
        Me.CmbTipoDocumento.Location = New System.Drawing.Point(616, 26)
        Me.CmbTipoDocumento.MaxLength = 20
        Me.CmbTipoDocumento.Name = "CmbTipoDocumento"
        Me.CmbTipoDocumento.Size = New System.Drawing.Size(151, 21)
        Me.CmbTipoDocumento.TabIndex = 29
        '
        'CmbEstatus
        '
        Me.CmbEstatus.BackColor = System.Drawing.Color.White
        Me.CmbEstatus.Enabled = False
        Me.CmbEstatus.FormattingEnabled = True
        Me.CmbEstatus.Items.AddRange(New Object() {"MEXICO", "USA"})
        Me.CmbEstatus.Location = New System.Drawing.Point(616, 52)
        Me.CmbEstatus.MaxLength = 20
        Me.CmbEstatus.Name = "CmbEstatus"
        Me.CmbEstatus.Size = New System.Drawing.Size(151, 21)
        Me.CmbEstatus.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(473, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 476
        Me.Label7.Text = "Cve_Documento :"
        '
        'TxtCve_Movimiento
        '
        Me.TxtCve_Movimiento.BackColor = System.Drawing.Color.White
        Me.TxtCve_Movimiento.Enabled = False
        Me.TxtCve_Movimiento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCve_Movimiento.Location = New System.Drawing.Point(475, 26)
        Me.TxtCve_Movimiento.MaxLength = 10
        Me.TxtCve_Movimiento.Name = "TxtCve_Movimiento"
        Me.TxtCve_Movimiento.Size = New System.Drawing.Size(135, 21)
        Me.TxtCve_Movimiento.TabIndex = 26
        Me.TxtCve_Movimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(371, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 474
        Me.Label12.Text = "Fecha de Movto :"
        '
        'DpFecha
        '
        Me.DpFecha.Enabled = False
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(372, 26)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(95, 20)
        Me.DpFecha.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(178, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 523
        Me.Label6.Text = "Seleccionar Sucursal :"
        '
        'frmGenerarMovimientoAlmacen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 472)
        Me.Controls.Add(Me.TxtMensajeUsuario)
        Me.Controls.Add(Me.FrameDocuemtoDestino)
        Me.Controls.Add(Me.CmdActualizar)
        Me.Controls.Add(Me.CmdSalir)
        Me.Controls.Add(Me.CmdCancela)
        Me.Controls.Add(Me.FrameEncabezado)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerarMovimientoAlmacen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generacion de DOCUMENTOS de PROVEEDORES a partir de Movimientos de Almacen"
        Me.FrameEncabezado.ResumeLayout(False)
        Me.FrameEncabezado.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.FrameDocuemtoDestino.ResumeLayout(False)
        Me.FrameDocuemtoDestino.PerformLayout()
        CType(Me.CmbPlazo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CmdActualizar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Friend WithEvents FrameEncabezado As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtRemision As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtFolioFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DpFechaFactura As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtEstatusProveedor As System.Windows.Forms.TextBox
    Public WithEvents TxtConcepto As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtImporte As System.Windows.Forms.TextBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtImpIva As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtDescuentos As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotal As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtArticulos As System.Windows.Forms.TextBox
    Friend WithEvents TxtRenglones As System.Windows.Forms.TextBox
    Public WithEvents TxtReferencia As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents txtNombreProveedor As System.Windows.Forms.TextBox
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFum As System.Windows.Forms.TextBox
    Friend WithEvents FrameDocuemtoDestino As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoDoctoDestino As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEstatusDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DpFechaDestino As System.Windows.Forms.DateTimePicker
    Public WithEvents TxtMensajeUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents CmbPlazo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DpFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CmbEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents TxtFolio As System.Windows.Forms.TextBox
    Friend WithEvents CmbTipoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCve_Movimiento As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DpFecha As System.Windows.Forms.DateTimePicker
End Class
