<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMercancia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMercancia))
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.lblMercanciasGeneral = New System.Windows.Forms.Label()
        Me.dgvMercanciasMovimiento = New System.Windows.Forms.DataGridView()
        Me.ClmIdInterno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmEsArticuloInterno = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClmArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmDescripcionArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmCadProdServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmFamiliaSat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmCveUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmPeso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBuscarCatalogo = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCveMatPel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFraccionArancelaria = New System.Windows.Forms.Label()
        Me.lblPedimento = New System.Windows.Forms.Label()
        Me.btnDetalle = New System.Windows.Forms.Button()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtClaveProdServ = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.txtClaveUnidad = New System.Windows.Forms.TextBox()
        Me.txtUnidad = New System.Windows.Forms.TextBox()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.numAnchura = New System.Windows.Forms.NumericUpDown()
        Me.numAltura = New System.Windows.Forms.NumericUpDown()
        Me.numLongitud = New System.Windows.Forms.NumericUpDown()
        Me.txtIdArticulo = New System.Windows.Forms.TextBox()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.txtFamiliaSat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCveMaterial = New System.Windows.Forms.TextBox()
        Me.txtMaterial = New System.Windows.Forms.TextBox()
        Me.txtCveEmbalaje = New System.Windows.Forms.TextBox()
        Me.txtEmbalaje = New System.Windows.Forms.TextBox()
        Me.lblCveEmbalaje = New System.Windows.Forms.Label()
        Me.txtFraccionArancelaria = New System.Windows.Forms.TextBox()
        Me.txtPedimento = New System.Windows.Forms.TextBox()
        Me.lblMatPel = New System.Windows.Forms.Label()
        Me.lblEmbalaje = New System.Windows.Forms.Label()
        Me.lblImportar = New System.Windows.Forms.Label()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.lblEmpresa = New System.Windows.Forms.Label()
        Me.txtEmpresa = New System.Windows.Forms.TextBox()
        Me.rbArticuloNoEnCatalogo = New System.Windows.Forms.RadioButton()
        Me.rbArticuloCatalogo = New System.Windows.Forms.RadioButton()
        Me.rbDimensionesPulgadas = New System.Windows.Forms.RadioButton()
        Me.rbDimensionesCentimetros = New System.Windows.Forms.RadioButton()
        Me.rbPeligrosoNo = New System.Windows.Forms.RadioButton()
        Me.rbPeligrosoSi = New System.Windows.Forms.RadioButton()
        Me.rbImportadoNo = New System.Windows.Forms.RadioButton()
        Me.rbImportadoSi = New System.Windows.Forms.RadioButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.pnlDimensiones = New System.Windows.Forms.Panel()
        Me.pnlPeligroso = New System.Windows.Forms.Panel()
        Me.pnlImportado = New System.Windows.Forms.Panel()
        CType(Me.dgvMercanciasMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAnchura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLongitud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(29, 212)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(112, 20)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "Dimensiones"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.IndianRed
        Me.Label76.Location = New System.Drawing.Point(29, 172)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(234, 30)
        Me.Label76.TabIndex = 12
        Me.Label76.Text = "Peso por unidad: *"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.IndianRed
        Me.Label73.Location = New System.Drawing.Point(29, 143)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(98, 20)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "Cantidad: *"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.IndianRed
        Me.Label71.Location = New System.Drawing.Point(29, 108)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(163, 20)
        Me.Label71.TabIndex = 6
        Me.Label71.Text = "Clave ProdServ: * +"
        '
        'lblMercanciasGeneral
        '
        Me.lblMercanciasGeneral.AutoSize = True
        Me.lblMercanciasGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMercanciasGeneral.Location = New System.Drawing.Point(4, 20)
        Me.lblMercanciasGeneral.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMercanciasGeneral.Name = "lblMercanciasGeneral"
        Me.lblMercanciasGeneral.Size = New System.Drawing.Size(117, 22)
        Me.lblMercanciasGeneral.TabIndex = 0
        Me.lblMercanciasGeneral.Text = "Mercancías:"
        '
        'dgvMercanciasMovimiento
        '
        Me.dgvMercanciasMovimiento.AllowUserToAddRows = False
        Me.dgvMercanciasMovimiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMercanciasMovimiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClmIdInterno, Me.ClmEsArticuloInterno, Me.ClmArticulo, Me.ClmDescripcionArticulo, Me.ClmCadProdServ, Me.ClmFamiliaSat, Me.ClmCveUnidad, Me.ClmUnidad, Me.ClmCantidad, Me.ClmPeso})
        Me.dgvMercanciasMovimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMercanciasMovimiento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvMercanciasMovimiento.Location = New System.Drawing.Point(0, 0)
        Me.dgvMercanciasMovimiento.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvMercanciasMovimiento.Name = "dgvMercanciasMovimiento"
        Me.dgvMercanciasMovimiento.RowHeadersVisible = False
        Me.dgvMercanciasMovimiento.RowHeadersWidth = 62
        Me.dgvMercanciasMovimiento.Size = New System.Drawing.Size(1274, 212)
        Me.dgvMercanciasMovimiento.TabIndex = 1
        '
        'ClmIdInterno
        '
        Me.ClmIdInterno.HeaderText = "Id"
        Me.ClmIdInterno.MinimumWidth = 8
        Me.ClmIdInterno.Name = "ClmIdInterno"
        Me.ClmIdInterno.ReadOnly = True
        Me.ClmIdInterno.Width = 150
        '
        'ClmEsArticuloInterno
        '
        Me.ClmEsArticuloInterno.HeaderText = "Art. de Catálogo"
        Me.ClmEsArticuloInterno.MinimumWidth = 8
        Me.ClmEsArticuloInterno.Name = "ClmEsArticuloInterno"
        Me.ClmEsArticuloInterno.ReadOnly = True
        Me.ClmEsArticuloInterno.Width = 150
        '
        'ClmArticulo
        '
        Me.ClmArticulo.HeaderText = "Articulo"
        Me.ClmArticulo.MinimumWidth = 8
        Me.ClmArticulo.Name = "ClmArticulo"
        Me.ClmArticulo.ReadOnly = True
        Me.ClmArticulo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmArticulo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmArticulo.Width = 150
        '
        'ClmDescripcionArticulo
        '
        Me.ClmDescripcionArticulo.HeaderText = "Descripción"
        Me.ClmDescripcionArticulo.MinimumWidth = 8
        Me.ClmDescripcionArticulo.Name = "ClmDescripcionArticulo"
        Me.ClmDescripcionArticulo.ReadOnly = True
        Me.ClmDescripcionArticulo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmDescripcionArticulo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmDescripcionArticulo.Width = 150
        '
        'ClmCadProdServ
        '
        Me.ClmCadProdServ.HeaderText = "CadProdServ"
        Me.ClmCadProdServ.MinimumWidth = 8
        Me.ClmCadProdServ.Name = "ClmCadProdServ"
        Me.ClmCadProdServ.ReadOnly = True
        Me.ClmCadProdServ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmCadProdServ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmCadProdServ.Width = 150
        '
        'ClmFamiliaSat
        '
        Me.ClmFamiliaSat.HeaderText = "Familia SAT"
        Me.ClmFamiliaSat.MinimumWidth = 8
        Me.ClmFamiliaSat.Name = "ClmFamiliaSat"
        Me.ClmFamiliaSat.ReadOnly = True
        Me.ClmFamiliaSat.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmFamiliaSat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmFamiliaSat.Width = 150
        '
        'ClmCveUnidad
        '
        Me.ClmCveUnidad.HeaderText = "CveUnidad"
        Me.ClmCveUnidad.MinimumWidth = 8
        Me.ClmCveUnidad.Name = "ClmCveUnidad"
        Me.ClmCveUnidad.ReadOnly = True
        Me.ClmCveUnidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmCveUnidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmCveUnidad.Width = 150
        '
        'ClmUnidad
        '
        Me.ClmUnidad.HeaderText = "Unidad"
        Me.ClmUnidad.MinimumWidth = 8
        Me.ClmUnidad.Name = "ClmUnidad"
        Me.ClmUnidad.ReadOnly = True
        Me.ClmUnidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmUnidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmUnidad.Width = 150
        '
        'ClmCantidad
        '
        Me.ClmCantidad.HeaderText = "Cantidad"
        Me.ClmCantidad.MinimumWidth = 8
        Me.ClmCantidad.Name = "ClmCantidad"
        Me.ClmCantidad.ReadOnly = True
        Me.ClmCantidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ClmCantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ClmCantidad.Width = 150
        '
        'ClmPeso
        '
        Me.ClmPeso.HeaderText = "Peso (Kg)"
        Me.ClmPeso.MinimumWidth = 8
        Me.ClmPeso.Name = "ClmPeso"
        Me.ClmPeso.ReadOnly = True
        Me.ClmPeso.Width = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 10)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Artículo:"
        '
        'btnBuscarCatalogo
        '
        Me.btnBuscarCatalogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarCatalogo.Image = CType(resources.GetObject("btnBuscarCatalogo.Image"), System.Drawing.Image)
        Me.btnBuscarCatalogo.Location = New System.Drawing.Point(415, 8)
        Me.btnBuscarCatalogo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuscarCatalogo.Name = "btnBuscarCatalogo"
        Me.btnBuscarCatalogo.Size = New System.Drawing.Size(74, 52)
        Me.btnBuscarCatalogo.TabIndex = 5
        Me.btnBuscarCatalogo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 245)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Material peligroso"
        '
        'lblCveMatPel
        '
        Me.lblCveMatPel.AutoSize = True
        Me.lblCveMatPel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCveMatPel.Location = New System.Drawing.Point(30, 275)
        Me.lblCveMatPel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCveMatPel.Name = "lblCveMatPel"
        Me.lblCveMatPel.Size = New System.Drawing.Size(138, 20)
        Me.lblCveMatPel.TabIndex = 20
        Me.lblCveMatPel.Text = "Cve Material: +"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 347)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Importado:"
        '
        'lblFraccionArancelaria
        '
        Me.lblFraccionArancelaria.AutoSize = True
        Me.lblFraccionArancelaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFraccionArancelaria.Location = New System.Drawing.Point(30, 382)
        Me.lblFraccionArancelaria.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFraccionArancelaria.Name = "lblFraccionArancelaria"
        Me.lblFraccionArancelaria.Size = New System.Drawing.Size(188, 20)
        Me.lblFraccionArancelaria.TabIndex = 22
        Me.lblFraccionArancelaria.Text = "Fracción arancelaria:"
        '
        'lblPedimento
        '
        Me.lblPedimento.AutoSize = True
        Me.lblPedimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedimento.Location = New System.Drawing.Point(584, 382)
        Me.lblPedimento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPedimento.Name = "lblPedimento"
        Me.lblPedimento.Size = New System.Drawing.Size(103, 20)
        Me.lblPedimento.TabIndex = 23
        Me.lblPedimento.Text = "Pedimento:"
        '
        'btnDetalle
        '
        Me.btnDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetalle.Image = CType(resources.GetObject("btnDetalle.Image"), System.Drawing.Image)
        Me.btnDetalle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDetalle.Location = New System.Drawing.Point(774, 10)
        Me.btnDetalle.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDetalle.Name = "btnDetalle"
        Me.btnDetalle.Size = New System.Drawing.Size(117, 43)
        Me.btnDetalle.TabIndex = 24
        Me.btnDetalle.Text = "&Detalle"
        Me.btnDetalle.UseVisualStyleBackColor = True
        '
        'btnNuevo
        '
        Me.btnNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuevo.Location = New System.Drawing.Point(900, 10)
        Me.btnNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(117, 43)
        Me.btnNuevo.TabIndex = 25
        Me.btnNuevo.Text = "&Nuevo"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnGuardar
        '
        Me.btnGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGuardar.Location = New System.Drawing.Point(1026, 10)
        Me.btnGuardar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(117, 43)
        Me.btnGuardar.TabIndex = 26
        Me.btnGuardar.Text = "&Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'btnEliminar
        '
        Me.btnEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminar.Image = CType(resources.GetObject("btnEliminar.Image"), System.Drawing.Image)
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.Location = New System.Drawing.Point(1152, 10)
        Me.btnEliminar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(117, 43)
        Me.btnEliminar.TabIndex = 27
        Me.btnEliminar.Text = "&Eliminar"
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(30, 77)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Id. de artículo:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(534, 81)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Artículo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.IndianRed
        Me.Label10.Location = New System.Drawing.Point(534, 112)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 20)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Familia SAT: * +"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.IndianRed
        Me.Label11.Location = New System.Drawing.Point(534, 150)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(153, 20)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Clave unidad: * +"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.IndianRed
        Me.Label12.Location = New System.Drawing.Point(868, 152)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 20)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Unidad: *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.IndianRed
        Me.Label13.Location = New System.Drawing.Point(534, 181)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(119, 20)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Valor (MXN):"
        '
        'txtClaveProdServ
        '
        Me.txtClaveProdServ.Location = New System.Drawing.Point(219, 113)
        Me.txtClaveProdServ.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtClaveProdServ.Name = "txtClaveProdServ"
        Me.txtClaveProdServ.Size = New System.Drawing.Size(241, 26)
        Me.txtClaveProdServ.TabIndex = 34
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(219, 145)
        Me.txtCantidad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(241, 26)
        Me.txtCantidad.TabIndex = 35
        '
        'txtPeso
        '
        Me.txtPeso.Location = New System.Drawing.Point(219, 177)
        Me.txtPeso.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(241, 26)
        Me.txtPeso.TabIndex = 36
        '
        'txtClaveUnidad
        '
        Me.txtClaveUnidad.Location = New System.Drawing.Point(723, 149)
        Me.txtClaveUnidad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtClaveUnidad.Name = "txtClaveUnidad"
        Me.txtClaveUnidad.Size = New System.Drawing.Size(115, 26)
        Me.txtClaveUnidad.TabIndex = 37
        '
        'txtUnidad
        '
        Me.txtUnidad.Location = New System.Drawing.Point(975, 149)
        Me.txtUnidad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.Size = New System.Drawing.Size(241, 26)
        Me.txtUnidad.TabIndex = 38
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(723, 181)
        Me.txtValor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(304, 26)
        Me.txtValor.TabIndex = 39
        '
        'numAnchura
        '
        Me.numAnchura.Location = New System.Drawing.Point(725, 237)
        Me.numAnchura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.numAnchura.Name = "numAnchura"
        Me.numAnchura.Size = New System.Drawing.Size(117, 26)
        Me.numAnchura.TabIndex = 40
        '
        'numAltura
        '
        Me.numAltura.Location = New System.Drawing.Point(898, 237)
        Me.numAltura.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.numAltura.Name = "numAltura"
        Me.numAltura.Size = New System.Drawing.Size(117, 26)
        Me.numAltura.TabIndex = 41
        '
        'numLongitud
        '
        Me.numLongitud.Location = New System.Drawing.Point(1049, 237)
        Me.numLongitud.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.numLongitud.Name = "numLongitud"
        Me.numLongitud.Size = New System.Drawing.Size(130, 26)
        Me.numLongitud.TabIndex = 42
        '
        'txtIdArticulo
        '
        Me.txtIdArticulo.Location = New System.Drawing.Point(219, 82)
        Me.txtIdArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtIdArticulo.Name = "txtIdArticulo"
        Me.txtIdArticulo.Size = New System.Drawing.Size(241, 26)
        Me.txtIdArticulo.TabIndex = 43
        '
        'txtArticulo
        '
        Me.txtArticulo.Location = New System.Drawing.Point(723, 86)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(493, 26)
        Me.txtArticulo.TabIndex = 44
        '
        'txtFamiliaSat
        '
        Me.txtFamiliaSat.Location = New System.Drawing.Point(723, 117)
        Me.txtFamiliaSat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFamiliaSat.Name = "txtFamiliaSat"
        Me.txtFamiliaSat.Size = New System.Drawing.Size(493, 26)
        Me.txtFamiliaSat.TabIndex = 45
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(746, 212)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 20)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Anchura:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(920, 214)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 20)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Altura:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1068, 214)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 20)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Longitud:"
        '
        'txtCveMaterial
        '
        Me.txtCveMaterial.Location = New System.Drawing.Point(219, 280)
        Me.txtCveMaterial.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCveMaterial.Name = "txtCveMaterial"
        Me.txtCveMaterial.Size = New System.Drawing.Size(178, 26)
        Me.txtCveMaterial.TabIndex = 53
        '
        'txtMaterial
        '
        Me.txtMaterial.Location = New System.Drawing.Point(648, 275)
        Me.txtMaterial.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.Size = New System.Drawing.Size(556, 26)
        Me.txtMaterial.TabIndex = 54
        '
        'txtCveEmbalaje
        '
        Me.txtCveEmbalaje.Location = New System.Drawing.Point(219, 310)
        Me.txtCveEmbalaje.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtCveEmbalaje.Name = "txtCveEmbalaje"
        Me.txtCveEmbalaje.Size = New System.Drawing.Size(178, 26)
        Me.txtCveEmbalaje.TabIndex = 55
        '
        'txtEmbalaje
        '
        Me.txtEmbalaje.Location = New System.Drawing.Point(648, 307)
        Me.txtEmbalaje.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEmbalaje.Name = "txtEmbalaje"
        Me.txtEmbalaje.Size = New System.Drawing.Size(556, 26)
        Me.txtEmbalaje.TabIndex = 56
        '
        'lblCveEmbalaje
        '
        Me.lblCveEmbalaje.AutoSize = True
        Me.lblCveEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCveEmbalaje.Location = New System.Drawing.Point(30, 310)
        Me.lblCveEmbalaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCveEmbalaje.Name = "lblCveEmbalaje"
        Me.lblCveEmbalaje.Size = New System.Drawing.Size(147, 20)
        Me.lblCveEmbalaje.TabIndex = 57
        Me.lblCveEmbalaje.Text = "Cve Embalaje: +"
        '
        'txtFraccionArancelaria
        '
        Me.txtFraccionArancelaria.Location = New System.Drawing.Point(219, 381)
        Me.txtFraccionArancelaria.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFraccionArancelaria.Name = "txtFraccionArancelaria"
        Me.txtFraccionArancelaria.Size = New System.Drawing.Size(304, 26)
        Me.txtFraccionArancelaria.TabIndex = 58
        '
        'txtPedimento
        '
        Me.txtPedimento.Location = New System.Drawing.Point(711, 381)
        Me.txtPedimento.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPedimento.Name = "txtPedimento"
        Me.txtPedimento.Size = New System.Drawing.Size(493, 26)
        Me.txtPedimento.TabIndex = 59
        '
        'lblMatPel
        '
        Me.lblMatPel.AutoSize = True
        Me.lblMatPel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatPel.Location = New System.Drawing.Point(471, 275)
        Me.lblMatPel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMatPel.Name = "lblMatPel"
        Me.lblMatPel.Size = New System.Drawing.Size(100, 20)
        Me.lblMatPel.TabIndex = 60
        Me.lblMatPel.Text = "Material: +"
        '
        'lblEmbalaje
        '
        Me.lblEmbalaje.AutoSize = True
        Me.lblEmbalaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmbalaje.Location = New System.Drawing.Point(471, 313)
        Me.lblEmbalaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmbalaje.Name = "lblEmbalaje"
        Me.lblEmbalaje.Size = New System.Drawing.Size(109, 20)
        Me.lblEmbalaje.TabIndex = 61
        Me.lblEmbalaje.Text = "Embalaje: +"
        '
        'lblImportar
        '
        Me.lblImportar.AutoSize = True
        Me.lblImportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportar.Location = New System.Drawing.Point(942, 20)
        Me.lblImportar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblImportar.Name = "lblImportar"
        Me.lblImportar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblImportar.Size = New System.Drawing.Size(190, 20)
        Me.lblImportar.TabIndex = 64
        Me.lblImportar.Text = "Importar movimientos"
        '
        'btnImportar
        '
        Me.btnImportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.Location = New System.Drawing.Point(1140, 10)
        Me.btnImportar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnImportar.Size = New System.Drawing.Size(130, 47)
        Me.btnImportar.TabIndex = 65
        Me.btnImportar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiar.Image = CType(resources.GetObject("btnLimpiar.Image"), System.Drawing.Image)
        Me.btnLimpiar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpiar.Location = New System.Drawing.Point(648, 10)
        Me.btnLimpiar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(117, 43)
        Me.btnLimpiar.TabIndex = 66
        Me.btnLimpiar.Text = "&Limpiar"
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'lblEmpresa
        '
        Me.lblEmpresa.AutoSize = True
        Me.lblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpresa.Location = New System.Drawing.Point(941, 60)
        Me.lblEmpresa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(89, 20)
        Me.lblEmpresa.TabIndex = 67
        Me.lblEmpresa.Text = "Empresa:"
        Me.lblEmpresa.Visible = False
        '
        'txtEmpresa
        '
        Me.txtEmpresa.Location = New System.Drawing.Point(1038, 58)
        Me.txtEmpresa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(178, 26)
        Me.txtEmpresa.TabIndex = 68
        Me.txtEmpresa.Visible = False
        '
        'rbArticuloNoEnCatalogo
        '
        Me.rbArticuloNoEnCatalogo.AutoSize = True
        Me.rbArticuloNoEnCatalogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbArticuloNoEnCatalogo.Location = New System.Drawing.Point(217, 39)
        Me.rbArticuloNoEnCatalogo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbArticuloNoEnCatalogo.Name = "rbArticuloNoEnCatalogo"
        Me.rbArticuloNoEnCatalogo.Size = New System.Drawing.Size(190, 24)
        Me.rbArticuloNoEnCatalogo.TabIndex = 5
        Me.rbArticuloNoEnCatalogo.TabStop = True
        Me.rbArticuloNoEnCatalogo.Text = "Fuera del catálogo"
        Me.rbArticuloNoEnCatalogo.UseVisualStyleBackColor = True
        '
        'rbArticuloCatalogo
        '
        Me.rbArticuloCatalogo.AutoSize = True
        Me.rbArticuloCatalogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbArticuloCatalogo.Location = New System.Drawing.Point(216, 10)
        Me.rbArticuloCatalogo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbArticuloCatalogo.Name = "rbArticuloCatalogo"
        Me.rbArticuloCatalogo.Size = New System.Drawing.Size(140, 24)
        Me.rbArticuloCatalogo.TabIndex = 4
        Me.rbArticuloCatalogo.TabStop = True
        Me.rbArticuloCatalogo.Text = "Del catálogo"
        Me.rbArticuloCatalogo.UseVisualStyleBackColor = True
        '
        'rbDimensionesPulgadas
        '
        Me.rbDimensionesPulgadas.AutoSize = True
        Me.rbDimensionesPulgadas.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbDimensionesPulgadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDimensionesPulgadas.Location = New System.Drawing.Point(126, 0)
        Me.rbDimensionesPulgadas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbDimensionesPulgadas.Name = "rbDimensionesPulgadas"
        Me.rbDimensionesPulgadas.Size = New System.Drawing.Size(111, 24)
        Me.rbDimensionesPulgadas.TabIndex = 75
        Me.rbDimensionesPulgadas.TabStop = True
        Me.rbDimensionesPulgadas.Text = "Pulgadas"
        Me.rbDimensionesPulgadas.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbDimensionesPulgadas.UseVisualStyleBackColor = True
        '
        'rbDimensionesCentimetros
        '
        Me.rbDimensionesCentimetros.AutoSize = True
        Me.rbDimensionesCentimetros.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbDimensionesCentimetros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDimensionesCentimetros.Location = New System.Drawing.Point(0, 0)
        Me.rbDimensionesCentimetros.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbDimensionesCentimetros.Name = "rbDimensionesCentimetros"
        Me.rbDimensionesCentimetros.Size = New System.Drawing.Size(62, 24)
        Me.rbDimensionesCentimetros.TabIndex = 74
        Me.rbDimensionesCentimetros.TabStop = True
        Me.rbDimensionesCentimetros.Text = "CM"
        Me.rbDimensionesCentimetros.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbDimensionesCentimetros.UseVisualStyleBackColor = True
        '
        'rbPeligrosoNo
        '
        Me.rbPeligrosoNo.AutoSize = True
        Me.rbPeligrosoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPeligrosoNo.Location = New System.Drawing.Point(126, 0)
        Me.rbPeligrosoNo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbPeligrosoNo.Name = "rbPeligrosoNo"
        Me.rbPeligrosoNo.Size = New System.Drawing.Size(57, 24)
        Me.rbPeligrosoNo.TabIndex = 53
        Me.rbPeligrosoNo.TabStop = True
        Me.rbPeligrosoNo.Text = "No"
        Me.rbPeligrosoNo.UseVisualStyleBackColor = True
        '
        'rbPeligrosoSi
        '
        Me.rbPeligrosoSi.AutoSize = True
        Me.rbPeligrosoSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPeligrosoSi.Location = New System.Drawing.Point(0, 0)
        Me.rbPeligrosoSi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbPeligrosoSi.Name = "rbPeligrosoSi"
        Me.rbPeligrosoSi.Size = New System.Drawing.Size(51, 24)
        Me.rbPeligrosoSi.TabIndex = 52
        Me.rbPeligrosoSi.TabStop = True
        Me.rbPeligrosoSi.Text = "Sí"
        Me.rbPeligrosoSi.UseVisualStyleBackColor = True
        '
        'rbImportadoNo
        '
        Me.rbImportadoNo.AutoSize = True
        Me.rbImportadoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImportadoNo.Location = New System.Drawing.Point(130, 0)
        Me.rbImportadoNo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbImportadoNo.Name = "rbImportadoNo"
        Me.rbImportadoNo.Size = New System.Drawing.Size(57, 24)
        Me.rbImportadoNo.TabIndex = 64
        Me.rbImportadoNo.TabStop = True
        Me.rbImportadoNo.Text = "No"
        Me.rbImportadoNo.UseVisualStyleBackColor = True
        '
        'rbImportadoSi
        '
        Me.rbImportadoSi.AutoSize = True
        Me.rbImportadoSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImportadoSi.Location = New System.Drawing.Point(0, 0)
        Me.rbImportadoSi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbImportadoSi.Name = "rbImportadoSi"
        Me.rbImportadoSi.Size = New System.Drawing.Size(51, 24)
        Me.rbImportadoSi.TabIndex = 63
        Me.rbImportadoSi.TabStop = True
        Me.rbImportadoSi.Text = "Sí"
        Me.rbImportadoSi.UseVisualStyleBackColor = True
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblMercanciasGeneral)
        Me.pnlHeader.Controls.Add(Me.lblImportar)
        Me.pnlHeader.Controls.Add(Me.btnImportar)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1274, 61)
        Me.pnlHeader.TabIndex = 2
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.dgvMercanciasMovimiento)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBody.Location = New System.Drawing.Point(0, 61)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1274, 212)
        Me.pnlBody.TabIndex = 3
        '
        'pnlDimensiones
        '
        Me.pnlDimensiones.Controls.Add(Me.rbDimensionesCentimetros)
        Me.pnlDimensiones.Controls.Add(Me.rbDimensionesPulgadas)
        Me.pnlDimensiones.Location = New System.Drawing.Point(223, 212)
        Me.pnlDimensiones.Name = "pnlDimensiones"
        Me.pnlDimensiones.Size = New System.Drawing.Size(240, 26)
        Me.pnlDimensiones.TabIndex = 74
        '
        'pnlPeligroso
        '
        Me.pnlPeligroso.Controls.Add(Me.rbPeligrosoSi)
        Me.pnlPeligroso.Controls.Add(Me.rbPeligrosoNo)
        Me.pnlPeligroso.Location = New System.Drawing.Point(223, 245)
        Me.pnlPeligroso.Name = "pnlPeligroso"
        Me.pnlPeligroso.Size = New System.Drawing.Size(183, 26)
        Me.pnlPeligroso.TabIndex = 52
        '
        'pnlImportado
        '
        Me.pnlImportado.Controls.Add(Me.rbImportadoSi)
        Me.pnlImportado.Controls.Add(Me.rbImportadoNo)
        Me.pnlImportado.Location = New System.Drawing.Point(219, 347)
        Me.pnlImportado.Name = "pnlImportado"
        Me.pnlImportado.Size = New System.Drawing.Size(187, 26)
        Me.pnlImportado.TabIndex = 63
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.rbArticuloNoEnCatalogo)
        Me.pnlFooter.Controls.Add(Me.rbArticuloCatalogo)
        Me.pnlFooter.Controls.Add(Me.pnlImportado)
        Me.pnlFooter.Controls.Add(Me.pnlPeligroso)
        Me.pnlFooter.Controls.Add(Me.Label13)
        Me.pnlFooter.Controls.Add(Me.pnlDimensiones)
        Me.pnlFooter.Controls.Add(Me.Label79)
        Me.pnlFooter.Controls.Add(Me.btnNuevo)
        Me.pnlFooter.Controls.Add(Me.Label76)
        Me.pnlFooter.Controls.Add(Me.btnLimpiar)
        Me.pnlFooter.Controls.Add(Me.Label73)
        Me.pnlFooter.Controls.Add(Me.btnEliminar)
        Me.pnlFooter.Controls.Add(Me.Label71)
        Me.pnlFooter.Controls.Add(Me.Label3)
        Me.pnlFooter.Controls.Add(Me.btnGuardar)
        Me.pnlFooter.Controls.Add(Me.lblCveMatPel)
        Me.pnlFooter.Controls.Add(Me.Label2)
        Me.pnlFooter.Controls.Add(Me.Label5)
        Me.pnlFooter.Controls.Add(Me.btnBuscarCatalogo)
        Me.pnlFooter.Controls.Add(Me.lblFraccionArancelaria)
        Me.pnlFooter.Controls.Add(Me.btnDetalle)
        Me.pnlFooter.Controls.Add(Me.lblPedimento)
        Me.pnlFooter.Controls.Add(Me.Label8)
        Me.pnlFooter.Controls.Add(Me.txtIdArticulo)
        Me.pnlFooter.Controls.Add(Me.Label9)
        Me.pnlFooter.Controls.Add(Me.txtEmpresa)
        Me.pnlFooter.Controls.Add(Me.Label10)
        Me.pnlFooter.Controls.Add(Me.lblEmpresa)
        Me.pnlFooter.Controls.Add(Me.Label11)
        Me.pnlFooter.Controls.Add(Me.lblEmbalaje)
        Me.pnlFooter.Controls.Add(Me.Label12)
        Me.pnlFooter.Controls.Add(Me.lblMatPel)
        Me.pnlFooter.Controls.Add(Me.txtPedimento)
        Me.pnlFooter.Controls.Add(Me.txtClaveProdServ)
        Me.pnlFooter.Controls.Add(Me.txtFraccionArancelaria)
        Me.pnlFooter.Controls.Add(Me.txtCantidad)
        Me.pnlFooter.Controls.Add(Me.lblCveEmbalaje)
        Me.pnlFooter.Controls.Add(Me.txtPeso)
        Me.pnlFooter.Controls.Add(Me.txtEmbalaje)
        Me.pnlFooter.Controls.Add(Me.txtClaveUnidad)
        Me.pnlFooter.Controls.Add(Me.txtCveEmbalaje)
        Me.pnlFooter.Controls.Add(Me.txtUnidad)
        Me.pnlFooter.Controls.Add(Me.txtMaterial)
        Me.pnlFooter.Controls.Add(Me.txtValor)
        Me.pnlFooter.Controls.Add(Me.txtCveMaterial)
        Me.pnlFooter.Controls.Add(Me.numAnchura)
        Me.pnlFooter.Controls.Add(Me.Label16)
        Me.pnlFooter.Controls.Add(Me.numAltura)
        Me.pnlFooter.Controls.Add(Me.Label15)
        Me.pnlFooter.Controls.Add(Me.numLongitud)
        Me.pnlFooter.Controls.Add(Me.Label14)
        Me.pnlFooter.Controls.Add(Me.txtFamiliaSat)
        Me.pnlFooter.Controls.Add(Me.txtArticulo)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFooter.Location = New System.Drawing.Point(0, 273)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(1274, 479)
        Me.pnlFooter.TabIndex = 4
        '
        'frmMercancia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 752)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmMercancia"
        Me.Text = "frmMercancia"
        CType(Me.dgvMercanciasMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAnchura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLongitud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMercanciasGeneral As Label
    Friend WithEvents dgvMercanciasMovimiento As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents btnBuscarCatalogo As Button
    Friend WithEvents Label71 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblCveMatPel As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblFraccionArancelaria As Label
    Friend WithEvents lblPedimento As Label
    Friend WithEvents btnDetalle As Button
    Friend WithEvents btnNuevo As Button
    Friend WithEvents btnGuardar As Button
    Friend WithEvents btnEliminar As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtClaveProdServ As TextBox
    Friend WithEvents txtCantidad As TextBox
    Friend WithEvents txtPeso As TextBox
    Friend WithEvents txtClaveUnidad As TextBox
    Friend WithEvents txtUnidad As TextBox
    Friend WithEvents txtValor As TextBox
    Friend WithEvents numAnchura As NumericUpDown
    Friend WithEvents numAltura As NumericUpDown
    Friend WithEvents numLongitud As NumericUpDown
    Friend WithEvents txtIdArticulo As TextBox
    Friend WithEvents txtArticulo As TextBox
    Friend WithEvents txtFamiliaSat As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtCveMaterial As TextBox
    Friend WithEvents txtMaterial As TextBox
    Friend WithEvents txtCveEmbalaje As TextBox
    Friend WithEvents txtEmbalaje As TextBox
    Friend WithEvents lblCveEmbalaje As Label
    Friend WithEvents txtFraccionArancelaria As TextBox
    Friend WithEvents txtPedimento As TextBox
    Friend WithEvents lblMatPel As Label
    Friend WithEvents lblEmbalaje As Label
    Friend WithEvents lblImportar As Label
    Friend WithEvents btnImportar As Button
    Friend WithEvents btnLimpiar As Button
    Friend WithEvents lblEmpresa As Label
    Friend WithEvents txtEmpresa As TextBox
    Friend WithEvents ClmIdInterno As DataGridViewTextBoxColumn
    Friend WithEvents ClmEsArticuloInterno As DataGridViewCheckBoxColumn
    Friend WithEvents ClmArticulo As DataGridViewTextBoxColumn
    Friend WithEvents ClmDescripcionArticulo As DataGridViewTextBoxColumn
    Friend WithEvents ClmCadProdServ As DataGridViewTextBoxColumn
    Friend WithEvents ClmFamiliaSat As DataGridViewTextBoxColumn
    Friend WithEvents ClmCveUnidad As DataGridViewTextBoxColumn
    Friend WithEvents ClmUnidad As DataGridViewTextBoxColumn
    Friend WithEvents ClmCantidad As DataGridViewTextBoxColumn
    Friend WithEvents ClmPeso As DataGridViewTextBoxColumn
    Friend WithEvents rbArticuloCatalogo As RadioButton
    Friend WithEvents rbArticuloNoEnCatalogo As RadioButton
    Friend WithEvents rbDimensionesCentimetros As RadioButton
    Friend WithEvents rbDimensionesPulgadas As RadioButton
    Friend WithEvents rbPeligrosoNo As RadioButton
    Friend WithEvents rbPeligrosoSi As RadioButton
    Friend WithEvents rbImportadoNo As RadioButton
    Friend WithEvents rbImportadoSi As RadioButton
    Friend WithEvents pnlHeader As Panel
    Friend WithEvents pnlBody As Panel
    Friend WithEvents pnlFooter As Panel
    Friend WithEvents pnlDimensiones As Panel
    Friend WithEvents pnlPeligroso As Panel
    Friend WithEvents pnlImportado As Panel
End Class
