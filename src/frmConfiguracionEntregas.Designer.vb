<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracionEntregas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracionEntregas))
        Me.TabOpciones = New System.Windows.Forms.TabControl()
        Me.TabConfiguracion = New System.Windows.Forms.TabPage()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.lblFactura = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.lblDomicilio = New System.Windows.Forms.Label()
        Me.txtSetup = New System.Windows.Forms.TextBox()
        Me.txtService = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvSkillsFactura = New System.Windows.Forms.DataGridView()
        Me.DgvSkillRen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvSkillActivo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnActivarSkill = New System.Windows.Forms.Button()
        Me.btnDesactivarSkill = New System.Windows.Forms.Button()
        Me.TabEntregaParcial = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgvEntregasParciales = New System.Windows.Forms.DataGridView()
        Me.DgvEPIdMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPCantidadDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEPCantidadProgramada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbxEntregasParciales = New System.Windows.Forms.CheckBox()
        Me.TabOpciones.SuspendLayout()
        Me.TabConfiguracion.SuspendLayout()
        Me.tlpPrincipal.SuspendLayout()
        CType(Me.dgvSkillsFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEntregaParcial.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvEntregasParciales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabOpciones
        '
        Me.TabOpciones.Controls.Add(Me.TabConfiguracion)
        Me.TabOpciones.Controls.Add(Me.TabEntregaParcial)
        Me.TabOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOpciones.Location = New System.Drawing.Point(0, 0)
        Me.TabOpciones.Name = "TabOpciones"
        Me.TabOpciones.SelectedIndex = 0
        Me.TabOpciones.Size = New System.Drawing.Size(956, 543)
        Me.TabOpciones.TabIndex = 0
        '
        'TabConfiguracion
        '
        Me.TabConfiguracion.Controls.Add(Me.tlpPrincipal)
        Me.TabConfiguracion.Location = New System.Drawing.Point(4, 29)
        Me.TabConfiguracion.Name = "TabConfiguracion"
        Me.TabConfiguracion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConfiguracion.Size = New System.Drawing.Size(948, 510)
        Me.TabConfiguracion.TabIndex = 0
        Me.TabConfiguracion.Text = "Necesidades de entrega"
        Me.TabConfiguracion.UseVisualStyleBackColor = True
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
        Me.tlpPrincipal.Controls.Add(Me.Label1, 1, 1)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 1, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 1, 4)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 1, 6)
        Me.tlpPrincipal.Controls.Add(Me.Label6, 1, 7)
        Me.tlpPrincipal.Controls.Add(Me.btnCancelar, 16, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnGuardar, 2, 17)
        Me.tlpPrincipal.Controls.Add(Me.lblFactura, 6, 1)
        Me.tlpPrincipal.Controls.Add(Me.lblCliente, 6, 2)
        Me.tlpPrincipal.Controls.Add(Me.lblDomicilio, 6, 4)
        Me.tlpPrincipal.Controls.Add(Me.txtSetup, 12, 6)
        Me.tlpPrincipal.Controls.Add(Me.txtService, 12, 7)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 1, 8)
        Me.tlpPrincipal.Controls.Add(Me.dgvSkillsFactura, 2, 9)
        Me.tlpPrincipal.Controls.Add(Me.btnActivarSkill, 13, 10)
        Me.tlpPrincipal.Controls.Add(Me.btnDesactivarSkill, 13, 12)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(3, 3)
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
        Me.tlpPrincipal.Size = New System.Drawing.Size(942, 504)
        Me.tlpPrincipal.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 5)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(50, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Factura:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 5)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(50, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Cliente:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 5)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(50, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Domicilio:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 10)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(50, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(464, 25)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Tiempo carga:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label6, 10)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(50, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(464, 25)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tiempo descarga:"
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnCancelar, 3)
        Me.btnCancelar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancelar.Location = New System.Drawing.Point(755, 428)
        Me.btnCancelar.Name = "btnCancelar"
        Me.tlpPrincipal.SetRowSpan(Me.btnCancelar, 2)
        Me.btnCancelar.Size = New System.Drawing.Size(135, 44)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnGuardar, 3)
        Me.btnGuardar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGuardar.Location = New System.Drawing.Point(97, 428)
        Me.btnGuardar.Name = "btnGuardar"
        Me.tlpPrincipal.SetRowSpan(Me.btnGuardar, 2)
        Me.btnGuardar.Size = New System.Drawing.Size(135, 44)
        Me.btnGuardar.TabIndex = 7
        Me.btnGuardar.Text = "&Guardar"
        Me.btnGuardar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGuardar.UseVisualStyleBackColor = False
        '
        'lblFactura
        '
        Me.lblFactura.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblFactura, 13)
        Me.lblFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFactura.Location = New System.Drawing.Point(286, 25)
        Me.lblFactura.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFactura.Name = "lblFactura"
        Me.lblFactura.Size = New System.Drawing.Size(603, 25)
        Me.lblFactura.TabIndex = 8
        Me.lblFactura.Text = "lblFactura"
        Me.lblFactura.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblCliente, 13)
        Me.lblCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCliente.Location = New System.Drawing.Point(286, 50)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCliente.Name = "lblCliente"
        Me.tlpPrincipal.SetRowSpan(Me.lblCliente, 2)
        Me.lblCliente.Size = New System.Drawing.Size(603, 50)
        Me.lblCliente.TabIndex = 10
        Me.lblCliente.Text = "lblCliente"
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDomicilio
        '
        Me.lblDomicilio.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblDomicilio, 13)
        Me.lblDomicilio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDomicilio.Location = New System.Drawing.Point(286, 100)
        Me.lblDomicilio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDomicilio.Name = "lblDomicilio"
        Me.tlpPrincipal.SetRowSpan(Me.lblDomicilio, 2)
        Me.lblDomicilio.Size = New System.Drawing.Size(603, 50)
        Me.lblDomicilio.TabIndex = 11
        Me.lblDomicilio.Text = "lblDomicilio"
        Me.lblDomicilio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSetup
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtSetup, 6)
        Me.txtSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSetup.Location = New System.Drawing.Point(568, 155)
        Me.txtSetup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSetup.Name = "txtSetup"
        Me.txtSetup.Size = New System.Drawing.Size(274, 26)
        Me.txtSetup.TabIndex = 12
        '
        'txtService
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtService, 6)
        Me.txtService.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtService.Location = New System.Drawing.Point(568, 180)
        Me.txtService.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtService.Name = "txtService"
        Me.txtService.Size = New System.Drawing.Size(274, 26)
        Me.txtService.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 5)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(51, 200)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 25)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Necesidades:"
        '
        'dgvSkillsFactura
        '
        Me.dgvSkillsFactura.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSkillsFactura.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSkillsFactura.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvSkillRen, Me.DgvSkillNombre, Me.DgvSkillActivo})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvSkillsFactura, 11)
        Me.dgvSkillsFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSkillsFactura.Location = New System.Drawing.Point(98, 230)
        Me.dgvSkillsFactura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvSkillsFactura.Name = "dgvSkillsFactura"
        Me.dgvSkillsFactura.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvSkillsFactura, 7)
        Me.dgvSkillsFactura.Size = New System.Drawing.Size(509, 165)
        Me.dgvSkillsFactura.TabIndex = 15
        '
        'DgvSkillRen
        '
        Me.DgvSkillRen.HeaderText = "Ren"
        Me.DgvSkillRen.MinimumWidth = 8
        Me.DgvSkillRen.Name = "DgvSkillRen"
        Me.DgvSkillRen.ReadOnly = True
        Me.DgvSkillRen.Visible = False
        '
        'DgvSkillNombre
        '
        Me.DgvSkillNombre.HeaderText = "Nombre"
        Me.DgvSkillNombre.MinimumWidth = 8
        Me.DgvSkillNombre.Name = "DgvSkillNombre"
        Me.DgvSkillNombre.ReadOnly = True
        '
        'DgvSkillActivo
        '
        Me.DgvSkillActivo.HeaderText = "Activo"
        Me.DgvSkillActivo.MinimumWidth = 8
        Me.DgvSkillActivo.Name = "DgvSkillActivo"
        Me.DgvSkillActivo.ReadOnly = True
        '
        'btnActivarSkill
        '
        Me.btnActivarSkill.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnActivarSkill, 3)
        Me.btnActivarSkill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnActivarSkill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivarSkill.Image = CType(resources.GetObject("btnActivarSkill.Image"), System.Drawing.Image)
        Me.btnActivarSkill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActivarSkill.Location = New System.Drawing.Point(615, 255)
        Me.btnActivarSkill.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnActivarSkill.Name = "btnActivarSkill"
        Me.tlpPrincipal.SetRowSpan(Me.btnActivarSkill, 2)
        Me.btnActivarSkill.Size = New System.Drawing.Size(133, 40)
        Me.btnActivarSkill.TabIndex = 16
        Me.btnActivarSkill.Text = "&Activar"
        Me.btnActivarSkill.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActivarSkill.UseVisualStyleBackColor = False
        '
        'btnDesactivarSkill
        '
        Me.btnDesactivarSkill.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnDesactivarSkill, 3)
        Me.btnDesactivarSkill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDesactivarSkill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesactivarSkill.Image = CType(resources.GetObject("btnDesactivarSkill.Image"), System.Drawing.Image)
        Me.btnDesactivarSkill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesactivarSkill.Location = New System.Drawing.Point(615, 305)
        Me.btnDesactivarSkill.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDesactivarSkill.Name = "btnDesactivarSkill"
        Me.tlpPrincipal.SetRowSpan(Me.btnDesactivarSkill, 2)
        Me.btnDesactivarSkill.Size = New System.Drawing.Size(133, 40)
        Me.btnDesactivarSkill.TabIndex = 17
        Me.btnDesactivarSkill.Text = "&Desactivar"
        Me.btnDesactivarSkill.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDesactivarSkill.UseVisualStyleBackColor = False
        '
        'TabEntregaParcial
        '
        Me.TabEntregaParcial.Controls.Add(Me.TableLayoutPanel1)
        Me.TabEntregaParcial.Location = New System.Drawing.Point(4, 29)
        Me.TabEntregaParcial.Name = "TabEntregaParcial"
        Me.TabEntregaParcial.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEntregaParcial.Size = New System.Drawing.Size(948, 510)
        Me.TabEntregaParcial.TabIndex = 1
        Me.TabEntregaParcial.Text = "Entrega parcial"
        Me.TabEntregaParcial.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 20
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvEntregasParciales, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxEntregasParciales, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 20
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(942, 504)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label9, 10)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(50, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(464, 25)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Listado de artículos"
        '
        'dgvEntregasParciales
        '
        Me.dgvEntregasParciales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntregasParciales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvEPIdMovimiento, Me.DgvEPRenglon, Me.DgvEPArticulo, Me.DgvEPConcepto, Me.DgvEPUnidad, Me.DgvEPCantidadDisponible, Me.DgvEPCantidadProgramada})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgvEntregasParciales, 18)
        Me.dgvEntregasParciales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEntregasParciales.Location = New System.Drawing.Point(50, 103)
        Me.dgvEntregasParciales.Name = "dgvEntregasParciales"
        Me.dgvEntregasParciales.RowHeadersWidth = 62
        Me.TableLayoutPanel1.SetRowSpan(Me.dgvEntregasParciales, 15)
        Me.dgvEntregasParciales.RowTemplate.Height = 28
        Me.dgvEntregasParciales.Size = New System.Drawing.Size(840, 369)
        Me.dgvEntregasParciales.TabIndex = 3
        '
        'DgvEPIdMovimiento
        '
        Me.DgvEPIdMovimiento.HeaderText = "IdMovimiento"
        Me.DgvEPIdMovimiento.MinimumWidth = 8
        Me.DgvEPIdMovimiento.Name = "DgvEPIdMovimiento"
        Me.DgvEPIdMovimiento.ReadOnly = True
        Me.DgvEPIdMovimiento.Visible = False
        Me.DgvEPIdMovimiento.Width = 150
        '
        'DgvEPRenglon
        '
        Me.DgvEPRenglon.HeaderText = "Renglon"
        Me.DgvEPRenglon.MinimumWidth = 8
        Me.DgvEPRenglon.Name = "DgvEPRenglon"
        Me.DgvEPRenglon.ReadOnly = True
        Me.DgvEPRenglon.Width = 150
        '
        'DgvEPArticulo
        '
        Me.DgvEPArticulo.HeaderText = "SKU"
        Me.DgvEPArticulo.MinimumWidth = 8
        Me.DgvEPArticulo.Name = "DgvEPArticulo"
        Me.DgvEPArticulo.ReadOnly = True
        Me.DgvEPArticulo.Visible = False
        Me.DgvEPArticulo.Width = 150
        '
        'DgvEPConcepto
        '
        Me.DgvEPConcepto.HeaderText = "Articulo"
        Me.DgvEPConcepto.MinimumWidth = 8
        Me.DgvEPConcepto.Name = "DgvEPConcepto"
        Me.DgvEPConcepto.ReadOnly = True
        Me.DgvEPConcepto.Width = 150
        '
        'DgvEPUnidad
        '
        Me.DgvEPUnidad.HeaderText = "Unidad"
        Me.DgvEPUnidad.MinimumWidth = 8
        Me.DgvEPUnidad.Name = "DgvEPUnidad"
        Me.DgvEPUnidad.ReadOnly = True
        Me.DgvEPUnidad.Width = 150
        '
        'DgvEPCantidadDisponible
        '
        Me.DgvEPCantidadDisponible.HeaderText = "Pend. entregar"
        Me.DgvEPCantidadDisponible.MinimumWidth = 8
        Me.DgvEPCantidadDisponible.Name = "DgvEPCantidadDisponible"
        Me.DgvEPCantidadDisponible.ReadOnly = True
        Me.DgvEPCantidadDisponible.Width = 150
        '
        'DgvEPCantidadProgramada
        '
        Me.DgvEPCantidadProgramada.HeaderText = "Cant. programada"
        Me.DgvEPCantidadProgramada.MinimumWidth = 8
        Me.DgvEPCantidadProgramada.Name = "DgvEPCantidadProgramada"
        Me.DgvEPCantidadProgramada.ReadOnly = True
        Me.DgvEPCantidadProgramada.Width = 150
        '
        'cbxEntregasParciales
        '
        Me.cbxEntregasParciales.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbxEntregasParciales, 10)
        Me.cbxEntregasParciales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxEntregasParciales.Location = New System.Drawing.Point(50, 3)
        Me.cbxEntregasParciales.Name = "cbxEntregasParciales"
        Me.TableLayoutPanel1.SetRowSpan(Me.cbxEntregasParciales, 2)
        Me.cbxEntregasParciales.Size = New System.Drawing.Size(464, 44)
        Me.cbxEntregasParciales.TabIndex = 6
        Me.cbxEntregasParciales.Text = "Activar entrega parcial"
        Me.cbxEntregasParciales.UseVisualStyleBackColor = True
        '
        'frmConfiguracionEntregas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 543)
        Me.Controls.Add(Me.TabOpciones)
        Me.Name = "frmConfiguracionEntregas"
        Me.Text = "Configuración"
        Me.TabOpciones.ResumeLayout(False)
        Me.TabConfiguracion.ResumeLayout(False)
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        CType(Me.dgvSkillsFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEntregaParcial.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dgvEntregasParciales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabOpciones As TabControl
    Friend WithEvents TabConfiguracion As TabPage
    Friend WithEvents TabEntregaParcial As TabPage
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents btnCancelar As Button
    Friend WithEvents btnGuardar As Button
    Friend WithEvents lblFactura As Label
    Friend WithEvents lblCliente As Label
    Friend WithEvents lblDomicilio As Label
    Friend WithEvents txtSetup As TextBox
    Friend WithEvents txtService As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dgvSkillsFactura As DataGridView
    Friend WithEvents DgvSkillRen As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillNombre As DataGridViewTextBoxColumn
    Friend WithEvents DgvSkillActivo As DataGridViewCheckBoxColumn
    Friend WithEvents btnActivarSkill As Button
    Friend WithEvents btnDesactivarSkill As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label9 As Label
    Friend WithEvents dgvEntregasParciales As DataGridView
    Friend WithEvents DgvEPIdMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPRenglon As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPArticulo As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPConcepto As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPUnidad As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPCantidadDisponible As DataGridViewTextBoxColumn
    Friend WithEvents DgvEPCantidadProgramada As DataGridViewTextBoxColumn
    Friend WithEvents cbxEntregasParciales As CheckBox
End Class
