<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerArticulosPedido
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerArticulosPedido))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameDetallesCaso = New System.Windows.Forms.GroupBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.TxtNombreAsignadoA = New System.Windows.Forms.TextBox()
        Me.TxtAsignadoA = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbEstatus = New System.Windows.Forms.ComboBox()
        Me.CmbTipoCaso = New System.Windows.Forms.ComboBox()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtFum = New System.Windows.Forms.TextBox()
        Me.ChkVence = New System.Windows.Forms.CheckBox()
        Me.DpFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DpFechaCreacion = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtTituloCaso = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFolioCaso = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNombreCliente = New System.Windows.Forms.TextBox()
        Me.TxtIdCliente = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.txtServicioTaller = New System.Windows.Forms.TextBox()
        Me.ColPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ren = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Almacen2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ped = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entregado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Devuelto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameDetallesCaso.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameDetallesCaso
        '
        Me.FrameDetallesCaso.BackColor = System.Drawing.Color.White
        Me.FrameDetallesCaso.Controls.Add(Me.txtServicioTaller)
        Me.FrameDetallesCaso.Controls.Add(Me.CmdSalir)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtNombreAsignadoA)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtAsignadoA)
        Me.FrameDetallesCaso.Controls.Add(Me.Label4)
        Me.FrameDetallesCaso.Controls.Add(Me.CmbEstatus)
        Me.FrameDetallesCaso.Controls.Add(Me.CmbTipoCaso)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtUsuario)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtFum)
        Me.FrameDetallesCaso.Controls.Add(Me.ChkVence)
        Me.FrameDetallesCaso.Controls.Add(Me.DpFechaVence)
        Me.FrameDetallesCaso.Controls.Add(Me.Label15)
        Me.FrameDetallesCaso.Controls.Add(Me.DpFechaCreacion)
        Me.FrameDetallesCaso.Controls.Add(Me.Label14)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtDescripcion)
        Me.FrameDetallesCaso.Controls.Add(Me.Label11)
        Me.FrameDetallesCaso.Controls.Add(Me.Label10)
        Me.FrameDetallesCaso.Controls.Add(Me.Label9)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtTituloCaso)
        Me.FrameDetallesCaso.Controls.Add(Me.Label8)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtFolioCaso)
        Me.FrameDetallesCaso.Controls.Add(Me.Label6)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtNombreCliente)
        Me.FrameDetallesCaso.Controls.Add(Me.TxtIdCliente)
        Me.FrameDetallesCaso.Controls.Add(Me.Label16)
        Me.FrameDetallesCaso.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDetallesCaso.Location = New System.Drawing.Point(0, 0)
        Me.FrameDetallesCaso.Name = "FrameDetallesCaso"
        Me.FrameDetallesCaso.Size = New System.Drawing.Size(868, 144)
        Me.FrameDetallesCaso.TabIndex = 236
        Me.FrameDetallesCaso.TabStop = False
        Me.FrameDetallesCaso.Text = "Detalles del Caso Seleccionado"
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
        Me.CmdSalir.Location = New System.Drawing.Point(665, 94)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(128, 45)
        Me.CmdSalir.TabIndex = 385
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'TxtNombreAsignadoA
        '
        Me.TxtNombreAsignadoA.BackColor = System.Drawing.Color.White
        Me.TxtNombreAsignadoA.Enabled = False
        Me.TxtNombreAsignadoA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreAsignadoA.Location = New System.Drawing.Point(153, 116)
        Me.TxtNombreAsignadoA.Name = "TxtNombreAsignadoA"
        Me.TxtNombreAsignadoA.Size = New System.Drawing.Size(311, 21)
        Me.TxtNombreAsignadoA.TabIndex = 384
        '
        'TxtAsignadoA
        '
        Me.TxtAsignadoA.BackColor = System.Drawing.Color.White
        Me.TxtAsignadoA.Enabled = False
        Me.TxtAsignadoA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAsignadoA.Location = New System.Drawing.Point(87, 116)
        Me.TxtAsignadoA.Name = "TxtAsignadoA"
        Me.TxtAsignadoA.Size = New System.Drawing.Size(60, 21)
        Me.TxtAsignadoA.TabIndex = 383
        Me.TxtAsignadoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 382
        Me.Label4.Text = "Asignado A    :"
        '
        'CmbEstatus
        '
        Me.CmbEstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstatus.Enabled = False
        Me.CmbEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEstatus.FormattingEnabled = True
        Me.CmbEstatus.Items.AddRange(New Object() {"ACTIVO", "DETENIDO", "CANCELADO", "FINALIZADO"})
        Me.CmbEstatus.Location = New System.Drawing.Point(564, 44)
        Me.CmbEstatus.Name = "CmbEstatus"
        Me.CmbEstatus.Size = New System.Drawing.Size(95, 21)
        Me.CmbEstatus.TabIndex = 381
        '
        'CmbTipoCaso
        '
        Me.CmbTipoCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbTipoCaso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoCaso.Enabled = False
        Me.CmbTipoCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTipoCaso.FormattingEnabled = True
        Me.CmbTipoCaso.Items.AddRange(New Object() {"SERVICIO TALLER", "CONSULTA", "PROBLEMA"})
        Me.CmbTipoCaso.Location = New System.Drawing.Point(665, 44)
        Me.CmbTipoCaso.Name = "CmbTipoCaso"
        Me.CmbTipoCaso.Size = New System.Drawing.Size(128, 21)
        Me.CmbTipoCaso.TabIndex = 380
        '
        'TxtUsuario
        '
        Me.TxtUsuario.BackColor = System.Drawing.Color.White
        Me.TxtUsuario.Enabled = False
        Me.TxtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(564, 118)
        Me.TxtUsuario.MaxLength = 6
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(95, 21)
        Me.TxtUsuario.TabIndex = 379
        Me.TxtUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFum
        '
        Me.TxtFum.BackColor = System.Drawing.Color.White
        Me.TxtFum.Enabled = False
        Me.TxtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFum.Location = New System.Drawing.Point(665, 71)
        Me.TxtFum.MaxLength = 6
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(128, 21)
        Me.TxtFum.TabIndex = 378
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkVence
        '
        Me.ChkVence.AutoSize = True
        Me.ChkVence.Enabled = False
        Me.ChkVence.Location = New System.Drawing.Point(476, 120)
        Me.ChkVence.Name = "ChkVence"
        Me.ChkVence.Size = New System.Drawing.Size(57, 17)
        Me.ChkVence.TabIndex = 377
        Me.ChkVence.Text = "Vence"
        Me.ChkVence.UseVisualStyleBackColor = True
        '
        'DpFechaVence
        '
        Me.DpFechaVence.Enabled = False
        Me.DpFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaVence.Location = New System.Drawing.Point(564, 94)
        Me.DpFechaVence.Name = "DpFechaVence"
        Me.DpFechaVence.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaVence.TabIndex = 376
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(473, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 375
        Me.Label15.Text = "Fecha Vence     :"
        '
        'DpFechaCreacion
        '
        Me.DpFechaCreacion.Enabled = False
        Me.DpFechaCreacion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaCreacion.Location = New System.Drawing.Point(564, 71)
        Me.DpFechaCreacion.Name = "DpFechaCreacion"
        Me.DpFechaCreacion.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaCreacion.TabIndex = 374
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(472, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 373
        Me.Label14.Text = "Fecha Creacion :"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.BackColor = System.Drawing.Color.White
        Me.TxtDescripcion.Enabled = False
        Me.TxtDescripcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescripcion.Location = New System.Drawing.Point(87, 70)
        Me.TxtDescripcion.Multiline = True
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(377, 41)
        Me.TxtDescripcion.TabIndex = 370
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 369
        Me.Label11.Text = "Descripcion    :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(153, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 368
        Me.Label10.Text = "Titulo del Caso  :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(153, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 367
        Me.Label9.Text = "Nombre Cliente :"
        '
        'TxtTituloCaso
        '
        Me.TxtTituloCaso.BackColor = System.Drawing.Color.White
        Me.TxtTituloCaso.Enabled = False
        Me.TxtTituloCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTituloCaso.Location = New System.Drawing.Point(241, 19)
        Me.TxtTituloCaso.MaxLength = 100
        Me.TxtTituloCaso.Name = "TxtTituloCaso"
        Me.TxtTituloCaso.Size = New System.Drawing.Size(552, 21)
        Me.TxtTituloCaso.TabIndex = 366
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 365
        Me.Label8.Text = "Folio Caso # :"
        '
        'TxtFolioCaso
        '
        Me.TxtFolioCaso.BackColor = System.Drawing.Color.White
        Me.TxtFolioCaso.Enabled = False
        Me.TxtFolioCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioCaso.Location = New System.Drawing.Point(87, 19)
        Me.TxtFolioCaso.MaxLength = 6
        Me.TxtFolioCaso.Name = "TxtFolioCaso"
        Me.TxtFolioCaso.Size = New System.Drawing.Size(60, 21)
        Me.TxtFolioCaso.TabIndex = 364
        Me.TxtFolioCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 363
        Me.Label6.Text = "Id Cliente  # :"
        '
        'TxtNombreCliente
        '
        Me.TxtNombreCliente.BackColor = System.Drawing.Color.White
        Me.TxtNombreCliente.Enabled = False
        Me.TxtNombreCliente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCliente.Location = New System.Drawing.Point(241, 44)
        Me.TxtNombreCliente.Name = "TxtNombreCliente"
        Me.TxtNombreCliente.Size = New System.Drawing.Size(223, 21)
        Me.TxtNombreCliente.TabIndex = 362
        '
        'TxtIdCliente
        '
        Me.TxtIdCliente.BackColor = System.Drawing.Color.White
        Me.TxtIdCliente.Enabled = False
        Me.TxtIdCliente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdCliente.Location = New System.Drawing.Point(87, 44)
        Me.TxtIdCliente.MaxLength = 6
        Me.TxtIdCliente.Name = "TxtIdCliente"
        Me.TxtIdCliente.Size = New System.Drawing.Size(60, 21)
        Me.TxtIdCliente.TabIndex = 361
        Me.TxtIdCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(475, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 13)
        Me.Label16.TabIndex = 360
        Me.Label16.Text = "Estatus Caso    :"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColPedido, Me.Ren, Me.Articulo, Me.Descripcion, Me.Almacen2, Me.Ped, Me.ColCosto, Me.ColIva, Me.Neto, Me.Entregado, Me.Pendiente, Me.Devuelto})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 144)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.Size = New System.Drawing.Size(868, 272)
        Me.Grid.TabIndex = 237
        '
        'txtServicioTaller
        '
        Me.txtServicioTaller.BackColor = System.Drawing.Color.White
        Me.txtServicioTaller.Enabled = False
        Me.txtServicioTaller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServicioTaller.Location = New System.Drawing.Point(802, 20)
        Me.txtServicioTaller.MaxLength = 6
        Me.txtServicioTaller.Name = "txtServicioTaller"
        Me.txtServicioTaller.Size = New System.Drawing.Size(60, 21)
        Me.txtServicioTaller.TabIndex = 386
        Me.txtServicioTaller.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtServicioTaller.Visible = False
        '
        'ColPedido
        '
        Me.ColPedido.HeaderText = "Pedido"
        Me.ColPedido.Name = "ColPedido"
        Me.ColPedido.Width = 80
        '
        'Ren
        '
        Me.Ren.HeaderText = "Ren"
        Me.Ren.Name = "Ren"
        Me.Ren.Width = 35
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.Width = 67
        '
        'Descripcion
        '
        Me.Descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Width = 88
        '
        'Almacen2
        '
        Me.Almacen2.HeaderText = "Almacen"
        Me.Almacen2.Name = "Almacen2"
        '
        'Ped
        '
        Me.Ped.HeaderText = "Cantidad"
        Me.Ped.Name = "Ped"
        Me.Ped.Width = 70
        '
        'ColCosto
        '
        Me.ColCosto.HeaderText = "Precio Unitario"
        Me.ColCosto.Name = "ColCosto"
        Me.ColCosto.Width = 80
        '
        'ColIva
        '
        Me.ColIva.HeaderText = "Iva"
        Me.ColIva.Name = "ColIva"
        Me.ColIva.Width = 60
        '
        'Neto
        '
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.Width = 80
        '
        'Entregado
        '
        Me.Entregado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Entregado.HeaderText = "Ent"
        Me.Entregado.Name = "Entregado"
        Me.Entregado.Width = 48
        '
        'Pendiente
        '
        Me.Pendiente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Pendiente.HeaderText = "Pen"
        Me.Pendiente.Name = "Pendiente"
        Me.Pendiente.Width = 51
        '
        'Devuelto
        '
        Me.Devuelto.HeaderText = "Dev"
        Me.Devuelto.Name = "Devuelto"
        Me.Devuelto.Width = 70
        '
        'frmVerArticulosPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 422)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.FrameDetallesCaso)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerArticulosPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmVerArticulosPedido"
        Me.FrameDetallesCaso.ResumeLayout(False)
        Me.FrameDetallesCaso.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameDetallesCaso As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents TxtNombreAsignadoA As System.Windows.Forms.TextBox
    Friend WithEvents TxtAsignadoA As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTipoCaso As System.Windows.Forms.ComboBox
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFum As System.Windows.Forms.TextBox
    Friend WithEvents ChkVence As System.Windows.Forms.CheckBox
    Friend WithEvents DpFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DpFechaCreacion As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtTituloCaso As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFolioCaso As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCliente As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents txtServicioTaller As System.Windows.Forms.TextBox
    Friend WithEvents ColPedido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ren As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Almacen2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ped As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entregado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pendiente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Devuelto As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
