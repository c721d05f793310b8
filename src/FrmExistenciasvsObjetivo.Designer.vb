<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExistenciasvsObjetivo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExistenciasvsObjetivo))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_inferior = New System.Windows.Forms.Panel()
        Me.pnlFiltros = New System.Windows.Forms.Panel()
        Me.dgv_Exportar = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chk_C = New System.Windows.Forms.CheckBox()
        Me.chk_B = New System.Windows.Forms.CheckBox()
        Me.chk_A = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_Semana = New System.Windows.Forms.DateTimePicker()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgv_Sucursales = New System.Windows.Forms.DataGridView()
        Me.chart_DashBorad = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnl_inferior.SuspendLayout()
        Me.pnlFiltros.SuspendLayout()
        CType(Me.dgv_Exportar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgv_Sucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart_DashBorad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_inferior, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(985, 525)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnl_inferior
        '
        Me.pnl_inferior.Controls.Add(Me.pnlFiltros)
        Me.pnl_inferior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_inferior.Location = New System.Drawing.Point(3, 448)
        Me.pnl_inferior.Name = "pnl_inferior"
        Me.pnl_inferior.Size = New System.Drawing.Size(979, 74)
        Me.pnl_inferior.TabIndex = 0
        '
        'pnlFiltros
        '
        Me.pnlFiltros.Controls.Add(Me.dgv_Exportar)
        Me.pnlFiltros.Controls.Add(Me.Button2)
        Me.pnlFiltros.Controls.Add(Me.chk_C)
        Me.pnlFiltros.Controls.Add(Me.chk_B)
        Me.pnlFiltros.Controls.Add(Me.chk_A)
        Me.pnlFiltros.Controls.Add(Me.Button1)
        Me.pnlFiltros.Controls.Add(Me.Label1)
        Me.pnlFiltros.Controls.Add(Me.dtp_Semana)
        Me.pnlFiltros.Controls.Add(Me.CmdSalir)
        Me.pnlFiltros.Controls.Add(Me.btnBuscar)
        Me.pnlFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFiltros.Location = New System.Drawing.Point(0, 0)
        Me.pnlFiltros.Name = "pnlFiltros"
        Me.pnlFiltros.Size = New System.Drawing.Size(979, 74)
        Me.pnlFiltros.TabIndex = 4
        '
        'dgv_Exportar
        '
        Me.dgv_Exportar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Exportar.Location = New System.Drawing.Point(604, 16)
        Me.dgv_Exportar.Name = "dgv_Exportar"
        Me.dgv_Exportar.Size = New System.Drawing.Size(82, 46)
        Me.dgv_Exportar.TabIndex = 780
        Me.dgv_Exportar.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(692, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(114, 48)
        Me.Button2.TabIndex = 779
        Me.Button2.Text = "Exportar Todo"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'chk_C
        '
        Me.chk_C.AutoSize = True
        Me.chk_C.Location = New System.Drawing.Point(362, 44)
        Me.chk_C.Name = "chk_C"
        Me.chk_C.Size = New System.Drawing.Size(57, 17)
        Me.chk_C.TabIndex = 778
        Me.chk_C.Text = "Tipo C"
        Me.chk_C.UseVisualStyleBackColor = True
        '
        'chk_B
        '
        Me.chk_B.AutoSize = True
        Me.chk_B.Location = New System.Drawing.Point(299, 44)
        Me.chk_B.Name = "chk_B"
        Me.chk_B.Size = New System.Drawing.Size(57, 17)
        Me.chk_B.TabIndex = 777
        Me.chk_B.Text = "Tipo B"
        Me.chk_B.UseVisualStyleBackColor = True
        '
        'chk_A
        '
        Me.chk_A.AutoSize = True
        Me.chk_A.Checked = True
        Me.chk_A.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_A.Location = New System.Drawing.Point(236, 44)
        Me.chk_A.Name = "chk_A"
        Me.chk_A.Size = New System.Drawing.Size(57, 17)
        Me.chk_A.TabIndex = 776
        Me.chk_A.Text = "Tipo A"
        Me.chk_A.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(123, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 22)
        Me.Button1.TabIndex = 775
        Me.Button1.Text = "<----"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 774
        Me.Label1.Text = "SELECCIONE SEMANA:"
        '
        'dtp_Semana
        '
        Me.dtp_Semana.CalendarFont = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Semana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Semana.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Semana.Location = New System.Drawing.Point(25, 38)
        Me.dtp_Semana.Name = "dtp_Semana"
        Me.dtp_Semana.Size = New System.Drawing.Size(92, 22)
        Me.dtp_Semana.TabIndex = 773
        Me.dtp_Semana.Value = New Date(2025, 7, 2, 0, 0, 0, 0)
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
        Me.CmdSalir.Location = New System.Drawing.Point(932, 14)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(38, 48)
        Me.CmdSalir.TabIndex = 771
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'btnBuscar
        '
        Me.btnBuscar.BackColor = System.Drawing.Color.White
        Me.btnBuscar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBuscar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(812, 14)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(114, 48)
        Me.btnBuscar.TabIndex = 767
        Me.btnBuscar.Text = "Consultar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscar.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgv_Sucursales)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chart_DashBorad)
        Me.SplitContainer1.Size = New System.Drawing.Size(979, 439)
        Me.SplitContainer1.SplitterDistance = 326
        Me.SplitContainer1.TabIndex = 1
        '
        'dgv_Sucursales
        '
        Me.dgv_Sucursales.AllowUserToAddRows = False
        Me.dgv_Sucursales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_Sucursales.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Sucursales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Sucursales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Sucursales.GridColor = System.Drawing.Color.White
        Me.dgv_Sucursales.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Sucursales.Name = "dgv_Sucursales"
        Me.dgv_Sucursales.ReadOnly = True
        Me.dgv_Sucursales.RowHeadersVisible = False
        Me.dgv_Sucursales.RowHeadersWidth = 51
        Me.dgv_Sucursales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Sucursales.ShowEditingIcon = False
        Me.dgv_Sucursales.Size = New System.Drawing.Size(326, 439)
        Me.dgv_Sucursales.TabIndex = 3
        '
        'chart_DashBorad
        '
        ChartArea1.Area3DStyle.Inclination = 50
        ChartArea1.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.Realistic
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.BorderColor = System.Drawing.Color.Transparent
        ChartArea1.CursorX.SelectionColor = System.Drawing.Color.Gray
        ChartArea1.Name = "ChartArea1"
        Me.chart_DashBorad.ChartAreas.Add(ChartArea1)
        Me.chart_DashBorad.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.BorderWidth = 3
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.Name = "Legend1"
        Me.chart_DashBorad.Legends.Add(Legend1)
        Me.chart_DashBorad.Location = New System.Drawing.Point(0, 0)
        Me.chart_DashBorad.Name = "chart_DashBorad"
        Series1.BorderColor = System.Drawing.Color.Blue
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.Color = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.Name = "Existencias"
        Series2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series2.ChartArea = "ChartArea1"
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Series2.Legend = "Legend1"
        Series2.Name = "Inv Sugerido"
        Series3.BorderColor = System.Drawing.Color.Red
        Series3.BorderWidth = 3
        Series3.ChartArea = "ChartArea1"
        Series3.Color = System.Drawing.Color.Red
        Series3.Legend = "Legend1"
        Series3.Name = "Inv Critico"
        Me.chart_DashBorad.Series.Add(Series1)
        Me.chart_DashBorad.Series.Add(Series2)
        Me.chart_DashBorad.Series.Add(Series3)
        Me.chart_DashBorad.Size = New System.Drawing.Size(649, 439)
        Me.chart_DashBorad.TabIndex = 2
        Me.chart_DashBorad.Text = "Dashboard"
        '
        'FrmExistenciasvsObjetivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(985, 525)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FrmExistenciasvsObjetivo"
        Me.Text = "FrmExistenciasvsObjetivo"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnl_inferior.ResumeLayout(False)
        Me.pnlFiltros.ResumeLayout(False)
        Me.pnlFiltros.PerformLayout()
        CType(Me.dgv_Exportar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgv_Sucursales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart_DashBorad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnl_inferior As Panel
    Friend WithEvents pnlFiltros As Panel
    Private WithEvents CmdSalir As Button
    Friend WithEvents dtp_Semana As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents dgv_Sucursales As DataGridView
    Friend WithEvents chart_DashBorad As DataVisualization.Charting.Chart
    Private WithEvents Button1 As Button
    Private WithEvents btnBuscar As Button
    Friend WithEvents chk_A As CheckBox
    Friend WithEvents chk_C As CheckBox
    Friend WithEvents chk_B As CheckBox
    Private WithEvents Button2 As Button
    Friend WithEvents dgv_Exportar As DataGridView
End Class
