<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOperPorEstructura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOperPorEstructura))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FrameParametros = New System.Windows.Forms.GroupBox()
        Me.Cmd_Reporte = New System.Windows.Forms.Button()
        Me.Cmd_Salir = New System.Windows.Forms.Button()
        Me.Txt_NombreArticulo = New System.Windows.Forms.TextBox()
        Me.Txt_Articulo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Cmd_BuscaArt = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtFamilia = New System.Windows.Forms.TextBox()
        Me.TxtDepto = New System.Windows.Forms.TextBox()
        Me.TxtDivision = New System.Windows.Forms.TextBox()
        Me.CmdFiltroEstructura = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cbo_Estatus = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cbo_Operacion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cbo_Id_Sucursal = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cbo_id_Empresa = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(502, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Esta operacion genera un reporte de los movimientos en inventario para una sucurs" &
    "al "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(490, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "y rango de fechas dado, agrupado por tipo de operacion o detallado por movimiento" &
    ""
        '
        'FrameParametros
        '
        Me.FrameParametros.Controls.Add(Me.Cmd_Reporte)
        Me.FrameParametros.Controls.Add(Me.Cmd_Salir)
        Me.FrameParametros.Controls.Add(Me.Txt_NombreArticulo)
        Me.FrameParametros.Controls.Add(Me.Txt_Articulo)
        Me.FrameParametros.Controls.Add(Me.Label14)
        Me.FrameParametros.Controls.Add(Me.Cmd_BuscaArt)
        Me.FrameParametros.Controls.Add(Me.Label13)
        Me.FrameParametros.Controls.Add(Me.Label12)
        Me.FrameParametros.Controls.Add(Me.Label11)
        Me.FrameParametros.Controls.Add(Me.Label10)
        Me.FrameParametros.Controls.Add(Me.Label9)
        Me.FrameParametros.Controls.Add(Me.TxtFamilia)
        Me.FrameParametros.Controls.Add(Me.TxtDepto)
        Me.FrameParametros.Controls.Add(Me.TxtDivision)
        Me.FrameParametros.Controls.Add(Me.CmdFiltroEstructura)
        Me.FrameParametros.Controls.Add(Me.Label8)
        Me.FrameParametros.Controls.Add(Me.Cbo_Estatus)
        Me.FrameParametros.Controls.Add(Me.CheckBox1)
        Me.FrameParametros.Controls.Add(Me.Label7)
        Me.FrameParametros.Controls.Add(Me.Cbo_Operacion)
        Me.FrameParametros.Controls.Add(Me.Label6)
        Me.FrameParametros.Controls.Add(Me.Cbo_Id_Sucursal)
        Me.FrameParametros.Controls.Add(Me.Label5)
        Me.FrameParametros.Controls.Add(Me.Cbo_id_Empresa)
        Me.FrameParametros.Controls.Add(Me.Label4)
        Me.FrameParametros.Controls.Add(Me.DpFechaFin)
        Me.FrameParametros.Controls.Add(Me.Label3)
        Me.FrameParametros.Controls.Add(Me.DpFechaIni)
        Me.FrameParametros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameParametros.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameParametros.Location = New System.Drawing.Point(0, 52)
        Me.FrameParametros.Name = "FrameParametros"
        Me.FrameParametros.Size = New System.Drawing.Size(514, 220)
        Me.FrameParametros.TabIndex = 0
        Me.FrameParametros.TabStop = False
        Me.FrameParametros.Text = "Selecciona los Parametros para Generar el Reporte"
        '
        'Cmd_Reporte
        '
        Me.Cmd_Reporte.BackColor = System.Drawing.Color.White
        Me.Cmd_Reporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Reporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Reporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Reporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Reporte.Image = CType(resources.GetObject("Cmd_Reporte.Image"), System.Drawing.Image)
        Me.Cmd_Reporte.Location = New System.Drawing.Point(295, 146)
        Me.Cmd_Reporte.Name = "Cmd_Reporte"
        Me.Cmd_Reporte.Size = New System.Drawing.Size(100, 40)
        Me.Cmd_Reporte.TabIndex = 549
        Me.Cmd_Reporte.Text = "Imprimir"
        Me.Cmd_Reporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_Reporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Reporte.UseVisualStyleBackColor = False
        '
        'Cmd_Salir
        '
        Me.Cmd_Salir.BackColor = System.Drawing.Color.White
        Me.Cmd_Salir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cmd_Salir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Salir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Salir.Image = CType(resources.GetObject("Cmd_Salir.Image"), System.Drawing.Image)
        Me.Cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cmd_Salir.Location = New System.Drawing.Point(397, 146)
        Me.Cmd_Salir.Name = "Cmd_Salir"
        Me.Cmd_Salir.Size = New System.Drawing.Size(100, 40)
        Me.Cmd_Salir.TabIndex = 550
        Me.Cmd_Salir.Text = "Salir"
        Me.Cmd_Salir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Salir.UseVisualStyleBackColor = False
        '
        'Txt_NombreArticulo
        '
        Me.Txt_NombreArticulo.BackColor = System.Drawing.Color.White
        Me.Txt_NombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NombreArticulo.Location = New System.Drawing.Point(229, 193)
        Me.Txt_NombreArticulo.Name = "Txt_NombreArticulo"
        Me.Txt_NombreArticulo.ReadOnly = True
        Me.Txt_NombreArticulo.Size = New System.Drawing.Size(268, 21)
        Me.Txt_NombreArticulo.TabIndex = 547
        Me.Txt_NombreArticulo.TabStop = False
        Me.Txt_NombreArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Articulo
        '
        Me.Txt_Articulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Articulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Articulo.Location = New System.Drawing.Point(95, 193)
        Me.Txt_Articulo.Name = "Txt_Articulo"
        Me.Txt_Articulo.Size = New System.Drawing.Size(87, 21)
        Me.Txt_Articulo.TabIndex = 545
        Me.Txt_Articulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 197)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 548
        Me.Label14.Text = "Articulo          :"
        '
        'Cmd_BuscaArt
        '
        Me.Cmd_BuscaArt.Image = CType(resources.GetObject("Cmd_BuscaArt.Image"), System.Drawing.Image)
        Me.Cmd_BuscaArt.Location = New System.Drawing.Point(183, 192)
        Me.Cmd_BuscaArt.Name = "Cmd_BuscaArt"
        Me.Cmd_BuscaArt.Size = New System.Drawing.Size(45, 24)
        Me.Cmd_BuscaArt.TabIndex = 546
        Me.Cmd_BuscaArt.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(228, 150)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 544
        Me.Label13.Text = "Familia"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(183, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 543
        Me.Label12.Text = "Depto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(148, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 542
        Me.Label11.Text = "Div"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 541
        Me.Label10.Text = "Estructura     :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 540
        Me.Label9.Text = "Selecciona"
        '
        'TxtFamilia
        '
        Me.TxtFamilia.BackColor = System.Drawing.Color.White
        Me.TxtFamilia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFamilia.Location = New System.Drawing.Point(229, 165)
        Me.TxtFamilia.Name = "TxtFamilia"
        Me.TxtFamilia.ReadOnly = True
        Me.TxtFamilia.Size = New System.Drawing.Size(60, 21)
        Me.TxtFamilia.TabIndex = 539
        Me.TxtFamilia.TabStop = False
        '
        'TxtDepto
        '
        Me.TxtDepto.BackColor = System.Drawing.Color.White
        Me.TxtDepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDepto.Location = New System.Drawing.Point(183, 165)
        Me.TxtDepto.Name = "TxtDepto"
        Me.TxtDepto.ReadOnly = True
        Me.TxtDepto.Size = New System.Drawing.Size(45, 21)
        Me.TxtDepto.TabIndex = 538
        Me.TxtDepto.TabStop = False
        '
        'TxtDivision
        '
        Me.TxtDivision.BackColor = System.Drawing.Color.White
        Me.TxtDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDivision.Location = New System.Drawing.Point(147, 165)
        Me.TxtDivision.Name = "TxtDivision"
        Me.TxtDivision.ReadOnly = True
        Me.TxtDivision.Size = New System.Drawing.Size(35, 21)
        Me.TxtDivision.TabIndex = 537
        Me.TxtDivision.TabStop = False
        '
        'CmdFiltroEstructura
        '
        Me.CmdFiltroEstructura.BackColor = System.Drawing.Color.White
        Me.CmdFiltroEstructura.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdFiltroEstructura.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdFiltroEstructura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFiltroEstructura.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdFiltroEstructura.Image = CType(resources.GetObject("CmdFiltroEstructura.Image"), System.Drawing.Image)
        Me.CmdFiltroEstructura.Location = New System.Drawing.Point(95, 138)
        Me.CmdFiltroEstructura.Name = "CmdFiltroEstructura"
        Me.CmdFiltroEstructura.Size = New System.Drawing.Size(50, 48)
        Me.CmdFiltroEstructura.TabIndex = 8
        Me.CmdFiltroEstructura.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdFiltroEstructura.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdFiltroEstructura.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 535
        Me.Label8.Text = "Estatus          :"
        '
        'Cbo_Estatus
        '
        Me.Cbo_Estatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Estatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Estatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Estatus.FormattingEnabled = True
        Me.Cbo_Estatus.Items.AddRange(New Object() {"TODOS", "CAPTURA", "ACTUALIZAD", "CANCELADO", "ACLARACION", "PENDIENTE"})
        Me.Cbo_Estatus.Location = New System.Drawing.Point(95, 109)
        Me.Cbo_Estatus.Name = "Cbo_Estatus"
        Me.Cbo_Estatus.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_Estatus.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(314, 110)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(189, 20)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Agrupar Totales Por Articulo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 532
        Me.Label7.Text = "Operacion     :"
        '
        'Cbo_Operacion
        '
        Me.Cbo_Operacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Operacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Operacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Operacion.FormattingEnabled = True
        Me.Cbo_Operacion.Items.AddRange(New Object() {"TODAS"})
        Me.Cbo_Operacion.Location = New System.Drawing.Point(95, 82)
        Me.Cbo_Operacion.Name = "Cbo_Operacion"
        Me.Cbo_Operacion.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_Operacion.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 530
        Me.Label6.Text = "Sucursal        :"
        '
        'Cbo_Id_Sucursal
        '
        Me.Cbo_Id_Sucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Id_Sucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Id_Sucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Id_Sucursal.FormattingEnabled = True
        Me.Cbo_Id_Sucursal.Items.AddRange(New Object() {"TODAS"})
        Me.Cbo_Id_Sucursal.Location = New System.Drawing.Point(95, 55)
        Me.Cbo_Id_Sucursal.Name = "Cbo_Id_Sucursal"
        Me.Cbo_Id_Sucursal.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_Id_Sucursal.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 528
        Me.Label5.Text = "Empresa        :"
        '
        'Cbo_id_Empresa
        '
        Me.Cbo_id_Empresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_id_Empresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_id_Empresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_id_Empresa.FormattingEnabled = True
        Me.Cbo_id_Empresa.Items.AddRange(New Object() {"TODAS"})
        Me.Cbo_id_Empresa.Location = New System.Drawing.Point(95, 28)
        Me.Cbo_id_Empresa.Name = "Cbo_id_Empresa"
        Me.Cbo_id_Empresa.Size = New System.Drawing.Size(194, 21)
        Me.Cbo_id_Empresa.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(311, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 433
        Me.Label4.Text = "Fecha Final    :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(397, 56)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(100, 20)
        Me.DpFechaFin.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(311, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 431
        Me.Label3.Text = "Fecha Inicial  :"
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(397, 28)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(100, 20)
        Me.DpFechaIni.TabIndex = 5
        '
        'Me
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 272)
        Me.Controls.Add(Me.FrameParametros)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOperPorEstructura"
        Me.Text = "Reporte de Operaciones Por Estructura"
        Me.FrameParametros.ResumeLayout(False)
        Me.FrameParametros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FrameParametros As System.Windows.Forms.GroupBox
    Private WithEvents Cmd_Reporte As Button
    Private WithEvents Cmd_Salir As Button
    Friend WithEvents Txt_NombreArticulo As TextBox
    Friend WithEvents Txt_Articulo As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Cmd_BuscaArt As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtFamilia As TextBox
    Friend WithEvents TxtDepto As TextBox
    Friend WithEvents TxtDivision As TextBox
    Private WithEvents CmdFiltroEstructura As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Cbo_Estatus As ComboBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Cbo_Operacion As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Cbo_Id_Sucursal As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Cbo_id_Empresa As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents DpFechaFin As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents DpFechaIni As DateTimePicker
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
