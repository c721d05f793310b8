<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentoControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentoControl))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIdCliente = New System.Windows.Forms.TextBox()
        Me.txtNombreCliente = New System.Windows.Forms.TextBox()
        Me.txtFactura = New System.Windows.Forms.TextBox()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.cbxUsarFiltrosFactura = New System.Windows.Forms.CheckBox()
        Me.cbxUsarfiltrosMovimiento = New System.Windows.Forms.CheckBox()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbEstado = New System.Windows.Forms.ComboBox()
        Me.btnAbreCatalogoClientes = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtFechaBusquedaFacturaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaBusquedaFacturaFin = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaBusquedaSalidaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaBusquedaSalidaFin = New System.Windows.Forms.DateTimePicker()
        Me.cbRepartidor = New System.Windows.Forms.ComboBox()
        Me.dgvDoctosControl = New System.Windows.Forms.DataGridView()
        Me.DgvDoctosMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvDoctosEstado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvDoctosSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvDoctosFechaFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvDoctosEFactRAlm = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosRFactAlm = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosEAlmReparto = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosRCliente = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosEAlmFact = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosRFact = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DgvDoctosNombreCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvDoctosVendedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tlpPrincipal.SuspendLayout()
        CType(Me.dgvDoctosControl, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlpPrincipal.Controls.Add(Me.Label1, 0, 14)
        Me.tlpPrincipal.Controls.Add(Me.Label2, 0, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label3, 0, 13)
        Me.tlpPrincipal.Controls.Add(Me.Label4, 0, 12)
        Me.tlpPrincipal.Controls.Add(Me.txtIdCliente, 2, 16)
        Me.tlpPrincipal.Controls.Add(Me.txtNombreCliente, 5, 16)
        Me.tlpPrincipal.Controls.Add(Me.txtFactura, 2, 14)
        Me.tlpPrincipal.Controls.Add(Me.cbSucursal, 2, 13)
        Me.tlpPrincipal.Controls.Add(Me.Label7, 10, 13)
        Me.tlpPrincipal.Controls.Add(Me.Label8, 10, 14)
        Me.tlpPrincipal.Controls.Add(Me.Label9, 10, 12)
        Me.tlpPrincipal.Controls.Add(Me.Label10, 10, 15)
        Me.tlpPrincipal.Controls.Add(Me.Label11, 15, 15)
        Me.tlpPrincipal.Controls.Add(Me.btnSalir, 17, 18)
        Me.tlpPrincipal.Controls.Add(Me.cbxUsarFiltrosFactura, 1, 18)
        Me.tlpPrincipal.Controls.Add(Me.cbxUsarfiltrosMovimiento, 1, 19)
        Me.tlpPrincipal.Controls.Add(Me.btnRefrescar, 5, 18)
        Me.tlpPrincipal.Controls.Add(Me.Label12, 0, 15)
        Me.tlpPrincipal.Controls.Add(Me.cbEstado, 2, 15)
        Me.tlpPrincipal.Controls.Add(Me.btnAbreCatalogoClientes, 4, 16)
        Me.tlpPrincipal.Controls.Add(Me.Label5, 0, 17)
        Me.tlpPrincipal.Controls.Add(Me.Label6, 4, 17)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaBusquedaFacturaInicio, 2, 17)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaBusquedaFacturaFin, 6, 17)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaBusquedaSalidaInicio, 12, 15)
        Me.tlpPrincipal.Controls.Add(Me.dtFechaBusquedaSalidaFin, 16, 15)
        Me.tlpPrincipal.Controls.Add(Me.cbRepartidor, 12, 13)
        Me.tlpPrincipal.Controls.Add(Me.dgvDoctosControl, 0, 0)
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
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.131414!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.630788!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(1621, 799)
        Me.tlpPrincipal.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 558)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Factura:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 638)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 40)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cliente:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 518)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sucursal:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label4, 7)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 481)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(561, 37)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Búsqueda por información de la factura"
        '
        'txtIdCliente
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtIdCliente, 2)
        Me.txtIdCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIdCliente.Location = New System.Drawing.Point(165, 641)
        Me.txtIdCliente.Name = "txtIdCliente"
        Me.txtIdCliente.Size = New System.Drawing.Size(156, 26)
        Me.txtIdCliente.TabIndex = 4
        '
        'txtNombreCliente
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtNombreCliente, 4)
        Me.txtNombreCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNombreCliente.Location = New System.Drawing.Point(408, 641)
        Me.txtNombreCliente.Name = "txtNombreCliente"
        Me.txtNombreCliente.Size = New System.Drawing.Size(318, 26)
        Me.txtNombreCliente.TabIndex = 5
        '
        'txtFactura
        '
        Me.tlpPrincipal.SetColumnSpan(Me.txtFactura, 3)
        Me.txtFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFactura.Location = New System.Drawing.Point(165, 561)
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.Size = New System.Drawing.Size(237, 26)
        Me.txtFactura.TabIndex = 6
        '
        'cbSucursal
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbSucursal, 3)
        Me.cbSucursal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(165, 521)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(237, 28)
        Me.cbSucursal.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(813, 518)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(156, 40)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Repartidor:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label8, 5)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(813, 558)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(399, 40)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Fechas de búsqueda:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label9, 5)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(813, 481)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(399, 37)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Búsqueda por información de viaje"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(813, 598)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 40)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "De:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1218, 598)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "A:"
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnSalir, 2)
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(1380, 721)
        Me.btnSalir.Name = "btnSalir"
        Me.tlpPrincipal.SetRowSpan(Me.btnSalir, 2)
        Me.btnSalir.Size = New System.Drawing.Size(156, 75)
        Me.btnSalir.TabIndex = 18
        Me.btnSalir.TabStop = False
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'cbxUsarFiltrosFactura
        '
        Me.cbxUsarFiltrosFactura.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxUsarFiltrosFactura, 4)
        Me.cbxUsarFiltrosFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxUsarFiltrosFactura.Location = New System.Drawing.Point(84, 721)
        Me.cbxUsarFiltrosFactura.Name = "cbxUsarFiltrosFactura"
        Me.cbxUsarFiltrosFactura.Size = New System.Drawing.Size(318, 34)
        Me.cbxUsarFiltrosFactura.TabIndex = 19
        Me.cbxUsarFiltrosFactura.Text = "Usar filtros factura"
        Me.cbxUsarFiltrosFactura.UseVisualStyleBackColor = True
        '
        'cbxUsarfiltrosMovimiento
        '
        Me.cbxUsarfiltrosMovimiento.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.cbxUsarfiltrosMovimiento, 4)
        Me.cbxUsarfiltrosMovimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxUsarfiltrosMovimiento.Location = New System.Drawing.Point(84, 761)
        Me.cbxUsarfiltrosMovimiento.Name = "cbxUsarfiltrosMovimiento"
        Me.cbxUsarfiltrosMovimiento.Size = New System.Drawing.Size(318, 35)
        Me.cbxUsarfiltrosMovimiento.TabIndex = 20
        Me.cbxUsarfiltrosMovimiento.Text = "Usar filtros movimiento"
        Me.cbxUsarfiltrosMovimiento.UseVisualStyleBackColor = True
        '
        'btnRefrescar
        '
        Me.btnRefrescar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.Location = New System.Drawing.Point(408, 721)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Size = New System.Drawing.Size(156, 75)
        Me.btnRefrescar.TabIndex = 21
        Me.btnRefrescar.Text = "&Mostrar"
        Me.btnRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefrescar.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(3, 598)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 40)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Estado:"
        '
        'cbEstado
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbEstado, 3)
        Me.cbEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEstado.FormattingEnabled = True
        Me.cbEstado.Location = New System.Drawing.Point(165, 601)
        Me.cbEstado.Name = "cbEstado"
        Me.cbEstado.Size = New System.Drawing.Size(237, 28)
        Me.cbEstado.TabIndex = 23
        '
        'btnAbreCatalogoClientes
        '
        Me.btnAbreCatalogoClientes.BackColor = System.Drawing.Color.White
        Me.btnAbreCatalogoClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAbreCatalogoClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbreCatalogoClientes.Image = CType(resources.GetObject("btnAbreCatalogoClientes.Image"), System.Drawing.Image)
        Me.btnAbreCatalogoClientes.Location = New System.Drawing.Point(327, 641)
        Me.btnAbreCatalogoClientes.Name = "btnAbreCatalogoClientes"
        Me.btnAbreCatalogoClientes.Size = New System.Drawing.Size(75, 34)
        Me.btnAbreCatalogoClientes.TabIndex = 24
        Me.btnAbreCatalogoClientes.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 678)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 40)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Facturadas entre:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.tlpPrincipal.SetColumnSpan(Me.Label6, 2)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(327, 678)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 40)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Y:"
        '
        'dtFechaBusquedaFacturaInicio
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaBusquedaFacturaInicio, 2)
        Me.dtFechaBusquedaFacturaInicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaBusquedaFacturaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaBusquedaFacturaInicio.Location = New System.Drawing.Point(165, 681)
        Me.dtFechaBusquedaFacturaInicio.Name = "dtFechaBusquedaFacturaInicio"
        Me.dtFechaBusquedaFacturaInicio.Size = New System.Drawing.Size(156, 26)
        Me.dtFechaBusquedaFacturaInicio.TabIndex = 27
        '
        'dtFechaBusquedaFacturaFin
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaBusquedaFacturaFin, 2)
        Me.dtFechaBusquedaFacturaFin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaBusquedaFacturaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaBusquedaFacturaFin.Location = New System.Drawing.Point(489, 681)
        Me.dtFechaBusquedaFacturaFin.Name = "dtFechaBusquedaFacturaFin"
        Me.dtFechaBusquedaFacturaFin.Size = New System.Drawing.Size(156, 26)
        Me.dtFechaBusquedaFacturaFin.TabIndex = 28
        '
        'dtFechaBusquedaSalidaInicio
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaBusquedaSalidaInicio, 2)
        Me.dtFechaBusquedaSalidaInicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaBusquedaSalidaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaBusquedaSalidaInicio.Location = New System.Drawing.Point(975, 601)
        Me.dtFechaBusquedaSalidaInicio.Name = "dtFechaBusquedaSalidaInicio"
        Me.dtFechaBusquedaSalidaInicio.Size = New System.Drawing.Size(156, 26)
        Me.dtFechaBusquedaSalidaInicio.TabIndex = 29
        '
        'dtFechaBusquedaSalidaFin
        '
        Me.tlpPrincipal.SetColumnSpan(Me.dtFechaBusquedaSalidaFin, 2)
        Me.dtFechaBusquedaSalidaFin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtFechaBusquedaSalidaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaBusquedaSalidaFin.Location = New System.Drawing.Point(1299, 601)
        Me.dtFechaBusquedaSalidaFin.Name = "dtFechaBusquedaSalidaFin"
        Me.dtFechaBusquedaSalidaFin.Size = New System.Drawing.Size(156, 26)
        Me.dtFechaBusquedaSalidaFin.TabIndex = 30
        '
        'cbRepartidor
        '
        Me.tlpPrincipal.SetColumnSpan(Me.cbRepartidor, 5)
        Me.cbRepartidor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbRepartidor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRepartidor.FormattingEnabled = True
        Me.cbRepartidor.Location = New System.Drawing.Point(975, 521)
        Me.cbRepartidor.Name = "cbRepartidor"
        Me.cbRepartidor.Size = New System.Drawing.Size(399, 28)
        Me.cbRepartidor.TabIndex = 31
        '
        'dgvDoctosControl
        '
        Me.dgvDoctosControl.AllowUserToAddRows = False
        Me.dgvDoctosControl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDoctosControl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DgvDoctosMovimiento, Me.DgvDoctosEstado, Me.DgvDoctosSucursal, Me.DgvDoctosFechaFact, Me.DgvDoctosEFactRAlm, Me.DgvDoctosRFactAlm, Me.DgvDoctosEAlmReparto, Me.DgvDoctosRCliente, Me.DgvDoctosEAlmFact, Me.DgvDoctosRFact, Me.DgvDoctosNombreCliente, Me.DgvDoctosVendedor})
        Me.tlpPrincipal.SetColumnSpan(Me.dgvDoctosControl, 20)
        Me.dgvDoctosControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDoctosControl.Location = New System.Drawing.Point(3, 3)
        Me.dgvDoctosControl.Name = "dgvDoctosControl"
        Me.dgvDoctosControl.RowHeadersVisible = False
        Me.dgvDoctosControl.RowHeadersWidth = 62
        Me.tlpPrincipal.SetRowSpan(Me.dgvDoctosControl, 12)
        Me.dgvDoctosControl.RowTemplate.Height = 28
        Me.dgvDoctosControl.Size = New System.Drawing.Size(1615, 475)
        Me.dgvDoctosControl.TabIndex = 32
        '
        'DgvDoctosMovimiento
        '
        Me.DgvDoctosMovimiento.HeaderText = "Movimiento"
        Me.DgvDoctosMovimiento.MinimumWidth = 8
        Me.DgvDoctosMovimiento.Name = "DgvDoctosMovimiento"
        Me.DgvDoctosMovimiento.ReadOnly = True
        Me.DgvDoctosMovimiento.Width = 150
        '
        'DgvDoctosEstado
        '
        Me.DgvDoctosEstado.HeaderText = "Estado"
        Me.DgvDoctosEstado.MinimumWidth = 8
        Me.DgvDoctosEstado.Name = "DgvDoctosEstado"
        Me.DgvDoctosEstado.ReadOnly = True
        Me.DgvDoctosEstado.Width = 150
        '
        'DgvDoctosSucursal
        '
        Me.DgvDoctosSucursal.HeaderText = "Sucursal"
        Me.DgvDoctosSucursal.MinimumWidth = 8
        Me.DgvDoctosSucursal.Name = "DgvDoctosSucursal"
        Me.DgvDoctosSucursal.ReadOnly = True
        Me.DgvDoctosSucursal.Width = 150
        '
        'DgvDoctosFechaFact
        '
        Me.DgvDoctosFechaFact.HeaderText = "Fecha. Fact"
        Me.DgvDoctosFechaFact.MinimumWidth = 8
        Me.DgvDoctosFechaFact.Name = "DgvDoctosFechaFact"
        Me.DgvDoctosFechaFact.ReadOnly = True
        Me.DgvDoctosFechaFact.Width = 150
        '
        'DgvDoctosEFactRAlm
        '
        Me.DgvDoctosEFactRAlm.HeaderText = "E Fact->Alm"
        Me.DgvDoctosEFactRAlm.MinimumWidth = 8
        Me.DgvDoctosEFactRAlm.Name = "DgvDoctosEFactRAlm"
        Me.DgvDoctosEFactRAlm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosEFactRAlm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosEFactRAlm.Width = 150
        '
        'DgvDoctosRFactAlm
        '
        Me.DgvDoctosRFactAlm.HeaderText = "R Fact->Alm"
        Me.DgvDoctosRFactAlm.MinimumWidth = 8
        Me.DgvDoctosRFactAlm.Name = "DgvDoctosRFactAlm"
        Me.DgvDoctosRFactAlm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosRFactAlm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosRFactAlm.Width = 150
        '
        'DgvDoctosEAlmReparto
        '
        Me.DgvDoctosEAlmReparto.HeaderText = "E Alm->Reparto"
        Me.DgvDoctosEAlmReparto.MinimumWidth = 8
        Me.DgvDoctosEAlmReparto.Name = "DgvDoctosEAlmReparto"
        Me.DgvDoctosEAlmReparto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosEAlmReparto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosEAlmReparto.Width = 150
        '
        'DgvDoctosRCliente
        '
        Me.DgvDoctosRCliente.HeaderText = "E Alm->R Cliente"
        Me.DgvDoctosRCliente.MinimumWidth = 8
        Me.DgvDoctosRCliente.Name = "DgvDoctosRCliente"
        Me.DgvDoctosRCliente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosRCliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosRCliente.Width = 150
        '
        'DgvDoctosEAlmFact
        '
        Me.DgvDoctosEAlmFact.HeaderText = "E Alm->R Fact"
        Me.DgvDoctosEAlmFact.MinimumWidth = 8
        Me.DgvDoctosEAlmFact.Name = "DgvDoctosEAlmFact"
        Me.DgvDoctosEAlmFact.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosEAlmFact.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosEAlmFact.Width = 150
        '
        'DgvDoctosRFact
        '
        Me.DgvDoctosRFact.HeaderText = "R Alm->Fact"
        Me.DgvDoctosRFact.MinimumWidth = 8
        Me.DgvDoctosRFact.Name = "DgvDoctosRFact"
        Me.DgvDoctosRFact.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDoctosRFact.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DgvDoctosRFact.Width = 150
        '
        'DgvDoctosNombreCliente
        '
        Me.DgvDoctosNombreCliente.HeaderText = "Cliente"
        Me.DgvDoctosNombreCliente.MinimumWidth = 8
        Me.DgvDoctosNombreCliente.Name = "DgvDoctosNombreCliente"
        Me.DgvDoctosNombreCliente.ReadOnly = True
        Me.DgvDoctosNombreCliente.Width = 150
        '
        'DgvDoctosVendedor
        '
        Me.DgvDoctosVendedor.HeaderText = "Vendedor"
        Me.DgvDoctosVendedor.MinimumWidth = 8
        Me.DgvDoctosVendedor.Name = "DgvDoctosVendedor"
        Me.DgvDoctosVendedor.ReadOnly = True
        Me.DgvDoctosVendedor.Width = 150
        '
        'frmDocumentoControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1621, 799)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Name = "frmDocumentoControl"
        Me.Text = "Documento de control"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        CType(Me.dgvDoctosControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtIdCliente As TextBox
    Friend WithEvents txtNombreCliente As TextBox
    Friend WithEvents txtFactura As TextBox
    Friend WithEvents cbSucursal As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents btnSalir As Button
    Friend WithEvents cbxUsarFiltrosFactura As CheckBox
    Friend WithEvents cbxUsarfiltrosMovimiento As CheckBox
    Friend WithEvents btnRefrescar As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents cbEstado As ComboBox
    Friend WithEvents btnAbreCatalogoClientes As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dtFechaBusquedaFacturaInicio As DateTimePicker
    Friend WithEvents dtFechaBusquedaFacturaFin As DateTimePicker
    Friend WithEvents dtFechaBusquedaSalidaInicio As DateTimePicker
    Friend WithEvents dtFechaBusquedaSalidaFin As DateTimePicker
    Friend WithEvents cbRepartidor As ComboBox
    Friend WithEvents dgvDoctosControl As DataGridView
    Friend WithEvents DgvDoctosMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents DgvDoctosEstado As DataGridViewTextBoxColumn
    Friend WithEvents DgvDoctosSucursal As DataGridViewTextBoxColumn
    Friend WithEvents DgvDoctosFechaFact As DataGridViewTextBoxColumn
    Friend WithEvents DgvDoctosEFactRAlm As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosRFactAlm As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosEAlmReparto As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosRCliente As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosEAlmFact As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosRFact As DataGridViewCheckBoxColumn
    Friend WithEvents DgvDoctosNombreCliente As DataGridViewTextBoxColumn
    Friend WithEvents DgvDoctosVendedor As DataGridViewTextBoxColumn
End Class
