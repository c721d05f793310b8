<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExistenciasxPedimento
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExistenciasxPedimento))
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.ChkOcultarCols = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboTipoAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUbicacionA = New System.Windows.Forms.TextBox()
        Me.txtUbicacionDe = New System.Windows.Forms.TextBox()
        Me.OptUltimaEntrada = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaDif = New System.Windows.Forms.RadioButton()
        Me.OptUltimaSalida = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaMen = New System.Windows.Forms.RadioButton()
        Me.OptExistenciaMay = New System.Windows.Forms.RadioButton()
        Me.DpFechaUltSal = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaUltEn = New System.Windows.Forms.DateTimePicker()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.OptTodos = New System.Windows.Forms.RadioButton()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CboMarcasConsulta = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoSDK = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboOrden = New System.Windows.Forms.ComboBox()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.TxtCodigoInternoConsulta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CboDivisionConsulta = New System.Windows.Forms.ComboBox()
        Me.txtPedimento = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboDeptoConsulta = New System.Windows.Forms.ComboBox()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.CboFamiliaConsulta = New System.Windows.Forms.ComboBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Col_Id_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPedimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colfactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Division = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Depto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColExistencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnBuscarPedimento = New System.Windows.Forms.Button()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.btnBuscarPedimento)
        Me.FrameConsultas.Controls.Add(Me.ChkOcultarCols)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.cboTipoAlmacen)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.txtUbicacionA)
        Me.FrameConsultas.Controls.Add(Me.txtUbicacionDe)
        Me.FrameConsultas.Controls.Add(Me.OptUltimaEntrada)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaDif)
        Me.FrameConsultas.Controls.Add(Me.OptUltimaSalida)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaMen)
        Me.FrameConsultas.Controls.Add(Me.OptExistenciaMay)
        Me.FrameConsultas.Controls.Add(Me.DpFechaUltSal)
        Me.FrameConsultas.Controls.Add(Me.DpFechaUltEn)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.CmbSucursal)
        Me.FrameConsultas.Controls.Add(Me.OptTodos)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.CboMarcasConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label22)
        Me.FrameConsultas.Controls.Add(Me.txtCodigoSDK)
        Me.FrameConsultas.Controls.Add(Me.Label26)
        Me.FrameConsultas.Controls.Add(Me.Label25)
        Me.FrameConsultas.Controls.Add(Me.Label20)
        Me.FrameConsultas.Controls.Add(Me.CboOrden)
        Me.FrameConsultas.Controls.Add(Me.CmdReporte)
        Me.FrameConsultas.Controls.Add(Me.TxtCodigoInternoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label15)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.CboDivisionConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtPedimento)
        Me.FrameConsultas.Controls.Add(Me.Label54)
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
        'ChkOcultarCols
        '
        Me.ChkOcultarCols.AutoSize = True
        Me.ChkOcultarCols.Location = New System.Drawing.Point(732, 14)
        Me.ChkOcultarCols.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkOcultarCols.Name = "ChkOcultarCols"
        Me.ChkOcultarCols.Size = New System.Drawing.Size(149, 17)
        Me.ChkOcultarCols.TabIndex = 543
        Me.ChkOcultarCols.Text = "Mostrar/Ocultar Columnas"
        Me.ChkOcultarCols.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 542
        Me.Label5.Text = "Tipo Almacen :"
        '
        'cboTipoAlmacen
        '
        Me.cboTipoAlmacen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTipoAlmacen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTipoAlmacen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboTipoAlmacen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoAlmacen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipoAlmacen.FormattingEnabled = True
        Me.cboTipoAlmacen.Location = New System.Drawing.Point(91, 19)
        Me.cboTipoAlmacen.Name = "cboTipoAlmacen"
        Me.cboTipoAlmacen.Size = New System.Drawing.Size(170, 21)
        Me.cboTipoAlmacen.TabIndex = 541
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(356, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 540
        Me.Label7.Text = "Ubicacion"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(416, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 537
        Me.Label2.Text = "A   :"
        '
        'txtUbicacionA
        '
        Me.txtUbicacionA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUbicacionA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUbicacionA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbicacionA.Location = New System.Drawing.Point(445, 47)
        Me.txtUbicacionA.MaxLength = 20
        Me.txtUbicacionA.Name = "txtUbicacionA"
        Me.txtUbicacionA.Size = New System.Drawing.Size(56, 21)
        Me.txtUbicacionA.TabIndex = 9
        '
        'txtUbicacionDe
        '
        Me.txtUbicacionDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUbicacionDe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUbicacionDe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbicacionDe.Location = New System.Drawing.Point(445, 24)
        Me.txtUbicacionDe.MaxLength = 20
        Me.txtUbicacionDe.Name = "txtUbicacionDe"
        Me.txtUbicacionDe.Size = New System.Drawing.Size(56, 21)
        Me.txtUbicacionDe.TabIndex = 8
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
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(692, 55)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(90, 46)
        Me.BtnExporta_a_Excel.TabIndex = 526
        Me.BtnExporta_a_Excel.Text = "&Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 525
        Me.Label6.Text = "Sucursal :"
        '
        'CmbSucursal
        '
        Me.CmbSucursal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSucursal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Location = New System.Drawing.Point(91, 42)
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
        'CboMarcasConsulta
        '
        Me.CboMarcasConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMarcasConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMarcasConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMarcasConsulta.FormattingEnabled = True
        Me.CboMarcasConsulta.Location = New System.Drawing.Point(331, 135)
        Me.CboMarcasConsulta.Name = "CboMarcasConsulta"
        Me.CboMarcasConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboMarcasConsulta.TabIndex = 14
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(276, 133)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Marca :"
        '
        'txtCodigoSDK
        '
        Me.txtCodigoSDK.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodigoSDK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoSDK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoSDK.Location = New System.Drawing.Point(91, 133)
        Me.txtCodigoSDK.MaxLength = 20
        Me.txtCodigoSDK.Name = "txtCodigoSDK"
        Me.txtCodigoSDK.Size = New System.Drawing.Size(139, 21)
        Me.txtCodigoSDK.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(410, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 306
        Me.Label26.Text = " De  :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 136)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 13)
        Me.Label25.TabIndex = 304
        Me.Label25.Text = "Articulo SDK     :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(696, 35)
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
        Me.CboOrden.Location = New System.Drawing.Point(789, 31)
        Me.CboOrden.Name = "CboOrden"
        Me.CboOrden.Size = New System.Drawing.Size(90, 21)
        Me.CboOrden.TabIndex = 11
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
        'TxtCodigoInternoConsulta
        '
        Me.TxtCodigoInternoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoInternoConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoInternoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoInternoConsulta.Location = New System.Drawing.Point(91, 111)
        Me.TxtCodigoInternoConsulta.Name = "TxtCodigoInternoConsulta"
        Me.TxtCodigoInternoConsulta.Size = New System.Drawing.Size(139, 21)
        Me.TxtCodigoInternoConsulta.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Codigo Interno :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(275, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 297
        Me.Label14.Text = "Division :"
        '
        'CboDivisionConsulta
        '
        Me.CboDivisionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDivisionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDivisionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDivisionConsulta.FormattingEnabled = True
        Me.CboDivisionConsulta.Location = New System.Drawing.Point(331, 69)
        Me.CboDivisionConsulta.Name = "CboDivisionConsulta"
        Me.CboDivisionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDivisionConsulta.TabIndex = 11
        '
        'txtPedimento
        '
        Me.txtPedimento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPedimento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPedimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPedimento.Location = New System.Drawing.Point(91, 65)
        Me.txtPedimento.MaxLength = 20
        Me.txtPedimento.Name = "txtPedimento"
        Me.txtPedimento.Size = New System.Drawing.Size(157, 21)
        Me.txtPedimento.TabIndex = 6
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(5, 69)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(70, 13)
        Me.Label54.TabIndex = 294
        Me.Label54.Text = "Pedimento   :"
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(91, 89)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(180, 21)
        Me.txtFiltro.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(5, 92)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 13)
        Me.Label53.TabIndex = 293
        Me.Label53.Text = "Descripcion      :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(620, 4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(260, 10)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(275, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "Familia :"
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(275, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Estatus   :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(275, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Depto :"
        '
        'CboDeptoConsulta
        '
        Me.CboDeptoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboDeptoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDeptoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboDeptoConsulta.FormattingEnabled = True
        Me.CboDeptoConsulta.Location = New System.Drawing.Point(331, 90)
        Me.CboDeptoConsulta.Name = "CboDeptoConsulta"
        Me.CboDeptoConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDeptoConsulta.TabIndex = 12
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "ACTIVO", "INACTIVO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(331, 3)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(129, 21)
        Me.CboEstatusConsulta.TabIndex = 10
        '
        'CboFamiliaConsulta
        '
        Me.CboFamiliaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboFamiliaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFamiliaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFamiliaConsulta.FormattingEnabled = True
        Me.CboFamiliaConsulta.Location = New System.Drawing.Point(331, 113)
        Me.CboFamiliaConsulta.Name = "CboFamiliaConsulta"
        Me.CboFamiliaConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboFamiliaConsulta.TabIndex = 13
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id_Sucursal, Me.ColPedimento, Me.Col_Codigo, Me.ColArticulo, Me.Col_Nombre, Me.ColUM, Me.colfactor, Me.Col_Division, Me.Col_Depto, Me.Col_Familia, Me.ColExistencia, Me.Col_FUltEntrada, Me.ColUltEntrada, Me.Col_FUltSalida, Me.ColUltSalida})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersWidth = 51
        Me.Grid.Size = New System.Drawing.Size(870, 242)
        Me.Grid.TabIndex = 527
        '
        'Col_Id_Sucursal
        '
        Me.Col_Id_Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Id_Sucursal.HeaderText = "Sucursal"
        Me.Col_Id_Sucursal.MinimumWidth = 6
        Me.Col_Id_Sucursal.Name = "Col_Id_Sucursal"
        Me.Col_Id_Sucursal.Width = 73
        '
        'ColPedimento
        '
        Me.ColPedimento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPedimento.HeaderText = "Pedimento"
        Me.ColPedimento.Name = "ColPedimento"
        Me.ColPedimento.Width = 82
        '
        'Col_Codigo
        '
        Me.Col_Codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Codigo.HeaderText = "Codigo"
        Me.Col_Codigo.MinimumWidth = 6
        Me.Col_Codigo.Name = "Col_Codigo"
        Me.Col_Codigo.Width = 65
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.MinimumWidth = 6
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 67
        '
        'Col_Nombre
        '
        Me.Col_Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Nombre.HeaderText = "Nombre"
        Me.Col_Nombre.MinimumWidth = 6
        Me.Col_Nombre.Name = "Col_Nombre"
        Me.Col_Nombre.Width = 69
        '
        'ColUM
        '
        Me.ColUM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUM.HeaderText = "Unida Medida"
        Me.ColUM.Name = "ColUM"
        Me.ColUM.Width = 98
        '
        'colfactor
        '
        Me.colfactor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colfactor.DefaultCellStyle = DataGridViewCellStyle1
        Me.colfactor.HeaderText = "Factor"
        Me.colfactor.MinimumWidth = 6
        Me.colfactor.Name = "colfactor"
        Me.colfactor.Width = 62
        '
        'Col_Division
        '
        Me.Col_Division.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Division.HeaderText = "Division"
        Me.Col_Division.MinimumWidth = 6
        Me.Col_Division.Name = "Col_Division"
        Me.Col_Division.Width = 69
        '
        'Col_Depto
        '
        Me.Col_Depto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Depto.HeaderText = "Departamento"
        Me.Col_Depto.MinimumWidth = 6
        Me.Col_Depto.Name = "Col_Depto"
        Me.Col_Depto.Width = 99
        '
        'Col_Familia
        '
        Me.Col_Familia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Familia.HeaderText = "Familia"
        Me.Col_Familia.MinimumWidth = 6
        Me.Col_Familia.Name = "Col_Familia"
        Me.Col_Familia.Width = 64
        '
        'ColExistencia
        '
        Me.ColExistencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColExistencia.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColExistencia.HeaderText = "Existencia Total"
        Me.ColExistencia.MinimumWidth = 6
        Me.ColExistencia.Name = "ColExistencia"
        Me.ColExistencia.Width = 98
        '
        'Col_FUltEntrada
        '
        Me.Col_FUltEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_FUltEntrada.HeaderText = "Fecha Ultima Entrada"
        Me.Col_FUltEntrada.MinimumWidth = 6
        Me.Col_FUltEntrada.Name = "Col_FUltEntrada"
        Me.Col_FUltEntrada.Width = 123
        '
        'ColUltEntrada
        '
        Me.ColUltEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUltEntrada.HeaderText = "Ultima Entrada"
        Me.ColUltEntrada.MinimumWidth = 6
        Me.ColUltEntrada.Name = "ColUltEntrada"
        Me.ColUltEntrada.Width = 93
        '
        'Col_FUltSalida
        '
        Me.Col_FUltSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_FUltSalida.HeaderText = "Fecha Ultima Salida"
        Me.Col_FUltSalida.MinimumWidth = 6
        Me.Col_FUltSalida.Name = "Col_FUltSalida"
        Me.Col_FUltSalida.Width = 115
        '
        'ColUltSalida
        '
        Me.ColUltSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUltSalida.HeaderText = "Ultima Salida"
        Me.ColUltSalida.MinimumWidth = 6
        Me.ColUltSalida.Name = "ColUltSalida"
        Me.ColUltSalida.Width = 86
        '
        'btnBuscarPedimento
        '
        Me.btnBuscarPedimento.Image = CType(resources.GetObject("btnBuscarPedimento.Image"), System.Drawing.Image)
        Me.btnBuscarPedimento.Location = New System.Drawing.Point(247, 63)
        Me.btnBuscarPedimento.Name = "btnBuscarPedimento"
        Me.btnBuscarPedimento.Size = New System.Drawing.Size(24, 24)
        Me.btnBuscarPedimento.TabIndex = 544
        Me.btnBuscarPedimento.UseVisualStyleBackColor = True
        '
        'frmExistenciasxPedimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 438)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExistenciasxPedimento"
        Me.Text = "Consulta de Existencias por Pedimento"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents CboMarcasConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoSDK As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CboOrden As System.Windows.Forms.ComboBox
    Private WithEvents CmdReporte As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoInternoConsulta As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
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
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As Label
    Friend WithEvents DpFechaUltSal As DateTimePicker
    Friend WithEvents DpFechaUltEn As DateTimePicker
    Friend WithEvents OptUltimaSalida As RadioButton
    Friend WithEvents OptExistenciaMen As RadioButton
    Friend WithEvents OptUltimaEntrada As RadioButton
    Friend WithEvents OptExistenciaDif As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents txtUbicacionA As TextBox
    Friend WithEvents txtUbicacionDe As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cboTipoAlmacen As ComboBox
    Friend WithEvents ChkOcultarCols As CheckBox
    Friend WithEvents txtPedimento As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Col_Id_Sucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColPedimento As DataGridViewTextBoxColumn
    Friend WithEvents Col_Codigo As DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Nombre As DataGridViewTextBoxColumn
    Friend WithEvents ColUM As DataGridViewTextBoxColumn
    Friend WithEvents colfactor As DataGridViewTextBoxColumn
    Friend WithEvents Col_Division As DataGridViewTextBoxColumn
    Friend WithEvents Col_Depto As DataGridViewTextBoxColumn
    Friend WithEvents Col_Familia As DataGridViewTextBoxColumn
    Friend WithEvents ColExistencia As DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltEntrada As DataGridViewTextBoxColumn
    Friend WithEvents ColUltEntrada As DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltSalida As DataGridViewTextBoxColumn
    Friend WithEvents ColUltSalida As DataGridViewTextBoxColumn
    Friend WithEvents btnBuscarPedimento As Button
End Class
