<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalidasNueva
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalidasNueva))
        Me.btnEliminarFactura = New System.Windows.Forms.Button()
        Me.btnAnadirFactura = New System.Windows.Forms.Button()
        Me.cbOperador = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtFechaRegreso = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaSalida = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgvFacturas = New System.Windows.Forms.DataGridView()
        Me.DgvEntregaFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEntregaFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEntregaCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEntregaDestino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvEntregaVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSalida = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdVehiculo = New System.Windows.Forms.TextBox()
        Me.btnBuscarVehiculo = New System.Windows.Forms.Button()
        Me.txtDescripcionVehiculo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtKmAntes = New System.Windows.Forms.TextBox()
        Me.txtKmFinal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHoraInicio = New System.Windows.Forms.TextBox()
        Me.txtHoraFin = New System.Windows.Forms.TextBox()
        Me.btnConfigurarDetalle = New System.Windows.Forms.Button()
        Me.btnGuardarModificaciones = New System.Windows.Forms.Button()
        CType(Me.dgvFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEliminarFactura
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnEliminarFactura, 2)
        Me.btnEliminarFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEliminarFactura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminarFactura.Image = CType(resources.GetObject("btnEliminarFactura.Image"), System.Drawing.Image)
        Me.btnEliminarFactura.Location = New System.Drawing.Point(956, 517)
        Me.btnEliminarFactura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEliminarFactura.Name = "btnEliminarFactura"
        Me.tlpPrincipal.SetRowSpan(Me.btnEliminarFactura, 2)
        Me.btnEliminarFactura.Size = New System.Drawing.Size(104, 54)
        Me.btnEliminarFactura.TabIndex = 45
        Me.btnEliminarFactura.Text = "&Eliminar"
        Me.btnEliminarFactura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEliminarFactura.UseVisualStyleBackColor = True
        '
        'btnAnadirFactura
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnAnadirFactura, 2)
        Me.btnAnadirFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAnadirFactura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnadirFactura.Image = CType(resources.GetObject("btnAnadirFactura.Image"), System.Drawing.Image)
        Me.btnAnadirFactura.Location = New System.Drawing.Point(844, 517)
        Me.btnAnadirFactura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAnadirFactura.Name = "btnAnadirFactura"
        Me.tlpPrincipal.SetRowSpan(Me.btnAnadirFactura, 2)
        Me.btnAnadirFactura.Size = New System.Drawing.Size(104, 54)
        Me.btnAnadirFactura.TabIndex = 44
        Me.btnAnadirFactura.Text = "&Añadir"
        Me.btnAnadirFactura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnadirFactura.UseVisualStyleBackColor = True
        '
        'cbOperador
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbOperador, 8)
        Me.cbOperador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOperador.FormattingEnabled = True
        Me.cbOperador.Location = New System.Drawing.Point(619, 35)
        Me.cbOperador.Name = "cbOperador"
        Me.cbOperador.Size = New System.Drawing.Size(442, 28)
        Me.cbOperador.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(507, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 32)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Operador:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label10, 3)
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(339, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 32)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Fecha regreso:"
        '
        'dtFechaRegreso
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaRegreso, 3)
        Me.dtFechaRegreso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaRegreso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaRegreso.Location = New System.Drawing.Point(507, 131)
        Me.dtFechaRegreso.Name = "dtFechaRegreso"
        Me.dtFechaRegreso.Size = New System.Drawing.Size(162, 26)
        Me.dtFechaRegreso.TabIndex = 26
        '
        'dtFechaSalida
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaSalida, 3)
        Me.dtFechaSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaSalida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaSalida.Location = New System.Drawing.Point(507, 99)
        Me.dtFechaSalida.Name = "dtFechaSalida"
        Me.dtFechaSalida.Size = New System.Drawing.Size(162, 26)
        Me.dtFechaSalida.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label6, 3)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(339, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(162, 32)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Fecha salida:"
        '
        'dgvFacturas
        '
        Me.dgvFacturas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvFacturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFacturas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvEntregaFactura, Me.DgvEntregaFolio, Me.DgvEntregaCliente, Me.DgvEntregaDestino, Me.DgvEntregaVendedor})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvFacturas, 18)
        Me.dgvFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFacturas.Location = New System.Drawing.Point(59, 227)
        Me.dgvFacturas.Name = "dgvFacturas"
        Me.dgvFacturas.RowHeadersVisible = False
        Me.dgvFacturas.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvFacturas, 9)
        Me.dgvFacturas.RowTemplate.Height = 28
        Me.dgvFacturas.Size = New System.Drawing.Size(1002, 282)
        Me.dgvFacturas.TabIndex = 13
        '
        'DgvEntregaFactura
        '
        Me.DgvEntregaFactura.HeaderText = "Factura"
        Me.DgvEntregaFactura.MinimumWidth = 8
        Me.DgvEntregaFactura.Name = "DgvEntregaFactura"
        Me.DgvEntregaFactura.Visible = False
        '
        'DgvEntregaFolio
        '
        Me.DgvEntregaFolio.HeaderText = "Folio"
        Me.DgvEntregaFolio.MinimumWidth = 8
        Me.DgvEntregaFolio.Name = "DgvEntregaFolio"
        '
        'DgvEntregaCliente
        '
        Me.DgvEntregaCliente.HeaderText = "Cliente"
        Me.DgvEntregaCliente.MinimumWidth = 8
        Me.DgvEntregaCliente.Name = "DgvEntregaCliente"
        '
        'DgvEntregaDestino
        '
        Me.DgvEntregaDestino.HeaderText = "Destino"
        Me.DgvEntregaDestino.MinimumWidth = 8
        Me.DgvEntregaDestino.Name = "DgvEntregaDestino"
        '
        'DgvEntregaVendedor
        '
        Me.DgvEntregaVendedor.HeaderText = "Vendedor"
        Me.DgvEntregaVendedor.MinimumWidth = 8
        Me.DgvEntregaVendedor.Name = "DgvEntregaVendedor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label11, 10)
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(59, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(554, 32)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Entregas"
        '
        'cbSucursal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbSucursal, 5)
        Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(171, 35)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(274, 28)
        Me.cbSucursal.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(59, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 32)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sucursal:"
        '
        'lblSalida
        '
        Me.lblSalida.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.lblSalida, 3)
        Me.lblSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSalida.Location = New System.Drawing.Point(171, 0)
        Me.lblSalida.Name = "lblSalida"
        Me.lblSalida.Size = New System.Drawing.Size(162, 32)
        Me.lblSalida.TabIndex = 1
        Me.lblSalida.Text = "Id de salida"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(59, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Salida:"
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
        Me.tlpPrincipal.Controls.Add(Me.Label1, 1, 0)
        Me.tlpPrincipal.Controls.Add(Me.lblSalida, 3, 0)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 1, 1)
        Me.tlpPrincipal.Controls.Add(Me.cbSucursal, 3, 1)
        Me.tlpPrincipal.Controls.Add(Me.Label11, 1, 6)
        Me.tlpPrincipal.Controls.Add(Me.dgvFacturas, 1, 7)
        Me.tlpPrincipal.Controls.Add(Me.Label6, 6, 3)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaSalida, 9, 3)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaRegreso, 9, 4)
        Me.tlpPrincipal.Controls.Add(Me.Label10, 6, 4)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 9, 1)
        Me.tlpPrincipal.Controls.Add(Me.cbOperador, 11, 1)
        Me.tlpPrincipal.Controls.Add(Me.btnAnadirFactura, 15, 16)
        Me.tlpPrincipal.Controls.Add(Me.btnEliminarFactura, 17, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 1, 2)
        Me.tlpPrincipal.Controls.Add(Me.txtIdVehiculo, 3, 2)
        Me.tlpPrincipal.Controls.Add(Me.btnBuscarVehiculo, 5, 2)
        Me.tlpPrincipal.Controls.Add(Me.txtDescripcionVehiculo, 7, 2)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 1, 3)
        Me.tlpPrincipal.Controls.Add(Me.Label7, 1, 4)
        Me.tlpPrincipal.Controls.Add(Me.txtKmAntes, 3, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtKmFinal, 3, 4)
        Me.tlpPrincipal.Controls.Add(Me.Label8, 13, 3)
        Me.tlpPrincipal.Controls.Add(Me.Label9, 13, 4)
        Me.tlpPrincipal.Controls.Add(Me.txtHoraInicio, 15, 3)
        Me.tlpPrincipal.Controls.Add(Me.txtHoraFin, 15, 4)
        Me.tlpPrincipal.Controls.Add(Me.btnConfigurarDetalle, 1, 16)
        Me.tlpPrincipal.Controls.Add(Me.btnGuardarModificaciones, 15, 18)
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
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(1130, 646)
        Me.tlpPrincipal.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(60, 64)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 32)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Vehiculo:"
        '
        'txtIdVehiculo
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtIdVehiculo, 2)
        Me.txtIdVehiculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIdVehiculo.Location = New System.Drawing.Point(172, 69)
        Me.txtIdVehiculo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtIdVehiculo.Name = "txtIdVehiculo"
        Me.txtIdVehiculo.Size = New System.Drawing.Size(104, 26)
        Me.txtIdVehiculo.TabIndex = 47
        '
        'btnBuscarVehiculo
        '
        Me.btnBuscarVehiculo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarVehiculo.Image = CType(resources.GetObject("btnBuscarVehiculo.Image"), System.Drawing.Image)
        Me.btnBuscarVehiculo.Location = New System.Drawing.Point(284, 69)
        Me.btnBuscarVehiculo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuscarVehiculo.Name = "btnBuscarVehiculo"
        Me.btnBuscarVehiculo.Size = New System.Drawing.Size(46, 22)
        Me.btnBuscarVehiculo.TabIndex = 48
        Me.btnBuscarVehiculo.UseVisualStyleBackColor = True
        '
        'txtDescripcionVehiculo
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtDescripcionVehiculo, 10)
        Me.txtDescripcionVehiculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescripcionVehiculo.Location = New System.Drawing.Point(396, 69)
        Me.txtDescripcionVehiculo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDescripcionVehiculo.Name = "txtDescripcionVehiculo"
        Me.txtDescripcionVehiculo.Size = New System.Drawing.Size(552, 26)
        Me.txtDescripcionVehiculo.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(59, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 32)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Km antes:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(59, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 32)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Km final:"
        '
        'txtKmAntes
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtKmAntes, 2)
        Me.txtKmAntes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKmAntes.Location = New System.Drawing.Point(171, 99)
        Me.txtKmAntes.Name = "txtKmAntes"
        Me.txtKmAntes.Size = New System.Drawing.Size(106, 26)
        Me.txtKmAntes.TabIndex = 52
        '
        'txtKmFinal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtKmFinal, 2)
        Me.txtKmFinal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKmFinal.Location = New System.Drawing.Point(171, 131)
        Me.txtKmFinal.Name = "txtKmFinal"
        Me.txtKmFinal.Size = New System.Drawing.Size(106, 26)
        Me.txtKmFinal.TabIndex = 53
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label8, 2)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(731, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 32)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "Hora inicio:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(731, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 32)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Hora retorno:"
        '
        'txtHoraInicio
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtHoraInicio, 3)
        Me.txtHoraInicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHoraInicio.Location = New System.Drawing.Point(843, 99)
        Me.txtHoraInicio.Name = "txtHoraInicio"
        Me.txtHoraInicio.Size = New System.Drawing.Size(162, 26)
        Me.txtHoraInicio.TabIndex = 56
        '
        'txtHoraFin
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtHoraFin, 3)
        Me.txtHoraFin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHoraFin.Location = New System.Drawing.Point(843, 131)
        Me.txtHoraFin.Name = "txtHoraFin"
        Me.txtHoraFin.Size = New System.Drawing.Size(162, 26)
        Me.txtHoraFin.TabIndex = 57
        '
        'btnConfigurarDetalle
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnConfigurarDetalle, 2)
        Me.btnConfigurarDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConfigurarDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigurarDetalle.Image = CType(resources.GetObject("btnConfigurarDetalle.Image"), System.Drawing.Image)
        Me.btnConfigurarDetalle.Location = New System.Drawing.Point(59, 515)
        Me.btnConfigurarDetalle.Name = "btnConfigurarDetalle"
        Me.tlpPrincipal.SetRowSpan(Me.btnConfigurarDetalle, 2)
        Me.btnConfigurarDetalle.Size = New System.Drawing.Size(106, 58)
        Me.btnConfigurarDetalle.TabIndex = 58
        Me.btnConfigurarDetalle.Text = "Detalle"
        Me.btnConfigurarDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnConfigurarDetalle.UseVisualStyleBackColor = True
        '
        'btnGuardarModificaciones
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnGuardarModificaciones, 2)
        Me.btnGuardarModificaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGuardarModificaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardarModificaciones.Image = CType(resources.GetObject("btnGuardarModificaciones.Image"), System.Drawing.Image)
        Me.btnGuardarModificaciones.Location = New System.Drawing.Point(843, 579)
        Me.btnGuardarModificaciones.Name = "btnGuardarModificaciones"
        Me.tlpPrincipal.SetRowSpan(Me.btnGuardarModificaciones, 2)
        Me.btnGuardarModificaciones.Size = New System.Drawing.Size(106, 64)
        Me.btnGuardarModificaciones.TabIndex = 59
        Me.btnGuardarModificaciones.Text = "&Guardar"
        Me.btnGuardarModificaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGuardarModificaciones.UseVisualStyleBackColor = True
        '
        'frmSalidasNueva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1130, 646)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalidasNueva"
        Me.Text = "frmSalidasNueva"
        CType(Me.dgvFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnEliminarFactura As Button
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents lblSalida As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents dgvFacturas As DataGridView
    Friend WithEvents DgvEntregaFactura As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregaFolio As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregaCliente As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregaDestino As DataGridViewTextBoxColumn
    Friend WithEvents DgvEntregaVendedor As DataGridViewTextBoxColumn
    Friend WithEvents Label6 As Label
    Friend WithEvents dtFechaSalida As DateTimePicker
    Friend WithEvents dtFechaRegreso As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cbOperador As ComboBox
    Friend WithEvents btnAnadirFactura As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtIdVehiculo As TextBox
    Friend WithEvents btnBuscarVehiculo As Button
    Friend WithEvents txtDescripcionVehiculo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtKmAntes As TextBox
    Friend WithEvents txtKmFinal As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtHoraInicio As TextBox
    Friend WithEvents txtHoraFin As TextBox
    Friend WithEvents btnConfigurarDetalle As Button
    Friend WithEvents btnGuardarModificaciones As Button
End Class
