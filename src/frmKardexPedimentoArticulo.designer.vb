<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKardexPedimentoArticulo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKardexPedimentoArticulo))
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.ChkMensual = New System.Windows.Forms.CheckBox()
        Me.btnBuscarPedimento = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPedimento = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFamilia = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cbo_Id_Sucursal = New System.Windows.Forms.ComboBox()
        Me.FrameRangoDeFechas = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.FrameRangoMensual = New System.Windows.Forms.GroupBox()
        Me.CmbEjercicio = New System.Windows.Forms.NumericUpDown()
        Me.CmbPeriodo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtEstatus = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDepto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDivision = New System.Windows.Forms.TextBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.BtnBuscArticuloConsulta = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.txt_Articulo = New System.Windows.Forms.TextBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GridKardex = New System.Windows.Forms.DataGridView()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSep1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColExAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEntradas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSalidas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColExistencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSep2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovtoOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSuc_Origen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAutoNumSuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColComentarios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas.SuspendLayout()
        Me.FrameRangoDeFechas.SuspendLayout()
        Me.FrameRangoMensual.SuspendLayout()
        CType(Me.CmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridKardex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.ChkMensual)
        Me.FrameConsultas.Controls.Add(Me.btnBuscarPedimento)
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.txtPedimento)
        Me.FrameConsultas.Controls.Add(Me.Label9)
        Me.FrameConsultas.Controls.Add(Me.Label8)
        Me.FrameConsultas.Controls.Add(Me.txtFamilia)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Cbo_Id_Sucursal)
        Me.FrameConsultas.Controls.Add(Me.FrameRangoDeFechas)
        Me.FrameConsultas.Controls.Add(Me.FrameRangoMensual)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.TxtEstatus)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.TxtDepto)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.TxtDivision)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.CmdReporte)
        Me.FrameConsultas.Controls.Add(Me.Label55)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.txtNombreArticulo)
        Me.FrameConsultas.Controls.Add(Me.BtnBuscArticuloConsulta)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.txt_Articulo)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 237)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(784, 155)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'ChkMensual
        '
        Me.ChkMensual.Location = New System.Drawing.Point(257, 41)
        Me.ChkMensual.Name = "ChkMensual"
        Me.ChkMensual.Size = New System.Drawing.Size(119, 40)
        Me.ChkMensual.TabIndex = 534
        Me.ChkMensual.Text = "Consultar Kardex Detallado Mensual"
        Me.ChkMensual.UseVisualStyleBackColor = True
        '
        'btnBuscarPedimento
        '
        Me.btnBuscarPedimento.Image = CType(resources.GetObject("btnBuscarPedimento.Image"), System.Drawing.Image)
        Me.btnBuscarPedimento.Location = New System.Drawing.Point(161, 50)
        Me.btnBuscarPedimento.Name = "btnBuscarPedimento"
        Me.btnBuscarPedimento.Size = New System.Drawing.Size(24, 24)
        Me.btnBuscarPedimento.TabIndex = 533
        Me.btnBuscarPedimento.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 532
        Me.Label10.Text = "Pedimento       :"
        '
        'txtPedimento
        '
        Me.txtPedimento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPedimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPedimento.Location = New System.Drawing.Point(9, 51)
        Me.txtPedimento.MaxLength = 0
        Me.txtPedimento.Name = "txtPedimento"
        Me.txtPedimento.Size = New System.Drawing.Size(148, 21)
        Me.txtPedimento.TabIndex = 531
        Me.txtPedimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(112, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 530
        Me.Label9.Text = "Nombre del Articulo :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(176, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 529
        Me.Label8.Text = "Familia:"
        '
        'txtFamilia
        '
        Me.txtFamilia.BackColor = System.Drawing.Color.White
        Me.txtFamilia.Enabled = False
        Me.txtFamilia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamilia.Location = New System.Drawing.Point(172, 130)
        Me.txtFamilia.MaxLength = 10
        Me.txtFamilia.Name = "txtFamilia"
        Me.txtFamilia.Size = New System.Drawing.Size(80, 21)
        Me.txtFamilia.TabIndex = 528
        Me.txtFamilia.TabStop = False
        Me.txtFamilia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 527
        Me.Label7.Text = "Sucursal       :"
        '
        'Cbo_Id_Sucursal
        '
        Me.Cbo_Id_Sucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Id_Sucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Id_Sucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Id_Sucursal.FormattingEnabled = True
        Me.Cbo_Id_Sucursal.Items.AddRange(New Object() {"TODAS"})
        Me.Cbo_Id_Sucursal.Location = New System.Drawing.Point(86, 12)
        Me.Cbo_Id_Sucursal.Name = "Cbo_Id_Sucursal"
        Me.Cbo_Id_Sucursal.Size = New System.Drawing.Size(162, 21)
        Me.Cbo_Id_Sucursal.TabIndex = 526
        '
        'FrameRangoDeFechas
        '
        Me.FrameRangoDeFechas.Controls.Add(Me.Label14)
        Me.FrameRangoDeFechas.Controls.Add(Me.Label4)
        Me.FrameRangoDeFechas.Controls.Add(Me.DpFechaFin)
        Me.FrameRangoDeFechas.Controls.Add(Me.DpFechaIni)
        Me.FrameRangoDeFechas.Location = New System.Drawing.Point(388, 36)
        Me.FrameRangoDeFechas.Name = "FrameRangoDeFechas"
        Me.FrameRangoDeFechas.Size = New System.Drawing.Size(189, 64)
        Me.FrameRangoDeFechas.TabIndex = 3
        Me.FrameRangoDeFechas.TabStop = False
        Me.FrameRangoDeFechas.Text = "Kardex Articulo Rango de Fechas"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(7, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 461
        Me.Label14.Text = "Fecha Final    :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 460
        Me.Label4.Text = "Fecha Inicial  :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(90, 39)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(90, 16)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaIni.TabIndex = 4
        '
        'FrameRangoMensual
        '
        Me.FrameRangoMensual.Controls.Add(Me.CmbEjercicio)
        Me.FrameRangoMensual.Controls.Add(Me.CmbPeriodo)
        Me.FrameRangoMensual.Controls.Add(Me.Label5)
        Me.FrameRangoMensual.Controls.Add(Me.Label6)
        Me.FrameRangoMensual.Location = New System.Drawing.Point(579, 36)
        Me.FrameRangoMensual.Name = "FrameRangoMensual"
        Me.FrameRangoMensual.Size = New System.Drawing.Size(199, 64)
        Me.FrameRangoMensual.TabIndex = 466
        Me.FrameRangoMensual.TabStop = False
        Me.FrameRangoMensual.Text = "Kardex Articulo Periodo Mensual :"
        Me.FrameRangoMensual.Visible = False
        '
        'CmbEjercicio
        '
        Me.CmbEjercicio.Location = New System.Drawing.Point(93, 17)
        Me.CmbEjercicio.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.CmbEjercicio.Minimum = New Decimal(New Integer() {2014, 0, 0, 0})
        Me.CmbEjercicio.Name = "CmbEjercicio"
        Me.CmbEjercicio.Size = New System.Drawing.Size(50, 20)
        Me.CmbEjercicio.TabIndex = 464
        Me.CmbEjercicio.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'CmbPeriodo
        '
        Me.CmbPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPeriodo.FormattingEnabled = True
        Me.CmbPeriodo.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.CmbPeriodo.Location = New System.Drawing.Point(93, 39)
        Me.CmbPeriodo.Name = "CmbPeriodo"
        Me.CmbPeriodo.Size = New System.Drawing.Size(100, 21)
        Me.CmbPeriodo.TabIndex = 462
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 461
        Me.Label5.Text = "Periodo Cons  :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 460
        Me.Label6.Text = "Ejercicio          :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(250, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 464
        Me.Label3.Text = "Estatus :"
        '
        'TxtEstatus
        '
        Me.TxtEstatus.BackColor = System.Drawing.Color.White
        Me.TxtEstatus.Enabled = False
        Me.TxtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatus.Location = New System.Drawing.Point(253, 130)
        Me.TxtEstatus.MaxLength = 10
        Me.TxtEstatus.Name = "TxtEstatus"
        Me.TxtEstatus.Size = New System.Drawing.Size(123, 21)
        Me.TxtEstatus.TabIndex = 12
        Me.TxtEstatus.TabStop = False
        Me.TxtEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(90, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 462
        Me.Label2.Text = "Depto :"
        '
        'TxtDepto
        '
        Me.TxtDepto.BackColor = System.Drawing.Color.White
        Me.TxtDepto.Enabled = False
        Me.TxtDepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepto.Location = New System.Drawing.Point(90, 130)
        Me.TxtDepto.MaxLength = 10
        Me.TxtDepto.Name = "TxtDepto"
        Me.TxtDepto.Size = New System.Drawing.Size(80, 21)
        Me.TxtDepto.TabIndex = 12
        Me.TxtDepto.TabStop = False
        Me.TxtDepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 460
        Me.Label1.Text = "Division        :"
        '
        'TxtDivision
        '
        Me.TxtDivision.BackColor = System.Drawing.Color.White
        Me.TxtDivision.Enabled = False
        Me.TxtDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDivision.Location = New System.Drawing.Point(9, 130)
        Me.TxtDivision.MaxLength = 10
        Me.TxtDivision.Name = "TxtDivision"
        Me.TxtDivision.Size = New System.Drawing.Size(80, 21)
        Me.TxtDivision.TabIndex = 12
        Me.TxtDivision.TabStop = False
        Me.TxtDivision.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(672, 106)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(100, 45)
        Me.CmdSalir.TabIndex = 11
        Me.CmdSalir.Text = "&Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'BtnExportarAExcel
        '
        Me.BtnExportarAExcel.BackColor = System.Drawing.Color.White
        Me.BtnExportarAExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExportarAExcel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExportarAExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExportarAExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportarAExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExportarAExcel.Image = CType(resources.GetObject("BtnExportarAExcel.Image"), System.Drawing.Image)
        Me.BtnExportarAExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(478, 106)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(95, 45)
        Me.BtnExportarAExcel.TabIndex = 9
        Me.BtnExportarAExcel.Text = "&Exporta Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(579, 106)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(90, 45)
        Me.CmdReporte.TabIndex = 10
        Me.CmdReporte.Text = "Reporte"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(11, 76)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(71, 13)
        Me.Label55.TabIndex = 295
        Me.Label55.Text = "Articulo        :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(254, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(524, 10)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 12
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.BackColor = System.Drawing.Color.White
        Me.txtNombreArticulo.Enabled = False
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.Location = New System.Drawing.Point(115, 90)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(261, 21)
        Me.txtNombreArticulo.TabIndex = 12
        Me.txtNombreArticulo.TabStop = False
        '
        'BtnBuscArticuloConsulta
        '
        Me.BtnBuscArticuloConsulta.Image = CType(resources.GetObject("BtnBuscArticuloConsulta.Image"), System.Drawing.Image)
        Me.BtnBuscArticuloConsulta.Location = New System.Drawing.Point(90, 89)
        Me.BtnBuscArticuloConsulta.Name = "BtnBuscArticuloConsulta"
        Me.BtnBuscArticuloConsulta.Size = New System.Drawing.Size(24, 24)
        Me.BtnBuscArticuloConsulta.TabIndex = 7
        Me.BtnBuscArticuloConsulta.UseVisualStyleBackColor = True
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(390, 106)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(85, 45)
        Me.CmdRefrescar.TabIndex = 8
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'txt_Articulo
        '
        Me.txt_Articulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Articulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Articulo.Location = New System.Drawing.Point(9, 91)
        Me.txt_Articulo.MaxLength = 0
        Me.txt_Articulo.Name = "txt_Articulo"
        Me.txt_Articulo.Size = New System.Drawing.Size(80, 21)
        Me.txt_Articulo.TabIndex = 6
        Me.txt_Articulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 233)
        Me.SSTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GridKardex)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(776, 207)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Kardex Con Costo del Articulo"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GridKardex
        '
        Me.GridKardex.AllowUserToAddRows = False
        Me.GridKardex.AllowUserToDeleteRows = False
        Me.GridKardex.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridKardex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridKardex.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovimiento, Me.ColFecha, Me.ColTipoMovto, Me.ColFolio, Me.ColReferencia, Me.ColSep1, Me.ColExAnterior, Me.ColEntradas, Me.ColSalidas, Me.ColExistencia, Me.ColSep2, Me.ColMovtoOrigen, Me.ColSuc_Origen, Me.ColAutoNumSuc, Me.ColComentarios, Me.ColFactura, Me.ColEstatus, Me.ColFum, Me.ColId_Usuario})
        Me.GridKardex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridKardex.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridKardex.Location = New System.Drawing.Point(3, 3)
        Me.GridKardex.Name = "GridKardex"
        Me.GridKardex.Size = New System.Drawing.Size(770, 201)
        Me.GridKardex.StandardTab = True
        Me.GridKardex.TabIndex = 1
        '
        'ColMovimiento
        '
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 86
        '
        'ColFecha
        '
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 85
        '
        'ColTipoMovto
        '
        Me.ColTipoMovto.HeaderText = "Tipo"
        Me.ColTipoMovto.Name = "ColTipoMovto"
        Me.ColTipoMovto.Width = 70
        '
        'ColFolio
        '
        Me.ColFolio.HeaderText = "Folio"
        Me.ColFolio.Name = "ColFolio"
        Me.ColFolio.Width = 60
        '
        'ColReferencia
        '
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.Width = 200
        '
        'ColSep1
        '
        Me.ColSep1.HeaderText = " "
        Me.ColSep1.Name = "ColSep1"
        Me.ColSep1.Width = 15
        '
        'ColExAnterior
        '
        Me.ColExAnterior.HeaderText = "Ex_Anterior"
        Me.ColExAnterior.Name = "ColExAnterior"
        '
        'ColEntradas
        '
        Me.ColEntradas.HeaderText = "Entradas"
        Me.ColEntradas.Name = "ColEntradas"
        Me.ColEntradas.Width = 90
        '
        'ColSalidas
        '
        Me.ColSalidas.HeaderText = "Salidas"
        Me.ColSalidas.Name = "ColSalidas"
        Me.ColSalidas.Width = 90
        '
        'ColExistencia
        '
        Me.ColExistencia.HeaderText = "Existencia"
        Me.ColExistencia.Name = "ColExistencia"
        '
        'ColSep2
        '
        Me.ColSep2.HeaderText = " "
        Me.ColSep2.Name = "ColSep2"
        Me.ColSep2.Width = 15
        '
        'ColMovtoOrigen
        '
        Me.ColMovtoOrigen.HeaderText = "Movto_Origen"
        Me.ColMovtoOrigen.Name = "ColMovtoOrigen"
        '
        'ColSuc_Origen
        '
        Me.ColSuc_Origen.HeaderText = "Suc_Origen"
        Me.ColSuc_Origen.Name = "ColSuc_Origen"
        '
        'ColAutoNumSuc
        '
        Me.ColAutoNumSuc.HeaderText = "AutoNumSuc"
        Me.ColAutoNumSuc.Name = "ColAutoNumSuc"
        '
        'ColComentarios
        '
        Me.ColComentarios.HeaderText = "Comentarios"
        Me.ColComentarios.Name = "ColComentarios"
        Me.ColComentarios.Width = 180
        '
        'ColFactura
        '
        Me.ColFactura.HeaderText = "Factura"
        Me.ColFactura.Name = "ColFactura"
        Me.ColFactura.Width = 120
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 80
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 120
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.HeaderText = "Id_Usuario"
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 90
        '
        'frmKardexPedimentoArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmKardexPedimentoArticulo"
        Me.Text = "Kardex del Articulo por Pedimento"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.FrameRangoDeFechas.ResumeLayout(False)
        Me.FrameRangoDeFechas.PerformLayout()
        Me.FrameRangoMensual.ResumeLayout(False)
        Me.FrameRangoMensual.PerformLayout()
        CType(Me.CmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridKardex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents BtnExportarAExcel As System.Windows.Forms.Button
    Private WithEvents CmdReporte As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents txtNombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscArticuloConsulta As System.Windows.Forms.Button
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents txt_Articulo As System.Windows.Forms.TextBox
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GridKardex As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDepto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDivision As System.Windows.Forms.TextBox
    Friend WithEvents FrameRangoDeFechas As System.Windows.Forms.GroupBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtEstatus As System.Windows.Forms.TextBox
    Friend WithEvents FrameRangoMensual As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEjercicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Id_Sucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFamilia As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPedimento As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarPedimento As System.Windows.Forms.Button
    Friend WithEvents ChkMensual As System.Windows.Forms.CheckBox
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoMovto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSep1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColExAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEntradas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSalidas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColExistencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSep2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovtoOrigen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSuc_Origen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAutoNumSuc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColComentarios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
