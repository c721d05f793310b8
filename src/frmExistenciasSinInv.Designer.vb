<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExistenciasSinInv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExistenciasSinInv))
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.OptUltimaEntrada = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaDif = New System.Windows.Forms.RadioButton()
        Me.OptUltimaSalida = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaMen = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaMay = New System.Windows.Forms.RadioButton()
        Me.DpFechaUltSal = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaUltEn = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.OptTodos = New System.Windows.Forms.RadioButton()
        Me.CboUbicacionConsulta = New System.Windows.Forms.ComboBox()
        Me.CboMarcasConsulta = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoSDK = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboOrden = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CboDivisionConsulta = New System.Windows.Forms.ComboBox()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboDeptoConsulta = New System.Windows.Forms.ComboBox()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.CboFamiliaConsulta = New System.Windows.Forms.ComboBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.Col_Id_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArancel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Division = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Depto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColExistencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.SlateGray
        Me.FrameConsultas.Controls.Add(Me.OptUltimaEntrada)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaDif)
        Me.FrameConsultas.Controls.Add(Me.OptUltimaSalida)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaMen)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaMay)
        Me.FrameConsultas.Controls.Add(Me.DpFechaUltSal)
        Me.FrameConsultas.Controls.Add(Me.DpFechaUltEn)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.CmbSucursal)
        Me.FrameConsultas.Controls.Add(Me.OptTodos)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.CboUbicacionConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboMarcasConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label22)
        Me.FrameConsultas.Controls.Add(Me.txtCodigoSDK)
        Me.FrameConsultas.Controls.Add(Me.Label26)
        Me.FrameConsultas.Controls.Add(Me.Label25)
        Me.FrameConsultas.Controls.Add(Me.Label20)
        Me.FrameConsultas.Controls.Add(Me.CboOrden)
        Me.FrameConsultas.Controls.Add(Me.CmdReporte)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.CboDivisionConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label53)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboDeptoConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboFamiliaConsulta)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 278)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(884, 160)
        Me.FrameConsultas.TabIndex = 3
        Me.FrameConsultas.TabStop = False
        '
        'OptUltimaEntrada
        '
        Me.OptUltimaEntrada.AutoSize = True
        Me.OptUltimaEntrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptUltimaEntrada.Location = New System.Drawing.Point(507, 74)
        Me.OptUltimaEntrada.Name = "OptUltimaEntrada"
        Me.OptUltimaEntrada.Size = New System.Drawing.Size(163, 17)
        Me.OptUltimaEntrada.TabIndex = 534
        Me.OptUltimaEntrada.Text = "Ultima Entrada Menor Igual A"
        Me.OptUltimaEntrada.UseVisualStyleBackColor = False
        '
        'OptExistenciaDif
        '
        Me.OptExistenciaDif.AutoSize = True
        Me.OptExistenciaDif.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptExistenciaDif.Location = New System.Drawing.Point(507, 25)
        Me.OptExistenciaDif.Name = "OptExistenciaDif"
        Me.OptExistenciaDif.Size = New System.Drawing.Size(183, 17)
        Me.OptExistenciaDif.TabIndex = 533
        Me.OptExistenciaDif.Text = "Solo Con Existencia Diferente a 0"
        Me.OptExistenciaDif.UseVisualStyleBackColor = False
        '
        'OptUltimaSalida
        '
        Me.OptUltimaSalida.AutoSize = True
        Me.OptUltimaSalida.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptUltimaSalida.Location = New System.Drawing.Point(507, 112)
        Me.OptUltimaSalida.Name = "OptUltimaSalida"
        Me.OptUltimaSalida.Size = New System.Drawing.Size(155, 17)
        Me.OptUltimaSalida.TabIndex = 532
        Me.OptUltimaSalida.Text = "Ultima Salida Menor Igual A"
        Me.OptUltimaSalida.UseVisualStyleBackColor = False
        '
        'OptExistenciaMen
        '
        Me.OptExistenciaMen.AutoSize = True
        Me.OptExistenciaMen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptExistenciaMen.Location = New System.Drawing.Point(507, 57)
        Me.OptExistenciaMen.Name = "OptExistenciaMen"
        Me.OptExistenciaMen.Size = New System.Drawing.Size(161, 17)
        Me.OptExistenciaMen.TabIndex = 531
        Me.OptExistenciaMen.Text = "Solo Con Existencia Menor 0"
        Me.OptExistenciaMen.UseVisualStyleBackColor = False
        '
        'OptExistenciaMay
        '
        Me.OptExistenciaMay.AutoSize = True
        Me.OptExistenciaMay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptExistenciaMay.Location = New System.Drawing.Point(507, 41)
        Me.OptExistenciaMay.Name = "OptExistenciaMay"
        Me.OptExistenciaMay.Size = New System.Drawing.Size(163, 17)
        Me.OptExistenciaMay.TabIndex = 317
        Me.OptExistenciaMay.Text = "Solo Con Existencia Mayor  0"
        Me.OptExistenciaMay.UseVisualStyleBackColor = False
        '
        'DpFechaUltSal
        '
        Me.DpFechaUltSal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaUltSal.Location = New System.Drawing.Point(565, 133)
        Me.DpFechaUltSal.Name = "DpFechaUltSal"
        Me.DpFechaUltSal.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaUltSal.TabIndex = 530
        '
        'DpFechaUltEn
        '
        Me.DpFechaUltEn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaUltEn.Location = New System.Drawing.Point(565, 92)
        Me.DpFechaUltEn.Name = "DpFechaUltEn"
        Me.DpFechaUltEn.Size = New System.Drawing.Size(95, 20)
        Me.DpFechaUltEn.TabIndex = 529
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(6, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 525
        Me.Label6.Text = "Sucursal "
        '
        'CmbSucursal
        '
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Items.AddRange(New Object() {"TODAS"})
        Me.CmbSucursal.Location = New System.Drawing.Point(90, 40)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(170, 21)
        Me.CmbSucursal.TabIndex = 524
        '
        'OptTodos
        '
        Me.OptTodos.AutoSize = True
        Me.OptTodos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OptTodos.Checked = True
        Me.OptTodos.Location = New System.Drawing.Point(507, 7)
        Me.OptTodos.Name = "OptTodos"
        Me.OptTodos.Size = New System.Drawing.Size(96, 17)
        Me.OptTodos.TabIndex = 316
        Me.OptTodos.TabStop = True
        Me.OptTodos.Text = "Mostrar Todos "
        Me.OptTodos.UseVisualStyleBackColor = False
        '
        'CboUbicacionConsulta
        '
        Me.CboUbicacionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUbicacionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUbicacionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboUbicacionConsulta.FormattingEnabled = True
        Me.CboUbicacionConsulta.Location = New System.Drawing.Point(90, 110)
        Me.CboUbicacionConsulta.Name = "CboUbicacionConsulta"
        Me.CboUbicacionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboUbicacionConsulta.TabIndex = 311
        '
        'CboMarcasConsulta
        '
        Me.CboMarcasConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMarcasConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMarcasConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMarcasConsulta.FormattingEnabled = True
        Me.CboMarcasConsulta.Location = New System.Drawing.Point(326, 132)
        Me.CboMarcasConsulta.Name = "CboMarcasConsulta"
        Me.CboMarcasConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboMarcasConsulta.TabIndex = 310
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Yellow
        Me.Label22.Location = New System.Drawing.Point(283, 132)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Marca"
        '
        'txtCodigoSDK
        '
        Me.txtCodigoSDK.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigoSDK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoSDK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSDK.Location = New System.Drawing.Point(90, 88)
        Me.txtCodigoSDK.MaxLength = 20
        Me.txtCodigoSDK.Name = "txtCodigoSDK"
        Me.txtCodigoSDK.Size = New System.Drawing.Size(139, 21)
        Me.txtCodigoSDK.TabIndex = 307
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Yellow
        Me.Label26.Location = New System.Drawing.Point(6, 113)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 306
        Me.Label26.Text = "Ubicacion"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Yellow
        Me.Label25.Location = New System.Drawing.Point(6, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 304
        Me.Label25.Text = "Articulo SDK "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Yellow
        Me.Label20.Location = New System.Drawing.Point(691, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 300
        Me.Label20.Text = "Ordenar Por      :"
        '
        'CboOrden
        '
        Me.CboOrden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboOrden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOrden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboOrden.FormattingEnabled = True
        Me.CboOrden.Items.AddRange(New Object() {"ARTICULO", "NOMBRE", "DIVISION", ""})
        Me.CboOrden.Location = New System.Drawing.Point(784, 21)
        Me.CboOrden.Name = "CboOrden"
        Me.CboOrden.Size = New System.Drawing.Size(90, 21)
        Me.CboOrden.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(282, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 297
        Me.Label14.Text = "Division "
        '
        'CboDivisionConsulta
        '
        Me.CboDivisionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDivisionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDivisionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDivisionConsulta.FormattingEnabled = True
        Me.CboDivisionConsulta.Location = New System.Drawing.Point(326, 66)
        Me.CboDivisionConsulta.Name = "CboDivisionConsulta"
        Me.CboDivisionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDivisionConsulta.TabIndex = 12
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(90, 65)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(180, 21)
        Me.txtFiltro.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Yellow
        Me.Label53.Location = New System.Drawing.Point(5, 68)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 13)
        Me.Label53.TabIndex = 293
        Me.Label53.Text = "Descripcion "
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(620, 5)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(260, 10)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(282, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "Familia"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(5, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Estatus "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(282, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Depto"
        '
        'CboDeptoConsulta
        '
        Me.CboDeptoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDeptoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDeptoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDeptoConsulta.FormattingEnabled = True
        Me.CboDeptoConsulta.Location = New System.Drawing.Point(326, 87)
        Me.CboDeptoConsulta.Name = "CboDeptoConsulta"
        Me.CboDeptoConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDeptoConsulta.TabIndex = 13
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "ACTIVO", "INACTIVO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(90, 132)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(90, 21)
        Me.CboEstatusConsulta.TabIndex = 9
        '
        'CboFamiliaConsulta
        '
        Me.CboFamiliaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboFamiliaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFamiliaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFamiliaConsulta.FormattingEnabled = True
        Me.CboFamiliaConsulta.Location = New System.Drawing.Point(326, 110)
        Me.CboFamiliaConsulta.Name = "CboFamiliaConsulta"
        Me.CboFamiliaConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboFamiliaConsulta.TabIndex = 14
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(884, 274)
        Me.SSTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Grid)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(876, 248)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Existencias por Sucursal"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id_Sucursal, Me.ColArancel, Me.Col_Codigo, Me.ColArticulo, Me.Col_Nombre, Me.Col_Division, Me.Col_Depto, Me.Col_Familia, Me.ColExistencia, Me.Col_FUltEntrada, Me.ColUltEntrada, Me.Col_FUltSalida, Me.ColUltSalida})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(870, 242)
        Me.Grid.TabIndex = 527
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(692, 55)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(90, 46)
        Me.BtnExportarAExcel.TabIndex = 526
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(784, 103)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(90, 46)
        Me.CmdSalir.TabIndex = 314
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(784, 55)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(90, 46)
        Me.CmdReporte.TabIndex = 18
        Me.CmdReporte.Text = "Reporte"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(692, 103)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(90, 46)
        Me.CmdRefrescar.TabIndex = 17
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'Col_Id_Sucursal
        '
        Me.Col_Id_Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Id_Sucursal.HeaderText = "Sucursal"
        Me.Col_Id_Sucursal.Name = "Col_Id_Sucursal"
        Me.Col_Id_Sucursal.Width = 73
        '
        'ColArancel
        '
        Me.ColArancel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArancel.HeaderText = "Arancel"
        Me.ColArancel.Name = "ColArancel"
        Me.ColArancel.Width = 68
        '
        'Col_Codigo
        '
        Me.Col_Codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Codigo.HeaderText = "Codigo"
        Me.Col_Codigo.Name = "Col_Codigo"
        Me.Col_Codigo.Width = 65
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 67
        '
        'Col_Nombre
        '
        Me.Col_Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Nombre.HeaderText = "Nombre"
        Me.Col_Nombre.Name = "Col_Nombre"
        Me.Col_Nombre.Width = 69
        '
        'Col_Division
        '
        Me.Col_Division.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Division.HeaderText = "Division"
        Me.Col_Division.Name = "Col_Division"
        Me.Col_Division.Width = 69
        '
        'Col_Depto
        '
        Me.Col_Depto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Depto.HeaderText = "Departamento"
        Me.Col_Depto.Name = "Col_Depto"
        Me.Col_Depto.Width = 99
        '
        'Col_Familia
        '
        Me.Col_Familia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Familia.HeaderText = "Familia"
        Me.Col_Familia.Name = "Col_Familia"
        Me.Col_Familia.Width = 64
        '
        'ColExistencia
        '
        Me.ColExistencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColExistencia.HeaderText = "Existencia"
        Me.ColExistencia.Name = "ColExistencia"
        Me.ColExistencia.Width = 80
        '
        'Col_FUltEntrada
        '
        Me.Col_FUltEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_FUltEntrada.HeaderText = "Fecha Ultima Entrada"
        Me.Col_FUltEntrada.Name = "Col_FUltEntrada"
        Me.Col_FUltEntrada.Width = 123
        '
        'ColUltEntrada
        '
        Me.ColUltEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUltEntrada.HeaderText = "Ultima Entrada"
        Me.ColUltEntrada.Name = "ColUltEntrada"
        Me.ColUltEntrada.Width = 93
        '
        'Col_FUltSalida
        '
        Me.Col_FUltSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_FUltSalida.HeaderText = "Fecha Ultima Salida"
        Me.Col_FUltSalida.Name = "Col_FUltSalida"
        Me.Col_FUltSalida.Width = 115
        '
        'ColUltSalida
        '
        Me.ColUltSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUltSalida.HeaderText = "Ultima Salida"
        Me.ColUltSalida.Name = "ColUltSalida"
        Me.ColUltSalida.Width = 86
        '
        'frmExistenciasSinInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 438)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExistenciasSinInv"
        Me.Text = "Consulta Detallada De Existencias ( Con Costos )"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents CboUbicacionConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboMarcasConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoSDK As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CboOrden As System.Windows.Forms.ComboBox
    Private WithEvents CmdReporte As System.Windows.Forms.Button
    Friend WithEvents CboDivisionConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboDeptoConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboEstatusConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboFamiliaConsulta As System.Windows.Forms.ComboBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents OptExistenciaMay As System.Windows.Forms.RadioButton
    Friend WithEvents OptTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbSucursal As System.Windows.Forms.ComboBox
    Private WithEvents BtnExportarAExcel As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DpFechaUltSal As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaUltEn As System.Windows.Forms.DateTimePicker
    Friend WithEvents OptUltimaSalida As System.Windows.Forms.RadioButton
    Friend WithEvents OptExistenciaMen As System.Windows.Forms.RadioButton
    Friend WithEvents OptUltimaEntrada As System.Windows.Forms.RadioButton
    Friend WithEvents OptExistenciaDif As System.Windows.Forms.RadioButton
    Friend WithEvents Col_Id_Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArancel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Division As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Depto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Familia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColExistencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUltEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltSalida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUltSalida As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
