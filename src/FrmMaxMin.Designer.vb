<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMaxMin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMaxMin))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbSucursal = New System.Windows.Forms.ComboBox
        Me.CboUbicacionConsulta = New System.Windows.Forms.ComboBox
        Me.CmdSalir = New System.Windows.Forms.Button
        Me.CboMarcasConsulta = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCodigoSDK = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CboOrden = New System.Windows.Forms.ComboBox
        Me.CmdReporte = New System.Windows.Forms.Button
        Me.TxtCodigoInternoConsulta = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.CboDivisionConsulta = New System.Windows.Forms.ComboBox
        Me.TxtCodigoBarConsulta = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtFiltro = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.Col_Id_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColArancel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Division = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Depto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Familia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEntradas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColVentas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDevos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFrecXFact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFrecXCli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColExistencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPedida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColVentaXMes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColVentaxDia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCostoUltimo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCostoProm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTotalUlt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTotalProm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_FUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_FUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SSTab = New System.Windows.Forms.TabControl
        Me.Barra = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdRefrescar = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CboDeptoConsulta = New System.Windows.Forms.ComboBox
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox
        Me.CboFamiliaConsulta = New System.Windows.Forms.ComboBox
        Me.FrameConsultas = New System.Windows.Forms.GroupBox
        Me.txtDiasGracia = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDiasRecepcion = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbEjercicio = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Me.TabPage1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.CmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 525
        Me.Label6.Text = "Sucursal :"
        '
        'CmbSucursal
        '
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Items.AddRange(New Object() {"TODAS"})
        Me.CmbSucursal.Location = New System.Drawing.Point(90, 2)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(170, 21)
        Me.CmbSucursal.TabIndex = 524
        '
        'CboUbicacionConsulta
        '
        Me.CboUbicacionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUbicacionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUbicacionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboUbicacionConsulta.FormattingEnabled = True
        Me.CboUbicacionConsulta.Location = New System.Drawing.Point(90, 113)
        Me.CboUbicacionConsulta.Name = "CboUbicacionConsulta"
        Me.CboUbicacionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboUbicacionConsulta.TabIndex = 311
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
        Me.CboMarcasConsulta.Location = New System.Drawing.Point(425, 135)
        Me.CboMarcasConsulta.Name = "CboMarcasConsulta"
        Me.CboMarcasConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboMarcasConsulta.TabIndex = 310
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(370, 133)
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
        Me.txtCodigoSDK.Location = New System.Drawing.Point(90, 91)
        Me.txtCodigoSDK.MaxLength = 20
        Me.txtCodigoSDK.Name = "txtCodigoSDK"
        Me.txtCodigoSDK.Size = New System.Drawing.Size(139, 21)
        Me.txtCodigoSDK.TabIndex = 307
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 306
        Me.Label26.Text = "Ubicacion         :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 94)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 13)
        Me.Label25.TabIndex = 304
        Me.Label25.Text = "Articulo SDK     :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TxtCodigoInternoConsulta.Location = New System.Drawing.Point(90, 48)
        Me.TxtCodigoInternoConsulta.Name = "TxtCodigoInternoConsulta"
        Me.TxtCodigoInternoConsulta.Size = New System.Drawing.Size(139, 21)
        Me.TxtCodigoInternoConsulta.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Codigo Interno :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(369, 76)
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
        Me.CboDivisionConsulta.Location = New System.Drawing.Point(425, 69)
        Me.CboDivisionConsulta.Name = "CboDivisionConsulta"
        Me.CboDivisionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDivisionConsulta.TabIndex = 12
        '
        'TxtCodigoBarConsulta
        '
        Me.TxtCodigoBarConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCodigoBarConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoBarConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigoBarConsulta.Location = New System.Drawing.Point(90, 69)
        Me.TxtCodigoBarConsulta.MaxLength = 20
        Me.TxtCodigoBarConsulta.Name = "TxtCodigoBarConsulta"
        Me.TxtCodigoBarConsulta.Size = New System.Drawing.Size(139, 21)
        Me.TxtCodigoBarConsulta.TabIndex = 8
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(5, 73)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(85, 13)
        Me.Label54.TabIndex = 294
        Me.Label54.Text = "Codigo Barra    :"
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(90, 27)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(256, 21)
        Me.txtFiltro.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(5, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 13)
        Me.Label53.TabIndex = 293
        Me.Label53.Text = "Descripcion      :"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Grid)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(876, 248)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Consulta de Stock de  Maximos y Minimos Calculado"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkCyan
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id_Sucursal, Me.ColArancel, Me.Col_Codigo, Me.ColArticulo, Me.Col_Nombre, Me.Col_Division, Me.Col_Depto, Me.Col_Familia, Me.ColEntradas, Me.ColVentas, Me.ColDevos, Me.ColFrecXFact, Me.ColFrecXCli, Me.ColExistencia, Me.ColPedida, Me.ColDisponible, Me.ColVentaXMes, Me.ColVentaxDia, Me.ColMin, Me.ColMax, Me.ColCostoUltimo, Me.ColCostoProm, Me.ColTotalUlt, Me.ColTotalProm, Me.Col_FUltEntrada, Me.ColUltEntrada, Me.Col_FUltSalida, Me.ColUltSalida})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.GridColor = System.Drawing.Color.White
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkCyan
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Size = New System.Drawing.Size(870, 242)
        Me.Grid.TabIndex = 528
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
        'ColEntradas
        '
        Me.ColEntradas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEntradas.HeaderText = "Entradas"
        Me.ColEntradas.Name = "ColEntradas"
        Me.ColEntradas.Width = 74
        '
        'ColVentas
        '
        Me.ColVentas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVentas.HeaderText = "Ventas"
        Me.ColVentas.Name = "ColVentas"
        Me.ColVentas.Width = 65
        '
        'ColDevos
        '
        Me.ColDevos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDevos.HeaderText = "Devoluciones"
        Me.ColDevos.Name = "ColDevos"
        Me.ColDevos.Width = 97
        '
        'ColFrecXFact
        '
        Me.ColFrecXFact.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFrecXFact.HeaderText = "Frecuencia X Fact"
        Me.ColFrecXFact.Name = "ColFrecXFact"
        Me.ColFrecXFact.Width = 90
        '
        'ColFrecXCli
        '
        Me.ColFrecXCli.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFrecXCli.HeaderText = "Frecuencia X Cliente"
        Me.ColFrecXCli.Name = "ColFrecXCli"
        Me.ColFrecXCli.Width = 90
        '
        'ColExistencia
        '
        Me.ColExistencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColExistencia.HeaderText = "Existencia"
        Me.ColExistencia.Name = "ColExistencia"
        Me.ColExistencia.Width = 80
        '
        'ColPedida
        '
        Me.ColPedida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPedida.HeaderText = "Pedida"
        Me.ColPedida.Name = "ColPedida"
        Me.ColPedida.Width = 65
        '
        'ColDisponible
        '
        Me.ColDisponible.HeaderText = "Disponible"
        Me.ColDisponible.Name = "ColDisponible"
        '
        'ColVentaXMes
        '
        Me.ColVentaXMes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVentaXMes.HeaderText = "Venta por Mes"
        Me.ColVentaXMes.Name = "ColVentaXMes"
        Me.ColVentaXMes.Width = 75
        '
        'ColVentaxDia
        '
        Me.ColVentaxDia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVentaxDia.HeaderText = "Venta por dia"
        Me.ColVentaxDia.Name = "ColVentaxDia"
        Me.ColVentaxDia.Width = 75
        '
        'ColMin
        '
        Me.ColMin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMin.HeaderText = "Minimo Calculado"
        Me.ColMin.Name = "ColMin"
        Me.ColMin.Width = 105
        '
        'ColMax
        '
        Me.ColMax.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMax.HeaderText = "Maximo Calculado"
        Me.ColMax.Name = "ColMax"
        Me.ColMax.Width = 108
        '
        'ColCostoUltimo
        '
        Me.ColCostoUltimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCostoUltimo.HeaderText = "Costo Ultimo"
        Me.ColCostoUltimo.Name = "ColCostoUltimo"
        Me.ColCostoUltimo.Width = 84
        '
        'ColCostoProm
        '
        Me.ColCostoProm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCostoProm.HeaderText = "Costo Promedio"
        Me.ColCostoProm.Name = "ColCostoProm"
        Me.ColCostoProm.Width = 97
        '
        'ColTotalUlt
        '
        Me.ColTotalUlt.HeaderText = "Total Ultimo"
        Me.ColTotalUlt.Name = "ColTotalUlt"
        '
        'ColTotalProm
        '
        Me.ColTotalProm.HeaderText = "Total Prom"
        Me.ColTotalProm.Name = "ColTotalProm"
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
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(884, 274)
        Me.SSTab.TabIndex = 4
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
        Me.Label1.Location = New System.Drawing.Point(369, 116)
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
        Me.Label4.Location = New System.Drawing.Point(5, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Estatus            :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(369, 96)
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
        Me.CboDeptoConsulta.Location = New System.Drawing.Point(425, 90)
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
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(90, 135)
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
        Me.CboFamiliaConsulta.Location = New System.Drawing.Point(425, 113)
        Me.CboFamiliaConsulta.Name = "CboFamiliaConsulta"
        Me.CboFamiliaConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboFamiliaConsulta.TabIndex = 14
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.txtDiasGracia)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.txtDiasRecepcion)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.CmbEjercicio)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.CmbSucursal)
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
        Me.FrameConsultas.Controls.Add(Me.TxtCodigoInternoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label15)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.CboDivisionConsulta)
        Me.FrameConsultas.Controls.Add(Me.TxtCodigoBarConsulta)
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
        Me.FrameConsultas.TabIndex = 5
        Me.FrameConsultas.TabStop = False
        '
        'txtDiasGracia
        '
        Me.txtDiasGracia.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDiasGracia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiasGracia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasGracia.Location = New System.Drawing.Point(537, 43)
        Me.txtDiasGracia.MaxLength = 20
        Me.txtDiasGracia.Name = "txtDiasGracia"
        Me.txtDiasGracia.Size = New System.Drawing.Size(56, 21)
        Me.txtDiasGracia.TabIndex = 532
        Me.txtDiasGracia.Text = "15"
        Me.txtDiasGracia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(490, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 531
        Me.Label5.Text = "Dias Gracia :"
        '
        'txtDiasRecepcion
        '
        Me.txtDiasRecepcion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDiasRecepcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiasRecepcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasRecepcion.Location = New System.Drawing.Point(425, 42)
        Me.txtDiasRecepcion.MaxLength = 20
        Me.txtDiasRecepcion.Name = "txtDiasRecepcion"
        Me.txtDiasRecepcion.Size = New System.Drawing.Size(59, 21)
        Me.txtDiasRecepcion.TabIndex = 529
        Me.txtDiasRecepcion.Text = "30"
        Me.txtDiasRecepcion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(370, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 530
        Me.Label7.Text = "Dias Rcepcion :"
        '
        'CmbEjercicio
        '
        Me.CmbEjercicio.Location = New System.Drawing.Point(425, 5)
        Me.CmbEjercicio.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.CmbEjercicio.Minimum = New Decimal(New Integer() {2014, 0, 0, 0})
        Me.CmbEjercicio.Name = "CmbEjercicio"
        Me.CmbEjercicio.Size = New System.Drawing.Size(59, 20)
        Me.CmbEjercicio.TabIndex = 528
        Me.CmbEjercicio.Value = New Decimal(New Integer() {2017, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(369, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 527
        Me.Label2.Text = "Ejercicio :"
        '
        'FrmMaxMin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 438)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Name = "FrmMaxMin"
        Me.Text = "FrmMaxMin"
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.CmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents BtnExportarAExcel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents CboUbicacionConsulta As System.Windows.Forms.ComboBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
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
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CboDivisionConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCodigoBarConsulta As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboDeptoConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboEstatusConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboFamiliaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents CmbEjercicio As System.Windows.Forms.NumericUpDown
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDiasGracia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDiasRecepcion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Col_Id_Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArancel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Division As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Depto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Familia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEntradas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVentas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDevos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFrecXFact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFrecXCli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColExistencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPedida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVentaXMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVentaxDia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCostoUltimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCostoProm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalUlt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalProm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUltEntrada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltSalida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUltSalida As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
