<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMarcas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMarcas))
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrmDatos = New System.Windows.Forms.GroupBox()
        Me.chkMobiliario = New System.Windows.Forms.CheckBox()
        Me.chkEqComputo = New System.Windows.Forms.CheckBox()
        Me.chkHerramienta = New System.Windows.Forms.CheckBox()
        Me.chkVehiculos = New System.Windows.Forms.CheckBox()
        Me.chkArticulos = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkMaquinaria = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtTipoMaquinaria = New System.Windows.Forms.TextBox()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColIdMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Articulos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColMaquinaria = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColVehiculos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColHerramienta = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColEqComputo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColMobiliario = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Fum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.CmdConsultar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.CmdModificar = New System.Windows.Forms.Button()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrmDatos.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 326)
        Me.SSTab.TabIndex = 279
        '
        'TabConsulta
        '
        Me.TabConsulta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabConsulta.Controls.Add(Me.FrmDatos)
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 300)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        '
        'FrmDatos
        '
        Me.FrmDatos.BackColor = System.Drawing.Color.LightGray
        Me.FrmDatos.Controls.Add(Me.chkMobiliario)
        Me.FrmDatos.Controls.Add(Me.chkEqComputo)
        Me.FrmDatos.Controls.Add(Me.chkHerramienta)
        Me.FrmDatos.Controls.Add(Me.chkVehiculos)
        Me.FrmDatos.Controls.Add(Me.chkArticulos)
        Me.FrmDatos.Controls.Add(Me.Label1)
        Me.FrmDatos.Controls.Add(Me.chkMaquinaria)
        Me.FrmDatos.Controls.Add(Me.Label7)
        Me.FrmDatos.Controls.Add(Me.Label6)
        Me.FrmDatos.Controls.Add(Me.TxtTipoMaquinaria)
        Me.FrmDatos.Controls.Add(Me.Txt_Id)
        Me.FrmDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmDatos.Location = New System.Drawing.Point(505, 4)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(275, 232)
        Me.FrmDatos.TabIndex = 286
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos de la marca"
        '
        'chkMobiliario
        '
        Me.chkMobiliario.AutoSize = True
        Me.chkMobiliario.Location = New System.Drawing.Point(139, 175)
        Me.chkMobiliario.Name = "chkMobiliario"
        Me.chkMobiliario.Size = New System.Drawing.Size(80, 17)
        Me.chkMobiliario.TabIndex = 307
        Me.chkMobiliario.Text = "Mobiliario"
        Me.chkMobiliario.UseVisualStyleBackColor = True
        '
        'chkEqComputo
        '
        Me.chkEqComputo.AutoSize = True
        Me.chkEqComputo.Location = New System.Drawing.Point(140, 152)
        Me.chkEqComputo.Name = "chkEqComputo"
        Me.chkEqComputo.Size = New System.Drawing.Size(118, 17)
        Me.chkEqComputo.TabIndex = 306
        Me.chkEqComputo.Text = "Equipo Computo"
        Me.chkEqComputo.UseVisualStyleBackColor = True
        '
        'chkHerramienta
        '
        Me.chkHerramienta.AutoSize = True
        Me.chkHerramienta.Location = New System.Drawing.Point(140, 129)
        Me.chkHerramienta.Name = "chkHerramienta"
        Me.chkHerramienta.Size = New System.Drawing.Size(94, 17)
        Me.chkHerramienta.TabIndex = 305
        Me.chkHerramienta.Text = "Herramienta"
        Me.chkHerramienta.UseVisualStyleBackColor = True
        '
        'chkVehiculos
        '
        Me.chkVehiculos.AutoSize = True
        Me.chkVehiculos.Location = New System.Drawing.Point(24, 175)
        Me.chkVehiculos.Name = "chkVehiculos"
        Me.chkVehiculos.Size = New System.Drawing.Size(81, 17)
        Me.chkVehiculos.TabIndex = 304
        Me.chkVehiculos.Text = "Vehiculos"
        Me.chkVehiculos.UseVisualStyleBackColor = True
        '
        'chkArticulos
        '
        Me.chkArticulos.AutoSize = True
        Me.chkArticulos.Location = New System.Drawing.Point(24, 152)
        Me.chkArticulos.Name = "chkArticulos"
        Me.chkArticulos.Size = New System.Drawing.Size(75, 17)
        Me.chkArticulos.TabIndex = 303
        Me.chkArticulos.Text = "Articulos"
        Me.chkArticulos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(238, 13)
        Me.Label1.TabIndex = 302
        Me.Label1.Text = "Aplicar para_____________________________"
        '
        'chkMaquinaria
        '
        Me.chkMaquinaria.AutoSize = True
        Me.chkMaquinaria.Location = New System.Drawing.Point(24, 129)
        Me.chkMaquinaria.Name = "chkMaquinaria"
        Me.chkMaquinaria.Size = New System.Drawing.Size(88, 17)
        Me.chkMaquinaria.TabIndex = 301
        Me.chkMaquinaria.Text = "Maquinaria"
        Me.chkMaquinaria.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 298
        Me.Label7.Text = "Marca        :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 297
        Me.Label6.Text = "Id              :"
        '
        'TxtTipoMaquinaria
        '
        Me.TxtTipoMaquinaria.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtTipoMaquinaria.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTipoMaquinaria.Enabled = False
        Me.TxtTipoMaquinaria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTipoMaquinaria.Location = New System.Drawing.Point(88, 56)
        Me.TxtTipoMaquinaria.Name = "TxtTipoMaquinaria"
        Me.TxtTipoMaquinaria.Size = New System.Drawing.Size(169, 21)
        Me.TxtTipoMaquinaria.TabIndex = 296
        '
        'Txt_Id
        '
        Me.Txt_Id.BackColor = System.Drawing.Color.White
        Me.Txt_Id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Id.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(88, 27)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(85, 21)
        Me.Txt_Id.TabIndex = 295
        Me.Txt_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIdMarca, Me.ColMarca, Me.col_Articulos, Me.ColMaquinaria, Me.ColVehiculos, Me.ColHerramienta, Me.ColEqComputo, Me.ColMobiliario, Me.Col_Fum, Me.Col_Usuario})
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(496, 233)
        Me.Grid.TabIndex = 80
        '
        'ColIdMarca
        '
        Me.ColIdMarca.HeaderText = "Id"
        Me.ColIdMarca.Name = "ColIdMarca"
        Me.ColIdMarca.Width = 30
        '
        'ColMarca
        '
        Me.ColMarca.HeaderText = "Marca"
        Me.ColMarca.Name = "ColMarca"
        Me.ColMarca.Width = 165
        '
        'col_Articulos
        '
        Me.col_Articulos.HeaderText = "Articulos"
        Me.col_Articulos.Name = "col_Articulos"
        '
        'ColMaquinaria
        '
        Me.ColMaquinaria.HeaderText = "Maquinaria"
        Me.ColMaquinaria.Name = "ColMaquinaria"
        '
        'ColVehiculos
        '
        Me.ColVehiculos.HeaderText = "Vehiculos"
        Me.ColVehiculos.Name = "ColVehiculos"
        '
        'ColHerramienta
        '
        Me.ColHerramienta.HeaderText = "Herramienta"
        Me.ColHerramienta.Name = "ColHerramienta"
        '
        'ColEqComputo
        '
        Me.ColEqComputo.HeaderText = "Eq Computo"
        Me.ColEqComputo.Name = "ColEqComputo"
        '
        'ColMobiliario
        '
        Me.ColMobiliario.HeaderText = "Mobiliario"
        Me.ColMobiliario.Name = "ColMobiliario"
        '
        'Col_Fum
        '
        Me.Col_Fum.HeaderText = "Fum"
        Me.Col_Fum.Name = "Col_Fum"
        Me.Col_Fum.Width = 120
        '
        'Col_Usuario
        '
        Me.Col_Usuario.HeaderText = "Usuario"
        Me.Col_Usuario.Name = "Col_Usuario"
        Me.Col_Usuario.Width = 105
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.BtnReporte)
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.TxtFiltro)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 237)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(770, 60)
        Me.FrameConsultas.TabIndex = 79
        Me.FrameConsultas.TabStop = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(181, 13)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(85, 40)
        Me.CmdRefrescar.TabIndex = 81
        Me.CmdRefrescar.Text = "&Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'BtnReporte
        '
        Me.BtnReporte.BackColor = System.Drawing.Color.White
        Me.BtnReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReporte.Image = CType(resources.GetObject("BtnReporte.Image"), System.Drawing.Image)
        Me.BtnReporte.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReporte.Location = New System.Drawing.Point(268, 13)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(85, 40)
        Me.BtnReporte.TabIndex = 80
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "Filtrar Marca :"
        '
        'TxtFiltro
        '
        Me.TxtFiltro.AcceptsReturn = True
        Me.TxtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TxtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltro.Location = New System.Drawing.Point(7, 32)
        Me.TxtFiltro.MaxLength = 100
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltro.Size = New System.Drawing.Size(172, 21)
        Me.TxtFiltro.TabIndex = 78
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(597, 16)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(85, 43)
        Me.CmdCancela.TabIndex = 9
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(684, 16)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 43)
        Me.CmdSalir.TabIndex = 10
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(509, 16)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(85, 43)
        Me.CmdAceptar.TabIndex = 8
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.BackColor = System.Drawing.Color.White
        Me.CmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEliminar.Image = CType(resources.GetObject("CmdEliminar.Image"), System.Drawing.Image)
        Me.CmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdEliminar.Location = New System.Drawing.Point(275, 16)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(85, 43)
        Me.CmdEliminar.TabIndex = 4
        Me.CmdEliminar.Text = "&Eliminar"
        Me.CmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = False
        '
        'CmdConsultar
        '
        Me.CmdConsultar.BackColor = System.Drawing.Color.White
        Me.CmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConsultar.Image = CType(resources.GetObject("CmdConsultar.Image"), System.Drawing.Image)
        Me.CmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdConsultar.Location = New System.Drawing.Point(188, 16)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(85, 43)
        Me.CmdConsultar.TabIndex = 3
        Me.CmdConsultar.Text = "&Consultar"
        Me.CmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.White
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(14, 16)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(85, 43)
        Me.cmdNuevo.TabIndex = 1
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'CmdModificar
        '
        Me.CmdModificar.BackColor = System.Drawing.Color.White
        Me.CmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdModificar.Image = CType(resources.GetObject("CmdModificar.Image"), System.Drawing.Image)
        Me.CmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdModificar.Location = New System.Drawing.Point(101, 16)
        Me.CmdModificar.Name = "CmdModificar"
        Me.CmdModificar.Size = New System.Drawing.Size(85, 43)
        Me.CmdModificar.TabIndex = 2
        Me.CmdModificar.Text = "&Modificar"
        Me.CmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdModificar.UseVisualStyleBackColor = False
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Controls.Add(Me.CmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.CmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Controls.Add(Me.CmdModificar)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 327)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 65)
        Me.FrameAcciones.TabIndex = 278
        Me.FrameAcciones.TabStop = False
        '
        'FrmMarcas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMarcas"
        Me.Text = "Catalogo Marcas de Maquinaria"
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.FrameAcciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents FrmDatos As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTipoMaquinaria As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Id As System.Windows.Forms.TextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Private WithEvents CmdEliminar As System.Windows.Forms.Button
    Private WithEvents CmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Private WithEvents CmdModificar As System.Windows.Forms.Button
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents chkMobiliario As System.Windows.Forms.CheckBox
    Friend WithEvents chkEqComputo As System.Windows.Forms.CheckBox
    Friend WithEvents chkHerramienta As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehiculos As System.Windows.Forms.CheckBox
    Friend WithEvents chkArticulos As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkMaquinaria As System.Windows.Forms.CheckBox
    Friend WithEvents ColIdMarca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMarca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Articulos As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColMaquinaria As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColVehiculos As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColHerramienta As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColEqComputo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColMobiliario As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_Fum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Usuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
