<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbcCartaPorte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbcCartaPorte))
        Me.SSTAB = New System.Windows.Forms.TabControl()
        Me.TabPageListado = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.CmdPdf = New System.Windows.Forms.Button()
        Me.BtnRegenerarXML = New System.Windows.Forms.Button()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.btnCancelaTimbre = New System.Windows.Forms.Button()
        Me.btnTimbrar = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxConsultaHistorica = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtFechaInicioConsulta = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaFinConsulta = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cbSucursal = New System.Windows.Forms.ComboBox()
        Me.cbEstatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFactura = New System.Windows.Forms.TextBox()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.dgvCartasPorte = New System.Windows.Forms.DataGridView()
        Me.TabCreacion = New System.Windows.Forms.TabPage()
        Me.ColLlaveGenerada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLlaveGeneradaTraslado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFacturaRelacionada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEdoOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHoraSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEdoDestino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHoraLlegada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaLlegada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTimbre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSTAB.SuspendLayout()
        Me.TabPageListado.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        CType(Me.dgvCartasPorte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTAB
        '
        Me.SSTAB.Controls.Add(Me.TabPageListado)
        Me.SSTAB.Controls.Add(Me.TabCreacion)
        Me.SSTAB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSTAB.Location = New System.Drawing.Point(0, 0)
        Me.SSTAB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SSTAB.Name = "SSTAB"
        Me.SSTAB.SelectedIndex = 0
        Me.SSTAB.Size = New System.Drawing.Size(1490, 878)
        Me.SSTAB.TabIndex = 0
        '
        'TabPageListado
        '
        Me.TabPageListado.Controls.Add(Me.FrameConsultas)
        Me.TabPageListado.Controls.Add(Me.FrameAcciones)
        Me.TabPageListado.Controls.Add(Me.dgvCartasPorte)
        Me.TabPageListado.Location = New System.Drawing.Point(4, 29)
        Me.TabPageListado.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPageListado.Name = "TabPageListado"
        Me.TabPageListado.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPageListado.Size = New System.Drawing.Size(1482, 845)
        Me.TabPageListado.TabIndex = 0
        Me.TabPageListado.Text = "Listado"
        Me.TabPageListado.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.CmdPdf)
        Me.FrameConsultas.Controls.Add(Me.BtnRegenerarXML)
        Me.FrameConsultas.Controls.Add(Me.btnRefrescar)
        Me.FrameConsultas.Controls.Add(Me.btnCancelaTimbre)
        Me.FrameConsultas.Controls.Add(Me.btnTimbrar)
        Me.FrameConsultas.Controls.Add(Me.CheckBox1)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.dtFechaInicio)
        Me.FrameConsultas.Controls.Add(Me.dtFechaFin)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.cbxConsultaHistorica)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.dtFechaInicioConsulta)
        Me.FrameConsultas.Controls.Add(Me.dtFechaFinConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.txtArticulo)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label47)
        Me.FrameConsultas.Controls.Add(Me.cbSucursal)
        Me.FrameConsultas.Controls.Add(Me.cbEstatus)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.txtFactura)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.ForeColor = System.Drawing.Color.Black
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 540)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(1476, 190)
        Me.FrameConsultas.TabIndex = 584
        Me.FrameConsultas.TabStop = False
        '
        'CmdPdf
        '
        Me.CmdPdf.BackColor = System.Drawing.Color.White
        Me.CmdPdf.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdPdf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPdf.Image = CType(resources.GetObject("CmdPdf.Image"), System.Drawing.Image)
        Me.CmdPdf.Location = New System.Drawing.Point(1258, 84)
        Me.CmdPdf.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdPdf.Name = "CmdPdf"
        Me.CmdPdf.Size = New System.Drawing.Size(217, 64)
        Me.CmdPdf.TabIndex = 597
        Me.CmdPdf.Text = "PDF"
        Me.CmdPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdPdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdPdf.UseVisualStyleBackColor = False
        '
        'BtnRegenerarXML
        '
        Me.BtnRegenerarXML.BackColor = System.Drawing.Color.White
        Me.BtnRegenerarXML.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnRegenerarXML.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRegenerarXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRegenerarXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegenerarXML.Image = CType(resources.GetObject("BtnRegenerarXML.Image"), System.Drawing.Image)
        Me.BtnRegenerarXML.Location = New System.Drawing.Point(1037, 84)
        Me.BtnRegenerarXML.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnRegenerarXML.Name = "BtnRegenerarXML"
        Me.BtnRegenerarXML.Size = New System.Drawing.Size(213, 64)
        Me.BtnRegenerarXML.TabIndex = 595
        Me.BtnRegenerarXML.Text = "Regenerar"
        Me.BtnRegenerarXML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRegenerarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnRegenerarXML.UseVisualStyleBackColor = False
        '
        'btnRefrescar
        '
        Me.btnRefrescar.BackColor = System.Drawing.Color.White
        Me.btnRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefrescar.Location = New System.Drawing.Point(777, 84)
        Me.btnRefrescar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.btnRefrescar.Size = New System.Drawing.Size(213, 56)
        Me.btnRefrescar.TabIndex = 596
        Me.btnRefrescar.Text = "Refrescar"
        Me.btnRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefrescar.UseVisualStyleBackColor = False
        '
        'btnCancelaTimbre
        '
        Me.btnCancelaTimbre.BackColor = System.Drawing.Color.Black
        Me.btnCancelaTimbre.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCancelaTimbre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancelaTimbre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelaTimbre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelaTimbre.ForeColor = System.Drawing.Color.White
        Me.btnCancelaTimbre.Image = CType(resources.GetObject("btnCancelaTimbre.Image"), System.Drawing.Image)
        Me.btnCancelaTimbre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelaTimbre.Location = New System.Drawing.Point(1258, 26)
        Me.btnCancelaTimbre.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancelaTimbre.Name = "btnCancelaTimbre"
        Me.btnCancelaTimbre.Size = New System.Drawing.Size(217, 55)
        Me.btnCancelaTimbre.TabIndex = 594
        Me.btnCancelaTimbre.Tag = ""
        Me.btnCancelaTimbre.Text = "Cancelar Timbre"
        Me.btnCancelaTimbre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelaTimbre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancelaTimbre.UseVisualStyleBackColor = False
        '
        'btnTimbrar
        '
        Me.btnTimbrar.BackColor = System.Drawing.Color.Black
        Me.btnTimbrar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnTimbrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTimbrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTimbrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimbrar.ForeColor = System.Drawing.Color.White
        Me.btnTimbrar.Image = CType(resources.GetObject("btnTimbrar.Image"), System.Drawing.Image)
        Me.btnTimbrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTimbrar.Location = New System.Drawing.Point(1037, 26)
        Me.btnTimbrar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTimbrar.Name = "btnTimbrar"
        Me.btnTimbrar.Size = New System.Drawing.Size(213, 55)
        Me.btnTimbrar.TabIndex = 593
        Me.btnTimbrar.Text = "Timbrar"
        Me.btnTimbrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTimbrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTimbrar.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox1.Location = New System.Drawing.Point(1491, 456)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(181, 23)
        Me.CheckBox1.TabIndex = 592
        Me.CheckBox1.Text = "Consulta histórica"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(440, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 19)
        Me.Label1.TabIndex = 588
        Me.Label1.Text = "De:"
        '
        'dtFechaInicio
        '
        Me.dtFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaInicio.Location = New System.Drawing.Point(542, 73)
        Me.dtFechaInicio.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFechaInicio.Name = "dtFechaInicio"
        Me.dtFechaInicio.Size = New System.Drawing.Size(135, 26)
        Me.dtFechaInicio.TabIndex = 590
        '
        'dtFechaFin
        '
        Me.dtFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaFin.Location = New System.Drawing.Point(542, 122)
        Me.dtFechaFin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFechaFin.Name = "dtFechaFin"
        Me.dtFechaFin.Size = New System.Drawing.Size(135, 26)
        Me.dtFechaFin.TabIndex = 591
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(440, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 19)
        Me.Label3.TabIndex = 589
        Me.Label3.Text = "A:"
        '
        'cbxConsultaHistorica
        '
        Me.cbxConsultaHistorica.AutoSize = True
        Me.cbxConsultaHistorica.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxConsultaHistorica.ForeColor = System.Drawing.Color.DarkGreen
        Me.cbxConsultaHistorica.Location = New System.Drawing.Point(1023, 268)
        Me.cbxConsultaHistorica.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbxConsultaHistorica.Name = "cbxConsultaHistorica"
        Me.cbxConsultaHistorica.Size = New System.Drawing.Size(181, 23)
        Me.cbxConsultaHistorica.TabIndex = 587
        Me.cbxConsultaHistorica.Text = "Consulta histórica"
        Me.cbxConsultaHistorica.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(287, -100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 19)
        Me.Label6.TabIndex = 583
        Me.Label6.Text = "De:"
        '
        'dtFechaInicioConsulta
        '
        Me.dtFechaInicioConsulta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaInicioConsulta.Location = New System.Drawing.Point(287, -87)
        Me.dtFechaInicioConsulta.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFechaInicioConsulta.Name = "dtFechaInicioConsulta"
        Me.dtFechaInicioConsulta.Size = New System.Drawing.Size(135, 26)
        Me.dtFechaInicioConsulta.TabIndex = 585
        '
        'dtFechaFinConsulta
        '
        Me.dtFechaFinConsulta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaFinConsulta.Location = New System.Drawing.Point(287, -78)
        Me.dtFechaFinConsulta.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtFechaFinConsulta.Name = "dtFechaFinConsulta"
        Me.dtFechaFinConsulta.Size = New System.Drawing.Size(135, 26)
        Me.dtFechaFinConsulta.TabIndex = 586
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label7.Location = New System.Drawing.Point(287, -100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 19)
        Me.Label7.TabIndex = 584
        Me.Label7.Text = "A:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(24, 122)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 21)
        Me.Label4.TabIndex = 581
        Me.Label4.Text = "Artículo:"
        '
        'txtArticulo
        '
        Me.txtArticulo.Location = New System.Drawing.Point(166, 117)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(213, 26)
        Me.txtArticulo.TabIndex = 582
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(396, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 21)
        Me.Label2.TabIndex = 576
        Me.Label2.Text = "Estatus :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(18, 28)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 21)
        Me.Label47.TabIndex = 575
        Me.Label47.Text = "Sucursal:"
        '
        'cbSucursal
        '
        Me.cbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSucursal.FormattingEnabled = True
        Me.cbSucursal.Location = New System.Drawing.Point(164, 30)
        Me.cbSucursal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbSucursal.Name = "cbSucursal"
        Me.cbSucursal.Size = New System.Drawing.Size(215, 28)
        Me.cbSucursal.TabIndex = 578
        '
        'cbEstatus
        '
        Me.cbEstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEstatus.FormattingEnabled = True
        Me.cbEstatus.Location = New System.Drawing.Point(542, 30)
        Me.cbEstatus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbEstatus.Name = "cbEstatus"
        Me.cbEstatus.Size = New System.Drawing.Size(215, 28)
        Me.cbEstatus.TabIndex = 579
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(18, 73)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 21)
        Me.Label5.TabIndex = 577
        Me.Label5.Text = "Factura:"
        '
        'txtFactura
        '
        Me.txtFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFactura.Location = New System.Drawing.Point(164, 75)
        Me.txtFactura.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.Size = New System.Drawing.Size(215, 26)
        Me.txtFactura.TabIndex = 580
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.btnSalir)
        Me.FrameAcciones.Controls.Add(Me.btnEditar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(3, 730)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(1476, 113)
        Me.FrameAcciones.TabIndex = 583
        Me.FrameAcciones.TabStop = False
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.btnSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSalir.Location = New System.Drawing.Point(1262, 27)
        Me.btnSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(213, 69)
        Me.btnSalir.TabIndex = 583
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.BackColor = System.Drawing.Color.White
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditar.Location = New System.Drawing.Point(264, 21)
        Me.btnEditar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(213, 69)
        Me.btnEditar.TabIndex = 582
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.White
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(15, 21)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(213, 69)
        Me.cmdNuevo.TabIndex = 581
        Me.cmdNuevo.Text = "&Crear"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'dgvCartasPorte
        '
        Me.dgvCartasPorte.AllowUserToAddRows = False
        Me.dgvCartasPorte.AllowUserToDeleteRows = False
        Me.dgvCartasPorte.BackgroundColor = System.Drawing.Color.White
        Me.dgvCartasPorte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCartasPorte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCartasPorte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColLlaveGenerada, Me.ColLlaveGeneradaTraslado, Me.ColSucursal, Me.ColEstatus, Me.ColFacturaRelacionada, Me.ColEdoOrigen, Me.ColFechaSalida, Me.ColHoraSalida, Me.ColEdoDestino, Me.ColHoraLlegada, Me.ColFechaLlegada, Me.ColTimbre, Me.ColUsuario})
        Me.dgvCartasPorte.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvCartasPorte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCartasPorte.Location = New System.Drawing.Point(3, 2)
        Me.dgvCartasPorte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvCartasPorte.Name = "dgvCartasPorte"
        Me.dgvCartasPorte.RowHeadersVisible = False
        Me.dgvCartasPorte.RowHeadersWidth = 51
        Me.dgvCartasPorte.Size = New System.Drawing.Size(1476, 512)
        Me.dgvCartasPorte.TabIndex = 582
        '
        'TabCreacion
        '
        Me.TabCreacion.Location = New System.Drawing.Point(4, 29)
        Me.TabCreacion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabCreacion.Name = "TabCreacion"
        Me.TabCreacion.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabCreacion.Size = New System.Drawing.Size(1482, 845)
        Me.TabCreacion.TabIndex = 1
        Me.TabCreacion.Text = "Creación"
        Me.TabCreacion.UseVisualStyleBackColor = True
        '
        'ColLlaveGenerada
        '
        Me.ColLlaveGenerada.HeaderText = "Llave"
        Me.ColLlaveGenerada.MinimumWidth = 8
        Me.ColLlaveGenerada.Name = "ColLlaveGenerada"
        Me.ColLlaveGenerada.ReadOnly = True
        Me.ColLlaveGenerada.Width = 150
        '
        'ColLlaveGeneradaTraslado
        '
        Me.ColLlaveGeneradaTraslado.HeaderText = "Traslado"
        Me.ColLlaveGeneradaTraslado.MinimumWidth = 8
        Me.ColLlaveGeneradaTraslado.Name = "ColLlaveGeneradaTraslado"
        Me.ColLlaveGeneradaTraslado.ReadOnly = True
        Me.ColLlaveGeneradaTraslado.Visible = False
        Me.ColLlaveGeneradaTraslado.Width = 150
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.MinimumWidth = 8
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.ReadOnly = True
        Me.ColSucursal.Width = 150
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.MinimumWidth = 8
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.ReadOnly = True
        Me.ColEstatus.Width = 150
        '
        'ColFacturaRelacionada
        '
        Me.ColFacturaRelacionada.HeaderText = "Factura"
        Me.ColFacturaRelacionada.MinimumWidth = 8
        Me.ColFacturaRelacionada.Name = "ColFacturaRelacionada"
        Me.ColFacturaRelacionada.ReadOnly = True
        Me.ColFacturaRelacionada.Width = 150
        '
        'ColEdoOrigen
        '
        Me.ColEdoOrigen.HeaderText = "Origen"
        Me.ColEdoOrigen.MinimumWidth = 8
        Me.ColEdoOrigen.Name = "ColEdoOrigen"
        Me.ColEdoOrigen.ReadOnly = True
        Me.ColEdoOrigen.Width = 150
        '
        'ColFechaSalida
        '
        Me.ColFechaSalida.HeaderText = "FechaSalida"
        Me.ColFechaSalida.MinimumWidth = 8
        Me.ColFechaSalida.Name = "ColFechaSalida"
        Me.ColFechaSalida.ReadOnly = True
        Me.ColFechaSalida.Width = 150
        '
        'ColHoraSalida
        '
        Me.ColHoraSalida.HeaderText = "HoraSalida"
        Me.ColHoraSalida.MinimumWidth = 8
        Me.ColHoraSalida.Name = "ColHoraSalida"
        Me.ColHoraSalida.ReadOnly = True
        Me.ColHoraSalida.Width = 150
        '
        'ColEdoDestino
        '
        Me.ColEdoDestino.HeaderText = "Destino"
        Me.ColEdoDestino.MinimumWidth = 8
        Me.ColEdoDestino.Name = "ColEdoDestino"
        Me.ColEdoDestino.ReadOnly = True
        Me.ColEdoDestino.Width = 150
        '
        'ColHoraLlegada
        '
        Me.ColHoraLlegada.HeaderText = "HoraLlegada"
        Me.ColHoraLlegada.MinimumWidth = 8
        Me.ColHoraLlegada.Name = "ColHoraLlegada"
        Me.ColHoraLlegada.ReadOnly = True
        Me.ColHoraLlegada.Width = 150
        '
        'ColFechaLlegada
        '
        Me.ColFechaLlegada.HeaderText = "FechaLlegada"
        Me.ColFechaLlegada.MinimumWidth = 8
        Me.ColFechaLlegada.Name = "ColFechaLlegada"
        Me.ColFechaLlegada.ReadOnly = True
        Me.ColFechaLlegada.Width = 150
        '
        'ColTimbre
        '
        Me.ColTimbre.HeaderText = "Timbre"
        Me.ColTimbre.MinimumWidth = 8
        Me.ColTimbre.Name = "ColTimbre"
        Me.ColTimbre.ReadOnly = True
        Me.ColTimbre.Width = 150
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Usuario"
        Me.ColUsuario.MinimumWidth = 8
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.ReadOnly = True
        Me.ColUsuario.Width = 150
        '
        'frmAbcCartaPorte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1490, 878)
        Me.Controls.Add(Me.SSTAB)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmAbcCartaPorte"
        Me.Text = "Cartas Porte"
        Me.SSTAB.ResumeLayout(False)
        Me.TabPageListado.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.FrameAcciones.ResumeLayout(False)
        CType(Me.dgvCartasPorte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SSTAB As System.Windows.Forms.TabControl
    Friend WithEvents TabPageListado As System.Windows.Forms.TabPage
    Friend WithEvents TabCreacion As System.Windows.Forms.TabPage
    Friend WithEvents dgvCartasPorte As System.Windows.Forms.DataGridView
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdPdf As System.Windows.Forms.Button
    Private WithEvents BtnRegenerarXML As System.Windows.Forms.Button
    Private WithEvents btnRefrescar As System.Windows.Forms.Button
    Private WithEvents btnCancelaTimbre As System.Windows.Forms.Button
    Private WithEvents btnTimbrar As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxConsultaHistorica As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtFechaInicioConsulta As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFechaFinConsulta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents cbEstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFactura As System.Windows.Forms.TextBox
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents btnSalir As Button
    Friend WithEvents btnEditar As System.Windows.Forms.Button
    Friend WithEvents ColLlaveGenerada As DataGridViewTextBoxColumn
    Friend WithEvents ColLlaveGeneradaTraslado As DataGridViewTextBoxColumn
    Private WithEvents cmdNuevo As Button
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As DataGridViewTextBoxColumn
    Friend WithEvents ColFacturaRelacionada As DataGridViewTextBoxColumn
    Friend WithEvents ColEdoOrigen As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaSalida As DataGridViewTextBoxColumn
    Friend WithEvents ColHoraSalida As DataGridViewTextBoxColumn
    Friend WithEvents ColEdoDestino As DataGridViewTextBoxColumn
    Friend WithEvents ColHoraLlegada As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaLlegada As DataGridViewTextBoxColumn
    Friend WithEvents ColTimbre As DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As DataGridViewTextBoxColumn
End Class
