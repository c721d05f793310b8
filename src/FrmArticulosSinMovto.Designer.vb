<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArticulosSinMovto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmArticulosSinMovto))
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.CboUbicacionConsulta = New System.Windows.Forms.ComboBox()
        Me.Col_Id_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColArancel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Division = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Depto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColExistencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCostoUltimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalUltimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCostoProm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalProm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUltEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FUltSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CboMarcasConsulta = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoSDK = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.TxtCodigoInternoConsulta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CboDivisionConsulta = New System.Windows.Forms.ComboBox()
        Me.TxtCodigoBarConsulta = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboDeptoConsulta = New System.Windows.Forms.ComboBox()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.CboFamiliaConsulta = New System.Windows.Forms.ComboBox()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage1.SuspendLayout
        Me.FrameConsultas.SuspendLayout
        Me.SSTab.SuspendLayout
        Me.SuspendLayout
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 67
        '
        'Col_FUltEntrada
        '
        Me.Col_FUltEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_FUltEntrada.HeaderText = "Fecha Ultima Entrada"
        Me.Col_FUltEntrada.Name = "Col_FUltEntrada"
        Me.Col_FUltEntrada.Width = 123
        '
        'ColUltSalida
        '
        Me.ColUltSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUltSalida.HeaderText = "Ultima Salida"
        Me.ColUltSalida.Name = "ColUltSalida"
        Me.ColUltSalida.Width = 86
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 525
        Me.Label6.Text = "Sucursal :"
        '
        'CmbSucursal
        '
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmbSucursal.FormattingEnabled = true
        Me.CmbSucursal.Items.AddRange(New Object() {"TODAS"})
        Me.CmbSucursal.Location = New System.Drawing.Point(90, 2)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(170, 21)
        Me.CmbSucursal.TabIndex = 524
        '
        'CboUbicacionConsulta
        '
        Me.CboUbicacionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboUbicacionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUbicacionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboUbicacionConsulta.FormattingEnabled = true
        Me.CboUbicacionConsulta.Location = New System.Drawing.Point(90, 113)
        Me.CboUbicacionConsulta.Name = "CboUbicacionConsulta"
        Me.CboUbicacionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboUbicacionConsulta.TabIndex = 311
        '
        'Col_Id_Sucursal
        '
        Me.Col_Id_Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Id_Sucursal.HeaderText = "Sucursal"
        Me.Col_Id_Sucursal.Name = "Col_Id_Sucursal"
        Me.Col_Id_Sucursal.Width = 73
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = false
        Me.Grid.AllowUserToDeleteRows = false
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id_Sucursal, Me.ColArancel, Me.Col_Codigo, Me.ColArticulo, Me.Col_Nombre, Me.Col_Division, Me.Col_Depto, Me.Col_Familia, Me.ColExistencia, Me.ColPedida, Me.ColDisponible, Me.ColCostoUltimo, Me.ColTotalUltimo, Me.ColCostoProm, Me.ColTotalProm, Me.Col_FUltEntrada, Me.ColUltEntrada, Me.Col_FUltSalida, Me.ColUltSalida})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(870, 242)
        Me.Grid.TabIndex = 527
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
        'ColPedida
        '
        Me.ColPedida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPedida.HeaderText = ("Pedida")
        Me.ColPedida.Name = "ColPedida"
        Me.ColPedida.Width = 65
        '
        'ColDisponible
        '
        Me.ColDisponible.HeaderText = "Disponible"
        Me.ColDisponible.Name = "ColDisponible"
        '
        'ColCostoUltimo
        '
        Me.ColCostoUltimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCostoUltimo.HeaderText = "Costo Ultimo"
        Me.ColCostoUltimo.Name = "ColCostoUltimo"
        Me.ColCostoUltimo.Width = 91
        '
        'ColTotalUltimo
        '
        Me.ColTotalUltimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalUltimo.HeaderText = "$ Total Ultimo"
        Me.ColTotalUltimo.Name = "ColTotalUltimo"
        Me.ColTotalUltimo.Width = 97
        '
        'ColCostoProm
        '
        Me.ColCostoProm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCostoProm.HeaderText = "Costo Promedio"
        Me.ColCostoProm.Name = "ColCostoProm"
        Me.ColCostoProm.Width = 97
        '
        'ColTotalProm
        '
        Me.ColTotalProm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalProm.HeaderText = "$ Ultimo Promedio"
        Me.ColTotalProm.Name = "ColTotalProm"
        Me.ColTotalProm.Width = 107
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
        'CboMarcasConsulta
        '
        Me.CboMarcasConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboMarcasConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMarcasConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboMarcasConsulta.FormattingEnabled = true
        Me.CboMarcasConsulta.Location = New System.Drawing.Point(331, 135)
        Me.CboMarcasConsulta.Name = "CboMarcasConsulta"
        Me.CboMarcasConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboMarcasConsulta.TabIndex = 310
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.Location = New System.Drawing.Point(276, 133)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 13)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Marca :"
        '
        'txtCodigoSDK
        '
        Me.txtCodigoSDK.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.txtCodigoSDK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoSDK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoSDK.Location = New System.Drawing.Point(90, 91)
        Me.txtCodigoSDK.MaxLength = 20
        Me.txtCodigoSDK.Name = "txtCodigoSDK"
        Me.txtCodigoSDK.Size = New System.Drawing.Size(139, 21)
        Me.txtCodigoSDK.TabIndex = 307
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 306
        Me.Label26.Text = "Ubicacion         :"
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 94)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 13)
        Me.Label25.TabIndex = 304
        Me.Label25.Text = "Articulo SDK     :"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Grid)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(876, 248)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Articulos Sin Movimientos  desde su Ingreso a Almacen"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.Wheat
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
        Me.FrameConsultas.TabIndex = 7
        Me.FrameConsultas.TabStop = false
        '
        'TxtCodigoInternoConsulta
        '
        Me.TxtCodigoInternoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TxtCodigoInternoConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoInternoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtCodigoInternoConsulta.Location = New System.Drawing.Point(90, 48)
        Me.TxtCodigoInternoConsulta.Name = "TxtCodigoInternoConsulta"
        Me.TxtCodigoInternoConsulta.Size = New System.Drawing.Size(139, 21)
        Me.TxtCodigoInternoConsulta.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 13)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Codigo Interno :"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.Location = New System.Drawing.Point(275, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 297
        Me.Label14.Text = "Division :"
        '
        'CboDivisionConsulta
        '
        Me.CboDivisionConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboDivisionConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDivisionConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboDivisionConsulta.FormattingEnabled = true
        Me.CboDivisionConsulta.Location = New System.Drawing.Point(331, 69)
        Me.CboDivisionConsulta.Name = "CboDivisionConsulta"
        Me.CboDivisionConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDivisionConsulta.TabIndex = 12
        '
        'TxtCodigoBarConsulta
        '
        Me.TxtCodigoBarConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TxtCodigoBarConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoBarConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtCodigoBarConsulta.Location = New System.Drawing.Point(90, 69)
        Me.TxtCodigoBarConsulta.MaxLength = 20
        Me.TxtCodigoBarConsulta.Name = "TxtCodigoBarConsulta"
        Me.TxtCodigoBarConsulta.Size = New System.Drawing.Size(139, 21)
        Me.TxtCodigoBarConsulta.TabIndex = 8
        '
        'Label54
        '
        Me.Label54.AutoSize = true
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label54.Location = New System.Drawing.Point(5, 73)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(85, 13)
        Me.Label54.TabIndex = 294
        Me.Label54.Text = "Codigo Barra    :"
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(90, 27)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(256, 21)
        Me.txtFiltro.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = true
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label53.Location = New System.Drawing.Point(5, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 13)
        Me.Label53.TabIndex = 293
        Me.Label53.Text = "Descripcion      :"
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
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(275, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "Familia :"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Estatus            :"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(275, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Depto :"
        '
        'CboDeptoConsulta
        '
        Me.CboDeptoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboDeptoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDeptoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboDeptoConsulta.FormattingEnabled = true
        Me.CboDeptoConsulta.Location = New System.Drawing.Point(331, 90)
        Me.CboDeptoConsulta.Name = "CboDeptoConsulta"
        Me.CboDeptoConsulta.Size = New System.Drawing.Size(170, 21)
        Me.CboDeptoConsulta.TabIndex = 13
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboEstatusConsulta.FormattingEnabled = true
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "ACTIVO", "INACTIVO"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(90, 135)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(90, 21)
        Me.CboEstatusConsulta.TabIndex = 9
        '
        'CboFamiliaConsulta
        '
        Me.CboFamiliaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CboFamiliaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFamiliaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboFamiliaConsulta.FormattingEnabled = true
        Me.CboFamiliaConsulta.Location = New System.Drawing.Point(331, 113)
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
        Me.SSTab.TabIndex = 6
        '
        'BtnExportarAExcel
        '
        Me.BtnExportarAExcel.BackColor = System.Drawing.Color.White
        Me.BtnExportarAExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExportarAExcel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExportarAExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnExportarAExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExportarAExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnExportarAExcel.Image = CType(resources.GetObject("BtnExportarAExcel.Image"),System.Drawing.Image)
        Me.BtnExportarAExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(692, 55)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(90, 46)
        Me.BtnExportarAExcel.TabIndex = 526
        Me.BtnExportarAExcel.Text = "&Exportar Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = false
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"),System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(784, 103)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(90, 46)
        Me.CmdSalir.TabIndex = 314
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = false
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"),System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(784, 55)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(90, 46)
        Me.CmdReporte.TabIndex = 18
        Me.CmdReporte.Text = "Reporte"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = false
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"),System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(692, 103)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(90, 46)
        Me.CmdRefrescar.TabIndex = 17
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = false
        '
        'FrmArticulosSinMovto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 438)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "FrmArticulosSinMovto"
        Me.Text = "FrmArticulosSinMovto"
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage1.ResumeLayout(false)
        Me.FrameConsultas.ResumeLayout(false)
        Me.FrameConsultas.PerformLayout
        Me.SSTab.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents ColArticulo As DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltEntrada As DataGridViewTextBoxColumn
    Private WithEvents BtnExportarAExcel As Button
    Private WithEvents CmdSalir As Button
    Friend WithEvents ColUltSalida As DataGridViewTextBoxColumn
    Friend WithEvents Label6 As Label
    Friend WithEvents CmbSucursal As ComboBox
    Friend WithEvents CboUbicacionConsulta As ComboBox
    Friend WithEvents Col_Id_Sucursal As DataGridViewTextBoxColumn
    Friend WithEvents Grid As DataGridView
    Friend WithEvents ColArancel As DataGridViewTextBoxColumn
    Friend WithEvents Col_Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Nombre As DataGridViewTextBoxColumn
    Friend WithEvents Col_Division As DataGridViewTextBoxColumn
    Friend WithEvents Col_Depto As DataGridViewTextBoxColumn
    Friend WithEvents Col_Familia As DataGridViewTextBoxColumn
    Friend WithEvents ColExistencia As DataGridViewTextBoxColumn
    Friend WithEvents ColPedida As DataGridViewTextBoxColumn
    Friend WithEvents ColDisponible As DataGridViewTextBoxColumn
    Friend WithEvents ColCostoUltimo As DataGridViewTextBoxColumn
    Friend WithEvents ColTotalUltimo As DataGridViewTextBoxColumn
    Friend WithEvents ColCostoProm As DataGridViewTextBoxColumn
    Friend WithEvents ColTotalProm As DataGridViewTextBoxColumn
    Friend WithEvents ColUltEntrada As DataGridViewTextBoxColumn
    Friend WithEvents Col_FUltSalida As DataGridViewTextBoxColumn
    Friend WithEvents CboMarcasConsulta As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtCodigoSDK As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents FrameConsultas As GroupBox
    Private WithEvents CmdReporte As Button
    Friend WithEvents TxtCodigoInternoConsulta As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents CboDivisionConsulta As ComboBox
    Friend WithEvents TxtCodigoBarConsulta As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents txtFiltro As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Barra As ProgressBar
    Friend WithEvents Label1 As Label
    Private WithEvents CmdRefrescar As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CboDeptoConsulta As ComboBox
    Friend WithEvents CboEstatusConsulta As ComboBox
    Friend WithEvents CboFamiliaConsulta As ComboBox
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents SSTab As TabControl
End Class
