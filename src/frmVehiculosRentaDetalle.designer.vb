<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVehiculosRentaDetalle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVehiculosRentaDetalle))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVehiculo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxVehiculoActivo = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbMedida = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dgvSkills = New System.Windows.Forms.DataGridView()
        Me.DgvSkillId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgvHistorial = New System.Windows.Forms.DataGridView()
        Me.DgvHistId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvHistFechaInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvHistFechaFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvHistOrdenCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDesactivar = New System.Windows.Forms.Button()
        Me.btnActivar = New System.Windows.Forms.Button()
        Me.btnDetalleHistorial = New System.Windows.Forms.Button()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.txtPlacas = New System.Windows.Forms.TextBox()
        Me.txtIdProveedor = New System.Windows.Forms.TextBox()
        Me.btnBuscarProveedor = New System.Windows.Forms.Button()
        Me.txtDescripcionProveedor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIdEmpleado = New System.Windows.Forms.TextBox()
        Me.btnBuscarEmpleado = New System.Windows.Forms.Button()
        Me.txtDescripcionEmpleado = New System.Windows.Forms.TextBox()
        Me.tlpPrincipal.SuspendLayout()
        CType(Me.dgvSkills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvHistorial, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlpPrincipal.Controls.Add(Me.lblVehiculo, 1, 1)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 1, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 1, 3)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 8, 2)
        Me.tlpPrincipal.Controls.Add(Me.cbxVehiculoActivo, 15, 0)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 1, 5)
        Me.tlpPrincipal.Controls.Add(Me.Label6, 1, 6)
        Me.tlpPrincipal.Controls.Add(Me.cbMedida, 3, 6)
        Me.tlpPrincipal.Controls.Add(Me.Label7, 8, 6)
        Me.tlpPrincipal.Controls.Add(Me.txtValor, 10, 6)
        Me.tlpPrincipal.Controls.Add(Me.Label8, 1, 8)
        Me.tlpPrincipal.Controls.Add(Me.dgvSkills, 1, 9)
        Me.tlpPrincipal.Controls.Add(Me.Label9, 10, 8)
        Me.tlpPrincipal.Controls.Add(Me.dgvHistorial, 10, 9)
        Me.tlpPrincipal.Controls.Add(Me.btnDesactivar, 7, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnActivar, 5, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnDetalleHistorial, 17, 17)
        Me.tlpPrincipal.Controls.Add(Me.cbSucursal, 3, 2)
        Me.tlpPrincipal.Controls.Add(Me.txtPlacas, 3, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtIdProveedor, 10, 2)
        Me.tlpPrincipal.Controls.Add(Me.btnBuscarProveedor, 12, 2)
        Me.tlpPrincipal.Controls.Add(Me.txtDescripcionProveedor, 13, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label1, 8, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtIdEmpleado, 10, 3)
        Me.tlpPrincipal.Controls.Add(Me.btnBuscarEmpleado, 12, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtDescripcionEmpleado, 13, 3)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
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
        Me.tlpPrincipal.Size = New System.Drawing.Size(800, 450)
        Me.tlpPrincipal.TabIndex = 2
        '
        'lblVehiculo
        '
        Me.lblVehiculo.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblVehiculo, 5)
        Me.lblVehiculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVehiculo.Location = New System.Drawing.Point(43, 22)
        Me.lblVehiculo.Name = "lblVehiculo"
        Me.lblVehiculo.Size = New System.Drawing.Size(194, 22)
        Me.lblVehiculo.TabIndex = 4
        Me.lblVehiculo.Text = "Vehículo {0}"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(43, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 22)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Sucursal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(43, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 22)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Placas"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(323, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 22)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Proveedor"
        '
        'cbxVehiculoActivo
        '
        Me.cbxVehiculoActivo.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxVehiculoActivo, 4)
        Me.cbxVehiculoActivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxVehiculoActivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxVehiculoActivo.Location = New System.Drawing.Point(603, 3)
        Me.cbxVehiculoActivo.Name = "cbxVehiculoActivo"
        Me.tlpPrincipal.SetRowSpan(Me.cbxVehiculoActivo, 2)
        Me.cbxVehiculoActivo.Size = New System.Drawing.Size(154, 38)
        Me.cbxVehiculoActivo.TabIndex = 8
        Me.cbxVehiculoActivo.Text = "&Vehículo activo"
        Me.cbxVehiculoActivo.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 6)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(43, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(234, 22)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Información de capacidades del vehículo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label6, 2)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(43, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 22)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Medida"
        '
        'cbMedida
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbMedida, 4)
        Me.cbMedida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbMedida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMedida.FormattingEnabled = True
        Me.cbMedida.Location = New System.Drawing.Point(123, 135)
        Me.cbMedida.Name = "cbMedida"
        Me.cbMedida.Size = New System.Drawing.Size(154, 21)
        Me.cbMedida.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(323, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 22)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Valor"
        '
        'txtValor
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtValor, 4)
        Me.txtValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtValor.Location = New System.Drawing.Point(403, 135)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(154, 20)
        Me.txtValor.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label8, 4)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(43, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(154, 22)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Información de habilidades:"
        '
        'dgvSkills
        '
        Me.dgvSkills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSkills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSkillId, Me.DgvSkillDescripcion, Me.DgvSkillActivo})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvSkills, 8)
        Me.dgvSkills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSkills.Location = New System.Drawing.Point(43, 201)
        Me.dgvSkills.Name = "dgvSkills"
        Me.dgvSkills.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvSkills, 8)
        Me.dgvSkills.Size = New System.Drawing.Size(314, 170)
        Me.dgvSkills.TabIndex = 15
        '
        'DgvSkillId
        '
        Me.DgvSkillId.HeaderText = "Id"
        Me.DgvSkillId.MinimumWidth = 8
        Me.DgvSkillId.Name = "DgvSkillId"
        Me.DgvSkillId.ReadOnly = True
        Me.DgvSkillId.Visible = False
        Me.DgvSkillId.Width = 150
        '
        'DgvSkillDescripcion
        '
        Me.DgvSkillDescripcion.HeaderText = "Nombre"
        Me.DgvSkillDescripcion.MinimumWidth = 8
        Me.DgvSkillDescripcion.Name = "DgvSkillDescripcion"
        Me.DgvSkillDescripcion.ReadOnly = True
        Me.DgvSkillDescripcion.Width = 150
        '
        'DgvSkillActivo
        '
        Me.DgvSkillActivo.HeaderText = "Activo"
        Me.DgvSkillActivo.MinimumWidth = 8
        Me.DgvSkillActivo.Name = "DgvSkillActivo"
        Me.DgvSkillActivo.ReadOnly = True
        Me.DgvSkillActivo.Width = 150
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label9, 4)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(403, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 22)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Historial de uso:"
        '
        'dgvHistorial
        '
        Me.dgvHistorial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHistorial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvHistId, Me.DgvHistFechaInicio, Me.DgvHistFechaFin, Me.DgvHistOrdenCompra})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvHistorial, 9)
        Me.dgvHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHistorial.Location = New System.Drawing.Point(403, 201)
        Me.dgvHistorial.Name = "dgvHistorial"
        Me.dgvHistorial.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvHistorial, 8)
        Me.dgvHistorial.Size = New System.Drawing.Size(354, 170)
        Me.dgvHistorial.TabIndex = 17
        '
        'DgvHistId
        '
        Me.DgvHistId.HeaderText = "Id"
        Me.DgvHistId.MinimumWidth = 8
        Me.DgvHistId.Name = "DgvHistId"
        Me.DgvHistId.ReadOnly = True
        Me.DgvHistId.Visible = False
        Me.DgvHistId.Width = 150
        '
        'DgvHistFechaInicio
        '
        Me.DgvHistFechaInicio.HeaderText = "F. Ini"
        Me.DgvHistFechaInicio.MinimumWidth = 8
        Me.DgvHistFechaInicio.Name = "DgvHistFechaInicio"
        Me.DgvHistFechaInicio.ReadOnly = True
        Me.DgvHistFechaInicio.Width = 150
        '
        'DgvHistFechaFin
        '
        Me.DgvHistFechaFin.HeaderText = "F. Fin"
        Me.DgvHistFechaFin.MinimumWidth = 8
        Me.DgvHistFechaFin.Name = "DgvHistFechaFin"
        Me.DgvHistFechaFin.ReadOnly = True
        Me.DgvHistFechaFin.Width = 150
        '
        'DgvHistOrdenCompra
        '
        Me.DgvHistOrdenCompra.HeaderText = "O.C"
        Me.DgvHistOrdenCompra.MinimumWidth = 8
        Me.DgvHistOrdenCompra.Name = "DgvHistOrdenCompra"
        Me.DgvHistOrdenCompra.ReadOnly = True
        Me.DgvHistOrdenCompra.Width = 150
        '
        'btnDesactivar
        '
        Me.btnDesactivar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnDesactivar, 2)
        Me.btnDesactivar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDesactivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesactivar.Image = CType(resources.GetObject("btnDesactivar.Image"), System.Drawing.Image)
        Me.btnDesactivar.Location = New System.Drawing.Point(283, 377)
        Me.btnDesactivar.Name = "btnDesactivar"
        Me.tlpPrincipal.SetRowSpan(Me.btnDesactivar, 2)
        Me.btnDesactivar.Size = New System.Drawing.Size(74, 38)
        Me.btnDesactivar.TabIndex = 18
        Me.btnDesactivar.Text = "&Desactivar"
        Me.btnDesactivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDesactivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDesactivar.UseVisualStyleBackColor = False
        '
        'btnActivar
        '
        Me.btnActivar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnActivar, 2)
        Me.btnActivar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivar.Image = CType(resources.GetObject("btnActivar.Image"), System.Drawing.Image)
        Me.btnActivar.Location = New System.Drawing.Point(203, 377)
        Me.btnActivar.Name = "btnActivar"
        Me.tlpPrincipal.SetRowSpan(Me.btnActivar, 2)
        Me.btnActivar.Size = New System.Drawing.Size(74, 38)
        Me.btnActivar.TabIndex = 19
        Me.btnActivar.Text = "&Activar"
        Me.btnActivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnActivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnActivar.UseVisualStyleBackColor = False
        '
        'btnDetalleHistorial
        '
        Me.btnDetalleHistorial.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnDetalleHistorial, 2)
        Me.btnDetalleHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDetalleHistorial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetalleHistorial.Image = CType(resources.GetObject("btnDetalleHistorial.Image"), System.Drawing.Image)
        Me.btnDetalleHistorial.Location = New System.Drawing.Point(683, 377)
        Me.btnDetalleHistorial.Name = "btnDetalleHistorial"
        Me.tlpPrincipal.SetRowSpan(Me.btnDetalleHistorial, 2)
        Me.btnDetalleHistorial.Size = New System.Drawing.Size(74, 38)
        Me.btnDetalleHistorial.TabIndex = 20
        Me.btnDetalleHistorial.Text = "&Detalle"
        Me.btnDetalleHistorial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDetalleHistorial.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDetalleHistorial.UseVisualStyleBackColor = False
        '
        'cbSucursal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbSucursal, 4)
        Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(123, 47)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(154, 21)
        Me.cbSucursal.TabIndex = 21
        '
        'txtPlacas
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtPlacas, 4)
        Me.txtPlacas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPlacas.Location = New System.Drawing.Point(123, 69)
        Me.txtPlacas.Name = "txtPlacas"
        Me.txtPlacas.Size = New System.Drawing.Size(154, 20)
        Me.txtPlacas.TabIndex = 23
        '
        'txtIdProveedor
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtIdProveedor, 2)
        Me.txtIdProveedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIdProveedor.Location = New System.Drawing.Point(403, 47)
        Me.txtIdProveedor.Name = "txtIdProveedor"
        Me.txtIdProveedor.Size = New System.Drawing.Size(74, 20)
        Me.txtIdProveedor.TabIndex = 24
        '
        'btnBuscarProveedor
        '
        Me.btnBuscarProveedor.BackColor = System.Drawing.Color.White
        Me.btnBuscarProveedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarProveedor.Image = CType(resources.GetObject("btnBuscarProveedor.Image"), System.Drawing.Image)
        Me.btnBuscarProveedor.Location = New System.Drawing.Point(483, 47)
        Me.btnBuscarProveedor.Name = "btnBuscarProveedor"
        Me.btnBuscarProveedor.Size = New System.Drawing.Size(34, 16)
        Me.btnBuscarProveedor.TabIndex = 25
        Me.btnBuscarProveedor.UseVisualStyleBackColor = False
        '
        'txtDescripcionProveedor
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtDescripcionProveedor, 6)
        Me.txtDescripcionProveedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcionProveedor.Location = New System.Drawing.Point(523, 47)
        Me.txtDescripcionProveedor.Name = "txtDescripcionProveedor"
        Me.txtDescripcionProveedor.Size = New System.Drawing.Size(234, 20)
        Me.txtDescripcionProveedor.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(323, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 22)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Operador:"
        '
        'txtIdEmpleado
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtIdEmpleado, 2)
        Me.txtIdEmpleado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIdEmpleado.Location = New System.Drawing.Point(403, 69)
        Me.txtIdEmpleado.Name = "txtIdEmpleado"
        Me.txtIdEmpleado.Size = New System.Drawing.Size(74, 20)
        Me.txtIdEmpleado.TabIndex = 28
        '
        'btnBuscarEmpleado
        '
        Me.btnBuscarEmpleado.BackColor = System.Drawing.Color.White
        Me.btnBuscarEmpleado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarEmpleado.Image = CType(resources.GetObject("btnBuscarEmpleado.Image"), System.Drawing.Image)
        Me.btnBuscarEmpleado.Location = New System.Drawing.Point(483, 69)
        Me.btnBuscarEmpleado.Name = "btnBuscarEmpleado"
        Me.btnBuscarEmpleado.Size = New System.Drawing.Size(34, 16)
        Me.btnBuscarEmpleado.TabIndex = 29
        Me.btnBuscarEmpleado.UseVisualStyleBackColor = False
        '
        'txtDescripcionEmpleado
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtDescripcionEmpleado, 6)
        Me.txtDescripcionEmpleado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcionEmpleado.Location = New System.Drawing.Point(523, 69)
        Me.txtDescripcionEmpleado.Name = "txtDescripcionEmpleado"
        Me.txtDescripcionEmpleado.Size = New System.Drawing.Size(234, 20)
        Me.txtDescripcionEmpleado.TabIndex = 30
        '
        'frmVehiculosRentaDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmVehiculosRentaDetalle"
        Me.Text = "frmVehiculosRentaDetalle"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        CType(Me.dgvSkills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvHistorial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents lblVehiculo As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cbMedida As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtValor As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents dgvSkills As DataGridView
    Friend WithEvents Label9 As Label
    Friend WithEvents dgvHistorial As DataGridView
    Friend WithEvents btnDesactivar As Button
    Friend WithEvents btnActivar As Button
    Friend WithEvents btnDetalleHistorial As Button
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents txtPlacas As TextBox
    Friend WithEvents cbxVehiculoActivo As CheckBox
    Friend WithEvents txtIdProveedor As TextBox
    Friend WithEvents btnBuscarProveedor As Button
    Friend WithEvents txtDescripcionProveedor As TextBox
    Friend WithEvents DgvSkillId As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillActivo As DataGridViewCheckBoxColumn
    Friend WithEvents DgvHistId As DataGridViewTextBoxColumn
    Friend WithEvents DgvHistFechaInicio As DataGridViewTextBoxColumn
    Friend WithEvents DgvHistFechaFin As DataGridViewTextBoxColumn
    Friend WithEvents DgvHistOrdenCompra As DataGridViewTextBoxColumn
    Friend WithEvents Label1 As Label
    Friend WithEvents txtIdEmpleado As TextBox
    Friend WithEvents btnBuscarEmpleado As Button
    Friend WithEvents txtDescripcionEmpleado As TextBox
End Class
