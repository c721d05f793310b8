<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBitacoraPipas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBitacoraPipas))
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CmdConsultar = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.CmdNuevo = New System.Windows.Forms.Button()
        Me.CmdModificar = New System.Windows.Forms.Button()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.TxtGradosAPI = New System.Windows.Forms.TextBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.TxtNumeroSerie = New System.Windows.Forms.TextBox()
        Me.TxtArticuloC = New System.Windows.Forms.TextBox()
        Me.BtnBuscaArticuloC = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.TabDatos = New System.Windows.Forms.TabPage()
        Me.Frm_Datos = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRecPed = New System.Windows.Forms.TextBox()
        Me.txtTransporte = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDifCalcvdFis = New System.Windows.Forms.TextBox()
        Me.txtDifCalcvdFact = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLtosFisicos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPesoNto = New System.Windows.Forms.TextBox()
        Me.txtPesada2 = New System.Windows.Forms.TextBox()
        Me.txtPesada1 = New System.Windows.Forms.TextBox()
        Me.txtLtsFactura = New System.Windows.Forms.TextBox()
        Me.btnBorrarImg = New System.Windows.Forms.Button()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLtsCalculados = New System.Windows.Forms.TextBox()
        Me.txtGravedad = New System.Windows.Forms.TextBox()
        Me.TxtId_Bitacora = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnBuscaArticulo = New System.Windows.Forms.Button()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.TxtNomArticulo = New System.Windows.Forms.TextBox()
        Me.ColId_Bitacora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImagen = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColVerFoto = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColRecPed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLtsFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPesada1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPesada2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPesoNto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColGradosApi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColGravedad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLtsCalculados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLtsFisicos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDifCalvsFac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDifCalvsFis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTransporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameOpciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.TabDatos.SuspendLayout()
        Me.Frm_Datos.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.CmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.CmdCancela)
        Me.FrameOpciones.Controls.Add(Me.CmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.CmdSalir)
        Me.FrameOpciones.Controls.Add(Me.CmdEliminar)
        Me.FrameOpciones.Controls.Add(Me.CmdNuevo)
        Me.FrameOpciones.Controls.Add(Me.CmdModificar)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 455)
        Me.FrameOpciones.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FrameOpciones.Size = New System.Drawing.Size(1045, 80)
        Me.FrameOpciones.TabIndex = 104
        Me.FrameOpciones.TabStop = False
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
        Me.CmdConsultar.Location = New System.Drawing.Point(243, 16)
        Me.CmdConsultar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(113, 55)
        Me.CmdConsultar.TabIndex = 19
        Me.CmdConsultar.Text = "C&Onsultar"
        Me.CmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdConsultar.UseVisualStyleBackColor = False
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
        Me.CmdCancela.Location = New System.Drawing.Point(791, 16)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(120, 55)
        Me.CmdCancela.TabIndex = 22
        Me.CmdCancela.Text = "&Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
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
        Me.CmdAceptar.Location = New System.Drawing.Point(661, 16)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(127, 55)
        Me.CmdAceptar.TabIndex = 21
        Me.CmdAceptar.Text = "&Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(913, 16)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(120, 55)
        Me.CmdSalir.TabIndex = 23
        Me.CmdSalir.Text = "&Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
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
        Me.CmdEliminar.Location = New System.Drawing.Point(360, 16)
        Me.CmdEliminar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(113, 55)
        Me.CmdEliminar.TabIndex = 20
        Me.CmdEliminar.Text = "&Eliminar"
        Me.CmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = False
        '
        'CmdNuevo
        '
        Me.CmdNuevo.BackColor = System.Drawing.Color.White
        Me.CmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNuevo.Image = CType(resources.GetObject("CmdNuevo.Image"), System.Drawing.Image)
        Me.CmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdNuevo.Location = New System.Drawing.Point(13, 16)
        Me.CmdNuevo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdNuevo.Name = "CmdNuevo"
        Me.CmdNuevo.Size = New System.Drawing.Size(113, 55)
        Me.CmdNuevo.TabIndex = 17
        Me.CmdNuevo.Text = "&Nuevo"
        Me.CmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdNuevo.UseVisualStyleBackColor = False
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
        Me.CmdModificar.Location = New System.Drawing.Point(128, 16)
        Me.CmdModificar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdModificar.Name = "CmdModificar"
        Me.CmdModificar.Size = New System.Drawing.Size(113, 55)
        Me.CmdModificar.TabIndex = 18
        Me.CmdModificar.Text = "&Modificar"
        Me.CmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdModificar.UseVisualStyleBackColor = False
        '
        'TxtGradosAPI
        '
        Me.TxtGradosAPI.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtGradosAPI.Enabled = False
        Me.TxtGradosAPI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGradosAPI.Location = New System.Drawing.Point(784, 126)
        Me.TxtGradosAPI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtGradosAPI.MaxLength = 10
        Me.TxtGradosAPI.Name = "TxtGradosAPI"
        Me.TxtGradosAPI.Size = New System.Drawing.Size(159, 24)
        Me.TxtGradosAPI.TabIndex = 43
        Me.TxtGradosAPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabGeneral)
        Me.SSTab.Controls.Add(Me.TabDatos)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1045, 463)
        Me.SSTab.TabIndex = 0
        '
        'TabGeneral
        '
        Me.TabGeneral.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabGeneral.Controls.Add(Me.Grid)
        Me.TabGeneral.Controls.Add(Me.FrameConsultas)
        Me.TabGeneral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TabGeneral.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabGeneral.Size = New System.Drawing.Size(1037, 434)
        Me.TabGeneral.TabIndex = 0
        Me.TabGeneral.Text = "General"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId_Bitacora, Me.ColImagen, Me.ColVerFoto, Me.ColRecPed, Me.ColFecha, Me.ColArticulo, Me.ColDescripcion, Me.ColLtsFactura, Me.ColPesada1, Me.ColPesada2, Me.ColPesoNto, Me.ColGradosApi, Me.ColGravedad, Me.ColLtsCalculados, Me.ColLtsFisicos, Me.ColDifCalvsFac, Me.ColDifCalvsFis, Me.ColTransporte, Me.ColUsuario, Me.ColFum})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.RoyalBlue
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.Size = New System.Drawing.Size(1031, 328)
        Me.Grid.TabIndex = 1
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.TxtNumeroSerie)
        Me.FrameConsultas.Controls.Add(Me.TxtArticuloC)
        Me.FrameConsultas.Controls.Add(Me.BtnBuscaArticuloC)
        Me.FrameConsultas.Controls.Add(Me.Label32)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 333)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FrameConsultas.Size = New System.Drawing.Size(1031, 97)
        Me.FrameConsultas.TabIndex = 1
        Me.FrameConsultas.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(447, 56)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(31, 17)
        Me.Label14.TabIndex = 457
        Me.Label14.Text = "A  :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(447, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(31, 17)
        Me.Label4.TabIndex = 456
        Me.Label4.Text = "De:"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(487, 53)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 24)
        Me.DpFechaFin.TabIndex = 455
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(487, 25)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(125, 24)
        Me.DpFechaIni.TabIndex = 454
        '
        'TxtNumeroSerie
        '
        Me.TxtNumeroSerie.BackColor = System.Drawing.Color.White
        Me.TxtNumeroSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNumeroSerie.Enabled = False
        Me.TxtNumeroSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumeroSerie.Location = New System.Drawing.Point(79, 50)
        Me.TxtNumeroSerie.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtNumeroSerie.Name = "TxtNumeroSerie"
        Me.TxtNumeroSerie.Size = New System.Drawing.Size(341, 23)
        Me.TxtNumeroSerie.TabIndex = 11
        '
        'TxtArticuloC
        '
        Me.TxtArticuloC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtArticuloC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticuloC.Location = New System.Drawing.Point(79, 21)
        Me.TxtArticuloC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtArticuloC.Name = "TxtArticuloC"
        Me.TxtArticuloC.Size = New System.Drawing.Size(65, 24)
        Me.TxtArticuloC.TabIndex = 8
        Me.TxtArticuloC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBuscaArticuloC
        '
        Me.BtnBuscaArticuloC.Image = CType(resources.GetObject("BtnBuscaArticuloC.Image"), System.Drawing.Image)
        Me.BtnBuscaArticuloC.Location = New System.Drawing.Point(147, 19)
        Me.BtnBuscaArticuloC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBuscaArticuloC.Name = "BtnBuscaArticuloC"
        Me.BtnBuscaArticuloC.Size = New System.Drawing.Size(27, 28)
        Me.BtnBuscaArticuloC.TabIndex = 9
        Me.BtnBuscaArticuloC.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 17)
        Me.Label32.TabIndex = 390
        Me.Label32.Text = "Articulo   :"
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(767, 26)
        Me.CmdRefrescar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(120, 55)
        Me.CmdRefrescar.TabIndex = 15
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'TabDatos
        '
        Me.TabDatos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabDatos.Controls.Add(Me.Frm_Datos)
        Me.TabDatos.Location = New System.Drawing.Point(4, 25)
        Me.TabDatos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabDatos.Size = New System.Drawing.Size(1037, 434)
        Me.TabDatos.TabIndex = 1
        Me.TabDatos.Text = "Datos"
        '
        'Frm_Datos
        '
        Me.Frm_Datos.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Frm_Datos.Controls.Add(Me.Label8)
        Me.Frm_Datos.Controls.Add(Me.txtRecPed)
        Me.Frm_Datos.Controls.Add(Me.txtTransporte)
        Me.Frm_Datos.Controls.Add(Me.Label2)
        Me.Frm_Datos.Controls.Add(Me.txtDifCalcvdFis)
        Me.Frm_Datos.Controls.Add(Me.txtDifCalcvdFact)
        Me.Frm_Datos.Controls.Add(Me.Label7)
        Me.Frm_Datos.Controls.Add(Me.Label6)
        Me.Frm_Datos.Controls.Add(Me.txtLtosFisicos)
        Me.Frm_Datos.Controls.Add(Me.Label5)
        Me.Frm_Datos.Controls.Add(Me.Label3)
        Me.Frm_Datos.Controls.Add(Me.Label1)
        Me.Frm_Datos.Controls.Add(Me.txtPesoNto)
        Me.Frm_Datos.Controls.Add(Me.txtPesada2)
        Me.Frm_Datos.Controls.Add(Me.txtPesada1)
        Me.Frm_Datos.Controls.Add(Me.txtLtsFactura)
        Me.Frm_Datos.Controls.Add(Me.btnBorrarImg)
        Me.Frm_Datos.Controls.Add(Me.btnbuscar)
        Me.Frm_Datos.Controls.Add(Me.pictureBox1)
        Me.Frm_Datos.Controls.Add(Me.Label10)
        Me.Frm_Datos.Controls.Add(Me.txtLtsCalculados)
        Me.Frm_Datos.Controls.Add(Me.txtGravedad)
        Me.Frm_Datos.Controls.Add(Me.TxtId_Bitacora)
        Me.Frm_Datos.Controls.Add(Me.TxtGradosAPI)
        Me.Frm_Datos.Controls.Add(Me.Label27)
        Me.Frm_Datos.Controls.Add(Me.DpFecha)
        Me.Frm_Datos.Controls.Add(Me.Label45)
        Me.Frm_Datos.Controls.Add(Me.Label34)
        Me.Frm_Datos.Controls.Add(Me.Label26)
        Me.Frm_Datos.Controls.Add(Me.Label22)
        Me.Frm_Datos.Controls.Add(Me.Label21)
        Me.Frm_Datos.Controls.Add(Me.BtnBuscaArticulo)
        Me.Frm_Datos.Controls.Add(Me.TxtArticulo)
        Me.Frm_Datos.Controls.Add(Me.TxtNomArticulo)
        Me.Frm_Datos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frm_Datos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frm_Datos.Location = New System.Drawing.Point(3, 4)
        Me.Frm_Datos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frm_Datos.Name = "Frm_Datos"
        Me.Frm_Datos.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frm_Datos.Size = New System.Drawing.Size(1031, 426)
        Me.Frm_Datos.TabIndex = 293
        Me.Frm_Datos.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(334, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 17)
        Me.Label8.TabIndex = 380
        Me.Label8.Text = "Rec Ped Almacen"
        '
        'txtRecPed
        '
        Me.txtRecPed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRecPed.Enabled = False
        Me.txtRecPed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecPed.Location = New System.Drawing.Point(451, 87)
        Me.txtRecPed.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRecPed.MaxLength = 10
        Me.txtRecPed.Name = "txtRecPed"
        Me.txtRecPed.Size = New System.Drawing.Size(159, 24)
        Me.txtRecPed.TabIndex = 379
        Me.txtRecPed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTransporte
        '
        Me.txtTransporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTransporte.Enabled = False
        Me.txtTransporte.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransporte.Location = New System.Drawing.Point(451, 379)
        Me.txtTransporte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTransporte.MaxLength = 10
        Me.txtTransporte.Name = "txtTransporte"
        Me.txtTransporte.Size = New System.Drawing.Size(268, 24)
        Me.txtTransporte.TabIndex = 378
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(335, 386)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 377
        Me.Label2.Text = "Transporte"
        '
        'txtDifCalcvdFis
        '
        Me.txtDifCalcvdFis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDifCalcvdFis.Enabled = False
        Me.txtDifCalcvdFis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDifCalcvdFis.ForeColor = System.Drawing.Color.Maroon
        Me.txtDifCalcvdFis.Location = New System.Drawing.Point(667, 324)
        Me.txtDifCalcvdFis.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDifCalcvdFis.MaxLength = 10
        Me.txtDifCalcvdFis.Name = "txtDifCalcvdFis"
        Me.txtDifCalcvdFis.Size = New System.Drawing.Size(159, 24)
        Me.txtDifCalcvdFis.TabIndex = 376
        Me.txtDifCalcvdFis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDifCalcvdFact
        '
        Me.txtDifCalcvdFact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDifCalcvdFact.Enabled = False
        Me.txtDifCalcvdFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDifCalcvdFact.ForeColor = System.Drawing.Color.Maroon
        Me.txtDifCalcvdFact.Location = New System.Drawing.Point(461, 324)
        Me.txtDifCalcvdFact.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDifCalcvdFact.MaxLength = 10
        Me.txtDifCalcvdFact.Name = "txtDifCalcvdFact"
        Me.txtDifCalcvdFact.Size = New System.Drawing.Size(159, 24)
        Me.txtDifCalcvdFact.TabIndex = 375
        Me.txtDifCalcvdFact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(674, 293)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 17)
        Me.Label7.TabIndex = 374
        Me.Label7.Text = "Dif Calculo vs Fisico"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(471, 293)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 17)
        Me.Label6.TabIndex = 373
        Me.Label6.Text = "Dif Calculo vs Factura"
        '
        'txtLtosFisicos
        '
        Me.txtLtosFisicos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLtosFisicos.Enabled = False
        Me.txtLtosFisicos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLtosFisicos.Location = New System.Drawing.Point(784, 244)
        Me.txtLtosFisicos.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLtosFisicos.MaxLength = 10
        Me.txtLtosFisicos.Name = "txtLtosFisicos"
        Me.txtLtosFisicos.Size = New System.Drawing.Size(159, 24)
        Me.txtLtosFisicos.TabIndex = 372
        Me.txtLtosFisicos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(672, 247)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 371
        Me.Label5.Text = "Ltos Fisicos"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(670, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 17)
        Me.Label3.TabIndex = 370
        Me.Label3.Text = "Ltos Calculados"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(671, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 47)
        Me.Label1.TabIndex = 369
        Me.Label1.Text = "Gravedad Especificada"
        '
        'txtPesoNto
        '
        Me.txtPesoNto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPesoNto.Enabled = False
        Me.txtPesoNto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesoNto.Location = New System.Drawing.Point(451, 244)
        Me.txtPesoNto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPesoNto.MaxLength = 10
        Me.txtPesoNto.Name = "txtPesoNto"
        Me.txtPesoNto.Size = New System.Drawing.Size(159, 24)
        Me.txtPesoNto.TabIndex = 368
        Me.txtPesoNto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPesada2
        '
        Me.txtPesada2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPesada2.Enabled = False
        Me.txtPesada2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesada2.Location = New System.Drawing.Point(451, 205)
        Me.txtPesada2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPesada2.MaxLength = 10
        Me.txtPesada2.Name = "txtPesada2"
        Me.txtPesada2.Size = New System.Drawing.Size(159, 24)
        Me.txtPesada2.TabIndex = 367
        Me.txtPesada2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPesada1
        '
        Me.txtPesada1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPesada1.Enabled = False
        Me.txtPesada1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPesada1.Location = New System.Drawing.Point(451, 165)
        Me.txtPesada1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPesada1.MaxLength = 10
        Me.txtPesada1.Name = "txtPesada1"
        Me.txtPesada1.Size = New System.Drawing.Size(159, 24)
        Me.txtPesada1.TabIndex = 366
        Me.txtPesada1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLtsFactura
        '
        Me.txtLtsFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLtsFactura.Enabled = False
        Me.txtLtsFactura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLtsFactura.Location = New System.Drawing.Point(451, 126)
        Me.txtLtsFactura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLtsFactura.MaxLength = 10
        Me.txtLtsFactura.Name = "txtLtsFactura"
        Me.txtLtsFactura.Size = New System.Drawing.Size(159, 24)
        Me.txtLtsFactura.TabIndex = 365
        Me.txtLtsFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnBorrarImg
        '
        Me.btnBorrarImg.Image = CType(resources.GetObject("btnBorrarImg.Image"), System.Drawing.Image)
        Me.btnBorrarImg.Location = New System.Drawing.Point(257, 324)
        Me.btnBorrarImg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBorrarImg.Name = "btnBorrarImg"
        Me.btnBorrarImg.Size = New System.Drawing.Size(64, 36)
        Me.btnBorrarImg.TabIndex = 364
        Me.btnBorrarImg.UseVisualStyleBackColor = True
        '
        'btnbuscar
        '
        Me.btnbuscar.BackgroundImage = CType(resources.GetObject("btnbuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnbuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnbuscar.Location = New System.Drawing.Point(201, 324)
        Me.btnbuscar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(58, 36)
        Me.btnbuscar.TabIndex = 363
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pictureBox1.Location = New System.Drawing.Point(9, 52)
        Me.pictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(311, 269)
        Me.pictureBox1.TabIndex = 362
        Me.pictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(335, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 361
        Me.Label10.Text = "Lts Factura"
        '
        'txtLtsCalculados
        '
        Me.txtLtsCalculados.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLtsCalculados.Enabled = False
        Me.txtLtsCalculados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLtsCalculados.Location = New System.Drawing.Point(784, 205)
        Me.txtLtsCalculados.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLtsCalculados.MaxLength = 10
        Me.txtLtsCalculados.Name = "txtLtsCalculados"
        Me.txtLtsCalculados.Size = New System.Drawing.Size(159, 24)
        Me.txtLtsCalculados.TabIndex = 359
        Me.txtLtsCalculados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGravedad
        '
        Me.txtGravedad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGravedad.Enabled = False
        Me.txtGravedad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGravedad.Location = New System.Drawing.Point(784, 165)
        Me.txtGravedad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGravedad.MaxLength = 10
        Me.txtGravedad.Name = "txtGravedad"
        Me.txtGravedad.Size = New System.Drawing.Size(159, 24)
        Me.txtGravedad.TabIndex = 357
        Me.txtGravedad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtId_Bitacora
        '
        Me.TxtId_Bitacora.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TxtId_Bitacora.Enabled = False
        Me.TxtId_Bitacora.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtId_Bitacora.Location = New System.Drawing.Point(451, 23)
        Me.TxtId_Bitacora.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtId_Bitacora.Name = "TxtId_Bitacora"
        Me.TxtId_Bitacora.Size = New System.Drawing.Size(111, 24)
        Me.TxtId_Bitacora.TabIndex = 24
        Me.TxtId_Bitacora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtId_Bitacora.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(333, 167)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 17)
        Me.Label27.TabIndex = 307
        Me.Label27.Text = "Pesada 1"
        '
        'DpFecha
        '
        Me.DpFecha.Enabled = False
        Me.DpFecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(890, 19)
        Me.DpFecha.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(125, 24)
        Me.DpFecha.TabIndex = 37
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(671, 129)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(75, 17)
        Me.Label45.TabIndex = 295
        Me.Label45.Text = "Grados API"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(331, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 17)
        Me.Label34.TabIndex = 291
        Me.Label34.Text = "Articulo"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(814, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 17)
        Me.Label26.TabIndex = 283
        Me.Label26.Text = " Fecha  :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(334, 206)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 17)
        Me.Label22.TabIndex = 279
        Me.Label22.Text = "Pesada 2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(333, 248)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(105, 17)
        Me.Label21.TabIndex = 278
        Me.Label21.Text = "Peso Neto Local"
        '
        'BtnBuscaArticulo
        '
        Me.BtnBuscaArticulo.Enabled = False
        Me.BtnBuscaArticulo.Image = CType(resources.GetObject("BtnBuscaArticulo.Image"), System.Drawing.Image)
        Me.BtnBuscaArticulo.Location = New System.Drawing.Point(534, 49)
        Me.BtnBuscaArticulo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBuscaArticulo.Name = "BtnBuscaArticulo"
        Me.BtnBuscaArticulo.Size = New System.Drawing.Size(27, 28)
        Me.BtnBuscaArticulo.TabIndex = 34
        Me.BtnBuscaArticulo.UseVisualStyleBackColor = True
        '
        'TxtArticulo
        '
        Me.TxtArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulo.Location = New System.Drawing.Point(451, 52)
        Me.TxtArticulo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(79, 24)
        Me.TxtArticulo.TabIndex = 33
        Me.TxtArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNomArticulo
        '
        Me.TxtNomArticulo.BackColor = System.Drawing.Color.White
        Me.TxtNomArticulo.Enabled = False
        Me.TxtNomArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNomArticulo.Location = New System.Drawing.Point(567, 51)
        Me.TxtNomArticulo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtNomArticulo.Name = "TxtNomArticulo"
        Me.TxtNomArticulo.Size = New System.Drawing.Size(423, 24)
        Me.TxtNomArticulo.TabIndex = 35
        '
        'ColId_Bitacora
        '
        Me.ColId_Bitacora.Frozen = True
        Me.ColId_Bitacora.HeaderText = "Id"
        Me.ColId_Bitacora.Name = "ColId_Bitacora"
        Me.ColId_Bitacora.Width = 50
        '
        'ColImagen
        '
        Me.ColImagen.HeaderText = "Imagen"
        Me.ColImagen.Name = "ColImagen"
        Me.ColImagen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColImagen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColImagen.Visible = False
        '
        'ColVerFoto
        '
        Me.ColVerFoto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVerFoto.HeaderText = "VerFoto"
        Me.ColVerFoto.Name = "ColVerFoto"
        Me.ColVerFoto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVerFoto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColVerFoto.Width = 85
        '
        'ColRecPed
        '
        Me.ColRecPed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRecPed.HeaderText = "RecPed"
        Me.ColRecPed.Name = "ColRecPed"
        Me.ColRecPed.Width = 83
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 73
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 82
        '
        'ColDescripcion
        '
        Me.ColDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 107
        '
        'ColLtsFactura
        '
        Me.ColLtsFactura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLtsFactura.HeaderText = "Lts Factura"
        Me.ColLtsFactura.Name = "ColLtsFactura"
        Me.ColLtsFactura.Width = 105
        '
        'ColPesada1
        '
        Me.ColPesada1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPesada1.HeaderText = "Pesada 1"
        Me.ColPesada1.Name = "ColPesada1"
        Me.ColPesada1.Width = 92
        '
        'ColPesada2
        '
        Me.ColPesada2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPesada2.HeaderText = "Pesada 2"
        Me.ColPesada2.Name = "ColPesada2"
        Me.ColPesada2.Width = 92
        '
        'ColPesoNto
        '
        Me.ColPesoNto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPesoNto.HeaderText = "Peso Neto Local"
        Me.ColPesoNto.Name = "ColPesoNto"
        Me.ColPesoNto.Width = 123
        '
        'ColGradosApi
        '
        Me.ColGradosApi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColGradosApi.HeaderText = "Grados API"
        Me.ColGradosApi.Name = "ColGradosApi"
        Me.ColGradosApi.Width = 96
        '
        'ColGravedad
        '
        Me.ColGravedad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColGravedad.HeaderText = "Gravedad"
        Me.ColGravedad.Name = "ColGravedad"
        Me.ColGravedad.Width = 96
        '
        'ColLtsCalculados
        '
        Me.ColLtsCalculados.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLtsCalculados.HeaderText = "Lts Calculados"
        Me.ColLtsCalculados.Name = "ColLtsCalculados"
        Me.ColLtsCalculados.Width = 113
        '
        'ColLtsFisicos
        '
        Me.ColLtsFisicos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLtsFisicos.HeaderText = "Ltos Fisicos"
        Me.ColLtsFisicos.Name = "ColLtsFisicos"
        Me.ColLtsFisicos.Width = 97
        '
        'ColDifCalvsFac
        '
        Me.ColDifCalvsFac.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDifCalvsFac.HeaderText = "Dif Calculo vs Fact"
        Me.ColDifCalvsFac.Name = "ColDifCalvsFac"
        Me.ColDifCalvsFac.Width = 112
        '
        'ColDifCalvsFis
        '
        Me.ColDifCalvsFis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDifCalvsFis.HeaderText = "Dif Calculo vs Fisico"
        Me.ColDifCalvsFis.Name = "ColDifCalvsFis"
        Me.ColDifCalvsFis.Width = 112
        '
        'ColTransporte
        '
        Me.ColTransporte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTransporte.HeaderText = "Transporte"
        Me.ColTransporte.Name = "ColTransporte"
        Me.ColTransporte.Width = 104
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Id Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 64
        '
        'FrmBitacoraPipas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1045, 535)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FrmBitacoraPipas"
        Me.Text = "Bitacora Pipas"
        Me.FrameOpciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.TabDatos.ResumeLayout(False)
        Me.Frm_Datos.ResumeLayout(False)
        Me.Frm_Datos.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CmdModificar As System.Windows.Forms.Button
    Friend WithEvents FrameOpciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdConsultar As System.Windows.Forms.Button
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdEliminar As System.Windows.Forms.Button
    Private WithEvents CmdNuevo As System.Windows.Forms.Button
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents TxtGradosAPI As System.Windows.Forms.TextBox
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents TabDatos As System.Windows.Forms.TabPage
    Friend WithEvents Frm_Datos As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents DpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaArticulo As System.Windows.Forms.Button
    Friend WithEvents TxtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomArticulo As System.Windows.Forms.TextBox
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents TxtId_Bitacora As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumeroSerie As System.Windows.Forms.TextBox
    Friend WithEvents TxtArticuloC As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscaArticuloC As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtLtsCalculados As System.Windows.Forms.TextBox
    Friend WithEvents txtGravedad As System.Windows.Forms.TextBox
    Private WithEvents btnbuscar As System.Windows.Forms.Button
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents btnBorrarImg As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTransporte As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDifCalcvdFis As System.Windows.Forms.TextBox
    Friend WithEvents txtDifCalcvdFact As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLtosFisicos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPesoNto As System.Windows.Forms.TextBox
    Friend WithEvents txtPesada2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPesada1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLtsFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRecPed As System.Windows.Forms.TextBox
    Friend WithEvents ColId_Bitacora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImagen As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColVerFoto As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColRecPed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLtsFactura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPesada1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPesada2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPesoNto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColGradosApi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColGravedad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLtsCalculados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLtsFisicos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDifCalvsFac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDifCalvsFis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTransporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
