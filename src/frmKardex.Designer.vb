<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKardex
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKardex))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cbo_Id_Empresa = New System.Windows.Forms.ComboBox()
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
        Me.ChkMensual = New System.Windows.Forms.CheckBox()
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
        Me.Col_Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Movimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnidadVta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Folio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Referencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Movimiento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Sucursal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Autonumsuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Coment1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Coment2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_NumFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Fum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Entrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Salida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CostoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DebeC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_HaberC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CostoProm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RECOSTEO = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.Cbo_Id_Empresa)
        Me.FrameConsultas.Controls.Add(Me.Label9)
        Me.FrameConsultas.Controls.Add(Me.Label8)
        Me.FrameConsultas.Controls.Add(Me.txtFamilia)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Cbo_Id_Sucursal)
        Me.FrameConsultas.Controls.Add(Me.FrameRangoDeFechas)
        Me.FrameConsultas.Controls.Add(Me.FrameRangoMensual)
        Me.FrameConsultas.Controls.Add(Me.ChkMensual)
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
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 365)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.Size = New System.Drawing.Size(1176, 238)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 25)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 21)
        Me.Label10.TabIndex = 532
        Me.Label10.Text = "Empresa      :"
        '
        'Cbo_Id_Empresa
        '
        Me.Cbo_Id_Empresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Id_Empresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Id_Empresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Id_Empresa.FormattingEnabled = True
        Me.Cbo_Id_Empresa.Location = New System.Drawing.Point(135, 18)
        Me.Cbo_Id_Empresa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Cbo_Id_Empresa.Name = "Cbo_Id_Empresa"
        Me.Cbo_Id_Empresa.Size = New System.Drawing.Size(241, 29)
        Me.Cbo_Id_Empresa.TabIndex = 531
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(168, 114)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 21)
        Me.Label9.TabIndex = 530
        Me.Label9.Text = "Nombre del Articulo :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(264, 177)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 21)
        Me.Label8.TabIndex = 529
        Me.Label8.Text = "Familia:"
        '
        'txtFamilia
        '
        Me.txtFamilia.BackColor = System.Drawing.Color.White
        Me.txtFamilia.Enabled = False
        Me.txtFamilia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamilia.Location = New System.Drawing.Point(258, 200)
        Me.txtFamilia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFamilia.MaxLength = 10
        Me.txtFamilia.Name = "txtFamilia"
        Me.txtFamilia.Size = New System.Drawing.Size(118, 27)
        Me.txtFamilia.TabIndex = 528
        Me.txtFamilia.TabStop = False
        Me.txtFamilia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 80)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 21)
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
        Me.Cbo_Id_Sucursal.Location = New System.Drawing.Point(135, 74)
        Me.Cbo_Id_Sucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Cbo_Id_Sucursal.Name = "Cbo_Id_Sucursal"
        Me.Cbo_Id_Sucursal.Size = New System.Drawing.Size(241, 29)
        Me.Cbo_Id_Sucursal.TabIndex = 526
        '
        'FrameRangoDeFechas
        '
        Me.FrameRangoDeFechas.Controls.Add(Me.Label14)
        Me.FrameRangoDeFechas.Controls.Add(Me.Label4)
        Me.FrameRangoDeFechas.Controls.Add(Me.DpFechaFin)
        Me.FrameRangoDeFechas.Controls.Add(Me.DpFechaIni)
        Me.FrameRangoDeFechas.Location = New System.Drawing.Point(582, 55)
        Me.FrameRangoDeFechas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameRangoDeFechas.Name = "FrameRangoDeFechas"
        Me.FrameRangoDeFechas.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameRangoDeFechas.Size = New System.Drawing.Size(284, 98)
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
        Me.Label14.Location = New System.Drawing.Point(10, 65)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(120, 21)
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
        Me.Label4.Location = New System.Drawing.Point(12, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(119, 21)
        Me.Label4.TabIndex = 460
        Me.Label4.Text = "Fecha Inicial  :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(135, 60)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(140, 26)
        Me.DpFechaFin.TabIndex = 5
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(135, 25)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(140, 26)
        Me.DpFechaIni.TabIndex = 4
        '
        'FrameRangoMensual
        '
        Me.FrameRangoMensual.Controls.Add(Me.CmbEjercicio)
        Me.FrameRangoMensual.Controls.Add(Me.CmbPeriodo)
        Me.FrameRangoMensual.Controls.Add(Me.Label5)
        Me.FrameRangoMensual.Controls.Add(Me.Label6)
        Me.FrameRangoMensual.Location = New System.Drawing.Point(868, 55)
        Me.FrameRangoMensual.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameRangoMensual.Name = "FrameRangoMensual"
        Me.FrameRangoMensual.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameRangoMensual.Size = New System.Drawing.Size(298, 98)
        Me.FrameRangoMensual.TabIndex = 466
        Me.FrameRangoMensual.TabStop = False
        Me.FrameRangoMensual.Text = "Kardex Articulo Periodo Mensual :"
        Me.FrameRangoMensual.Visible = False
        '
        'CmbEjercicio
        '
        Me.CmbEjercicio.Location = New System.Drawing.Point(140, 26)
        Me.CmbEjercicio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmbEjercicio.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.CmbEjercicio.Minimum = New Decimal(New Integer() {2014, 0, 0, 0})
        Me.CmbEjercicio.Name = "CmbEjercicio"
        Me.CmbEjercicio.Size = New System.Drawing.Size(75, 26)
        Me.CmbEjercicio.TabIndex = 464
        Me.CmbEjercicio.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'CmbPeriodo
        '
        Me.CmbPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPeriodo.FormattingEnabled = True
        Me.CmbPeriodo.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.CmbPeriodo.Location = New System.Drawing.Point(140, 60)
        Me.CmbPeriodo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmbPeriodo.Name = "CmbPeriodo"
        Me.CmbPeriodo.Size = New System.Drawing.Size(148, 28)
        Me.CmbPeriodo.TabIndex = 462
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 66)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(122, 21)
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
        Me.Label6.Location = New System.Drawing.Point(12, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(129, 21)
        Me.Label6.TabIndex = 460
        Me.Label6.Text = "Ejercicio          :"
        '
        'ChkMensual
        '
        Me.ChkMensual.Location = New System.Drawing.Point(382, 60)
        Me.ChkMensual.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkMensual.Name = "ChkMensual"
        Me.ChkMensual.Size = New System.Drawing.Size(178, 62)
        Me.ChkMensual.TabIndex = 465
        Me.ChkMensual.Text = "Consultar Kardex Detallado Mensual"
        Me.ChkMensual.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(375, 177)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 21)
        Me.Label3.TabIndex = 464
        Me.Label3.Text = "Estatus :"
        '
        'TxtEstatus
        '
        Me.TxtEstatus.BackColor = System.Drawing.Color.White
        Me.TxtEstatus.Enabled = False
        Me.TxtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstatus.Location = New System.Drawing.Point(380, 200)
        Me.TxtEstatus.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEstatus.MaxLength = 10
        Me.TxtEstatus.Name = "TxtEstatus"
        Me.TxtEstatus.Size = New System.Drawing.Size(182, 27)
        Me.TxtEstatus.TabIndex = 12
        Me.TxtEstatus.TabStop = False
        Me.TxtEstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(135, 175)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 21)
        Me.Label2.TabIndex = 462
        Me.Label2.Text = "Depto :"
        '
        'TxtDepto
        '
        Me.TxtDepto.BackColor = System.Drawing.Color.White
        Me.TxtDepto.Enabled = False
        Me.TxtDepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepto.Location = New System.Drawing.Point(135, 200)
        Me.TxtDepto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDepto.MaxLength = 10
        Me.TxtDepto.Name = "TxtDepto"
        Me.TxtDepto.Size = New System.Drawing.Size(118, 27)
        Me.TxtDepto.TabIndex = 12
        Me.TxtDepto.TabStop = False
        Me.TxtDepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 175)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 21)
        Me.Label1.TabIndex = 460
        Me.Label1.Text = "Division        :"
        '
        'TxtDivision
        '
        Me.TxtDivision.BackColor = System.Drawing.Color.White
        Me.TxtDivision.Enabled = False
        Me.TxtDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDivision.Location = New System.Drawing.Point(14, 200)
        Me.TxtDivision.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDivision.MaxLength = 10
        Me.TxtDivision.Name = "TxtDivision"
        Me.TxtDivision.Size = New System.Drawing.Size(118, 27)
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
        Me.CmdSalir.Location = New System.Drawing.Point(1008, 163)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(150, 69)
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(717, 163)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(142, 69)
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
        Me.CmdReporte.Location = New System.Drawing.Point(868, 163)
        Me.CmdReporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(135, 69)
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
        Me.Label55.Location = New System.Drawing.Point(16, 114)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(113, 21)
        Me.Label55.TabIndex = 295
        Me.Label55.Text = "Articulo        :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(381, 18)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(786, 32)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 12
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.BackColor = System.Drawing.Color.White
        Me.txtNombreArticulo.Enabled = False
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.Location = New System.Drawing.Point(172, 138)
        Me.txtNombreArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(390, 27)
        Me.txtNombreArticulo.TabIndex = 12
        Me.txtNombreArticulo.TabStop = False
        '
        'BtnBuscArticuloConsulta
        '
        Me.BtnBuscArticuloConsulta.Image = CType(resources.GetObject("BtnBuscArticuloConsulta.Image"), System.Drawing.Image)
        Me.BtnBuscArticuloConsulta.Location = New System.Drawing.Point(135, 137)
        Me.BtnBuscArticuloConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBuscArticuloConsulta.Name = "BtnBuscArticuloConsulta"
        Me.BtnBuscArticuloConsulta.Size = New System.Drawing.Size(36, 37)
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
        Me.CmdRefrescar.Location = New System.Drawing.Point(585, 163)
        Me.CmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(128, 69)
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
        Me.txt_Articulo.Location = New System.Drawing.Point(14, 140)
        Me.txt_Articulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_Articulo.MaxLength = 0
        Me.txt_Articulo.Name = "txt_Articulo"
        Me.txt_Articulo.Size = New System.Drawing.Size(118, 27)
        Me.txt_Articulo.TabIndex = 6
        Me.txt_Articulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1176, 358)
        Me.SSTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GridKardex)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Size = New System.Drawing.Size(1168, 325)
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
        Me.GridKardex.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Fecha, Me.Col_Articulo, Me.Col_Movimiento, Me.Col_UnidadVta, Me.Col_Tipo, Me.Col_Folio, Me.Col_Referencia, Me.Col_Movimiento1, Me.Col_Sucursal1, Me.Col_Autonumsuc, Me.Col_Coment1, Me.Col_Coment2, Me.Col_TC, Me.Col_NumFactura, Me.Col_Estatus, Me.Col_Fum, Me.Col_Entrada, Me.Col_Salida, Me.Col_CostoNeto, Me.Col_DebeC, Me.Col_HaberC, Me.Col_CostoProm, Me.RECOSTEO})
        Me.GridKardex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridKardex.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridKardex.Location = New System.Drawing.Point(4, 5)
        Me.GridKardex.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GridKardex.Name = "GridKardex"
        Me.GridKardex.Size = New System.Drawing.Size(1160, 315)
        Me.GridKardex.StandardTab = True
        Me.GridKardex.TabIndex = 1
        '
        'Col_Fecha
        '
        Me.Col_Fecha.HeaderText = "FECHA"
        Me.Col_Fecha.Name = "Col_Fecha"
        Me.Col_Fecha.Width = 86
        '
        'Col_Articulo
        '
        Me.Col_Articulo.HeaderText = "ARTICULO"
        Me.Col_Articulo.Name = "Col_Articulo"
        Me.Col_Articulo.Width = 85
        '
        'Col_Movimiento
        '
        Me.Col_Movimiento.HeaderText = "MOVIMIENTO"
        Me.Col_Movimiento.Name = "Col_Movimiento"
        Me.Col_Movimiento.Width = 70
        '
        'Col_UnidadVta
        '
        Me.Col_UnidadVta.HeaderText = "UNIDAD VTA"
        Me.Col_UnidadVta.Name = "Col_UnidadVta"
        Me.Col_UnidadVta.Width = 70
        '
        'Col_Tipo
        '
        Me.Col_Tipo.HeaderText = " TIPO"
        Me.Col_Tipo.Name = "Col_Tipo"
        Me.Col_Tipo.Width = 70
        '
        'Col_Folio
        '
        Me.Col_Folio.HeaderText = "FOLIO"
        Me.Col_Folio.Name = "Col_Folio"
        '
        'Col_Referencia
        '
        Me.Col_Referencia.HeaderText = "REFERENCIA"
        Me.Col_Referencia.Name = "Col_Referencia"
        Me.Col_Referencia.Width = 90
        '
        'Col_Movimiento1
        '
        Me.Col_Movimiento1.HeaderText = "MOVIMIENTO1"
        Me.Col_Movimiento1.Name = "Col_Movimiento1"
        Me.Col_Movimiento1.Width = 90
        '
        'Col_Sucursal1
        '
        Me.Col_Sucursal1.HeaderText = "SUCURSAL1"
        Me.Col_Sucursal1.Name = "Col_Sucursal1"
        '
        'Col_Autonumsuc
        '
        Me.Col_Autonumsuc.HeaderText = " AUTONUMSUC"
        Me.Col_Autonumsuc.Name = "Col_Autonumsuc"
        Me.Col_Autonumsuc.Width = 70
        '
        'Col_Coment1
        '
        Me.Col_Coment1.HeaderText = "COMENTARIO1"
        Me.Col_Coment1.Name = "Col_Coment1"
        Me.Col_Coment1.Width = 200
        '
        'Col_Coment2
        '
        Me.Col_Coment2.HeaderText = "COMENTARIO2"
        Me.Col_Coment2.Name = "Col_Coment2"
        Me.Col_Coment2.Width = 200
        '
        'Col_TC
        '
        Me.Col_TC.HeaderText = "TIPO CAMBIO"
        Me.Col_TC.Name = "Col_TC"
        '
        'Col_NumFactura
        '
        Me.Col_NumFactura.HeaderText = "NUM FACTURA"
        Me.Col_NumFactura.Name = "Col_NumFactura"
        Me.Col_NumFactura.Width = 80
        '
        'Col_Estatus
        '
        Me.Col_Estatus.HeaderText = "ESTATUS"
        Me.Col_Estatus.Name = "Col_Estatus"
        Me.Col_Estatus.Width = 80
        '
        'Col_Fum
        '
        Me.Col_Fum.HeaderText = "FUM"
        Me.Col_Fum.Name = "Col_Fum"
        '
        'Col_Entrada
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Entrada.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_Entrada.HeaderText = "ENTRADA"
        Me.Col_Entrada.Name = "Col_Entrada"
        Me.Col_Entrada.Width = 80
        '
        'Col_Salida
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Salida.DefaultCellStyle = DataGridViewCellStyle2
        Me.Col_Salida.HeaderText = "SALIDA"
        Me.Col_Salida.Name = "Col_Salida"
        '
        'Col_CostoNeto
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_CostoNeto.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_CostoNeto.HeaderText = "COSTO NETO"
        Me.Col_CostoNeto.Name = "Col_CostoNeto"
        '
        'Col_DebeC
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_DebeC.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_DebeC.HeaderText = "DEBE"
        Me.Col_DebeC.Name = "Col_DebeC"
        '
        'Col_HaberC
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_HaberC.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_HaberC.HeaderText = "HABER"
        Me.Col_HaberC.Name = "Col_HaberC"
        '
        'Col_CostoProm
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_CostoProm.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_CostoProm.HeaderText = "COSTO PROM"
        Me.Col_CostoProm.Name = "Col_CostoProm"
        '
        'RECOSTEO
        '
        Me.RECOSTEO.HeaderText = "USUARIO"
        Me.RECOSTEO.Name = "RECOSTEO"
        '
        'frmKardex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 603)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmKardex"
        Me.Text = "Kardex Con Costos del Articulo"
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
    Friend WithEvents ChkMensual As System.Windows.Forms.CheckBox
    Friend WithEvents FrameRangoMensual As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEjercicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Id_Sucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFamilia As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Label10 As Label
    Friend WithEvents Cbo_Id_Empresa As ComboBox
    Friend WithEvents Col_Fecha As DataGridViewTextBoxColumn
    Friend WithEvents Col_Articulo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Movimiento As DataGridViewTextBoxColumn
    Friend WithEvents Col_UnidadVta As DataGridViewTextBoxColumn
    Friend WithEvents Col_Tipo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Folio As DataGridViewTextBoxColumn
    Friend WithEvents Col_Referencia As DataGridViewTextBoxColumn
    Friend WithEvents Col_Movimiento1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Sucursal1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Autonumsuc As DataGridViewTextBoxColumn
    Friend WithEvents Col_Coment1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Coment2 As DataGridViewTextBoxColumn
    Friend WithEvents Col_TC As DataGridViewTextBoxColumn
    Friend WithEvents Col_NumFactura As DataGridViewTextBoxColumn
    Friend WithEvents Col_Estatus As DataGridViewTextBoxColumn
    Friend WithEvents Col_Fum As DataGridViewTextBoxColumn
    Friend WithEvents Col_Entrada As DataGridViewTextBoxColumn
    Friend WithEvents Col_Salida As DataGridViewTextBoxColumn
    Friend WithEvents Col_CostoNeto As DataGridViewTextBoxColumn
    Friend WithEvents Col_DebeC As DataGridViewTextBoxColumn
    Friend WithEvents Col_HaberC As DataGridViewTextBoxColumn
    Friend WithEvents Col_CostoProm As DataGridViewTextBoxColumn
    Friend WithEvents RECOSTEO As DataGridViewTextBoxColumn
End Class
