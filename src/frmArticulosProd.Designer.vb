<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticulosProd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticulosProd))
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.BtnRegresar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.BtnExportarAExcel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.FrameFiltros = New System.Windows.Forms.GroupBox()
        Me.CmdAgregarArtProd = New System.Windows.Forms.Button()
        Me.CmdArticuloFiltro = New System.Windows.Forms.Button()
        Me.TxtArticuloNombreFiltro = New System.Windows.Forms.TextBox()
        Me.TxtArticuloFiltro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.gpBox = New System.Windows.Forms.GroupBox()
        Me.txtNPartidas = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnQuitar = New System.Windows.Forms.Button()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdBuscaArtiConsulta = New System.Windows.Forms.Button()
        Me.txtNomArticulo = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GridArticulos = New System.Windows.Forms.DataGridView()
        Me.Col_Id_R = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GpT = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtunidad = New System.Windows.Forms.TextBox()
        Me.TxtArticuloNombre = New System.Windows.Forms.TextBox()
        Me.TxtIdArticulo = New System.Windows.Forms.TextBox()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnNvoSeMttoTaller = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.id_artprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulofinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidadvta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameFiltros.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        Me.gpBox.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpT.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.BtnRegresar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 543)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1148, 71)
        Me.FrameAcciones.TabIndex = 11
        Me.FrameAcciones.TabStop = False
        '
        'BtnRegresar
        '
        Me.BtnRegresar.BackColor = System.Drawing.Color.White
        Me.BtnRegresar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnRegresar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRegresar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRegresar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegresar.Image = CType(resources.GetObject("BtnRegresar.Image"), System.Drawing.Image)
        Me.BtnRegresar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRegresar.Location = New System.Drawing.Point(1012, 0)
        Me.BtnRegresar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnRegresar.Name = "BtnRegresar"
        Me.BtnRegresar.Size = New System.Drawing.Size(120, 55)
        Me.BtnRegresar.TabIndex = 482
        Me.BtnRegresar.Text = "Regresar"
        Me.BtnRegresar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRegresar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnRegresar.UseVisualStyleBackColor = False
        Me.BtnRegresar.Visible = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(1012, 0)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(120, 55)
        Me.CmdSalir.TabIndex = 14
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.Black
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(884, 0)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(127, 55)
        Me.CmdCancela.TabIndex = 13
        Me.CmdCancela.Text = "Cancelar"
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
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Black
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(756, 0)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(127, 55)
        Me.CmdAceptar.TabIndex = 12
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.White
        Me.cmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminar.Image = CType(resources.GetObject("cmdEliminar.Image"), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEliminar.Location = New System.Drawing.Point(407, 0)
        Me.cmdEliminar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(127, 55)
        Me.cmdEliminar.TabIndex = 11
        Me.cmdEliminar.Text = "&Eliminar"
        Me.cmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.White
        Me.cmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.ForeColor = System.Drawing.Color.Black
        Me.cmdConsultar.Image = CType(resources.GetObject("cmdConsultar.Image"), System.Drawing.Image)
        Me.cmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultar.Location = New System.Drawing.Point(279, 0)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(127, 55)
        Me.cmdConsultar.TabIndex = 10
        Me.cmdConsultar.Text = "&Consultar"
        Me.cmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.White
        Me.cmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificar.ForeColor = System.Drawing.Color.Black
        Me.cmdModificar.Image = CType(resources.GetObject("cmdModificar.Image"), System.Drawing.Image)
        Me.cmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdModificar.Location = New System.Drawing.Point(151, 0)
        Me.cmdModificar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(127, 55)
        Me.cmdModificar.TabIndex = 9
        Me.cmdModificar.Text = "&Modificar"
        Me.cmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdModificar.UseVisualStyleBackColor = False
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
        Me.cmdNuevo.Location = New System.Drawing.Point(23, 0)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(127, 55)
        Me.cmdNuevo.TabIndex = 8
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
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
        Me.BtnExportarAExcel.Location = New System.Drawing.Point(980, 38)
        Me.BtnExportarAExcel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnExportarAExcel.Name = "BtnExportarAExcel"
        Me.BtnExportarAExcel.Size = New System.Drawing.Size(127, 55)
        Me.BtnExportarAExcel.TabIndex = 7
        Me.BtnExportarAExcel.Text = "Exporta Excel"
        Me.BtnExportarAExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportarAExcel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(215, 17)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Buscar Articulo y/o materia prima:"
        '
        'TxtFiltro
        '
        Me.TxtFiltro.AcceptsReturn = True
        Me.TxtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltro.Location = New System.Drawing.Point(241, 17)
        Me.TxtFiltro.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtFiltro.MaxLength = 100
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltro.Size = New System.Drawing.Size(316, 24)
        Me.TxtFiltro.TabIndex = 3
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.White
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.Image = CType(resources.GetObject("cmdRefrescar.Image"), System.Drawing.Image)
        Me.cmdRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefrescar.Location = New System.Drawing.Point(852, 38)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(127, 55)
        Me.cmdRefrescar.TabIndex = 6
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1148, 535)
        Me.SSTab.TabIndex = 12
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Size = New System.Drawing.Size(1140, 506)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.AutoSize = True
        Me.FrameConsultas.Controls.Add(Me.Grid)
        Me.FrameConsultas.Controls.Add(Me.FrameFiltros)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 4)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1132, 498)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_artprod, Me.articulofinal, Me.articulo, Me.unidadvta, Me.fum, Me.Usuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 19)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(1124, 356)
        Me.Grid.TabIndex = 84
        '
        'FrameFiltros
        '
        Me.FrameFiltros.Controls.Add(Me.CmdAgregarArtProd)
        Me.FrameFiltros.Controls.Add(Me.CmdArticuloFiltro)
        Me.FrameFiltros.Controls.Add(Me.TxtArticuloNombreFiltro)
        Me.FrameFiltros.Controls.Add(Me.TxtArticuloFiltro)
        Me.FrameFiltros.Controls.Add(Me.Label10)
        Me.FrameFiltros.Controls.Add(Me.cmdRefrescar)
        Me.FrameFiltros.Controls.Add(Me.Label4)
        Me.FrameFiltros.Controls.Add(Me.TxtFiltro)
        Me.FrameFiltros.Controls.Add(Me.BtnExportarAExcel)
        Me.FrameFiltros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameFiltros.Location = New System.Drawing.Point(4, 384)
        Me.FrameFiltros.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameFiltros.Name = "FrameFiltros"
        Me.FrameFiltros.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameFiltros.Size = New System.Drawing.Size(1124, 110)
        Me.FrameFiltros.TabIndex = 85
        Me.FrameFiltros.TabStop = False
        '
        'CmdAgregarArtProd
        '
        Me.CmdAgregarArtProd.BackColor = System.Drawing.Color.White
        Me.CmdAgregarArtProd.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAgregarArtProd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAgregarArtProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAgregarArtProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAgregarArtProd.Image = CType(resources.GetObject("CmdAgregarArtProd.Image"), System.Drawing.Image)
        Me.CmdAgregarArtProd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAgregarArtProd.Location = New System.Drawing.Point(587, 57)
        Me.CmdAgregarArtProd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdAgregarArtProd.Name = "CmdAgregarArtProd"
        Me.CmdAgregarArtProd.Size = New System.Drawing.Size(100, 43)
        Me.CmdAgregarArtProd.TabIndex = 484
        Me.CmdAgregarArtProd.Text = "A&gregar"
        Me.CmdAgregarArtProd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAgregarArtProd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAgregarArtProd.UseVisualStyleBackColor = False
        '
        'CmdArticuloFiltro
        '
        Me.CmdArticuloFiltro.Image = CType(resources.GetObject("CmdArticuloFiltro.Image"), System.Drawing.Image)
        Me.CmdArticuloFiltro.Location = New System.Drawing.Point(205, 71)
        Me.CmdArticuloFiltro.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdArticuloFiltro.Name = "CmdArticuloFiltro"
        Me.CmdArticuloFiltro.Size = New System.Drawing.Size(28, 28)
        Me.CmdArticuloFiltro.TabIndex = 480
        Me.CmdArticuloFiltro.UseVisualStyleBackColor = True
        '
        'TxtArticuloNombreFiltro
        '
        Me.TxtArticuloNombreFiltro.BackColor = System.Drawing.Color.White
        Me.TxtArticuloNombreFiltro.Enabled = False
        Me.TxtArticuloNombreFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticuloNombreFiltro.Location = New System.Drawing.Point(241, 74)
        Me.TxtArticuloNombreFiltro.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtArticuloNombreFiltro.Name = "TxtArticuloNombreFiltro"
        Me.TxtArticuloNombreFiltro.Size = New System.Drawing.Size(336, 24)
        Me.TxtArticuloNombreFiltro.TabIndex = 481
        '
        'TxtArticuloFiltro
        '
        Me.TxtArticuloFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtArticuloFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArticuloFiltro.Enabled = False
        Me.TxtArticuloFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticuloFiltro.Location = New System.Drawing.Point(77, 74)
        Me.TxtArticuloFiltro.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtArticuloFiltro.Multiline = True
        Me.TxtArticuloFiltro.Name = "TxtArticuloFiltro"
        Me.TxtArticuloFiltro.Size = New System.Drawing.Size(119, 25)
        Me.TxtArticuloFiltro.TabIndex = 479
        Me.TxtArticuloFiltro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 78)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 17)
        Me.Label10.TabIndex = 483
        Me.Label10.Text = "Articulo:"
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.gpBox)
        Me.TabCaptura.Controls.Add(Me.GpT)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabCaptura.Size = New System.Drawing.Size(1140, 506)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'gpBox
        '
        Me.gpBox.BackColor = System.Drawing.Color.AntiqueWhite
        Me.gpBox.Controls.Add(Me.txtNPartidas)
        Me.gpBox.Controls.Add(Me.Label9)
        Me.gpBox.Controls.Add(Me.BtnQuitar)
        Me.gpBox.Controls.Add(Me.BtnAgregar)
        Me.gpBox.Controls.Add(Me.Label8)
        Me.gpBox.Controls.Add(Me.cmdBuscaArtiConsulta)
        Me.gpBox.Controls.Add(Me.txtNomArticulo)
        Me.gpBox.Controls.Add(Me.TxtCantidad)
        Me.gpBox.Controls.Add(Me.TxtArticulo)
        Me.gpBox.Controls.Add(Me.Label34)
        Me.gpBox.Controls.Add(Me.GridArticulos)
        Me.gpBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpBox.Location = New System.Drawing.Point(4, 127)
        Me.gpBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gpBox.Name = "gpBox"
        Me.gpBox.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gpBox.Size = New System.Drawing.Size(1132, 375)
        Me.gpBox.TabIndex = 469
        Me.gpBox.TabStop = False
        Me.gpBox.Text = "GroupBox1"
        '
        'txtNPartidas
        '
        Me.txtNPartidas.BackColor = System.Drawing.Color.Yellow
        Me.txtNPartidas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNPartidas.Enabled = False
        Me.txtNPartidas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPartidas.Location = New System.Drawing.Point(1001, 252)
        Me.txtNPartidas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNPartidas.Multiline = True
        Me.txtNPartidas.Name = "txtNPartidas"
        Me.txtNPartidas.Size = New System.Drawing.Size(119, 25)
        Me.txtNPartidas.TabIndex = 482
        Me.txtNPartidas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(781, 258)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 17)
        Me.Label9.TabIndex = 481
        Me.Label9.Text = "Numero de Partidas        :"
        '
        'BtnQuitar
        '
        Me.BtnQuitar.BackColor = System.Drawing.Color.White
        Me.BtnQuitar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnQuitar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnQuitar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnQuitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitar.Image = CType(resources.GetObject("BtnQuitar.Image"), System.Drawing.Image)
        Me.BtnQuitar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnQuitar.Location = New System.Drawing.Point(1023, 112)
        Me.BtnQuitar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(100, 43)
        Me.BtnQuitar.TabIndex = 480
        Me.BtnQuitar.Text = "Quitar"
        Me.BtnQuitar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnQuitar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnQuitar.UseVisualStyleBackColor = False
        '
        'BtnAgregar
        '
        Me.BtnAgregar.BackColor = System.Drawing.Color.White
        Me.BtnAgregar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnAgregar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAgregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAgregar.Image = CType(resources.GetObject("BtnAgregar.Image"), System.Drawing.Image)
        Me.BtnAgregar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAgregar.Location = New System.Drawing.Point(915, 112)
        Me.BtnAgregar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(100, 43)
        Me.BtnAgregar.TabIndex = 479
        Me.BtnAgregar.Text = "A&gregar"
        Me.BtnAgregar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAgregar.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(948, 25)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 17)
        Me.Label8.TabIndex = 478
        Me.Label8.Text = "Cantidad:"
        '
        'cmdBuscaArtiConsulta
        '
        Me.cmdBuscaArtiConsulta.Image = CType(resources.GetObject("cmdBuscaArtiConsulta.Image"), System.Drawing.Image)
        Me.cmdBuscaArtiConsulta.Location = New System.Drawing.Point(916, 44)
        Me.cmdBuscaArtiConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdBuscaArtiConsulta.Name = "cmdBuscaArtiConsulta"
        Me.cmdBuscaArtiConsulta.Size = New System.Drawing.Size(28, 28)
        Me.cmdBuscaArtiConsulta.TabIndex = 474
        Me.cmdBuscaArtiConsulta.UseVisualStyleBackColor = True
        '
        'txtNomArticulo
        '
        Me.txtNomArticulo.BackColor = System.Drawing.Color.White
        Me.txtNomArticulo.Enabled = False
        Me.txtNomArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomArticulo.Location = New System.Drawing.Point(785, 79)
        Me.txtNomArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNomArticulo.Name = "txtNomArticulo"
        Me.txtNomArticulo.Size = New System.Drawing.Size(336, 24)
        Me.txtNomArticulo.TabIndex = 475
        '
        'TxtCantidad
        '
        Me.TxtCantidad.BackColor = System.Drawing.Color.White
        Me.TxtCantidad.Enabled = False
        Me.TxtCantidad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantidad.Location = New System.Drawing.Point(952, 44)
        Me.TxtCantidad.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(97, 24)
        Me.TxtCantidad.TabIndex = 476
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtArticulo
        '
        Me.TxtArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulo.Location = New System.Drawing.Point(788, 44)
        Me.TxtArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtArticulo.Multiline = True
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(119, 25)
        Me.TxtArticulo.TabIndex = 473
        Me.TxtArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(787, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 17)
        Me.Label34.TabIndex = 477
        Me.Label34.Text = "Articulo        :"
        '
        'GridArticulos
        '
        Me.GridArticulos.AllowUserToAddRows = False
        Me.GridArticulos.AllowUserToDeleteRows = False
        Me.GridArticulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridArticulos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id_R, Me.ColArticulo, Me.ColDescripcion, Me.ColCantidad})
        Me.GridArticulos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridArticulos.Location = New System.Drawing.Point(8, 0)
        Me.GridArticulos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.Size = New System.Drawing.Size(769, 281)
        Me.GridArticulos.TabIndex = 460
        '
        'Col_Id_R
        '
        Me.Col_Id_R.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Col_Id_R.HeaderText = "Articulo"
        Me.Col_Id_R.Name = "Col_Id_R"
        Me.Col_Id_R.Width = 84
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.FillWeight = 200.0!
        Me.ColArticulo.HeaderText = "Nombre"
        Me.ColArticulo.MinimumWidth = 200
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 200
        '
        'ColDescripcion
        '
        Me.ColDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescripcion.HeaderText = "Cantidad"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 93
        '
        'ColCantidad
        '
        Me.ColCantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidad.HeaderText = "Fecha"
        Me.ColCantidad.Name = "ColCantidad"
        Me.ColCantidad.Width = 76
        '
        'GpT
        '
        Me.GpT.Controls.Add(Me.Label3)
        Me.GpT.Controls.Add(Me.Txtunidad)
        Me.GpT.Controls.Add(Me.TxtArticuloNombre)
        Me.GpT.Controls.Add(Me.TxtIdArticulo)
        Me.GpT.Controls.Add(Me.txtId)
        Me.GpT.Controls.Add(Me.Label7)
        Me.GpT.Controls.Add(Me.Label2)
        Me.GpT.Controls.Add(Me.Label6)
        Me.GpT.Controls.Add(Me.btnNvoSeMttoTaller)
        Me.GpT.Controls.Add(Me.Label1)
        Me.GpT.Dock = System.Windows.Forms.DockStyle.Top
        Me.GpT.Location = New System.Drawing.Point(4, 4)
        Me.GpT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GpT.Name = "GpT"
        Me.GpT.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GpT.Size = New System.Drawing.Size(1132, 123)
        Me.GpT.TabIndex = 468
        Me.GpT.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 73)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 485
        Me.Label3.Text = "Unidad:"
        '
        'Txtunidad
        '
        Me.Txtunidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txtunidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtunidad.Enabled = False
        Me.Txtunidad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtunidad.Location = New System.Drawing.Point(83, 69)
        Me.Txtunidad.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txtunidad.Multiline = True
        Me.Txtunidad.Name = "Txtunidad"
        Me.Txtunidad.Size = New System.Drawing.Size(265, 25)
        Me.Txtunidad.TabIndex = 484
        Me.Txtunidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArticuloNombre
        '
        Me.TxtArticuloNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtArticuloNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArticuloNombre.Enabled = False
        Me.TxtArticuloNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticuloNombre.Location = New System.Drawing.Point(83, 42)
        Me.TxtArticuloNombre.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtArticuloNombre.Multiline = True
        Me.TxtArticuloNombre.Name = "TxtArticuloNombre"
        Me.TxtArticuloNombre.Size = New System.Drawing.Size(265, 25)
        Me.TxtArticuloNombre.TabIndex = 483
        Me.TxtArticuloNombre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIdArticulo
        '
        Me.TxtIdArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtIdArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIdArticulo.Enabled = False
        Me.TxtIdArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdArticulo.Location = New System.Drawing.Point(83, 12)
        Me.TxtIdArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtIdArticulo.Multiline = True
        Me.TxtIdArticulo.Name = "TxtIdArticulo"
        Me.TxtIdArticulo.Size = New System.Drawing.Size(265, 25)
        Me.TxtIdArticulo.TabIndex = 482
        Me.TxtIdArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtId
        '
        Me.txtId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtId.Enabled = False
        Me.txtId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId.Location = New System.Drawing.Point(1001, 11)
        Me.txtId.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtId.Multiline = True
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(119, 25)
        Me.txtId.TabIndex = 481
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(101, 98)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 17)
        Me.Label7.TabIndex = 316
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 17)
        Me.Label2.TabIndex = 315
        Me.Label2.Text = "Articulo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 73)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 17)
        Me.Label6.TabIndex = 314
        '
        'btnNvoSeMttoTaller
        '
        Me.btnNvoSeMttoTaller.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNvoSeMttoTaller.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNvoSeMttoTaller.Enabled = False
        Me.btnNvoSeMttoTaller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNvoSeMttoTaller.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNvoSeMttoTaller.Location = New System.Drawing.Point(765, 10)
        Me.btnNvoSeMttoTaller.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnNvoSeMttoTaller.Name = "btnNvoSeMttoTaller"
        Me.btnNvoSeMttoTaller.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNvoSeMttoTaller.Size = New System.Drawing.Size(211, 28)
        Me.btnNvoSeMttoTaller.TabIndex = 311
        Me.btnNvoSeMttoTaller.Text = "...    Nueva Servicio Mtto"
        Me.btnNvoSeMttoTaller.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNvoSeMttoTaller.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNvoSeMttoTaller.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(51, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(27, 17)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "ID:"
        '
        'id_artprod
        '
        Me.id_artprod.HeaderText = "id_artprod"
        Me.id_artprod.Name = "id_artprod"
        Me.id_artprod.Visible = False
        '
        'articulofinal
        '
        Me.articulofinal.HeaderText = "ID"
        Me.articulofinal.Name = "articulofinal"
        '
        'articulo
        '
        Me.articulo.FillWeight = 250.0!
        Me.articulo.HeaderText = "Articulo"
        Me.articulo.Name = "articulo"
        Me.articulo.Width = 250
        '
        'unidadvta
        '
        Me.unidadvta.HeaderText = "Unidad venta"
        Me.unidadvta.Name = "unidadvta"
        '
        'fum
        '
        Me.fum.HeaderText = "Fum"
        Me.fum.Name = "fum"
        '
        'Usuario
        '
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.Name = "Usuario"
        '
        'frmArticulosProd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 614)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmArticulosProd"
        Me.Text = "frmServicioMttoTaller"
        Me.FrameAcciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.TabConsulta.PerformLayout()
        Me.FrameConsultas.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameFiltros.ResumeLayout(False)
        Me.FrameFiltros.PerformLayout()
        Me.TabCaptura.ResumeLayout(False)
        Me.gpBox.ResumeLayout(False)
        Me.gpBox.PerformLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpT.ResumeLayout(False)
        Me.GpT.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As Windows.Forms.GroupBox
    Private WithEvents CmdSalir As Windows.Forms.Button
    Private WithEvents CmdCancela As Windows.Forms.Button
    Private WithEvents BtnExportarAExcel As Windows.Forms.Button
    Private WithEvents CmdAceptar As Windows.Forms.Button
    Private WithEvents cmdEliminar As Windows.Forms.Button
    Public WithEvents Label4 As Windows.Forms.Label
    Private WithEvents cmdConsultar As Windows.Forms.Button
    Public WithEvents TxtFiltro As Windows.Forms.TextBox
    Private WithEvents cmdModificar As Windows.Forms.Button
    Private WithEvents cmdRefrescar As Windows.Forms.Button
    Private WithEvents cmdNuevo As Windows.Forms.Button
    Friend WithEvents SSTab As Windows.Forms.TabControl
    Friend WithEvents TabConsulta As Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As Windows.Forms.GroupBox
    Friend WithEvents Grid As Windows.Forms.DataGridView
    Friend WithEvents TabCaptura As Windows.Forms.TabPage
    Friend WithEvents GpT As Windows.Forms.GroupBox
    Public WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents gpBox As Windows.Forms.GroupBox
    Friend WithEvents GridArticulos As Windows.Forms.DataGridView
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents cmdBuscaArtiConsulta As Windows.Forms.Button
    Friend WithEvents txtNomArticulo As Windows.Forms.TextBox
    Friend WithEvents TxtCantidad As Windows.Forms.TextBox
    Friend WithEvents TxtArticulo As Windows.Forms.TextBox
    Friend WithEvents Label34 As Windows.Forms.Label
    Private WithEvents BtnQuitar As Windows.Forms.Button
    Private WithEvents BtnAgregar As Windows.Forms.Button
    Friend WithEvents btnNvoSeMttoTaller As Windows.Forms.Button
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Private WithEvents BtnRegresar As Windows.Forms.Button
    Friend WithEvents txtId As Windows.Forms.TextBox
    Friend WithEvents txtNPartidas As Windows.Forms.TextBox
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents FrameFiltros As Windows.Forms.GroupBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Txtunidad As Windows.Forms.TextBox
    Friend WithEvents TxtArticuloNombre As Windows.Forms.TextBox
    Friend WithEvents TxtIdArticulo As Windows.Forms.TextBox
    Friend WithEvents CmdArticuloFiltro As Windows.Forms.Button
    Friend WithEvents TxtArticuloNombreFiltro As Windows.Forms.TextBox
    Friend WithEvents TxtArticuloFiltro As Windows.Forms.TextBox
    Friend WithEvents Label10 As Windows.Forms.Label
    Private WithEvents CmdAgregarArtProd As Windows.Forms.Button
    Friend WithEvents Col_Id_R As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantidad As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_artprod As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents articulofinal As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents articulo As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadvta As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fum As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Usuario As Windows.Forms.DataGridViewTextBoxColumn
End Class
