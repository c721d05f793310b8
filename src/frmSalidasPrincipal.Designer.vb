<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSalidasPrincipal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalidasPrincipal))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabIndice = New System.Windows.Forms.TabPage()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.TabManual = New System.Windows.Forms.TabPage()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnVerDetalle = New System.Windows.Forms.Button()
        Me.btnRefrescar = New System.Windows.Forms.Button()
        Me.btnMarcarSalidaRegreso = New System.Windows.Forms.Button()
        Me.btnMarcarSalidaOcurre = New System.Windows.Forms.Button()
        Me.btnImposibleEntregar = New System.Windows.Forms.Button()
        Me.btnMotivoRetardo = New System.Windows.Forms.Button()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnNuevaSalida = New System.Windows.Forms.Button()
        Me.btnReabrirSalida = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tlpPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.tlpPrincipal.SetColumnSpan(Me.TabControl1, 20)
        Me.TabControl1.Controls.Add(Me.TabIndice)
        Me.TabControl1.Controls.Add(Me.TabDetalle)
        Me.TabControl1.Controls.Add(Me.TabManual)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.tlpPrincipal.SetRowSpan(Me.TabControl1, 17)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1394, 538)
        Me.TabControl1.TabIndex = 0
        '
        'TabIndice
        '
        Me.TabIndice.Location = New System.Drawing.Point(4, 29)
        Me.TabIndice.Name = "TabIndice"
        Me.TabIndice.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIndice.Size = New System.Drawing.Size(1386, 505)
        Me.TabIndice.TabIndex = 0
        Me.TabIndice.Text = "Índice"
        Me.TabIndice.UseVisualStyleBackColor = True
        '
        'TabDetalle
        '
        Me.TabDetalle.Location = New System.Drawing.Point(4, 29)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDetalle.Size = New System.Drawing.Size(1386, 505)
        Me.TabDetalle.TabIndex = 1
        Me.TabDetalle.Text = "Detalle salida"
        Me.TabDetalle.UseVisualStyleBackColor = True
        '
        'TabManual
        '
        Me.TabManual.Location = New System.Drawing.Point(4, 29)
        Me.TabManual.Name = "TabManual"
        Me.TabManual.Padding = New System.Windows.Forms.Padding(3)
        Me.TabManual.Size = New System.Drawing.Size(1386, 505)
        Me.TabManual.TabIndex = 2
        Me.TabManual.Text = "Captura Manual"
        Me.TabManual.UseVisualStyleBackColor = True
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
        Me.tlpPrincipal.Controls.Add(Me.TabControl1, 0, 0)
        Me.tlpPrincipal.Controls.Add(Me.btnSalir, 18, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnVerDetalle, 0, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnRefrescar, 2, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnMarcarSalidaRegreso, 12, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnMarcarSalidaOcurre, 10, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnImposibleEntregar, 16, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnMotivoRetardo, 14, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnModificar, 4, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnNuevaSalida, 8, 17)
        Me.tlpPrincipal.Controls.Add(Me.btnReabrirSalida, 6, 17)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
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
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.092593!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.783951!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(1400, 648)
        Me.tlpPrincipal.TabIndex = 2
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnSalir, 2)
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(1263, 547)
        Me.btnSalir.Name = "btnSalir"
        Me.tlpPrincipal.SetRowSpan(Me.btnSalir, 2)
        Me.btnSalir.Size = New System.Drawing.Size(134, 58)
        Me.btnSalir.TabIndex = 1
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnVerDetalle
        '
        Me.btnVerDetalle.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnVerDetalle, 2)
        Me.btnVerDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVerDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerDetalle.Image = CType(resources.GetObject("btnVerDetalle.Image"), System.Drawing.Image)
        Me.btnVerDetalle.Location = New System.Drawing.Point(3, 547)
        Me.btnVerDetalle.Name = "btnVerDetalle"
        Me.tlpPrincipal.SetRowSpan(Me.btnVerDetalle, 2)
        Me.btnVerDetalle.Size = New System.Drawing.Size(134, 58)
        Me.btnVerDetalle.TabIndex = 2
        Me.btnVerDetalle.Text = "&Ver detalle"
        Me.btnVerDetalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVerDetalle.UseVisualStyleBackColor = False
        '
        'btnRefrescar
        '
        Me.btnRefrescar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefrescar.Image = CType(resources.GetObject("btnRefrescar.Image"), System.Drawing.Image)
        Me.btnRefrescar.Location = New System.Drawing.Point(143, 547)
        Me.btnRefrescar.Name = "btnRefrescar"
        Me.tlpPrincipal.SetRowSpan(Me.btnRefrescar, 2)
        Me.btnRefrescar.Size = New System.Drawing.Size(134, 58)
        Me.btnRefrescar.TabIndex = 3
        Me.btnRefrescar.Text = "&Refrescar"
        Me.btnRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefrescar.UseVisualStyleBackColor = False
        '
        'btnMarcarSalidaRegreso
        '
        Me.btnMarcarSalidaRegreso.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnMarcarSalidaRegreso, 2)
        Me.btnMarcarSalidaRegreso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMarcarSalidaRegreso.Image = CType(resources.GetObject("btnMarcarSalidaRegreso.Image"), System.Drawing.Image)
        Me.btnMarcarSalidaRegreso.Location = New System.Drawing.Point(843, 547)
        Me.btnMarcarSalidaRegreso.Name = "btnMarcarSalidaRegreso"
        Me.tlpPrincipal.SetRowSpan(Me.btnMarcarSalidaRegreso, 2)
        Me.btnMarcarSalidaRegreso.Size = New System.Drawing.Size(134, 58)
        Me.btnMarcarSalidaRegreso.TabIndex = 4
        Me.btnMarcarSalidaRegreso.Text = "&Ocurre retorno"
        Me.btnMarcarSalidaRegreso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMarcarSalidaRegreso.UseVisualStyleBackColor = False
        '
        'btnMarcarSalidaOcurre
        '
        Me.btnMarcarSalidaOcurre.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnMarcarSalidaOcurre, 2)
        Me.btnMarcarSalidaOcurre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMarcarSalidaOcurre.Image = CType(resources.GetObject("btnMarcarSalidaOcurre.Image"), System.Drawing.Image)
        Me.btnMarcarSalidaOcurre.Location = New System.Drawing.Point(703, 547)
        Me.btnMarcarSalidaOcurre.Name = "btnMarcarSalidaOcurre"
        Me.tlpPrincipal.SetRowSpan(Me.btnMarcarSalidaOcurre, 2)
        Me.btnMarcarSalidaOcurre.Size = New System.Drawing.Size(134, 58)
        Me.btnMarcarSalidaOcurre.TabIndex = 5
        Me.btnMarcarSalidaOcurre.Text = "&Ocurre salida"
        Me.btnMarcarSalidaOcurre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMarcarSalidaOcurre.UseVisualStyleBackColor = False
        '
        'btnImposibleEntregar
        '
        Me.btnImposibleEntregar.BackColor = System.Drawing.Color.White
        Me.tlpPrincipal.SetColumnSpan(Me.btnImposibleEntregar, 2)
        Me.btnImposibleEntregar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImposibleEntregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImposibleEntregar.Image = CType(resources.GetObject("btnImposibleEntregar.Image"), System.Drawing.Image)
        Me.btnImposibleEntregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImposibleEntregar.Location = New System.Drawing.Point(1123, 547)
        Me.btnImposibleEntregar.Name = "btnImposibleEntregar"
        Me.tlpPrincipal.SetRowSpan(Me.btnImposibleEntregar, 2)
        Me.btnImposibleEntregar.Size = New System.Drawing.Size(134, 58)
        Me.btnImposibleEntregar.TabIndex = 7
        Me.btnImposibleEntregar.Text = "&Imposible entregar"
        Me.btnImposibleEntregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImposibleEntregar.UseVisualStyleBackColor = False
        '
        'btnMotivoRetardo
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnMotivoRetardo, 2)
        Me.btnMotivoRetardo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMotivoRetardo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMotivoRetardo.Image = CType(resources.GetObject("btnMotivoRetardo.Image"), System.Drawing.Image)
        Me.btnMotivoRetardo.Location = New System.Drawing.Point(984, 549)
        Me.btnMotivoRetardo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnMotivoRetardo.Name = "btnMotivoRetardo"
        Me.tlpPrincipal.SetRowSpan(Me.btnMotivoRetardo, 2)
        Me.btnMotivoRetardo.Size = New System.Drawing.Size(132, 54)
        Me.btnMotivoRetardo.TabIndex = 8
        Me.btnMotivoRetardo.Text = "&Motivo retardo"
        Me.btnMotivoRetardo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMotivoRetardo.UseVisualStyleBackColor = True
        '
        'btnModificar
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnModificar, 2)
        Me.btnModificar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificar.Image = CType(resources.GetObject("btnModificar.Image"), System.Drawing.Image)
        Me.btnModificar.Location = New System.Drawing.Point(283, 547)
        Me.btnModificar.Name = "btnModificar"
        Me.tlpPrincipal.SetRowSpan(Me.btnModificar, 2)
        Me.btnModificar.Size = New System.Drawing.Size(134, 58)
        Me.btnModificar.TabIndex = 9
        Me.btnModificar.Text = "&Modificacion"
        Me.btnModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnNuevaSalida
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnNuevaSalida, 2)
        Me.btnNuevaSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNuevaSalida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuevaSalida.Image = CType(resources.GetObject("btnNuevaSalida.Image"), System.Drawing.Image)
        Me.btnNuevaSalida.Location = New System.Drawing.Point(563, 547)
        Me.btnNuevaSalida.Name = "btnNuevaSalida"
        Me.tlpPrincipal.SetRowSpan(Me.btnNuevaSalida, 2)
        Me.btnNuevaSalida.Size = New System.Drawing.Size(134, 58)
        Me.btnNuevaSalida.TabIndex = 10
        Me.btnNuevaSalida.Text = "&Nueva"
        Me.btnNuevaSalida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevaSalida.UseVisualStyleBackColor = True
        '
        'btnReabrirSalida
        '
        Me.tlpPrincipal.SetColumnSpan(Me.btnReabrirSalida, 2)
        Me.btnReabrirSalida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReabrirSalida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReabrirSalida.Image = CType(resources.GetObject("btnReabrirSalida.Image"), System.Drawing.Image)
        Me.btnReabrirSalida.Location = New System.Drawing.Point(423, 547)
        Me.btnReabrirSalida.Name = "btnReabrirSalida"
        Me.tlpPrincipal.SetRowSpan(Me.btnReabrirSalida, 2)
        Me.btnReabrirSalida.Size = New System.Drawing.Size(134, 58)
        Me.btnReabrirSalida.TabIndex = 11
        Me.btnReabrirSalida.Text = "&Abrir salida"
        Me.btnReabrirSalida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReabrirSalida.UseVisualStyleBackColor = True
        '
        'frmSalidasPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1400, 648)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Name = "frmSalidasPrincipal"
        Me.Text = "Reparto - Salidas del día"
        Me.TabControl1.ResumeLayout(False)
        Me.tlpPrincipal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnImposibleEntregar As Button
    Friend WithEvents tlpPrincipal As TableLayoutPanel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabIndice As TabPage
    Friend WithEvents TabDetalle As TabPage
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnVerDetalle As Button
    Friend WithEvents btnRefrescar As Button
    Friend WithEvents btnMarcarSalidaRegreso As Button
    Friend WithEvents btnMarcarSalidaOcurre As Button
    Friend WithEvents btnMotivoRetardo As Button
    Friend WithEvents btnModificar As Button
    Friend WithEvents btnNuevaSalida As Button
    Friend WithEvents TabManual As TabPage
    Friend WithEvents btnReabrirSalida As Button
End Class
