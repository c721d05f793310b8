<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntregasParcialAutorizacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntregasParcialAutorizacion))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvListadoOptimizaciones = New System.Windows.Forms.DataGridView()
        Me.DgvSolicitudesId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSolicitudesEstatusAutorizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSolicitudesSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSolicitudesFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSolicitudesHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSolicitudesOptimizada = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvSolicitudesConvSalida = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.cbxSoloPendientesAutorizar = New System.Windows.Forms.CheckBox()
        Me.btnAutorizar = New System.Windows.Forms.Button()
        Me.btnRechazar = New System.Windows.Forms.Button()
        Me.btnVerDetalle = New System.Windows.Forms.Button()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.tlpPrincipal.SuspendLayout()
        CType(Me.dgvListadoOptimizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 20
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Controls.Add(Me.dgvListadoOptimizaciones, 0, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label1, 0, 0)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 1, 15)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 1, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 1, 17)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 1, 18)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaInicio, 3, 17)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaFin, 3, 18)
        Me.tlpPrincipal.Controls.Add(Me.cbSucursal, 3, 15)
        Me.tlpPrincipal.Controls.Add(Me.cbxSoloPendientesAutorizar, 8, 15)
        Me.tlpPrincipal.Controls.Add(Me.btnAutorizar, 13, 16)
        Me.tlpPrincipal.Controls.Add(Me.btnRechazar, 13, 18)
        Me.tlpPrincipal.Controls.Add(Me.btnVerDetalle, 13, 14)
        Me.tlpPrincipal.Controls.Add(Me.btnRefrescar, 9, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnSalir, 17, 16)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 20
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(1007, 551)
        Me.tlpPrincipal.TabIndex = 2
        '
        'dgvListadoOptimizaciones
        '
        Me.dgvListadoOptimizaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListadoOptimizaciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSolicitudesId, Me.DgvSolicitudesEstatusAutorizacion, Me.DgvSolicitudesSucursal, Me.DgvSolicitudesFecha, Me.DgvSolicitudesHora, Me.DgvSolicitudesOptimizada, Me.DgvSolicitudesConvSalida})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvListadoOptimizaciones, 20)
        Me.dgvListadoOptimizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvListadoOptimizaciones.Location = New System.Drawing.Point(3, 57)
        Me.dgvListadoOptimizaciones.Name = "dgvListadoOptimizaciones"
        Me.dgvListadoOptimizaciones.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvListadoOptimizaciones, 12)
        Me.dgvListadoOptimizaciones.RowTemplate.Height = 28
        Me.dgvListadoOptimizaciones.Size = New System.Drawing.Size(1001, 318)
        Me.dgvListadoOptimizaciones.TabIndex = 2
        '
        'DgvSolicitudesId
        '
        Me.DgvSolicitudesId.HeaderText = "Id"
        Me.DgvSolicitudesId.MinimumWidth = 8
        Me.DgvSolicitudesId.Name = "DgvSolicitudesId"
        Me.DgvSolicitudesId.ReadOnly = True
        Me.DgvSolicitudesId.Width = 150
        '
        'DgvSolicitudesEstatusAutorizacion
        '
        Me.DgvSolicitudesEstatusAutorizacion.HeaderText = "Autorizacion"
        Me.DgvSolicitudesEstatusAutorizacion.MinimumWidth = 8
        Me.DgvSolicitudesEstatusAutorizacion.Name = "DgvSolicitudesEstatusAutorizacion"
        Me.DgvSolicitudesEstatusAutorizacion.ReadOnly = True
        Me.DgvSolicitudesEstatusAutorizacion.Width = 150
        '
        'DgvSolicitudesSucursal
        '
        Me.DgvSolicitudesSucursal.HeaderText = "Sucursal"
        Me.DgvSolicitudesSucursal.MinimumWidth = 8
        Me.DgvSolicitudesSucursal.Name = "DgvSolicitudesSucursal"
        Me.DgvSolicitudesSucursal.ReadOnly = True
        Me.DgvSolicitudesSucursal.Width = 150
        '
        'DgvSolicitudesFecha
        '
        Me.DgvSolicitudesFecha.HeaderText = "Fecha salida"
        Me.DgvSolicitudesFecha.MinimumWidth = 8
        Me.DgvSolicitudesFecha.Name = "DgvSolicitudesFecha"
        Me.DgvSolicitudesFecha.ReadOnly = True
        Me.DgvSolicitudesFecha.Width = 150
        '
        'DgvSolicitudesHora
        '
        Me.DgvSolicitudesHora.HeaderText = "Hora salida"
        Me.DgvSolicitudesHora.MinimumWidth = 8
        Me.DgvSolicitudesHora.Name = "DgvSolicitudesHora"
        Me.DgvSolicitudesHora.ReadOnly = True
        Me.DgvSolicitudesHora.Width = 150
        '
        'DgvSolicitudesOptimizada
        '
        Me.DgvSolicitudesOptimizada.HeaderText = "Optimizada"
        Me.DgvSolicitudesOptimizada.MinimumWidth = 8
        Me.DgvSolicitudesOptimizada.Name = "DgvSolicitudesOptimizada"
        Me.DgvSolicitudesOptimizada.ReadOnly = True
        Me.DgvSolicitudesOptimizada.Width = 150
        '
        'DgvSolicitudesConvSalida
        '
        Me.DgvSolicitudesConvSalida.HeaderText = "Aceptada"
        Me.DgvSolicitudesConvSalida.MinimumWidth = 8
        Me.DgvSolicitudesConvSalida.Name = "DgvSolicitudesConvSalida"
        Me.DgvSolicitudesConvSalida.ReadOnly = True
        Me.DgvSolicitudesConvSalida.Width = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 10)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.tlpPrincipal.SetRowSpan(Me.Label1, 2)
        Me.Label1.Size = New System.Drawing.Size(494, 54)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Listado de optimizaciones"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(53, 405)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sucursal:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 4)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(53, 432)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 27)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Búsqueda por fechas:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(53, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 27)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Inicio:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(53, 486)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 27)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Fin:"
        '
        'dtFechaInicio
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaInicio, 4)
        Me.dtFechaInicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaInicio.Location = New System.Drawing.Point(153, 462)
        Me.dtFechaInicio.Name = "dtFechaInicio"
        Me.dtFechaInicio.Size = New System.Drawing.Size(194, 26)
        Me.dtFechaInicio.TabIndex = 8
        '
        'dtFechaFin
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaFin, 4)
        Me.dtFechaFin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaFin.Location = New System.Drawing.Point(153, 489)
        Me.dtFechaFin.Name = "dtFechaFin"
        Me.dtFechaFin.Size = New System.Drawing.Size(194, 26)
        Me.dtFechaFin.TabIndex = 9
        '
        'cbSucursal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbSucursal, 4)
        Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(153, 408)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(194, 28)
        Me.cbSucursal.TabIndex = 10
        '
        'cbxSoloPendientesAutorizar
        '
        Me.cbxSoloPendientesAutorizar.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxSoloPendientesAutorizar, 5)
        Me.cbxSoloPendientesAutorizar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxSoloPendientesAutorizar.Location = New System.Drawing.Point(403, 408)
        Me.cbxSoloPendientesAutorizar.Name = "cbxSoloPendientesAutorizar"
        Me.tlpPrincipal.SetRowSpan(Me.cbxSoloPendientesAutorizar, 2)
        Me.cbxSoloPendientesAutorizar.Size = New System.Drawing.Size(244, 48)
        Me.cbxSoloPendientesAutorizar.TabIndex = 11
        Me.cbxSoloPendientesAutorizar.Text = "Solo pendientes de autorizar"
        Me.cbxSoloPendientesAutorizar.UseVisualStyleBackColor = True
        '
        'btnAutorizar
        '
        Me.btnAutorizar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnAutorizar, 3)
        Me.btnAutorizar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAutorizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutorizar.Image = CType(resources.GetObject("btnAutorizar.Image"), System.Drawing.Image)
        Me.btnAutorizar.Location = New System.Drawing.Point(653, 435)
        Me.btnAutorizar.Name = "btnAutorizar"
        Me.tlpPrincipal.SetRowSpan(Me.btnAutorizar, 2)
        Me.btnAutorizar.Size = New System.Drawing.Size(144, 48)
        Me.btnAutorizar.TabIndex = 13
        Me.btnAutorizar.Text = "&Autorizar"
        Me.btnAutorizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAutorizar.UseVisualStyleBackColor = False
        '
        'btnRechazar
        '
        Me.btnRechazar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnRechazar, 3)
        Me.btnRechazar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRechazar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRechazar.Image = CType(resources.GetObject("btnRechazar.Image"), System.Drawing.Image)
        Me.btnRechazar.Location = New System.Drawing.Point(653, 489)
        Me.btnRechazar.Name = "btnRechazar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRechazar, 2)
        Me.btnRechazar.Size = New System.Drawing.Size(144, 59)
        Me.btnRechazar.TabIndex = 14
        Me.btnRechazar.Text = "&Rechazar"
        Me.btnRechazar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRechazar.UseVisualStyleBackColor = False
        '
        'btnVerDetalle
        '
        Me.btnVerDetalle.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnVerDetalle, 3)
        Me.btnVerDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVerDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerDetalle.Image = CType(resources.GetObject("btnVerDetalle.Image"), System.Drawing.Image)
        Me.btnVerDetalle.Location = New System.Drawing.Point(653, 381)
        Me.btnVerDetalle.Name = "btnVerDetalle"
        Me.tlpPrincipal.SetRowSpan(Me.btnVerDetalle, 2)
        Me.btnVerDetalle.Size = New System.Drawing.Size(144, 48)
        Me.btnVerDetalle.TabIndex = 15
        Me.btnVerDetalle.Text = "&Detalle"
        Me.btnVerDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVerDetalle.UseVisualStyleBackColor = False
        '
        'btnRefrescar
        '
        Me.btnRefrescar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnRefrescar, 3)
        Me.btnRefrescar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.Location = New System.Drawing.Point(453, 462)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Size = New System.Drawing.Size(144, 48)
        Me.btnRefrescar.TabIndex = 16
        Me.btnRefrescar.Text = "&Refrescar"
        Me.btnRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefrescar.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpPrincipal.SetColumnSpan(Me.btnSalir, 2)
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(853, 435)
        Me.btnSalir.Name = "btnSalir"
        Me.tlpPrincipal.SetRowSpan(Me.btnSalir, 2)
        Me.btnSalir.Size = New System.Drawing.Size(94, 48)
        Me.btnSalir.TabIndex = 17
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'frmEntregasParcialAutorizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 551)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEntregasParcialAutorizacion"
        Me.Text = "frmEntregasParcialAutorizacion"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        CType(Me.dgvListadoOptimizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents dgvListadoOptimizaciones As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents dtFechaInicio As DateTimePicker
    Friend WithEvents dtFechaFin As DateTimePicker
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents cbxSoloPendientesAutorizar As CheckBox
    Friend WithEvents DgvSolicitudesId As DataGridViewTextBoxColumn
    Friend WithEvents DgvSolicitudesEstatusAutorizacion As DataGridViewTextBoxColumn
    Friend WithEvents DgvSolicitudesSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvSolicitudesFecha As DataGridViewTextBoxColumn
    Friend WithEvents DgvSolicitudesHora As DataGridViewTextBoxColumn
    Friend WithEvents DgvSolicitudesOptimizada As DataGridViewCheckBoxColumn
    Friend WithEvents DgvSolicitudesConvSalida As DataGridViewCheckBoxColumn
    Friend WithEvents btnAutorizar As Button
    Friend WithEvents btnRechazar As Button
    Friend WithEvents btnVerDetalle As Button
    Friend WithEvents btnRefrescar As Button
    Friend WithEvents btnSalir As Button
End Class
