<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracionOpciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracionOpciones))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxInactivos = New System.Windows.Forms.CheckBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnActivar = New System.Windows.Forms.Button()
        Me.btnDesactivar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.TabMedidasSkill = New System.Windows.Forms.TabControl()
        Me.TabMedida = New System.Windows.Forms.TabPage()
        Me.dgvMedidas = New System.Windows.Forms.DataGridView()
        Me.DgvMedidasRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMedidasNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMedidasActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvMedidasIncluirSiempre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvMedidasConversion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvMedidasDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMedidasUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMedidasFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabSkill = New System.Windows.Forms.TabPage()
        Me.dgvSkills = New System.Windows.Forms.DataGridView()
        Me.DgvSkillsRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillsNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillsActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvSkillsDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillsUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillsFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPeriodosEntrega = New System.Windows.Forms.TabPage()
        Me.dgvEmpresaSucursalHorario = New System.Windows.Forms.DataGridView()
        Me.DgvESHSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvESHPeriodo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvESHUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvESHFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabMotivosEntregaUrgente = New System.Windows.Forms.TabPage()
        Me.dgvUrgentes = New System.Windows.Forms.DataGridView()
        Me.DgvMotivosId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMotivosDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMotivosActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvMotivosUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvMotivosFum = New System.Windows.Forms.DataGridViewTextBoxColumn()

        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.tlpPrincipal.SuspendLayout()
        Me.TabMedidasSkill.SuspendLayout()
        Me.TabMedida.SuspendLayout()
        CType(Me.dgvMedidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSkill.SuspendLayout()
        CType(Me.dgvSkills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPeriodosEntrega.SuspendLayout()
        CType(Me.dgvEmpresaSucursalHorario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMotivosEntregaUrgente.SuspendLayout()
        CType(Me.dgvUrgentes, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlpPrincipal.Controls.Add(Me.Label1, 1, 15)
        Me.tlpPrincipal.Controls.Add(Me.cbxInactivos, 1, 16)
        Me.tlpPrincipal.Controls.Add(Me.btnNuevo, 9, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnActivar, 13, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnDesactivar, 15, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnEliminar, 17, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnRefrescar, 7, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnSalir, 1, 17)
        Me.tlpPrincipal.Controls.Add(Me.txtNombre, 4, 15)
        Me.tlpPrincipal.Controls.Add(Me.TabMedidasSkill, 1, 0)

        Me.tlpPrincipal.Controls.Add(Me.btnModificar, 11, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnGuardar, 17, 15)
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
        Me.tlpPrincipal.Size = New System.Drawing.Size(1140, 668)
        Me.tlpPrincipal.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(60, 495)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 33)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre:"
        '
        'cbxInactivos
        '
        Me.cbxInactivos.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxInactivos, 5)
        Me.cbxInactivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxInactivos.Location = New System.Drawing.Point(60, 531)
        Me.cbxInactivos.Name = "cbxInactivos"
        Me.cbxInactivos.Size = New System.Drawing.Size(279, 27)
        Me.cbxInactivos.TabIndex = 2
        Me.cbxInactivos.Text = "Mostrar registros inactivos"
        Me.cbxInactivos.UseVisualStyleBackColor = True
        '
        'btnNuevo
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnNuevo, 2)
        Me.btnNuevo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuevo.Location = New System.Drawing.Point(516, 564)
        Me.btnNuevo.Name = "btnNuevo"
        Me.tlpPrincipal.SetRowSpan(Me.btnNuevo, 2)
        Me.btnNuevo.Size = New System.Drawing.Size(108, 60)
        Me.btnNuevo.TabIndex = 3
        Me.btnNuevo.Text = "&Nuevo"
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnActivar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnActivar, 2)
        Me.btnActivar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivar.Image = CType(resources.GetObject("btnActivar.Image"), System.Drawing.Image)
        Me.btnActivar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnActivar.Location = New System.Drawing.Point(744, 564)
        Me.btnActivar.Name = "btnActivar"
        Me.tlpPrincipal.SetRowSpan(Me.btnActivar, 2)
        Me.btnActivar.Size = New System.Drawing.Size(108, 60)
        Me.btnActivar.TabIndex = 4
        Me.btnActivar.Text = "&Activar"
        Me.btnActivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnActivar.UseVisualStyleBackColor = True
        '
        'btnDesactivar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnDesactivar, 2)
        Me.btnDesactivar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDesactivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesactivar.Image = CType(resources.GetObject("btnDesactivar.Image"), System.Drawing.Image)
        Me.btnDesactivar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDesactivar.Location = New System.Drawing.Point(858, 564)
        Me.btnDesactivar.Name = "btnDesactivar"
        Me.tlpPrincipal.SetRowSpan(Me.btnDesactivar, 2)
        Me.btnDesactivar.Size = New System.Drawing.Size(108, 60)
        Me.btnDesactivar.TabIndex = 5
        Me.btnDesactivar.Text = "&Desactivar"
        Me.btnDesactivar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDesactivar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnEliminar, 2)
        Me.btnEliminar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminar.Image = CType(resources.GetObject("btnEliminar.Image"), System.Drawing.Image)
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEliminar.Location = New System.Drawing.Point(972, 564)
        Me.btnEliminar.Name = "btnEliminar"
        Me.tlpPrincipal.SetRowSpan(Me.btnEliminar, 2)
        Me.btnEliminar.Size = New System.Drawing.Size(108, 60)
        Me.btnEliminar.TabIndex = 6
        Me.btnEliminar.Text = "&Eliminar"
        Me.btnEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnRefrescar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefrescar.Location = New System.Drawing.Point(402, 564)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Size = New System.Drawing.Size(108, 60)
        Me.btnRefrescar.TabIndex = 7
        Me.btnRefrescar.Text = "&Refrescar"
        Me.btnRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefrescar.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnSalir, 2)
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.Location = New System.Drawing.Point(60, 564)
        Me.btnSalir.Name = "btnSalir"
        Me.tlpPrincipal.SetRowSpan(Me.btnSalir, 2)
        Me.btnSalir.Size = New System.Drawing.Size(108, 60)
        Me.btnSalir.TabIndex = 8
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtNombre, 10)
        Me.txtNombre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombre.Location = New System.Drawing.Point(231, 498)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(564, 26)
        Me.txtNombre.TabIndex = 9
        '
        'TabMedidasSkill
        '
        Me.tlpPrincipal.SetColumnSpan(Me.TabMedidasSkill, 18)
        Me.TabMedidasSkill.Controls.Add(Me.TabMedida)
        Me.TabMedidasSkill.Controls.Add(Me.TabSkill)
        Me.TabMedidasSkill.Controls.Add(Me.TabPeriodosEntrega)
        Me.TabMedidasSkill.Controls.Add(Me.TabMotivosEntregaUrgente)
        Me.TabMedidasSkill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMedidasSkill.Location = New System.Drawing.Point(60, 3)
        Me.TabMedidasSkill.Name = "TabMedidasSkill"
        Me.tlpPrincipal.SetRowSpan(Me.TabMedidasSkill, 14)
        Me.TabMedidasSkill.SelectedIndex = 0
        Me.TabMedidasSkill.Size = New System.Drawing.Size(1020, 456)
        Me.TabMedidasSkill.TabIndex = 10
        '
        'TabMedida
        '
        Me.TabMedida.Controls.Add(Me.dgvMedidas)
        Me.TabMedida.Location = New System.Drawing.Point(4, 29)
        Me.TabMedida.Name = "TabMedida"
        Me.TabMedida.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMedida.Size = New System.Drawing.Size(1012, 423)
        Me.TabMedida.TabIndex = 0
        Me.TabMedida.Text = "Medida"
        Me.TabMedida.UseVisualStyleBackColor = True
        '
        'dgvMedidas
        '
        Me.dgvMedidas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMedidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMedidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvMedidasRenglon, Me.DgvMedidasNombre, Me.DgvMedidasActivo, Me.DgvMedidasIncluirSiempre, Me.DgvMedidasConversion, Me.DgvMedidasDescripcion, Me.DgvMedidasUsuario, Me.DgvMedidasFum})
        Me.dgvMedidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMedidas.Location = New System.Drawing.Point(3, 3)
        Me.dgvMedidas.Name = "dgvMedidas"
        Me.dgvMedidas.RowHeadersWidth = 62
        Me.dgvMedidas.RowTemplate.Height = 28
        Me.dgvMedidas.Size = New System.Drawing.Size(1006, 417)
        Me.dgvMedidas.TabIndex = 0
        '
        'DgvMedidasRenglon
        '
        Me.DgvMedidasRenglon.HeaderText = "Ren"
        Me.DgvMedidasRenglon.MinimumWidth = 8
        Me.DgvMedidasRenglon.Name = "DgvMedidasRenglon"
        Me.DgvMedidasRenglon.ReadOnly = True
        Me.DgvMedidasRenglon.Visible = False
        '
        'DgvMedidasNombre
        '
        Me.DgvMedidasNombre.HeaderText = "Nombre"
        Me.DgvMedidasNombre.MinimumWidth = 8
        Me.DgvMedidasNombre.Name = "DgvMedidasNombre"
        Me.DgvMedidasNombre.ReadOnly = True
        '
        'DgvMedidasActivo
        '
        Me.DgvMedidasActivo.HeaderText = "Activo"
        Me.DgvMedidasActivo.MinimumWidth = 8
        Me.DgvMedidasActivo.Name = "DgvMedidasActivo"
        '
        'DgvMedidasIncluirSiempre
        '
        Me.DgvMedidasIncluirSiempre.HeaderText = "Usar siempre"
        Me.DgvMedidasIncluirSiempre.MinimumWidth = 8
        Me.DgvMedidasIncluirSiempre.Name = "DgvMedidasIncluirSiempre"
        Me.DgvMedidasIncluirSiempre.ReadOnly = True
        '
        'DgvMedidasConversion
        '
        Me.DgvMedidasConversion.HeaderText = "Conversion"
        Me.DgvMedidasConversion.MinimumWidth = 8
        Me.DgvMedidasConversion.Name = "DgvMedidasConversion"
        Me.DgvMedidasConversion.ReadOnly = True
        Me.DgvMedidasConversion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMedidasConversion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DgvMedidasDescripcion
        '
        Me.DgvMedidasDescripcion.HeaderText = "Descripcion"
        Me.DgvMedidasDescripcion.MinimumWidth = 8
        Me.DgvMedidasDescripcion.Name = "DgvMedidasDescripcion"
        Me.DgvMedidasDescripcion.ReadOnly = True
        '
        'DgvMedidasUsuario
        '
        Me.DgvMedidasUsuario.HeaderText = "Usuario"
        Me.DgvMedidasUsuario.MinimumWidth = 8
        Me.DgvMedidasUsuario.Name = "DgvMedidasUsuario"
        Me.DgvMedidasUsuario.ReadOnly = True
        '
        'DgvMedidasFum
        '
        Me.DgvMedidasFum.HeaderText = "Fum"
        Me.DgvMedidasFum.MinimumWidth = 8
        Me.DgvMedidasFum.Name = "DgvMedidasFum"
        Me.DgvMedidasFum.ReadOnly = True
        '
        'TabSkill
        '
        Me.TabSkill.Controls.Add(Me.dgvSkills)
        Me.TabSkill.Location = New System.Drawing.Point(4, 29)
        Me.TabSkill.Name = "TabSkill"
        Me.TabSkill.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSkill.Size = New System.Drawing.Size(1012, 423)
        Me.TabSkill.TabIndex = 1
        Me.TabSkill.Text = "Skill"
        Me.TabSkill.UseVisualStyleBackColor = True
        '
        'dgvSkills
        '
        Me.dgvSkills.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSkills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSkills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSkillsRenglon, Me.DgvSkillsNombre, Me.DgvSkillsActivo, Me.DgvSkillsDescripcion, Me.DgvSkillsUsuario, Me.DgvSkillsFum})
        Me.dgvSkills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSkills.Location = New System.Drawing.Point(3, 3)
        Me.dgvSkills.Name = "dgvSkills"
        Me.dgvSkills.RowHeadersWidth = 62
        Me.dgvSkills.RowTemplate.Height = 28
        Me.dgvSkills.Size = New System.Drawing.Size(1006, 417)
        Me.dgvSkills.TabIndex = 0
        '
        'DgvSkillsRenglon
        '
        Me.DgvSkillsRenglon.HeaderText = "Renglon"
        Me.DgvSkillsRenglon.MinimumWidth = 8
        Me.DgvSkillsRenglon.Name = "DgvSkillsRenglon"
        Me.DgvSkillsRenglon.ReadOnly = True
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
        'DgvSkillsDescripcion
        '
        Me.DgvSkillsDescripcion.HeaderText = "Descripcion"
        Me.DgvSkillsDescripcion.MinimumWidth = 8
        Me.DgvSkillsDescripcion.Name = "DgvSkillsDescripcion"
        Me.DgvSkillsDescripcion.ReadOnly = True
        '
        'DgvSkillsUsuario
        '
        Me.DgvSkillsUsuario.HeaderText = "Usuario"
        Me.DgvSkillsUsuario.MinimumWidth = 8
        Me.DgvSkillsUsuario.Name = "DgvSkillsUsuario"
        Me.DgvSkillsUsuario.ReadOnly = True
        '
        'DgvSkillsFum
        '
        Me.DgvSkillsFum.HeaderText = "Fum"
        Me.DgvSkillsFum.MinimumWidth = 8
        Me.DgvSkillsFum.Name = "DgvSkillsFum"
        Me.DgvSkillsFum.ReadOnly = True
        '
        'TabPeriodosEntrega
        '
        Me.TabPeriodosEntrega.Controls.Add(Me.dgvEmpresaSucursalHorario)
        Me.TabPeriodosEntrega.Location = New System.Drawing.Point(4, 29)
        Me.TabPeriodosEntrega.Name = "TabPeriodosEntrega"
        Me.TabPeriodosEntrega.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPeriodosEntrega.Size = New System.Drawing.Size(1012, 423)
        Me.TabPeriodosEntrega.TabIndex = 2
        Me.TabPeriodosEntrega.Text = "Entregas"
        Me.TabPeriodosEntrega.UseVisualStyleBackColor = True
        '
        'dgvEmpresaSucursalHorario
        '
        Me.dgvEmpresaSucursalHorario.AllowUserToAddRows = False
        Me.dgvEmpresaSucursalHorario.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEmpresaSucursalHorario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpresaSucursalHorario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvESHSucursal, Me.DgvESHPeriodo, Me.DgvESHUsuario, Me.DgvESHFum})
        Me.dgvEmpresaSucursalHorario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEmpresaSucursalHorario.Location = New System.Drawing.Point(3, 3)
        Me.dgvEmpresaSucursalHorario.Name = "dgvEmpresaSucursalHorario"
        Me.dgvEmpresaSucursalHorario.RowHeadersVisible = False
        Me.dgvEmpresaSucursalHorario.RowHeadersWidth = 62
        Me.dgvEmpresaSucursalHorario.RowTemplate.Height = 28
        Me.dgvEmpresaSucursalHorario.Size = New System.Drawing.Size(1006, 417)
        Me.dgvEmpresaSucursalHorario.TabIndex = 0
        '
        'DgvESHSucursal
        '
        Me.DgvESHSucursal.HeaderText = "Sucursal"
        Me.DgvESHSucursal.MinimumWidth = 8
        Me.DgvESHSucursal.Name = "DgvESHSucursal"
        Me.DgvESHSucursal.ReadOnly = True
        '
        'DgvESHPeriodo
        '
        Me.DgvESHPeriodo.HeaderText = "Periodo (Hrs)"
        Me.DgvESHPeriodo.MinimumWidth = 8
        Me.DgvESHPeriodo.Name = "DgvESHPeriodo"
        '
        'DgvESHUsuario
        '
        Me.DgvESHUsuario.HeaderText = "Usuario"
        Me.DgvESHUsuario.MinimumWidth = 8
        Me.DgvESHUsuario.Name = "DgvESHUsuario"
        Me.DgvESHUsuario.ReadOnly = True
        '
        'DgvESHFum
        '
        Me.DgvESHFum.HeaderText = "Fum"
        Me.DgvESHFum.MinimumWidth = 8
        Me.DgvESHFum.Name = "DgvESHFum"
        Me.DgvESHFum.ReadOnly = True
        '
        'TabMotivosEntregaUrgente
        '
        Me.TabMotivosEntregaUrgente.Controls.Add(Me.dgvUrgentes)
        Me.TabMotivosEntregaUrgente.Location = New System.Drawing.Point(4, 29)
        Me.TabMotivosEntregaUrgente.Name = "TabMotivosEntregaUrgente"
        Me.TabMotivosEntregaUrgente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMotivosEntregaUrgente.Size = New System.Drawing.Size(1012, 423)
        Me.TabMotivosEntregaUrgente.TabIndex = 3
        Me.TabMotivosEntregaUrgente.Text = "Motivos entrega urgente"
        Me.TabMotivosEntregaUrgente.UseVisualStyleBackColor = True
        '
        'dgvUrgentes
        '
        Me.dgvUrgentes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUrgentes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvMotivosId, Me.DgvMotivosDescripcion, Me.DgvMotivosActivo, Me.DgvMotivosUsuario, Me.DgvMotivosFum})
        Me.dgvUrgentes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUrgentes.Location = New System.Drawing.Point(3, 3)
        Me.dgvUrgentes.Name = "dgvUrgentes"
        Me.dgvUrgentes.RowHeadersWidth = 62
        Me.dgvUrgentes.RowTemplate.Height = 28
        Me.dgvUrgentes.Size = New System.Drawing.Size(1006, 417)
        Me.dgvUrgentes.TabIndex = 0
        '
        'DgvMotivosId
        '
        Me.DgvMotivosId.HeaderText = "Id"
        Me.DgvMotivosId.MinimumWidth = 8
        Me.DgvMotivosId.Name = "DgvMotivosId"
        Me.DgvMotivosId.ReadOnly = True
        Me.DgvMotivosId.Visible = False
        Me.DgvMotivosId.Width = 150
        '
        'DgvMotivosDescripcion
        '
        Me.DgvMotivosDescripcion.HeaderText = "Descripcion"
        Me.DgvMotivosDescripcion.MinimumWidth = 8
        Me.DgvMotivosDescripcion.Name = "DgvMotivosDescripcion"
        Me.DgvMotivosDescripcion.ReadOnly = True
        Me.DgvMotivosDescripcion.Width = 150
        '
        'DgvMotivosActivo
        '
        Me.DgvMotivosActivo.HeaderText = "Activo"
        Me.DgvMotivosActivo.MinimumWidth = 8
        Me.DgvMotivosActivo.Name = "DgvMotivosActivo"
        Me.DgvMotivosActivo.ReadOnly = True
        Me.DgvMotivosActivo.Width = 150
        '
        'DgvMotivosUsuario
        '
        Me.DgvMotivosUsuario.HeaderText = "Usuario"
        Me.DgvMotivosUsuario.MinimumWidth = 8
        Me.DgvMotivosUsuario.Name = "DgvMotivosUsuario"
        Me.DgvMotivosUsuario.ReadOnly = True
        Me.DgvMotivosUsuario.Width = 150
        '
        'DgvMotivosFum
        '
        Me.DgvMotivosFum.HeaderText = "Fum"
        Me.DgvMotivosFum.MinimumWidth = 8
        Me.DgvMotivosFum.Name = "DgvMotivosFum"
        Me.DgvMotivosFum.ReadOnly = True
        Me.DgvMotivosFum.Width = 150
        '
        'btnModificar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnModificar, 2)
        Me.btnModificar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificar.Image = CType(resources.GetObject("btnModificar.Image"), System.Drawing.Image)
        Me.btnModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnModificar.Location = New System.Drawing.Point(630, 564)
        Me.btnModificar.Name = "btnModificar"
        Me.tlpPrincipal.SetRowSpan(Me.btnModificar, 2)
        Me.btnModificar.Size = New System.Drawing.Size(108, 60)
        Me.btnModificar.TabIndex = 11
        Me.btnModificar.Text = "&Modificar"
        Me.btnModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnGuardar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnGuardar, 2)
        Me.btnGuardar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
        Me.btnGuardar.Location = New System.Drawing.Point(972, 498)
        Me.btnGuardar.Name = "btnGuardar"
        Me.tlpPrincipal.SetRowSpan(Me.btnGuardar, 2)
        Me.btnGuardar.Size = New System.Drawing.Size(108, 60)
        Me.btnGuardar.TabIndex = 12
        Me.btnGuardar.Text = "&Guardar"
        Me.btnGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'frmConfiguracionOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1140, 668)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Name = "frmConfiguracionOpciones"
        Me.Text = "frmConfiguracionOpciones"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.TabMedidasSkill.ResumeLayout(False)
        Me.TabMedida.ResumeLayout(False)
        CType(Me.dgvMedidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSkill.ResumeLayout(False)
        CType(Me.dgvSkills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPeriodosEntrega.ResumeLayout(False)
        CType(Me.dgvEmpresaSucursalHorario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMotivosEntregaUrgente.ResumeLayout(False)
        CType(Me.dgvUrgentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents cbxInactivos As CheckBox
    Friend WithEvents btnNuevo As Button
    Friend WithEvents btnActivar As Button
    Friend WithEvents btnDesactivar As Button
    Friend WithEvents btnEliminar As Button
    Friend WithEvents btnRefrescar As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents TabMedidasSkill As TabControl
    Friend WithEvents TabMedida As TabPage
    Friend WithEvents TabSkill As TabPage
    Friend WithEvents dgvMedidas As DataGridView
    Friend WithEvents dgvSkills As DataGridView
    Friend WithEvents DgvSkillsRenglon As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsNombre As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsActivo As DataGridViewCheckBoxColumn
    Friend WithEvents DgvSkillsDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsUsuario As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillsFum As DataGridViewTextBoxColumn
    Friend WithEvents btnModificar As Button
    Friend WithEvents TabPeriodosEntrega As TabPage
    Friend WithEvents dgvEmpresaSucursalHorario As DataGridView
    Friend WithEvents DgvESHSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvESHPeriodo As DataGridViewTextBoxColumn
    Friend WithEvents DgvESHUsuario As DataGridViewTextBoxColumn
    Friend WithEvents DgvESHFum As DataGridViewTextBoxColumn
    Friend WithEvents btnGuardar As Button
    Friend WithEvents TabMotivosEntregaUrgente As TabPage
    Friend WithEvents dgvUrgentes As DataGridView
    Friend WithEvents DgvMotivosId As DataGridViewTextBoxColumn
    Friend WithEvents DgvMotivosDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents DgvMotivosActivo As DataGridViewCheckBoxColumn
    Friend WithEvents DgvMotivosUsuario As DataGridViewTextBoxColumn
    Friend WithEvents DgvMotivosFum As DataGridViewTextBoxColumn
    Friend WithEvents DgvMedidasRenglon As DataGridViewTextBoxColumn
    Friend WithEvents DgvMedidasNombre As DataGridViewTextBoxColumn
    Friend WithEvents DgvMedidasActivo As DataGridViewCheckBoxColumn
    Friend WithEvents DgvMedidasIncluirSiempre As DataGridViewCheckBoxColumn
    Friend WithEvents DgvMedidasConversion As DataGridViewCheckBoxColumn
    Friend WithEvents DgvMedidasDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents DgvMedidasUsuario As DataGridViewTextBoxColumn
    Friend WithEvents DgvMedidasFum As DataGridViewTextBoxColumn
End Class
