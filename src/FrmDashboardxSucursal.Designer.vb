<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDashboardxSucursal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDashboardxSucursal))
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.pnlPrincipalBack = New System.Windows.Forms.Panel()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.dgv_Cabecera = New System.Windows.Forms.DataGridView()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TxtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnBuscarArticulo = New System.Windows.Forms.Button()
        Me.TxtCodigoArticulo = New System.Windows.Forms.TextBox()
        Me.PictureBoxLoading = New System.Windows.Forms.PictureBox()
        Me.gpb_periodo = New System.Windows.Forms.GroupBox()
        Me.rbMensual = New System.Windows.Forms.RadioButton()
        Me.rbRango = New System.Windows.Forms.RadioButton()
        Me.rbSemanal = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.la1 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.ListBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lb4 = New System.Windows.Forms.ListBox()
        Me.lb3 = New System.Windows.Forms.ListBox()
        Me.ChkSucursales = New System.Windows.Forms.CheckBox()
        Me.la2 = New System.Windows.Forms.Label()
        Me.lb2 = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DTFin = New System.Windows.Forms.DateTimePicker()
        Me.DtInicicio = New System.Windows.Forms.DateTimePicker()
        Me.BtnBuscaClienteConsulta = New System.Windows.Forms.Button()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.txtCiNombre = New System.Windows.Forms.TextBox()
        Me.txtCiiId = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Panel41.SuspendLayout()
        Me.pnlPrincipalBack.SuspendLayout()
        Me.Panel51.SuspendLayout()
        CType(Me.dgv_Cabecera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameAcciones.SuspendLayout()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpb_periodo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.Color.White
        Me.Panel41.Controls.Add(Me.pnlPrincipalBack)
        Me.Panel41.Controls.Add(Me.FrameAcciones)
        Me.Panel41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel41.Location = New System.Drawing.Point(0, 0)
        Me.Panel41.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(1387, 635)
        Me.Panel41.TabIndex = 6
        '
        'pnlPrincipalBack
        '
        Me.pnlPrincipalBack.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPrincipalBack.Controls.Add(Me.Panel51)
        Me.pnlPrincipalBack.Location = New System.Drawing.Point(2, 0)
        Me.pnlPrincipalBack.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlPrincipalBack.Name = "pnlPrincipalBack"
        Me.pnlPrincipalBack.Size = New System.Drawing.Size(1382, 502)
        Me.pnlPrincipalBack.TabIndex = 24
        '
        'Panel51
        '
        Me.Panel51.Controls.Add(Me.dgv_Cabecera)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel51.Location = New System.Drawing.Point(0, 0)
        Me.Panel51.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(1382, 502)
        Me.Panel51.TabIndex = 2
        '
        'dgv_Cabecera
        '
        Me.dgv_Cabecera.AllowUserToAddRows = False
        Me.dgv_Cabecera.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_Cabecera.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Cabecera.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Cabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Cabecera.GridColor = System.Drawing.Color.White
        Me.dgv_Cabecera.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Cabecera.Name = "dgv_Cabecera"
        Me.dgv_Cabecera.ReadOnly = True
        Me.dgv_Cabecera.RowHeadersVisible = False
        Me.dgv_Cabecera.RowHeadersWidth = 51
        Me.dgv_Cabecera.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Cabecera.ShowEditingIcon = False
        Me.dgv_Cabecera.Size = New System.Drawing.Size(1382, 502)
        Me.dgv_Cabecera.TabIndex = 1
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.Button3)
        Me.FrameAcciones.Controls.Add(Me.Button2)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreArticulo)
        Me.FrameAcciones.Controls.Add(Me.Label7)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscarArticulo)
        Me.FrameAcciones.Controls.Add(Me.TxtCodigoArticulo)
        Me.FrameAcciones.Controls.Add(Me.PictureBoxLoading)
        Me.FrameAcciones.Controls.Add(Me.gpb_periodo)
        Me.FrameAcciones.Controls.Add(Me.Button1)
        Me.FrameAcciones.Controls.Add(Me.la1)
        Me.FrameAcciones.Controls.Add(Me.lb1)
        Me.FrameAcciones.Controls.Add(Me.CheckBox2)
        Me.FrameAcciones.Controls.Add(Me.Label10)
        Me.FrameAcciones.Controls.Add(Me.CheckBox1)
        Me.FrameAcciones.Controls.Add(Me.Label9)
        Me.FrameAcciones.Controls.Add(Me.lb4)
        Me.FrameAcciones.Controls.Add(Me.lb3)
        Me.FrameAcciones.Controls.Add(Me.ChkSucursales)
        Me.FrameAcciones.Controls.Add(Me.la2)
        Me.FrameAcciones.Controls.Add(Me.lb2)
        Me.FrameAcciones.Controls.Add(Me.GroupBox2)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaClienteConsulta)
        Me.FrameAcciones.Controls.Add(Me.lblCliente)
        Me.FrameAcciones.Controls.Add(Me.txtCiNombre)
        Me.FrameAcciones.Controls.Add(Me.txtCiiId)
        Me.FrameAcciones.Controls.Add(Me.btnBuscar)
        Me.FrameAcciones.Location = New System.Drawing.Point(4, 496)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(1380, 136)
        Me.FrameAcciones.TabIndex = 23
        Me.FrameAcciones.TabStop = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Button3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(1262, 76)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 53)
        Me.Button3.TabIndex = 728
        Me.Button3.Text = "DETALLE PARTICION"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Button2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(1262, 19)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 53)
        Me.Button2.TabIndex = 727
        Me.Button2.Text = "DETALLE PEDIDO"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TxtNombreArticulo
        '
        Me.TxtNombreArticulo.Enabled = False
        Me.TxtNombreArticulo.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreArticulo.Location = New System.Drawing.Point(777, 109)
        Me.TxtNombreArticulo.Multiline = True
        Me.TxtNombreArticulo.Name = "TxtNombreArticulo"
        Me.TxtNombreArticulo.ReadOnly = True
        Me.TxtNombreArticulo.Size = New System.Drawing.Size(342, 22)
        Me.TxtNombreArticulo.TabIndex = 725
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(774, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 724
        Me.Label7.Text = "Articulo:"
        '
        'BtnBuscarArticulo
        '
        Me.BtnBuscarArticulo.BackColor = System.Drawing.Color.White
        Me.BtnBuscarArticulo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBuscarArticulo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarArticulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarArticulo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarArticulo.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscarArticulo.Image = CType(resources.GetObject("BtnBuscarArticulo.Image"), System.Drawing.Image)
        Me.BtnBuscarArticulo.Location = New System.Drawing.Point(1092, 88)
        Me.BtnBuscarArticulo.Name = "BtnBuscarArticulo"
        Me.BtnBuscarArticulo.Size = New System.Drawing.Size(27, 21)
        Me.BtnBuscarArticulo.TabIndex = 723
        Me.BtnBuscarArticulo.Text = " Articulo (Enter)"
        Me.BtnBuscarArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarArticulo.UseVisualStyleBackColor = False
        '
        'TxtCodigoArticulo
        '
        Me.TxtCodigoArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoArticulo.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoArticulo.Location = New System.Drawing.Point(832, 87)
        Me.TxtCodigoArticulo.Name = "TxtCodigoArticulo"
        Me.TxtCodigoArticulo.Size = New System.Drawing.Size(254, 21)
        Me.TxtCodigoArticulo.TabIndex = 722
        Me.TxtCodigoArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxLoading
        '
        Me.PictureBoxLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBoxLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxLoading.Image = Global.calvaTix.My.Resources.Resources.Cargando
        Me.PictureBoxLoading.Location = New System.Drawing.Point(1141, 19)
        Me.PictureBoxLoading.Name = "PictureBoxLoading"
        Me.PictureBoxLoading.Size = New System.Drawing.Size(100, 100)
        Me.PictureBoxLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxLoading.TabIndex = 717
        Me.PictureBoxLoading.TabStop = False
        Me.PictureBoxLoading.Visible = False
        '
        'gpb_periodo
        '
        Me.gpb_periodo.Controls.Add(Me.rbMensual)
        Me.gpb_periodo.Controls.Add(Me.rbRango)
        Me.gpb_periodo.Controls.Add(Me.rbSemanal)
        Me.gpb_periodo.Location = New System.Drawing.Point(474, 13)
        Me.gpb_periodo.Name = "gpb_periodo"
        Me.gpb_periodo.Size = New System.Drawing.Size(91, 75)
        Me.gpb_periodo.TabIndex = 711
        Me.gpb_periodo.TabStop = False
        Me.gpb_periodo.Text = "Periodo"
        '
        'rbMensual
        '
        Me.rbMensual.AutoSize = True
        Me.rbMensual.Location = New System.Drawing.Point(6, 55)
        Me.rbMensual.Name = "rbMensual"
        Me.rbMensual.Size = New System.Drawing.Size(65, 17)
        Me.rbMensual.TabIndex = 661
        Me.rbMensual.TabStop = True
        Me.rbMensual.Text = "Mensual"
        Me.rbMensual.UseVisualStyleBackColor = True
        '
        'rbRango
        '
        Me.rbRango.AutoSize = True
        Me.rbRango.Checked = True
        Me.rbRango.Location = New System.Drawing.Point(6, 15)
        Me.rbRango.Name = "rbRango"
        Me.rbRango.Size = New System.Drawing.Size(57, 17)
        Me.rbRango.TabIndex = 659
        Me.rbRango.TabStop = True
        Me.rbRango.Text = "Rango"
        Me.rbRango.UseVisualStyleBackColor = True
        '
        'rbSemanal
        '
        Me.rbSemanal.AutoSize = True
        Me.rbSemanal.Location = New System.Drawing.Point(6, 35)
        Me.rbSemanal.Name = "rbSemanal"
        Me.rbSemanal.Size = New System.Drawing.Size(66, 17)
        Me.rbSemanal.TabIndex = 660
        Me.rbSemanal.TabStop = True
        Me.rbSemanal.Text = "Semanal"
        Me.rbSemanal.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button1.Location = New System.Drawing.Point(750, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 23)
        Me.Button1.TabIndex = 709
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'la1
        '
        Me.la1.AutoSize = True
        Me.la1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la1.Location = New System.Drawing.Point(10, 13)
        Me.la1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.la1.Name = "la1"
        Me.la1.Size = New System.Drawing.Size(68, 17)
        Me.la1.TabIndex = 702
        Me.la1.Text = "Empresa"
        Me.la1.Visible = False
        '
        'lb1
        '
        Me.lb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb1.FormattingEnabled = True
        Me.lb1.Location = New System.Drawing.Point(7, 32)
        Me.lb1.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.lb1.Name = "lb1"
        Me.lb1.ScrollAlwaysVisible = True
        Me.lb1.Size = New System.Drawing.Size(110, 95)
        Me.lb1.TabIndex = 701
        Me.lb1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox2.Location = New System.Drawing.Point(122, 15)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 700
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(137, 13)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 17)
        Me.Label10.TabIndex = 699
        Me.Label10.Text = "Region"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.Location = New System.Drawing.Point(236, 15)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 698
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(251, 13)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 17)
        Me.Label9.TabIndex = 697
        Me.Label9.Text = "Zona"
        '
        'lb4
        '
        Me.lb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb4.FormattingEnabled = True
        Me.lb4.Location = New System.Drawing.Point(235, 33)
        Me.lb4.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.lb4.Name = "lb4"
        Me.lb4.ScrollAlwaysVisible = True
        Me.lb4.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb4.Size = New System.Drawing.Size(110, 95)
        Me.lb4.TabIndex = 696
        '
        'lb3
        '
        Me.lb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb3.FormattingEnabled = True
        Me.lb3.Location = New System.Drawing.Point(121, 32)
        Me.lb3.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.lb3.Name = "lb3"
        Me.lb3.ScrollAlwaysVisible = True
        Me.lb3.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb3.Size = New System.Drawing.Size(110, 95)
        Me.lb3.TabIndex = 695
        '
        'ChkSucursales
        '
        Me.ChkSucursales.AutoSize = True
        Me.ChkSucursales.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ChkSucursales.Location = New System.Drawing.Point(350, 16)
        Me.ChkSucursales.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.ChkSucursales.Name = "ChkSucursales"
        Me.ChkSucursales.Size = New System.Drawing.Size(15, 14)
        Me.ChkSucursales.TabIndex = 694
        Me.ChkSucursales.UseVisualStyleBackColor = True
        '
        'la2
        '
        Me.la2.AutoSize = True
        Me.la2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la2.Location = New System.Drawing.Point(365, 14)
        Me.la2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.la2.Name = "la2"
        Me.la2.Size = New System.Drawing.Size(66, 17)
        Me.la2.TabIndex = 693
        Me.la2.Text = "Sucursal"
        '
        'lb2
        '
        Me.lb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb2.FormattingEnabled = True
        Me.lb2.Location = New System.Drawing.Point(349, 34)
        Me.lb2.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.lb2.Name = "lb2"
        Me.lb2.ScrollAlwaysVisible = True
        Me.lb2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb2.Size = New System.Drawing.Size(110, 95)
        Me.lb2.TabIndex = 692
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DTFin)
        Me.GroupBox2.Controls.Add(Me.DtInicicio)
        Me.GroupBox2.Location = New System.Drawing.Point(571, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(202, 75)
        Me.GroupBox2.TabIndex = 675
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fecha"
        '
        'DTFin
        '
        Me.DTFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTFin.Location = New System.Drawing.Point(7, 44)
        Me.DTFin.Name = "DTFin"
        Me.DTFin.Size = New System.Drawing.Size(189, 24)
        Me.DTFin.TabIndex = 1
        '
        'DtInicicio
        '
        Me.DtInicicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtInicicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtInicicio.Location = New System.Drawing.Point(7, 16)
        Me.DtInicicio.Name = "DtInicicio"
        Me.DtInicicio.Size = New System.Drawing.Size(189, 24)
        Me.DtInicicio.TabIndex = 0
        '
        'BtnBuscaClienteConsulta
        '
        Me.BtnBuscaClienteConsulta.Image = CType(resources.GetObject("BtnBuscaClienteConsulta.Image"), System.Drawing.Image)
        Me.BtnBuscaClienteConsulta.Location = New System.Drawing.Point(727, 110)
        Me.BtnBuscaClienteConsulta.Name = "BtnBuscaClienteConsulta"
        Me.BtnBuscaClienteConsulta.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaClienteConsulta.TabIndex = 663
        Me.BtnBuscaClienteConsulta.UseVisualStyleBackColor = True
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(476, 94)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(51, 16)
        Me.lblCliente.TabIndex = 661
        Me.lblCliente.Text = "Cliente:"
        '
        'txtCiNombre
        '
        Me.txtCiNombre.Location = New System.Drawing.Point(522, 111)
        Me.txtCiNombre.Name = "txtCiNombre"
        Me.txtCiNombre.ReadOnly = True
        Me.txtCiNombre.Size = New System.Drawing.Size(205, 20)
        Me.txtCiNombre.TabIndex = 659
        '
        'txtCiiId
        '
        Me.txtCiiId.Location = New System.Drawing.Point(474, 110)
        Me.txtCiiId.Name = "txtCiiId"
        Me.txtCiiId.ReadOnly = True
        Me.txtCiiId.Size = New System.Drawing.Size(41, 20)
        Me.txtCiiId.TabIndex = 658
        '
        'btnBuscar
        '
        Me.btnBuscar.BackColor = System.Drawing.Color.White
        Me.btnBuscar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBuscar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(779, 30)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(114, 48)
        Me.btnBuscar.TabIndex = 646
        Me.btnBuscar.Text = "Consultar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscar.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(1219, 76)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(38, 53)
        Me.CmdSalir.TabIndex = 729
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'FrmDashboardxSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1387, 635)
        Me.Controls.Add(Me.Panel41)
        Me.Name = "FrmDashboardxSucursal"
        Me.Text = "Dashboard x Sucursal"
        Me.Panel41.ResumeLayout(False)
        Me.pnlPrincipalBack.ResumeLayout(False)
        Me.Panel51.ResumeLayout(False)
        CType(Me.dgv_Cabecera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpb_periodo.ResumeLayout(False)
        Me.gpb_periodo.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel41 As Panel
    Friend WithEvents pnlPrincipalBack As Panel
    Friend WithEvents Panel51 As Panel
    Friend WithEvents FrameAcciones As GroupBox
    Friend WithEvents PictureBoxLoading As PictureBox
    Friend WithEvents gpb_periodo As GroupBox
    Friend WithEvents rbMensual As RadioButton
    Friend WithEvents rbRango As RadioButton
    Friend WithEvents rbSemanal As RadioButton
    Friend WithEvents Button1 As Button
    Friend WithEvents la1 As Label
    Friend WithEvents lb1 As ListBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lb4 As ListBox
    Friend WithEvents lb3 As ListBox
    Friend WithEvents ChkSucursales As CheckBox
    Friend WithEvents la2 As Label
    Friend WithEvents lb2 As ListBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DTFin As DateTimePicker
    Friend WithEvents DtInicicio As DateTimePicker
    Friend WithEvents BtnBuscaClienteConsulta As Button
    Friend WithEvents lblCliente As Label
    Friend WithEvents txtCiNombre As TextBox
    Friend WithEvents txtCiiId As TextBox
    Private WithEvents btnBuscar As Button
    Friend WithEvents dgv_Cabecera As DataGridView
    Friend WithEvents TxtNombreArticulo As TextBox
    Friend WithEvents Label7 As Label
    Private WithEvents BtnBuscarArticulo As Button
    Friend WithEvents TxtCodigoArticulo As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Private WithEvents CmdSalir As Button
End Class
