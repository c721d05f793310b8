<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeguimiento_Pedidos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSeguimiento_Pedidos))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbx_Filtros = New System.Windows.Forms.GroupBox()
        Me.dtp_Fin = New System.Windows.Forms.DateTimePicker()
        Me.cmbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRastreo = New System.Windows.Forms.TextBox()
        Me.txt_NomArticulo = New System.Windows.Forms.TextBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.BtnBuscarArticulo = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.TxtCodigoArticulo = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTipoProd = New System.Windows.Forms.ComboBox()
        Me.lbl_Rastreo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtp_Inicio = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl_Superior = New System.Windows.Forms.Panel()
        Me.splC_Grids = New System.Windows.Forms.SplitContainer()
        Me.dgv_TPedidos = New System.Windows.Forms.DataGridView()
        Me.pgbar_llegada = New System.Windows.Forms.ProgressBar()
        Me.dgv_detalle = New System.Windows.Forms.DataGridView()
        Me.cmdBuscaProvConsulta = New System.Windows.Forms.Button()
        Me.txtNomProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.txtProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ExportarSeleccion = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbx_Filtros.SuspendLayout()
        Me.pnl_Superior.SuspendLayout()
        CType(Me.splC_Grids, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splC_Grids.Panel1.SuspendLayout()
        Me.splC_Grids.Panel2.SuspendLayout()
        Me.splC_Grids.SuspendLayout()
        CType(Me.dgv_TPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_detalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TableLayoutPanel1
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gbx_Filtros, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_Superior, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1038, 570)
        Me.TableLayoutPanel1.TabIndex = 1
        'gbx_Filtros
        Me.gbx_Filtros.Controls.Add(Me.ExportarSeleccion)
        Me.gbx_Filtros.Controls.Add(Me.Label7)
        Me.gbx_Filtros.Controls.Add(Me.cmdBuscaProvConsulta)
        Me.gbx_Filtros.Controls.Add(Me.txtNomProveedorConsulta)
        Me.gbx_Filtros.Controls.Add(Me.txtProveedorConsulta)
        Me.gbx_Filtros.Controls.Add(Me.dtp_Fin)
        Me.gbx_Filtros.Controls.Add(Me.cmbEstatus)
        Me.gbx_Filtros.Controls.Add(Me.Label5)
        Me.gbx_Filtros.Controls.Add(Me.txtRastreo)
        Me.gbx_Filtros.Controls.Add(Me.txt_NomArticulo)
        Me.gbx_Filtros.Controls.Add(Me.cmbSucursal)
        Me.gbx_Filtros.Controls.Add(Me.BtnBuscarArticulo)
        Me.gbx_Filtros.Controls.Add(Me.CmdRefrescar)
        Me.gbx_Filtros.Controls.Add(Me.TxtCodigoArticulo)
        Me.gbx_Filtros.Controls.Add(Me.Button1)
        Me.gbx_Filtros.Controls.Add(Me.Label4)
        Me.gbx_Filtros.Controls.Add(Me.cmbTipoProd)
        Me.gbx_Filtros.Controls.Add(Me.lbl_Rastreo)
        Me.gbx_Filtros.Controls.Add(Me.Label3)
        Me.gbx_Filtros.Controls.Add(Me.dtp_Inicio)
        Me.gbx_Filtros.Controls.Add(Me.Label1)
        Me.gbx_Filtros.Controls.Add(Me.Label2)
        Me.gbx_Filtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbx_Filtros.Font = New System.Drawing.Font("NSimSun", 8.25!)
        Me.gbx_Filtros.Location = New System.Drawing.Point(3, 463)
        Me.gbx_Filtros.Name = "gbx_Filtros"
        Me.gbx_Filtros.Size = New System.Drawing.Size(1032, 104)
        Me.gbx_Filtros.TabIndex = 0
        Me.gbx_Filtros.TabStop = False
        Me.gbx_Filtros.Text = "Filtros"
        'dtp_Fin
        Me.dtp_Fin.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Fin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Fin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Fin.Location = New System.Drawing.Point(589, 44)
        Me.dtp_Fin.Name = "dtp_Fin"
        Me.dtp_Fin.Size = New System.Drawing.Size(144, 24)
        Me.dtp_Fin.TabIndex = 713
        'cmbEstatus
        Me.cmbEstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEstatus.FormattingEnabled = True
        Me.cmbEstatus.Location = New System.Drawing.Point(641, 13)
        Me.cmbEstatus.Name = "cmbEstatus"
        Me.cmbEstatus.Size = New System.Drawing.Size(144, 26)
        Me.cmbEstatus.TabIndex = 711
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(562, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 18)
        Me.Label5.TabIndex = 710
        Me.Label5.Text = "Estatus:"
        'txtRastreo
        Me.txtRastreo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRastreo.Location = New System.Drawing.Point(129, 11)
        Me.txtRastreo.Name = "txtRastreo"
        Me.txtRastreo.Size = New System.Drawing.Size(144, 26)
        Me.txtRastreo.TabIndex = 709
        'txt_NomArticulo
        Me.txt_NomArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_NomArticulo.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_NomArticulo.Location = New System.Drawing.Point(213, 74)
        Me.txt_NomArticulo.Name = "txt_NomArticulo"
        Me.txt_NomArticulo.Size = New System.Drawing.Size(242, 26)
        Me.txt_NomArticulo.TabIndex = 708
        Me.txt_NomArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cmbSucursal
        Me.cmbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Items.AddRange(New Object() {"ACUÑA", "AGSCALIENTES", "CHIHUAHUA", "CORPORATIVO", "CUAUH", "CULIACAN", "DURANGO", "GUADALAJARA", "GUAYMAS", "JIMENEZ", "JUAREZ", "LAGUNA", "MAN", "MANZANILLO", "MATRIZ", "MAZATLAN", "MOCHIS", "MONTERREY", "MORELIA", "NAYARIT", "OBREGON", "PARRAL", "PLUS", "SABINAS", "ZACATECAS"})
        Me.cmbSucursal.Location = New System.Drawing.Point(129, 42)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(144, 26)
        Me.cmbSucursal.TabIndex = 700
        'BtnBuscarArticulo
        Me.BtnBuscarArticulo.BackColor = System.Drawing.Color.White
        Me.BtnBuscarArticulo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBuscarArticulo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarArticulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarArticulo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarArticulo.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscarArticulo.Image = CType(resources.GetObject("BtnBuscarArticulo.Image"), System.Drawing.Image)
        Me.BtnBuscarArticulo.Location = New System.Drawing.Point(187, 74)
        Me.BtnBuscarArticulo.Name = "BtnBuscarArticulo"
        Me.BtnBuscarArticulo.Size = New System.Drawing.Size(26, 26)
        Me.BtnBuscarArticulo.TabIndex = 707
        Me.BtnBuscarArticulo.Text = " Articulo (Enter)"
        Me.BtnBuscarArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarArticulo.UseVisualStyleBackColor = False
        'CmdRefrescar
        Me.CmdRefrescar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(840, 52)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(90, 46)
        Me.CmdRefrescar.TabIndex = 685
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        'TxtCodigoArticulo
        Me.TxtCodigoArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoArticulo.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoArticulo.Location = New System.Drawing.Point(129, 74)
        Me.TxtCodigoArticulo.Name = "TxtCodigoArticulo"
        Me.TxtCodigoArticulo.Size = New System.Drawing.Size(58, 26)
        Me.TxtCodigoArticulo.TabIndex = 706
        Me.TxtCodigoArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button1
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(936, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 46)
        Me.Button1.TabIndex = 686
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 18)
        Me.Label4.TabIndex = 705
        Me.Label4.Text = "Artículo:"
        'cmbTipoProd
        Me.cmbTipoProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoProd.FormattingEnabled = True
        Me.cmbTipoProd.Location = New System.Drawing.Point(405, 13)
        Me.cmbTipoProd.Name = "cmbTipoProd"
        Me.cmbTipoProd.Size = New System.Drawing.Size(144, 26)
        Me.cmbTipoProd.TabIndex = 704
        'lbl_Rastreo
        Me.lbl_Rastreo.AutoSize = True
        Me.lbl_Rastreo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rastreo.Location = New System.Drawing.Point(6, 16)
        Me.lbl_Rastreo.Name = "lbl_Rastreo"
        Me.lbl_Rastreo.Size = New System.Drawing.Size(80, 18)
        Me.lbl_Rastreo.TabIndex = 688
        Me.lbl_Rastreo.Text = "Id Rastreo:"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(282, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 703
        Me.Label3.Text = "Tipo producto:"
        'dtp_Inicio
        Me.dtp_Inicio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Inicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Inicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Inicio.Location = New System.Drawing.Point(439, 44)
        Me.dtp_Inicio.Name = "dtp_Inicio"
        Me.dtp_Inicio.Size = New System.Drawing.Size(144, 24)
        Me.dtp_Inicio.TabIndex = 702
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 18)
        Me.Label1.TabIndex = 690
        Me.Label1.Text = "Sucursal destino:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(331, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 18)
        Me.Label2.TabIndex = 701
        Me.Label2.Text = "Rango fechas:"
        'pnl_Superior
        Me.pnl_Superior.Controls.Add(Me.splC_Grids)
        Me.pnl_Superior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Superior.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Superior.Name = "pnl_Superior"
        Me.pnl_Superior.Size = New System.Drawing.Size(1032, 454)
        Me.pnl_Superior.TabIndex = 0
        'splC_Grids
        Me.splC_Grids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splC_Grids.Location = New System.Drawing.Point(0, 0)
        Me.splC_Grids.Name = "splC_Grids"
        Me.splC_Grids.Orientation = System.Windows.Forms.Orientation.Horizontal
        'splC_Grids.Panel1
        Me.splC_Grids.Panel1.Controls.Add(Me.dgv_TPedidos)
        'splC_Grids.Panel2
        Me.splC_Grids.Panel2.Controls.Add(Me.pgbar_llegada)
        Me.splC_Grids.Panel2.Controls.Add(Me.dgv_detalle)
        Me.splC_Grids.Size = New System.Drawing.Size(1032, 454)
        Me.splC_Grids.SplitterDistance = 309
        Me.splC_Grids.TabIndex = 651
        'dgv_TPedidos
        Me.dgv_TPedidos.AllowUserToAddRows = False
        Me.dgv_TPedidos.AllowUserToDeleteRows = False
        Me.dgv_TPedidos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_TPedidos.BackgroundColor = System.Drawing.Color.White
        Me.dgv_TPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_TPedidos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_TPedidos.Location = New System.Drawing.Point(0, 0)
        Me.dgv_TPedidos.MultiSelect = False
        Me.dgv_TPedidos.Name = "dgv_TPedidos"
        Me.dgv_TPedidos.RowHeadersVisible = False
        Me.dgv_TPedidos.RowHeadersWidth = 51
        Me.dgv_TPedidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_TPedidos.Size = New System.Drawing.Size(1032, 309)
        Me.dgv_TPedidos.TabIndex = 650
        'pgbar_llegada
        Me.pgbar_llegada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbar_llegada.Location = New System.Drawing.Point(3, 3)
        Me.pgbar_llegada.Name = "pgbar_llegada"
        Me.pgbar_llegada.Size = New System.Drawing.Size(1026, 23)
        Me.pgbar_llegada.Step = 1
        Me.pgbar_llegada.TabIndex = 652
        'dgv_detalle
        Me.dgv_detalle.AllowUserToAddRows = False
        Me.dgv_detalle.AllowUserToDeleteRows = False
        Me.dgv_detalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_detalle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_detalle.BackgroundColor = System.Drawing.Color.White
        Me.dgv_detalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_detalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_detalle.Location = New System.Drawing.Point(3, 30)
        Me.dgv_detalle.Name = "dgv_detalle"
        Me.dgv_detalle.RowHeadersVisible = False
        Me.dgv_detalle.RowHeadersWidth = 51
        Me.dgv_detalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_detalle.Size = New System.Drawing.Size(1026, 106)
        Me.dgv_detalle.TabIndex = 651
        'cmdBuscaProvConsulta
        Me.cmdBuscaProvConsulta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBuscaProvConsulta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscaProvConsulta.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.cmdBuscaProvConsulta.ForeColor = System.Drawing.Color.Black
        Me.cmdBuscaProvConsulta.Image = CType(resources.GetObject("cmdBuscaProvConsulta.Image"), System.Drawing.Image)
        Me.cmdBuscaProvConsulta.Location = New System.Drawing.Point(589, 74)
        Me.cmdBuscaProvConsulta.Name = "cmdBuscaProvConsulta"
        Me.cmdBuscaProvConsulta.Size = New System.Drawing.Size(26, 26)
        Me.cmdBuscaProvConsulta.TabIndex = 715
        Me.cmdBuscaProvConsulta.UseVisualStyleBackColor = False
        'txtNomProveedorConsulta
        Me.txtNomProveedorConsulta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNomProveedorConsulta.BackColor = System.Drawing.Color.White
        Me.txtNomProveedorConsulta.Enabled = False
        Me.txtNomProveedorConsulta.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtNomProveedorConsulta.Location = New System.Drawing.Point(617, 74)
        Me.txtNomProveedorConsulta.Name = "txtNomProveedorConsulta"
        Me.txtNomProveedorConsulta.ReadOnly = True
        Me.txtNomProveedorConsulta.Size = New System.Drawing.Size(217, 26)
        Me.txtNomProveedorConsulta.TabIndex = 716
        'txtProveedorConsulta
        Me.txtProveedorConsulta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtProveedorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProveedorConsulta.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtProveedorConsulta.Location = New System.Drawing.Point(548, 74)
        Me.txtProveedorConsulta.MaxLength = 6
        Me.txtProveedorConsulta.Name = "txtProveedorConsulta"
        Me.txtProveedorConsulta.Size = New System.Drawing.Size(40, 26)
        Me.txtProveedorConsulta.TabIndex = 714
        Me.txtProveedorConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label7
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(461, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 18)
        Me.Label7.TabIndex = 718
        Me.Label7.Text = "Proveedor:"
        'ExportarSeleccion
        Me.ExportarSeleccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportarSeleccion.BackColor = System.Drawing.Color.Transparent
        Me.ExportarSeleccion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ExportarSeleccion.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ExportarSeleccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExportarSeleccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ExportarSeleccion.ForeColor = System.Drawing.Color.MediumBlue
        Me.ExportarSeleccion.Image = CType(resources.GetObject("ExportarSeleccion.Image"), System.Drawing.Image)
        Me.ExportarSeleccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExportarSeleccion.Location = New System.Drawing.Point(840, 18)
        Me.ExportarSeleccion.Margin = New System.Windows.Forms.Padding(2)
        Me.ExportarSeleccion.Name = "ExportarSeleccion"
        Me.ExportarSeleccion.Size = New System.Drawing.Size(186, 32)
        Me.ExportarSeleccion.TabIndex = 769
        Me.ExportarSeleccion.Text = "      Exportar "
        Me.ExportarSeleccion.UseVisualStyleBackColor = False
        'FrmSeguimiento_Pedidos
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1038, 570)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FrmSeguimiento_Pedidos"
        Me.Text = "FrmSeguimiento_Pedidos"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbx_Filtros.ResumeLayout(False)
        Me.gbx_Filtros.PerformLayout()
        Me.pnl_Superior.ResumeLayout(False)
        Me.splC_Grids.Panel1.ResumeLayout(False)
        Me.splC_Grids.Panel2.ResumeLayout(False)
        CType(Me.splC_Grids, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splC_Grids.ResumeLayout(False)
        CType(Me.dgv_TPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_detalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnl_Superior As Panel
    Private WithEvents Button1 As Button
    Private WithEvents CmdRefrescar As Button
    Friend WithEvents lbl_Rastreo As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbSucursal As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbTipoProd As ComboBox
    Friend WithEvents Label3 As Label
    Private WithEvents BtnBuscarArticulo As Button
    Friend WithEvents TxtCodigoArticulo As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_NomArticulo As TextBox
    Friend WithEvents gbx_Filtros As GroupBox
    Friend WithEvents splC_Grids As SplitContainer
    Friend WithEvents dgv_TPedidos As DataGridView
    Friend WithEvents dgv_detalle As DataGridView
    Friend WithEvents pgbar_llegada As ProgressBar
    Friend WithEvents txtRastreo As TextBox
    Friend WithEvents cmbEstatus As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dtp_Inicio As DateTimePicker
    Friend WithEvents dtp_Fin As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents cmdBuscaProvConsulta As Button
    Friend WithEvents txtNomProveedorConsulta As TextBox
    Friend WithEvents txtProveedorConsulta As TextBox
    Friend WithEvents ExportarSeleccion As Button
End Class
