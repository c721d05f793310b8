<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComentariosActividadCRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmComentariosActividadCRM))
        Me.FrameDetalles = New System.Windows.Forms.GroupBox
        Me.txtFechaCaso = New System.Windows.Forms.TextBox
        Me.lblTipoCaso = New System.Windows.Forms.Label
        Me.lblEstatusCaso = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAsuntoCaso = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtFolioCaso = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNombreCliente = New System.Windows.Forms.TextBox
        Me.TxtIdCliente = New System.Windows.Forms.TextBox
        Me.TxtIdUsuario = New System.Windows.Forms.TextBox
        Me.TxtFum = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTarea = New System.Windows.Forms.TextBox
        Me.CmbEstatusTarea = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIdActividad = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.DpFecha = New System.Windows.Forms.DateTimePicker
        Me.cmdRefrescar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNuevoComentario = New System.Windows.Forms.TextBox
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColComentario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdRegresar = New System.Windows.Forms.Button
        Me.FrameDetalles.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameDetalles
        '
        Me.FrameDetalles.Controls.Add(Me.txtFechaCaso)
        Me.FrameDetalles.Controls.Add(Me.lblTipoCaso)
        Me.FrameDetalles.Controls.Add(Me.lblEstatusCaso)
        Me.FrameDetalles.Controls.Add(Me.Label22)
        Me.FrameDetalles.Controls.Add(Me.Label16)
        Me.FrameDetalles.Controls.Add(Me.Label11)
        Me.FrameDetalles.Controls.Add(Me.Label4)
        Me.FrameDetalles.Controls.Add(Me.txtAsuntoCaso)
        Me.FrameDetalles.Controls.Add(Me.Label9)
        Me.FrameDetalles.Controls.Add(Me.TxtFolioCaso)
        Me.FrameDetalles.Controls.Add(Me.Label10)
        Me.FrameDetalles.Controls.Add(Me.TxtNombreCliente)
        Me.FrameDetalles.Controls.Add(Me.TxtIdCliente)
        Me.FrameDetalles.Controls.Add(Me.TxtIdUsuario)
        Me.FrameDetalles.Controls.Add(Me.TxtFum)
        Me.FrameDetalles.Controls.Add(Me.Label5)
        Me.FrameDetalles.Controls.Add(Me.txtTarea)
        Me.FrameDetalles.Controls.Add(Me.CmbEstatusTarea)
        Me.FrameDetalles.Controls.Add(Me.Label3)
        Me.FrameDetalles.Controls.Add(Me.Label1)
        Me.FrameDetalles.Controls.Add(Me.TxtIdActividad)
        Me.FrameDetalles.Controls.Add(Me.Label8)
        Me.FrameDetalles.Controls.Add(Me.DpFecha)
        Me.FrameDetalles.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDetalles.Location = New System.Drawing.Point(0, 0)
        Me.FrameDetalles.Name = "FrameDetalles"
        Me.FrameDetalles.Size = New System.Drawing.Size(784, 135)
        Me.FrameDetalles.TabIndex = 410
        Me.FrameDetalles.TabStop = False
        '
        'txtFechaCaso
        '
        Me.txtFechaCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFechaCaso.Enabled = False
        Me.txtFechaCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaCaso.Location = New System.Drawing.Point(575, 26)
        Me.txtFechaCaso.MaxLength = 6
        Me.txtFechaCaso.Name = "txtFechaCaso"
        Me.txtFechaCaso.Size = New System.Drawing.Size(95, 21)
        Me.txtFechaCaso.TabIndex = 436
        Me.txtFechaCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTipoCaso
        '
        Me.lblTipoCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTipoCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoCaso.ForeColor = System.Drawing.Color.Yellow
        Me.lblTipoCaso.Location = New System.Drawing.Point(676, 66)
        Me.lblTipoCaso.Name = "lblTipoCaso"
        Me.lblTipoCaso.Size = New System.Drawing.Size(98, 20)
        Me.lblTipoCaso.TabIndex = 435
        Me.lblTipoCaso.Text = "PRIORIDAD"
        Me.lblTipoCaso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEstatusCaso
        '
        Me.lblEstatusCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEstatusCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstatusCaso.ForeColor = System.Drawing.Color.Yellow
        Me.lblEstatusCaso.Location = New System.Drawing.Point(575, 66)
        Me.lblEstatusCaso.Name = "lblEstatusCaso"
        Me.lblEstatusCaso.Size = New System.Drawing.Size(95, 20)
        Me.lblEstatusCaso.TabIndex = 434
        Me.lblEstatusCaso.Text = "PRIORIDAD"
        Me.lblEstatusCaso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Enabled = False
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(691, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 433
        Me.Label22.Text = "Tipo Caso  :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(598, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 432
        Me.Label16.Text = "Estatus  :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(576, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 431
        Me.Label11.Text = "Fecha De Caso :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 429
        Me.Label4.Text = "Asunto Caso  :"
        '
        'txtAsuntoCaso
        '
        Me.txtAsuntoCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAsuntoCaso.Enabled = False
        Me.txtAsuntoCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsuntoCaso.Location = New System.Drawing.Point(90, 51)
        Me.txtAsuntoCaso.Multiline = True
        Me.txtAsuntoCaso.Name = "txtAsuntoCaso"
        Me.txtAsuntoCaso.Size = New System.Drawing.Size(480, 38)
        Me.txtAsuntoCaso.TabIndex = 428
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 427
        Me.Label9.Text = "Folio Caso :"
        '
        'TxtFolioCaso
        '
        Me.TxtFolioCaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioCaso.Enabled = False
        Me.TxtFolioCaso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioCaso.Location = New System.Drawing.Point(6, 26)
        Me.TxtFolioCaso.MaxLength = 6
        Me.TxtFolioCaso.Name = "TxtFolioCaso"
        Me.TxtFolioCaso.Size = New System.Drawing.Size(80, 21)
        Me.TxtFolioCaso.TabIndex = 426
        Me.TxtFolioCaso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(165, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 425
        Me.Label10.Text = "Cliente :"
        '
        'TxtNombreCliente
        '
        Me.TxtNombreCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNombreCliente.Enabled = False
        Me.TxtNombreCliente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCliente.Location = New System.Drawing.Point(246, 26)
        Me.TxtNombreCliente.Name = "TxtNombreCliente"
        Me.TxtNombreCliente.Size = New System.Drawing.Size(324, 21)
        Me.TxtNombreCliente.TabIndex = 424
        '
        'TxtIdCliente
        '
        Me.TxtIdCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtIdCliente.Enabled = False
        Me.TxtIdCliente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdCliente.Location = New System.Drawing.Point(168, 26)
        Me.TxtIdCliente.MaxLength = 6
        Me.TxtIdCliente.Name = "TxtIdCliente"
        Me.TxtIdCliente.Size = New System.Drawing.Size(75, 21)
        Me.TxtIdCliente.TabIndex = 423
        Me.TxtIdCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdUsuario
        '
        Me.TxtIdUsuario.BackColor = System.Drawing.Color.Silver
        Me.TxtIdUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIdUsuario.Enabled = False
        Me.TxtIdUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdUsuario.Location = New System.Drawing.Point(674, 111)
        Me.TxtIdUsuario.Multiline = True
        Me.TxtIdUsuario.Name = "TxtIdUsuario"
        Me.TxtIdUsuario.Size = New System.Drawing.Size(100, 19)
        Me.TxtIdUsuario.TabIndex = 11
        Me.TxtIdUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFum
        '
        Me.TxtFum.BackColor = System.Drawing.Color.Silver
        Me.TxtFum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFum.Enabled = False
        Me.TxtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFum.Location = New System.Drawing.Point(674, 90)
        Me.TxtFum.Multiline = True
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(100, 19)
        Me.TxtFum.TabIndex = 10
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 418
        Me.Label5.Text = "Tarea             :"
        '
        'txtTarea
        '
        Me.txtTarea.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTarea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarea.Location = New System.Drawing.Point(90, 92)
        Me.txtTarea.MaxLength = 200
        Me.txtTarea.Multiline = True
        Me.txtTarea.Name = "txtTarea"
        Me.txtTarea.ReadOnly = True
        Me.txtTarea.Size = New System.Drawing.Size(480, 38)
        Me.txtTarea.TabIndex = 9
        Me.txtTarea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbEstatusTarea
        '
        Me.CmbEstatusTarea.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CmbEstatusTarea.Enabled = False
        Me.CmbEstatusTarea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEstatusTarea.FormattingEnabled = True
        Me.CmbEstatusTarea.Location = New System.Drawing.Point(575, 109)
        Me.CmbEstatusTarea.Name = "CmbEstatusTarea"
        Me.CmbEstatusTarea.Size = New System.Drawing.Size(95, 21)
        Me.CmbEstatusTarea.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(583, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 415
        Me.Label3.Text = "Estatus Tarea"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(673, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 414
        Me.Label1.Text = "Fecha de Actividad "
        '
        'TxtIdActividad
        '
        Me.TxtIdActividad.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TxtIdActividad.Enabled = False
        Me.TxtIdActividad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdActividad.Location = New System.Drawing.Point(90, 26)
        Me.TxtIdActividad.Name = "TxtIdActividad"
        Me.TxtIdActividad.ReadOnly = True
        Me.TxtIdActividad.Size = New System.Drawing.Size(75, 21)
        Me.TxtIdActividad.TabIndex = 5
        Me.TxtIdActividad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(93, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 413
        Me.Label8.Text = "Id Actividad :"
        '
        'DpFecha
        '
        Me.DpFecha.Enabled = False
        Me.DpFecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(674, 26)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(100, 21)
        Me.DpFecha.TabIndex = 7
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(578, 343)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(95, 45)
        Me.cmdRefrescar.TabIndex = 12
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 326)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 412
        Me.Label2.Text = "Agregar Comentario :"
        '
        'TxtNuevoComentario
        '
        Me.TxtNuevoComentario.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNuevoComentario.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TxtNuevoComentario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNuevoComentario.Location = New System.Drawing.Point(0, 343)
        Me.TxtNuevoComentario.MaxLength = 200
        Me.TxtNuevoComentario.Multiline = True
        Me.TxtNuevoComentario.Name = "TxtNuevoComentario"
        Me.TxtNuevoComentario.Size = New System.Drawing.Size(479, 45)
        Me.TxtNuevoComentario.TabIndex = 406
        Me.TxtNuevoComentario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptar.Location = New System.Drawing.Point(480, 343)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 45)
        Me.cmdAceptar.TabIndex = 407
        Me.cmdAceptar.Text = "Agregar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColUsuario, Me.ColFecha, Me.ColComentario, Me.ColFum, Me.ColEstatus})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 135)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.Size = New System.Drawing.Size(784, 185)
        Me.Grid.TabIndex = 414
        '
        'ColUsuario
        '
        Me.ColUsuario.Frozen = True
        Me.ColUsuario.HeaderText = "Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.Width = 70
        '
        'ColFecha
        '
        Me.ColFecha.Frozen = True
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 70
        '
        'ColComentario
        '
        Me.ColComentario.HeaderText = "Comentarios"
        Me.ColComentario.Name = "ColComentario"
        Me.ColComentario.Width = 480
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 70
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Lectura"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 70
        '
        'cmdRegresar
        '
        Me.cmdRegresar.BackColor = System.Drawing.Color.White
        Me.cmdRegresar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRegresar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRegresar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRegresar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegresar.Image = CType(resources.GetObject("cmdRegresar.Image"), System.Drawing.Image)
        Me.cmdRegresar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRegresar.Location = New System.Drawing.Point(676, 343)
        Me.cmdRegresar.Name = "cmdRegresar"
        Me.cmdRegresar.Size = New System.Drawing.Size(98, 45)
        Me.cmdRegresar.TabIndex = 415
        Me.cmdRegresar.Text = "Regresar"
        Me.cmdRegresar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRegresar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRegresar.UseVisualStyleBackColor = False
        '
        'FrmComentariosActividadCRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.cmdRegresar)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.FrameDetalles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtNuevoComentario)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdRefrescar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmComentariosActividadCRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comentarios Sobre Actividad de Control CRM"
        Me.FrameDetalles.ResumeLayout(False)
        Me.FrameDetalles.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FrameDetalles As System.Windows.Forms.GroupBox
    Friend WithEvents TxtIdUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFum As System.Windows.Forms.TextBox
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTarea As System.Windows.Forms.TextBox
    Friend WithEvents CmbEstatusTarea As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdActividad As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNuevoComentario As System.Windows.Forms.TextBox
    Private WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtFolioCaso As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCliente As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAsuntoCaso As System.Windows.Forms.TextBox
    Friend WithEvents txtFechaCaso As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoCaso As System.Windows.Forms.Label
    Friend WithEvents lblEstatusCaso As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComentario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents cmdRegresar As System.Windows.Forms.Button
End Class
