<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEntregasPrincipal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntregasPrincipal))
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnCrearSalida = New System.Windows.Forms.Button()
        Me.btnCalcularRutas = New System.Windows.Forms.Button()
        Me.btnNecesidadesEspeciales = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabEntregas = New System.Windows.Forms.TabPage()
        Me.TabRutas = New System.Windows.Forms.TabPage()
        Me.TabEntregasVendedor = New System.Windows.Forms.TabPage()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.btnNuevaOptimizacion = New System.Windows.Forms.Button()
        Me.tlpPrincipal.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.ColumnCount = 20
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Controls.Add(Me.btnSalir, 18, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnCrearSalida, 9, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnCalcularRutas, 6, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnNecesidadesEspeciales, 3, 17)
        Me.tlpPrincipal.Controls.Add(Me.TabControl, 0, 0)
        Me.tlpPrincipal.Controls.Add(Me.btnRefrescar, 16, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnNuevaOptimizacion, 0, 17)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 20
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(800, 450)
        Me.tlpPrincipal.TabIndex = 2
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnSalir, 2)
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(723, 377)
        Me.btnSalir.Name = "btnSalir"
        Me.tlpPrincipal.SetRowSpan(Me.btnSalir, 2)
        Me.btnSalir.Size = New System.Drawing.Size(74, 38)
        Me.btnSalir.TabIndex = 0
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnCrearSalida
        '
        Me.btnCrearSalida.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnCrearSalida, 3)
        Me.btnCrearSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCrearSalida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCrearSalida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCrearSalida.Image = CType(resources.GetObject("btnCrearSalida.Image"), System.Drawing.Image)
        Me.btnCrearSalida.Location = New System.Drawing.Point(363, 377)
        Me.btnCrearSalida.Name = "btnCrearSalida"
        Me.tlpPrincipal.SetRowSpan(Me.btnCrearSalida, 2)
        Me.btnCrearSalida.Size = New System.Drawing.Size(114, 38)
        Me.btnCrearSalida.TabIndex = 1
        Me.btnCrearSalida.Text = "&Crear salida(s)"
        Me.btnCrearSalida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCrearSalida.UseVisualStyleBackColor = False
        '
        'btnCalcularRutas
        '
        Me.btnCalcularRutas.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnCalcularRutas, 3)
        Me.btnCalcularRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCalcularRutas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcularRutas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcularRutas.Image = CType(resources.GetObject("btnCalcularRutas.Image"), System.Drawing.Image)
        Me.btnCalcularRutas.Location = New System.Drawing.Point(243, 377)
        Me.btnCalcularRutas.Name = "btnCalcularRutas"
        Me.tlpPrincipal.SetRowSpan(Me.btnCalcularRutas, 2)
        Me.btnCalcularRutas.Size = New System.Drawing.Size(114, 38)
        Me.btnCalcularRutas.TabIndex = 2
        Me.btnCalcularRutas.Text = "&Calcular ruta(s)"
        Me.btnCalcularRutas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCalcularRutas.UseVisualStyleBackColor = False
        '
        'btnNecesidadesEspeciales
        '
        Me.btnNecesidadesEspeciales.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnNecesidadesEspeciales, 3)
        Me.btnNecesidadesEspeciales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNecesidadesEspeciales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNecesidadesEspeciales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNecesidadesEspeciales.Image = CType(resources.GetObject("btnNecesidadesEspeciales.Image"), System.Drawing.Image)
        Me.btnNecesidadesEspeciales.Location = New System.Drawing.Point(123, 377)
        Me.btnNecesidadesEspeciales.Name = "btnNecesidadesEspeciales"
        Me.tlpPrincipal.SetRowSpan(Me.btnNecesidadesEspeciales, 2)
        Me.btnNecesidadesEspeciales.Size = New System.Drawing.Size(114, 38)
        Me.btnNecesidadesEspeciales.TabIndex = 3
        Me.btnNecesidadesEspeciales.Text = "&Configuración necesidades"
        Me.btnNecesidadesEspeciales.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNecesidadesEspeciales.UseVisualStyleBackColor = False
        '
        'TabControl
        '
        Me.tlpPrincipal.SetColumnSpan(Me.TabControl, 20)
        Me.TabControl.Controls.Add(Me.TabEntregas)
        Me.TabControl.Controls.Add(Me.TabRutas)
        Me.TabControl.Controls.Add(Me.TabEntregasVendedor)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(3, 3)
        Me.TabControl.Name = "TabControl"
        Me.tlpPrincipal.SetRowSpan(Me.TabControl, 17)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(794, 368)
        Me.TabControl.TabIndex = 4
        '
        'TabEntregas
        '
        Me.TabEntregas.Location = New System.Drawing.Point(4, 22)
        Me.TabEntregas.Name = "TabEntregas"
        Me.TabEntregas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEntregas.Size = New System.Drawing.Size(786, 342)
        Me.TabEntregas.TabIndex = 0
        Me.TabEntregas.Text = "Entregas del día"
        Me.TabEntregas.UseVisualStyleBackColor = True
        '
        'TabRutas
        '
        Me.TabRutas.Location = New System.Drawing.Point(4, 22)
        Me.TabRutas.Name = "TabRutas"
        Me.TabRutas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRutas.Size = New System.Drawing.Size(786, 342)
        Me.TabRutas.TabIndex = 1
        Me.TabRutas.Text = "Rutas calculadas"
        Me.TabRutas.UseVisualStyleBackColor = True
        '
        'TabEntregasVendedor
        '
        Me.TabEntregasVendedor.Location = New System.Drawing.Point(4, 22)
        Me.TabEntregasVendedor.Name = "TabEntregasVendedor"
        Me.TabEntregasVendedor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEntregasVendedor.Size = New System.Drawing.Size(786, 342)
        Me.TabEntregasVendedor.TabIndex = 2
        Me.TabEntregasVendedor.Text = "Entregas vendedor"
        Me.TabEntregasVendedor.UseVisualStyleBackColor = True
        '
        'btnRefrescar
        '
        Me.btnRefrescar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.Location = New System.Drawing.Point(643, 377)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Size = New System.Drawing.Size(74, 38)
        Me.btnRefrescar.TabIndex = 5
        Me.btnRefrescar.Text = "&Refrescar"
        Me.btnRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefrescar.UseVisualStyleBackColor = False
        '
        'btnNuevaOptimizacion
        '
        Me.btnNuevaOptimizacion.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnNuevaOptimizacion, 3)
        Me.btnNuevaOptimizacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevaOptimizacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevaOptimizacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevaOptimizacion.Image = CType(resources.GetObject("btnNuevaOptimizacion.Image"), System.Drawing.Image)
        Me.btnNuevaOptimizacion.Location = New System.Drawing.Point(2, 376)
        Me.btnNuevaOptimizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNuevaOptimizacion.Name = "btnNuevaOptimizacion"
        Me.tlpPrincipal.SetRowSpan(Me.btnNuevaOptimizacion, 2)
        Me.btnNuevaOptimizacion.Size = New System.Drawing.Size(116, 40)
        Me.btnNuevaOptimizacion.TabIndex = 6
        Me.btnNuevaOptimizacion.Text = "&Nueva optimización"
        Me.btnNuevaOptimizacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevaOptimizacion.UseVisualStyleBackColor = False
        '
        'frmEntregasPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Name = "frmEntregasPrincipal"
        Me.Text = "frmEntregasPrincipal"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnCrearSalida As Button
    Friend WithEvents btnCalcularRutas As Button
    Friend WithEvents btnNecesidadesEspeciales As Button
    Friend WithEvents TabControl As TabControl
    Friend WithEvents TabEntregas As TabPage
    Friend WithEvents TabRutas As TabPage
    Friend WithEvents btnRefrescar As Button
    Friend WithEvents btnNuevaOptimizacion As Button
    Friend WithEvents TabEntregasVendedor As TabPage
End Class
