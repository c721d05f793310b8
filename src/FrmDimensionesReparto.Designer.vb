<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDimensionesReparto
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
    Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmDimensionesReparto))
    Me.tlpDimensiones = New System.Windows.Forms.TableLayoutPanel()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblSucursal = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.dgvGridSkills = New System.Windows.Forms.DataGridView()
    Me.DgvSkillsRen = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSkillsNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvSkillsActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.cbMedida = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtValor = New System.Windows.Forms.TextBox()
    Me.btnGuardar = New System.Windows.Forms.Button()
    Me.btnSalir = New System.Windows.Forms.Button()
    Me.btnActivar = New System.Windows.Forms.Button()
    Me.btnDesactivar = New System.Windows.Forms.Button()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.txtRendimiento = New System.Windows.Forms.TextBox()
    Me.cbSucursal = New System.Windows.Forms.ComboBox()
    Me.cbxEsVehiculoReparto = New System.Windows.Forms.CheckBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.dgvHorarios = New System.Windows.Forms.DataGridView()
    Me.DgvHorariosInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DgvHorariosFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txtHoraInicio = New System.Windows.Forms.TextBox()
    Me.txtHoraFin = New System.Windows.Forms.TextBox()
    Me.btnAnadeHorario = New System.Windows.Forms.Button()
    Me.btnEliminaHorario = New System.Windows.Forms.Button()
    Me.tlpDimensiones.SuspendLayout()
    CType(Me.dgvGridSkills, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgvHorarios, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'tlpDimensiones
    '
    Me.tlpDimensiones.ColumnCount = 20
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.Controls.Add(Me.Label1, 1, 0)
    Me.tlpDimensiones.Controls.Add(Me.lblSucursal, 8, 1)
    Me.tlpDimensiones.Controls.Add(Me.Label3, 1, 3)
    Me.tlpDimensiones.Controls.Add(Me.dgvGridSkills, 1, 4)
    Me.tlpDimensiones.Controls.Add(Me.Label4, 1, 15)
    Me.tlpDimensiones.Controls.Add(Me.Label5, 1, 16)
    Me.tlpDimensiones.Controls.Add(Me.cbMedida, 3, 16)
    Me.tlpDimensiones.Controls.Add(Me.Label6, 10, 16)
    Me.tlpDimensiones.Controls.Add(Me.txtValor, 12, 16)
    Me.tlpDimensiones.Controls.Add(Me.btnGuardar, 16, 18)
    Me.tlpDimensiones.Controls.Add(Me.btnSalir, 1, 18)
    Me.tlpDimensiones.Controls.Add(Me.btnActivar, 16, 5)
    Me.tlpDimensiones.Controls.Add(Me.btnDesactivar, 16, 7)
    Me.tlpDimensiones.Controls.Add(Me.Label7, 14, 1)
    Me.tlpDimensiones.Controls.Add(Me.txtRendimiento, 16, 1)
    Me.tlpDimensiones.Controls.Add(Me.cbSucursal, 10, 1)
    Me.tlpDimensiones.Controls.Add(Me.cbxEsVehiculoReparto, 1, 1)
    Me.tlpDimensiones.Controls.Add(Me.Label2, 1, 9)
    Me.tlpDimensiones.Controls.Add(Me.dgvHorarios, 1, 10)
    Me.tlpDimensiones.Controls.Add(Me.Label8, 7, 10)
    Me.tlpDimensiones.Controls.Add(Me.Label9, 7, 12)
    Me.tlpDimensiones.Controls.Add(Me.txtHoraInicio, 7, 11)
    Me.tlpDimensiones.Controls.Add(Me.txtHoraFin, 7, 13)
    Me.tlpDimensiones.Controls.Add(Me.btnAnadeHorario, 10, 10)
    Me.tlpDimensiones.Controls.Add(Me.btnEliminaHorario, 10, 12)
    Me.tlpDimensiones.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tlpDimensiones.Location = New System.Drawing.Point(0, 0)
    Me.tlpDimensiones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.tlpDimensiones.Name = "tlpDimensiones"
    Me.tlpDimensiones.RowCount = 20
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5!))
    Me.tlpDimensiones.Size = New System.Drawing.Size(1494, 709)
    Me.tlpDimensiones.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label1, 5)
    Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label1.Location = New System.Drawing.Point(78, 0)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(362, 35)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Modificando vehículo:"
    '
    'lblSucursal
    '
    Me.lblSucursal.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.lblSucursal, 2)
    Me.lblSucursal.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblSucursal.Location = New System.Drawing.Point(596, 35)
    Me.lblSucursal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblSucursal.Name = "lblSucursal"
    Me.lblSucursal.Size = New System.Drawing.Size(140, 35)
    Me.lblSucursal.TabIndex = 1
    Me.lblSucursal.Text = "Sucursal:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label3, 10)
    Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label3.Location = New System.Drawing.Point(78, 105)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(732, 35)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "Lista de habilidades:"
    '
    'dgvGridSkills
    '
    Me.dgvGridSkills.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.dgvGridSkills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvGridSkills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSkillsRen, Me.DgvSkillsNombre, Me.DgvSkillsActivo})
    Me.tlpDimensiones.SetColumnSpan(Me.dgvGridSkills, 15)
    Me.dgvGridSkills.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvGridSkills.Location = New System.Drawing.Point(78, 145)
    Me.dgvGridSkills.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.dgvGridSkills.Name = "dgvGridSkills"
    Me.dgvGridSkills.RowHeadersVisible = False
    Me.dgvGridSkills.RowHeadersWidth = 62
    Me.tlpDimensiones.SetRowSpan(Me.dgvGridSkills, 5)
    Me.dgvGridSkills.Size = New System.Drawing.Size(1102, 165)
    Me.dgvGridSkills.TabIndex = 3
    '
    'DgvSkillsRen
    '
    Me.DgvSkillsRen.HeaderText = "Ren"
    Me.DgvSkillsRen.MinimumWidth = 8
    Me.DgvSkillsRen.Name = "DgvSkillsRen"
    Me.DgvSkillsRen.ReadOnly = True
    Me.DgvSkillsRen.Visible = False
    '
    'DgvSkillsNombre
    '
    Me.DgvSkillsNombre.HeaderText = "Nombre"
    Me.DgvSkillsNombre.MinimumWidth = 8
    Me.DgvSkillsNombre.Name = "DgvSkillsNombre"
    Me.DgvSkillsNombre.ReadOnly = True
    '
    'DgvSkillsActivo
    '
    Me.DgvSkillsActivo.HeaderText = "Activo"
    Me.DgvSkillsActivo.MinimumWidth = 8
    Me.DgvSkillsActivo.Name = "DgvSkillsActivo"
    Me.DgvSkillsActivo.ReadOnly = True
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label4, 5)
    Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label4.Location = New System.Drawing.Point(78, 525)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(362, 35)
    Me.Label4.TabIndex = 4
    Me.Label4.Text = "Configuración de medidas"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label5, 2)
    Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label5.Location = New System.Drawing.Point(78, 560)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(140, 35)
    Me.Label5.TabIndex = 5
    Me.Label5.Text = "Medida:"
    '
    'cbMedida
    '
    Me.tlpDimensiones.SetColumnSpan(Me.cbMedida, 4)
    Me.cbMedida.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbMedida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbMedida.FormattingEnabled = True
    Me.cbMedida.Location = New System.Drawing.Point(226, 565)
    Me.cbMedida.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.cbMedida.Name = "cbMedida"
    Me.cbMedida.Size = New System.Drawing.Size(288, 28)
    Me.cbMedida.TabIndex = 6
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label6, 2)
    Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label6.Location = New System.Drawing.Point(744, 560)
    Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(140, 35)
    Me.Label6.TabIndex = 7
    Me.Label6.Text = "Valor:"
    '
    'txtValor
    '
    Me.tlpDimensiones.SetColumnSpan(Me.txtValor, 4)
    Me.txtValor.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtValor.Location = New System.Drawing.Point(892, 565)
    Me.txtValor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.txtValor.Name = "txtValor"
    Me.txtValor.Size = New System.Drawing.Size(288, 26)
    Me.txtValor.TabIndex = 8
    '
    'btnGuardar
    '
    Me.btnGuardar.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnGuardar, 3)
    Me.btnGuardar.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
    Me.btnGuardar.Location = New System.Drawing.Point(1188, 635)
    Me.btnGuardar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnGuardar.Name = "btnGuardar"
    Me.tlpDimensiones.SetRowSpan(Me.btnGuardar, 2)
    Me.btnGuardar.Size = New System.Drawing.Size(214, 69)
    Me.btnGuardar.TabIndex = 9
    Me.btnGuardar.Text = "&Guardar"
    Me.btnGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnGuardar.UseVisualStyleBackColor = False
    '
    'btnSalir
    '
    Me.btnSalir.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnSalir, 3)
    Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
    Me.btnSalir.Location = New System.Drawing.Point(78, 635)
    Me.btnSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnSalir.Name = "btnSalir"
    Me.tlpDimensiones.SetRowSpan(Me.btnSalir, 2)
    Me.btnSalir.Size = New System.Drawing.Size(214, 69)
    Me.btnSalir.TabIndex = 10
    Me.btnSalir.Text = "&Salir"
    Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.btnSalir.UseVisualStyleBackColor = False
    '
    'btnActivar
    '
    Me.btnActivar.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnActivar, 3)
    Me.btnActivar.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnActivar.Image = CType(resources.GetObject("btnActivar.Image"), System.Drawing.Image)
    Me.btnActivar.Location = New System.Drawing.Point(1188, 180)
    Me.btnActivar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnActivar.Name = "btnActivar"
    Me.tlpDimensiones.SetRowSpan(Me.btnActivar, 2)
    Me.btnActivar.Size = New System.Drawing.Size(214, 60)
    Me.btnActivar.TabIndex = 11
    Me.btnActivar.Text = "&Activar"
    Me.btnActivar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnActivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnActivar.UseVisualStyleBackColor = False
    '
    'btnDesactivar
    '
    Me.btnDesactivar.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnDesactivar, 3)
    Me.btnDesactivar.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnDesactivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnDesactivar.Image = CType(resources.GetObject("btnDesactivar.Image"), System.Drawing.Image)
    Me.btnDesactivar.Location = New System.Drawing.Point(1188, 250)
    Me.btnDesactivar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnDesactivar.Name = "btnDesactivar"
    Me.tlpDimensiones.SetRowSpan(Me.btnDesactivar, 2)
    Me.btnDesactivar.Size = New System.Drawing.Size(214, 60)
    Me.btnDesactivar.TabIndex = 12
    Me.btnDesactivar.Text = "&Desactivar"
    Me.btnDesactivar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnDesactivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnDesactivar.UseVisualStyleBackColor = False
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label7, 2)
    Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label7.Location = New System.Drawing.Point(1040, 35)
    Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(140, 35)
    Me.Label7.TabIndex = 13
    Me.Label7.Text = "Rendimiento:"
    '
    'txtRendimiento
    '
    Me.tlpDimensiones.SetColumnSpan(Me.txtRendimiento, 3)
    Me.txtRendimiento.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtRendimiento.Location = New System.Drawing.Point(1188, 40)
    Me.txtRendimiento.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.txtRendimiento.Name = "txtRendimiento"
    Me.txtRendimiento.Size = New System.Drawing.Size(214, 26)
    Me.txtRendimiento.TabIndex = 14
    '
    'cbSucursal
    '
    Me.tlpDimensiones.SetColumnSpan(Me.cbSucursal, 3)
    Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbSucursal.FormattingEnabled = True
    Me.cbSucursal.Location = New System.Drawing.Point(744, 40)
    Me.cbSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.cbSucursal.Name = "cbSucursal"
    Me.cbSucursal.Size = New System.Drawing.Size(214, 28)
    Me.cbSucursal.TabIndex = 15
    '
    'cbxEsVehiculoReparto
    '
    Me.cbxEsVehiculoReparto.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.cbxEsVehiculoReparto, 6)
    Me.cbxEsVehiculoReparto.Dock = System.Windows.Forms.DockStyle.Fill
    Me.cbxEsVehiculoReparto.Location = New System.Drawing.Point(77, 38)
    Me.cbxEsVehiculoReparto.Name = "cbxEsVehiculoReparto"
    Me.cbxEsVehiculoReparto.Size = New System.Drawing.Size(438, 29)
    Me.cbxEsVehiculoReparto.TabIndex = 16
    Me.cbxEsVehiculoReparto.Text = "Es vehículo de reparto"
    Me.cbxEsVehiculoReparto.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label2, 10)
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label2.Location = New System.Drawing.Point(77, 315)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(734, 35)
    Me.Label2.TabIndex = 17
    Me.Label2.Text = "Horarios de trabajo:"
    '
    'dgvHorarios
    '
    Me.dgvHorarios.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.dgvHorarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvHorarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvHorariosInicio, Me.DgvHorariosFin})
    Me.tlpDimensiones.SetColumnSpan(Me.dgvHorarios, 6)
    Me.dgvHorarios.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvHorarios.Location = New System.Drawing.Point(77, 353)
    Me.dgvHorarios.Name = "dgvHorarios"
    Me.dgvHorarios.RowHeadersVisible = False
    Me.dgvHorarios.RowHeadersWidth = 62
    Me.tlpDimensiones.SetRowSpan(Me.dgvHorarios, 5)
    Me.dgvHorarios.RowTemplate.Height = 28
    Me.dgvHorarios.Size = New System.Drawing.Size(438, 169)
    Me.dgvHorarios.TabIndex = 18
    '
    'DgvHorariosInicio
    '
    Me.DgvHorariosInicio.HeaderText = "Inicio"
    Me.DgvHorariosInicio.MinimumWidth = 8
    Me.DgvHorariosInicio.Name = "DgvHorariosInicio"
    Me.DgvHorariosInicio.ReadOnly = True
    '
    'DgvHorariosFin
    '
    Me.DgvHorariosFin.HeaderText = "Fin"
    Me.DgvHorariosFin.MinimumWidth = 8
    Me.DgvHorariosFin.Name = "DgvHorariosFin"
    Me.DgvHorariosFin.ReadOnly = True
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label8, 2)
    Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label8.Location = New System.Drawing.Point(521, 350)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(142, 35)
    Me.Label8.TabIndex = 19
    Me.Label8.Text = "Hora inicio:"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.tlpDimensiones.SetColumnSpan(Me.Label9, 2)
    Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label9.Location = New System.Drawing.Point(521, 420)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(142, 35)
    Me.Label9.TabIndex = 20
    Me.Label9.Text = "Hora fin:"
    '
    'txtHoraInicio
    '
    Me.tlpDimensiones.SetColumnSpan(Me.txtHoraInicio, 2)
    Me.txtHoraInicio.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtHoraInicio.Location = New System.Drawing.Point(521, 388)
    Me.txtHoraInicio.Name = "txtHoraInicio"
    Me.txtHoraInicio.Size = New System.Drawing.Size(142, 26)
    Me.txtHoraInicio.TabIndex = 21
    '
    'txtHoraFin
    '
    Me.tlpDimensiones.SetColumnSpan(Me.txtHoraFin, 2)
    Me.txtHoraFin.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtHoraFin.Location = New System.Drawing.Point(521, 458)
    Me.txtHoraFin.Name = "txtHoraFin"
    Me.txtHoraFin.Size = New System.Drawing.Size(142, 26)
    Me.txtHoraFin.TabIndex = 22
    '
    'btnAnadeHorario
    '
    Me.btnAnadeHorario.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnAnadeHorario, 2)
    Me.btnAnadeHorario.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnAnadeHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnAnadeHorario.Image = CType(resources.GetObject("btnAnadeHorario.Image"), System.Drawing.Image)
    Me.btnAnadeHorario.Location = New System.Drawing.Point(743, 353)
    Me.btnAnadeHorario.Name = "btnAnadeHorario"
    Me.tlpDimensiones.SetRowSpan(Me.btnAnadeHorario, 2)
    Me.btnAnadeHorario.Size = New System.Drawing.Size(142, 64)
    Me.btnAnadeHorario.TabIndex = 23
    Me.btnAnadeHorario.Text = "&Añadir horario"
    Me.btnAnadeHorario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnAnadeHorario.UseVisualStyleBackColor = False
    '
    'btnEliminaHorario
    '
    Me.btnEliminaHorario.BackColor = System.Drawing.Color.White
    Me.tlpDimensiones.SetColumnSpan(Me.btnEliminaHorario, 2)
    Me.btnEliminaHorario.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnEliminaHorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnEliminaHorario.Image = CType(resources.GetObject("btnEliminaHorario.Image"), System.Drawing.Image)
    Me.btnEliminaHorario.Location = New System.Drawing.Point(743, 423)
    Me.btnEliminaHorario.Name = "btnEliminaHorario"
    Me.tlpDimensiones.SetRowSpan(Me.btnEliminaHorario, 2)
    Me.btnEliminaHorario.Size = New System.Drawing.Size(142, 64)
    Me.btnEliminaHorario.TabIndex = 24
    Me.btnEliminaHorario.Text = "&Eliminar horario"
    Me.btnEliminaHorario.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnEliminaHorario.UseVisualStyleBackColor = False
    '
    'FrmDimensionesReparto
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1494, 709)
    Me.Controls.Add(Me.tlpDimensiones)
    Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.Name = "FrmDimensionesReparto"
    Me.Text = "Configuración de vehículos para reparto"
    Me.tlpDimensiones.ResumeLayout(False)
    Me.tlpDimensiones.PerformLayout()
    CType(Me.dgvGridSkills, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dgvHorarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

End Sub

    Friend WithEvents tlpDimensiones As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents lblSucursal As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents dgvGridSkills As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cbMedida As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtValor As TextBox
    Friend WithEvents btnGuardar As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnActivar As Button
    Friend WithEvents btnDesactivar As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents txtRendimiento As TextBox
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents DgvSkillsRen As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsNombre As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsActivo As DataGridViewCheckBoxColumn
    Friend WithEvents cbxEsVehiculoReparto As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dgvHorarios As DataGridView
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtHoraInicio As TextBox
    Friend WithEvents txtHoraFin As TextBox
    Friend WithEvents btnAnadeHorario As Button
    Friend WithEvents btnEliminaHorario As Button
    Friend WithEvents DgvHorariosInicio As DataGridViewTextBoxColumn
    Friend WithEvents DgvHorariosFin As DataGridViewTextBoxColumn
End Class
